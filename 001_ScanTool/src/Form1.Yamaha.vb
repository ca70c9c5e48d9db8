Option Strict Off
Option Explicit On

' Yamaha: vehicle detection, fault clearing, live data and output tests (requests in README).
Partial Public Class Form1

    ' Until a vehicle is read, each tick asks for an ECU's config (DETECT ECU AND READ CONFIG D001,
    ' which every YDCB table names) and reads the one that answers; then each tick only checks that
    ' the same config still answers.
    Private Sub Yamaha_Detection_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer_MPEM_ECU_Detection.Tick
        ' Other detection types return at once, so this handler only acts while Yamaha detection
        ' is selected.
        If Detection_Type <> "YAMAHA" Then Return
        ' The config is read on every tick, whether searching or connected; the second argument is
        ' a reply length in bytes, and the length checks and Mid calls in this file treat replies
        ' as two characters per byte.
        Dim config As String = yamaha_get("D001", 2)
        If MPEM_last_read_type = "YAMAHA" Then
            ' Any reply that differs from the stored config, an empty one included, is taken as
            ' the vehicle going away.
            If config <> m_Diagnosis_Code_Bytes Then Yamaha_Vehicle_Left()
            Return
        End If
        ' Fewer than 4 characters is less than the two bytes asked for, so nothing is stored and
        ' the next tick searches again.
        If Len(config) < 4 Then Return
        ' Stored first, because every connected tick compares its reply with this value.
        m_Diagnosis_Code_Bytes = config
        Trace.WriteLine("Yamaha ECU found, config " & config)
        Dim serial As String = yamaha_get(yamaha_request("READ ECU NUMBER"), 8)
        ' Cleared before the loop so the serial of an earlier vehicle is not left in front of the
        ' new one.
        Yamaha_ECU_Serial_Number = ""
        ' Each two-character pair becomes one character, so a 16-character reply gives an
        ' 8-character serial; with 17 characters k stops at 15 and the odd last one is dropped,
        ' and an empty reply leaves the serial empty.
        For k = 1 To Len(serial) - 1 Step 2
            Yamaha_ECU_Serial_Number &= Chr(yamaha_value(Mid(serial, k, 2)))
        Next
        Dim hours As String = yamaha_get(yamaha_request("READ TOTAL ENGINE HOURS"), 2)
        ' An empty reply leaves the hours blank instead of being passed to yamaha_value.
        Yamaha_ECU_Engine_Hours = If(hours = "", "", yamaha_value(hours).ToString)
        ' From the next tick on, this value sends the handler into the connected check instead of
        ' the search.
        MPEM_last_read_type = "YAMAHA"
        ToolStripSplitButton2.Image = Vehicle_Connected_Image
        functions.populate_display()
        ' Starts the data timer; its tick still polls only while Monitor_Enabled is set.
        Timer_Data_Proc.Enabled = True
    End Sub

    ''' <summary>
    ''' Reverses the connect steps: polling stops first so no monitor read runs after the ECU is
    ''' gone, the stored config is cleared, and FirstTimeRun sends the next detection tick back to
    ''' the search.
    ''' </summary>
    Private Sub Yamaha_Vehicle_Left()
        ' Logged before the config is cleared so the trace still names it.
        Trace.WriteLine("Yamaha ECU " & m_Diagnosis_Code_Bytes & " gone")
        Timer_Data_Proc.Enabled = False
        m_Diagnosis_Code_Bytes = ""
        MPEM_last_read_type = "FirstTimeRun"
        ToolStripSplitButton2.Image = Vehicle_Disconnected_Image
        functions.First_Run_Showtabs()
    End Sub

    ' Every CLEAR FAULTS request the options name, then the faults are read again.
    Public Sub Yamaha_Clear_Faults()
        Trace.WriteLine("Clearing Yamaha faults")
        ' Each request is sent with a reply length of 0 and its reply is ignored; the fault list
        ' read afterwards shows the result.
        For Each cmd In yamaha_requests("CLEAR FAULTS")
            yamaha_get(cmd, 0)
        Next
        yamaha_load_faults()
    End Sub

    Private Sub Yamaha_Clear_Faults_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Clear_Faults.Click
        If Detection_Type = "YAMAHA" Then Yamaha_Clear_Faults()
    End Sub

    ' Button_Monitor is designed on the BRP Monitor tab; it goes with whichever monitor tab is
    ' selected, below the left readouts on the Yamaha one and back to its place on the other.
    Private Monitor_Button_Home As Point

    ''' <summary>
    ''' A control has one parent, so adding Button_Monitor to another tab's Controls takes it off
    ''' the old one; the Parent tests keep a repeated selection from overwriting Monitor_Button_Home
    ''' with the Yamaha position.
    ''' </summary>
    Private Sub Monitor_Button_Tab(ByVal sender As Object, ByVal e As EventArgs) Handles Main.SelectedIndexChanged
        If Main.SelectedTab Is Monitor_Yamaha And Button_Monitor.Parent Is Monitor Then
            Monitor_Button_Home = Button_Monitor.Location
            Monitor_Yamaha.Controls.Add(Button_Monitor)
            ' Aligned with the intake temperature label, with a gap of two box heights below its
            ' text box: a box with Bottom 100 and Height 20 puts the button's top at 140.
            Button_Monitor.Location = New Point(Lbl_Intake_Temp.Left, Txtb_Intake_Temp.Bottom + 2 * Txtb_Intake_Temp.Height)
        ElseIf Main.SelectedTab Is Monitor And Button_Monitor.Parent Is Monitor_Yamaha Then
            Monitor.Controls.Add(Button_Monitor)
            Button_Monitor.Location = Monitor_Button_Home
        End If
    End Sub

    Private Sub Yamaha_Monitor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Monitor.Click
        If Detection_Type = "YAMAHA" Then m2_Can.monitor_switch()
    End Sub

    Private Sub Yamaha_Data_Proc_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer_Data_Proc.Tick
        ' monitor_processing keeps a tick from starting another poll while one is still running.
        If Detection_Type <> "YAMAHA" Or Not Monitor_Enabled Or monitor_processing Then Return
        monitor_processing = True
        Yamaha_Monitor()
        monitor_processing = False
    End Sub

    ' The ENGINE MONITOR reply holds every readout of the Monitor tab in its order (2 bytes each,
    ' in tenths, the engine speed in RPM), then a byte per indicator of the Indicators tab in its
    ' order, firing indicators last (0 = off); the options decide which of them are shown.
    Public Sub Yamaha_Monitor()
        ' Boxes are taken in the tab's Controls order, and that order decides which reply field
        ' fills which box, so adding, removing or reordering text boxes on Monitor_Yamaha changes
        ' the mapping.
        Dim boxes = Monitor_Yamaha.Controls.OfType(Of TextBox)().ToList()
        ' Indicator lamps come first and the firing group's lamps after them, matching the reply
        ' order.
        Dim lamps = Yamaha_Indicators.Controls.OfType(Of RadioButton)().Concat(GroupBox_Firing.Controls.OfType(Of RadioButton)()).ToList()
        ' Asks for 2 bytes per box and 1 per lamp: 10 boxes and 12 lamps give 10 * 2 + 12 = 32
        ' bytes.
        Dim data As String = yamaha_get(yamaha_request("ENGINE MONITOR"), boxes.Count * 2 + lamps.Count)
        For k = 0 To boxes.Count - 1
            ' Box k reads four characters starting at k * 4 + 1, so box 0 takes characters 1 to 4
            ' and box 1 takes 5 to 8.
            Dim v As Integer = yamaha_value(Mid(data, k * 4 + 1, 4))
            ' A value of 853 shows as 85.3 in a tenths box and as 853 in the RPM box.
            boxes(k).Text = If(boxes(k) Is Txtb_Engine_RPM, v.ToString, (v / 10).ToString("0.0"))
        Next
        For k = 0 To lamps.Count - 1
            ' Lamp fields follow all the box fields: with 10 boxes, lamp 0 reads characters 41 and
            ' 42 and lamp 1 reads 43 and 44.
            lamps(k).Checked = yamaha_value(Mid(data, boxes.Count * 4 + k * 2 + 1, 2)) <> 0
        Next
    End Sub

    ' Each Activate_Y button sends the request of the option that Yamaha_Populate_Display shows it
    ' for; a drop-cylinder request also opens the 20-second RPM dialog.
    Private Sub Yamaha_Test_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _
            Btn_Activate_Fuel_Injector_1.Click, Btn_Activate_Fuel_Injector_2.Click, Btn_Activate_Fuel_Injector_3.Click,
            Btn_Activate_Fuel_Injector_4.Click, Btn_Activate_Fuel_Injector_5.Click, Btn_Activate_Fuel_Injector_6.Click,
            Btn_Activate_Fuel_Injector_1_and_4.Click, Btn_Activate_Fuel_Injector_2_and_3.Click, Btn_Activate_Fuel_Injector_2_and_5.Click,
            Btn_Activate_Fuel_Injector_3_and_6.Click, Btn_Activate_Igntion_coil_1.Click, Btn_Activate_Igntion_coil_2.Click,
            Btn_Activate_Igntion_coil_3.Click, Btn_Activate_Igntion_coil_4.Click, Btn_Activate_Igntion_coil_5.Click,
            Btn_Activate_Igntion_coil_6.Click, Btn_Activate_Igntion_coils_1_and_4.Click, Btn_Activate_Igntion_coils_2_and_3.Click,
            Btn_Activate_Igntion_coils_2_and_5.Click, Btn_Activate_Igntion_coils_3_and_6.Click, Btn_Activate_Fuel_Pump.Click,
            Btn_Activate_YPVS.Click, Btn_Activate_Electric_Oil_Pump.Click, Btn_Activate_Idle_Bypass_Valve.Click,
            Btn_Activate_ISC_Valve.Click, Btn_Fully_Open_ISC_Valve.Click, Btn_Drop_Cylinder_1.Click, Btn_Drop_Cylinder_2.Click,
            Btn_Drop_Cylinder_3.Click, Btn_Drop_Cylinder_4.Click, Btn_Drop_Cylinder_1_2.Click, Btn_Drop_Cylinder_2_2.Click,
            Btn_Drop_Cylinder_3_2.Click, Btn_Drop_Cylinder_4_2.Click, Btn_Drop_Cylinder_5.Click, Btn_Drop_Cylinder_6.Click
        ' The button's Name, not its text, picks the option, so renaming a button changes what it
        ' sends.
        Dim opt As String = yamaha_test_option(CType(sender, Control).Name)
        Trace.WriteLine("Yamaha test: " & opt)
        ToolStripStatusLabel2.Text = opt
        ' The request code is the last four characters of the option, as "D00D" from "ACTIVATE
        ' INJECTOR 1 D00D"; every option yamaha_test_option returns ends in such a code.
        yamaha_get(opt.Substring(opt.Length - 4), 0)
        ' The dialog is modal and opens only after the request is sent, so the form waits until it
        ' is closed.
        If opt.StartsWith("DROP CYLINDER") Then
            Using d As New Dialog_Drop_Cylinder
                d.ShowDialog()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Removing Btn_Activate_ before Btn_ lets both naming styles reduce to one key:
    ''' Btn_Activate_YPVS gives YPVS and Btn_Drop_Cylinder_5 gives Drop_Cylinder_5. Paired tests
    ''' send the code of one single test, so injectors 1 &amp; 4 and injector 1 both send D00D.
    ''' </summary>
    Private Function yamaha_test_option(ByVal button As String) As String
        Select Case button.Replace("Btn_Activate_", "").Replace("Btn_", "")
            Case "Fuel_Injector_1" : Return "ACTIVATE INJECTOR 1 D00D"
            Case "Fuel_Injector_2" : Return "ACTIVATE INJECTOR 2 D00E"
            Case "Fuel_Injector_3" : Return "ACTIVATE INJECTOR 3 D00F"
            Case "Fuel_Injector_4" : Return "ACTIVATE INJECTOR 4 D010"
            Case "Fuel_Injector_5" : Return "ACTIVATE INJECTOR 5 D02D"
            Case "Fuel_Injector_6" : Return "ACTIVATE INJECTOR 6 D02E"
            Case "Fuel_Injector_1_and_4" : Return "ACTIVATE INJECTOR 1 & 4 D00D"
            Case "Fuel_Injector_2_and_3" : Return "ACTIVATE INJECTOR 2 & 3 D00E"
            Case "Fuel_Injector_2_and_5" : Return "ACTIVATE INJECTOR 2 & 5 D00E"
            Case "Fuel_Injector_3_and_6" : Return "ACTIVATE INJECTOR 3 & 6 D00F"
            Case "Igntion_coils_1_and_4" : Return "ACTIVATE IGNITION COILS 1 & 4 D00B"
            Case "Igntion_coils_2_and_3" : Return "ACTIVATE IGNITION COILS 2 & 3 D00C"
            Case "Igntion_coils_2_and_5" : Return "ACTIVATE IGNITION COILS 2 & 5 D00C"
            Case "Igntion_coils_3_and_6" : Return "ACTIVATE IGNITION COILS 3 & 6 D019"
            Case "Igntion_coil_1" : Return "ACTIVATE IGNITION COILS 1 D00B"
            Case "Igntion_coil_2" : Return "ACTIVATE IGNITION COILS 2 D00C"
            Case "Igntion_coil_3" : Return "ACTIVATE IGNITION COILS 3 D019"
            Case "Igntion_coil_4" : Return "ACTIVATE IGNITION COILS 4 D020"
            Case "Igntion_coil_5" : Return "ACTIVATE IGNITION COILS 5 D02B"
            Case "Igntion_coil_6" : Return "ACTIVATE IGNITION COILS 6 D02C"
            Case "Fuel_Pump" : Return "ACTIVATE FUEL PUMP D011"
            Case "YPVS" : Return "ACTIVATE YPVS D01A"
            Case "Electric_Oil_Pump" : Return "ACTIVATE ELECTRIC OIL PUMP D02F"
            Case "Idle_Bypass_Valve" : Return "ACTIVATE IDLE BYPASS VALVE MOTOR D012"
            Case "ISC_Valve" : Return "ACTIVATE ISC VALVE D038"
            Case "Fully_Open_ISC_Valve" : Return "FULLY OPEN ISC VALVE D039"
            Case "Drop_Cylinder_1" : Return "DROP CYLINDER 1 D013"
            Case "Drop_Cylinder_2" : Return "DROP CYLINDER 2 D014"
            Case "Drop_Cylinder_3" : Return "DROP CYLINDER 3 D015"
            Case "Drop_Cylinder_4" : Return "DROP CYLINDER 4 D016"
            Case "Drop_Cylinder_1_2" : Return "DROP CYLINDER 1 D030"
            Case "Drop_Cylinder_2_2" : Return "DROP CYLINDER 2 D031"
            Case "Drop_Cylinder_3_2" : Return "DROP CYLINDER 3 D032"
            Case "Drop_Cylinder_4_2" : Return "DROP CYLINDER 4 D033"
            Case "Drop_Cylinder_5" : Return "DROP CYLINDER 5 D034"
            ' Any name not matched above also lands here and sends the cylinder 6 drop request.
            Case Else : Return "DROP CYLINDER 6 D035" ' Btn_Drop_Cylinder_6
        End Select
    End Function

End Class
