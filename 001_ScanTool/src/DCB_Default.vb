''' <summary>
''' Default ECU capability table. DESC reports that the ECU code bytes were not identified, and the
''' default indexed property Installed answers, for each feature name, whether the tool should offer
''' that feature. Every answer is a literal, so the table is a static list of switches with no
''' state. The key is upper-cased before matching, and any key that is not listed ends in Case Else
''' with False.
''' </summary>
Public Class DCB_Default
    Public ReadOnly Property DESC() As String
        Get
            Return "Could not identify ECU Diagnostic Code Bytes"
        End Get
    End Property

    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Upper-casing here lets a caller pass "Vin Number" or "vin number" and still reach
            ' the "VIN NUMBER" case. Every label below is written in capitals to match, so a new
            ' label containing lower-case letters could never be reached.
            type = UCase(type)
            Select Case type
                ' The identity and service-record group all returns True: MPEM, VIN, engine and
                ' model numbers, total hours, customer, delivery and service dates, hours since
                ' service, and the service reset.
                Case "MPEM"
                    Return True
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

                ' Of the key modes only the normal key is enabled. The learning and rental keys
                ' and both throttle-opening entries return False.
                Case "NORMAL KEY"
                    Return True
                Case "LEARNING KEY"
                    Return False
                Case "RENTAL KEY"
                    Return False
                Case "THROTTLE OPENING DEG"
                    Return False
                Case "RESET THROTTLE OPENING DEG"
                    Return False

                ' Every platform, variant, altitude and ignition-offset entry returns False, so
                ' this table offers no platform-specific option.
                Case "VARIANT SKI-DOO LEGEND/LYNX RANGER" '2002 Such as MPI and DSI Engines
                    Return False
                Case "VARIANT SKI-DOO EXPEDTION/LYNX YETI"
                    Return False
                Case "RF PLATFORM"       '2003-2004 would Ford Engines MPI or DSI
                    Return False
                Case "YETI PLATFORM"                ' 2004-2007 Yeti Engines MPI or DSI
                    Return False
                Case "COOLING FAN"       'Yeti Engines Only
                    Return False
                Case "ELECTROMECHANICAL REVERSE"    'Not all sleds
                    Return False


                Case "SEA-LEVEL APPLICATION"
                    Return False
                Case "HIGH ALTITUDE APPLICATION"
                    Return False
                Case "IGNITION OFFSET"
                    Return False

                ' Among the live readings, engine speed, fuel level, lake temperature, speed, RPM
                ' and battery voltage return True. TPS, intake air pressure, knock sensor,
                ' atmospheric pressure, the cylinder and fuel shutdowns, and all four temperatures
                ' return False.
                Case "ENGINE SPEED"             'RPM
                    Return True
                Case "FUEL LEVEL"
                    Return True
                Case "LAKE TEMP"                'Water Temperature SeaDoo term and Snowmobile Term
                    Return True
                Case "SPEED"
                    Return True
                Case "RPM"
                    Return True
                Case "TPS"                      'Throttle Position Sensor
                    Return False
                Case "INTAKE AIR PRESSURE"
                    Return False
                Case "KNOCK SENSOR"
                    Return False
                Case "ATMOSPHERIC PRESSURE"
                    Return False
                Case "BATTERY VOLTAGE"
                    Return True

                Case "SHUTDOWN CYL 1"
                    Return False
                Case "SHUTDOWN CYL 2"
                    Return False
                Case "SHUTDOWN CYL 3"
                    Return False

                Case "SHUTFUELDOWN MAG"
                    Return False
                Case "SHUTFUELDOWN PTO"
                    Return False
                Case "SHUTFUELIGN PTO"
                    Return False
                Case "SHUTFUELIGN MAG"
                    Return False

                Case "INTAKE TEMP"
                    Return False
                Case "ENGINE TEMP"
                    Return False
                Case "EXHAUST TEMP"
                    Return False
                Case "RADIATOR TEMP"
                    Return False

                ' The status indicators, switches and valve positions from here down to the fuel
                ' pump entries all return False.
                Case "RUNNING INDICATOR"        'Not All SeaDoos 4000 and up Kozy Sleds Only
                    Return False
                Case "IDLING INDICATOR"         'Not All SeaDoos 4000 and up Kozy Sleds Only
                    Return False

                Case "START BUTTON"        'Not All SeaDoos 4000 and up Kozy Sleds Only
                    Return False
                Case "DROWNED MODE"        'Not All SeaDoos 4000 and up Kozy Sleds Only
                    Return False
                Case "RER"        'Seadoos
                    Return False
                Case "CUT OFF SWITCH"        'Sleds
                    Return False
                Case "DESS SWITCH"        'Sleds Magnetic Switch
                    Return False
                Case "LOW OIL"        'Snowmobile
                    Return False
                Case "DESS STATUS"
                    Return False
                Case "REAL TIME"
                    Return False
                Case "TOPS STATUS"
                    Return False
                Case "IBV POSITION"      'Internal Bypass Valve
                    Return False
                Case "IACV POSITION"
                    Return False
                Case "RAVE VALVE"      'Rotary Air Valve  (Ford built) MPI
                    Return False
                Case "BLOW BY VALVE"      'Rotary Air Valve  (Synerject Built) DSI
                    Return False


                Case "ENABLE FUEL PUMP"  'Not All Snowmobiles
                    Return False
                Case "DISABLE FUEL PUMP"  'Not All Snowmobiles
                    Return False
                Case "FUEL PRESSURE RELIEF"
                    Return False
                Case "FUEL PUMP"  'Fuel Pump Test
                    Return False

                ' The buzzer test is the only actuator test that returns True. The relays, cooling
                ' fan, self-test and every injector flow measurement return False.
                Case "BUZZER"     'Buzzer Test
                    Return True
                Case "RELAY2"     'Relay 2
                    Return False
                Case "RELAY3"     'Relay 3
                    Return False

                Case "COOLING FAN" 'Cooling Fan Not All Sleds
                    Return False

                Case "SELF-TEST"
                    Return False

                Case "INJECTOR FLOW MEASUREMENT PTO"
                    Return False
                Case "INJECTOR FLOW MEASUREMENT MAG"
                    Return False

                Case "INJECTOR FLOW MEASUREMENT OUTER PTO"
                    Return False
                Case "INJECTOR FLOW MEASUREMENT INNER PTO"
                    Return False
                Case "INJECTOR FLOW MEASUREMENT OUTER MAG"
                    Return False
                Case "INJECTOR FLOW MEASUREMENT INNER MAG"
                    Return False

                ' The history and fault queries all return False, so no history or fault reading
                ' is offered from this table.
                Case "IS HISTORY"
                    Return False
                Case "IS FAULTS"
                    Return False

                Case "HISTORY"
                    Return False
                ' Case Else catches any key not named above, including one with a stray or missing
                ' space, and gives False. Listing a feature as False therefore has the same effect
                ' as leaving it out.
                Case Else
                    Return False
            End Select
            Return False
        End Get
    End Property
End Class
