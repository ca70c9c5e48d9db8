''' <summary>
''' Default property indexed by feature name; UCase makes matching case-insensitive.
''' </summary>
Public Class DCB_03920000
	'This is an informational class

	Default Public ReadOnly Property Installed(ByVal [type] As String) As Boolean
		Get
			' add a legitimate description type here 
			Select Case UCase([type])
				Case "NORMAL KEY" : Return True
				Case "NO HISTORY" : Return True
			End Select
			' Unlisted keys return False.
			Return False
		End Get
	End Property
	Public ReadOnly Property DESC() As String
		Get
			Return "ATV ECM Synerject M3C ETC 1010 G2 MY2012"
		End Get
	End Property
End Class
