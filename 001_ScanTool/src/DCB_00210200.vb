' Reports, for one engine control unit, whether a named feature, reading, test or output is
' available, so that a caller can decide which items to offer or query. DESC gives fixed text
' naming the unit. The default Installed property maps a feature name to True or False through a
' fixed case table. The class holds no state and needs no setup or call order, so each lookup
' stands alone. Any name not in the table, including a misspelt one, reports False, so a feature
' counts as available only where it is listed here with True.
Option Strict Off
Option Explicit On

Public Class DCB_00210200
'********************************************************************************************************
    Public ReadOnly Property DESC() As String
        Get
            Return "Sea-Doo ECM Synerject 1503 GTX BV MY2004"
        End Get
    End Property
    ''' <summary>
    ''' Because this is the Default property, a caller can write unit("RPM") as shorthand for
    ''' unit.Installed("RPM"). The type argument is passed ByVal, so upper-casing it below does not
    ''' change the caller's variable.
    ''' </summary>
    Default Public Overloads ReadOnly Property Installed(ByVal type As String) As Boolean '64/X2
        Get
            ' Select Case compares strings with the default binary comparison, which is
            ' case-sensitive, so the name is upper-cased first. For example, "tps" becomes "TPS"
            ' and returns True. Spaces are not trimmed, so " TPS" matches no case and falls
            ' through to False.
            type = UCase(type)
            Select Case type
                ' Each entry returns a fixed constant. The short codes kept in trailing comments
                ' beside some entries play no part in the result.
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
                ' An entry listed with False marks a name this table knows that is not available
                ' on this unit. The caller gets the same False that an unknown name would give.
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
                ' BLOW BY VALVE returns True here. DCB_00210400 has no entry for it, so that class
                ' returns False for the same name.
                Case "BLOW BY VALVE" : Return True '32/7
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
                ' Any unlisted name ends here and reports not installed, for example an empty
                ' string or a name spelt differently from the table.
                Case Else : Return False
            End Select
        End Get
    End Property
'********************************************************************************************************
End Class
