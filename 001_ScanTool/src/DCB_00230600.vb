''' <summary>
''' Holds the fixed feature table for one controller descriptor: a constant description string, and
''' a lookup that says whether a named reading, command or display item is supported. Callers pass a
''' feature name to Installed. Because Installed is the Default property, it can be read as
''' obj("RPM"). The name is upper-cased and matched against hard-coded labels, and each label
''' returns a fixed True or False. Any name not in the table returns False. The class keeps no
''' state, so calls can come in any order and the same name always gives the same answer.
''' </summary>
Public Class DCB_00230600   '-- This tells the program how to parse DCB version 00230600

	'-- first table tells what is supported.

	Public ReadOnly Property DESC() As String
		Get
			' Assigning to the property name sets the Get block's return value. The text is a
			' literal and is not read from the device.
			DESC = "Sea-Doo ECM Synerject 1503 DT MY2008"
		End Get
	End Property

	''' <summary>
	''' The parameter is ByVal, so the upper-casing below changes only the local copy and leaves the
	''' caller's string untouched.
	''' </summary>
	Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
		Get
			' Upper-casing makes the lookup case-insensitive, so "rpm" and "Rpm" both reach the
			' RPM label. Spaces, hyphens and slashes are not normalized, so they must match a
			' label character for character.
			type = UCase(type)
			' Select Case stops at the first label equal to the key. When a label appears more
			' than once, its earliest occurrence decides the result.
			Select Case type
				' MPEM is reported unsupported here, while DCB_00240400 returns True for the same
				' key.
				Case "MPEM" : Return False
				Case "VIN NUMBER" : Return True
				Case "ENGINE NUMBER" : Return True
				Case "MODEL NUMBER" : Return True
				Case "TOTAL HOURS" : Return True
				Case "CUSTOMER NAME" : Return True
				Case "DELIVERY DATE" : Return True
				Case "LAST SERVICE BY" : Return True
				Case "LAST SERVICE DATE" : Return True
				Case "HOURS SENSE SERVICE" : Return True
				Case "RESET SERVICE" : Return True
				Case "NORMAL KEY" : Return True
				Case "LEARNING KEY" : Return True
				' The rental key is supported here, but DCB_00240400 returns False for it.
				Case "RENTAL KEY" : Return True
				Case "THROTTLE OPENING DEG" : Return True
				Case "RESET THROTTLE OPENING DEG" : Return True
				'---------------------------------------------------
				Case "VARIANT SKI-DOO LEGEND/LYNX RANGER" : Return False
				Case "VARIANT SKI-DOO EXPEDTION/LYNX YETI" : Return False
				Case "RF PLATFORM" : Return False
				Case "YETI PLATFORM" : Return False
				Case "COOLING FAN" : Return False
                Case "ELECTROMECHANICAL REVERSE" : Return False
                Case "SEA-LEVEL APPLICATION" : Return False
                Case "HIGH ALTITUDE APPLICATION" : Return False
				Case "IGNITION OFFSET" : Return False
				Case "ENGINE SPEED" : Return False
				'---------------------------------------------------
				Case "MINMAX HIST" : Return True
				'---------------------------------------------------
				Case "FUEL LEVEL" : Return False
				' Labels match as whole strings, never as prefixes. SPEED returns True while
				' ENGINE SPEED returns False, even though one name contains the other.
				Case "SPEED" : Return True
				Case "LAKE TEMP" : Return True
                Case "RPM" : Return True
                Case "TPS" : Return True
                Case "INTAKE AIR PRESSURE" : Return True
				Case "KNOCK SENSOR" : Return False
                Case "ATMOSPHERIC PRESSURE" : Return False
                Case "BATTERY VOLTAGE" : Return True
                '----------------------------------------------------
                Case "SHUTDOWN CYL 1" : Return True
                ' Cylinders 1 to 3 each return True for both shutdown and activate. A key such as
                ' SHUTDOWN CYL 4 has no label and falls to Case Else, which returns False.
                Case "SHUTDOWN CYL 2" : Return True
                Case "SHUTDOWN CYL 3" : Return True
                Case "ACTIVATE CYL 1" : Return True
                Case "ACTIVATE CYL 2" : Return True
                Case "ACTIVATE CYL 3" : Return True
                '----------------------------------------------------
                Case "SHUTFUELDOWN MAG" : Return False
                Case "SHUTFUELDOWN PTO" : Return False
                Case "SHUTFUELIGN PTO" : Return False
                Case "SHUTFUELIGN MAG" : Return False
                '----------------------------------------------------
                Case "INTAKE TEMP" : Return True
                Case "ENGINE TEMP" : Return True
                Case "EXHAUST TEMP" : Return True
                Case "RADIATOR TEMP" : Return False
                Case "RUNNING INDICATOR" : Return True
                Case "IDLING INDICATOR" : Return True
                Case "START BUTTON" : Return True
                Case "DROWNED MODE" : Return True
                Case "RER" : Return False
                '-----------------------------------------------------
                Case "CUT OFF SWITCH" : Return False
                Case "DESS SWITCH" : Return False
                Case "LOW OIL" : Return False
                Case "DESS STATUS" : Return False
                '-----------------------------------------------------
                Case "REAL TIME" : Return True
                '-----------------------------------------------------
                Case "TOPS POSITION" : Return True
                Case "IBV POSITION" : Return False
                Case "IACV POSITION" : Return False
                '-----------------------------------------------------
                Case "ENABLE FUEL PUMP" : Return True
                Case "DISABLE FUEL PUMP" : Return True
                Case "FUEL PRESSURE RELIEF" : Return True
                Case "FUEL PUMP" : Return True
                Case "BUZZER" : Return True
                Case "RELAY2" : Return False
                Case "RELAY3" : Return False
                Case "COOLING FAN" : Return False
                Case "SELF-TEST" : Return True
                Case "INJECTOR FLOW MEASUREMENT PTO" : Return False
                Case "INJECTOR FLOW MEASUREMENT MAG" : Return False
                Case "INJECTOR FLOW MEASUREMENT OUTER PTO" : Return False
                Case "INJECTOR FLOW MEASUREMENT INNER PTO" : Return False
                Case "INJECTOR FLOW MEASUREMENT OUTER MAG" : Return False
                Case "INJECTOR FLOW MEASUREMENT INNER MAG" : Return False
                '-----------------------------------------------------
                Case "ECM_VAR_BYTES" : Return True
                '-----------------------------------------------------
                Case "HISTORY" : Return True
                '-----------------------------------------------------
                Case "LED RUNNING" : Return True
                Case "LED IDLE SPEED" : Return True
                Case "LED START BUTTON" : Return True
                Case "LED DROWNED" : Return True
                Case "LED TOPS" : Return True
                ' The two VTS button LEDs and the low-fuel LED are listed only in this class.
                ' Passed to DCB_00240400, those keys reach its Case Else and return False.
                Case "LED VTS DOWN BUTTON" : Return True
                Case "LED VTS UP BUTTON" : Return True
                Case "LED LOW FUEL" : Return True
                '-----------------------------------------------------
                Case Else : Return False
			End Select
		End Get
	End Property

End Class
