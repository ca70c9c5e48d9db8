''' <summary>
''' Brand choice; load_lic_information enables the buttons the licence allows.
''' </summary>
Public Class Dialog_Select_Brand
    ''' <summary>
    ''' Each brand button stores its choice in Form1.Detection_Type before closing, so a caller
    ''' should read that value only after ShowDialog returns OK.
    ''' </summary>
    Private Sub Btn_SeaDoo_and_SkiDoo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_SeaDoo_and_SkiDoo.Click
        Form1.Detection_Type = "BRP"
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Btn_Yamaha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Yamaha.Click
        Form1.Detection_Type = "YAMAHA"
        ' DialogResult is set before Close, so ShowDialog returns OK here as well.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
