Imports System.Text.RegularExpressions

' Output tests (EActivate, Activate_iBR, Activate_iS tabs) and keys (Keys tab) of Sea-Doo / Ski-Doo
' vehicles (Form1.Output_Tests_and_Keys.vb), from the program's start behind the licence check.
Public Class OutputTestsKeysTests

    Private Shared Function Lines() As String()
        ' Empty entries are dropped, so a trailing line feed adds no line to the count.
        Return ScanToolHost.Journal().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ' Presses the buttons of the tab in turn and returns the requests they sent, without the
    ' buffer cleaning and the presence checks of the detection timer.
    Private Shared Function Press(ByVal form As ScanTool.Form1, ByVal tab As String, ByVal buttons As String) As String
        ' The line count before the presses marks where this call's requests begin in the journal.
        Dim before As Integer = Lines().Length
        ScanToolHost.OnUi(Sub()
                              form.Main.SelectedTab = form.Main.TabPages(tab)
                              For Each b In buttons.Split(" "c)
                                  ' Single fails the test when the name matches no control on the
                                  ' tab or more than one.
                                  CType(form.Main.SelectedTab.Controls.Find(b, True).Single(), Button).PerformClick()
                              Next
                          End Sub)
        ' Each new line gives the text after its first five characters up to " ->", for example
        ' "F8 13"; F4 12 and FE EF requests are then left out.
        Return String.Join(" ", Lines().Skip(before).Select(Function(l) l.Substring(5, l.IndexOf(" ->") - 5)).Where(Function(c) c <> "F4 12" And Not c.StartsWith("FE EF")))
    End Function

    ' "F8 13*3" = "F8 13 F8 13 F8 13".
    Private Shared Function Expand(ByVal requests As String) As String
        ' A two-token request followed by *n is repeated n times, so "00 00*14" becomes fourteen
        ' "00 00" pairs, 28 bytes.
        Return Regex.Replace(requests, "(\w\w \w\w)\*(\d+)", Function(m) String.Join(" ", Enumerable.Repeat(m.Groups(1).Value, CInt(m.Groups(2).Value))))
    End Function

    ' A raw request to the ECM 0710: F4 17 07 10 01 <data> 00 00.
    Private Shared Function Raw(ByVal data As String) As String
        Return "F4 17 07 10 01 " & data & " 00 00"
    End Function

    ' An ETEC output on, then off, inside a diagnostic session.
    Private Shared Function Session(ByVal output As String, ByVal onValue As String) As String
        ' Four raw requests in order: 02 10 89, the output set to its on value, the same output
        ' set to 00, then 02 10 81; only the output byte and the on value vary.
        Return String.Join(" ", Raw("02 10 89 00 00"), Raw("04 30 " & output & " 07 " & onValue), Raw("04 30 " & output & " 07 00"), Raw("02 10 81 00 00"))
    End Function

    ' The buzzers, fuel pump and fuel relief run until their message box is answered. On 500K
    ' injectors and coils 1 and 2 swap requests; on 250K they do not.
    <Theory>
    <InlineData("can500k.scenario", "Buzzer Cluster_Buzzer Fuel_Injector_1 Fuel_Injector_2 Fuel_Injector_3 Coil1 Coil2 Coil3 Fuel_Pump Fuel_Pressure_Relief",
        "F8 18 F8 19 F8 1A F6 A0 F6 A1 F8 11 F8 13*10 F8 11 F8 12*10 F8 11 F8 14*10 F8 11 F8 16*10 F8 11 F8 15*10 F8 11 F8 17*10 F8 18 F8 21 F8 22 F8 18 F8 1B F8 1F", 4)>
    <InlineData("can250k.scenario", "Fuel_Injector_1 Fuel_Injector_2 Coil1 Coil2", "F8 11 F8 12*10 F8 11 F8 13*10 F8 11 F8 15*10 F8 11 F8 16*10", 0)>
    <InlineData("blowby.scenario", "BlowByValve", "F8 18 F8 23 F8 24", 0)>
    <InlineData("rave.scenario", "RaveValve", "F8 18 F8 25 F8 26", 0)>
    Public Sub Sea_Doo_CAN_tests_send_their_requests(ByVal scenario As String, ByVal buttons As String, ByVal requests As String, ByVal boxes As Integer)
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle(scenario)
        Dim shown As Integer = ScanToolHost.Messages.Count
        ' One OK answer is queued per expected message box before the presses, so the buttons that
        ' wait on a box can return.
        For i = 1 To boxes
            ScanToolHost.Answer("MessageBox", DialogResult.OK)
        Next
        ' Each button word is prefixed with Button_CAN_ and the expected requests are expanded
        ' before the comparison.
        Assert.Equal(Expand(requests), Press(form, "EActivate", "Button_CAN_" & buttons.Replace(" ", " Button_CAN_")))
        ' Exactly boxes new messages appear, four on 500K and none for the other scenarios.
        Assert.Equal(boxes, ScanToolHost.Messages.Count - shown)
    End Sub

    ' A shut-down cylinder's button re-enables; F827 brings all cylinders back.
    <Fact>
    Public Sub Cylinder_shut_down_buttons_disable_a_coil_and_re_enable_them_all()
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("can500k.scenario")
        ' F8 18 is sent ahead of each disable request, F8 28 for coil 1 and F8 2A for coil 3.
        Assert.Equal("F8 18 F8 28 F8 18 F8 2A", Press(form, "EActivate", "Button_CAN_Disable_Coil1 Button_CAN_Disable_Coil3"))
        Dim texts = Function() ScanToolHost.OnUi(Function() String.Join("|", form.GroupBox_Activate_Disable.Controls.Cast(Of Control).Select(Function(b) b.Text)))
        ' The shut-down coils' buttons now read Enable, while coil 2 is untouched.
        Assert.Equal("Enable Coil 1|Disable Coil 2|Enable Coil 3", texts())
        ' Pressing one Enable button sends only F8 27 and restores all three captions, not just
        ' that of coil 3.
        Assert.Equal("F8 27", Press(form, "EActivate", "Button_CAN_Disable_Coil3"))
        Assert.Equal("Disable Coil 1|Disable Coil 2|Disable Coil 3", texts())
    End Sub

    <Fact>
    Public Sub ETEC_tests_switch_their_output_inside_a_diagnostic_session()
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("etec.scenario")
        ' Fuel pump enable and disable send single raw requests with no session around them,
        ' enable with value 00 and disable with 01.
        Assert.Equal(String.Join(" ", Session("57", "02"), Session("57", "01"), Session("56", "02"), Session("56", "01"), Session("55", "01"),
                                 Session("52", "01"), Raw("04 30 43 07 00"), Raw("04 30 43 07 01"), Session("58", "01")),
                     Press(form, "EActivate", "Btn_PTO_Spark Btn_MAG_Spark Btn_PTO_Injector Btn_MAG_Injector Btn_RAVE_Soleniod Btn_Battery_Relay Btn_Fuel_Pump_Enable Btn_Fuel_Pump_Disable Btn_Accessory_Relay"))
    End Sub

    <Theory>
    <InlineData("can500k.scenario", "iBR", "FE 31 FE 30 FE 33 FE 32")>
    <InlineData("is.scenario", "iS", "FE 41 FE 40 FE 43 FE 42")>
    Public Sub iBR_and_iS_move_and_lock(ByVal scenario As String, ByVal part As String, ByVal requests As String)
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle(scenario)
        Dim b As String = "Button_" & part & "_"
        ' Up, Down, Lock and Unlock are pressed in that order, giving the second bytes 31, 30, 33,
        ' 32 for iBR and 41, 40, 43, 42 for iS.
        Assert.Equal(requests, Press(form, "Activate_" & part, b & "Up " & b & "Down " & b & "Lock " & b & "Unlock"))
    End Sub

    ' The rows with a key, "row type id", and the Add buttons shown.
    Private Shared Function Keys(ByVal form As ScanTool.Form1) As String
        Return ScanToolHost.OnUi(Function()
                                     form.Main.SelectedTab = form.Keys
                                     ' Rows whose type cell is empty or Nothing are left out,
                                     ' since CStr(Nothing) compares equal to "".
                                     Dim rows = form.DataGridView_Keys.Rows.Cast(Of DataGridViewRow).Where(Function(r) CStr(r.Cells(1).Value) <> "")
                                     Dim shown = {form.Button_Add_Normal_Key, form.Button_Add_Learning_Key, form.Button_Add_Rental_Key}.Where(Function(x) x.Visible)
                                     ' Rows are joined by bars, then "; " and the captions of the
                                     ' visible Add buttons, which shows the key types allowed.
                                     Return String.Join("|", rows.Select(Function(r) r.Cells(0).Value & " " & r.Cells(1).Value & " " & r.Cells(2).Value)) & "; " & String.Join(" ", shown.Select(Function(x) x.Text))
                                 End Function)
    End Function

    <Theory>
    <InlineData("dess.scenario", "Key 1 Normal A1B2C3D4E5F6|Key 2 Rental 112233445566; Add Normal Key")>
    <InlineData("can250k.scenario", "Key 1 Normal 4E218A03B711|Key 2 Rental 4E218A03B712; Add Normal Key Add Learning Key Add Rental Key")>
    <InlineData("etec.scenario", "Key 1 Normal 5C7D0E91A204; Add Normal Key")>
    Public Sub The_keys_tab_lists_the_keys_and_offers_the_types_the_options_allow(ByVal scenario As String, ByVal shown As String)
        Assert.Equal(shown, Keys(ScanToolHost.StartVehicle(scenario)))
    End Sub

    <Fact>
    Public Sub Each_key_type_is_added_from_the_post_and_written_to_the_ECM()
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("keys500k.scenario")
        ' Each add sends one F4 C9, three presses giving three new keys.
        Assert.Equal("F4 C9 F4 C9 F4 C9", Press(form, "Keys", "Button_Add_Normal_Key Button_Add_Learning_Key Button_Add_Rental_Key"))
        ' The new keys fill slots 2 to 4 behind Key 1, one for each type pressed.
        Assert.Equal("Key 1 Learning 601F33C1094A|Key 2 Normal 710A0152C4E8|Key 3 Learning 710A0252C4E9|Key 4 Rental 710A0352C4EA; Add Normal Key Add Learning Key Add Rental Key", Keys(form))
        ScanToolHost.OnUi(Sub()
                              ' CAN_NTW_Keys is set by the adds and cleared by the write to the
                              ' vehicle.
                              Assert.True(form.CAN_NTW_Keys)
                              form.WriteToVehicleToolStripMenuItem.PerformClick()
                              Assert.False(form.CAN_NTW_Keys)
                          End Sub)
        ' Each key is written as a type byte and its six id bytes, matching the table: 02 before
        ' the Learning key 601F33C1094A, 01 before the Normal one, 03 before the Rental one; 28
        ' zero bytes follow.
        Assert.Contains(" F8 0B 02 60 1F 33 C1 09 4A 01 71 0A 01 52 C4 E8 02 71 0A 02 52 C4 E9 03 71 0A 03 52 C4 EA " & Expand("00 00*14") & " -> ", ScanToolHost.Journal())
    End Sub

    <Fact>
    Public Sub A_DESS_key_from_the_post_goes_into_the_image_the_MPEM_is_written_with()
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle("dess_post.scenario")
        ' Adding a DESS key from the post sends only F2 03.
        Assert.Equal("F2 03", Press(form, "Keys", "Button_Add_Normal_Key"))
        Assert.Equal("Key 1 Normal A1B2C3D4E5F6|Key 2 Rental 112233445566|Key 3 Normal 3C779012AB05; Add Normal Key", Keys(form))
        ScanToolHost.OnUi(Sub() form.WriteToVehicleToolStripMenuItem.PerformClick())
        ' Bytes 14 to 20 of the written image hold the new key: the value 1 followed by its six id
        ' bytes.
        Assert.Equal({1, &H3C, &H77, &H90, &H12, &HAB, 5}, FTD2XX_NET.InterfaceStandIn.MpemImage().Skip(14).Take(7).Select(Function(x) CInt(x)))
        Assert.False(form.CAN_NTW_Keys)
    End Sub

    ' Nothing is added, and the user is told why.
    <Theory>
    <InlineData("keys_full.scenario", "", "The key table is full: no more keys can be added.")>
    <InlineData("dess.scenario", "F2 03", "No key was read on the post.")>
    Public Sub A_full_key_table_or_an_empty_post_adds_no_key(ByVal scenario As String, ByVal requests As String, ByVal message As String)
        Dim form As ScanTool.Form1 = ScanToolHost.StartVehicle(scenario)
        ' The table and the message count are taken first, to show the table unchanged afterwards
        ' and exactly one new message.
        Dim before As String = Keys(form), shown As Integer = ScanToolHost.Messages.Count
        ' A full table sends nothing, while an empty post still sends the F2 03 read.
        Assert.Equal(requests, Press(form, "Keys", "Button_Add_Normal_Key"))
        Assert.Equal({message}, ScanToolHost.Messages.Skip(shown))
        Assert.Equal(before, Keys(form))
    End Sub

End Class
