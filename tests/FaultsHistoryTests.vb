' CAN faults (Faults tab: read, describe, clear) and the ECM records (History, Min / Max, Runtime and
' RPM Profile tabs), run from the program's start behind the licence check; the *-faults scenarios
' hold faults, freeze frames and a recorded history, the others none.
Public Class FaultsHistoryTests

    ' "module(group(code ...)) ..."
    Private Shared Function Tree(ByVal nodes As TreeNodeCollection) As String
        Return String.Join(" ", nodes.Cast(Of TreeNode).Select(Function(n) n.Text & If(n.Nodes.Count > 0, "(" & Tree(n.Nodes) & ")", "")))
    End Function

    Private Shared Function Row(ByVal grid As DataGridView, ByVal r As Integer) As String
        Return String.Join("|", grid.Rows(r).Cells.Cast(Of DataGridViewCell).Select(Function(c) Convert.ToString(c.Value)))
    End Function

    ' Selects the fault at path (module\group\code) and returns what the Faults tab shows of it.
    Private Shared Function Describe(ByVal form As ScanTool.Form1, ByVal path As String) As String
        Dim p() As String = path.Split("\"c)
        form.Faults_TreeView1.SelectedNode = form.Faults_TreeView1.Nodes(p(0)).Nodes(p(1)).Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = p(2))
        Return String.Join("|", {form.Fault_Code_TextBox, form.Fault_Status_TextBox, form.Fault_Source_TextBox, form.Fault_Count_TextBox,
            form.Fault_Hours_TextBox, form.Fault_Min_TextBox, form.Fault_Engine_RPM_TextBox, form.Fault_Engine_Temp_TextBox, form.Fault_Intake_Temp_TextBox,
            form.Fault_Exhaust_Temp_TextBox, form.Fault_Intake_Pressure_TextBox, form.Fault_Battery_Voltage_TextBox, form.Fault_TPS_TextBox,
            form.Fault_Description_TextBox}.Select(Function(t) t.Text))
    End Function

    <Theory>
    <InlineData("can500k-faults.scenario", "ECU(Active(P0562 P1B20)) Cluster(Occurred(B2210)) iBR(Occurred(C2101)) iBR Mon(Occurred(C2122))")>
    <InlineData("can250k-faults.scenario", "ECU(Occurred(P0524)) MPEM(Active(P0501) Occurred(P0513))")>
    <InlineData("is-faults.scenario", "iS(Occurred(C2251))")>
    <InlineData("etec-faults.scenario", "ECU(Active(P0217) Occurred(P0122))")>
    <InlineData("can500k.scenario", "")>
    Public Sub The_faults_of_each_module_are_listed_active_and_occurred(ByVal scenario As String, ByVal faults As String)
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle(scenario)
        ScanToolHost.OnUi(Sub() Assert.Equal(faults, Tree(form.Faults_TreeView1.Nodes)))
    End Sub

    <Fact>
    Public Sub A_selected_fault_is_described_from_its_freeze_frame_or_extended_data()
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("can500k-faults.scenario")
        ScanToolHost.OnUi(Sub()
                              form.Main.SelectedTab = form.Faults
                              Assert.Equal("P0562|Active|ECU|2|22|29|1152|172.4°F|89.6°F|131°F|14.6 PSI|9.8 V|4 %|Battery voltage too low", Describe(form, "ECU\Active\P0562"))
                              Assert.StartsWith("On SeaDoo i-Control", form.Fault_Solution_TextBox.Text)
                              ' A code the description list does not know; the advice of the last one goes.
                              Assert.Equal("P1B20|Active|ECU|1|22|0|6016|185°F|104°F|194°F|23.2 PSI|13.6 V|78 %|N/A", Describe(form, "ECU\Active\P1B20"))
                              Assert.Equal("", form.Fault_Solution_TextBox.Text)
                              ' iBR and iBR Mon send count and minutes (low byte first), the cluster nothing more.
                              Assert.Equal("C2101|Occurred|iBR|4|21|30||||||||Actuator movement warning", Describe(form, "iBR\Occurred\C2101"))
                              Assert.Equal("C2122|Occurred|iBR Mon|1|20|52||||||||Last session interrupted", Describe(form, "iBR Mon\Occurred\C2122"))
                              Assert.Equal("B2210|Occurred|Cluster|||||||||||Left keypad fault (switch active more than 60 seconds)", Describe(form, "Cluster\Occurred\B2210"))
                          End Sub)
    End Sub

    ' A freeze frame that comes short leaves that fault without details, and the next one whole.
    <Fact>
    Public Sub A_freeze_frame_cut_short_does_not_spoil_the_next_one()
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("can500k-faults.scenario", beforeStart:=
            Sub() ScanToolHost.EditScenario("FE E9 07 10 01 00 ->", "FE E9 07 10 01 00 -> 07 10 01 10 1D 61 E9 05 62 00" & vbLf & "FE E9 07 10 01 7F ->"))
        ScanToolHost.OnUi(Sub()
                              form.Main.SelectedTab = form.Faults
                              Assert.Equal("P0562|Active|ECU|||||||||||Battery voltage too low", Describe(form, "ECU\Active\P0562"))
                              Assert.Equal("P1B20|Active|ECU|1|22|0|6016|185°F|104°F|194°F|23.2 PSI|13.6 V|78 %|N/A", Describe(form, "ECU\Active\P1B20"))
                          End Sub)
    End Sub

    ' The E-TEC freeze frame (FEEA) is 40 bytes, with the engine minutes ahead of the count; an
    ' occurred E-TEC fault gets none. Metric units.
    <Fact>
    Public Sub An_E_TEC_fault_in_metric_units()
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("etec-faults.scenario", "Metric")
        ScanToolHost.OnUi(Sub()
                              Assert.Equal("P0217|Active|ECU|3|19|50|7168|100°C|35°C|120°C|100 KPA|13.8 V|92 %|High engine or high coolant temp", Describe(form, "ECU\Active\P0217"))
                              Assert.Equal("P0122|Occurred|ECU|||||||||||Throttle Positin Sensor or TAS out of range - short to ground or open circuit", Describe(form, "ECU\Occurred\P0122"))
                          End Sub)
    End Sub

    ' Stored faults go, active ones come back when the modules are read again.
    <Theory>
    <InlineData("can500k-faults.scenario", "F8 50,F8 51,F8 53,F8 54", "F8 52", "ECU(Active(P0562 P1B20))")>
    <InlineData("etec-faults.scenario", "F4 15", "F8 50", "ECU(Active(P0217))")>
    Public Sub Clear_faults_clears_the_detected_modules_and_reads_them_again(ByVal scenario As String, ByVal sent As String, ByVal notSent As String, ByVal faults As String)
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle(scenario)
        ScanToolHost.OnUi(Sub()
                              form.Main.SelectedTab = form.Faults
                              form.Faults_TreeView1.SelectedNode = form.Faults_TreeView1.Nodes(0).Nodes(0).Nodes(0)
                              form.Button_Clear_Faults.PerformClick()
                              Assert.Equal(faults, Tree(form.Faults_TreeView1.Nodes))
                              Assert.Equal("", form.Fault_Code_TextBox.Text)
                          End Sub)
        Dim journal As String = ScanToolHost.Journal()
        For Each c In sent.Split(","c)
            Assert.Contains(" " & c & " ->", journal)
        Next
        Assert.DoesNotContain(" " & notSent & " ->", journal)
    End Sub

    ' Rows of the last 60 s; 0 is a value the ECM did not record (N/A).
    <Theory>
    <InlineData("can500k-faults.scenario", "US", 100, "10|5056|3.96°|190.4°F|14.2 PSI||")>
    <InlineData("can500k-faults.scenario", "Metric", 100, "10|5056|3.96°|88°C|98 KPA||")>
    <InlineData("can500k.scenario", "US", 0, "60|N/A|N/A|N/A|N/A||")>
    <InlineData("is-faults.scenario", "Metric", 20, "49.5|2730|25.35 %|81°C|110 KPA|23.4 %|11.7 %")>
    <InlineData("etec-faults.scenario", "US", 118, "59|6900|212 F|98 %|True|3")>
    Public Sub The_history_shows_the_last_60_seconds_before_an_event(ByVal scenario As String, ByVal units As String, ByVal r As Integer, ByVal values As String)
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle(scenario, units)
        ScanToolHost.OnUi(Sub() Assert.Equal(values, Row(form.DataGridView_History, r)))
    End Sub

    <Theory>
    <InlineData("can500k.scenario", "Metric", "Intake KPA|99|170,Intake Temp (C)|15|45,Exhaust Temp (C)|25|75,Engine Temp (C)|15|90,Battery Volt|12.71|14.27")>
    <InlineData("is-faults.scenario", "US", "Intake PSI|14.21|26.11,Intake Temp (F)|68|118.4,Exhaust Temp (F)|75.2|161.6,Engine Temp (F)|68|204.8,Battery Volt|12.50|14.20")>
    <InlineData("etec.scenario", "US", "Battery Volt|NA|13.76,Engine Temp (F)|NA|194,ECM Temp (F)|NA|104,RPM|NA|8192,||")>
    Public Sub The_min_max_recorder_shows_the_layout_of_the_ECM(ByVal scenario As String, ByVal units As String, ByVal rows As String)
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle(scenario, units)
        ScanToolHost.OnUi(Sub() Assert.Equal(rows, String.Join(",", Enumerable.Range(0, form.DataGridView_MinMax.Rows.Count).Select(Function(r) Row(form.DataGridView_MinMax, r)))))
    End Sub

    ' An E-TEC ECM has no runtime by key type and its own RPM bands (24-bit counts).
    <Theory>
    <InlineData("can500k-faults.scenario", "Normal=15 Learning=7 Rental=0 Limp=0", "0-1999=6 2000-3999=8 4000-6499=5 6500-7499=2 7500-8149=1 8150+=0")>
    <InlineData("etec.scenario", "", "0-1999=3840 2000-3499=7680 3500-5499=5760 5500-6499=1280 6500-7299=256 7300+=60")>
    Public Sub The_runtime_charts_show_hours_by_key_type_and_RPM_band(ByVal scenario As String, ByVal runtime As String, ByVal profile As String)
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle(scenario)
        ' The chart stand-in keeps a column's value to itself.
        Dim y = GetType(DataVisualization.Charting.DataPoint).GetField("YValue", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Dim points = Function(c As DataVisualization.Charting.Chart) String.Join(" ", c.Series(0).Points.Select(Function(p) p.AxisLabel & "=" & y.GetValue(p).ToString))
        ScanToolHost.OnUi(Sub()
                              Assert.Equal(runtime, points(form.Chart_Runtime))
                              Assert.Equal(profile, points(form.Chart_RPMProfile))
                          End Sub)
    End Sub

End Class
