''' <summary>
''' DESC returns a fixed label. Installed, the default property, upper-cases the requested name and
''' answers True only for "NORMAL KEY" or "NO HISTORY", so a query for "history" gives False.
''' </summary>
Public Class DCB_03010001

    Public ReadOnly Property DESC() As String
        Get
            Return "ATV ECM Synerject 400 Outlander MY2008/MY2009"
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
