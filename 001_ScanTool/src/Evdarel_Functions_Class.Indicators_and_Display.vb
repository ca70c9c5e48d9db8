' Sets which LED indicator controls on Form1 are visible, formats two MPEM byte pairs as "hours
' and minutes" text, and hands display population to a routine chosen by the detected vehicle
' type. All three work only through Form1's fields and controls and keep no state of their own.
' Show_Indicators decides each LED from the installed-option lookups, except the MPEM group, which
' it chooses from the application code bytes. The two MPEM formatters share one algorithm: join
' the byte pair into a count of minutes, divide by 60, then build the minutes text from the first
' two decimal digits of the quotient.
Partial Public Class Evdarel_Functions_Class


    Sub Show_Indicators()

        ' Each ECU LED's visibility is the Boolean that Has_Installed returns for its option name,
        ' so LEDs for options that are not installed stay hidden.
        Form1.LED_ECU_DESS_Switch.Visible = CAN_DCB_options.Has_Installed("LED DESS SWITCH")
        Form1.LED_ECU_Drowned.Visible = CAN_DCB_options.Has_Installed("LED DROWNED")
        Form1.LED_ECU_Idle_Speed.Visible = CAN_DCB_options.Has_Installed("LED IDLE SPEED")
        Form1.LED_ECU_Low_Oil.Visible = CAN_DCB_options.Has_Installed("LED LOW OIL")
        Form1.LED_ECU_Low_Fuel.Visible = CAN_DCB_options.Has_Installed("LED LOW FUEL")
        Form1.LED_ECU_Mode_Button.Visible = CAN_DCB_options.Has_Installed("LED MODE BUTTON")
        Form1.LED_ECU_Reverse.Visible = CAN_DCB_options.Has_Installed("LED REVERSE")
        Form1.LED_ECU_Running.Visible = CAN_DCB_options.Has_Installed("LED RUNNING")
        Form1.LED_ECU_Set_Button.Visible = CAN_DCB_options.Has_Installed("LED SET BUTTON")
        Form1.LED_ECU_Stalled.Visible = CAN_DCB_options.Has_Installed("LED STALLED")
        Form1.LED_ECU_Start_Button.Visible = CAN_DCB_options.Has_Installed("LED START BUTTON")
        Form1.LED_ECU_Stop_Button.Visible = CAN_DCB_options.Has_Installed("LED STOP BUTTON")
        Form1.LED_ECU_TOPS.Visible = CAN_DCB_options.Has_Installed("LED TOPS")
        Form1.LED_ECU_VTS_Dwn.Visible = CAN_DCB_options.Has_Installed("LED VTS DOWN BUTTON")
        Form1.LED_ECU_VTS_Up.Visible = CAN_DCB_options.Has_Installed("LED VTS UP BUTTON")

        ' Every MPEM control is hidden first, so each branch below only has to switch on its own
        ' subset and nothing stays visible from an earlier call.
        Form1.GroupBox_LED_MPEM.Visible = False
        Form1.Led_MPEM_Mode_Button.Visible = False
        Form1.Led_MPEM_Set_Button.Visible = False
        Form1.Led_MPEM_VTS_Down.Visible = False
        Form1.Led_MPEM_VTS_Up.Visible = False
        Form1.LED_MPEM_Idle_Speed.Visible = False
        Form1.LED_MPEM_Stalled.Visible = False
        Form1.LED_MPEM_Drowned.Visible = False
        Form1.LED_MPEM_Start_Button.Visible = False

        ' An application code of "FF" shows the button LEDs, but only when an MPEM was detected. A
        ' code of "12" shows the engine-state LEDs and does not check detection. Any other code
        ' leaves the whole group hidden.
        If Form1.m_App_Code_Bytes = "FF" And Form1.CAN_Detected_MPEM = True Then
            Form1.GroupBox_LED_MPEM.Visible = True
            Form1.Led_MPEM_Mode_Button.Visible = True
            Form1.Led_MPEM_Set_Button.Visible = True
            Form1.Led_MPEM_VTS_Down.Visible = True
            Form1.Led_MPEM_VTS_Up.Visible = True
        ElseIf Form1.m_App_Code_Bytes = "12" Then
            Form1.GroupBox_LED_MPEM.Visible = True
            Form1.LED_MPEM_Idle_Speed.Visible = True
            Form1.LED_MPEM_Stalled.Visible = True
            Form1.LED_MPEM_Drowned.Visible = True
            Form1.LED_MPEM_Start_Button.Visible = True
        Else
            Form1.GroupBox_LED_MPEM.Visible = False
            Form1.Led_MPEM_Mode_Button.Visible = False
            Form1.Led_MPEM_Set_Button.Visible = False
            Form1.Led_MPEM_VTS_Down.Visible = False
            Form1.Led_MPEM_VTS_Up.Visible = False
            Form1.LED_MPEM_Idle_Speed.Visible = False
            Form1.LED_MPEM_Stalled.Visible = False
            Form1.LED_MPEM_Drowned.Visible = False
            Form1.LED_MPEM_Start_Button.Visible = False
        End If

        ' Cluster LEDs are driven by a separate option list, so an LED name such as "LED LOW FUEL"
        ' can be visible here and hidden in the ECU group, or the other way round.
        Form1.Led_Cluster_Reverse.Visible = CAN_DCB_Cluster_Options.Has_Installed("REVERSE")
        Form1.Led_Cluster_Engine_High_Temp.Visible = CAN_DCB_Cluster_Options.Has_Installed("ENGINE HIGH TEMP")
        Form1.Led_Cluster_Engine_Warming.Visible = CAN_DCB_Cluster_Options.Has_Installed("ENGINE WARMING")
        Form1.Led_Cluster_Handle.Visible = CAN_DCB_Cluster_Options.Has_Installed("LED HANDLE")
        Form1.Led_Cluster_Handle_Down.Visible = CAN_DCB_Cluster_Options.Has_Installed("LED HANDLE DOWN")
        Form1.Led_Cluster_Handle_Up.Visible = CAN_DCB_Cluster_Options.Has_Installed("LED HANDLE UP")
        Form1.Led_Cluster_High_Beam.Visible = CAN_DCB_Cluster_Options.Has_Installed("LED HIGH BEAM")
        Form1.Led_Cluster_High_Beam_Button.Visible = CAN_DCB_Cluster_Options.Has_Installed("LED HIGH BEAM BUTTON")
        Form1.Led_Cluster_Low_Fuel.Visible = CAN_DCB_Cluster_Options.Has_Installed("LED LOW FUEL")
        Form1.Led_Cluster_Low_Oil.Visible = CAN_DCB_Cluster_Options.Has_Installed("LED LOW OIL")
        Form1.Led_Cluster_Low_Battery.Visible = CAN_DCB_Cluster_Options.Has_Installed("LED LOW BATTERY")
        Form1.Led_Cluster_Mode_Button.Visible = CAN_DCB_Cluster_Options.Has_Installed("LED MODE BUTTON")
        Form1.Led_Cluster_Set_Button.Visible = CAN_DCB_Cluster_Options.Has_Installed("LED SET BUTTON")
        Form1.Led_Cluster_Thumb.Visible = CAN_DCB_Cluster_Options.Has_Installed("LED THUMB")
        Form1.Led_Cluster_Thumb_Down.Visible = CAN_DCB_Cluster_Options.Has_Installed("LED THUMB DOWN")
        Form1.Led_Cluster_Thumb_Up.Visible = CAN_DCB_Cluster_Options.Has_Installed("LED THUMB UP")
        Form1.LED_Cluster_VTS_Down.Visible = CAN_DCB_Cluster_Options.Has_Installed("LED VTS DOWN BUTTON")
        Form1.LED_Cluster_VTS_Up.Visible = CAN_DCB_Cluster_Options.Has_Installed("LED VTS UP BUTTON")
        Form1.LED_Cluster_Suspension_Down.Visible = CAN_DCB_Cluster_Options.Has_Installed("LED SUSPENSION DOWN BUTTON")
        Form1.LED_Cluster_Suspension_Up.Visible = CAN_DCB_Cluster_Options.Has_Installed("LED SUSPENSION UP BUTTON")

        Form1.Led_Cluster_Down.Visible = CAN_DCB_Cluster_Options.Has_Installed("LED DOWN")
        Form1.Led_Cluster_Up.Visible = CAN_DCB_Cluster_Options.Has_Installed("LED UP")
        Form1.Led_Cluster_Cruise.Visible = CAN_DCB_Cluster_Options.Has_Installed("LED CRUISE")

    End Sub


    ''' <summary>
    ''' Returns text such as "5 Hours  1 Min". When the result is a whole number of hours there is
    ''' no minutes part, for example "5 Hours ".
    ''' </summary>
    Public Function get_hours_mpem() As String
        Dim ManU As String
        Dim hex1 As String
        Dim Hex2 As String
        Dim HexVal As String
        Dim Dec As String
        Dim DecVal As Decimal
        Dim DecLen As Integer
        Dim stringfloat As Boolean
        Dim Num1 As Integer
        Dim Num2 As Integer
        Dim num3 As Double
        Dim hours_string As String

        hours_string = ""
        ' MPEM_Hours_1 is the high byte and MPEM_Hours_2 the low byte. Hex turns each into hex
        ' text without leading zeros.
        hex1 = Hex(Val(Form1.MPEM_Hours_1))
        Hex2 = Hex(Val(Form1.MPEM_Hours_2))

        ' Padding the low byte to two digits keeps the concatenation equal to high*256+low. For
        ' example, 1 and 44 give "1" and "2C", joined as "12C", which is 300.
        If Len(Hex2) = 1 Then Hex2 = "0" + Hex2

        HexVal = hex1 + Hex2

        ' Two zero bytes always join to exactly "000", so this catches a zero total before any
        ' division.
        If HexVal = "000" Then
            hours_string = "0 Hours  0 Min"
        Else
            ' VB's string-to-Decimal conversion reads the "&h" prefix as hexadecimal. The stored
            ' count is in minutes, so dividing by 60 gives hours: 300 becomes 5, and 301 becomes
            ' 5.0166…
            DecVal = "&h" & HexVal
            DecVal /= 60
            Dec = DecVal.ToString
            ' Both "." and "," are tested because Decimal.ToString follows the current culture's
            ' decimal separator. The text before the separator is the whole-hours count.
            If InStr(Dec, ".") Or InStr(Dec, ",") Then
                If InStr(Dec, ".") Then
                    stringfloat = True
                    DecLen = Dec.ToString.IndexOf(".") + 1
                    ManU = Dec.ToString.Substring(0, DecLen - 1)
                Else
                    stringfloat = True
                    DecLen = Dec.ToString.IndexOf(",") + 1
                    ManU = Dec.ToString.Substring(0, DecLen - 1)
                End If
            Else
                ManU = Dec.ToString
            End If

            hours_string = hours_string & ManU & " Hours "

            ' Dec still holds the quotient text here, so the inner test always finds a separator
            ' whenever stringfloat is set.
            If stringfloat = True Then
                If InStr(Dec, ".") = 0 And InStr(Dec, ",") = 0 Then
                    ' Do Nothing
                Else
                    If InStr(Dec, ".") Then
                        Dec = DecVal.ToString
                        DecLen = Dec.IndexOf(".")
                        ' Only the first two fractional digits are used. For 5.0166… that gives
                        ' Num1=0 and Num2=1.
                        Num1 = CInt(Dec.Substring(DecLen + 1, 1))
                        ' If there is only one fractional digit, as in 1.5, Num2 keeps its default
                        ' of 0, so ".50" is used.
                        If Len(Dec) > DecLen + 2 Then
                            Num2 = CInt(Dec.Substring(DecLen + 2, 1))
                        End If
                        ' Rebuilds the fraction as text and multiplies it by 60. Convert.ToInt16
                        ' rounds to the nearest integer, so ".01" gives 0.6, which becomes 1
                        ' minute, and ".50" gives 30. The largest possible result is 59.
                        num3 = System.Convert.ToInt16(Val(60 * ("." & Num1 & Num2).ToString))
                        hours_string = hours_string & " " & num3.ToString & " Min"
                    Else
                        Dec = DecVal.ToString
                        DecLen = Dec.IndexOf(",")
                        Num1 = CInt(Dec.Substring(DecLen + 1, 1))
                        If Len(Dec) > DecLen + 2 Then
                            Num2 = CInt(Dec.Substring(DecLen + 2, 1))
                        End If
                        ' Same calculation for cultures whose decimal separator is a comma. The
                        ' "," fraction text is then parsed under that culture.
                        num3 = System.Convert.ToInt16(Val(60 * ("," & Num1 & Num2).ToString))
                        hours_string = hours_string & " " & num3.ToString & " Min"
                    End If
                End If
            End If
        End If
        ' Assigning to the function name sets the return value.
        get_hours_mpem = hours_string
    End Function

    ''' <summary>
    ''' Same algorithm as get_hours_mpem, but it reads the service counter from MPEM_Service_1 (high
    ''' byte) and MPEM_Service_2 (low byte).
    ''' </summary>
    Public Function get_service_hours_mpem() As String
        Dim ManU As String
        Dim hex1 As String
        Dim Hex2 As String
        Dim HexVal As String
        Dim Dec As String
        Dim DecVal As Decimal
        Dim DecLen As Integer
        Dim stringfloat As Boolean
        Dim Num1 As Integer
        Dim Num2 As Integer
        Dim num3 As Double
        Dim hours_string As String


        hours_string = ""
        hex1 = Hex(Val(Form1.MPEM_Service_1))
        Hex2 = Hex(Val(Form1.MPEM_Service_2))

        If Len(Hex2) = 1 Then Hex2 = "0" + Hex2

        HexVal = hex1 + Hex2

        If HexVal = "000" Then
            hours_string = "0 Hours  0 Min"
        Else
            ' As in get_hours_mpem, the joined hex is read as minutes and divided by 60 to give
            ' fractional hours.
            DecVal = "&h" & HexVal
            DecVal /= 60
            Dec = DecVal.ToString
            If InStr(Dec, ".") Or InStr(Dec, ",") Then
                If InStr(Dec, ".") Then
                    stringfloat = True
                    DecLen = Dec.ToString.IndexOf(".") + 1
                    ManU = Dec.ToString.Substring(0, DecLen - 1)
                Else
                    stringfloat = True
                    DecLen = Dec.ToString.IndexOf(",") + 1
                    ManU = Dec.ToString.Substring(0, DecLen - 1)
                End If
            Else
                ManU = Dec.ToString
            End If

            hours_string = hours_string & ManU & " Hours "

            If stringfloat = True Then
                If InStr(Dec, ".") = 0 And InStr(Dec, ",") = 0 Then
                    ' Do Nothing
                Else
                    If InStr(Dec, ".") Then
                        Dec = DecVal.ToString
                        DecLen = Dec.IndexOf(".")
                        Num1 = CInt(Dec.Substring(DecLen + 1, 1))
                        If Len(Dec) > DecLen + 2 Then
                            Num2 = CInt(Dec.Substring(DecLen + 2, 1))
                        End If
                        num3 = System.Convert.ToInt16(Val(60 * ("." & Num1 & Num2).ToString))
                        hours_string = hours_string & " " & num3.ToString & " Min"
                    Else
                        Dec = DecVal.ToString
                        DecLen = Dec.IndexOf(",")
                        Num1 = CInt(Dec.Substring(DecLen + 1, 1))
                        If Len(Dec) > DecLen + 2 Then
                            Num2 = CInt(Dec.Substring(DecLen + 2, 1))
                        End If
                        num3 = System.Convert.ToInt16(Val(60 * ("," & Num1 & Num2).ToString))
                        hours_string = hours_string & " " & num3.ToString & " Min"
                    End If
                End If
            End If
        End If

        get_service_hours_mpem = hours_string

    End Function

    ''' <summary>
    ''' Chooses the display routine by detection type. A value other than "BRP" or "YAMAHA" has no
    ''' Case Else, so the display is left untouched.
    ''' </summary>
    Sub populate_display()
        Select Case Form1.Detection_Type
            Case "BRP"
                BRP_Populate_Display()
            Case "YAMAHA"
                Yamaha_Populate_Display()
        End Select
    End Sub

End Class
