''' <summary>
''' Holds one controller's feature table: DESC returns a fixed label, and the default Installed
''' property upper-cases a name and returns True only for the five listed names, falling through to
''' False for anything else.
''' </summary>
Public Class DCB_01850000
    Public ReadOnly Property DESC() As String
        Get
            Return "Ski-Doo ECM Bosch LFF 602 MY2011"
        End Get
    End Property
    Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
        Get
            type = UCase(type)
            Select Case type
                Case "NORMAL KEY": Return True
                Case "NO HISTORY": Return True

                Case "LED START BUTTON": Return True
                Case "LED STOP BUTTON": Return True
                Case "LED DESS SWITCH": Return True

            End Select
        End Get
    End Property
End Class
