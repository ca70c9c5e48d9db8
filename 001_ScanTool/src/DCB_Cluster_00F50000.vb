''' <summary>
''' One class describes a cluster variant as a constant table. DESC returns fixed text, and the
''' default indexed property Installed maps a feature name to True or False. Any name not listed
''' yields False.
''' </summary>
Public Class DCB_Cluster_00F50000
    Public Readonly Property DESC() As String
        Get
            Return "Sea-Doo Cluster Dolphin GTI Base Cluster MY2011"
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
                Case "VTS" : Return True
                Case "Suspension" : Return True
                Case "Button UpDwn" : Return True
                Case "Button Cruise" : Return True
                Case "Button Mode" : Return True
                Case "Button Set" : Return True
                Case "CLUSTER BUZZER" : Return True
                Case "LED VTS DOWN BUTTON" : Return True
                Case "LED VTS UP BUTTON" : Return True
                Case "LED DOWN" : Return True
                Case "LED UP" : Return True
                ' This is the only table in these files where LED CRUISE is True, which matches
                ' Button Cruise.
                Case "LED CRUISE" : Return True
                Case "LED MODE BUTTON" : Return True
                Case "LED SET BUTTON" : Return True
                ' IS BITS WITHOUT SUSP is listed here instead of IS BITS WITH SUSP, and both LED
                ' SUSPENSION keys are absent. Those queries therefore read False even though
                ' Suspension itself is True.
                Case "IS BITS WITHOUT SUSP" : Return True

            End Select
        End Get
    End Property
End Class
