''' <summary>
''' Decides whether a given full function key is supported for this ECU profile and supplies a fixed
''' description text. Installed checks the whole key, label and trailing code together, against the
''' listed cases, returning True on a match and False otherwise. No value is stored, so results
''' never change between reads.
''' </summary>
Public Class YDCB_1010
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
                ' Active faults use D021 and the engine monitor uses D026. The D01C, D024 and D023
                ' forms of these labels therefore return False here.
                Case "READ ACTIVE FAULTS STATUS D021"
                    Return True
                Case "READ OCCURRED FAULTS STATUS D01D"
                    Return True
                Case "READ TOTAL ENGINE HOURS D007"
                    Return True
                Case "ENGINE MONITOR D026"
                    Return True
                ' Both clear-faults keys, D01F and D009, are accepted.
                Case "CLEAR FAULTS D01F"
                    Return True
                Case "CLEAR FAULTS D009"
                    Return True
                Case "ENGINE HOURS BY RPM D00A"
                    Return True
                ' Coils 1 to 4 are each keyed on their own, so the ampersand pair keys return
                ' False.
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
                ' The fault-table key carries this class's own number.
                Case "FAUL_TABLE_1010"
                    Return True

            End Select
            ' Fallback for any key not listed, including Nothing and the empty string. For
            ' example, READ ACTIVE FAULTS STATUS D024 returns False.
            Return False
        End Get

    End Property
End Class
