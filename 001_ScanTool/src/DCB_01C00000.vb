''' <summary>
''' Feature table for one controller, read the same way as the other DCB classes: DESC supplies a
''' fixed label and the default Installed property looks up an upper-cased feature name. Only the
''' names listed with True, such as "NO MPEM", "POWERTEK" and "NO HISTORY", report support.
''' Everything else, whether listed with False or absent, ends the Get without a Return and yields
''' False.
''' </summary>
Public Class DCB_01C00000
    Public ReadOnly Property DESC() As String
        Get
            Return "Ski-Doo ECM Megatech 793HO w PowerTek MY2005"
        End Get
    End Property
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            type = UCase(type)
            Select Case type
                Case "VIN NUMBER" : Return True
                Case "ENGINE NUMBER" : Return True
                Case "MODEL NUMBER" : Return True
                Case "TOTAL HOURS" : Return True
                Case "CUSTOMER NAME" : Return True
                Case "DELIVERY DATE" : Return True
                Case "LAST SERVICE BY" : Return True
                Case "LAST SERVICE DATE": Return True
                Case "HOURS SENSE SERVICE": Return True
                Case "RESET SERVICE": Return True
                Case "NORMAL KEY": Return True
                Case "POWERTEK TIMING": Return True
                Case "THROTTLE OPENING DEG": Return True
                Case "RPM": Return True
                Case "TPS": Return True
                ' The False entries from here down change no result, because an unlisted name also
                ' yields False; they only make the no answer visible in the table.
                Case "ATMOSPHERIC PRESSURE": Return False
                Case "KNOCK SENSOR": Return False
                Case "INTAKE TEMP": Return True
                Case "ENGINE TEMP": Return True
                Case "RUNNING INDICATOR": Return False
                Case "START BUTTON": Return False
                Case "DESS SWITCH": Return False
                Case "RER": Return False
                Case "BUZZER": Return False
                Case "RELAY": Return False
                Case "NO MPEM": Return True
                Case "POWERTEK": Return True
                Case "NO HISTORY": Return True

            End Select
        End Get
    End Property
End Class
