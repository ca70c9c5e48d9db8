Public Class DCB_06860000
	'This is an informational class

	Default Public ReadOnly Property Installed(ByVal [type] As String) As Boolean
		Get
			' add a legitimate description type here 
			Select Case UCase([type])
				' "NOT SUPPORTED" is the only True answer; every other key returns False.
				Case "NOT SUPPORTED" : Return True
			End Select
			Return False
		End Get
	End Property
	Public ReadOnly Property DESC() As String
		Get
			Return "Sportboat ECM Bosch 1503 SCIC ETC CAT MY2012"
		End Get
	End Property
End Class
