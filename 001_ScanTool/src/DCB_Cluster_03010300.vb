''' <summary>
''' Provides fixed DESC text. Installed's Select Case has no branches, so any feature query, such as
''' instance("RPM"), returns False.
''' </summary>
Public Class DCB_Cluster_03010300
    ReadOnly Property DESC() As String
        Get
            Return "ATV Cluster Flextronics (new soft Country setting) Renegade DPS (Tremor) MY2010"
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
