''' <summary>
''' Describes which named features and readings one engine controller supports. DESC gives a fixed
''' display label, and the default Installed property answers a yes/no lookup by feature name. The
''' lookup upper-cases its argument and matches it against uppercase Select Case labels, so callers
''' may use any letter case but must otherwise match the wording exactly. A name that is not listed,
''' including an empty string, falls out of the Select Case, and the Get then returns Boolean's
''' default False. An explicit False and an absent label therefore behave the same.
''' </summary>
Public Class DCB_01350300
    ''' <summary>
    ''' The label is constant text with no state behind it, so every instance returns the same
    ''' value.
    ''' </summary>
    Public ReadOnly Property DESC() As String
        Get
            Return "Ski-Doo ECM Synerject 995 SDI MY2006"
        End Get
    End Property
    ''' <summary>
    ''' Because this is the Default property, it can be read as instance("RPM") as well as
    ''' instance.Installed("RPM"), and both forms run this Get.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Reassigning the ByVal parameter changes only the local copy, so the caller's string
            ' is untouched. For example, "rpm" becomes "RPM" and matches the True case below.
            type = UCase(type)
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
                ' Of the three key names, only the normal key reports True here, while the
                ' learning key and rental key return False.
                Case "NORMAL KEY"
                    Return True
                Case "LEARNING KEY"
                    Return False
                Case "RENTAL KEY"
                    Return False
                Case "THROTTLE OPENING DEG"
                    Return True
                Case "IGNITION OFFSET"
                    Return True
                Case "WITH FAN OR ELECTRIC REVERSE"
                    Return False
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
                    Return True
                Case "RPM"
                    Return True
                Case "TPS"
                    Return True
                Case "ATMOSPHERIC PRESSURE"
                    Return True
                Case "KNOCK SENSOR"
                    Return True
                Case "INTAKE AIR PRESSURE"
                    Return False
                Case "IBV POSITION"
                    Return False
                Case "IACV POSITION"
                    Return False
                Case "BATTERY VOLTAGE"
                    Return True
                Case "INTAKE TEMP"
                    Return True
                Case "ENGINE TEMP"
                    Return True
                Case "EXHAUST TEMP"
                    Return True
                Case "RADIATOR TEMP"
                    Return False
                ' Cylinders 1 and 2 report True for both shutdown and activate, while cylinder 3
                ' reports False. A caller looping over cylinders 1 to 3 by name therefore gets
                ' False for the third.
                Case "SHUTDOWN CYL 1"
                    Return True
                Case "SHUTDOWN CYL 2"
                    Return True
                Case "SHUTDOWN CYL 3"
                    Return False
                Case "ACTIVATE CYL 1"
                    Return True
                Case "ACTIVATE CYL 2"
                    Return True
                Case "ACTIVATE CYL 3"
                    Return False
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
                    Return True
                Case "RER"
                    Return True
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
                    Return True
                ' Matching is exact after upper-casing. "relay2" becomes "RELAY2" and returns
                ' True, while "RELAY" and "RELAY3" return False, and no numeric suffix is
                ' inferred.
                Case "RELAY"
                    Return False
                Case "RELAY2"
                    Return True
                Case "RELAY3"
                    Return False
                Case "COOLING FAN"
                    Return False
                Case "Leaning Valve"
                    Return False
            End Select
        End Get
    End Property
End Class
