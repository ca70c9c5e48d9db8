''' <summary>
''' Answers capability questions for one controller variant from a hard-coded table, with DESC
''' giving fixed description text. Installed is the default property, so an instance can be indexed
''' by a feature name and returns True or False. Nothing is stored between calls, so lookups can be
''' made in any order. The cases match DCB_012B0400 one for one, but each class holds its own copy,
''' so editing one table leaves the other unchanged.
''' </summary>
Public Class DCB_012B0500
    ''' <summary>
    ''' Returns constant text that is independent of any Installed lookup.
    ''' </summary>
    Public ReadOnly Property DESC() As String
        Get
            Return "Ski-Doo ECM Synerject XR 1203 I-Line MY2011"
        End Get
    End Property
    ''' <summary>
    ''' Upper-cases the key and then returns at the first literal case that equals it. Keys that are
    ''' not listed fall through to a final False, so an explicit False entry and a missing entry
    ''' answer the same.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Upper-casing makes "tps", "Tps" and "TPS" all reach the same case and return True.
            ' Because type is ByVal, only the local copy changes.
            type = UCase(type)
            ' The comparison is against the complete string, so "RPM " with a trailing space
            ' matches nothing and returns False.
            Select Case type
                Case "VIN NUMBER"
                    Return True
                Case "ENGINE NUMBER"
                    Return True
                Case "MODEL NUMBER"
                    Return True
                Case "TOTAL HOURS"
                    Return True
                Case "CUSTOMER NAME"
                    Return True
                Case "DELIVERY DATE"
                    Return True
                Case "LAST SERVICE BY"
                    Return True
                Case "LAST SERVICE DATE"
                    Return True
                Case "HOURS SENSE SERVICE"
                    Return True
                Case "RESET SERVICE"
                    Return True
                ' "HISTORY" is True here and in DCB_012B0400. DCB_01320200 has no such case, so
                ' there the same key returns False.
                Case "HISTORY"
                    Return True
                Case "NORMAL KEY"
                    Return True
                Case "LEARNING KEY"
                    Return False
                Case "RENTAL KEY"
                    Return False
                Case "THROTTLE OPENING DEG"
                    Return True
                ' This entry is True here, while DCB_01320200 answers the same key False.
                Case "WITH FAN OR ELECTRIC REVERSE"
                    Return True
                Case "RF OR YETI"
                    Return False
                Case "BV OR NA"
                    Return False
                Case "RF OR YETI OR COOLING FAN"
                    Return False
                Case "SEA LEVEL OR HIGH ALTITUE"
                    Return False
                Case "LEGENDLYNX RANGER OR EXPEDITIONLYNX YETI"
                    Return False
                Case "CHANGE PARAMETER"
                    Return False
                Case "RPM"
                    Return True
                Case "TPS"
                    Return True
                Case "ATMOSPHERIC PRESSURE"
                    Return False
                Case "KNOCK SENSOR"
                    Return False
                Case "INTAKE AIR PRESSURE"
                    Return True
                Case "IBV POSITION"
                    Return False
                Case "IACV POSITION"
                    Return True
                Case "BATTERY VOLTAGE"
                    Return True
                Case "INTAKE TEMP"
                    Return True
                Case "ENGINE TEMP"
                    Return True
                Case "EXHAUST TEMP"
                    Return False
                Case "RADIATOR TEMP"
                    Return False
                ' All six cylinder shutdown and activate entries are True. In DCB_01320200 both
                ' cylinder 3 entries are False.
                Case "SHUTDOWN CYL 1"
                    Return True
                Case "SHUTDOWN CYL 2"
                    Return True
                Case "SHUTDOWN CYL 3"
                    Return True
                Case "ACTIVATE CYL 1"
                    Return True
                Case "ACTIVATE CYL 2"
                    Return True
                Case "ACTIVATE CYL 3"
                    Return True
                Case "RUNNING INDICATOR"
                    Return True
                Case "IDLING INDICATOR"
                    Return True
                Case "LOW OIL"
                    Return True
                Case "START BUTTON"
                    Return True
                Case "CUT OFF SWITCH"
                    Return True
                Case "DESS SWITCH"
                    Return True
                Case "DROWNED MODE"
                    Return False
                Case "RER"
                    Return False
                Case "DESS STATUS"
                    Return True
                Case "TOPS POSITION"
                    Return False
                Case "PIPE PREHEAT BUTTON"
                    Return False
                Case "FUEL PRESSURE RELIEF"
                    Return True
                Case "FUEL PUMP"
                    Return True
                Case "BUZZER"
                    Return False
                Case "RELAY"
                    Return False
                Case "RELAY2"
                    Return False
                Case "RELAY3"
                    Return False
                Case "COOLING FAN"
                    Return False
                Case "Leaning Valve"
                    Return False
                Case "LED RUNNING"
                    Return True
                Case "LED IDLE SPEED"
                    Return True
                Case "LED LOW OIL"
                    Return True
                Case "LED START BUTTON"
                    Return True
                Case "LED DESS SWITCH"
                    Return True
                Case "LED REVERSE"
                    Return True
            End Select
            ' This is the result for every key not named above, including empty or misspelled
            ' keys.
            Return False
        End Get
    End Property
End Class
