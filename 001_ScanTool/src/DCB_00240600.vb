''' <summary>
''' Answers capability queries for the unit named by DESC: callers index an instance with a feature
''' name and get a Boolean saying whether the scan tool should treat that feature, reading, test or
''' LED as present. The name is upper-cased and matched against a fixed list of literal answers, so
''' casing in the caller does not matter but spelling, spacing and punctuation do. No state is kept
''' and every answer is a constant, so instances are interchangeable and calls may come in any
''' order. Any name without a Case here reads as False, exactly like a name listed as False.
''' </summary>
Public Class DCB_00240600

    ''' <summary>
    ''' Fixed label that never varies per instance, so it can show which capability table is in use.
    ''' </summary>
    Public ReadOnly Property DESC() As String
        Get
            Return "Sportboat ECM Synerject 1503 HO Sportboat SECU MY2009"
        End Get
    End Property

    ''' <summary>
    ''' Default property, so callers can write instance("Fuel Pump") without naming Installed; the
    ''' result is True only when a Case below returns True.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Upper-casing the key matches it against the all-caps Case labels, so "Lake Temp"
            ' becomes "LAKE TEMP" and returns True; UCase follows the current culture's casing
            ' rules, and any other difference in the text falls through to False.
            type = UCase(type)
            Select Case type
                ' MPEM reads as absent here while DCB_00250200 reports it present, so code that
                ' branches on MPEM takes different paths for the two units.
                Case "MPEM"
                    Return False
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
                ' Rental key is True here but False in DCB_00250200.
                Case "RENTAL KEY"
                    Return True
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
                ' Per-cylinder shutdown and activation are all True for cylinders 1 to 3, whereas
                ' the SHUTFUEL entries further down are all False.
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
                ' Every fuel pump action and the fuel pressure relief read as available for this
                ' unit.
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
                ' ECM_VAR_BYTES is True here and False in DCB_00250200.
                Case "ECM_VAR_BYTES"
                    Return True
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
                Case "LED TOPS"
                    Return True
                ' The VTS button LEDs and the low-fuel LED have Cases only in this table;
                ' DCB_00250200 lacks them and answers False through its fallback.
                Case "LED VTS DOWN BUTTON"
                    Return True
                Case "LED VTS UP BUTTON"
                    Return True
                Case "LED LOW FUEL"
                    Return True
            End Select
            ' Reached for any key without a Case, for example BLOW BY VALVE, which DCB_00250200
            ' lists as True; an unknown or misspelt name therefore reads as not installed instead
            ' of raising an error.
            Return False
        End Get
    End Property

End Class
