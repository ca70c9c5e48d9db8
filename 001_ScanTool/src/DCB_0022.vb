''' <summary>
''' Two ECM capability tables, one for each model year of the same engine, let callers ask by
''' feature name whether a scan function or reading applies to the unit. Each class pairs a fixed
''' description string with a default indexed property that upper-cases the requested name and looks
''' it up in a Select Case table, returning True or False. The classes hold no state, so calls can
''' come in any order and any number of times. Their tables match except for the SPEED and LAKE TEMP
''' entries, which are False in the MY2002 class and True in the MY2003 class. A name missing from a
''' table reads as not installed.
''' </summary>
Public Class DCB_00220000
    ''' <summary>
    ''' Returns a constant label that names the ECM and model year this table describes, so a caller
    ''' can display which table was picked.
    ''' </summary>
    Public ReadOnly Property DESC() As String
        Get
            Return "Sea-Doo ECM Synerject 1503 GTX NA MY2002"
        End Get
    End Property
    ''' <summary>
    ''' Default makes this the indexer, so a caller can write obj("RPM") instead of
    ''' obj.Installed("RPM"). The getter resolves a name in one step: it normalizes the name, does a
    ''' single Select Case lookup and ends with a False fallback.
    ''' </summary>
    Public Overloads Default ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Upper-casing makes the lookup case-insensitive, so "rpm" becomes "RPM" and returns
            ' True. It does not trim, so "RPM " with a trailing space matches no label and drops
            ' to the final False.
            type = UCase(type)
            ' Each label must be written in upper case to ever match, because the incoming name
            ' has already been upper-cased.
            Select Case type
                ' These first entries cover identity and service record fields such as VIN, engine
                ' and model numbers, hours, customer and service dates, plus the key types. All
                ' are True here except RENTAL KEY.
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
                Case "RENTAL KEY" : Return False
                ' The throttle opening reading and its reset are both enabled, so a caller that
                ' offers the reset can rely on the reading being present too.
                Case "THROTTLE OPENING DEG" : Return True
                Case "RESET THROTTLE OPENING DEG" : Return True
                Case "VARIANT SKI-DOO LEGEND/LYNX RANGER" : Return False
                Case "VARIANT SKI-DOO EXPEDTION/LYNX YETI" : Return False
                Case "RF PLATFORM" : Return False
                Case "YETI PLATFORM" : Return False
                Case "COOLING FAN" : Return False
                Case "ELECTROMECHANICAL REVERSE" : Return False
                Case "SEA-LEVEL APPLICATION" : Return False
                Case "HIGH ALTITUDE APPLICATION" : Return False 'FAKE IT, implemented in software
                Case "IGNITION OFFSET" : Return False 'not in software
                Case "ENGINE SPEED" : Return False
                Case "MINMAX HIST" : Return True
                Case "FUEL LEVEL" : Return False
                ' SPEED and LAKE TEMP are False for this model year and True in the MY2003 table.
                ' These two entries are the only difference between the classes.
                Case "SPEED" : Return False
                Case "LAKE TEMP" : Return False
                Case "RPM" : Return True
                Case "TPS" : Return True
                Case "INTAKE AIR PRESSURE" : Return True
                Case "KNOCK SENSOR" : Return False 'NOT INSTALLED
                Case "ATMOSPHERIC PRESSURE" : Return False
                Case "BATTERY VOLTAGE" : Return True
                ' Shutdown and activate entries run only to cylinder 3 here. A request for any
                ' higher cylinder number has no label and returns False.
                Case "SHUTDOWN CYL 1" : Return True
                Case "SHUTDOWN CYL 2" : Return True
                Case "SHUTDOWN CYL 3" : Return True
                Case "ACTIVATE CYL 1" : Return True
                Case "ACTIVATE CYL 2" : Return True
                Case "ACTIVATE CYL 3" : Return True
                Case "SHUTFUELDOWN MAG" : Return False 'SINGLE MAG SO FAR
                Case "SHUTFUELDOWN PTO" : Return False 'SINGLE MAG SO FAR
                Case "SHUTFUELIGN PTO" : Return False 'SINGLE MAG SO FAR
                Case "SHUTFUELIGN MAG" : Return False 'SINGLE MAG SO FAR
                ' Intake, engine and exhaust temperatures are reported, but the radiator
                ' temperature is not.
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
                ' Output-test entries such as valves, fuel pump control, buzzer and self-test are
                ' True where this ECM supports driving them. RELAY2 and RELAY3 stay False.
                Case "BLOW BY VALVE" : Return True
                Case "ENABLE FUEL PUMP" : Return True
                Case "DISABLE FUEL PUMP" : Return True
                Case "FUEL PRESSURE RELIEF" : Return True
                Case "FUEL PUMP" : Return True
                Case "BUZZER" : Return True
                Case "RELAY2" : Return False
                Case "RELAY3" : Return False
                Case "COOLING FAN" : Return False
                Case "SELF-TEST" : Return True
                ' All six injector flow measurement variants are False for this ECM, for both the
                ' PTO and MAG sides and the inner and outer positions.
                Case "INJECTOR FLOW MEASUREMENT PTO" : Return False
                Case "INJECTOR FLOW MEASUREMENT MAG" : Return False
                Case "INJECTOR FLOW MEASUREMENT OUTER PTO" : Return False
                Case "INJECTOR FLOW MEASUREMENT INNER PTO" : Return False
                Case "INJECTOR FLOW MEASUREMENT OUTER MAG" : Return False
                Case "INJECTOR FLOW MEASUREMENT INNER MAG" : Return False
                Case "HISTORY" : Return True
                ' The LED entries mirror the indicator inputs listed earlier: running, idle, start
                ' button, drowned and TOPS.
                Case "LED RUNNING" : Return True '#232 LED's
                Case "LED IDLE SPEED" : Return True '#232 LED's
                Case "LED START BUTTON" : Return True '#232 LED's
                Case "LED DROWNED" : Return True '#232 LED's
                Case "LED TOPS" : Return True '#232 LED's
            End Select
            ' This is the fallback for any name not listed, so a feature a caller asks about but
            ' this table never mentions is treated as absent.
            Return False
        End Get
    End Property
