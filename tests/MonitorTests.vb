' Sea-Doo / Ski-Doo live monitor (Form1.BRP_Monitor.vb on Timer_Data_Proc), run from the program's start
' behind the licence check on the *-monitor scenarios, whose live values change between polls.
Public Class MonitorTests

    ' Selects the tab and presses the monitor button named.
    Private Shared Sub Press(ByVal form As ScanTool.Form1, ByVal tab As String, ByVal button As String)
        ' The tab is selected before the click because each tick polls the tab that is shown.
        ScanToolHost.OnUi(Sub()
                              form.Main.SelectedTab = form.Main.TabPages(tab)
                              ' Find searches nested controls too and only the first match is
                              ' clicked; a name that is not found makes the (0) index throw
                              ' IndexOutOfRangeException.
                              CType(form.Main.TabPages(tab).Controls.Find(button, True)(0), Button).PerformClick()
                          End Sub)
    End Sub

    ' A gauge host's needle (the first pointer of its scale) and seven-segment readout.
    Private Shared Function Needle(ByVal host As NextUI.BaseUI.BaseUI) As Double
        ' The frames are flattened into their scales and cast to Object, so Pointer(0).Value is
        ' bound late at run time; only the first scale found is read.
        Return host.Frame.SelectMany(Function(f) f.ScaleCollection).Cast(Of Object).First().Pointer(0).Value
    End Function

    Private Shared Function Readout(ByVal host As NextUI.BaseUI.BaseUI) As String
        ' Only the first numerical frame is read; a host without one makes First throw
        ' InvalidOperationException.
        Return host.Frame.OfType(Of NextUI.Frame.NumericalFrame).First().Indicator.DisplayValue
    End Function

    Private Shared Function Captions(ByVal form As ScanTool.Form1) As String
        ' Distinct collapses the six captions, so a single caption shows that all buttons agree,
        ' as with "Stop Monitor"; any mismatch shows as two comma-separated texts.
        Return String.Join(",", {form.Button_Monitor, form.Button_Monitor_LED, form.Button_Monitor_iBR, form.Button_Monitor_iS,
                                 form.Button_TPS_Monitor, form.Button_TPS_Monitor_ETEC}.Select(Function(b) b.Text).Distinct())
    End Function

    ' Any of the six buttons starts and stops it; while on, each tick polls the tab shown. The
    ' gauges show only while it runs.
    <Fact>
    Public Sub Any_monitor_button_starts_and_stops_the_polls_of_the_tab_shown()
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("can250k-monitor.scenario")
        ' A lambda, so each call recounts the visible gauge hosts on the Monitor tab at that
        ' moment.
        Dim gauges = Function() form.Monitor.Controls.OfType(Of NextUI.BaseUI.BaseUI).Count(Function(g) g.Visible)
        ScanToolHost.OnUi(Sub() form.Main.SelectedTab = form.Monitor)
        Assert.Equal(0, ScanToolHost.OnUi(gauges))
        Press(form, "Monitor", "Button_Monitor")
        ' Data_RPM_Gauge reaching 3200 is what marks the second poll in this scenario, so at least
        ' two polls have run before the checks.
        ScanToolHost.WaitUntil(Function() form.Data_RPM_Gauge = 3200, "the second RPM poll")
        ScanToolHost.OnUi(Sub()
                              Assert.Equal("Stop Monitor", Captions(form))
                              ' With the Monitor tab shown, no F6 05 has been sent, so the ticks
                              ' send only what the shown tab needs.
                              Assert.Equal(0, ScanToolHost.Sent("F6 05"))
                          End Sub)
        ' The monitor is already running, so pressing the button on another tab stops it; all six
        ' buttons toggle one shared state.
        Press(form, "Indicators", "Button_Monitor_LED")
        ' The F6 07 count is taken right after stopping, as the baseline that must not grow while
        ' the monitor is off.
        Dim rpm As Integer = ScanToolHost.Sent("F6 07")
        ScanToolHost.OnUi(Sub()
                              Assert.Equal("Start Monitor", Captions(form))
                              Assert.False(form.Monitor_Enabled)
                              form.Main.SelectedTab = form.Monitor
                          End Sub)
        Assert.Equal(0, ScanToolHost.OnUi(gauges))
        ' The sleep gives the timer time to tick if it were still running; neither request count
        ' moves while stopped.
        Threading.Thread.Sleep(600)
        Assert.Equal({rpm, 0}, {ScanToolHost.Sent("F6 07"), ScanToolHost.Sent("F6 05")})
        ' A second press on the same button starts the monitor again, this time polling the
        ' Indicators tab.
        Press(form, "Indicators", "Button_Monitor_LED")
        ScanToolHost.WaitUntil(Function() form.LED_ECU_TOPS.Checked, "the second lamp poll")
        ' The Indicators polls send no F6 07, so its count stays where the monitor stopped.
        Assert.Equal(rpm, ScanToolHost.Sent("F6 07"))
    End Sub

    ' Each poll's value reaches its gauge, converted from the metric reading unless Metric is set;
    ' only the gauges the ECM's options name are shown.
    <Theory>
    <InlineData(False, "104", "68", "122", "18.6")>
    <InlineData(True, "40", "20", "50", "128")>
    Public Sub The_gauges_show_each_poll_in_the_units_chosen(ByVal metric As Boolean, ByVal engine As String, ByVal intake As String, ByVal exhaust As String, ByVal pressure As String)
        ' Nothing leaves the default units, under which the readouts are converted from the metric
        ' values: 40 °C shows 104, 20 °C shows 68, 50 °C shows 122, 128 KPA shows 18.6 PSI.
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("can250k-monitor.scenario", If(metric, "Metric", Nothing))
        Press(form, "Monitor", "Button_Monitor")
        ScanToolHost.WaitUntil(Function() form.Data_RPM_Gauge = 3200, "the second poll")
        ScanToolHost.OnUi(Sub()
                              ' Visible hosts are listed in control order; gauges the ECM options
                              ' do not name stay hidden and so are absent from the list.
                              Assert.Equal("Base_RPM Base_TPS_Gauge Base_Intake_Pressure_Gauge Base_Engine_Temp_Gauge Base_Intake_Temp_Gauge Base_Exhaust_Temp_Gauge Base_Battery_Voltage",
                                           String.Join(" ", form.Monitor.Controls.OfType(Of NextUI.BaseUI.BaseUI).Where(Function(g) g.Visible).Select(Function(g) g.Name)))
                              ' The RPM needle sits at 32 for 3200 rpm, a scale in hundreds, while
                              ' the battery needle takes the reading unchanged.
                              Assert.Equal({32.0, 12.544}, {Needle(form.Base_RPM), Needle(form.Base_Battery_Voltage)})
                              ' Readouts keep the value's full precision, 12.544 and not a rounded
                              ' 12.5.
                              Assert.Equal({"3200", "20.16", "12.544"}, {Readout(form.Base_RPM), Readout(form.Base_TPS_Gauge), Readout(form.Base_Battery_Voltage)})
                              Assert.Equal({engine, intake, exhaust, pressure}, {Readout(form.Base_Engine_Temp_Gauge), Readout(form.Base_Intake_Temp_Gauge), Readout(form.Base_Exhaust_Temp_Gauge), Readout(form.Base_Intake_Pressure_Gauge)})
                              ' The engine temperature needle takes the same converted number as
                              ' its readout, in either unit.
                              Assert.Equal(CDbl(engine), Needle(form.Base_Engine_Temp_Gauge))
                          End Sub)
    End Sub

    ' The ECM's flag bytes set the lamps its options show; the DESS status shows one state.
    <Fact>
    Public Sub The_lamps_and_the_DESS_status_follow_each_poll()
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("lynx-monitor.scenario")
        Press(form, "Indicators", "Button_Monitor_LED")
        ' The DESS text changing to De-Activated marks the second poll, since the value differs
        ' between polls.
        ScanToolHost.WaitUntil(Function() form.Monitor_DESS_Status.Text = "DESS Status = De-Activated", "the second poll")
        ScanToolHost.OnUi(Sub()
                              ' The expected pattern ties each lamp to the flag data of the second
                              ' poll; the DESS switch and drowned lamps stay off.
                              Assert.Equal({True, True, False, True, True, False}, {form.LED_ECU_Idle_Speed.Checked, form.LED_ECU_TOPS.Checked, form.LED_ECU_Drowned.Checked,
                                                                                  form.LED_ECU_Reverse.Checked, form.LED_ECU_Low_Oil.Checked, form.LED_ECU_DESS_Switch.Checked})
                              Assert.True(form.Monitor_DESS_Status.Visible)
                              ' GreenYellow is the colour the De-Activated state takes.
                              Assert.Equal(Drawing.Color.GreenYellow, form.Monitor_DESS_Status.ForeColor)
                          End Sub)
        ' No F6 14 request goes out while the Indicators tab is polled in this scenario.
        Assert.Equal(0, ScanToolHost.Sent("F6 14"))
    End Sub

    ' The throttle readouts of the ECM settings tabs, TPS group or ETEC group.
    <Theory>
    <InlineData("can250k-monitor.scenario", "CAN_ECU_Settings", "Button_TPS_Monitor", "Label_CAN_TPS=Throttle Opening: 20.16")>
    <InlineData("etec-monitor.scenario", "e_settings", "Button_TPS_Monitor_ETEC", "Label_CAN_TPS_ETEC=Throttle Opening: 56.2|Label_CAN_VLT_ETEC=Throttle Voltage: 4.06")>
    Public Sub The_throttle_readouts_follow_each_poll(ByVal scenario As String, ByVal tab As String, ByVal button As String, ByVal labels As String)
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle(scenario)
        Press(form, tab, button)
        ' Each entry is split at "=" into a control name and its expected text, and the wait ends
        ' only once every label matches at the same time.
        ScanToolHost.WaitUntil(Function() labels.Split("|"c).All(Function(l) form.Controls.Find(l.Split("="c)(0), True)(0).Text = l.Split("="c)(1)), "the second poll")
    End Sub

    ' The iBR / iS position while monitoring on its tab.
    <Theory>
    <InlineData("can500k-monitor.scenario", "Activate_iBR", "Button_Monitor_iBR", "TextBox_iBR_Position", "-45 %")>
    <InlineData("is-monitor.scenario", "Activate_iS", "Button_Monitor_iS", "TextBox_iS_Position", "75 %")>
    Public Sub The_iBR_or_iS_position_follows_each_poll(ByVal scenario As String, ByVal tab As String, ByVal button As String, ByVal box As String, ByVal position As String)
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle(scenario)
        Press(form, tab, button)
        ' Controls(box) looks only among the tab page's direct children, so the text box must sit
        ' directly on the tab.
        ScanToolHost.WaitUntil(Function() form.Main.TabPages(tab).Controls(box).Text = position, "the second poll")
    End Sub

    ' The iS, cluster frame, ETEC and POWERTEK requests and scalings, up to the gauge.
    <Theory>
    <InlineData("is-monitor.scenario", 1280, "Base_Speed", "80")>
    <InlineData("can500k-monitor.scenario", 3200, "Base_Speed", "80")>
    <InlineData("etec-monitor.scenario", 8000, "Base_Knock_Sensor", "155")>
    <InlineData("powertek-monitor.scenario", 7680, "Base_TPS_Gauge", "100")>
    Public Sub Each_ECM_and_cluster_variant_reaches_the_gauges(ByVal scenario As String, ByVal rpm As Integer, ByVal gauge As String, ByVal value As String)
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle(scenario)
        Press(form, "Monitor", "Button_Monitor")
        ' The same rpm argument ends the wait and then checks the RPM readout, so each scenario's
        ' second-poll RPM is distinct: 1280 for iS, 7680 for POWERTEK.
        ScanToolHost.WaitUntil(Function() form.Data_RPM_Gauge = rpm, "the second poll")
        ScanToolHost.OnUi(Sub()
                              Assert.Equal(rpm.ToString, Readout(form.Base_RPM))
                              ' Controls(gauge) returns Nothing for a name not on the Monitor tab,
                              ' which would then fail at host.Visible.
                              Dim host As NextUI.BaseUI.BaseUI = form.Monitor.Controls(gauge)
                              Assert.True(host.Visible)
                              Assert.Equal(value, Readout(host))
                          End Sub)
    End Sub

    ' A tick while a poll is still running does nothing; timer_hold pauses the polls until
    ' timer_restart.
    <Fact>
    Public Sub Polls_never_overlap_and_pause_while_the_timers_are_held()
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("can250k-monitor.scenario")
        Press(form, "Monitor", "Button_Monitor")
        ' At least one F6 07 shows the polling loop has started before the flag is forced.
        ScanToolHost.WaitUntil(Function() ScanToolHost.Sent("F6 07") >= 1, "the first poll")
        ' A separate instance is created on the UI side; its timer_hold and timer_restart still
        ' govern this form's polling, as the counts below show.
        Dim functions As ScanTool.Evdarel_Functions_Class = ScanToolHost.OnUi(Function() New ScanTool.Evdarel_Functions_Class)
        ' Forcing monitor_processing to True makes every tick see a poll in progress, so each tick
        ' returns without polling.
        ScanToolHost.OnUi(Sub() form.monitor_processing = True)
        Dim n As Integer = ScanToolHost.Sent("F6 07")
        Threading.Thread.Sleep(600)
        ' An unchanged count after 600 ms shows that ticks skip while the flag is set.
        Assert.Equal(n, ScanToolHost.Sent("F6 07"))
        ScanToolHost.OnUi(AddressOf functions.timer_hold)
        Threading.Thread.Sleep(600)
        ' While held, the count still does not move.
        Assert.Equal(n, ScanToolHost.Sent("F6 07"))
        ScanToolHost.OnUi(Sub()
                              ' The hold has cleared monitor_processing, so once the timers
                              ' restart the ticks poll again.
                              Assert.False(form.monitor_processing)
                              functions.timer_restart()
                          End Sub)
        ' Polling resumes only after timer_restart; the hold alone kept the count at n even with
        ' the flag cleared.
        ScanToolHost.WaitUntil(Function() ScanToolHost.Sent("F6 07") > n, "the polls to resume")
    End Sub

End Class
