Partial Public Class Form1

    ' While no interface is open, each tick looks for one; an interface found is opened, its flash
    ' and licence are read, and the brand chosen starts the vehicle detection. While one is open,
    ' each tick only checks that it is still plugged in.
    Private Sub Timer_Hardware_Detection_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer_Hardware_Detection.Tick
        If chip_ID <> "" Then
            If Not USB_Is_Connected() Then Interface_Removed()
            Return
        End If
        If Not USB_Open() Then Return
        Timer_Hardware_Detection.Enabled = False
        chip_ID = USB_Serial_Number()
        Text_Hardware_Serial_Number.Text = chip_ID
        Trace.WriteLine("Interface found, serial " & chip_ID)
        functions.firstloadmpi()
        functions.load_lic_information()
        ' The licence dialog (maintenance, expiry, update) asks the licence host with ?serial=chip_ID,
        ' so in the CDP flavour it comes once the interface is read; the update box governs it.
        If Flavor = "CDP" And CheckBox_Config_Settings_Show_Update_Dialog.Checked Then functions.Check_For_New_Build_EvdaRelStyle()
        If Dialog_Select_Brand.ShowDialog() = DialogResult.OK Then
            Trace.WriteLine("Brand chosen: " & Detection_Type)
            Timer_MPEM_ECU_Detection.Enabled = True
        End If
        Timer_Hardware_Detection.Enabled = True
    End Sub

    Private Sub Interface_Removed()
        Trace.WriteLine("Interface removed")
        Timer_MPEM_ECU_Detection.Enabled = False
        Timer_Data_Proc.Enabled = False
        USB_Close()
        chip_ID = ""
        Text_Hardware_Serial_Number.Text = ""
        ' Only the licence read of the next interface may make the VIN editable again.
        MPEM_Vin.ReadOnly = True
        MPEM_last_read_type = "FirstTimeRun"
        functions.Init_Toolbar_Icons()
        functions.First_Run_Showtabs()
    End Sub

    Private Sub Button_Save_License_Key_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Save_License_Key.Click
        functions.Save_New_License_key()
    End Sub

    ' Settings (Config and Report_Config tabs) are kept as the user changes them; what Form1_Load
    ' puts in while loading is not written back.
    Private Sub UnitofMeasure_ComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles UnitofMeasure_ComboBox.SelectedIndexChanged
        If loading Then Return
        UnitofMeasure = UnitofMeasure_ComboBox.SelectedItem
        functions.SaveTextToFile(UnitofMeasure, ".\config\UnitofMeasure.txt")
    End Sub

    Private Sub TextBox_Service_By_Setting_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox_Service_By_Setting.TextChanged
        If Not loading Then functions.SaveTextToFile(TextBox_Service_By_Setting.Text, ".\config\Service.txt")
    End Sub

    Private Sub TextBox_report_logo_path_and_name_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox_report_logo_path_and_name.TextChanged
        If Not loading Then functions.SaveTextToFile(TextBox_report_logo_path_and_name.Text, ".\config\ReportLogo.txt")
    End Sub

    Private Sub TextBox_Report_Address_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox_Report_Address.TextChanged
        If Not loading Then functions.SaveTextToFile(TextBox_Report_Address.Text, ".\config\ReportInfo.txt")
    End Sub

    Private Sub CheckBox_Config_Settings_Show_Update_Dialog_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox_Config_Settings_Show_Update_Dialog.CheckedChanged
        If Not loading Then functions.SaveTextToFile(If(CheckBox_Config_Settings_Show_Update_Dialog.Checked, "true", "false"), ".\config\ShowUpdate.txt")
    End Sub

    Private Sub Button_Browse_Logo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Browse_Logo.Click
        Using dialog As New OpenFileDialog With {.Filter = "Images|*.bmp;*.gif;*.jpg;*.jpeg;*.png|All files|*.*"}
            If dialog.ShowDialog() = DialogResult.OK Then TextBox_report_logo_path_and_name.Text = dialog.FileName
        End Using
    End Sub

End Class
