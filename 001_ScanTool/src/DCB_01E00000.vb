''' <summary>
''' Reports which feature keys hold for the ECM named by the fixed DESC text, through the default
''' indexer, as in obj("TPS"). The getter upper-cases the key with UCase and matches it against
''' literal labels in Select Case, where the first matching Case returns True and anything else
''' reaches Case Else and returns False. Matching ignores letter case only, so "tps voltage" gives
''' True while "TPS  VOLTAGE" with two spaces gives False. Keys must use the literal spelling, such
''' as "RAVE SOLENIOD". "BREAKIN HOURS" is listed twice, and only its first label is ever reached.
''' No fields are kept, so a result depends on the key alone.
''' </summary>
Public Class DCB_01E00000

    ReadOnly Property DESC() As String
        Get
            Return "Ski-Doo ECM Evinrude Bootloader 593HO E-TEC"
        End Get
    End Property

    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get

            type = UCase(type)
            Select Case type


                    'ONOFF
                Case "NORMAL KEY" : Return True
                Case "HISTORY" : Return True
                Case "MINMAX HIST" : Return True
                Case "ETEC" : Return True
                Case "PTO SPARK" : Return True
                Case "MAG SPARK" : Return True
                Case "PTO INJECTOR" : Return True
                Case "MAG INJECTOR" : Return True
                Case "RAVE SOLENIOD" : Return True
                Case "BATTERY RELAY" : Return True
                Case "FUEL PUMP ENABLE" : Return True
                Case "FUEL PUMP DISABLE" : Return True
                Case "ACCESSORY RELAY" : Return True
                Case "RESTART BREAK IN" : Return True
                Case "OIL PUMP" : Return True
                Case "BREAKIN HOURS" : Return True
                    'MORE
                Case "RPM" : Return True
                Case "TPS VOLTAGE" : Return True
                Case "TPS" : Return True
                Case "KNOCK SENSOR" : Return True
                Case "ATMOSPHERIC PRESSURE" : Return True
                Case "VOLTAGE" : Return True
                Case "PRIMARY VOLTAGE" : Return True
                Case "INTAKE TEMP" : Return True
                Case "ENGINE TEMP" : Return True
                Case "EXHAUST TEMP" : Return True

                Case "SHUTDOWN MAG FUEL INJECTOR" : Return True
                Case "SHUTDOWN PTO FUEL INJECTOR" : Return True
                Case "SHUTDOWN MAG FUEL INJECTOR AND SPARK" : Return True
                Case "SHUTDOWN PTO FUEL INJECTOR AND SPARK" : Return True

                Case "RUNNING" : Return True

                Case "IDLING INDICATOR" : Return True

                Case "LOW OIL" : Return True
                Case "START BUTTON" : Return True
                Case "DESS SWITCH" : Return True
                Case "ENGINE STOP SWITCH" : Return True
                Case "RER" : Return True
                Case "NO MPEM" : Return True
                Case "BREAKIN HOURS" : Return True

                    'misc
                Case Else : Return False

            End Select
        End Get
    End Property

End Class
