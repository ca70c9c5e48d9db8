''' <summary>
''' Describes a second controller descriptor using the same shape: a constant description string and
''' an upper-cased name lookup that returns a hard-coded Boolean. Unlisted names fall through to
''' False. Compared with DCB_00230600, this table reports MPEM as supported and the rental key as
''' unsupported. It also has no ECM_VAR_BYTES label and no labels for the VTS button or low-fuel
''' LEDs, so those names return False here. No fields are kept, so results depend only on the name
''' passed in.
''' </summary>
Public Class DCB_00240400   '-- This tells the program how to parse DCB version 00240400

	'-- first table tells what is supported.

	Public ReadOnly Property DESC() As String
		Get
			' The string is returned by assigning it to the property name inside Get, and it is
			' the same on every read.
			DESC = "Sportboat ECM Synerject 1503 HO Sportboat Twin Engine MY2009"
		End Get
	End Property

	''' <summary>
	''' This is the Default property, so a caller can write obj("TPS") instead of naming Installed.
	''' The argument is ByVal, so upper-casing it does not alter the caller's variable.
	''' </summary>
	Default Public ReadOnly Property Installed(ByVal type As String) As Boolean
		Get
			' After this step, "lake temp" and "LAKE TEMP" both match the LAKE TEMP label. A name
			' with an extra space or a different hyphen still misses every label and ends at Case
			' Else.
			type = UCase(type)
			' Only the first matching Case runs. Where a label appears twice, the earlier one's
			' answer is what callers receive.
			Select Case type
				' MPEM returns True here, unlike DCB_00230600, which reports it as absent.
				Case "MPEM" : Return True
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
				' The rental key returns False here, although DCB_00230600 supports it.
				Case "RENTAL KEY" : Return False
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
                Case "SHUTDOWN CYL 2" : Return True
                ' As an example, asking for "shutdown cyl 2" upper-cases to SHUTDOWN CYL 2,
                ' matches this label and returns True. "SHUTDOWN CYL 0" matches nothing and
                ' returns False.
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
                ' No ECM_VAR_BYTES label follows in this class, so that key falls to Case Else and
                ' reads as unsupported. DCB_00230600 returns True for it.
                Case "INJECTOR FLOW MEASUREMENT INNER MAG" : Return False
                '-----------------------------------------------------
                Case "HISTORY" : Return True
                '-----------------------------------------------------
                Case "LED RUNNING" : Return True
                Case "LED IDLE SPEED" : Return True
                Case "LED START BUTTON" : Return True
                Case "LED DROWNED" : Return True
                ' LED TOPS is the last LED label here. LED VTS DOWN BUTTON, LED VTS UP BUTTON and
                ' LED LOW FUEL have no label, so they return False through Case Else.
                Case "LED TOPS" : Return True
                '-----------------------------------------------------
                Case Else : Return False
			End Select
		End Get
	End Property

End Class
