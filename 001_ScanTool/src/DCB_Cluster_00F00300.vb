Public Class DCB_Cluster_00F00300
	'This is an informational class

	Default Public ReadOnly Property Installed(ByVal [type] As String) As Boolean
		Get
			' add a legitimate description type here 
			Select Case ([type])
				' No UCase here, so each key must match the spelling shown, for example "Compass
				' Pitch".
				Case "Language" : Return True
				Case "Units" : Return True
				' Compass Pitch and Model Year are False on this version, the same as the
				' non-depth-sounder SportBoat cluster.
				Case "Compass Pitch" : Return False
				Case "Model Year" : Return False
				Case "Security Encoding" : Return True
				Case "Super Charger Hours" : Return False ' NOT supported in 2003 or Earlier
			End Select
			Return False
		End Get
	End Property
	Public ReadOnly Property DESC() As String
		Get
			Return "SportBoat Cluster Megatech SportBoat(DepthSounder) MY2007"
		End Get
	End Property
End Class
