Option Strict Off
Option Explicit On

' Sea-Doo / Ski-Doo CAN faults (Faults tab): the fault selected in the tree is described from its
' ECU_MPEM_Faults row, and the clear button clears the detected modules and reads them again.
Partial Public Class Form1

    ' Row columns (README): 0-1 code, 2 status, 54 module; the ECU freeze frame (FEE9/FEEA reply
    ' bytes 1.. in columns 3..) holds RPM 17-18, engine/intake/exhaust temperature 19-21 (+60 C),
    ' intake kPa 22, battery 27 (0.1 V), TPS 28 (%), count 41 and engine minutes 48-49 (E-TEC
    ' 39-40); the iBR and iBR Mon extended data fill the count and minutes, the iS's the count.
    Private Sub CAN_Fault_Selected(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles Faults_TreeView1.AfterSelect
        If Not TypeOf e.Node.Tag Is Integer Then Return
        Dim row As Integer = e.Node.Tag
        Dim c = Function(col As Integer) ECU_MPEM_Faults(row, col)
        Dim w = Function(col As Integer) c(col) * 256 + c(col + 1)
        Dim unit As Integer = c(54)
        ' 3: a freeze frame came (its CAN id byte), 2: count and minutes, 1: count only.
        Dim kept As Integer = If(unit = 1, If(c(3) <> 0, 3, 0), If(unit = 4 Or unit = 5, 2, If(unit = 6, 1, 0)))
        Dim minutes As Integer = w(If(m2_Dcb.Has_Installed("ETEC"), 39, 48))
        Fault_Code_TextBox.Text = e.Node.Text
        Fault_Status_TextBox.Text = e.Node.Parent.Text
        Fault_Source_TextBox.Text = e.Node.Parent.Parent.Text
        Fault_Count_TextBox.Text = If(kept > 0, c(41).ToString, "")
        Fault_Hours_TextBox.Text = If(kept > 1, (minutes \ 60).ToString, "")
        Fault_Min_TextBox.Text = If(kept > 1, (minutes Mod 60).ToString, "")
        Dim ff As Boolean = kept = 3
        Fault_Engine_RPM_TextBox.Text = If(ff, w(17).ToString, "")
        Fault_Engine_Temp_TextBox.Text = If(ff, fault_temp(c(19)), "")
        Fault_Intake_Temp_TextBox.Text = If(ff, fault_temp(c(20)), "")
        Fault_Exhaust_Temp_TextBox.Text = If(ff, fault_temp(c(21)), "")
        Fault_Intake_Pressure_TextBox.Text = If(ff, If(UnitofMeasure = "Metric", c(22) & " KPA", Format(c(22) / 6.895, "0.0") & " PSI"), "")
        Fault_Battery_Voltage_TextBox.Text = If(ff, Format(c(27) / 10, "0.0") & " V", "")
        Fault_TPS_TextBox.Text = If(ff, c(28) & " %", "")
        ' load_fault_desc writes advice for some codes only.
        Fault_Solution_TextBox.Text = ""
        functions.load_fault_desc(e.Node.Text)
    End Sub

    Private Function fault_temp(ByVal raw As Integer) As String
        Return If(UnitofMeasure = "Metric", (raw - 60) & Chr(176) & "C", ((raw - 60) * 1.8 + 32) & Chr(176) & "F")
    End Function

    ' A CAN vehicle (the Yamaha handler is in Form1.Yamaha.vb).
    Private Sub BRP_Clear_Faults_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Clear_Faults.Click
        If Detection_Type <> "BRP" Or (mpem_type <> "250K" And mpem_type <> "500K") Then Return
        Trace.WriteLine("Clearing CAN faults")
        progress_room(6)
        faults_count = 0
        If m2_Dcb.Has_Installed("ETEC") Then m2_Can.ECU_Clear_Faults_ETEC() Else m2_Can.ECU_Clear_Faults()
        Show_CAN_Faults()
        ToolStripStatusLabel2.Text = ""
    End Sub

End Class
