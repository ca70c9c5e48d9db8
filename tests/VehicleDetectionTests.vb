' Sea-Doo / Ski-Doo vehicle detection and display (Form1.BRP_Detection.vb on Timer_MPEM_ECU_Detection), run from
' the program's start behind the licence check on the vehicle scenarios of tests/scenarios.
Public Class VehicleDetectionTests

    ' The rows of the value list shown below the controls of host, "caption=value".
    Private Shared Function Values(ByVal host As Control) As String
        ' Single() throws unless host has exactly one ListView among its direct child controls, so
        ' ListViews nested deeper are not found. SubItems(1) needs a second column on every row.
        Dim lv As ListView = host.Controls.OfType(Of ListView).Single()
        ' Joins every row into one "|"-separated string in ListView item order, so a whole table
        ' can be checked in one assertion. A row with caption "Rental hours" and value "4 Hours  0
        ' Min" becomes "Rental hours=4 Hours  0 Min".
        Return String.Join("|", lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "=" & i.SubItems(1).Text))
    End Function

    ''' <summary>
    ''' Each row gives a scenario and its expected type, ECM and cluster code bytes, detected
    ''' modules and application code. The DESS and DI rows expect no code bytes and no modules, and
    ''' the CAN rows all expect application code FF.
    ''' </summary>
    <Theory>
    <InlineData("dess.scenario", "DESS", "", "", "", "5")>
    <InlineData("di.scenario", "DI", "", "", "", "12")>
    <InlineData("can250k.scenario", "250K", "00200600", "00F00400", "ECU MPEM Cluster", "FF")>
    <InlineData("can500k.scenario", "500K", "00250600", "00F50000", "ECU Cluster iBR", "FF")>
    <InlineData("etec.scenario", "500K", "01E00400", "01000000", "ECU Cluster", "FF")>
    <InlineData("powertek.scenario", "250K", "01C00000", "", "ECU", "FF")>
    <InlineData("is.scenario", "500K", "00800000", "00F20000", "ECU Cluster iS", "FF")>
    Public Sub Each_vehicle_kind_is_detected_by_its_modules_and_code_bytes(ByVal scenario As String, ByVal type As String, ByVal ecm As String, ByVal cluster As String, ByVal modules As String, ByVal appCode As String)
        ' The form's fields and controls are read inside OnUi so that they are touched on the UI
        ' thread that owns them, as WinForms requires.
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle(scenario)
        ScanToolHost.OnUi(Sub()
                              ' Both the current type and the last-read type must match, so the
                              ' detection also recorded what it last read.
                              Assert.Equal(type, form.mpem_type)
                              Assert.Equal(type, form.MPEM_last_read_type)
                              Assert.Equal(ecm, form.m_Diagnosis_Code_Bytes)
                              Assert.Equal(cluster, form.CAN_Cluster_Diagnosis_Code_Bytes)
                              ' The order of this flag array must match the order of the names in
                              ' the next line, because the names are picked by index.
                              Dim found = {form.CAN_Detected_ECU, form.CAN_Detected_MPEM, form.CAN_Detected_Cluster, form.CAN_Detected_IBR, form.CAN_Detected_IS, form.CAN_Detected_IBRMON}
                              ' Where(m, i) keeps a name only when the flag at the same index is
                              ' True. For can250k only ECU, MPEM and Cluster are set, giving "ECU
                              ' MPEM Cluster", and with no flag set the result is the empty
                              ' string.
                              Assert.Equal(modules, String.Join(" ", {"ECU", "MPEM", "Cluster", "iBR", "iS", "iBR Mon"}.Where(Function(m, i) found(i))))
                              ' The cluster-detected flag and the 713 cluster test flag must agree
                              ' in every scenario.
                              Assert.Equal(form.CAN_Detected_Cluster, form.CAN_Test_Cluster_713_Present)
                              ' SEADOO_ECU_ID is "0710" exactly when an ECU was detected, and
                              ' empty otherwise.
                              Assert.Equal(If(form.CAN_Detected_ECU, "0710", ""), form.SEADOO_ECU_ID)
                              Assert.Equal(appCode, form.m_App_Code_Bytes)
                              ' di_mpem_type is 2 only for the DI row and stays 0 for every other
                              ' kind.
                              Assert.Equal(If(type = "DI", 2, 0), form.di_mpem_type)
                              ' Assert.Same compares references, so the Vehicle page object itself
                              ' must be the selected tab after detection.
                              Assert.Same(form.Vehicle, form.Main.SelectedTab)
                          End Sub)
    End Sub

    ''' <summary>
    ''' Tab names are space-separated in the order ScanToolHost.Tabs reports them. The iS list is
    ''' the longest, adding pages such as Activate_iS and MPEMInfo.
    ''' </summary>
    <Theory>
    <InlineData("dess.scenario", "VinUsed Vehicle Keys Settings Config Report_Config")>
    <InlineData("etec.scenario", "VinUsed Vehicle Keys e_settings Faults EActivate Monitor History5 History3 ECM Cluster Config Report_Config")>
    <InlineData("is.scenario", "VinUsed Vehicle Keys CAN_ECU_Settings Faults EActivate Activate_iS Monitor History History2 History5 History3 ECM MPEMInfo Cluster Config Report_Config")>
    Public Sub The_tabs_are_those_the_option_tables_allow(ByVal scenario As String, ByVal tabs As String)
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle(scenario)
        ' Only the listed tab pages may be present, in this exact order.
        ScanToolHost.OnUi(Sub() Assert.Equal(tabs, ScanToolHost.Tabs(form)))
    End Sub

    <Fact>
    Public Sub The_vehicle_tab_shows_the_MPEM_image()
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("dess.scenario")
        ScanToolHost.OnUi(Sub()
                              ' The two arrays are compared element by element: VIN, engine,
                              ' customer, purchase date, application code, total hours and total
                              ' minutes.
                              Assert.Equal({"YDV31234L506", "6123456", "JOHN SAMPLE, 12 HARBOUR ROAD", "060415", "5", "525", "18"},
                                           {form.MPEM_Vin.Text, form.MPEM_Engine.Text, form.MPEM_Customer.Text, form.MPEM_Purchase_Date.Text, form.MPEM_AppCode.Text, form.MPEM_TotalHours.Text, form.MPEM_TotalMin.Text})
                              Assert.Equal("25 Hours", form.TextBox_MPEM_Service_Hours.Text.Trim())
                              ' Application code 5 gives portside, starboard and rental rows. The
                              ' next check shows how these rows change for other codes.
                              Assert.Equal("Last service date (YYMMDD)=080512|Serviced by=DLR001|Portside service hours=25 Hours  0 Min|Starboard service hours=5 Hours  0 Min|Rental hours=4 Hours  0 Min", Values(form.Settings))
                              ' The label shows the same "Serviced by" value as the Settings
                              ' table.
                              Assert.Equal("DLR001", form.Label_LastServicedBy.Text)
                          End Sub)
        ' Taken away, then a single-engine boat (application code 02): only its own rows.
        ScanToolHost.SwapVehicle(form, "dess-switched.scenario", "DESS")
        ' After the swap, rows are rebuilt for the new vehicle. A single "Service hours" row
        ' replaces the portside and starboard pair, and the empty service date shows as "=".
        ScanToolHost.OnUi(Sub()
                              Assert.Equal("Last service date (YYMMDD)=|Serviced by=SHOP22|Service hours=0 Hours  0 Min|Rental hours=0 Hours  0 Min", Values(form.Settings))
                              ' The label follows the new vehicle instead of keeping DLR001 from
                              ' the first read.
                              Assert.Equal("SHOP22", form.Label_LastServicedBy.Text)
                          End Sub)
    End Sub

    ' Application code 04 is a dual-engine boat without rental hours.
    <Fact>
    Public Sub A_dual_engine_MPEM_shows_the_service_hours_of_both_engines()
        ' EditScenario runs before start and rewrites scenario text, here the MPEM byte 249 that
        ' the developer grid shows as "05". Changing it to 04 drops only the rental row.
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("dess.scenario", beforeStart:=Sub() ScanToolHost.EditScenario("mpem 249 = 05", "mpem 249 = 04"))
        ' This is the same table as the application-code-5 case, minus its last row.
        ScanToolHost.OnUi(Sub() Assert.Equal("Last service date (YYMMDD)=080512|Serviced by=DLR001|Portside service hours=25 Hours  0 Min|Starboard service hours=5 Hours  0 Min", Values(form.Settings)))
    End Sub

    ' An E-TEC engine number is shown digit by digit, a hex letter as it stands.
    <Theory>
    <InlineData("05 38 41 27", "5384127")>
    <InlineData("0A 38 41 2F", "A38412F")>
    Public Sub The_vehicle_tab_shows_the_ECM_and_cluster_reads(ByVal engineBytes As String, ByVal engineNumber As String)
        ' The engine bytes follow the "61 F6" prefix in the scenario. "05 38 41 27" gives
        ' "5384127" and "0A 38 41 2F" gives "A38412F": both are the eight hex digits without the
        ' leading 0.
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("etec.scenario", beforeStart:=Sub() ScanToolHost.EditScenario("61 F6 05 38 41 27", "61 F6 " & engineBytes))
        ScanToolHost.OnUi(Sub()
                              ' Nine fields are compared in parallel with the expected array, the
                              ' engine number coming from the theory row.
                              Assert.Equal({"2BPSCE9A2AV000123", engineNumber, "NORTH TRAIL LODGE", "200911", "BX9A", "MXZ Renegade 600 HO E-TEC", "FF", "20", "0"},
                                           {form.MPEM_Vin.Text, form.MPEM_Engine.Text, form.MPEM_Customer.Text, form.MPEM_Purchase_Date.Text, form.MPEM_Model.Text, form.MPEM_Model_Description.Text, form.MPEM_AppCode.Text, form.MPEM_TotalHours.Text, form.MPEM_TotalMin.Text})
                              ' Trip hours are formatted like the other hour fields, and both trip
                              ' distances are shown in miles.
                              Assert.Equal({"1 Hours  30 Min", "159 Miles", "407 Miles"}, {form.MPEM_TripHours.Text, form.MPEM_TripDist1.Text, form.MPEM_TripDist2.Text})
                          End Sub)
    End Sub

    ''' <summary>
    ''' On the 500K CAN vehicle the ECM identification boxes are filled, and variant bytes become
    ''' one check box per bit.
    ''' </summary>
    <Fact>
    Public Sub The_ECM_tab_shows_identification_and_variant_bytes()
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("can500k.scenario")
        ScanToolHost.OnUi(Sub()
                              Assert.Equal({"420666155", "5B02E4196D", "09/01/22 C0205"}, {form.TextBox_ECM_Hardware_Number.Text, form.TextBox_Module_Compatibility_Identification.Text, form.TextBox_ECM_Fingerprint.Text})
                              ' In WinForms, Visible reads False for controls on a tab page that
                              ' is not shown, so the page is selected before Visible is checked.
                              form.Main.SelectedTab = form.CAN_ECU_Settings
                              Assert.True(form.GroupBox_ECM_Options.Visible)
                              ' A check box per bit, "byte.bit", bits 7..0 of variant bytes 1..5.
                              Assert.Equal("1.4 1.0 2.1 3.6 5.3", String.Join(" ", form.GroupBox_ECM_Options.Controls.OfType(Of CheckBox).Where(Function(c) c.Checked).Select(Function(c) c.Text)))
                          End Sub)
    End Sub

    <Fact>
    Public Sub The_ECM_tab_of_an_ETEC_engine_shows_its_variant_bits()
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("etec.scenario")
        ScanToolHost.OnUi(Sub()
                              Assert.Equal({"512060481", "710C3E02A9", "09/08/30 E1004"}, {form.TextBox_ECM_Hardware_Number.Text, form.TextBox_Module_Compatibility_Identification.Text, form.TextBox_ECM_Fingerprint.Text})
                              ' Four variant values are read, and only the last one, 0A, is
                              ' non-zero here.
                              Assert.Equal({0, 0, 0, &HA}, form.ETEC_Variant_Bits)
                              ' The e_settings page is selected so that the Visible checks on its
                              ' check boxes are meaningful.
                              form.Main.SelectedTab = form.e_settings
                              ' 0A: electric start (bit 1), no cooling fan (bit 3 set); the table has no fan option.
                              Assert.Equal({True, True, False, False}, {form.Chkb_With_Electric_Start.Visible, form.Chkb_With_Electric_Start.Checked, form.Chkb_With_Cooling_Fan.Visible, form.Chkb_With_Cooling_Fan.Checked})
                              ' The break-in percentage is read from the ETEC engine and shown in
                              ' this label.
                              Assert.Equal("Breakin Left: 26 %", form.Label_ETEC_Breakin.Text)
                          End Sub)
    End Sub

    <Fact>
    Public Sub The_cluster_tab_shows_identification_hours_and_settings()
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("can250k.scenario")
        ScanToolHost.OnUi(Sub()
                              ' Nine cluster identification boxes are compared in parallel. The
                              ' diagnosis code bytes match those asserted for can250k in the
                              ' detection theory.
                              Assert.Equal({"00F00400", "278002103", "A2C530814", "080516000123", "278002103-01.02", "SW2.01.07", "08/04/21 B0017", "20080516", "3A9105C720"},
                                           {form.TextBox_Cluster_Diagnosis_Code_Bytes.Text, form.TextBox_Cluster_BRP_Part_Number.Text, form.TextBox_Cluster_Supplier_Part_Number.Text,
                                            form.TextBox_Cluster_Serial_Number.Text, form.TextBox_Cluster_BRP_Calibration_Number.Text, form.TextBox_Cluster_Supplier_Software_Number.Text,
                                            form.TextBox_Cluster_Code_Modification_Fingerprint.Text, form.TextBox_Cluster_Delivery_Date.Text, form.TextBox_Cluster_Security_Encoding.Text})
                              ' The Cluster page's value list shows cluster hours and supercharger
                              ' hours.
                              Assert.Equal("Cluster hours=179 Hours  42 Min|Super charger hours=3 Hours  0 Min", Values(form.Cluster))
                              ' The combo boxes show the cluster's stored language, units, compass
                              ' pitch and model year as their Text.
                              Assert.Equal({"French", "US", "29", "1"}, {form.ComboBox_CAN_Cluster_Langauge.Text, form.ComboBox_CAN_Cluster_Units.Text, form.ComboBox_CAN_Cluster_Compass_Pitch.Text, form.ComboBox_CAN_Cluster_Model_Year.Text})
                              ' The Cluster page is selected first so that Button_Marry.Visible
                              ' reports the button's own state.
                              form.Main.SelectedTab = form.Cluster
                              ' Security encoding = the ECM's module compatibility identification: married.
                              Assert.False(form.Button_Marry.Visible)
                          End Sub)
    End Sub

    <Fact>
    Public Sub The_MPEM_information_and_the_lamps_the_vehicle_has()
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("can250k.scenario")
        ScanToolHost.OnUi(Sub()
                              ' The MPEM's "serviced by" value on this CAN vehicle is TECH0.
                              Assert.Equal("TECH0", form.Label_LastServicedBy.Text)
                              ' Trim removes the padding around the hour text boxes. The other
                              ' three boxes are compared exactly.
                              Assert.Equal({"180 Hours", "25 Hours", "2780012345", "03", "K0417"},
                                           {form.TextBox_MPEM_Hours.Text.Trim(), form.TextBox_MPEM_Service_Hours.Text.Trim(), form.TextBox_MPEM_BRP_Software_Number.Text, form.TextBox_MPEM_Diagnosis_Version.Text, form.TextBox_MPEM_Control_Number.Text})
                              ' Only the MPEM option boxes that are checked are listed, joined by
                              ' "|" in control order.
                              Assert.Equal("Speed|Lake temperature|VTS", String.Join("|", form.MPEMInfo.Controls.OfType(Of CheckBox).Where(Function(c) c.Checked).Select(Function(c) c.Text)))
                              ' The Indicators page is selected so that the lamp Visible values
                              ' are meaningful.
                              form.Main.SelectedTab = form.Indicators
                              ' Application code FF with an MPEM: its button lamps; the ECM's follow DCB_00200600.
                              Assert.Equal({True, False}, {form.Led_MPEM_Mode_Button.Visible, form.LED_MPEM_Stalled.Visible})
                              ' Of the ECM lamps, Running and TOPS are shown and Low Oil is
                              ' hidden.
                              Assert.Equal({True, True, False}, {form.LED_ECU_Running.Visible, form.LED_ECU_TOPS.Visible, form.LED_ECU_Low_Oil.Visible})
                          End Sub)
    End Sub

    <Fact>
    Public Sub The_developer_level_sees_the_MPEM_image_bytes()
        ' The licence register is set before the program starts, because the licence check runs at
        ' start. These values give the level that adds the Developer tab.
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("dess.scenario", beforeStart:=Sub() FTD2XX_NET.InterfaceStandIn.SetLicenceRegister(&H26, &H54))
        ScanToolHost.OnUi(Sub()
                              ' Assert.Contains checks that the Developer page object is one of
                              ' Main's tab pages.
                              Assert.Contains(form.Developer, form.Main.TabPages.Cast(Of TabPage))
                              Dim rows = form.DataGridView1.Rows
                              ' Grid rows are indexed from 0 while column 0 holds a 1-based
                              ' position, so row 133 shows position 134.
                              Assert.Equal({"134", "59"}, {rows(133).Cells(0).Value.ToString, rows(133).Cells(1).Value.ToString})
                              ' Row 248 is MPEM byte 249, the byte the dual-engine test edits from
                              ' 05 to 04.
                              Assert.Equal({"249", "05"}, {rows(248).Cells(0).Value.ToString, rows(248).Cells(1).Value.ToString})
                          End Sub)
    End Sub

    ' No vehicle: disconnected, still looking; a vehicle plugged into the open interface is read
    ' once, then only asked whether it is there; taken away, the display returns to the first run.
    <Fact>
    Public Sub A_vehicle_is_read_once_while_it_stays_and_dropped_when_taken_away()
        ' The program is started on a scenario with an interface but no vehicle, and the named
        ' button is clicked to begin Sea-Doo/Ski-Doo detection.
        Dim form As ScanTool.Form1 = ScanToolHost.StartProgram("interface-only.scenario", "Btn_SeaDoo_and_SkiDoo")
        ' At least two "F4 11" requests show that the search keeps repeating while nothing
        ' answers.
        ScanToolHost.WaitUntil(Function() ScanToolHost.Sent("F4 11") >= 2, "two searches")
        ScanToolHost.OnUi(Sub() Assert.Same(form.Vehicle_Disconnected_Image, form.ToolStripSplitButton2.Image))
        ' Switching the scenario and reloading it on the UI thread puts a vehicle behind the
        ' interface that is already open, without restarting the program.
        ScanToolHost.UseScenario("can500k.scenario")
        ScanToolHost.OnUi(Sub() FTD2XX_NET.InterfaceStandIn.ReloadScenario())
        ' The connected image is compared by reference with the form's own image field.
        ScanToolHost.WaitUntil(Function() form.ToolStripSplitButton2.Image Is form.Vehicle_Connected_Image, "the vehicle")
        ' Detection and the fault read ask the ECM once each; then each tick asks again.
        ScanToolHost.WaitUntil(Function() ScanToolHost.Sent("FE EF 07 10 01") >= 4, "two presence checks")
        ' "F4 80" went out only once, so later ticks did not read the vehicle again.
        Assert.Equal(1, ScanToolHost.Sent("F4 80"))
        ' Going back to the interface-only scenario takes the vehicle away.
        ScanToolHost.UseScenario("interface-only.scenario")
        ScanToolHost.OnUi(Sub() FTD2XX_NET.InterfaceStandIn.ReloadScenario())
        ScanToolHost.WaitUntil(Function() form.ToolStripSplitButton2.Image Is form.Vehicle_Disconnected_Image, "the vehicle gone")
        ScanToolHost.OnUi(Sub()
                              ' Only the tabs available without a vehicle remain.
                              Assert.Equal("VinUsed About Config Report_Config", ScanToolHost.Tabs(form))
                              ' MPEM_last_read_type returns to FirstTimeRun, so the next vehicle
                              ' is handled as a first read.
                              Assert.Equal("FirstTimeRun", form.MPEM_last_read_type)
                              ' The detection timer stays enabled, so the search for a vehicle
                              ' goes on.
                              Assert.True(form.Timer_MPEM_ECU_Detection.Enabled)
                          End Sub)
    End Sub

End Class
