Public Class DCB_07870003
	'This is an informational class

	Default Public ReadOnly Property Installed(ByVal [type] As String) As Boolean
		Get
			' add a legitimate description type here 
			Select Case UCase([type])
				' Indexed by feature name, upper-cased before matching so the case does not
				' matter.
				Case "NORMAL KEY" : Return True
				Case "NO HISTORY" : Return True
			End Select
			' Unlisted keys return False.
			Return False
		End Get
	End Property
	Public ReadOnly Property DESC() As String
		Get
			Return "ATV ECM BOSH ETC 810 TSS MY2011"
		End Get
	End Property
End Class
