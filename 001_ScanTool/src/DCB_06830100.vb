Public Class DCB_06830100
	'This is an informational class

	Default Public ReadOnly Property Installed(ByVal [type] As String) As Boolean
		Get
			' add a legitimate description type here 
			Select Case UCase([type])
				' Only "NOT SUPPORTED" answers True; any actual feature name falls through to
				' False.
				Case "NOT SUPPORTED" : Return True
			End Select
			Return False
		End Get
	End Property
	Public ReadOnly Property DESC() As String
		Get
			Return "Sportboat ECM Bosch 1503 NA MY2012"
		End Get
	End Property
End Class
