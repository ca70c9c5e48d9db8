''' <summary>
''' Says whether a full function key string is supported by this ECU profile and returns a fixed
''' description text. Installed compares the whole key, label and trailing code, against the cases
''' below, returning True on a match and False otherwise. No state is kept between reads.
''' </summary>
Public Class YDCB_1006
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
                ' The fault reads here use D004 for active faults and D006 for occurred faults.
                ' The D01C, D024 and D01D forms of these labels return False.
                Case "READ ACTIVE FAULTS STATUS D004"
                    Return True
                Case "READ OCCURRED FAULTS STATUS D006"
                    Return True
                Case "READ TOTAL ENGINE HOURS D007"
                    Return True
                Case "ENGINE MONITOR D025"
                    Return True
                ' Only the D009 clear-faults key is listed, so CLEAR FAULTS D01F returns False for
                ' this profile.
                Case "CLEAR FAULTS D009"
                    Return True
                Case "ENGINE HOURS BY RPM D00A"
                    Return True
                ' Ignition coils are keyed as the pairs 1 & 4 and 2 & 3. Single-coil keys are not
                ' accepted.
                Case "ACTIVATE IGNITION COILS 1 & 4 D00B"
                    Return True
                Case "ACTIVATE IGNITION COILS 2 & 3 D00C"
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
                Case "ACTIVATE IDLE BYPASS VALVE MOTOR D012"
                    Return True
                Case "DROP CYLINDER 1 D013"
                    Return True
                Case "DROP CYLINDER 2 D014"
                    Return True
                Case "DROP CYLINDER 3 D015"
                    Return True
                Case "DROP CYLINDER 4 D016"
                    Return True
                Case "FAUL_TABLE_1006"
                    Return True

            End Select
            ' Any key not matched above, including Nothing or an empty string, is reported as
            ' unsupported.
            Return False
        End Get

    End Property
End Class
