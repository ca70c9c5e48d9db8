''' <summary>
''' Tracks engine speed for a fixed 20 seconds, then closes itself with OK, while the buttons can
''' end it early with OK or Cancel. Load sets the deadline and starts a 250 ms timer. Each tick
''' either finishes or calls Form1.Yamaha_Monitor and copies Form1's RPM text box. Closing by any
''' path stops the timer.
''' </summary>
Public Class Dialog_Drop_Cylinder
    ' The cylinder is dropped for 20 seconds; until then TextBox1 follows the engine speed.
    Private WithEvents RPM_Timer As New System.Windows.Forms.Timer With {.Interval = 250}
    Private Drop_Ends As Date

    Private Sub Dialog_Drop_Cylinder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Drop_Ends = Now.AddSeconds(20)
        RPM_Timer.Start()
    End Sub

    Private Sub RPM_Timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RPM_Timer.Tick
        ' The deadline is checked before polling, so closing can come up to one 250 ms tick after
        ' 20 seconds.
        If Now >= Drop_Ends Then
            RPM_Timer.Stop()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
            Return
        End If
        Form1.Yamaha_Monitor()
        TextBox1.Text = Form1.Txtb_Engine_RPM.Text
    End Sub

    Private Sub Dialog_Drop_Cylinder_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Covers the button and form-close paths, which never stop the timer themselves.
        RPM_Timer.Stop()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Set before Close so a ShowDialog caller gets OK rather than Cancel.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
