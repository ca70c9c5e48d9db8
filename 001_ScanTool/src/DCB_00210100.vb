''' <summary>
''' Capability table for a second ECM configuration, with the same shape as DCB_00200600: DESC
''' returns a constant label, and the default Installed property uppercases a feature name and
''' answers from one Select Case. Unlike that class it has no "ECU_DESC" case, so asking for it
''' returns False and leaves Form1.ECU_Description unchanged. Several answers differ: "RENTAL KEY"
''' is False here, and "BLOW BY VALVE" is listed as True only here. "ECM_VAR_BYTES" and the fuel
''' injector, coil and VTS LED names are absent, so they report False.
''' </summary>
Public Class DCB_00210100

    ''' <summary>
    ''' Constant label, returned by assigning to the property name. Nothing in this class copies it
    ''' onto Form1.
    ''' </summary>
    Public ReadOnly Property DESC() As String
        Get
            DESC = "Sea-Doo ECM Synerject 1503 GTX BV MY2003"
        End Get
    End Property

    ''' <summary>
    ''' Default property, so instance(name) works without naming Installed. The result depends only
    ''' on the name passed.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Example: "blow by valve" becomes "BLOW BY VALVE", matches the case further down and
            ' returns True. Spacing is not trimmed or collapsed, so "BLOW  BY VALVE" with two
            ' spaces returns False.
            type = UCase(type)
            ' The first matching case wins. Names must match the literals exactly as spelled to
            ' get anything other than the Case Else result.
            Select Case type
                Case "MPEM" : Installed = True
                Case "VIN NUMBER" : Installed = True
                Case "ENGINE NUMBER" : Installed = True
                Case "MODEL NUMBER" : Installed = True
                Case "TOTAL HOURS" : Installed = True
                Case "CUSTOMER NAME" : Installed = True
                Case "DELIVERY DATE" : Installed = True
                Case "LAST SERVICE BY" : Installed = True
                Case "LAST SERVICE DATE" : Installed = True
                Case "HOURS SENSE SERVICE" : Installed = True
                Case "RESET SERVICE" : Installed = True
                Case "NORMAL KEY" : Installed = True
                Case "LEARNING KEY" : Installed = True
                ' "RENTAL KEY" is False here but True in DCB_00200600. Code that branches on this
                ' answer therefore behaves differently for the two ECMs.
                Case "RENTAL KEY" : Installed = False
                Case "THROTTLE OPENING DEG" : Installed = True
                Case "RESET THROTTLE OPENING DEG" : Installed = True
                ' Explicit False entries give the same result as Case Else. They only record names
                ' this table knows about, and setting one to True enables that feature for this
                ' ECM.
                Case "VARIANT SKI-DOO LEGEND/LYNX RANGER" : Installed = False
                Case "VARIANT SKI-DOO EXPEDTION/LYNX YETI" : Installed = False
                Case "RF PLATFORM" : Installed = False
                Case "YETI PLATFORM" : Installed = False
                Case "COOLING FAN" : Installed = False
                Case "ELECTROMECHANICAL REVERSE" : Installed = False
                Case "SEA-LEVEL APPLICATION" : Installed = False
                Case "HIGH ALTITUDE APPLICATION" : Installed = False
                Case "IGNITION OFFSET" : Installed = False
                Case "ENGINE SPEED" : Installed = False
                ' "MINMAX HIST" is True, but there is no "ECM_VAR_BYTES" entry. That name falls
                ' through to Case Else and reports False here.
                Case "MINMAX HIST" : Installed = True

                Case "FUEL LEVEL" : Installed = False
                Case "SPEED" : Installed = False
                Case "LAKE TEMP" : Installed = False
                Case "RPM" : Installed = True
                Case "TPS" : Installed = True
                Case "INTAKE AIR PRESSURE" : Installed = True
                Case "KNOCK SENSOR" : Installed = False
                Case "ATMOSPHERIC PRESSURE" : Installed = False
                Case "BATTERY VOLTAGE" : Installed = True
                Case "SHUTDOWN CYL 1" : Installed = True
                Case "SHUTDOWN CYL 2" : Installed = True
                Case "SHUTDOWN CYL 3" : Installed = True
                Case "ACTIVATE CYL 1" : Installed = True
                Case "ACTIVATE CYL 2" : Installed = True
                Case "ACTIVATE CYL 3" : Installed = True

                Case "SHUTFUELDOWN MAG" : Installed = False
                Case "SHUTFUELDOWN PTO" : Installed = False
                Case "SHUTFUELIGN PTO" : Installed = False
                Case "SHUTFUELIGN MAG" : Installed = False

                Case "INTAKE TEMP" : Installed = True
                Case "ENGINE TEMP" : Installed = True
                Case "EXHAUST TEMP" : Installed = True
                Case "RADIATOR TEMP" : Installed = False

                Case "RUNNING INDICATOR" : Installed = True
                Case "IDLING INDICATOR" : Installed = True
                Case "START BUTTON" : Installed = True
                Case "DROWNED MODE" : Installed = True
                Case "RER" : Installed = False
                Case "CUT OFF SWITCH" : Installed = False
                Case "DESS SWITCH" : Installed = False
                Case "LOW OIL" : Installed = False
                Case "DESS STATUS" : Installed = False

                Case "REAL TIME" : Installed = True
                Case "TOPS POSITION" : Installed = True
                Case "IBV POSITION" : Installed = False
                Case "IACV POSITION" : Installed = False

                ' Present only in this table. DCB_00200600 returns False for "BLOW BY VALVE"
                ' through its Case Else.
                Case "BLOW BY VALVE" : Installed = True

                Case "ENABLE FUEL PUMP" : Installed = True
                Case "DISABLE FUEL PUMP" : Installed = True
                Case "FUEL PRESSURE RELIEF" : Installed = True
                Case "FUEL PUMP" : Installed = True
                Case "BUZZER" : Installed = True
                Case "RELAY2" : Installed = False
                Case "RELAY3" : Installed = False
                Case "COOLING FAN" : Installed = False
                Case "SELF-TEST" : Installed = True

                Case "INJECTOR FLOW MEASUREMENT PTO" : Installed = False
                Case "INJECTOR FLOW MEASUREMENT MAG" : Installed = False
                Case "INJECTOR FLOW MEASUREMENT OUTER PTO" : Installed = False
                Case "INJECTOR FLOW MEASUREMENT INNER PTO" : Installed = False
                Case "INJECTOR FLOW MEASUREMENT OUTER MAG" : Installed = False
                Case "INJECTOR FLOW MEASUREMENT INNER MAG" : Installed = False

                Case "HISTORY" : Installed = True

                Case "LED RUNNING" : Installed = True
                Case "LED IDLE SPEED" : Installed = True
                Case "LED START BUTTON" : Installed = True
                Case "LED DROWNED" : Installed = True
                ' The LED list stops at "LED TOPS". The VTS button and low fuel LED names that
                ' DCB_00200600 reports as True return False here.
                Case "LED TOPS" : Installed = True

                ' Every unlisted or misspelled name reports False, so nothing is treated as
                ' supported unless a case above explicitly says True.
                Case Else : Installed = False
            End Select
        End Get
    End Property

End Class
