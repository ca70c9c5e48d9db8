''' <summary>
''' Two classes describe cluster variants with a shorter feature table than the other variants. DESC
''' returns fixed text, and the default indexed property Installed answers through a Select Case.
''' Both tables match key for key, so only DESC distinguishes them.
''' </summary>
Public Class DCB_Cluster_00F40000
    Public Readonly Property DESC() As String
        Get
            Return "Sea-Doo Cluster Dolphin GTS Cluster MY2011"
        End Get
    End Property

    ''' <summary>
    ''' Only thirteen keys are listed. VTS, Suspension, the Button keys and the LED keys all reach
    ''' End Select with no Return, so VB yields False; for example, cluster("VTS") gives False.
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
                Case "Super Charger Hours" : Return False
                Case "MPH" : Return True
                Case "FUEL LEVEL" : Return True
                Case "RPM" : Return False
                Case "RPM Dual Engine" : Return False
                ' IS NO BITS is True here. IS BITS WITH SUSP and IS BITS WITHOUT SUSP are unlisted
                ' and read False.
                Case "IS NO BITS" : Return True
                Case "CLUSTER BUZZER" : Return True

            End Select
        End Get
    End Property
End Class
Public Class DCB_Cluster_00F40100
    Public Readonly Property DESC() As String
        Get
            Return "Sea-Doo Cluster Dolphin GTS Cluster MY2012"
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
                Case "Super Charger Hours" : Return False
                Case "MPH" : Return True
                Case "FUEL LEVEL" : Return True
                Case "RPM" : Return False
                Case "RPM Dual Engine" : Return False
                Case "IS NO BITS" : Return True
                Case "CLUSTER BUZZER" : Return True

            End Select
        End Get
    End Property
End Class
