''' <summary>
''' Holds fixed capability tables for two controller configurations, one per class, and each class
''' has a constant description string and a default indexed property that reports whether a named
''' feature key is enabled. A lookup uppercases the key and matches it against literal Case labels,
''' so obj("rpm") gives the same answer as obj("RPM"). Neither class keeps state or needs any call
''' order, because each query depends only on the key passed in. A key that is not listed falls
''' through to False. The two tables differ only in their description, the rental key entry and the
''' M_BOAT and B_BOAT keys.
''' </summary>
Public Class DCB_00280600
    ''' <summary>
    ''' Constant text that identifies which configuration this table describes; it returns the same
    ''' value on every call and is not derived from any other member.
    ''' </summary>
    Public ReadOnly Property DESC() As String
        Get
            Return "Sea-Doo ECM Synerject 1503 RXP BV-IC Riva Racing MY2008"
        End Get
    End Property

    ''' <summary>
    ''' As the default property, an instance can be indexed directly with a key string. The key is
    ''' uppercased and compared with each Case label in order, and the first equal label decides the
    ''' result. Example: "Speed" becomes "SPEED" and returns True, while "SPEED " with a trailing
    ''' space matches nothing and returns False.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Reassigning the ByVal parameter changes only the local copy, so the caller's string
            ' is unchanged. Every Case label is written in capitals, so this step makes lookups
            ' case-insensitive; without it, under default binary comparison, "rpm" would fall
            ' through to False.
            type = UCase(type)
            ' Labels are tried from top to bottom and the first equal one wins. A null or empty
            ' key equals no label and ends at the final Return False.
            Select Case type
                ' An explicit False entry gives the same answer as leaving the key out, because
                ' unmatched keys also return False.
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
                ' All three key entries are True in this class, but the other class returns False
                ' for the rental key. Code that checks "RENTAL KEY" therefore gets different
                ' answers for the two configurations.
                Case "NORMAL KEY"
                    Return True
                Case "LEARNING KEY"
                    Return True
                Case "RENTAL KEY"
                    Return True
                Case "THROTTLE OPENING DEG"
                    Return True
                Case "RESET THROTTLE OPENING DEG"
                    Return True
                ' Every variant and platform key from here through ENGINE SPEED returns False, so
                ' for this configuration these entries give the same result as unknown keys.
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
                Case "ENGINE SPEED"
                    Return False
                ' M_BOAT and B_BOAT are matched only in this class. The other class has no label
                ' for them, so Installed("m_boat") is True here and False there through the
                ' fallthrough.
                Case "M_BOAT"
                    Return True
                Case "B_BOAT"
                    Return True
                Case "MINMAX HIST"
                    Return True
                ' Among the live-reading keys from here to BATTERY VOLTAGE, FUEL LEVEL, KNOCK
                ' SENSOR and ATMOSPHERIC PRESSURE are False and the rest are True.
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
                ' The shutdown and activate entries come in matching sets for cylinders 1 to 3,
                ' and all six are True. A number outside that range, such as "SHUTDOWN CYL 4", has
                ' no label and returns False.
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
                ' All four SHUTFUEL keys are False, so they give the same result as the
                ' fallthrough.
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
                Case "EXHAUST TEMP"
                    Return True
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
                ' RER through DESS STATUS form a block of five keys, and all of them are False.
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
                ' The pump actions, the pump key and the buzzer are True, while the two relay keys
                ' after them are False.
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
                ' All six injector flow measurement keys return False: PTO and MAG, each in plain,
                ' outer and inner forms.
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
                Case "ECM_VAR_BYTES"
                    Return True
                Case "HISTORY"
                    Return True
                ' The eight LED keys that close the table are all True. An LED name that does not
                ' exactly equal one of them after uppercasing returns False.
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
            End Select
            ' Reached only when no Case label equals the uppercased key. This makes False the
            ' answer for every unknown, misspelled, null or empty key, so no exception is raised.
            Return False
        End Get
    End Property
End Class



''' <summary>
''' Same members and lookup as the class above. The answers differ only for the rental key, which is
''' False here, and for M_BOAT and B_BOAT, which have no label here and so return False.
''' </summary>
Public Class DCB_002A0500

    ''' <summary>
    ''' Fixed text for this configuration; it does not affect the answers given by the indexed
    ''' property.
    ''' </summary>
    Public ReadOnly Property DESC() As String
        Get
            Return "Sea-Doo ECM Synerject 1503 HO MY2007"
        End Get
    End Property

    ''' <summary>
    ''' Indexing works as in the class above: the uppercased key is compared label by label, and the
    ''' first match decides the result.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Uppercasing the local copy lets a mixed-case key such as "Lake Temp" reach the "LAKE
            ' TEMP" label and return True.
            type = UCase(type)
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
                ' False here but True in the class above, so this answer depends on which class is
                ' queried.
                Case "RENTAL KEY"
                    Return False
                Case "THROTTLE OPENING DEG"
                    Return True
                Case "RESET THROTTLE OPENING DEG"
                    Return True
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
                Case "ENGINE SPEED"
                    Return False
                ' No M_BOAT or B_BOAT label sits between ENGINE SPEED and this entry, so those two
                ' keys fall through to False in this class.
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
                ' Cylinders 1 to 3 have both shutdown and activate entries set to True, the same
                ' as in the class above.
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
                Case "EXHAUST TEMP"
                    Return True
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
                ' The pump keys match the class above: enabling, disabling, pressure relief, the
                ' pump and the buzzer are True, and the two relays are False.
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
                ' All six injector flow measurement keys are False here as well, so they match
                ' unknown keys in effect.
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
                Case "ECM_VAR_BYTES"
                    Return True
                Case "HISTORY"
                    Return True
                ' The eight LED keys are True, the same as in the class above.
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
            End Select
            ' Any key without an equal label, including null or empty input, ends here and reads
            ' as not installed.
            Return False
        End Get
    End Property
End Class
