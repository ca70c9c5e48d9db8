''' <summary>
''' Describes one engine control unit with a fixed text label and a case-insensitive table that says
''' whether this unit supports a named feature or reading. Both properties return constants and the
''' class keeps no fields, so an instance can be queried any number of times in any order. Because
''' Installed is the default property, a caller can write obj("rpm"). A name gives True only where
''' the table marks it True; explicit False entries and unlisted names give the same answer.
''' </summary>
Public Class DCB_01170500

    ''' <summary>
    ''' Fixed label for this unit, with no link to the lookup below, so changing it alters no
    ''' answer.
    ''' </summary>
    ReadOnly Property DESC() As String
        Get
            Return "Ski-Doo ECM Synerject V810 MY2009"
        End Get
    End Property
    Default ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Upper-casing makes lookup case-insensitive, so "rpm" becomes "RPM" and matches
            ' below. Apart from letter case, matching is exact: extra spaces or another spelling
            ' fall to Case Else.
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
                Case "LEARNING KEY" : Return False
                Case "RENTAL KEY" : Return False

                Case "THROTTLE OPENING DEG" : Return True
                Case "WITH FAN OR ELECTRIC REVERSE" : Return False
                Case "RF OR YETI" : Return False
                Case "BV OR NA" : Return False
                Case "RF OR YETI OR COOLING FAN" : Return True
                Case "SEA LEVEL OR HIGH ALTITUE" : Return False
                Case "LEGENDLYNX RANGER OR EXPEDITIONLYNX YETI" : Return False
                Case "CHANGE PARAMETER" : Return False

                Case "RPM" : Return True
                Case "TPS" : Return True
                Case "ATMOSPHERIC PRESSURE" : Return False
                Case "KNOCK SENSOR" : Return False
                Case "INTAKE AIR PRESSURE" : Return True
                Case "IBV POSITION" : Return False
                Case "IACV POSITION" : Return True
                Case "BATTERY VOLTAGE" : Return True
                Case "INTAKE TEMP" : Return True
                Case "ENGINE TEMP" : Return True
                Case "EXHAUST TEMP" : Return False
                Case "RADIATOR TEMP" : Return False
                ' Cylinders 1 and 2 answer True here and cylinder 3 answers False, for both the
                ' shutdown and the activate keys.
                Case "SHUTDOWN CYL 1" : Return True
                Case "SHUTDOWN CYL 2" : Return True
                Case "SHUTDOWN CYL 3" : Return False
                Case "ACTIVATE CYL 1" : Return True
                Case "ACTIVATE CYL 2" : Return True
                Case "ACTIVATE CYL 3" : Return False
                Case "RUNNING INDICATOR" : Return True
                Case "IDLING INDICATOR" : Return True
                Case "LOW OIL" : Return True
                Case "START BUTTON" : Return True
                Case "CUT OFF SWITCH" : Return True
                Case "DESS SWITCH" : Return False
                Case "DROWNED MODE" : Return True
                Case "RER" : Return False
                Case "DESS STATUS" : Return False
                Case "TOPS POSITION" : Return False
                Case "PIPE PREHEAT BUTTON" : Return False
                Case "FUEL PRESSURE RELIEF" : Return True
                Case "FUEL PUMP" : Return True
                Case "BUZZER" : Return True
                Case "RELAY" : Return False
                Case "RELAY2" : Return True
                Case "RELAY3" : Return False
                Case "COOLING FAN" : Return True
                Case "Leaning Valve" : Return False

                ' LED LOW OIL is listed for this unit, which fits LOW OIL being True above.
                Case "LED RUNNING" : Return True
                Case "LED IDLE SPEED" : Return True
                Case "LED LOW OIL" : Return True
                Case "LED START BUTTON" : Return True
                Case "LED DROWNED" : Return True

                ' An explicit False entry gives the same answer as leaving the name out. Removing
                ' a True entry turns that feature off without any error.
                Case Else : Return False
            End Select
        End Get
    End Property
End Class
