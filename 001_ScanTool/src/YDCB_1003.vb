''' <summary>
''' Reports which scan-tool functions this ECU profile supports and gives a fixed description text.
''' A caller passes Installed one whole key string, a function label with its trailing code, and
''' gets True only for the keys listed in the Select Case. Neither property keeps any state, so they
''' can be read any number of times and in any order.
''' </summary>
Public Class YDCB_1003
    Public ReadOnly Property DESC() As String
        Get
            Return "VX110 PWC"
        End Get
    End Property
    ''' <summary>
    ''' Matches the whole key, trailing code included, so a known label with a different code is
    ''' treated as unsupported.
    ''' </summary>
    Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Select Case type
                Case "ENGINE HOURS BY RPM D00A"
                    Return True
                Case "DETECT ECU AND READ CONFIG D001"
                    Return True
                Case "READ ECU NUMBER D003"
                    Return True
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
                ' Two different labels end in D009, and both return True, so either spelling of
                ' the clear-faults request is accepted.
                Case "CLEAR FAULTS BANK B D009"
                    Return True
                Case "CLEAR FAULTS D009"
                    Return True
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
                ' The fault-table key carries this class's own number, so asking for
                ' FAUL_TABLE_1004 here returns False.
                Case "FAUL_TABLE_1003"
                    Return True


            End Select
            ' Any key not listed above ends here, including Nothing and the empty string. For
            ' example, ENGINE MONITOR D022 returns False, while ENGINE MONITOR D01E returns True.
            Return False
        End Get

    End Property
End Class
