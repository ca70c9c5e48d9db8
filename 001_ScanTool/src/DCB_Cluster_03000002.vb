''' <summary>
''' Gives fixed text through DESC. Installed has an empty Select Case, so it returns False for every
''' feature name.
''' </summary>
Public Class DCB_Cluster_03000002
    ReadOnly Property DESC() As String
        Get
            Return "ATV Cluster Flextronics Outlander EFI MY2008"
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
