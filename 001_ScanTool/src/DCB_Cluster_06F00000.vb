''' <summary>
''' Capability table for one instrument cluster variant. DESC returns a display label, and the
''' default indexed property Installed says whether a named feature is present, so a caller can
''' write obj("MPH") without naming the property. Every answer is a literal, so the class keeps no
''' state and the same key always gives the same result.
''' </summary>
Public Class DCB_Cluster_06F00000
    Public ReadOnly Property DESC() As String
        Get
            Return "SportBoat Cluster Megatech Twin Engine MY2010"
        End Get
    End Property
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Keys are compared as given, with no UCase step, so the spelling must match a label
            ' below exactly.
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
            ' Any key that is unlisted or misspelled falls through to False, so an unknown feature
            ' reads as not installed.
            Return False
        End Get
    End Property
End Class
