''' <summary>
''' Default property; UCase lets "normal key" and "NORMAL KEY" match alike.
''' </summary>
Public Class DCB_03900001
	'This is an informational class

	Default Public ReadOnly Property Installed(ByVal [type] As String) As Boolean
		Get
			' add a legitimate description type here 
			Select Case UCase([type])
				Case "NORMAL KEY" : Return True
				Case "NO HISTORY" : Return True
			End Select
			' Every key other than the two above returns False.
			Return False
		End Get
	End Property
	Public ReadOnly Property DESC() As String
		Get
			Return "ATV ECM Synerject M3C Outlander/Renegade 500 MY2010"
		End Get
	End Property
End Class
