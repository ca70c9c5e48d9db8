''' <summary>
''' DESC gives fixed description text. Installed lists no features, so each lookup falls through and
''' returns False.
''' </summary>
Public Class DCB_Cluster_03610000
    ReadOnly Property DESC() As String
        Get
            Return "ATV Cluster Flextronics (with clock) Outlander DPS (EFI) MY2011"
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
