''' <summary>
''' Describes a cluster variant through fixed DESC text and the default indexed property Installed,
''' which maps a feature name to True or False without keeping any state.
''' </summary>
Public Class DCB_Cluster_01020100
    ReadOnly Property DESC() As String
        Get
            Return "Ski-Doo Cluster XF/Tundra LE Flextronics MY2011"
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
                    ' Listing this case with False matches the fall-through result. Fourteen names
                    ' return True here, which is the ten of DCB_Cluster_01020000 plus LED HANDLE,
                    ' LED HANDLE DOWN, LED HANDLE UP and LED HIGH BEAM BUTTON.
                    Return False
                Case "REVERSE"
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
                Case "SKIDOO CLUSTER"
                    Return True
            End Select
            Return False
        End Get
    End Property
End Class
