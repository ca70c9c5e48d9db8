''' <summary>
''' ECU capability table whose DESC names an ATV ECM. Installed upper-cases the key and returns True
''' only for "NORMAL KEY" and "NO HISTORY", and False for anything else.
''' </summary>
Public Class DCB_FFFFFFFF' 2008 and 2009
    Public ReadOnly Property DESC() As String
        Get
            Return "ATV ECM Synerject 449 DS 450 MY2008/MY2009"
        End Get
    End Property
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            type = UCase(type)
            ' Keys that DCB_Default answers True for, such as "VIN NUMBER", return False here.
            Select Case type

                Case "NORMAL KEY"
                    Return True
                Case "NO HISTORY"
                    Return True

            End Select
            Return False
        End Get
    End Property

End Class
