''' <summary>
''' Answers, by exact case-sensitive feature name, whether this cluster supports a feature, and
''' gives its fixed description text; a name listed with False and a name not listed at all give
''' callers the same False answer.
''' </summary>
Public Class DCB_Cluster_00F10000
	'This is an informational class

	Default Public ReadOnly Property Installed(ByVal [type] As String) As Boolean
		Get
			' add a legitimate description type here 
			Select Case ([type])
				Case "Language" : Return True
				' Language returns True but 6-Language returns False, so callers must ask for the
				' exact variant they need.
				Case "6-Language" : Return False
				Case "Units" : Return True
				Case "Compass Pitch" : Return False
				Case "Model Year" : Return False
				Case "Security Encoding" : Return True
				Case "Super Charger Hours" : Return True
				Case "NEW STYLE SUPER CHARGER RESET" : Return True
				Case "MPH" : Return True
				Case "FUEL LEVEL" : Return False
				Case "RPM" : Return False
				Case "RPM Dual Engine" : Return False
				Case "VTS" : Return True
				Case "Suspension" : Return True
				Case "Button UpDwn" : Return True
				Case "Button Cruise" : Return True
				Case "Button Mode" : Return True
				Case "Button Set" : Return True
				Case "CLUSTER BUZZER" : Return True
				Case "LED VTS DOWN BUTTON" : Return True
				Case "LED VTS UP BUTTON" : Return True
				Case "LED SUSPENSION DOWN BUTTON" : Return True
				Case "LED SUSPENSION UP BUTTON" : Return True
				Case "LED DOWN" : Return True
				Case "LED UP" : Return True
				Case "LED CRUISE" : Return True
				Case "LED MODE BUTTON" : Return True
				Case "LED SET BUTTON" : Return True
				Case "IS BITS WITHOUT SUSP" : Return True
			End Select
			' Any other name, including a case mismatch such as "mph" against "MPH", or "IS BITS
			' WITH SUSP", reaches here and yields False.
			Return False
		End Get
	End Property
	Public ReadOnly Property DESC() As String
		Get
			Return "Sea-Doo Cluster Megatech Pirahna MY2009"
		End Get
	End Property
End Class
