Public Class DCB_Cluster_00F00100
	'This is an informational class

	Default Public ReadOnly Property Installed(ByVal [type] As String) As Boolean
		Get
			' add a legitimate description type here 
			Select Case ([type])
				' The key is not upper-cased, so "Language" must be passed in the spelling shown.
				Case "Language" : Return True
				Case "Units" : Return True
				' Compass Pitch and Model Year are False here, unlike the Sea-Doo MY2006 cluster.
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
			Return "SportBoat Cluster Megatech SportBoat MY2007"
		End Get
	End Property
End Class
