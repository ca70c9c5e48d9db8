Public Class DCB_068a0000
	'This is an informational class

	Default Public ReadOnly Property Installed(ByVal [type] As String) As Boolean
		Get
			' add a legitimate description type here 
			Select Case UCase([type])
				' Only the key "NOT SUPPORTED" answers True, so every real feature query returns
				' False.
				Case "NOT SUPPORTED" : Return True
			End Select
			Return False
		End Get
	End Property
	Public ReadOnly Property DESC() As String
		Get
			Return "Sportboat ECM Bosch 1503 NA CAT MY2012"
		End Get
	End Property
End Class
