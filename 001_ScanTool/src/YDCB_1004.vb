''' <summary>
''' Answers whether a given function key string is supported by this ECU profile and supplies a
''' fixed description text. Installed returns True only for the listed full keys, label and trailing
''' code together. Nothing is stored between calls.
''' </summary>
Public Class YDCB_1004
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
                ' Active faults are read only under D024, so the D01C form of this label returns
                ' False here.
                Case "READ ACTIVE FAULTS STATUS D024"
                    Return True
                Case "READ OCCURRED FAULTS STATUS D01D"
                    Return True
                Case "READ TOTAL ENGINE HOURS D007"
                    Return True
                Case "ENGINE MONITOR D022"
                    Return True
                ' Both CLEAR FAULTS D01F and CLEAR FAULTS D009 are listed, so either code is
                ' accepted.
                Case "CLEAR FAULTS D01F"
                    Return True
                Case "CLEAR FAULTS D009"
                    Return True
                Case "ENGINE HOURS BY RPM D00A"
                    Return True
                ' Ignition coils are keyed in pairs, 1 & 4 and 2 & 3. Single-coil keys such as
                ' ACTIVATE IGNITION COILS 1 D00B therefore return False for this profile.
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
                Case "DROP CYLINDER 1 D013"
                    Return True
                Case "DROP CYLINDER 2 D014"
                    Return True
                Case "DROP CYLINDER 3 D015"
                    Return True
                Case "DROP CYLINDER 4 D016"
                    Return True
                Case "FAUL_TABLE_1004"
                    Return True

            End Select
            ' Any unlisted key falls through to here, including Nothing, the empty string and
            ' paired labels that carry a different trailing code.
            Return False
        End Get

    End Property
End Class
