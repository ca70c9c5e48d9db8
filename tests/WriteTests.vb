' Writing to the vehicle (Form1.Vehicle_Writes.vb): edits, resets and settings, then File > Write to Vehicle
' (write_data), run from the program's start behind the licence check; the stand-in's journal and
' MPEM image show what went out.
Public Class WriteTests

    ' Runs the action on the UI thread; returns the journal lines it added.
    Private Shared Function Sent(ByVal action As Action) As String
        ' The journal length is taken before the action and the tail is cut after it, all in one
        ' UI-thread call. Only lines appended while the action runs synchronously are returned,
        ' and this relies on the journal only growing.
        Return ScanToolHost.OnUi(Function()
                                     Dim before As Integer = ScanToolHost.Journal().Length
                                     action()
                                     Return ScanToolHost.Journal().Substring(before)
                                 End Function)
    End Function

    ' The edit, then File > Write to Vehicle, after a pause that lets the detection timer ask again.
    Private Shared Function Write(ByVal form As ScanTool.Form1, ByVal edit As Action) As String
        ' The pause runs before the edit, so the edit and the write happen in one UI-thread call
        ' right after a detection tick.
        ScanToolHost.WaitForDetectionTick()
        Return Sent(Sub()
                        edit()
                        ' PerformClick raises the menu item's Click handler synchronously, so
                        ' everything the write sends falls inside Sent's window.
                        form.WriteToVehicleToolStripMenuItem.PerformClick()
                    End Sub)
    End Function

    ' Each "|"-separated part occurs in the text after the one before it.
    Private Shared Sub InOrder(ByVal parts As String, ByVal text As String)
        ' "at" holds the position of the last match. Each search starts there, not after it, so
        ' two equal parts in a row can both match one occurrence.
        Dim at As Integer = 0
        For Each p In parts.Split("|"c)
            at = text.IndexOf(p, at)
            ' A failed part reports the whole journal text, to show what was sent instead.
            Assert.True(at >= 0, "'" & p & "' not sent in order in:" & vbLf & text)
        Next
    End Sub

    ''' <summary>
    ''' "first" is a 1-based MPEM byte position, matching the developer grid. Image(154, 9) returns
    ''' zero-based bytes 153 to 161 as ASCII text.
    ''' </summary>
    Private Shared Function Image(ByVal first As Integer, ByVal count As Integer) As String
        Return Text.Encoding.ASCII.GetString(FTD2XX_NET.InterfaceStandIn.MpemImage(), first - 1, count)
    End Function

    ''' <summary>
    ''' This is True if any message shown so far starts with the remove-the-key text.
    ''' </summary>
    Private Shared Function KeyOff() As Boolean
        Return ScanToolHost.Messages.Any(Function(m) m.StartsWith("To complete the write you must remove the key"))
    End Function

    ''' <summary>
    ''' Journal lines show a request and, after "-&gt;", its answer or "(none)". The DESS and DI
    ''' sequences bracket the write with the same opening requests and repeat them afterwards.
    ''' </summary>
    <Theory>
    <InlineData("dess.scenario", "F2 01 -> (none)|F2 02 -> 01|F2 11 01 A1|F2 12 -> (none)|F2 01 -> (none)|F2 02 -> 01")>
    <InlineData("di.scenario", "F2 34 -> 02|F2 02 -> 01|F2 11 01 0C|F2 4B -> 00|F2 34 -> 02|F2 02 -> 01")>
    <InlineData("can250k.scenario", "F4 17 07 10 01 02 27 19|F8 04 4A 41 4E 45 20 44 4F 45 20")>
    <InlineData("can500k.scenario", "F4 17 07 10 01 02 27 19|FE E7 ->|F8 04 4A 41 4E 45 20 44 4F 45 20|FE E8 ->")>
    Public Sub Write_to_vehicle_sends_what_changed(ByVal scenario As String, ByVal sequence As String)
        ' The only edit is the customer name, so the expected sequence is the traffic that one
        ' change causes for each vehicle kind.
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle(scenario)
        Dim journal As String = Write(form, Sub() form.MPEM_Customer.Text = "JANE DOE")
        InOrder(sequence, journal)
        ' The CAN scenarios are recognised only by the "can" prefix of their file name.
        Dim can As Boolean = scenario.StartsWith("can")
        ' CAN vehicles and the others finish with different status texts.
        ScanToolHost.OnUi(Sub() Assert.Equal(If(can, "Completed Writing Data", "Write Complete"), form.ToolStripStatusLabel2.Text))
        ' On non-CAN vehicles the name lands in the MPEM image at bytes 154 to 162. The
        ' 8-character "JANE DOE" is padded with one space to fill the 9 bytes.
        If Not can Then Assert.Equal("JANE DOE ", Image(154, 9))
        ' 250K has no closing request: the user takes the key out.
        Assert.Equal(scenario = "can250k.scenario", KeyOff())
        ' Only the 500K vehicle sends FE E7.
        Assert.Equal(scenario = "can500k.scenario", journal.Contains("FE E7"))
    End Sub

    ' Limited licences have one credit here. A VIN not in the used list takes it once; with none
    ' left, another vehicle is not written.
    <Theory>
    <InlineData(True, False)>
    <InlineData(False, False)>
    <InlineData(False, True)>
    Public Sub The_VIN_is_edited_only_when_unlimited_and_a_new_VIN_uses_a_credit(ByVal unlimited As Boolean, ByVal listed As Boolean)
        ' The licence register is set to an unlimited or a limited value before start. When
        ' listed, this vehicle's VIN is first added to the used-VIN list.
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("can500k.scenario", beforeStart:=Sub()
                                                                 FTD2XX_NET.InterfaceStandIn.SetLicenceRegister(&H8, If(unlimited, &H62, 1))
                                                                 If listed Then FTD2XX_NET.InterfaceStandIn.AddUsedVin("YDV24680E909")
                                                             End Sub)
        ' The VIN box is read-only unless the licence is unlimited.
        ScanToolHost.OnUi(Sub() Assert.Equal(Not unlimited, form.MPEM_Vin.ReadOnly))
        ' Two writes are made, the second with no edit, so a credit taken twice for the same
        ' vehicle would show in the count below.
        Dim journal As String = Write(form, Sub() If unlimited Then form.MPEM_Vin.Text = "YDV99999Z999")
        journal &= Write(form, Sub() Return)
        ' The VIN write line appears only when the edited VIN could be typed in, which requires an
        ' unlimited licence.
        Assert.Equal(unlimited, journal.Contains("F8 03 59 44 56 39 39 39 39 39 5A 39 39 39 20 20 20 20 20 20 20 20 00 ->"))
        ' Splitting on "F5 12" gives one more piece than there are occurrences, so one occurrence
        ' gives 2 pieces and a count of 1. A credit is taken once, and only when the licence is
        ' limited and the VIN was not yet listed.
        Assert.Equal(If(unlimited Or listed, 0, 1), journal.Split({"F5 12"}, StringSplitOptions.None).Length - 1)
        ' Unlimited licences show N/A. Limited ones show 1 used and a remaining limit of 1 if the
        ' VIN was already listed, or 0 once the credit was spent.
        ScanToolHost.OnUi(Sub() Assert.Equal(If(unlimited, {"N/A", "N/A"}, {If(listed, "1", "0"), "1"}), {form.TextBox_Vin_Limit.Text, form.TextBox_Vin_Used.Text}))
        ' Only the limited, unlisted case, whose single credit is now spent, goes on to test
        ' another vehicle.
        If unlimited Or listed Then Return
        ' The vehicle is swapped for the iS vehicle, detected as 500K, whose VIN was never
        ' credited.
        ScanToolHost.SwapVehicle(form, "is.scenario", "500K")
        ' No "F4 17" request is sent, so the write never starts without a credit.
        Assert.DoesNotContain("F4 17", Write(form, Sub() Return))
        Assert.Contains("No VIN credits left", ScanToolHost.Messages)
    End Sub

    ' A module without a VIN asks for one while it is read (NeedVin); Write to Vehicle sends it.
    <Fact>
    Public Sub A_VIN_entered_for_a_module_without_one_is_written()
        ' EVDAREL_DEVICE names the scenario file. Prepending puts the added F4 80 answer ahead of
        ' the file's existing lines.
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("can250k.scenario", beforeStart:=Sub()
                                                                  Dim device As String = Environment.GetEnvironmentVariable("EVDAREL_DEVICE")
                                                                  File.WriteAllText(device, "F4 80 -> 07 10 01 10 13 61 90 20*3  07 10 01 21 20*6  07 10 01 22 20*6  07 10 01 23 20 20 00*4" & vbLf & File.ReadAllText(device))
                                                                  ' The NeedVin dialog is answered automatically: the
                                                                  ' VIN is typed in and OK is clicked, letting the
                                                                  ' read go on.
                                                                  ScanToolHost.Answer("NeedVin", New Action(Of Form)(Sub(dialog)
                                                                                                                         CType(dialog, ScanTool.NeedVin).TextBox_VIN.Text = "YDV12345A606"
                                                                                                                         CType(dialog, ScanTool.NeedVin).OK_Button.PerformClick()
                                                                                                                     End Sub))
                                                              End Sub)
        ' The entered VIN shows on the form, once its padding is trimmed.
        ScanToolHost.OnUi(Sub() Assert.Equal("YDV12345A606", form.MPEM_Vin.Text.Trim()))
        ' The write sends the entered VIN on an F8 03 line without any edit in this write.
        Assert.Contains("F8 03 59 44 56 31 32 33 34 35 41 36 30 36 00 00 00 00 00 00 00 00 00 ->", Write(form, Sub() Return))
    End Sub

    <Fact>
    Public Sub Owner_engine_model_and_purchase_date_are_written()
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("can250k.scenario")
        Dim journal As String = Write(form, Sub()
                                                ' The fields are edited in one order, but the check
                                                ' below expects engine, model, customer and then
                                                ' purchase date.
                                                form.MPEM_Customer.Text = "JANE DOE"
                                                form.MPEM_Engine.Text = "7771234"
                                                form.MPEM_Model.Text = "995B"
                                                form.MPEM_Purchase_Date.Text = "090715"
                                            End Sub)
        ' The purchase date "090715" is sent as the three pairs 09 07 15, as typed, not as ASCII.
        InOrder("F8 06 37 37 37 31 32 33 34 37 41|F8 07 39 39 35 42|F8 04 4A 41 4E 45 20|F8 05 09 07 15", journal)
    End Sub

    <Theory>
    <InlineData("dess.scenario")>
    <InlineData("can250k.scenario")>
    Public Sub Service_resets_stamp_the_date_and_who_serviced(ByVal scenario As String)
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle(scenario)
        ' The DESS vehicle has application code 05, so it has the extra reset buttons; the 250K
        ' vehicle does not.
        Dim dess As Boolean = scenario = "dess.scenario"
        ' Application code 05 (dual engines, rental hours) has the starboard and rental resets.
        ScanToolHost.OnUi(Sub() Assert.Equal({dess, dess}, {form.Button_Reset_Starboard.Visible, form.Button_Reset_RentalHours.Visible}))
        Dim journal As String = Write(form, Sub()
                                                form.TextBox_Service_By_Setting.Text = "TECH01"
                                                form.Button_Reset_Service.PerformClick()
                                                ' In a single-line If, every statement joined by ":"
                                                ' is conditional, so both extra resets are clicked
                                                ' only for DESS.
                                                If dess Then form.Button_Reset_Starboard.PerformClick() : form.Button_Reset_RentalHours.PerformClick()
                                            End Sub)
        ' Today's date is formatted yyMMdd, the same form as the service date stamped by the
        ' write.
        Dim today As String = Date.Now.ToString("yyMMdd")
        If dess Then
            ' The bytes at zero-based offsets 65 to 67 and 99 to 104 are the cleared counters, and
            ' all nine must be 0 after the resets.
            Assert.Equal({0, 0, 0, 0, 0, 0, 0, 0, 0}, FTD2XX_NET.InterfaceStandIn.MpemImage().Skip(65).Take(3).Concat(FTD2XX_NET.InterfaceStandIn.MpemImage().Skip(99).Take(6)).Select(Function(b) CInt(b)))
            ' Bytes 106 to 111 hold today's date as yyMMdd text.
            Assert.Equal(today, Image(106, 6))
            ' Bytes 243 to 248 hold the six characters typed in "serviced by".
            Assert.Equal("TECH01", Image(243, 6))
        Else
            ' Who (5 characters), the date (pairs as stored), hours and the maintenance light, MPEM hours.
            InOrder("F8 08 54 45 43 48 30|F8 09 " & today.Substring(0, 2) & " " & today.Substring(2, 2) & " " & today.Substring(4) & "|F8 10 2A 30 00|F8 2B|FD 72", journal)
        End If
    End Sub

    <Theory>
    <InlineData("etec.scenario", "Button_Reset_TripDist1 Button_Reset_TripDist2 Button_Reset_TripHours", "FE E7|FD 50|FD 52|FD 53|FE E8")>
    <InlineData("is.scenario", "Button_Reset_Super_Charger", "FE E7|FE E0|FE E8")>
    Public Sub Trip_and_supercharger_resets_clear_the_cluster_counters(ByVal scenario As String, ByVal buttons As String, ByVal sequence As String)
        ' On both vehicles the cluster counter resets are sent between FE E7 and FE E8.
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle(scenario)
        InOrder(sequence, Write(form, Sub()
                                          For Each b In buttons.Split(" "c)
                                              ' Find with True searches every nested control.
                                              ' Index 0 throws if no control has that name.
                                              Dim button As Button = form.Controls.Find(b, True)(0)
                                              ' The button name is passed as the failure message,
                                              ' to show which button was hidden.
                                              Assert.True(button.Visible, b)
                                              button.PerformClick()
                                          Next
                                      End Sub))
    End Sub

    <Fact>
    Public Sub An_unmarried_cluster_is_married_to_the_ECM()
        ' Sent is used instead of Write, because marrying goes out on the button click itself,
        ' without Write to Vehicle.
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("is.scenario")
        Assert.Contains("FB 60 C4 50 1B 7E 02 00 00 00 00", Sent(Sub()
                                                                   ' The Cluster page is selected so that
                                                                   ' Button_Marry.Visible is meaningful. On this
                                                                   ' vehicle the cluster is not yet married.
                                                                   form.Main.SelectedTab = form.Cluster
                                                                   Assert.True(form.Button_Marry.Visible)
                                                                   form.Button_Marry.PerformClick()
                                                               End Sub))
    End Sub

    <Fact>
    Public Sub Cluster_settings_are_written()
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("can250k.scenario")
        ' Each setting goes out on its own FB line, in the order language, units, compass pitch,
        ' model year.
        InOrder("FB 26 02|FB 32 01|FB 25 33|FB 30 00", Write(form, Sub()
                                                                      form.ComboBox_CAN_Cluster_Langauge.SelectedIndex = 2 ' Spanish
                                                                      form.ComboBox_CAN_Cluster_Units.SelectedIndex = 0 ' Metric
                                                                      form.ComboBox_CAN_Cluster_Compass_Pitch.SelectedIndex = 1 ' 33
                                                                      form.ComboBox_CAN_Cluster_Model_Year.SelectedIndex = 0
                                                                  End Sub))
    End Sub

    <Theory>
    <InlineData("can250k.scenario", "F8 0A 05 01 81 00 00|FA 19 17")>
    <InlineData("etec.scenario", "E1 26 00 00 00 08")>
    Public Sub ECM_and_MPEM_options_are_written(ByVal scenario As String, ByVal sequence As String)
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle(scenario)
        InOrder(sequence, Write(form, Sub()
                                          ' ETEC unchecks electric start, which is checked and
                                          ' shown when the vehicle is read. The other vehicle sets
                                          ' one ECM variant bit and one MPEM option.
                                          If scenario = "etec.scenario" Then
                                              form.Chkb_With_Electric_Start.Checked = False
                                          Else
                                              ' Variant byte 2 bit 0; MPEM option bit 2 (compass).
                                              CType(form.GroupBox_ECM_Options.Controls("VCB2_0"), CheckBox).Checked = True
                                              ' Controls("name") looks only among MPEMInfo's
                                              ' direct children.
                                              CType(form.MPEMInfo.Controls("MPEM_Option_2"), CheckBox).Checked = True
                                          End If
                                      End Sub))
    End Sub

    <Theory>
    <InlineData("sdi.scenario", 5, 10, "F6 61 8A")>
    <InlineData("powertek.scenario", 3, 5, "F4 17 07 10 01 02 10 89|F4 17 07 10 01 04 30 45 07 02 00 00|F4 17 07 10 01 02 10 81")>
    Public Sub The_ignition_timing_is_written(ByVal scenario As String, ByVal shown As Integer, ByVal chosen As Integer, ByVal sequence As String)
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle(scenario)
        ' The SDI vehicle uses one timing combo box and PowerTek uses the other.
        Dim box As ComboBox = If(scenario = "sdi.scenario", form.ComboBox_Timing_Offset, form.ComboBox_Timing_Offset_PT)
        ScanToolHost.OnUi(Sub()
                              form.Main.SelectedTab = form.CAN_ECU_Settings
                              ' The box must be visible on CAN_ECU_Settings and already show the
                              ' index read from the vehicle, before it is changed.
                              Assert.True(box.Visible And box.SelectedIndex = shown)
                          End Sub)
        ' PowerTek's sequence brackets the timing write between two other F4 17 requests, while
        ' SDI sends a single F6 line.
        InOrder(sequence, Write(form, Sub() box.SelectedIndex = chosen))
    End Sub

    <Fact>
    Public Sub The_throttle_closed_position_is_reset()
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("sdi.scenario")
        ' This test does not go through Write, so it waits for a detection tick itself before
        ' clicking.
        ScanToolHost.WaitForDetectionTick()
        InOrder("F8 20 -> 01|F8 30 -> 70", Sent(Sub()
                                                         form.Main.SelectedTab = form.CAN_ECU_Settings
                                                         form.Button_Reset_TPS.PerformClick()
                                                     End Sub))
        ' The throttle reset ends with the remove-the-key message.
        Assert.True(KeyOff())
    End Sub

    <Fact>
    Public Sub The_ETEC_break_in_is_restarted_and_ended_and_read_again()
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("etec-breakin.scenario")
        ScanToolHost.OnUi(Sub() form.Main.SelectedTab = form.e_settings)
        ' After the restart command, the engine is asked again for the break-in value, and the
        ' label shows 99 % from that read.
        InOrder("E1 15|F4 17 07 10 01 03 22 37 32", Sent(Sub() form.Button_Restart_Break_In.PerformClick()))
        ScanToolHost.OnUi(Sub() Assert.Equal("Breakin Left: 99 %", form.Label_ETEC_Breakin.Text))
        ' Ending the break-in uses the same re-read request, after which the label shows 0 %.
        InOrder("E1 33|F4 17 07 10 01 03 22 37 32", Sent(Sub() form.Button_End_Break_In.PerformClick()))
        ScanToolHost.OnUi(Sub() Assert.Equal("Breakin Left: 0 %", form.Label_ETEC_Breakin.Text))
    End Sub

    ' Filling the display (ETEC check boxes included) marks nothing to write and leaves the image.
    <Theory>
    <InlineData("dess.scenario")>
    <InlineData("etec.scenario")>
    Public Sub Showing_a_vehicle_marks_nothing_to_write(ByVal scenario As String)
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle(scenario)
        ScanToolHost.OnUi(Sub()
                              ' Reflection lists the public fields whose names match the Like
                              ' pattern "*CAN_NT[CW]_*" and whose value is True. Filling the
                              ' display must leave none of them set.
                              Assert.Empty(form.GetType().GetFields().Where(Function(f) f.Name Like "*CAN_NT[CW]_*" AndAlso CBool(f.GetValue(form))).Select(Function(f) f.Name))
                              ' The form's MPEM array has one extra leading element, so after
                              ' Skip(1) its element n lines up with image byte n. The read image
                              ' is kept unchanged.
                              If scenario = "dess.scenario" Then Assert.Equal(FTD2XX_NET.InterfaceStandIn.MpemImage(), form.MPEM.Skip(1))
                          End Sub)
    End Sub

    ' Another vehicle put behind the open interface after a detection tick, just before the write:
    ' refused unless the licence is unlimited, which writes without reading the vehicle first.
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub A_switched_vehicle_is_refused_unless_unlimited(ByVal unlimited As Boolean)
        ' Only the unlimited case changes the licence register, and the limited case keeps the
        ' scenario's own licence.
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("dess.scenario", beforeStart:=Sub() If unlimited Then FTD2XX_NET.InterfaceStandIn.SetLicenceRegister(&H8, &H62))
        ' The swap runs inside the edit, after the detection tick and just before the write, so
        ' the switch is seen only by the write itself.
        Dim journal As String = Write(form, Sub()
                                                ScanToolHost.UseScenario("dess-switched.scenario")
                                                FTD2XX_NET.InterfaceStandIn.ReloadScenario()
                                            End Sub)
        ' The switched-vehicle message appears only when the licence is limited.
        Assert.Equal(Not unlimited, ScanToolHost.Messages.Contains("Vehicle was switched! Please connect back the original Vehicle"))
        ' F2 11 is sent only on the unlimited write.
        Assert.Equal(unlimited, journal.Contains("F2 11"))
        ' Whichever of F2 01 and F2 11 comes first is taken. A limited write starts with F2 01 and
        ' stops there, while an unlimited one goes straight to F2 11.
        Assert.Equal(If(unlimited, "F2 11", "F2 01"), Text.RegularExpressions.Regex.Match(journal, "F2 (01|11)").Value)
        ' Bytes 134 to 145 hold the VIN. The unlimited write puts the original vehicle's VIN on
        ' the switched vehicle, while the refused write leaves the switched VIN.
        Assert.Equal(If(unlimited, "YDV31234L506", "YDV77777K707"), Image(134, 12))
    End Sub

End Class
