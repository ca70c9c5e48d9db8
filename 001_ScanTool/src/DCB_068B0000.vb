Public Class DCB_068b0000
	'This is an informational class

	Default Public ReadOnly Property Installed(ByVal [type] As String) As Boolean
		Get
			' add a legitimate description type here 
			Select Case UCase([type])
				' "NOT SUPPORTED" is the only True key; every actual feature name returns False.
				Case "NOT SUPPORTED" : Return True
			End Select
			Return False
		End Get
	End Property
	Public ReadOnly Property DESC() As String
		Get
			Return "Sportboat ECM Bosch 1503 HO CAT MY2012"
		End Get
	End Property
End Class
