''' <summary>
''' Gives a constant description through DESC. The default Installed property upper-cases the name
''' and returns True only for "NORMAL KEY" and "NO HISTORY", and False for anything else.
''' </summary>
Public Class DCB_02810000

    Public ReadOnly Property DESC() As String
        Get
            Return "Spyder ECM Bosch Freedom MY2010"
        End Get
    End Property

#Region "Normal/Advanced Switch Overloads"
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            type = UCase(type)
            Select Case type
                Case "NORMAL KEY"
                    Return True
                Case "NO HISTORY"
                    Return True
                Case Else
                    Return False
            End Select
        End Get
    End Property
#End Region

End Class
