''' <summary>
''' Describes a cluster variant with a smaller feature set. DESC gives fixed text, and the default
''' indexed property Installed maps a feature name to True or False without keeping any state.
''' </summary>
Public Class DCB_Cluster_01010000
    ReadOnly Property DESC() As String
        Get
            Return "Ski-Doo Cluster LE Flextronics NA MY2008"
        End Get
    End Property
    Default ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Seventeen names return True. There are no LED HANDLE or LED THUMB cases, so
            ' instance("LED THUMB UP") matches nothing and returns False from the last line.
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
                Case "SKIDOO CLUSTER"
                    Return True
            End Select
            Return False
        End Get
    End Property
End Class
