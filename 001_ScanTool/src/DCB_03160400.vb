''' <summary>
''' Default property; the UCase step makes the key match in any letter case.
''' </summary>
Public Class DCB_03160400
	'This is an informational class

	Default Public ReadOnly Property Installed(ByVal [type] As String) As Boolean
		Get
			' add a legitimate description type here 
			Select Case UCase([type])
				Case "NORMAL KEY" : Return True
				Case "NO HISTORY" : Return True
			End Select
			' Any other key returns False.
			Return False
		End Get
	End Property
	Public ReadOnly Property DESC() As String
		Get
			Return "ATV ECM Synerject 600/650CE Outlander MY2006"
		End Get
	End Property
End Class
