''' <summary>
''' Describes one Synerject ECM variant to the scan tool through a fixed label and a default,
''' read-only lookup. The lookup answers whether a named feature, parameter or output is supported.
''' It uppercases the name and matches it against a constant table. No state is kept between calls,
''' so DESC and the lookup can be called in any order and any number of times.
''' </summary>
Public Class DCB_01330200
    ''' <summary>
    ''' Returns a constant label that never depends on input or state.
    ''' </summary>
    Public ReadOnly Property DESC() As String
        Get
            Return "Ski-Doo ECM Synerject 793 SDI MY2003"
        End Get
    End Property

    ''' <summary>
    ''' Because this is the Default property, an instance can be queried as obj("RPM"). The argument
    ''' is ByVal, so uppercasing it below does not change the caller's string.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Uppercasing makes the match case-insensitive, so "Rpm" becomes "RPM" and returns
            ' True. Nothing is trimmed, so " RPM" with a leading space falls to Case Else and
            ' returns False.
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
                ' Of the three key types, only NORMAL KEY answers True here.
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
                ' CHANGE PARAMETER is False for this class, while both 995 SDI classes answer
                ' True.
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
                ' The shutdown and activate entries answer True for cylinders 1 and 2 and False
                ' for cylinder 3.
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
                ' Of the three relay keys, RELAY2 and RELAY3 are True and RELAY is False. RELAY3
                ' is the entry where this class differs from the 995 SDI classes.
                Case "RELAY2" : Return True
                Case "RELAY3" : Return True
                Case "COOLING FAN" : Return False
                Case "Leaning Valve" : Return False
                ' Any key not listed returns False, so an unknown name is treated as not
                ' installed. An empty string is uppercased to an empty string and also lands here.
                Case Else : Return False
            End Select
        End Get
    End Property
End Class
