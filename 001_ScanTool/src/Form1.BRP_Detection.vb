Option Strict Off
Option Explicit On

' Sea-Doo / Ski-Doo vehicle detection. Each tick of Timer_MPEM_ECU_Detection (brand "BRP") looks
' for a DI or DESS MPEM, then for the modules of a CAN vehicle at 250K or 500K; a vehicle found is
' read once and shown. While it stays, a tick only repeats the request it answered and drops the
' reply, so that nothing waits for the next read; when it no longer answers, the display returns
' to the disconnected state and the search starts again.
Partial Public Class Form1
    ' The request the vehicle shown answered, and the reply length that counts as an answer.
    Private m4_probe As String
    Private m4_probe_len As Integer

    Private Sub BRP_Vehicle_Detection_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer_MPEM_ECU_Detection.Tick
        If Detection_Type <> "BRP" Then Return
        Timer_MPEM_ECU_Detection.Enabled = False
        If MPEM_last_read_type <> "FirstTimeRun" Then
            If Not BRP_Answers(m4_probe, m4_probe_len) Then BRP_Vehicle_Removed()
            USB_Buffer_Cleaner()
        ElseIf BRP_Find_Vehicle() Then
            BRP_Read_Vehicle()
        End If
        ' Interface_Removed (hardware timer) clears chip_ID and stops this timer.
        Timer_MPEM_ECU_Detection.Enabled = chip_ID <> ""
    End Sub

    ' Sends the request and waits, as Packet_Req does, for more than n reply bytes.
    Private Function BRP_Answers(ByVal request As String, ByVal n As Integer) As Boolean
        Return Not m2_Can.Packet_Req(request, n)
    End Function

    ' A DI MPEM answers F2 34 with its type, a DESS MPEM F2 01 + F2 02 with its 256-byte image.
    Private Function BRP_Find_Vehicle() As Boolean
        CAN_Detected_ECU = False : CAN_Detected_MPEM = False : CAN_Detected_Cluster = False : CAN_Test_Cluster_713_Present = False
        CAN_Detected_IBR = False : CAN_Detected_IS = False : CAN_Detected_IBRMON = False
        m_Diagnosis_Code_Bytes = "" : CAN_Cluster_Diagnosis_Code_Bytes = "" : SEADOO_ECU_ID = ""
        If BRP_Answers("F2 34", 0) Then
            di_mpem_type = Val("&h" & MPI_Get(1, True))
            mpem_type = "DI" : m4_probe = "F2 34" : m4_probe_len = 0
            MPI_Send("F2 02", False)
        ElseIf BRP_Answers("F2 01 F2 02", 255) Then
            mpem_type = "DESS" : m4_probe = "F2 01 F2 02" : m4_probe_len = 255
        Else
            Return BRP_Find_CAN()
        End If
        For i = 1 To 256
            MPEM(i) = Val("&h" & MPI_Get(1, True))
        Next
        Return True
    End Function

    ' The interface is set to 250K, then 500K, until it sees CAN traffic (F4 10 / F4 11 answer 01);
    ' there each module (ECM, MPEM, cluster, iBR, iS, iBR monitor) is asked for its fault list.
    Private Function BRP_Find_CAN() As Boolean
        Dim ids() As String = {"071001", "071102", "071304", "071809", "07190A", "071B0C"}
        Dim found(5) As Boolean
        For Each speed In {"250K", "500K"}
            If BRP_Answers(If(speed = "250K", "F4 10", "F4 11"), 0) AndAlso MPI_Get(1, True) = "01" Then
                m4_probe = ""
                For m = 5 To 0 Step -1
                    found(m) = BRP_Answers("FEEF" & ids(m), 9)
                    If found(m) Then m4_probe = "FEEF" & ids(m) : m4_probe_len = 9
                Next
                CAN_Detected_ECU = found(0) : CAN_Detected_MPEM = found(1) : CAN_Detected_Cluster = found(2)
                CAN_Test_Cluster_713_Present = found(2) : CAN_Detected_IBR = found(3) : CAN_Detected_IS = found(4) : CAN_Detected_IBRMON = found(5)
                If m4_probe <> "" Then mpem_type = speed : Return True
            End If
        Next
        Return False
    End Function

    Private Sub BRP_Read_Vehicle()
        Trace.WriteLine("Vehicle found: " & mpem_type)
        ToolStripProgressBar1.Value = 0
        ' The value lists (show_value) start empty for each vehicle.
        For Each host As Control In {Settings, Cluster}
            host.Controls("Values_" & host.Name)?.Dispose()
        Next
        If mpem_type = "250K" Or mpem_type = "500K" Then BRP_Read_CAN()
        BRP_Read_DI_RFI()
        ' ShowTabs and Show_Indicators read the application code before BRP_Populate_Display sets it.
        m_App_Code_Bytes = Hex(MPEM(249))
        MPEM_last_read_type = mpem_type
        functions.populate_display()
        functions.save_vin_to_log()
        For i = 0 To DataGridView1.Rows.Count - 1
            DataGridView1.Rows(i).Cells(0).Value = i + 1
            DataGridView1.Rows(i).Cells(1).Value = Hex(MPEM(i + 1)).PadLeft(2, "0"c)
        Next
        ToolStripSplitButton2.Image = Vehicle_Connected_Image
        ToolStripStatusLabel2.Text = ""
    End Sub

    ' The CAN modules fill the image the display reads (application code FF); the cluster's
    ' diagnosis code bytes come from FB01, the ECM's from its F4C0 record at the same place.
    Private Sub BRP_Read_CAN()
        Array.Clear(MPEM, 0, MPEM.Length)
        MPEM(249) = &HFF
        SEADOO_ECU_ID = If(CAN_Detected_ECU, "0710", "")
        If CAN_Test_Cluster_713_Present Then run_CAN_batch("Can_load_Cluster_Diagnosis Code Bytes", "CAN_load_Cluster_Hours")
        If CAN_Detected_ECU Then
            run_CAN_batch("CAN_load_ECM_Information")
            For i = 23 To 26
                m_Diagnosis_Code_Bytes &= Hex(CAN_ECU_Hardware_Buffer(i)).PadLeft(2, "0"c)
            Next
            Trace.WriteLine("ECM Diagnosis Code Bytes = " & m_Diagnosis_Code_Bytes)
            run_CAN_batch(BRP_ECM_Reads().ToArray())
        End If
        If CAN_Test_Cluster_713_Present Then show_value(Cluster, "Cluster hours", minutes_text(cluster_hours(0) * 256 + cluster_hours(1)))
    End Sub

    ' The ECM values BRP_Populate_Display shows that its own loaders (Load_CAN_Information,
    ' Load_CAN_ECM_Opt ...) do not read, by the variant the diagnosis code bytes name.
    Private Function BRP_ECM_Reads() As List(Of String)
        Dim etec As Boolean = m2_Dcb.Has_Installed("ETEC")
        Dim hours As String = If(etec, "_ETEC", If(m2_Dcb.Has_Installed("2012 STYLE HOURS"), "_2012", ""))
        Dim r As New List(Of String) From {If(etec, "CAN_load_ECM_Vin_ETEC", "CAN_load_ECM_Vin"), If(etec, "CAN_load_ECM_owner_ETEC", "CAN_load_ECM_owner"),
            If(etec, "Can_load_ECM_engine_number_ETEC", If(m2_Dcb.Has_Installed("POWERTEK"), "Can_load_ECM_engine_number2", "Can_load_ECM_engine_number")),
            "Can_load_ECM_Total_engine_hours" & hours, "Can_load_ECM_Total_service_hours" & hours, If(etec, "Can_load_ECM_delivery_date_ETEC", "Can_load_ECM_delivery_date")}
        If Not etec Then r.Add("Can_load_ECM_last_service_by")
        If m2_Dcb.Has_Installed("IGNITION OFFSET") Then r.Add("Can_load_Ignition_Offset")
        If m2_Dcb.Has_Installed("POWERTEK TIMING") Then r.Add("CAN_load_PowerTek_Timing")
        If m2_Dcb.Has_Installed("NORMAL KEY") Then r.AddRange(If(etec, {"CAN_Load_Key_Count_ETEC", "CAN_load_keys_ETEC"}, {"CAN_Load_Key_Count", "CAN_load_keys"}))
        If m2_Dcb.Has_Installed("HISTORY") Then r.Add(If(m2_Dcb.Has_Installed("IS HISTORY"), "Can_load_ECM_History2", If(etec, "Can_load_History_ETEC", "Can_load_ECM_History")))
        If m2_Dcb.Has_Installed("NO HISTORY") Then Return r
        r.AddRange(If(etec, {"Can_load_ECM_Runtime_Profile_History_ETEC"}, {"Can_load_ECM_Runtime_History", "Can_load_ECM_Runtime_Profile_History"}))
        If Not m2_Dcb.Has_Installed("MINMAX HIST") Then Return r
        If etec Then
            r.AddRange({"Can_load_ECM_Battery_Temp_Max_ETEC", "Can_load_ECM_Engine_Temp_Max_ETEC", "Can_load_ECM_Temp_Max_ETEC", "Can_load_ECM_RPM_Max_ETEC"})
        Else
            r.AddRange({"Can_load_ECM_Intake_KPA_Min", "Can_load_ECM_Intake_KPA_Max", "Can_load_ECM_Intake_Temp_Min", "Can_load_ECM_Intake_Temp_Max",
                        "Can_load_ECM_Exhaust_Temp_Min", "Can_load_ECM_Exhaust_Temp_Max", "Can_load_ECM_Engine_Temp_Min", "Can_load_ECM_Engine_Temp_Max",
                        "Can_load_ECM_Battery_Temp_Min", "Can_load_ECM_Battery_Max"})
        End If
        Return r
    End Function

    Private Sub BRP_Vehicle_Removed()
        Trace.WriteLine("Vehicle removed")
        MPEM_last_read_type = "FirstTimeRun"
        ToolStripSplitButton2.Image = Vehicle_Disconnected_Image
        functions.First_Run_Showtabs()
    End Sub

End Class
