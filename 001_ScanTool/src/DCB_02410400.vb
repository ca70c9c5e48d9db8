''' <summary>
''' Returns a fixed description through DESC. The default Installed property upper-cases its
''' argument and returns True only for "NO HISTORY", so even "NORMAL KEY" returns False here.
''' </summary>
Public Class DCB_02410400

    Public ReadOnly Property DESC() As String
        Get
            Return "Spyder ECM Synerject 991 MY2008"
        End Get
    End Property

#Region "Normal/Advanced Switch Overloads"
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            type = UCase(type)
            Select Case type
                Case "NO HISTORY"
                    Return True
                Case Else
                    Return False
            End Select
        End Get
    End Property
#End Region

End Class
