''' <summary>
''' Indexed by feature name; UCase allows "No History" as well as "NO HISTORY".
''' </summary>
Public Class DCB_03120400
	'This is an informational class

	Default Public ReadOnly Property Installed(ByVal [type] As String) As Boolean
		Get
			' add a legitimate description type here 
			Select Case UCase([type])
				Case "NORMAL KEY" : Return True
				Case "NO HISTORY" : Return True
			End Select
			' Every feature name not listed returns False.
			Return False
		End Get
	End Property
	Public ReadOnly Property DESC() As String
		Get
			Return "ATV ECM Synerject V810 CE Outlander MY2005/Renegade V800 MY2006"
		End Get
	End Property
End Class
