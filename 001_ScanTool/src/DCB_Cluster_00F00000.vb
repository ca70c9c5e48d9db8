Public Class DCB_Cluster_00F00000
	'This is an informational class

	Default Public ReadOnly Property Installed(ByVal [type] As String) As Boolean
		Get
			' add a legitimate description type here 
			Select Case ([type])
				' No UCase is applied here, unlike the ECM classes; callers must pass the exact
				' spelling shown.
				Case "Language" : Return True
				Case "Units" : Return True
				Case "Compass Pitch" : Return True
				' An explicit False gives the same answer as an unlisted key.
				Case "Model Year" : Return False
				Case "Security Encoding" : Return True
				Case "Super Charger Hours" : Return False ' NOT supported in 2003 or Earlier
			End Select
			Return False
		End Get
	End Property
	Public ReadOnly Property DESC() As String
		Get
			Return "Sea-Doo Cluster Megatech  MY2006"
		End Get
	End Property
End Class
