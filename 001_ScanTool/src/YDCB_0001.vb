''' <summary>
''' Smaller outboard capability table with the same OUTBOARD label as YDCB_0000. Installed returns
''' True for five exact keys and False for any other key.
''' </summary>
Public Class YDCB_0001
    Public ReadOnly Property DESC() As String
        Get
            Return "OUTBOARD"
        End Get
    End Property
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Select Case type
                Case "DETECT ECU AND READ CONFIG D001"
                    Return True
                Case "READ ECU NUMBER D003"
                    Return True
                ' Active faults use the D004 token here, not D027, so asking with the YDCB_0000
                ' key returns False.
                Case "READ ACTIVE FAULTS STATUS D004"
                    Return True
                Case "ENGINE MONITOR D036"
                    Return True

                Case "FAUL_TABLE_0001"
                    Return True
            End Select
            Return False
        End Get
    End Property
End Class
