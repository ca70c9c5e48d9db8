Option Strict Off
Option Explicit On

' Sea-Doo / Ski-Doo live monitor. The six monitor buttons start and stop it (monitor_switch); while
' it runs, each Timer_Data_Proc tick polls only what the selected tab shows: the gauges (Monitor),
' the lamps and DESS status (Indicators), the iBR or iS position (Activate_iBR, Activate_iS) or the
' throttle readouts (TPS group of CAN_ECU_Settings, ETEC group of e_settings).
Partial Public Class Form1
    ' The polls; made in Form1_Load once the gauges they move are set up.
    Private CAN_Monitor As CAN_Monitor_class
    Private m9_Cluster As New CAN_Cluster_DCB_Options_class

    ' Starting blanks the gauges and shows those the ECM's options name; stopping hides them.
    Private Sub BRP_Monitor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Monitor.Click, Button_Monitor_LED.Click,
            Button_Monitor_iBR.Click, Button_Monitor_iS.Click, Button_TPS_Monitor.Click, Button_TPS_Monitor_ETEC.Click
        If Detection_Type <> "BRP" Then Return
        m2_Can.monitor_switch()
        If Monitor_Enabled Then
            CAN_Monitor.CAN_Monitor_Clear()
            CAN_Monitor.CAN_Indictor_Clear()
            Timer_Data_Proc.Enabled = True
        Else
            CAN_Monitor.CAN_Monitor_Off()
        End If
    End Sub

    Private Sub BRP_Data_Proc_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer_Data_Proc.Tick
        If Detection_Type <> "BRP" Or Not Monitor_Enabled Or monitor_processing Then Return
        monitor_processing = True
        If Main.SelectedTab Is Monitor Then
            Monitor_Gauges()
        ElseIf Main.SelectedTab Is Indicators Then
            Monitor_Lamps()
        ElseIf Main.SelectedTab Is Activate_iBR Then
            m2_Can.CAN_load_iBR_Position()
        ElseIf Main.SelectedTab Is Activate_iS Then
            m2_Can.CAN_load_iS_Position()
        ElseIf Main.SelectedTab Is CAN_ECU_Settings Then
            CAN_Monitor.CAN_Monitor_TPS_Position(CAN_Detected_ECU)
        ElseIf Main.SelectedTab Is e_settings Then
            CAN_Monitor.CAN_Monitor_TPS_Position_ETEC(CAN_Detected_ECU)
            CAN_Monitor.CAN_Monitor_TPS_Voltage_ETEC(CAN_Detected_ECU)
        End If
        monitor_processing = False
    End Sub

    ' Each ECM poll shows or hides its gauge by the ECM's options. Speed, fuel, lake temperature and
    ' VTS come from the MPEM; without one, speed and fuel come from the cluster, as does the RPM
    ' when the ECM has none. Knock and atmospheric pressure move their gauges themselves.
    Private Sub Monitor_Gauges()
        Dim m As CAN_Monitor_class = CAN_Monitor, ecu As Boolean = CAN_Detected_ECU
        If m2_Dcb.Has_Installed("ETEC") Then
            m.CAN_Monitor_RPM_ETEC(ecu) : m.CAN_Monitor_TPS_Position_ETEC(ecu)
        Else
            m.CAN_Monitor_RPM(ecu) : m.CAN_Monitor_TPS_Position(ecu)
        End If
        If Not (ecu And m2_Dcb.Has_Installed("RPM")) Then m.CAN_Monitor_RPM_Cluster(CAN_Detected_Cluster And m9_Cluster.Has_Installed("RPM"))
        m.CAN_Monitor_Engine_Temp(ecu) : m.CAN_Monitor_Intake_Temp(ecu) : m.CAN_Monitor_Exhaust_Temp(ecu)
        m.CAN_Monitor_Battery_Voltage(ecu) : m.CAN_Monitor_Intake_Pressure(ecu) : m.CAN_Monitor_IACV_Position(ecu)
        m.CAN_Monitor_Knock_Sensor(ecu) : m.CAN_Monitor_Atmospheric_Pressure(ecu)
        m.CAN_Monitor_Radiator_Gauge(ecu) : m.CAN_Monitor_TOPS_Position(ecu) : m.CAN_Monitor_IBV_Position(ecu)
        If CAN_Detected_MPEM Then
            m.CAN_Monitor_Speed_Gauge(CAN_MPEM_Has_Speed) : m.CAN_Monitor_Fuel_Gauge(True)
        ElseIf Not Monitor_Cluster_Frame(True) Then
            m.CAN_Monitor_Speed_Gauge_Cluster(CAN_Detected_Cluster) : m.CAN_Monitor_Fuel_Gauge_Cluster(CAN_Detected_Cluster)
        End If
        m.CAN_Monitor_Lake_Temp(CAN_Detected_MPEM And CAN_MPEM_Has_Lake_Temp)
        m.CAN_Monitor_VTS_Position(CAN_Detected_MPEM And CAN_MPEM_Has_VTS)
        Gauge_Controls.RPM_Gauge(Data_RPM_Gauge)
        Gauge_Controls.Speed_Gauge(Data_Speed_Gauge)
        Gauge_Controls.Fuel_Gauge(Data_Fuel_Level)
        Gauge_Controls.TPS_Gauge(Data_TPS)
        Gauge_Controls.Intake_Pressure_Gauge(Data_Intake_Pressure_Gauge)
        Gauge_Controls.Engine_Temp(Data_Engine_Temp)
        Gauge_Controls.Intake_Temp(Data_Intake_Temp)
        Gauge_Controls.Exhaust_Temp(Data_Exhaust_Temp)
        Gauge_Controls.Lake_Temp(Data_Lake_Temp)
        Gauge_Controls.VTS_Position(Data_VTS_Position)
        Gauge_Controls.IACV_Position(Data_IACV_Position)
        Gauge_Controls.Battery_Voltage(Data_Battery)
    End Sub

    ' The flag bytes behind the lamps Show_Indicators shows (ECM, MPEM, cluster), and the ECM's DESS
    ' status.
    Private Sub Monitor_Lamps()
        Dim m As CAN_Monitor_class = CAN_Monitor
        If Any_Installed(m2_Dcb, "LED IDLE SPEED", "LED TOPS", "LED DROWNED", "LED START BUTTON") Then
            If m2_Dcb.Has_Installed("LED START BUTTON") Then m.CAN_Monitor_Bit_Flags_1a() Else m.CAN_Monitor_Bit_Flags_1()
        End If
        If m2_Dcb.Has_Installed("LED REVERSE") Then m.CAN_Monitor_Bit_Flags_2()
        If Any_Installed(m2_Dcb, "LED LOW OIL", "LED STOP BUTTON", "LED DESS SWITCH") Then m.CAN_Monitor_Bit_Flags_3()
        If Any_Installed(m2_Dcb, "LED VTS UP BUTTON", "LED VTS DOWN BUTTON") Then m.CAN_Monitor_Bit_Flags_4()
        If m2_Dcb.Has_Installed("DESS STATUS") Then m.CAN_Monitor_DESS_Status_Flag()
        m.CAN_Monitor_Indicator_Flags(CAN_Detected_MPEM)
        If Not CAN_Detected_Cluster OrElse Monitor_Cluster_Frame(False) Then Return
        If Any_Installed(m9_Cluster, "LED LOW OIL", "ENGINE WARMING", "LED LOW FUEL", "LED HANDLE", "LED THUMB") Then m.CAN_Monitor_Cluster_Bit_Flags_1()
        If Any_Installed(m9_Cluster, "LED SET BUTTON", "LED MODE BUTTON", "LED HIGH BEAM", "LED HANDLE UP", "LED HANDLE DOWN", "LED THUMB UP", "LED THUMB DOWN") Then m.CAN_Monitor_Cluster_Bit_Flags_2()
    End Sub

    ' The cluster frame FEF0 in the layout the cluster's options name (button and VTS lamps, speed,
    ' fuel; "IS NO BITS" only speed and fuel). False when they name none.
    Private Function Monitor_Cluster_Frame(ByVal gauges As Boolean) As Boolean
        If Not CAN_Detected_Cluster Then Return False
        If m9_Cluster.Has_Installed("IS BITS WITH SUSP") Then
            CAN_Monitor.can_monitor_Cluster_iS_WITH_SUSP_Bits()
        ElseIf m9_Cluster.Has_Installed("IS BITS WITHOUT SUSP") Then
            CAN_Monitor.can_monitor_Cluster_iS_WITHOUT_SUSP_Bits()
        ElseIf gauges And m9_Cluster.Has_Installed("IS NO BITS") Then
            CAN_Monitor.can_monitor_Cluster_iS_NO_Bits()
        Else
            Return False
        End If
        Return True
    End Function

    Private Function Any_Installed(ByVal options As Object, ByVal ParamArray keys() As String) As Boolean
        Return keys.Any(Function(k) CBool(options.Has_Installed(k)))
    End Function

End Class
