' Handles the scan tool's startup with the connected hardware, its licence data and the tab pages
' of Form1.Main. firstloadmpi identifies the hardware through MPI_Send/MPI_Get exchanges and
' decides whether the flash image must be loaded before start_evdarel_flash runs.
' load_lic_information reads user level, credits, used VINs and brand approvals into Form1
' controls, and Check_VIN_List later tests a VIN against the list it fills. The tab routines
' rebuild Form1.Main for the detected brand: everything is removed with Tabs_Hide_All, then pages
' are re-added through showtabpage, which appends, so the call order sets the tab order.
Imports System.Threading
Partial Public Class Evdarel_Functions_Class

#Region "First Load"
    Public Sub firstloadmpi()
        Trace.WriteLine("First Load MPI")
        Dim BootMode As String
        Dim fcrc As String
        Dim Modear As String
        Dim i As Integer
        ' Polls the boot mode one byte at a time. A reply of "00" shows the connected image, sends
        ' "F1 98" and polls again, so the loop keeps going as long as the hardware answers "00".
        ' Any other reply ends it and is judged below.
        Do
            System.Threading.Thread.Sleep(1)
            MPI_Send("F1 99", False)
            BootMode = MPI_Get(1, False)
            Trace.WriteLine("Bootmode is: " & BootMode)
            Modear = ""
            Select Case BootMode
                Case "00"
                    Form1.ToolStripSplitButton1.Image = Form1.USB_Connected_Image
                    MPI_Send("F1 98", False)
                Case Else
                    Exit Do
            End Select
        Loop
        ' Only "FF" (hardware version 1) and "FE" (version 2) are accepted. Any other boot mode
        ' shows a message and ends the whole application with End.
        If BootMode = "FF" Or BootMode = "FE" Then
            If BootMode = "FF" Then Form1.Hardware_Version = "1"
            If BootMode = "FE" Then Form1.Hardware_Version = "2"
            Form1.ToolStripSplitButton1.Image = Form1.USB_Connected_Image
            MPI_Send("F1 00", False)
            ' Concatenates 63 single-byte hex replies into Modear. The next byte read after them
            ' is taken as the flash CRC.
            For i = 1 To 63
                Modear = Modear & MPI_Get(1, False)
            Next
            fcrc = MPI_Get(1, False)
            Trace.WriteLine("Flash CRC = " & fcrc)
            Trace.Flush()
            ' A reply made entirely of F characters or entirely of 0 characters skips the CRC
            ' comparison and always reloads the flash.
            If Modear = "FFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFF" Or Modear = "000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000000" Then
                Flash.load_flash()
                start_evdarel_flash()
            Else
                ' A CRC that differs from Flash.Check_Digit() also forces a reload. Every path
                ' ends in start_evdarel_flash.
                If fcrc = Flash.Check_Digit() Then
                    Trace.WriteLine("Current Flash Loaded CRC=" & fcrc)
                    start_evdarel_flash()
                Else
                    Trace.WriteLine("Old Flash Going to load a new one")
                    Flash.load_flash()
                    start_evdarel_flash()
                End If

            End If
        Else
            MsgBox("Your hardware returned invalid data, app will close, disconnect the hardware and retry")
            Trace.WriteLine("********************** Hardware returned invalid Data! - Shutdown **********************")
            Form1.ToolStripSplitButton1.Image = Form1.USB_Disconnected_Image
            End
        End If
    End Sub

#End Region

