''' <summary>
''' Answers feature-support questions for another ECM variant, in the same shape as DCB_01100200.
''' DESC gives a fixed label, and the default indexed property Installed upper-cases a name and
''' returns a constant from one Select Case. Its table adds entries such as fuel pump enable and
''' disable, self-test and injector flow measurement, and unlisted names read as False. No state is
''' kept, so calls are independent and order-free.
''' </summary>
Public Class DCB_01130200

    Public ReadOnly Property DESC() As String
        Get
            Return "Lynx ECM Synerject V810 MY2006"
        End Get
    End Property

    ''' <summary>
    ''' Used as obj(name); for example obj("self-test") is upper-cased to "SELF-TEST" and returns
    ''' True.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            type = UCase(type)

            Select Case type
                ' Listed explicitly as False; Case Else would give the same result, so this entry
                ' only records the name.
                Case "MPEM" : Return False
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
                Case "RESET THROTTLE OPENING DEG" : Return True

                Case "VARIANT SKI-DOO LEGEND/LYNX RANGER" : Return False
                Case "VARIANT SKI-DOO EXPEDTION/LYNX YETI" : Return False
                Case "RF PLATFORM" : Return False
                Case "YETI PLATFORM" : Return False
                ' Select Case stops at the first Case that matches, so this entry sets the answer
                ' for "COOLING FAN", and the later entry with the same name under actuator testing
                ' is not consulted; change this one to change the result.
                Case "COOLING FAN" : Return False
                Case "ELECTROMECHANICAL REVERSE" : Return False

                Case "SEA-LEVEL APPLICATION" : Return False
                Case "HIGH ALTITUDE APPLICATION" : Return False
                Case "IGNITION OFFSET" : Return False

                'REAL TIME DATA
                Case "ENGINE SPEED" : Return False
                Case "FUEL LEVEL" : Return False
                Case "SPEED" : Return False
                Case "LAKE TEMP" : Return False

                ' RPM reads True while ENGINE SPEED above reads False, so asking under either name
                ' gives a different answer.
                Case "RPM" : Return True
                Case "TPS" : Return True
                Case "INTAKE AIR PRESSURE" : Return True
                Case "KNOCK SENSOR" : Return False
                Case "ATMOSPHERIC PRESSURE" : Return False
                Case "BATTERY VOLTAGE" : Return True

                'injector deativation
                Case "SHUTDOWN CYL 1" : Return False
                ' Together with the neighbouring cylinder entries, every injector shutdown and
                ' reactivation name reads False for this ECM.
                Case "SHUTDOWN CYL 2" : Return False
                Case "SHUTDOWN CYL 3" : Return False

                'injector reactivation
                Case "ACTIVATE CYL 1" : Return False
                Case "ACTIVATE CYL 2" : Return False
                Case "ACTIVATE CYL 3" : Return False

                'bottom status
                Case "SHUTFUELDOWN MAG" : Return True
                Case "SHUTFUELDOWN PTO" : Return True
                Case "SHUTFUELIGN PTO" : Return True
                Case "SHUTFUELIGN MAG" : Return True
                Case "INTAKE TEMP" : Return True
                Case "ENGINE TEMP" : Return True
                Case "EXHAUST TEMP" : Return False
                Case "RADIATOR TEMP" : Return False
                Case "RUNNING INDICATOR" : Return True
                Case "IDLING INDICATOR" : Return True
                Case "START BUTTON" : Return True
                Case "DROWNED MODE" : Return True
                Case "RER" : Return False
                Case "CUT OFF SWITCH" : Return True

                Case "DESS SWITCH" : Return True
                Case "LOW OIL" : Return True
                Case "DESS STATUS" : Return True
                Case "REAL TIME" : Return True

                'TOPS
                Case "TOPS POSITION" : Return False
                Case "IBV POSITION" : Return False
                Case "IACV POSITION" : Return True

                'actuator testing
                Case "ENABLE FUEL PUMP" : Return True
                ' Disable, enable above and plain FUEL PUMP below are three separate names, each
                ' looked up on its own.
                Case "DISABLE FUEL PUMP" : Return True
                Case "FUEL PRESSURE RELIEF" : Return True
                Case "FUEL PUMP" : Return True
                Case "BUZZER" : Return True
                Case "RELAY2" : Return True
                Case "RELAY3" : Return False
                Case "COOLING FAN" : Return True


                Case "SELF-TEST" : Return True

                ' Injector flow measurement reads True only for the plain PTO and MAG names; the
                ' inner and outer variants read False.
                Case "INJECTOR FLOW MEASUREMENT PTO" : Return True
                Case "INJECTOR FLOW MEASUREMENT MAG" : Return True
                Case "INJECTOR FLOW MEASUREMENT OUTER PTO" : Return False
                Case "INJECTOR FLOW MEASUREMENT INNER PTO" : Return False
                Case "INJECTOR FLOW MEASUREMENT OUTER MAG" : Return False
                Case "INJECTOR FLOW MEASUREMENT INNER MAG" : Return False

                Case "LED RUNNING" : Return True
                Case "LED IDLE SPEED" : Return True
                Case "LED LOW OIL" : Return True
                Case "LED START BUTTON" : Return True
                Case "LED DESS SWITCH" : Return True
                Case "LED DROWNED" : Return True
                ' LED REVERSE and NO HISTORY are listed only in this table; in DCB_01100200 these
                ' names fall to Case Else and read False.
                Case "LED REVERSE" : Return True
                Case "NO HISTORY" : Return True

                ' Unlisted names return False, so any feature missing from the table is treated as
                ' absent.
                Case Else
                    Return False
            End Select
        End Get
    End Property

End Class
