Option Strict Off
Option Explicit On

' The display and read helpers of the main form that the function classes call back into.
Partial Public Class Form1
    Private m2_Can As New CAN_Functions_class
    Private m2_Dcb As New CAN_DCB_Options_class
    Private m2_Ydcb As New Yamaha_DCB_Options_Class

#Region "MPEM image text"
    ' Engine number, owner, purchase date: 0 and FF are blank padding and show as spaces.
    Public Function get_ascii_MPEM(ByVal startIndex As Integer, ByVal endIndex As Integer) As String
        Dim s As String = ""
        For i = startIndex To endIndex
            If MPEM(i) = 0 Or MPEM(i) = &HFF Then s &= " " Else s &= Chr(MPEM(i))
        Next
        Return s
    End Function

    ' Untrimmed, a 0 byte shown as "0": the form of the used-VIN list Check_VIN_List compares with.
    Public Function get_ascii_MPEM2(ByVal startIndex As Integer, ByVal endIndex As Integer) As String
        Dim s As String = ""
        For i = startIndex To endIndex
            If MPEM(i) = 0 Then s &= "0" Else s &= Chr(MPEM(i))
        Next
        Return s
    End Function

    ' VIN for display: the characters up to the first 0 or FF byte that ends it.
    Public Function get_ascii_MPEM3(ByVal startIndex As Integer, ByVal endIndex As Integer) As String
        Dim s As String = ""
        For i = startIndex To endIndex
            If MPEM(i) = 0 Or MPEM(i) = &HFF Then Exit For
            s &= Chr(MPEM(i))
        Next
        Return s
    End Function

    ' Two upper-case hex digits per byte, as MPI_Send takes them.
    Public Function get_hex_n_ascii_MPEM(ByVal startIndex As Integer, ByVal endIndex As Integer) As String
        Dim s As String = ""
        For i = startIndex To endIndex
            s &= Hex(MPEM(i)).PadLeft(2, "0"c)
        Next
        Return s
    End Function

    ' Three image bytes from index i, high first, counting minutes as get_hours_mpem does.
    Private Function mpem_minutes(ByVal i As Integer) As Integer
        Return MPEM(i) * 65536 + MPEM(i + 1) * 256 + MPEM(i + 2)
    End Function

    Private Function minutes_text(ByVal m As Integer) As String
        Return (m \ 60).ToString & " Hours  " & (m Mod 60).ToString & " Min"
    End Function

    ' Total engine time: MPEM 97-99, or the 32-bit count of an ECM with 2012 style hours.
    Private Function total_minutes() As Double
        If mpem_type <> "DESS" And mpem_type <> "DI" And m2_Dcb.Has_Installed("2012 STYLE HOURS") Then Return Seadoo_2012_Style_Hours
        Return mpem_minutes(97)
    End Function

    Public Function get_total_hours_MPEM() As String
        Return Int(total_minutes() / 60).ToString
    End Function

    Public Function get_total_min_MPEM() As String
        Return (total_minutes() Mod 60).ToString
    End Function

    ' DESS/DI image: running time and the time counted since the last service (CAN modules are
    ' shown from their own FD70/FD71 reads in BRP_Populate_Display).
    Public Sub runtime()
        If mpem_type <> "DESS" And mpem_type <> "DI" Then Exit Sub
        MPEM_Hours_1 = MPEM(98)
        MPEM_Hours_2 = MPEM(99)
        TextBox_MPEM_Hours.Text = functions.get_hours_mpem()
    End Sub

    Public Sub service()
        If mpem_type <> "DESS" And mpem_type <> "DI" Then Exit Sub
        MPEM_Service_1 = MPEM(101)
        MPEM_Service_2 = MPEM(102)
        TextBox_MPEM_Service_Hours.Text = functions.get_service_hours_mpem()
    End Sub

    ' Who serviced the vehicle last (Vehicle tab): image bytes 243-248, for CAN the ECM's F4CF record.
    ' DESS "Settings" tab: the service record held in the image.
    Public Sub Load_Settings()
        Label_LastServicedBy.Text = get_ascii_MPEM(243, 248).Trim
        If mpem_type <> "DESS" Then Exit Sub
        Dim opts As New DESS_MPEM_Options_class
        opts.App_Code_Bytes = Hex(MPEM(249))
        show_value(Settings, "Last service date (YYMMDD)", get_ascii_MPEM(106, 111).Trim)
        show_value(Settings, "Serviced by", get_ascii_MPEM(243, 248).Trim)
        show_value(Settings, If(opts.Has_Installed("Label Portside"), "Portside service hours", "Service hours"), minutes_text(mpem_minutes(100)))
        If opts.Has_Installed("MPEM Starboard Hours") Then show_value(Settings, "Starboard service hours", minutes_text(mpem_minutes(66)))
        If opts.Has_Installed("MPEM_RentalHours") Then show_value(Settings, "Rental hours", minutes_text(mpem_minutes(103)))
    End Sub

    ' One "caption: value" row in a list at the bottom of host, for values no designed control shows.
    Private Sub show_value(ByVal host As Control, ByVal caption As String, ByVal value As String)
        Dim lv As ListView = TryCast(host.Controls("Values_" & host.Name), ListView)
        If lv Is Nothing Then
            lv = New ListView With {.Name = "Values_" & host.Name, .View = View.Details, .Dock = DockStyle.Bottom,
                .Height = 140, .HeaderStyle = ColumnHeaderStyle.None, .FullRowSelect = True}
            lv.Columns.Add("", 220)
            lv.Columns.Add("", 220)
            host.Controls.Add(lv)
        End If
        Dim item As ListViewItem = lv.Items(caption)
        If item Is Nothing Then item = lv.Items.Add(caption, caption, -1) : item.SubItems.Add("")
        item.SubItems(1).Text = value
    End Sub
