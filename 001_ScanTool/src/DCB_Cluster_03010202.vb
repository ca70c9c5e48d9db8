''' <summary>
''' DESC returns fixed text. With no Case branches, Installed falls through to False for every
''' feature name it receives.
''' </summary>
Public Class DCB_Cluster_03010202
    ReadOnly Property DESC() As String
        Get
            Return "ATV Cluster Flextronics Outlander DPS (EFI) MY2009"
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
