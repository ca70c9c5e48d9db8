''' <summary>
''' Gives the feature table for a third unit type: a fixed description and a default Installed
''' property that maps an upper-cased feature name to a fixed Boolean. Besides the entries shared
''' with the two classes above, it adds six LED entries, all True. It ends with an explicit Return
''' False, so any unlisted name answers False. No state is kept, so lookups may run in any order.
''' </summary>
Public Class DCB_01330100
    ''' <summary>
    ''' Constant text returned on each call; the lookup below does not use it.
    ''' </summary>
    Public ReadOnly Property DESC As String
        Get
            Return "Ski-Doo ECM Synerject 793 SDI prototype MY2003"
        End Get
    End Property
    ''' <summary>
    ''' Accessed as obj(name); the answer depends only on the name after upper-casing, so obj("led
    ''' reverse") and obj("LED REVERSE") both give True.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Assigning to the ByVal parameter leaves the caller's string as it was.
            type = UCase(type)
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
                ' Unlike the two classes above, SEA LEVEL OR HIGH ALTITUE and CHANGE PARAMETER
                ' answer False here, so callers offer neither for this unit.
                Case "SEA LEVEL OR HIGH ALTITUE" : Return False
                Case "LEGENDLYNX RANGER OR EXPEDITIONLYNX YETI" : Return False
                Case "CHANGE PARAMETER" : Return False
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
                ' BUZZER, RELAY2 and RELAY3 all answer True here, while each class above marks one
                ' or two of them False.
                Case "RELAY2" : Return True
                Case "RELAY3" : Return True
                Case "COOLING FAN" : Return False
                Case "Leaning Valve" : Return False

                ' The LED entries appear only in this class; asking either class above for them
                ' reaches no label and gets False.
                Case "LED RUNNING" : Return True
                Case "LED IDLE SPEED" : Return True
                Case "LED LOW OIL" : Return True
                Case "LED START BUTTON" : Return True
                Case "LED DROWNED" : Return True
                Case "LED REVERSE" : Return True
            End Select
            ' Reached for any name that no Case label matches, such as a misspelt one, so an
            ' unknown name and a listed False give the same answer.
            Return False
        End Get
    End Property
End Class
