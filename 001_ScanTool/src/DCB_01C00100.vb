''' <summary>
''' Same shape as the other DCB tables: DESC gives a fixed label, and the default Installed property
''' upper-cases a feature name before matching it. Its answers match DCB_01C00400 name for name; the
''' only difference is that this class spells out the fallback with Case Else.
''' </summary>
Public Class DCB_01C00100
    Public ReadOnly Property DESC() As String
        Get
            Return "Ski-Doo ECM Megatech 793HO w PowerTek MY2006"
        End Get
    End Property
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' For example, "engine temp" becomes "ENGINE TEMP" and returns True, while "TPS",
            ' which is absent here, reaches Case Else and returns False.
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
                Case "RPM": Return True
                Case "ENGINE TEMP": Return True
                Case "RUNNING INDICATOR": Return False
                Case "START BUTTON": Return False
                Case "DESS SWITCH": Return False
                Case "RER": Return False
                Case "NO MPEM": Return True
                Case "POWERTEK": Return True
                Case "NO HISTORY": Return True
                Case Else
                    Return False
            End Select
        End Get
    End Property
End Class
