' Sends output-test and write commands to the vehicle controller and reads the replies, reporting
' through Form1's status label, text boxes, message boxes and the Trace log. Commands go out
' through MPI_Send or Packet_Req; replies are pulled with MPI_Get, after checking
' real_time_bytes_waiting where a fixed-length reply is expected. Simple tests send an on command,
' block on a modal MsgBox, then send the off command. The ETEC tests wrap an on packet, a DoEvents
' delay loop and an off packet between start_diagnostics and stop_diagnostics. Shared inputs are
' the Form1.MPEM byte array and Form1.SEADOO_ECU_ID.
#Region "Imports"
Imports System.Threading
Imports System.Math
#End Region

Partial Public Class CAN_Functions_class


#Region "Make_Functions"
   ''' <summary>
   ''' Builds month, day and year from the six MPEM bytes 106 to 111, each taken as a character
   ''' code, so each pair forms a two-character string. Hex followed by the "&amp;h" parse gives
   ''' back the same number, so each line is effectively Chr of the byte. For example, bytes
   ''' &amp;H30 and &amp;H37 give "07".
   ''' </summary>
   Public Sub Write_Last_Service_Date()
       Dim mon As String = Chr(Val("&h" & Hex(Form1.MPEM(106))))
       mon &= Chr(Val("&h" & Hex(Form1.MPEM(107)))).ToString
       Dim day As String = Chr(Val("&h" & Hex(Form1.MPEM(108))))
       day &= Chr(Val("&h" & Hex(Form1.MPEM(109)))).ToString
       Dim year As String = Chr(Val("&h" & Hex(Form1.MPEM(110))))
       year &= Chr(Val("&h" & Hex(Form1.MPEM(111)))).ToString

       ' Val reads leading digits only, so a pair with no leading digit becomes 0 and ends up sent
       ' as "00". Converting back to a string drops a leading zero: "07" becomes 7, then "7".
       Dim mon_int As Integer = Val(mon)
       Dim day_int As Integer = Val(day)
       Dim year_int As Integer = Val(year)

       mon = mon_int
       day = day_int
       year = year_int

       ' Restores two-digit fields, so the command becomes "F8 09" followed by six digits. For
       ' example, month 7, day 15 and year 9 give "F8 09071509". Values are never longer than two
       ' digits, so the padding is enough.
       If Len(mon) = 1 Then mon = "0" & mon
       If Len(day) = 1 Then day = "0" & day
       If Len(year) = 1 Then year = "0" & year

       'writting service date
       MPI_Send("F8 09" & mon & day & year, False)
   End Sub

   ''' <summary>
   ''' The branch depends on the installed option, and POWERTEK is tested before ETEK. The two
   ''' option branches exit early, report success without inspecting the reply, and skip the
   ''' service-mode sequence at the end.
   ''' </summary>
   Public Sub Write_TPS()
       If CAN_DCB_Options.Has_Installed("POWERTEK") Then 'powertek
           Trace.WriteLine("Saving PowerTek TPS")
           ' After F4DD, exactly thirty single reads are logged one by one to drain the reply. The
           ' count is fixed and does not depend on what comes back.
           MPI_Send("F4DD", False)
           Trace.WriteLine(MPI_Get(1, True))
           Trace.WriteLine(MPI_Get(1, True))
           Trace.WriteLine(MPI_Get(1, True))
           Trace.WriteLine(MPI_Get(1, True))
           Trace.WriteLine(MPI_Get(1, True))
           Trace.WriteLine(MPI_Get(1, True))
           Trace.WriteLine(MPI_Get(1, True))
           Trace.WriteLine(MPI_Get(1, True))
           Trace.WriteLine(MPI_Get(1, True))
           Trace.WriteLine(MPI_Get(1, True))
           Trace.WriteLine(MPI_Get(1, True))
           Trace.WriteLine(MPI_Get(1, True))
           Trace.WriteLine(MPI_Get(1, True))
           Trace.WriteLine(MPI_Get(1, True))
           Trace.WriteLine(MPI_Get(1, True))
           Trace.WriteLine(MPI_Get(1, True))
           Trace.WriteLine(MPI_Get(1, True))
           Trace.WriteLine(MPI_Get(1, True))
           Trace.WriteLine(MPI_Get(1, True))
           Trace.WriteLine(MPI_Get(1, True))
           Trace.WriteLine(MPI_Get(1, True))
           Trace.WriteLine(MPI_Get(1, True))
           Trace.WriteLine(MPI_Get(1, True))
           Trace.WriteLine(MPI_Get(1, True))
           Trace.WriteLine(MPI_Get(1, True))
           Trace.WriteLine(MPI_Get(1, True))
           Trace.WriteLine(MPI_Get(1, True))
           Trace.WriteLine(MPI_Get(1, True))
           Trace.WriteLine(MPI_Get(1, True))
           Trace.WriteLine(MPI_Get(1, True))
           Trace.WriteLine("Reset TPS")
           MsgBox("TPS Reset")
           Exit Sub
       ElseIf CAN_DCB_Options.Has_Installed("ETEK") Then  'Etek
           ' The Packet_Req result is replaced at once, so only the following 10-unit read is
           ' logged.
           Dim in_string As String = Packet_Req("F417" & Form1.SEADOO_ECU_ID & "0103312500000000", 9)
           in_string = MPI_Get(10, True)
           Trace.WriteLine("Reponse from TPS Reset is " & in_string)
           Trace.Flush()
           Trace.WriteLine("Reset TPS")
           MsgBox("TPS Reset")
           Exit Sub
       End If

       Dim in_str As String

       Trace.WriteLine("Service Mode Started")
       ' The reply to F820 is stored but overwritten by the next read. Only the reply to F830
       ' decides success.
       MPI_Send("F820", False)
       in_str = MPI_Get(1, True)

       'set TPS
       Trace.WriteLine("Saving TPS")
       MPI_Send("F830", False)
       in_str = MPI_Get(1, True)

       'TPS set?
       If in_str = "70" Then
           ' Success requires the F830 reply to be exactly "70". The message tells the user the
           ' write is kept only after the key is removed and the light goes out.
           Trace.WriteLine("TPS Set")
           MsgBox(ml_string(551, "To complete the write you must remove the key from the Vehicle and wait about 30 seconds. You will see the green Vehicle connection light go out. After this your information is saved. If you wrote something you would not like to write, disconnect the battery before removing the key.") & vbCrLf & _
           ml_string(552, "Special Note: 2007 and up models you need to remove the key, insert the key, remove the key and wait for the light to go out") & vbCrLf & _
           ml_string(553, "To continue press the okay button and then remove the key..."), MsgBoxStyle.Information)
       Else
           Trace.WriteLine("TPS Set Failed!")
           MsgBox(ml_string(554, "Failed to set TPS"))
       End If
   End Sub

   ''' <summary>
   ''' The off command F6A1 is sent only after the user closes the modal dialog, so the buzzer stays
   ''' on for as long as the box is open.
   ''' </summary>
   Public Sub Activate_Cluster_Buzzer()
       Trace.WriteLine("Activating Cluster Buzzer")


       Form1.ToolStripStatusLabel2.Text = ml_string(555, "Activating Cluster Buzzer")
       MPI_Send("F6A0", False)
       MsgBox(ml_string(556, "Press 'OK' to stop buzzer..."), MsgBoxStyle.Information)
       MPI_Send("F6A1", False)
   End Sub

   Public Sub Activate_Buzzer()
       Trace.WriteLine("Activating Buzzer")

       Form1.ToolStripStatusLabel2.Text = ml_string(557, "Activating Buzzer")
       ' Both start commands go in one string. F81A is the matching stop, sent after the dialog
       ' closes.
       MPI_Send("F818 F819", False)
       MsgBox(ml_string(556, "Press 'OK' to stop buzzer..."), MsgBoxStyle.Information)
       MPI_Send("F81A", False)
   End Sub

   ''' <summary>
   ''' Requests FE34 and expects at least 10 units after the ID frame. It then skips 6 header units,
   ''' reads a sign unit and a value unit, and discards the last 2.
   ''' </summary>
   Public Sub CAN_load_iBR_Position()

       Dim total_bytes_rx As Integer
       Dim sign, temp_str As String
       Dim value As Integer
       Dim amount As Integer
       Dim data_read As Boolean = False

       'This is a live data request.
       data_read = Packet_Req("FE34", 9)

       'There should be 10 bytes returned after the ECM ID Frame
       total_bytes_rx = real_time_bytes_waiting()

       ' With 9 or fewer units waiting, nothing is read and the text box keeps its old value. The
       ' completion line is still logged.
       If total_bytes_rx > 9 Then 'includes 9 bytes of ID header
           temp_str = MPI_Get(6, True) 'header bytes &HFA &H5E 8 0 XL XH 

           sign = MPI_Get(1, True) 'sign
           ' Prefixing "&h" makes the implicit Integer conversion parse the unit as hex, so "64"
           ' becomes 100. A non-hex string makes the conversion throw InvalidCastException.
           value = "&h" & MPI_Get(1, True) 'high bye
           temp_str = MPI_Get(2, True) 'low byte & chksum/FE 

           ' Assigning the Double quotient to an Integer rounds half to even. For example, 100
           ' gives 10, and 25 (2.5) gives 2.
           amount = value / 10

           ' The sign unit picks a fixed offset added to value/10. For example, value 100 with
           ' sign "FE" gives 10 - 51 = -41, shown as "-41 %". Negative codes run from FF down to
           ' F9, positive codes from 01 to 06. Any other sign, including "00", leaves the amount
           ' unscaled.
           If sign = "FF" Then 'neg sign
               amount -= 26
           End If
           If sign = "FE" Then 'neg sign
               amount -= 51
           End If
           If sign = "FD" Then 'neg sign
               amount -= 77
           End If
           If sign = "FC" Then 'neg sign
               amount -= 102
           End If
           If sign = "FB" Then 'neg sign
               amount -= 128
           End If
           If sign = "FA" Then 'neg sign
               amount -= 154
           End If
           If sign = "F9" Then 'neg sign
               amount -= 179
           End If
           If sign = "01" Then 'positive sign
               amount += 26
           End If
           If sign = "02" Then 'positive sign
               amount += 51
           End If
           If sign = "03" Then 'positive sign
               amount += 77
           End If
           If sign = "04" Then 'positive sign
               amount += 102
           End If
           If sign = "05" Then 'positive sign
               amount += 128
           End If
           If sign = "06" Then 'positive sign
               amount += 154
           End If
           Form1.TextBox_iBR_Position.Text = amount.ToString + " %" 'update the display box

       Else
           Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 10") 'errr if we didn't get enough data display how much we should be looking for.
       End If

       Trace.WriteLine("Data Read Complete - Loading iBR Position")
       Trace.Flush() 'dumps Trace buffer

   End Sub
   ''' <summary>
   ''' Follows the same request pattern as the iBR read, using FE44. It reads 6 header units, 1
   ''' value unit and 3 trailing units, 10 in total. The value is shown without scaling, so "32"
   ''' displays as "50 %".
   ''' </summary>
   Public Sub CAN_load_iS_Position()

       Dim total_bytes_rx As Integer
       Dim temp_str As String
       Dim value As Integer
       Dim data_read As Boolean = False

       'This is a live data request.
       data_read = Packet_Req("FE44", 9)

       'There should be 10 bytes returned after the ECM ID Frame
       total_bytes_rx = real_time_bytes_waiting()

       If total_bytes_rx > 9 Then 'includes 9 bytes of ID header
           temp_str = MPI_Get(6, True) 'header bytes &HFA &H5E 8 0 XL XH 

           value = "&h" & MPI_Get(1, True) 'high bye

           temp_str = MPI_Get(3, True) 'low byte & chksum/FE 

           Form1.TextBox_iS_Position.Text = value.ToString + " %" 'update the display box

       Else
           Trace.WriteLine("Bad Data read not enough bytes received " & real_time_bytes_waiting() & " of 10") 'errr if we didn't get enough data display how much we should be looking for.
       End If

       Trace.WriteLine("Data Read Complete - Loading iS Position")
       Trace.Flush() 'dumps Trace buffer

   End Sub

   ''' <summary>
   ''' Each of these movement and lock commands is sent once, with no reply read and no stop
   ''' command. The codes pair up: FE40/FE41 for iS down/up, FE42/FE43 for iS unlock/lock, FE30/FE31
   ''' for iBR down/up, and FE32/FE33 for iBR unlock/lock.
   ''' </summary>
   Public Sub Activate_iS_Up()
       Trace.WriteLine("Activating iS Up")
       Form1.ToolStripStatusLabel2.Text = ml_string(558, "Activating iS Up")
       MPI_Send("FE41", False)
   End Sub
   Public Sub Activate_iS_Down()
       Trace.WriteLine("Activating iS Down")
       Form1.ToolStripStatusLabel2.Text = ml_string(559, "Activating iS Down")
       MPI_Send("FE40", False)
   End Sub
   Public Sub Activate_iBR_Up()
       Trace.WriteLine("Activating iBR Up")
       Form1.ToolStripStatusLabel2.Text = ml_string(560, "Activating iBR Up")
       MPI_Send("FE31", False)
   End Sub
   Public Sub Activate_iBR_Down()
       Trace.WriteLine("Activating iBR Down")
       Form1.ToolStripStatusLabel2.Text = ml_string(561, "Activating iBR Down")
       MPI_Send("FE30", False)
   End Sub
   Public Sub Activate_iS_Lock()
       Trace.WriteLine("Activating iS Lock")
       Form1.ToolStripStatusLabel2.Text = ml_string(562, "Activating iS Lock")
       MPI_Send("FE43", False)
   End Sub
   Public Sub Activate_iS_Unlock()
       Trace.WriteLine("Activating iS Unlock")
       Form1.ToolStripStatusLabel2.Text = ml_string(563, "Activating iS Unlock")
       MPI_Send("FE42", False)
   End Sub
   Public Sub Activate_iBR_Lock()
       Trace.WriteLine("Activating iBR Lock")
       Form1.ToolStripStatusLabel2.Text = ml_string(564, "Activating iBR Lock")
       MPI_Send("FE33", False)
   End Sub
   Public Sub Activate_iBR_Unlock()
       Trace.WriteLine("Activating iBR Unlock")
       Form1.ToolStripStatusLabel2.Text = ml_string(565, "Activating iBR Unlock")
       MPI_Send("FE32", False)
   End Sub


#End Region


#Region "ETEC Active Tests"

   ''' <summary>
   ''' Sends the on packet, waits, then sends the same packet with the selector unit set to 00 and
   ''' ends diagnostics. The sibling tests differ only in the unit after "0104 30" (57, 56, 55 or
   ''' 52) and in the selector after "07" (02 here, 01 in the others).
   ''' </summary>
   Public Sub ETEC_Activate_PTO_Spark()
       Trace.WriteLine("Activate PTO Spark")
       Form1.ToolStripStatusLabel2.Text = "Activate PTO Spark"

       start_diagnostics()

       Packet_Req("F417" & Form1.SEADOO_ECU_ID & "0104305707020000", 9)
       Dim in_string As String

       ' A reply is drained only if more than 9 units are waiting. Its contents are never checked,
       ' so a missing reply does not stop the test.
       If real_time_bytes_waiting() > 9 Then 'includes 9 bytes of ID header
           in_string = MPI_Get(10, True)
       End If

       ' The wait is a fixed iteration count, so its length depends on machine speed and message
       ' load. DoEvents keeps the UI responsive, which means other handlers can run during the
       ' test.
       For i As Integer = 1 To 2000000

           Application.DoEvents()

       Next


       ' This off packet matches the on packet except that the selector is 00. It is sent even
       ' when the first reply was absent.
       Packet_Req("F417" & Form1.SEADOO_ECU_ID & "0104305707000000", 9)

       If real_time_bytes_waiting() > 9 Then 'includes 9 bytes of ID header
           in_string = MPI_Get(10, True)
       End If

       stop_diagnostics()
   End Sub

   ''' <summary>
   ''' Identical flow to the PTO spark test, with selector 01 in the on packet.
   ''' </summary>
   Public Sub ETEC_Activate_MAG_Spark()
       Trace.WriteLine("Activate MAG Spark")
       Form1.ToolStripStatusLabel2.Text = "Activate MAG Spark"

       start_diagnostics()

       Packet_Req("F417" & Form1.SEADOO_ECU_ID & "0104305707010000", 9)
       Dim in_string As String

       If real_time_bytes_waiting() > 9 Then 'includes 9 bytes of ID header
           in_string = MPI_Get(10, True)
       End If

       For i As Integer = 1 To 2000000

           Application.DoEvents()

       Next


       Packet_Req("F417" & Form1.SEADOO_ECU_ID & "0104305707000000", 9)

       If real_time_bytes_waiting() > 9 Then 'includes 9 bytes of ID header
           in_string = MPI_Get(10, True)
       End If

       stop_diagnostics()
   End Sub

   ''' <summary>
   ''' Same on, wait, off flow, using unit 56 with selector 02.
   ''' </summary>
   Public Sub ETEC_Activate_PTO_Injector()
       Trace.WriteLine("Activate PTO Injector")
       Form1.ToolStripStatusLabel2.Text = "Activate PTO Injector"

       start_diagnostics()


       Packet_Req("F417" & Form1.SEADOO_ECU_ID & "0104305607020000", 9)
       Dim in_string As String

       If real_time_bytes_waiting() > 9 Then 'includes 9 bytes of ID header
           in_string = MPI_Get(10, True)
       End If

       For i As Integer = 1 To 2000000

           Application.DoEvents()

       Next


       Packet_Req("F417" & Form1.SEADOO_ECU_ID & "0104305607000000", 9)

       If real_time_bytes_waiting() > 9 Then 'includes 9 bytes of ID header
           in_string = MPI_Get(10, True)
       End If

       stop_diagnostics()
   End Sub

   ''' <summary>
   ''' Same flow as the PTO injector test, with selector 01.
   ''' </summary>
   Public Sub ETEC_Activate_MAG_Injector()
       Trace.WriteLine("Activate MAG Injector")
       Form1.ToolStripStatusLabel2.Text = "Activate MAG Injector"

       start_diagnostics()


       Packet_Req("F417" & Form1.SEADOO_ECU_ID & "0104305607010000", 9)
       Dim in_string As String

       If real_time_bytes_waiting() > 9 Then 'includes 9 bytes of ID header
           in_string = MPI_Get(10, True)
       End If

       For i As Integer = 1 To 2000000

           Application.DoEvents()

       Next

       Packet_Req("F417" & Form1.SEADOO_ECU_ID & "0104305607000000", 9)

       If real_time_bytes_waiting() > 9 Then 'includes 9 bytes of ID header
           in_string = MPI_Get(10, True)
       End If

       stop_diagnostics()
   End Sub

   ''' <summary>
   ''' Same on, wait, off flow, using unit 55 with selector 01.
   ''' </summary>
   Public Sub ETEC_Activate_RAVE_Solenoid()
       Trace.WriteLine("Activate RAVE Solenoid")
       Form1.ToolStripStatusLabel2.Text = "Activate RAVE Solenoid"

       start_diagnostics()


       Packet_Req("F417" & Form1.SEADOO_ECU_ID & "0104305507010000", 9)
       Dim in_string As String

       If real_time_bytes_waiting() > 9 Then 'includes 9 bytes of ID header
           in_string = MPI_Get(10, True)
       End If

       For i As Integer = 1 To 2000000

           Application.DoEvents()

       Next

       Packet_Req("F417" & Form1.SEADOO_ECU_ID & "0104305507000000", 9)

       If real_time_bytes_waiting() > 9 Then 'includes 9 bytes of ID header
           in_string = MPI_Get(10, True)
       End If

       stop_diagnostics()
   End Sub

   ''' <summary>
   ''' Same on, wait, off flow, using unit 52 with selector 01.
   ''' </summary>
   Public Sub ETEC_Activate_Battery_Relay()
       Trace.WriteLine("Activate Battery Relay")
       Form1.ToolStripStatusLabel2.Text = "Activate Battery Relay"

       start_diagnostics()


       Packet_Req("F417" & Form1.SEADOO_ECU_ID & "0104305207010000", 9)
       Dim in_string As String

       If real_time_bytes_waiting() > 9 Then 'includes 9 bytes of ID header
           in_string = MPI_Get(10, True)
       End If

       For i As Integer = 1 To 2000000

           Application.DoEvents()

       Next

       Packet_Req("F417" & Form1.SEADOO_ECU_ID & "0104305207000000", 9)

       If real_time_bytes_waiting() > 9 Then 'includes 9 bytes of ID header
           in_string = MPI_Get(10, True)
       End If

       stop_diagnostics()
   End Sub

   ''' <summary>
   ''' Unlike the other ETEC tests, this one sends a single packet whose selector is already 00. It
   ''' does not call start_diagnostics or stop_diagnostics and has no delay or second packet.
   ''' </summary>
   Public Sub ETEC_Activate_Fuel_Pump_Enable()
       Trace.WriteLine("Activate Fuel Pump Enable")
       Form1.ToolStripStatusLabel2.Text = "Activate Fuel Pump Enable"

       Packet_Req("F417" & Form1.SEADOO_ECU_ID & "0104304307000000", 9)

       Dim in_string As String

       ' Any reply of more than 9 units is read and discarded, so nothing is reported back to the
       ' user.
       If real_time_bytes_waiting() > 9 Then 'includes 9 bytes of ID header
           in_string = MPI_Get(10, True)
       End If


   End Sub

#End Region

End Class
