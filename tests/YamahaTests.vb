' Yamaha vehicles from the brand choice on: detection, display, faults, history, live data, tests.
Public Class YamahaTests

    ''' <summary>
    ''' StartPwc launches the PWC scenario through the Yamaha brand button after rewriting the
    ''' scenario's reply to request "D0 01" from "10 00" to the given config; the default of "10 00"
    ''' leaves the scenario as it is. It then blocks until the engine hours box reads "123", so
    ''' every caller gets a form whose Yamaha display is already filled in.
    ''' </summary>
    Private Shared Function StartPwc(Optional ByVal config As String = "10 00") As ScanTool.Form1
        Dim form As ScanTool.Form1 = ScanToolHost.StartProgram("yamaha_pwc.scenario", "Btn_Yamaha", Sub() ScanToolHost.EditScenario("D0 01 -> 10 00", "D0 01 -> " & config))
        ' The hours text marks the display as ready, and any assertion made before it appears
        ' could race the form's own filling of the display.
        ScanToolHost.WaitUntil(Function() form.TextBox_Yamha_Engine_Hours.Text = "123", "the Yamaha display")
        Return form
    End Function

    <Fact>
    Public Sub Detection_reads_the_ECU_once_and_returns_to_the_first_run_tabs_while_it_is_away()
        ' The outboard scenario starts without edits, so its own replies decide which tabs and
        ' values appear.
        Dim form As ScanTool.Form1 = ScanToolHost.StartProgram("yamaha_outboard.scenario", "Btn_Yamaha")
        ' The tabs are compared as one space-separated string, so both the set of tabs and their
        ' order must match exactly.
        Const shown As String = "VinUsed About Yamaha Faults Monitor_Yamaha Yamaha_Indicators Activate_Y History5 Config Report_Config"
        ScanToolHost.WaitUntil(Function() ScanToolHost.Tabs(form) = shown, "the Yamaha tabs")
        ScanToolHost.OnUi(Sub()
                              Assert.Equal("0000", form.m_Diagnosis_Code_Bytes)
                              Assert.Equal("6AW01234", form.Textbox_Yamaha_ECU_Serial_Number.Text)
                              Assert.Equal("500", form.TextBox_Yamha_Engine_Hours.Text)
                              ' Assert.Same compares references, so the status button must hold
                              ' the form's connected image object itself.
                              Assert.Same(form.Vehicle_Connected_Image, form.ToolStripSplitButton2.Image)
                          End Sub)
        ' Both conditions must hold in the same poll: only the four tabs kept without a vehicle
        ' remain, and the status image is the disconnected one.
        ScanToolHost.WaitUntil(Function() ScanToolHost.Tabs(form) = "VinUsed About Config Report_Config" AndAlso form.ToolStripSplitButton2.Image Is form.Vehicle_Disconnected_Image, "the vehicle to be gone")
        ScanToolHost.WaitUntil(Function() ScanToolHost.Tabs(form) = shown, "the vehicle to be found again")
        ' Across the first detection, the loss and the second detection, "D0 03" goes out exactly
        ' twice, which matches one ECU read per detection.
        Assert.Equal(2, ScanToolHost.Sent("D0 03"))
    End Sub

    <Fact>
    Public Sub Display_shows_serial_hours_and_what_the_options_allow()
        Dim form As ScanTool.Form1 = StartPwc()
        ScanToolHost.OnUi(Sub()
                              Assert.Equal("5B1A1234", form.Textbox_Yamaha_ECU_Serial_Number.Text)
                              ' The tab is selected before the visibility checks, because controls
                              ' on a page that is not shown report Visible as False.
                              form.Main.SelectedTab = form.Monitor_Yamaha
                              Assert.True(form.Txtb_Intake_Pressure.Visible)
                              Assert.False(form.Txtb_Water_Temperature.Visible)
                              Assert.True(form.Button_Monitor.Visible)
                              form.Main.SelectedTab = form.Activate_Y
                              Assert.True(form.Btn_Drop_Cylinder_4.Visible And form.Btn_Activate_Igntion_coils_2_and_3.Visible)
                              Assert.False(form.Btn_Drop_Cylinder_5.Visible Or form.Btn_Activate_Igntion_coil_1.Visible)
                          End Sub)
    End Sub

    <Fact>
    Public Sub Faults_are_read_as_codes_and_cleared_with_the_options_request()
        Dim form As ScanTool.Form1 = StartPwc()
        ScanToolHost.OnUi(Sub()
                              Dim ecu As TreeNode = form.Faults_TreeView1.Nodes("ECU")
                              ' Active codes come from the ECU node's "Active" child in tree
                              ' order, and "Occurred" also lists 51, so the two lists are filled
                              ' separately.
                              Assert.Equal({"12", "46"}, ecu.Nodes("Active").Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
                              Assert.Equal({"12", "46", "51"}, ecu.Nodes("Occurred").Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
                              form.Main.SelectedTab = form.Faults
                              form.Button_Clear_Faults.PerformClick()
                              ' Clearing leaves the whole tree empty, not just the ECU node, and
                              ' the send count below is checked only after the UI work has
                              ' finished.
                              Assert.Empty(form.Faults_TreeView1.Nodes)
                          End Sub)
        Assert.Equal(1, ScanToolHost.Sent("D0 09"))
    End Sub

    <Fact>
    Public Sub History_shows_engine_hours_by_RPM_band()
        Dim form As ScanTool.Form1 = StartPwc()
        ScanToolHost.OnUi(Sub()
                              Dim pts = form.Chart_RPMProfile.Series(0).Points
                              ' The chart has three bands, one per point, and their axis labels
                              ' must be in this order.
                              Assert.Equal({"0-2999", "3000-5999", "6000+"}, pts.Select(Function(p) p.AxisLabel).ToArray())
                              ' The chart stand-in keeps a column's value to itself.
                              Dim y = GetType(DataVisualization.Charting.DataPoint).GetField("YValue", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                              ' The values are read by reflection from the non-public YValue
                              ' field, in point order: 10, 20 and 5 hours for the three bands.
                              Assert.Equal({10.0, 20.0, 5.0}, pts.Select(Function(p) CDbl(y.GetValue(p))).ToArray())
                          End Sub)
    End Sub

    <Fact>
    Public Sub Monitor_button_on_the_Yamaha_monitor_tab_polls_the_readouts_and_switches()
        Dim form As ScanTool.Form1 = StartPwc()
        ScanToolHost.OnUi(Sub()
                              form.Main.SelectedTab = form.Monitor_Yamaha
                              ' The first click starts polling, and the wait below needs the RPM
                              ' readout to reach "1800", which the test treats as the second poll.
                              form.Button_Monitor.PerformClick()
                          End Sub)
        ScanToolHost.WaitUntil(Function() form.Txtb_Engine_RPM.Text = "1800", "the second poll")
        ScanToolHost.OnUi(Sub()
                              Assert.Equal("13.2", form.Txtb_Battery_Voltage.Text)
                              Assert.Equal("45.0", form.Txtb_Engine_Temp.Text)
                              Assert.True(form.Rdo_Slant_Detection_Switch.Checked)
                              Assert.False(form.Rdo_Engine_Stop_Lanyard_Switch.Checked)
                              ' A second click on the same button stops monitoring and restores
                              ' the button's label.
                              form.Button_Monitor.PerformClick()
                              Assert.False(form.Monitor_Enabled)
                              Assert.Equal("Start Monitor", form.Button_Monitor.Text)
                          End Sub)
    End Sub

    ' Config 1007 names injector 4's test by the request of the other tables; config 0005 is an
    ' outboard with paired coils and injectors and an ISC valve.
    <Theory>
    <InlineData("10 00", "D0 0B,D0 0C,D0 0D,D0 0E,D0 0F,D0 10,D0 11")>
    <InlineData("10 07", "D0 0B,D0 0C,D0 19,D0 20,D0 0D,D0 0E,D0 0F,D0 10,D0 11")>
    <InlineData("00 05", "D0 0B,D0 0C,D0 19,D0 0D,D0 0E,D0 0F,D0 11,D0 38")>
    Public Sub Output_test_buttons_send_their_options_requests(ByVal config As String, ByVal requests As String)
        Dim form As ScanTool.Form1 = StartPwc(config)
        ScanToolHost.OnUi(Sub()
                              form.Main.SelectedTab = form.Activate_Y
                              ' Every visible button on the page is clicked except those whose
                              ' names start with "Btn_Drop", so each expected list must name the
                              ' request of every output test shown for that config.
                              For Each b In form.Activate_Y.Controls.OfType(Of Button).Where(Function(x) x.Visible And Not x.Name.StartsWith("Btn_Drop"))
                                  b.PerformClick()
                              Next
                          End Sub)
        ' Each listed request must be sent exactly once, so two buttons sharing a request would
        ' fail, while the order of sends is not checked.
        For Each request In requests.Split(","c)
            Assert.Equal(1, ScanToolHost.Sent(request))
        Next
    End Sub

    <Fact>
    Public Sub Drop_cylinder_sends_its_request_and_shows_the_RPM_until_closed()
        Dim form As ScanTool.Form1 = StartPwc()
        ScanToolHost.OnUi(Sub()
                              form.Main.SelectedTab = form.Activate_Y
                              ' The click is posted with BeginInvoke, so OnUi returns without
                              ' waiting for the click's handler, and the test thread can then
                              ' watch and answer the dialog.
                              form.BeginInvoke(New MethodInvoker(AddressOf form.Btn_Drop_Cylinder_2.PerformClick))
                          End Sub)
        ' The dialog is looked up again on every call, so each check sees the forms that are open
        ' at that moment.
        Dim dialog = Function() Application.OpenForms.OfType(Of ScanTool.Dialog_Drop_Cylinder).FirstOrDefault()
        ScanToolHost.WaitUntil(Function() dialog() IsNot Nothing AndAlso dialog().TextBox1.Text = "1800", "the engine speed in the dialog")
        ScanToolHost.Answer("Dialog_Drop_Cylinder", DialogResult.OK)
        ScanToolHost.WaitUntil(Function() dialog() Is Nothing, "the dialog to close")
        ' The request "D0 14" is checked only after the dialog has closed, and it must have been
        ' sent once.
        Assert.Equal(1, ScanToolHost.Sent("D0 14"))
    End Sub

End Class
