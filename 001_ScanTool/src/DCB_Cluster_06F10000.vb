''' <summary>
''' Capability table for a cluster variant whose entries match DCB_Cluster_06F00000 key for key;
''' only the DESC label differs. Installed is the default indexed property, so callers query it as
''' obj("Units").
''' </summary>
Public Class DCB_Cluster_06F10000
    Public ReadOnly Property DESC() As String
        Get
            Return "SportBoat Cluster Megatech Single Engine MY2012"
        End Get
    End Property
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' The key is not upper-cased first, unlike in DCB_Default, so callers must use the
            ' spelling of the labels below.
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
                    Return False
                Case "MPH"
                    Return True
                Case "FUEL LEVEL"
                    Return False
                Case "RPM"
                    Return False
                ' This variant answers True for the dual-engine RPM entry and False for the single
                ' RPM entry.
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
                    Return True
                Case "LED UP"
                    Return True
                Case "LED MODE BUTTON"
                    Return True
                Case "LED SET BUTTON"
                    Return True
            End Select
            ' Unlisted keys fall through to False, as in the other cluster tables.
            Return False
        End Get
    End Property
End Class
