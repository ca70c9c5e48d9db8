''' <summary>
''' Answers whether a feature, reading or command applies to one engine-controller model, and gives
''' that model's display name. DESC always returns one fixed string. The default Installed property
''' upper-cases the requested name and looks it up in a single Select Case. Each listed name returns
''' a hard-coded True or False, and any other name returns False. The class keeps no state, so its
''' members can be called in any order and any number of times. DCB_01170400 has the same two
''' members with the same signatures, so code can query either class the same way.
''' </summary>
Public Class DCB_01140400
    ''' <summary>
    ''' Returns a constant for this class, with no lookup or formatting, so every call gives the
    ''' same text.
    ''' </summary>
    ReadOnly Property DESC() As String
        'ECT Name
        Get
            Return "Lynx ECM Synerject V1304 MY2006"
        End Get
    End Property

    ''' <summary>
    ''' Because this is the Default property, an instance can be indexed directly: dcb("rpm") is the
    ''' same as dcb.Installed("rpm"). Tracing it, "rpm" becomes "RPM", matches the RPM case and
    ''' returns True.
    ''' </summary>
    Default ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Upper-casing lets callers pass any letter case, so every Case label below must be
            ' written in upper case to be reachable. The parameter is ByVal, so the caller's own
            ' string is not changed.
            type = UCase(type)

            ' Matching is on the whole string, with no trimming. " RPM" with a leading space
            ' matches no label and falls through to Case Else.
            Select Case type

                Case "MPEM"
                    Return False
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

                ' Of the three key types, only NORMAL KEY reports as supported for this model.
                Case "NORMAL KEY"
                    Return True
                Case "LEARNING KEY"
                    Return False
                Case "RENTAL KEY"
                    Return False

                ' Both the throttle-opening reading and its reset report True, so they are offered
                ' together.
                Case "THROTTLE OPENING DEG"
                    Return True
                Case "RESET THROTTLE OPENING DEG"
                    Return True

                ' Every configuration-parameter entry from here to IGNITION OFFSET returns False.
                Case "VARIANT SKI-DOO LEGEND/LYNX RANGER"
                    Return False
                Case "VARIANT SKI-DOO EXPEDTION/LYNX YETI"
                    Return False
                Case "RF PLATFORM"
                    Return False
                Case "YETI PLATFORM"
                    Return False
                Case "COOLING FAN"
                    Return False
                Case "ELECTROMECHANICAL REVERSE"
                    Return False
                Case "SEA-LEVEL APPLICATION"
                    Return False
                Case "HIGH ALTITUDE APPLICATION"
                    Return False
                Case "IGNITION OFFSET"
                    Return False
                    'End Configuration Parameters

                Case "ENGINE SPEED"
                    Return False
                Case "FUEL LEVEL"
                    Return False
                Case "SPEED"
                    Return False
                Case "LAKE TEMP"
                    Return False

                Case "RPM"
                    Return True
                Case "TPS"
                    Return True
                Case "INTAKE AIR PRESSURE"
                    Return True

                Case "KNOCK SENSOR"
                    Return False
                Case "ATMOSPHERIC PRESSURE"
                    Return False

                Case "BATTERY VOLTAGE"
                    Return True

                ' All six per-cylinder shutdown and activate entries return False here, for
                ' cylinders 1 through 3 alike.
                Case "SHUTDOWN CYL 1"
                    Return False
                Case "SHUTDOWN CYL 2"
                    Return False
                Case "SHUTDOWN CYL 3"
                    Return False

                Case "ACTIVATE CYL 1"
                    Return False
                Case "ACTIVATE CYL 2"
                    Return False
                Case "ACTIVATE CYL 3"
                    Return False

                ' All four SHUTFUEL entries, covering both the MAG and the PTO side, return True.
                Case "SHUTFUELDOWN MAG"
                    Return True
                Case "SHUTFUELDOWN PTO"
                    Return True
                Case "SHUTFUELIGN PTO"
                    Return True
                Case "SHUTFUELIGN MAG"
                    Return True

                Case "INTAKE TEMP"
                    Return True
                Case "ENGINE TEMP"
                    Return True
                Case "EXHAUST TEMP"
                    Return False
                Case "RADIATOR TEMP"
                    Return False

                Case "RUNNING INDICATOR"
                    Return True
                Case "IDLING INDICATOR"
                    Return True

                Case "START BUTTON"
                    Return True
                Case "DROWNED MODE"
                    Return True
                Case "RER"
                    Return False
                Case "CUT OFF SWITCH"
                    Return True
                Case "DESS SWITCH"
                    Return True
                Case "LOW OIL"
                    Return True
                Case "DESS STATUS"
                    Return True

                Case "REAL TIME"
                    Return True

                ' Among the position readings, only IACV POSITION returns True.
                Case "TOPS POSITION"
                    Return False
                Case "IBV POSITION"
                    Return False
                Case "IACV POSITION"
                    Return True

                Case "ENABLE FUEL PUMP"
                    Return True
                Case "DISABLE FUEL PUMP"
                    Return True
                Case "FUEL PRESSURE RELIEF"
                    Return True
                Case "FUEL PUMP"
                    Return True
                Case "BUZZER"
                    Return True

                ' RELAY2 returns True but RELAY3 returns False, so the two relay queries differ
                ' for this model.
                Case "RELAY2"
                    Return True
                Case "RELAY3"
                    Return False

                Case "COOLING FAN"
                    Return True

                Case "SELF-TEST"
                    Return True

                ' Only the plain PTO and MAG injector-flow tests return True. The four OUTER and
                ' INNER variants return False.
                Case "INJECTOR FLOW MEASUREMENT PTO"
                    Return True
                Case "INJECTOR FLOW MEASUREMENT MAG"
                    Return True
                Case "INJECTOR FLOW MEASUREMENT OUTER PTO"
                    Return False
                Case "INJECTOR FLOW MEASUREMENT INNER PTO"
                    Return False
                Case "INJECTOR FLOW MEASUREMENT OUTER MAG"
                    Return False
                Case "INJECTOR FLOW MEASUREMENT INNER MAG"
                    Return False

                Case "NO HISTORY"
                    Return True

                ' Every LED entry in this group returns True.
                Case "LED RUNNING"
                    Return True
                Case "LED IDLE SPEED"
                    Return True
                Case "LED LOW OIL"
                    Return True
                Case "LED START BUTTON"
                    Return True
                Case "LED DESS SWITCH"
                    Return True
                Case "LED DROWNED"
                    Return True
                Case "LED REVERSE"
                    Return True

                ' Any name not listed, including misspellings, counts as not installed. Each
                ' explicit False case therefore gives the same answer as leaving the name out.
                Case Else
                    Return False
            End Select

        End Get
    End Property

End Class
