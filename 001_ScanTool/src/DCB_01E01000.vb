' Reports a fixed description and a fixed set of supported features for one engine controller. The
' default Installed property upper-cases the feature name and runs it through a Select Case table.
' Listed names give True and all others give False. The table has the same entries as
' DCB_01E00900, including "WITH TUNED PIPE SENSOR", so the two classes answer every Installed
' query alike and differ only in DESC.
Imports System.Runtime.InteropServices
Public Class DCB_01E01000

    ''' <summary>
    ''' The quote marks, commas and digit inside the literal are returned as ordinary characters;
    ''' Visual Basic applies no escaping within a string literal.
    ''' </summary>
    Public ReadOnly Property DESC() As String
        Get
            Return "Ski-Doo ECM Evinrude 797 E-TEC',9,'Spark MY2012"
        End Get
    End Property

#Region "Normal/Advanced Switch Overloads"
    ''' <summary>
    ''' Declared Default, so callers can index the object directly, e.g. obj("Low Oil"), and get the
    ''' same result as calling Installed by name.
    ''' </summary>
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            ' "Low Oil" becomes "LOW OIL" here and hits the matching case below, so the lookup
            ' does not depend on the caller's letter case.
            type = UCase(type)
            Select Case type
                Case "NORMAL KEY"
                    Return True
                Case "HISTORY"
                    Return True
                Case "MINMAX HIST"
                    Return True
                Case "ETEC"
                    Return True
                Case "PTO SPARK"
                    Return True
                Case "MAG SPARK"
                    Return True
                Case "PTO INJECTOR"
                    Return True
                Case "MAG INJECTOR"
                    Return True
                Case "RAVE SOLENIOD"
                    Return True
                Case "BATTERY RELAY"
                    Return True
                Case "FUEL PUMP ENABLE"
                    Return True
                Case "FUEL PUMP DISABLE"
                    Return True
                Case "ACCESSORY RELAY"
                    Return True
                Case "RESTART BREAK IN"
                    Return True
                Case "OIL PUMP"
                    Return True
                Case "WITH ELECTRIC START"
                    Return True
                Case "WITH MECHANICAL REVERSE"
                    Return True
                Case "WITH COOLING FAN"
                    Return True
                Case "WITH TUNED PIPE SENSOR"
                    Return True
                Case "BREAKIN PERCENT"
                    Return True
                Case "RPM"
                    Return True
                Case "TPS VOLTAGE"
                    Return True
                Case "TPS"
                    Return True
                Case "KNOCK SENSOR"
                    Return True
                Case "ATMOSPHERIC PRESSURE"
                    Return True
                Case "VOLTAGE"
                    Return True
                Case "PRIMARY VOLTAGE"
                    Return True
                Case "INTAKE TEMP"
                    Return True
                Case "ENGINE TEMP"
                    Return True
                Case "EXHAUST TEMP"
                    Return True
                Case "SHUTDOWN MAG FUEL INJECTOR"
                    Return True
                Case "SHUTDOWN PTO FUEL INJECTOR"
                    Return True
                Case "SHUTDOWN MAG FUEL INJECTOR AND SPARK"
                    Return True
                Case "SHUTDOWN PTO FUEL INJECTOR AND SPARK"
                    Return True
                Case "RUNNING"
                    Return True
                Case "IDLING INDICATOR"
                    Return True
                Case "LOW OIL"
                    Return True
                Case "START BUTTON"
                    Return True
                Case "DESS SWITCH"
                    Return True
                Case "ENGINE STOP SWITCH"
                    Return True
                Case "RER"
                    Return True
                Case "NO MPEM"
                    Return True
                Case "BREAKIN PERCENT"
                    Return True

                ' Unknown or empty names end here and read as not installed; adding support for a
                ' feature means adding a Case above this line.
                Case Else
                    Return False
            End Select
        End Get
    End Property
#End Region

End Class
