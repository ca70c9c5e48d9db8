''' <summary>
''' Tells callers, through the default indexer, which feature keys apply to the ECM whose
''' description DESC returns. It answers True for the same set of keys as DCB_01E00000, so code that
''' treats the two alike sees no difference in these lookups. The key is passed through UCase first,
''' then compared to the literals in Select Case. For example, "Low Oil" becomes "LOW OIL" and
''' returns True, while "VIN NUMBER" matches nothing and returns False from Case Else. "MINMAX HIST"
''' and "BREAKIN HOURS" each appear twice, and Select Case stops at the first match, so the later
''' labels never run.
''' </summary>
Public Class DCB_01E00100

    ReadOnly Property DESC() As String
        Get
            Return "Ski-Doo ECM Evinrude 593HO E-TEC MY2008"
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
                Case "MINMAX HIST" : Return True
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
