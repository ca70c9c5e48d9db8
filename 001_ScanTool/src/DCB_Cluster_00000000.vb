Public Class DCB_Cluster_00000000
	'This is an informational class

	Default Public ReadOnly Property Installed(ByVal [type] As String) As Boolean
		Get
			' add a legitimate description type here 
			Select Case ([type])

			End Select
			Return False
		End Get
	End Property
	Public ReadOnly Property DESC() As String
		Get
			Return "ATV Cluster Flextronics CAN/US MY2006"
		End Get
	End Property
End Class
