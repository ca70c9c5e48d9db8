''' <summary>
''' Reports, for a second engine control module variant, whether each named feature, reading, test
''' or LED should be treated as available, plus a constant description. The default property
''' upper-cases the requested name and looks it up in a fixed table, returning True or False. No
''' state is kept, so calls can come in any order. The names match DCB_002A0600 earlier in this
''' document entry for entry; only RENTAL KEY (True here) and EXHAUST TEMP (False here) give
''' different answers.
''' </summary>
Public Class DCB_002F0600

    ''' <summary>
    ''' Returns a fixed text label; it changes with no input and no lookup result.
    ''' </summary>
    ReadOnly Property DESC() As String
        Get
            Return "Sportboat ECM Synerject 1503 NA MY2008"
        End Get
    End Property

    ''' <summary>
    ''' Being the Default property, it is reached as obj("BUZZER") as well as
    ''' obj.Installed("BUZZER"). The result is decided entirely by the literal cases below.
    ''' </summary>
    Default ReadOnly Property Installed(ByVal type As String) As Boolean

        Get

            ' After this line "Lake Temp" and "LAKE TEMP" give the same result. The parameter is
            ' ByVal, so reassigning it does not affect the caller. Surrounding spaces are kept, so
            ' a padded name matches nothing and reads False.
            type = UCase(type)
            ' Matching is exact string equality against each literal in order, and the first match
            ' returns. For example, "tops position" becomes "TOPS POSITION" and returns True.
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
                Case "NORMAL KEY"
                    Return True
                Case "LEARNING KEY"
                    Return True
                ' Rental key is True here while DCB_002A0600 returns False for it.
                Case "RENTAL KEY"
                    Return True
                Case "THROTTLE OPENING DEG"
                    Return True
                Case "RESET THROTTLE OPENING DEG"
                    Return True
                Case "VARIANT SKI-DOO LEGEND/LYNX RANGER"
                    Return False
                ' Names must be passed with the exact spelling used here, including EXPEDTION; any
                ' other spelling falls to Case Else.
                Case "VARIANT SKI-DOO EXPEDTION/LYNX YETI"
                    Return False
                Case "RF PLATFORM"
                    Return False
                Case "YETI PLATFORM"
                    Return False
                ' COOLING FAN is listed again lower down. Select Case always returns from this
                ' first entry, and both entries answer False.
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
                Case "ENGINE SPEED"
                    Return False
                Case "MINMAX HIST"
                    Return True
                Case "FUEL LEVEL"
                    Return False
                Case "SPEED"
                    Return True
                Case "LAKE TEMP"
                    Return True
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
                ' Only cylinders 1 to 3 have shutdown and activation entries, so a name for any
                ' other cylinder reads False.
                Case "SHUTDOWN CYL 1"
                    Return True
                Case "SHUTDOWN CYL 2"
                    Return True
                Case "SHUTDOWN CYL 3"
                    Return True
                Case "ACTIVATE CYL 1"
                    Return True
                Case "ACTIVATE CYL 2"
                    Return True
                Case "ACTIVATE CYL 3"
                    Return True
                Case "SHUTFUELDOWN MAG"
                    Return False
                Case "SHUTFUELDOWN PTO"
                    Return False
                Case "SHUTFUELIGN PTO"
                    Return False
                Case "SHUTFUELIGN MAG"
                    Return False
                Case "INTAKE TEMP"
                    Return True
                Case "ENGINE TEMP"
                    Return True
                ' Exhaust temperature is False for this variant, unlike DCB_002A0600, which
                ' returns True.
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
                    Return False
                Case "DESS SWITCH"
                    Return False
                Case "LOW OIL"
                    Return False
                Case "DESS STATUS"
                    Return False
                Case "REAL TIME"
                    Return True
                Case "TOPS POSITION"
                    Return True
                Case "IBV POSITION"
                    Return False
                Case "IACV POSITION"
                    Return False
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
                Case "RELAY2"
                    Return False
                Case "RELAY3"
                    Return False
                Case "COOLING FAN"
                    Return False
                Case "SELF-TEST"
                    Return True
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
                ' Names with underscores go through the same upper-casing and exact match as the
                ' spaced names.
                Case "ECM_VAR_BYTES"
                    Return True
                Case "HISTORY"
                    Return True
                Case "LED RUNNING"
                    Return True
                Case "LED IDLE SPEED"
                    Return True
                Case "LED START BUTTON"
                    Return True
                Case "LED DROWNED"
                    Return True
                Case "LED TOPS"
                    Return True
                Case "LED VTS DOWN BUTTON"
                    Return True
                Case "LED VTS UP BUTTON"
                    Return True
                Case "LED LOW FUEL"
                    Return True
                ' Names that are absent, empty or misspelt all read False. The explicit False
                ' cases above therefore match Case Else, and enabling a feature requires adding a
                ' True case.
                Case Else
                    Return False
            End Select

        End Get

    End Property

End Class
