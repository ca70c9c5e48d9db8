''' <summary>
''' Outboard ECU capability table. DESC returns only the label OUTBOARD, and the default indexed
''' property Installed says whether a named diagnostic operation is supported. Each key joins an
''' operation name to a trailing code token, and every listed key returns True, so being in the list
''' is the whole answer. The table holds no state, and each call stands alone.
''' </summary>
Public Class YDCB_0000
    Public ReadOnly Property DESC() As String
        Get
            Return "OUTBOARD"
        End Get
    End Property
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Keys are compared as given, without the UCase step used by the DCB_ tables. The
            ' caller must pass the full string, code token included, exactly as written, so
            ' "ENGINE MONITOR" alone returns False.
            Select Case type
                Case "DETECT ECU AND READ CONFIG D001"
                    Return True
                Case "READ ECU NUMBER D003"
                    Return True
                Case "READ ACTIVE FAULTS STATUS D027"
                    Return True
                Case "READ OCCURRED FAULTS STATUS D028"
                    Return True
                Case "READ TOTAL ENGINE HOURS D007"
                    Return True
                Case "ENGINE MONITOR D029"
                    Return True
                Case "CLEAR FAULTS D009"
                    Return True
                Case "ENGINE HOURS BY RPM D02A"
                    Return True
                ' Ignition coils, injectors and cylinder drops each run from 1 to 6, and each
                ' number has its own key with its own code token.
                Case "ACTIVATE IGNITION COILS 1 D00B"
                    Return True
                Case "ACTIVATE IGNITION COILS 2 D00C"
                    Return True
                Case "ACTIVATE IGNITION COILS 3 D019"
                    Return True
                Case "ACTIVATE IGNITION COILS 4 D020"
                    Return True
                Case "ACTIVATE IGNITION COILS 5 D02B"
                    Return True
                Case "ACTIVATE IGNITION COILS 6 D02C"
                    Return True
                Case "ACTIVATE INJECTOR 1 D00D"
                    Return True
                Case "ACTIVATE INJECTOR 2 D00E"
                    Return True
                Case "ACTIVATE INJECTOR 3 D00F"
                    Return True
                Case "ACTIVATE INJECTOR 4 D010"
                    Return True
                Case "ACTIVATE INJECTOR 5 D02D"
                    Return True
                Case "ACTIVATE INJECTOR 6 D02E"
                    Return True
                Case "ACTIVATE FUEL PUMP D011"
                    Return True
                Case "ACTIVATE ELECTRIC OIL PUMP D02F"
                    Return True
                Case "DROP CYLINDER 1 D030"
                    Return True
                Case "DROP CYLINDER 2 D031"
                    Return True
                Case "DROP CYLINDER 3 D032"
                    Return True
                Case "DROP CYLINDER 4 D033"
                    Return True
                Case "DROP CYLINDER 5 D034"
                    Return True
                Case "DROP CYLINDER 6 D035"
                    Return True
                ' The fault-table key ends with the same 0000 as the class name. YDCB_0001 answers
                ' True for the key ending in 0001 instead.
                Case "FAUL_TABLE_0000"
                    Return True
            End Select
            ' Any other key, including one from YDCB_0001 such as the D004 fault key, returns
            ' False.
            Return False
        End Get
    End Property
End Class
