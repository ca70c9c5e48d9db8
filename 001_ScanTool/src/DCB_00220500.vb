''' <summary>
''' Describes one engine control unit configuration for the scan tool. It has a fixed description
''' string and a case-insensitive lookup that answers whether a named feature, reading or test is
''' present on this unit. Installed is the default property, so callers index the object directly,
''' and obj("RPM") returns True. The class holds no state and its members can be called in any
''' order. Each lookup uppercases the name, walks one Select Case table and returns False for any
''' name the table does not list.
''' </summary>
Public Class DCB_00220500
    ''' <summary>
    ''' Returns a constant label that nothing in this class reads. Changing the text affects only
    ''' what callers display and cannot change any lookup result.
    ''' </summary>
    Public ReadOnly Property DESC() As String
        Get
            Return "Sea-Doo ECM Synerject 1503 NA MY2007"
        End Get
    End Property

    ''' <summary>
    ''' As the default member with one String parameter, it lets callers write cfg(name) instead of
    ''' cfg.Installed(name). The parameter is ByVal, so reassigning it below leaves the caller's
    ''' variable unchanged.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Every Case label is written in capitals, so uppercasing first makes the match ignore
            ' letter case: "Rpm" becomes "RPM" and returns True. Only case is normalised, so "
            ' RPM" with a leading space still misses and returns False.
            type = UCase(type)
            ' Each branch returns straight out of the property, so exactly one branch runs per
            ' call. No label after the first match is ever compared.
            Select Case type
                'These all have Installed = True/False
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
                ' Shutdown and activate entries exist for cylinders 1 to 3 only. A request such as
                ' "SHUTDOWN CYL 4" reaches Case Else and returns False.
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
                ' The trailing remarks from here down tie each caller-facing name to another name
                ' for the same item. The property itself only returns the Boolean and does no
                ' remapping, so any translation to those other names must happen in the caller.
                Case "ECM_VAR_BYTES" : Return True ' maps to ECM_EO (Info Byte 0 to 7)
                Case "HISTORY" : Return True ' maps to VARIANT RER
                Case "LED RUNNING" : Return True ' maps to LED1
                Case "LED IDLE SPEED" : Return True ' maps to LED2
                Case "LED START BUTTON" : Return True ' maps to LED3
                Case "LED DROWNED" : Return True ' maps to LED4
                Case "LED TOPS" : Return True ' maps to LED5
                Case "LED VTS DOWN BUTTON" : Return True ' maps to LED6
                Case "LED VTS UP BUTTON" : Return True ' maps to LED7
                Case "LED LOW FUEL" : Return True ' maps to LED8
                ' Unknown names give False rather than an error. A misspelled or unsupported name
                ' therefore reads as an absent feature, and every name a caller uses must match a
                ' label here exactly, apart from case.
                Case Else : Return False
            End Select
        End Get
    End Property
End Class