#End Region

#Region "CAN reads and display"
    ' Runs a batch through CAN_Caller, making room on the progress bar it advances.
    Private Sub run_CAN_batch(ByVal ParamArray requests() As String)
        progress_room(requests.Length)
        For Each r In requests
            m2_Can.CAN_Caller(r)
        Next
    End Sub

    Private Sub progress_room(ByVal n As Integer)
        If ToolStripProgressBar1.Value + n > ToolStripProgressBar1.Maximum Then ToolStripProgressBar1.Maximum = ToolStripProgressBar1.Value + n
    End Sub

    Public Sub Load_CAN_Information()
        If CAN_Detected_ECU Then
            ' The ECM information record itself (F4C0) is read by the vehicle detection.
            run_CAN_batch("CAN_load_ECM_HardwareNum", "CAN_load_ECM_Module_Comp_Ident", "CAN_load_ECM_Fingerprint",
                          If(m2_Dcb.Has_Installed("ETEC"), "Can_load_ECM_model_number_ETEC", "Can_load_ECM_model_number"))
        End If
        If CAN_Detected_MPEM And mpem_type = "250K" Then
            run_CAN_batch("Can_load_MPEM Control Number", "Can_load_MPEM_Software_Number", "Can_load_MPEM_Hours", "Can_load_MPEM_Service_Hours")
        End If
        If CAN_Detected_Cluster Then
            Dim cl As New CAN_Cluster_DCB_Options_class
            run_CAN_batch("Can_load_Cluster_BRP_Assembly_Number", "Can_load_Cluster_Supplier_Part_Number", "Can_load_Cluster_Serial_Number",
                          "Can_load_Cluster_BRP_Calibration_Number", "Can_load_Cluster_Supplier_Software_Number",
                          "Can_load_Cluster_Code_Modification_Fingerprint", "Can_load_Cluster_Delivery_Date")
            If cl.Has_Installed("Security Encoding") Then run_CAN_batch("CAN_load_Cluster_Security_Encoding")
        End If
    End Sub

    ' Reads the fault lists and shows them by module, active (status bits 5-6 set) and occurred.
    Public Sub Load_CAN_Faults()
        progress_room(6)
        If m2_Dcb.Has_Installed("ETEC") Then
            m2_Can.Clear_Fault_Buffer()
            run_CAN_batch("Can_load_ECM_Faults_ETEC")
        Else
            faults_count = 0
            m2_Can.ECU_Refresh_Faults()
        End If
        Show_CAN_Faults()
    End Sub

    Private Sub Show_CAN_Faults()
        Dim names() As String = {"", "ECU", "MPEM", "Cluster", "iBR", "iBR Mon", "iS"}
        Faults_TreeView1.Nodes.Clear()
        For row = 0 To Math.Min(faults_count, 50)
            Dim unit As Integer = ECU_MPEM_Faults(row, 54)
            If unit < 1 Or unit > 6 Then Continue For
            Dim b0 As Integer = ECU_MPEM_Faults(row, 0)
            Dim code As String = Mid("PCBU", (b0 \ 64) + 1, 1) & Hex(b0 And &H3F).PadLeft(2, "0"c) & Hex(ECU_MPEM_Faults(row, 1)).PadLeft(2, "0"c)
            add_fault(names(unit), (ECU_MPEM_Faults(row, 2) And &H60) = &H60, code, row)
        Next
        Faults_TreeView1.ExpandAll()
    End Sub

    ' module node > "Active" / "Occurred" > fault (Tag = its row in ECU_MPEM_Faults, if any).
    Private Sub add_fault(ByVal unit As String, ByVal active As Boolean, ByVal code As String, ByVal tag As Object)
        Dim group As String = If(active, "Active", "Occurred")
        Dim m As TreeNode = If(Faults_TreeView1.Nodes(unit), Faults_TreeView1.Nodes.Add(unit, unit))
        Dim g As TreeNode = If(m.Nodes(group), m.Nodes.Add(group, group))
        g.Nodes.Add(code).Tag = tag
    End Sub

    Public Sub Load_CAN_MPEM_Opt()
        If Not (CAN_Detected_MPEM And mpem_type = "250K") Then Exit Sub
        run_CAN_batch("Can_load_MPEM_Options")
        Dim names() As String = {"Speed", "Lake temperature", "Compass", "Exterior temperature", "VTS", "Bilge pump", "Depth sounder", "Spare output"}
        Dim has() As Boolean = {CAN_MPEM_Has_Speed, CAN_MPEM_Has_Lake_Temp, CAN_MPEM_Has_Compass, CAN_MPEM_Has_Exterior_Temp,
                                CAN_MPEM_Has_VTS, CAN_MPEM_Has_Bilge_Pump, CAN_MPEM_Has_Depth_Sounder, CAN_MPEM_Has_SpareOutput}
        For i = 0 To 7
            option_box(MPEMInfo, "MPEM_Option_" & i, names(i), 24 + (i Mod 4) * 180, 340 + (i \ 4) * 26, AddressOf MPEM_Option_Changed).Checked = has(i)
        Next
    End Sub

    ' ETEC: variant bits (shown by BRP_Populate_Display) and break-in; others: variant bytes FDF4.
    Public Sub Load_CAN_ECM_Opt()
        If m2_Dcb.Has_Installed("ETEC") Then
            run_CAN_batch("Can_load_ECM_Variant_Bits_ETEC")
            If m2_Dcb.Has_Installed("BREAKIN HOURS") Then run_CAN_batch("Can_load_ECM_Breakin_Hours_ETEC")
            If m2_Dcb.Has_Installed("BREAKIN PERCENT") Then run_CAN_batch("Can_load_ECM_Breakin_Percent_ETEC")
        ElseIf m2_Dcb.Has_Installed("ECM_VAR_BYTES") Then
            GroupBox_ECM_Options.Visible = True
            run_CAN_batch("Can_load_ECM_VariantBits")
            Dim vcb()() As Boolean = {VCB1, VCB2, VCB3, VCB4, VCB5}
            ' A row per variant byte 1..5, bits 7..0, each box captioned "byte.bit".
            For k = 0 To 4
                For n = 7 To 0 Step -1
                    option_box(GroupBox_ECM_Options, "VCB" & (k + 1) & "_" & n, (k + 1) & "." & n, 8 + (7 - n) * 36, 18 + k * 22, AddressOf ECM_Option_Changed).Checked = vcb(k)(n)
                Next
            Next
        Else
            GroupBox_ECM_Options.Visible = False
        End If
    End Sub

    ' Cluster settings: the choices first (the loaders select by index), then the reads; the
    ' language list and the label visibility are set by BRP_Populate_Display.
    Public Sub load_CAN_Cluster_opt()
        Dim cl As New CAN_Cluster_DCB_Options_class
        set_items(ComboBox_CAN_Cluster_Units, "Metric", "US")
        set_items(ComboBox_CAN_Cluster_Compass_Pitch, "29", "33")
        set_items(ComboBox_CAN_Cluster_Model_Year, "0", "1")
        If cl.Has_Installed("Language") Or cl.Has_Installed("6-Language") Then run_CAN_batch("Can_load_Cluster_Language_Setting")
        If cl.Has_Installed("Units") Then run_CAN_batch("Can_load_Cluster_Units_Setting")
        If cl.Has_Installed("Compass Pitch") Then run_CAN_batch("Can_load_Cluster_Compass_Pitch_Setting")
        If cl.Has_Installed("Model Year") Then run_CAN_batch("Can_load_Cluster_Model_Year_Setting")
        If cl.Has_Installed("TRIP HOURS") Then run_CAN_batch("Load_CAN_Trip_Hours")
        If cl.Has_Installed("TRIP DISTANCE A") Then run_CAN_batch("Load_CAN_Trip_Distance_A")
        If cl.Has_Installed("TRIP DISTANCE B") Then run_CAN_batch("Load_CAN_Trip_Distance_B")
    End Sub

    Private Sub set_items(ByVal box As ComboBox, ByVal ParamArray items() As String)
        box.Items.Clear()
        box.Items.AddRange(items)
    End Sub

    Public Sub load_CAN_Cluster_SuperCharger_Hours()
        run_CAN_batch("CAN_load_Cluster_SuperCharger_Hours")
        show_value(Cluster, "Super charger hours", minutes_text(cluster_super_charger_hours(0) * 256 + cluster_super_charger_hours(1)))
    End Sub

    ' Security access to the ECU before CAN writes: 27 <level>; returns the seed of the 67 <level>
    ' reply as hex text, "" when refused or unanswered.
    Public Function unlock_710_ecu(ByVal level As Integer) As String
        m2_Can.Packet_Req("F417" & SEADOO_ECU_ID & "010227" & Hex(level).PadLeft(2, "0"c) & "00000000", 9)
        If real_time_bytes_waiting() < 10 Then Return ""
        MPI_Get(4, True)
        Dim answer As String = MPI_Get(2, True)
        Dim seed As String = MPI_Get(4, True)
        Return If(answer.StartsWith("67"), seed, "")
    End Function
