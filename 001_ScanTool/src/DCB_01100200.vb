''' <summary>
''' Answers feature-support questions for one ECM variant, so callers can decide which screens,
''' readings and tests to offer. DESC gives a fixed label. The default indexed property Installed
''' maps a feature name to True or False through one Select Case table. Names are upper-cased before
''' matching, and any name not in the table reads as unsupported. The class holds no state, so calls
''' are independent and can come in any order.
''' </summary>
Public Class DCB_01100200

    ''' <summary>
    ''' Constant label: it reads no state and returns the same text on every call.
    ''' </summary>
    Public ReadOnly Property DESC() As String
        Get
            Return "Ski-Doo ECM Synerject V1004 MY2003"
        End Get
    End Property

    ''' <summary>
    ''' As the Default property it is reached as obj(name); for example obj("rpm") returns True and
    ''' obj("Exhaust Temp") returns False.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Upper-casing lets callers pass any letter case, but only case is normalized, so "
            ' RPM" with a leading space falls to Case Else and reads as False.
            type = UCase(type)

            ' Each Case returns a constant; the comment lines only group entries by screen and
            ' play no part in matching.
            Select Case type

                'IDENT PAGE
                Case "VIN NUMBER" : Return True
                Case "ENGINE NUMBER" : Return True
                Case "MODEL NUMBER" : Return True

                'VEHICLE HISTORY
                Case "TOTAL HOURS" : Return True
                Case "CUSTOMER NAME" : Return True
                Case "DELIVERY DATE" : Return True
                Case "LAST SERVICE BY" : Return True
                Case "LAST SERVICE DATE" : Return True
                Case "HOURS SENSE SERVICE" : Return True
                Case "RESET SERVICE" : Return True

                'KEY AUTH
                Case "NORMAL KEY" : Return True
                Case "LEARNING KEY" : Return False
                Case "RENTAL KEY" : Return False

                'EMS CONFIGURATION
                Case "THROTTLE OPENING DEG" : Return True
                Case "WITH FAN OR ELECTRIC REVERSE" : Return False
                Case "RF OR YETI" : Return False
                Case "BV OR NA" : Return False
                Case "RF OR YETI OR COOLING FAN" : Return False
                Case "SEA LEVEL OR HIGH ALTITUE" : Return False
                Case "LEGENDLYNX RANGER OR EXPEDITIONLYNX YETI" : Return True
                Case "CHANGE PARAMETER" : Return False

                'REAL TIME DATA
                Case "RPM" : Return True
                Case "TPS" : Return True
                Case "ATMOSPHERIC PRESSURE" : Return False
                Case "KNOCK SENSOR" : Return False
                Case "INTAKE AIR PRESSURE" : Return True
                Case "IBV POSITION" : Return True
                Case "IACV POSITION" : Return False
                Case "BATTERY VOLTAGE" : Return True
                Case "INTAKE TEMP" : Return True
                Case "ENGINE TEMP" : Return True
                Case "EXHAUST TEMP" : Return False
                Case "RADIATOR TEMP" : Return False

                'injector deativation
                Case "SHUTDOWN CYL 1" : Return True
                ' Injector shutdown and reactivation are looked up per cylinder: cylinders 1 and 2
                ' read True and cylinder 3 reads False.
                Case "SHUTDOWN CYL 2" : Return True
                Case "SHUTDOWN CYL 3" : Return False

                'injector reactivation
                Case "ACTIVATE CYL 1" : Return True
                Case "ACTIVATE CYL 2" : Return True
                Case "ACTIVATE CYL 3" : Return False

                'bottom status
                Case "RUNNING INDICATOR" : Return True
                Case "IDLING INDICATOR" : Return True
                Case "LOW OIL" : Return True
                Case "START BUTTON" : Return True
                Case "CUT OFF SWITCH" : Return True
                Case "DESS SWITCH" : Return True
                Case "DROWNED MODE" : Return True
                Case "RER" : Return False
                Case "DESS STATUS" : Return True

                'TOPS
                Case "TOPS POSITION" : Return False
                Case "PIPE PREHEAT BUTTON" : Return False

                'actuator testing
                Case "FUEL PRESSURE RELIEF" : Return True
                Case "FUEL PUMP" : Return True
                Case "BUZZER" : Return True
                Case "RELAY" : Return False
                Case "RELAY2" : Return True
                Case "RELAY3" : Return False
                Case "COOLING FAN" : Return False
                Case "Leaning Valve" : Return False


                ' LED entries are names separate from the status entries above, so enabling a
                ' status indicator does not enable its LED; each name is looked up on its own.
                Case "LED RUNNING" : Return True
                Case "LED IDLE SPEED" : Return True
                Case "LED LOW OIL" : Return True
                Case "LED START BUTTON" : Return True
                Case "LED DESS SWITCH" : Return True
                Case "LED DROWNED" : Return True

                ' Any name absent from the table, including a misspelt label, returns False, so a
                ' new feature stays off until a Case is added for it.
                Case Else
                    Return False
            End Select
        End Get
    End Property

End Class
