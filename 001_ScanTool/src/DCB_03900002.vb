''' <summary>
''' Indexed by feature name; UCase makes the match case-insensitive for callers.
''' </summary>
Public Class DCB_03900002
	'This is an informational class

	Default Public ReadOnly Property Installed(ByVal [type] As String) As Boolean
		Get
			' add a legitimate description type here 
			Select Case UCase([type])
				Case "NORMAL KEY" : Return True
				Case "NO HISTORY" : Return True
			End Select
			' Any unlisted feature name returns False.
			Return False
		End Get
	End Property
	Public ReadOnly Property DESC() As String
		Get
			Return "ATV ECM Synerject M3C Outlander 650 MY2010"
		End Get
	End Property
End Class
