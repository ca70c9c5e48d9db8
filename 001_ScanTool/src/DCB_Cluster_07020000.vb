''' <summary>
''' Capability table for a cluster variant that offers no features: DESC gives its label, and
''' Installed returns False for every key through Case Else.
''' </summary>
Public Class DCB_Cluster_07020000
    Public ReadOnly Property DESC() As String
        Get
            Return "ATV Cluster Flextronics XT DPS (TSS) 500kbit/sec MY2011"
        End Get
    End Property
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Select Case type

                Case Else
                    Return False
            End Select
            Return False
        End Get
    End Property
End Class
