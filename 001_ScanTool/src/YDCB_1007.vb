''' <summary>
''' Tells a caller whether a full function key is available on this ECU profile and provides a fixed
''' description text. Installed returns True only for the exact keys listed, with the trailing code
''' counted as part of the key. Its cases match those of YDCB_1003 except that the BANK B
''' clear-faults key and the fault-table number differ. No state is held between calls.
''' </summary>
Public Class YDCB_1007
    Public ReadOnly Property DESC() As String
        Get
            Return "PWC"
        End Get
    End Property
    Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Select Case type
                Case "DETECT ECU AND READ CONFIG D001"
                    Return True
                Case "READ ECU NUMBER D003"
                    Return True
                ' Fault reads and the engine monitor use D01C, D01D and D01E here. ENGINE MONITOR
                ' D023, for instance, returns False.
                Case "READ ACTIVE FAULTS STATUS D01C"
                    Return True
                Case "READ OCCURRED FAULTS STATUS D01D"
                    Return True
                Case "READ TOTAL ENGINE HOURS D007"
                    Return True
                Case "ENGINE MONITOR D01E"
                    Return True
                Case "CLEAR FAULTS D01F"
                    Return True
                ' Both clear-faults codes are accepted, D01F above and D009 here.
                Case "CLEAR FAULTS D009"
                    Return True
                Case "ENGINE HOURS BY RPM D00A"
                    Return True
                ' Each coil has its own key: D00B, D00C, D019 and D020. The paired ampersand
                ' labels are not listed.
                Case "ACTIVATE IGNITION COILS 1 D00B"
                    Return True
                Case "ACTIVATE IGNITION COILS 2 D00C"
                    Return True
                Case "ACTIVATE IGNITION COILS 3 D019"
                    Return True
                Case "ACTIVATE IGNITION COILS 4 D020"
                    Return True
                Case "ACTIVATE INJECTOR 1 D00D"
                    Return True
                Case "ACTIVATE INJECTOR 2 D00E"
                    Return True
                Case "ACTIVATE INJECTOR 3 D00F"
                    Return True
                Case "ACTIVATE INJECTOR 4 D010"
                    Return True
                Case "ACTIVATE FUEL PUMP D011"
                    Return True
                Case "DROP CYLINDER 1 D013"
                    Return True
                Case "DROP CYLINDER 2 D014"
                    Return True
                Case "DROP CYLINDER 3 D015"
                    Return True
                Case "DROP CYLINDER 4 D016"
                    Return True
                Case "FAUL_TABLE_1007"
                    Return True

            End Select
            ' Unlisted keys, including Nothing and the empty string, fall through to False.
            Return False
        End Get

    End Property
End Class
