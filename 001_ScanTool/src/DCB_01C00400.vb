''' <summary>
''' Feature lookup for one controller: DESC gives a fixed label, and the default Installed property
''' upper-cases a feature name and returns True for the names listed with True. Installed gives the
''' same answer as DCB_01C00100 for every input. That class reaches False through Case Else, while
''' this one lets the Get end without a Return, which yields Boolean's default False.
''' </summary>
Public Class DCB_01C00400
    Public ReadOnly Property DESC() As String
        Get
            Return "Ski-Doo ECM Megatech 797 w PowerTek 2 stages RAVE MY2008"
        End Get
    End Property
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' For example, "Powertek" becomes "POWERTEK" and returns True.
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

            End Select
        End Get
    End Property
End Class
