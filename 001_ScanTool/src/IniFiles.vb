''' <summary>
''' Holds a fixed capability table for one control unit, and the two classes after it repeat the
''' same shape for two more units. Each class pairs a constant description with a default indexed
''' property. That property takes a feature label, upper-cases it and returns a Boolean from a
''' Select Case. A label listed with False and a label not listed at all give the same result, since
''' the Select falls through to a final Return False. No state is kept, so instances can be queried
''' any number of times in any order; for example, unit("rpm") and unit("RPM") both give True.
''' </summary>
Public Class DCB_00850300
    ''' <summary>
    ''' Constant text naming the unit this table describes; it has no setter and no inputs, so every
    ''' call returns the same string.
    ''' </summary>
    Public ReadOnly Property DESC() As String
        Get
            Return "Sea-Doo ECM 1503 DT DOLPHIN MY2012"
        End Get
    End Property
    ''' <summary>
    ''' As the Default property it is reached as instance(label) without writing Installed; the
    ''' result says whether this unit supports the named feature.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Upper-casing first lets callers pass mixed case, so "Tps" becomes "TPS" and hits the
            ' True case below. The parameter is ByVal, so the caller's own variable keeps its
            ' original text.
            type = UCase(type)
            ' Each Case returns at once, so the first matching label decides the result and
            ' nothing falls through to later cases.
            Select Case type
                Case "NOT SUPPORTED" : Return True   'used in compatiblemsg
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
                Case "MINMAX HIST" : Return True

                ' An explicit False returns the same value an unknown label would; listing it only
                ' records the label for this unit.
                Case "FUEL LEVEL" : Return False
                Case "SPEED" : Return True
                Case "LAKE TEMP" : Return True
                Case "RPM" : Return True
                Case "TPS" : Return True
                Case "INTAKE AIR PRESSURE" : Return True

                Case "BATTERY VOLTAGE" : Return True
                ' Shutdown is False for all three cylinders here, while the matching activate
                ' entries below return True, so callers checking the two words get different
                ' answers.
                Case "SHUTDOWN CYL 1" : Return False
                Case "SHUTDOWN CYL 2" : Return False
                Case "SHUTDOWN CYL 3" : Return False
                Case "ACTIVATE CYL 1" : Return True
                Case "ACTIVATE CYL 2" : Return True
                Case "ACTIVATE CYL 3" : Return True
                Case "INTAKE TEMP" : Return True
                Case "ENGINE TEMP" : Return True
                Case "EXHAUST TEMP" : Return True
                Case "RADIATOR TEMP" : Return False 'used to RADIATOR TEMP changed by LAKE TEMP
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
                Case "IS MONITOR" : Return True
                Case "IS HISTORY" : Return True

                ' These flag-like labels are separate literals: "NO HISTORY" is False while
                ' "HISTORY" is True, and nothing in the code links a "NO" entry to its positive
                ' counterpart.
                Case "HISTORY" : Return True
                Case "NO ACTIVATE" : Return True
                Case "NO HISTORY" : Return False
                Case "NO MONITOR" : Return True
            End Select
            ' Reached only when no Case matched. For example, "LED RUNNING" is not listed in this
            ' class, so it returns False here, though the next class returns True for it.
            Return False
        End Get
    End Property
End Class
''' <summary>
''' Same lookup pattern for a second unit, with a larger label set that includes a block of "... OR
''' ..." choices and LED entries. It has no "NOT SUPPORTED" case, so that label returns False here,
''' where the class above returns True.
''' </summary>
Public Class DCB_00A20100
    Public ReadOnly Property DESC() As String
        Get
            Return "Ski-Doo ECM Synerject 1503 Summum prototype MY2003"
        End Get
    End Property
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            type = UCase(type)
            Select Case type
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
                ' Only the normal key is supported here; the learning and rental keys return
                ' False, whereas the first class returns True for all three.
                Case "LEARNING KEY" : Return False
                Case "RENTAL KEY" : Return False
                Case "THROTTLE OPENING DEG" : Return True

                'black box generate
                Case "WITH FAN OR ELECTRIC REVERSE" : Return False
                ' Within this block only "BV OR NA" returns True for this unit; every other choice
                ' returns False.
                Case "RF OR YETI" : Return False
                Case "BV OR NA" : Return True
                Case "RF OR YETI OR COOLING FAN" : Return False
                Case "SEA LEVEL OR HIGH ALTITUE" : Return False
                Case "LEGENDLYNX RANGER OR EXPEDITIONLYNX YETI" : Return False
                Case "CHANGE PARAMETER" : Return False

                Case "RPM" : Return True
                Case "TPS" : Return True
                Case "ATMOSPHERIC PRESSURE" : Return False
                Case "KNOCK SENSOR" : Return False
                Case "INTAKE AIR PRESSURE" : Return True

                Case "IBV POSITION" : Return False
                Case "IACV POSITION" : Return False
                Case "BATTERY VOLTAGE" : Return True
                Case "INTAKE TEMP" : Return True
                Case "ENGINE TEMP" : Return True
                Case "EXHAUST TEMP" : Return False
                Case "RADIATOR TEMP" : Return True
                ' Unlike the first class, both shutdown and activate return True for all three
                ' cylinders.
                Case "SHUTDOWN CYL 1" : Return True
                Case "SHUTDOWN CYL 2" : Return True
                Case "SHUTDOWN CYL 3" : Return True
                Case "ACTIVATE CYL 1" : Return True
                Case "ACTIVATE CYL 2" : Return True
                Case "ACTIVATE CYL 3" : Return True
                Case "RUNNING INDICATOR" : Return True
                Case "IDLING INDICATOR" : Return True
                Case "LOW OIL" : Return False
                Case "START BUTTON" : Return True
                Case "CUT OFF SWITCH" : Return False
                Case "DESS SWITCH" : Return False
                Case "DROWNED MODE" : Return True
                Case "RER" : Return False
                Case "DESS STATUS" : Return False
                Case "TOPS POSITION" : Return True
                Case "PIPE PREHEAT BUTTON" : Return False
                Case "FUEL PRESSURE RELIEF" : Return True
                Case "FUEL PUMP" : Return True
                Case "BUZZER" : Return True
                Case "RELAY" : Return False
                Case "RELAY2" : Return False
                Case "RELAY3" : Return False
                Case "COOLING FAN" : Return False
                Case "Leaning Valve" : Return False
                ' Where an LED label has a matching input label above, the two return the same
                ' value here. For example, LED RUNNING and RUNNING INDICATOR are both True, and
                ' LED LOW OIL and LOW OIL are both False.
                Case "LED RUNNING" : Return True
                Case "LED IDLE SPEED" : Return True
                Case "LED LOW OIL" : Return False
                Case "LED START BUTTON" : Return True
                Case "LED STOP BUTTON" : Return False
                Case "LED DESS SWITCH" : Return False
                Case "LED DROWNED" : Return True
                Case "LED REVERSE" : Return False
                Case "LED TOPS" : Return True
                Case "LED VTS DOWN BUTTON" : Return False
                Case "LED VTS UP BUTTON" : Return False
                Case "LED LOW FUEL" : Return False
            End Select
            ' Any label not listed above, including "NOT SUPPORTED", ends here with False.
            Return False
        End Get
    End Property
