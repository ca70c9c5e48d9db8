''' <summary>
''' Supplies the fixed capability table for a third controller model and keeps no state between
''' calls. DESC returns its label. The default property Installed uppercases a feature name and
''' answers True or False through a single Select Case. Compared with DCB_00830200, it adds two
''' names that answer True, "NOT SUPPORTED" and "2012 STYLE HOURS"; every other entry gives the same
''' answer.
''' </summary>
Public Class DCB_00830300

    ''' <summary>
    ''' Returns the same constant text on every call.
    ''' </summary>
    Public ReadOnly Property DESC() As String
        Get
            Return "Sea-Doo ECM 1503 NA PIRANHA/DOLPHIN MY2012"
        End Get
    End Property

    ''' <summary>
    ''' Because it is the default property, instance("tps") reaches this getter. The type argument
    ''' is a ByVal copy, so the uppercasing stays local.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Uppercasing first means callers may pass any letter case; only the spelling and
            ' spacing must match a Case exactly.
            type = UCase(type)
            Select Case type
                ' A True here is only a lookup result, and nothing in this class acts on it.
                ' Neither of the other two classes lists this name, so both of them return False
                ' for it.
                Case "NOT SUPPORTED" : Return True
                Case "VIN NUMBER" : Return True
                Case "ENGINE NUMBER" : Return True
                Case "MODEL NUMBER" : Return True
                Case "TOTAL HOURS" : Return True
                ' Only this class lists this key; the other two return False for it through Case
                ' Else. "TOTAL HOURS" above stays True here as well.
                Case "2012 STYLE HOURS" : Return True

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
                Case "MINMAX HIST" : Return True

                Case "FUEL LEVEL" : Return False
                Case "SPEED" : Return True
                Case "LAKE TEMP" : Return True
                Case "RPM" : Return True
                Case "TPS" : Return True
                Case "INTAKE AIR PRESSURE" : Return True
                Case "BATTERY VOLTAGE" : Return True
                Case "SHUTDOWN CYL 1" : Return False
                Case "SHUTDOWN CYL 2" : Return False
                Case "SHUTDOWN CYL 3" : Return False
                Case "ACTIVATE CYL 1" : Return True
                Case "ACTIVATE CYL 2" : Return True
                Case "ACTIVATE CYL 3" : Return True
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
                Case "BLOW BY VALVE" : Return True
                Case "ENABLE FUEL PUMP" : Return True
                Case "DISABLE FUEL PUMP" : Return True
                Case "FUEL PRESSURE RELIEF" : Return True

                Case "FUEL PUMP" : Return True
                Case "BUZZER" : Return False

                Case "IS MONITOR" : Return True
                Case "IS HISTORY" : Return True
                Case "HISTORY" : Return True
                Case "NO ACTIVATE" : Return True
                Case "NO HISTORY" : Return False
                Case "NO MONITOR" : Return True
                ' Unknown, empty or null names end here with False, which callers cannot tell
                ' apart from a listed False.
                Case Else : Return False
            End Select
        End Get
    End Property

End Class
