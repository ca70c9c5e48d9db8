' Answers, for a single engine control unit, whether a named feature, reading, test or output is
' present. DESC returns fixed text that identifies the unit. The default Installed property turns
' a name into True or False through a constant case table. There is no shared state and no
' required call order, so callers can query any name at any time. Names the table does not list
' report False, so availability depends on an exact entry set to True.
Option Strict Off
Option Explicit On

Public Class DCB_00210400
'********************************************************************************************************
    Public ReadOnly Property DESC() As String
        Get
            Return "Sea-Doo ECM Synerject 1503 GTX BV MY2006"
        End Get
    End Property
    ''' <summary>
    ''' As the Default property, this lets callers use unit("TPS") in place of
    ''' unit.Installed("TPS"). Because the argument is ByVal, reassigning type below affects only
    ''' this call.
    ''' </summary>
    Default Public Overloads ReadOnly Property Installed(ByVal type As String) As Boolean '64/X2
        Get
            ' The binary, case-sensitive Select Case comparison needs one fixed case, so input is
            ' upper-cased first: "rpm" becomes "RPM" and returns True. Leading or trailing spaces
            ' are kept, so "RPM " finds no match and returns False.
            type = UCase(type)
            Select Case type
                Case "MPEM" : Return True
                Case "VIN NUMBER" : Return True
                Case "ENGINE NUMBER" : Return True
                Case "MODEL NUMBER" : Return True
                Case "TOTAL HOURS" : Return True '018E
                Case "CUSTOMER NAME" : Return True
                Case "DELIVERY DATE" : Return True
                Case "LAST SERVICE BY" : Return True
                Case "LAST SERVICE DATE" : Return True
                Case "HOURS SENSE SERVICE" : Return True '018F
                Case "RESET SERVICE" : Return True '2B/
                Case "NORMAL KEY" : Return True '48/
                Case "LEARNING KEY" : Return True '48/
                Case "RENTAL KEY" : Return False
                Case "THROTTLE OPENING DEG" : Return True '51/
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
                Case "SPEED" : Return False
                Case "LAKE TEMP" : Return False
                Case "RPM" : Return True
                Case "TPS" : Return True
                Case "INTAKE AIR PRESSURE" : Return True
                ' A False entry means this unit lacks the item. For the caller, this looks the
                ' same as a name the table does not know.
                Case "KNOCK SENSOR" : Return False '62/
                Case "ATMOSPHERIC PRESSURE" : Return False
                Case "BATTERY VOLTAGE" : Return True '10/6
                Case "SHUTDOWN CYL 1" : Return True '10/9
                Case "SHUTDOWN CYL 2" : Return True '10/A
                Case "SHUTDOWN CYL 3" : Return True '10/B
                Case "ACTIVATE CYL 1" : Return True '10/C
                Case "ACTIVATE CYL 2" : Return True '10/D
                Case "ACTIVATE CYL 3" : Return True '10/E
                Case "SHUTFUELDOWN MAG" : Return False '10/3
                Case "SHUTFUELDOWN PTO" : Return False '10/4
                Case "SHUTFUELIGN PTO" : Return False '10/7
                Case "SHUTFUELIGN MAG" : Return False '10/8
                Case "INTAKE TEMP" : Return True
                Case "ENGINE TEMP" : Return True '101A
                Case "EXHAUST TEMP" : Return True '101D
                Case "RADIATOR TEMP" : Return False '1120
                Case "RUNNING INDICATOR" : Return True
                Case "IDLING INDICATOR" : Return True
                Case "START BUTTON" : Return True
                Case "DROWNED MODE" : Return True
                Case "RER" : Return False
                Case "CUT OFF SWITCH" : Return False
                Case "DESS SWITCH" : Return False '1b/
                Case "LOW OIL" : Return False
                Case "DESS STATUS" : Return False
                Case "REAL TIME" : Return True
                Case "TOPS POSITION" : Return True
                Case "IBV POSITION" : Return False
                Case "IACV POSITION" : Return False
                ' No BLOW BY VALVE entry sits between IACV POSITION and ENABLE FUEL PUMP.
                ' Installed("BLOW BY VALVE") therefore reaches Case Else and returns False here,
                ' while DCB_00210200 returns True.
                Case "ENABLE FUEL PUMP" : Return True
                Case "DISABLE FUEL PUMP" : Return True
                Case "FUEL PRESSURE RELIEF" : Return True
                Case "FUEL PUMP" : Return True
                Case "BUZZER" : Return True
                Case "RELAY2" : Return False '32/8
                Case "RELAY3" : Return False
                Case "COOLING FAN" : Return False
                Case "SELF-TEST" : Return True '80/0
                Case "INJECTOR FLOW MEASUREMENT PTO" : Return False '80/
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
                Case "LED TOPS" : Return True
                ' Every name not matched above lands here, including an empty string, and reports
                ' the item as not installed.
                Case Else : Return False
            End Select
        End Get
    End Property
'********************************************************************************************************
End Class
