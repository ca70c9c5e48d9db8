''' <summary>
''' Holds a fixed, case-insensitive capability table for one ECM description. Installed upper-cases
''' the feature name it is given, matches it against hard-coded labels, and returns the True or
''' False attached to the first match. A name not in the table returns False. No state is kept
''' between calls, so the two properties can be read in any order, any number of times.
''' </summary>
Public Class DCB_00220400

    ''' <summary>
    ''' Constant label for the unit whose capabilities Installed reports; it takes no input and
    ''' always returns the same text.
    ''' </summary>
    ReadOnly Property DESC() As String
        Get
            Return "Sea-Doo ECM Synerject 1503 GTX NA MY2006"
        End Get
    End Property

    ''' <summary>
    ''' Answers one yes/no question per call by string lookup alone; it reads no device data, so the
    ''' answer depends only on the name passed in.
    ''' </summary>
    ReadOnly Property Installed(ByVal [type] As String) As Boolean

        Get
            ' Upper-casing lets callers pass any casing, e.g. "tps" becomes "TPS" and returns
            ' True; the parameter is ByVal, so the caller's own variable is left unchanged.
            [type] = UCase([type])

            ' Labels match only as exact strings after upper-casing, so spacing and spelling must
            ' agree character for character, e.g. "HOURS SENSE SERVICE" as written.
            Select Case [type]
                Case "MPEM" : Return True
                Case "VIN NUMBER" : Return True
                Case "ENGINE NUMBER" : Return True
                Case "MODEL NUMBER" : Return True
                Case "TOTAL HOURS" : Return True
                Case "CUSTOMER NAME" : Return True
                Case "DELIVERY DATE" : Return True
                Case "LAST SERVICE BY" : Return True
                Case "LAST SERVICE DATE" : Return True
                Case "HOURS SENSE SERVICE" : Return True
                Case "RESET SERVICE" : Return True
                Case "NORMAL KEY" : Return True
                Case "LEARNING KEY" : Return True
                ' A name listed with False gives callers the same result as an unlisted name, so
                ' deleting such an entry would not change any answer.
                Case "RENTAL KEY" : Return False
                Case "THROTTLE OPENING DEG" : Return True
                Case "RESET THROTTLE OPENING DEG" : Return True
                Case "VARIANT SKI-DOO LEGEND/LYNX RANGER" : Return False
                Case "VARIANT SKI-DOO EXPEDTION/LYNX YETI" : Return False
                Case "RF PLATFORM" : Return False
                Case "YETI PLATFORM" : Return False
                Case "COOLING FAN" : Return False
                Case "ELECTROMECHANICAL REVERSE" : Return False
                Case "SEA-LEVEL APPLICATION" : Return False
                Case "HIGH ALTITUDE APPLICATION" : Return False
                Case "IGNITION OFFSET" : Return False
                Case "ENGINE SPEED" : Return False
                Case "MINMAX HIST" : Return True
                Case "FUEL LEVEL" : Return False
                Case "SPEED" : Return True
                Case "LAKE TEMP" : Return True
                Case "RPM" : Return True
                Case "TPS" : Return True
                Case "INTAKE AIR PRESSURE" : Return True
                Case "KNOCK SENSOR" : Return False
                Case "ATMOSPHERIC PRESSURE" : Return False
                Case "BATTERY VOLTAGE" : Return True
                Case "SHUTDOWN CYL 1" : Return True
                Case "SHUTDOWN CYL 2" : Return True
                Case "SHUTDOWN CYL 3" : Return True
                Case "ACTIVATE CYL 1" : Return True
                Case "ACTIVATE CYL 2" : Return True
                Case "ACTIVATE CYL 3" : Return True
                Case "SHUTFUELDOWN MAG" : Return False
                Case "SHUTFUELDOWN PTO" : Return False
                Case "SHUTFUELIGN PTO" : Return False
                Case "SHUTFUELIGN MAG" : Return False
                Case "INTAKE TEMP" : Return True
                Case "ENGINE TEMP" : Return True
                Case "EXHAUST TEMP" : Return True
                Case "RADIATOR TEMP" : Return False
                Case "RUNNING INDICATOR" : Return True
                Case "IDLING INDICATOR" : Return True
                Case "START BUTTON" : Return True
                Case "DROWNED MODE" : Return True
                Case "RER" : Return False
                Case "CUT OFF SWITCH" : Return False
                Case "DESS SWITCH" : Return False
                Case "LOW OIL" : Return False
                Case "DESS STATUS" : Return False
                Case "REAL TIME" : Return True
                Case "TOPS POSITION" : Return True
                Case "IBV POSITION" : Return False
                Case "IACV POSITION" : Return False
                Case "ENABLE FUEL PUMP" : Return True
                Case "DISABLE FUEL PUMP" : Return True
                Case "FUEL PRESSURE RELIEF" : Return True
                Case "FUEL PUMP" : Return True
                Case "BUZZER" : Return True
                Case "RELAY2" : Return False
                Case "RELAY3" : Return False
                ' Select Case runs only the first matching label, so this second COOLING FAN entry
                ' is never reached; the entry above decides the result, and editing only this line
                ' changes nothing.
                Case "COOLING FAN" : Return False
                Case "SELF-TEST" : Return True
                Case "INJECTOR FLOW MEASUREMENT PTO" : Return False
                Case "INJECTOR FLOW MEASUREMENT MAG" : Return False
                Case "INJECTOR FLOW MEASUREMENT OUTER PTO" : Return False
                Case "INJECTOR FLOW MEASUREMENT INNER PTO" : Return False
                Case "INJECTOR FLOW MEASUREMENT OUTER MAG" : Return False
                Case "INJECTOR FLOW MEASUREMENT INNER MAG" : Return False
                Case "HISTORY" : Return True
                Case "LED RUNNING" : Return True
                Case "LED IDLE SPEED" : Return True
                Case "LED START BUTTON" : Return True
                Case "LED DROWNED" : Return True
                Case "LED TOPS" : Return True
                ' Any name with no label above, such as "BLOW BY VALVE", an empty string or a
                ' misspelling, ends here and reads as not installed.
                Case Else
                    Return False
            End Select

        End Get

    End Property
End Class
