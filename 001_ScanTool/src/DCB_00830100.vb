''' <summary>
''' Reports which features one controller model supports, as a read-only lookup table that keeps no
''' state. DESC returns a fixed label. The default property Installed turns a feature name into True
''' or False, so a caller can simply index an instance, as in obj("rpm"). Any name not listed falls
''' to Case Else and gives False, so a listed False and an unknown name look the same to callers.
''' </summary>
Public Class DCB_00830100

    ''' <summary>
    ''' Fixed text naming the model; it is the same for every call and every instance.
    ''' </summary>
    Public ReadOnly Property DESC() As String
        Get
            Return "Sea-Doo ECM Bosch 1503 NA MY2010"
        End Get
    End Property

    ''' <summary>
    ''' Because this property is Default, indexing the object with a feature name reaches it. The
    ''' argument is passed ByVal, so uppercasing it below never changes the caller's string.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Every Case is written in capitals, so uppercasing makes the match ignore case: "Lake
            ' Temp" becomes "LAKE TEMP" and returns True. Spacing must still match exactly, so
            ' "LAKE  TEMP" with two spaces returns False.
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

                ' Entries that return False are spelled out even though Case Else would give the
                ' same answer for them.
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
                ' Of the three classes, only this one lists this key; the other two return False
                ' for it through Case Else.
                Case "IS FAULTS" : Return True
                Case "NO ACTIVATE" : Return True
                Case "NO HISTORY" : Return False
                Case "NO MONITOR" : Return True
                ' Null, empty and misspelled names all end here.
                Case Else : Return False
            End Select
        End Get
    End Property

End Class
