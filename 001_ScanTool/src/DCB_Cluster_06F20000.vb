''' <summary>
''' Capability table for a twin-engine cluster variant, read through DESC and the default indexed
''' property Installed. Each answer is a fixed literal chosen by the key, so there is no state to
''' manage.
''' </summary>
Public Class DCB_Cluster_06F20000
    Public ReadOnly Property DESC() As String
        Get
            Return "SportBoat Cluster Megatech Twin Engine 210 MY2012"
        End Get
    End Property
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Keys must match the labels below as written, since no UCase step is applied.
            Select Case type
                Case "Language"
                    Return True
                Case "6-Language"
                    Return False
                Case "Units"
                    Return True
                Case "Compass Pitch"
                    Return False
                Case "Model Year"
                    Return False
                Case "Security Encoding"
                    Return True
                Case "Super Charger Hours"
                    ' Unlike DCB_Cluster_06F00000 and DCB_Cluster_06F10000, this table reports
                    ' supercharger hours as installed.
                    Return True
                Case "MPH"
                    Return True
                Case "FUEL LEVEL"
                    Return False
                Case "RPM"
                    Return False
                Case "RPM Dual Engine"         'Two Engines Runing
                    Return True
                Case "VTS"                          'Variable Trim System
                    Return False
                Case "Suspension"
                    Return False
                Case "Button UpDwn"
                    Return True
                Case "Button Cruise"
                    Return False
                Case "Button Mode"
                    Return True
                Case "Button Set"
                    Return True
                Case "LED DOWN"
                    ' All four LED entries return False here, while the UpDwn, Mode and Set
                    ' buttons still return True.
                    Return False
                Case "LED UP"
                    Return False
                Case "LED MODE BUTTON"
                    Return False
                Case "LED SET BUTTON"
                    Return False
            End Select
            ' Any key not listed returns False.
            Return False
        End Get
    End Property
End Class
