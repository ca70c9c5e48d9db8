''' <summary>
''' Answers, by exact case-sensitive feature name, whether this cluster supports a feature, and
''' supplies its fixed description text; every one of the six listed names returns True.
''' </summary>
Public Class DCB_Cluster_00F00400
	'This is an informational class

	Default Public ReadOnly Property Installed(ByVal [type] As String) As Boolean
		Get
			' add a legitimate description type here 
			Select Case ([type])
				Case "Language" : Return True
				Case "Units" : Return True
				Case "Compass Pitch" : Return True
				Case "Model Year" : Return True
				Case "Security Encoding" : Return True
				Case "Super Charger Hours" : Return True
			End Select
			Return False
		End Get
	End Property
	Public ReadOnly Property DESC() As String
		Get
			Return "Sea-Doo Cluster Megatech MY2008"
		End Get
	End Property
End Class
