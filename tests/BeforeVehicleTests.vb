' The jobs before the vehicle: interface detection, licence, brand choice, licence key, agreement,
' settings, beta mode, language, update and maintenance checks, trace. Paths that end the program
' run EvdaRel.exe as a process (ScanToolRun); the others run in this process (ScanToolHost).
Public Class BeforeVehicleTests

    ''' <summary>
    ''' Builds a path inside the config folder of the in-process program, so a test reads and writes
    ''' the same settings files the program loads at start; for example, Config("Language.txt")
    ''' gives &lt;Folder&gt;/config/Language.txt.
    ''' </summary>
    Private Shared Function Config(ByVal name As String) As String
        Return Path.Combine(ScanToolHost.Folder, "config", name)
    End Function

    ' Plugs the interface in after the start and waits until the hardware timer has read it; the
    ' brand dialog gets the response given.
    Private Shared Sub PlugIn(ByVal form As ScanTool.Form1, ByVal brand As Object)
        ' The response is registered before the scenario is switched on, so it is already waiting
        ' when detection reaches the brand dialog.
        ScanToolHost.Answer("Dialog_Select_Brand", brand)
        ScanToolHost.UseScenario("interface.scenario")
        ' Both conditions must hold. A non-empty chip_ID shows the read has finished, and the
        ' hardware timer must also be enabled, so callers assert against a settled form.
        ScanToolHost.WaitUntil(Function() form.chip_ID <> "" AndAlso form.Timer_Hardware_Detection.Enabled, "the interface read")
    End Sub

    <Fact>
    Public Sub Interface_plugged_in_is_opened_flashed_and_read_and_unplugging_returns_to_disconnected()
        ' Before any scenario is in use, the status button must show the disconnected image.
        Dim form As ScanTool.Form1 = ScanToolHost.StartProgram()
        ScanToolHost.OnUi(Sub() Assert.Same(form.USB_Disconnected_Image, form.ToolStripSplitButton1.Image))
        ' Cancelling the brand dialog leaves vehicle detection off, which is why its timer is
        ' expected to stay disabled below.
        PlugIn(form, DialogResult.Cancel)
        ScanToolHost.OnUi(Sub()
                              ' The serial and hardware version shown here are what
                              ' interface.scenario answers.
                              Assert.Equal("EV000601", form.Text_Hardware_Serial_Number.Text)
                              Assert.Equal("1", form.Hardware_Version)
                              Assert.Same(form.USB_Connected_Image, form.ToolStripSplitButton1.Image)
                              ' a blank interface: standard level, no credits, no brand to choose
                              Assert.Equal("Standard", form.TextBox_Priviledge_Level.Text)
                              Assert.Equal("0", form.TextBox_Vin_Limit.Text)
                              Assert.False(ScanTool.My.MyProject.Forms.Dialog_Select_Brand.Btn_SeaDoo_and_SkiDoo.Enabled)
                              Assert.False(ScanTool.My.MyProject.Forms.Dialog_Select_Brand.Btn_Yamaha.Enabled)
                              Assert.False(form.Timer_MPEM_ECU_Detection.Enabled)
                          End Sub)
        ' The journal records each exchange as "command -> reply". The checks below only look for
        ' substrings, so the order of entries is not tested.
        Dim journal As String = ScanToolHost.Journal()
        ' the blank flash is loaded, then the interface leaves its boot state
        Assert.Contains("F1 00 -> " & String.Join(" ", Enumerable.Repeat("FF", 64)), journal)
        Assert.Contains("F1 01 45 56 44 41 52 45 4C", journal)
        ' For this command the reply side of the journal entry is the literal "(none)".
        Assert.Contains("F1 98 -> (none)", journal)
        ' Passing Nothing takes the scenario away. The wait then expects chip_ID to be cleared and
        ' the disconnected image restored.
        ScanToolHost.UseScenario(Nothing)
        ScanToolHost.WaitUntil(Function() form.chip_ID = "" AndAlso form.ToolStripSplitButton1.Image Is form.USB_Disconnected_Image, "the disconnected state")
        ' After unplugging, the hardware timer is running, so a new interface can be picked up.
        ScanToolHost.OnUi(Sub() Assert.True(form.Timer_Hardware_Detection.Enabled))
    End Sub

    <Fact>
    Public Sub An_interface_answering_garbage_ends_the_program()
        ' The run is disposed at the end of the Using block, even when an assertion throws.
        Using run As New ScanToolRun()
            ' The scenario is plugged before Start, so it is in place for the program's first
            ' detection.
            run.Plug("garbage.scenario")
            Dim program As Process = run.Start()
            ' OK dismisses the message the program shows; AwaitExit then waits for the process to
            ' end.
            ProgramRun.Click("OK")
            ProgramRun.AwaitExit(program)
            ' The journal is kept by the separate process, so it is read back from a file named
            ' after the scenario in the run's folder.
            Assert.Contains("F1 99 -> 12", run.ReadFile("garbage.scenario.journal"))
        End Using
    End Sub

    <Fact>
    Public Sub Licence_read_shows_the_developer_level_credits_used_vins_and_approved_brands()
        Dim form As ScanTool.Form1 = ScanToolHost.StartProgram()
        ' The registers are set before plugging in, so the first licence read finds them. Their
        ' effect is checked only through the form's fields below.
        FTD2XX_NET.InterfaceStandIn.SetLicenceRegister(&H26, &H54)
        FTD2XX_NET.InterfaceStandIn.SetLicenceRegister(&H8, 5)
        FTD2XX_NET.InterfaceStandIn.SetLicenceRegister(&H10, 0)
        ' One stored VIN, which is why Vin_Used is expected to be "1".
        FTD2XX_NET.InterfaceStandIn.AddUsedVin("YDV31234L506")
        PlugIn(form, DialogResult.Cancel)
        ScanToolHost.OnUi(Sub()
                              Assert.Equal("Developer", form.TextBox_Priviledge_Level.Text)
                              Assert.True(form.DevloperToolStripMenuItem.Available)
                              Assert.Contains(form.Developer, form.Main.TabPages.Cast(Of TabPage))
                              ' The three fields are compared as one array: status, the limit 5
                              ' matching the value written at &H8, and the used count.
                              Assert.Equal({"Good", "5", "1"}, {form.TextBox_License_Status.Text, form.TextBox_Vin_Limit.Text, form.TextBox_Vin_Used.Text})
                              Assert.Contains(form.VinUsed, form.Main.TabPages.Cast(Of TabPage))
                              ' The 12-character stored VIN is listed padded with eight zeros to
                              ' 20 characters.
                              Assert.Equal({"YDV31234L50600000000"}, form.ListBox1.Items.Cast(Of String))
                              ' With these registers, only the first of the two brand buttons
                              ' checked here is enabled.
                              Assert.True(ScanTool.My.MyProject.Forms.Dialog_Select_Brand.Btn_SeaDoo_and_SkiDoo.Enabled)
                              Assert.False(ScanTool.My.MyProject.Forms.Dialog_Select_Brand.Btn_Yamaha.Enabled)
                          End Sub)
    End Sub

    <Fact>
    Public Sub Brand_choice_sets_the_detection_type_and_starts_the_vehicle_detection()
        ' Given a scenario and a button name, the program starts with the interface present and
        ' the brand dialog answered by that button.
        Dim form As ScanTool.Form1 = ScanToolHost.StartProgram("interface.scenario", "Btn_Yamaha")
        ' The click sets the type before ShowDialog returns and the timer starts.
        ScanToolHost.WaitUntil(Function() form.Detection_Type = "YAMAHA" AndAlso form.Timer_MPEM_ECU_Detection.Enabled, "the brand choice")
    End Sub

    <Fact>
    Public Sub A_licence_key_that_does_not_fit_the_serial_is_refused_and_nothing_is_written()
        Dim form As ScanTool.Form1 = ScanToolHost.StartProgram()
        PlugIn(form, DialogResult.Cancel)
        ' The journal length is taken after plug-in, so only entries written from the save onward
        ' are checked.
        Dim before As Integer = ScanToolHost.Journal().Length
        ScanToolHost.OnUi(Sub()
                              form.Main.SelectedTab = form.About
                              ' Fifty digits built from one repeated block, unrelated to the
                              ' serial EV000601.
                              For Each box As TextBox In {form.Box1, form.Box2, form.Box3, form.Box4, form.Box5}
                                  box.Text = "1234567890"
                              Next
                              ' PerformClick runs the save handler on the UI thread inside OnUi,
                              ' so its message is already recorded when OnUi returns.
                              form.Button_Save_License_Key.PerformClick()
                          End Sub)
        Assert.Contains("Invalid License Key", ScanToolHost.Messages)
        ' The regular expression scans only the newer part of the journal: none of the three F5
        ' commands may appear there.
        Assert.DoesNotMatch("F5 (12|09|28)", ScanToolHost.Journal().Substring(before))
    End Sub

    <Fact>
    Public Sub Terms_of_use_declined_end_the_program_and_accepted_are_kept()
        Using run As New ScanToolRun()
            ' Without Disclaimer.txt, the terms dialog is shown at start.
            File.Delete(Path.Combine(run.Folder, "config", "Disclaimer.txt"))
            Dim program As Process = run.Start()
            ' ReadFile returns Nothing for a missing file, so the Null check proves that declining
            ' kept nothing.
            ProgramRun.Click("No")
            ProgramRun.AwaitExit(program)
            Assert.Null(run.ReadFile("config/Disclaimer.txt"))
            ' A second start in the same folder. Accepting lets the main window with its build
            ' title appear, and the file then holds "1".
            run.Start()
            ProgramRun.Click("Yes")
            ProgramRun.WaitForWindow("EvdaRel Build:1000")
            Assert.Equal("1", run.ReadFile("config/Disclaimer.txt"))
        End Using
    End Sub

    <Fact>
    Public Sub Settings_load_at_start_and_are_kept_when_changed()
        ' Assigned inside beforeStart, before the program loads its settings; the final assertion
        ' compares the saved logo path against it.
        Dim logo As String = Nothing
        Dim form As ScanTool.Form1 = ScanToolHost.StartProgram(beforeStart:=Sub()
                                                                             File.WriteAllText(Config("UnitofMeasure.txt"), "Metric")
                                                                             File.WriteAllText(Config("Service.txt"), "DOCK 7")
                                                                             File.WriteAllText(Config("ReportInfo.txt"), "1 Harbour Road")
                                                                             logo = Path.Combine(ScanToolHost.Folder, "logo.png")
                                                                             ' An empty file is enough, because only its path is
                                                                             ' saved.
                                                                             File.WriteAllText(logo, "")
                                                                         End Sub)
        ' In the file dialog the user types the logo's path (nothing picked in the list) and clicks
        ' Open; the click goes through the dialog's message queue, as a real one does.
        ScanToolHost.Answer("DialogForm", New Action(Of Form)(Sub(dialog)
                                                                  dialog.Controls.OfType(Of ListView).First().SelectedItems.Clear()
                                                                  ' The editable name box is found as the first plain
                                                                  ' ComboBox with DropDown style. The exact type check
                                                                  ' leaves out derived combo types.
                                                                  dialog.Controls.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = logo
                                                                  ' The method group binds to the Open button at this
                                                                  ' line. BeginInvoke only queues the click, so this
                                                                  ' answer returns first.
                                                                  dialog.BeginInvoke(New MethodInvoker(AddressOf dialog.Controls.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick))
                                                              End Sub))
        ScanToolHost.OnUi(Sub()
                              ' The unit loaded from UnitofMeasure.txt must appear both in the
                              ' field and in the combo box.
                              Assert.Equal({"Metric", "Metric", "DOCK 7", "1 Harbour Road"}, {form.UnitofMeasure, form.UnitofMeasure_ComboBox.Text, form.TextBox_Service_By_Setting.Text, form.TextBox_Report_Address.Text})
                              Assert.False(form.CheckBox_Config_Settings_Show_Update_Dialog.Checked)
                              ' No save button is pressed anywhere, so each change must write its
                              ' own file for the check at the end to pass.
                              form.UnitofMeasure_ComboBox.SelectedItem = "US"
                              form.TextBox_Service_By_Setting.Text = "MARINA"
                              form.TextBox_Report_Address.Text = "2 Quay Street"
                              form.CheckBox_Config_Settings_Show_Update_Dialog.Checked = True
                              ' The Report_Config tab is selected before browsing for the logo.
                              form.Main.SelectedTab = form.Report_Config
                              form.Button_Browse_Logo.PerformClick()
                              ' Selecting the item updates the UnitofMeasure field at once, still
                              ' inside this UI call.
                              Assert.Equal("US", form.UnitofMeasure)
                          End Sub)
        ' Each file name maps in order to its expected content: the checkbox state is saved as the
        ' text "true", and the logo file holds the path typed in the dialog.
        Assert.Equal({"US", "MARINA", "2 Quay Street", "true", logo}, {"UnitofMeasure.txt", "Service.txt", "ReportInfo.txt", "ShowUpdate.txt", "ReportLogo.txt"}.Select(Function(f) File.ReadAllText(Config(f))))
    End Sub

    <Fact>
    Public Sub Beta_start_keeps_Mode_txt_and_checks_the_beta_build_and_a_normal_start_removes_it()
        Using run As New ScanToolRun()
            ' ShowUpdate.txt set to "true" makes the program ask the server for a build at start.
            run.Config("ShowUpdate.txt", "true")
            ' Both published builds equal the running build, 1000, so no update is offered and the
            ' main window opens.
            run.Publish("update/build.txt", "1000")
            run.Publish("update/Beta/build.txt", "1000")
            ' The server must be running before the program starts, because its build request
            ' comes during start-up.
            run.StartServer()
            Dim program As Process = run.Start("EvdaRel.exe -beta")
            ' This OK belongs to the beta message shown on a -beta start.
            ProgramRun.Click("OK")
            ProgramRun.WaitForWindow("EvdaRel Build:1000")
            Assert.True(File.Exists(Path.Combine(run.Folder, "config", "Mode.txt")))
            ' Served lists one "status host/path" line per request. Exactly one request went out,
            ' to the Beta path.
            Assert.Equal({"HTTP/1.0 200 OK updates-one.example/update/Beta/build.txt"}, run.Served())
            ' The first process is ended before the second start, so the window waited for next
            ' comes from the new process.
            program.Kill()
            program.WaitForExit()
            ' Any other argument is a normal start: no beta message holds the window back.
            run.Start("EvdaRel.exe -debug")
            ProgramRun.WaitForWindow("EvdaRel Build:1000")
            Assert.False(File.Exists(Path.Combine(run.Folder, "config", "Mode.txt")))
            ' Only the last entry is checked, because Served still holds the request from the beta
            ' run.
            Assert.Equal("HTTP/1.0 200 OK updates-one.example/update/build.txt", run.Served().Last)
        End Using
    End Sub

    <Fact>
    Public Sub Language_chosen_at_start_is_kept_and_gives_the_program_texts()
        ' In this process the program's folder is the test output: a German satellite goes there.
        Dim satellite As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "de", "EvdaRel.resources.dll")
        ' Name, culture and version match the main assembly, so resource lookup for "de" loads
        ' this satellite.
        Dim name As New Reflection.AssemblyName("EvdaRel.resources") With {.CultureInfo = New Globalization.CultureInfo("de"), .Version = GetType(ScanTool.Form1).Assembly.GetName().Version}
        ' Save access with the satellite's folder as the directory makes builder.Save write the
        ' file where the program looks for it.
        Dim builder As Reflection.Emit.AssemblyBuilder = AppDomain.CurrentDomain.DefineDynamicAssembly(name, Reflection.Emit.AssemblyBuilderAccess.Save, Path.GetDirectoryName(satellite))
        ' Resource key "640" holds the text that the status label is expected to show in German.
        builder.DefineDynamicModule("EvdaRel.resources.dll", "EvdaRel.resources.dll").DefineResource("ScanTool.MLString.de.resources", "", Reflection.ResourceAttributes.Public).AddResource("640", "Suche Internetverbindung")
        builder.Save("EvdaRel.resources.dll")
        ' The Finally removes the satellite even if an assertion fails, so later tests in this
        ' process start without it.
        Try
            Dim form As ScanTool.Form1 = ScanToolHost.StartProgram(beforeStart:=Sub()
                                                                                 ' Without Language.txt, the language dialog appears
                                                                                 ' at start and is answered below.
                                                                                 File.Delete(Config("Language.txt"))
                                                                                 File.WriteAllText(Config("ShowUpdate.txt"), "true")
                                                                                 ScanToolHost.Answer("SelectLanguage", New Action(Of Form)(Sub(dialog)
                                                                                                                                               CType(dialog, ScanTool.SelectLanguage).ListBox_Language.SelectedItem = Globalization.CultureInfo.GetCultureInfo("de")
                                                                                                                                               CType(dialog, ScanTool.SelectLanguage).OK_Button.PerformClick()
                                                                                                                                           End Sub))
                                                                             End Sub)
            ' The chosen culture is saved by its name, "de".
            Assert.Equal("de", File.ReadAllText(Config("Language.txt")))
            ScanToolHost.OnUi(Sub() Assert.Equal("Suche Internetverbindung", form.ToolStripStatusLabel2.Text))
        Finally
            File.Delete(satellite)
        End Try
    End Sub

    <Fact>
    Public Sub A_newer_build_is_offered_no_keeps_the_program_with_its_build_in_the_title_yes_starts_the_updater()
        Using run As New ScanToolRun()
            run.Config("ShowUpdate.txt", "true")
            ' 1001 is newer than the running 1000, so the update offer appears.
            run.Publish("update/build.txt", "1001")
            run.StartServer()
            Dim program As Process = run.Start()
            ' With No, the program carries on and its window title keeps build 1000.
            ProgramRun.Click("No")
            ProgramRun.WaitForWindow("EvdaRel Build:1000")
            program.Kill()
            program.WaitForExit()
            program = run.Start()
            ProgramRun.Click("Yes")
            ProgramRun.AwaitExit(program)
            ' Polls for up to 50 × 100 ms, about five seconds, because started.txt appears only
            ' after the program has exited.
            For i As Integer = 1 To 50
                If run.ReadFile("started.txt") IsNot Nothing Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.Equal("started", run.ReadFile("started.txt"))
        End Using
    End Sub

    <Fact>
    Public Sub Maintenance_dialog_shows_the_licence_hosts_answers_and_the_usage_report_copes_with_refusal()
        ' DefaultWebProxy is process-wide, so the old value is kept here and restored in the
        ' Finally.
        Dim proxy As Net.IWebProxy = Net.WebRequest.DefaultWebProxy
        Using web As New ProgramRun("web")
            web.StartServer()
            ' what http_proxy does for a program started with it
            Net.WebRequest.DefaultWebProxy = New Net.WebProxy(web.Proxy)
            Try
                Dim form As ScanTool.Form1 = ScanToolHost.StartProgram(beforeStart:=Sub() File.WriteAllText(Config("ShowUpdate.txt"), "true"))
                ' The licence dialog is closed with its Close button, after its labels are filled.
                ScanToolHost.Answer("Dialog_EvdaRel_License", "Close_Button")
                PlugIn(form, DialogResult.Cancel)
                ScanToolHost.OnUi(Sub()
                                      Dim dialog As ScanTool.Dialog_EvdaRel_License = ScanTool.My.MyProject.Forms.Dialog_EvdaRel_License
                                      ' The expiry label shows the licence host's answer, one year
                                      ' before today.
                                      Assert.Equal(Date.Today.AddYears(-1).ToString("yyyy-MM-dd"), dialog.Label_Expires.Text)
                                      ' wininet.dll is absent here: the code's own "no connection" answer
                                      Assert.Equal({"noconnect", "noconnect"}, {dialog.Label_Can_Update.Text, dialog.Label_Less_Than_30.Text})
                                      Assert.False(dialog.Button_Check_Update.Enabled)
                                  End Sub)
                ' current_info.php has no answer on the licence host, so the server answers 404.
                ' The dialog above is still filled, so the program copes with the refusal.
                Assert.Contains("HTTP/1.0 404 Not Found licensing.example/current_info.php", web.Served())
            Finally
                Net.WebRequest.DefaultWebProxy = proxy
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Start_writes_a_new_trace_and_removes_traces_older_than_30_days()
        Dim trace As String = Nothing
        ' The trace folder is filled before start, so the program's clean-up at start sees both
        ' files.
        ScanToolHost.StartProgram(beforeStart:=Sub()
                                               trace = Path.Combine(ScanToolHost.Folder, "trace")
                                               File.WriteAllText(Path.Combine(trace, "trace 1_1_2020-1.1.1.txt"), "")
                                               ' Forty days is past the 30-day limit, so this file
                                               ' must go. The recent one, five days old, must stay.
                                               File.SetLastWriteTime(Path.Combine(trace, "trace 1_1_2020-1.1.1.txt"), Date.Now.AddDays(-40))
                                               File.WriteAllText(Path.Combine(trace, "trace recent.txt"), "")
                                               File.SetLastWriteTime(Path.Combine(trace, "trace recent.txt"), Date.Now.AddDays(-5))
                                           End Sub)
        Dim names As String() = Directory.GetFiles(trace).Select(Function(f) Path.GetFileName(f)).ToArray()
        ' Two names remain: the recent trace and the new trace written at this start.
        Assert.Equal(2, names.Length)
        Assert.Contains("trace recent.txt", names)
    End Sub

    <Fact>
    Public Sub A_vehicle_read_is_added_to_VIN_csv_when_that_file_exists()
        Dim log As String = Nothing
        ' StartVehicle runs dess.scenario through to a vehicle read.
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("dess.scenario", beforeStart:=Sub()
                                                                                           log = Path.Combine(ScanToolHost.Folder, "trace", "VIN.csv")
                                                                                           ' An empty VIN.csv is created before start; the
                                                                                           ' test's premise is that only an existing file gets
                                                                                           ' appended to.
                                                                                           File.WriteAllText(log, "")
                                                                                       End Sub)
        ' OnUi with a function returns the VIN read on the UI thread. The file must begin with
        ' that VIN followed by a comma.
        Assert.StartsWith(ScanToolHost.OnUi(Function() form.MPEM_Vin.Text) & ",", File.ReadAllText(log))
    End Sub

End Class
