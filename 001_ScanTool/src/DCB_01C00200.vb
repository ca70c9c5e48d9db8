''' <summary>
''' Feature lookup for one controller: DESC returns a fixed label, and the default Installed
''' property returns True only for names listed with True once the argument is upper-cased. Unlike
''' several sibling tables, this one does not list "NORMAL KEY", so that name reports False here.
''' Any unlisted name ends the Get without a Return and yields False.
''' </summary>
Public Class DCB_01C00200
    Public ReadOnly Property DESC() As String
        Get
            Return "Ski-Doo ECM Megatech 453 Racing MY2006"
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
                Case "POWERTEK TIMING": Return True
                Case "RPM": Return True
                Case "TPS": Return True
                Case "INTAKE TEMP": Return True
                Case "ENGINE TEMP": Return True
                Case "EXHAUST TEMP": Return False
                Case "RUNNING INDICATOR": Return False
                ' This table uses "PIPE PREHEAT" while DCB_01350300 uses "PIPE PREHEAT BUTTON".
                ' The lookup does no partial matching, so each caller's name must fit the table it
                ' queries.
                Case "PIPE PREHEAT": Return False
                Case "Cut Off Switch": Return False
                Case "DEPRESSED REAL TIME": Return False
                Case "NO MPEM": Return True
                Case "POWERTEK": Return True
                Case "NO HISTORY": Return True
            End Select
        End Get
    End Property
End Class
