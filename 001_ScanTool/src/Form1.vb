''' <summary>
''' Holds the main window's shared state as public fields: vehicle identification, pending CAN
''' writes and clears, module images, fault and history buffers, and live values, which the partial
''' class files and helper classes read and write directly. Form1_Load runs start-up in a set order.
''' It creates the helper class, opens the trace and shows the splash, then prepares images, tabs,
''' grids and charts and loads saved settings. Next it builds the gauges and the live monitor, asks
''' for the terms of use and shows the first-run tabs, and only then enables hardware detection.
''' From there the detection and data timers drive the connect and poll cycle, with
''' MPEM_last_read_type telling the detection tick whether a vehicle has already been read.
''' </summary>
Public Class Form1

    ' Live monitor polls (CAN_Monitor_class) move the frames that Gauge_Setup put on the Base_* hosts,
    ' so they share this one instance.
    Public Gauge_Controls As New Gauge_Controls_class
    ''' <summary>
    ''' Created first in Form1_Load; the Yamaha detection and vehicle-left handlers call through it
    ''' without a check, so they depend on Load having run.
    ''' </summary>
    Private functions As Evdarel_Functions_Class

    Public SplashScreen1 As New SplashScreen1

    ' Status strip images (MakeTransparent is applied to each at start-up).
    Public USB_Connected_Image As New Bitmap(16, 16)
    Public USB_Disconnected_Image As New Bitmap(16, 16)
    Public Vehicle_Connected_Image As New Bitmap(16, 16)
    Public Vehicle_Disconnected_Image As New Bitmap(16, 16)
    Public Blank As New Bitmap(16, 16)

    Public Flavor As String
    Public AppName As String
    Public UpdateURL As String
    Public BetaUpdateURL As String
    Public Beta As Boolean
    Public reg_buildnum As String
    Public trace_filename As String
    Public chip_ID As String
    Public Hardware_Version As String
    Public web_a As String
    Public web_u As String
    Public web_l As String
    ''' <summary>
    ''' True from the start of Form1_Load until just before the hardware timer is enabled.
    ''' </summary>
    Public loading As Boolean
    Public loading2 As Boolean
    Public extreme_debug As Boolean
    Public UnitofMeasure As String
    Public report_faults_text As String

    Public Timer_Hardware_Detection_status As Boolean
    Public Timer_MPEM_ECU_Detection_status As Boolean
    Public Timer_Data_Proc_status As Boolean
    ''' <summary>
    ''' Yamaha_Data_Proc_Tick polls only while this is True, even when the data timer is already
    ''' running.
    ''' </summary>
    Public Monitor_Enabled As Boolean
    Public monitor_button_status As Boolean
    ''' <summary>
    ''' Set around each Yamaha_Monitor call so that a tick arriving mid-poll is skipped.
    ''' </summary>
    Public monitor_processing As Boolean
    Public mpem_ecu_read As Boolean
    Public bytes_waiting As Integer

    ' Vehicle identification
    Public Detection_Type As String
    Public mpem_type As String
    Public di_mpem_type As Integer
    ' No vehicle has been read yet; the tab sets (ShowTabs) treat this value as a first run.
    Public MPEM_last_read_type As String = "FirstTimeRun"
    Public m_App_Code_Bytes As String
    ''' <summary>
    ''' Under Yamaha detection it holds the config reply that found the vehicle; each later tick
    ''' compares against it, and it is emptied when the vehicle leaves.
    ''' </summary>
    Public m_Diagnosis_Code_Bytes As String
    Public CAN_Cluster_Diagnosis_Code_Bytes As String
    Public SEADOO_ECU_ID As String
    Public ECU_Description As String
    ''' <summary>
    ''' Rebuilt on each Yamaha detection; the hours field stays "" when the ECU gives no hours
    ''' reply.
    ''' </summary>
    Public Yamaha_ECU_Serial_Number As String
    Public Yamaha_ECU_Engine_Hours As String
    Public CAN_Detected_ECU As Boolean
    Public CAN_Detected_MPEM As Boolean
    Public CAN_Detected_Cluster As Boolean
    Public CAN_Detected_IBR As Boolean
    Public CAN_Detected_IS As Boolean
    Public CAN_Detected_IBRMON As Boolean
    Public CAN_Test_Cluster_713_Present As Boolean
    Public CAN_MPEM_Has_Speed As Boolean
    Public CAN_MPEM_Has_Lake_Temp As Boolean
    Public CAN_MPEM_Has_Compass As Boolean
    Public CAN_MPEM_Has_Exterior_Temp As Boolean
    Public CAN_MPEM_Has_VTS As Boolean
    Public CAN_MPEM_Has_Bilge_Pump As Boolean
    Public CAN_MPEM_Has_Depth_Sounder As Boolean
    Public CAN_MPEM_Has_SpareOutput As Boolean

    ' Pending CAN writes (CAN_NTW_*) and clears (CAN_NTC_*) that write_data sends.
    Public CAN_NTW_Vin As Boolean
    Public CAN_NTW_Owner As Boolean
    Public CAN_NTW_Engine As Boolean
    Public CAN_NTW_Model_Number As Boolean
    Public CAN_NTW_Delivery_Date As Boolean
    Public CAN_NTW_Last_Service_Date As Boolean
    Public CAN_NTW_Last_Service_By As Boolean
    Public CAN_NTW_Last_Service_Hours As Boolean
    Public CAN_NTW_MPEM_Last_Service_Hours As Boolean
    Public CAN_NTW_Ignition_Offset As Boolean
    Public CAN_NTW_ECM_Options As Boolean
    Public ETEC_CAN_NTW_ECM_Options As Boolean
    Public CAN_NTW_Keys As Boolean
    Public CAN_NTW_MPEM_Options As Boolean
    Public CAN_NTW_Cluster_Language_Setting As Boolean
    Public CAN_NTW_Cluster_Units_Setting As Boolean
    Public CAN_NTW_Cluster_Compass_Pitch_Setting As Boolean
    Public CAN_NTW_Cluster_Model_Year_Setting As Boolean
    Public CAN_NTC_Cluster_TripHours As Boolean
    Public CAN_NTC_Cluster_TripDist1 As Boolean
    Public CAN_NTC_Cluster_TripDist2 As Boolean
    Public CAN_NTC_Cluster_Super_Charger As Boolean

    ' Module data
    Public MPEM(256) As Byte                    ' 256-byte image read and written as 1 To 256 (write_data)
    Public MPEM_Verify(256) As Integer          ' read-back of the same 256 bytes (write_data)
    Public MPEM_Hours_1 As Byte
    Public MPEM_Hours_2 As Byte
    Public MPEM_Service_1 As Byte
    Public MPEM_Service_2 As Byte
    Public Seadoo_2012_Style_Hours As Double
    Public Seadoo_2012_Style_Service_Hours As Double
    Public used_vin(255) As String              ' 1 To the used count, a licence byte (load_lic_information)
    Public ECU_MPEM_Faults(50, 54) As Integer   ' Clear_Fault_Buffer: 0 To 50, 0 To 54
    Public faults_count As Integer
    Public ECM_History(723) As Integer          ' Can_load_ECM_History2 stores 1 To 723
    Public ETEC_60Sec_History(482) As Integer   ' Can_load_History_ETEC stores 0 To 482
    ''' <summary>
    ''' VB array sizes give the upper bound, so (31) holds 32 entries, 0 To 31, and the small
    ''' buffers below each hold one more than their number: Can_Model_Buffer 4, each VCB 8, each
    ''' trip array 2, cluster_hours 3.
    ''' </summary>
    Public CAN_ECU_Hardware_Buffer(31) As Integer
    Public Can_Model_Buffer(3) As Integer
    Public ETEC_Variant_Bits(3) As Integer
    Public VCB1(7) As Boolean
    Public VCB2(7) As Boolean
    Public VCB3(7) As Boolean
    Public VCB4(7) As Boolean
    Public VCB5(7) As Boolean
    Public Trip_Hours(1) As Integer
    Public Trip_Distance_A(1) As Integer
    Public Trip_Distance_B(1) As Integer
    Public cluster_hours(2) As Integer
    Public cluster_super_charger_hours(2) As Integer
    Public Cluster_Language As Integer
    Public Timing_Offset As String
    Public ETEC_Break_In As String
    ' RFI module: RFI_Faults reads 1 To 252; BRP_Populate_Display reads six text fields that start
    ' 16 bytes apart (4, 20 ... 84, last byte 92); RFI_History reads index 16 of each history.
    Public MPEM_RFI_ECU_Faults(252) As Integer
    Public MPEM_RFI_ECU_Information(95) As Integer
    Public MPEM_RFI_ECU_TPS_Zero_position(4) As Integer
    Public MPEM_RFI_60Sec_History_1(16) As Integer
    Public MPEM_RFI_60Sec_History_2(16) As Integer
    Public MPEM_RFI_60Sec_History_3(16) As Integer
    Public MPEM_RFI_60Sec_History_4(16) As Integer
    Public MPEM_RFI_60Sec_History_5(16) As Integer
    Public MPEM_RFI_60Sec_History_6(16) As Integer
    Public MPEM_RFI_60Sec_History_7(16) As Integer
    Public MPEM_RFI_60Sec_History_8(16) As Integer
    Public MPEM_RFI_60Sec_History_9(16) As Integer
    Public MPEM_RFI_60Sec_History_10(16) As Integer

    ' Live and recorded values
    Public Data_RPM_Gauge As Integer
    Public Data_Speed_Gauge As Integer
    Public Data_Fuel_Level As Integer
    Public Data_TPS As Double
    Public Data_Intake_Pressure_Gauge As Double
    Public Data_Engine_Temp As Integer
    Public Data_Intake_Temp As Integer
    Public Data_Exhaust_Temp As Integer
    Public Data_Lake_Temp As Integer
    Public Data_VTS_Position As Integer
    Public Data_IACV_Position As Integer
    Public Data_Battery As Double
    Public Data_RPM_Max As Integer
    Public Data_ECM_Temp_Max As Integer
    Public Data_Engine_Temp_Min As Integer
    Public Data_Engine_Temp_Max As Integer
    Public Data_Intake_Temp_Min As Integer
    Public Data_Intake_Temp_Max As Integer
    Public Data_Exhaust_Temp_Min As Integer
    Public Data_Exhaust_Temp_Max As Integer
    Public Data_Intake_KPA_Min As Integer
    Public Data_Intake_KPA_Max As Integer
    Public Data_Battery_Min As Double
    Public Data_Battery_Max As Double
    Public Data_Battery_Max_etec As Double
    Public Data_MAG_TPS_Min As Double
    Public Data_MAG_TPS_Max As Double
    Public Data_PTO_TPS_Min As Double
    Public Data_PTO_TPS_Max As Double
    Public Data_Runtime_Normal As Integer
    Public Data_Runtime_Learning As Integer
    Public Data_Runtime_Rental As Integer
    Public Data_Runtime_Limp As Integer
    Public Data_RPM_Profile1 As Integer
    Public Data_RPM_Profile2 As Integer
    Public Data_RPM_Profile3 As Integer
    Public Data_RPM_Profile4 As Integer
    Public Data_RPM_Profile5 As Integer
    Public Data_RPM_Profile6 As Integer

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' AppName is set before anything else because the terms message box and the window title
        ' below use it.
        Flavor = "CDP"
        AppName = "EvdaRel"
        UpdateURL = "http://updates-one.example/update/"
        BetaUpdateURL = "http://updates-one.example/update/Beta/"
        loading = True
        ' Must be created before every functions call below.
        functions = New Evdarel_Functions_Class

        ' Only Init_Trace_File is guarded; an exception from any later start-up step leaves Load.
        Try
            functions.Init_Trace_File()
        Catch ex As Exception
            ' The log is open by then; only the system summary stops (there is no drive C: under Mono).
            Trace.WriteLine("System information incomplete: " + ex.Message)
        End Try
        functions.Check_For_Beta_Mode()
        functions.Show_Splash()
        functions.Make_Icons_Images_Transparent()
        functions.Init_Toolbar_Icons()
        ' Every page is still in Main here, so all of them get the tab colours.
        functions.Init_Tabs()
        ' Only the licence read (load_lic_information) shows these two; the tab sets never remove them.
        functions.hidetabpage(Developer)
        functions.hidetabpage(VinUsed)

        functions.Init_Key_Grid()
        functions.Init_MPEM_Data_Grid()
        functions.init_DI_Fault_Grid()
        ' Load_CAN_History writes rows 0 To 120 without adding any.
        DataGridView_History.Rows.Add(121)
        ' Setup_Chart adds an area, a series and a title on every call, so each chart is set up
        ' once here, before any history load fills it.
        Setup_Chart(Chart_Runtime, "Runtime By Key Type")
        Setup_Chart(Chart_RPMProfile, "Runtime By RPM")

        functions.Load_Report_Logo_Settings()
        functions.Load_Report_Info_Settings()
        functions.Load_Service_By_Settings()
        ' The gauge setup methods in Gauge_Controls_class read Form1.UnitofMeasure when they build
        ' their scales, so the saved unit is loaded before Gauge_Setup.
        functions.Load_UnitofMeasure_from_reg()
        functions.Load_Show_Dialog()

        ' Called once, because the setup methods add frames and scales again on every call.
        Gauge_Controls.Gauge_Setup()
        Gauge_Controls.Gauge_Back_Color()
        ' The live monitor's polls move these gauges, which stay hidden until monitoring starts.
        CAN_Monitor = New CAN_Monitor_class
        CAN_Monitor.CAN_Monitor_Off()

        ' A Yes writes "1" to config\Disclaimer.txt, a path relative to the current directory
        ' rather than the program folder.
        If Not functions.Check_If_Agreement_Accepted_Before() Then
            If MsgBox("This program reads and changes the data stored in vehicle modules. A wrong change can " &
                      "stop a vehicle from running. You use it at your own risk and must follow the " &
                      "manufacturer's service instructions." & vbCrLf & vbCrLf & "Do you accept these terms of use?",
                      MsgBoxStyle.YesNo Or MsgBoxStyle.Question, AppName) = MsgBoxResult.Yes Then
                functions.SaveTextToFile("1", ".\config\Disclaimer.txt")
                Trace.WriteLine("Terms of use accepted")
            Else
                Trace.WriteLine("Terms of use declined - Shutdown")
                ' Flushed first because End stops the process at once, without running the rest of
                ' Load or closing the form normally.
                Trace.Flush()
                End
            End If
        End If

        ' Shows the tab set for the FirstTimeRun state set by the field initializer;
        ' Yamaha_Vehicle_Left calls it again to return there.
        functions.First_Run_Showtabs()
        functions.get_build_num_from_reg2()
        ' reg_buildnum comes from the call just above, so build 123 gives the title "EvdaRel
        ' Build:123".
        Text = AppName + " Build:" + reg_buildnum
        If CheckBox_Config_Settings_Show_Update_Dialog.Checked Then functions.Check_For_New_Build()

        ' loading turns False before the hardware timer starts, so no detection tick runs while
        ' start-up is still in progress.
        loading = False
        ' Hardware detection starts last, once the terms are accepted and every tab, grid and
        ' gauge exists.
        Timer_Hardware_Detection.Enabled = True
        Trace.Flush()
    End Sub

    ' Load_CAN_RunHist fills Series(0) of each chart.
    Private Sub Setup_Chart(ByVal chart As DataVisualization.Charting.Chart, ByVal title As String)
        ' The series below names "ChartArea1" as its area, so the two names must match.
        chart.ChartAreas.Add(New DataVisualization.Charting.ChartArea("ChartArea1"))
        ' IsValueShownAsLabel draws each point's value next to it.
        chart.Series.Add(New DataVisualization.Charting.Series("Series1") With {.ChartArea = "ChartArea1", .IsValueShownAsLabel = True})
        chart.Titles.Add(New DataVisualization.Charting.Title(title))
    End Sub

End Class
