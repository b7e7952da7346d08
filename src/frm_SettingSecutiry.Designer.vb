<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_SettingSecutiry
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_SettingSecutiry))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_password = New System.Windows.Forms.TextBox()
        Me.btn_ok = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_loginexit = New System.Windows.Forms.Label()
        Me.t_login = New System.Windows.Forms.Timer(Me.components)
        Me.btn_restart = New System.Windows.Forms.Button()
        Me.btn_shutdown = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Password:"
        '
        'txt_password
        '
        Me.txt_password.Location = New System.Drawing.Point(70, 25)
        Me.txt_password.Name = "txt_password"
        Me.txt_password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txt_password.Size = New System.Drawing.Size(203, 20)
        Me.txt_password.TabIndex = 1
        '
        'btn_ok
        '
        Me.btn_ok.Location = New System.Drawing.Point(279, 25)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(48, 20)
        Me.btn_ok.TabIndex = 2
        Me.btn_ok.Text = "OK"
        Me.btn_ok.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(115, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Login timeout in:"
        '
        'lbl_loginexit
        '
        Me.lbl_loginexit.AutoSize = True
        Me.lbl_loginexit.ForeColor = System.Drawing.Color.Red
        Me.lbl_loginexit.Location = New System.Drawing.Point(199, 6)
        Me.lbl_loginexit.Name = "lbl_loginexit"
        Me.lbl_loginexit.Size = New System.Drawing.Size(19, 13)
        Me.lbl_loginexit.TabIndex = 4
        Me.lbl_loginexit.Text = "15"
        '
        't_login
        '
        '
        'btn_restart
        '
        Me.btn_restart.BackColor = System.Drawing.SystemColors.Control
        Me.btn_restart.Image = Global.AutoShutdownApp.My.Resources.Resources.Re_start
        Me.btn_restart.Location = New System.Drawing.Point(52, 14)
        Me.btn_restart.Name = "btn_restart"
        Me.btn_restart.Size = New System.Drawing.Size(36, 32)
        Me.btn_restart.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.btn_restart, "Restart Computer")
        Me.btn_restart.UseVisualStyleBackColor = False
        '
        'btn_shutdown
        '
        Me.btn_shutdown.BackColor = System.Drawing.Color.Red
        Me.btn_shutdown.Image = Global.AutoShutdownApp.My.Resources.Resources.Sd
        Me.btn_shutdown.Location = New System.Drawing.Point(10, 14)
        Me.btn_shutdown.Name = "btn_shutdown"
        Me.btn_shutdown.Size = New System.Drawing.Size(36, 32)
        Me.btn_shutdown.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.btn_shutdown, "Shutdown Computer")
        Me.btn_shutdown.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn_restart)
        Me.GroupBox1.Controls.Add(Me.btn_shutdown)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Red
        Me.GroupBox1.Location = New System.Drawing.Point(333, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(97, 53)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Power Options"
        '
        'frm_SettingSecutiry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(439, 60)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lbl_loginexit)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btn_ok)
        Me.Controls.Add(Me.txt_password)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_SettingSecutiry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AS Security"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_password As System.Windows.Forms.TextBox
    Friend WithEvents btn_ok As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_loginexit As System.Windows.Forms.Label
    Friend WithEvents t_login As System.Windows.Forms.Timer
    Friend WithEvents btn_shutdown As System.Windows.Forms.Button
    Friend WithEvents btn_restart As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
