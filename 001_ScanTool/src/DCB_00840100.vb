''' <summary>
''' Describes one engine control module model as a fixed capability table: a description string plus
''' a default indexed property that answers, per feature key, whether that feature is available. The
''' class holds no fields, so every instance gives the same answers and calls may come in any order.
''' Each lookup upper-cases the key, picks one Select Case branch and returns its hard-coded
''' Boolean. Any key that matches no branch ends in False.
''' </summary>
Public Class DCB_00840100
    ''' <summary>
    ''' Fixed text naming the module model this table applies to; it is the same on every call.
    ''' </summary>
    Public ReadOnly Property DESC() As String
        Get
            Return "Sea-Doo ECM Bosch 1503 SC-IC MY2010"
        End Get
    End Property

    ''' <summary>
    ''' Because this is the Default property, indexing the instance reaches it, so table("rpm") is
    ''' the same as table.Installed("rpm"). The key is passed ByVal, so overwriting it below leaves
    ''' the caller's variable unchanged.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' Upper-casing makes the match case-insensitive: "Lake Temp" becomes "LAKE TEMP" and
            ' returns True. Spaces are not trimmed, so "RPM " matches no case and yields False.
            type = UCase(type)
            Select Case type
                'type test function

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
                    Return True
                Case "RENTAL KEY"
                    Return True
                Case "THROTTLE OPENING DEG"
                    Return True

                Case "RESET THROTTLE OPENING DEG"
                    Return True

                Case "MINMAX HIST"
                    Return True
                ' Keys listed with False give the same answer as unlisted keys, but listing them
                ' states each named feature's status explicitly.
                Case "FUEL LEVEL"
                    Return False
                Case "SPEED"
                    Return True
                Case "LAKE TEMP"
                    Return True
                Case "RPM"
                    Return True
                Case "TPS"
                    Return True
                Case "INTAKE AIR PRESSURE"
                    Return True
                Case "BATTERY VOLTAGE"
                    Return True
                Case "SHUTDOWN CYL 1"
                    Return False
                Case "SHUTDOWN CYL 2"
                    Return False
                Case "SHUTDOWN CYL 3"
                    Return False
                Case "ACTIVATE CYL 1"
                    Return True
                Case "ACTIVATE CYL 2"
                    Return True
                Case "ACTIVATE CYL 3"
                    Return True
                Case "INTAKE TEMP"
                    Return True
                Case "ENGINE TEMP"
                    Return True
                Case "EXHAUST TEMP"
                    Return True
                Case "RADIATOR TEMP"
                    Return False
                Case "RUNNING INDICATOR"
                    Return True
                Case "IDLING INDICATOR"
                    Return True
                Case "START BUTTON"
                    Return True
                Case "DROWNED MODE"
                    Return True
                Case "RER"
                    Return False
                Case "CUT OFF SWITCH"
                    Return False
                Case "DESS SWITCH"
                    Return False
                Case "LOW OIL"
                    Return False
                Case "DESS STATUS"
                    Return False
                Case "REAL TIME"
                    Return True
                Case "TOPS POSITION"
                    Return True
                Case "IBV POSITION"
                    Return False
                Case "IACV POSITION"
                    Return False
                Case "BLOW BY VALVE"
                    Return True
                Case "ENABLE FUEL PUMP"
                    Return True
                Case "DISABLE FUEL PUMP"
                    Return True
                Case "FUEL PRESSURE RELIEF"
                    Return True
                Case "FUEL PUMP"
                    Return True
                ' BUZZER is False for this module, whereas the DT MY2011 table in this document
                ' returns True for the same key.
                Case "BUZZER"
                    Return False
                Case "IS MONITOR"
                    Return True
                Case "IS HISTORY"
                    Return True

                Case "HISTORY"
                    Return True
                Case "NO ACTIVATE"
                    Return True
                Case "NO HISTORY"
                    Return False
                Case "NO MONITOR"
                    Return True
            End Select
            ' Any key not matched above, such as "OIL PRESSURE" or an empty string, arrives here
            ' and reports not installed.
            Return False

        End Get
    End Property
End Class
