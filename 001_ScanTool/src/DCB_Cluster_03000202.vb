''' <summary>
''' DESC returns fixed text. Installed lists no cases, so every name queried falls straight through
''' to Return False.
''' </summary>
Public Class DCB_Cluster_03000202
    ReadOnly Property DESC() As String
        Get
            Return "ATV Cluster Flextronics Renegade DPS (Tremor) MY2009"
        End Get
    End Property
    Default ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Select Case type
            End Select
            Return False
        End Get
    End Property
End Class
