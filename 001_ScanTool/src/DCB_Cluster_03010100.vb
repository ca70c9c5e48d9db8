''' <summary>
''' DESC gives fixed text. The empty Select Case in Installed means every feature lookup ends at
''' Return False.
''' </summary>
Public Class DCB_Cluster_03010100
    ReadOnly Property DESC() As String
        Get
            Return "ATV Cluster Flextronics EVOQ MY2007"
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
