<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WriteToVehicleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DevloperToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripSplitButton2 = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.Main = New System.Windows.Forms.TabControl()
        Me.About = New System.Windows.Forms.TabPage()
        Me.Vehicle = New System.Windows.Forms.TabPage()
        Me.Keys = New System.Windows.Forms.TabPage()
        Me.Settings = New System.Windows.Forms.TabPage()
        Me.e_settings = New System.Windows.Forms.TabPage()
        Me.DI_Settings = New System.Windows.Forms.TabPage()
        Me.CAN_ECU_Settings = New System.Windows.Forms.TabPage()
        Me.Faults = New System.Windows.Forms.TabPage()
        Me.DI_Faults = New System.Windows.Forms.TabPage()
        Me.RFI_Faults = New System.Windows.Forms.TabPage()
        Me.EActivate = New System.Windows.Forms.TabPage()
        Me.Activate_iBR = New System.Windows.Forms.TabPage()
        Me.Activate_iS = New System.Windows.Forms.TabPage()
        Me.DI_Activate = New System.Windows.Forms.TabPage()
        Me.Activate_Y = New System.Windows.Forms.TabPage()
        Me.Monitor = New System.Windows.Forms.TabPage()
        Me.Monitor_Yamaha = New System.Windows.Forms.TabPage()
        Me.Indicators = New System.Windows.Forms.TabPage()
        Me.Yamaha_Indicators = New System.Windows.Forms.TabPage()
        Me.History = New System.Windows.Forms.TabPage()
        Me.History2 = New System.Windows.Forms.TabPage()
        Me.History3 = New System.Windows.Forms.TabPage()
        Me.History4 = New System.Windows.Forms.TabPage()
        Me.History5 = New System.Windows.Forms.TabPage()
        Me.MPEMInfo = New System.Windows.Forms.TabPage()
        Me.ECM = New System.Windows.Forms.TabPage()
        Me.Cluster = New System.Windows.Forms.TabPage()
        Me.Config = New System.Windows.Forms.TabPage()
        Me.Report_Config = New System.Windows.Forms.TabPage()
        Me.Yamaha = New System.Windows.Forms.TabPage()
        Me.Developer = New System.Windows.Forms.TabPage()
        Me.VinUsed = New System.Windows.Forms.TabPage()
        Me.Cap_Text_Hardware_Serial_Number = New System.Windows.Forms.Label()
        Me.Text_Hardware_Serial_Number = New System.Windows.Forms.TextBox()
        Me.Cap_TextBox_Priviledge_Level = New System.Windows.Forms.Label()
        Me.TextBox_Priviledge_Level = New System.Windows.Forms.TextBox()
        Me.Cap_TextBox_License_Status = New System.Windows.Forms.Label()
        Me.TextBox_License_Status = New System.Windows.Forms.TextBox()
        Me.Cap_TextBox_Vin_Limit = New System.Windows.Forms.Label()
        Me.TextBox_Vin_Limit = New System.Windows.Forms.TextBox()
        Me.Cap_TextBox_Vin_Used = New System.Windows.Forms.Label()
        Me.TextBox_Vin_Used = New System.Windows.Forms.TextBox()
        Me.Cap_License_Key = New System.Windows.Forms.Label()
        Me.Box1 = New System.Windows.Forms.TextBox()
        Me.Box2 = New System.Windows.Forms.TextBox()
        Me.Box3 = New System.Windows.Forms.TextBox()
        Me.Box4 = New System.Windows.Forms.TextBox()
        Me.Box5 = New System.Windows.Forms.TextBox()
        Me.Button_Save_License_Key = New System.Windows.Forms.Button()
        Me.Cap_UnitofMeasure_ComboBox = New System.Windows.Forms.Label()
        Me.UnitofMeasure_ComboBox = New System.Windows.Forms.ComboBox()
        Me.Cap_TextBox_Service_By_Setting = New System.Windows.Forms.Label()
        Me.TextBox_Service_By_Setting = New System.Windows.Forms.TextBox()
        Me.CheckBox_Config_Settings_Show_Update_Dialog = New System.Windows.Forms.CheckBox()
        Me.CheckBox_SeaDoo_Enabled = New System.Windows.Forms.CheckBox()
        Me.Checkbox_Yamaha_Enabled = New System.Windows.Forms.CheckBox()
        Me.Cap_TextBox_report_logo_path_and_name = New System.Windows.Forms.Label()
        Me.TextBox_report_logo_path_and_name = New System.Windows.Forms.TextBox()
        Me.Button_Browse_Logo = New System.Windows.Forms.Button()
        Me.Cap_TextBox_Report_Address = New System.Windows.Forms.Label()
        Me.TextBox_Report_Address = New System.Windows.Forms.TextBox()
        Me.Cap_MPEM_Vin = New System.Windows.Forms.Label()
        Me.MPEM_Vin = New System.Windows.Forms.TextBox()
        Me.Cap_MPEM_Engine = New System.Windows.Forms.Label()
        Me.MPEM_Engine = New System.Windows.Forms.TextBox()
        Me.Cap_MPEM_Customer = New System.Windows.Forms.Label()
        Me.MPEM_Customer = New System.Windows.Forms.TextBox()
        Me.Cap_MPEM_Purchase_Date = New System.Windows.Forms.Label()
        Me.MPEM_Purchase_Date = New System.Windows.Forms.TextBox()
        Me.Label_Model = New System.Windows.Forms.Label()
        Me.MPEM_Model = New System.Windows.Forms.TextBox()
        Me.MPEM_Model_Description = New System.Windows.Forms.TextBox()
        Me.Cap_MPEM_AppCode = New System.Windows.Forms.Label()
        Me.MPEM_AppCode = New System.Windows.Forms.TextBox()
        Me.Cap_MPEM_TotalHours = New System.Windows.Forms.Label()
        Me.MPEM_TotalHours = New System.Windows.Forms.TextBox()
        Me.Cap_MPEM_TotalMin = New System.Windows.Forms.Label()
        Me.MPEM_TotalMin = New System.Windows.Forms.TextBox()
        Me.Label_TotalDistance = New System.Windows.Forms.Label()
        Me.MPEM_TotalDistance = New System.Windows.Forms.TextBox()
        Me.Label_TripHours = New System.Windows.Forms.Label()
        Me.MPEM_TripHours = New System.Windows.Forms.TextBox()
        Me.Button_Reset_TripHours = New System.Windows.Forms.Button()
        Me.Label_TripDist1 = New System.Windows.Forms.Label()
        Me.MPEM_TripDist1 = New System.Windows.Forms.TextBox()
        Me.Button_Reset_TripDist1 = New System.Windows.Forms.Button()
        Me.Label_TripDist2 = New System.Windows.Forms.Label()
        Me.MPEM_TripDist2 = New System.Windows.Forms.TextBox()
        Me.Button_Reset_TripDist2 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label_LastServicedBy = New System.Windows.Forms.Label()
        Me.Button_Reset_Service = New System.Windows.Forms.Button()
        Me.Button_Reset_Starboard = New System.Windows.Forms.Button()
        Me.Button_Reset_RentalHours = New System.Windows.Forms.Button()
        Me.Button_Reset_Super_Charger = New System.Windows.Forms.Button()
        Me.DataGridView_Keys = New System.Windows.Forms.DataGridView()
        Me.Col_Keys_Key = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Keys_Type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Keys_Code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button_Add_Normal_Key = New System.Windows.Forms.Button()
        Me.Button_Add_Learning_Key = New System.Windows.Forms.Button()
        Me.Button_Add_Rental_Key = New System.Windows.Forms.Button()
        Me.GroupBox_ETEC_Options = New System.Windows.Forms.GroupBox()
        Me.Chkb_With_Electric_Start = New System.Windows.Forms.CheckBox()
        Me.Chkb_With_Mechanical_Reverse = New System.Windows.Forms.CheckBox()
        Me.Chkb_With_Cooling_Fan = New System.Windows.Forms.CheckBox()
        Me.Chkb_With_Tuned_Pipe_Sensor = New System.Windows.Forms.CheckBox()
        Me.GroupBox_BreakIn_ETEC = New System.Windows.Forms.GroupBox()
        Me.Label_ETEC_Breakin = New System.Windows.Forms.Label()
        Me.Button_Restart_Break_In = New System.Windows.Forms.Button()
        Me.Button_End_Break_In = New System.Windows.Forms.Button()
        Me.GroupBox_Timing_ETEC = New System.Windows.Forms.GroupBox()
        Me.Label_CAN_TPS_ETEC = New System.Windows.Forms.Label()
        Me.Label_CAN_VLT_ETEC = New System.Windows.Forms.Label()
        Me.Button_TPS_Monitor_ETEC = New System.Windows.Forms.Button()
        Me.Ignition = New System.Windows.Forms.GroupBox()
        Me.Cap_ComboBox_Timing_Offset = New System.Windows.Forms.Label()
        Me.ComboBox_Timing_Offset = New System.Windows.Forms.ComboBox()
        Me.Ignition_PT = New System.Windows.Forms.GroupBox()
        Me.Cap_ComboBox_Timing_Offset_PT = New System.Windows.Forms.Label()
        Me.ComboBox_Timing_Offset_PT = New System.Windows.Forms.ComboBox()
        Me.GroupBox_CAN_TPS = New System.Windows.Forms.GroupBox()
        Me.Label_CAN_TPS = New System.Windows.Forms.Label()
        Me.Button_TPS_Monitor = New System.Windows.Forms.Button()
        Me.Button_Reset_TPS = New System.Windows.Forms.Button()
        Me.GroupBox_ECM_Options = New System.Windows.Forms.GroupBox()
        Me.Faults_TreeView1 = New System.Windows.Forms.TreeView()
        Me.Button_Clear_Faults = New System.Windows.Forms.Button()
        Me.Cap_Fault_Code_TextBox = New System.Windows.Forms.Label()
        Me.Fault_Code_TextBox = New System.Windows.Forms.TextBox()
        Me.Cap_Fault_Status_TextBox = New System.Windows.Forms.Label()
        Me.Fault_Status_TextBox = New System.Windows.Forms.TextBox()
        Me.Cap_Fault_Source_TextBox = New System.Windows.Forms.Label()
        Me.Fault_Source_TextBox = New System.Windows.Forms.TextBox()
        Me.Cap_Fault_Count_TextBox = New System.Windows.Forms.Label()
        Me.Fault_Count_TextBox = New System.Windows.Forms.TextBox()
        Me.Cap_Fault_Hours_TextBox = New System.Windows.Forms.Label()
        Me.Fault_Hours_TextBox = New System.Windows.Forms.TextBox()
        Me.Cap_Fault_Min_TextBox = New System.Windows.Forms.Label()
        Me.Fault_Min_TextBox = New System.Windows.Forms.TextBox()
        Me.Cap_Fault_Engine_RPM_TextBox = New System.Windows.Forms.Label()
        Me.Fault_Engine_RPM_TextBox = New System.Windows.Forms.TextBox()
        Me.Cap_Fault_TPS_TextBox = New System.Windows.Forms.Label()
        Me.Fault_TPS_TextBox = New System.Windows.Forms.TextBox()
        Me.Cap_Fault_Engine_Temp_TextBox = New System.Windows.Forms.Label()
        Me.Fault_Engine_Temp_TextBox = New System.Windows.Forms.TextBox()
        Me.Cap_Fault_Intake_Temp_TextBox = New System.Windows.Forms.Label()
        Me.Fault_Intake_Temp_TextBox = New System.Windows.Forms.TextBox()
        Me.Cap_Fault_Exhaust_Temp_TextBox = New System.Windows.Forms.Label()
        Me.Fault_Exhaust_Temp_TextBox = New System.Windows.Forms.TextBox()
        Me.Cap_Fault_Intake_Pressure_TextBox = New System.Windows.Forms.Label()
        Me.Fault_Intake_Pressure_TextBox = New System.Windows.Forms.TextBox()
        Me.Cap_Fault_Battery_Voltage_TextBox = New System.Windows.Forms.Label()
        Me.Fault_Battery_Voltage_TextBox = New System.Windows.Forms.TextBox()
        Me.Cap_Fault_Description_TextBox = New System.Windows.Forms.Label()
        Me.Fault_Description_TextBox = New System.Windows.Forms.TextBox()
        Me.Cap_Fault_Solution_TextBox = New System.Windows.Forms.Label()
        Me.Fault_Solution_TextBox = New System.Windows.Forms.TextBox()
        Me.DI_Fault_DataGridView = New System.Windows.Forms.DataGridView()
        Me.Col_DI_Fault_Code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_DI_Fault_Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_DI_Fault_Count = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_DI_Fault_Hours = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_DI_Fault_Min = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_DI_Fault_EngineTemp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_DI_Fault_Description = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView_RFI_Faults = New System.Windows.Forms.DataGridView()
        Me.Col_RFI_Faults_Code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_RFI_Faults_Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_RFI_Faults_Description = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView_History = New System.Windows.Forms.DataGridView()
        Me.Col_History_T = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_History_RPM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_History_TPS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_History_EngineTemp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_History_IntakePressure = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_History_Throttle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_History_Torque = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label_RFI_TPS = New System.Windows.Forms.Label()
        Me.DataGridView_MinMax = New System.Windows.Forms.DataGridView()
        Me.Col_MinMax_Item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_MinMax_Min = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_MinMax_Max = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Col_Grid1_Byte = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_Grid1_Value = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Cap_ListBox1 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Chart_Runtime = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Chart_RPMProfile = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Button_CAN_Buzzer = New System.Windows.Forms.Button()
        Me.Button_CAN_Fuel_Injector_1 = New System.Windows.Forms.Button()
        Me.Button_CAN_Fuel_Injector_2 = New System.Windows.Forms.Button()
        Me.Button_CAN_Fuel_Injector_3 = New System.Windows.Forms.Button()
        Me.Button_CAN_Fuel_Pump = New System.Windows.Forms.Button()
        Me.Button_CAN_Fuel_Pressure_Relief = New System.Windows.Forms.Button()
        Me.Button_CAN_BlowByValve = New System.Windows.Forms.Button()
        Me.Button_CAN_RaveValve = New System.Windows.Forms.Button()
        Me.Button_CAN_Cluster_Buzzer = New System.Windows.Forms.Button()
        Me.Button_CAN_Coil1 = New System.Windows.Forms.Button()
        Me.Button_CAN_Coil2 = New System.Windows.Forms.Button()
        Me.Button_CAN_Coil3 = New System.Windows.Forms.Button()
        Me.Button_CAN_Relay2 = New System.Windows.Forms.Button()
        Me.Button_CAN_Relay3 = New System.Windows.Forms.Button()
        Me.Button_CAN_Cooling_Fan = New System.Windows.Forms.Button()
        Me.GroupBox_Activate_Disable = New System.Windows.Forms.GroupBox()
        Me.Button_CAN_Disable_Coil1 = New System.Windows.Forms.Button()
        Me.Button_CAN_Disable_Coil2 = New System.Windows.Forms.Button()
        Me.Button_CAN_Disable_Coil3 = New System.Windows.Forms.Button()
        Me.Btn_PTO_Spark = New System.Windows.Forms.Button()
        Me.Btn_MAG_Spark = New System.Windows.Forms.Button()
        Me.Btn_PTO_Injector = New System.Windows.Forms.Button()
        Me.Btn_MAG_Injector = New System.Windows.Forms.Button()
        Me.Btn_RAVE_Soleniod = New System.Windows.Forms.Button()
        Me.Btn_Battery_Relay = New System.Windows.Forms.Button()
        Me.Btn_Fuel_Pump_Enable = New System.Windows.Forms.Button()
        Me.Btn_Fuel_Pump_Disable = New System.Windows.Forms.Button()
        Me.Btn_Accessory_Relay = New System.Windows.Forms.Button()
        Me.Cap_TextBox_iBR_Position = New System.Windows.Forms.Label()
        Me.TextBox_iBR_Position = New System.Windows.Forms.TextBox()
        Me.Button_Monitor_iBR = New System.Windows.Forms.Button()
        Me.Button_iBR_Up = New System.Windows.Forms.Button()
        Me.Button_iBR_Down = New System.Windows.Forms.Button()
        Me.Button_iBR_Lock = New System.Windows.Forms.Button()
        Me.Button_iBR_Unlock = New System.Windows.Forms.Button()
        Me.Cap_TextBox_iS_Position = New System.Windows.Forms.Label()
        Me.TextBox_iS_Position = New System.Windows.Forms.TextBox()
        Me.Button_Monitor_iS = New System.Windows.Forms.Button()
        Me.Button_iS_Up = New System.Windows.Forms.Button()
        Me.Button_iS_Down = New System.Windows.Forms.Button()
        Me.Button_iS_Lock = New System.Windows.Forms.Button()
        Me.Button_iS_Unlock = New System.Windows.Forms.Button()
        Me.Btn_Activate_Fuel_Injector_1 = New System.Windows.Forms.Button()
        Me.Btn_Activate_Fuel_Injector_2 = New System.Windows.Forms.Button()
        Me.Btn_Activate_Fuel_Injector_3 = New System.Windows.Forms.Button()
        Me.Btn_Activate_Fuel_Injector_4 = New System.Windows.Forms.Button()
        Me.Btn_Activate_Fuel_Injector_5 = New System.Windows.Forms.Button()
        Me.Btn_Activate_Fuel_Injector_6 = New System.Windows.Forms.Button()
        Me.Btn_Activate_Fuel_Injector_1_and_4 = New System.Windows.Forms.Button()
        Me.Btn_Activate_Fuel_Injector_2_and_3 = New System.Windows.Forms.Button()
        Me.Btn_Activate_Fuel_Injector_2_and_5 = New System.Windows.Forms.Button()
        Me.Btn_Activate_Fuel_Injector_3_and_6 = New System.Windows.Forms.Button()
        Me.Btn_Activate_Igntion_coil_1 = New System.Windows.Forms.Button()
        Me.Btn_Activate_Igntion_coil_2 = New System.Windows.Forms.Button()
        Me.Btn_Activate_Igntion_coil_3 = New System.Windows.Forms.Button()
        Me.Btn_Activate_Igntion_coil_4 = New System.Windows.Forms.Button()
        Me.Btn_Activate_Igntion_coil_5 = New System.Windows.Forms.Button()
        Me.Btn_Activate_Igntion_coil_6 = New System.Windows.Forms.Button()
        Me.Btn_Activate_Igntion_coils_1_and_4 = New System.Windows.Forms.Button()
        Me.Btn_Activate_Igntion_coils_2_and_3 = New System.Windows.Forms.Button()
        Me.Btn_Activate_Igntion_coils_2_and_5 = New System.Windows.Forms.Button()
        Me.Btn_Activate_Igntion_coils_3_and_6 = New System.Windows.Forms.Button()
        Me.Btn_Activate_Fuel_Pump = New System.Windows.Forms.Button()
        Me.Btn_Activate_YPVS = New System.Windows.Forms.Button()
        Me.Btn_Activate_Electric_Oil_Pump = New System.Windows.Forms.Button()
        Me.Btn_Activate_Idle_Bypass_Valve = New System.Windows.Forms.Button()
        Me.Btn_Activate_ISC_Valve = New System.Windows.Forms.Button()
        Me.Btn_Fully_Open_ISC_Valve = New System.Windows.Forms.Button()
        Me.Btn_Drop_Cylinder_1 = New System.Windows.Forms.Button()
        Me.Btn_Drop_Cylinder_2 = New System.Windows.Forms.Button()
        Me.Btn_Drop_Cylinder_3 = New System.Windows.Forms.Button()
        Me.Btn_Drop_Cylinder_4 = New System.Windows.Forms.Button()
        Me.Btn_Drop_Cylinder_5 = New System.Windows.Forms.Button()
        Me.Btn_Drop_Cylinder_6 = New System.Windows.Forms.Button()
        Me.Btn_Drop_Cylinder_1_2 = New System.Windows.Forms.Button()
        Me.Btn_Drop_Cylinder_2_2 = New System.Windows.Forms.Button()
        Me.Btn_Drop_Cylinder_3_2 = New System.Windows.Forms.Button()
        Me.Btn_Drop_Cylinder_4_2 = New System.Windows.Forms.Button()
        Me.Base_RPM = New NextUI.BaseUI.BaseUI()
        Me.Base_Speed = New NextUI.BaseUI.BaseUI()
        Me.Base_Fuel_Gauge = New NextUI.BaseUI.BaseUI()
        Me.Base_TPS_Gauge = New NextUI.BaseUI.BaseUI()
        Me.Base_Intake_Pressure_Gauge = New NextUI.BaseUI.BaseUI()
        Me.Base_Atmospheric_Pressure_Gauge = New NextUI.BaseUI.BaseUI()
        Me.Base_Engine_Temp_Gauge = New NextUI.BaseUI.BaseUI()
        Me.Base_Intake_Temp_Gauge = New NextUI.BaseUI.BaseUI()
        Me.Base_Exhaust_Temp_Gauge = New NextUI.BaseUI.BaseUI()
        Me.Base_Radiator_Temp_Gauge = New NextUI.BaseUI.BaseUI()
        Me.Base_Lake_Temp_Gauge = New NextUI.BaseUI.BaseUI()
        Me.Base_Battery_Voltage = New NextUI.BaseUI.BaseUI()
        Me.Base_TOPS_Position = New NextUI.BaseUI.BaseUI()
        Me.Base_IBV_Position = New NextUI.BaseUI.BaseUI()
        Me.Base_IACV_Position = New NextUI.BaseUI.BaseUI()
        Me.Base_VTS_Position = New NextUI.BaseUI.BaseUI()
        Me.Base_Knock_Sensor = New NextUI.BaseUI.BaseUI()
        Me.Button_Monitor = New System.Windows.Forms.Button()
        Me.Lbl_Engine_RPM = New System.Windows.Forms.Label()
        Me.Txtb_Engine_RPM = New System.Windows.Forms.TextBox()
        Me.Lbl_Intake_Pressure = New System.Windows.Forms.Label()
        Me.Txtb_Intake_Pressure = New System.Windows.Forms.TextBox()
        Me.Lbl_Atmospheric_Pressure = New System.Windows.Forms.Label()
        Me.Txtb_Atmospheric_Pressure = New System.Windows.Forms.TextBox()
        Me.Lbl_Ignition_Timing = New System.Windows.Forms.Label()
        Me.Txtb_Ignition_Timing = New System.Windows.Forms.TextBox()
        Me.Lbl_Battery_Voltage = New System.Windows.Forms.Label()
        Me.Txtb_Battery_Voltage = New System.Windows.Forms.TextBox()
        Me.Lbl_TPS_Voltage = New System.Windows.Forms.Label()
        Me.Txtb_TPS_Voltage = New System.Windows.Forms.TextBox()
        Me.Lbl_TPS_Angle = New System.Windows.Forms.Label()
        Me.Txtb_TPS_Angle = New System.Windows.Forms.TextBox()
        Me.Lbl_TPS_Voltage_2 = New System.Windows.Forms.Label()
        Me.Txtb_TPS_Voltage_2 = New System.Windows.Forms.TextBox()
        Me.Lbl_Accelerator_Position_Sensor_1 = New System.Windows.Forms.Label()
        Me.Txtb_Accelerator_Position_Sensor_1 = New System.Windows.Forms.TextBox()
        Me.Lbl_Accelerator_Position_Sensor_2 = New System.Windows.Forms.Label()
        Me.Txtb_Accelerator_Position_Sensor_2 = New System.Windows.Forms.TextBox()
        Me.Lbl_Fuel_Injection_Duration = New System.Windows.Forms.Label()
        Me.Txtb_Fuel_Injection_Duration = New System.Windows.Forms.TextBox()
        Me.Lbl_Engine_Temp = New System.Windows.Forms.Label()
        Me.Txtb_Engine_Temp = New System.Windows.Forms.TextBox()
        Me.Lbl_Intake_Temp = New System.Windows.Forms.Label()
        Me.Txtb_Intake_Temp = New System.Windows.Forms.TextBox()
        Me.Lbl_Bypass_Valve_Motor = New System.Windows.Forms.Label()
        Me.Txtb_Bypass_Valve_Motor = New System.Windows.Forms.TextBox()
        Me.Lbl_Exhaust_Manifold_Temp = New System.Windows.Forms.Label()
        Me.Txtb_Exhaust_Manifold_Temp = New System.Windows.Forms.TextBox()
        Me.Lbl_Exhaust_Water_Temp = New System.Windows.Forms.Label()
        Me.Txtb_Exhaust_Water_Temp = New System.Windows.Forms.TextBox()
        Me.Lbl_Stepping_Motor = New System.Windows.Forms.Label()
        Me.Txtb_Stepping_Motor = New System.Windows.Forms.TextBox()
        Me.Lbl_YPVS = New System.Windows.Forms.Label()
        Me.Txtb_YPVS = New System.Windows.Forms.TextBox()
        Me.Lbl_Fuel_Pressure = New System.Windows.Forms.Label()
        Me.Txtb_Fuel_Pressure = New System.Windows.Forms.TextBox()
        Me.Lbl_Oxygen_Sensor_Voltage = New System.Windows.Forms.Label()
        Me.Txtb_Oxygen_Sensor_Voltage = New System.Windows.Forms.TextBox()
        Me.Lbl_Water_Temperature = New System.Windows.Forms.Label()
        Me.Txtb_Water_Temperature = New System.Windows.Forms.TextBox()
        Me.Lbl_Electric_Oil_Pump = New System.Windows.Forms.Label()
        Me.Txtb_Electric_Oil_Pump = New System.Windows.Forms.TextBox()
        Me.Lbl_Throttle_Valve_Opening = New System.Windows.Forms.Label()
        Me.Txtb_Throttle_Valve_Opening = New System.Windows.Forms.TextBox()
        Me.Lbl_ISC_Valve_Opening = New System.Windows.Forms.Label()
        Me.Txtb_ISC_Valve_Opening = New System.Windows.Forms.TextBox()
        Me.Lbl_Oil_Pressure = New System.Windows.Forms.Label()
        Me.Txtb_Oil_Pressure = New System.Windows.Forms.TextBox()
        Me.GroupBox_LED_ECU = New System.Windows.Forms.GroupBox()
        Me.LED_ECU_Running = New System.Windows.Forms.RadioButton()
        Me.LED_ECU_Stalled = New System.Windows.Forms.RadioButton()
        Me.LED_ECU_Idle_Speed = New System.Windows.Forms.RadioButton()
        Me.LED_ECU_Drowned = New System.Windows.Forms.RadioButton()
        Me.LED_ECU_Low_Oil = New System.Windows.Forms.RadioButton()
        Me.LED_ECU_Low_Fuel = New System.Windows.Forms.RadioButton()
        Me.LED_ECU_TOPS = New System.Windows.Forms.RadioButton()
        Me.LED_ECU_Reverse = New System.Windows.Forms.RadioButton()
        Me.LED_ECU_DESS_Switch = New System.Windows.Forms.RadioButton()
        Me.LED_ECU_Start_Button = New System.Windows.Forms.RadioButton()
        Me.LED_ECU_Stop_Button = New System.Windows.Forms.RadioButton()
        Me.LED_ECU_Mode_Button = New System.Windows.Forms.RadioButton()
        Me.LED_ECU_Set_Button = New System.Windows.Forms.RadioButton()
        Me.LED_ECU_VTS_Up = New System.Windows.Forms.RadioButton()
        Me.LED_ECU_VTS_Dwn = New System.Windows.Forms.RadioButton()
        Me.GroupBox_LED_MPEM = New System.Windows.Forms.GroupBox()
        Me.LED_MPEM_Stalled = New System.Windows.Forms.RadioButton()
        Me.LED_MPEM_Idle_Speed = New System.Windows.Forms.RadioButton()
        Me.LED_MPEM_Drowned = New System.Windows.Forms.RadioButton()
        Me.LED_MPEM_Start_Button = New System.Windows.Forms.RadioButton()
        Me.Led_MPEM_Mode_Button = New System.Windows.Forms.RadioButton()
        Me.Led_MPEM_Set_Button = New System.Windows.Forms.RadioButton()
        Me.Led_MPEM_VTS_Up = New System.Windows.Forms.RadioButton()
        Me.Led_MPEM_VTS_Down = New System.Windows.Forms.RadioButton()
        Me.GroupBox_LED_Cluster = New System.Windows.Forms.GroupBox()
        Me.Led_Cluster_Reverse = New System.Windows.Forms.RadioButton()
        Me.Led_Cluster_Engine_High_Temp = New System.Windows.Forms.RadioButton()
        Me.Led_Cluster_Engine_Warming = New System.Windows.Forms.RadioButton()
        Me.Led_Cluster_Low_Fuel = New System.Windows.Forms.RadioButton()
        Me.Led_Cluster_Low_Oil = New System.Windows.Forms.RadioButton()
        Me.Led_Cluster_Low_Battery = New System.Windows.Forms.RadioButton()
        Me.Led_Cluster_High_Beam = New System.Windows.Forms.RadioButton()
        Me.Led_Cluster_High_Beam_Button = New System.Windows.Forms.RadioButton()
        Me.Led_Cluster_Mode_Button = New System.Windows.Forms.RadioButton()
        Me.Led_Cluster_Set_Button = New System.Windows.Forms.RadioButton()
        Me.Led_Cluster_Cruise = New System.Windows.Forms.RadioButton()
        Me.Led_Cluster_Up = New System.Windows.Forms.RadioButton()
        Me.Led_Cluster_Down = New System.Windows.Forms.RadioButton()
        Me.Led_Cluster_Handle = New System.Windows.Forms.RadioButton()
        Me.Led_Cluster_Handle_Up = New System.Windows.Forms.RadioButton()
        Me.Led_Cluster_Handle_Down = New System.Windows.Forms.RadioButton()
        Me.Led_Cluster_Thumb = New System.Windows.Forms.RadioButton()
        Me.Led_Cluster_Thumb_Up = New System.Windows.Forms.RadioButton()
        Me.Led_Cluster_Thumb_Down = New System.Windows.Forms.RadioButton()
        Me.LED_Cluster_VTS_Up = New System.Windows.Forms.RadioButton()
        Me.LED_Cluster_VTS_Down = New System.Windows.Forms.RadioButton()
        Me.LED_Cluster_Suspension_Up = New System.Windows.Forms.RadioButton()
        Me.LED_Cluster_Suspension_Down = New System.Windows.Forms.RadioButton()
        Me.Monitor_DESS_Status = New System.Windows.Forms.Label()
        Me.Button_Monitor_LED = New System.Windows.Forms.Button()
        Me.Rdo_Running = New System.Windows.Forms.RadioButton()
        Me.Rdo_Main_Switch = New System.Windows.Forms.RadioButton()
        Me.Rdo_Main_Relay = New System.Windows.Forms.RadioButton()
        Me.Rdo_Fuel_Relay = New System.Windows.Forms.RadioButton()
        Me.Rdo_ETV_Relay = New System.Windows.Forms.RadioButton()
        Me.Rdo_Engine_Start_Switch = New System.Windows.Forms.RadioButton()
        Me.Rdo_Starter_Switch = New System.Windows.Forms.RadioButton()
        Me.Rdo_Engine_Stop_Lanyard_Switch = New System.Windows.Forms.RadioButton()
        Me.Rdo_Overheat_Switch = New System.Windows.Forms.RadioButton()
        Me.Rdo_Overheat_Thermoswitch = New System.Windows.Forms.RadioButton()
        Me.Rdo_Water_Temp_Switch_Overheat = New System.Windows.Forms.RadioButton()
        Me.Rdo_Oil_Pressure_Switch = New System.Windows.Forms.RadioButton()
        Me.Rdo_Oil_Level_Switch_Remote_Tank = New System.Windows.Forms.RadioButton()
        Me.Rdo_Oil_Level_Switch_1_Engine_Tank = New System.Windows.Forms.RadioButton()
        Me.Rdo_Oil_Level_Switch_2_Engine_Tank = New System.Windows.Forms.RadioButton()
        Me.Rdo_Oil_Level_Switch_3_Engine_Tank = New System.Windows.Forms.RadioButton()
        Me.Rdo_Slant_Detection_Switch = New System.Windows.Forms.RadioButton()
        Me.Rdo_Water_Detection_Switch = New System.Windows.Forms.RadioButton()
        Me.Rdo_Steering_Sensor = New System.Windows.Forms.RadioButton()
        Me.Rdo_Throttle_Switch = New System.Windows.Forms.RadioButton()
        Me.Rdo_APS_Full_Close = New System.Windows.Forms.RadioButton()
        Me.Rdo_Reverse_Switch = New System.Windows.Forms.RadioButton()
        Me.Rdo_Shift_Position_Switch = New System.Windows.Forms.RadioButton()
        Me.Rdo_Shift_Cut_off_Switch = New System.Windows.Forms.RadioButton()
        Me.Rdo_No_Wake_Mode_Switch = New System.Windows.Forms.RadioButton()
        Me.Rdo_No_Wake_Cruise_Assist_Switch_Plus = New System.Windows.Forms.RadioButton()
        Me.Rdo_No_Wake_Cruise_Assist_Switch_Minus = New System.Windows.Forms.RadioButton()
        Me.Rdo_Cruise_Assist_Switch = New System.Windows.Forms.RadioButton()
        Me.Rdo_Cruise_Assist_UP = New System.Windows.Forms.RadioButton()
        Me.Rdo_Cruise_Assist_DOWN = New System.Windows.Forms.RadioButton()
        Me.Rdo_Over_Rev_Control_Release_Lead = New System.Windows.Forms.RadioButton()
        Me.Rdo_Dual_Engine_System_Switch = New System.Windows.Forms.RadioButton()
        Me.GroupBox_Firing = New System.Windows.Forms.GroupBox()
        Me.Rbo_Engine_Firing_Indicator_Cylinder_1 = New System.Windows.Forms.RadioButton()
        Me.Rbo_Engine_Firing_Indicator_Cylinder_2 = New System.Windows.Forms.RadioButton()
        Me.Rbo_Engine_Firing_Indicator_Cylinder_3 = New System.Windows.Forms.RadioButton()
        Me.Rbo_Engine_Firing_Indicator_Cylinder_4 = New System.Windows.Forms.RadioButton()
        Me.Rbo_Engine_Firing_Indicator_Cylinder_5 = New System.Windows.Forms.RadioButton()
        Me.Rbo_Engine_Firing_Indicator_Cylinder_6 = New System.Windows.Forms.RadioButton()
        Me.Cap_TextBox_MPEM_Hours = New System.Windows.Forms.Label()
        Me.TextBox_MPEM_Hours = New System.Windows.Forms.TextBox()
        Me.Cap_TextBox_MPEM_Service_Hours = New System.Windows.Forms.Label()
        Me.TextBox_MPEM_Service_Hours = New System.Windows.Forms.TextBox()
        Me.Cap_TextBox_MPEM_BRP_Assembly_Number = New System.Windows.Forms.Label()
        Me.TextBox_MPEM_BRP_Assembly_Number = New System.Windows.Forms.TextBox()
        Me.Cap_TextBox_MPEM_BRP_Vehicle_Identification = New System.Windows.Forms.Label()
        Me.TextBox_MPEM_BRP_Vehicle_Identification = New System.Windows.Forms.TextBox()
        Me.Cap_TextBox_MPEM_BRP_Software_Number = New System.Windows.Forms.Label()
        Me.TextBox_MPEM_BRP_Software_Number = New System.Windows.Forms.TextBox()
        Me.Cap_TextBox_MPEM_Control_Number = New System.Windows.Forms.Label()
        Me.TextBox_MPEM_Control_Number = New System.Windows.Forms.TextBox()
        Me.Cap_TextBox_MPEM_Diagnosis_Version = New System.Windows.Forms.Label()
        Me.TextBox_MPEM_Diagnosis_Version = New System.Windows.Forms.TextBox()
        Me.Cap_TextBox_MPEM_RFI_Module1 = New System.Windows.Forms.Label()
        Me.TextBox_MPEM_RFI_Module1 = New System.Windows.Forms.TextBox()
        Me.Cap_TextBox_MPEM_RFI_Module2 = New System.Windows.Forms.Label()
        Me.TextBox_MPEM_RFI_Module2 = New System.Windows.Forms.TextBox()
        Me.Cap_TextBox_MPEM_RFI_Module3 = New System.Windows.Forms.Label()
        Me.TextBox_MPEM_RFI_Module3 = New System.Windows.Forms.TextBox()
        Me.Cap_TextBox_Module_Compatibility_Identification = New System.Windows.Forms.Label()
        Me.TextBox_Module_Compatibility_Identification = New System.Windows.Forms.TextBox()
        Me.Cap_TextBox_ECM_Hardware_Number = New System.Windows.Forms.Label()
        Me.TextBox_ECM_Hardware_Number = New System.Windows.Forms.TextBox()
        Me.Cap_TextBox_ECM_Fingerprint = New System.Windows.Forms.Label()
        Me.TextBox_ECM_Fingerprint = New System.Windows.Forms.TextBox()
        Me.Cap_TextBox_Cluster_Diagnosis_Code_Bytes = New System.Windows.Forms.Label()
        Me.TextBox_Cluster_Diagnosis_Code_Bytes = New System.Windows.Forms.TextBox()
        Me.Cap_TextBox_Cluster_BRP_Part_Number = New System.Windows.Forms.Label()
        Me.TextBox_Cluster_BRP_Part_Number = New System.Windows.Forms.TextBox()
        Me.Cap_TextBox_Cluster_Supplier_Part_Number = New System.Windows.Forms.Label()
        Me.TextBox_Cluster_Supplier_Part_Number = New System.Windows.Forms.TextBox()
        Me.Cap_TextBox_Cluster_Serial_Number = New System.Windows.Forms.Label()
        Me.TextBox_Cluster_Serial_Number = New System.Windows.Forms.TextBox()
        Me.Cap_TextBox_Cluster_BRP_Calibration_Number = New System.Windows.Forms.Label()
        Me.TextBox_Cluster_BRP_Calibration_Number = New System.Windows.Forms.TextBox()
        Me.Cap_TextBox_Cluster_Supplier_Software_Number = New System.Windows.Forms.Label()
        Me.TextBox_Cluster_Supplier_Software_Number = New System.Windows.Forms.TextBox()
        Me.Cap_TextBox_Cluster_Code_Modification_Fingerprint = New System.Windows.Forms.Label()
        Me.TextBox_Cluster_Code_Modification_Fingerprint = New System.Windows.Forms.TextBox()
        Me.Cap_TextBox_Cluster_Delivery_Date = New System.Windows.Forms.Label()
        Me.TextBox_Cluster_Delivery_Date = New System.Windows.Forms.TextBox()
        Me.Cap_TextBox_Cluster_Security_Encoding = New System.Windows.Forms.Label()
        Me.TextBox_Cluster_Security_Encoding = New System.Windows.Forms.TextBox()
        Me.Button_Marry = New System.Windows.Forms.Button()
        Me.GroupBox_Cluster_Settings = New System.Windows.Forms.GroupBox()
        Me.Label_Cluster_Langauge = New System.Windows.Forms.Label()
        Me.ComboBox_CAN_Cluster_Langauge = New System.Windows.Forms.ComboBox()
        Me.Label_Cluster_Units = New System.Windows.Forms.Label()
        Me.ComboBox_CAN_Cluster_Units = New System.Windows.Forms.ComboBox()
        Me.Label_Cluster_Compass_Pitch = New System.Windows.Forms.Label()
        Me.ComboBox_CAN_Cluster_Compass_Pitch = New System.Windows.Forms.ComboBox()
        Me.Label_Cluster_Model_Year = New System.Windows.Forms.Label()
        Me.ComboBox_CAN_Cluster_Model_Year = New System.Windows.Forms.ComboBox()
        Me.Cap_Textbox_Yamaha_ECU_Serial_Number = New System.Windows.Forms.Label()
        Me.Textbox_Yamaha_ECU_Serial_Number = New System.Windows.Forms.TextBox()
        Me.Cap_TextBox_Yamha_Engine_Hours = New System.Windows.Forms.Label()
        Me.TextBox_Yamha_Engine_Hours = New System.Windows.Forms.TextBox()
        Me.Timer_Hardware_Detection = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_MPEM_ECU_Detection = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Data_Proc = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Main.SuspendLayout()
        Me.About.SuspendLayout()
        Me.Vehicle.SuspendLayout()
        Me.Keys.SuspendLayout()
        Me.Settings.SuspendLayout()
        Me.e_settings.SuspendLayout()
        Me.DI_Settings.SuspendLayout()
        Me.CAN_ECU_Settings.SuspendLayout()
        Me.Faults.SuspendLayout()
        Me.DI_Faults.SuspendLayout()
        Me.RFI_Faults.SuspendLayout()
        Me.EActivate.SuspendLayout()
        Me.Activate_iBR.SuspendLayout()
        Me.Activate_iS.SuspendLayout()
        Me.DI_Activate.SuspendLayout()
        Me.Activate_Y.SuspendLayout()
        Me.Monitor.SuspendLayout()
        Me.Monitor_Yamaha.SuspendLayout()
        Me.Indicators.SuspendLayout()
        Me.Yamaha_Indicators.SuspendLayout()
        Me.History.SuspendLayout()
        Me.History2.SuspendLayout()
        Me.History3.SuspendLayout()
        Me.History4.SuspendLayout()
        Me.History5.SuspendLayout()
        Me.MPEMInfo.SuspendLayout()
        Me.ECM.SuspendLayout()
        Me.Cluster.SuspendLayout()
        Me.Config.SuspendLayout()
        Me.Report_Config.SuspendLayout()
        Me.Yamaha.SuspendLayout()
        Me.Developer.SuspendLayout()
        Me.VinUsed.SuspendLayout()
        Me.GroupBox_ETEC_Options.SuspendLayout()
        Me.GroupBox_BreakIn_ETEC.SuspendLayout()
        Me.GroupBox_Timing_ETEC.SuspendLayout()
        Me.Ignition.SuspendLayout()
        Me.Ignition_PT.SuspendLayout()
        Me.GroupBox_CAN_TPS.SuspendLayout()
        Me.GroupBox_ECM_Options.SuspendLayout()
        Me.GroupBox_Activate_Disable.SuspendLayout()
        Me.GroupBox_LED_ECU.SuspendLayout()
        Me.GroupBox_LED_MPEM.SuspendLayout()
        Me.GroupBox_LED_Cluster.SuspendLayout()
        Me.GroupBox_Firing.SuspendLayout()
        Me.GroupBox_Cluster_Settings.SuspendLayout()
        CType(Me.DataGridView_Keys, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DI_Fault_DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView_RFI_Faults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView_History, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView_MinMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.DevloperToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1000, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WriteToVehicleToolStripMenuItem, Me.ReportToolStripMenuItem, Me.ToolStripSeparator1, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'WriteToVehicleToolStripMenuItem
        '
        Me.WriteToVehicleToolStripMenuItem.Name = "WriteToVehicleToolStripMenuItem"
        Me.WriteToVehicleToolStripMenuItem.Text = "&Write to Vehicle"
        '
        'ReportToolStripMenuItem
        '
        Me.ReportToolStripMenuItem.Name = "ReportToolStripMenuItem"
        Me.ReportToolStripMenuItem.Text = "Service &Report"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'DevloperToolStripMenuItem
        '
        Me.DevloperToolStripMenuItem.Name = "DevloperToolStripMenuItem"
        Me.DevloperToolStripMenuItem.Text = "&Developer"
        Me.DevloperToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSplitButton1, Me.ToolStripSplitButton2, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripProgressBar1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 698)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1000, 22)
        Me.StatusStrip1.TabIndex = 2
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(32, 20)
        Me.ToolStripSplitButton1.Text = "USB Interface"
        '
        'ToolStripSplitButton2
        '
        Me.ToolStripSplitButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton2.Name = "ToolStripSplitButton2"
        Me.ToolStripSplitButton2.Size = New System.Drawing.Size(32, 20)
        Me.ToolStripSplitButton2.Text = "Vehicle"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(16, 17)
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(700, 17)
        Me.ToolStripStatusLabel2.Spring = True
        Me.ToolStripStatusLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(150, 16)
        '
        'Main
        '
        Me.Main.Controls.Add(Me.About)
        Me.Main.Controls.Add(Me.Vehicle)
        Me.Main.Controls.Add(Me.Keys)
        Me.Main.Controls.Add(Me.Settings)
        Me.Main.Controls.Add(Me.e_settings)
        Me.Main.Controls.Add(Me.DI_Settings)
        Me.Main.Controls.Add(Me.CAN_ECU_Settings)
        Me.Main.Controls.Add(Me.Faults)
        Me.Main.Controls.Add(Me.DI_Faults)
        Me.Main.Controls.Add(Me.RFI_Faults)
        Me.Main.Controls.Add(Me.EActivate)
        Me.Main.Controls.Add(Me.Activate_iBR)
        Me.Main.Controls.Add(Me.Activate_iS)
        Me.Main.Controls.Add(Me.DI_Activate)
        Me.Main.Controls.Add(Me.Activate_Y)
        Me.Main.Controls.Add(Me.Monitor)
        Me.Main.Controls.Add(Me.Monitor_Yamaha)
        Me.Main.Controls.Add(Me.Indicators)
        Me.Main.Controls.Add(Me.Yamaha_Indicators)
        Me.Main.Controls.Add(Me.History)
        Me.Main.Controls.Add(Me.History2)
        Me.Main.Controls.Add(Me.History3)
        Me.Main.Controls.Add(Me.History4)
        Me.Main.Controls.Add(Me.History5)
        Me.Main.Controls.Add(Me.MPEMInfo)
        Me.Main.Controls.Add(Me.ECM)
        Me.Main.Controls.Add(Me.Cluster)
        Me.Main.Controls.Add(Me.Config)
        Me.Main.Controls.Add(Me.Report_Config)
        Me.Main.Controls.Add(Me.Yamaha)
        Me.Main.Controls.Add(Me.Developer)
        Me.Main.Controls.Add(Me.VinUsed)
        Me.Main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Main.Location = New System.Drawing.Point(0, 24)
        Me.Main.Multiline = True
        Me.Main.Name = "Main"
        Me.Main.SelectedIndex = 0
        Me.Main.Size = New System.Drawing.Size(1000, 674)
        Me.Main.TabIndex = 1
        '
        'About
        '
        Me.About.Controls.Add(Me.Cap_Text_Hardware_Serial_Number)
        Me.About.Controls.Add(Me.Text_Hardware_Serial_Number)
        Me.About.Controls.Add(Me.Cap_TextBox_Priviledge_Level)
        Me.About.Controls.Add(Me.TextBox_Priviledge_Level)
        Me.About.Controls.Add(Me.Cap_TextBox_License_Status)
        Me.About.Controls.Add(Me.TextBox_License_Status)
        Me.About.Controls.Add(Me.Cap_TextBox_Vin_Limit)
        Me.About.Controls.Add(Me.TextBox_Vin_Limit)
        Me.About.Controls.Add(Me.Cap_TextBox_Vin_Used)
        Me.About.Controls.Add(Me.TextBox_Vin_Used)
        Me.About.Controls.Add(Me.Cap_License_Key)
        Me.About.Controls.Add(Me.Box1)
        Me.About.Controls.Add(Me.Box2)
        Me.About.Controls.Add(Me.Box3)
        Me.About.Controls.Add(Me.Box4)
        Me.About.Controls.Add(Me.Box5)
        Me.About.Controls.Add(Me.Button_Save_License_Key)
        Me.About.Location = New System.Drawing.Point(4, 40)
        Me.About.Name = "About"
        Me.About.Padding = New System.Windows.Forms.Padding(3)
        Me.About.Size = New System.Drawing.Size(992, 616)
        Me.About.TabIndex = 0
        Me.About.Text = "About"
        '
        'Vehicle
        '
        Me.Vehicle.Controls.Add(Me.Cap_MPEM_Vin)
        Me.Vehicle.Controls.Add(Me.MPEM_Vin)
        Me.Vehicle.Controls.Add(Me.Cap_MPEM_Engine)
        Me.Vehicle.Controls.Add(Me.MPEM_Engine)
        Me.Vehicle.Controls.Add(Me.Cap_MPEM_Customer)
        Me.Vehicle.Controls.Add(Me.MPEM_Customer)
        Me.Vehicle.Controls.Add(Me.Cap_MPEM_Purchase_Date)
        Me.Vehicle.Controls.Add(Me.MPEM_Purchase_Date)
        Me.Vehicle.Controls.Add(Me.Label_Model)
        Me.Vehicle.Controls.Add(Me.MPEM_Model)
        Me.Vehicle.Controls.Add(Me.MPEM_Model_Description)
        Me.Vehicle.Controls.Add(Me.Cap_MPEM_AppCode)
        Me.Vehicle.Controls.Add(Me.MPEM_AppCode)
        Me.Vehicle.Controls.Add(Me.Cap_MPEM_TotalHours)
        Me.Vehicle.Controls.Add(Me.MPEM_TotalHours)
        Me.Vehicle.Controls.Add(Me.Cap_MPEM_TotalMin)
        Me.Vehicle.Controls.Add(Me.MPEM_TotalMin)
        Me.Vehicle.Controls.Add(Me.Label_TotalDistance)
        Me.Vehicle.Controls.Add(Me.MPEM_TotalDistance)
        Me.Vehicle.Controls.Add(Me.Label_TripHours)
        Me.Vehicle.Controls.Add(Me.MPEM_TripHours)
        Me.Vehicle.Controls.Add(Me.Button_Reset_TripHours)
        Me.Vehicle.Controls.Add(Me.Label_TripDist1)
        Me.Vehicle.Controls.Add(Me.MPEM_TripDist1)
        Me.Vehicle.Controls.Add(Me.Button_Reset_TripDist1)
        Me.Vehicle.Controls.Add(Me.Label_TripDist2)
        Me.Vehicle.Controls.Add(Me.MPEM_TripDist2)
        Me.Vehicle.Controls.Add(Me.Button_Reset_TripDist2)
        Me.Vehicle.Controls.Add(Me.Label6)
        Me.Vehicle.Controls.Add(Me.Label_LastServicedBy)
        Me.Vehicle.Controls.Add(Me.Button_Reset_Service)
        Me.Vehicle.Controls.Add(Me.Button_Reset_Starboard)
        Me.Vehicle.Controls.Add(Me.Button_Reset_RentalHours)
        Me.Vehicle.Controls.Add(Me.Button_Reset_Super_Charger)
        Me.Vehicle.Location = New System.Drawing.Point(4, 40)
        Me.Vehicle.Name = "Vehicle"
        Me.Vehicle.Padding = New System.Windows.Forms.Padding(3)
        Me.Vehicle.Size = New System.Drawing.Size(992, 616)
        Me.Vehicle.TabIndex = 1
        Me.Vehicle.Text = "Vehicle"
        '
        'Keys
        '
        Me.Keys.Controls.Add(Me.DataGridView_Keys)
        Me.Keys.Controls.Add(Me.Button_Add_Normal_Key)
        Me.Keys.Controls.Add(Me.Button_Add_Learning_Key)
        Me.Keys.Controls.Add(Me.Button_Add_Rental_Key)
        Me.Keys.Location = New System.Drawing.Point(4, 40)
        Me.Keys.Name = "Keys"
        Me.Keys.Padding = New System.Windows.Forms.Padding(3)
        Me.Keys.Size = New System.Drawing.Size(992, 616)
        Me.Keys.TabIndex = 2
        Me.Keys.Text = "Keys"
        '
        'Settings
        '
        Me.Settings.Location = New System.Drawing.Point(4, 40)
        Me.Settings.Name = "Settings"
        Me.Settings.Padding = New System.Windows.Forms.Padding(3)
        Me.Settings.Size = New System.Drawing.Size(992, 616)
        Me.Settings.TabIndex = 3
        Me.Settings.Text = "Settings"
        '
        'e_settings
        '
        Me.e_settings.Controls.Add(Me.GroupBox_ETEC_Options)
        Me.e_settings.Controls.Add(Me.GroupBox_BreakIn_ETEC)
        Me.e_settings.Controls.Add(Me.GroupBox_Timing_ETEC)
        Me.e_settings.Location = New System.Drawing.Point(4, 40)
        Me.e_settings.Name = "e_settings"
        Me.e_settings.Padding = New System.Windows.Forms.Padding(3)
        Me.e_settings.Size = New System.Drawing.Size(992, 616)
        Me.e_settings.TabIndex = 4
        Me.e_settings.Text = "E-TEC Settings"
        '
        'DI_Settings
        '
        Me.DI_Settings.Location = New System.Drawing.Point(4, 40)
        Me.DI_Settings.Name = "DI_Settings"
        Me.DI_Settings.Padding = New System.Windows.Forms.Padding(3)
        Me.DI_Settings.Size = New System.Drawing.Size(992, 616)
        Me.DI_Settings.TabIndex = 5
        Me.DI_Settings.Text = "DI Settings"
        '
        'CAN_ECU_Settings
        '
        Me.CAN_ECU_Settings.Controls.Add(Me.Ignition)
        Me.CAN_ECU_Settings.Controls.Add(Me.Ignition_PT)
        Me.CAN_ECU_Settings.Controls.Add(Me.GroupBox_CAN_TPS)
        Me.CAN_ECU_Settings.Controls.Add(Me.GroupBox_ECM_Options)
        Me.CAN_ECU_Settings.Location = New System.Drawing.Point(4, 40)
        Me.CAN_ECU_Settings.Name = "CAN_ECU_Settings"
        Me.CAN_ECU_Settings.Padding = New System.Windows.Forms.Padding(3)
        Me.CAN_ECU_Settings.Size = New System.Drawing.Size(992, 616)
        Me.CAN_ECU_Settings.TabIndex = 6
        Me.CAN_ECU_Settings.Text = "ECM Settings"
        '
        'Faults
        '
        Me.Faults.Controls.Add(Me.Faults_TreeView1)
        Me.Faults.Controls.Add(Me.Button_Clear_Faults)
        Me.Faults.Controls.Add(Me.Cap_Fault_Code_TextBox)
        Me.Faults.Controls.Add(Me.Fault_Code_TextBox)
        Me.Faults.Controls.Add(Me.Cap_Fault_Status_TextBox)
        Me.Faults.Controls.Add(Me.Fault_Status_TextBox)
        Me.Faults.Controls.Add(Me.Cap_Fault_Source_TextBox)
        Me.Faults.Controls.Add(Me.Fault_Source_TextBox)
        Me.Faults.Controls.Add(Me.Cap_Fault_Count_TextBox)
        Me.Faults.Controls.Add(Me.Fault_Count_TextBox)
        Me.Faults.Controls.Add(Me.Cap_Fault_Hours_TextBox)
        Me.Faults.Controls.Add(Me.Fault_Hours_TextBox)
        Me.Faults.Controls.Add(Me.Cap_Fault_Min_TextBox)
        Me.Faults.Controls.Add(Me.Fault_Min_TextBox)
        Me.Faults.Controls.Add(Me.Cap_Fault_Engine_RPM_TextBox)
        Me.Faults.Controls.Add(Me.Fault_Engine_RPM_TextBox)
        Me.Faults.Controls.Add(Me.Cap_Fault_TPS_TextBox)
        Me.Faults.Controls.Add(Me.Fault_TPS_TextBox)
        Me.Faults.Controls.Add(Me.Cap_Fault_Engine_Temp_TextBox)
        Me.Faults.Controls.Add(Me.Fault_Engine_Temp_TextBox)
        Me.Faults.Controls.Add(Me.Cap_Fault_Intake_Temp_TextBox)
        Me.Faults.Controls.Add(Me.Fault_Intake_Temp_TextBox)
        Me.Faults.Controls.Add(Me.Cap_Fault_Exhaust_Temp_TextBox)
        Me.Faults.Controls.Add(Me.Fault_Exhaust_Temp_TextBox)
        Me.Faults.Controls.Add(Me.Cap_Fault_Intake_Pressure_TextBox)
        Me.Faults.Controls.Add(Me.Fault_Intake_Pressure_TextBox)
        Me.Faults.Controls.Add(Me.Cap_Fault_Battery_Voltage_TextBox)
        Me.Faults.Controls.Add(Me.Fault_Battery_Voltage_TextBox)
        Me.Faults.Controls.Add(Me.Cap_Fault_Description_TextBox)
        Me.Faults.Controls.Add(Me.Fault_Description_TextBox)
        Me.Faults.Controls.Add(Me.Cap_Fault_Solution_TextBox)
        Me.Faults.Controls.Add(Me.Fault_Solution_TextBox)
        Me.Faults.Location = New System.Drawing.Point(4, 40)
        Me.Faults.Name = "Faults"
        Me.Faults.Padding = New System.Windows.Forms.Padding(3)
        Me.Faults.Size = New System.Drawing.Size(992, 616)
        Me.Faults.TabIndex = 7
        Me.Faults.Text = "Faults"
        '
        'DI_Faults
        '
        Me.DI_Faults.Controls.Add(Me.DI_Fault_DataGridView)
        Me.DI_Faults.Location = New System.Drawing.Point(4, 40)
        Me.DI_Faults.Name = "DI_Faults"
        Me.DI_Faults.Padding = New System.Windows.Forms.Padding(3)
        Me.DI_Faults.Size = New System.Drawing.Size(992, 616)
        Me.DI_Faults.TabIndex = 8
        Me.DI_Faults.Text = "DI Faults"
        '
        'RFI_Faults
        '
        Me.RFI_Faults.Controls.Add(Me.DataGridView_RFI_Faults)
        Me.RFI_Faults.Location = New System.Drawing.Point(4, 40)
        Me.RFI_Faults.Name = "RFI_Faults"
        Me.RFI_Faults.Padding = New System.Windows.Forms.Padding(3)
        Me.RFI_Faults.Size = New System.Drawing.Size(992, 616)
        Me.RFI_Faults.TabIndex = 9
        Me.RFI_Faults.Text = "RFI Faults"
        '
        'EActivate
        '
        Me.EActivate.Controls.Add(Me.Button_CAN_Buzzer)
        Me.EActivate.Controls.Add(Me.Button_CAN_Fuel_Injector_1)
        Me.EActivate.Controls.Add(Me.Button_CAN_Fuel_Injector_2)
        Me.EActivate.Controls.Add(Me.Button_CAN_Fuel_Injector_3)
        Me.EActivate.Controls.Add(Me.Button_CAN_Fuel_Pump)
        Me.EActivate.Controls.Add(Me.Button_CAN_Fuel_Pressure_Relief)
        Me.EActivate.Controls.Add(Me.Button_CAN_BlowByValve)
        Me.EActivate.Controls.Add(Me.Button_CAN_RaveValve)
        Me.EActivate.Controls.Add(Me.Button_CAN_Cluster_Buzzer)
        Me.EActivate.Controls.Add(Me.Button_CAN_Coil1)
        Me.EActivate.Controls.Add(Me.Button_CAN_Coil2)
        Me.EActivate.Controls.Add(Me.Button_CAN_Coil3)
        Me.EActivate.Controls.Add(Me.Button_CAN_Relay2)
        Me.EActivate.Controls.Add(Me.Button_CAN_Relay3)
        Me.EActivate.Controls.Add(Me.Button_CAN_Cooling_Fan)
        Me.EActivate.Controls.Add(Me.GroupBox_Activate_Disable)
        Me.EActivate.Controls.Add(Me.Btn_PTO_Spark)
        Me.EActivate.Controls.Add(Me.Btn_MAG_Spark)
        Me.EActivate.Controls.Add(Me.Btn_PTO_Injector)
        Me.EActivate.Controls.Add(Me.Btn_MAG_Injector)
        Me.EActivate.Controls.Add(Me.Btn_RAVE_Soleniod)
        Me.EActivate.Controls.Add(Me.Btn_Battery_Relay)
        Me.EActivate.Controls.Add(Me.Btn_Fuel_Pump_Enable)
        Me.EActivate.Controls.Add(Me.Btn_Fuel_Pump_Disable)
        Me.EActivate.Controls.Add(Me.Btn_Accessory_Relay)
        Me.EActivate.Location = New System.Drawing.Point(4, 40)
        Me.EActivate.Name = "EActivate"
        Me.EActivate.Padding = New System.Windows.Forms.Padding(3)
        Me.EActivate.Size = New System.Drawing.Size(992, 616)
        Me.EActivate.TabIndex = 10
        Me.EActivate.Text = "Activate"
        '
        'Activate_iBR
        '
        Me.Activate_iBR.Controls.Add(Me.Cap_TextBox_iBR_Position)
        Me.Activate_iBR.Controls.Add(Me.TextBox_iBR_Position)
        Me.Activate_iBR.Controls.Add(Me.Button_Monitor_iBR)
        Me.Activate_iBR.Controls.Add(Me.Button_iBR_Up)
        Me.Activate_iBR.Controls.Add(Me.Button_iBR_Down)
        Me.Activate_iBR.Controls.Add(Me.Button_iBR_Lock)
        Me.Activate_iBR.Controls.Add(Me.Button_iBR_Unlock)
        Me.Activate_iBR.Location = New System.Drawing.Point(4, 40)
        Me.Activate_iBR.Name = "Activate_iBR"
        Me.Activate_iBR.Padding = New System.Windows.Forms.Padding(3)
        Me.Activate_iBR.Size = New System.Drawing.Size(992, 616)
        Me.Activate_iBR.TabIndex = 11
        Me.Activate_iBR.Text = "iBR"
        '
        'Activate_iS
        '
        Me.Activate_iS.Controls.Add(Me.Cap_TextBox_iS_Position)
        Me.Activate_iS.Controls.Add(Me.TextBox_iS_Position)
        Me.Activate_iS.Controls.Add(Me.Button_Monitor_iS)
        Me.Activate_iS.Controls.Add(Me.Button_iS_Up)
        Me.Activate_iS.Controls.Add(Me.Button_iS_Down)
        Me.Activate_iS.Controls.Add(Me.Button_iS_Lock)
        Me.Activate_iS.Controls.Add(Me.Button_iS_Unlock)
        Me.Activate_iS.Location = New System.Drawing.Point(4, 40)
        Me.Activate_iS.Name = "Activate_iS"
        Me.Activate_iS.Padding = New System.Windows.Forms.Padding(3)
        Me.Activate_iS.Size = New System.Drawing.Size(992, 616)
        Me.Activate_iS.TabIndex = 12
        Me.Activate_iS.Text = "iS"
        '
        'DI_Activate
        '
        Me.DI_Activate.Location = New System.Drawing.Point(4, 40)
        Me.DI_Activate.Name = "DI_Activate"
        Me.DI_Activate.Padding = New System.Windows.Forms.Padding(3)
        Me.DI_Activate.Size = New System.Drawing.Size(992, 616)
        Me.DI_Activate.TabIndex = 13
        Me.DI_Activate.Text = "DI Activate"
        '
        'Activate_Y
        '
        Me.Activate_Y.Controls.Add(Me.Btn_Activate_Fuel_Injector_1)
        Me.Activate_Y.Controls.Add(Me.Btn_Activate_Fuel_Injector_2)
        Me.Activate_Y.Controls.Add(Me.Btn_Activate_Fuel_Injector_3)
        Me.Activate_Y.Controls.Add(Me.Btn_Activate_Fuel_Injector_4)
        Me.Activate_Y.Controls.Add(Me.Btn_Activate_Fuel_Injector_5)
        Me.Activate_Y.Controls.Add(Me.Btn_Activate_Fuel_Injector_6)
        Me.Activate_Y.Controls.Add(Me.Btn_Activate_Fuel_Injector_1_and_4)
        Me.Activate_Y.Controls.Add(Me.Btn_Activate_Fuel_Injector_2_and_3)
        Me.Activate_Y.Controls.Add(Me.Btn_Activate_Fuel_Injector_2_and_5)
        Me.Activate_Y.Controls.Add(Me.Btn_Activate_Fuel_Injector_3_and_6)
        Me.Activate_Y.Controls.Add(Me.Btn_Activate_Igntion_coil_1)
        Me.Activate_Y.Controls.Add(Me.Btn_Activate_Igntion_coil_2)
        Me.Activate_Y.Controls.Add(Me.Btn_Activate_Igntion_coil_3)
        Me.Activate_Y.Controls.Add(Me.Btn_Activate_Igntion_coil_4)
        Me.Activate_Y.Controls.Add(Me.Btn_Activate_Igntion_coil_5)
        Me.Activate_Y.Controls.Add(Me.Btn_Activate_Igntion_coil_6)
        Me.Activate_Y.Controls.Add(Me.Btn_Activate_Igntion_coils_1_and_4)
        Me.Activate_Y.Controls.Add(Me.Btn_Activate_Igntion_coils_2_and_3)
        Me.Activate_Y.Controls.Add(Me.Btn_Activate_Igntion_coils_2_and_5)
        Me.Activate_Y.Controls.Add(Me.Btn_Activate_Igntion_coils_3_and_6)
        Me.Activate_Y.Controls.Add(Me.Btn_Activate_Fuel_Pump)
        Me.Activate_Y.Controls.Add(Me.Btn_Activate_YPVS)
        Me.Activate_Y.Controls.Add(Me.Btn_Activate_Electric_Oil_Pump)
        Me.Activate_Y.Controls.Add(Me.Btn_Activate_Idle_Bypass_Valve)
        Me.Activate_Y.Controls.Add(Me.Btn_Activate_ISC_Valve)
        Me.Activate_Y.Controls.Add(Me.Btn_Fully_Open_ISC_Valve)
        Me.Activate_Y.Controls.Add(Me.Btn_Drop_Cylinder_1)
        Me.Activate_Y.Controls.Add(Me.Btn_Drop_Cylinder_2)
        Me.Activate_Y.Controls.Add(Me.Btn_Drop_Cylinder_3)
        Me.Activate_Y.Controls.Add(Me.Btn_Drop_Cylinder_4)
        Me.Activate_Y.Controls.Add(Me.Btn_Drop_Cylinder_5)
        Me.Activate_Y.Controls.Add(Me.Btn_Drop_Cylinder_6)
        Me.Activate_Y.Controls.Add(Me.Btn_Drop_Cylinder_1_2)
        Me.Activate_Y.Controls.Add(Me.Btn_Drop_Cylinder_2_2)
        Me.Activate_Y.Controls.Add(Me.Btn_Drop_Cylinder_3_2)
        Me.Activate_Y.Controls.Add(Me.Btn_Drop_Cylinder_4_2)
        Me.Activate_Y.Location = New System.Drawing.Point(4, 40)
        Me.Activate_Y.Name = "Activate_Y"
        Me.Activate_Y.Padding = New System.Windows.Forms.Padding(3)
        Me.Activate_Y.Size = New System.Drawing.Size(992, 616)
        Me.Activate_Y.TabIndex = 14
        Me.Activate_Y.Text = "Activate"
        '
        'Monitor
        '
        Me.Monitor.Controls.Add(Me.Base_RPM)
        Me.Monitor.Controls.Add(Me.Base_Speed)
        Me.Monitor.Controls.Add(Me.Base_Fuel_Gauge)
        Me.Monitor.Controls.Add(Me.Base_TPS_Gauge)
        Me.Monitor.Controls.Add(Me.Base_Intake_Pressure_Gauge)
        Me.Monitor.Controls.Add(Me.Base_Atmospheric_Pressure_Gauge)
        Me.Monitor.Controls.Add(Me.Base_Engine_Temp_Gauge)
        Me.Monitor.Controls.Add(Me.Base_Intake_Temp_Gauge)
        Me.Monitor.Controls.Add(Me.Base_Exhaust_Temp_Gauge)
        Me.Monitor.Controls.Add(Me.Base_Radiator_Temp_Gauge)
        Me.Monitor.Controls.Add(Me.Base_Lake_Temp_Gauge)
        Me.Monitor.Controls.Add(Me.Base_Battery_Voltage)
        Me.Monitor.Controls.Add(Me.Base_TOPS_Position)
        Me.Monitor.Controls.Add(Me.Base_IBV_Position)
        Me.Monitor.Controls.Add(Me.Base_IACV_Position)
        Me.Monitor.Controls.Add(Me.Base_VTS_Position)
        Me.Monitor.Controls.Add(Me.Base_Knock_Sensor)
        Me.Monitor.Controls.Add(Me.Button_Monitor)
        Me.Monitor.Location = New System.Drawing.Point(4, 40)
        Me.Monitor.Name = "Monitor"
        Me.Monitor.Padding = New System.Windows.Forms.Padding(3)
        Me.Monitor.Size = New System.Drawing.Size(992, 616)
        Me.Monitor.TabIndex = 15
        Me.Monitor.Text = "Monitor"
        '
        'Monitor_Yamaha
        '
        Me.Monitor_Yamaha.Controls.Add(Me.Lbl_Engine_RPM)
        Me.Monitor_Yamaha.Controls.Add(Me.Txtb_Engine_RPM)
        Me.Monitor_Yamaha.Controls.Add(Me.Lbl_Intake_Pressure)
        Me.Monitor_Yamaha.Controls.Add(Me.Txtb_Intake_Pressure)
        Me.Monitor_Yamaha.Controls.Add(Me.Lbl_Atmospheric_Pressure)
        Me.Monitor_Yamaha.Controls.Add(Me.Txtb_Atmospheric_Pressure)
        Me.Monitor_Yamaha.Controls.Add(Me.Lbl_Ignition_Timing)
        Me.Monitor_Yamaha.Controls.Add(Me.Txtb_Ignition_Timing)
        Me.Monitor_Yamaha.Controls.Add(Me.Lbl_Battery_Voltage)
        Me.Monitor_Yamaha.Controls.Add(Me.Txtb_Battery_Voltage)
        Me.Monitor_Yamaha.Controls.Add(Me.Lbl_TPS_Voltage)
        Me.Monitor_Yamaha.Controls.Add(Me.Txtb_TPS_Voltage)
        Me.Monitor_Yamaha.Controls.Add(Me.Lbl_TPS_Angle)
        Me.Monitor_Yamaha.Controls.Add(Me.Txtb_TPS_Angle)
        Me.Monitor_Yamaha.Controls.Add(Me.Lbl_TPS_Voltage_2)
        Me.Monitor_Yamaha.Controls.Add(Me.Txtb_TPS_Voltage_2)
        Me.Monitor_Yamaha.Controls.Add(Me.Lbl_Accelerator_Position_Sensor_1)
        Me.Monitor_Yamaha.Controls.Add(Me.Txtb_Accelerator_Position_Sensor_1)
        Me.Monitor_Yamaha.Controls.Add(Me.Lbl_Accelerator_Position_Sensor_2)
        Me.Monitor_Yamaha.Controls.Add(Me.Txtb_Accelerator_Position_Sensor_2)
        Me.Monitor_Yamaha.Controls.Add(Me.Lbl_Fuel_Injection_Duration)
        Me.Monitor_Yamaha.Controls.Add(Me.Txtb_Fuel_Injection_Duration)
        Me.Monitor_Yamaha.Controls.Add(Me.Lbl_Engine_Temp)
        Me.Monitor_Yamaha.Controls.Add(Me.Txtb_Engine_Temp)
        Me.Monitor_Yamaha.Controls.Add(Me.Lbl_Intake_Temp)
        Me.Monitor_Yamaha.Controls.Add(Me.Txtb_Intake_Temp)
        Me.Monitor_Yamaha.Controls.Add(Me.Lbl_Bypass_Valve_Motor)
        Me.Monitor_Yamaha.Controls.Add(Me.Txtb_Bypass_Valve_Motor)
        Me.Monitor_Yamaha.Controls.Add(Me.Lbl_Exhaust_Manifold_Temp)
        Me.Monitor_Yamaha.Controls.Add(Me.Txtb_Exhaust_Manifold_Temp)
        Me.Monitor_Yamaha.Controls.Add(Me.Lbl_Exhaust_Water_Temp)
        Me.Monitor_Yamaha.Controls.Add(Me.Txtb_Exhaust_Water_Temp)
        Me.Monitor_Yamaha.Controls.Add(Me.Lbl_Stepping_Motor)
        Me.Monitor_Yamaha.Controls.Add(Me.Txtb_Stepping_Motor)
        Me.Monitor_Yamaha.Controls.Add(Me.Lbl_YPVS)
        Me.Monitor_Yamaha.Controls.Add(Me.Txtb_YPVS)
        Me.Monitor_Yamaha.Controls.Add(Me.Lbl_Fuel_Pressure)
        Me.Monitor_Yamaha.Controls.Add(Me.Txtb_Fuel_Pressure)
        Me.Monitor_Yamaha.Controls.Add(Me.Lbl_Oxygen_Sensor_Voltage)
        Me.Monitor_Yamaha.Controls.Add(Me.Txtb_Oxygen_Sensor_Voltage)
        Me.Monitor_Yamaha.Controls.Add(Me.Lbl_Water_Temperature)
        Me.Monitor_Yamaha.Controls.Add(Me.Txtb_Water_Temperature)
        Me.Monitor_Yamaha.Controls.Add(Me.Lbl_Electric_Oil_Pump)
        Me.Monitor_Yamaha.Controls.Add(Me.Txtb_Electric_Oil_Pump)
        Me.Monitor_Yamaha.Controls.Add(Me.Lbl_Throttle_Valve_Opening)
        Me.Monitor_Yamaha.Controls.Add(Me.Txtb_Throttle_Valve_Opening)
        Me.Monitor_Yamaha.Controls.Add(Me.Lbl_ISC_Valve_Opening)
        Me.Monitor_Yamaha.Controls.Add(Me.Txtb_ISC_Valve_Opening)
        Me.Monitor_Yamaha.Controls.Add(Me.Lbl_Oil_Pressure)
        Me.Monitor_Yamaha.Controls.Add(Me.Txtb_Oil_Pressure)
        Me.Monitor_Yamaha.Location = New System.Drawing.Point(4, 40)
        Me.Monitor_Yamaha.Name = "Monitor_Yamaha"
        Me.Monitor_Yamaha.Padding = New System.Windows.Forms.Padding(3)
        Me.Monitor_Yamaha.Size = New System.Drawing.Size(992, 616)
        Me.Monitor_Yamaha.TabIndex = 16
        Me.Monitor_Yamaha.Text = "Monitor"
        '
        'Indicators
        '
        Me.Indicators.Controls.Add(Me.GroupBox_LED_ECU)
        Me.Indicators.Controls.Add(Me.GroupBox_LED_MPEM)
        Me.Indicators.Controls.Add(Me.GroupBox_LED_Cluster)
        Me.Indicators.Controls.Add(Me.Monitor_DESS_Status)
        Me.Indicators.Controls.Add(Me.Button_Monitor_LED)
        Me.Indicators.Location = New System.Drawing.Point(4, 40)
        Me.Indicators.Name = "Indicators"
        Me.Indicators.Padding = New System.Windows.Forms.Padding(3)
        Me.Indicators.Size = New System.Drawing.Size(992, 616)
        Me.Indicators.TabIndex = 17
        Me.Indicators.Text = "Indicators"
        '
        'Yamaha_Indicators
        '
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_Running)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_Main_Switch)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_Main_Relay)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_Fuel_Relay)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_ETV_Relay)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_Engine_Start_Switch)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_Starter_Switch)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_Engine_Stop_Lanyard_Switch)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_Overheat_Switch)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_Overheat_Thermoswitch)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_Water_Temp_Switch_Overheat)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_Oil_Pressure_Switch)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_Oil_Level_Switch_Remote_Tank)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_Oil_Level_Switch_1_Engine_Tank)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_Oil_Level_Switch_2_Engine_Tank)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_Oil_Level_Switch_3_Engine_Tank)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_Slant_Detection_Switch)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_Water_Detection_Switch)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_Steering_Sensor)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_Throttle_Switch)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_APS_Full_Close)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_Reverse_Switch)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_Shift_Position_Switch)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_Shift_Cut_off_Switch)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_No_Wake_Mode_Switch)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_No_Wake_Cruise_Assist_Switch_Plus)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_No_Wake_Cruise_Assist_Switch_Minus)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_Cruise_Assist_Switch)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_Cruise_Assist_UP)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_Cruise_Assist_DOWN)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_Over_Rev_Control_Release_Lead)
        Me.Yamaha_Indicators.Controls.Add(Me.Rdo_Dual_Engine_System_Switch)
        Me.Yamaha_Indicators.Controls.Add(Me.GroupBox_Firing)
        Me.Yamaha_Indicators.Location = New System.Drawing.Point(4, 40)
        Me.Yamaha_Indicators.Name = "Yamaha_Indicators"
        Me.Yamaha_Indicators.Padding = New System.Windows.Forms.Padding(3)
        Me.Yamaha_Indicators.Size = New System.Drawing.Size(992, 616)
        Me.Yamaha_Indicators.TabIndex = 18
        Me.Yamaha_Indicators.Text = "Indicators"
        '
        'History
        '
        Me.History.Controls.Add(Me.DataGridView_History)
        Me.History.Controls.Add(Me.Label_RFI_TPS)
        Me.History.Location = New System.Drawing.Point(4, 40)
        Me.History.Name = "History"
        Me.History.Padding = New System.Windows.Forms.Padding(3)
        Me.History.Size = New System.Drawing.Size(992, 616)
        Me.History.TabIndex = 19
        Me.History.Text = "History"
        '
        'History2
        '
        Me.History2.Controls.Add(Me.Chart_Runtime)
        Me.History2.Location = New System.Drawing.Point(4, 40)
        Me.History2.Name = "History2"
        Me.History2.Padding = New System.Windows.Forms.Padding(3)
        Me.History2.Size = New System.Drawing.Size(992, 616)
        Me.History2.TabIndex = 20
        Me.History2.Text = "Runtime"
        '
        'History3
        '
        Me.History3.Controls.Add(Me.DataGridView_MinMax)
        Me.History3.Location = New System.Drawing.Point(4, 40)
        Me.History3.Name = "History3"
        Me.History3.Padding = New System.Windows.Forms.Padding(3)
        Me.History3.Size = New System.Drawing.Size(992, 616)
        Me.History3.TabIndex = 21
        Me.History3.Text = "Min / Max"
        '
        'History4
        '
        Me.History4.Location = New System.Drawing.Point(4, 40)
        Me.History4.Name = "History4"
        Me.History4.Padding = New System.Windows.Forms.Padding(3)
        Me.History4.Size = New System.Drawing.Size(992, 616)
        Me.History4.TabIndex = 22
        Me.History4.Text = "DI History"
        '
        'History5
        '
        Me.History5.Controls.Add(Me.Chart_RPMProfile)
        Me.History5.Location = New System.Drawing.Point(4, 40)
        Me.History5.Name = "History5"
        Me.History5.Padding = New System.Windows.Forms.Padding(3)
        Me.History5.Size = New System.Drawing.Size(992, 616)
        Me.History5.TabIndex = 23
        Me.History5.Text = "RPM Profile"
        '
        'MPEMInfo
        '
        Me.MPEMInfo.Controls.Add(Me.Cap_TextBox_MPEM_Hours)
        Me.MPEMInfo.Controls.Add(Me.TextBox_MPEM_Hours)
        Me.MPEMInfo.Controls.Add(Me.Cap_TextBox_MPEM_Service_Hours)
        Me.MPEMInfo.Controls.Add(Me.TextBox_MPEM_Service_Hours)
        Me.MPEMInfo.Controls.Add(Me.Cap_TextBox_MPEM_BRP_Assembly_Number)
        Me.MPEMInfo.Controls.Add(Me.TextBox_MPEM_BRP_Assembly_Number)
        Me.MPEMInfo.Controls.Add(Me.Cap_TextBox_MPEM_BRP_Vehicle_Identification)
        Me.MPEMInfo.Controls.Add(Me.TextBox_MPEM_BRP_Vehicle_Identification)
        Me.MPEMInfo.Controls.Add(Me.Cap_TextBox_MPEM_BRP_Software_Number)
        Me.MPEMInfo.Controls.Add(Me.TextBox_MPEM_BRP_Software_Number)
        Me.MPEMInfo.Controls.Add(Me.Cap_TextBox_MPEM_Control_Number)
        Me.MPEMInfo.Controls.Add(Me.TextBox_MPEM_Control_Number)
        Me.MPEMInfo.Controls.Add(Me.Cap_TextBox_MPEM_Diagnosis_Version)
        Me.MPEMInfo.Controls.Add(Me.TextBox_MPEM_Diagnosis_Version)
        Me.MPEMInfo.Controls.Add(Me.Cap_TextBox_MPEM_RFI_Module1)
        Me.MPEMInfo.Controls.Add(Me.TextBox_MPEM_RFI_Module1)
        Me.MPEMInfo.Controls.Add(Me.Cap_TextBox_MPEM_RFI_Module2)
        Me.MPEMInfo.Controls.Add(Me.TextBox_MPEM_RFI_Module2)
        Me.MPEMInfo.Controls.Add(Me.Cap_TextBox_MPEM_RFI_Module3)
        Me.MPEMInfo.Controls.Add(Me.TextBox_MPEM_RFI_Module3)
        Me.MPEMInfo.Location = New System.Drawing.Point(4, 40)
        Me.MPEMInfo.Name = "MPEMInfo"
        Me.MPEMInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.MPEMInfo.Size = New System.Drawing.Size(992, 616)
        Me.MPEMInfo.TabIndex = 24
        Me.MPEMInfo.Text = "MPEM"
        '
        'ECM
        '
        Me.ECM.Controls.Add(Me.Cap_TextBox_Module_Compatibility_Identification)
        Me.ECM.Controls.Add(Me.TextBox_Module_Compatibility_Identification)
        Me.ECM.Controls.Add(Me.Cap_TextBox_ECM_Hardware_Number)
        Me.ECM.Controls.Add(Me.TextBox_ECM_Hardware_Number)
        Me.ECM.Controls.Add(Me.Cap_TextBox_ECM_Fingerprint)
        Me.ECM.Controls.Add(Me.TextBox_ECM_Fingerprint)
        Me.ECM.Location = New System.Drawing.Point(4, 40)
        Me.ECM.Name = "ECM"
        Me.ECM.Padding = New System.Windows.Forms.Padding(3)
        Me.ECM.Size = New System.Drawing.Size(992, 616)
        Me.ECM.TabIndex = 25
        Me.ECM.Text = "ECM"
        '
        'Cluster
        '
        Me.Cluster.Controls.Add(Me.Cap_TextBox_Cluster_Diagnosis_Code_Bytes)
        Me.Cluster.Controls.Add(Me.TextBox_Cluster_Diagnosis_Code_Bytes)
        Me.Cluster.Controls.Add(Me.Cap_TextBox_Cluster_BRP_Part_Number)
        Me.Cluster.Controls.Add(Me.TextBox_Cluster_BRP_Part_Number)
        Me.Cluster.Controls.Add(Me.Cap_TextBox_Cluster_Supplier_Part_Number)
        Me.Cluster.Controls.Add(Me.TextBox_Cluster_Supplier_Part_Number)
        Me.Cluster.Controls.Add(Me.Cap_TextBox_Cluster_Serial_Number)
        Me.Cluster.Controls.Add(Me.TextBox_Cluster_Serial_Number)
        Me.Cluster.Controls.Add(Me.Cap_TextBox_Cluster_BRP_Calibration_Number)
        Me.Cluster.Controls.Add(Me.TextBox_Cluster_BRP_Calibration_Number)
        Me.Cluster.Controls.Add(Me.Cap_TextBox_Cluster_Supplier_Software_Number)
        Me.Cluster.Controls.Add(Me.TextBox_Cluster_Supplier_Software_Number)
        Me.Cluster.Controls.Add(Me.Cap_TextBox_Cluster_Code_Modification_Fingerprint)
        Me.Cluster.Controls.Add(Me.TextBox_Cluster_Code_Modification_Fingerprint)
        Me.Cluster.Controls.Add(Me.Cap_TextBox_Cluster_Delivery_Date)
        Me.Cluster.Controls.Add(Me.TextBox_Cluster_Delivery_Date)
        Me.Cluster.Controls.Add(Me.Cap_TextBox_Cluster_Security_Encoding)
        Me.Cluster.Controls.Add(Me.TextBox_Cluster_Security_Encoding)
        Me.Cluster.Controls.Add(Me.Button_Marry)
        Me.Cluster.Controls.Add(Me.GroupBox_Cluster_Settings)
        Me.Cluster.Location = New System.Drawing.Point(4, 40)
        Me.Cluster.Name = "Cluster"
        Me.Cluster.Padding = New System.Windows.Forms.Padding(3)
        Me.Cluster.Size = New System.Drawing.Size(992, 616)
        Me.Cluster.TabIndex = 26
        Me.Cluster.Text = "Cluster"
        '
        'Config
        '
        Me.Config.Controls.Add(Me.Cap_UnitofMeasure_ComboBox)
        Me.Config.Controls.Add(Me.UnitofMeasure_ComboBox)
        Me.Config.Controls.Add(Me.Cap_TextBox_Service_By_Setting)
        Me.Config.Controls.Add(Me.TextBox_Service_By_Setting)
        Me.Config.Controls.Add(Me.CheckBox_Config_Settings_Show_Update_Dialog)
        Me.Config.Controls.Add(Me.CheckBox_SeaDoo_Enabled)
        Me.Config.Controls.Add(Me.Checkbox_Yamaha_Enabled)
        Me.Config.Location = New System.Drawing.Point(4, 40)
        Me.Config.Name = "Config"
        Me.Config.Padding = New System.Windows.Forms.Padding(3)
        Me.Config.Size = New System.Drawing.Size(992, 616)
        Me.Config.TabIndex = 27
        Me.Config.Text = "Config"
        '
        'Report_Config
        '
        Me.Report_Config.Controls.Add(Me.Cap_TextBox_report_logo_path_and_name)
        Me.Report_Config.Controls.Add(Me.TextBox_report_logo_path_and_name)
        Me.Report_Config.Controls.Add(Me.Button_Browse_Logo)
        Me.Report_Config.Controls.Add(Me.Cap_TextBox_Report_Address)
        Me.Report_Config.Controls.Add(Me.TextBox_Report_Address)
        Me.Report_Config.Location = New System.Drawing.Point(4, 40)
        Me.Report_Config.Name = "Report_Config"
        Me.Report_Config.Padding = New System.Windows.Forms.Padding(3)
        Me.Report_Config.Size = New System.Drawing.Size(992, 616)
        Me.Report_Config.TabIndex = 28
        Me.Report_Config.Text = "Report"
        '
        'Yamaha
        '
        Me.Yamaha.Controls.Add(Me.Cap_Textbox_Yamaha_ECU_Serial_Number)
        Me.Yamaha.Controls.Add(Me.Textbox_Yamaha_ECU_Serial_Number)
        Me.Yamaha.Controls.Add(Me.Cap_TextBox_Yamha_Engine_Hours)
        Me.Yamaha.Controls.Add(Me.TextBox_Yamha_Engine_Hours)
        Me.Yamaha.Location = New System.Drawing.Point(4, 40)
        Me.Yamaha.Name = "Yamaha"
        Me.Yamaha.Padding = New System.Windows.Forms.Padding(3)
        Me.Yamaha.Size = New System.Drawing.Size(992, 616)
        Me.Yamaha.TabIndex = 29
        Me.Yamaha.Text = "Yamaha"
        '
        'Developer
        '
        Me.Developer.Controls.Add(Me.DataGridView1)
        Me.Developer.Controls.Add(Me.TextBox3)
        Me.Developer.Location = New System.Drawing.Point(4, 40)
        Me.Developer.Name = "Developer"
        Me.Developer.Padding = New System.Windows.Forms.Padding(3)
        Me.Developer.Size = New System.Drawing.Size(992, 616)
        Me.Developer.TabIndex = 30
        Me.Developer.Text = "Developer"
        '
        'VinUsed
        '
        Me.VinUsed.Controls.Add(Me.Cap_ListBox1)
        Me.VinUsed.Controls.Add(Me.ListBox1)
        Me.VinUsed.Location = New System.Drawing.Point(4, 40)
        Me.VinUsed.Name = "VinUsed"
        Me.VinUsed.Padding = New System.Windows.Forms.Padding(3)
        Me.VinUsed.Size = New System.Drawing.Size(992, 616)
        Me.VinUsed.TabIndex = 31
        Me.VinUsed.Text = "VINs Used"
        '
        'Cap_Text_Hardware_Serial_Number
        '
        Me.Cap_Text_Hardware_Serial_Number.AutoSize = True
        Me.Cap_Text_Hardware_Serial_Number.Location = New System.Drawing.Point(24, 27)
        Me.Cap_Text_Hardware_Serial_Number.Name = "Cap_Text_Hardware_Serial_Number"
        Me.Cap_Text_Hardware_Serial_Number.Size = New System.Drawing.Size(160, 15)
        Me.Cap_Text_Hardware_Serial_Number.TabIndex = 0
        Me.Cap_Text_Hardware_Serial_Number.Text = "Hardware Serial Number"
        '
        'Text_Hardware_Serial_Number
        '
        Me.Text_Hardware_Serial_Number.Location = New System.Drawing.Point(204, 24)
        Me.Text_Hardware_Serial_Number.Name = "Text_Hardware_Serial_Number"
        Me.Text_Hardware_Serial_Number.ReadOnly = True
        Me.Text_Hardware_Serial_Number.Size = New System.Drawing.Size(220, 20)
        Me.Text_Hardware_Serial_Number.TabIndex = 1
        '
        'Cap_TextBox_Priviledge_Level
        '
        Me.Cap_TextBox_Priviledge_Level.AutoSize = True
        Me.Cap_TextBox_Priviledge_Level.Location = New System.Drawing.Point(24, 55)
        Me.Cap_TextBox_Priviledge_Level.Name = "Cap_TextBox_Priviledge_Level"
        Me.Cap_TextBox_Priviledge_Level.Size = New System.Drawing.Size(76, 15)
        Me.Cap_TextBox_Priviledge_Level.TabIndex = 2
        Me.Cap_TextBox_Priviledge_Level.Text = "User Level"
        '
        'TextBox_Priviledge_Level
        '
        Me.TextBox_Priviledge_Level.Location = New System.Drawing.Point(204, 52)
        Me.TextBox_Priviledge_Level.Name = "TextBox_Priviledge_Level"
        Me.TextBox_Priviledge_Level.ReadOnly = True
        Me.TextBox_Priviledge_Level.Size = New System.Drawing.Size(220, 20)
        Me.TextBox_Priviledge_Level.TabIndex = 3
        '
        'Cap_TextBox_License_Status
        '
        Me.Cap_TextBox_License_Status.AutoSize = True
        Me.Cap_TextBox_License_Status.Location = New System.Drawing.Point(24, 83)
        Me.Cap_TextBox_License_Status.Name = "Cap_TextBox_License_Status"
        Me.Cap_TextBox_License_Status.Size = New System.Drawing.Size(104, 15)
        Me.Cap_TextBox_License_Status.TabIndex = 4
        Me.Cap_TextBox_License_Status.Text = "License Status"
        '
        'TextBox_License_Status
        '
        Me.TextBox_License_Status.Location = New System.Drawing.Point(204, 80)
        Me.TextBox_License_Status.Name = "TextBox_License_Status"
        Me.TextBox_License_Status.ReadOnly = True
        Me.TextBox_License_Status.Size = New System.Drawing.Size(220, 20)
        Me.TextBox_License_Status.TabIndex = 5
        '
        'Cap_TextBox_Vin_Limit
        '
        Me.Cap_TextBox_Vin_Limit.AutoSize = True
        Me.Cap_TextBox_Vin_Limit.Location = New System.Drawing.Point(24, 111)
        Me.Cap_TextBox_Vin_Limit.Name = "Cap_TextBox_Vin_Limit"
        Me.Cap_TextBox_Vin_Limit.Size = New System.Drawing.Size(83, 15)
        Me.Cap_TextBox_Vin_Limit.TabIndex = 6
        Me.Cap_TextBox_Vin_Limit.Text = "VIN Credits"
        '
        'TextBox_Vin_Limit
        '
        Me.TextBox_Vin_Limit.Location = New System.Drawing.Point(204, 108)
        Me.TextBox_Vin_Limit.Name = "TextBox_Vin_Limit"
        Me.TextBox_Vin_Limit.ReadOnly = True
        Me.TextBox_Vin_Limit.Size = New System.Drawing.Size(220, 20)
        Me.TextBox_Vin_Limit.TabIndex = 7
        '
        'Cap_TextBox_Vin_Used
        '
        Me.Cap_TextBox_Vin_Used.AutoSize = True
        Me.Cap_TextBox_Vin_Used.Location = New System.Drawing.Point(24, 139)
        Me.Cap_TextBox_Vin_Used.Name = "Cap_TextBox_Vin_Used"
        Me.Cap_TextBox_Vin_Used.Size = New System.Drawing.Size(69, 15)
        Me.Cap_TextBox_Vin_Used.TabIndex = 8
        Me.Cap_TextBox_Vin_Used.Text = "VINs Used"
        '
        'TextBox_Vin_Used
        '
        Me.TextBox_Vin_Used.Location = New System.Drawing.Point(204, 136)
        Me.TextBox_Vin_Used.Name = "TextBox_Vin_Used"
        Me.TextBox_Vin_Used.ReadOnly = True
        Me.TextBox_Vin_Used.Size = New System.Drawing.Size(220, 20)
        Me.TextBox_Vin_Used.TabIndex = 9
        '
        'Cap_License_Key
        '
        Me.Cap_License_Key.AutoSize = True
        Me.Cap_License_Key.Location = New System.Drawing.Point(24, 187)
        Me.Cap_License_Key.Name = "Cap_License_Key"
        Me.Cap_License_Key.Size = New System.Drawing.Size(83, 15)
        Me.Cap_License_Key.TabIndex = 10
        Me.Cap_License_Key.Text = "License Key"
        '
        'Box1
        '
        Me.Box1.Location = New System.Drawing.Point(204, 184)
        Me.Box1.Name = "Box1"
        Me.Box1.Size = New System.Drawing.Size(96, 20)
        Me.Box1.TabIndex = 11
        '
        'Box2
        '
        Me.Box2.Location = New System.Drawing.Point(308, 184)
        Me.Box2.Name = "Box2"
        Me.Box2.Size = New System.Drawing.Size(96, 20)
        Me.Box2.TabIndex = 12
        '
        'Box3
        '
        Me.Box3.Location = New System.Drawing.Point(412, 184)
        Me.Box3.Name = "Box3"
        Me.Box3.Size = New System.Drawing.Size(96, 20)
        Me.Box3.TabIndex = 13
        '
        'Box4
        '
        Me.Box4.Location = New System.Drawing.Point(516, 184)
        Me.Box4.Name = "Box4"
        Me.Box4.Size = New System.Drawing.Size(96, 20)
        Me.Box4.TabIndex = 14
        '
        'Box5
        '
        Me.Box5.Location = New System.Drawing.Point(620, 184)
        Me.Box5.Name = "Box5"
        Me.Box5.Size = New System.Drawing.Size(96, 20)
        Me.Box5.TabIndex = 15
        '
        'Button_Save_License_Key
        '
        Me.Button_Save_License_Key.Location = New System.Drawing.Point(732, 181)
        Me.Button_Save_License_Key.Name = "Button_Save_License_Key"
        Me.Button_Save_License_Key.Size = New System.Drawing.Size(150, 26)
        Me.Button_Save_License_Key.TabIndex = 16
        Me.Button_Save_License_Key.Text = "Save License Key"
        '
        'Cap_UnitofMeasure_ComboBox
        '
        Me.Cap_UnitofMeasure_ComboBox.AutoSize = True
        Me.Cap_UnitofMeasure_ComboBox.Location = New System.Drawing.Point(24, 27)
        Me.Cap_UnitofMeasure_ComboBox.Name = "Cap_UnitofMeasure_ComboBox"
        Me.Cap_UnitofMeasure_ComboBox.Size = New System.Drawing.Size(118, 15)
        Me.Cap_UnitofMeasure_ComboBox.TabIndex = 0
        Me.Cap_UnitofMeasure_ComboBox.Text = "Units of Measure"
        '
        'UnitofMeasure_ComboBox
        '
        Me.UnitofMeasure_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UnitofMeasure_ComboBox.FormattingEnabled = True
        Me.UnitofMeasure_ComboBox.Items.AddRange(New Object() {"US", "Metric"})
        Me.UnitofMeasure_ComboBox.Location = New System.Drawing.Point(204, 24)
        Me.UnitofMeasure_ComboBox.Name = "UnitofMeasure_ComboBox"
        Me.UnitofMeasure_ComboBox.Size = New System.Drawing.Size(120, 21)
        Me.UnitofMeasure_ComboBox.TabIndex = 1
        '
        'Cap_TextBox_Service_By_Setting
        '
        Me.Cap_TextBox_Service_By_Setting.AutoSize = True
        Me.Cap_TextBox_Service_By_Setting.Location = New System.Drawing.Point(24, 59)
        Me.Cap_TextBox_Service_By_Setting.Name = "Cap_TextBox_Service_By_Setting"
        Me.Cap_TextBox_Service_By_Setting.Size = New System.Drawing.Size(83, 15)
        Me.Cap_TextBox_Service_By_Setting.TabIndex = 2
        Me.Cap_TextBox_Service_By_Setting.Text = "Serviced By"
        '
        'TextBox_Service_By_Setting
        '
        Me.TextBox_Service_By_Setting.Location = New System.Drawing.Point(204, 56)
        Me.TextBox_Service_By_Setting.Name = "TextBox_Service_By_Setting"
        Me.TextBox_Service_By_Setting.Size = New System.Drawing.Size(260, 20)
        Me.TextBox_Service_By_Setting.TabIndex = 3
        '
        'CheckBox_Config_Settings_Show_Update_Dialog
        '
        Me.CheckBox_Config_Settings_Show_Update_Dialog.AutoCheck = True
        Me.CheckBox_Config_Settings_Show_Update_Dialog.Location = New System.Drawing.Point(24, 96)
        Me.CheckBox_Config_Settings_Show_Update_Dialog.Name = "CheckBox_Config_Settings_Show_Update_Dialog"
        Me.CheckBox_Config_Settings_Show_Update_Dialog.Size = New System.Drawing.Size(320, 22)
        Me.CheckBox_Config_Settings_Show_Update_Dialog.TabIndex = 4
        Me.CheckBox_Config_Settings_Show_Update_Dialog.Text = "Check for updates at start-up"
        '
        'CheckBox_SeaDoo_Enabled
        '
        Me.CheckBox_SeaDoo_Enabled.AutoCheck = False
        Me.CheckBox_SeaDoo_Enabled.Location = New System.Drawing.Point(24, 124)
        Me.CheckBox_SeaDoo_Enabled.Name = "CheckBox_SeaDoo_Enabled"
        Me.CheckBox_SeaDoo_Enabled.Size = New System.Drawing.Size(320, 22)
        Me.CheckBox_SeaDoo_Enabled.TabIndex = 5
        Me.CheckBox_SeaDoo_Enabled.Text = "Sea-Doo / Ski-Doo enabled"
        '
        'Checkbox_Yamaha_Enabled
        '
        Me.Checkbox_Yamaha_Enabled.AutoCheck = False
        Me.Checkbox_Yamaha_Enabled.Location = New System.Drawing.Point(24, 152)
        Me.Checkbox_Yamaha_Enabled.Name = "Checkbox_Yamaha_Enabled"
        Me.Checkbox_Yamaha_Enabled.Size = New System.Drawing.Size(320, 22)
        Me.Checkbox_Yamaha_Enabled.TabIndex = 6
        Me.Checkbox_Yamaha_Enabled.Text = "Yamaha enabled"
        '
        'Cap_TextBox_report_logo_path_and_name
        '
        Me.Cap_TextBox_report_logo_path_and_name.AutoSize = True
        Me.Cap_TextBox_report_logo_path_and_name.Location = New System.Drawing.Point(24, 27)
        Me.Cap_TextBox_report_logo_path_and_name.Name = "Cap_TextBox_report_logo_path_and_name"
        Me.Cap_TextBox_report_logo_path_and_name.Size = New System.Drawing.Size(83, 15)
        Me.Cap_TextBox_report_logo_path_and_name.TabIndex = 0
        Me.Cap_TextBox_report_logo_path_and_name.Text = "Report Logo"
        '
        'TextBox_report_logo_path_and_name
        '
        Me.TextBox_report_logo_path_and_name.Location = New System.Drawing.Point(164, 24)
        Me.TextBox_report_logo_path_and_name.Name = "TextBox_report_logo_path_and_name"
        Me.TextBox_report_logo_path_and_name.Size = New System.Drawing.Size(480, 20)
        Me.TextBox_report_logo_path_and_name.TabIndex = 1
        '
        'Button_Browse_Logo
        '
        Me.Button_Browse_Logo.Location = New System.Drawing.Point(652, 21)
        Me.Button_Browse_Logo.Name = "Button_Browse_Logo"
        Me.Button_Browse_Logo.Size = New System.Drawing.Size(100, 26)
        Me.Button_Browse_Logo.TabIndex = 2
        Me.Button_Browse_Logo.Text = "Browse..."
        '
        'Cap_TextBox_Report_Address
        '
        Me.Cap_TextBox_Report_Address.AutoSize = True
        Me.Cap_TextBox_Report_Address.Location = New System.Drawing.Point(24, 63)
        Me.Cap_TextBox_Report_Address.Name = "Cap_TextBox_Report_Address"
        Me.Cap_TextBox_Report_Address.Size = New System.Drawing.Size(104, 15)
        Me.Cap_TextBox_Report_Address.TabIndex = 3
        Me.Cap_TextBox_Report_Address.Text = "Report Address"
        '
        'TextBox_Report_Address
        '
        Me.TextBox_Report_Address.Location = New System.Drawing.Point(164, 60)
        Me.TextBox_Report_Address.Multiline = True
        Me.TextBox_Report_Address.Name = "TextBox_Report_Address"
        Me.TextBox_Report_Address.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox_Report_Address.Size = New System.Drawing.Size(480, 130)
        Me.TextBox_Report_Address.TabIndex = 4
        '
        'Cap_MPEM_Vin
        '
        Me.Cap_MPEM_Vin.AutoSize = True
        Me.Cap_MPEM_Vin.Location = New System.Drawing.Point(24, 27)
        Me.Cap_MPEM_Vin.Name = "Cap_MPEM_Vin"
        Me.Cap_MPEM_Vin.Size = New System.Drawing.Size(27, 15)
        Me.Cap_MPEM_Vin.TabIndex = 0
        Me.Cap_MPEM_Vin.Text = "VIN"
        '
        'MPEM_Vin
        '
        Me.MPEM_Vin.Location = New System.Drawing.Point(164, 24)
        Me.MPEM_Vin.Name = "MPEM_Vin"
        Me.MPEM_Vin.ReadOnly = True
        Me.MPEM_Vin.Size = New System.Drawing.Size(260, 20)
        Me.MPEM_Vin.TabIndex = 1
        '
        'Cap_MPEM_Engine
        '
        Me.Cap_MPEM_Engine.AutoSize = True
        Me.Cap_MPEM_Engine.Location = New System.Drawing.Point(24, 57)
        Me.Cap_MPEM_Engine.Name = "Cap_MPEM_Engine"
        Me.Cap_MPEM_Engine.Size = New System.Drawing.Size(97, 15)
        Me.Cap_MPEM_Engine.TabIndex = 2
        Me.Cap_MPEM_Engine.Text = "Engine Number"
        '
        'MPEM_Engine
        '
        Me.MPEM_Engine.Location = New System.Drawing.Point(164, 54)
        Me.MPEM_Engine.Name = "MPEM_Engine"
        Me.MPEM_Engine.Size = New System.Drawing.Size(260, 20)
        Me.MPEM_Engine.TabIndex = 3
        '
        'Cap_MPEM_Customer
        '
        Me.Cap_MPEM_Customer.AutoSize = True
        Me.Cap_MPEM_Customer.Location = New System.Drawing.Point(24, 87)
        Me.Cap_MPEM_Customer.Name = "Cap_MPEM_Customer"
        Me.Cap_MPEM_Customer.Size = New System.Drawing.Size(41, 15)
        Me.Cap_MPEM_Customer.TabIndex = 4
        Me.Cap_MPEM_Customer.Text = "Owner"
        '
        'MPEM_Customer
        '
        Me.MPEM_Customer.Location = New System.Drawing.Point(164, 84)
        Me.MPEM_Customer.Name = "MPEM_Customer"
        Me.MPEM_Customer.Size = New System.Drawing.Size(260, 20)
        Me.MPEM_Customer.TabIndex = 5
        '
        'Cap_MPEM_Purchase_Date
        '
        Me.Cap_MPEM_Purchase_Date.AutoSize = True
        Me.Cap_MPEM_Purchase_Date.Location = New System.Drawing.Point(24, 117)
        Me.Cap_MPEM_Purchase_Date.Name = "Cap_MPEM_Purchase_Date"
        Me.Cap_MPEM_Purchase_Date.Size = New System.Drawing.Size(97, 15)
        Me.Cap_MPEM_Purchase_Date.TabIndex = 6
        Me.Cap_MPEM_Purchase_Date.Text = "Purchase Date"
        '
        'MPEM_Purchase_Date
        '
        Me.MPEM_Purchase_Date.Location = New System.Drawing.Point(164, 114)
        Me.MPEM_Purchase_Date.Name = "MPEM_Purchase_Date"
        Me.MPEM_Purchase_Date.Size = New System.Drawing.Size(260, 20)
        Me.MPEM_Purchase_Date.TabIndex = 7
        '
        'Label_Model
        '
        Me.Label_Model.AutoSize = True
        Me.Label_Model.Location = New System.Drawing.Point(24, 147)
        Me.Label_Model.Name = "Label_Model"
        Me.Label_Model.Size = New System.Drawing.Size(42, 15)
        Me.Label_Model.TabIndex = 8
        Me.Label_Model.Text = "Model"
        '
        'MPEM_Model
        '
        Me.MPEM_Model.Location = New System.Drawing.Point(164, 144)
        Me.MPEM_Model.Name = "MPEM_Model"
        Me.MPEM_Model.Size = New System.Drawing.Size(120, 20)
        Me.MPEM_Model.TabIndex = 9
        '
        'MPEM_Model_Description
        '
        Me.MPEM_Model_Description.Location = New System.Drawing.Point(292, 144)
        Me.MPEM_Model_Description.Name = "MPEM_Model_Description"
        Me.MPEM_Model_Description.ReadOnly = True
        Me.MPEM_Model_Description.Size = New System.Drawing.Size(400, 20)
        Me.MPEM_Model_Description.TabIndex = 10
        '
        'Cap_MPEM_AppCode
        '
        Me.Cap_MPEM_AppCode.AutoSize = True
        Me.Cap_MPEM_AppCode.Location = New System.Drawing.Point(24, 177)
        Me.Cap_MPEM_AppCode.Name = "Cap_MPEM_AppCode"
        Me.Cap_MPEM_AppCode.Size = New System.Drawing.Size(118, 15)
        Me.Cap_MPEM_AppCode.TabIndex = 11
        Me.Cap_MPEM_AppCode.Text = "Application Code"
        '
        'MPEM_AppCode
        '
        Me.MPEM_AppCode.Location = New System.Drawing.Point(164, 174)
        Me.MPEM_AppCode.Name = "MPEM_AppCode"
        Me.MPEM_AppCode.ReadOnly = True
        Me.MPEM_AppCode.Size = New System.Drawing.Size(120, 20)
        Me.MPEM_AppCode.TabIndex = 12
        '
        'Cap_MPEM_TotalHours
        '
        Me.Cap_MPEM_TotalHours.AutoSize = True
        Me.Cap_MPEM_TotalHours.Location = New System.Drawing.Point(24, 207)
        Me.Cap_MPEM_TotalHours.Name = "Cap_MPEM_TotalHours"
        Me.Cap_MPEM_TotalHours.Size = New System.Drawing.Size(83, 15)
        Me.Cap_MPEM_TotalHours.TabIndex = 13
        Me.Cap_MPEM_TotalHours.Text = "Total Hours"
        '
        'MPEM_TotalHours
        '
        Me.MPEM_TotalHours.Location = New System.Drawing.Point(164, 204)
        Me.MPEM_TotalHours.Name = "MPEM_TotalHours"
        Me.MPEM_TotalHours.ReadOnly = True
        Me.MPEM_TotalHours.Size = New System.Drawing.Size(120, 20)
        Me.MPEM_TotalHours.TabIndex = 14
        '
        'Cap_MPEM_TotalMin
        '
        Me.Cap_MPEM_TotalMin.AutoSize = True
        Me.Cap_MPEM_TotalMin.Location = New System.Drawing.Point(24, 237)
        Me.Cap_MPEM_TotalMin.Name = "Cap_MPEM_TotalMin"
        Me.Cap_MPEM_TotalMin.Size = New System.Drawing.Size(97, 15)
        Me.Cap_MPEM_TotalMin.TabIndex = 15
        Me.Cap_MPEM_TotalMin.Text = "Total Minutes"
        '
        'MPEM_TotalMin
        '
        Me.MPEM_TotalMin.Location = New System.Drawing.Point(164, 234)
        Me.MPEM_TotalMin.Name = "MPEM_TotalMin"
        Me.MPEM_TotalMin.ReadOnly = True
        Me.MPEM_TotalMin.Size = New System.Drawing.Size(120, 20)
        Me.MPEM_TotalMin.TabIndex = 16
        '
        'Label_TotalDistance
        '
        Me.Label_TotalDistance.AutoSize = True
        Me.Label_TotalDistance.Location = New System.Drawing.Point(24, 267)
        Me.Label_TotalDistance.Name = "Label_TotalDistance"
        Me.Label_TotalDistance.Size = New System.Drawing.Size(80, 15)
        Me.Label_TotalDistance.TabIndex = 17
        Me.Label_TotalDistance.Text = "Total Distance"
        Me.Label_TotalDistance.Visible = False
        '
        'MPEM_TotalDistance
        '
        Me.MPEM_TotalDistance.Location = New System.Drawing.Point(164, 264)
        Me.MPEM_TotalDistance.Name = "MPEM_TotalDistance"
        Me.MPEM_TotalDistance.ReadOnly = True
        Me.MPEM_TotalDistance.Size = New System.Drawing.Size(120, 20)
        Me.MPEM_TotalDistance.TabIndex = 18
        Me.MPEM_TotalDistance.Visible = False
        '
        'Label_TripHours
        '
        Me.Label_TripHours.AutoSize = True
        Me.Label_TripHours.Location = New System.Drawing.Point(500, 237)
        Me.Label_TripHours.Name = "Label_TripHours"
        Me.Label_TripHours.Size = New System.Drawing.Size(90, 15)
        Me.Label_TripHours.TabIndex = 19
        Me.Label_TripHours.Text = "Trip Hours"
        '
        'MPEM_TripHours
        '
        Me.MPEM_TripHours.Location = New System.Drawing.Point(620, 234)
        Me.MPEM_TripHours.Name = "MPEM_TripHours"
        Me.MPEM_TripHours.ReadOnly = True
        Me.MPEM_TripHours.Size = New System.Drawing.Size(160, 20)
        Me.MPEM_TripHours.TabIndex = 20
        '
        'Button_Reset_TripHours
        '
        Me.Button_Reset_TripHours.Location = New System.Drawing.Point(788, 231)
        Me.Button_Reset_TripHours.Name = "Button_Reset_TripHours"
        Me.Button_Reset_TripHours.Size = New System.Drawing.Size(130, 26)
        Me.Button_Reset_TripHours.TabIndex = 21
        Me.Button_Reset_TripHours.Text = "Reset Trip Hours"
        '
        'Label_TripDist1
        '
        Me.Label_TripDist1.AutoSize = True
        Me.Label_TripDist1.Location = New System.Drawing.Point(500, 267)
        Me.Label_TripDist1.Name = "Label_TripDist1"
        Me.Label_TripDist1.Size = New System.Drawing.Size(90, 15)
        Me.Label_TripDist1.TabIndex = 22
        Me.Label_TripDist1.Text = "Trip Distance A"
        '
        'MPEM_TripDist1
        '
        Me.MPEM_TripDist1.Location = New System.Drawing.Point(620, 264)
        Me.MPEM_TripDist1.Name = "MPEM_TripDist1"
        Me.MPEM_TripDist1.ReadOnly = True
        Me.MPEM_TripDist1.Size = New System.Drawing.Size(160, 20)
        Me.MPEM_TripDist1.TabIndex = 23
        '
        'Button_Reset_TripDist1
        '
        Me.Button_Reset_TripDist1.Location = New System.Drawing.Point(788, 261)
        Me.Button_Reset_TripDist1.Name = "Button_Reset_TripDist1"
        Me.Button_Reset_TripDist1.Size = New System.Drawing.Size(130, 26)
        Me.Button_Reset_TripDist1.TabIndex = 24
        Me.Button_Reset_TripDist1.Text = "Reset Trip A"
        '
        'Label_TripDist2
        '
        Me.Label_TripDist2.AutoSize = True
        Me.Label_TripDist2.Location = New System.Drawing.Point(500, 297)
        Me.Label_TripDist2.Name = "Label_TripDist2"
        Me.Label_TripDist2.Size = New System.Drawing.Size(90, 15)
        Me.Label_TripDist2.TabIndex = 25
        Me.Label_TripDist2.Text = "Trip Distance B"
        '
        'MPEM_TripDist2
        '
        Me.MPEM_TripDist2.Location = New System.Drawing.Point(620, 294)
        Me.MPEM_TripDist2.Name = "MPEM_TripDist2"
        Me.MPEM_TripDist2.ReadOnly = True
        Me.MPEM_TripDist2.Size = New System.Drawing.Size(160, 20)
        Me.MPEM_TripDist2.TabIndex = 26
        '
        'Button_Reset_TripDist2
        '
        Me.Button_Reset_TripDist2.Location = New System.Drawing.Point(788, 291)
        Me.Button_Reset_TripDist2.Name = "Button_Reset_TripDist2"
        Me.Button_Reset_TripDist2.Size = New System.Drawing.Size(130, 26)
        Me.Button_Reset_TripDist2.TabIndex = 27
        Me.Button_Reset_TripDist2.Text = "Reset Trip B"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(24, 297)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 15)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "Last Serviced By"
        '
        'Label_LastServicedBy
        '
        Me.Label_LastServicedBy.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_LastServicedBy.Location = New System.Drawing.Point(164, 294)
        Me.Label_LastServicedBy.Name = "Label_LastServicedBy"
        Me.Label_LastServicedBy.Size = New System.Drawing.Size(260, 20)
        Me.Label_LastServicedBy.TabIndex = 29
        Me.Label_LastServicedBy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button_Reset_Service
        '
        Me.Button_Reset_Service.Location = New System.Drawing.Point(24, 344)
        Me.Button_Reset_Service.Name = "Button_Reset_Service"
        Me.Button_Reset_Service.Size = New System.Drawing.Size(180, 30)
        Me.Button_Reset_Service.TabIndex = 30
        Me.Button_Reset_Service.Text = "Reset Service"
        '
        'Button_Reset_Starboard
        '
        Me.Button_Reset_Starboard.Location = New System.Drawing.Point(214, 344)
        Me.Button_Reset_Starboard.Name = "Button_Reset_Starboard"
        Me.Button_Reset_Starboard.Size = New System.Drawing.Size(180, 30)
        Me.Button_Reset_Starboard.TabIndex = 31
        Me.Button_Reset_Starboard.Text = "Reset Starboard Service"
        '
        'Button_Reset_RentalHours
        '
        Me.Button_Reset_RentalHours.Location = New System.Drawing.Point(404, 344)
        Me.Button_Reset_RentalHours.Name = "Button_Reset_RentalHours"
        Me.Button_Reset_RentalHours.Size = New System.Drawing.Size(180, 30)
        Me.Button_Reset_RentalHours.TabIndex = 32
        Me.Button_Reset_RentalHours.Text = "Reset Rental Hours"
        '
        'Button_Reset_Super_Charger
        '
        Me.Button_Reset_Super_Charger.Location = New System.Drawing.Point(594, 344)
        Me.Button_Reset_Super_Charger.Name = "Button_Reset_Super_Charger"
        Me.Button_Reset_Super_Charger.Size = New System.Drawing.Size(180, 30)
        Me.Button_Reset_Super_Charger.TabIndex = 33
        Me.Button_Reset_Super_Charger.Text = "Reset Supercharger Hours"
        '
        'DataGridView_Keys
        '
        Me.DataGridView_Keys.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_Keys.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_Keys_Key, Me.Col_Keys_Type, Me.Col_Keys_Code})
        Me.DataGridView_Keys.AllowUserToAddRows = False
        Me.DataGridView_Keys.AllowUserToDeleteRows = False
        Me.DataGridView_Keys.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView_Keys.Location = New System.Drawing.Point(24, 24)
        Me.DataGridView_Keys.Name = "DataGridView_Keys"
        Me.DataGridView_Keys.ReadOnly = True
        Me.DataGridView_Keys.RowHeadersVisible = False
        Me.DataGridView_Keys.Size = New System.Drawing.Size(560, 240)
        Me.DataGridView_Keys.TabIndex = 0
        '
        'Col_Keys_Key
        '
        Me.Col_Keys_Key.HeaderText = "Key"
        Me.Col_Keys_Key.Name = "Col_Keys_Key"
        '
        'Col_Keys_Type
        '
        Me.Col_Keys_Type.HeaderText = "Type"
        Me.Col_Keys_Type.Name = "Col_Keys_Type"
        '
        'Col_Keys_Code
        '
        Me.Col_Keys_Code.HeaderText = "Key Code"
        Me.Col_Keys_Code.Name = "Col_Keys_Code"
        '
        'Button_Add_Normal_Key
        '
        Me.Button_Add_Normal_Key.Location = New System.Drawing.Point(604, 24)
        Me.Button_Add_Normal_Key.Name = "Button_Add_Normal_Key"
        Me.Button_Add_Normal_Key.Size = New System.Drawing.Size(160, 30)
        Me.Button_Add_Normal_Key.TabIndex = 1
        Me.Button_Add_Normal_Key.Text = "Add Normal Key"
        '
        'Button_Add_Learning_Key
        '
        Me.Button_Add_Learning_Key.Location = New System.Drawing.Point(604, 64)
        Me.Button_Add_Learning_Key.Name = "Button_Add_Learning_Key"
        Me.Button_Add_Learning_Key.Size = New System.Drawing.Size(160, 30)
        Me.Button_Add_Learning_Key.TabIndex = 2
        Me.Button_Add_Learning_Key.Text = "Add Learning Key"
        '
        'Button_Add_Rental_Key
        '
        Me.Button_Add_Rental_Key.Location = New System.Drawing.Point(604, 104)
        Me.Button_Add_Rental_Key.Name = "Button_Add_Rental_Key"
        Me.Button_Add_Rental_Key.Size = New System.Drawing.Size(160, 30)
        Me.Button_Add_Rental_Key.TabIndex = 3
        Me.Button_Add_Rental_Key.Text = "Add Rental Key"
        '
        'GroupBox_ETEC_Options
        '
        Me.GroupBox_ETEC_Options.Controls.Add(Me.Chkb_With_Electric_Start)
        Me.GroupBox_ETEC_Options.Controls.Add(Me.Chkb_With_Mechanical_Reverse)
        Me.GroupBox_ETEC_Options.Controls.Add(Me.Chkb_With_Cooling_Fan)
        Me.GroupBox_ETEC_Options.Controls.Add(Me.Chkb_With_Tuned_Pipe_Sensor)
        Me.GroupBox_ETEC_Options.Location = New System.Drawing.Point(24, 24)
        Me.GroupBox_ETEC_Options.Name = "GroupBox_ETEC_Options"
        Me.GroupBox_ETEC_Options.Size = New System.Drawing.Size(300, 160)
        Me.GroupBox_ETEC_Options.TabIndex = 0
        Me.GroupBox_ETEC_Options.Text = "E-TEC Options"
        '
        'Chkb_With_Electric_Start
        '
        Me.Chkb_With_Electric_Start.Location = New System.Drawing.Point(16, 28)
        Me.Chkb_With_Electric_Start.Name = "Chkb_With_Electric_Start"
        Me.Chkb_With_Electric_Start.Size = New System.Drawing.Size(260, 22)
        Me.Chkb_With_Electric_Start.TabIndex = 0
        Me.Chkb_With_Electric_Start.Text = "With Electric Start"
        Me.Chkb_With_Electric_Start.Visible = False
        '
        'Chkb_With_Mechanical_Reverse
        '
        Me.Chkb_With_Mechanical_Reverse.Location = New System.Drawing.Point(16, 58)
        Me.Chkb_With_Mechanical_Reverse.Name = "Chkb_With_Mechanical_Reverse"
        Me.Chkb_With_Mechanical_Reverse.Size = New System.Drawing.Size(260, 22)
        Me.Chkb_With_Mechanical_Reverse.TabIndex = 1
        Me.Chkb_With_Mechanical_Reverse.Text = "With Mechanical Reverse"
        Me.Chkb_With_Mechanical_Reverse.Visible = False
        '
        'Chkb_With_Cooling_Fan
        '
        Me.Chkb_With_Cooling_Fan.Location = New System.Drawing.Point(16, 88)
        Me.Chkb_With_Cooling_Fan.Name = "Chkb_With_Cooling_Fan"
        Me.Chkb_With_Cooling_Fan.Size = New System.Drawing.Size(260, 22)
        Me.Chkb_With_Cooling_Fan.TabIndex = 2
        Me.Chkb_With_Cooling_Fan.Text = "With Cooling Fan"
        Me.Chkb_With_Cooling_Fan.Visible = False
        '
        'Chkb_With_Tuned_Pipe_Sensor
        '
        Me.Chkb_With_Tuned_Pipe_Sensor.Location = New System.Drawing.Point(16, 118)
        Me.Chkb_With_Tuned_Pipe_Sensor.Name = "Chkb_With_Tuned_Pipe_Sensor"
        Me.Chkb_With_Tuned_Pipe_Sensor.Size = New System.Drawing.Size(260, 22)
        Me.Chkb_With_Tuned_Pipe_Sensor.TabIndex = 3
        Me.Chkb_With_Tuned_Pipe_Sensor.Text = "With Tuned Pipe Sensor"
        Me.Chkb_With_Tuned_Pipe_Sensor.Visible = False
        '
        'GroupBox_BreakIn_ETEC
        '
        Me.GroupBox_BreakIn_ETEC.Controls.Add(Me.Label_ETEC_Breakin)
        Me.GroupBox_BreakIn_ETEC.Controls.Add(Me.Button_Restart_Break_In)
        Me.GroupBox_BreakIn_ETEC.Controls.Add(Me.Button_End_Break_In)
        Me.GroupBox_BreakIn_ETEC.Location = New System.Drawing.Point(344, 24)
        Me.GroupBox_BreakIn_ETEC.Name = "GroupBox_BreakIn_ETEC"
        Me.GroupBox_BreakIn_ETEC.Size = New System.Drawing.Size(320, 160)
        Me.GroupBox_BreakIn_ETEC.TabIndex = 1
        Me.GroupBox_BreakIn_ETEC.Text = "Break-In"
        Me.GroupBox_BreakIn_ETEC.Visible = False
        '
        'Label_ETEC_Breakin
        '
        Me.Label_ETEC_Breakin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_ETEC_Breakin.Location = New System.Drawing.Point(16, 30)
        Me.Label_ETEC_Breakin.Name = "Label_ETEC_Breakin"
        Me.Label_ETEC_Breakin.Size = New System.Drawing.Size(288, 20)
        Me.Label_ETEC_Breakin.TabIndex = 0
        Me.Label_ETEC_Breakin.Text = "Breakin Left:"
        Me.Label_ETEC_Breakin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button_Restart_Break_In
        '
        Me.Button_Restart_Break_In.Location = New System.Drawing.Point(16, 70)
        Me.Button_Restart_Break_In.Name = "Button_Restart_Break_In"
        Me.Button_Restart_Break_In.Size = New System.Drawing.Size(140, 30)
        Me.Button_Restart_Break_In.TabIndex = 1
        Me.Button_Restart_Break_In.Text = "Restart Break In"
        '
        'Button_End_Break_In
        '
        Me.Button_End_Break_In.Location = New System.Drawing.Point(164, 70)
        Me.Button_End_Break_In.Name = "Button_End_Break_In"
        Me.Button_End_Break_In.Size = New System.Drawing.Size(140, 30)
        Me.Button_End_Break_In.TabIndex = 2
        Me.Button_End_Break_In.Text = "End Break In"
        '
        'GroupBox_Timing_ETEC
        '
        Me.GroupBox_Timing_ETEC.Controls.Add(Me.Label_CAN_TPS_ETEC)
        Me.GroupBox_Timing_ETEC.Controls.Add(Me.Label_CAN_VLT_ETEC)
        Me.GroupBox_Timing_ETEC.Controls.Add(Me.Button_TPS_Monitor_ETEC)
        Me.GroupBox_Timing_ETEC.Location = New System.Drawing.Point(24, 204)
        Me.GroupBox_Timing_ETEC.Name = "GroupBox_Timing_ETEC"
        Me.GroupBox_Timing_ETEC.Size = New System.Drawing.Size(300, 150)
        Me.GroupBox_Timing_ETEC.TabIndex = 2
        Me.GroupBox_Timing_ETEC.Text = "Throttle"
        '
        'Label_CAN_TPS_ETEC
        '
        Me.Label_CAN_TPS_ETEC.Location = New System.Drawing.Point(16, 30)
        Me.Label_CAN_TPS_ETEC.Name = "Label_CAN_TPS_ETEC"
        Me.Label_CAN_TPS_ETEC.Size = New System.Drawing.Size(268, 20)
        Me.Label_CAN_TPS_ETEC.TabIndex = 0
        Me.Label_CAN_TPS_ETEC.Text = "Throttle Opening:"
        '
        'Label_CAN_VLT_ETEC
        '
        Me.Label_CAN_VLT_ETEC.Location = New System.Drawing.Point(16, 58)
        Me.Label_CAN_VLT_ETEC.Name = "Label_CAN_VLT_ETEC"
        Me.Label_CAN_VLT_ETEC.Size = New System.Drawing.Size(268, 20)
        Me.Label_CAN_VLT_ETEC.TabIndex = 1
        Me.Label_CAN_VLT_ETEC.Text = "Throttle Voltage:"
        '
        'Button_TPS_Monitor_ETEC
        '
        Me.Button_TPS_Monitor_ETEC.Location = New System.Drawing.Point(16, 96)
        Me.Button_TPS_Monitor_ETEC.Name = "Button_TPS_Monitor_ETEC"
        Me.Button_TPS_Monitor_ETEC.Size = New System.Drawing.Size(140, 30)
        Me.Button_TPS_Monitor_ETEC.TabIndex = 2
        Me.Button_TPS_Monitor_ETEC.Text = "Start Monitor"
        '
        'Ignition
        '
        Me.Ignition.Controls.Add(Me.Cap_ComboBox_Timing_Offset)
        Me.Ignition.Controls.Add(Me.ComboBox_Timing_Offset)
        Me.Ignition.Location = New System.Drawing.Point(24, 24)
        Me.Ignition.Name = "Ignition"
        Me.Ignition.Size = New System.Drawing.Size(300, 90)
        Me.Ignition.TabIndex = 0
        Me.Ignition.Text = "Ignition Timing"
        '
        'Cap_ComboBox_Timing_Offset
        '
        Me.Cap_ComboBox_Timing_Offset.AutoSize = True
        Me.Cap_ComboBox_Timing_Offset.Location = New System.Drawing.Point(16, 39)
        Me.Cap_ComboBox_Timing_Offset.Name = "Cap_ComboBox_Timing_Offset"
        Me.Cap_ComboBox_Timing_Offset.Size = New System.Drawing.Size(97, 15)
        Me.Cap_ComboBox_Timing_Offset.TabIndex = 0
        Me.Cap_ComboBox_Timing_Offset.Text = "Timing Offset"
        '
        'ComboBox_Timing_Offset
        '
        Me.ComboBox_Timing_Offset.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Timing_Offset.FormattingEnabled = True
        Me.ComboBox_Timing_Offset.Items.AddRange(New Object() {"+20°", "+18°", "+16°", "+14°", "+12°", "+10°", "+8°", "+6°", "+4°", "+2°", "0°", "-2°", "-4°", "-6°", "-8°", "-10°", "-12°"})
        Me.ComboBox_Timing_Offset.Location = New System.Drawing.Point(140, 36)
        Me.ComboBox_Timing_Offset.Name = "ComboBox_Timing_Offset"
        Me.ComboBox_Timing_Offset.Size = New System.Drawing.Size(130, 21)
        Me.ComboBox_Timing_Offset.TabIndex = 1
        '
        'Ignition_PT
        '
        Me.Ignition_PT.Controls.Add(Me.Cap_ComboBox_Timing_Offset_PT)
        Me.Ignition_PT.Controls.Add(Me.ComboBox_Timing_Offset_PT)
        Me.Ignition_PT.Location = New System.Drawing.Point(344, 24)
        Me.Ignition_PT.Name = "Ignition_PT"
        Me.Ignition_PT.Size = New System.Drawing.Size(300, 90)
        Me.Ignition_PT.TabIndex = 1
        Me.Ignition_PT.Text = "POWERTEK Timing"
        '
        'Cap_ComboBox_Timing_Offset_PT
        '
        Me.Cap_ComboBox_Timing_Offset_PT.AutoSize = True
        Me.Cap_ComboBox_Timing_Offset_PT.Location = New System.Drawing.Point(16, 39)
        Me.Cap_ComboBox_Timing_Offset_PT.Name = "Cap_ComboBox_Timing_Offset_PT"
        Me.Cap_ComboBox_Timing_Offset_PT.Size = New System.Drawing.Size(97, 15)
        Me.Cap_ComboBox_Timing_Offset_PT.TabIndex = 0
        Me.Cap_ComboBox_Timing_Offset_PT.Text = "Timing Offset"
        '
        'ComboBox_Timing_Offset_PT
        '
        Me.ComboBox_Timing_Offset_PT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Timing_Offset_PT.FormattingEnabled = True
        Me.ComboBox_Timing_Offset_PT.Items.AddRange(New Object() {"-8", "-6", "-4", "-2", "0", "+2", "+4", "+6"})
        Me.ComboBox_Timing_Offset_PT.Location = New System.Drawing.Point(140, 36)
        Me.ComboBox_Timing_Offset_PT.Name = "ComboBox_Timing_Offset_PT"
        Me.ComboBox_Timing_Offset_PT.Size = New System.Drawing.Size(130, 21)
        Me.ComboBox_Timing_Offset_PT.TabIndex = 1
        '
        'GroupBox_CAN_TPS
        '
        Me.GroupBox_CAN_TPS.Controls.Add(Me.Label_CAN_TPS)
        Me.GroupBox_CAN_TPS.Controls.Add(Me.Button_TPS_Monitor)
        Me.GroupBox_CAN_TPS.Controls.Add(Me.Button_Reset_TPS)
        Me.GroupBox_CAN_TPS.Location = New System.Drawing.Point(24, 134)
        Me.GroupBox_CAN_TPS.Name = "GroupBox_CAN_TPS"
        Me.GroupBox_CAN_TPS.Size = New System.Drawing.Size(300, 130)
        Me.GroupBox_CAN_TPS.TabIndex = 2
        Me.GroupBox_CAN_TPS.Text = "Throttle Position Sensor"
        '
        'Label_CAN_TPS
        '
        Me.Label_CAN_TPS.Location = New System.Drawing.Point(16, 30)
        Me.Label_CAN_TPS.Name = "Label_CAN_TPS"
        Me.Label_CAN_TPS.Size = New System.Drawing.Size(268, 20)
        Me.Label_CAN_TPS.TabIndex = 0
        Me.Label_CAN_TPS.Text = "Throttle Opening:"
        '
        'Button_TPS_Monitor
        '
        Me.Button_TPS_Monitor.Location = New System.Drawing.Point(16, 74)
        Me.Button_TPS_Monitor.Name = "Button_TPS_Monitor"
        Me.Button_TPS_Monitor.Size = New System.Drawing.Size(130, 30)
        Me.Button_TPS_Monitor.TabIndex = 1
        Me.Button_TPS_Monitor.Text = "Start Monitor"
        '
        'Button_Reset_TPS
        '
        Me.Button_Reset_TPS.Location = New System.Drawing.Point(154, 74)
        Me.Button_Reset_TPS.Name = "Button_Reset_TPS"
        Me.Button_Reset_TPS.Size = New System.Drawing.Size(130, 30)
        Me.Button_Reset_TPS.TabIndex = 2
        Me.Button_Reset_TPS.Text = "Reset TPS"
        '
        'GroupBox_ECM_Options
        '
        Me.GroupBox_ECM_Options.Location = New System.Drawing.Point(344, 134)
        Me.GroupBox_ECM_Options.Name = "GroupBox_ECM_Options"
        Me.GroupBox_ECM_Options.Size = New System.Drawing.Size(300, 130)
        Me.GroupBox_ECM_Options.TabIndex = 3
        Me.GroupBox_ECM_Options.Text = "ECM Options"
        '
        'Faults_TreeView1
        '
        Me.Faults_TreeView1.HideSelection = False
        Me.Faults_TreeView1.Location = New System.Drawing.Point(12, 12)
        Me.Faults_TreeView1.Name = "Faults_TreeView1"
        Me.Faults_TreeView1.Size = New System.Drawing.Size(300, 540)
        Me.Faults_TreeView1.TabIndex = 0
        '
        'Button_Clear_Faults
        '
        Me.Button_Clear_Faults.Location = New System.Drawing.Point(12, 562)
        Me.Button_Clear_Faults.Name = "Button_Clear_Faults"
        Me.Button_Clear_Faults.Size = New System.Drawing.Size(140, 30)
        Me.Button_Clear_Faults.TabIndex = 1
        Me.Button_Clear_Faults.Text = "Clear Faults"
        '
        'Cap_Fault_Code_TextBox
        '
        Me.Cap_Fault_Code_TextBox.AutoSize = True
        Me.Cap_Fault_Code_TextBox.Location = New System.Drawing.Point(330, 15)
        Me.Cap_Fault_Code_TextBox.Name = "Cap_Fault_Code_TextBox"
        Me.Cap_Fault_Code_TextBox.Size = New System.Drawing.Size(34, 15)
        Me.Cap_Fault_Code_TextBox.TabIndex = 2
        Me.Cap_Fault_Code_TextBox.Text = "Code"
        '
        'Fault_Code_TextBox
        '
        Me.Fault_Code_TextBox.Location = New System.Drawing.Point(440, 12)
        Me.Fault_Code_TextBox.Name = "Fault_Code_TextBox"
        Me.Fault_Code_TextBox.ReadOnly = True
        Me.Fault_Code_TextBox.Size = New System.Drawing.Size(180, 20)
        Me.Fault_Code_TextBox.TabIndex = 3
        '
        'Cap_Fault_Status_TextBox
        '
        Me.Cap_Fault_Status_TextBox.AutoSize = True
        Me.Cap_Fault_Status_TextBox.Location = New System.Drawing.Point(330, 43)
        Me.Cap_Fault_Status_TextBox.Name = "Cap_Fault_Status_TextBox"
        Me.Cap_Fault_Status_TextBox.Size = New System.Drawing.Size(48, 15)
        Me.Cap_Fault_Status_TextBox.TabIndex = 4
        Me.Cap_Fault_Status_TextBox.Text = "Status"
        '
        'Fault_Status_TextBox
        '
        Me.Fault_Status_TextBox.Location = New System.Drawing.Point(440, 40)
        Me.Fault_Status_TextBox.Name = "Fault_Status_TextBox"
        Me.Fault_Status_TextBox.ReadOnly = True
        Me.Fault_Status_TextBox.Size = New System.Drawing.Size(180, 20)
        Me.Fault_Status_TextBox.TabIndex = 5
        '
        'Cap_Fault_Source_TextBox
        '
        Me.Cap_Fault_Source_TextBox.AutoSize = True
        Me.Cap_Fault_Source_TextBox.Location = New System.Drawing.Point(330, 71)
        Me.Cap_Fault_Source_TextBox.Name = "Cap_Fault_Source_TextBox"
        Me.Cap_Fault_Source_TextBox.Size = New System.Drawing.Size(48, 15)
        Me.Cap_Fault_Source_TextBox.TabIndex = 6
        Me.Cap_Fault_Source_TextBox.Text = "Source"
        '
        'Fault_Source_TextBox
        '
        Me.Fault_Source_TextBox.Location = New System.Drawing.Point(440, 68)
        Me.Fault_Source_TextBox.Name = "Fault_Source_TextBox"
        Me.Fault_Source_TextBox.ReadOnly = True
        Me.Fault_Source_TextBox.Size = New System.Drawing.Size(180, 20)
        Me.Fault_Source_TextBox.TabIndex = 7
        '
        'Cap_Fault_Count_TextBox
        '
        Me.Cap_Fault_Count_TextBox.AutoSize = True
        Me.Cap_Fault_Count_TextBox.Location = New System.Drawing.Point(330, 99)
        Me.Cap_Fault_Count_TextBox.Name = "Cap_Fault_Count_TextBox"
        Me.Cap_Fault_Count_TextBox.Size = New System.Drawing.Size(41, 15)
        Me.Cap_Fault_Count_TextBox.TabIndex = 8
        Me.Cap_Fault_Count_TextBox.Text = "Count"
        '
        'Fault_Count_TextBox
        '
        Me.Fault_Count_TextBox.Location = New System.Drawing.Point(440, 96)
        Me.Fault_Count_TextBox.Name = "Fault_Count_TextBox"
        Me.Fault_Count_TextBox.ReadOnly = True
        Me.Fault_Count_TextBox.Size = New System.Drawing.Size(180, 20)
        Me.Fault_Count_TextBox.TabIndex = 9
        '
        'Cap_Fault_Hours_TextBox
        '
        Me.Cap_Fault_Hours_TextBox.AutoSize = True
        Me.Cap_Fault_Hours_TextBox.Location = New System.Drawing.Point(330, 127)
        Me.Cap_Fault_Hours_TextBox.Name = "Cap_Fault_Hours_TextBox"
        Me.Cap_Fault_Hours_TextBox.Size = New System.Drawing.Size(41, 15)
        Me.Cap_Fault_Hours_TextBox.TabIndex = 10
        Me.Cap_Fault_Hours_TextBox.Text = "Hours"
        '
        'Fault_Hours_TextBox
        '
        Me.Fault_Hours_TextBox.Location = New System.Drawing.Point(440, 124)
        Me.Fault_Hours_TextBox.Name = "Fault_Hours_TextBox"
        Me.Fault_Hours_TextBox.ReadOnly = True
        Me.Fault_Hours_TextBox.Size = New System.Drawing.Size(180, 20)
        Me.Fault_Hours_TextBox.TabIndex = 11
        '
        'Cap_Fault_Min_TextBox
        '
        Me.Cap_Fault_Min_TextBox.AutoSize = True
        Me.Cap_Fault_Min_TextBox.Location = New System.Drawing.Point(330, 155)
        Me.Cap_Fault_Min_TextBox.Name = "Cap_Fault_Min_TextBox"
        Me.Cap_Fault_Min_TextBox.Size = New System.Drawing.Size(55, 15)
        Me.Cap_Fault_Min_TextBox.TabIndex = 12
        Me.Cap_Fault_Min_TextBox.Text = "Minutes"
        '
        'Fault_Min_TextBox
        '
        Me.Fault_Min_TextBox.Location = New System.Drawing.Point(440, 152)
        Me.Fault_Min_TextBox.Name = "Fault_Min_TextBox"
        Me.Fault_Min_TextBox.ReadOnly = True
        Me.Fault_Min_TextBox.Size = New System.Drawing.Size(180, 20)
        Me.Fault_Min_TextBox.TabIndex = 13
        '
        'Cap_Fault_Engine_RPM_TextBox
        '
        Me.Cap_Fault_Engine_RPM_TextBox.AutoSize = True
        Me.Cap_Fault_Engine_RPM_TextBox.Location = New System.Drawing.Point(650, 15)
        Me.Cap_Fault_Engine_RPM_TextBox.Name = "Cap_Fault_Engine_RPM_TextBox"
        Me.Cap_Fault_Engine_RPM_TextBox.Size = New System.Drawing.Size(76, 15)
        Me.Cap_Fault_Engine_RPM_TextBox.TabIndex = 14
        Me.Cap_Fault_Engine_RPM_TextBox.Text = "Engine RPM"
        '
        'Fault_Engine_RPM_TextBox
        '
        Me.Fault_Engine_RPM_TextBox.Location = New System.Drawing.Point(770, 12)
        Me.Fault_Engine_RPM_TextBox.Name = "Fault_Engine_RPM_TextBox"
        Me.Fault_Engine_RPM_TextBox.ReadOnly = True
        Me.Fault_Engine_RPM_TextBox.Size = New System.Drawing.Size(190, 20)
        Me.Fault_Engine_RPM_TextBox.TabIndex = 15
        '
        'Cap_Fault_TPS_TextBox
        '
        Me.Cap_Fault_TPS_TextBox.AutoSize = True
        Me.Cap_Fault_TPS_TextBox.Location = New System.Drawing.Point(650, 43)
        Me.Cap_Fault_TPS_TextBox.Name = "Cap_Fault_TPS_TextBox"
        Me.Cap_Fault_TPS_TextBox.Size = New System.Drawing.Size(27, 15)
        Me.Cap_Fault_TPS_TextBox.TabIndex = 16
        Me.Cap_Fault_TPS_TextBox.Text = "TPS"
        '
        'Fault_TPS_TextBox
        '
        Me.Fault_TPS_TextBox.Location = New System.Drawing.Point(770, 40)
        Me.Fault_TPS_TextBox.Name = "Fault_TPS_TextBox"
        Me.Fault_TPS_TextBox.ReadOnly = True
        Me.Fault_TPS_TextBox.Size = New System.Drawing.Size(190, 20)
        Me.Fault_TPS_TextBox.TabIndex = 17
        '
        'Cap_Fault_Engine_Temp_TextBox
        '
        Me.Cap_Fault_Engine_Temp_TextBox.AutoSize = True
        Me.Cap_Fault_Engine_Temp_TextBox.Location = New System.Drawing.Point(650, 71)
        Me.Cap_Fault_Engine_Temp_TextBox.Name = "Cap_Fault_Engine_Temp_TextBox"
        Me.Cap_Fault_Engine_Temp_TextBox.Size = New System.Drawing.Size(83, 15)
        Me.Cap_Fault_Engine_Temp_TextBox.TabIndex = 18
        Me.Cap_Fault_Engine_Temp_TextBox.Text = "Engine Temp"
        '
        'Fault_Engine_Temp_TextBox
        '
        Me.Fault_Engine_Temp_TextBox.Location = New System.Drawing.Point(770, 68)
        Me.Fault_Engine_Temp_TextBox.Name = "Fault_Engine_Temp_TextBox"
        Me.Fault_Engine_Temp_TextBox.ReadOnly = True
        Me.Fault_Engine_Temp_TextBox.Size = New System.Drawing.Size(190, 20)
        Me.Fault_Engine_Temp_TextBox.TabIndex = 19
        '
        'Cap_Fault_Intake_Temp_TextBox
        '
        Me.Cap_Fault_Intake_Temp_TextBox.AutoSize = True
        Me.Cap_Fault_Intake_Temp_TextBox.Location = New System.Drawing.Point(650, 99)
        Me.Cap_Fault_Intake_Temp_TextBox.Name = "Cap_Fault_Intake_Temp_TextBox"
        Me.Cap_Fault_Intake_Temp_TextBox.Size = New System.Drawing.Size(83, 15)
        Me.Cap_Fault_Intake_Temp_TextBox.TabIndex = 20
        Me.Cap_Fault_Intake_Temp_TextBox.Text = "Intake Temp"
        '
        'Fault_Intake_Temp_TextBox
        '
        Me.Fault_Intake_Temp_TextBox.Location = New System.Drawing.Point(770, 96)
        Me.Fault_Intake_Temp_TextBox.Name = "Fault_Intake_Temp_TextBox"
        Me.Fault_Intake_Temp_TextBox.ReadOnly = True
        Me.Fault_Intake_Temp_TextBox.Size = New System.Drawing.Size(190, 20)
        Me.Fault_Intake_Temp_TextBox.TabIndex = 21
        '
        'Cap_Fault_Exhaust_Temp_TextBox
        '
        Me.Cap_Fault_Exhaust_Temp_TextBox.AutoSize = True
        Me.Cap_Fault_Exhaust_Temp_TextBox.Location = New System.Drawing.Point(650, 127)
        Me.Cap_Fault_Exhaust_Temp_TextBox.Name = "Cap_Fault_Exhaust_Temp_TextBox"
        Me.Cap_Fault_Exhaust_Temp_TextBox.Size = New System.Drawing.Size(90, 15)
        Me.Cap_Fault_Exhaust_Temp_TextBox.TabIndex = 22
        Me.Cap_Fault_Exhaust_Temp_TextBox.Text = "Exhaust Temp"
        '
        'Fault_Exhaust_Temp_TextBox
        '
        Me.Fault_Exhaust_Temp_TextBox.Location = New System.Drawing.Point(770, 124)
        Me.Fault_Exhaust_Temp_TextBox.Name = "Fault_Exhaust_Temp_TextBox"
        Me.Fault_Exhaust_Temp_TextBox.ReadOnly = True
        Me.Fault_Exhaust_Temp_TextBox.Size = New System.Drawing.Size(190, 20)
        Me.Fault_Exhaust_Temp_TextBox.TabIndex = 23
        '
        'Cap_Fault_Intake_Pressure_TextBox
        '
        Me.Cap_Fault_Intake_Pressure_TextBox.AutoSize = True
        Me.Cap_Fault_Intake_Pressure_TextBox.Location = New System.Drawing.Point(650, 155)
        Me.Cap_Fault_Intake_Pressure_TextBox.Name = "Cap_Fault_Intake_Pressure_TextBox"
        Me.Cap_Fault_Intake_Pressure_TextBox.Size = New System.Drawing.Size(111, 15)
        Me.Cap_Fault_Intake_Pressure_TextBox.TabIndex = 24
        Me.Cap_Fault_Intake_Pressure_TextBox.Text = "Intake Pressure"
        '
        'Fault_Intake_Pressure_TextBox
        '
        Me.Fault_Intake_Pressure_TextBox.Location = New System.Drawing.Point(770, 152)
        Me.Fault_Intake_Pressure_TextBox.Name = "Fault_Intake_Pressure_TextBox"
        Me.Fault_Intake_Pressure_TextBox.ReadOnly = True
        Me.Fault_Intake_Pressure_TextBox.Size = New System.Drawing.Size(190, 20)
        Me.Fault_Intake_Pressure_TextBox.TabIndex = 25
        '
        'Cap_Fault_Battery_Voltage_TextBox
        '
        Me.Cap_Fault_Battery_Voltage_TextBox.AutoSize = True
        Me.Cap_Fault_Battery_Voltage_TextBox.Location = New System.Drawing.Point(650, 183)
        Me.Cap_Fault_Battery_Voltage_TextBox.Name = "Cap_Fault_Battery_Voltage_TextBox"
        Me.Cap_Fault_Battery_Voltage_TextBox.Size = New System.Drawing.Size(111, 15)
        Me.Cap_Fault_Battery_Voltage_TextBox.TabIndex = 26
        Me.Cap_Fault_Battery_Voltage_TextBox.Text = "Battery Voltage"
        '
        'Fault_Battery_Voltage_TextBox
        '
        Me.Fault_Battery_Voltage_TextBox.Location = New System.Drawing.Point(770, 180)
        Me.Fault_Battery_Voltage_TextBox.Name = "Fault_Battery_Voltage_TextBox"
        Me.Fault_Battery_Voltage_TextBox.ReadOnly = True
        Me.Fault_Battery_Voltage_TextBox.Size = New System.Drawing.Size(190, 20)
        Me.Fault_Battery_Voltage_TextBox.TabIndex = 27
        '
        'Cap_Fault_Description_TextBox
        '
        Me.Cap_Fault_Description_TextBox.AutoSize = True
        Me.Cap_Fault_Description_TextBox.Location = New System.Drawing.Point(330, 223)
        Me.Cap_Fault_Description_TextBox.Name = "Cap_Fault_Description_TextBox"
        Me.Cap_Fault_Description_TextBox.Size = New System.Drawing.Size(83, 15)
        Me.Cap_Fault_Description_TextBox.TabIndex = 28
        Me.Cap_Fault_Description_TextBox.Text = "Description"
        '
        'Fault_Description_TextBox
        '
        Me.Fault_Description_TextBox.Location = New System.Drawing.Point(330, 242)
        Me.Fault_Description_TextBox.Multiline = True
        Me.Fault_Description_TextBox.Name = "Fault_Description_TextBox"
        Me.Fault_Description_TextBox.ReadOnly = True
        Me.Fault_Description_TextBox.Size = New System.Drawing.Size(630, 80)
        Me.Fault_Description_TextBox.TabIndex = 29
        '
        'Cap_Fault_Solution_TextBox
        '
        Me.Cap_Fault_Solution_TextBox.AutoSize = True
        Me.Cap_Fault_Solution_TextBox.Location = New System.Drawing.Point(330, 335)
        Me.Cap_Fault_Solution_TextBox.Name = "Cap_Fault_Solution_TextBox"
        Me.Cap_Fault_Solution_TextBox.Size = New System.Drawing.Size(62, 15)
        Me.Cap_Fault_Solution_TextBox.TabIndex = 30
        Me.Cap_Fault_Solution_TextBox.Text = "Solution"
        '
        'Fault_Solution_TextBox
        '
        Me.Fault_Solution_TextBox.Location = New System.Drawing.Point(330, 354)
        Me.Fault_Solution_TextBox.Multiline = True
        Me.Fault_Solution_TextBox.Name = "Fault_Solution_TextBox"
        Me.Fault_Solution_TextBox.ReadOnly = True
        Me.Fault_Solution_TextBox.Size = New System.Drawing.Size(630, 110)
        Me.Fault_Solution_TextBox.TabIndex = 31
        '
        'DI_Fault_DataGridView
        '
        Me.DI_Fault_DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DI_Fault_DataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_DI_Fault_Code, Me.Col_DI_Fault_Status, Me.Col_DI_Fault_Count, Me.Col_DI_Fault_Hours, Me.Col_DI_Fault_Min, Me.Col_DI_Fault_EngineTemp, Me.Col_DI_Fault_Description})
        Me.DI_Fault_DataGridView.AllowUserToAddRows = False
        Me.DI_Fault_DataGridView.AllowUserToDeleteRows = False
        Me.DI_Fault_DataGridView.Location = New System.Drawing.Point(12, 12)
        Me.DI_Fault_DataGridView.Name = "DI_Fault_DataGridView"
        Me.DI_Fault_DataGridView.ReadOnly = True
        Me.DI_Fault_DataGridView.RowHeadersVisible = False
        Me.DI_Fault_DataGridView.Size = New System.Drawing.Size(960, 570)
        Me.DI_Fault_DataGridView.TabIndex = 0
        '
        'Col_DI_Fault_Code
        '
        Me.Col_DI_Fault_Code.HeaderText = "Code"
        Me.Col_DI_Fault_Code.Name = "Col_DI_Fault_Code"
        Me.Col_DI_Fault_Code.Width = 70
        '
        'Col_DI_Fault_Status
        '
        Me.Col_DI_Fault_Status.HeaderText = "Status"
        Me.Col_DI_Fault_Status.Name = "Col_DI_Fault_Status"
        Me.Col_DI_Fault_Status.Width = 80
        '
        'Col_DI_Fault_Count
        '
        Me.Col_DI_Fault_Count.HeaderText = "Count"
        Me.Col_DI_Fault_Count.Name = "Col_DI_Fault_Count"
        Me.Col_DI_Fault_Count.Width = 60
        '
        'Col_DI_Fault_Hours
        '
        Me.Col_DI_Fault_Hours.HeaderText = "Hours"
        Me.Col_DI_Fault_Hours.Name = "Col_DI_Fault_Hours"
        Me.Col_DI_Fault_Hours.Width = 60
        '
        'Col_DI_Fault_Min
        '
        Me.Col_DI_Fault_Min.HeaderText = "Min"
        Me.Col_DI_Fault_Min.Name = "Col_DI_Fault_Min"
        Me.Col_DI_Fault_Min.Width = 60
        '
        'Col_DI_Fault_EngineTemp
        '
        Me.Col_DI_Fault_EngineTemp.HeaderText = "Engine Temp"
        Me.Col_DI_Fault_EngineTemp.Name = "Col_DI_Fault_EngineTemp"
        Me.Col_DI_Fault_EngineTemp.Width = 90
        '
        'Col_DI_Fault_Description
        '
        Me.Col_DI_Fault_Description.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Col_DI_Fault_Description.HeaderText = "Description"
        Me.Col_DI_Fault_Description.Name = "Col_DI_Fault_Description"
        '
        'DataGridView_RFI_Faults
        '
        Me.DataGridView_RFI_Faults.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_RFI_Faults.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_RFI_Faults_Code, Me.Col_RFI_Faults_Status, Me.Col_RFI_Faults_Description})
        Me.DataGridView_RFI_Faults.AllowUserToAddRows = False
        Me.DataGridView_RFI_Faults.AllowUserToDeleteRows = False
        Me.DataGridView_RFI_Faults.Location = New System.Drawing.Point(12, 12)
        Me.DataGridView_RFI_Faults.Name = "DataGridView_RFI_Faults"
        Me.DataGridView_RFI_Faults.ReadOnly = True
        Me.DataGridView_RFI_Faults.RowHeadersVisible = False
        Me.DataGridView_RFI_Faults.Size = New System.Drawing.Size(960, 570)
        Me.DataGridView_RFI_Faults.TabIndex = 0
        '
        'Col_RFI_Faults_Code
        '
        Me.Col_RFI_Faults_Code.HeaderText = "Code"
        Me.Col_RFI_Faults_Code.Name = "Col_RFI_Faults_Code"
        Me.Col_RFI_Faults_Code.Width = 140
        '
        'Col_RFI_Faults_Status
        '
        Me.Col_RFI_Faults_Status.HeaderText = "Status"
        Me.Col_RFI_Faults_Status.Name = "Col_RFI_Faults_Status"
        Me.Col_RFI_Faults_Status.Width = 90
        '
        'Col_RFI_Faults_Description
        '
        Me.Col_RFI_Faults_Description.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Col_RFI_Faults_Description.HeaderText = "Description"
        Me.Col_RFI_Faults_Description.Name = "Col_RFI_Faults_Description"
        '
        'DataGridView_History
        '
        Me.DataGridView_History.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_History.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_History_T, Me.Col_History_RPM, Me.Col_History_TPS, Me.Col_History_EngineTemp, Me.Col_History_IntakePressure, Me.Col_History_Throttle, Me.Col_History_Torque})
        Me.DataGridView_History.AllowUserToAddRows = False
        Me.DataGridView_History.AllowUserToDeleteRows = False
        Me.DataGridView_History.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView_History.Location = New System.Drawing.Point(12, 12)
        Me.DataGridView_History.Name = "DataGridView_History"
        Me.DataGridView_History.ReadOnly = True
        Me.DataGridView_History.RowHeadersVisible = False
        Me.DataGridView_History.Size = New System.Drawing.Size(960, 540)
        Me.DataGridView_History.TabIndex = 0
        '
        'Col_History_T
        '
        Me.Col_History_T.HeaderText = "T"
        Me.Col_History_T.Name = "Col_History_T"
        '
        'Col_History_RPM
        '
        Me.Col_History_RPM.HeaderText = "RPM"
        Me.Col_History_RPM.Name = "Col_History_RPM"
        '
        'Col_History_TPS
        '
        Me.Col_History_TPS.HeaderText = "TPS"
        Me.Col_History_TPS.Name = "Col_History_TPS"
        '
        'Col_History_EngineTemp
        '
        Me.Col_History_EngineTemp.HeaderText = "Engine Temp"
        Me.Col_History_EngineTemp.Name = "Col_History_EngineTemp"
        '
        'Col_History_IntakePressure
        '
        Me.Col_History_IntakePressure.HeaderText = "Intake Pressure"
        Me.Col_History_IntakePressure.Name = "Col_History_IntakePressure"
        '
        'Col_History_Throttle
        '
        Me.Col_History_Throttle.HeaderText = "Throttle Accelerator"
        Me.Col_History_Throttle.Name = "Col_History_Throttle"
        '
        'Col_History_Torque
        '
        Me.Col_History_Torque.HeaderText = "Present Torque"
        Me.Col_History_Torque.Name = "Col_History_Torque"
        '
        'Label_RFI_TPS
        '
        Me.Label_RFI_TPS.Location = New System.Drawing.Point(12, 562)
        Me.Label_RFI_TPS.Name = "Label_RFI_TPS"
        Me.Label_RFI_TPS.Size = New System.Drawing.Size(300, 20)
        Me.Label_RFI_TPS.TabIndex = 1
        Me.Label_RFI_TPS.Text = "Throttle Opening:"
        '
        'DataGridView_MinMax
        '
        Me.DataGridView_MinMax.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_MinMax.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_MinMax_Item, Me.Col_MinMax_Min, Me.Col_MinMax_Max})
        Me.DataGridView_MinMax.AllowUserToAddRows = False
        Me.DataGridView_MinMax.AllowUserToDeleteRows = False
        Me.DataGridView_MinMax.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView_MinMax.Location = New System.Drawing.Point(12, 12)
        Me.DataGridView_MinMax.Name = "DataGridView_MinMax"
        Me.DataGridView_MinMax.ReadOnly = True
        Me.DataGridView_MinMax.RowHeadersVisible = False
        Me.DataGridView_MinMax.Size = New System.Drawing.Size(600, 300)
        Me.DataGridView_MinMax.TabIndex = 0
        '
        'Col_MinMax_Item
        '
        Me.Col_MinMax_Item.HeaderText = "Item"
        Me.Col_MinMax_Item.Name = "Col_MinMax_Item"
        '
        'Col_MinMax_Min
        '
        Me.Col_MinMax_Min.HeaderText = "Min"
        Me.Col_MinMax_Min.Name = "Col_MinMax_Min"
        '
        'Col_MinMax_Max
        '
        Me.Col_MinMax_Max.HeaderText = "Max"
        Me.Col_MinMax_Max.Name = "Col_MinMax_Max"
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_Grid1_Byte, Me.Col_Grid1_Value})
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Location = New System.Drawing.Point(12, 12)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New System.Drawing.Size(300, 570)
        Me.DataGridView1.TabIndex = 0
        '
        'Col_Grid1_Byte
        '
        Me.Col_Grid1_Byte.HeaderText = "Byte"
        Me.Col_Grid1_Byte.Name = "Col_Grid1_Byte"
        Me.Col_Grid1_Byte.Width = 80
        '
        'Col_Grid1_Value
        '
        Me.Col_Grid1_Value.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Col_Grid1_Value.HeaderText = "Value"
        Me.Col_Grid1_Value.Name = "Col_Grid1_Value"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(330, 12)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox3.Size = New System.Drawing.Size(640, 570)
        Me.TextBox3.TabIndex = 1
        Me.TextBox3.Visible = False
        '
        'Cap_ListBox1
        '
        Me.Cap_ListBox1.AutoSize = True
        Me.Cap_ListBox1.Location = New System.Drawing.Point(12, 15)
        Me.Cap_ListBox1.Name = "Cap_ListBox1"
        Me.Cap_ListBox1.Size = New System.Drawing.Size(258, 15)
        Me.Cap_ListBox1.TabIndex = 0
        Me.Cap_ListBox1.Text = "VINs already used with this hardware"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(12, 40)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(300, 540)
        Me.ListBox1.TabIndex = 1
        '
        'Chart_Runtime
        '
        Me.Chart_Runtime.Location = New System.Drawing.Point(12, 12)
        Me.Chart_Runtime.Name = "Chart_Runtime"
        Me.Chart_Runtime.Size = New System.Drawing.Size(960, 570)
        Me.Chart_Runtime.TabIndex = 0
        '
        'Chart_RPMProfile
        '
        Me.Chart_RPMProfile.Location = New System.Drawing.Point(12, 12)
        Me.Chart_RPMProfile.Name = "Chart_RPMProfile"
        Me.Chart_RPMProfile.Size = New System.Drawing.Size(960, 570)
        Me.Chart_RPMProfile.TabIndex = 0
        '
        'Button_CAN_Buzzer
        '
        Me.Button_CAN_Buzzer.Location = New System.Drawing.Point(24, 24)
        Me.Button_CAN_Buzzer.Name = "Button_CAN_Buzzer"
        Me.Button_CAN_Buzzer.Size = New System.Drawing.Size(180, 30)
        Me.Button_CAN_Buzzer.TabIndex = 0
        Me.Button_CAN_Buzzer.Text = "Buzzer"
        '
        'Button_CAN_Fuel_Injector_1
        '
        Me.Button_CAN_Fuel_Injector_1.Location = New System.Drawing.Point(24, 64)
        Me.Button_CAN_Fuel_Injector_1.Name = "Button_CAN_Fuel_Injector_1"
        Me.Button_CAN_Fuel_Injector_1.Size = New System.Drawing.Size(180, 30)
        Me.Button_CAN_Fuel_Injector_1.TabIndex = 1
        Me.Button_CAN_Fuel_Injector_1.Text = "Fuel Injector 1"
        '
        'Button_CAN_Fuel_Injector_2
        '
        Me.Button_CAN_Fuel_Injector_2.Location = New System.Drawing.Point(24, 104)
        Me.Button_CAN_Fuel_Injector_2.Name = "Button_CAN_Fuel_Injector_2"
        Me.Button_CAN_Fuel_Injector_2.Size = New System.Drawing.Size(180, 30)
        Me.Button_CAN_Fuel_Injector_2.TabIndex = 2
        Me.Button_CAN_Fuel_Injector_2.Text = "Fuel Injector 2"
        '
        'Button_CAN_Fuel_Injector_3
        '
        Me.Button_CAN_Fuel_Injector_3.Location = New System.Drawing.Point(24, 144)
        Me.Button_CAN_Fuel_Injector_3.Name = "Button_CAN_Fuel_Injector_3"
        Me.Button_CAN_Fuel_Injector_3.Size = New System.Drawing.Size(180, 30)
        Me.Button_CAN_Fuel_Injector_3.TabIndex = 3
        Me.Button_CAN_Fuel_Injector_3.Text = "Fuel Injector 3"
        '
        'Button_CAN_Fuel_Pump
        '
        Me.Button_CAN_Fuel_Pump.Location = New System.Drawing.Point(24, 184)
        Me.Button_CAN_Fuel_Pump.Name = "Button_CAN_Fuel_Pump"
        Me.Button_CAN_Fuel_Pump.Size = New System.Drawing.Size(180, 30)
        Me.Button_CAN_Fuel_Pump.TabIndex = 4
        Me.Button_CAN_Fuel_Pump.Text = "Fuel Pump"
        '
        'Button_CAN_Fuel_Pressure_Relief
        '
        Me.Button_CAN_Fuel_Pressure_Relief.Location = New System.Drawing.Point(24, 224)
        Me.Button_CAN_Fuel_Pressure_Relief.Name = "Button_CAN_Fuel_Pressure_Relief"
        Me.Button_CAN_Fuel_Pressure_Relief.Size = New System.Drawing.Size(180, 30)
        Me.Button_CAN_Fuel_Pressure_Relief.TabIndex = 5
        Me.Button_CAN_Fuel_Pressure_Relief.Text = "Fuel Pressure Relief"
        '
        'Button_CAN_BlowByValve
        '
        Me.Button_CAN_BlowByValve.Location = New System.Drawing.Point(24, 264)
        Me.Button_CAN_BlowByValve.Name = "Button_CAN_BlowByValve"
        Me.Button_CAN_BlowByValve.Size = New System.Drawing.Size(180, 30)
        Me.Button_CAN_BlowByValve.TabIndex = 6
        Me.Button_CAN_BlowByValve.Text = "Blow By Valve"
        '
        'Button_CAN_RaveValve
        '
        Me.Button_CAN_RaveValve.Location = New System.Drawing.Point(24, 304)
        Me.Button_CAN_RaveValve.Name = "Button_CAN_RaveValve"
        Me.Button_CAN_RaveValve.Size = New System.Drawing.Size(180, 30)
        Me.Button_CAN_RaveValve.TabIndex = 7
        Me.Button_CAN_RaveValve.Text = "RAVE Valve"
        '
        'Button_CAN_Cluster_Buzzer
        '
        Me.Button_CAN_Cluster_Buzzer.Location = New System.Drawing.Point(214, 24)
        Me.Button_CAN_Cluster_Buzzer.Name = "Button_CAN_Cluster_Buzzer"
        Me.Button_CAN_Cluster_Buzzer.Size = New System.Drawing.Size(180, 30)
        Me.Button_CAN_Cluster_Buzzer.TabIndex = 8
        Me.Button_CAN_Cluster_Buzzer.Text = "Cluster Buzzer"
        '
        'Button_CAN_Coil1
        '
        Me.Button_CAN_Coil1.Location = New System.Drawing.Point(214, 64)
        Me.Button_CAN_Coil1.Name = "Button_CAN_Coil1"
        Me.Button_CAN_Coil1.Size = New System.Drawing.Size(180, 30)
        Me.Button_CAN_Coil1.TabIndex = 9
        Me.Button_CAN_Coil1.Text = "Coil 1"
        '
        'Button_CAN_Coil2
        '
        Me.Button_CAN_Coil2.Location = New System.Drawing.Point(214, 104)
        Me.Button_CAN_Coil2.Name = "Button_CAN_Coil2"
        Me.Button_CAN_Coil2.Size = New System.Drawing.Size(180, 30)
        Me.Button_CAN_Coil2.TabIndex = 10
        Me.Button_CAN_Coil2.Text = "Coil 2"
        '
        'Button_CAN_Coil3
        '
        Me.Button_CAN_Coil3.Location = New System.Drawing.Point(214, 144)
        Me.Button_CAN_Coil3.Name = "Button_CAN_Coil3"
        Me.Button_CAN_Coil3.Size = New System.Drawing.Size(180, 30)
        Me.Button_CAN_Coil3.TabIndex = 11
        Me.Button_CAN_Coil3.Text = "Coil 3"
        '
        'Button_CAN_Relay2
        '
        Me.Button_CAN_Relay2.Location = New System.Drawing.Point(214, 184)
        Me.Button_CAN_Relay2.Name = "Button_CAN_Relay2"
        Me.Button_CAN_Relay2.Size = New System.Drawing.Size(180, 30)
        Me.Button_CAN_Relay2.TabIndex = 12
        Me.Button_CAN_Relay2.Text = "Relay 2"
        '
        'Button_CAN_Relay3
        '
        Me.Button_CAN_Relay3.Location = New System.Drawing.Point(214, 224)
        Me.Button_CAN_Relay3.Name = "Button_CAN_Relay3"
        Me.Button_CAN_Relay3.Size = New System.Drawing.Size(180, 30)
        Me.Button_CAN_Relay3.TabIndex = 13
        Me.Button_CAN_Relay3.Text = "Relay 3"
        '
        'Button_CAN_Cooling_Fan
        '
        Me.Button_CAN_Cooling_Fan.Location = New System.Drawing.Point(214, 264)
        Me.Button_CAN_Cooling_Fan.Name = "Button_CAN_Cooling_Fan"
        Me.Button_CAN_Cooling_Fan.Size = New System.Drawing.Size(180, 30)
        Me.Button_CAN_Cooling_Fan.TabIndex = 14
        Me.Button_CAN_Cooling_Fan.Text = "Cooling Fan"
        '
        'GroupBox_Activate_Disable
        '
        Me.GroupBox_Activate_Disable.Controls.Add(Me.Button_CAN_Disable_Coil1)
        Me.GroupBox_Activate_Disable.Controls.Add(Me.Button_CAN_Disable_Coil2)
        Me.GroupBox_Activate_Disable.Controls.Add(Me.Button_CAN_Disable_Coil3)
        Me.GroupBox_Activate_Disable.Location = New System.Drawing.Point(420, 16)
        Me.GroupBox_Activate_Disable.Name = "GroupBox_Activate_Disable"
        Me.GroupBox_Activate_Disable.Size = New System.Drawing.Size(220, 170)
        Me.GroupBox_Activate_Disable.TabIndex = 15
        Me.GroupBox_Activate_Disable.Text = "Cylinder Shut-Down"
        '
        'Button_CAN_Disable_Coil1
        '
        Me.Button_CAN_Disable_Coil1.Location = New System.Drawing.Point(20, 30)
        Me.Button_CAN_Disable_Coil1.Name = "Button_CAN_Disable_Coil1"
        Me.Button_CAN_Disable_Coil1.Size = New System.Drawing.Size(180, 30)
        Me.Button_CAN_Disable_Coil1.TabIndex = 0
        Me.Button_CAN_Disable_Coil1.Text = "Disable Coil 1"
        '
        'Button_CAN_Disable_Coil2
        '
        Me.Button_CAN_Disable_Coil2.Location = New System.Drawing.Point(20, 72)
        Me.Button_CAN_Disable_Coil2.Name = "Button_CAN_Disable_Coil2"
        Me.Button_CAN_Disable_Coil2.Size = New System.Drawing.Size(180, 30)
        Me.Button_CAN_Disable_Coil2.TabIndex = 1
        Me.Button_CAN_Disable_Coil2.Text = "Disable Coil 2"
        '
        'Button_CAN_Disable_Coil3
        '
        Me.Button_CAN_Disable_Coil3.Location = New System.Drawing.Point(20, 114)
        Me.Button_CAN_Disable_Coil3.Name = "Button_CAN_Disable_Coil3"
        Me.Button_CAN_Disable_Coil3.Size = New System.Drawing.Size(180, 30)
        Me.Button_CAN_Disable_Coil3.TabIndex = 2
        Me.Button_CAN_Disable_Coil3.Text = "Disable Coil 3"
        '
        'Btn_PTO_Spark
        '
        Me.Btn_PTO_Spark.Location = New System.Drawing.Point(680, 24)
        Me.Btn_PTO_Spark.Name = "Btn_PTO_Spark"
        Me.Btn_PTO_Spark.Size = New System.Drawing.Size(180, 30)
        Me.Btn_PTO_Spark.TabIndex = 16
        Me.Btn_PTO_Spark.Text = "PTO Spark"
        '
        'Btn_MAG_Spark
        '
        Me.Btn_MAG_Spark.Location = New System.Drawing.Point(680, 64)
        Me.Btn_MAG_Spark.Name = "Btn_MAG_Spark"
        Me.Btn_MAG_Spark.Size = New System.Drawing.Size(180, 30)
        Me.Btn_MAG_Spark.TabIndex = 17
        Me.Btn_MAG_Spark.Text = "MAG Spark"
        '
        'Btn_PTO_Injector
        '
        Me.Btn_PTO_Injector.Location = New System.Drawing.Point(680, 104)
        Me.Btn_PTO_Injector.Name = "Btn_PTO_Injector"
        Me.Btn_PTO_Injector.Size = New System.Drawing.Size(180, 30)
        Me.Btn_PTO_Injector.TabIndex = 18
        Me.Btn_PTO_Injector.Text = "PTO Injector"
        '
        'Btn_MAG_Injector
        '
        Me.Btn_MAG_Injector.Location = New System.Drawing.Point(680, 144)
        Me.Btn_MAG_Injector.Name = "Btn_MAG_Injector"
        Me.Btn_MAG_Injector.Size = New System.Drawing.Size(180, 30)
        Me.Btn_MAG_Injector.TabIndex = 19
        Me.Btn_MAG_Injector.Text = "MAG Injector"
        '
        'Btn_RAVE_Soleniod
        '
        Me.Btn_RAVE_Soleniod.Location = New System.Drawing.Point(680, 184)
        Me.Btn_RAVE_Soleniod.Name = "Btn_RAVE_Soleniod"
        Me.Btn_RAVE_Soleniod.Size = New System.Drawing.Size(180, 30)
        Me.Btn_RAVE_Soleniod.TabIndex = 20
        Me.Btn_RAVE_Soleniod.Text = "RAVE Solenoid"
        '
        'Btn_Battery_Relay
        '
        Me.Btn_Battery_Relay.Location = New System.Drawing.Point(680, 224)
        Me.Btn_Battery_Relay.Name = "Btn_Battery_Relay"
        Me.Btn_Battery_Relay.Size = New System.Drawing.Size(180, 30)
        Me.Btn_Battery_Relay.TabIndex = 21
        Me.Btn_Battery_Relay.Text = "Battery Relay"
        '
        'Btn_Fuel_Pump_Enable
        '
        Me.Btn_Fuel_Pump_Enable.Location = New System.Drawing.Point(680, 264)
        Me.Btn_Fuel_Pump_Enable.Name = "Btn_Fuel_Pump_Enable"
        Me.Btn_Fuel_Pump_Enable.Size = New System.Drawing.Size(180, 30)
        Me.Btn_Fuel_Pump_Enable.TabIndex = 22
        Me.Btn_Fuel_Pump_Enable.Text = "Fuel Pump Enable"
        '
        'Btn_Fuel_Pump_Disable
        '
        Me.Btn_Fuel_Pump_Disable.Location = New System.Drawing.Point(680, 304)
        Me.Btn_Fuel_Pump_Disable.Name = "Btn_Fuel_Pump_Disable"
        Me.Btn_Fuel_Pump_Disable.Size = New System.Drawing.Size(180, 30)
        Me.Btn_Fuel_Pump_Disable.TabIndex = 23
        Me.Btn_Fuel_Pump_Disable.Text = "Fuel Pump Disable"
        '
        'Btn_Accessory_Relay
        '
        Me.Btn_Accessory_Relay.Location = New System.Drawing.Point(680, 344)
        Me.Btn_Accessory_Relay.Name = "Btn_Accessory_Relay"
        Me.Btn_Accessory_Relay.Size = New System.Drawing.Size(180, 30)
        Me.Btn_Accessory_Relay.TabIndex = 24
        Me.Btn_Accessory_Relay.Text = "Accessory Relay"
        '
        'Cap_TextBox_iBR_Position
        '
        Me.Cap_TextBox_iBR_Position.AutoSize = True
        Me.Cap_TextBox_iBR_Position.Location = New System.Drawing.Point(24, 27)
        Me.Cap_TextBox_iBR_Position.Name = "Cap_TextBox_iBR_Position"
        Me.Cap_TextBox_iBR_Position.Size = New System.Drawing.Size(90, 15)
        Me.Cap_TextBox_iBR_Position.TabIndex = 0
        Me.Cap_TextBox_iBR_Position.Text = "iBR Position"
        '
        'TextBox_iBR_Position
        '
        Me.TextBox_iBR_Position.Location = New System.Drawing.Point(134, 24)
        Me.TextBox_iBR_Position.Name = "TextBox_iBR_Position"
        Me.TextBox_iBR_Position.ReadOnly = True
        Me.TextBox_iBR_Position.Size = New System.Drawing.Size(120, 20)
        Me.TextBox_iBR_Position.TabIndex = 1
        '
        'Button_Monitor_iBR
        '
        Me.Button_Monitor_iBR.Location = New System.Drawing.Point(270, 20)
        Me.Button_Monitor_iBR.Name = "Button_Monitor_iBR"
        Me.Button_Monitor_iBR.Size = New System.Drawing.Size(130, 28)
        Me.Button_Monitor_iBR.TabIndex = 2
        Me.Button_Monitor_iBR.Text = "Start Monitor"
        '
        'Button_iBR_Up
        '
        Me.Button_iBR_Up.Location = New System.Drawing.Point(24, 70)
        Me.Button_iBR_Up.Name = "Button_iBR_Up"
        Me.Button_iBR_Up.Size = New System.Drawing.Size(130, 30)
        Me.Button_iBR_Up.TabIndex = 3
        Me.Button_iBR_Up.Text = "iBR Up"
        '
        'Button_iBR_Down
        '
        Me.Button_iBR_Down.Location = New System.Drawing.Point(164, 70)
        Me.Button_iBR_Down.Name = "Button_iBR_Down"
        Me.Button_iBR_Down.Size = New System.Drawing.Size(130, 30)
        Me.Button_iBR_Down.TabIndex = 4
        Me.Button_iBR_Down.Text = "iBR Down"
        '
        'Button_iBR_Lock
        '
        Me.Button_iBR_Lock.Location = New System.Drawing.Point(304, 70)
        Me.Button_iBR_Lock.Name = "Button_iBR_Lock"
        Me.Button_iBR_Lock.Size = New System.Drawing.Size(130, 30)
        Me.Button_iBR_Lock.TabIndex = 5
        Me.Button_iBR_Lock.Text = "iBR Lock"
        '
        'Button_iBR_Unlock
        '
        Me.Button_iBR_Unlock.Location = New System.Drawing.Point(444, 70)
        Me.Button_iBR_Unlock.Name = "Button_iBR_Unlock"
        Me.Button_iBR_Unlock.Size = New System.Drawing.Size(130, 30)
        Me.Button_iBR_Unlock.TabIndex = 6
        Me.Button_iBR_Unlock.Text = "iBR Unlock"
        '
        'Cap_TextBox_iS_Position
        '
        Me.Cap_TextBox_iS_Position.AutoSize = True
        Me.Cap_TextBox_iS_Position.Location = New System.Drawing.Point(24, 27)
        Me.Cap_TextBox_iS_Position.Name = "Cap_TextBox_iS_Position"
        Me.Cap_TextBox_iS_Position.Size = New System.Drawing.Size(83, 15)
        Me.Cap_TextBox_iS_Position.TabIndex = 0
        Me.Cap_TextBox_iS_Position.Text = "iS Position"
        '
        'TextBox_iS_Position
        '
        Me.TextBox_iS_Position.Location = New System.Drawing.Point(134, 24)
        Me.TextBox_iS_Position.Name = "TextBox_iS_Position"
        Me.TextBox_iS_Position.ReadOnly = True
        Me.TextBox_iS_Position.Size = New System.Drawing.Size(120, 20)
        Me.TextBox_iS_Position.TabIndex = 1
        '
        'Button_Monitor_iS
        '
        Me.Button_Monitor_iS.Location = New System.Drawing.Point(270, 20)
        Me.Button_Monitor_iS.Name = "Button_Monitor_iS"
        Me.Button_Monitor_iS.Size = New System.Drawing.Size(130, 28)
        Me.Button_Monitor_iS.TabIndex = 2
        Me.Button_Monitor_iS.Text = "Start Monitor"
        '
        'Button_iS_Up
        '
        Me.Button_iS_Up.Location = New System.Drawing.Point(24, 70)
        Me.Button_iS_Up.Name = "Button_iS_Up"
        Me.Button_iS_Up.Size = New System.Drawing.Size(130, 30)
        Me.Button_iS_Up.TabIndex = 3
        Me.Button_iS_Up.Text = "iS Up"
        '
        'Button_iS_Down
        '
        Me.Button_iS_Down.Location = New System.Drawing.Point(164, 70)
        Me.Button_iS_Down.Name = "Button_iS_Down"
        Me.Button_iS_Down.Size = New System.Drawing.Size(130, 30)
        Me.Button_iS_Down.TabIndex = 4
        Me.Button_iS_Down.Text = "iS Down"
        '
        'Button_iS_Lock
        '
        Me.Button_iS_Lock.Location = New System.Drawing.Point(304, 70)
        Me.Button_iS_Lock.Name = "Button_iS_Lock"
        Me.Button_iS_Lock.Size = New System.Drawing.Size(130, 30)
        Me.Button_iS_Lock.TabIndex = 5
        Me.Button_iS_Lock.Text = "iS Lock"
        '
        'Button_iS_Unlock
        '
        Me.Button_iS_Unlock.Location = New System.Drawing.Point(444, 70)
        Me.Button_iS_Unlock.Name = "Button_iS_Unlock"
        Me.Button_iS_Unlock.Size = New System.Drawing.Size(130, 30)
        Me.Button_iS_Unlock.TabIndex = 6
        Me.Button_iS_Unlock.Text = "iS Unlock"
        '
        'Btn_Activate_Fuel_Injector_1
        '
        Me.Btn_Activate_Fuel_Injector_1.Location = New System.Drawing.Point(24, 24)
        Me.Btn_Activate_Fuel_Injector_1.Name = "Btn_Activate_Fuel_Injector_1"
        Me.Btn_Activate_Fuel_Injector_1.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Activate_Fuel_Injector_1.TabIndex = 0
        Me.Btn_Activate_Fuel_Injector_1.Text = "Fuel Injector 1"
        '
        'Btn_Activate_Fuel_Injector_2
        '
        Me.Btn_Activate_Fuel_Injector_2.Location = New System.Drawing.Point(24, 64)
        Me.Btn_Activate_Fuel_Injector_2.Name = "Btn_Activate_Fuel_Injector_2"
        Me.Btn_Activate_Fuel_Injector_2.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Activate_Fuel_Injector_2.TabIndex = 1
        Me.Btn_Activate_Fuel_Injector_2.Text = "Fuel Injector 2"
        '
        'Btn_Activate_Fuel_Injector_3
        '
        Me.Btn_Activate_Fuel_Injector_3.Location = New System.Drawing.Point(24, 104)
        Me.Btn_Activate_Fuel_Injector_3.Name = "Btn_Activate_Fuel_Injector_3"
        Me.Btn_Activate_Fuel_Injector_3.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Activate_Fuel_Injector_3.TabIndex = 2
        Me.Btn_Activate_Fuel_Injector_3.Text = "Fuel Injector 3"
        '
        'Btn_Activate_Fuel_Injector_4
        '
        Me.Btn_Activate_Fuel_Injector_4.Location = New System.Drawing.Point(24, 144)
        Me.Btn_Activate_Fuel_Injector_4.Name = "Btn_Activate_Fuel_Injector_4"
        Me.Btn_Activate_Fuel_Injector_4.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Activate_Fuel_Injector_4.TabIndex = 3
        Me.Btn_Activate_Fuel_Injector_4.Text = "Fuel Injector 4"
        '
        'Btn_Activate_Fuel_Injector_5
        '
        Me.Btn_Activate_Fuel_Injector_5.Location = New System.Drawing.Point(24, 184)
        Me.Btn_Activate_Fuel_Injector_5.Name = "Btn_Activate_Fuel_Injector_5"
        Me.Btn_Activate_Fuel_Injector_5.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Activate_Fuel_Injector_5.TabIndex = 4
        Me.Btn_Activate_Fuel_Injector_5.Text = "Fuel Injector 5"
        '
        'Btn_Activate_Fuel_Injector_6
        '
        Me.Btn_Activate_Fuel_Injector_6.Location = New System.Drawing.Point(24, 224)
        Me.Btn_Activate_Fuel_Injector_6.Name = "Btn_Activate_Fuel_Injector_6"
        Me.Btn_Activate_Fuel_Injector_6.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Activate_Fuel_Injector_6.TabIndex = 5
        Me.Btn_Activate_Fuel_Injector_6.Text = "Fuel Injector 6"
        '
        'Btn_Activate_Fuel_Injector_1_and_4
        '
        Me.Btn_Activate_Fuel_Injector_1_and_4.Location = New System.Drawing.Point(24, 264)
        Me.Btn_Activate_Fuel_Injector_1_and_4.Name = "Btn_Activate_Fuel_Injector_1_and_4"
        Me.Btn_Activate_Fuel_Injector_1_and_4.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Activate_Fuel_Injector_1_and_4.TabIndex = 6
        Me.Btn_Activate_Fuel_Injector_1_and_4.Text = "Fuel Injector 1 && 4"
        '
        'Btn_Activate_Fuel_Injector_2_and_3
        '
        Me.Btn_Activate_Fuel_Injector_2_and_3.Location = New System.Drawing.Point(24, 304)
        Me.Btn_Activate_Fuel_Injector_2_and_3.Name = "Btn_Activate_Fuel_Injector_2_and_3"
        Me.Btn_Activate_Fuel_Injector_2_and_3.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Activate_Fuel_Injector_2_and_3.TabIndex = 7
        Me.Btn_Activate_Fuel_Injector_2_and_3.Text = "Fuel Injector 2 && 3"
        '
        'Btn_Activate_Fuel_Injector_2_and_5
        '
        Me.Btn_Activate_Fuel_Injector_2_and_5.Location = New System.Drawing.Point(24, 344)
        Me.Btn_Activate_Fuel_Injector_2_and_5.Name = "Btn_Activate_Fuel_Injector_2_and_5"
        Me.Btn_Activate_Fuel_Injector_2_and_5.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Activate_Fuel_Injector_2_and_5.TabIndex = 8
        Me.Btn_Activate_Fuel_Injector_2_and_5.Text = "Fuel Injector 2 && 5"
        '
        'Btn_Activate_Fuel_Injector_3_and_6
        '
        Me.Btn_Activate_Fuel_Injector_3_and_6.Location = New System.Drawing.Point(24, 384)
        Me.Btn_Activate_Fuel_Injector_3_and_6.Name = "Btn_Activate_Fuel_Injector_3_and_6"
        Me.Btn_Activate_Fuel_Injector_3_and_6.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Activate_Fuel_Injector_3_and_6.TabIndex = 9
        Me.Btn_Activate_Fuel_Injector_3_and_6.Text = "Fuel Injector 3 && 6"
        '
        'Btn_Activate_Igntion_coil_1
        '
        Me.Btn_Activate_Igntion_coil_1.Location = New System.Drawing.Point(234, 24)
        Me.Btn_Activate_Igntion_coil_1.Name = "Btn_Activate_Igntion_coil_1"
        Me.Btn_Activate_Igntion_coil_1.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Activate_Igntion_coil_1.TabIndex = 10
        Me.Btn_Activate_Igntion_coil_1.Text = "Ignition Coil 1"
        '
        'Btn_Activate_Igntion_coil_2
        '
        Me.Btn_Activate_Igntion_coil_2.Location = New System.Drawing.Point(234, 64)
        Me.Btn_Activate_Igntion_coil_2.Name = "Btn_Activate_Igntion_coil_2"
        Me.Btn_Activate_Igntion_coil_2.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Activate_Igntion_coil_2.TabIndex = 11
        Me.Btn_Activate_Igntion_coil_2.Text = "Ignition Coil 2"
        '
        'Btn_Activate_Igntion_coil_3
        '
        Me.Btn_Activate_Igntion_coil_3.Location = New System.Drawing.Point(234, 104)
        Me.Btn_Activate_Igntion_coil_3.Name = "Btn_Activate_Igntion_coil_3"
        Me.Btn_Activate_Igntion_coil_3.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Activate_Igntion_coil_3.TabIndex = 12
        Me.Btn_Activate_Igntion_coil_3.Text = "Ignition Coil 3"
        '
        'Btn_Activate_Igntion_coil_4
        '
        Me.Btn_Activate_Igntion_coil_4.Location = New System.Drawing.Point(234, 144)
        Me.Btn_Activate_Igntion_coil_4.Name = "Btn_Activate_Igntion_coil_4"
        Me.Btn_Activate_Igntion_coil_4.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Activate_Igntion_coil_4.TabIndex = 13
        Me.Btn_Activate_Igntion_coil_4.Text = "Ignition Coil 4"
        '
        'Btn_Activate_Igntion_coil_5
        '
        Me.Btn_Activate_Igntion_coil_5.Location = New System.Drawing.Point(234, 184)
        Me.Btn_Activate_Igntion_coil_5.Name = "Btn_Activate_Igntion_coil_5"
        Me.Btn_Activate_Igntion_coil_5.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Activate_Igntion_coil_5.TabIndex = 14
        Me.Btn_Activate_Igntion_coil_5.Text = "Ignition Coil 5"
        '
        'Btn_Activate_Igntion_coil_6
        '
        Me.Btn_Activate_Igntion_coil_6.Location = New System.Drawing.Point(234, 224)
        Me.Btn_Activate_Igntion_coil_6.Name = "Btn_Activate_Igntion_coil_6"
        Me.Btn_Activate_Igntion_coil_6.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Activate_Igntion_coil_6.TabIndex = 15
        Me.Btn_Activate_Igntion_coil_6.Text = "Ignition Coil 6"
        '
        'Btn_Activate_Igntion_coils_1_and_4
        '
        Me.Btn_Activate_Igntion_coils_1_and_4.Location = New System.Drawing.Point(234, 264)
        Me.Btn_Activate_Igntion_coils_1_and_4.Name = "Btn_Activate_Igntion_coils_1_and_4"
        Me.Btn_Activate_Igntion_coils_1_and_4.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Activate_Igntion_coils_1_and_4.TabIndex = 16
        Me.Btn_Activate_Igntion_coils_1_and_4.Text = "Ignition Coils 1 && 4"
        '
        'Btn_Activate_Igntion_coils_2_and_3
        '
        Me.Btn_Activate_Igntion_coils_2_and_3.Location = New System.Drawing.Point(234, 304)
        Me.Btn_Activate_Igntion_coils_2_and_3.Name = "Btn_Activate_Igntion_coils_2_and_3"
        Me.Btn_Activate_Igntion_coils_2_and_3.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Activate_Igntion_coils_2_and_3.TabIndex = 17
        Me.Btn_Activate_Igntion_coils_2_and_3.Text = "Ignition Coils 2 && 3"
        '
        'Btn_Activate_Igntion_coils_2_and_5
        '
        Me.Btn_Activate_Igntion_coils_2_and_5.Location = New System.Drawing.Point(234, 344)
        Me.Btn_Activate_Igntion_coils_2_and_5.Name = "Btn_Activate_Igntion_coils_2_and_5"
        Me.Btn_Activate_Igntion_coils_2_and_5.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Activate_Igntion_coils_2_and_5.TabIndex = 18
        Me.Btn_Activate_Igntion_coils_2_and_5.Text = "Ignition Coils 2 && 5"
        '
        'Btn_Activate_Igntion_coils_3_and_6
        '
        Me.Btn_Activate_Igntion_coils_3_and_6.Location = New System.Drawing.Point(234, 384)
        Me.Btn_Activate_Igntion_coils_3_and_6.Name = "Btn_Activate_Igntion_coils_3_and_6"
        Me.Btn_Activate_Igntion_coils_3_and_6.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Activate_Igntion_coils_3_and_6.TabIndex = 19
        Me.Btn_Activate_Igntion_coils_3_and_6.Text = "Ignition Coils 3 && 6"
        '
        'Btn_Activate_Fuel_Pump
        '
        Me.Btn_Activate_Fuel_Pump.Location = New System.Drawing.Point(444, 24)
        Me.Btn_Activate_Fuel_Pump.Name = "Btn_Activate_Fuel_Pump"
        Me.Btn_Activate_Fuel_Pump.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Activate_Fuel_Pump.TabIndex = 20
        Me.Btn_Activate_Fuel_Pump.Text = "Fuel Pump"
        '
        'Btn_Activate_YPVS
        '
        Me.Btn_Activate_YPVS.Location = New System.Drawing.Point(444, 64)
        Me.Btn_Activate_YPVS.Name = "Btn_Activate_YPVS"
        Me.Btn_Activate_YPVS.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Activate_YPVS.TabIndex = 21
        Me.Btn_Activate_YPVS.Text = "YPVS"
        '
        'Btn_Activate_Electric_Oil_Pump
        '
        Me.Btn_Activate_Electric_Oil_Pump.Location = New System.Drawing.Point(444, 104)
        Me.Btn_Activate_Electric_Oil_Pump.Name = "Btn_Activate_Electric_Oil_Pump"
        Me.Btn_Activate_Electric_Oil_Pump.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Activate_Electric_Oil_Pump.TabIndex = 22
        Me.Btn_Activate_Electric_Oil_Pump.Text = "Electric Oil Pump"
        '
        'Btn_Activate_Idle_Bypass_Valve
        '
        Me.Btn_Activate_Idle_Bypass_Valve.Location = New System.Drawing.Point(444, 144)
        Me.Btn_Activate_Idle_Bypass_Valve.Name = "Btn_Activate_Idle_Bypass_Valve"
        Me.Btn_Activate_Idle_Bypass_Valve.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Activate_Idle_Bypass_Valve.TabIndex = 23
        Me.Btn_Activate_Idle_Bypass_Valve.Text = "Idle Bypass Valve"
        '
        'Btn_Activate_ISC_Valve
        '
        Me.Btn_Activate_ISC_Valve.Location = New System.Drawing.Point(444, 184)
        Me.Btn_Activate_ISC_Valve.Name = "Btn_Activate_ISC_Valve"
        Me.Btn_Activate_ISC_Valve.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Activate_ISC_Valve.TabIndex = 24
        Me.Btn_Activate_ISC_Valve.Text = "ISC Valve"
        '
        'Btn_Fully_Open_ISC_Valve
        '
        Me.Btn_Fully_Open_ISC_Valve.Location = New System.Drawing.Point(444, 224)
        Me.Btn_Fully_Open_ISC_Valve.Name = "Btn_Fully_Open_ISC_Valve"
        Me.Btn_Fully_Open_ISC_Valve.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Fully_Open_ISC_Valve.TabIndex = 25
        Me.Btn_Fully_Open_ISC_Valve.Text = "Fully Open ISC Valve"
        '
        'Btn_Drop_Cylinder_1
        '
        Me.Btn_Drop_Cylinder_1.Location = New System.Drawing.Point(664, 24)
        Me.Btn_Drop_Cylinder_1.Name = "Btn_Drop_Cylinder_1"
        Me.Btn_Drop_Cylinder_1.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Drop_Cylinder_1.TabIndex = 26
        Me.Btn_Drop_Cylinder_1.Text = "Drop Cylinder 1"
        '
        'Btn_Drop_Cylinder_2
        '
        Me.Btn_Drop_Cylinder_2.Location = New System.Drawing.Point(664, 64)
        Me.Btn_Drop_Cylinder_2.Name = "Btn_Drop_Cylinder_2"
        Me.Btn_Drop_Cylinder_2.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Drop_Cylinder_2.TabIndex = 27
        Me.Btn_Drop_Cylinder_2.Text = "Drop Cylinder 2"
        '
        'Btn_Drop_Cylinder_3
        '
        Me.Btn_Drop_Cylinder_3.Location = New System.Drawing.Point(664, 104)
        Me.Btn_Drop_Cylinder_3.Name = "Btn_Drop_Cylinder_3"
        Me.Btn_Drop_Cylinder_3.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Drop_Cylinder_3.TabIndex = 28
        Me.Btn_Drop_Cylinder_3.Text = "Drop Cylinder 3"
        '
        'Btn_Drop_Cylinder_4
        '
        Me.Btn_Drop_Cylinder_4.Location = New System.Drawing.Point(664, 144)
        Me.Btn_Drop_Cylinder_4.Name = "Btn_Drop_Cylinder_4"
        Me.Btn_Drop_Cylinder_4.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Drop_Cylinder_4.TabIndex = 29
        Me.Btn_Drop_Cylinder_4.Text = "Drop Cylinder 4"
        '
        'Btn_Drop_Cylinder_5
        '
        Me.Btn_Drop_Cylinder_5.Location = New System.Drawing.Point(664, 184)
        Me.Btn_Drop_Cylinder_5.Name = "Btn_Drop_Cylinder_5"
        Me.Btn_Drop_Cylinder_5.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Drop_Cylinder_5.TabIndex = 30
        Me.Btn_Drop_Cylinder_5.Text = "Drop Cylinder 5"
        '
        'Btn_Drop_Cylinder_6
        '
        Me.Btn_Drop_Cylinder_6.Location = New System.Drawing.Point(664, 224)
        Me.Btn_Drop_Cylinder_6.Name = "Btn_Drop_Cylinder_6"
        Me.Btn_Drop_Cylinder_6.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Drop_Cylinder_6.TabIndex = 31
        Me.Btn_Drop_Cylinder_6.Text = "Drop Cylinder 6"
        '
        'Btn_Drop_Cylinder_1_2
        '
        Me.Btn_Drop_Cylinder_1_2.Location = New System.Drawing.Point(664, 264)
        Me.Btn_Drop_Cylinder_1_2.Name = "Btn_Drop_Cylinder_1_2"
        Me.Btn_Drop_Cylinder_1_2.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Drop_Cylinder_1_2.TabIndex = 32
        Me.Btn_Drop_Cylinder_1_2.Text = "Drop Cylinder 1"
        '
        'Btn_Drop_Cylinder_2_2
        '
        Me.Btn_Drop_Cylinder_2_2.Location = New System.Drawing.Point(664, 304)
        Me.Btn_Drop_Cylinder_2_2.Name = "Btn_Drop_Cylinder_2_2"
        Me.Btn_Drop_Cylinder_2_2.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Drop_Cylinder_2_2.TabIndex = 33
        Me.Btn_Drop_Cylinder_2_2.Text = "Drop Cylinder 2"
        '
        'Btn_Drop_Cylinder_3_2
        '
        Me.Btn_Drop_Cylinder_3_2.Location = New System.Drawing.Point(664, 344)
        Me.Btn_Drop_Cylinder_3_2.Name = "Btn_Drop_Cylinder_3_2"
        Me.Btn_Drop_Cylinder_3_2.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Drop_Cylinder_3_2.TabIndex = 34
        Me.Btn_Drop_Cylinder_3_2.Text = "Drop Cylinder 3"
        '
        'Btn_Drop_Cylinder_4_2
        '
        Me.Btn_Drop_Cylinder_4_2.Location = New System.Drawing.Point(664, 384)
        Me.Btn_Drop_Cylinder_4_2.Name = "Btn_Drop_Cylinder_4_2"
        Me.Btn_Drop_Cylinder_4_2.Size = New System.Drawing.Size(200, 30)
        Me.Btn_Drop_Cylinder_4_2.TabIndex = 35
        Me.Btn_Drop_Cylinder_4_2.Text = "Drop Cylinder 4"
        '
        'Base_RPM
        '
        Me.Base_RPM.BackColor = System.Drawing.Color.White
        Me.Base_RPM.Location = New System.Drawing.Point(12, 12)
        Me.Base_RPM.Name = "Base_RPM"
        Me.Base_RPM.Size = New System.Drawing.Size(175, 175)
        Me.Base_RPM.TabIndex = 0
        '
        'Base_Speed
        '
        Me.Base_Speed.BackColor = System.Drawing.Color.White
        Me.Base_Speed.Location = New System.Drawing.Point(197, 12)
        Me.Base_Speed.Name = "Base_Speed"
        Me.Base_Speed.Size = New System.Drawing.Size(175, 175)
        Me.Base_Speed.TabIndex = 1
        '
        'Base_Fuel_Gauge
        '
        Me.Base_Fuel_Gauge.BackColor = System.Drawing.Color.White
        Me.Base_Fuel_Gauge.Location = New System.Drawing.Point(382, 12)
        Me.Base_Fuel_Gauge.Name = "Base_Fuel_Gauge"
        Me.Base_Fuel_Gauge.Size = New System.Drawing.Size(175, 175)
        Me.Base_Fuel_Gauge.TabIndex = 2
        '
        'Base_TPS_Gauge
        '
        Me.Base_TPS_Gauge.BackColor = System.Drawing.Color.White
        Me.Base_TPS_Gauge.Location = New System.Drawing.Point(12, 197)
        Me.Base_TPS_Gauge.Name = "Base_TPS_Gauge"
        Me.Base_TPS_Gauge.Size = New System.Drawing.Size(175, 175)
        Me.Base_TPS_Gauge.TabIndex = 3
        '
        'Base_Intake_Pressure_Gauge
        '
        Me.Base_Intake_Pressure_Gauge.BackColor = System.Drawing.Color.White
        Me.Base_Intake_Pressure_Gauge.Location = New System.Drawing.Point(197, 197)
        Me.Base_Intake_Pressure_Gauge.Name = "Base_Intake_Pressure_Gauge"
        Me.Base_Intake_Pressure_Gauge.Size = New System.Drawing.Size(175, 175)
        Me.Base_Intake_Pressure_Gauge.TabIndex = 4
        '
        'Base_Atmospheric_Pressure_Gauge
        '
        Me.Base_Atmospheric_Pressure_Gauge.BackColor = System.Drawing.Color.White
        Me.Base_Atmospheric_Pressure_Gauge.Location = New System.Drawing.Point(382, 197)
        Me.Base_Atmospheric_Pressure_Gauge.Name = "Base_Atmospheric_Pressure_Gauge"
        Me.Base_Atmospheric_Pressure_Gauge.Size = New System.Drawing.Size(175, 175)
        Me.Base_Atmospheric_Pressure_Gauge.TabIndex = 5
        '
        'Base_Engine_Temp_Gauge
        '
        Me.Base_Engine_Temp_Gauge.BackColor = System.Drawing.Color.White
        Me.Base_Engine_Temp_Gauge.Location = New System.Drawing.Point(574, 12)
        Me.Base_Engine_Temp_Gauge.Name = "Base_Engine_Temp_Gauge"
        Me.Base_Engine_Temp_Gauge.Size = New System.Drawing.Size(202, 65)
        Me.Base_Engine_Temp_Gauge.TabIndex = 6
        '
        'Base_Intake_Temp_Gauge
        '
        Me.Base_Intake_Temp_Gauge.BackColor = System.Drawing.Color.White
        Me.Base_Intake_Temp_Gauge.Location = New System.Drawing.Point(574, 87)
        Me.Base_Intake_Temp_Gauge.Name = "Base_Intake_Temp_Gauge"
        Me.Base_Intake_Temp_Gauge.Size = New System.Drawing.Size(202, 65)
        Me.Base_Intake_Temp_Gauge.TabIndex = 7
        '
        'Base_Exhaust_Temp_Gauge
        '
        Me.Base_Exhaust_Temp_Gauge.BackColor = System.Drawing.Color.White
        Me.Base_Exhaust_Temp_Gauge.Location = New System.Drawing.Point(574, 162)
        Me.Base_Exhaust_Temp_Gauge.Name = "Base_Exhaust_Temp_Gauge"
        Me.Base_Exhaust_Temp_Gauge.Size = New System.Drawing.Size(202, 65)
        Me.Base_Exhaust_Temp_Gauge.TabIndex = 8
        '
        'Base_Radiator_Temp_Gauge
        '
        Me.Base_Radiator_Temp_Gauge.BackColor = System.Drawing.Color.White
        Me.Base_Radiator_Temp_Gauge.Location = New System.Drawing.Point(574, 237)
        Me.Base_Radiator_Temp_Gauge.Name = "Base_Radiator_Temp_Gauge"
        Me.Base_Radiator_Temp_Gauge.Size = New System.Drawing.Size(202, 65)
        Me.Base_Radiator_Temp_Gauge.TabIndex = 9
        '
        'Base_Lake_Temp_Gauge
        '
        Me.Base_Lake_Temp_Gauge.BackColor = System.Drawing.Color.White
        Me.Base_Lake_Temp_Gauge.Location = New System.Drawing.Point(574, 312)
        Me.Base_Lake_Temp_Gauge.Name = "Base_Lake_Temp_Gauge"
        Me.Base_Lake_Temp_Gauge.Size = New System.Drawing.Size(202, 65)
        Me.Base_Lake_Temp_Gauge.TabIndex = 10
        '
        'Base_Battery_Voltage
        '
        Me.Base_Battery_Voltage.BackColor = System.Drawing.Color.White
        Me.Base_Battery_Voltage.Location = New System.Drawing.Point(574, 387)
        Me.Base_Battery_Voltage.Name = "Base_Battery_Voltage"
        Me.Base_Battery_Voltage.Size = New System.Drawing.Size(202, 65)
        Me.Base_Battery_Voltage.TabIndex = 11
        '
        'Base_TOPS_Position
        '
        Me.Base_TOPS_Position.BackColor = System.Drawing.Color.White
        Me.Base_TOPS_Position.Location = New System.Drawing.Point(786, 12)
        Me.Base_TOPS_Position.Name = "Base_TOPS_Position"
        Me.Base_TOPS_Position.Size = New System.Drawing.Size(202, 65)
        Me.Base_TOPS_Position.TabIndex = 12
        '
        'Base_IBV_Position
        '
        Me.Base_IBV_Position.BackColor = System.Drawing.Color.White
        Me.Base_IBV_Position.Location = New System.Drawing.Point(786, 87)
        Me.Base_IBV_Position.Name = "Base_IBV_Position"
        Me.Base_IBV_Position.Size = New System.Drawing.Size(202, 65)
        Me.Base_IBV_Position.TabIndex = 13
        '
        'Base_IACV_Position
        '
        Me.Base_IACV_Position.BackColor = System.Drawing.Color.White
        Me.Base_IACV_Position.Location = New System.Drawing.Point(786, 162)
        Me.Base_IACV_Position.Name = "Base_IACV_Position"
        Me.Base_IACV_Position.Size = New System.Drawing.Size(202, 65)
        Me.Base_IACV_Position.TabIndex = 14
        '
        'Base_VTS_Position
        '
        Me.Base_VTS_Position.BackColor = System.Drawing.Color.White
        Me.Base_VTS_Position.Location = New System.Drawing.Point(786, 237)
        Me.Base_VTS_Position.Name = "Base_VTS_Position"
        Me.Base_VTS_Position.Size = New System.Drawing.Size(202, 65)
        Me.Base_VTS_Position.TabIndex = 15
        '
        'Base_Knock_Sensor
        '
        Me.Base_Knock_Sensor.BackColor = System.Drawing.Color.White
        Me.Base_Knock_Sensor.Location = New System.Drawing.Point(786, 312)
        Me.Base_Knock_Sensor.Name = "Base_Knock_Sensor"
        Me.Base_Knock_Sensor.Size = New System.Drawing.Size(202, 65)
        Me.Base_Knock_Sensor.TabIndex = 16
        '
        'Button_Monitor
        '
        Me.Button_Monitor.Location = New System.Drawing.Point(12, 392)
        Me.Button_Monitor.Name = "Button_Monitor"
        Me.Button_Monitor.Size = New System.Drawing.Size(140, 30)
        Me.Button_Monitor.TabIndex = 17
        Me.Button_Monitor.Text = "Start Monitor"
        '
        'Lbl_Engine_RPM
        '
        Me.Lbl_Engine_RPM.AutoSize = True
        Me.Lbl_Engine_RPM.Location = New System.Drawing.Point(24, 27)
        Me.Lbl_Engine_RPM.Name = "Lbl_Engine_RPM"
        Me.Lbl_Engine_RPM.Size = New System.Drawing.Size(200, 15)
        Me.Lbl_Engine_RPM.TabIndex = 0
        Me.Lbl_Engine_RPM.Text = "Engine RPM"
        '
        'Txtb_Engine_RPM
        '
        Me.Txtb_Engine_RPM.Location = New System.Drawing.Point(254, 24)
        Me.Txtb_Engine_RPM.Name = "Txtb_Engine_RPM"
        Me.Txtb_Engine_RPM.ReadOnly = True
        Me.Txtb_Engine_RPM.Size = New System.Drawing.Size(160, 20)
        Me.Txtb_Engine_RPM.TabIndex = 1
        '
        'Lbl_Intake_Pressure
        '
        Me.Lbl_Intake_Pressure.AutoSize = True
        Me.Lbl_Intake_Pressure.Location = New System.Drawing.Point(24, 59)
        Me.Lbl_Intake_Pressure.Name = "Lbl_Intake_Pressure"
        Me.Lbl_Intake_Pressure.Size = New System.Drawing.Size(200, 15)
        Me.Lbl_Intake_Pressure.TabIndex = 2
        Me.Lbl_Intake_Pressure.Text = "Intake Pressure"
        '
        'Txtb_Intake_Pressure
        '
        Me.Txtb_Intake_Pressure.Location = New System.Drawing.Point(254, 56)
        Me.Txtb_Intake_Pressure.Name = "Txtb_Intake_Pressure"
        Me.Txtb_Intake_Pressure.ReadOnly = True
        Me.Txtb_Intake_Pressure.Size = New System.Drawing.Size(160, 20)
        Me.Txtb_Intake_Pressure.TabIndex = 3
        '
        'Lbl_Atmospheric_Pressure
        '
        Me.Lbl_Atmospheric_Pressure.AutoSize = True
        Me.Lbl_Atmospheric_Pressure.Location = New System.Drawing.Point(24, 91)
        Me.Lbl_Atmospheric_Pressure.Name = "Lbl_Atmospheric_Pressure"
        Me.Lbl_Atmospheric_Pressure.Size = New System.Drawing.Size(200, 15)
        Me.Lbl_Atmospheric_Pressure.TabIndex = 4
        Me.Lbl_Atmospheric_Pressure.Text = "Atmospheric Pressure"
        '
        'Txtb_Atmospheric_Pressure
        '
        Me.Txtb_Atmospheric_Pressure.Location = New System.Drawing.Point(254, 88)
        Me.Txtb_Atmospheric_Pressure.Name = "Txtb_Atmospheric_Pressure"
        Me.Txtb_Atmospheric_Pressure.ReadOnly = True
        Me.Txtb_Atmospheric_Pressure.Size = New System.Drawing.Size(160, 20)
        Me.Txtb_Atmospheric_Pressure.TabIndex = 5
        '
        'Lbl_Ignition_Timing
        '
        Me.Lbl_Ignition_Timing.AutoSize = True
        Me.Lbl_Ignition_Timing.Location = New System.Drawing.Point(24, 123)
        Me.Lbl_Ignition_Timing.Name = "Lbl_Ignition_Timing"
        Me.Lbl_Ignition_Timing.Size = New System.Drawing.Size(200, 15)
        Me.Lbl_Ignition_Timing.TabIndex = 6
        Me.Lbl_Ignition_Timing.Text = "Ignition Timing"
        '
        'Txtb_Ignition_Timing
        '
        Me.Txtb_Ignition_Timing.Location = New System.Drawing.Point(254, 120)
        Me.Txtb_Ignition_Timing.Name = "Txtb_Ignition_Timing"
        Me.Txtb_Ignition_Timing.ReadOnly = True
        Me.Txtb_Ignition_Timing.Size = New System.Drawing.Size(160, 20)
        Me.Txtb_Ignition_Timing.TabIndex = 7
        '
        'Lbl_Battery_Voltage
        '
        Me.Lbl_Battery_Voltage.AutoSize = True
        Me.Lbl_Battery_Voltage.Location = New System.Drawing.Point(24, 155)
        Me.Lbl_Battery_Voltage.Name = "Lbl_Battery_Voltage"
        Me.Lbl_Battery_Voltage.Size = New System.Drawing.Size(200, 15)
        Me.Lbl_Battery_Voltage.TabIndex = 8
        Me.Lbl_Battery_Voltage.Text = "Battery Voltage"
        '
        'Txtb_Battery_Voltage
        '
        Me.Txtb_Battery_Voltage.Location = New System.Drawing.Point(254, 152)
        Me.Txtb_Battery_Voltage.Name = "Txtb_Battery_Voltage"
        Me.Txtb_Battery_Voltage.ReadOnly = True
        Me.Txtb_Battery_Voltage.Size = New System.Drawing.Size(160, 20)
        Me.Txtb_Battery_Voltage.TabIndex = 9
        '
        'Lbl_TPS_Voltage
        '
        Me.Lbl_TPS_Voltage.AutoSize = True
        Me.Lbl_TPS_Voltage.Location = New System.Drawing.Point(24, 187)
        Me.Lbl_TPS_Voltage.Name = "Lbl_TPS_Voltage"
        Me.Lbl_TPS_Voltage.Size = New System.Drawing.Size(200, 15)
        Me.Lbl_TPS_Voltage.TabIndex = 10
        Me.Lbl_TPS_Voltage.Text = "TPS Voltage"
        '
        'Txtb_TPS_Voltage
        '
        Me.Txtb_TPS_Voltage.Location = New System.Drawing.Point(254, 184)
        Me.Txtb_TPS_Voltage.Name = "Txtb_TPS_Voltage"
        Me.Txtb_TPS_Voltage.ReadOnly = True
        Me.Txtb_TPS_Voltage.Size = New System.Drawing.Size(160, 20)
        Me.Txtb_TPS_Voltage.TabIndex = 11
        '
        'Lbl_TPS_Angle
        '
        Me.Lbl_TPS_Angle.AutoSize = True
        Me.Lbl_TPS_Angle.Location = New System.Drawing.Point(24, 219)
        Me.Lbl_TPS_Angle.Name = "Lbl_TPS_Angle"
        Me.Lbl_TPS_Angle.Size = New System.Drawing.Size(200, 15)
        Me.Lbl_TPS_Angle.TabIndex = 12
        Me.Lbl_TPS_Angle.Text = "TPS Angle"
        '
        'Txtb_TPS_Angle
        '
        Me.Txtb_TPS_Angle.Location = New System.Drawing.Point(254, 216)
        Me.Txtb_TPS_Angle.Name = "Txtb_TPS_Angle"
        Me.Txtb_TPS_Angle.ReadOnly = True
        Me.Txtb_TPS_Angle.Size = New System.Drawing.Size(160, 20)
        Me.Txtb_TPS_Angle.TabIndex = 13
        '
        'Lbl_TPS_Voltage_2
        '
        Me.Lbl_TPS_Voltage_2.AutoSize = True
        Me.Lbl_TPS_Voltage_2.Location = New System.Drawing.Point(24, 251)
        Me.Lbl_TPS_Voltage_2.Name = "Lbl_TPS_Voltage_2"
        Me.Lbl_TPS_Voltage_2.Size = New System.Drawing.Size(200, 15)
        Me.Lbl_TPS_Voltage_2.TabIndex = 14
        Me.Lbl_TPS_Voltage_2.Text = "TPS Voltage 2"
        '
        'Txtb_TPS_Voltage_2
        '
        Me.Txtb_TPS_Voltage_2.Location = New System.Drawing.Point(254, 248)
        Me.Txtb_TPS_Voltage_2.Name = "Txtb_TPS_Voltage_2"
        Me.Txtb_TPS_Voltage_2.ReadOnly = True
        Me.Txtb_TPS_Voltage_2.Size = New System.Drawing.Size(160, 20)
        Me.Txtb_TPS_Voltage_2.TabIndex = 15
        '
        'Lbl_Accelerator_Position_Sensor_1
        '
        Me.Lbl_Accelerator_Position_Sensor_1.AutoSize = True
        Me.Lbl_Accelerator_Position_Sensor_1.Location = New System.Drawing.Point(24, 283)
        Me.Lbl_Accelerator_Position_Sensor_1.Name = "Lbl_Accelerator_Position_Sensor_1"
        Me.Lbl_Accelerator_Position_Sensor_1.Size = New System.Drawing.Size(200, 15)
        Me.Lbl_Accelerator_Position_Sensor_1.TabIndex = 16
        Me.Lbl_Accelerator_Position_Sensor_1.Text = "Accelerator Position Sensor 1"
        '
        'Txtb_Accelerator_Position_Sensor_1
        '
        Me.Txtb_Accelerator_Position_Sensor_1.Location = New System.Drawing.Point(254, 280)
        Me.Txtb_Accelerator_Position_Sensor_1.Name = "Txtb_Accelerator_Position_Sensor_1"
        Me.Txtb_Accelerator_Position_Sensor_1.ReadOnly = True
        Me.Txtb_Accelerator_Position_Sensor_1.Size = New System.Drawing.Size(160, 20)
        Me.Txtb_Accelerator_Position_Sensor_1.TabIndex = 17
        '
        'Lbl_Accelerator_Position_Sensor_2
        '
        Me.Lbl_Accelerator_Position_Sensor_2.AutoSize = True
        Me.Lbl_Accelerator_Position_Sensor_2.Location = New System.Drawing.Point(24, 315)
        Me.Lbl_Accelerator_Position_Sensor_2.Name = "Lbl_Accelerator_Position_Sensor_2"
        Me.Lbl_Accelerator_Position_Sensor_2.Size = New System.Drawing.Size(200, 15)
        Me.Lbl_Accelerator_Position_Sensor_2.TabIndex = 18
        Me.Lbl_Accelerator_Position_Sensor_2.Text = "Accelerator Position Sensor 2"
        '
        'Txtb_Accelerator_Position_Sensor_2
        '
        Me.Txtb_Accelerator_Position_Sensor_2.Location = New System.Drawing.Point(254, 312)
        Me.Txtb_Accelerator_Position_Sensor_2.Name = "Txtb_Accelerator_Position_Sensor_2"
        Me.Txtb_Accelerator_Position_Sensor_2.ReadOnly = True
        Me.Txtb_Accelerator_Position_Sensor_2.Size = New System.Drawing.Size(160, 20)
        Me.Txtb_Accelerator_Position_Sensor_2.TabIndex = 19
        '
        'Lbl_Fuel_Injection_Duration
        '
        Me.Lbl_Fuel_Injection_Duration.AutoSize = True
        Me.Lbl_Fuel_Injection_Duration.Location = New System.Drawing.Point(24, 347)
        Me.Lbl_Fuel_Injection_Duration.Name = "Lbl_Fuel_Injection_Duration"
        Me.Lbl_Fuel_Injection_Duration.Size = New System.Drawing.Size(200, 15)
        Me.Lbl_Fuel_Injection_Duration.TabIndex = 20
        Me.Lbl_Fuel_Injection_Duration.Text = "Fuel Injection Duration"
        '
        'Txtb_Fuel_Injection_Duration
        '
        Me.Txtb_Fuel_Injection_Duration.Location = New System.Drawing.Point(254, 344)
        Me.Txtb_Fuel_Injection_Duration.Name = "Txtb_Fuel_Injection_Duration"
        Me.Txtb_Fuel_Injection_Duration.ReadOnly = True
        Me.Txtb_Fuel_Injection_Duration.Size = New System.Drawing.Size(160, 20)
        Me.Txtb_Fuel_Injection_Duration.TabIndex = 21
        '
        'Lbl_Engine_Temp
        '
        Me.Lbl_Engine_Temp.AutoSize = True
        Me.Lbl_Engine_Temp.Location = New System.Drawing.Point(24, 379)
        Me.Lbl_Engine_Temp.Name = "Lbl_Engine_Temp"
        Me.Lbl_Engine_Temp.Size = New System.Drawing.Size(200, 15)
        Me.Lbl_Engine_Temp.TabIndex = 22
        Me.Lbl_Engine_Temp.Text = "Engine Temp"
        '
        'Txtb_Engine_Temp
        '
        Me.Txtb_Engine_Temp.Location = New System.Drawing.Point(254, 376)
        Me.Txtb_Engine_Temp.Name = "Txtb_Engine_Temp"
        Me.Txtb_Engine_Temp.ReadOnly = True
        Me.Txtb_Engine_Temp.Size = New System.Drawing.Size(160, 20)
        Me.Txtb_Engine_Temp.TabIndex = 23
        '
        'Lbl_Intake_Temp
        '
        Me.Lbl_Intake_Temp.AutoSize = True
        Me.Lbl_Intake_Temp.Location = New System.Drawing.Point(24, 411)
        Me.Lbl_Intake_Temp.Name = "Lbl_Intake_Temp"
        Me.Lbl_Intake_Temp.Size = New System.Drawing.Size(200, 15)
        Me.Lbl_Intake_Temp.TabIndex = 24
        Me.Lbl_Intake_Temp.Text = "Intake Temp"
        '
        'Txtb_Intake_Temp
        '
        Me.Txtb_Intake_Temp.Location = New System.Drawing.Point(254, 408)
        Me.Txtb_Intake_Temp.Name = "Txtb_Intake_Temp"
        Me.Txtb_Intake_Temp.ReadOnly = True
        Me.Txtb_Intake_Temp.Size = New System.Drawing.Size(160, 20)
        Me.Txtb_Intake_Temp.TabIndex = 25
        '
        'Lbl_Bypass_Valve_Motor
        '
        Me.Lbl_Bypass_Valve_Motor.AutoSize = True
        Me.Lbl_Bypass_Valve_Motor.Location = New System.Drawing.Point(494, 27)
        Me.Lbl_Bypass_Valve_Motor.Name = "Lbl_Bypass_Valve_Motor"
        Me.Lbl_Bypass_Valve_Motor.Size = New System.Drawing.Size(200, 15)
        Me.Lbl_Bypass_Valve_Motor.TabIndex = 26
        Me.Lbl_Bypass_Valve_Motor.Text = "Bypass Valve Motor"
        '
        'Txtb_Bypass_Valve_Motor
        '
        Me.Txtb_Bypass_Valve_Motor.Location = New System.Drawing.Point(724, 24)
        Me.Txtb_Bypass_Valve_Motor.Name = "Txtb_Bypass_Valve_Motor"
        Me.Txtb_Bypass_Valve_Motor.ReadOnly = True
        Me.Txtb_Bypass_Valve_Motor.Size = New System.Drawing.Size(160, 20)
        Me.Txtb_Bypass_Valve_Motor.TabIndex = 27
        '
        'Lbl_Exhaust_Manifold_Temp
        '
        Me.Lbl_Exhaust_Manifold_Temp.AutoSize = True
        Me.Lbl_Exhaust_Manifold_Temp.Location = New System.Drawing.Point(494, 59)
        Me.Lbl_Exhaust_Manifold_Temp.Name = "Lbl_Exhaust_Manifold_Temp"
        Me.Lbl_Exhaust_Manifold_Temp.Size = New System.Drawing.Size(200, 15)
        Me.Lbl_Exhaust_Manifold_Temp.TabIndex = 28
        Me.Lbl_Exhaust_Manifold_Temp.Text = "Exhaust Manifold Temp"
        '
        'Txtb_Exhaust_Manifold_Temp
        '
        Me.Txtb_Exhaust_Manifold_Temp.Location = New System.Drawing.Point(724, 56)
        Me.Txtb_Exhaust_Manifold_Temp.Name = "Txtb_Exhaust_Manifold_Temp"
        Me.Txtb_Exhaust_Manifold_Temp.ReadOnly = True
        Me.Txtb_Exhaust_Manifold_Temp.Size = New System.Drawing.Size(160, 20)
        Me.Txtb_Exhaust_Manifold_Temp.TabIndex = 29
        '
        'Lbl_Exhaust_Water_Temp
        '
        Me.Lbl_Exhaust_Water_Temp.AutoSize = True
        Me.Lbl_Exhaust_Water_Temp.Location = New System.Drawing.Point(494, 91)
        Me.Lbl_Exhaust_Water_Temp.Name = "Lbl_Exhaust_Water_Temp"
        Me.Lbl_Exhaust_Water_Temp.Size = New System.Drawing.Size(200, 15)
        Me.Lbl_Exhaust_Water_Temp.TabIndex = 30
        Me.Lbl_Exhaust_Water_Temp.Text = "Exhaust Water Temp"
        '
        'Txtb_Exhaust_Water_Temp
        '
        Me.Txtb_Exhaust_Water_Temp.Location = New System.Drawing.Point(724, 88)
        Me.Txtb_Exhaust_Water_Temp.Name = "Txtb_Exhaust_Water_Temp"
        Me.Txtb_Exhaust_Water_Temp.ReadOnly = True
        Me.Txtb_Exhaust_Water_Temp.Size = New System.Drawing.Size(160, 20)
        Me.Txtb_Exhaust_Water_Temp.TabIndex = 31
        '
        'Lbl_Stepping_Motor
        '
        Me.Lbl_Stepping_Motor.AutoSize = True
        Me.Lbl_Stepping_Motor.Location = New System.Drawing.Point(494, 123)
        Me.Lbl_Stepping_Motor.Name = "Lbl_Stepping_Motor"
        Me.Lbl_Stepping_Motor.Size = New System.Drawing.Size(200, 15)
        Me.Lbl_Stepping_Motor.TabIndex = 32
        Me.Lbl_Stepping_Motor.Text = "Stepping Motor"
        '
        'Txtb_Stepping_Motor
        '
        Me.Txtb_Stepping_Motor.Location = New System.Drawing.Point(724, 120)
        Me.Txtb_Stepping_Motor.Name = "Txtb_Stepping_Motor"
        Me.Txtb_Stepping_Motor.ReadOnly = True
        Me.Txtb_Stepping_Motor.Size = New System.Drawing.Size(160, 20)
        Me.Txtb_Stepping_Motor.TabIndex = 33
        '
        'Lbl_YPVS
        '
        Me.Lbl_YPVS.AutoSize = True
        Me.Lbl_YPVS.Location = New System.Drawing.Point(494, 155)
        Me.Lbl_YPVS.Name = "Lbl_YPVS"
        Me.Lbl_YPVS.Size = New System.Drawing.Size(200, 15)
        Me.Lbl_YPVS.TabIndex = 34
        Me.Lbl_YPVS.Text = "YPVS"
        '
        'Txtb_YPVS
        '
        Me.Txtb_YPVS.Location = New System.Drawing.Point(724, 152)
        Me.Txtb_YPVS.Name = "Txtb_YPVS"
        Me.Txtb_YPVS.ReadOnly = True
        Me.Txtb_YPVS.Size = New System.Drawing.Size(160, 20)
        Me.Txtb_YPVS.TabIndex = 35
        '
        'Lbl_Fuel_Pressure
        '
        Me.Lbl_Fuel_Pressure.AutoSize = True
        Me.Lbl_Fuel_Pressure.Location = New System.Drawing.Point(494, 187)
        Me.Lbl_Fuel_Pressure.Name = "Lbl_Fuel_Pressure"
        Me.Lbl_Fuel_Pressure.Size = New System.Drawing.Size(200, 15)
        Me.Lbl_Fuel_Pressure.TabIndex = 36
        Me.Lbl_Fuel_Pressure.Text = "Fuel Pressure"
        '
        'Txtb_Fuel_Pressure
        '
        Me.Txtb_Fuel_Pressure.Location = New System.Drawing.Point(724, 184)
        Me.Txtb_Fuel_Pressure.Name = "Txtb_Fuel_Pressure"
        Me.Txtb_Fuel_Pressure.ReadOnly = True
        Me.Txtb_Fuel_Pressure.Size = New System.Drawing.Size(160, 20)
        Me.Txtb_Fuel_Pressure.TabIndex = 37
        '
        'Lbl_Oxygen_Sensor_Voltage
        '
        Me.Lbl_Oxygen_Sensor_Voltage.AutoSize = True
        Me.Lbl_Oxygen_Sensor_Voltage.Location = New System.Drawing.Point(494, 219)
        Me.Lbl_Oxygen_Sensor_Voltage.Name = "Lbl_Oxygen_Sensor_Voltage"
        Me.Lbl_Oxygen_Sensor_Voltage.Size = New System.Drawing.Size(200, 15)
        Me.Lbl_Oxygen_Sensor_Voltage.TabIndex = 38
        Me.Lbl_Oxygen_Sensor_Voltage.Text = "Oxygen Sensor Voltage"
        '
        'Txtb_Oxygen_Sensor_Voltage
        '
        Me.Txtb_Oxygen_Sensor_Voltage.Location = New System.Drawing.Point(724, 216)
        Me.Txtb_Oxygen_Sensor_Voltage.Name = "Txtb_Oxygen_Sensor_Voltage"
        Me.Txtb_Oxygen_Sensor_Voltage.ReadOnly = True
        Me.Txtb_Oxygen_Sensor_Voltage.Size = New System.Drawing.Size(160, 20)
        Me.Txtb_Oxygen_Sensor_Voltage.TabIndex = 39
        '
        'Lbl_Water_Temperature
        '
        Me.Lbl_Water_Temperature.AutoSize = True
        Me.Lbl_Water_Temperature.Location = New System.Drawing.Point(494, 251)
        Me.Lbl_Water_Temperature.Name = "Lbl_Water_Temperature"
        Me.Lbl_Water_Temperature.Size = New System.Drawing.Size(200, 15)
        Me.Lbl_Water_Temperature.TabIndex = 40
        Me.Lbl_Water_Temperature.Text = "Water Temperature"
        '
        'Txtb_Water_Temperature
        '
        Me.Txtb_Water_Temperature.Location = New System.Drawing.Point(724, 248)
        Me.Txtb_Water_Temperature.Name = "Txtb_Water_Temperature"
        Me.Txtb_Water_Temperature.ReadOnly = True
        Me.Txtb_Water_Temperature.Size = New System.Drawing.Size(160, 20)
        Me.Txtb_Water_Temperature.TabIndex = 41
        '
        'Lbl_Electric_Oil_Pump
        '
        Me.Lbl_Electric_Oil_Pump.AutoSize = True
        Me.Lbl_Electric_Oil_Pump.Location = New System.Drawing.Point(494, 283)
        Me.Lbl_Electric_Oil_Pump.Name = "Lbl_Electric_Oil_Pump"
        Me.Lbl_Electric_Oil_Pump.Size = New System.Drawing.Size(200, 15)
        Me.Lbl_Electric_Oil_Pump.TabIndex = 42
        Me.Lbl_Electric_Oil_Pump.Text = "Electric Oil Pump"
        '
        'Txtb_Electric_Oil_Pump
        '
        Me.Txtb_Electric_Oil_Pump.Location = New System.Drawing.Point(724, 280)
        Me.Txtb_Electric_Oil_Pump.Name = "Txtb_Electric_Oil_Pump"
        Me.Txtb_Electric_Oil_Pump.ReadOnly = True
        Me.Txtb_Electric_Oil_Pump.Size = New System.Drawing.Size(160, 20)
        Me.Txtb_Electric_Oil_Pump.TabIndex = 43
        '
        'Lbl_Throttle_Valve_Opening
        '
        Me.Lbl_Throttle_Valve_Opening.AutoSize = True
        Me.Lbl_Throttle_Valve_Opening.Location = New System.Drawing.Point(494, 315)
        Me.Lbl_Throttle_Valve_Opening.Name = "Lbl_Throttle_Valve_Opening"
        Me.Lbl_Throttle_Valve_Opening.Size = New System.Drawing.Size(200, 15)
        Me.Lbl_Throttle_Valve_Opening.TabIndex = 44
        Me.Lbl_Throttle_Valve_Opening.Text = "Throttle Valve Opening"
        '
        'Txtb_Throttle_Valve_Opening
        '
        Me.Txtb_Throttle_Valve_Opening.Location = New System.Drawing.Point(724, 312)
        Me.Txtb_Throttle_Valve_Opening.Name = "Txtb_Throttle_Valve_Opening"
        Me.Txtb_Throttle_Valve_Opening.ReadOnly = True
        Me.Txtb_Throttle_Valve_Opening.Size = New System.Drawing.Size(160, 20)
        Me.Txtb_Throttle_Valve_Opening.TabIndex = 45
        '
        'Lbl_ISC_Valve_Opening
        '
        Me.Lbl_ISC_Valve_Opening.AutoSize = True
        Me.Lbl_ISC_Valve_Opening.Location = New System.Drawing.Point(494, 347)
        Me.Lbl_ISC_Valve_Opening.Name = "Lbl_ISC_Valve_Opening"
        Me.Lbl_ISC_Valve_Opening.Size = New System.Drawing.Size(200, 15)
        Me.Lbl_ISC_Valve_Opening.TabIndex = 46
        Me.Lbl_ISC_Valve_Opening.Text = "ISC Valve Opening"
        '
        'Txtb_ISC_Valve_Opening
        '
        Me.Txtb_ISC_Valve_Opening.Location = New System.Drawing.Point(724, 344)
        Me.Txtb_ISC_Valve_Opening.Name = "Txtb_ISC_Valve_Opening"
        Me.Txtb_ISC_Valve_Opening.ReadOnly = True
        Me.Txtb_ISC_Valve_Opening.Size = New System.Drawing.Size(160, 20)
        Me.Txtb_ISC_Valve_Opening.TabIndex = 47
        '
        'Lbl_Oil_Pressure
        '
        Me.Lbl_Oil_Pressure.AutoSize = True
        Me.Lbl_Oil_Pressure.Location = New System.Drawing.Point(494, 379)
        Me.Lbl_Oil_Pressure.Name = "Lbl_Oil_Pressure"
        Me.Lbl_Oil_Pressure.Size = New System.Drawing.Size(200, 15)
        Me.Lbl_Oil_Pressure.TabIndex = 48
        Me.Lbl_Oil_Pressure.Text = "Oil Pressure"
        '
        'Txtb_Oil_Pressure
        '
        Me.Txtb_Oil_Pressure.Location = New System.Drawing.Point(724, 376)
        Me.Txtb_Oil_Pressure.Name = "Txtb_Oil_Pressure"
        Me.Txtb_Oil_Pressure.ReadOnly = True
        Me.Txtb_Oil_Pressure.Size = New System.Drawing.Size(160, 20)
        Me.Txtb_Oil_Pressure.TabIndex = 49
        '
        'GroupBox_LED_ECU
        '
        Me.GroupBox_LED_ECU.Controls.Add(Me.LED_ECU_Running)
        Me.GroupBox_LED_ECU.Controls.Add(Me.LED_ECU_Stalled)
        Me.GroupBox_LED_ECU.Controls.Add(Me.LED_ECU_Idle_Speed)
        Me.GroupBox_LED_ECU.Controls.Add(Me.LED_ECU_Drowned)
        Me.GroupBox_LED_ECU.Controls.Add(Me.LED_ECU_Low_Oil)
        Me.GroupBox_LED_ECU.Controls.Add(Me.LED_ECU_Low_Fuel)
        Me.GroupBox_LED_ECU.Controls.Add(Me.LED_ECU_TOPS)
        Me.GroupBox_LED_ECU.Controls.Add(Me.LED_ECU_Reverse)
        Me.GroupBox_LED_ECU.Controls.Add(Me.LED_ECU_DESS_Switch)
        Me.GroupBox_LED_ECU.Controls.Add(Me.LED_ECU_Start_Button)
        Me.GroupBox_LED_ECU.Controls.Add(Me.LED_ECU_Stop_Button)
        Me.GroupBox_LED_ECU.Controls.Add(Me.LED_ECU_Mode_Button)
        Me.GroupBox_LED_ECU.Controls.Add(Me.LED_ECU_Set_Button)
        Me.GroupBox_LED_ECU.Controls.Add(Me.LED_ECU_VTS_Up)
        Me.GroupBox_LED_ECU.Controls.Add(Me.LED_ECU_VTS_Dwn)
        Me.GroupBox_LED_ECU.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox_LED_ECU.Name = "GroupBox_LED_ECU"
        Me.GroupBox_LED_ECU.Size = New System.Drawing.Size(220, 500)
        Me.GroupBox_LED_ECU.TabIndex = 0
        Me.GroupBox_LED_ECU.Text = "ECU"
        '
        'LED_ECU_Running
        '
        Me.LED_ECU_Running.AutoCheck = False
        Me.LED_ECU_Running.Location = New System.Drawing.Point(16, 24)
        Me.LED_ECU_Running.Name = "LED_ECU_Running"
        Me.LED_ECU_Running.Size = New System.Drawing.Size(190, 22)
        Me.LED_ECU_Running.TabIndex = 0
        Me.LED_ECU_Running.Text = "Running"
        '
        'LED_ECU_Stalled
        '
        Me.LED_ECU_Stalled.AutoCheck = False
        Me.LED_ECU_Stalled.Location = New System.Drawing.Point(16, 54)
        Me.LED_ECU_Stalled.Name = "LED_ECU_Stalled"
        Me.LED_ECU_Stalled.Size = New System.Drawing.Size(190, 22)
        Me.LED_ECU_Stalled.TabIndex = 1
        Me.LED_ECU_Stalled.Text = "Stalled"
        '
        'LED_ECU_Idle_Speed
        '
        Me.LED_ECU_Idle_Speed.AutoCheck = False
        Me.LED_ECU_Idle_Speed.Location = New System.Drawing.Point(16, 84)
        Me.LED_ECU_Idle_Speed.Name = "LED_ECU_Idle_Speed"
        Me.LED_ECU_Idle_Speed.Size = New System.Drawing.Size(190, 22)
        Me.LED_ECU_Idle_Speed.TabIndex = 2
        Me.LED_ECU_Idle_Speed.Text = "Idle Speed"
        '
        'LED_ECU_Drowned
        '
        Me.LED_ECU_Drowned.AutoCheck = False
        Me.LED_ECU_Drowned.Location = New System.Drawing.Point(16, 114)
        Me.LED_ECU_Drowned.Name = "LED_ECU_Drowned"
        Me.LED_ECU_Drowned.Size = New System.Drawing.Size(190, 22)
        Me.LED_ECU_Drowned.TabIndex = 3
        Me.LED_ECU_Drowned.Text = "Drowned"
        '
        'LED_ECU_Low_Oil
        '
        Me.LED_ECU_Low_Oil.AutoCheck = False
        Me.LED_ECU_Low_Oil.Location = New System.Drawing.Point(16, 144)
        Me.LED_ECU_Low_Oil.Name = "LED_ECU_Low_Oil"
        Me.LED_ECU_Low_Oil.Size = New System.Drawing.Size(190, 22)
        Me.LED_ECU_Low_Oil.TabIndex = 4
        Me.LED_ECU_Low_Oil.Text = "Low Oil"
        '
        'LED_ECU_Low_Fuel
        '
        Me.LED_ECU_Low_Fuel.AutoCheck = False
        Me.LED_ECU_Low_Fuel.Location = New System.Drawing.Point(16, 174)
        Me.LED_ECU_Low_Fuel.Name = "LED_ECU_Low_Fuel"
        Me.LED_ECU_Low_Fuel.Size = New System.Drawing.Size(190, 22)
        Me.LED_ECU_Low_Fuel.TabIndex = 5
        Me.LED_ECU_Low_Fuel.Text = "Low Fuel"
        '
        'LED_ECU_TOPS
        '
        Me.LED_ECU_TOPS.AutoCheck = False
        Me.LED_ECU_TOPS.Location = New System.Drawing.Point(16, 204)
        Me.LED_ECU_TOPS.Name = "LED_ECU_TOPS"
        Me.LED_ECU_TOPS.Size = New System.Drawing.Size(190, 22)
        Me.LED_ECU_TOPS.TabIndex = 6
        Me.LED_ECU_TOPS.Text = "TOPS"
        '
        'LED_ECU_Reverse
        '
        Me.LED_ECU_Reverse.AutoCheck = False
        Me.LED_ECU_Reverse.Location = New System.Drawing.Point(16, 234)
        Me.LED_ECU_Reverse.Name = "LED_ECU_Reverse"
        Me.LED_ECU_Reverse.Size = New System.Drawing.Size(190, 22)
        Me.LED_ECU_Reverse.TabIndex = 7
        Me.LED_ECU_Reverse.Text = "Reverse"
        '
        'LED_ECU_DESS_Switch
        '
        Me.LED_ECU_DESS_Switch.AutoCheck = False
        Me.LED_ECU_DESS_Switch.Location = New System.Drawing.Point(16, 264)
        Me.LED_ECU_DESS_Switch.Name = "LED_ECU_DESS_Switch"
        Me.LED_ECU_DESS_Switch.Size = New System.Drawing.Size(190, 22)
        Me.LED_ECU_DESS_Switch.TabIndex = 8
        Me.LED_ECU_DESS_Switch.Text = "DESS Switch"
        '
        'LED_ECU_Start_Button
        '
        Me.LED_ECU_Start_Button.AutoCheck = False
        Me.LED_ECU_Start_Button.Location = New System.Drawing.Point(16, 294)
        Me.LED_ECU_Start_Button.Name = "LED_ECU_Start_Button"
        Me.LED_ECU_Start_Button.Size = New System.Drawing.Size(190, 22)
        Me.LED_ECU_Start_Button.TabIndex = 9
        Me.LED_ECU_Start_Button.Text = "Start Button"
        '
        'LED_ECU_Stop_Button
        '
        Me.LED_ECU_Stop_Button.AutoCheck = False
        Me.LED_ECU_Stop_Button.Location = New System.Drawing.Point(16, 324)
        Me.LED_ECU_Stop_Button.Name = "LED_ECU_Stop_Button"
        Me.LED_ECU_Stop_Button.Size = New System.Drawing.Size(190, 22)
        Me.LED_ECU_Stop_Button.TabIndex = 10
        Me.LED_ECU_Stop_Button.Text = "Stop Button"
        '
        'LED_ECU_Mode_Button
        '
        Me.LED_ECU_Mode_Button.AutoCheck = False
        Me.LED_ECU_Mode_Button.Location = New System.Drawing.Point(16, 354)
        Me.LED_ECU_Mode_Button.Name = "LED_ECU_Mode_Button"
        Me.LED_ECU_Mode_Button.Size = New System.Drawing.Size(190, 22)
        Me.LED_ECU_Mode_Button.TabIndex = 11
        Me.LED_ECU_Mode_Button.Text = "Mode Button"
        '
        'LED_ECU_Set_Button
        '
        Me.LED_ECU_Set_Button.AutoCheck = False
        Me.LED_ECU_Set_Button.Location = New System.Drawing.Point(16, 384)
        Me.LED_ECU_Set_Button.Name = "LED_ECU_Set_Button"
        Me.LED_ECU_Set_Button.Size = New System.Drawing.Size(190, 22)
        Me.LED_ECU_Set_Button.TabIndex = 12
        Me.LED_ECU_Set_Button.Text = "Set Button"
        '
        'LED_ECU_VTS_Up
        '
        Me.LED_ECU_VTS_Up.AutoCheck = False
        Me.LED_ECU_VTS_Up.Location = New System.Drawing.Point(16, 414)
        Me.LED_ECU_VTS_Up.Name = "LED_ECU_VTS_Up"
        Me.LED_ECU_VTS_Up.Size = New System.Drawing.Size(190, 22)
        Me.LED_ECU_VTS_Up.TabIndex = 13
        Me.LED_ECU_VTS_Up.Text = "VTS Up"
        '
        'LED_ECU_VTS_Dwn
        '
        Me.LED_ECU_VTS_Dwn.AutoCheck = False
        Me.LED_ECU_VTS_Dwn.Location = New System.Drawing.Point(16, 444)
        Me.LED_ECU_VTS_Dwn.Name = "LED_ECU_VTS_Dwn"
        Me.LED_ECU_VTS_Dwn.Size = New System.Drawing.Size(190, 22)
        Me.LED_ECU_VTS_Dwn.TabIndex = 14
        Me.LED_ECU_VTS_Dwn.Text = "VTS Down"
        '
        'GroupBox_LED_MPEM
        '
        Me.GroupBox_LED_MPEM.Controls.Add(Me.LED_MPEM_Stalled)
        Me.GroupBox_LED_MPEM.Controls.Add(Me.LED_MPEM_Idle_Speed)
        Me.GroupBox_LED_MPEM.Controls.Add(Me.LED_MPEM_Drowned)
        Me.GroupBox_LED_MPEM.Controls.Add(Me.LED_MPEM_Start_Button)
        Me.GroupBox_LED_MPEM.Controls.Add(Me.Led_MPEM_Mode_Button)
        Me.GroupBox_LED_MPEM.Controls.Add(Me.Led_MPEM_Set_Button)
        Me.GroupBox_LED_MPEM.Controls.Add(Me.Led_MPEM_VTS_Up)
        Me.GroupBox_LED_MPEM.Controls.Add(Me.Led_MPEM_VTS_Down)
        Me.GroupBox_LED_MPEM.Location = New System.Drawing.Point(244, 12)
        Me.GroupBox_LED_MPEM.Name = "GroupBox_LED_MPEM"
        Me.GroupBox_LED_MPEM.Size = New System.Drawing.Size(220, 280)
        Me.GroupBox_LED_MPEM.TabIndex = 1
        Me.GroupBox_LED_MPEM.Text = "MPEM"
        '
        'LED_MPEM_Stalled
        '
        Me.LED_MPEM_Stalled.AutoCheck = False
        Me.LED_MPEM_Stalled.Location = New System.Drawing.Point(16, 24)
        Me.LED_MPEM_Stalled.Name = "LED_MPEM_Stalled"
        Me.LED_MPEM_Stalled.Size = New System.Drawing.Size(190, 22)
        Me.LED_MPEM_Stalled.TabIndex = 0
        Me.LED_MPEM_Stalled.Text = "Stalled"
        '
        'LED_MPEM_Idle_Speed
        '
        Me.LED_MPEM_Idle_Speed.AutoCheck = False
        Me.LED_MPEM_Idle_Speed.Location = New System.Drawing.Point(16, 54)
        Me.LED_MPEM_Idle_Speed.Name = "LED_MPEM_Idle_Speed"
        Me.LED_MPEM_Idle_Speed.Size = New System.Drawing.Size(190, 22)
        Me.LED_MPEM_Idle_Speed.TabIndex = 1
        Me.LED_MPEM_Idle_Speed.Text = "Idle Speed"
        '
        'LED_MPEM_Drowned
        '
        Me.LED_MPEM_Drowned.AutoCheck = False
        Me.LED_MPEM_Drowned.Location = New System.Drawing.Point(16, 84)
        Me.LED_MPEM_Drowned.Name = "LED_MPEM_Drowned"
        Me.LED_MPEM_Drowned.Size = New System.Drawing.Size(190, 22)
        Me.LED_MPEM_Drowned.TabIndex = 2
        Me.LED_MPEM_Drowned.Text = "Drowned"
        '
        'LED_MPEM_Start_Button
        '
        Me.LED_MPEM_Start_Button.AutoCheck = False
        Me.LED_MPEM_Start_Button.Location = New System.Drawing.Point(16, 114)
        Me.LED_MPEM_Start_Button.Name = "LED_MPEM_Start_Button"
        Me.LED_MPEM_Start_Button.Size = New System.Drawing.Size(190, 22)
        Me.LED_MPEM_Start_Button.TabIndex = 3
        Me.LED_MPEM_Start_Button.Text = "Start Button"
        '
        'Led_MPEM_Mode_Button
        '
        Me.Led_MPEM_Mode_Button.AutoCheck = False
        Me.Led_MPEM_Mode_Button.Location = New System.Drawing.Point(16, 144)
        Me.Led_MPEM_Mode_Button.Name = "Led_MPEM_Mode_Button"
        Me.Led_MPEM_Mode_Button.Size = New System.Drawing.Size(190, 22)
        Me.Led_MPEM_Mode_Button.TabIndex = 4
        Me.Led_MPEM_Mode_Button.Text = "Mode Button"
        '
        'Led_MPEM_Set_Button
        '
        Me.Led_MPEM_Set_Button.AutoCheck = False
        Me.Led_MPEM_Set_Button.Location = New System.Drawing.Point(16, 174)
        Me.Led_MPEM_Set_Button.Name = "Led_MPEM_Set_Button"
        Me.Led_MPEM_Set_Button.Size = New System.Drawing.Size(190, 22)
        Me.Led_MPEM_Set_Button.TabIndex = 5
        Me.Led_MPEM_Set_Button.Text = "Set Button"
        '
        'Led_MPEM_VTS_Up
        '
        Me.Led_MPEM_VTS_Up.AutoCheck = False
        Me.Led_MPEM_VTS_Up.Location = New System.Drawing.Point(16, 204)
        Me.Led_MPEM_VTS_Up.Name = "Led_MPEM_VTS_Up"
        Me.Led_MPEM_VTS_Up.Size = New System.Drawing.Size(190, 22)
        Me.Led_MPEM_VTS_Up.TabIndex = 6
        Me.Led_MPEM_VTS_Up.Text = "VTS Up"
        '
        'Led_MPEM_VTS_Down
        '
        Me.Led_MPEM_VTS_Down.AutoCheck = False
        Me.Led_MPEM_VTS_Down.Location = New System.Drawing.Point(16, 234)
        Me.Led_MPEM_VTS_Down.Name = "Led_MPEM_VTS_Down"
        Me.Led_MPEM_VTS_Down.Size = New System.Drawing.Size(190, 22)
        Me.Led_MPEM_VTS_Down.TabIndex = 7
        Me.Led_MPEM_VTS_Down.Text = "VTS Down"
        '
        'GroupBox_LED_Cluster
        '
        Me.GroupBox_LED_Cluster.Controls.Add(Me.Led_Cluster_Reverse)
        Me.GroupBox_LED_Cluster.Controls.Add(Me.Led_Cluster_Engine_High_Temp)
        Me.GroupBox_LED_Cluster.Controls.Add(Me.Led_Cluster_Engine_Warming)
        Me.GroupBox_LED_Cluster.Controls.Add(Me.Led_Cluster_Low_Fuel)
        Me.GroupBox_LED_Cluster.Controls.Add(Me.Led_Cluster_Low_Oil)
        Me.GroupBox_LED_Cluster.Controls.Add(Me.Led_Cluster_Low_Battery)
        Me.GroupBox_LED_Cluster.Controls.Add(Me.Led_Cluster_High_Beam)
        Me.GroupBox_LED_Cluster.Controls.Add(Me.Led_Cluster_High_Beam_Button)
        Me.GroupBox_LED_Cluster.Controls.Add(Me.Led_Cluster_Mode_Button)
        Me.GroupBox_LED_Cluster.Controls.Add(Me.Led_Cluster_Set_Button)
        Me.GroupBox_LED_Cluster.Controls.Add(Me.Led_Cluster_Cruise)
        Me.GroupBox_LED_Cluster.Controls.Add(Me.Led_Cluster_Up)
        Me.GroupBox_LED_Cluster.Controls.Add(Me.Led_Cluster_Down)
        Me.GroupBox_LED_Cluster.Controls.Add(Me.Led_Cluster_Handle)
        Me.GroupBox_LED_Cluster.Controls.Add(Me.Led_Cluster_Handle_Up)
        Me.GroupBox_LED_Cluster.Controls.Add(Me.Led_Cluster_Handle_Down)
        Me.GroupBox_LED_Cluster.Controls.Add(Me.Led_Cluster_Thumb)
        Me.GroupBox_LED_Cluster.Controls.Add(Me.Led_Cluster_Thumb_Up)
        Me.GroupBox_LED_Cluster.Controls.Add(Me.Led_Cluster_Thumb_Down)
        Me.GroupBox_LED_Cluster.Controls.Add(Me.LED_Cluster_VTS_Up)
        Me.GroupBox_LED_Cluster.Controls.Add(Me.LED_Cluster_VTS_Down)
        Me.GroupBox_LED_Cluster.Controls.Add(Me.LED_Cluster_Suspension_Up)
        Me.GroupBox_LED_Cluster.Controls.Add(Me.LED_Cluster_Suspension_Down)
        Me.GroupBox_LED_Cluster.Location = New System.Drawing.Point(476, 12)
        Me.GroupBox_LED_Cluster.Name = "GroupBox_LED_Cluster"
        Me.GroupBox_LED_Cluster.Size = New System.Drawing.Size(496, 400)
        Me.GroupBox_LED_Cluster.TabIndex = 2
        Me.GroupBox_LED_Cluster.Text = "Cluster"
        '
        'Led_Cluster_Reverse
        '
        Me.Led_Cluster_Reverse.AutoCheck = False
        Me.Led_Cluster_Reverse.Location = New System.Drawing.Point(16, 24)
        Me.Led_Cluster_Reverse.Name = "Led_Cluster_Reverse"
        Me.Led_Cluster_Reverse.Size = New System.Drawing.Size(220, 22)
        Me.Led_Cluster_Reverse.TabIndex = 0
        Me.Led_Cluster_Reverse.Text = "Reverse"
        '
        'Led_Cluster_Engine_High_Temp
        '
        Me.Led_Cluster_Engine_High_Temp.AutoCheck = False
        Me.Led_Cluster_Engine_High_Temp.Location = New System.Drawing.Point(16, 54)
        Me.Led_Cluster_Engine_High_Temp.Name = "Led_Cluster_Engine_High_Temp"
        Me.Led_Cluster_Engine_High_Temp.Size = New System.Drawing.Size(220, 22)
        Me.Led_Cluster_Engine_High_Temp.TabIndex = 1
        Me.Led_Cluster_Engine_High_Temp.Text = "Engine High Temp"
        '
        'Led_Cluster_Engine_Warming
        '
        Me.Led_Cluster_Engine_Warming.AutoCheck = False
        Me.Led_Cluster_Engine_Warming.Location = New System.Drawing.Point(16, 84)
        Me.Led_Cluster_Engine_Warming.Name = "Led_Cluster_Engine_Warming"
        Me.Led_Cluster_Engine_Warming.Size = New System.Drawing.Size(220, 22)
        Me.Led_Cluster_Engine_Warming.TabIndex = 2
        Me.Led_Cluster_Engine_Warming.Text = "Engine Warming"
        '
        'Led_Cluster_Low_Fuel
        '
        Me.Led_Cluster_Low_Fuel.AutoCheck = False
        Me.Led_Cluster_Low_Fuel.Location = New System.Drawing.Point(16, 114)
        Me.Led_Cluster_Low_Fuel.Name = "Led_Cluster_Low_Fuel"
        Me.Led_Cluster_Low_Fuel.Size = New System.Drawing.Size(220, 22)
        Me.Led_Cluster_Low_Fuel.TabIndex = 3
        Me.Led_Cluster_Low_Fuel.Text = "Low Fuel"
        '
        'Led_Cluster_Low_Oil
        '
        Me.Led_Cluster_Low_Oil.AutoCheck = False
        Me.Led_Cluster_Low_Oil.Location = New System.Drawing.Point(16, 144)
        Me.Led_Cluster_Low_Oil.Name = "Led_Cluster_Low_Oil"
        Me.Led_Cluster_Low_Oil.Size = New System.Drawing.Size(220, 22)
        Me.Led_Cluster_Low_Oil.TabIndex = 4
        Me.Led_Cluster_Low_Oil.Text = "Low Oil"
        '
        'Led_Cluster_Low_Battery
        '
        Me.Led_Cluster_Low_Battery.AutoCheck = False
        Me.Led_Cluster_Low_Battery.Location = New System.Drawing.Point(16, 174)
        Me.Led_Cluster_Low_Battery.Name = "Led_Cluster_Low_Battery"
        Me.Led_Cluster_Low_Battery.Size = New System.Drawing.Size(220, 22)
        Me.Led_Cluster_Low_Battery.TabIndex = 5
        Me.Led_Cluster_Low_Battery.Text = "Low Battery"
        '
        'Led_Cluster_High_Beam
        '
        Me.Led_Cluster_High_Beam.AutoCheck = False
        Me.Led_Cluster_High_Beam.Location = New System.Drawing.Point(16, 204)
        Me.Led_Cluster_High_Beam.Name = "Led_Cluster_High_Beam"
        Me.Led_Cluster_High_Beam.Size = New System.Drawing.Size(220, 22)
        Me.Led_Cluster_High_Beam.TabIndex = 6
        Me.Led_Cluster_High_Beam.Text = "High Beam"
        '
        'Led_Cluster_High_Beam_Button
        '
        Me.Led_Cluster_High_Beam_Button.AutoCheck = False
        Me.Led_Cluster_High_Beam_Button.Location = New System.Drawing.Point(16, 234)
        Me.Led_Cluster_High_Beam_Button.Name = "Led_Cluster_High_Beam_Button"
        Me.Led_Cluster_High_Beam_Button.Size = New System.Drawing.Size(220, 22)
        Me.Led_Cluster_High_Beam_Button.TabIndex = 7
        Me.Led_Cluster_High_Beam_Button.Text = "High Beam Button"
        '
        'Led_Cluster_Mode_Button
        '
        Me.Led_Cluster_Mode_Button.AutoCheck = False
        Me.Led_Cluster_Mode_Button.Location = New System.Drawing.Point(16, 264)
        Me.Led_Cluster_Mode_Button.Name = "Led_Cluster_Mode_Button"
        Me.Led_Cluster_Mode_Button.Size = New System.Drawing.Size(220, 22)
        Me.Led_Cluster_Mode_Button.TabIndex = 8
        Me.Led_Cluster_Mode_Button.Text = "Mode Button"
        '
        'Led_Cluster_Set_Button
        '
        Me.Led_Cluster_Set_Button.AutoCheck = False
        Me.Led_Cluster_Set_Button.Location = New System.Drawing.Point(16, 294)
        Me.Led_Cluster_Set_Button.Name = "Led_Cluster_Set_Button"
        Me.Led_Cluster_Set_Button.Size = New System.Drawing.Size(220, 22)
        Me.Led_Cluster_Set_Button.TabIndex = 9
        Me.Led_Cluster_Set_Button.Text = "Set Button"
        '
        'Led_Cluster_Cruise
        '
        Me.Led_Cluster_Cruise.AutoCheck = False
        Me.Led_Cluster_Cruise.Location = New System.Drawing.Point(16, 324)
        Me.Led_Cluster_Cruise.Name = "Led_Cluster_Cruise"
        Me.Led_Cluster_Cruise.Size = New System.Drawing.Size(220, 22)
        Me.Led_Cluster_Cruise.TabIndex = 10
        Me.Led_Cluster_Cruise.Text = "Cruise"
        '
        'Led_Cluster_Up
        '
        Me.Led_Cluster_Up.AutoCheck = False
        Me.Led_Cluster_Up.Location = New System.Drawing.Point(16, 354)
        Me.Led_Cluster_Up.Name = "Led_Cluster_Up"
        Me.Led_Cluster_Up.Size = New System.Drawing.Size(220, 22)
        Me.Led_Cluster_Up.TabIndex = 11
        Me.Led_Cluster_Up.Text = "Up"
        '
        'Led_Cluster_Down
        '
        Me.Led_Cluster_Down.AutoCheck = False
        Me.Led_Cluster_Down.Location = New System.Drawing.Point(256, 24)
        Me.Led_Cluster_Down.Name = "Led_Cluster_Down"
        Me.Led_Cluster_Down.Size = New System.Drawing.Size(220, 22)
        Me.Led_Cluster_Down.TabIndex = 12
        Me.Led_Cluster_Down.Text = "Down"
        '
        'Led_Cluster_Handle
        '
        Me.Led_Cluster_Handle.AutoCheck = False
        Me.Led_Cluster_Handle.Location = New System.Drawing.Point(256, 54)
        Me.Led_Cluster_Handle.Name = "Led_Cluster_Handle"
        Me.Led_Cluster_Handle.Size = New System.Drawing.Size(220, 22)
        Me.Led_Cluster_Handle.TabIndex = 13
        Me.Led_Cluster_Handle.Text = "Handle"
        '
        'Led_Cluster_Handle_Up
        '
        Me.Led_Cluster_Handle_Up.AutoCheck = False
        Me.Led_Cluster_Handle_Up.Location = New System.Drawing.Point(256, 84)
        Me.Led_Cluster_Handle_Up.Name = "Led_Cluster_Handle_Up"
        Me.Led_Cluster_Handle_Up.Size = New System.Drawing.Size(220, 22)
        Me.Led_Cluster_Handle_Up.TabIndex = 14
        Me.Led_Cluster_Handle_Up.Text = "Handle Up"
        '
        'Led_Cluster_Handle_Down
        '
        Me.Led_Cluster_Handle_Down.AutoCheck = False
        Me.Led_Cluster_Handle_Down.Location = New System.Drawing.Point(256, 114)
        Me.Led_Cluster_Handle_Down.Name = "Led_Cluster_Handle_Down"
        Me.Led_Cluster_Handle_Down.Size = New System.Drawing.Size(220, 22)
        Me.Led_Cluster_Handle_Down.TabIndex = 15
        Me.Led_Cluster_Handle_Down.Text = "Handle Down"
        '
        'Led_Cluster_Thumb
        '
        Me.Led_Cluster_Thumb.AutoCheck = False
        Me.Led_Cluster_Thumb.Location = New System.Drawing.Point(256, 144)
        Me.Led_Cluster_Thumb.Name = "Led_Cluster_Thumb"
        Me.Led_Cluster_Thumb.Size = New System.Drawing.Size(220, 22)
        Me.Led_Cluster_Thumb.TabIndex = 16
        Me.Led_Cluster_Thumb.Text = "Thumb"
        '
        'Led_Cluster_Thumb_Up
        '
        Me.Led_Cluster_Thumb_Up.AutoCheck = False
        Me.Led_Cluster_Thumb_Up.Location = New System.Drawing.Point(256, 174)
        Me.Led_Cluster_Thumb_Up.Name = "Led_Cluster_Thumb_Up"
        Me.Led_Cluster_Thumb_Up.Size = New System.Drawing.Size(220, 22)
        Me.Led_Cluster_Thumb_Up.TabIndex = 17
        Me.Led_Cluster_Thumb_Up.Text = "Thumb Up"
        '
        'Led_Cluster_Thumb_Down
        '
        Me.Led_Cluster_Thumb_Down.AutoCheck = False
        Me.Led_Cluster_Thumb_Down.Location = New System.Drawing.Point(256, 204)
        Me.Led_Cluster_Thumb_Down.Name = "Led_Cluster_Thumb_Down"
        Me.Led_Cluster_Thumb_Down.Size = New System.Drawing.Size(220, 22)
        Me.Led_Cluster_Thumb_Down.TabIndex = 18
        Me.Led_Cluster_Thumb_Down.Text = "Thumb Down"
        '
        'LED_Cluster_VTS_Up
        '
        Me.LED_Cluster_VTS_Up.AutoCheck = False
        Me.LED_Cluster_VTS_Up.Location = New System.Drawing.Point(256, 234)
        Me.LED_Cluster_VTS_Up.Name = "LED_Cluster_VTS_Up"
        Me.LED_Cluster_VTS_Up.Size = New System.Drawing.Size(220, 22)
        Me.LED_Cluster_VTS_Up.TabIndex = 19
        Me.LED_Cluster_VTS_Up.Text = "VTS Up"
        '
        'LED_Cluster_VTS_Down
        '
        Me.LED_Cluster_VTS_Down.AutoCheck = False
        Me.LED_Cluster_VTS_Down.Location = New System.Drawing.Point(256, 264)
        Me.LED_Cluster_VTS_Down.Name = "LED_Cluster_VTS_Down"
        Me.LED_Cluster_VTS_Down.Size = New System.Drawing.Size(220, 22)
        Me.LED_Cluster_VTS_Down.TabIndex = 20
        Me.LED_Cluster_VTS_Down.Text = "VTS Down"
        '
        'LED_Cluster_Suspension_Up
        '
        Me.LED_Cluster_Suspension_Up.AutoCheck = False
        Me.LED_Cluster_Suspension_Up.Location = New System.Drawing.Point(256, 294)
        Me.LED_Cluster_Suspension_Up.Name = "LED_Cluster_Suspension_Up"
        Me.LED_Cluster_Suspension_Up.Size = New System.Drawing.Size(220, 22)
        Me.LED_Cluster_Suspension_Up.TabIndex = 21
        Me.LED_Cluster_Suspension_Up.Text = "Suspension Up"
        '
        'LED_Cluster_Suspension_Down
        '
        Me.LED_Cluster_Suspension_Down.AutoCheck = False
        Me.LED_Cluster_Suspension_Down.Location = New System.Drawing.Point(256, 324)
        Me.LED_Cluster_Suspension_Down.Name = "LED_Cluster_Suspension_Down"
        Me.LED_Cluster_Suspension_Down.Size = New System.Drawing.Size(220, 22)
        Me.LED_Cluster_Suspension_Down.TabIndex = 22
        Me.LED_Cluster_Suspension_Down.Text = "Suspension Down"
        '
        'Monitor_DESS_Status
        '
        Me.Monitor_DESS_Status.BackColor = System.Drawing.Color.White
        Me.Monitor_DESS_Status.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Monitor_DESS_Status.Location = New System.Drawing.Point(244, 310)
        Me.Monitor_DESS_Status.Name = "Monitor_DESS_Status"
        Me.Monitor_DESS_Status.Size = New System.Drawing.Size(220, 24)
        Me.Monitor_DESS_Status.TabIndex = 3
        Me.Monitor_DESS_Status.Text = "DESS Status = Unknown"
        Me.Monitor_DESS_Status.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button_Monitor_LED
        '
        Me.Button_Monitor_LED.Location = New System.Drawing.Point(244, 350)
        Me.Button_Monitor_LED.Name = "Button_Monitor_LED"
        Me.Button_Monitor_LED.Size = New System.Drawing.Size(140, 30)
        Me.Button_Monitor_LED.TabIndex = 4
        Me.Button_Monitor_LED.Text = "Start Monitor"
        '
        'Rdo_Running
        '
        Me.Rdo_Running.AutoCheck = False
        Me.Rdo_Running.Location = New System.Drawing.Point(24, 24)
        Me.Rdo_Running.Name = "Rdo_Running"
        Me.Rdo_Running.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_Running.TabIndex = 0
        Me.Rdo_Running.Text = "Running"
        '
        'Rdo_Main_Switch
        '
        Me.Rdo_Main_Switch.AutoCheck = False
        Me.Rdo_Main_Switch.Location = New System.Drawing.Point(24, 54)
        Me.Rdo_Main_Switch.Name = "Rdo_Main_Switch"
        Me.Rdo_Main_Switch.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_Main_Switch.TabIndex = 1
        Me.Rdo_Main_Switch.Text = "Main Switch"
        '
        'Rdo_Main_Relay
        '
        Me.Rdo_Main_Relay.AutoCheck = False
        Me.Rdo_Main_Relay.Location = New System.Drawing.Point(24, 84)
        Me.Rdo_Main_Relay.Name = "Rdo_Main_Relay"
        Me.Rdo_Main_Relay.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_Main_Relay.TabIndex = 2
        Me.Rdo_Main_Relay.Text = "Main Relay"
        '
        'Rdo_Fuel_Relay
        '
        Me.Rdo_Fuel_Relay.AutoCheck = False
        Me.Rdo_Fuel_Relay.Location = New System.Drawing.Point(24, 114)
        Me.Rdo_Fuel_Relay.Name = "Rdo_Fuel_Relay"
        Me.Rdo_Fuel_Relay.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_Fuel_Relay.TabIndex = 3
        Me.Rdo_Fuel_Relay.Text = "Fuel Relay"
        '
        'Rdo_ETV_Relay
        '
        Me.Rdo_ETV_Relay.AutoCheck = False
        Me.Rdo_ETV_Relay.Location = New System.Drawing.Point(24, 144)
        Me.Rdo_ETV_Relay.Name = "Rdo_ETV_Relay"
        Me.Rdo_ETV_Relay.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_ETV_Relay.TabIndex = 4
        Me.Rdo_ETV_Relay.Text = "ETV Relay"
        '
        'Rdo_Engine_Start_Switch
        '
        Me.Rdo_Engine_Start_Switch.AutoCheck = False
        Me.Rdo_Engine_Start_Switch.Location = New System.Drawing.Point(24, 174)
        Me.Rdo_Engine_Start_Switch.Name = "Rdo_Engine_Start_Switch"
        Me.Rdo_Engine_Start_Switch.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_Engine_Start_Switch.TabIndex = 5
        Me.Rdo_Engine_Start_Switch.Text = "Engine Start Switch"
        '
        'Rdo_Starter_Switch
        '
        Me.Rdo_Starter_Switch.AutoCheck = False
        Me.Rdo_Starter_Switch.Location = New System.Drawing.Point(24, 204)
        Me.Rdo_Starter_Switch.Name = "Rdo_Starter_Switch"
        Me.Rdo_Starter_Switch.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_Starter_Switch.TabIndex = 6
        Me.Rdo_Starter_Switch.Text = "Starter Switch"
        '
        'Rdo_Engine_Stop_Lanyard_Switch
        '
        Me.Rdo_Engine_Stop_Lanyard_Switch.AutoCheck = False
        Me.Rdo_Engine_Stop_Lanyard_Switch.Location = New System.Drawing.Point(24, 234)
        Me.Rdo_Engine_Stop_Lanyard_Switch.Name = "Rdo_Engine_Stop_Lanyard_Switch"
        Me.Rdo_Engine_Stop_Lanyard_Switch.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_Engine_Stop_Lanyard_Switch.TabIndex = 7
        Me.Rdo_Engine_Stop_Lanyard_Switch.Text = "Engine Stop Lanyard Switch"
        '
        'Rdo_Overheat_Switch
        '
        Me.Rdo_Overheat_Switch.AutoCheck = False
        Me.Rdo_Overheat_Switch.Location = New System.Drawing.Point(24, 264)
        Me.Rdo_Overheat_Switch.Name = "Rdo_Overheat_Switch"
        Me.Rdo_Overheat_Switch.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_Overheat_Switch.TabIndex = 8
        Me.Rdo_Overheat_Switch.Text = "Overheat Switch"
        '
        'Rdo_Overheat_Thermoswitch
        '
        Me.Rdo_Overheat_Thermoswitch.AutoCheck = False
        Me.Rdo_Overheat_Thermoswitch.Location = New System.Drawing.Point(24, 294)
        Me.Rdo_Overheat_Thermoswitch.Name = "Rdo_Overheat_Thermoswitch"
        Me.Rdo_Overheat_Thermoswitch.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_Overheat_Thermoswitch.TabIndex = 9
        Me.Rdo_Overheat_Thermoswitch.Text = "Overheat Thermoswitch"
        '
        'Rdo_Water_Temp_Switch_Overheat
        '
        Me.Rdo_Water_Temp_Switch_Overheat.AutoCheck = False
        Me.Rdo_Water_Temp_Switch_Overheat.Location = New System.Drawing.Point(24, 324)
        Me.Rdo_Water_Temp_Switch_Overheat.Name = "Rdo_Water_Temp_Switch_Overheat"
        Me.Rdo_Water_Temp_Switch_Overheat.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_Water_Temp_Switch_Overheat.TabIndex = 10
        Me.Rdo_Water_Temp_Switch_Overheat.Text = "Water Temp Switch Overheat"
        '
        'Rdo_Oil_Pressure_Switch
        '
        Me.Rdo_Oil_Pressure_Switch.AutoCheck = False
        Me.Rdo_Oil_Pressure_Switch.Location = New System.Drawing.Point(24, 354)
        Me.Rdo_Oil_Pressure_Switch.Name = "Rdo_Oil_Pressure_Switch"
        Me.Rdo_Oil_Pressure_Switch.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_Oil_Pressure_Switch.TabIndex = 11
        Me.Rdo_Oil_Pressure_Switch.Text = "Oil Pressure Switch"
        '
        'Rdo_Oil_Level_Switch_Remote_Tank
        '
        Me.Rdo_Oil_Level_Switch_Remote_Tank.AutoCheck = False
        Me.Rdo_Oil_Level_Switch_Remote_Tank.Location = New System.Drawing.Point(24, 384)
        Me.Rdo_Oil_Level_Switch_Remote_Tank.Name = "Rdo_Oil_Level_Switch_Remote_Tank"
        Me.Rdo_Oil_Level_Switch_Remote_Tank.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_Oil_Level_Switch_Remote_Tank.TabIndex = 12
        Me.Rdo_Oil_Level_Switch_Remote_Tank.Text = "Oil Level Switch (Remote Tank)"
        '
        'Rdo_Oil_Level_Switch_1_Engine_Tank
        '
        Me.Rdo_Oil_Level_Switch_1_Engine_Tank.AutoCheck = False
        Me.Rdo_Oil_Level_Switch_1_Engine_Tank.Location = New System.Drawing.Point(24, 414)
        Me.Rdo_Oil_Level_Switch_1_Engine_Tank.Name = "Rdo_Oil_Level_Switch_1_Engine_Tank"
        Me.Rdo_Oil_Level_Switch_1_Engine_Tank.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_Oil_Level_Switch_1_Engine_Tank.TabIndex = 13
        Me.Rdo_Oil_Level_Switch_1_Engine_Tank.Text = "Oil Level Switch 1 (Engine Tank)"
        '
        'Rdo_Oil_Level_Switch_2_Engine_Tank
        '
        Me.Rdo_Oil_Level_Switch_2_Engine_Tank.AutoCheck = False
        Me.Rdo_Oil_Level_Switch_2_Engine_Tank.Location = New System.Drawing.Point(24, 444)
        Me.Rdo_Oil_Level_Switch_2_Engine_Tank.Name = "Rdo_Oil_Level_Switch_2_Engine_Tank"
        Me.Rdo_Oil_Level_Switch_2_Engine_Tank.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_Oil_Level_Switch_2_Engine_Tank.TabIndex = 14
        Me.Rdo_Oil_Level_Switch_2_Engine_Tank.Text = "Oil Level Switch 2 (Engine Tank)"
        '
        'Rdo_Oil_Level_Switch_3_Engine_Tank
        '
        Me.Rdo_Oil_Level_Switch_3_Engine_Tank.AutoCheck = False
        Me.Rdo_Oil_Level_Switch_3_Engine_Tank.Location = New System.Drawing.Point(24, 474)
        Me.Rdo_Oil_Level_Switch_3_Engine_Tank.Name = "Rdo_Oil_Level_Switch_3_Engine_Tank"
        Me.Rdo_Oil_Level_Switch_3_Engine_Tank.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_Oil_Level_Switch_3_Engine_Tank.TabIndex = 15
        Me.Rdo_Oil_Level_Switch_3_Engine_Tank.Text = "Oil Level Switch 3 (Engine Tank)"
        '
        'Rdo_Slant_Detection_Switch
        '
        Me.Rdo_Slant_Detection_Switch.AutoCheck = False
        Me.Rdo_Slant_Detection_Switch.Location = New System.Drawing.Point(324, 24)
        Me.Rdo_Slant_Detection_Switch.Name = "Rdo_Slant_Detection_Switch"
        Me.Rdo_Slant_Detection_Switch.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_Slant_Detection_Switch.TabIndex = 16
        Me.Rdo_Slant_Detection_Switch.Text = "Slant Detection Switch"
        '
        'Rdo_Water_Detection_Switch
        '
        Me.Rdo_Water_Detection_Switch.AutoCheck = False
        Me.Rdo_Water_Detection_Switch.Location = New System.Drawing.Point(324, 54)
        Me.Rdo_Water_Detection_Switch.Name = "Rdo_Water_Detection_Switch"
        Me.Rdo_Water_Detection_Switch.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_Water_Detection_Switch.TabIndex = 17
        Me.Rdo_Water_Detection_Switch.Text = "Water Detection Switch"
        '
        'Rdo_Steering_Sensor
        '
        Me.Rdo_Steering_Sensor.AutoCheck = False
        Me.Rdo_Steering_Sensor.Location = New System.Drawing.Point(324, 84)
        Me.Rdo_Steering_Sensor.Name = "Rdo_Steering_Sensor"
        Me.Rdo_Steering_Sensor.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_Steering_Sensor.TabIndex = 18
        Me.Rdo_Steering_Sensor.Text = "Steering Sensor"
        '
        'Rdo_Throttle_Switch
        '
        Me.Rdo_Throttle_Switch.AutoCheck = False
        Me.Rdo_Throttle_Switch.Location = New System.Drawing.Point(324, 114)
        Me.Rdo_Throttle_Switch.Name = "Rdo_Throttle_Switch"
        Me.Rdo_Throttle_Switch.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_Throttle_Switch.TabIndex = 19
        Me.Rdo_Throttle_Switch.Text = "Throttle Switch"
        '
        'Rdo_APS_Full_Close
        '
        Me.Rdo_APS_Full_Close.AutoCheck = False
        Me.Rdo_APS_Full_Close.Location = New System.Drawing.Point(324, 144)
        Me.Rdo_APS_Full_Close.Name = "Rdo_APS_Full_Close"
        Me.Rdo_APS_Full_Close.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_APS_Full_Close.TabIndex = 20
        Me.Rdo_APS_Full_Close.Text = "APS Full Close"
        '
        'Rdo_Reverse_Switch
        '
        Me.Rdo_Reverse_Switch.AutoCheck = False
        Me.Rdo_Reverse_Switch.Location = New System.Drawing.Point(324, 174)
        Me.Rdo_Reverse_Switch.Name = "Rdo_Reverse_Switch"
        Me.Rdo_Reverse_Switch.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_Reverse_Switch.TabIndex = 21
        Me.Rdo_Reverse_Switch.Text = "Reverse Switch"
        '
        'Rdo_Shift_Position_Switch
        '
        Me.Rdo_Shift_Position_Switch.AutoCheck = False
        Me.Rdo_Shift_Position_Switch.Location = New System.Drawing.Point(324, 204)
        Me.Rdo_Shift_Position_Switch.Name = "Rdo_Shift_Position_Switch"
        Me.Rdo_Shift_Position_Switch.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_Shift_Position_Switch.TabIndex = 22
        Me.Rdo_Shift_Position_Switch.Text = "Shift Position Switch"
        '
        'Rdo_Shift_Cut_off_Switch
        '
        Me.Rdo_Shift_Cut_off_Switch.AutoCheck = False
        Me.Rdo_Shift_Cut_off_Switch.Location = New System.Drawing.Point(324, 234)
        Me.Rdo_Shift_Cut_off_Switch.Name = "Rdo_Shift_Cut_off_Switch"
        Me.Rdo_Shift_Cut_off_Switch.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_Shift_Cut_off_Switch.TabIndex = 23
        Me.Rdo_Shift_Cut_off_Switch.Text = "Shift Cut-off Switch"
        '
        'Rdo_No_Wake_Mode_Switch
        '
        Me.Rdo_No_Wake_Mode_Switch.AutoCheck = False
        Me.Rdo_No_Wake_Mode_Switch.Location = New System.Drawing.Point(324, 264)
        Me.Rdo_No_Wake_Mode_Switch.Name = "Rdo_No_Wake_Mode_Switch"
        Me.Rdo_No_Wake_Mode_Switch.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_No_Wake_Mode_Switch.TabIndex = 24
        Me.Rdo_No_Wake_Mode_Switch.Text = "No Wake Mode Switch"
        '
        'Rdo_No_Wake_Cruise_Assist_Switch_Plus
        '
        Me.Rdo_No_Wake_Cruise_Assist_Switch_Plus.AutoCheck = False
        Me.Rdo_No_Wake_Cruise_Assist_Switch_Plus.Location = New System.Drawing.Point(324, 294)
        Me.Rdo_No_Wake_Cruise_Assist_Switch_Plus.Name = "Rdo_No_Wake_Cruise_Assist_Switch_Plus"
        Me.Rdo_No_Wake_Cruise_Assist_Switch_Plus.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_No_Wake_Cruise_Assist_Switch_Plus.TabIndex = 25
        Me.Rdo_No_Wake_Cruise_Assist_Switch_Plus.Text = "No Wake Cruise Assist +"
        '
        'Rdo_No_Wake_Cruise_Assist_Switch_Minus
        '
        Me.Rdo_No_Wake_Cruise_Assist_Switch_Minus.AutoCheck = False
        Me.Rdo_No_Wake_Cruise_Assist_Switch_Minus.Location = New System.Drawing.Point(324, 324)
        Me.Rdo_No_Wake_Cruise_Assist_Switch_Minus.Name = "Rdo_No_Wake_Cruise_Assist_Switch_Minus"
        Me.Rdo_No_Wake_Cruise_Assist_Switch_Minus.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_No_Wake_Cruise_Assist_Switch_Minus.TabIndex = 26
        Me.Rdo_No_Wake_Cruise_Assist_Switch_Minus.Text = "No Wake Cruise Assist -"
        '
        'Rdo_Cruise_Assist_Switch
        '
        Me.Rdo_Cruise_Assist_Switch.AutoCheck = False
        Me.Rdo_Cruise_Assist_Switch.Location = New System.Drawing.Point(324, 354)
        Me.Rdo_Cruise_Assist_Switch.Name = "Rdo_Cruise_Assist_Switch"
        Me.Rdo_Cruise_Assist_Switch.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_Cruise_Assist_Switch.TabIndex = 27
        Me.Rdo_Cruise_Assist_Switch.Text = "Cruise Assist Switch"
        '
        'Rdo_Cruise_Assist_UP
        '
        Me.Rdo_Cruise_Assist_UP.AutoCheck = False
        Me.Rdo_Cruise_Assist_UP.Location = New System.Drawing.Point(324, 384)
        Me.Rdo_Cruise_Assist_UP.Name = "Rdo_Cruise_Assist_UP"
        Me.Rdo_Cruise_Assist_UP.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_Cruise_Assist_UP.TabIndex = 28
        Me.Rdo_Cruise_Assist_UP.Text = "Cruise Assist Up"
        '
        'Rdo_Cruise_Assist_DOWN
        '
        Me.Rdo_Cruise_Assist_DOWN.AutoCheck = False
        Me.Rdo_Cruise_Assist_DOWN.Location = New System.Drawing.Point(324, 414)
        Me.Rdo_Cruise_Assist_DOWN.Name = "Rdo_Cruise_Assist_DOWN"
        Me.Rdo_Cruise_Assist_DOWN.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_Cruise_Assist_DOWN.TabIndex = 29
        Me.Rdo_Cruise_Assist_DOWN.Text = "Cruise Assist Down"
        '
        'Rdo_Over_Rev_Control_Release_Lead
        '
        Me.Rdo_Over_Rev_Control_Release_Lead.AutoCheck = False
        Me.Rdo_Over_Rev_Control_Release_Lead.Location = New System.Drawing.Point(324, 444)
        Me.Rdo_Over_Rev_Control_Release_Lead.Name = "Rdo_Over_Rev_Control_Release_Lead"
        Me.Rdo_Over_Rev_Control_Release_Lead.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_Over_Rev_Control_Release_Lead.TabIndex = 30
        Me.Rdo_Over_Rev_Control_Release_Lead.Text = "Over-Rev Control Release Lead"
        '
        'Rdo_Dual_Engine_System_Switch
        '
        Me.Rdo_Dual_Engine_System_Switch.AutoCheck = False
        Me.Rdo_Dual_Engine_System_Switch.Location = New System.Drawing.Point(324, 474)
        Me.Rdo_Dual_Engine_System_Switch.Name = "Rdo_Dual_Engine_System_Switch"
        Me.Rdo_Dual_Engine_System_Switch.Size = New System.Drawing.Size(280, 22)
        Me.Rdo_Dual_Engine_System_Switch.TabIndex = 31
        Me.Rdo_Dual_Engine_System_Switch.Text = "Dual Engine System Switch"
        '
        'GroupBox_Firing
        '
        Me.GroupBox_Firing.Controls.Add(Me.Rbo_Engine_Firing_Indicator_Cylinder_1)
        Me.GroupBox_Firing.Controls.Add(Me.Rbo_Engine_Firing_Indicator_Cylinder_2)
        Me.GroupBox_Firing.Controls.Add(Me.Rbo_Engine_Firing_Indicator_Cylinder_3)
        Me.GroupBox_Firing.Controls.Add(Me.Rbo_Engine_Firing_Indicator_Cylinder_4)
        Me.GroupBox_Firing.Controls.Add(Me.Rbo_Engine_Firing_Indicator_Cylinder_5)
        Me.GroupBox_Firing.Controls.Add(Me.Rbo_Engine_Firing_Indicator_Cylinder_6)
        Me.GroupBox_Firing.Location = New System.Drawing.Point(640, 16)
        Me.GroupBox_Firing.Name = "GroupBox_Firing"
        Me.GroupBox_Firing.Size = New System.Drawing.Size(300, 220)
        Me.GroupBox_Firing.TabIndex = 32
        Me.GroupBox_Firing.Text = "Engine Firing"
        '
        'Rbo_Engine_Firing_Indicator_Cylinder_1
        '
        Me.Rbo_Engine_Firing_Indicator_Cylinder_1.AutoCheck = False
        Me.Rbo_Engine_Firing_Indicator_Cylinder_1.Location = New System.Drawing.Point(16, 26)
        Me.Rbo_Engine_Firing_Indicator_Cylinder_1.Name = "Rbo_Engine_Firing_Indicator_Cylinder_1"
        Me.Rbo_Engine_Firing_Indicator_Cylinder_1.Size = New System.Drawing.Size(260, 22)
        Me.Rbo_Engine_Firing_Indicator_Cylinder_1.TabIndex = 0
        Me.Rbo_Engine_Firing_Indicator_Cylinder_1.Text = "Cylinder 1"
        '
        'Rbo_Engine_Firing_Indicator_Cylinder_2
        '
        Me.Rbo_Engine_Firing_Indicator_Cylinder_2.AutoCheck = False
        Me.Rbo_Engine_Firing_Indicator_Cylinder_2.Location = New System.Drawing.Point(16, 56)
        Me.Rbo_Engine_Firing_Indicator_Cylinder_2.Name = "Rbo_Engine_Firing_Indicator_Cylinder_2"
        Me.Rbo_Engine_Firing_Indicator_Cylinder_2.Size = New System.Drawing.Size(260, 22)
        Me.Rbo_Engine_Firing_Indicator_Cylinder_2.TabIndex = 1
        Me.Rbo_Engine_Firing_Indicator_Cylinder_2.Text = "Cylinder 2"
        '
        'Rbo_Engine_Firing_Indicator_Cylinder_3
        '
        Me.Rbo_Engine_Firing_Indicator_Cylinder_3.AutoCheck = False
        Me.Rbo_Engine_Firing_Indicator_Cylinder_3.Location = New System.Drawing.Point(16, 86)
        Me.Rbo_Engine_Firing_Indicator_Cylinder_3.Name = "Rbo_Engine_Firing_Indicator_Cylinder_3"
        Me.Rbo_Engine_Firing_Indicator_Cylinder_3.Size = New System.Drawing.Size(260, 22)
        Me.Rbo_Engine_Firing_Indicator_Cylinder_3.TabIndex = 2
        Me.Rbo_Engine_Firing_Indicator_Cylinder_3.Text = "Cylinder 3"
        '
        'Rbo_Engine_Firing_Indicator_Cylinder_4
        '
        Me.Rbo_Engine_Firing_Indicator_Cylinder_4.AutoCheck = False
        Me.Rbo_Engine_Firing_Indicator_Cylinder_4.Location = New System.Drawing.Point(16, 116)
        Me.Rbo_Engine_Firing_Indicator_Cylinder_4.Name = "Rbo_Engine_Firing_Indicator_Cylinder_4"
        Me.Rbo_Engine_Firing_Indicator_Cylinder_4.Size = New System.Drawing.Size(260, 22)
        Me.Rbo_Engine_Firing_Indicator_Cylinder_4.TabIndex = 3
        Me.Rbo_Engine_Firing_Indicator_Cylinder_4.Text = "Cylinder 4"
        '
        'Rbo_Engine_Firing_Indicator_Cylinder_5
        '
        Me.Rbo_Engine_Firing_Indicator_Cylinder_5.AutoCheck = False
        Me.Rbo_Engine_Firing_Indicator_Cylinder_5.Location = New System.Drawing.Point(16, 146)
        Me.Rbo_Engine_Firing_Indicator_Cylinder_5.Name = "Rbo_Engine_Firing_Indicator_Cylinder_5"
        Me.Rbo_Engine_Firing_Indicator_Cylinder_5.Size = New System.Drawing.Size(260, 22)
        Me.Rbo_Engine_Firing_Indicator_Cylinder_5.TabIndex = 4
        Me.Rbo_Engine_Firing_Indicator_Cylinder_5.Text = "Cylinder 5"
        '
        'Rbo_Engine_Firing_Indicator_Cylinder_6
        '
        Me.Rbo_Engine_Firing_Indicator_Cylinder_6.AutoCheck = False
        Me.Rbo_Engine_Firing_Indicator_Cylinder_6.Location = New System.Drawing.Point(16, 176)
        Me.Rbo_Engine_Firing_Indicator_Cylinder_6.Name = "Rbo_Engine_Firing_Indicator_Cylinder_6"
        Me.Rbo_Engine_Firing_Indicator_Cylinder_6.Size = New System.Drawing.Size(260, 22)
        Me.Rbo_Engine_Firing_Indicator_Cylinder_6.TabIndex = 5
        Me.Rbo_Engine_Firing_Indicator_Cylinder_6.Text = "Cylinder 6"
        '
        'Cap_TextBox_MPEM_Hours
        '
        Me.Cap_TextBox_MPEM_Hours.AutoSize = True
        Me.Cap_TextBox_MPEM_Hours.Location = New System.Drawing.Point(24, 27)
        Me.Cap_TextBox_MPEM_Hours.Name = "Cap_TextBox_MPEM_Hours"
        Me.Cap_TextBox_MPEM_Hours.Size = New System.Drawing.Size(76, 15)
        Me.Cap_TextBox_MPEM_Hours.TabIndex = 0
        Me.Cap_TextBox_MPEM_Hours.Text = "MPEM Hours"
        '
        'TextBox_MPEM_Hours
        '
        Me.TextBox_MPEM_Hours.Location = New System.Drawing.Point(214, 24)
        Me.TextBox_MPEM_Hours.Name = "TextBox_MPEM_Hours"
        Me.TextBox_MPEM_Hours.ReadOnly = True
        Me.TextBox_MPEM_Hours.Size = New System.Drawing.Size(260, 20)
        Me.TextBox_MPEM_Hours.TabIndex = 1
        '
        'Cap_TextBox_MPEM_Service_Hours
        '
        Me.Cap_TextBox_MPEM_Service_Hours.AutoSize = True
        Me.Cap_TextBox_MPEM_Service_Hours.Location = New System.Drawing.Point(24, 57)
        Me.Cap_TextBox_MPEM_Service_Hours.Name = "Cap_TextBox_MPEM_Service_Hours"
        Me.Cap_TextBox_MPEM_Service_Hours.Size = New System.Drawing.Size(139, 15)
        Me.Cap_TextBox_MPEM_Service_Hours.TabIndex = 2
        Me.Cap_TextBox_MPEM_Service_Hours.Text = "Hours Since Service"
        '
        'TextBox_MPEM_Service_Hours
        '
        Me.TextBox_MPEM_Service_Hours.Location = New System.Drawing.Point(214, 54)
        Me.TextBox_MPEM_Service_Hours.Name = "TextBox_MPEM_Service_Hours"
        Me.TextBox_MPEM_Service_Hours.ReadOnly = True
        Me.TextBox_MPEM_Service_Hours.Size = New System.Drawing.Size(260, 20)
        Me.TextBox_MPEM_Service_Hours.TabIndex = 3
        '
        'Cap_TextBox_MPEM_BRP_Assembly_Number
        '
        Me.Cap_TextBox_MPEM_BRP_Assembly_Number.AutoSize = True
        Me.Cap_TextBox_MPEM_BRP_Assembly_Number.Location = New System.Drawing.Point(24, 87)
        Me.Cap_TextBox_MPEM_BRP_Assembly_Number.Name = "Cap_TextBox_MPEM_BRP_Assembly_Number"
        Me.Cap_TextBox_MPEM_BRP_Assembly_Number.Size = New System.Drawing.Size(111, 15)
        Me.Cap_TextBox_MPEM_BRP_Assembly_Number.TabIndex = 4
        Me.Cap_TextBox_MPEM_BRP_Assembly_Number.Text = "Assembly Number"
        '
        'TextBox_MPEM_BRP_Assembly_Number
        '
        Me.TextBox_MPEM_BRP_Assembly_Number.Location = New System.Drawing.Point(214, 84)
        Me.TextBox_MPEM_BRP_Assembly_Number.Name = "TextBox_MPEM_BRP_Assembly_Number"
        Me.TextBox_MPEM_BRP_Assembly_Number.ReadOnly = True
        Me.TextBox_MPEM_BRP_Assembly_Number.Size = New System.Drawing.Size(260, 20)
        Me.TextBox_MPEM_BRP_Assembly_Number.TabIndex = 5
        '
        'Cap_TextBox_MPEM_BRP_Vehicle_Identification
        '
        Me.Cap_TextBox_MPEM_BRP_Vehicle_Identification.AutoSize = True
        Me.Cap_TextBox_MPEM_BRP_Vehicle_Identification.Location = New System.Drawing.Point(24, 117)
        Me.Cap_TextBox_MPEM_BRP_Vehicle_Identification.Name = "Cap_TextBox_MPEM_BRP_Vehicle_Identification"
        Me.Cap_TextBox_MPEM_BRP_Vehicle_Identification.Size = New System.Drawing.Size(160, 15)
        Me.Cap_TextBox_MPEM_BRP_Vehicle_Identification.TabIndex = 6
        Me.Cap_TextBox_MPEM_BRP_Vehicle_Identification.Text = "Vehicle Identification"
        '
        'TextBox_MPEM_BRP_Vehicle_Identification
        '
        Me.TextBox_MPEM_BRP_Vehicle_Identification.Location = New System.Drawing.Point(214, 114)
        Me.TextBox_MPEM_BRP_Vehicle_Identification.Name = "TextBox_MPEM_BRP_Vehicle_Identification"
        Me.TextBox_MPEM_BRP_Vehicle_Identification.ReadOnly = True
        Me.TextBox_MPEM_BRP_Vehicle_Identification.Size = New System.Drawing.Size(260, 20)
        Me.TextBox_MPEM_BRP_Vehicle_Identification.TabIndex = 7
        '
        'Cap_TextBox_MPEM_BRP_Software_Number
        '
        Me.Cap_TextBox_MPEM_BRP_Software_Number.AutoSize = True
        Me.Cap_TextBox_MPEM_BRP_Software_Number.Location = New System.Drawing.Point(24, 147)
        Me.Cap_TextBox_MPEM_BRP_Software_Number.Name = "Cap_TextBox_MPEM_BRP_Software_Number"
        Me.Cap_TextBox_MPEM_BRP_Software_Number.Size = New System.Drawing.Size(111, 15)
        Me.Cap_TextBox_MPEM_BRP_Software_Number.TabIndex = 8
        Me.Cap_TextBox_MPEM_BRP_Software_Number.Text = "Software Number"
        '
        'TextBox_MPEM_BRP_Software_Number
        '
        Me.TextBox_MPEM_BRP_Software_Number.Location = New System.Drawing.Point(214, 144)
        Me.TextBox_MPEM_BRP_Software_Number.Name = "TextBox_MPEM_BRP_Software_Number"
        Me.TextBox_MPEM_BRP_Software_Number.ReadOnly = True
        Me.TextBox_MPEM_BRP_Software_Number.Size = New System.Drawing.Size(260, 20)
        Me.TextBox_MPEM_BRP_Software_Number.TabIndex = 9
        '
        'Cap_TextBox_MPEM_Control_Number
        '
        Me.Cap_TextBox_MPEM_Control_Number.AutoSize = True
        Me.Cap_TextBox_MPEM_Control_Number.Location = New System.Drawing.Point(24, 177)
        Me.Cap_TextBox_MPEM_Control_Number.Name = "Cap_TextBox_MPEM_Control_Number"
        Me.Cap_TextBox_MPEM_Control_Number.Size = New System.Drawing.Size(104, 15)
        Me.Cap_TextBox_MPEM_Control_Number.TabIndex = 10
        Me.Cap_TextBox_MPEM_Control_Number.Text = "Control Number"
        '
        'TextBox_MPEM_Control_Number
        '
        Me.TextBox_MPEM_Control_Number.Location = New System.Drawing.Point(214, 174)
        Me.TextBox_MPEM_Control_Number.Name = "TextBox_MPEM_Control_Number"
        Me.TextBox_MPEM_Control_Number.ReadOnly = True
        Me.TextBox_MPEM_Control_Number.Size = New System.Drawing.Size(260, 20)
        Me.TextBox_MPEM_Control_Number.TabIndex = 11
        '
        'Cap_TextBox_MPEM_Diagnosis_Version
        '
        Me.Cap_TextBox_MPEM_Diagnosis_Version.AutoSize = True
        Me.Cap_TextBox_MPEM_Diagnosis_Version.Location = New System.Drawing.Point(24, 207)
        Me.Cap_TextBox_MPEM_Diagnosis_Version.Name = "Cap_TextBox_MPEM_Diagnosis_Version"
        Me.Cap_TextBox_MPEM_Diagnosis_Version.Size = New System.Drawing.Size(125, 15)
        Me.Cap_TextBox_MPEM_Diagnosis_Version.TabIndex = 12
        Me.Cap_TextBox_MPEM_Diagnosis_Version.Text = "Diagnosis Version"
        '
        'TextBox_MPEM_Diagnosis_Version
        '
        Me.TextBox_MPEM_Diagnosis_Version.Location = New System.Drawing.Point(214, 204)
        Me.TextBox_MPEM_Diagnosis_Version.Name = "TextBox_MPEM_Diagnosis_Version"
        Me.TextBox_MPEM_Diagnosis_Version.ReadOnly = True
        Me.TextBox_MPEM_Diagnosis_Version.Size = New System.Drawing.Size(260, 20)
        Me.TextBox_MPEM_Diagnosis_Version.TabIndex = 13
        '
        'Cap_TextBox_MPEM_RFI_Module1
        '
        Me.Cap_TextBox_MPEM_RFI_Module1.AutoSize = True
        Me.Cap_TextBox_MPEM_RFI_Module1.Location = New System.Drawing.Point(24, 237)
        Me.Cap_TextBox_MPEM_RFI_Module1.Name = "Cap_TextBox_MPEM_RFI_Module1"
        Me.Cap_TextBox_MPEM_RFI_Module1.Size = New System.Drawing.Size(90, 15)
        Me.Cap_TextBox_MPEM_RFI_Module1.TabIndex = 14
        Me.Cap_TextBox_MPEM_RFI_Module1.Text = "RFI Module 1"
        '
        'TextBox_MPEM_RFI_Module1
        '
        Me.TextBox_MPEM_RFI_Module1.Location = New System.Drawing.Point(214, 234)
        Me.TextBox_MPEM_RFI_Module1.Name = "TextBox_MPEM_RFI_Module1"
        Me.TextBox_MPEM_RFI_Module1.ReadOnly = True
        Me.TextBox_MPEM_RFI_Module1.Size = New System.Drawing.Size(260, 20)
        Me.TextBox_MPEM_RFI_Module1.TabIndex = 15
        '
        'Cap_TextBox_MPEM_RFI_Module2
        '
        Me.Cap_TextBox_MPEM_RFI_Module2.AutoSize = True
        Me.Cap_TextBox_MPEM_RFI_Module2.Location = New System.Drawing.Point(24, 267)
        Me.Cap_TextBox_MPEM_RFI_Module2.Name = "Cap_TextBox_MPEM_RFI_Module2"
        Me.Cap_TextBox_MPEM_RFI_Module2.Size = New System.Drawing.Size(90, 15)
        Me.Cap_TextBox_MPEM_RFI_Module2.TabIndex = 16
        Me.Cap_TextBox_MPEM_RFI_Module2.Text = "RFI Module 2"
        '
        'TextBox_MPEM_RFI_Module2
        '
        Me.TextBox_MPEM_RFI_Module2.Location = New System.Drawing.Point(214, 264)
        Me.TextBox_MPEM_RFI_Module2.Name = "TextBox_MPEM_RFI_Module2"
        Me.TextBox_MPEM_RFI_Module2.ReadOnly = True
        Me.TextBox_MPEM_RFI_Module2.Size = New System.Drawing.Size(260, 20)
        Me.TextBox_MPEM_RFI_Module2.TabIndex = 17
        '
        'Cap_TextBox_MPEM_RFI_Module3
        '
        Me.Cap_TextBox_MPEM_RFI_Module3.AutoSize = True
        Me.Cap_TextBox_MPEM_RFI_Module3.Location = New System.Drawing.Point(24, 297)
        Me.Cap_TextBox_MPEM_RFI_Module3.Name = "Cap_TextBox_MPEM_RFI_Module3"
        Me.Cap_TextBox_MPEM_RFI_Module3.Size = New System.Drawing.Size(90, 15)
        Me.Cap_TextBox_MPEM_RFI_Module3.TabIndex = 18
        Me.Cap_TextBox_MPEM_RFI_Module3.Text = "RFI Module 3"
        '
        'TextBox_MPEM_RFI_Module3
        '
        Me.TextBox_MPEM_RFI_Module3.Location = New System.Drawing.Point(214, 294)
        Me.TextBox_MPEM_RFI_Module3.Name = "TextBox_MPEM_RFI_Module3"
        Me.TextBox_MPEM_RFI_Module3.ReadOnly = True
        Me.TextBox_MPEM_RFI_Module3.Size = New System.Drawing.Size(260, 20)
        Me.TextBox_MPEM_RFI_Module3.TabIndex = 19
        '
        'Cap_TextBox_Module_Compatibility_Identification
        '
        Me.Cap_TextBox_Module_Compatibility_Identification.AutoSize = True
        Me.Cap_TextBox_Module_Compatibility_Identification.Location = New System.Drawing.Point(24, 27)
        Me.Cap_TextBox_Module_Compatibility_Identification.Name = "Cap_TextBox_Module_Compatibility_Identification"
        Me.Cap_TextBox_Module_Compatibility_Identification.Size = New System.Drawing.Size(251, 15)
        Me.Cap_TextBox_Module_Compatibility_Identification.TabIndex = 0
        Me.Cap_TextBox_Module_Compatibility_Identification.Text = "Module Compatibility Identification"
        '
        'TextBox_Module_Compatibility_Identification
        '
        Me.TextBox_Module_Compatibility_Identification.Location = New System.Drawing.Point(274, 24)
        Me.TextBox_Module_Compatibility_Identification.Name = "TextBox_Module_Compatibility_Identification"
        Me.TextBox_Module_Compatibility_Identification.ReadOnly = True
        Me.TextBox_Module_Compatibility_Identification.Size = New System.Drawing.Size(260, 20)
        Me.TextBox_Module_Compatibility_Identification.TabIndex = 1
        '
        'Cap_TextBox_ECM_Hardware_Number
        '
        Me.Cap_TextBox_ECM_Hardware_Number.AutoSize = True
        Me.Cap_TextBox_ECM_Hardware_Number.Location = New System.Drawing.Point(24, 57)
        Me.Cap_TextBox_ECM_Hardware_Number.Name = "Cap_TextBox_ECM_Hardware_Number"
        Me.Cap_TextBox_ECM_Hardware_Number.Size = New System.Drawing.Size(251, 15)
        Me.Cap_TextBox_ECM_Hardware_Number.TabIndex = 2
        Me.Cap_TextBox_ECM_Hardware_Number.Text = "Hardware Number"
        '
        'TextBox_ECM_Hardware_Number
        '
        Me.TextBox_ECM_Hardware_Number.Location = New System.Drawing.Point(274, 54)
        Me.TextBox_ECM_Hardware_Number.Name = "TextBox_ECM_Hardware_Number"
        Me.TextBox_ECM_Hardware_Number.ReadOnly = True
        Me.TextBox_ECM_Hardware_Number.Size = New System.Drawing.Size(260, 20)
        Me.TextBox_ECM_Hardware_Number.TabIndex = 3
        '
        'Cap_TextBox_ECM_Fingerprint
        '
        Me.Cap_TextBox_ECM_Fingerprint.AutoSize = True
        Me.Cap_TextBox_ECM_Fingerprint.Location = New System.Drawing.Point(24, 87)
        Me.Cap_TextBox_ECM_Fingerprint.Name = "Cap_TextBox_ECM_Fingerprint"
        Me.Cap_TextBox_ECM_Fingerprint.Size = New System.Drawing.Size(251, 15)
        Me.Cap_TextBox_ECM_Fingerprint.TabIndex = 4
        Me.Cap_TextBox_ECM_Fingerprint.Text = "Code Modification Fingerprint"
        '
        'TextBox_ECM_Fingerprint
        '
        Me.TextBox_ECM_Fingerprint.Location = New System.Drawing.Point(274, 84)
        Me.TextBox_ECM_Fingerprint.Name = "TextBox_ECM_Fingerprint"
        Me.TextBox_ECM_Fingerprint.ReadOnly = True
        Me.TextBox_ECM_Fingerprint.Size = New System.Drawing.Size(260, 20)
        Me.TextBox_ECM_Fingerprint.TabIndex = 5
        '
        'Cap_TextBox_Cluster_Diagnosis_Code_Bytes
        '
        Me.Cap_TextBox_Cluster_Diagnosis_Code_Bytes.AutoSize = True
        Me.Cap_TextBox_Cluster_Diagnosis_Code_Bytes.Location = New System.Drawing.Point(24, 27)
        Me.Cap_TextBox_Cluster_Diagnosis_Code_Bytes.Name = "Cap_TextBox_Cluster_Diagnosis_Code_Bytes"
        Me.Cap_TextBox_Cluster_Diagnosis_Code_Bytes.Size = New System.Drawing.Size(146, 15)
        Me.Cap_TextBox_Cluster_Diagnosis_Code_Bytes.TabIndex = 0
        Me.Cap_TextBox_Cluster_Diagnosis_Code_Bytes.Text = "Diagnosis Code Bytes"
        '
        'TextBox_Cluster_Diagnosis_Code_Bytes
        '
        Me.TextBox_Cluster_Diagnosis_Code_Bytes.Location = New System.Drawing.Point(234, 24)
        Me.TextBox_Cluster_Diagnosis_Code_Bytes.Name = "TextBox_Cluster_Diagnosis_Code_Bytes"
        Me.TextBox_Cluster_Diagnosis_Code_Bytes.ReadOnly = True
        Me.TextBox_Cluster_Diagnosis_Code_Bytes.Size = New System.Drawing.Size(220, 20)
        Me.TextBox_Cluster_Diagnosis_Code_Bytes.TabIndex = 1
        '
        'Cap_TextBox_Cluster_BRP_Part_Number
        '
        Me.Cap_TextBox_Cluster_BRP_Part_Number.AutoSize = True
        Me.Cap_TextBox_Cluster_BRP_Part_Number.Location = New System.Drawing.Point(24, 57)
        Me.Cap_TextBox_Cluster_BRP_Part_Number.Name = "Cap_TextBox_Cluster_BRP_Part_Number"
        Me.Cap_TextBox_Cluster_BRP_Part_Number.Size = New System.Drawing.Size(83, 15)
        Me.Cap_TextBox_Cluster_BRP_Part_Number.TabIndex = 2
        Me.Cap_TextBox_Cluster_BRP_Part_Number.Text = "Part Number"
        '
        'TextBox_Cluster_BRP_Part_Number
        '
        Me.TextBox_Cluster_BRP_Part_Number.Location = New System.Drawing.Point(234, 54)
        Me.TextBox_Cluster_BRP_Part_Number.Name = "TextBox_Cluster_BRP_Part_Number"
        Me.TextBox_Cluster_BRP_Part_Number.ReadOnly = True
        Me.TextBox_Cluster_BRP_Part_Number.Size = New System.Drawing.Size(220, 20)
        Me.TextBox_Cluster_BRP_Part_Number.TabIndex = 3
        '
        'Cap_TextBox_Cluster_Supplier_Part_Number
        '
        Me.Cap_TextBox_Cluster_Supplier_Part_Number.AutoSize = True
        Me.Cap_TextBox_Cluster_Supplier_Part_Number.Location = New System.Drawing.Point(24, 87)
        Me.Cap_TextBox_Cluster_Supplier_Part_Number.Name = "Cap_TextBox_Cluster_Supplier_Part_Number"
        Me.Cap_TextBox_Cluster_Supplier_Part_Number.Size = New System.Drawing.Size(146, 15)
        Me.Cap_TextBox_Cluster_Supplier_Part_Number.TabIndex = 4
        Me.Cap_TextBox_Cluster_Supplier_Part_Number.Text = "Supplier Part Number"
        '
        'TextBox_Cluster_Supplier_Part_Number
        '
        Me.TextBox_Cluster_Supplier_Part_Number.Location = New System.Drawing.Point(234, 84)
        Me.TextBox_Cluster_Supplier_Part_Number.Name = "TextBox_Cluster_Supplier_Part_Number"
        Me.TextBox_Cluster_Supplier_Part_Number.ReadOnly = True
        Me.TextBox_Cluster_Supplier_Part_Number.Size = New System.Drawing.Size(220, 20)
        Me.TextBox_Cluster_Supplier_Part_Number.TabIndex = 5
        '
        'Cap_TextBox_Cluster_Serial_Number
        '
        Me.Cap_TextBox_Cluster_Serial_Number.AutoSize = True
        Me.Cap_TextBox_Cluster_Serial_Number.Location = New System.Drawing.Point(24, 117)
        Me.Cap_TextBox_Cluster_Serial_Number.Name = "Cap_TextBox_Cluster_Serial_Number"
        Me.Cap_TextBox_Cluster_Serial_Number.Size = New System.Drawing.Size(97, 15)
        Me.Cap_TextBox_Cluster_Serial_Number.TabIndex = 6
        Me.Cap_TextBox_Cluster_Serial_Number.Text = "Serial Number"
        '
        'TextBox_Cluster_Serial_Number
        '
        Me.TextBox_Cluster_Serial_Number.Location = New System.Drawing.Point(234, 114)
        Me.TextBox_Cluster_Serial_Number.Name = "TextBox_Cluster_Serial_Number"
        Me.TextBox_Cluster_Serial_Number.ReadOnly = True
        Me.TextBox_Cluster_Serial_Number.Size = New System.Drawing.Size(220, 20)
        Me.TextBox_Cluster_Serial_Number.TabIndex = 7
        '
        'Cap_TextBox_Cluster_BRP_Calibration_Number
        '
        Me.Cap_TextBox_Cluster_BRP_Calibration_Number.AutoSize = True
        Me.Cap_TextBox_Cluster_BRP_Calibration_Number.Location = New System.Drawing.Point(24, 147)
        Me.Cap_TextBox_Cluster_BRP_Calibration_Number.Name = "Cap_TextBox_Cluster_BRP_Calibration_Number"
        Me.Cap_TextBox_Cluster_BRP_Calibration_Number.Size = New System.Drawing.Size(132, 15)
        Me.Cap_TextBox_Cluster_BRP_Calibration_Number.TabIndex = 8
        Me.Cap_TextBox_Cluster_BRP_Calibration_Number.Text = "Calibration Number"
        '
        'TextBox_Cluster_BRP_Calibration_Number
        '
        Me.TextBox_Cluster_BRP_Calibration_Number.Location = New System.Drawing.Point(234, 144)
        Me.TextBox_Cluster_BRP_Calibration_Number.Name = "TextBox_Cluster_BRP_Calibration_Number"
        Me.TextBox_Cluster_BRP_Calibration_Number.ReadOnly = True
        Me.TextBox_Cluster_BRP_Calibration_Number.Size = New System.Drawing.Size(220, 20)
        Me.TextBox_Cluster_BRP_Calibration_Number.TabIndex = 9
        '
        'Cap_TextBox_Cluster_Supplier_Software_Number
        '
        Me.Cap_TextBox_Cluster_Supplier_Software_Number.AutoSize = True
        Me.Cap_TextBox_Cluster_Supplier_Software_Number.Location = New System.Drawing.Point(24, 177)
        Me.Cap_TextBox_Cluster_Supplier_Software_Number.Name = "Cap_TextBox_Cluster_Supplier_Software_Number"
        Me.Cap_TextBox_Cluster_Supplier_Software_Number.Size = New System.Drawing.Size(174, 15)
        Me.Cap_TextBox_Cluster_Supplier_Software_Number.TabIndex = 10
        Me.Cap_TextBox_Cluster_Supplier_Software_Number.Text = "Supplier Software Number"
        '
        'TextBox_Cluster_Supplier_Software_Number
        '
        Me.TextBox_Cluster_Supplier_Software_Number.Location = New System.Drawing.Point(234, 174)
        Me.TextBox_Cluster_Supplier_Software_Number.Name = "TextBox_Cluster_Supplier_Software_Number"
        Me.TextBox_Cluster_Supplier_Software_Number.ReadOnly = True
        Me.TextBox_Cluster_Supplier_Software_Number.Size = New System.Drawing.Size(220, 20)
        Me.TextBox_Cluster_Supplier_Software_Number.TabIndex = 11
        '
        'Cap_TextBox_Cluster_Code_Modification_Fingerprint
        '
        Me.Cap_TextBox_Cluster_Code_Modification_Fingerprint.AutoSize = True
        Me.Cap_TextBox_Cluster_Code_Modification_Fingerprint.Location = New System.Drawing.Point(24, 207)
        Me.Cap_TextBox_Cluster_Code_Modification_Fingerprint.Name = "Cap_TextBox_Cluster_Code_Modification_Fingerprint"
        Me.Cap_TextBox_Cluster_Code_Modification_Fingerprint.Size = New System.Drawing.Size(209, 15)
        Me.Cap_TextBox_Cluster_Code_Modification_Fingerprint.TabIndex = 12
        Me.Cap_TextBox_Cluster_Code_Modification_Fingerprint.Text = "Code Modification Fingerprint"
        '
        'TextBox_Cluster_Code_Modification_Fingerprint
        '
        Me.TextBox_Cluster_Code_Modification_Fingerprint.Location = New System.Drawing.Point(234, 204)
        Me.TextBox_Cluster_Code_Modification_Fingerprint.Name = "TextBox_Cluster_Code_Modification_Fingerprint"
        Me.TextBox_Cluster_Code_Modification_Fingerprint.ReadOnly = True
        Me.TextBox_Cluster_Code_Modification_Fingerprint.Size = New System.Drawing.Size(220, 20)
        Me.TextBox_Cluster_Code_Modification_Fingerprint.TabIndex = 13
        '
        'Cap_TextBox_Cluster_Delivery_Date
        '
        Me.Cap_TextBox_Cluster_Delivery_Date.AutoSize = True
        Me.Cap_TextBox_Cluster_Delivery_Date.Location = New System.Drawing.Point(24, 237)
        Me.Cap_TextBox_Cluster_Delivery_Date.Name = "Cap_TextBox_Cluster_Delivery_Date"
        Me.Cap_TextBox_Cluster_Delivery_Date.Size = New System.Drawing.Size(97, 15)
        Me.Cap_TextBox_Cluster_Delivery_Date.TabIndex = 14
        Me.Cap_TextBox_Cluster_Delivery_Date.Text = "Delivery Date"
        '
        'TextBox_Cluster_Delivery_Date
        '
        Me.TextBox_Cluster_Delivery_Date.Location = New System.Drawing.Point(234, 234)
        Me.TextBox_Cluster_Delivery_Date.Name = "TextBox_Cluster_Delivery_Date"
        Me.TextBox_Cluster_Delivery_Date.ReadOnly = True
        Me.TextBox_Cluster_Delivery_Date.Size = New System.Drawing.Size(220, 20)
        Me.TextBox_Cluster_Delivery_Date.TabIndex = 15
        '
        'Cap_TextBox_Cluster_Security_Encoding
        '
        Me.Cap_TextBox_Cluster_Security_Encoding.AutoSize = True
        Me.Cap_TextBox_Cluster_Security_Encoding.Location = New System.Drawing.Point(24, 267)
        Me.Cap_TextBox_Cluster_Security_Encoding.Name = "Cap_TextBox_Cluster_Security_Encoding"
        Me.Cap_TextBox_Cluster_Security_Encoding.Size = New System.Drawing.Size(125, 15)
        Me.Cap_TextBox_Cluster_Security_Encoding.TabIndex = 16
        Me.Cap_TextBox_Cluster_Security_Encoding.Text = "Security Encoding"
        '
        'TextBox_Cluster_Security_Encoding
        '
        Me.TextBox_Cluster_Security_Encoding.Location = New System.Drawing.Point(234, 264)
        Me.TextBox_Cluster_Security_Encoding.Name = "TextBox_Cluster_Security_Encoding"
        Me.TextBox_Cluster_Security_Encoding.ReadOnly = True
        Me.TextBox_Cluster_Security_Encoding.Size = New System.Drawing.Size(220, 20)
        Me.TextBox_Cluster_Security_Encoding.TabIndex = 17
        '
        'Button_Marry
        '
        Me.Button_Marry.Location = New System.Drawing.Point(234, 300)
        Me.Button_Marry.Name = "Button_Marry"
        Me.Button_Marry.Size = New System.Drawing.Size(220, 30)
        Me.Button_Marry.TabIndex = 18
        Me.Button_Marry.Text = "Marry Cluster to ECM"
        Me.Button_Marry.Visible = False
        '
        'GroupBox_Cluster_Settings
        '
        Me.GroupBox_Cluster_Settings.Controls.Add(Me.Label_Cluster_Langauge)
        Me.GroupBox_Cluster_Settings.Controls.Add(Me.ComboBox_CAN_Cluster_Langauge)
        Me.GroupBox_Cluster_Settings.Controls.Add(Me.Label_Cluster_Units)
        Me.GroupBox_Cluster_Settings.Controls.Add(Me.ComboBox_CAN_Cluster_Units)
        Me.GroupBox_Cluster_Settings.Controls.Add(Me.Label_Cluster_Compass_Pitch)
        Me.GroupBox_Cluster_Settings.Controls.Add(Me.ComboBox_CAN_Cluster_Compass_Pitch)
        Me.GroupBox_Cluster_Settings.Controls.Add(Me.Label_Cluster_Model_Year)
        Me.GroupBox_Cluster_Settings.Controls.Add(Me.ComboBox_CAN_Cluster_Model_Year)
        Me.GroupBox_Cluster_Settings.Location = New System.Drawing.Point(540, 16)
        Me.GroupBox_Cluster_Settings.Name = "GroupBox_Cluster_Settings"
        Me.GroupBox_Cluster_Settings.Size = New System.Drawing.Size(380, 170)
        Me.GroupBox_Cluster_Settings.TabIndex = 19
        Me.GroupBox_Cluster_Settings.Text = "Cluster Settings"
        '
        'Label_Cluster_Langauge
        '
        Me.Label_Cluster_Langauge.AutoSize = True
        Me.Label_Cluster_Langauge.Location = New System.Drawing.Point(16, 33)
        Me.Label_Cluster_Langauge.Name = "Label_Cluster_Langauge"
        Me.Label_Cluster_Langauge.Size = New System.Drawing.Size(100, 15)
        Me.Label_Cluster_Langauge.TabIndex = 0
        Me.Label_Cluster_Langauge.Text = "Language"
        '
        'ComboBox_CAN_Cluster_Langauge
        '
        Me.ComboBox_CAN_Cluster_Langauge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_CAN_Cluster_Langauge.FormattingEnabled = True
        Me.ComboBox_CAN_Cluster_Langauge.Location = New System.Drawing.Point(150, 30)
        Me.ComboBox_CAN_Cluster_Langauge.Name = "ComboBox_CAN_Cluster_Langauge"
        Me.ComboBox_CAN_Cluster_Langauge.Size = New System.Drawing.Size(200, 21)
        Me.ComboBox_CAN_Cluster_Langauge.TabIndex = 1
        '
        'Label_Cluster_Units
        '
        Me.Label_Cluster_Units.AutoSize = True
        Me.Label_Cluster_Units.Location = New System.Drawing.Point(16, 65)
        Me.Label_Cluster_Units.Name = "Label_Cluster_Units"
        Me.Label_Cluster_Units.Size = New System.Drawing.Size(100, 15)
        Me.Label_Cluster_Units.TabIndex = 2
        Me.Label_Cluster_Units.Text = "Units"
        '
        'ComboBox_CAN_Cluster_Units
        '
        Me.ComboBox_CAN_Cluster_Units.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_CAN_Cluster_Units.FormattingEnabled = True
        Me.ComboBox_CAN_Cluster_Units.Items.AddRange(New Object() {"US", "Metric"})
        Me.ComboBox_CAN_Cluster_Units.Location = New System.Drawing.Point(150, 62)
        Me.ComboBox_CAN_Cluster_Units.Name = "ComboBox_CAN_Cluster_Units"
        Me.ComboBox_CAN_Cluster_Units.Size = New System.Drawing.Size(200, 21)
        Me.ComboBox_CAN_Cluster_Units.TabIndex = 3
        '
        'Label_Cluster_Compass_Pitch
        '
        Me.Label_Cluster_Compass_Pitch.AutoSize = True
        Me.Label_Cluster_Compass_Pitch.Location = New System.Drawing.Point(16, 97)
        Me.Label_Cluster_Compass_Pitch.Name = "Label_Cluster_Compass_Pitch"
        Me.Label_Cluster_Compass_Pitch.Size = New System.Drawing.Size(100, 15)
        Me.Label_Cluster_Compass_Pitch.TabIndex = 4
        Me.Label_Cluster_Compass_Pitch.Text = "Compass Pitch"
        '
        'ComboBox_CAN_Cluster_Compass_Pitch
        '
        Me.ComboBox_CAN_Cluster_Compass_Pitch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_CAN_Cluster_Compass_Pitch.FormattingEnabled = True
        Me.ComboBox_CAN_Cluster_Compass_Pitch.Items.AddRange(New Object() {"41°", "51°"})
        Me.ComboBox_CAN_Cluster_Compass_Pitch.Location = New System.Drawing.Point(150, 94)
        Me.ComboBox_CAN_Cluster_Compass_Pitch.Name = "ComboBox_CAN_Cluster_Compass_Pitch"
        Me.ComboBox_CAN_Cluster_Compass_Pitch.Size = New System.Drawing.Size(200, 21)
        Me.ComboBox_CAN_Cluster_Compass_Pitch.TabIndex = 5
        '
        'Label_Cluster_Model_Year
        '
        Me.Label_Cluster_Model_Year.AutoSize = True
        Me.Label_Cluster_Model_Year.Location = New System.Drawing.Point(16, 129)
        Me.Label_Cluster_Model_Year.Name = "Label_Cluster_Model_Year"
        Me.Label_Cluster_Model_Year.Size = New System.Drawing.Size(100, 15)
        Me.Label_Cluster_Model_Year.TabIndex = 6
        Me.Label_Cluster_Model_Year.Text = "Model Year"
        '
        'ComboBox_CAN_Cluster_Model_Year
        '
        Me.ComboBox_CAN_Cluster_Model_Year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_CAN_Cluster_Model_Year.FormattingEnabled = True
        Me.ComboBox_CAN_Cluster_Model_Year.Items.AddRange(New Object() {"2007", "2008"})
        Me.ComboBox_CAN_Cluster_Model_Year.Location = New System.Drawing.Point(150, 126)
        Me.ComboBox_CAN_Cluster_Model_Year.Name = "ComboBox_CAN_Cluster_Model_Year"
        Me.ComboBox_CAN_Cluster_Model_Year.Size = New System.Drawing.Size(200, 21)
        Me.ComboBox_CAN_Cluster_Model_Year.TabIndex = 7
        '
        'Cap_Textbox_Yamaha_ECU_Serial_Number
        '
        Me.Cap_Textbox_Yamaha_ECU_Serial_Number.AutoSize = True
        Me.Cap_Textbox_Yamaha_ECU_Serial_Number.Location = New System.Drawing.Point(24, 27)
        Me.Cap_Textbox_Yamaha_ECU_Serial_Number.Name = "Cap_Textbox_Yamaha_ECU_Serial_Number"
        Me.Cap_Textbox_Yamaha_ECU_Serial_Number.Size = New System.Drawing.Size(125, 15)
        Me.Cap_Textbox_Yamaha_ECU_Serial_Number.TabIndex = 0
        Me.Cap_Textbox_Yamaha_ECU_Serial_Number.Text = "ECU Serial Number"
        '
        'Textbox_Yamaha_ECU_Serial_Number
        '
        Me.Textbox_Yamaha_ECU_Serial_Number.Location = New System.Drawing.Point(184, 24)
        Me.Textbox_Yamaha_ECU_Serial_Number.Name = "Textbox_Yamaha_ECU_Serial_Number"
        Me.Textbox_Yamaha_ECU_Serial_Number.ReadOnly = True
        Me.Textbox_Yamaha_ECU_Serial_Number.Size = New System.Drawing.Size(220, 20)
        Me.Textbox_Yamaha_ECU_Serial_Number.TabIndex = 1
        '
        'Cap_TextBox_Yamha_Engine_Hours
        '
        Me.Cap_TextBox_Yamha_Engine_Hours.AutoSize = True
        Me.Cap_TextBox_Yamha_Engine_Hours.Location = New System.Drawing.Point(24, 57)
        Me.Cap_TextBox_Yamha_Engine_Hours.Name = "Cap_TextBox_Yamha_Engine_Hours"
        Me.Cap_TextBox_Yamha_Engine_Hours.Size = New System.Drawing.Size(90, 15)
        Me.Cap_TextBox_Yamha_Engine_Hours.TabIndex = 2
        Me.Cap_TextBox_Yamha_Engine_Hours.Text = "Engine Hours"
        '
        'TextBox_Yamha_Engine_Hours
        '
        Me.TextBox_Yamha_Engine_Hours.Location = New System.Drawing.Point(184, 54)
        Me.TextBox_Yamha_Engine_Hours.Name = "TextBox_Yamha_Engine_Hours"
        Me.TextBox_Yamha_Engine_Hours.ReadOnly = True
        Me.TextBox_Yamha_Engine_Hours.Size = New System.Drawing.Size(220, 20)
        Me.TextBox_Yamha_Engine_Hours.TabIndex = 3
        '
        'Timer_Hardware_Detection
        '
        Me.Timer_Hardware_Detection.Interval = 1000
        '
        'Timer_MPEM_ECU_Detection
        '
        Me.Timer_MPEM_ECU_Detection.Interval = 1500
        '
        'Timer_Data_Proc
        '
        Me.Timer_Data_Proc.Interval = 250
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 720)
        Me.Controls.Add(Me.Main)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EvdaRel"
        CType(Me.DataGridView_Keys, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DI_Fault_DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView_RFI_Faults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView_History, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView_MinMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_Cluster_Settings.ResumeLayout(False)
        Me.GroupBox_Cluster_Settings.PerformLayout()
        Me.GroupBox_Firing.ResumeLayout(False)
        Me.GroupBox_Firing.PerformLayout()
        Me.GroupBox_LED_Cluster.ResumeLayout(False)
        Me.GroupBox_LED_Cluster.PerformLayout()
        Me.GroupBox_LED_MPEM.ResumeLayout(False)
        Me.GroupBox_LED_MPEM.PerformLayout()
        Me.GroupBox_LED_ECU.ResumeLayout(False)
        Me.GroupBox_LED_ECU.PerformLayout()
        Me.GroupBox_Activate_Disable.ResumeLayout(False)
        Me.GroupBox_Activate_Disable.PerformLayout()
        Me.GroupBox_ECM_Options.ResumeLayout(False)
        Me.GroupBox_ECM_Options.PerformLayout()
        Me.GroupBox_CAN_TPS.ResumeLayout(False)
        Me.GroupBox_CAN_TPS.PerformLayout()
        Me.Ignition_PT.ResumeLayout(False)
        Me.Ignition_PT.PerformLayout()
        Me.Ignition.ResumeLayout(False)
        Me.Ignition.PerformLayout()
        Me.GroupBox_Timing_ETEC.ResumeLayout(False)
        Me.GroupBox_Timing_ETEC.PerformLayout()
        Me.GroupBox_BreakIn_ETEC.ResumeLayout(False)
        Me.GroupBox_BreakIn_ETEC.PerformLayout()
        Me.GroupBox_ETEC_Options.ResumeLayout(False)
        Me.GroupBox_ETEC_Options.PerformLayout()
        Me.VinUsed.ResumeLayout(False)
        Me.VinUsed.PerformLayout()
        Me.Developer.ResumeLayout(False)
        Me.Developer.PerformLayout()
        Me.Yamaha.ResumeLayout(False)
        Me.Yamaha.PerformLayout()
        Me.Report_Config.ResumeLayout(False)
        Me.Report_Config.PerformLayout()
        Me.Config.ResumeLayout(False)
        Me.Config.PerformLayout()
        Me.Cluster.ResumeLayout(False)
        Me.Cluster.PerformLayout()
        Me.ECM.ResumeLayout(False)
        Me.ECM.PerformLayout()
        Me.MPEMInfo.ResumeLayout(False)
        Me.MPEMInfo.PerformLayout()
        Me.History5.ResumeLayout(False)
        Me.History5.PerformLayout()
        Me.History4.ResumeLayout(False)
        Me.History4.PerformLayout()
        Me.History3.ResumeLayout(False)
        Me.History3.PerformLayout()
        Me.History2.ResumeLayout(False)
        Me.History2.PerformLayout()
        Me.History.ResumeLayout(False)
        Me.History.PerformLayout()
        Me.Yamaha_Indicators.ResumeLayout(False)
        Me.Yamaha_Indicators.PerformLayout()
        Me.Indicators.ResumeLayout(False)
        Me.Indicators.PerformLayout()
        Me.Monitor_Yamaha.ResumeLayout(False)
        Me.Monitor_Yamaha.PerformLayout()
        Me.Monitor.ResumeLayout(False)
        Me.Monitor.PerformLayout()
        Me.Activate_Y.ResumeLayout(False)
        Me.Activate_Y.PerformLayout()
        Me.DI_Activate.ResumeLayout(False)
        Me.DI_Activate.PerformLayout()
        Me.Activate_iS.ResumeLayout(False)
        Me.Activate_iS.PerformLayout()
        Me.Activate_iBR.ResumeLayout(False)
        Me.Activate_iBR.PerformLayout()
        Me.EActivate.ResumeLayout(False)
        Me.EActivate.PerformLayout()
        Me.RFI_Faults.ResumeLayout(False)
        Me.RFI_Faults.PerformLayout()
        Me.DI_Faults.ResumeLayout(False)
        Me.DI_Faults.PerformLayout()
        Me.Faults.ResumeLayout(False)
        Me.Faults.PerformLayout()
        Me.CAN_ECU_Settings.ResumeLayout(False)
        Me.CAN_ECU_Settings.PerformLayout()
        Me.DI_Settings.ResumeLayout(False)
        Me.DI_Settings.PerformLayout()
        Me.e_settings.ResumeLayout(False)
        Me.e_settings.PerformLayout()
        Me.Settings.ResumeLayout(False)
        Me.Settings.PerformLayout()
        Me.Keys.ResumeLayout(False)
        Me.Keys.PerformLayout()
        Me.Vehicle.ResumeLayout(False)
        Me.Vehicle.PerformLayout()
        Me.About.ResumeLayout(False)
        Me.About.PerformLayout()
        Me.Main.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WriteToVehicleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DevloperToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripSplitButton2 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents Main As System.Windows.Forms.TabControl
    Friend WithEvents About As System.Windows.Forms.TabPage
    Friend WithEvents Vehicle As System.Windows.Forms.TabPage
    Friend WithEvents Keys As System.Windows.Forms.TabPage
    Friend WithEvents Settings As System.Windows.Forms.TabPage
    Friend WithEvents e_settings As System.Windows.Forms.TabPage
    Friend WithEvents DI_Settings As System.Windows.Forms.TabPage
    Friend WithEvents CAN_ECU_Settings As System.Windows.Forms.TabPage
    Friend WithEvents Faults As System.Windows.Forms.TabPage
    Friend WithEvents DI_Faults As System.Windows.Forms.TabPage
    Friend WithEvents RFI_Faults As System.Windows.Forms.TabPage
    Friend WithEvents EActivate As System.Windows.Forms.TabPage
    Friend WithEvents Activate_iBR As System.Windows.Forms.TabPage
    Friend WithEvents Activate_iS As System.Windows.Forms.TabPage
    Friend WithEvents DI_Activate As System.Windows.Forms.TabPage
    Friend WithEvents Activate_Y As System.Windows.Forms.TabPage
    Friend WithEvents Monitor As System.Windows.Forms.TabPage
    Friend WithEvents Monitor_Yamaha As System.Windows.Forms.TabPage
    Friend WithEvents Indicators As System.Windows.Forms.TabPage
    Friend WithEvents Yamaha_Indicators As System.Windows.Forms.TabPage
    Friend WithEvents History As System.Windows.Forms.TabPage
    Friend WithEvents History2 As System.Windows.Forms.TabPage
    Friend WithEvents History3 As System.Windows.Forms.TabPage
    Friend WithEvents History4 As System.Windows.Forms.TabPage
    Friend WithEvents History5 As System.Windows.Forms.TabPage
    Friend WithEvents MPEMInfo As System.Windows.Forms.TabPage
    Friend WithEvents ECM As System.Windows.Forms.TabPage
    Friend WithEvents Cluster As System.Windows.Forms.TabPage
    Friend WithEvents Config As System.Windows.Forms.TabPage
    Friend WithEvents Report_Config As System.Windows.Forms.TabPage
    Friend WithEvents Yamaha As System.Windows.Forms.TabPage
    Friend WithEvents Developer As System.Windows.Forms.TabPage
    Friend WithEvents VinUsed As System.Windows.Forms.TabPage
    Friend WithEvents Cap_Text_Hardware_Serial_Number As System.Windows.Forms.Label
    Friend WithEvents Text_Hardware_Serial_Number As System.Windows.Forms.TextBox
    Friend WithEvents Cap_TextBox_Priviledge_Level As System.Windows.Forms.Label
    Friend WithEvents TextBox_Priviledge_Level As System.Windows.Forms.TextBox
    Friend WithEvents Cap_TextBox_License_Status As System.Windows.Forms.Label
    Friend WithEvents TextBox_License_Status As System.Windows.Forms.TextBox
    Friend WithEvents Cap_TextBox_Vin_Limit As System.Windows.Forms.Label
    Friend WithEvents TextBox_Vin_Limit As System.Windows.Forms.TextBox
    Friend WithEvents Cap_TextBox_Vin_Used As System.Windows.Forms.Label
    Friend WithEvents TextBox_Vin_Used As System.Windows.Forms.TextBox
    Friend WithEvents Cap_License_Key As System.Windows.Forms.Label
    Friend WithEvents Box1 As System.Windows.Forms.TextBox
    Friend WithEvents Box2 As System.Windows.Forms.TextBox
    Friend WithEvents Box3 As System.Windows.Forms.TextBox
    Friend WithEvents Box4 As System.Windows.Forms.TextBox
    Friend WithEvents Box5 As System.Windows.Forms.TextBox
    Friend WithEvents Button_Save_License_Key As System.Windows.Forms.Button
    Friend WithEvents Cap_UnitofMeasure_ComboBox As System.Windows.Forms.Label
    Friend WithEvents UnitofMeasure_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Cap_TextBox_Service_By_Setting As System.Windows.Forms.Label
    Friend WithEvents TextBox_Service_By_Setting As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_Config_Settings_Show_Update_Dialog As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_SeaDoo_Enabled As System.Windows.Forms.CheckBox
    Friend WithEvents Checkbox_Yamaha_Enabled As System.Windows.Forms.CheckBox
    Friend WithEvents Cap_TextBox_report_logo_path_and_name As System.Windows.Forms.Label
    Friend WithEvents TextBox_report_logo_path_and_name As System.Windows.Forms.TextBox
    Friend WithEvents Button_Browse_Logo As System.Windows.Forms.Button
    Friend WithEvents Cap_TextBox_Report_Address As System.Windows.Forms.Label
    Friend WithEvents TextBox_Report_Address As System.Windows.Forms.TextBox
    Friend WithEvents Cap_MPEM_Vin As System.Windows.Forms.Label
    Friend WithEvents MPEM_Vin As System.Windows.Forms.TextBox
    Friend WithEvents Cap_MPEM_Engine As System.Windows.Forms.Label
    Friend WithEvents MPEM_Engine As System.Windows.Forms.TextBox
    Friend WithEvents Cap_MPEM_Customer As System.Windows.Forms.Label
    Friend WithEvents MPEM_Customer As System.Windows.Forms.TextBox
    Friend WithEvents Cap_MPEM_Purchase_Date As System.Windows.Forms.Label
    Friend WithEvents MPEM_Purchase_Date As System.Windows.Forms.TextBox
    Friend WithEvents Label_Model As System.Windows.Forms.Label
    Friend WithEvents MPEM_Model As System.Windows.Forms.TextBox
    Friend WithEvents MPEM_Model_Description As System.Windows.Forms.TextBox
    Friend WithEvents Cap_MPEM_AppCode As System.Windows.Forms.Label
    Friend WithEvents MPEM_AppCode As System.Windows.Forms.TextBox
    Friend WithEvents Cap_MPEM_TotalHours As System.Windows.Forms.Label
    Friend WithEvents MPEM_TotalHours As System.Windows.Forms.TextBox
    Friend WithEvents Cap_MPEM_TotalMin As System.Windows.Forms.Label
    Friend WithEvents MPEM_TotalMin As System.Windows.Forms.TextBox
    Friend WithEvents Label_TotalDistance As System.Windows.Forms.Label
    Friend WithEvents MPEM_TotalDistance As System.Windows.Forms.TextBox
    Friend WithEvents Label_TripHours As System.Windows.Forms.Label
    Friend WithEvents MPEM_TripHours As System.Windows.Forms.TextBox
    Friend WithEvents Button_Reset_TripHours As System.Windows.Forms.Button
    Friend WithEvents Label_TripDist1 As System.Windows.Forms.Label
    Friend WithEvents MPEM_TripDist1 As System.Windows.Forms.TextBox
    Friend WithEvents Button_Reset_TripDist1 As System.Windows.Forms.Button
    Friend WithEvents Label_TripDist2 As System.Windows.Forms.Label
    Friend WithEvents MPEM_TripDist2 As System.Windows.Forms.TextBox
    Friend WithEvents Button_Reset_TripDist2 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label_LastServicedBy As System.Windows.Forms.Label
    Friend WithEvents Button_Reset_Service As System.Windows.Forms.Button
    Friend WithEvents Button_Reset_Starboard As System.Windows.Forms.Button
    Friend WithEvents Button_Reset_RentalHours As System.Windows.Forms.Button
    Friend WithEvents Button_Reset_Super_Charger As System.Windows.Forms.Button
    Friend WithEvents DataGridView_Keys As System.Windows.Forms.DataGridView
    Friend WithEvents Button_Add_Normal_Key As System.Windows.Forms.Button
    Friend WithEvents Button_Add_Learning_Key As System.Windows.Forms.Button
    Friend WithEvents Button_Add_Rental_Key As System.Windows.Forms.Button
    Friend WithEvents GroupBox_ETEC_Options As System.Windows.Forms.GroupBox
    Friend WithEvents Chkb_With_Electric_Start As System.Windows.Forms.CheckBox
    Friend WithEvents Chkb_With_Mechanical_Reverse As System.Windows.Forms.CheckBox
    Friend WithEvents Chkb_With_Cooling_Fan As System.Windows.Forms.CheckBox
    Friend WithEvents Chkb_With_Tuned_Pipe_Sensor As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox_BreakIn_ETEC As System.Windows.Forms.GroupBox
    Friend WithEvents Label_ETEC_Breakin As System.Windows.Forms.Label
    Friend WithEvents Button_Restart_Break_In As System.Windows.Forms.Button
    Friend WithEvents Button_End_Break_In As System.Windows.Forms.Button
    Friend WithEvents GroupBox_Timing_ETEC As System.Windows.Forms.GroupBox
    Friend WithEvents Label_CAN_TPS_ETEC As System.Windows.Forms.Label
    Friend WithEvents Label_CAN_VLT_ETEC As System.Windows.Forms.Label
    Friend WithEvents Button_TPS_Monitor_ETEC As System.Windows.Forms.Button
    Friend WithEvents Ignition As System.Windows.Forms.GroupBox
    Friend WithEvents Cap_ComboBox_Timing_Offset As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Timing_Offset As System.Windows.Forms.ComboBox
    Friend WithEvents Ignition_PT As System.Windows.Forms.GroupBox
    Friend WithEvents Cap_ComboBox_Timing_Offset_PT As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Timing_Offset_PT As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox_CAN_TPS As System.Windows.Forms.GroupBox
    Friend WithEvents Label_CAN_TPS As System.Windows.Forms.Label
    Friend WithEvents Button_TPS_Monitor As System.Windows.Forms.Button
    Friend WithEvents Button_Reset_TPS As System.Windows.Forms.Button
    Friend WithEvents GroupBox_ECM_Options As System.Windows.Forms.GroupBox
    Friend WithEvents Faults_TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents Button_Clear_Faults As System.Windows.Forms.Button
    Friend WithEvents Cap_Fault_Code_TextBox As System.Windows.Forms.Label
    Friend WithEvents Fault_Code_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Cap_Fault_Status_TextBox As System.Windows.Forms.Label
    Friend WithEvents Fault_Status_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Cap_Fault_Source_TextBox As System.Windows.Forms.Label
    Friend WithEvents Fault_Source_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Cap_Fault_Count_TextBox As System.Windows.Forms.Label
    Friend WithEvents Fault_Count_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Cap_Fault_Hours_TextBox As System.Windows.Forms.Label
    Friend WithEvents Fault_Hours_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Cap_Fault_Min_TextBox As System.Windows.Forms.Label
    Friend WithEvents Fault_Min_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Cap_Fault_Engine_RPM_TextBox As System.Windows.Forms.Label
    Friend WithEvents Fault_Engine_RPM_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Cap_Fault_TPS_TextBox As System.Windows.Forms.Label
    Friend WithEvents Fault_TPS_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Cap_Fault_Engine_Temp_TextBox As System.Windows.Forms.Label
    Friend WithEvents Fault_Engine_Temp_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Cap_Fault_Intake_Temp_TextBox As System.Windows.Forms.Label
    Friend WithEvents Fault_Intake_Temp_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Cap_Fault_Exhaust_Temp_TextBox As System.Windows.Forms.Label
    Friend WithEvents Fault_Exhaust_Temp_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Cap_Fault_Intake_Pressure_TextBox As System.Windows.Forms.Label
    Friend WithEvents Fault_Intake_Pressure_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Cap_Fault_Battery_Voltage_TextBox As System.Windows.Forms.Label
    Friend WithEvents Fault_Battery_Voltage_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Cap_Fault_Description_TextBox As System.Windows.Forms.Label
    Friend WithEvents Fault_Description_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Cap_Fault_Solution_TextBox As System.Windows.Forms.Label
    Friend WithEvents Fault_Solution_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents DI_Fault_DataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView_RFI_Faults As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView_History As System.Windows.Forms.DataGridView
    Friend WithEvents Label_RFI_TPS As System.Windows.Forms.Label
    Friend WithEvents DataGridView_MinMax As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Cap_ListBox1 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Chart_Runtime As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Chart_RPMProfile As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Button_CAN_Buzzer As System.Windows.Forms.Button
    Friend WithEvents Button_CAN_Fuel_Injector_1 As System.Windows.Forms.Button
    Friend WithEvents Button_CAN_Fuel_Injector_2 As System.Windows.Forms.Button
    Friend WithEvents Button_CAN_Fuel_Injector_3 As System.Windows.Forms.Button
    Friend WithEvents Button_CAN_Fuel_Pump As System.Windows.Forms.Button
    Friend WithEvents Button_CAN_Fuel_Pressure_Relief As System.Windows.Forms.Button
    Friend WithEvents Button_CAN_BlowByValve As System.Windows.Forms.Button
    Friend WithEvents Button_CAN_RaveValve As System.Windows.Forms.Button
    Friend WithEvents Button_CAN_Cluster_Buzzer As System.Windows.Forms.Button
    Friend WithEvents Button_CAN_Coil1 As System.Windows.Forms.Button
    Friend WithEvents Button_CAN_Coil2 As System.Windows.Forms.Button
    Friend WithEvents Button_CAN_Coil3 As System.Windows.Forms.Button
    Friend WithEvents Button_CAN_Relay2 As System.Windows.Forms.Button
    Friend WithEvents Button_CAN_Relay3 As System.Windows.Forms.Button
    Friend WithEvents Button_CAN_Cooling_Fan As System.Windows.Forms.Button
    Friend WithEvents GroupBox_Activate_Disable As System.Windows.Forms.GroupBox
    Friend WithEvents Button_CAN_Disable_Coil1 As System.Windows.Forms.Button
    Friend WithEvents Button_CAN_Disable_Coil2 As System.Windows.Forms.Button
    Friend WithEvents Button_CAN_Disable_Coil3 As System.Windows.Forms.Button
    Friend WithEvents Btn_PTO_Spark As System.Windows.Forms.Button
    Friend WithEvents Btn_MAG_Spark As System.Windows.Forms.Button
    Friend WithEvents Btn_PTO_Injector As System.Windows.Forms.Button
    Friend WithEvents Btn_MAG_Injector As System.Windows.Forms.Button
    Friend WithEvents Btn_RAVE_Soleniod As System.Windows.Forms.Button
    Friend WithEvents Btn_Battery_Relay As System.Windows.Forms.Button
    Friend WithEvents Btn_Fuel_Pump_Enable As System.Windows.Forms.Button
    Friend WithEvents Btn_Fuel_Pump_Disable As System.Windows.Forms.Button
    Friend WithEvents Btn_Accessory_Relay As System.Windows.Forms.Button
    Friend WithEvents Cap_TextBox_iBR_Position As System.Windows.Forms.Label
    Friend WithEvents TextBox_iBR_Position As System.Windows.Forms.TextBox
    Friend WithEvents Button_Monitor_iBR As System.Windows.Forms.Button
    Friend WithEvents Button_iBR_Up As System.Windows.Forms.Button
    Friend WithEvents Button_iBR_Down As System.Windows.Forms.Button
    Friend WithEvents Button_iBR_Lock As System.Windows.Forms.Button
    Friend WithEvents Button_iBR_Unlock As System.Windows.Forms.Button
    Friend WithEvents Cap_TextBox_iS_Position As System.Windows.Forms.Label
    Friend WithEvents TextBox_iS_Position As System.Windows.Forms.TextBox
    Friend WithEvents Button_Monitor_iS As System.Windows.Forms.Button
    Friend WithEvents Button_iS_Up As System.Windows.Forms.Button
    Friend WithEvents Button_iS_Down As System.Windows.Forms.Button
    Friend WithEvents Button_iS_Lock As System.Windows.Forms.Button
    Friend WithEvents Button_iS_Unlock As System.Windows.Forms.Button
    Friend WithEvents Btn_Activate_Fuel_Injector_1 As System.Windows.Forms.Button
    Friend WithEvents Btn_Activate_Fuel_Injector_2 As System.Windows.Forms.Button
    Friend WithEvents Btn_Activate_Fuel_Injector_3 As System.Windows.Forms.Button
    Friend WithEvents Btn_Activate_Fuel_Injector_4 As System.Windows.Forms.Button
    Friend WithEvents Btn_Activate_Fuel_Injector_5 As System.Windows.Forms.Button
    Friend WithEvents Btn_Activate_Fuel_Injector_6 As System.Windows.Forms.Button
    Friend WithEvents Btn_Activate_Fuel_Injector_1_and_4 As System.Windows.Forms.Button
    Friend WithEvents Btn_Activate_Fuel_Injector_2_and_3 As System.Windows.Forms.Button
    Friend WithEvents Btn_Activate_Fuel_Injector_2_and_5 As System.Windows.Forms.Button
    Friend WithEvents Btn_Activate_Fuel_Injector_3_and_6 As System.Windows.Forms.Button
    Friend WithEvents Btn_Activate_Igntion_coil_1 As System.Windows.Forms.Button
    Friend WithEvents Btn_Activate_Igntion_coil_2 As System.Windows.Forms.Button
    Friend WithEvents Btn_Activate_Igntion_coil_3 As System.Windows.Forms.Button
    Friend WithEvents Btn_Activate_Igntion_coil_4 As System.Windows.Forms.Button
    Friend WithEvents Btn_Activate_Igntion_coil_5 As System.Windows.Forms.Button
    Friend WithEvents Btn_Activate_Igntion_coil_6 As System.Windows.Forms.Button
    Friend WithEvents Btn_Activate_Igntion_coils_1_and_4 As System.Windows.Forms.Button
    Friend WithEvents Btn_Activate_Igntion_coils_2_and_3 As System.Windows.Forms.Button
    Friend WithEvents Btn_Activate_Igntion_coils_2_and_5 As System.Windows.Forms.Button
    Friend WithEvents Btn_Activate_Igntion_coils_3_and_6 As System.Windows.Forms.Button
    Friend WithEvents Btn_Activate_Fuel_Pump As System.Windows.Forms.Button
    Friend WithEvents Btn_Activate_YPVS As System.Windows.Forms.Button
    Friend WithEvents Btn_Activate_Electric_Oil_Pump As System.Windows.Forms.Button
    Friend WithEvents Btn_Activate_Idle_Bypass_Valve As System.Windows.Forms.Button
    Friend WithEvents Btn_Activate_ISC_Valve As System.Windows.Forms.Button
    Friend WithEvents Btn_Fully_Open_ISC_Valve As System.Windows.Forms.Button
    Friend WithEvents Btn_Drop_Cylinder_1 As System.Windows.Forms.Button
    Friend WithEvents Btn_Drop_Cylinder_2 As System.Windows.Forms.Button
    Friend WithEvents Btn_Drop_Cylinder_3 As System.Windows.Forms.Button
    Friend WithEvents Btn_Drop_Cylinder_4 As System.Windows.Forms.Button
    Friend WithEvents Btn_Drop_Cylinder_5 As System.Windows.Forms.Button
    Friend WithEvents Btn_Drop_Cylinder_6 As System.Windows.Forms.Button
    Friend WithEvents Btn_Drop_Cylinder_1_2 As System.Windows.Forms.Button
    Friend WithEvents Btn_Drop_Cylinder_2_2 As System.Windows.Forms.Button
    Friend WithEvents Btn_Drop_Cylinder_3_2 As System.Windows.Forms.Button
    Friend WithEvents Btn_Drop_Cylinder_4_2 As System.Windows.Forms.Button
    Friend WithEvents Base_RPM As NextUI.BaseUI.BaseUI
    Friend WithEvents Base_Speed As NextUI.BaseUI.BaseUI
    Friend WithEvents Base_Fuel_Gauge As NextUI.BaseUI.BaseUI
    Friend WithEvents Base_TPS_Gauge As NextUI.BaseUI.BaseUI
    Friend WithEvents Base_Intake_Pressure_Gauge As NextUI.BaseUI.BaseUI
    Friend WithEvents Base_Atmospheric_Pressure_Gauge As NextUI.BaseUI.BaseUI
    Friend WithEvents Base_Engine_Temp_Gauge As NextUI.BaseUI.BaseUI
    Friend WithEvents Base_Intake_Temp_Gauge As NextUI.BaseUI.BaseUI
    Friend WithEvents Base_Exhaust_Temp_Gauge As NextUI.BaseUI.BaseUI
    Friend WithEvents Base_Radiator_Temp_Gauge As NextUI.BaseUI.BaseUI
    Friend WithEvents Base_Lake_Temp_Gauge As NextUI.BaseUI.BaseUI
    Friend WithEvents Base_Battery_Voltage As NextUI.BaseUI.BaseUI
    Friend WithEvents Base_TOPS_Position As NextUI.BaseUI.BaseUI
    Friend WithEvents Base_IBV_Position As NextUI.BaseUI.BaseUI
    Friend WithEvents Base_IACV_Position As NextUI.BaseUI.BaseUI
    Friend WithEvents Base_VTS_Position As NextUI.BaseUI.BaseUI
    Friend WithEvents Base_Knock_Sensor As NextUI.BaseUI.BaseUI
    Friend WithEvents Button_Monitor As System.Windows.Forms.Button
    Friend WithEvents Lbl_Engine_RPM As System.Windows.Forms.Label
    Friend WithEvents Txtb_Engine_RPM As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Intake_Pressure As System.Windows.Forms.Label
    Friend WithEvents Txtb_Intake_Pressure As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Atmospheric_Pressure As System.Windows.Forms.Label
    Friend WithEvents Txtb_Atmospheric_Pressure As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Ignition_Timing As System.Windows.Forms.Label
    Friend WithEvents Txtb_Ignition_Timing As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Battery_Voltage As System.Windows.Forms.Label
    Friend WithEvents Txtb_Battery_Voltage As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_TPS_Voltage As System.Windows.Forms.Label
    Friend WithEvents Txtb_TPS_Voltage As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_TPS_Angle As System.Windows.Forms.Label
    Friend WithEvents Txtb_TPS_Angle As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_TPS_Voltage_2 As System.Windows.Forms.Label
    Friend WithEvents Txtb_TPS_Voltage_2 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Accelerator_Position_Sensor_1 As System.Windows.Forms.Label
    Friend WithEvents Txtb_Accelerator_Position_Sensor_1 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Accelerator_Position_Sensor_2 As System.Windows.Forms.Label
    Friend WithEvents Txtb_Accelerator_Position_Sensor_2 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Fuel_Injection_Duration As System.Windows.Forms.Label
    Friend WithEvents Txtb_Fuel_Injection_Duration As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Engine_Temp As System.Windows.Forms.Label
    Friend WithEvents Txtb_Engine_Temp As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Intake_Temp As System.Windows.Forms.Label
    Friend WithEvents Txtb_Intake_Temp As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Bypass_Valve_Motor As System.Windows.Forms.Label
    Friend WithEvents Txtb_Bypass_Valve_Motor As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Exhaust_Manifold_Temp As System.Windows.Forms.Label
    Friend WithEvents Txtb_Exhaust_Manifold_Temp As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Exhaust_Water_Temp As System.Windows.Forms.Label
    Friend WithEvents Txtb_Exhaust_Water_Temp As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Stepping_Motor As System.Windows.Forms.Label
    Friend WithEvents Txtb_Stepping_Motor As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_YPVS As System.Windows.Forms.Label
    Friend WithEvents Txtb_YPVS As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Fuel_Pressure As System.Windows.Forms.Label
    Friend WithEvents Txtb_Fuel_Pressure As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Oxygen_Sensor_Voltage As System.Windows.Forms.Label
    Friend WithEvents Txtb_Oxygen_Sensor_Voltage As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Water_Temperature As System.Windows.Forms.Label
    Friend WithEvents Txtb_Water_Temperature As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Electric_Oil_Pump As System.Windows.Forms.Label
    Friend WithEvents Txtb_Electric_Oil_Pump As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Throttle_Valve_Opening As System.Windows.Forms.Label
    Friend WithEvents Txtb_Throttle_Valve_Opening As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_ISC_Valve_Opening As System.Windows.Forms.Label
    Friend WithEvents Txtb_ISC_Valve_Opening As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Oil_Pressure As System.Windows.Forms.Label
    Friend WithEvents Txtb_Oil_Pressure As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox_LED_ECU As System.Windows.Forms.GroupBox
    Friend WithEvents LED_ECU_Running As System.Windows.Forms.RadioButton
    Friend WithEvents LED_ECU_Stalled As System.Windows.Forms.RadioButton
    Friend WithEvents LED_ECU_Idle_Speed As System.Windows.Forms.RadioButton
    Friend WithEvents LED_ECU_Drowned As System.Windows.Forms.RadioButton
    Friend WithEvents LED_ECU_Low_Oil As System.Windows.Forms.RadioButton
    Friend WithEvents LED_ECU_Low_Fuel As System.Windows.Forms.RadioButton
    Friend WithEvents LED_ECU_TOPS As System.Windows.Forms.RadioButton
    Friend WithEvents LED_ECU_Reverse As System.Windows.Forms.RadioButton
    Friend WithEvents LED_ECU_DESS_Switch As System.Windows.Forms.RadioButton
    Friend WithEvents LED_ECU_Start_Button As System.Windows.Forms.RadioButton
    Friend WithEvents LED_ECU_Stop_Button As System.Windows.Forms.RadioButton
    Friend WithEvents LED_ECU_Mode_Button As System.Windows.Forms.RadioButton
    Friend WithEvents LED_ECU_Set_Button As System.Windows.Forms.RadioButton
    Friend WithEvents LED_ECU_VTS_Up As System.Windows.Forms.RadioButton
    Friend WithEvents LED_ECU_VTS_Dwn As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox_LED_MPEM As System.Windows.Forms.GroupBox
    Friend WithEvents LED_MPEM_Stalled As System.Windows.Forms.RadioButton
    Friend WithEvents LED_MPEM_Idle_Speed As System.Windows.Forms.RadioButton
    Friend WithEvents LED_MPEM_Drowned As System.Windows.Forms.RadioButton
    Friend WithEvents LED_MPEM_Start_Button As System.Windows.Forms.RadioButton
    Friend WithEvents Led_MPEM_Mode_Button As System.Windows.Forms.RadioButton
    Friend WithEvents Led_MPEM_Set_Button As System.Windows.Forms.RadioButton
    Friend WithEvents Led_MPEM_VTS_Up As System.Windows.Forms.RadioButton
    Friend WithEvents Led_MPEM_VTS_Down As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox_LED_Cluster As System.Windows.Forms.GroupBox
    Friend WithEvents Led_Cluster_Reverse As System.Windows.Forms.RadioButton
    Friend WithEvents Led_Cluster_Engine_High_Temp As System.Windows.Forms.RadioButton
    Friend WithEvents Led_Cluster_Engine_Warming As System.Windows.Forms.RadioButton
    Friend WithEvents Led_Cluster_Low_Fuel As System.Windows.Forms.RadioButton
    Friend WithEvents Led_Cluster_Low_Oil As System.Windows.Forms.RadioButton
    Friend WithEvents Led_Cluster_Low_Battery As System.Windows.Forms.RadioButton
    Friend WithEvents Led_Cluster_High_Beam As System.Windows.Forms.RadioButton
    Friend WithEvents Led_Cluster_High_Beam_Button As System.Windows.Forms.RadioButton
    Friend WithEvents Led_Cluster_Mode_Button As System.Windows.Forms.RadioButton
    Friend WithEvents Led_Cluster_Set_Button As System.Windows.Forms.RadioButton
    Friend WithEvents Led_Cluster_Cruise As System.Windows.Forms.RadioButton
    Friend WithEvents Led_Cluster_Up As System.Windows.Forms.RadioButton
    Friend WithEvents Led_Cluster_Down As System.Windows.Forms.RadioButton
    Friend WithEvents Led_Cluster_Handle As System.Windows.Forms.RadioButton
    Friend WithEvents Led_Cluster_Handle_Up As System.Windows.Forms.RadioButton
    Friend WithEvents Led_Cluster_Handle_Down As System.Windows.Forms.RadioButton
    Friend WithEvents Led_Cluster_Thumb As System.Windows.Forms.RadioButton
    Friend WithEvents Led_Cluster_Thumb_Up As System.Windows.Forms.RadioButton
    Friend WithEvents Led_Cluster_Thumb_Down As System.Windows.Forms.RadioButton
    Friend WithEvents LED_Cluster_VTS_Up As System.Windows.Forms.RadioButton
    Friend WithEvents LED_Cluster_VTS_Down As System.Windows.Forms.RadioButton
    Friend WithEvents LED_Cluster_Suspension_Up As System.Windows.Forms.RadioButton
    Friend WithEvents LED_Cluster_Suspension_Down As System.Windows.Forms.RadioButton
    Friend WithEvents Monitor_DESS_Status As System.Windows.Forms.Label
    Friend WithEvents Button_Monitor_LED As System.Windows.Forms.Button
    Friend WithEvents Rdo_Running As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_Main_Switch As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_Main_Relay As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_Fuel_Relay As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_ETV_Relay As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_Engine_Start_Switch As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_Starter_Switch As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_Engine_Stop_Lanyard_Switch As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_Overheat_Switch As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_Overheat_Thermoswitch As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_Water_Temp_Switch_Overheat As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_Oil_Pressure_Switch As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_Oil_Level_Switch_Remote_Tank As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_Oil_Level_Switch_1_Engine_Tank As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_Oil_Level_Switch_2_Engine_Tank As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_Oil_Level_Switch_3_Engine_Tank As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_Slant_Detection_Switch As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_Water_Detection_Switch As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_Steering_Sensor As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_Throttle_Switch As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_APS_Full_Close As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_Reverse_Switch As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_Shift_Position_Switch As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_Shift_Cut_off_Switch As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_No_Wake_Mode_Switch As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_No_Wake_Cruise_Assist_Switch_Plus As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_No_Wake_Cruise_Assist_Switch_Minus As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_Cruise_Assist_Switch As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_Cruise_Assist_UP As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_Cruise_Assist_DOWN As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_Over_Rev_Control_Release_Lead As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo_Dual_Engine_System_Switch As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox_Firing As System.Windows.Forms.GroupBox
    Friend WithEvents Rbo_Engine_Firing_Indicator_Cylinder_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Rbo_Engine_Firing_Indicator_Cylinder_2 As System.Windows.Forms.RadioButton
    Friend WithEvents Rbo_Engine_Firing_Indicator_Cylinder_3 As System.Windows.Forms.RadioButton
    Friend WithEvents Rbo_Engine_Firing_Indicator_Cylinder_4 As System.Windows.Forms.RadioButton
    Friend WithEvents Rbo_Engine_Firing_Indicator_Cylinder_5 As System.Windows.Forms.RadioButton
    Friend WithEvents Rbo_Engine_Firing_Indicator_Cylinder_6 As System.Windows.Forms.RadioButton
    Friend WithEvents Cap_TextBox_MPEM_Hours As System.Windows.Forms.Label
    Friend WithEvents TextBox_MPEM_Hours As System.Windows.Forms.TextBox
    Friend WithEvents Cap_TextBox_MPEM_Service_Hours As System.Windows.Forms.Label
    Friend WithEvents TextBox_MPEM_Service_Hours As System.Windows.Forms.TextBox
    Friend WithEvents Cap_TextBox_MPEM_BRP_Assembly_Number As System.Windows.Forms.Label
    Friend WithEvents TextBox_MPEM_BRP_Assembly_Number As System.Windows.Forms.TextBox
    Friend WithEvents Cap_TextBox_MPEM_BRP_Vehicle_Identification As System.Windows.Forms.Label
    Friend WithEvents TextBox_MPEM_BRP_Vehicle_Identification As System.Windows.Forms.TextBox
    Friend WithEvents Cap_TextBox_MPEM_BRP_Software_Number As System.Windows.Forms.Label
    Friend WithEvents TextBox_MPEM_BRP_Software_Number As System.Windows.Forms.TextBox
    Friend WithEvents Cap_TextBox_MPEM_Control_Number As System.Windows.Forms.Label
    Friend WithEvents TextBox_MPEM_Control_Number As System.Windows.Forms.TextBox
    Friend WithEvents Cap_TextBox_MPEM_Diagnosis_Version As System.Windows.Forms.Label
    Friend WithEvents TextBox_MPEM_Diagnosis_Version As System.Windows.Forms.TextBox
    Friend WithEvents Cap_TextBox_MPEM_RFI_Module1 As System.Windows.Forms.Label
    Friend WithEvents TextBox_MPEM_RFI_Module1 As System.Windows.Forms.TextBox
    Friend WithEvents Cap_TextBox_MPEM_RFI_Module2 As System.Windows.Forms.Label
    Friend WithEvents TextBox_MPEM_RFI_Module2 As System.Windows.Forms.TextBox
    Friend WithEvents Cap_TextBox_MPEM_RFI_Module3 As System.Windows.Forms.Label
    Friend WithEvents TextBox_MPEM_RFI_Module3 As System.Windows.Forms.TextBox
    Friend WithEvents Cap_TextBox_Module_Compatibility_Identification As System.Windows.Forms.Label
    Friend WithEvents TextBox_Module_Compatibility_Identification As System.Windows.Forms.TextBox
    Friend WithEvents Cap_TextBox_ECM_Hardware_Number As System.Windows.Forms.Label
    Friend WithEvents TextBox_ECM_Hardware_Number As System.Windows.Forms.TextBox
    Friend WithEvents Cap_TextBox_ECM_Fingerprint As System.Windows.Forms.Label
    Friend WithEvents TextBox_ECM_Fingerprint As System.Windows.Forms.TextBox
    Friend WithEvents Cap_TextBox_Cluster_Diagnosis_Code_Bytes As System.Windows.Forms.Label
    Friend WithEvents TextBox_Cluster_Diagnosis_Code_Bytes As System.Windows.Forms.TextBox
    Friend WithEvents Cap_TextBox_Cluster_BRP_Part_Number As System.Windows.Forms.Label
    Friend WithEvents TextBox_Cluster_BRP_Part_Number As System.Windows.Forms.TextBox
    Friend WithEvents Cap_TextBox_Cluster_Supplier_Part_Number As System.Windows.Forms.Label
    Friend WithEvents TextBox_Cluster_Supplier_Part_Number As System.Windows.Forms.TextBox
    Friend WithEvents Cap_TextBox_Cluster_Serial_Number As System.Windows.Forms.Label
    Friend WithEvents TextBox_Cluster_Serial_Number As System.Windows.Forms.TextBox
    Friend WithEvents Cap_TextBox_Cluster_BRP_Calibration_Number As System.Windows.Forms.Label
    Friend WithEvents TextBox_Cluster_BRP_Calibration_Number As System.Windows.Forms.TextBox
    Friend WithEvents Cap_TextBox_Cluster_Supplier_Software_Number As System.Windows.Forms.Label
    Friend WithEvents TextBox_Cluster_Supplier_Software_Number As System.Windows.Forms.TextBox
    Friend WithEvents Cap_TextBox_Cluster_Code_Modification_Fingerprint As System.Windows.Forms.Label
    Friend WithEvents TextBox_Cluster_Code_Modification_Fingerprint As System.Windows.Forms.TextBox
    Friend WithEvents Cap_TextBox_Cluster_Delivery_Date As System.Windows.Forms.Label
    Friend WithEvents TextBox_Cluster_Delivery_Date As System.Windows.Forms.TextBox
    Friend WithEvents Cap_TextBox_Cluster_Security_Encoding As System.Windows.Forms.Label
    Friend WithEvents TextBox_Cluster_Security_Encoding As System.Windows.Forms.TextBox
    Friend WithEvents Button_Marry As System.Windows.Forms.Button
    Friend WithEvents GroupBox_Cluster_Settings As System.Windows.Forms.GroupBox
    Friend WithEvents Label_Cluster_Langauge As System.Windows.Forms.Label
    Friend WithEvents ComboBox_CAN_Cluster_Langauge As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Cluster_Units As System.Windows.Forms.Label
    Friend WithEvents ComboBox_CAN_Cluster_Units As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Cluster_Compass_Pitch As System.Windows.Forms.Label
    Friend WithEvents ComboBox_CAN_Cluster_Compass_Pitch As System.Windows.Forms.ComboBox
    Friend WithEvents Label_Cluster_Model_Year As System.Windows.Forms.Label
    Friend WithEvents ComboBox_CAN_Cluster_Model_Year As System.Windows.Forms.ComboBox
    Friend WithEvents Cap_Textbox_Yamaha_ECU_Serial_Number As System.Windows.Forms.Label
    Friend WithEvents Textbox_Yamaha_ECU_Serial_Number As System.Windows.Forms.TextBox
    Friend WithEvents Cap_TextBox_Yamha_Engine_Hours As System.Windows.Forms.Label
    Friend WithEvents TextBox_Yamha_Engine_Hours As System.Windows.Forms.TextBox
    Friend WithEvents Col_Keys_Key As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Keys_Type As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Keys_Code As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_DI_Fault_Code As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_DI_Fault_Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_DI_Fault_Count As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_DI_Fault_Hours As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_DI_Fault_Min As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_DI_Fault_EngineTemp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_DI_Fault_Description As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_RFI_Faults_Code As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_RFI_Faults_Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_RFI_Faults_Description As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_History_T As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_History_RPM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_History_TPS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_History_EngineTemp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_History_IntakePressure As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_History_Throttle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_History_Torque As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_MinMax_Item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_MinMax_Min As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_MinMax_Max As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Grid1_Byte As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Grid1_Value As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Timer_Hardware_Detection As System.Windows.Forms.Timer
    Friend WithEvents Timer_MPEM_ECU_Detection As System.Windows.Forms.Timer
    Friend WithEvents Timer_Data_Proc As System.Windows.Forms.Timer
End Class
