' Describes one engine control module as a fixed capability table. DESC returns a constant
' description text. The default indexed property Installed takes a feature, reading or test name
' and answers True or False. The class keeps no state, so calls can come in any order and any
' number of times and always give the same result for the same name.
Option Explicit On
''' <summary>
''' Has no fields; every answer is built from literals on each call, so any two instances behave
''' identically.
''' </summary>
Public Class DCB_00250600

    Public ReadOnly Property DESC() As String
        Get
            ' Assigning to the property name sets the Get's return value; the text is the same for
            ' every instance and never changes.
            DESC = "Sea-Doo ECM Synerject 1503 BV-IC MY2008"
        End Get
    End Property
    ''' <summary>
    ''' Because the property is Default, callers can omit its name, so x("TPS") is the same as
    ''' x.Installed("TPS").
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Upper-casing makes the lookup case-insensitive: "Lake Temp" becomes "LAKE TEMP" and
            ' returns True. Spacing and punctuation must still match exactly, so a name with a
            ' doubled space falls to Case Else. Since type is ByVal, the caller's variable is not
            ' changed.
            type = UCase(type)
            ' Select Case tests the Cases from top to bottom and takes the first match, so a name
            ' listed twice, such as COOLING FAN, is decided by its earlier line.
            Select Case type
                ' A Case that returns False gives the same answer as leaving the name out, since
                ' unlisted names reach Case Else and also get False.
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
                ' RENTAL KEY is True here but False in DCB_00280200, and MPEM is the reverse, so
                ' callers cannot assume the two tables share these keys.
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
                ' ECM_VAR_BYTES is True here; DCB_00280200 has no Case for it, so there it falls
                ' to Case Else and returns False.
                Case "ECM_VAR_BYTES" : Return True
                Case "HISTORY" : Return True
                Case "LED RUNNING" : Return True
                Case "LED IDLE SPEED" : Return True
                Case "LED START BUTTON" : Return True
                Case "LED DROWNED" : Return True
                Case "LED TOPS" : Return True
                ' LED VTS DOWN BUTTON, LED VTS UP BUTTON and LED LOW FUEL appear only in this
                ' table; the same three names give False in DCB_00280200.
                Case "LED VTS DOWN BUTTON" : Return True
                Case "LED VTS UP BUTTON" : Return True
                Case "LED LOW FUEL" : Return True
                ' Any unknown, misspelled or empty name is reported as not installed instead of
                ' raising an error. For example, "BLOW BY VALVE" has no Case here and yields
                ' False, while DCB_00280200 returns True for it.
                Case Else
                    Return False
            End Select
        End Get
    End Property
End Class
