''' <summary>
''' Reports which diagnostic features and readings apply to one ECM configuration, using a fixed
''' capability table that is queried by name. The DESC property returns a constant label. The
''' default Installed property uppercases a feature name and answers True or False from a single
''' Select Case, so an instance can be indexed directly, as in obj("RPM"). Asking for "ECU_DESC"
''' also copies the label into Form1.ECU_Description before answering True. It is the only case in
''' this table with a side effect.
''' </summary>
Public Class DCB_00200600

    ''' <summary>
    ''' Read-only and constant. The getter assigns to the property name, which VB returns as the
    ''' result, so every call yields the same text.
    ''' </summary>
    Public ReadOnly Property DESC() As String
        Get
            DESC = "Sportboat ECM Synerject 1503 SCIC MY2008"
        End Get
    End Property

    ''' <summary>
    ''' Marked Default, so callers can write instance(name) instead of instance.Installed(name). The
    ''' answer depends only on the name passed and never on object state, so repeated calls with the
    ''' same name always agree.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Uppercasing makes the match case-insensitive, so "tps", "Tps" and "TPS" all reach
            ' the TPS case and return True. Only letter case is normalised: "RPM " with a trailing
            ' space matches nothing and falls to Case Else. Because type is ByVal, the caller's
            ' own variable keeps its original text.
            type = UCase(type)
            ' Cases are tested in order and the first match wins. A name must equal a literal
            ' exactly, including its spaces, hyphens, slashes and spelling.
            Select Case type
                Case "ECU_DESC"
                    ' Querying "ECU_DESC" both reports support and stores this class's label in a
                    ' field on Form1. Callers that only want the Boolean still trigger this write.
                    Form1.ECU_Description = DESC
                    Installed = True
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
                Case "RENTAL KEY" : Installed = True
                Case "THROTTLE OPENING DEG" : Installed = True
                Case "RESET THROTTLE OPENING DEG" : Installed = True
                ' Explicit False entries return the same value as Case Else, so deleting one
                ' changes no result. Changing one to True is what switches that feature on for
                ' this ECM.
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
                ' "ECM_VAR_BYTES" is True here. DCB_00210100 has no such case, so the same query
                ' there returns False through Case Else.
                Case "ECM_VAR_BYTES" : Installed = True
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
                ' The injector and coil names for cylinders 1 to 3 appear only in this table.
                ' Passing any of them to DCB_00210100 returns False.
                Case "FUEL INJECTOR 1" : Installed = True
                Case "FUEL INJECTOR 2" : Installed = True
                Case "FUEL INJECTOR 3" : Installed = True
                Case "COIL 1" : Installed = True
                Case "COIL 2" : Installed = True
                Case "COIL 3" : Installed = True

                Case "HISTORY" : Installed = True

                Case "LED RUNNING" : Installed = True
                Case "LED IDLE SPEED" : Installed = True
                Case "LED START BUTTON" : Installed = True
                Case "LED DROWNED" : Installed = True
                Case "LED TOPS" : Installed = True
                Case "LED VTS DOWN BUTTON" : Installed = True
                Case "LED VTS UP BUTTON" : Installed = True
                Case "LED LOW FUEL" : Installed = True

                ' Any name not listed above, or spelled differently, reports False. A feature
                ' therefore counts as unsupported unless a case here explicitly sets True.
                Case Else : Installed = False
            End Select
        End Get
    End Property

End Class