#Region "LIC Read"
    Public Sub load_lic_information()
        Dim Priv As Integer
        Dim Priv2 As Integer
        Trace.WriteLine("Loading License Information")
        ' timer_hold here is paired with timer_restart at the very end. There is no Try block, so
        ' an exception in between returns without restarting the timer.
        timer_hold()
        ' Clears leftover USB data so that the replies read below belong to the commands sent
        ' here.
        USB_Buffer_Cleaner()
        MPI_Send("F5 26", False)
        ' Val with the "&h" prefix parses the reply as hex. For example "54" becomes 84, the value
        ' tested next for developer level.
        Priv2 = Val("&h" & MPI_Get(1, False))
        If Priv2 = 84 Then
            Trace.WriteLine("Developer User Level")
            Form1.TextBox_Priviledge_Level.Text = "Developer"
            Form1.DevloperToolStripMenuItem.Visible = True
            Form1.TextBox3.Visible = True
            Call populate_display()
            showtabpage(Form1.Developer)
            Form1.Main.SelectedTab = Form1.Vehicle
        Else
            Trace.WriteLine("Standard User Level")
            Form1.TextBox_Priviledge_Level.Text = "Standard"
            Form1.DevloperToolStripMenuItem.Visible = False
            Call populate_display()
            Form1.TextBox3.Visible = False
        End If
        Form1.TextBox_License_Status.Text = "Good"
        MPI_Send("F5 08", False)
        Priv = Val("&h" & MPI_Get(1, False))
        ' A credit byte of 255 triggers "F51200" and is then treated as 0 credits, so an
        ' uninitialized count shows as "0".
        If Priv = 255 Then
            MPI_Send("F51200", False)
            Priv = 0
        End If
        ' Okay, 0 to 254 = numer of credits. 255 = Uninitialized, 97 = Revoked, 98 = Unlimited

        If Priv = 98 Then
            Form1.TextBox_Vin_Limit.Text = "N/A"
            Form1.TextBox_License_Status.Text = "Unlimited"
            Form1.MPEM_Vin.ReadOnly = False
            hidetabpage(Form1.VinUsed)
        ElseIf Priv = 97 Then
            Form1.TextBox_Vin_Limit.Text = "N/A"
            Form1.TextBox_License_Status.Text = "Revoked"
            Form1.ToolStripStatusLabel2.Text = "License Revoked"
        Else
            Form1.TextBox_Vin_Limit.Text = Priv.ToString
            showtabpage(Form1.VinUsed)
        End If
        Dim Priv3 As Integer
        ' The status text set just above is the switch for this block. For "Unlimited" Priv3 is
        ' never read and stays 0, which is the value later sent as web_u.
        If Form1.TextBox_License_Status.Text <> "Unlimited" Then
            MPI_Send("F5 03", False)
            Priv3 = Val("&h" & MPI_Get(1, False))
            ' If the used count reads 255, "F5 04" is sent and the count is read again. The second
            ' read is the one displayed and used as the loop bound below.
            If Priv3 = 255 Then
                MPI_Send("F5 04", False)
            End If

            MPI_Send("F5 03", False)
            Priv3 = Val("&h" & MPI_Get(1, False))
            Form1.TextBox_Vin_Used.Text = Priv3
        Else
            Form1.TextBox_Vin_Used.Text = "N/A"
        End If
        If Form1.TextBox_License_Status.Text <> "Unlimited" Then
            Trace.WriteLine("Reading Past Vin's")
            Trace.Flush()
            Dim Knt As Integer
            Dim Dashes As String
            Dim Firstpart As String
            Dim Decoded As String
            Form1.ListBox1.Items.Clear()
            MPI_Send("F5 02", False)
            ' Reads Priv3 VIN records after "F5 02", each 20 bytes long. A count of 0 reads
            ' nothing and leaves ListBox1 empty.
            For Knt = 1 To Priv3
                Dashes = ""
                Firstpart = ""
                For cckl As Integer = 1 To 20
                    Dashes = MPI_Get(1, False)
                    ' Pads a one-digit reply so it parses as a full byte. For example "0" becomes
                    ' "00", which gives Chr(0) and is stored as the character "0"; "41" becomes
                    ' "A".
                    If Len(Dashes) = 1 Then Dashes = "0" & Dashes
                    Decoded = Chr(Val("&h" & Dashes.ToString.Trim))
                    If Decoded = Chr(0) Then Decoded = "0"
                    Firstpart = Firstpart & Decoded
                Next
                ' Records are stored in used_vin starting at index 1, in the order the hardware
                ' sends them.
                Form1.used_vin(Knt) = Firstpart
                Form1.ListBox1.Items.Add(Firstpart)
                ' Form1.Update repaints after each record, so the list visibly grows while the
                ' VINs are read.
                Form1.Update()
            Next
            Form1.CheckBox_SeaDoo_Enabled.Checked = True
            Trace.WriteLine("Done Reading Past Vin's")
            Trace.Flush()
        End If
        If Form1.Flavor = "CDP" Then
            Trace.WriteLine("Sending Vin's")
            Form1.web_a = Priv.ToString
            Form1.web_u = Priv3.ToString
            ' web_l is chosen from Priv2, which at this point still holds the user-level byte from
            ' "F5 26". It is reassigned only in the model-approval block below.
            Select Case Priv2
                Case 98
                    Form1.web_l = "10"
                Case 97
                    Form1.web_l = "99"
                Case Else
                    Form1.web_l = "9"
            End Select
            Call Set_Current_info()
        End If
        ''''''''''''''''Model approved List
        If Form1.Flavor = "CDP" Then
            ' Both brand buttons are disabled first. They are re-enabled only by the checks below,
            ' so a failed read leaves them disabled.
            Dialog_Select_Brand.Btn_SeaDoo_and_SkiDoo.Enabled = False
            Dialog_Select_Brand.Btn_Yamaha.Enabled = False
            Trace.WriteLine("Loading Model Approved List")
            MPI_Send("F510", False)
            Priv2 = Val("&h" & MPI_Get(1, False))
            If Priv2 = 255 Then
                MPI_Send("F51200", False)
                MPI_Send("F510", False)
                Priv2 = Val("&h" & MPI_Get(1, False))
            End If
            ' Priv is the credit byte from earlier. A raw 255 was already turned into 0 above, so
            ' it disables the SeaDoo/SkiDoo choice.
            If Priv > 0 Then
                Dialog_Select_Brand.Btn_SeaDoo_and_SkiDoo.Enabled = True
                Form1.CheckBox_SeaDoo_Enabled.Checked = True
            Else
                Dialog_Select_Brand.Btn_SeaDoo_and_SkiDoo.Enabled = False
                Form1.CheckBox_SeaDoo_Enabled.Checked = False
            End If
            ' Priv2 And -1 equals Priv2, so this branch runs for any nonzero approval byte and the
            ' else branch only for 0.
            If Priv2 And -1 Then
                Form1.Checkbox_Yamaha_Enabled.Checked = True
                Dialog_Select_Brand.Btn_Yamaha.Enabled = True
            Else
                Form1.Checkbox_Yamaha_Enabled.Checked = False
                Dialog_Select_Brand.Btn_Yamaha.Enabled = False
            End If
        Else
            Form1.CheckBox_SeaDoo_Enabled.Checked = True
            Form1.Checkbox_Yamaha_Enabled.Checked = True
            Dialog_Select_Brand.Btn_SeaDoo_and_SkiDoo.Enabled = True
            Dialog_Select_Brand.Btn_Yamaha.Enabled = True
        End If
        timer_restart()
    End Sub
#End Region
#Region "Check Vin List"
    ''' <summary>
    ''' Returns 0 when the VIN text read from MPEM positions 134 to 153 is already in ListBox1, and
    ''' 1 when it is not. The list is exactly what load_lic_information filled.
    ''' </summary>
    Public Function Check_VIN_List()
        Dim Temp_VIN As String = ""
        Temp_VIN = Form1.get_ascii_MPEM2(134, 153)

        If Form1.ListBox1.Items.Contains(Temp_VIN) Then
            Return 0
        Else
            Return 1
        End If

    End Function
#End Region
#Region "Tabs"
    ''' <summary>
    ''' Removes every known page from Form1.Main. Pages that are already absent are skipped by
    ''' hidetabpage, so calling this repeatedly is harmless.
    ''' </summary>
    Public Sub Tabs_Hide_All()
        Trace.WriteLine("Hide All Tabs")
        hidetabpage(Form1.About)
        hidetabpage(Form1.Vehicle)
        hidetabpage(Form1.Keys)
        hidetabpage(Form1.Settings)
        hidetabpage(Form1.e_settings)
        hidetabpage(Form1.DI_Settings)
        hidetabpage(Form1.CAN_ECU_Settings)
        hidetabpage(Form1.Faults)
        hidetabpage(Form1.DI_Faults)
        hidetabpage(Form1.EActivate)
        hidetabpage(Form1.Activate_iBR)
        hidetabpage(Form1.Activate_iS)
        hidetabpage(Form1.DI_Activate)
        hidetabpage(Form1.Monitor)
        hidetabpage(Form1.Monitor_Yamaha)
        hidetabpage(Form1.Indicators)
        hidetabpage(Form1.History)
        hidetabpage(Form1.History2)
        hidetabpage(Form1.History3)
        hidetabpage(Form1.History4)
        hidetabpage(Form1.History5)
        hidetabpage(Form1.MPEMInfo)
        hidetabpage(Form1.ECM)
        hidetabpage(Form1.Cluster)
        hidetabpage(Form1.Config)
        hidetabpage(Form1.Report_Config)
        hidetabpage(Form1.RFI_Faults)
        hidetabpage(Form1.Yamaha)
        hidetabpage(Form1.Activate_Y)
        hidetabpage(Form1.Yamaha_Indicators)
    End Sub
    Public Sub hidetabpage(ByVal tp As TabPage)
        If Form1.Main.TabPages.Contains(tp) Then
            Form1.Main.TabPages.Remove(tp)
        End If
    End Sub

    Public Sub showtabpage(ByVal tp As TabPage)
        ' Passes the current page count as the index, so the page is appended and inserttabpage
        ' does no swapping.
        showtabpage(tp, Form1.Main.TabPages.Count)
    End Sub

    Private Sub showtabpage(ByVal tp As TabPage, ByVal index As Integer)
        'Always add the tab to the end of the collection, then relocate it somewhere else.
        If Form1.Main.TabPages.Contains(tp) Then Exit Sub
        inserttabpage(tp, index)
    End Sub

    Private Sub inserttabpage(ByVal tabpage As TabPage, ByVal index As Integer)

        ' Valid indexes run from 0 to TabCount inclusive. TabCount itself means append at the end.
        If index < 0 Or index > Form1.Main.TabCount Then
            Throw New ArgumentException("index out of range.")
        End If
        Form1.Main.TabPages.Add(tabpage)
        ' The page sits at TabCount - 1 after Add. Each swap moves it one place left until it
        ' reaches the index. For example, with 5 pages and index 2, the new page starts at 5 and
        ' swaps with 4, then 3, then 2.
        If index < Form1.Main.TabCount - 1 Then
            While Form1.Main.TabPages.IndexOf(tabpage) <> index
                swaptabpages(tabpage, Form1.Main.TabPages(Form1.Main.TabPages.IndexOf(tabpage) - 1))
            End While
        End If
        ' Every page shown through this path becomes the selected tab. Callers therefore set
        ' SelectedTab again after a batch of shows.
        Form1.Main.SelectedTab = tabpage
    End Sub

    Private Sub swaptabpages(ByVal tp1 As TabPage, ByVal tp2 As TabPage)
        ' Both pages must already be in Main. Otherwise IndexOf would return -1 and the indexer
        ' assignments would fail.
        If (Not Form1.Main.TabPages.Contains(tp1)) Or (Not Form1.Main.TabPages.Contains(tp2)) Then
            Throw New ArgumentException("tabpages must be in the tabcontrols tabpage collection.")
        End If

        Dim Index1 As Integer = Form1.Main.TabPages.IndexOf(tp1)
        Dim Index2 As Integer = Form1.Main.TabPages.IndexOf(tp2)

        ' Index1 and Index2 are read before either assignment, so the second assignment still uses
        ' the position tp2 had at the start.
        Form1.Main.TabPages(Index1) = tp2
        Form1.Main.TabPages(Index2) = tp1

    End Sub

    Public Sub ShowTabs()
        ' Any Detection_Type other than "BRP" or "YAMAHA", including an unset one, gets the
        ' minimal first-run layout.
        Select Case Form1.Detection_Type
            Case "BRP"
                BRP_ShowTabs()
            Case "YAMAHA"
                Yamaha_Showtabs()
            Case Else
                First_Run_Showtabs()
        End Select
    End Sub
    Public Sub First_Run_Showtabs()
        ' Main stays hidden while its pages are removed and re-added, and is made visible before
        ' About is selected.
        Form1.Main.Visible = False
        Tabs_Hide_All()
        Trace.WriteLine("Show Tabs")
        showtabpage(Form1.About)
        showtabpage(Form1.Config)
        showtabpage(Form1.Report_Config)
        Form1.Main.Visible = True
        Form1.Main.SelectedTab = Form1.About
    End Sub

    Public Sub Yamaha_Showtabs()
        Form1.Main.Visible = False
        Trace.WriteLine("Showing Tab's")
        Tabs_Hide_All()
        showtabpage(Form1.About)
        ' The brand-specific pages are skipped on a first-time run, leaving only About, Config and
        ' Report_Config.
        If Form1.MPEM_last_read_type <> "FirstTimeRun" Then
            showtabpage(Form1.Yamaha)
            showtabpage(Form1.Faults)
            showtabpage(Form1.Monitor_Yamaha)
            showtabpage(Form1.Yamaha_Indicators)
            showtabpage(Form1.Activate_Y)
            showtabpage(Form1.History5)
        End If
        showtabpage(Form1.Config)
        showtabpage(Form1.Report_Config)
        If Form1.MPEM_last_read_type <> "FirstTimeRun" Then
            Form1.Main.SelectedTab = Form1.Yamaha
        Else
            Form1.Main.SelectedTab = Form1.About
        End If
        Form1.Main.Visible = True
    End Sub
    Public Sub BRP_ShowTabs()
        Form1.Main.Visible = False
        Tabs_Hide_All()
        Trace.WriteLine("Show Tabs")
        ' Each page appears only when its option name is installed. Because showtabpage appends,
        ' the order of these checks is the left-to-right tab order.
        If DESS_MPEM_Options.Has_Installed("Vehicle Tab") = True Then showtabpage(Form1.Vehicle)
        Form1.Update()

        If DESS_MPEM_Options.Has_Installed("Keys Tab") = True Then showtabpage(Form1.Keys)
        Form1.Update()

        If DESS_MPEM_Options.Has_Installed("Settings Tab") = True Then showtabpage(Form1.Settings)
        Form1.Update()

        If CAN_DCB_options.Has_Installed("ETEC") = True Then showtabpage(Form1.e_settings)
        Form1.Update()

        If DESS_MPEM_Options.Has_Installed("CAN Settings Tab") = True Then showtabpage(Form1.CAN_ECU_Settings)

        Form1.Update()
        If DESS_MPEM_Options.Has_Installed("DI Settings Tab") = True Then showtabpage(Form1.DI_Settings)

        Form1.Update()
        If DESS_MPEM_Options.Has_Installed("DI Activate Tab") = True Then showtabpage(Form1.DI_Activate)

        Form1.Update()
        If DESS_MPEM_Options.Has_Installed("Faults Tab") = True Then showtabpage(Form1.Faults)

        Form1.Update()
        If DESS_MPEM_Options.Has_Installed("RFI Faults Tab") = True Then showtabpage(Form1.RFI_Faults)

        Form1.Update()
        If DESS_MPEM_Options.Has_Installed("DI Faults Tab") = True Then showtabpage(Form1.DI_Faults)

        Form1.Update()
        If DESS_MPEM_Options.Has_Installed("DI History Tab") = True Then showtabpage(Form1.History4)

        Form1.Update()
        ' EActivate needs the MPEM option and must not be blocked by the CAN "NO ACTIVATE" option.
        ' Activate_iBR and Activate_iS depend only on CAN detection.
        If DESS_MPEM_Options.Has_Installed("EActivate Tab") = True And CAN_DCB_options.Has_Installed("NO ACTIVATE") = False Then showtabpage(Form1.EActivate)
        If Form1.CAN_Detected_IBR = True Then
            showtabpage(Form1.Activate_iBR)
        End If

        If Form1.CAN_Detected_IS = True Then
            showtabpage(Form1.Activate_iS)
        End If

        If DESS_MPEM_Options.Has_Installed("Monitor Tab") = True And CAN_DCB_options.Has_Installed("NO MONITOR") = False Then
            showtabpage(Form1.Monitor)
            If Form1.mpem_type = "250K" Then
                showtabpage(Form1.Indicators)
            End If
        End If
        Form1.Update()
        If DESS_MPEM_Options.Has_Installed("History Tab") = True Then
            If CAN_DCB_options.Has_Installed("NO HISTORY") = False Then
                showtabpage(Form1.History)
                ' History2 and History5 are added only when MPEM byte 249 is not 10.
                If Form1.MPEM(249) <> Val(10) Then showtabpage(Form1.History2)
                If Form1.MPEM(249) <> Val(10) Then showtabpage(Form1.History5)
                If CAN_DCB_options.Has_Installed("MINMAX HIST") = True Then
                    showtabpage(Form1.History3)
                End If
            End If
        End If
        ' History3 may already have been added by the "MINMAX HIST" branch. A second request is
        ' ignored by showtabpage, so the page appears once.
        If DESS_MPEM_Options.Has_Installed("DI MINMAX") = True Then showtabpage(Form1.History3)

        Form1.Update()
        ' ECM, MPEMInfo and Cluster appear when either the installed option or the matching CAN
        ' detection flag is set.
        If DESS_MPEM_Options.Has_Installed("ECM Tab") = True Or Form1.CAN_Detected_ECU = True Then showtabpage(Form1.ECM)

        Form1.Update()
        If DESS_MPEM_Options.Has_Installed("MPEMInfo Tab") = True Or Form1.CAN_Detected_MPEM = True Then showtabpage(Form1.MPEMInfo)

        Form1.Update()
        If DESS_MPEM_Options.Has_Installed("Cluster Tab") = True Or Form1.CAN_Detected_Cluster = True Then showtabpage(Form1.Cluster)

        Form1.Update()
        showtabpage(Form1.Config)
        showtabpage(Form1.Report_Config)
        Form1.Main.Visible = True
        ' About is shown only on a first-time run and is appended after Report_Config, so it
        ' becomes the last tab.
        If Form1.MPEM_last_read_type = "FirstTimeRun" Then
            showtabpage(Form1.About)
            Form1.Main.SelectedTab = Form1.About
        Else
            Form1.Main.SelectedTab = Form1.Vehicle
        End If
        ' These removals run after all the adds, so they override pages that the options above
        ' turned on. Keys is dropped for 250K/500K modules unless "NORMAL KEY" is installed.
        If Form1.mpem_type = "250K" Or Form1.mpem_type = "500K" Then
            If CAN_DCB_options.Has_Installed("NORMAL KEY") = False Then hidetabpage(Form1.Keys)
            If CAN_DCB_options.Has_Installed("NO MPEM") Then hidetabpage(Form1.MPEMInfo)
        End If
        ' An installed "ETEC" option removes five pages, whatever the MPEM options requested.
        If CAN_DCB_options.Has_Installed("ETEC") = True Then
            hidetabpage(Form1.Indicators)
            hidetabpage(Form1.History2)
            hidetabpage(Form1.History)
            hidetabpage(Form1.MPEMInfo)
            hidetabpage(Form1.CAN_ECU_Settings)
        End If
    End Sub

#End Region

End Class
