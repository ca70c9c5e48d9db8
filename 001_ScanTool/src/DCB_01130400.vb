''' <summary>
''' Looks up a text key in a fixed table and reports whether that feature, reading or test counts as
''' installed for this configuration. DESC returns a fixed label. The default Installed property
''' upper-cases the key and returns the table's True or False for it. The class keeps no fields, so
''' every lookup stands alone and calls may come in any order on any instance. A key missing from
''' the table is treated the same as one listed with False.
''' </summary>
Public Class DCB_01130400

    ''' <summary>
    ''' Returns the same constant label on every call; the Installed lookup never reads it.
    ''' </summary>
    ReadOnly Property DESC() As String
        Get
            Return "Lynx ECM Synerject V810 MY2007"
        End Get
    End Property

    ''' <summary>
    ''' Being Default, it is reached with index syntax on an instance, e.g. table("rpm"). The answer
    ''' depends only on the key passed in.
    ''' </summary>
    Default ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Upper-casing makes matching ignore letter case, but spaces, hyphens and slashes must
            ' still match exactly. Trace: "Rpm" becomes "RPM", hits the RPM entry and gives True,
            ' while "RPM " with a trailing space matches nothing and ends at False. Since type is
            ' ByVal, reassigning it leaves the caller's string unchanged.
            type = UCase(type)
            ' Each Case tests the whole string for equality, and the first match returns at once,
            ' so when a key appears in more than one Case only the earliest entry decides the
            ' result.
            Select Case type
                ' An entry that returns False gives the caller the same answer as an absent key.
                ' Listing it here only makes the choice visible in the table.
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
                Case "COOLING FAN" : Return False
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
                ' These four keys differ only in their last word, and all of them answer True
                ' here. Callers must send each one separately.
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
                ' Of the six injector-flow keys, only the plain PTO and MAG forms answer True. The
                ' OUTER and INNER forms answer False.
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
            ' This line is reached only when no Case matched. Unknown, misspelled or empty keys
            ' therefore report not installed instead of raising an error.
            Return False
        End Get
    End Property
End Class
