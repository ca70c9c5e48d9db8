' Clears and reloads fault data from the modules on a CAN link, keeping the results in shared
' Form1 state. The clear routines send a clear command, wipe the shared ECU_MPEM_Faults array and
' reload it through CAN_Caller. The refresh routines only wipe and reload. Each path ends by
' blanking the fault detail text boxes. The ETEC paths disable Form1's ECU detection timer before
' talking to the bus and re-enable it afterwards. Which loaders run depends on Form1's detection
' flags and on mpem_type.
Imports System
Imports System.IO.Ports
Imports System.Diagnostics
Imports Telerik.Reporting.Processing
Imports ScanTool.Evdarel_Control
Imports System.Net.Sockets
Imports ScanTool.clsDCOM

Partial Public Class CAN_Functions_class
    Dim CAN_DCB_Options As New CAN_DCB_Options_class

    ''' <summary>
    ''' Sets all eight MPEM feature flags on Form1 to False, so each feature counts as absent until
    ''' something sets its flag again.
    ''' </summary>
    Sub CAN_MPEM_Options_Clear()
        Form1.CAN_MPEM_Has_Speed = False
        Form1.CAN_MPEM_Has_Compass = False
        Form1.CAN_MPEM_Has_Lake_Temp = False
        Form1.CAN_MPEM_Has_Exterior_Temp = False
        Form1.CAN_MPEM_Has_VTS = False
        Form1.CAN_MPEM_Has_Bilge_Pump = False
        Form1.CAN_MPEM_Has_Depth_Sounder = False
        Form1.CAN_MPEM_Has_SpareOutput = False

    End Sub
    ''' <summary>
    ''' Zeroes the whole fault array, indices 0 to 50 by 0 to 54 inclusive, which is 51 by 55
    ''' entries. The loaders run after it, so a module that returns fewer faults leaves no stale
    ''' entries behind.
    ''' </summary>
    Sub Clear_Fault_Buffer()
        Dim i, j As Integer

        For i = 0 To 50
            For j = 0 To 54
                Form1.ECU_MPEM_Faults(i, j) = 0

            Next
        Next

    End Sub


    Public Sub ECU_Clear_Faults()
        ' The first clear command is always sent. Each of the following four is sent only when the
        ' matching module's detection flag is set, and they differ only in their last byte, 51
        ' through 54.
        Evdarel_Hardware_Functions.MPI_Send("F8 50", False)

        If Form1.CAN_Detected_IBR = True Then
            Evdarel_Hardware_Functions.MPI_Send("F8 51", False)
        End If

        If Form1.CAN_Detected_IS = True Then
            Evdarel_Hardware_Functions.MPI_Send("F8 52", False)
        End If

        If Form1.CAN_Detected_IBRMON = True Then
            Evdarel_Hardware_Functions.MPI_Send("F8 53", False)
        End If

        If Form1.CAN_Detected_Cluster = True Then
            Evdarel_Hardware_Functions.MPI_Send("F8 54", False)
        End If
        ' After the commands the buffer is wiped, and ECU_Refresh_Faults then reloads it from
        ' every detected module.
        Clear_Fault_Buffer()
        ECU_Refresh_Faults()

    End Sub

    Sub timer_hold()
        Trace.WriteLine("Stopping the Timers")
        Form1.Timer_MPEM_ECU_Detection.Enabled = False
        Dim tmp As Boolean = Form1.Timer_MPEM_ECU_Detection.Enabled

    End Sub
    ''' <summary>
    ''' Turns the ECU detection timer back on. It is called after each ETEC bus exchange that
    ''' timer_hold started.
    ''' </summary>
    Sub timer_restart()
        Trace.WriteLine("Starting the Timers")
        Form1.Timer_MPEM_ECU_Detection.Enabled = True

    End Sub

    Sub ECU_Clear_Faults_ETEC()
        Dim received As Boolean
        Dim receivedstring As String
        timer_hold()

        Trace.WriteLine("Starting to clear Faults")
        ' The request is sent and one reply is read. The reply "11" is only logged. Any other
        ' reply, including none, still goes on to the wipe and reload below, with no retry.
        Packet_Req("F415", 0)

        receivedstring = Evdarel_Hardware_Functions.MPI_Get(1, True)

        If receivedstring = "11" Then
            Trace.WriteLine("The clear faults command finished")
        End If

        Clear_Fault_Buffer()
        received = CAN_Caller("Can_load_ECM_Faults_ETEC")
        timer_restart()

        ' The detail boxes are blanked so that no fault selected before the reload keeps showing
        ' details that may no longer match the buffer.
        Form1.Fault_Description_TextBox.Text = ""
        Form1.Fault_Count_TextBox.Text = ""
        Form1.Fault_Hours_TextBox.Text = ""
        Form1.Fault_Min_TextBox.Text = ""
        Form1.Fault_Engine_Temp_TextBox.Text = ""
        Form1.Fault_Intake_Temp_TextBox.Text = ""
        Form1.Fault_Exhaust_Temp_TextBox.Text = ""
        Form1.Fault_Intake_Pressure_TextBox.Text = ""
        Form1.Fault_Battery_Voltage_TextBox.Text = ""
        Form1.Fault_TPS_TextBox.Text = ""
        Form1.Fault_Engine_RPM_TextBox.Text = ""
        Form1.Fault_Source_TextBox.Text = ""
        Form1.Fault_Solution_TextBox.Text = ""
        Form1.Fault_Code_TextBox.Text = ""
        Form1.Fault_Status_TextBox.Text = ""
    End Sub

    ''' <summary>
    ''' Works like ECU_Clear_Faults_ETEC but sends no clear command. The buffer is wiped before the
    ''' detection timer is paused, and the ETEC loader runs while the timer is off.
    ''' </summary>
    Sub ECU_Refresh_Faults_ETEC()
        Dim received As Boolean

        Clear_Fault_Buffer()
        timer_hold()
        received = CAN_Caller("Can_load_ECM_Faults_ETEC")
        timer_restart()
        Form1.Fault_Description_TextBox.Text = ""
        Form1.Fault_Count_TextBox.Text = ""
        Form1.Fault_Hours_TextBox.Text = ""
        Form1.Fault_Min_TextBox.Text = ""
        Form1.Fault_Engine_Temp_TextBox.Text = ""
        Form1.Fault_Intake_Temp_TextBox.Text = ""
        Form1.Fault_Exhaust_Temp_TextBox.Text = ""
        Form1.Fault_Intake_Pressure_TextBox.Text = ""
        Form1.Fault_Battery_Voltage_TextBox.Text = ""
        Form1.Fault_TPS_TextBox.Text = ""
        Form1.Fault_Engine_RPM_TextBox.Text = ""
        Form1.Fault_Source_TextBox.Text = ""
        Form1.Fault_Solution_TextBox.Text = ""
        Form1.Fault_Code_TextBox.Text = ""
        Form1.Fault_Status_TextBox.Text = ""
    End Sub

    ''' <summary>
    ''' Reloads faults for each detected module, with mpem_type deciding which ones are read. The
    ''' ECU is read whatever the type, MPEM only at "250K", and the cluster, IBR, IS and IBRMON only
    ''' at "500K". For example, with "500K" and the ECU, MPEM and cluster all detected, the ECM and
    ''' cluster loaders run while MPEM is skipped.
    ''' </summary>
    Public Sub ECU_Refresh_Faults()
        Dim received As Boolean
        Clear_Fault_Buffer()

        If Form1.CAN_Detected_ECU = True Then
            ' Both branches call the same loader, so mpem_type does not change how ECU faults are
            ' read.
            If Form1.mpem_type = "250K" Then
                received = CAN_Caller("Can_load_ECM_Faults_2")

            Else
                received = CAN_Caller("Can_load_ECM_Faults_2")
            End If


        End If

        If Form1.CAN_Detected_MPEM And Form1.mpem_type = "250K" Then

            received = CAN_Caller("Can_load_MPEM_Faults")

        End If

        If Form1.CAN_Detected_Cluster And Form1.mpem_type = "500K" Then
            received = CAN_Caller("Can_load_ECM_Faults_Cluster")

        End If

        If Form1.CAN_Detected_IBR And Form1.mpem_type = "500K" Then
            received = CAN_Caller("Can_load_Faults_IBR")

        End If
        If Form1.CAN_Detected_IS And Form1.mpem_type = "500K" Then
            received = CAN_Caller("Can_load_Faults_IS")

        End If
        If Form1.CAN_Detected_IBRMON And Form1.mpem_type = "500K" Then
            received = CAN_Caller("Can_load_Faults_IBRMON")

        End If
        ' Blanks the detail boxes because the reloaded buffer no longer matches any fault selected
        ' earlier.
        Form1.Fault_Description_TextBox.Text = ""
        Form1.Fault_Count_TextBox.Text = ""
        Form1.Fault_Hours_TextBox.Text = ""
        Form1.Fault_Min_TextBox.Text = ""
        Form1.Fault_Engine_Temp_TextBox.Text = ""
        Form1.Fault_Intake_Temp_TextBox.Text = ""
        Form1.Fault_Exhaust_Temp_TextBox.Text = ""
        Form1.Fault_Intake_Pressure_TextBox.Text = ""
        Form1.Fault_Battery_Voltage_TextBox.Text = ""
        Form1.Fault_TPS_TextBox.Text = ""
        Form1.Fault_Engine_RPM_TextBox.Text = ""
        Form1.Fault_Source_TextBox.Text = ""
        Form1.Fault_Solution_TextBox.Text = ""
        Form1.Fault_Code_TextBox.Text = ""
        Form1.Fault_Status_TextBox.Text = ""

    End Sub
 End Class
