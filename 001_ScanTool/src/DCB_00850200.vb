''' <summary>
''' Supplies the description and per-feature availability answers for a further module model through
''' the same two-member shape as the other tables, so callers can query any of them alike by
''' indexing with a feature key. Each call upper-cases the key, selects one branch and returns its
''' fixed Boolean, and unknown keys get False. Nothing is stored between calls.
''' </summary>
Public Class DCB_00850200
    Public ReadOnly Property DESC() As String
        Get
            ' Same text on every call; it identifies which module this table describes.
            Return "Sea-Doo ECM Bosch 1503 DT MY2011"
        End Get
    End Property

    ''' <summary>
    ''' As the Default indexed property, obj("TPS") and obj.Installed("TPS") are the same call.
    ''' Reassigning the ByVal key below does not touch the caller's string.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Normalising to upper case lets "Intake Temp" reach the "INTAKE TEMP" branch and
            ' return True. Whitespace is not normalised, so " RPM" falls through to False.
            type = UCase(type)
            Select Case type
                'type test function

                Case "VIN NUMBER"
                    Return True
                Case "ENGINE NUMBER"
                    Return True
                Case "MODEL NUMBER"
                    Return True
                Case "TOTAL HOURS"
                    Return True
                Case "CUSTOMER NAME"
                    Return True
                Case "DELIVERY DATE"
                    Return True
                Case "LAST SERVICE BY"
                    Return True
                Case "LAST SERVICE DATE"
                    Return True
                Case "HOURS SENSE SERVICE"
                    Return True
                Case "RESET SERVICE"
                    Return True
                Case "NORMAL KEY"
                    Return True
                Case "LEARNING KEY"
                    Return True
                Case "RENTAL KEY"
                    Return True
                Case "THROTTLE OPENING DEG"
                    Return True
                Case "RESET THROTTLE OPENING DEG"
                    Return True
                Case "MINMAX HIST"
                    Return True
                Case "FUEL LEVEL"
                    Return False
                Case "SPEED"
                    Return True
                Case "LAKE TEMP"
                    Return True
                Case "RPM"
                    Return True
                Case "TPS"
                    Return True
                Case "INTAKE AIR PRESSURE"
                    Return True
                Case "BATTERY VOLTAGE"
                    Return True
                ' The three SHUTDOWN CYL keys report False while the matching ACTIVATE CYL keys
                ' report True, so callers checking each prefix get different answers for the same
                ' cylinder number.
                Case "SHUTDOWN CYL 1"
                    Return False
                Case "SHUTDOWN CYL 2"
                    Return False
                Case "SHUTDOWN CYL 3"
                    Return False
                Case "ACTIVATE CYL 1"
                    Return True
                Case "ACTIVATE CYL 2"
                    Return True
                Case "ACTIVATE CYL 3"
                    Return True
                Case "INTAKE TEMP"
                    Return True
                Case "ENGINE TEMP"
                    Return True
                Case "EXHAUST TEMP"
                    Return True
                Case "RADIATOR TEMP"
                    Return False
                Case "RUNNING INDICATOR"
                    Return True
                Case "IDLING INDICATOR"
                    Return True
                Case "START BUTTON"
                    Return True
                Case "DROWNED MODE"
                    Return True
                Case "RER"
                    Return False
                Case "CUT OFF SWITCH"
                    Return False
                Case "DESS SWITCH"
                    Return False
                Case "LOW OIL"
                    Return False
                Case "DESS STATUS"
                    Return False
                Case "REAL TIME"
                    Return True
                Case "TOPS POSITION"
                    Return True
                Case "IBV POSITION"
                    Return False
                Case "IACV POSITION"
                    Return False
                Case "BLOW BY VALVE"
                    Return True
                Case "ENABLE FUEL PUMP"
                    Return True
                Case "DISABLE FUEL PUMP"
                    Return True
                Case "FUEL PRESSURE RELIEF"
                    Return True
                Case "FUEL PUMP"
                    Return True
                ' BUZZER reports True in this table, while both other tables in this document
                ' return False for it. The remaining keys carry the same answers as the first
                ' table.
                Case "BUZZER"
                    Return True
                Case "IS MONITOR"
                    Return True
                Case "IS HISTORY"
                    Return True

                Case "HISTORY"
                    Return True
                Case "NO ACTIVATE"
                    Return True
                Case "NO HISTORY"
                    Return False
                Case "NO MONITOR"
                    Return True
            End Select
            ' Keys not present above end here as not installed, including "NOT SUPPORTED", which
            ' the second table in this document accepts.
            Return False

        End Get
    End Property
End Class
