''' <summary>
''' Reports, for the unit named by DESC, which features, readings and actions are available. The
''' default Installed property upper-cases a feature name, looks it up in a fixed Select Case table,
''' and returns False for any name not listed. The lookup scheme is the same as in DCB_00280400, but
''' the table differs: MPEM is False, RENTAL KEY is True, and M_BOAT, B_BOAT, ECM_VAR_BYTES and
''' three more LED keys are True. No state is held, so call order does not matter.
''' </summary>
Public Class DCB_00280500

    ReadOnly Property DESC() As String
        Get
            Return "Sea-Doo ECM Synerject 1503 RXP BV-IC Riva Racing MY2007"
        End Get
    End Property

    ''' <summary>
    ''' Indexed default property, so obj("LED LOW FUEL") works without naming Installed. Keys must
    ''' match a label exactly after upper-casing: "led low fuel" returns True, while "LED LOW-FUEL"
    ''' falls through to the final False.
    ''' </summary>
    Default ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Reassigning the ByVal parameter leaves the caller's argument untouched. Every Case
            ' label is compared with this upper-cased copy.
            type = UCase(type)
            Select Case type
                ' Returns False here, whereas DCB_00280400 returns True for "MPEM". Code that
                ' switches between these classes must not assume they answer alike.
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
                ' True here but False in DCB_00280400, so this is one of the keys on which the two
                ' tables disagree.
                Case "RENTAL KEY" : Return True
                Case "THROTTLE OPENING DEG" : Return True
                Case "RESET THROTTLE OPENING DEG" : Return True


                Case "VARIANT SKI-DOO LEGEND/LYNX RANGER" : Return False
                Case "VARIANT SKI-DOO EXPEDTION/LYNX YETI" : Return False
                Case "RF PLATFORM" : Return False
                Case "YETI PLATFORM" : Return False
                Case "COOLING FAN" : Return False
                Case "ELECTROMECHANICAL REVERSE" : Return False
                Case "SEA-LEVEL APPLICATION" : Return False
                Case "HIGH ALTITUDE APPLICATION" : Return False
                Case "IGNITION OFFSET" : Return False
                Case "ENGINE SPEED" : Return False

                ' These two keys appear only in this table. DCB_00280400 has no label for them and
                ' answers False through its fall-through.
                Case "M_BOAT" : Return True
                Case "B_BOAT" : Return True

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
                ' The earlier "COOLING FAN" label already returns, so Select Case never reaches
                ' this one. That key's answer is set at the first label.
                Case "COOLING FAN" : Return False

                Case "SELF-TEST" : Return True
                Case "INJECTOR FLOW MEASUREMENT PTO" : Return False
                Case "INJECTOR FLOW MEASUREMENT MAG" : Return False
                Case "INJECTOR FLOW MEASUREMENT OUTER PTO" : Return False
                Case "INJECTOR FLOW MEASUREMENT INNER PTO" : Return False
                Case "INJECTOR FLOW MEASUREMENT OUTER MAG" : Return False
                Case "INJECTOR FLOW MEASUREMENT INNER MAG" : Return False

                ' Listed only here; DCB_00280400 answers False for "ECM_VAR_BYTES" because it has
                ' no label for it, not because of an explicit entry.
                Case "ECM_VAR_BYTES" : Return True
                Case "HISTORY" : Return True

                Case "LED RUNNING" : Return True
                Case "LED IDLE SPEED" : Return True
                Case "LED START BUTTON" : Return True
                Case "LED DROWNED" : Return True
                Case "LED TOPS" : Return True
                ' The VTS button LEDs and the low-fuel LED exist only in this table; the other
                ' table reaches its final Return False for them.
                Case "LED VTS DOWN BUTTON" : Return True
                Case "LED VTS UP BUTTON" : Return True
                Case "LED LOW FUEL" : Return True

            End Select
            ' Any key without a label ends here with False and no error. Callers must therefore
            ' spell keys exactly as labelled, e.g. "VARIANT SKI-DOO EXPEDTION/LYNX YETI" as
            ' written.
            Return False
        End Get
    End Property
End Class
