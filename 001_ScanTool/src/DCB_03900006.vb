''' <summary>
''' Callers index by feature name; UCase means the key's letter case does not matter.
''' </summary>
Public Class DCB_03900006
	'This is an informational class

	Default Public ReadOnly Property Installed(ByVal [type] As String) As Boolean
		Get
			' add a legitimate description type here 
			Select Case UCase([type])
				Case "NORMAL KEY" : Return True
				Case "NO HISTORY" : Return True
			End Select
			' Any other feature name returns False.
			Return False
		End Get
	End Property
	Public ReadOnly Property DESC() As String
		Get
			Return "ATV ECM Synerject 400 Outlander with new microprocessor MY2010"
		End Get
	End Property
End Class
