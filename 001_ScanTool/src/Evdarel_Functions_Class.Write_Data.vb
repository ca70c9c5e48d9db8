' Pushes edited vehicle data back to the connected module, taking one of three paths chosen by the
' upper-cased Form1.mpem_type. For DESS and DI, it optionally checks the VIN, then streams the
' 256-byte Form1.MPEM image with MPI_Send and issues a save command. It then reads the module back
' into Form1.MPEM_Verify and reports the result of mpem_compare. For 250K and 500K, it instead
' runs each Can_Functions writer whose Form1 pending flag is set, clearing each flag after use.
' The data timer is stopped for the whole write and restarted at the end.
Partial Public Class Evdarel_Functions_Class

    Sub write_data()
        ' Reads and writes run over indexes 1 to 256, so index 0 is never used and the array is
        ' declared with upper bound 256, giving 257 slots.
        Dim mpem_vin(256) As Byte
        ' Stops the periodic data processing so it cannot fire during the exchanges below. Only
        ' the timer is switched back on at the end; monitor_processing stays False.
        Form1.monitor_processing = False
        Form1.Timer_Data_Proc.Enabled = False
        ' Starts True so that when the license check is skipped the write goes ahead. Any single
        ' differing VIN byte turns it False.
        Dim vin_match As Boolean = True
        ' mpem_type is upper-cased first, so "dess" or "500k" also match. A type matching no Case
        ' writes nothing, but the timer is still re-enabled after the Select.
        Select Case UCase(Form1.mpem_type)
            Case "DESS"
                ' Reads set Value to i + 1, reaching 257, so a maximum of 260 keeps every Value in
                ' range.
                Form1.ToolStripProgressBar1.Maximum = 260
                ' Only non-Unlimited licenses must prove the module matches the loaded image.
                ' Unlimited goes straight to the write with vin_match still True.
                If Form1.TextBox_License_Status.Text <> "Unlimited" Then
                    Form1.ToolStripStatusLabel2.Text = ml_string(643, "Reading Vehicle to make sure same one is connected")
                    Form1.Update()
                    Trace.WriteLine("Reading MPEM to make sure same one is connected")
                    MPI_Send("F2 01", False) 'Check if we can talk to the vehicle
                    Trace.WriteLine("SecurityCheck")
                    MPI_Send("F2 02", False) 'Read the dess data
                    ' Each MPI_Get(1, True) returns one byte as hex text, and the &h prefix lets
                    ' Val parse it. For example, "7F" becomes 127.
                    For i = 1 To 256
                        Form1.ToolStripProgressBar1.Value = i + 1
                        mpem_vin(i) = Val("&h" & MPI_Get(1, True))
                    Next
                    Trace.WriteLine("VIN read before write")
                    ' Bytes 134 to 153, 20 in all, are the VIN region compared below. A space
                    ' (ASCII 32) becomes 0 on both sides, so a VIN padded with spaces matches one
                    ' padded with zeros.
                    For i = 134 To 153
                        If mpem_vin(i) = 32 Then mpem_vin(i) = 0
                        Trace.WriteLine(mpem_vin(i).ToString)
                    Next
                    Trace.WriteLine("Vin to Write")
                    For i = 134 To 153
                        ' This changes Form1.MPEM itself, so any space in this range is later sent
                        ' to the module as 00.
                        If Form1.MPEM(i) = 32 Then Form1.MPEM(i) = 0
                        Trace.WriteLine(Form1.MPEM(i).ToString)
                    Next
                    ' Every one of the 20 pairs is checked, and a single mismatch is enough to
                    ' refuse the write.
                    If Form1.MPEM(134) <> mpem_vin(134) Then vin_match = False
                    If Form1.MPEM(135) <> mpem_vin(135) Then vin_match = False
                    If Form1.MPEM(136) <> mpem_vin(136) Then vin_match = False
                    If Form1.MPEM(137) <> mpem_vin(137) Then vin_match = False
                    If Form1.MPEM(138) <> mpem_vin(138) Then vin_match = False
                    If Form1.MPEM(139) <> mpem_vin(139) Then vin_match = False
                    If Form1.MPEM(140) <> mpem_vin(140) Then vin_match = False
                    If Form1.MPEM(141) <> mpem_vin(141) Then vin_match = False
                    If Form1.MPEM(142) <> mpem_vin(142) Then vin_match = False
                    If Form1.MPEM(143) <> mpem_vin(143) Then vin_match = False
                    If Form1.MPEM(144) <> mpem_vin(144) Then vin_match = False
                    If Form1.MPEM(145) <> mpem_vin(145) Then vin_match = False
                    If Form1.MPEM(146) <> mpem_vin(146) Then vin_match = False
                    If Form1.MPEM(147) <> mpem_vin(147) Then vin_match = False
                    If Form1.MPEM(148) <> mpem_vin(148) Then vin_match = False
                    If Form1.MPEM(149) <> mpem_vin(149) Then vin_match = False
                    If Form1.MPEM(150) <> mpem_vin(150) Then vin_match = False
                    If Form1.MPEM(151) <> mpem_vin(151) Then vin_match = False
                    If Form1.MPEM(152) <> mpem_vin(152) Then vin_match = False
                    If Form1.MPEM(153) <> mpem_vin(153) Then vin_match = False
                End If
                ' Reached either when all 20 VIN bytes matched or when the license skipped the
                ' check.
                If vin_match = True Then
                    Trace.WriteLine("Transfering data to mpem")
                    MPI_Send("F2 11", False)
                    ' Bytes are sent one at a time in index order 1 to 256, the same order in
                    ' which they were read.
                    For i = 1 To 256
                        Form1.ToolStripProgressBar1.Value = i
                        Form1.ToolStripStatusLabel2.Text = ml_string(645, "Transfering Data to the MPEM")
                        Form1.Update()
                        Dim temp As String
                        ' Hex returns one digit for values under 16, so those are padded to two.
                        ' For example, 10 gives "A" and is sent as "0A", while 200 gives "C8" and
                        ' is sent as is.
                        temp = Hex(Form1.MPEM(i)).ToString
                        If Len(temp) = 1 Then
                            MPI_Send("0" & temp, True)
                        Else
                            MPI_Send(temp, True)
                        End If
                    Next
                    Form1.ToolStripStatusLabel2.Text = ml_string(646, "Saving The Data in the MPEM")
                    Trace.WriteLine("Saving the MPEM Data")
                    Form1.Update()
                    MPI_Send("F2 12", False) 'save write
                    ' A fixed three-second pause separates the save command from the read-back
                    ' that follows.
                    Threading.Thread.Sleep(3000)
                    Form1.ToolStripStatusLabel2.Text = ml_string(647, "Verifying The Data was transfered correctly")
                    Form1.Update()
                    Form1.ToolStripProgressBar1.Value = 0
                    ' loading stays True through the read-back and comparison and is cleared once
                    ' the status text is set.
                    Form1.loading = True
                    Trace.WriteLine("Verifying-Sent Read Commands")
                    Trace.Flush()
                    ' The read-back repeats the F2 01 then F2 02 sequence used for the VIN check.
                    MPI_Send("F2 01", False)
                    Form1.ToolStripStatusLabel2.Text = ml_string(648, "Verifying-Reading Data")
                    Form1.ToolStripProgressBar1.Maximum = 260
                    Form1.ToolStripProgressBar1.Value = 1
                    Threading.Thread.Sleep(5)
                    Trace.WriteLine("Verifying-Transfering DESS Data")
                    Trace.Flush()
                    MPI_Send("F2 02", False)
                    ' The read-back goes into MPEM_Verify rather than MPEM, so the image just sent
                    ' stays intact for mpem_compare.
                    For i = 1 To 256
                        Form1.ToolStripProgressBar1.Value = i + 1
                        Form1.MPEM_Verify(i) = Val("&h" & MPI_Get(1, True))
                    Next
                    Form1.mpem_ecu_read = False
                    ' populate_display runs in either case, before the status text reports the
                    ' outcome of the comparison.
                    populate_display()
                    ' The Boolean from mpem_compare only selects the status text. Nothing is
                    ' resent on failure; the message asks the user to try again.
                    If mpem_compare() Then
                        Trace.WriteLine("Write Complete")
                        Trace.Flush()
                        Form1.ToolStripStatusLabel2.Text = ml_string(649, "Write Complete")
                        Form1.Update()
                    Else
                        Trace.WriteLine("Write Failed!")
                        Trace.Flush()
                        Form1.ToolStripStatusLabel2.Text = ml_string(650, "Write Failed - Try Again - Data in MPEM is not CORRECT!")
                        Form1.Update()
                    End If
                    Form1.loading = False
                Else
                    ' On a VIN mismatch nothing has been sent to the module, and only this message
                    ' is shown.
                    MsgBox(ml_string(651, "Vehicle was switched! Please connect back the original Vehicle"))
                End If
            ' DI follows the DESS sequence but opens with F2 34 and saves with F2 4B. After each
            ' of these, one reply is taken with MPI_Get before the next command is sent.
            Case "DI"
                Form1.ToolStripProgressBar1.Maximum = 260
                ' Same license gate and VIN check as the DESS path, including rewriting spaces in
                ' Form1.MPEM to 0.
                If Form1.TextBox_License_Status.Text <> "Unlimited" Then
                    Form1.ToolStripStatusLabel2.Text = ml_string(643, "Reading Vehicle to make sure same one is connected")
                    Form1.Update()
                    Trace.WriteLine("Reading MPEM to make sure same one is connected")
                    MPI_Send("F2 34", False)
                    Dim temp As String = MPI_Get(1, True)
                    Trace.WriteLine("SecurityCheck")
                    MPI_Send("F2 02", False)
                    For i = 1 To 256
                        Form1.ToolStripProgressBar1.Value = i + 1
                        mpem_vin(i) = Val("&h" & MPI_Get(1, True))
                    Next
                    Trace.WriteLine("VIN read before write")
                    For i = 134 To 153
                        If mpem_vin(i) = 32 Then mpem_vin(i) = 0
                        Trace.WriteLine(mpem_vin(i).ToString)
                    Next
                    Trace.WriteLine("Vin to Write")
                    For i = 134 To 153
                        If Form1.MPEM(i) = 32 Then Form1.MPEM(i) = 0
                        Trace.WriteLine(Form1.MPEM(i).ToString)
                    Next
                    If Form1.MPEM(134) <> mpem_vin(134) Then vin_match = False
                    If Form1.MPEM(135) <> mpem_vin(135) Then vin_match = False
                    If Form1.MPEM(136) <> mpem_vin(136) Then vin_match = False
                    If Form1.MPEM(137) <> mpem_vin(137) Then vin_match = False
                    If Form1.MPEM(138) <> mpem_vin(138) Then vin_match = False
                    If Form1.MPEM(139) <> mpem_vin(139) Then vin_match = False
                    If Form1.MPEM(140) <> mpem_vin(140) Then vin_match = False
                    If Form1.MPEM(141) <> mpem_vin(141) Then vin_match = False
                    If Form1.MPEM(142) <> mpem_vin(142) Then vin_match = False
                    If Form1.MPEM(143) <> mpem_vin(143) Then vin_match = False
                    If Form1.MPEM(144) <> mpem_vin(144) Then vin_match = False
                    If Form1.MPEM(145) <> mpem_vin(145) Then vin_match = False
                    If Form1.MPEM(146) <> mpem_vin(146) Then vin_match = False
                    If Form1.MPEM(147) <> mpem_vin(147) Then vin_match = False
                    If Form1.MPEM(148) <> mpem_vin(148) Then vin_match = False
                    If Form1.MPEM(149) <> mpem_vin(149) Then vin_match = False
                    If Form1.MPEM(150) <> mpem_vin(150) Then vin_match = False
                    If Form1.MPEM(151) <> mpem_vin(151) Then vin_match = False
                    If Form1.MPEM(152) <> mpem_vin(152) Then vin_match = False
                    If Form1.MPEM(153) <> mpem_vin(153) Then vin_match = False
                End If
                If vin_match = True Then
                    Trace.WriteLine("Transfering data to mpem")
                    MPI_Send("F2 11", False)
                    ' Same byte-by-byte transfer with two-digit hex padding as the DESS path.
                    For i = 1 To 256
                        Form1.ToolStripProgressBar1.Value = i
                        Form1.ToolStripStatusLabel2.Text = ml_string(645, "Transfering Data to the MPEM")
                        Form1.Update()
                        Dim temp As String
                        temp = Hex(Form1.MPEM(i)).ToString
                        If Len(temp) = 1 Then
                            MPI_Send("0" & temp, True)
                        Else
                            MPI_Send(temp, True)
                        End If
                    Next
                    Trace.WriteLine("Finished Transfering the data to the mpem")
                    Form1.ToolStripStatusLabel2.Text = ml_string(646, "Saving The Data in the MPEM")
                    Trace.WriteLine("Saving the MPEM Data")
                    Form1.Update()
                    ' The DI save command; its one reply is read before the three-second wait.
                    MPI_Send("F2 4B", False)
                    Dim temp2 As String = MPI_Get(1, True)
                    Threading.Thread.Sleep(3000)
                    Form1.ToolStripStatusLabel2.Text = ml_string(647, "Verifying The Data was transfered correctly")
                    Form1.Update()
                    Form1.ToolStripProgressBar1.Value = 0
                    Form1.loading = True
                    Trace.WriteLine("Verifying-Sent Read Commands")
                    Trace.Flush()
                    ' The read-back reopens with F2 34 and takes its reply, then F2 02 is followed
                    ' by the 256 data bytes.
                    MPI_Send("F2 34", False)
                    Dim temp3 As String = MPI_Get(1, True)
                    Form1.ToolStripStatusLabel2.Text = ml_string(648, "Verifying-Reading Data")
                    Form1.ToolStripProgressBar1.Maximum = 260
                    Form1.ToolStripProgressBar1.Value = 1
                    Threading.Thread.Sleep(5)
                    Trace.WriteLine("Verifying-Transfering DI Data")
                    Trace.WriteLine("Reading what we wrote")
                    Trace.Flush()
                    MPI_Send("F2 02", False)
                    'clear out the old data so we do not get mixed up data
                    clear_display()
                    For i = 1 To 256
                        Form1.ToolStripProgressBar1.Value = i + 1
                        ' Unlike the DESS path, the display was cleared before this read-back, and
                        ' populate_display fills it afterwards.
                        Form1.MPEM_Verify(i) = Val("&h" & MPI_Get(1, True))
                    Next
                    Trace.WriteLine("Finished reading back what we wrote")
                    Form1.mpem_ecu_read = False
                    populate_display()
                    If mpem_compare() Then
                        Trace.WriteLine("Write Complete")
                        Trace.Flush()
                        Form1.ToolStripStatusLabel2.Text = ml_string(649, "Write Complete")
                        Form1.Update()
                    Else
                        Trace.WriteLine("Write Failed!")
                        Trace.Flush()
                        Form1.ToolStripStatusLabel2.Text = ml_string(650, "Write Failed - Try Again - Data in MPEM is not CORRECT!")
                        Form1.Update()
                    End If
                    Form1.loading = False
                Else
                    MsgBox(ml_string(651, "Vehicle was switched! Please connect back the original Vehicle"))
                End If
            ' CAN modules are written field by field rather than as one image. Each pending flag
            ' set in Form1 triggers its own writer.
            Case "250K", "500K"
                Trace.WriteLine("*** Writing " & Form1.mpem_type.ToString & " data  ***")
                ' unlock_710_ecu is called with &H19 before any write command is sent.
                Dim login_value As String = (Form1.unlock_710_ecu(&H19)).ToString
                ' Only 500K sends FEE7 here and FEE8 after the writes, bracketing them. 250K has
                ' no closing command and ends with the key-off message instead.
                If UCase(Form1.mpem_type) = "500K" Then
                    MPI_Send("FEE7", False)
                End If
                ' Each block runs only when its flag is set and clears the flag afterwards, so a
                ' later call writes only newly flagged fields. Blocks always run in this fixed
                ' order.
                If Form1.CAN_NTW_Ignition_Offset Then
                    Trace.WriteLine("Writing Ignition Offset")
                    Form1.ToolStripStatusLabel2.Text = ml_string(652, "Writing Ignition Offset")
                    Can_Functions.Write_Ignition_Offset()
                    Form1.CAN_NTW_Ignition_Offset = False
                End If
                If Form1.CAN_NTW_Last_Service_By Then
                    Trace.WriteLine("Writing Last Service By")
                    Form1.ToolStripStatusLabel2.Text = "Writing Last Service By"
                    ' When the ETEC option is installed, several fields use ETEC-specific writers;
                    ' otherwise the default writer runs.
                    If CAN_DCB_options.Has_Installed("ETEC") Then Can_Functions.ETEC_Write_Last_Service_By() Else Can_Functions.Write_Last_Service_By()
                    Form1.CAN_NTW_Last_Service_By = False
                End If
                If Form1.CAN_NTW_Vin Then
                    Trace.WriteLine("Writing Vin")
                    Form1.ToolStripStatusLabel2.Text = ml_string(654, "Writing Vin")
                    If CAN_DCB_options.Has_Installed("ETEC") Then Can_Functions.ETEC_Write_Vin() Else Can_Functions.Write_Vin()
                    Form1.CAN_NTW_Vin = False
                End If
                If Form1.CAN_NTW_ECM_Options Then
                    Trace.WriteLine("Writing ECM Options")
                    Form1.ToolStripStatusLabel2.Text = ml_string(655, "Writing ECM Options")
                    Can_Functions.CAN_Write_ECU_options()
                    Form1.CAN_NTW_ECM_Options = False
                End If
                ' ETEC options have a flag separate from CAN_NTW_ECM_Options, so either or both
                ' may be written in one pass.
                If Form1.ETEC_CAN_NTW_ECM_Options Then
                    Trace.WriteLine("Writing ETEC Options")
                    Form1.ToolStripStatusLabel2.Text = ml_string(655, "Writing ETEC Options")
                    Can_Functions.CAN_Write_ETEC_options()
                    Form1.ETEC_CAN_NTW_ECM_Options = False
                End If
                If Form1.CAN_NTW_Engine Then
                    Trace.WriteLine("Writing Engine Number")
                    Form1.ToolStripStatusLabel2.Text = ml_string(656, "Writing Engine Number")
                    ' POWERTEK is tested before ETEC, so a module reporting both uses
                    ' Write_Engine2.
                    If CAN_DCB_options.Has_Installed("POWERTEK") Then Can_Functions.Write_Engine2() Else If CAN_DCB_options.Has_Installed("ETEC") Then Can_Functions.ETEC_Write_Engine() Else Can_Functions.Write_Engine()
                    Form1.CAN_NTW_Engine = False
                End If
                If Form1.CAN_NTW_Model_Number Then
                    Trace.WriteLine("Writing Model Number")
                    Form1.ToolStripStatusLabel2.Text = ml_string(657, "Writing Model Number")
                    If CAN_DCB_options.Has_Installed("ETEC") Then Can_Functions.ETEC_Write_Model_Number() Else Can_Functions.Write_Model_Number()
                    Form1.CAN_NTW_Model_Number = False
                End If
                If Form1.CAN_NTW_Owner Then
                    Trace.WriteLine("Writing Owner Information")
                    Form1.ToolStripStatusLabel2.Text = ml_string(658, "Writing Owner Information")
                    If CAN_DCB_options.Has_Installed("ETEC") Then Can_Functions.ETEC_Write_Customer_Number() Else Can_Functions.Write_Owner()
                    Form1.CAN_NTW_Owner = False
                End If
                If Form1.CAN_NTW_Delivery_Date Then
                    Trace.WriteLine("Writing Delivery Date")
                    Form1.ToolStripStatusLabel2.Text = ml_string(659, "Writing Delivery Date")
                    If CAN_DCB_options.Has_Installed("ETEC") Then Can_Functions.ETEC_Write_Delivery_Date() Else Can_Functions.Write_Delivery_Date()
                    Form1.CAN_NTW_Delivery_Date = False
                End If
                If Form1.CAN_NTW_Last_Service_Date Then
                    Trace.WriteLine("Writing Last Service Date")
                    Form1.ToolStripStatusLabel2.Text = ml_string(660, "Writing Last Service Date")
                    If CAN_DCB_options.Has_Installed("ETEC") Then Can_Functions.ETEC_Write_Last_Service_Date() Else Can_Functions.Write_Last_Service_Date()
                    Form1.CAN_NTW_Last_Service_Date = False
                End If
                If Form1.CAN_NTW_Last_Service_Hours Then
                    Trace.WriteLine("Writing Last Service Hours")
                    Form1.ToolStripStatusLabel2.Text = ml_string(661, "Writing Last Service Hours")
                    If CAN_DCB_options.Has_Installed("ETEC") Then Can_Functions.ETEC_Write_Last_Service_Hours() Else Can_Functions.Write_Last_Service_Hours()
                    Form1.CAN_NTW_Last_Service_Hours = False
                End If
                ' The MPEM service hours flag is separate from CAN_NTW_Last_Service_Hours, and
                ' neither block depends on the other.
                If Form1.CAN_NTW_MPEM_Last_Service_Hours Then
                    Trace.WriteLine("Writing MPEM Last Service Hours")
                    Form1.ToolStripStatusLabel2.Text = ml_string(662, "Writing MPEM Last Service Hours")
                    Can_Functions.Write_MPEM_Last_Service_Hours()
                    Form1.CAN_NTW_MPEM_Last_Service_Hours = False
                End If
                If Form1.CAN_NTW_Keys Then
                    Trace.WriteLine("Writing Keys")
                    Form1.ToolStripStatusLabel2.Text = ml_string(663, "Writing Keys")
                    Can_Functions.CAN_Write_Keys()
                    Form1.CAN_NTW_Keys = False
                End If
                If Form1.CAN_NTW_MPEM_Options Then
                    Trace.WriteLine("Writing MPEM Options")
                    Form1.ToolStripStatusLabel2.Text = ml_string(664, "Writing MPEM Options")
                    Can_Functions.CAN_Write_MPEM_Options()
                    Form1.CAN_NTW_MPEM_Options = False
                End If
                If Form1.CAN_NTW_Cluster_Language_Setting Then
                    Trace.WriteLine("Cluster Language Setting")
                    Form1.ToolStripStatusLabel2.Text = ml_string(665, "Writing Cluster Language Setting")
                    Can_Functions.CAN_Write_Cluster_Language_Setting()
                    Form1.CAN_NTW_Cluster_Language_Setting = False
                End If
                If Form1.CAN_NTW_Cluster_Units_Setting Then
                    Trace.WriteLine("Writing Cluster Units Setting")
                    Form1.ToolStripStatusLabel2.Text = ml_string(666, "Writing Cluster Units Setting")
                    Can_Functions.CAN_Write_Cluster_Units_Setting()
                    Form1.CAN_NTW_Cluster_Units_Setting = False
                End If
                If Form1.CAN_NTW_Cluster_Compass_Pitch_Setting Then
                    Trace.WriteLine("Writing Cluster Compass Pitch Setting")
                    Form1.ToolStripStatusLabel2.Text = ml_string(667, "Writing Cluster Compass Pitch Setting")
                    Can_Functions.CAN_Write_Cluster_Compass_Pitch_Setting()
                    Form1.CAN_NTW_Cluster_Compass_Pitch_Setting = False
                End If
                If Form1.CAN_NTW_Cluster_Model_Year_Setting Then
                    Trace.WriteLine("Writing Cluster Model Year Setting")
                    Form1.ToolStripStatusLabel2.Text = ml_string(668, "Writing Cluster Model Year Setting")
                    Can_Functions.CAN_Write_MPEM_Cluster_Model_Year_Setting()
                    Form1.CAN_NTW_Cluster_Model_Year_Setting = False
                End If
                ' Trip counters and supercharger hours are cleared with direct MPI_Send commands
                ' instead of Can_Functions writers.
                If Form1.CAN_NTC_Cluster_TripDist1 Then
                    Trace.WriteLine("Clearing Cluster Trip Distance 1")
                    Form1.ToolStripStatusLabel2.Text = ml_string(669, "Clearing Cluster Trip Distance 1")
                    MPI_Send("FD50", False)
                    Form1.CAN_NTC_Cluster_TripDist1 = False
                End If
                If Form1.CAN_NTC_Cluster_TripDist2 Then
                    Trace.WriteLine("Clearing Cluster Trip Distance 2")
                    Form1.ToolStripStatusLabel2.Text = ml_string(670, "Clearing Cluster Trip Distance 2")
                    MPI_Send("FD52", False)
                    Form1.CAN_NTC_Cluster_TripDist2 = False
                End If
                If Form1.CAN_NTC_Cluster_TripHours Then
                    Trace.WriteLine("Clearing Cluster Trip Hours")
                    Form1.ToolStripStatusLabel2.Text = ml_string(671, "Clearing Cluster Trip Hours")
                    MPI_Send("FD53", False)
                    Form1.CAN_NTC_Cluster_TripHours = False
                End If
                If Form1.CAN_NTC_Cluster_Super_Charger Then
                    ' The reset command depends on whether the cluster options list the new-style
                    ' reset, and both branches clear the flag.
                    If CAN_DCB_Cluster_Options.Has_Installed("NEW STYLE SUPER CHARGER RESET") Then
                        Trace.WriteLine("Clearing Super Charger Hours - New Style")
                        Form1.ToolStripStatusLabel2.Text = ml_string(672, "Clearing Super Charger Hours - New Style")
                        MPI_Send("FEE0", False)
                        Form1.CAN_NTC_Cluster_Super_Charger = False
                    Else
                        Trace.WriteLine("Clearing Super Charger Hours")
                        Form1.ToolStripStatusLabel2.Text = ml_string(673, "Clearing Super Charger Hours")
                        MPI_Send("FB24 F82C FB24", False)
                        Form1.CAN_NTC_Cluster_Super_Charger = False
                    End If
                End If
                ' 500K closes the bracket with FEE8 at once. 250K instead shows a message box that
                ' blocks until OK, telling the user to remove the key so the data is saved.
                If UCase(Form1.mpem_type) = "500K" Then
                    MPI_Send("FEE8", False)
                Else
                    MsgBox(ml_string(551, "To complete the write you must remove the key from the Vehicle and wait about 30 seconds. You will see the green Vehicle connection light go out. After this your information is saved. If you wrote something you would not like to write, disconnect the battery before removing the key.") & vbNewLine & ml_string(552, "Special Note: 2007 and up models you need to remove the key, insert the key, remove the key and wait for the light to go out") & vbNewLine & ml_string(553, "To continue press the okay button and then remove the key..."), MsgBoxStyle.Information)
                End If

                ' This status is set without checking any individual writer's result.
                Form1.ToolStripStatusLabel2.Text = "Completed Writing Data"
                Trace.WriteLine(ml_string(674, "*** Finished Writing 250K data  ***"))
        End Select
        ' Reached for every mpem_type, including a failed VIN check and a type that matched no
        ' Case.
        Form1.Timer_Data_Proc.Enabled = True
    End Sub

End Class
