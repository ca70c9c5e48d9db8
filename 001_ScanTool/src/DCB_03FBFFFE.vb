''' <summary>
''' Default property, so callers can write obj("NORMAL KEY"). UCase makes the key match
''' case-insensitively.
''' </summary>
Public Class DCB_03FBFFFE
	'This is an informational class

	Default Public ReadOnly Property Installed(ByVal [type] As String) As Boolean
		Get
			' add a legitimate description type here 
			Select Case UCase([type])
				Case "NORMAL KEY" : Return True
				Case "NO HISTORY" : Return True
			End Select
			' Any key not listed returns False.
			Return False
		End Get
	End Property
	Public ReadOnly Property DESC() As String
		Get
			Return "ATV ECM Synerject 449 DS 450 MY2008/MY2009"
		End Get
	End Property
End Class
