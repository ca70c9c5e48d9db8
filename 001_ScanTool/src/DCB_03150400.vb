''' <summary>
''' Feature names are upper-cased first, so callers may pass any case.
''' </summary>
Public Class DCB_03150400
	'This is an informational class

	Default Public ReadOnly Property Installed(ByVal [type] As String) As Boolean
		Get
			' add a legitimate description type here 
			Select Case UCase([type])
				Case "NORMAL KEY" : Return True
				Case "NO HISTORY" : Return True
			End Select
			' Unlisted feature names return False.
			Return False
		End Get
	End Property
	Public ReadOnly Property DESC() As String
		Get
			Return "ATV ECM Synerject 500/500CE Outlander MY2006"
		End Get
	End Property
End Class
