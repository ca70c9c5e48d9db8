''' <summary>
''' Lists the function keys this ECU profile accepts and returns a fixed description text. A caller
''' checks one full key at a time through Installed: a listed key gives True and anything else gives
''' False. Both properties are stateless, so repeated or reordered reads always return the same
''' answers.
''' </summary>
Public Class YDCB_1005
    Public ReadOnly Property DESC() As String
        Get
            Return "later FZR/FZS PWC"
        End Get
    End Property
    Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            Select Case type
                Case "DETECT ECU AND READ CONFIG D001"
                    Return True
                Case "READ ECU NUMBER D003"
                    Return True
                ' Active faults use the D024 code and the engine monitor uses D023. The same
                ' labels with other codes, such as READ ACTIVE FAULTS STATUS D01C, return False.
                Case "READ ACTIVE FAULTS STATUS D024"
                    Return True
                Case "READ OCCURRED FAULTS STATUS D01D"
                    Return True
                Case "READ TOTAL ENGINE HOURS D007"
                    Return True
                Case "ENGINE MONITOR D023"
                    Return True
                Case "CLEAR FAULTS D01F"
                    Return True
                Case "CLEAR FAULTS D009"
                    Return True
                Case "ENGINE HOURS BY RPM D00A"
                    Return True
                ' Each of the four ignition coils has its own key. The ampersand pair forms, such
                ' as ACTIVATE IGNITION COILS 1 & 4 D00B, are not listed and return False.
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
                ' The fault-table key includes this class's own number.
                Case "FAUL_TABLE_1005"
                    Return True
            End Select
            ' Fallback for every unlisted key, including Nothing and the empty string.
            Return False
        End Get

    End Property
End Class
