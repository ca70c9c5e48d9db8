''' <summary>
''' Describes a cluster variant with a reduced feature set. DESC returns fixed text, and the default
''' indexed property Installed maps a feature name to a Boolean without keeping state.
''' </summary>
Public Class DCB_Cluster_01020000
    ReadOnly Property DESC() As String
        Get
            Return "Ski-Doo Cluster XF LE Flextronics MY2010"
        End Get
    End Property
    Default ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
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
                    ' This explicit False gives the same result as falling through. Ten names
                    ' return True, and unlisted ones such as "ENGINE HIGH TEMP" also reach the
                    ' final False.
                    Return False
                Case "REVERSE"
                    Return True
                Case "LED HIGH BEAM"
                    Return True
                Case "LED LOW FUEL"
                    Return True
                Case "LED LOW OIL"
                    Return True
                Case "SKIDOO CLUSTER"
                    Return True
            End Select
            Return False
        End Get
    End Property
End Class
