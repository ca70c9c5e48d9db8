''' <summary>
''' Answers capability queries for the unit named by DESC through a default indexed property that
''' maps an upper-cased feature name to a fixed Boolean. The list of names largely matches
''' DCB_00240600, and callers use both the same way, so switching tables changes only the answers.
''' Here MPEM and BLOW BY VALVE are True while RENTAL KEY and ECM_VAR_BYTES are False, and the VTS
''' and low-fuel LED names have no Case at all. No state is held and each answer is a literal, so
''' calls need no particular order.
''' </summary>
Public Class DCB_00250200

    ''' <summary>
    ''' Fixed label, the same for every instance, so it can show which capability table is
    ''' answering.
    ''' </summary>
    Public ReadOnly Property DESC() As String
        Get
            Return "Sea-Doo ECM Synerject 1503 RXP BV-IC MY2004"
        End Get
    End Property

    ''' <summary>
    ''' Default property: instance("rpm") returns the same as instance.Installed("RPM").
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Upper-casing makes the match case-insensitive against the all-caps labels; spacing,
            ' hyphens and slashes must still match exactly, or the key drops to the False
            ' fallback.
            type = UCase(type)
            Select Case type
                ' MPEM is True here, opposite to DCB_00240600.
                Case "MPEM"
                    Return True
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
                ' Rental key is False here although DCB_00240600 reports it True.
                Case "RENTAL KEY"
                    Return False
                Case "THROTTLE OPENING DEG"
                    Return True
                Case "RESET THROTTLE OPENING DEG"
                    Return True
                Case "VARIANT SKI-DOO LEGEND/LYNX RANGER"
                    Return False
                Case "VARIANT SKI-DOO EXPEDTION/LYNX YETI"
                    Return False
                Case "RF PLATFORM"
                    Return False
                Case "YETI PLATFORM"
                    Return False
                Case "COOLING FAN"
                    Return False
                Case "ELECTROMECHANICAL REVERSE"
                    Return False
                Case "SEA-LEVEL APPLICATION"
                    Return False
                Case "HIGH ALTITUDE APPLICATION"
                    Return False
                Case "IGNITION OFFSET"
                    Return False
                Case "ENGINE SPEED"
                    Return False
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
                Case "KNOCK SENSOR"
                    Return False
                Case "ATMOSPHERIC PRESSURE"
                    Return False
                Case "BATTERY VOLTAGE"
                    Return True
                ' Cylinder shutdown and activation read as available for cylinders 1 to 3, while
                ' the four SHUTFUEL variants below read as absent.
                Case "SHUTDOWN CYL 1"
                    Return True
                Case "SHUTDOWN CYL 2"
                    Return True
                Case "SHUTDOWN CYL 3"
                    Return True
                Case "ACTIVATE CYL 1"
                    Return True
                Case "ACTIVATE CYL 2"
                    Return True
                Case "ACTIVATE CYL 3"
                    Return True
                Case "SHUTFUELDOWN MAG"
                    Return False
                Case "SHUTFUELDOWN PTO"
                    Return False
                Case "SHUTFUELIGN PTO"
                    Return False
                Case "SHUTFUELIGN MAG"
                    Return False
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
                ' BLOW BY VALVE has a Case only in this table; DCB_00240600 answers it through its
                ' fallback as False.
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
                Case "BUZZER"
                    Return True
                Case "RELAY2"
                    Return False
                Case "RELAY3"
                    Return False
                Case "COOLING FAN"
                    Return False
                Case "SELF-TEST"
                    Return True
                Case "INJECTOR FLOW MEASUREMENT PTO"
                    Return False
                Case "INJECTOR FLOW MEASUREMENT MAG"
                    Return False
                Case "INJECTOR FLOW MEASUREMENT OUTER PTO"
                    Return False
                Case "INJECTOR FLOW MEASUREMENT INNER PTO"
                    Return False
                Case "INJECTOR FLOW MEASUREMENT OUTER MAG"
                    Return False
                Case "INJECTOR FLOW MEASUREMENT INNER MAG"
                    Return False
                ' ECM_VAR_BYTES is False here and True in DCB_00240600.
                Case "ECM_VAR_BYTES"
                    Return False
                Case "HISTORY"
                    Return True
                Case "LED RUNNING"
                    Return True
                Case "LED IDLE SPEED"
                    Return True
                Case "LED START BUTTON"
                    Return True
                Case "LED DROWNED"
                    Return True
                ' The LED list ends with TOPS; LED VTS DOWN BUTTON, LED VTS UP BUTTON and LED LOW
                ' FUEL are answered True by DCB_00240600 but reach the fallback here.
                Case "LED TOPS"
                    Return True
            End Select
            ' Any key with no Case, misspelt or simply unknown to this table, returns False, so
            ' absent and unlisted features look the same to callers.
            Return False
        End Get
    End Property

End Class
