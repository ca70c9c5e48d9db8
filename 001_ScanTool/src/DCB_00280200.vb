' Gives the fixed capability table for another engine control module. DESC returns a constant
' description. The default indexed property Installed maps a feature name to True or False after
' upper-casing it. The list matches DCB_00250600 except for a few keys, such as MPEM, RENTAL KEY
' and BLOW BY VALVE, so code that switches between the two classes sees different answers only for
' those names.
Option Explicit On
''' <summary>
''' Holds no fields or state; each call recomputes its answer from literals, so any instance gives
''' the same answers.
''' </summary>
Public Class DCB_00280200

    Public ReadOnly Property DESC() As String
        Get
            ' Returns the same fixed text on every call, assigned through the property name.
            DESC = "Sea-Doo ECM Synerject 1503 RXP BV-IC Riva Racing MY2004"
        End Get
    End Property
    ''' <summary>
    ''' Default lets callers index the object directly, as x("RPM"), which returns True for this
    ''' table.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' The name is upper-cased before matching, so "tps" and "TPS" both find the TPS Case.
            ' Whitespace is not trimmed, so " TPS" misses every Case and returns False.
            type = UCase(type)
            ' Cases are checked in order and the first match wins, so only the first COOLING FAN
            ' entry is ever reached.
            Select Case type
                ' MPEM is True here but False in DCB_00250600.
                Case "MPEM" : Return True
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
                ' RENTAL KEY is False here, the opposite of DCB_00250600.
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
                ' BLOW BY VALVE exists only in this table; asking DCB_00250600 for it reaches Case
                ' Else and gives False.
                Case "BLOW BY VALVE" : Return True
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
                Case "LED START BUTTON" : Return True
                Case "LED DROWNED" : Return True
                ' The list ends at LED TOPS, so ECM_VAR_BYTES, LED VTS UP BUTTON, LED VTS DOWN
                ' BUTTON and LED LOW FUEL all fall through to Case Else here.
                Case "LED TOPS" : Return True
                ' Any name without a Case is treated as not installed. Adding a feature therefore
                ' needs an explicit Case returning True, because leaving it out is the same as
                ' returning False.
                Case Else
                    Return False
            End Select
        End Get
    End Property
End Class
