Public Class DCB_07820003
	'This is an informational class

	Default Public ReadOnly Property Installed(ByVal [type] As String) As Boolean
		Get
			' add a legitimate description type here 
			Select Case UCase([type])
				' Default property; UCase lets callers pass the feature name in any case.
				Case "NORMAL KEY" : Return True
				Case "NO HISTORY" : Return True
			End Select
			' Any feature name not listed returns False.
			Return False
		End Get
	End Property
	Public ReadOnly Property DESC() As String
		Get
			Return "ATV ECM BOSH ETC 1010 TSS MY2011"
		End Get
	End Property
End Class
