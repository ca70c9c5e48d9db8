' Each class answers, for one engine control unit model, whether a named feature, reading, test or
' indicator is supported, and gives a fixed description of that model. A caller indexes an
' instance with a feature name, for example ecm("rpm"), through the default property. The name is
' uppercased and compared against a fixed list. Any name that is not listed falls through to
' False. Neither class holds fields or shared state, so calls can come in any order and every
' instance gives the same answers.
#Region "ECM Synerject 1503 DT MY2006"
''' <summary>
''' The feature table for the MY2006 unit, held entirely in code; it has no constructor logic or
''' fields, so a new instance needs no setup before it is queried.
''' </summary>
Public Class DCB_00230400
    ''' <summary>
    ''' The fixed text that identifies this unit; it differs from the MY2007 class's text by the
    ''' "RXP" in the model name.
    ''' </summary>
    Public ReadOnly Property DESC() As String
        Get
            Return "Sea-Doo ECM Synerject 1503 RXP DT MY2006"
        End Get
    End Property
    ''' <summary>
    ''' Default indexed property, so callers can write instance("TPS") without naming Installed; the
    ''' name is passed ByVal, so uppercasing it below does not change the caller's variable.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Uppercasing makes the match ignore letter case only; spaces, hyphens, slashes and
            ' spelling must match exactly, so "tops position" returns True but "TOPS  POSITION"
            ' with two spaces returns False.
            type = UCase(type)
            Select Case type
                ' MPEM is True for this unit, but the MY2007 class returns False for the same
                ' name.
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
                Case "RENTAL KEY" : Return True
                Case "THROTTLE OPENING DEG" : Return True
                Case "RESET THROTTLE OPENING DEG" : Return True

                ' These explicit False cases return the same result as the final fall-through, so
                ' removing one changes nothing; they only keep the known names visible beside the
                ' supported ones.
                Case "VARIANT SKI-DOO LEGEND/LYNX RANGER" : Return False
                Case "VARIANT SKI-DOO EXPEDTION/LYNX YETI" : Return False
                Case "RF PLATFORM" : Return False
                Case "YETI PLATFORM" : Return False
                ' COOLING FAN is listed again further down; Select Case stops at the first
                ' matching Case, so only this one is reached, and both return False.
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
                ' Cylinder tests are keyed by number 1 to 3; a name such as "SHUTDOWN CYL 4" is
                ' not listed and so returns False.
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

                ' Output and actuator tests; RELAY2, RELAY3 and the injector flow measurements are
                ' reported as unsupported for this unit.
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

                    '-------------------------------- LEDs DTC Flash Codes 
                Case "LED RUNNING" : Return True
                ' LED flash code names; the MY2007 class adds VTS and low fuel LED names, which
                ' reach the final return and give False here.
                Case "LED IDLE SPEED" : Return True
                Case "LED START BUTTON" : Return True
                Case "LED DROWNED" : Return True
                Case "LED TOPS" : Return True
                    '----------------------------------------------------------
            End Select
            ' Reached only when no Case matched, so unknown or misspelled names report the feature
            ' as not installed rather than raising an error.
            Return False
        End Get
    End Property
End Class
#End Region
#Region "DCB ECM Synerject 1503 DT MY2007"
''' <summary>
''' The MY2007 unit's table matches the MY2006 one except for MPEM, ECM_VAR_BYTES and three extra
''' LED names, so a change meant for both models has to be made in both classes.
''' </summary>
Public Class DCB_00230500
    Public ReadOnly Property DESC() As String
        Get
            Return "Sea-Doo ECM Synerject 1503 DT MY2007"
        End Get
    End Property
    ''' <summary>
    ''' Works the same way as the MY2006 lookup: the name is uppercased, the first matching Case
    ''' wins, and unlisted names give False.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            type = UCase(type)
            Select Case type
                ' MPEM is False here while the MY2006 class returns True, so callers that branch
                ' on this name treat the two units differently.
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
                Case "LEARNING KEY" : Return True
                Case "RENTAL KEY" : Return True
                Case "THROTTLE OPENING DEG" : Return True
                Case "RESET THROTTLE OPENING DEG" : Return True

                Case "VARIANT SKI-DOO LEGEND/LYNX RANGER" : Return False
                ' This key is matched letter for letter after uppercasing, so a caller must pass
                ' exactly this spelling to hit it; any other spelling falls through to the same
                ' False.
                Case "VARIANT SKI-DOO EXPEDTION/LYNX YETI" : Return False
                Case "RF PLATFORM" : Return False
                Case "YETI PLATFORM" : Return False
                ' As in the MY2006 class, a second COOLING FAN case appears below; this earlier
                ' one is the one reached, and both return False.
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
                Case "COOLING FAN" : Return False
                Case "SELF-TEST" : Return True
                Case "INJECTOR FLOW MEASUREMENT PTO" : Return False
                Case "INJECTOR FLOW MEASUREMENT MAG" : Return False
                Case "INJECTOR FLOW MEASUREMENT OUTER PTO" : Return False
                Case "INJECTOR FLOW MEASUREMENT INNER PTO" : Return False
                Case "INJECTOR FLOW MEASUREMENT OUTER MAG" : Return False
                Case "INJECTOR FLOW MEASUREMENT INNER MAG" : Return False
                ' ECM_VAR_BYTES appears only in this class and uses underscores, which uppercasing
                ' leaves unchanged, so callers must pass the underscores; the MY2006 class returns
                ' False for it through its default.
                Case "ECM_VAR_BYTES" : Return True
                Case "HISTORY" : Return True

                    '-------------------------------- LEDs DTC Flash Codes 
                Case "LED RUNNING" : Return True
                Case "LED IDLE SPEED" : Return True
                Case "LED START BUTTON" : Return True
                Case "LED DROWNED" : Return True
                Case "LED TOPS" : Return True
                ' These three LED names appear only in this class, so only MY2007 units report VTS
                ' button and low fuel flash codes as installed.
                Case "LED VTS DOWN BUTTON" : Return True
                Case "LED VTS UP BUTTON" : Return True
                Case "LED LOW FUEL" : Return True
                    '----------------------------------------------------------
            End Select
            ' This is the same default as the MY2006 class: any name not listed above, including a
            ' name that exists only in the other class's table, returns False.
            Return False
        End Get
    End Property
End Class
#End Region
