''' <summary>
''' Describes one instrument cluster variant for callers that look up features by name. DESC returns
''' fixed description text. The default indexed property Installed turns a feature name into True or
''' False. Because Installed is the default property, a caller can write instance("SPEED") instead
''' of instance.Installed("SPEED"). The class keeps no state, so the same name always gives the same
''' answer.
''' </summary>
Public Class DCB_Cluster_01000100
    ReadOnly Property DESC() As String
        Get
            Return "Ski-Doo Cluster HE Flextronics NA MY2009"
        End Get
    End Property
    Default ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Twenty-three names return True here. An unlisted name, or Nothing (which compares
            ' equal to an empty string), matches no case and reaches the final Return False.
            Select Case type
                Case "FUEL LEVEL"
                    Return True
                Case "SPEED"
                    Return True
                Case "RPM"
                    Return True
                Case "TRIP HOURS"
                    Return True
                Case "TRIP DISTANCE A"
                    Return True
                Case "TRIP DISTANCE B"
                    Return True
                Case "REVERSE"
                    Return True
                Case "ENGINE HIGH TEMP"
                    Return True
                Case "ENGINE WARMING"
                    Return True
                Case "LED HANDLE"
                    Return True
                Case "LED HANDLE DOWN"
                    Return True
                Case "LED HANDLE UP"
                    Return True
                Case "LED HIGH BEAM"
                    Return True
                Case "LED HIGH BEAM BUTTON"
                    Return True
                Case "LED LOW FUEL"
                    Return True
                Case "LED LOW OIL"
                    Return True
                Case "LED LOW BATTERY"
                    Return True
                Case "LED MODE BUTTON"
                    Return True
                Case "LED SET BUTTON"
                    Return True
                Case "LED THUMB"
                    Return True
                Case "LED THUMB DOWN"
                    Return True
                Case "LED THUMB UP"
                    Return True
                Case "SKIDOO CLUSTER"
                    Return True
            End Select
            Return False
        End Get
    End Property
End Class
