' Fills the main form's diagnostic display after module data has been read. It sets control
' visibility from installed-option lookups, copies values from the byte arrays held on Form1 into
' text boxes, combo boxes and a grid, and calls loaders for history, faults, keys and settings.
' The value of MPEM(249) decides which of three blocks run: one for CAN-connected modules, one
' that decodes the RFI information buffer, and a min/max loader. Form1 is the shared state
' throughout, so its arrays and its Timing_Offset, Cluster_Language and variant fields must be
' filled before this runs. Form1.Update is called between stages so the form repaints while the
' work continues.
#Region "Imports"
Imports System.IO.Ports
Imports System.Text
Imports Microsoft.Win32
Imports System.Math
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports Klik.Windows.Forms.v3.Bars.Ribbon
Imports Telerik.ReportViewer.WinForms
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports EVDAREL.USB_Device
Imports System.Data.Common
Imports System.Data.Sql
Imports System.Xml.XPath
Imports MadApps.Localization
Imports System.Drawing
Imports FTD2XX_NET
Imports FTD2XX_NET.FTDI
#End Region

Partial Public Class Evdarel_Functions_Class

#Region "BRP_Populate_Display"
    ''' <summary>
    ''' Runs top to bottom with no early exit, and each block is guarded by an option lookup or a
    ''' Form1 flag. Many blocks only set Visible to True, so a control whose guard is false keeps
    ''' the visibility it had before the call.
    ''' </summary>
    Sub BRP_Populate_Display()
        ' loading2 stays True while the controls below are filled. It is lowered again just before
        ' the diagnostic-button section near the end.
        Form1.loading2 = True
        Trace.WriteLine("Populating Display")
        Trace.WriteLine("APC = " + Form1.MPEM(249).ToString)
        Form1.ToolStripStatusLabel2.Text = ml_string(642, "Displaying Data   *** Please Wait ***")

        If Form1.extreme_debug Then Trace.WriteLine("Starting to show tabs " + TimeOfDay)
        ' Tabs and indicators are set up first, before any of the option-driven visibility
        ' settings below.
        ShowTabs()
        If Form1.extreme_debug Then Trace.WriteLine("Starting to show indicators " + TimeOfDay)
        Show_Indicators()

        ' The hex text of MPEM(249) is stored on the options object before any of its
        ' Has_Installed lookups below run.
        DESS_MPEM_Options.App_Code_Bytes = Hex(Form1.MPEM(249)).ToString
        DESS_MPEM_Options.App_Code_Bytes = Hex(Form1.MPEM(249)).ToString

        ' Each Visible here takes the lookup result directly, so these controls are hidden as well
        ' as shown to match the installed options.
        Form1.MPEM_Model.Visible = DESS_MPEM_Options.Has_Installed("MPEM_Model.Visible")
        Form1.Label_Model.Visible = DESS_MPEM_Options.Has_Installed("Label_Model.Visible")
        Form1.MPEM_Model_Description.Visible = DESS_MPEM_Options.Has_Installed("MPEM_Model_Description.Visible")
        Form1.Label_TripHours.Visible = DESS_MPEM_Options.Has_Installed("Label_TripHours")
        Form1.Label_TripDist1.Visible = DESS_MPEM_Options.Has_Installed("Label_TripDist1")
        Form1.Label_TripDist2.Visible = DESS_MPEM_Options.Has_Installed("Label_TripDist2")
        Form1.MPEM_TripHours.Visible = DESS_MPEM_Options.Has_Installed("MPEM_TripHours")
        Form1.MPEM_TripDist1.Visible = DESS_MPEM_Options.Has_Installed("MPEM_TripDist1")
        Form1.MPEM_TripDist2.Visible = DESS_MPEM_Options.Has_Installed("MPEM_TripDist2")
        Form1.Button_Reset_TripHours.Visible = DESS_MPEM_Options.Has_Installed("Button_Reset_TripHours")
        Form1.Button_Reset_TripDist1.Visible = DESS_MPEM_Options.Has_Installed("Button_Reset_TripDist1")
        Form1.Button_Reset_TripDist2.Visible = DESS_MPEM_Options.Has_Installed("Button_Reset_TripDist2")
        Form1.Button_Reset_Starboard.Visible = DESS_MPEM_Options.Has_Installed("Button Reset Starboard")
        Form1.Button_Reset_RentalHours.Visible = DESS_MPEM_Options.Has_Installed("Button_Reset_RentalHours")
        ' This reset button follows the cluster option set, not the module option set used by its
        ' neighbours.
        Form1.Button_Reset_Super_Charger.Visible = CAN_DCB_Cluster_Options.Has_Installed("Super Charger Hours")
        ' The total-distance controls are only ever shown here. When the option is absent they
        ' keep their previous visibility.
        If DESS_MPEM_Options.Has_Installed("MPEM_TotalDistance.Visible") Then
            Form1.MPEM_TotalDistance.Visible = True
            Form1.Label_TotalDistance.Visible = True
        End If

        If Form1.extreme_debug Then Trace.WriteLine("Starting to show vin " + TimeOfDay)

        ' Update forces a synchronous repaint, so the user sees the changes so far before the
        ' longer steps that follow.
        Form1.Update()

        ' The VIN comes from MPEM bytes 134 to 153 through get_ascii_MPEM3, with surrounding
        ' whitespace trimmed.
        Form1.MPEM_Vin.Text = Form1.get_ascii_MPEM3(134, 153).Trim

        ' Timing_Offset is compared as text, so a match needs the exact spelling, for example "0"
        ' and not "00". The eight values F8, FA, FC, FE, 0, 2, 4 and 6 map in order to indices 0
        ' to 7. Any other value leaves the combo's selection unchanged.
        If CAN_DCB_options.Has_Installed("POWERTEK TIMING") Then
            Form1.Ignition_PT.Visible = True
            If Form1.Timing_Offset = "F8" Then Form1.ComboBox_Timing_Offset_PT.SelectedIndex = 0
            If Form1.Timing_Offset = "FA" Then Form1.ComboBox_Timing_Offset_PT.SelectedIndex = 1
            If Form1.Timing_Offset = "FC" Then Form1.ComboBox_Timing_Offset_PT.SelectedIndex = 2
            If Form1.Timing_Offset = "FE" Then Form1.ComboBox_Timing_Offset_PT.SelectedIndex = 3
            If Form1.Timing_Offset = "0" Then Form1.ComboBox_Timing_Offset_PT.SelectedIndex = 4
            If Form1.Timing_Offset = "2" Then Form1.ComboBox_Timing_Offset_PT.SelectedIndex = 5
            If Form1.Timing_Offset = "4" Then Form1.ComboBox_Timing_Offset_PT.SelectedIndex = 6
            If Form1.Timing_Offset = "6" Then Form1.ComboBox_Timing_Offset_PT.SelectedIndex = 7
        Else
            Form1.Ignition_PT.Visible = False
        End If

        ' With the option installed, the engine text is built from the hex of bytes 231 to 234.
        ' Otherwise it is read as text from bytes 231 to 237.
        If CAN_DCB_options.Has_Installed("POWERTEK") Then


            ' Each byte passes through ToString and then Hex. For example, byte 26 becomes "26",
            ' which Hex turns into "1A".
            Dim value3 As String = Hex(Form1.MPEM(231).ToString)
            Dim value4 As String = Hex(Form1.MPEM(232).ToString)
            Dim value5 As String = Hex(Form1.MPEM(233).ToString)
            Dim value6 As String = Hex(Form1.MPEM(234).ToString)

            If Len(value3) = 1 Then value3 = value3
            ' The last three bytes are padded to two digits, while the first keeps Hex's natural
            ' width. Bytes 0x1A, 0x05, 0x3C and 0x07 give "1A053C07". A first byte of 0x05 would
            ' contribute "5" rather than "05".
            If Len(value4) = 1 Then value4 = "0" + value4
            If Len(value5) = 1 Then value5 = "0" + value5
            If Len(value6) = 1 Then value6 = "0" + value6
            Form1.MPEM_Engine.Text = value3 + value4 + value5 + value6
            ' The TPS group is hidden only on this path. The other branch leaves it as it was.
            If Not CAN_DCB_options.Has_Installed("TPS") Then Form1.GroupBox_CAN_TPS.Visible = False
        Else
            Form1.MPEM_Engine.Text = Form1.get_ascii_MPEM(231, 237).Trim
        End If

        Form1.MPEM_TotalHours.Text = Form1.get_total_hours_MPEM
        Form1.MPEM_TotalMin.Text = Form1.get_total_min_MPEM
        Trace.WriteLine("Total MPEM Time " + Form1.MPEM_TotalHours.Text + "Hours " + Form1.MPEM_TotalMin.Text + "Minutes")
        Form1.Update()
        ' The customer text comes from bytes 154 to 188 and the purchase date from bytes 215 to
        ' 220, both trimmed.
        Form1.MPEM_Customer.Text = Form1.get_ascii_MPEM(154, 188).Trim
        Form1.MPEM_Purchase_Date.Text = Form1.get_ascii_MPEM(215, 220).Trim
        Trace.WriteLine("Purchase Date = " + Form1.MPEM_Purchase_Date.Text)
        ' Hex adds no leading zero, so an app code of 255 shows "FF" and one of 10 shows "A".
        Form1.MPEM_AppCode.Text = Hex(Form1.MPEM(249)).ToString
        Form1.Update()
        ' This check, the &HFF block and the check against 10 all test the same byte against
        ' different values, so at most one of the three runs per call.
        If Form1.MPEM(249) = &H12 Then
            Load_DI_MinMax()
        End If
        Form1.Update()
        ' Runs the CAN loaders in a fixed order: information, faults, model, history, MPEM and ECM
        ' options, run history, min/max, cluster options, then the cluster-specific controls.
        If Form1.MPEM(249) = &HFF Then

            If Form1.extreme_debug Then Trace.WriteLine("Starting to show display can values " + TimeOfDay)

            Trace.WriteLine("Display CAN Values")
            Form1.Load_CAN_Information()
            Form1.Load_CAN_Faults()

            If Form1.extreme_debug Then Trace.WriteLine("Starting to show history" + TimeOfDay)

            Can_Functions.Load_CAN_Model()

            ' Nothing loads unless "HISTORY" is installed. "IS HISTORY" takes precedence over the
            ' next option, which takes precedence over the default loader. An exception is only
            ' traced, so the rest of the display still fills.
            Try
                If CAN_DCB_options.Has_Installed("HISTORY") Then
                    If CAN_DCB_options.Has_Installed("IS HISTORY") Then
                        Load_CAN_History2()
                    ElseIf CAN_DCB_options.Has_Installed("ETEC") Then
                        Load_CAN_History_ETEC()
                    Else
                        Load_CAN_History()
                    End If
                End If
            Catch err As Exception
                Trace.WriteLine("Error in loading History:" + err.ToString)
            End Try

            If Form1.extreme_debug Then Trace.WriteLine("Starting to show mpem opt " + TimeOfDay)
            Form1.Load_CAN_MPEM_Opt()
            Form1.Load_CAN_ECM_Opt()

            If Form1.extreme_debug Then Trace.WriteLine("Starting to show run history " + TimeOfDay)

            'Running Hours History 
            If DESS_MPEM_Options.Has_Installed("History Tab") And Not CAN_DCB_options.Has_Installed("NO HISTORY") Then
                ' The run history also needs the module option "History Tab", and any installed
                ' "NO HISTORY" option suppresses it.
                Load_CAN_RunHist()
            End If
            ' "NO HISTORY" also suppresses the min/max load. Failures here are traced and then
            ' swallowed, like the history load above.
            Try
                If CAN_DCB_options.Has_Installed("MINMAX HIST") And Not CAN_DCB_options.Has_Installed("NO HISTORY") Then
                    Load_CAN_MinMax()
                End If
            Catch ex As Exception
                Trace.WriteLine("Error in Showing MinMax Hostory " & ex.ToString)
            End Try


            ' Cluster options are loaded only when Form1 has flagged that cluster as present.
            If Form1.CAN_Test_Cluster_713_Present Then
                Form1.load_CAN_Cluster_opt()
            End If

            If CAN_DCB_Cluster_Options.Has_Installed("Super Charger Hours") Then
                Form1.load_CAN_Cluster_SuperCharger_Hours()
            End If

            Show_Activate_Opt()

            ' In this branch the model controls are forced visible, overriding the option lookups
            ' made at the start.
            Form1.MPEM_Model_Description.Visible = True
            Form1.MPEM_Model.Visible = True
            Form1.Label_Model.Visible = True

            ' Both hour fields are filled only when a module was detected over CAN and its type
            ' string is exactly "250K".
            If Form1.CAN_Detected_MPEM And Form1.mpem_type = "250K" Then
                Form1.TextBox_MPEM_Hours.Text = get_hours_mpem()
                Form1.TextBox_MPEM_Service_Hours.Text = get_service_hours_mpem()
            End If

            ' "Language" is checked before "6-Language", so if both are installed the three-item
            ' list is used. Items.Clear resets SelectedIndex to -1, so a Cluster_Language outside
            ' the listed range leaves nothing selected.
            If CAN_DCB_Cluster_Options.Has_Installed("Language") Then
                Form1.ComboBox_CAN_Cluster_Langauge.Visible = True
                Form1.Label_Cluster_Langauge.Visible = True
                Form1.ComboBox_CAN_Cluster_Langauge.Items.Clear()
                Form1.ComboBox_CAN_Cluster_Langauge.Items.Add("English")
                Form1.ComboBox_CAN_Cluster_Langauge.Items.Add("French")
                Form1.ComboBox_CAN_Cluster_Langauge.Items.Add("Spanish")
                If Form1.Cluster_Language = 0 Then Form1.ComboBox_CAN_Cluster_Langauge.SelectedIndex = 0
                If Form1.Cluster_Language = 1 Then Form1.ComboBox_CAN_Cluster_Langauge.SelectedIndex = 1
                If Form1.Cluster_Language = 2 Then Form1.ComboBox_CAN_Cluster_Langauge.SelectedIndex = 2
            ElseIf CAN_DCB_Cluster_Options.Has_Installed("6-Language") Then
                Form1.ComboBox_CAN_Cluster_Langauge.Visible = True
                Form1.Label_Cluster_Langauge.Visible = True
                Form1.ComboBox_CAN_Cluster_Langauge.Items.Clear()
                Form1.ComboBox_CAN_Cluster_Langauge.Items.Add("English")
                Form1.ComboBox_CAN_Cluster_Langauge.Items.Add("French")
                Form1.ComboBox_CAN_Cluster_Langauge.Items.Add("Spanish")
                Form1.ComboBox_CAN_Cluster_Langauge.Items.Add("German")
                Form1.ComboBox_CAN_Cluster_Langauge.Items.Add("Portugal/Brazil")
                Form1.ComboBox_CAN_Cluster_Langauge.Items.Add("Dutch")

                ' Cluster_Language is used directly as the list position, running from 0 for
                ' English to 5 for Dutch in the order the items were added.
                If Form1.Cluster_Language = 0 Then Form1.ComboBox_CAN_Cluster_Langauge.SelectedIndex = 0
                If Form1.Cluster_Language = 1 Then Form1.ComboBox_CAN_Cluster_Langauge.SelectedIndex = 1
                If Form1.Cluster_Language = 2 Then Form1.ComboBox_CAN_Cluster_Langauge.SelectedIndex = 2
                If Form1.Cluster_Language = 3 Then Form1.ComboBox_CAN_Cluster_Langauge.SelectedIndex = 3
                If Form1.Cluster_Language = 4 Then Form1.ComboBox_CAN_Cluster_Langauge.SelectedIndex = 4
                If Form1.Cluster_Language = 5 Then Form1.ComboBox_CAN_Cluster_Langauge.SelectedIndex = 5

            Else
                Form1.ComboBox_CAN_Cluster_Langauge.Visible = False
                Form1.Label_Cluster_Langauge.Visible = False
            End If

            ' Each trip loader depends only on its own cluster option, so any combination of the
            ' three can run.
            If CAN_DCB_Cluster_Options.Has_Installed("TRIP HOURS") Then
                Load_Trip_Hours()
            End If
            If CAN_DCB_Cluster_Options.Has_Installed("TRIP DISTANCE A") Then
                Load_Trip_Distance_A()
            End If
            If CAN_DCB_Cluster_Options.Has_Installed("TRIP DISTANCE B") Then
                Load_Trip_Distance_B()
            End If
            ' These four label and combo pairs follow their option both ways, hidden when it is
            ' absent.
            Form1.ComboBox_CAN_Cluster_Units.Visible = CAN_DCB_Cluster_Options.Has_Installed("Units")
            Form1.Label_Cluster_Units.Visible = CAN_DCB_Cluster_Options.Has_Installed("Units")

            Form1.ComboBox_CAN_Cluster_Compass_Pitch.Visible = CAN_DCB_Cluster_Options.Has_Installed("Compass Pitch")
            Form1.Label_Cluster_Compass_Pitch.Visible = CAN_DCB_Cluster_Options.Has_Installed("Compass Pitch")
            Form1.ComboBox_CAN_Cluster_Model_Year.Visible = CAN_DCB_Cluster_Options.Has_Installed("Model Year")
            Form1.Label_Cluster_Model_Year.Visible = CAN_DCB_Cluster_Options.Has_Installed("Model Year")

        End If
        ' Everything from here runs for every app code, not just the CAN branch.
        Form1.Update()
        If Form1.extreme_debug Then Trace.WriteLine("Starting to show ignition offset " + TimeOfDay)
        ' Each case groups a run of consecutive hex codes around one value. For example, "5B"
        ' through "5F" all select index 1. An unlisted string shows a blocking message box, traces
        ' the raw value and leaves the combo's selection unchanged.
        If CAN_DCB_options.Has_Installed("IGNITION OFFSET") Then
            Form1.Ignition.Visible = True
            Select Case Form1.Timing_Offset

                Case "58", "59", "5A"
                    Form1.ComboBox_Timing_Offset.SelectedIndex = 0        '20
                Case "5D", "5B", "5C", "5E", "5F"
                    Form1.ComboBox_Timing_Offset.SelectedIndex = 1        '18
                Case "62", "60", "61", "63", "64"
                    Form1.ComboBox_Timing_Offset.SelectedIndex = 2        '16
                Case "67", "65", "66", "68", "69"
                    Form1.ComboBox_Timing_Offset.SelectedIndex = 3        '14
                Case "6C", "6A", "6B", "6D", "6E"
                    Form1.ComboBox_Timing_Offset.SelectedIndex = 4        '12
                Case "71", "6F", "70", "72", "73"
                    Form1.ComboBox_Timing_Offset.SelectedIndex = 5        '10
                Case "76", "74", "75", "77", "78"
                    Form1.ComboBox_Timing_Offset.SelectedIndex = 6        '8
                Case "7B", "79", "7A", "7C", "7D"
                    Form1.ComboBox_Timing_Offset.SelectedIndex = 7        '6
                Case "80", "7E", "7F", "81", "82"
                    Form1.ComboBox_Timing_Offset.SelectedIndex = 8        '4
                Case "85", "83", "84", "86", "87"
                    Form1.ComboBox_Timing_Offset.SelectedIndex = 9        '2
                Case "8A", "88", "89", "8B", "8C"
                    Form1.ComboBox_Timing_Offset.SelectedIndex = 10        '0
                Case "8F", "8D", "8E", "90", "91"
                    Form1.ComboBox_Timing_Offset.SelectedIndex = 11         '-2
                Case "94", "92", "93", "95", "96"
                    Form1.ComboBox_Timing_Offset.SelectedIndex = 12 '-4
                Case "99", "97", "98", "9A", "9B"
                    Form1.ComboBox_Timing_Offset.SelectedIndex = 13 '-6
                Case "9E", "9C", "9D", "9F", "A0"
                    Form1.ComboBox_Timing_Offset.SelectedIndex = 14 '-8
                Case "A3", "A1", "A2", "A4", "A5"
                    Form1.ComboBox_Timing_Offset.SelectedIndex = 15 '-10
                Case "A8", "A6", "A7"
                    Form1.ComboBox_Timing_Offset.SelectedIndex = 16        '-12
                Case Else
                    MsgBox("Unknown value for Timing Offset Read!")
                    Trace.WriteLine("Unknown value for Timing Offset Read!")
                    Trace.WriteLine(Form1.Timing_Offset)
            End Select
        Else
            Form1.Ignition.Visible = False
        End If

        If Form1.extreme_debug Then Trace.WriteLine("Starting to show rfi " + TimeOfDay)

        ' This branch decodes the RFI information buffer instead of the CAN loaders.
        If (Form1.MPEM(249) = Val(10)) Then

            Trace.WriteLine("Display RFI Values")
            Form1.ToolStripStatusLabel2.Text = "Generating Display"
            Form1.Update()
            ' Each field is cleared and then built by appending Chr of each byte over a fixed
            ' index range. 4–15 gives 12 characters, 20–31 gives 12, 36–46 gives 11, 52–64 gives
            ' 13, and 68–76 and 84–92 give nine each. Clearing first keeps repeated calls from
            ' appending to old text.
            Form1.TextBox_MPEM_BRP_Assembly_Number.Text = ""
            For i = 4 To 15
                Form1.TextBox_MPEM_BRP_Assembly_Number.Text = Form1.TextBox_MPEM_BRP_Assembly_Number.Text + Chr(Form1.MPEM_RFI_ECU_Information(i))
            Next
            Form1.TextBox_MPEM_BRP_Vehicle_Identification.Text = ""
            For i = 20 To 31
                Form1.TextBox_MPEM_BRP_Vehicle_Identification.Text = Form1.TextBox_MPEM_BRP_Vehicle_Identification.Text + Chr(Form1.MPEM_RFI_ECU_Information(i))
            Next
            Form1.Update()

            Form1.TextBox_MPEM_BRP_Software_Number.Text = ""
            For i = 36 To 46
                Form1.TextBox_MPEM_BRP_Software_Number.Text = Form1.TextBox_MPEM_BRP_Software_Number.Text + Chr(Form1.MPEM_RFI_ECU_Information(i))
            Next
            Form1.TextBox_MPEM_RFI_Module1.Text = ""
            For i = 52 To 64
                Form1.TextBox_MPEM_RFI_Module1.Text = Form1.TextBox_MPEM_RFI_Module1.Text + Chr(Form1.MPEM_RFI_ECU_Information(i))
            Next

            Form1.TextBox_MPEM_RFI_Module2.Text = ""
            For i = 68 To 76
                Form1.TextBox_MPEM_RFI_Module2.Text = Form1.TextBox_MPEM_RFI_Module2.Text + Chr(Form1.MPEM_RFI_ECU_Information(i))
            Next
            Form1.TextBox_MPEM_RFI_Module3.Text = ""
            For i = 84 To 92
                Form1.TextBox_MPEM_RFI_Module3.Text = Form1.TextBox_MPEM_RFI_Module3.Text + Chr(Form1.MPEM_RFI_ECU_Information(i))
            Next
            Form1.Update()
            Form1.ToolStripStatusLabel2.Text = "Generating History Display"
            Form1.Update()
            ' The grid is reset to exactly 60 rows numbered 0 to 59, with "NA" placeholders in
            ' columns 3 and 4, before RFI_History runs. Any of those cells that RFI_History does
            ' not write keeps the placeholder.
            Form1.DataGridView_History.Rows.Clear()
            Form1.DataGridView_History.Rows.Add(60)
            For i = 0 To 59
                Form1.DataGridView_History.Rows(i).Cells(0).Value = i
                Form1.DataGridView_History.Rows(i).Cells(3).Value = "NA"
                Form1.DataGridView_History.Rows(i).Cells(4).Value = "NA"
            Next
            Form1.Update()
            RFI_History()
            ' The result is a Double: byte value 65 gives (65 - 45) / 10 = 2, shown as "Throttle
            ' Opening: 2", while 50 gives 0.5. Values below 45 produce a negative opening.
            Form1.Label_RFI_TPS.Text = "Throttle Opening: " + ((Form1.MPEM_RFI_ECU_TPS_Zero_position(4) - 45) / 10).ToString
            Form1.ToolStripStatusLabel2.Text = "Generating History Display"
            Form1.Update()
            RFI_Faults()
            Form1.ToolStripStatusLabel2.Text = ""
            Form1.Update()

        End If
        Form1.Update()

        If Form1.extreme_debug Then Trace.WriteLine("Starting to show runtime " + TimeOfDay)
        ' Runtime, service, keys and settings load for every module type, after the
        ' branch-specific blocks.
        Form1.runtime()
        Form1.service()
        Form1.Update()

        If Form1.extreme_debug Then Trace.WriteLine("Starting to show keys " + TimeOfDay)
        Buttons_Load_Keys()
        Load_Keys()
        Form1.Load_Settings()

        If Form1.extreme_debug Then Trace.WriteLine("Starting to show settings " + TimeOfDay)

        If Form1.extreme_debug Then Trace.WriteLine("Starting to show security encoding" + TimeOfDay)


        ' The Marry button is considered only when the cluster and ECU were both detected and the
        ' cluster has the option. Equal text in the two boxes hides it, and any difference shows
        ' it. If a guard fails, its visibility is left unchanged.
        If Form1.CAN_Detected_Cluster And Form1.CAN_Detected_ECU Then
            Trace.WriteLine("Cluster and ECU Present")
            If CAN_DCB_Cluster_Options.Has_Installed("Security Encoding") Then
                If Form1.TextBox_Cluster_Security_Encoding.Text = Form1.TextBox_Module_Compatibility_Identification.Text Then
                    Trace.WriteLine("Cluster is Married")
                    Trace.Flush()
                    Form1.Button_Marry.Visible = False
                Else
                    Trace.WriteLine("Cluster is not Married")
                    Form1.Button_Marry.Visible = True
                End If
            End If
        End If

        If Form1.extreme_debug Then Trace.WriteLine("done loading " + TimeOfDay)

        ' loading2 is cleared here, so the button and option updates that follow run with the flag
        ' False.
        Form1.loading2 = False

        ' Each actuator button follows its option both ways, so a missing option always hides the
        ' button.
        If CAN_DCB_options.Has_Installed("PTO SPARK") Then
            Form1.Btn_PTO_Spark.Visible = True
        Else
            Form1.Btn_PTO_Spark.Visible = False
        End If
        If CAN_DCB_options.Has_Installed("MAG SPARK") Then
            Form1.Btn_MAG_Spark.Visible = True
        Else
            Form1.Btn_MAG_Spark.Visible = False
        End If
        If CAN_DCB_options.Has_Installed("PTO INJECTOR") Then
            Form1.Btn_PTO_Injector.Visible = True
        Else
            Form1.Btn_PTO_Injector.Visible = False
        End If
        If CAN_DCB_options.Has_Installed("MAG INJECTOR") Then
            Form1.Btn_MAG_Injector.Visible = True
        Else
            Form1.Btn_MAG_Injector.Visible = False
        End If

        If CAN_DCB_options.Has_Installed("RAVE SOLENIOD") Then
            Form1.Btn_RAVE_Soleniod.Visible = True
        Else
            Form1.Btn_RAVE_Soleniod.Visible = False
        End If
        If CAN_DCB_options.Has_Installed("BATTERY RELAY") Then
            Form1.Btn_Battery_Relay.Visible = True
        Else
            Form1.Btn_Battery_Relay.Visible = False
        End If
        If CAN_DCB_options.Has_Installed("FUEL PUMP ENABLE") Then
            Form1.Btn_Fuel_Pump_Enable.Visible = True
        Else
            Form1.Btn_Fuel_Pump_Enable.Visible = False
        End If
        If CAN_DCB_options.Has_Installed("FUEL PUMP DISABLE") Then
            Form1.Btn_Fuel_Pump_Disable.Visible = True
        Else
            Form1.Btn_Fuel_Pump_Disable.Visible = False
        End If
        If CAN_DCB_options.Has_Installed("ACCESSORY RELAY") Then
            Form1.Btn_Accessory_Relay.Visible = True
        Else
            Form1.Btn_Accessory_Relay.Visible = False
        End If

        ' The break-in group is shown if either break-in option is installed, but it is never
        ' hidden here. The else path hides the timing group and restores the service labels.
        If CAN_DCB_options.Has_Installed("ETEC") Then
            If CAN_DCB_options.Has_Installed("BREAKIN HOURS") Then Form1.GroupBox_BreakIn_ETEC.Visible = True
            If CAN_DCB_options.Has_Installed("BREAKIN PERCENT") Then Form1.GroupBox_BreakIn_ETEC.Visible = True
            Form1.Label_ETEC_Breakin.Text = Form1.ETEC_Break_In
            Form1.Label_LastServicedBy.Visible = False
            Form1.Label6.Visible = False
            Form1.GroupBox_ETEC_Options.Visible = True
        Else
            Form1.GroupBox_Timing_ETEC.Visible = False
            Form1.Label_LastServicedBy.Visible = True
            Form1.Label6.Visible = True
            Form1.GroupBox_ETEC_Options.Visible = False
        End If

        ' These four checkboxes are only ever shown here. Whether they are checked is set below
        ' from the variant bits.
        If CAN_DCB_options.Has_Installed("WITH ELECTRIC START") Then
            Form1.Chkb_With_Electric_Start.Visible = True
        End If
        If CAN_DCB_options.Has_Installed("WITH MECHANICAL REVERSE") Then
            Form1.Chkb_With_Mechanical_Reverse.Visible = True
        End If
        If CAN_DCB_options.Has_Installed("WITH COOLING FAN") Then
            Form1.Chkb_With_Cooling_Fan.Visible = True
        End If
        If CAN_DCB_options.Has_Installed("WITH TUNED PIPE SENSOR") Then
            Form1.Chkb_With_Tuned_Pipe_Sensor.Visible = True
        End If
        ' Decodes byte 3 of the variant bits. Bit 0x02 set means electric start is checked, while
        ' bits 0x08, 0x04 and 0x80 are inverted: set means unchecked. For example, 0x0A checks
        ' electric start, unchecks cooling fan, and checks mechanical reverse and tuned pipe
        ' sensor.
        If CAN_DCB_options.Has_Installed("ETEC") Then
            Form1.GroupBox_ECM_Options.Visible = False
            If (Form1.ETEC_Variant_Bits(3) And 2) = 2 Then
                Form1.Chkb_With_Electric_Start.Checked = True
            Else
                Form1.Chkb_With_Electric_Start.Checked = False
            End If
            If (Form1.ETEC_Variant_Bits(3) And 8) = 8 Then
                Form1.Chkb_With_Cooling_Fan.Checked = False
            Else
                Form1.Chkb_With_Cooling_Fan.Checked = True
            End If
            If (Form1.ETEC_Variant_Bits(3) And 4) = 4 Then
                Form1.Chkb_With_Mechanical_Reverse.Checked = False
            Else
                Form1.Chkb_With_Mechanical_Reverse.Checked = True
            End If
            If (Form1.ETEC_Variant_Bits(3) And &H80) = &H80 Then
                Form1.Chkb_With_Tuned_Pipe_Sensor.Checked = False
            Else
                Form1.Chkb_With_Tuned_Pipe_Sensor.Checked = True
            End If
            ' Each status LED is shown when its option is installed. None are hidden here, so LEDs
            ' keep any earlier visibility otherwise.
            If CAN_DCB_options.Has_Installed("RUNNING") Then
                Form1.LED_ECU_Running.Visible = True
            End If
            If CAN_DCB_options.Has_Installed("IDLING INDICATOR") Then
                Form1.LED_ECU_Idle_Speed.Visible = True
            End If
            If CAN_DCB_options.Has_Installed("LOW OIL") Then
                Form1.LED_ECU_Low_Oil.Visible = True
            End If
            If CAN_DCB_options.Has_Installed("START BUTTON") Then
                Form1.LED_ECU_Start_Button.Visible = True
            End If
            If CAN_DCB_options.Has_Installed("DESS SWITCH") Then
                Form1.LED_ECU_DESS_Switch.Visible = True
            End If
            If CAN_DCB_options.Has_Installed("ENGINE STOP SWITCH") Then
                Form1.LED_ECU_Stop_Button.Visible = True
            End If
            If CAN_DCB_options.Has_Installed("RER") Then
                Form1.LED_ECU_Reverse.Visible = True
            End If
        End If

    End Sub
#End Region

End Class
