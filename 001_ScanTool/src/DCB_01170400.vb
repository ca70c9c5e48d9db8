''' <summary>
''' Answers whether a feature, reading or command applies to a second engine-controller model, and
''' gives that model's display name. DESC always returns one fixed string. The default Installed
''' property upper-cases the requested name and resolves it through one Select Case of hard-coded
''' answers. Any name not listed returns False. The class holds no state, and its members match
''' those of DCB_01140400, so the two classes can be queried the same way.
''' </summary>
Public Class DCB_01170400
    ''' <summary>
    ''' Returns a constant, so every call gives the same text.
    ''' </summary>
    ReadOnly Property DESC() As String
        'ECT Name
        Get
            Return "Ski-Doo ECM Synerject V810 MY2007"
        End Get
    End Property


    ''' <summary>
    ''' Indexing an instance calls this property, for example dcb("Shutdown Cyl 2"). That string
    ''' becomes "SHUTDOWN CYL 2" and returns True.
    ''' </summary>
    Default ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' After this step only upper-case labels can match. The caller's string stays as it
            ' was because the parameter is ByVal.
            type = UCase(type)

            Select Case type
                Case "VIN NUMBER"
                    Return True
                Case "ENGINE NUMBER"
                    Return True
                Case "MODEL NUMBER"
                    Return True
                Case "TOTAL HOURS"
                    Return True
                Case "CUSTOMER NAME"
                    Return True
                Case "DELIVERY DATE"
                    Return True
                Case "LAST SERVICE BY"
                    Return True
                Case "LAST SERVICE DATE"
                    Return True
                Case "HOURS SENSE SERVICE"
                    Return True
                Case "RESET SERVICE"
                    Return True

                Case "NORMAL KEY"
                    Return True
                Case "LEARNING KEY"
                    Return False
                Case "RENTAL KEY"
                    Return False

                ' In this configuration group, only THROTTLE OPENING DEG and RF OR YETI return
                ' True. Unlike DCB_01140400, this list has no RESET THROTTLE OPENING DEG entry, so
                ' that name falls to Case Else and returns False.
                Case "THROTTLE OPENING DEG"
                    Return True
                Case "WITH FAN OR ELECTRIC REVERSE"
                    Return False
                Case "RF OR YETI"
                    Return True
                Case "BV OR NA"
                    Return False
                Case "RF OR YETI OR COOLING FAN"
                    Return False
                Case "SEA LEVEL OR HIGH ALTITUE"
                    Return False
                Case "LEGENDLYNX RANGER OR EXPEDITIONLYNX YETI"
                    Return False
                Case "CHANGE PARAMETER"
                    Return False

                Case "RPM"
                    Return True
                Case "TPS"
                    Return True

                Case "ATMOSPHERIC PRESSURE"
                    Return False
                Case "KNOCK SENSOR"
                    Return False
                Case "INTAKE AIR PRESSURE"
                    Return True

                Case "IBV POSITION"
                    Return False
                Case "IACV POSITION"
                    Return True

                Case "BATTERY VOLTAGE"
                    Return True
                Case "INTAKE TEMP"
                    Return True
                Case "ENGINE TEMP"
                    Return True
                Case "EXHAUST TEMP"
                    Return False
                Case "RADIATOR TEMP"
                    Return False

                ' Cylinders 1 and 2 return True for both shutdown and activate, and cylinder 3
                ' returns False for both. This differs from DCB_01140400, which returns False for
                ' all three cylinders.
                Case "SHUTDOWN CYL 1"
                    Return True
                Case "SHUTDOWN CYL 2"
                    Return True
                Case "SHUTDOWN CYL 3"
                    Return False

                Case "ACTIVATE CYL 1"
                    Return True
                Case "ACTIVATE CYL 2"
                    Return True
                Case "ACTIVATE CYL 3"
                    Return False

                Case "RUNNING INDICATOR"
                    Return True
                Case "IDLING INDICATOR"
                    Return True
                Case "LOW OIL"
                    Return True
                Case "START BUTTON"
                    Return True
                Case "CUT OFF SWITCH"
                    Return True
                ' DESS SWITCH and DESS STATUS both return False here, whereas DCB_01140400 returns
                ' True for both.
                Case "DESS SWITCH"
                    Return False

                Case "DROWNED MODE"
                    Return True
                Case "RER"
                    Return False
                Case "DESS STATUS"
                    Return False
                Case "TOPS POSITION"
                    Return False
                Case "PIPE PREHEAT BUTTON"
                    Return False


                ' Among the outputs, FUEL PRESSURE RELIEF, FUEL PUMP, BUZZER and RELAY2 return
                ' True, while RELAY and RELAY3 return False.
                Case "FUEL PRESSURE RELIEF"
                    Return True
                Case "FUEL PUMP"
                    Return True
                Case "BUZZER"
                    Return True
                Case "RELAY"
                    Return False

                Case "RELAY2"
                    Return True
                Case "RELAY3"
                    Return False

                Case "COOLING FAN"
                    Return False

                Case "Leaning Valve"
                    Return False

                ' Unlisted names resolve to False. This covers names that appear only in
                ' DCB_01140400, such as the LED and injector-flow entries.
                Case Else
                    Return False
            End Select

        End Get
    End Property
End Class
