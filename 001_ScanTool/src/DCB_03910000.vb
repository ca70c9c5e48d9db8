''' <summary>
''' Default property indexed by feature name, upper-cased before matching.
''' </summary>
Public Class DCB_03910000
	'This is an informational class

	Default Public ReadOnly Property Installed(ByVal [type] As String) As Boolean
		Get
			' add a legitimate description type here 
			Select Case UCase([type])
				Case "NORMAL KEY" : Return True
				Case "NO HISTORY" : Return True
			End Select
			' Every key not listed above returns False.
			Return False
		End Get
	End Property
	Public ReadOnly Property DESC() As String
		Get
			Return "ATV ECM Synerject M3C ETC 810 G2 MY2012"
		End Get
	End Property
End Class
