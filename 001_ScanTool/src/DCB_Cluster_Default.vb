''' <summary>
''' Fallback cluster table whose DESC reports that the code bytes were not identified. Installed
''' returns False for every key, including the four that are listed, so no cluster feature is
''' offered.
''' </summary>
Public Class DCB_Cluster_Default
    Public ReadOnly Property DESC() As String
        Get
            Return "Could not identify Cluster Diagnostic Code Bytes"
        End Get
    End Property
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Select Case type
                Case "Language"
                    Return False
                Case "Units"
                    Return False
                Case "Compass Pitch"
                    Return False
                Case "Model Year"
                    Return False
            End Select
            Return False
        End Get
    End Property
End Class