End Class
''' <summary>
''' Third unit table, with the same lookup pattern. Its LED list stops after LED DROWNED, so labels
''' such as "LED TOPS" or "LED REVERSE" match no case and fall through to False, the value an
''' explicit False would give.
''' </summary>
Public Class DCB_01100100
    Public ReadOnly Property DESC() As String
        Get
            Return "Ski-Doo ECM Synerject V1004 prototype MY2003"
        End Get
    End Property
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            type = UCase(type)
            Select Case type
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

                'black box generate
                Case "WITH FAN OR ELECTRIC REVERSE" : Return False
                Case "RF OR YETI" : Return False
                ' This block differs from the class above: "BV OR NA" is False here, and the
                ' LEGENDLYNX entry is the only one that returns True.
                Case "BV OR NA" : Return False
                Case "RF OR YETI OR COOLING FAN" : Return False
                Case "SEA LEVEL OR HIGH ALTITUE" : Return False
                Case "LEGENDLYNX RANGER OR EXPEDITIONLYNX YETI" : Return True 'Legend $0C Lynx Ranger or Expeditino $05 Lynx Yeti
                Case "CHANGE PARAMETER" : Return False

                Case "RPM" : Return True
                Case "TPS" : Return True 'throttle position sensor
                Case "ATMOSPHERIC PRESSURE" : Return False
                Case "KNOCK SENSOR" : Return False
                Case "INTAKE AIR PRESSURE" : Return True

                ' IBV POSITION is True only in this table; the other two return False for it.
                Case "IBV POSITION" : Return True
                Case "IACV POSITION" : Return False
                Case "BATTERY VOLTAGE" : Return True
                Case "INTAKE TEMP" : Return True
                Case "ENGINE TEMP" : Return True
                Case "EXHAUST TEMP" : Return False
                Case "RADIATOR TEMP" : Return False
                ' Shutdown and activate are supported only for cylinders 1 and 2; the cylinder 3
                ' entries return False.
                Case "SHUTDOWN CYL 1" : Return True
                Case "SHUTDOWN CYL 2" : Return True
                Case "SHUTDOWN CYL 3" : Return False
                Case "ACTIVATE CYL 1" : Return True
                Case "ACTIVATE CYL 2" : Return True
                Case "ACTIVATE CYL 3" : Return False
                Case "RUNNING INDICATOR" : Return True
                Case "IDLING INDICATOR" : Return True
                ' Low oil, cut off switch, DESS switch and DESS status all return True in this
                ' table, while the other two tables return False for each of them.
                Case "LOW OIL" : Return True
                Case "START BUTTON" : Return True
                Case "CUT OFF SWITCH" : Return True
                Case "DESS SWITCH" : Return True
                Case "DROWNED MODE" : Return True
                Case "RER" : Return False
                Case "DESS STATUS" : Return True
                Case "TOPS POSITION" : Return False
                Case "PIPE PREHEAT BUTTON" : Return False
                Case "FUEL PRESSURE RELIEF" : Return True
                Case "FUEL PUMP" : Return True
                Case "BUZZER" : Return True
                Case "RELAY" : Return False
                Case "RELAY2" : Return True 'COOLING RELAY
                Case "RELAY3" : Return False
                Case "COOLING FAN" : Return False 'IS NOT USED ON LEGEND
                Case "Leaning Valve" : Return False 'IS NOT USED ON LEGEND
                Case "LED RUNNING" : Return True
                Case "LED IDLE SPEED" : Return True
                Case "LED LOW OIL" : Return True
                Case "LED START BUTTON" : Return True
                Case "LED DESS SWITCH" : Return True
                Case "LED DROWNED" : Return True
            End Select
            ' Labels missing from this list, such as "NOT SUPPORTED" or any misspelled name,
            ' return False here.
            Return False
        End Get
    End Property
End Class
