Public Class DCB_Cluster_00F20000
	'This is an informational class

	Default Public ReadOnly Property Installed(ByVal [type] As String) As Boolean
		Get
			' add a legitimate description type here 
			Select Case ([type])
				' This is the inverse of the MY2009 Pirahna cluster: 6-Language is True and plain
				' Language is False.
				Case "Language" : Return False
				Case "6-Language" : Return True
				' Keys are not upper-cased, so the mixed-case names below must be passed exactly
				' as written.
				Case "Units" : Return True
				Case "Compass Pitch" : Return False
				Case "Model Year" : Return False
				Case "Security Encoding" : Return True
				Case "Super Charger Hours" : Return True 'use the new odo request
				Case "NEW STYLE SUPER CHARGER RESET" : Return True
				Case "MPH" : Return True
				' FUEL LEVEL is True here but False on the MY2009 Pirahna cluster.
				Case "FUEL LEVEL" : Return True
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
				' LED CRUISE is False even though Button Cruise is True on this version.
				Case "LED CRUISE" : Return False
				Case "LED MODE BUTTON" : Return True
				Case "LED SET BUTTON" : Return True
				' "IS BITS WITHOUT SUSP" is not listed, so it returns False on this version.
				Case "IS BITS WITH SUSP" : Return True 'the is bits command was changed for the seadoo pirhna to support both with and without vts
			End Select
			Return False
		End Get
	End Property
	Public ReadOnly Property DESC() As String
		Get
			Return "Sea-Doo Cluster Megatech Pirahna New Microprocessor/Multilingual MY2010"
		End Get
	End Property
End Class
