''' <summary>
''' Answers, for one engine control unit, whether a named reading, service field, key type, test or
''' fault feature is available, and gives a fixed description string for that unit. Callers index an
''' instance by a feature name through the default property, which upper-cases the name and looks it
''' up in a fixed table. The class keeps no state, so answers do not depend on call order. Apart
''' from one added "NOT SUPPORTED" entry, the table gives the same answer as DCB_00800100 for every
''' name.
''' </summary>
Public Class DCB_00800300
    Public ReadOnly Property DESC() As String
        Get
            ' A constant string, returned unchanged on every read.
            Return "Sea-Doo ECM 1503 HO PIRAHNA/SHARK MY2012"
        End Get
    End Property
    ''' <summary>
    ''' Any name outside the table falls through to End Get without a Return and so yields False,
    ''' the default Boolean value.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Upper-casing first makes "tps" and "TPS" both match the "TPS" case and return True,
            ' so labels must stay upper case.
            type = UCase(type)
            Select Case type
                ' This key returns True here, while DCB_00800100 has no such case and so answers
                ' False for it by falling through.
                Case "NOT SUPPORTED" : Return True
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
                Case "MINMAX HIST" : Return True
                ' Names marked False answer exactly like unknown names, so callers get no way to
                ' tell the two apart.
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
                Case "BLOW BY VALVE" : Return False
                Case "ENABLE FUEL PUMP" : Return True
                Case "DISABLE FUEL PUMP" : Return True
                Case "FUEL PRESSURE RELIEF" : Return False
                Case "FUEL PUMP" : Return True
                Case "BUZZER" : Return False
                Case "IS MONITOR" : Return True
                Case "IS HISTORY" : Return True
                Case "HISTORY" : Return True
                Case "IS FAULTS" : Return True
                ' The NO-prefixed names answer False while their IS-prefixed partners answer True,
                ' keeping each pair of questions consistent.
                Case "NO ACTIVATE" : Return False
                Case "NO HISTORY" : Return False
                Case "NO MONITOR" : Return False
            End Select
        End Get
    End Property
End Class
