<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog_Select_Brand
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Btn_SeaDoo_and_SkiDoo = New System.Windows.Forms.Button()
        Me.Btn_Yamaha = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Select the brand of the vehicle:"
        '
        'Btn_SeaDoo_and_SkiDoo
        '
        Me.Btn_SeaDoo_and_SkiDoo.Location = New System.Drawing.Point(12, 40)
        Me.Btn_SeaDoo_and_SkiDoo.Name = "Btn_SeaDoo_and_SkiDoo"
        Me.Btn_SeaDoo_and_SkiDoo.Size = New System.Drawing.Size(130, 40)
        Me.Btn_SeaDoo_and_SkiDoo.TabIndex = 1
        Me.Btn_SeaDoo_and_SkiDoo.Text = "Sea-Doo / Ski-Doo"
        '
        'Btn_Yamaha
        '
        Me.Btn_Yamaha.Location = New System.Drawing.Point(152, 40)
        Me.Btn_Yamaha.Name = "Btn_Yamaha"
        Me.Btn_Yamaha.Size = New System.Drawing.Size(130, 40)
        Me.Btn_Yamaha.TabIndex = 2
        Me.Btn_Yamaha.Text = "Yamaha"
        '
        'Dialog_Select_Brand
        '
        Me.ClientSize = New System.Drawing.Size(294, 92)
        Me.Controls.Add(Me.Btn_Yamaha)
        Me.Controls.Add(Me.Btn_SeaDoo_and_SkiDoo)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialog_Select_Brand"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Brand"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Btn_SeaDoo_and_SkiDoo As System.Windows.Forms.Button
    Friend WithEvents Btn_Yamaha As System.Windows.Forms.Button
End Class
