Option Strict Off
Option Explicit On

' Writing to the vehicle. An edit stores its value in the image (Save_*) or sets the write flag of
' its item, never while the display fills the controls (loading: write_data's read-back; loading2:
' BRP_Populate_Display); File > Write to Vehicle sends what changed (write_data). Marrying the
' cluster, the TPS reset and the break-in go out at once.
Partial Public Class Form1

    ' Unless the licence is unlimited, writing to a vehicle whose VIN is not in the used list
    ' (Check_VIN_List) takes a VIN credit: the credit count goes back to the interface (F5 12).
    Private Sub Write_To_Vehicle_Click(ByVal sender As Object, ByVal e As EventArgs) Handles WriteToVehicleToolStripMenuItem.Click
        If Detection_Type <> "BRP" Or MPEM_last_read_type = "FirstTimeRun" Then Return
        If TextBox_License_Status.Text <> "Unlimited" AndAlso functions.Check_VIN_List() = 1 Then
            Dim credits As Integer = Val(TextBox_Vin_Limit.Text)
            If credits < 1 Then
                MsgBox("No VIN credits left")
                Return
            End If
            ' 97 and 98 in the credit register mean Revoked and Unlimited, never a count.
            Dim left As Integer = If(credits - 1 = 97 Or credits - 1 = 98, 96, credits - 1)
            MPI_Send("F5 12" & Hex(left).PadLeft(2, "0"c), False)
            TextBox_Vin_Limit.Text = left.ToString
            ListBox1.Items.Add(get_ascii_MPEM2(134, 153))
            TextBox_Vin_Used.Text = ListBox1.Items.Count.ToString
        End If
        functions.write_data()
    End Sub

    Private Sub Vehicle_Text_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles MPEM_Vin.TextChanged, MPEM_Customer.TextChanged, MPEM_Engine.TextChanged, MPEM_Model.TextChanged, MPEM_Purchase_Date.TextChanged
        If loading Or loading2 Then Return
        If sender Is MPEM_Vin Then
            functions.Save_VIN()
        ElseIf sender Is MPEM_Customer Then
            functions.Save_Owner()
        ElseIf sender Is MPEM_Engine Then
            functions.Save_Engine()
        ElseIf sender Is MPEM_Model Then
            functions.Save_Model_Number()
        Else
            functions.Save_Purchase_Date()
        End If
    End Sub

    Private Sub Reset_Service_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Reset_Service.Click, Button_Reset_Starboard.Click, Button_Reset_RentalHours.Click
        If sender Is Button_Reset_Service Then
            functions.Save_Reset_Service_Portside()
        ElseIf sender Is Button_Reset_Starboard Then
            functions.Save_Reset_Service_Starboard()
        Else
            functions.Save_Reset_Service_Rental()
        End If
    End Sub

    Private Sub Reset_Cluster_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Reset_TripHours.Click, Button_Reset_TripDist1.Click, Button_Reset_TripDist2.Click, Button_Reset_Super_Charger.Click
        If sender Is Button_Reset_TripHours Then CAN_NTC_Cluster_TripHours = True
        If sender Is Button_Reset_TripDist1 Then CAN_NTC_Cluster_TripDist1 = True
        If sender Is Button_Reset_TripDist2 Then CAN_NTC_Cluster_TripDist2 = True
        If sender Is Button_Reset_Super_Charger Then CAN_NTC_Cluster_Super_Charger = True
    End Sub

    Private Sub Marry_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Marry.Click
        m2_Can.Marry_Cluster()
    End Sub

    Private Sub Cluster_Setting_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox_CAN_Cluster_Langauge.SelectedIndexChanged, ComboBox_CAN_Cluster_Units.SelectedIndexChanged, ComboBox_CAN_Cluster_Compass_Pitch.SelectedIndexChanged, ComboBox_CAN_Cluster_Model_Year.SelectedIndexChanged
        If loading Or loading2 Then Return
        If sender Is ComboBox_CAN_Cluster_Langauge Then CAN_NTW_Cluster_Language_Setting = True
        If sender Is ComboBox_CAN_Cluster_Units Then CAN_NTW_Cluster_Units_Setting = True
        If sender Is ComboBox_CAN_Cluster_Compass_Pitch Then CAN_NTW_Cluster_Compass_Pitch_Setting = True
        If sender Is ComboBox_CAN_Cluster_Model_Year Then CAN_NTW_Cluster_Model_Year_Setting = True
    End Sub

    ' The code of an entry is the first BRP_Populate_Display maps to it: 58 + 5 per step from +20°,
    ' POWERTEK F8 + 2 per step from -8.
    Private Sub Timing_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox_Timing_Offset.SelectedIndexChanged, ComboBox_Timing_Offset_PT.SelectedIndexChanged
        If loading Or loading2 Then Return
        Dim i As Integer = CType(sender, ComboBox).SelectedIndex
        Timing_Offset = If(sender Is ComboBox_Timing_Offset, Hex(&H58 + 5 * i), Hex((&HF8 + 2 * i) And &HFF))
        CAN_NTW_Ignition_Offset = True
    End Sub

    Private Sub Reset_TPS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Reset_TPS.Click
        m2_Can.Write_TPS()
    End Sub

    Private Sub Break_In_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Restart_Break_In.Click, Button_End_Break_In.Click
        If sender Is Button_Restart_Break_In Then m2_Can.ETEC_Activate_Restart_Break_In() Else m2_Can.ETEC_Activate_Breakin_End()
        Label_ETEC_Breakin.Text = ETEC_Break_In
    End Sub

    ' ETEC_Variant_Bits(3) as BRP_Populate_Display shows it: bit 1 set = electric start; bits 2, 3
    ' and 7 set = no mechanical reverse, cooling fan, tuned pipe sensor.
    Private Sub ETEC_Option_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles Chkb_With_Electric_Start.CheckedChanged, Chkb_With_Mechanical_Reverse.CheckedChanged, Chkb_With_Cooling_Fan.CheckedChanged, Chkb_With_Tuned_Pipe_Sensor.CheckedChanged
        If loading Or loading2 Then Return
        Dim bit As Integer = If(sender Is Chkb_With_Electric_Start, 2, If(sender Is Chkb_With_Mechanical_Reverse, 4, If(sender Is Chkb_With_Cooling_Fan, 8, &H80)))
        Dim bits As Integer = If(CType(sender, CheckBox).Checked = (bit = 2), ETEC_Variant_Bits(3) Or bit, ETEC_Variant_Bits(3) And Not bit)
        ' The display sets the boxes from the bits read (BRP_Populate_Display): that is no edit.
        If bits = ETEC_Variant_Bits(3) Then Return
        ETEC_Variant_Bits(3) = bits
        ETEC_CAN_NTW_ECM_Options = True
    End Sub

    ' A check box on host for an option bit (made once; its name tells the bit).
    Private Function option_box(ByVal host As Control, ByVal name As String, ByVal text As String, ByVal x As Integer, ByVal y As Integer, ByVal changed As EventHandler) As CheckBox
        Dim c As CheckBox = TryCast(host.Controls(name), CheckBox)
        If c Is Nothing Then
            c = New CheckBox With {.Name = name, .Text = text, .Location = New Point(x, y), .AutoSize = True}
            host.Controls.Add(c)
            AddHandler c.CheckedChanged, changed
        End If
        Return c
    End Function

    ' "VCB<byte>_<bit>": VCB1..VCB5, bit 0..7.
    Private Sub ECM_Option_Changed(ByVal sender As Object, ByVal e As EventArgs)
        If loading Or loading2 Then Return
        Dim vcb()() As Boolean = {VCB1, VCB2, VCB3, VCB4, VCB5}
        vcb(Val(sender.Name.Substring(3, 1)) - 1)(Val(sender.Name.Substring(5, 1))) = sender.Checked
        CAN_NTW_ECM_Options = True
    End Sub

    ' "MPEM_Option_<n>": bit n of the FA09 option byte.
    Private Sub MPEM_Option_Changed(ByVal sender As Object, ByVal e As EventArgs)
        If loading Or loading2 Then Return
        Select Case Val(sender.Name.Substring(12))
            Case 0 : CAN_MPEM_Has_Speed = sender.Checked
            Case 1 : CAN_MPEM_Has_Lake_Temp = sender.Checked
            Case 2 : CAN_MPEM_Has_Compass = sender.Checked
            Case 3 : CAN_MPEM_Has_Exterior_Temp = sender.Checked
            Case 4 : CAN_MPEM_Has_VTS = sender.Checked
            Case 5 : CAN_MPEM_Has_Bilge_Pump = sender.Checked
            Case 6 : CAN_MPEM_Has_Depth_Sounder = sender.Checked
            Case 7 : CAN_MPEM_Has_SpareOutput = sender.Checked
        End Select
        CAN_NTW_MPEM_Options = True
    End Sub

End Class
