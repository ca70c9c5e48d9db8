Public Class DCB_Cluster_00F00200
	'This is an informational class

	Default Public ReadOnly Property Installed(ByVal [type] As String) As Boolean
		Get
			' add a legitimate description type here 
			Select Case ([type])
				' Keys are matched as written, with no UCase; callers must use this exact
				' spelling.
				Case "Language" : Return True
				Case "Units" : Return True
				Case "Compass Pitch" : Return True
				Case "Model Year" : Return True
				Case "Security Encoding" : Return True
				' On this version only Super Charger Hours is False; every other listed feature is
				' True.
				Case "Super Charger Hours" : Return False ' NOT supported in 2003 or Earlier
			End Select
			Return False
		End Get
	End Property
	Public ReadOnly Property DESC() As String
		Get
			Return "Sea-Doo Cluster Megatech  MY2007"
		End Get
	End Property
End Class
