''' <summary>
''' Shows the licence host's answers each time the dialog opens; the update check is offered only
''' when the host answers that this interface may update.
''' </summary>
Public Class Dialog_EvdaRel_License
    Private functions As New Evdarel_Functions_Class

    Private Sub Dialog_EvdaRel_License_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Return
        Me.Cursor = Cursors.WaitCursor
        Me.Update()
        Label_Expires.Text = functions.check_when_expired_EvdaRel()
        Label_Can_Update.Text = functions.check_if_we_can_update_EvdaRel()
        Label_Less_Than_30.Text = functions.check_less_than_30_maint()
        Button_Check_Update.Enabled = (Label_Can_Update.Text = "true")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button_Check_Update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Check_Update.Click
        functions.Check_For_New_Build()
    End Sub
End Class
