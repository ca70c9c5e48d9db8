' Sends service commands to an engine controller: it switches coils, injectors, the fuel pump,
' valves and a relay on or off, runs break-in actions, toggles the monitor buttons, and reads or
' writes an ignition timing offset. Commands go out by one of two routes. One is Packet_Req, with
' a string built from "F417", Form1.SEADOO_ECU_ID and a fixed payload; a reply is then read as 10
' bytes when more than 9 are waiting. The other is MPI_Send, with short command codes. Form1 holds
' the shared state: the ECU id, mpem_type, Timing_Offset and the status label.
Option Strict Off
Option Explicit On

Imports System.Threading
Imports System.IO.Ports
Imports System.Net.Sockets
Partial Public Class CAN_Functions_class

    ''' <summary>
    ''' Sends one request without the start_diagnostics/stop_diagnostics bracket that the accessory
    ''' relay uses. The reply is read only when more than 9 bytes, so at least the 10 asked for, are
    ''' waiting, and its content is not examined.
    ''' </summary>
    Public Sub ETEC_Activate_Fuel_Pump_Disable()
        Dim bytesRead As String

        Trace.WriteLine("Activate Fuel Pump Disable")

        Form1.ToolStripStatusLabel2.Text = "Activate Fuel Pump Disable"

        Packet_Req("F417" & Form1.SEADOO_ECU_ID & "0104304307010000", 9)
        If real_time_bytes_waiting() > 9 Then bytesRead = MPI_Get(10, True)
    End Sub

    ''' <summary>
    ''' Opens the relay, waits, then closes it, all inside a diagnostic session. The open and close
    ''' payloads differ only in the byte after "07": 01 opens and 00 closes.
    ''' </summary>
    Public Sub ETEC_Activate_Accessory_Relay()
        Dim bytesRead As String
        Dim i As Integer

        Trace.WriteLine("Activate Accessory Relay")

        Form1.ToolStripStatusLabel2.Text = "Activate Accessory Relay"


        start_diagnostics()

        ' ** Open
        Packet_Req("F417" & Form1.SEADOO_ECU_ID & "0104305807010000", 9)
        If real_time_bytes_waiting() > 9 Then bytesRead = MPI_Get(10, True)


        ' ** pause
        For i = 1 To 2000000
            Application.DoEvents()
        Next

        ' ** Close
        Packet_Req("F417" & Form1.SEADOO_ECU_ID & "0104305807000000", 9)
        If real_time_bytes_waiting() > 9 Then bytesRead = MPI_Get(10, True)

        ' Ends the session opened by start_diagnostics at the top, so the bracket stays paired.
        stop_diagnostics()

    End Sub

    ''' <summary>
    ''' Sends E115, pauses, then reloads the break-in values from the ECM for whichever break-in
    ''' options are installed, and finally shows the result on the form.
    ''' </summary>
    Public Sub ETEC_Activate_Restart_Break_In()

        Dim i As Integer

        Trace.WriteLine("Activate Restart Break In")

        Form1.ToolStripStatusLabel2.Text = "Activate Restart Break In"

        MPI_Send("E115", False)

        ' ** pause
        For i = 1 To 900000
            Application.DoEvents()
        Next

        ' Each reload runs only when its option name is installed; both, one or neither may run.
        If CAN_DCB_Options.Has_Installed("BREAKIN HOURS") Then
            Can_load_ECM_Breakin_Hours_ETEC()
        End If
        If CAN_DCB_Options.Has_Installed("BREAKIN PERCENT") Then
            Can_load_ECM_Breakin_Percent_ETEC()
        End If

        ' The label is set from Form1.ETEC_Break_In even when no reload ran, so it may show a
        ' value read earlier.
        Form1.Label_ETEC_Breakin.Text = Form1.ETEC_Break_In

    End Sub

    ''' <summary>
    ''' Follows the same sequence as the restart method above, but sends E133 instead of E115.
    ''' </summary>
    Public Sub ETEC_Activate_Breakin_End()

        Dim i As Integer

        Trace.WriteLine("Activate Breakin End")

        Form1.ToolStripStatusLabel2.Text = "Activate Breakin End"
        MPI_Send("E133", False)

        ' ** pause
        For i = 1 To 900000
            Application.DoEvents()
        Next

        If CAN_DCB_Options.Has_Installed("BREAKIN HOURS") Then
            Can_load_ECM_Breakin_Hours_ETEC()
        End If
        If CAN_DCB_Options.Has_Installed("BREAKIN PERCENT") Then
            Can_load_ECM_Breakin_Percent_ETEC()
        End If

        Form1.Label_ETEC_Breakin.Text = Form1.ETEC_Break_In

    End Sub

    ''' <summary>
    ''' Each disable command is F818 followed by a per-coil code: F828, F829 or F82A for coils 1 to
    ''' 3. Both codes go in one string separated by a space.
    ''' </summary>
    Public Sub Disable_Coil1()

        Trace.WriteLine("Disable Coil 1")
        Form1.ToolStripStatusLabel2.Text = MLString.ml_string(566, "Disable Coil 1")

        MPI_Send("F818 F828", False)

    End Sub
    Public Sub Disable_Coil2()

        Trace.WriteLine("Disable Coil 2")
        Form1.ToolStripStatusLabel2.Text = MLString.ml_string(567, "Disable Coil 2")

        MPI_Send("F818 F829", False)

    End Sub

    Public Sub Disable_Coil3()

        Trace.WriteLine("Disable Coil 3")
        Form1.ToolStripStatusLabel2.Text = MLString.ml_string(568, "Disable Coil 3")

        MPI_Send("F818 F82A", False)

    End Sub

    ''' <summary>
    ''' All three Enable_Coil methods send the same single code, F827, so enabling any coil issues
    ''' an identical command whatever the coil number.
    ''' </summary>
    Public Sub Enable_Coil1()

        Trace.WriteLine("Enable Coil 1")
        Form1.ToolStripStatusLabel2.Text = MLString.ml_string(569, "Enable Coil 1")

        MPI_Send("F827", False)

    End Sub
    Public Sub Enable_Coil2()

        Trace.WriteLine("Enable Coil 2")
        Form1.ToolStripStatusLabel2.Text = MLString.ml_string(570, "Enable Coil 2")

        MPI_Send("F827", False)

    End Sub
    Public Sub Enable_Coil3()

        Trace.WriteLine("Enable Coil 3")
        Form1.ToolStripStatusLabel2.Text = MLString.ml_string(571, "Enable Coil 3")

        MPI_Send("F827", False)

    End Sub

    ''' <summary>
    ''' Sends F818 F823, steps the status text through four half-second stages (about 2 seconds in
    ''' all), then sends F824 to turn the valve off.
    ''' </summary>
    Public Sub Activate_BlowByValve()

        Trace.WriteLine("Activating Blow By Valve")
        Form1.ToolStripStatusLabel2.Text = MLString.ml_string(572, "Activating Blow By Valve")

        MPI_Send("F818 F823", False)

        Form1.Update()
        ' Thread.Sleep blocks the UI thread, so the Form1.Update just before it is what lets the
        ' new label text paint before each wait.
        Thread.Sleep(500)
        Form1.ToolStripStatusLabel2.Text = MLString.ml_string(573, "Activating Blow By Valve .")

        Form1.Update()
        Thread.Sleep(500)
        Form1.ToolStripStatusLabel2.Text = MLString.ml_string(574, "Activating Blow By Valve . .")

        Form1.Update()
        Thread.Sleep(500)
        Form1.ToolStripStatusLabel2.Text = MLString.ml_string(575, "Activating Blow By Valve . . . ")

        Form1.Update()
        Thread.Sleep(500)
        Form1.ToolStripStatusLabel2.Text = MLString.ml_string(576, "Deactivating Blow By Valve")

        MPI_Send("F824", False)

    End Sub
    ''' <summary>
    ''' Uses the same timed pattern as the blow-by valve, with F825 to activate and F826 to
    ''' deactivate.
    ''' </summary>
    Public Sub Activate_RaveValve() 'RFI Add

        Trace.WriteLine("Activating 2005 RFI Rave Valve")
        Form1.ToolStripStatusLabel2.Text = MLString.ml_string(577, "Activating Rave Valve")

        MPI_Send("F818 F825", False)

        Form1.Update()
        Thread.Sleep(500)
        Form1.ToolStripStatusLabel2.Text = MLString.ml_string(578, "Activating Rave Valve .")

        Form1.Update()
        Thread.Sleep(500)
        Form1.ToolStripStatusLabel2.Text = MLString.ml_string(579, "Activating Rave Valve . .")

        Form1.Update()
        Thread.Sleep(500)
        Form1.ToolStripStatusLabel2.Text = MLString.ml_string(580, "Activating Rave Valve . . . ")

        Form1.Update()
        Thread.Sleep(500)
        Form1.ToolStripStatusLabel2.Text = MLString.ml_string(581, "Deactivating Rave Valve")

        MPI_Send("F826", False)

    End Sub

    ''' <summary>
    ''' Sends F811 first, then the injector code ten times. The code depends on mpem_type: when it
    ''' is "500K", injector 1 uses F813, and otherwise F812. Activate_Injector_2 swaps the pair.
    ''' </summary>
    Public Sub Activate_Injector_1()

        If Form1.mpem_type = "500K" Then
            MPI_Send("F811", False) 'Normal to Diagnostic Mode

            Trace.WriteLine("Activating Injector 1")
            Form1.ToolStripStatusLabel2.Text = MLString.ml_string(582, "Activating Injector 1")

            Dim i As Integer
            For i = 1 To 10
                MPI_Send("F813", False)
            Next
        Else
            MPI_Send("F811", False) 'Normal to Diagnostic Mode

            Trace.WriteLine("Activating Injector 1")
            Form1.ToolStripStatusLabel2.Text = MLString.ml_string(582, "Activating Injector 1")

            Dim i As Integer
            For i = 1 To 10
                MPI_Send("F812", False)
            Next
        End If

    End Sub
    ''' <summary>
    ''' Mirror of injector 1. For "500K" it sends F812, and for any other mpem_type it sends F813.
    ''' </summary>
    Public Sub Activate_Injector_2()

        If Form1.mpem_type = "500K" Then
            MPI_Send("F811", False) 'Normal to Diagnostic Mode

            Trace.WriteLine("Activating Injector 2")
            Form1.ToolStripStatusLabel2.Text = MLString.ml_string(583, "Activating Injector 2")

            Dim i As Integer
            For i = 1 To 10
                MPI_Send("F812", False)
            Next
        Else
            MPI_Send("F811", False) 'Normal to Diagnostic Mode

            Trace.WriteLine("Activating Injector 2")
            Form1.ToolStripStatusLabel2.Text = MLString.ml_string(583, "Activating Injector 2")

            Dim i As Integer
            For i = 1 To 10
                MPI_Send("F813", False)
            Next
        End If

    End Sub
    ''' <summary>
    ''' Injector 3 has no mpem_type branch and always sends F814 ten times after F811.
    ''' </summary>
    Public Sub Activate_Injector_3()

        MPI_Send("F811", False) 'Normal to Diagnostic Mode

        Trace.WriteLine("Activating Injector 3")
        Form1.ToolStripStatusLabel2.Text = MLString.ml_string(584, "Activating Injector 3")

        Dim i As Integer
        For i = 1 To 10
            MPI_Send("F814", False)
        Next

    End Sub

    ''' <summary>
    ''' Like the injectors, coils 1 and 2 swap codes by mpem_type: coil 1 sends F816 on "500K" and
    ''' F815 otherwise, and coil 2 does the reverse.
    ''' </summary>
    Public Sub Activate_Coil_1()

        If Form1.mpem_type = "500K" Then
            MPI_Send("F811", False) 'Normal to Diagnostic Mode

            Trace.WriteLine("Activating Coil 1")
            Form1.ToolStripStatusLabel2.Text = MLString.ml_string(585, "Activating Coil 1")

            Dim i As Integer
            For i = 1 To 10
                MPI_Send("F816", False)
            Next
        Else
            MPI_Send("F811", False) 'Normal to Diagnostic Mode

            Trace.WriteLine("Activating Coil 1")
            Form1.ToolStripStatusLabel2.Text = MLString.ml_string(585, "Activating Coil 1")

            Dim i As Integer
            For i = 1 To 10
                MPI_Send("F815", False)
            Next
        End If

    End Sub
    Public Sub Activate_Coil_2()

        If Form1.mpem_type = "500K" Then
            MPI_Send("F811", False) 'Normal to Diagnostic Mode

            Trace.WriteLine("Activating Coil 2")
            Form1.ToolStripStatusLabel2.Text = MLString.ml_string(586, "Activating Coil 2")

            Dim i As Integer
            For i = 1 To 10
                MPI_Send("F815", False)
            Next
        Else
            MPI_Send("F811", False) 'Normal to Diagnostic Mode

            Trace.WriteLine("Activating Coil 2")
            Form1.ToolStripStatusLabel2.Text = MLString.ml_string(586, "Activating Coil 2")

            Dim i As Integer
            For i = 1 To 10
                MPI_Send("F816", False)
            Next
        End If

    End Sub
    ''' <summary>
    ''' Coil 3 has no mpem_type branch and always sends F817 ten times after F811.
    ''' </summary>
    Public Sub Activate_Coil_3()

        MPI_Send("F811", False) 'Normal to Diagnostic Mode

        Trace.WriteLine("Activating Coil 3")
        Form1.ToolStripStatusLabel2.Text = MLString.ml_string(587, "Activating Coil 3")

        Dim i As Integer
        For i = 1 To 10
            MPI_Send("F817", False)
        Next

    End Sub

    ''' <summary>
    ''' The pump stays on for as long as the modal MsgBox is open. F822 is sent only after the user
    ''' presses OK.
    ''' </summary>
    Public Sub Activate_Fuel_Pump()

        Trace.WriteLine("Activating Fuel Pump")
        Form1.ToolStripStatusLabel2.Text = MLString.ml_string(588, "Activating Fuel Pump")

        MPI_Send("F818 F821", False)

        MsgBox(MLString.ml_string(589, "Press 'OK' to stop Fuel Pump..."), MsgBoxStyle.Information)
        MPI_Send("F822", False)

    End Sub

    ''' <summary>
    ''' Sends F818 F81B, then waits on a modal dialog while the user runs the engine until it stops.
    ''' F81F is sent only after OK is pressed.
    ''' </summary>
    Public Sub Activate_Fuel_Relief()

        Trace.WriteLine("Activating Fuel Pressure Relief")
        Form1.ToolStripStatusLabel2.Text = MLString.ml_string(590, "Activating Fuel Pressure Relief")

        MPI_Send("F818 F81B", False)

        MsgBox(MLString.ml_string(591, "Start Engine and let run until it stops. Press 'OK' to re-enable Fuel Pump..."), MsgBoxStyle.Information)
        MPI_Send("F81F", False)

    End Sub

    ''' <summary>
    ''' monitor_button_status decides the direction. All six monitor buttons get the same caption,
    ''' and Monitor_Enabled is set to match the new status, so the two flags always change together
    ''' here.
    ''' </summary>
    Public Sub monitor_switch()

        If Not Form1.monitor_button_status Then
            Form1.Button_Monitor.Text = "Stop Monitor"
            Form1.Button_Monitor_LED.Text = "Stop Monitor"
            Form1.Button_Monitor_iBR.Text = "Stop Monitor"
            Form1.Button_Monitor_iS.Text = "Stop Monitor"
            Form1.Button_TPS_Monitor.Text = "Stop Monitor"
            Form1.Button_TPS_Monitor_ETEC.Text = "Stop Monitor"
            Form1.Monitor_Enabled = True
            Form1.monitor_button_status = True
        Else
            Form1.Button_Monitor.Text = "Start Monitor"
            Form1.Button_Monitor_iS.Text = "Start Monitor"
            Form1.Button_Monitor_iBR.Text = "Start Monitor"
            Form1.Button_TPS_Monitor.Text = "Start Monitor"
            Form1.Button_TPS_Monitor_ETEC.Text = "Start Monitor"
            Form1.Button_Monitor_LED.Text = "Start Monitor"
            Form1.Monitor_Enabled = False
            Form1.monitor_button_status = False
        End If

    End Sub

    ''' <summary>
    ''' Has no declared return type, so under Option Strict Off it returns Object, holding the
    ''' Boolean from Packet_Req. It asks for 0 bytes, then reads one byte only if anything is
    ''' waiting; otherwise Timing_Offset is left unchanged.
    ''' </summary>
    Private Function Can_load_Ignition_Offset()

        Dim hex_number As Integer
        Dim PacketResponse As Boolean
        Dim hexstring As String

        Form1.ToolStripStatusLabel2.Text = MLString.ml_string(592, "Loading Ignition Offset")
        Form1.Update()

        PacketResponse = Packet_Req("F660", 0)

        If real_time_bytes_waiting() > 0 Then
            ' Prefixing "&h" turns the text into a hex literal that converts implicitly to
            ' Integer. If MPI_Get returns "1A", the string "&h1A" becomes 26.
            hex_number = "&h" & MPI_Get(1, True) 'Timing Offset
            ' Hex converts back to uppercase hex with no leading zero, so 26 gives "1A" and 5
            ' gives "5". Write_Ignition_Offset pads the one-character case.
            hexstring = Hex(hex_number).ToString
            Form1.Timing_Offset = hexstring
        End If

        Return PacketResponse

    End Function

    ''' <summary>
    ''' Opens a diagnostic session. Its payload differs from stop_diagnostics only in the byte after
    ''' "010210": 89 here and 81 there.
    ''' </summary>
    Public Sub start_diagnostics()

        Dim PacketResponse As String
        Dim bytesRead As String

        PacketResponse = Packet_Req("F417" & Form1.SEADOO_ECU_ID & "0102108900000000", 9)
        If real_time_bytes_waiting() > 9 Then bytesRead = MPI_Get(10, True)

    End Sub
    ''' <summary>
    ''' Closes the session that start_diagnostics opened, and reads a 10-byte reply in the same way.
    ''' </summary>
    Public Sub stop_diagnostics()

        Dim PacketResponse As String
        Dim bytesRead As String

        PacketResponse = Packet_Req("F417" & Form1.SEADOO_ECU_ID & "0102108100000000", 9)
        If real_time_bytes_waiting() > 9 Then bytesRead = MPI_Get(10, True)


    End Sub

    ''' <summary>
    ''' The write path depends on the POWERTEK option. With it installed, the offset is sent inside
    ''' a diagnostic session as the byte after "0104304507". Without it, the offset is appended to
    ''' the short "F6 61" command.
    ''' </summary>
    Public Sub Write_Ignition_Offset()
        Dim PacketResponse As String
        Dim bytesRead As String

        Dim NewOffset As String

        If CAN_DCB_Options.Has_Installed("POWERTEK") Then
            start_diagnostics()
            NewOffset = Form1.Timing_Offset
            ' Pads a single hex digit to two, so "5" becomes "05" and the payload keeps its fixed
            ' width.
            If Len(NewOffset) = 1 Then
                NewOffset = "0" & Form1.Timing_Offset
            End If
            PacketResponse = Packet_Req("F417" & Form1.SEADOO_ECU_ID & "0104304507" & NewOffset & "0000", 9)
            If real_time_bytes_waiting() > 9 Then bytesRead = MPI_Get(10, True)
            stop_diagnostics()
        Else
            NewOffset = Form1.Timing_Offset
            ' Applies the same two-digit padding on the non-POWERTEK path before the offset is
            ' appended to "F6 61".
            If Len(NewOffset) = 1 Then
                NewOffset = "0" & Form1.Timing_Offset
            End If
            MPI_Send("F6 61" & NewOffset, False)
        End If

    End Sub

    '******************************************************************************************************************

End Class
