' The DI and RFI module data read after the image (Form1.DI_RFI.vb) and shown by BRP_Populate_Display,
' from the program's start behind the licence check.
Public Class DiRfiTests

    ' The rows given (all when none), their cells from..to joined by ":", rows by "|".
    Private Shared Function Grid(ByVal view As DataGridView, ByVal from As Integer, ByVal [to] As Integer, ParamArray rows() As Integer) As String
        ' With no row indexes given, every row of the grid is taken in order, so Grid(view, 0, 2)
        ' renders the whole table.
        If rows.Length = 0 Then rows = Enumerable.Range(0, view.Rows.Count).ToArray()
        ' Each row becomes the inclusive cell range from..to, which is [to] - from + 1 cells; with
        ' 0 and 3 that is four cells. A Nothing or empty cell joins as nothing between two colons,
        ' as in the expected "1:200::NA".
        Return String.Join("|", rows.Select(Function(r) String.Join(":", Enumerable.Range(from, [to] - from + 1).Select(Function(c) view.Rows(r).Cells(c).Value))))
    End Function

    ' The rows whose status (cell 1) is not Inactive: "row status".
    Private Shared Function Marked(ByVal view As DataGridView) As String
        ' CStr of a Nothing status gives Nothing, which differs from "Inactive", so a row with no
        ' status is still listed as its index and a space, as "32 " in the type 3 test.
        Return String.Join("|", view.Rows.Cast(Of DataGridViewRow).Where(Function(r) CStr(r.Cells(1).Value) <> "Inactive").Select(Function(r) r.Index & " " & CStr(r.Cells(1).Value)))
    End Function

    <Fact>
    Public Sub The_RFI_module_view_shows_the_ECU_information()
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("rfi.scenario")
        ' Both arrays are compared position by position, so each expected text pairs with the box
        ' in the same place: assembly, identification, software number, then the three module
        ' boxes.
        ScanToolHost.OnUi(Sub() Assert.Equal({"278001642-01", "ZZN40211G899", "RFI2000V203", "MOD1-00012345", "270500123", "270500456"},
                                             {form.TextBox_MPEM_BRP_Assembly_Number.Text, form.TextBox_MPEM_BRP_Vehicle_Identification.Text, form.TextBox_MPEM_BRP_Software_Number.Text,
                                              form.TextBox_MPEM_RFI_Module1.Text, form.TextBox_MPEM_RFI_Module2.Text, form.TextBox_MPEM_RFI_Module3.Text}))
    End Sub

    ' A code read after another code of the same row decides it: P0219 Active, then Occurred.
    <Fact>
    Public Sub The_RFI_faults_are_Active_or_Occurred_by_their_code()
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("rfi.scenario")
        ScanToolHost.OnUi(Sub()
                              ' The fault grid holds 30 rows, and Marked then keeps only the five
                              ' not Inactive, in row order.
                              Assert.Equal(30, form.DataGridView_RFI_Faults.Rows.Count)
                              Assert.Equal("0 Occurred|5 Active|6 Occurred|12 Occurred|28 Active", Marked(form.DataGridView_RFI_Faults))
                          End Sub)
    End Sub

    <Fact>
    Public Sub The_RFI_history_and_the_TPS_zero()
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("rfi.scenario")
        ScanToolHost.OnUi(Sub()
                              Assert.Equal(60, form.DataGridView_History.Rows.Count)
                              ' Rows 0 to 3 and 51 to 59 sample the 60 history rows, columns 0 to
                              ' 3; the fourth column reads NA in every sampled row.
                              Assert.Equal("0:1000:50:NA|1:200::NA|2:240:2.7:NA|3:40:0.4:NA|51:240:37.5:NA|56:40:6.2:NA|57:440:25:NA|58:400:18.8:NA|59:80::NA",
                                           Grid(form.DataGridView_History, 0, 3, 0, 1, 2, 3, 51, 56, 57, 58, 59))
                              ' The label keeps the "Throttle Opening: " prefix with the bare
                              ' number after it.
                              Assert.Equal("Throttle Opening: 2", form.Label_RFI_TPS.Text)
                          End Sub)
    End Sub

    <Fact>
    Public Sub The_DI_faults_get_their_status_from_the_module()
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("di_data.scenario")
        ScanToolHost.OnUi(Sub()
                              Assert.Equal("P0325", form.DI_Fault_DataGridView.Rows(32).Cells(0).Value)
                              ' Four rows are Active and none Occurred, the status coming from the
                              ' module as the test name states.
                              Assert.Equal("0 Active|3 Active|24 Active|32 Active", Marked(form.DI_Fault_DataGridView))
                          End Sub)
    End Sub

    <Fact>
    Public Sub The_DI_min_max_recorder()
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("di_data.scenario")
        ' With no row list all seven min/max rows are compared, each as name:min:max, the names
        ' carrying US units in this scenario.
        ScanToolHost.OnUi(Sub() Assert.Equal("Intake PSI:14.5:17.4|Intake Temp (F):59:104|Exhaust Temp (F):140:572|Engine Temp (F):68:176|Battery Volt:12:14.3|PTO TPS:2:90|MAG TPS:3:91",
                                             Grid(form.DataGridView_MinMax, 0, 2)))
    End Sub

    ' Type 3: P1597 in place of P1400, no P1401 (32 faults, row 32 empty), no exhaust temperature;
    ' here in metric units.
    <Fact>
    Public Sub A_type_3_DI_MPEM_has_its_own_fault_list_and_no_exhaust_min_max()
        ' The second argument selects the units setting, so the min/max names read KPA and (C)
        ' below.
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("di3_data.scenario", "Metric")
        ScanToolHost.OnUi(Sub()
                              ' Row 32 exists but its code cell is empty, which shows as the
                              ' trailing empty field after the last bar.
                              Assert.Equal("P1597|P0460|P0325|", Grid(form.DI_Fault_DataGridView, 0, 0, 29, 30, 31, 32))
                              ' Row 32's status is empty, not Inactive, so Marked lists it as "32
                              ' ".
                              Assert.Equal("0 Active|29 Active|31 Active|32 ", Marked(form.DI_Fault_DataGridView))
                              ' The third row, where the exhaust temperature sits in the other
                              ' layout, keeps an empty name and NA for both limits.
                              Assert.Equal("Intake KPA:100:120|Intake Temp (C):15:40|:NA:NA|Engine Temp (C):20:80|Battery Volt:12:14.3|PTO TPS:2:90|MAG TPS:3:91",
                                           Grid(form.DataGridView_MinMax, 0, 2))
                          End Sub)
    End Sub

End Class
