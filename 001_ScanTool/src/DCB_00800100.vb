''' <summary>
''' Answers, for one engine control unit, whether a named reading, service field, key type, test or
''' fault feature is available, and gives a fixed description string for that unit. Callers index an
''' instance by a feature name through the default property, which upper-cases the name and looks it
''' up in a fixed table of true and false answers. The class keeps no state, so calls can come in
''' any order and repeat with the same result.
''' </summary>
Public Class DCB_00800100
    Public ReadOnly Property DESC() As String
        Get
            ' The text is a constant, and nothing in this class reads it back, so editing it
            ' changes only what callers show or compare.
            Return "Sea-Doo ECM Bosch 1503 SC-IC HO MY2010"
        End Get
    End Property
    ''' <summary>
    ''' As the default property it lets an instance be indexed directly, as unit("rpm"). A name that
    ''' matches no case reaches End Get without a Return, so it yields False, the default Boolean
    ''' value.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Upper-casing first makes the lookup ignore the caller's letter case: "Rpm" becomes
            ' "RPM" and returns True. Every case label must stay in upper case, or that label can
            ' never match.
            type = UCase(type)
            Select Case type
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
                ' An explicit False gives the same answer as an unlisted name, so a caller cannot
                ' tell a feature marked off from one the table does not know.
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
                ' The four-way split of shutdown and activate entries means a cylinder test check
                ' must ask for the exact action name, since "SHUTDOWN CYL 2" gives False where
                ' "ACTIVATE CYL 2" gives True.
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
                ' Each NO-prefixed name answers False while its IS-prefixed partner answers True,
                ' so both spellings of a question agree.
                Case "NO ACTIVATE" : Return False
                Case "NO HISTORY" : Return False
                Case "NO MONITOR" : Return False
            End Select
        End Get
    End Property
End Class
