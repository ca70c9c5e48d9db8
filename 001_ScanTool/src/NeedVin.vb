''' <summary>
''' Asked when the module's VIN field (MPEM 134-153) is empty. OK puts the entered VIN there as the
''' VIN loaders do: the characters from MPEM(134), zero bytes after them; Write to Vehicle sends it
''' to the module as an edit of the VIN box does.
''' </summary>
Public Class NeedVin
    ' A 17-character VIN or a 12-character hull ID, letters and digits only.
    Private Sub TextBox_VIN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_VIN.TextChanged
        OK_Button.Enabled = System.Text.RegularExpressions.Regex.IsMatch(TextBox_VIN.Text, "^([A-Z0-9]{12}|[A-Z0-9]{17})$")
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        For i As Integer = 0 To 19
            Form1.MPEM(134 + i) = If(i < TextBox_VIN.Text.Length, Asc(TextBox_VIN.Text(i)), 0)
        Next
        Trace.WriteLine("VIN entered: " & TextBox_VIN.Text)
        Form1.CAN_NTW_Vin = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ' The dialog is shown again for the next vehicle, so it starts empty each time.
    Private Sub NeedVin_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then TextBox_VIN.Clear()
    End Sub
End Class
