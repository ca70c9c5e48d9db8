''' <summary>
''' Reports a constant description of one engine control unit and, through a default indexed
''' property, whether this unit supports a named feature or reading. No fields are kept, so each
''' lookup stands alone and call order does not matter. Installed upper-cases the name and checks it
''' against a constant table, and only entries marked True report support.
''' </summary>
Public Class DCB_01260100

    ''' <summary>
    ''' Constant label; editing it changes no answer from Installed.
    ''' </summary>
    ReadOnly Property DESC() As String
        Get
            Return "Ski-Doo ECM Synerject 1503 Elite MY2004"
        End Get
    End Property
    Default ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' The parameter is ByVal, so this reassignment upper-cases only the local copy and
            ' leaves the caller's string unchanged. For example, "tops position" then matches TOPS
            ' POSITION.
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
                Case "WITH FAN OR ELECTRIC REVERSE" : Return False
                Case "RF OR YETI" : Return False
                Case "BV OR NA" : Return False
                ' Unlike DCB_01170500, the combined RF OR YETI OR COOLING FAN key is False here,
                ' which fits COOLING FAN also being False below.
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
                Case "SHUTDOWN CYL 1" : Return True
                Case "SHUTDOWN CYL 2" : Return True
                ' All three cylinders answer True here for both shutdown and activate, so the
                ' cylinder 3 keys work for this unit.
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
                ' TOPS POSITION True pairs with LED TOPS below. This table has no LED LOW OIL
                ' entry, and that name reads False through Case Else, which fits LOW OIL being
                ' False.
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

                Case "LED RUNNING" : Return True
                Case "LED IDLE SPEED" : Return True
                Case "LED START BUTTON" : Return True
                Case "LED DROWNED" : Return True
                Case "LED TOPS" : Return True

                ' Unknown names, including an empty string, return False, the same answer as an
                ' explicit False entry.
                Case Else : Return False
            End Select
        End Get
    End Property
End Class
