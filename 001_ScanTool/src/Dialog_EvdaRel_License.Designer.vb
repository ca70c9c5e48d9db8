<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog_EvdaRel_License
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label_Expires = New System.Windows.Forms.Label()
        Me.Label_Can_Update = New System.Windows.Forms.Label()
        Me.Label_Less_Than_30 = New System.Windows.Forms.Label()
        Me.Button_Check_Update = New System.Windows.Forms.Button()
        Me.Close_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Maintenance expires:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Updates allowed:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Less than 30 days of maintenance left:"
        '
        'Label_Expires
        '
        Me.Label_Expires.AutoSize = True
        Me.Label_Expires.Location = New System.Drawing.Point(240, 15)
        Me.Label_Expires.Name = "Label_Expires"
        '
        'Label_Can_Update
        '
        Me.Label_Can_Update.AutoSize = True
        Me.Label_Can_Update.Location = New System.Drawing.Point(240, 40)
        Me.Label_Can_Update.Name = "Label_Can_Update"
        '
        'Label_Less_Than_30
        '
        Me.Label_Less_Than_30.AutoSize = True
        Me.Label_Less_Than_30.Location = New System.Drawing.Point(240, 65)
        Me.Label_Less_Than_30.Name = "Label_Less_Than_30"
        '
        'Button_Check_Update
        '
        Me.Button_Check_Update.Enabled = False
        Me.Button_Check_Update.Location = New System.Drawing.Point(131, 100)
        Me.Button_Check_Update.Name = "Button_Check_Update"
        Me.Button_Check_Update.Size = New System.Drawing.Size(130, 25)
        Me.Button_Check_Update.TabIndex = 0
        Me.Button_Check_Update.Text = "Check for Update"
        '
        'Close_Button
        '
        Me.Close_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close_Button.Location = New System.Drawing.Point(271, 100)
        Me.Close_Button.Name = "Close_Button"
        Me.Close_Button.Size = New System.Drawing.Size(75, 25)
        Me.Close_Button.TabIndex = 1
        Me.Close_Button.Text = "Close"
        '
        'Dialog_EvdaRel_License
        '
        Me.CancelButton = Me.Close_Button
        Me.ClientSize = New System.Drawing.Size(358, 137)
        Me.Controls.Add(Me.Close_Button)
        Me.Controls.Add(Me.Button_Check_Update)
        Me.Controls.Add(Me.Label_Less_Than_30)
        Me.Controls.Add(Me.Label_Can_Update)
        Me.Controls.Add(Me.Label_Expires)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialog_EvdaRel_License"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "License"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label_Expires As System.Windows.Forms.Label
    Friend WithEvents Label_Can_Update As System.Windows.Forms.Label
    Friend WithEvents Label_Less_Than_30 As System.Windows.Forms.Label
    Friend WithEvents Button_Check_Update As System.Windows.Forms.Button
    Friend WithEvents Close_Button As System.Windows.Forms.Button
End Class
