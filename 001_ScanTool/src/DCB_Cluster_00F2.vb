''' <summary>
''' Two classes each describe one instrument-cluster variant as a fixed feature table. DESC returns
''' constant display text, and the default indexed property Installed answers whether a named
''' feature is present. Neither class holds state, so lookups can be made in any order and repeated
''' with the same result. The two tables list the same keys with the same answers, so only DESC
''' tells the classes apart.
''' </summary>
Public Class DCB_Cluster_00F20100
    Public Readonly Property DESC() As String
        Get
            Return "Sea-Doo Premium Cluster for service 2012HW+2011SW PIRANHA MY2012"
        End Get
    End Property

    ''' <summary>
    ''' Because the property is Default, callers can write cluster("VTS") instead of
    ''' cluster.Installed("VTS"). The key must equal a Case label exactly, including spacing and
    ''' letter case under the default Option Compare Binary. A key that is not listed, or Nothing,
    ''' reaches End Select; the getter then ends with no Return, and VB yields False. Absent and
    ''' disabled features therefore look the same.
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
                ' LED CRUISE is False even though Button Cruise is True, so the button key does
                ' not imply the LED key.
                Case "LED CRUISE" : Return False
                Case "LED MODE BUTTON" : Return True
                Case "LED SET BUTTON" : Return True
                ' IS BITS WITH SUSP is the only IS key listed here. IS BITS WITHOUT SUSP and IS NO
                ' BITS fall through to False.
                Case "IS BITS WITH SUSP" : Return True
            End Select
        End Get
    End Property
End Class
Public Class DCB_Cluster_00F20200
    Public Readonly Property DESC() As String
        Get
            Return "Sea-Doo Premium Cluster PIRANHA MY2012"
        End Get
    End Property

    ''' <summary>
    ''' This getter gives the same answer as DCB_Cluster_00F20100 for every key. For example, Super
    ''' Charger Hours is False in both, and an unlisted key is False in both.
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
