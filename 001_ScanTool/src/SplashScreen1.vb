' Start-up splash: Show_Splash shows it modally, so it closes itself after two seconds.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class SplashScreen1
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label_AppName = New System.Windows.Forms.Label()
        Me.Timer_Close = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'Label_AppName
        '
        Me.Label_AppName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label_AppName.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.0!, System.Drawing.FontStyle.Bold)
        Me.Label_AppName.ForeColor = System.Drawing.Color.White
        Me.Label_AppName.Location = New System.Drawing.Point(0, 0)
        Me.Label_AppName.Name = "Label_AppName"
        Me.Label_AppName.Size = New System.Drawing.Size(420, 200)
        Me.Label_AppName.TabIndex = 0
        Me.Label_AppName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer_Close
        '
        Me.Timer_Close.Interval = 2000
        '
        'SplashScreen1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(420, 200)
        Me.Controls.Add(Me.Label_AppName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "SplashScreen1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label_AppName As System.Windows.Forms.Label
    Friend WithEvents Timer_Close As System.Windows.Forms.Timer

    ''' <summary>
    ''' Form1.AppName is read when the splash loads, and the two-second timer starts then, not when
    ''' the form is created.
    ''' </summary>
    Private Sub SplashScreen1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Label_AppName.Text = Form1.AppName
        Timer_Close.Start()
    End Sub

    Private Sub Timer_Close_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer_Close.Tick
        ' The timer is stopped first so that Tick does not run again while the form closes.
        Timer_Close.Stop()
        Close()
    End Sub

End Class
