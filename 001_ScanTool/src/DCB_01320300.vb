''' <summary>
''' Tells callers which named features, readings and tests apply to one unit type, and gives a fixed
''' description for display. The default Installed property upper-cases a feature name and looks it
''' up in a fixed table of Boolean answers. No state is kept, so calls may come in any order, and
''' callers index the object directly, as x("rpm").
''' </summary>
Public Class DCB_01320300
      ''' <summary>
      ''' Returns the same literal on every call and plays no part in any lookup.
      ''' </summary>
      Public ReadOnly Property DESC As String
        Get
            Return "Ski-Doo ECM Synerject 593HO SDI MY2006"
        End Get
    End Property
    ''' <summary>
    ''' As the Default property it is reached as obj(name); True means the named feature applies to
    ''' this unit, False that it does not.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            type = UCase(type)
            ' Matching ignores case: "Rpm" folds to "RPM" and returns True. A name with no
            ' matching label leaves the getter with no Return, so it yields False, the Boolean
            ' default, which is the same answer as a listed False.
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
                ' The cylinder entries answer True for cylinders 1 and 2 and False for 3, both for
                ' shutdown and for activate.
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
                ' BUZZER and RELAY2 answer True and RELAY3 False here; these three entries are the
                ' only ones where the next class gives a different answer.
                Case "BUZZER" : Return True
                Case "RELAY" : Return False
                Case "RELAY2" : Return True
                Case "RELAY3" : Return False
                Case "COOLING FAN" : Return False
                Case "Leaning Valve" : Return False
            End Select
        End Get
    End Property
End Class
