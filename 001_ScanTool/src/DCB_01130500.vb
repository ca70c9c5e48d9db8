''' <summary>
''' Answers whether a named feature, reading or test is installed for a second configuration, by
''' matching an upper-cased text key against a fixed table. It has the same shape as DCB_01130400, a
''' constant DESC label plus a default Installed lookup, and holds no state between calls. Across
''' the keys shown, the two tables give the same answers except for COOLING FAN. Anything not listed
''' returns False.
''' </summary>
Public Class DCB_01130500

    ''' <summary>
    ''' Returns a constant label for this table. It has no effect on what Installed answers.
    ''' </summary>
    ReadOnly Property DESC() As String
        Get
            Return "Lynx ECM Synerject V810 MY2009"
        End Get
    End Property

    ''' <summary>
    ''' As the class's default property, it is called as table("key") on an instance. Its result
    ''' depends only on that key.
    ''' </summary>
    Default ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Only letter case is normalized. For example, "tps" turns into "TPS" and returns
            ' True, but "T P S" matches no entry and returns False. The caller's own variable is
            ' not changed, because type is passed ByVal.
            type = UCase(type)
            ' The first Case whose string equals the key returns immediately. A key repeated
            ' further down can only take effect if no earlier entry has the same text.
            Select Case type
                Case "MPEM" : Return False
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
                Case "LEARNING KEY" : Return False
                Case "RENTAL KEY" : Return False
                Case "THROTTLE OPENING DEG" : Return True
                Case "RESET THROTTLE OPENING DEG" : Return True
                Case "VARIANT SKI-DOO LEGEND/LYNX RANGER" : Return False
                Case "VARIANT SKI-DOO EXPEDTION/LYNX YETI" : Return False
                Case "RF PLATFORM" : Return True
                Case "YETI PLATFORM" : Return True
                ' Here this is the first COOLING FAN entry, so the key answers True. In
                ' DCB_01130400 the first COOLING FAN entry returns False, so the same key answers
                ' False there.
                Case "COOLING FAN" : Return True
                Case "ELECTROMECHANICAL REVERSE" : Return False
                Case "SEA-LEVEL APPLICATION" : Return False
                Case "HIGH ALTITUDE APPLICATION" : Return False
                Case "IGNITION OFFSET" : Return False
                Case "ENGINE SPEED" : Return False
                Case "FUEL LEVEL" : Return False
                Case "SPEED" : Return False
                Case "LAKE TEMP" : Return False
                Case "RPM" : Return True
                Case "TPS" : Return True
                Case "INTAKE AIR PRESSURE" : Return True
                Case "KNOCK SENSOR" : Return False
                Case "ATMOSPHERIC PRESSURE" : Return False
                Case "BATTERY VOLTAGE" : Return True
                Case "SHUTDOWN CYL 1" : Return False
                Case "SHUTDOWN CYL 2" : Return False
                Case "SHUTDOWN CYL 3" : Return False
                Case "ACTIVATE CYL 1" : Return False
                Case "ACTIVATE CYL 2" : Return False
                Case "ACTIVATE CYL 3" : Return False
                ' The four shut-off keys all answer True and must each be requested by their full
                ' text.
                Case "SHUTFUELDOWN MAG" : Return True
                Case "SHUTFUELDOWN PTO" : Return True
                Case "SHUTFUELIGN PTO" : Return True
                Case "SHUTFUELIGN MAG" : Return True
                Case "INTAKE TEMP" : Return True
                Case "ENGINE TEMP" : Return True
                Case "EXHAUST TEMP" : Return False
                Case "RADIATOR TEMP" : Return False
                Case "RUNNING INDICATOR" : Return True
                Case "IDLING INDICATOR" : Return True
                Case "START BUTTON" : Return True
                Case "DROWNED MODE" : Return True
                Case "RER" : Return False
                Case "CUT OFF SWITCH" : Return True
                Case "DESS SWITCH" : Return True
                Case "LOW OIL" : Return True
                Case "DESS STATUS" : Return True
                Case "REAL TIME" : Return True
                Case "TOPS POSITION" : Return False
                Case "IBV POSITION" : Return False
                Case "IACV POSITION" : Return True
                Case "ENABLE FUEL PUMP" : Return True
                Case "DISABLE FUEL PUMP" : Return True
                Case "FUEL PRESSURE RELIEF" : Return True
                Case "FUEL PUMP" : Return True
                Case "BUZZER" : Return True
                Case "RELAY2" : Return True
                Case "RELAY3" : Return False
                Case "COOLING FAN" : Return True
                Case "SELF-TEST" : Return True
                Case "INJECTOR FLOW MEASUREMENT PTO" : Return True
                Case "INJECTOR FLOW MEASUREMENT MAG" : Return True
                ' The OUTER and INNER injector-flow variants answer False, while the plain PTO and
                ' MAG forms above answer True.
                Case "INJECTOR FLOW MEASUREMENT OUTER PTO" : Return False
                Case "INJECTOR FLOW MEASUREMENT INNER PTO" : Return False
                Case "INJECTOR FLOW MEASUREMENT OUTER MAG" : Return False
                Case "INJECTOR FLOW MEASUREMENT INNER MAG" : Return False
                Case "NO HISTORY" : Return True
                Case "LED RUNNING" : Return True
                Case "LED IDLE SPEED" : Return True
                Case "LED LOW OIL" : Return True
                Case "LED START BUTTON" : Return True
                Case "LED DESS SWITCH" : Return True
                Case "LED DROWNED" : Return True
                Case "LED REVERSE" : Return True
            End Select
            ' Only keys that match no Case fall through to this default. This includes empty
            ' strings and unknown names, which are reported as not installed.
            Return False
        End Get
    End Property
End Class