End Class
''' <summary>
''' This is the MY2003 table for the same engine. It has the same layout and lookup as the MY2002
''' class, and an edit to a shared entry has to be made in both classes to keep them in step.
''' </summary>
Public Class DCB_00220100
    ''' <summary>
    ''' The model year in this label is the only description that tells this table apart from the
    ''' MY2002 one.
    ''' </summary>
    Public ReadOnly Property DESC() As String
        Get
            Return "Sea-Doo ECM Synerject 1503 GTX NA MY2003"
        End Get
    End Property
    ''' <summary>
    ''' This is the indexer with the same behavior as the MY2002 class: it upper-cases the name,
    ''' takes the first matching label and falls back to False.
    ''' </summary>
    Public Overloads Default ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' The name is upper-cased so the lookup ignores case, for example "Lake Temp" becomes
            ' "LAKE TEMP" and returns True. Surrounding spaces are kept, so they still stop a
            ' match.
            type = UCase(type)
            Select Case type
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
                ' SPEED is True here, where it is False in the MY2002 table.
                Case "SPEED" : Return True
                ' LAKE TEMP is True here, where it is False in the MY2002 table.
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
                Case "SHUTFUELDOWN MAG" : Return False 'SINGLE MAG SO FAR
                Case "SHUTFUELDOWN PTO" : Return False 'SINGLE MAG SO FAR
                Case "SHUTFUELIGN PTO" : Return False 'SINGLE MAG SO FAR
                Case "SHUTFUELIGN MAG" : Return False 'SINGLE MAG SO FAR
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
                Case "BLOW BY VALVE" : Return True
                Case "ENABLE FUEL PUMP" : Return True
                Case "DISABLE FUEL PUMP" : Return True
                Case "FUEL PRESSURE RELIEF" : Return True
                Case "FUEL PUMP" : Return True
                Case "BUZZER" : Return True
                Case "RELAY2" : Return False
                Case "RELAY3" : Return False
                Case "COOLING FAN" : Return False
                Case "SELF-TEST" : Return True
                Case "INJECTOR FLOW MEASUREMENT PTO" : Return False
                Case "INJECTOR FLOW MEASUREMENT MAG" : Return False
                Case "INJECTOR FLOW MEASUREMENT OUTER PTO" : Return False
                Case "INJECTOR FLOW MEASUREMENT INNER PTO" : Return False
                Case "INJECTOR FLOW MEASUREMENT OUTER MAG" : Return False
                Case "INJECTOR FLOW MEASUREMENT INNER MAG" : Return False
                Case "HISTORY" : Return True
                Case "LED RUNNING" : Return True '#232 LED's
                Case "LED IDLE SPEED" : Return True '#232 LED's
                Case "LED START BUTTON" : Return True '#232 LED's
                Case "LED DROWNED" : Return True '#232 LED's
                Case "LED TOPS" : Return True '#232 LED's
            End Select
            ' Unlisted names read as not installed, the same rule the MY2002 table follows.
            Return False
        End Get
    End Property
End Class