#End Region

#Region "Yamaha"
    Public Function yamaha_has_options(ByVal optionName As String) As Boolean
        Return m2_Ydcb.Has_Installed(optionName)
    End Function

    ' The requests "D0xx" named by the options "<prefix> D0xx" the vehicle has.
    Private Function yamaha_requests(ByVal prefix As String) As List(Of String)
        Dim found As New List(Of String)
        For i = 0 To 255
            Dim cmd As String = "D0" & Hex(i).PadLeft(2, "0"c)
            If yamaha_has_options(prefix & " " & cmd) Then found.Add(cmd)
        Next
        Return found
    End Function

    ' The first of them, or "".
    Private Function yamaha_request(ByVal prefix As String) As String
        Return yamaha_requests(prefix).DefaultIfEmpty("").First()
    End Function

    ' Sends a Yamaha request (no request, nothing sent) and returns its n reply bytes as hex text.
    Private Function yamaha_get(ByVal cmd As String, ByVal n As Integer) As String
        If cmd = "" Then Return ""
        USB_Buffer_Cleaner()
        MPI_Send(cmd, False)
        Return MPI_Get(n, True)
    End Function

    Private Function yamaha_value(ByVal hexText As String) As Integer
        Return If(hexText = "", 0, Convert.ToInt32(hexText, 16))
    End Function

    ' A reply of a count byte and that many records of size bytes, returned as hex text.
    Private Function yamaha_records(ByVal cmd As String, ByVal size As Integer) As String
        Return MPI_Get(yamaha_value(yamaha_get(cmd, 1)) * size, True)
    End Function

    ' Engine hours by RPM band: records of lower band limit (RPM) and hours, 2 bytes each.
    Public Sub yamaha_load_history()
        Dim data As String = yamaha_records(yamaha_request("ENGINE HOURS BY RPM"), 4)
        Dim n As Integer = Len(data) \ 8
        Dim pts = Chart_RPMProfile.Series(0).Points
        pts.Clear()
        For k = 0 To n - 1
            pts.AddY(yamaha_value(Mid(data, k * 8 + 5, 4)))
            pts(k).AxisLabel = yamaha_value(Mid(data, k * 8 + 1, 4)) & If(k < n - 1, "-" & (yamaha_value(Mid(data, k * 8 + 9, 4)) - 1), "+")
        Next
    End Sub

    ' Active and occurred fault codes, one byte each (shown as the decimal code number).
    Public Sub yamaha_load_faults()
        Faults_TreeView1.Nodes.Clear()
        For Each active In {True, False}
            Dim data As String = yamaha_records(yamaha_request(If(active, "READ ACTIVE FAULTS STATUS", "READ OCCURRED FAULTS STATUS")), 1)
            For k = 1 To Len(data) - 1 Step 2
                add_fault("ECU", active, yamaha_value(Mid(data, k, 2)).ToString("00"), Nothing)
            Next
        Next
        Faults_TreeView1.ExpandAll()
    End Sub
#End Region

End Class
