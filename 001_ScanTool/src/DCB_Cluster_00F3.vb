''' <summary>
''' Three classes describe cluster variants as constant feature tables. DESC returns fixed text, and
''' the default indexed property Installed maps a feature name to True or False through a single
''' Select Case. None of them keeps state, so any instance can be queried in any order. All three
''' list the same keys. Apart from DESC, the only difference is Super Charger Hours, which is True
''' in the first two classes and False in DCB_Cluster_00F30200.
''' </summary>
Public Class DCB_Cluster_00F30000
    Public Readonly Property DESC() As String
        Get
            Return "Sea-Doo Cluster Megatech Pirahna X Package MY2010"
        End Get
    End Property

    ''' <summary>
    ''' Lookup is by exact string. RPM is listed as False, while IS NO BITS is not listed and falls
    ''' past End Select, so both give False; the Boolean alone cannot show which case applied.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Select Case type
                Case "Language" : Return False
                Case "6-Language" : Return True
                Case "Units" : Return True
                Case "Compass Pitch" : Return False
                Case "Model Year" : Return False
                Case "Security Encoding" : Return True
                ' This is True here and in DCB_Cluster_00F30100 but False in DCB_Cluster_00F30200,
                ' the one key that separates the otherwise identical tables in this file.
                Case "Super Charger Hours" : Return True
                Case "MPH" : Return True
                Case "FUEL LEVEL" : Return True
                Case "RPM" : Return False
                Case "RPM Dual Engine" : Return False
                Case "VTS" : Return True
                Case "Suspension" : Return True
                Case "Button UpDwn" : Return True
                Case "Button Cruise" : Return True
                Case "Button Mode" : Return True
                Case "Button Set" : Return True
                Case "CLUSTER BUZZER" : Return True
                Case "LED VTS DOWN BUTTON" : Return True
                Case "LED VTS UP BUTTON" : Return True
                Case "LED SUSPENSION DOWN BUTTON" : Return True
                Case "LED SUSPENSION UP BUTTON" : Return True
                Case "LED DOWN" : Return True
                Case "LED UP" : Return True
                ' Button Cruise is True but LED CRUISE is False, so callers must test the two keys
                ' separately.
                Case "LED CRUISE" : Return False
                Case "LED MODE BUTTON" : Return True
                Case "LED SET BUTTON" : Return True
                ' Only the WITH SUSP form is listed. IS BITS WITHOUT SUSP and IS NO BITS reach End
                ' Select and read False.
                Case "IS BITS WITH SUSP" : Return True
            End Select
        End Get
    End Property
End Class
Public Class DCB_Cluster_00F30100
    Public Readonly Property DESC() As String
        Get
            Return "Sea-Doo X-Cluster for service 2012HW+2011SW PIRANHA MY2012"
        End Get
    End Property

    ''' <summary>
    ''' Every key returns the same value as in DCB_Cluster_00F30000, so instances of these two
    ''' classes behave alike apart from DESC.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Select Case type
                Case "Language" : Return False
                Case "6-Language" : Return True
                Case "Units" : Return True
                Case "Compass Pitch" : Return False
                Case "Model Year" : Return False
                Case "Security Encoding" : Return True
                Case "Super Charger Hours" : Return True
                Case "MPH" : Return True
                Case "FUEL LEVEL" : Return True
                Case "RPM" : Return False
                Case "RPM Dual Engine" : Return False
                Case "VTS" : Return True
                Case "Suspension" : Return True
                Case "Button UpDwn" : Return True
                Case "Button Cruise" : Return True
                Case "Button Mode" : Return True
                Case "Button Set" : Return True
                Case "CLUSTER BUZZER" : Return True
                Case "LED VTS DOWN BUTTON" : Return True
                Case "LED VTS UP BUTTON" : Return True
                Case "LED SUSPENSION DOWN BUTTON" : Return True
                Case "LED SUSPENSION UP BUTTON" : Return True
                Case "LED DOWN" : Return True
                Case "LED UP" : Return True
                Case "LED CRUISE" : Return False
                Case "LED MODE BUTTON" : Return True
                Case "LED SET BUTTON" : Return True
                Case "IS BITS WITH SUSP" : Return True
            End Select
        End Get
    End Property
End Class
Public Class DCB_Cluster_00F30200
    Public Readonly Property DESC() As String
        Get
            ' The text holds two spaces between two of its words and is returned verbatim, so any
            ' code that compares or displays it sees both spaces.
            Return "Sea-Doo X-Pack  Cluster MY2012"
        End Get
    End Property

    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Select Case type
                Case "Language" : Return False
                Case "6-Language" : Return True
                Case "Units" : Return True
                Case "Compass Pitch" : Return False
                Case "Model Year" : Return False
                Case "Security Encoding" : Return True
                ' This is the one key that differs from the other two tables here. For example,
                ' cluster("Super Charger Hours") gives False on this class but True on
                ' DCB_Cluster_00F30000.
                Case "Super Charger Hours" : Return False
                Case "MPH" : Return True
                Case "FUEL LEVEL" : Return True
                Case "RPM" : Return False
                Case "RPM Dual Engine" : Return False
                Case "VTS" : Return True
                Case "Suspension" : Return True
                Case "Button UpDwn" : Return True
                Case "Button Cruise" : Return True
                Case "Button Mode" : Return True
                Case "Button Set" : Return True
                Case "CLUSTER BUZZER" : Return True
                Case "LED VTS DOWN BUTTON" : Return True
                Case "LED VTS UP BUTTON" : Return True
                Case "LED SUSPENSION DOWN BUTTON" : Return True
                Case "LED SUSPENSION UP BUTTON" : Return True
                Case "LED DOWN" : Return True
                Case "LED UP" : Return True
                Case "LED CRUISE" : Return False
                Case "LED MODE BUTTON" : Return True
                Case "LED SET BUTTON" : Return True
                Case "IS BITS WITH SUSP" : Return True
            End Select
        End Get
    End Property
End Class
