''' <summary>
''' Answers capability questions for one engine-control unit through a fixed description string and
''' a default indexer. The indexer maps a feature or test name to True or False, so a caller can
''' write unit("RPM"). The answers come from a fixed table with no shared state, so lookups can run
''' in any order and can repeat. Names are uppercased before the table is searched, and any name not
''' in the table gives False.
''' </summary>
Public Class DCB_00360200
    ''' <summary>
    ''' Fixed text with no computation, independent of any call to Installed.
    ''' </summary>
    Public ReadOnly Property DESC() As String
        Get
            Return "Sea-Doo ECM Synerject 787 RFI MY2005"
        End Get
    End Property

    ''' <summary>
    ''' As the Default property it is read with index syntax on the instance. The argument is passed
    ''' ByVal, so reassigning it below leaves the caller's variable unchanged.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Matching ignores case but is otherwise exact: "Tps" becomes "TPS" and returns True,
            ' while "SELF TEST" without the hyphen matches nothing and falls through to False.
            type = UCase(type)
            ' Select Case stops at the first Case whose text equals the key, so when a name is
            ' listed more than once, only its earliest entry decides the answer.
            Select Case type
                Case "LIMIT FAULT DETAILS" : Return True
                ' An explicit False gives the same result as leaving the name out, because
                ' unmatched names also return False.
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
                Case "LEARNING KEY" : Return False
                Case "RENTAL KEY" : Return False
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
                Case "IGNITION OFFSET" : Return True
                Case "ENGINE SPEED" : Return True
                Case "MINMAX HIST" : Return True
                Case "FUEL LEVEL" : Return False
                Case "SPEED" : Return False
                Case "LAKE TEMP" : Return False
                Case "RPM" : Return True
                Case "TPS" : Return True
                Case "INTAKE AIR PRESSURE" : Return True
                Case "KNOCK SENSOR" : Return False
                Case "ATMOSPHERIC PRESSURE" : Return False
                Case "BATTERY VOLTAGE" : Return True
                ' Each cylinder number is a separate key: here cylinders 1 and 2 are True and
                ' cylinder 3 is False.
                Case "SHUTDOWN CYL 1" : Return True
                Case "SHUTDOWN CYL 2" : Return True
                Case "SHUTDOWN CYL 3" : Return False
                Case "ACTIVATE CYL 1" : Return True
                Case "ACTIVATE CYL 2" : Return True
                Case "ACTIVATE CYL 3" : Return False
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
                Case "CUT OFF SWITCH" : Return False
                Case "DESS SWITCH" : Return True
                Case "LOW OIL" : Return True
                Case "DESS STATUS" : Return True
                Case "REAL TIME" : Return True
                Case "TOPS POSITION" : Return False
                Case "IBV POSITION" : Return False
                Case "IACV POSITION" : Return False
                Case "RAVE VALVE" : Return True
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
                Case "HISTORY" : Return True
                Case "LED RUNNING" : Return True
                Case "LED IDLE SPEED" : Return True
                Case "LED LOW OIL" : Return True
                Case "LED START BUTTON" : Return True
                Case "DESS SWITCH" : Return True
                Case "LED DROWNED" : Return True

            End Select
            ' Reached for every key not in the table, such as an empty string or "IS MONITOR",
            ' which only the other unit's table lists.
            Return False
        End Get
    End Property
End Class
