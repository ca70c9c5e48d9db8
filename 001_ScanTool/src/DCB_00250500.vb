''' <summary>
''' Describes a second engine-control unit configuration as a fixed description plus a
''' case-insensitive name-to-Boolean lookup. Any caller that indexes DCB_00250400 can index this
''' class the same way. For the names both share, most answers match DCB_00250400. MPEM and RENTAL
''' KEY differ, and this class adds ECM_VAR_BYTES and three LED names.
''' </summary>
Public Class DCB_00250500

    ''' <summary>
    ''' Fixed text identifying this configuration; it is identical on every call.
    ''' </summary>
    Public ReadOnly Property DESC() As String
        Get
            Return "Sea-Doo ECM Synerject 1503 BV-IC MY2007"
        End Get
    End Property

    ''' <summary>
    ''' Default indexed property. The key is uppercased and matched against the cases below, and
    ''' anything unmatched falls through to the final False.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Uppercasing lets "Lake Temp" and "LAKE TEMP" reach the same case. Spacing, hyphens
            ' and slashes must still match the listed text exactly.
            type = UCase(type)
            Select Case type
                ' MPEM returns False here, while DCB_00250400 returns True for it.
                Case "MPEM" : Return False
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
                ' RENTAL KEY returns True here, unlike DCB_00250400. NORMAL KEY, LEARNING KEY and
                ' RENTAL KEY are each checked separately, so enabling one says nothing about the
                ' others.
                Case "RENTAL KEY" : Return True
                Case "THROTTLE OPENING DEG" : Return True
                Case "RESET THROTTLE OPENING DEG" : Return True
                Case "VARIANT SKI-DOO LEGEND/LYNX RANGER" : Return False
                Case "VARIANT SKI-DOO EXPEDTION/LYNX YETI" : Return False
                Case "RF PLATFORM" : Return False
                Case "YETI PLATFORM" : Return False
                ' The first COOLING FAN match wins, so the duplicate in the relay group below is
                ' never evaluated; both return False.
                Case "COOLING FAN" : Return False
                Case "ELECTROMECHANICAL REVERSE" : Return False
                Case "SEA-LEVEL APPLICATION" : Return False
                Case "HIGH ALTITUDE APPLICATION" : Return False
                Case "IGNITION OFFSET" : Return False
                Case "ENGINE SPEED" : Return False
                Case "MINMAX HIST" : Return True
                Case "FUEL LEVEL" : Return False
                Case "SPEED" : Return True
                Case "LAKE TEMP" : Return True
                Case "RPM" : Return True
                Case "TPS" : Return True
                Case "INTAKE AIR PRESSURE" : Return True
                Case "KNOCK SENSOR" : Return False
                Case "ATMOSPHERIC PRESSURE" : Return False
                Case "BATTERY VOLTAGE" : Return True

                ' Cylinder tests stop at cylinder 3, so "ACTIVATE CYL 4" is unmatched and gives
                ' False.
                Case "SHUTDOWN CYL 1" : Return True
                Case "SHUTDOWN CYL 2" : Return True
                Case "SHUTDOWN CYL 3" : Return True
                Case "ACTIVATE CYL 1" : Return True
                Case "ACTIVATE CYL 2" : Return True
                Case "ACTIVATE CYL 3" : Return True

                Case "SHUTFUELDOWN MAG" : Return False
                Case "SHUTFUELDOWN PTO" : Return False
                Case "SHUTFUELIGN PTO" : Return False
                Case "SHUTFUELIGN MAG" : Return False

                Case "INTAKE TEMP" : Return True
                Case "ENGINE TEMP" : Return True
                Case "EXHAUST TEMP" : Return True
                Case "RADIATOR TEMP" : Return False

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

                Case "ENABLE FUEL PUMP" : Return True
                Case "DISABLE FUEL PUMP" : Return True
                Case "FUEL PRESSURE RELIEF" : Return True

                Case "FUEL PUMP" : Return True
                Case "BUZZER" : Return True

                Case "RELAY2" : Return False
                Case "RELAY3" : Return False
                Case "COOLING FAN" : Return False

                Case "SELF-TEST" : Return True
                Case "INJECTOR FLOW MEASUREMENT PTO" : Return False
                Case "INJECTOR FLOW MEASUREMENT MAG" : Return False
                Case "INJECTOR FLOW MEASUREMENT OUTER PTO" : Return False
                Case "INJECTOR FLOW MEASUREMENT INNER PTO" : Return False
                Case "INJECTOR FLOW MEASUREMENT OUTER MAG" : Return False
                Case "INJECTOR FLOW MEASUREMENT INNER MAG" : Return False

                ' ECM_VAR_BYTES returns True here but has no case in DCB_00250400, so that class
                ' answers False for it through its fall-through.
                Case "ECM_VAR_BYTES" : Return True

                Case "HISTORY" : Return True

                Case "LED RUNNING" : Return True
                Case "LED IDLE SPEED" : Return True
                Case "LED START BUTTON" : Return True
                Case "LED DROWNED" : Return True
                Case "LED TOPS" : Return True
                ' The two VTS button LEDs and LED LOW FUEL return True here. In DCB_00250400 they
                ' are unmatched and return False.
                Case "LED VTS DOWN BUTTON" : Return True
                Case "LED VTS UP BUTTON" : Return True
                Case "LED LOW FUEL" : Return True
            End Select
            ' Any name with no case above lands here and returns False. Misspelled keys therefore
            ' behave the same as unsupported features.
            Return False
        End Get
    End Property
End Class
