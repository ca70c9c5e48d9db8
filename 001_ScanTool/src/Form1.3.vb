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
        MPEM_last_read_type = "FirstTimeRun"
        functions.Init_Toolbar_Icons()
        functions.First_Run_Showtabs()
    End Sub

End Class
