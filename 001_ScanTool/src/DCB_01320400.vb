''' <summary>
''' Gives the feature table for a second unit type, with the same shape as the class above: a fixed
''' description string and a default Installed property that upper-cases a feature name and returns
''' a fixed Boolean. It holds no state, so lookups need no set-up or order, and obj("buzzer") works
''' the same as obj("BUZZER").
''' </summary>
Public Class DCB_01320400
      ''' <summary>
      ''' The description is a constant literal and takes no part in the lookup.
      ''' </summary>
      Public ReadOnly Property DESC As String
        Get
            Return "Ski-Doo ECM Synerject 593HO SDI CAN gauge MY2008"
        End Get
    End Property
    ''' <summary>
    ''' Read as obj(name); the name is compared after upper-casing, and the first equal Case label
    ''' decides the answer.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Only the local copy of the ByVal parameter changes here, so the caller's string
            ' keeps its original case.
            type = UCase(type)
            ' Names not listed fall out of the Select with no Return, so the getter yields False,
            ' the Boolean default; a caller cannot tell an unknown name from one marked False.
            Select Case UCase(type)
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
                ' The altitude and parameter-change entries answer True here, as in the class
                ' above; the class below answers False for both.
                Case "SEA LEVEL OR HIGH ALTITUE" : Return True
                Case "LEGENDLYNX RANGER OR EXPEDITIONLYNX YETI" : Return False
                Case "CHANGE PARAMETER" : Return True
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
                ' Here BUZZER and RELAY2 answer False and RELAY3 True, the reverse of the class
                ' above; for example obj("relay3") gives True here and False there.
                Case "BUZZER" : Return False
                Case "RELAY" : Return False
                Case "RELAY2" : Return False
                Case "RELAY3" : Return True
                Case "COOLING FAN" : Return False
                Case "Leaning Valve" : Return False
            End Select
        End Get
    End Property
End Class
