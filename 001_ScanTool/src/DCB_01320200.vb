''' <summary>
''' Holds the capability table for one controller variant, answering by feature name through the
''' default property Installed, while DESC returns fixed text. Lookups are stateless, and each
''' answer comes only from the key. Its answers differ from DCB_012B0400 and DCB_012B0500 in several
''' places. It has no "HISTORY" case, it adds "IGNITION OFFSET" and "LED DROWNED", and it reports
''' "CHANGE PARAMETER", knock, atmospheric and exhaust readings as present but cylinder 3 tests as
''' absent.
''' </summary>
Public Class DCB_01320200
    ''' <summary>
    ''' Returns the same constant text on each call, and the lookup below does not depend on it.
    ''' </summary>
    Public ReadOnly Property DESC() As String
        Get
            Return "Ski-Doo ECM Synerject 593 SDI MY2004"
        End Get
    End Property
    ''' <summary>
    ''' Upper-cases the key and returns at the first equal case. Keys without a case reach the
    ''' closing False, so listing a key as False behaves the same as leaving it out.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Upper-casing folds the caller's letter case, so "knock sensor" becomes "KNOCK
            ' SENSOR" and returns True. Only the ByVal copy is altered.
            type = UCase(type)
            ' Each comparison covers the whole string, so any other spelling, extra space or
            ' partial name finds no case.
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
                Case "NORMAL KEY"
                    Return True
                Case "LEARNING KEY"
                    Return False
                Case "RENTAL KEY"
                    Return False
                Case "THROTTLE OPENING DEG"
                    Return True
                ' This key is answered True only here; the other two tables have no case for it
                ' and return False.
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
                ' This is True here but False in the other two tables, so features gated on it are
                ' offered only for this variant.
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
                Case "SHUTDOWN CYL 1"
                    Return True
                Case "SHUTDOWN CYL 2"
                    Return True
                ' Both cylinder 3 tests are False while cylinders 1 and 2 are True, so a caller
                ' looping over cylinders 1 to 3 gets False only for the third.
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
                ' Drowned mode and "RER" are True here and False in the other two tables.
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
                Case "RELAY"
                    Return False
                ' Of the three relay keys, only "RELAY2" is True here. "RELAY" and "RELAY3" both
                ' return False.
                Case "RELAY2"
                    Return True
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
                ' This indicator key is unique to this table; the other two classes return False
                ' for it through their default.
                Case "LED DROWNED"
                    Return True
                Case "LED REVERSE"
                    Return True
            End Select
            ' Any key without a case ends here, for example "HISTORY", which the other two tables
            ' answer True.
            Return False
        End Get
    End Property
End Class
