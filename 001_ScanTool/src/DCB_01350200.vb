''' <summary>
''' Describes the Synerject 995 SDI production ECM through a constant label and a default, read-only
''' lookup. The lookup says whether a named feature or PID is supported, by uppercasing the name and
''' matching it against a fixed table. No state is kept, so calls need no order. Every key answers
''' as in DCB_01350100, except that the LED names are absent here.
''' </summary>
Public Class DCB_01350200
    'Ski-Doo ECM Synerjet 995 SDI MY05
    Public ReadOnly Property DESC() As String
        Get
            ' Constant label with no dependence on input or state.
            Return "Ski-Doo ECM Synerject 995 SDI MY2005"
        End Get
    End Property
    ''' <summary>
    ''' As the Default property, it allows obj("RPM"). Reassigning the ByVal argument does not
    ''' affect the caller.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Uppercasing gives case-insensitive lookup, so "Engine Temp" becomes "ENGINE TEMP"
            ' and returns True. No trimming is done.
            type = UCase(type)
            ' With no Case Else, an unmatched name leaves the Select and the Get returns the
            ' Boolean default, False. For example, "LED RUNNING", which DCB_01350100 answers True,
            ' returns False here.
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
                Case "IGNITION OFFSET" : Return True
                Case "WITH FAN OR ELECTRIC REVERSE" : Return False
                Case "RF OR YETI" : Return False
                Case "BV OR NA" : Return False
                Case "RF OR YETI OR COOLING FAN" : Return False
                Case "SEA LEVEL OR HIGH ALTITUE" : Return False
                Case "LEGENDLYNX RANGER OR EXPEDITIONLYNX YETI" : Return False
                ' CHANGE PARAMETER is True here, as in DCB_01350100, and unlike DCB_01330200.
                Case "CHANGE PARAMETER" : Return True
                    '## PIDS
                Case "RPM" : Return True
                Case "TPS" : Return True
                Case "ATMOSPHERIC PRESSURE" : Return True
                Case "KNOCK SENSOR" : Return True
                Case "INTAKE AIR PRESSURE" : Return False
                Case "IBV POSITION" : Return False
                Case "IACV POSITION" : Return False
                Case "BATTERY VOLTAGE" : Return True
                Case "INTAKE TEMP" : Return True
                Case "ENGINE TEMP" : Return True
                Case "EXHAUST TEMP" : Return True
                Case "RADIATOR TEMP" : Return False
                Case "SHUTDOWN CYL 1" : Return True
                Case "SHUTDOWN CYL 2" : Return True
                Case "SHUTDOWN CYL 3" : Return False
                Case "ACTIVATE CYL 1" : Return True
                Case "ACTIVATE CYL 2" : Return True
                Case "ACTIVATE CYL 3" : Return False
                Case "RUNNING INDICATOR" : Return True
                Case "IDLING INDICATOR" : Return True
                Case "LOW OIL" : Return True
                Case "START BUTTON" : Return True
                Case "CUT OFF SWITCH" : Return True
                Case "DESS SWITCH" : Return True
                Case "DROWNED MODE" : Return True
                Case "RER" : Return True
                Case "DESS STATUS" : Return True
                Case "TOPS POSITION" : Return False
                Case "PIPE PREHEAT BUTTON" : Return False
                Case "FUEL PRESSURE RELIEF" : Return True
                Case "FUEL PUMP" : Return True
                Case "BUZZER" : Return True
                Case "RELAY" : Return False
                ' RELAY2 is the only relay key answering True. RELAY3 differs from DCB_01330200,
                ' where it is True.
                Case "RELAY2" : Return True
                Case "RELAY3" : Return False
                Case "COOLING FAN" : Return False
                Case "Leaning Valve" : Return False
            End Select

        End Get
    End Property
End Class
