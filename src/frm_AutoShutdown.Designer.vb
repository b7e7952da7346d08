Partial Class frm_AutoShutdown
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_AutoShutdown))
        Me.LoopTimer = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_appversion = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txt_lockpass = New System.Windows.Forms.TextBox
        Me.btn_setting = New System.Windows.Forms.Button
        Me.btn_hide = New System.Windows.Forms.Button
        Me.btn_adminlock = New System.Windows.Forms.Button
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ShutdownTimer = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_text = New System.Windows.Forms.Label
        Me.lbl_AppEnable = New System.Windows.Forms.Label
        Me.lbl_computer = New System.Windows.Forms.Label
        Me.lbl_ShutdownTimer = New System.Windows.Forms.Label
        Me.lbl_banner1 = New System.Windows.Forms.Label
        Me.BannerTimer = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_minsec = New System.Windows.Forms.Label
        Me.lbl_ShopName = New System.Windows.Forms.Label
        Me.lbl_PcName = New System.Windows.Forms.Label
        Me.lbl_banner2 = New System.Windows.Forms.Label
        Me.RunTimer = New System.Windows.Forms.Timer(Me.components)
        Me.spObj = New System.IO.Ports.SerialPort(Me.components)
        Me.Noti1ShutdownTimer = New System.Windows.Forms.Timer(Me.components)
        Me.CoinCounter = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_coincount = New System.Windows.Forms.Label
        Me.lbl_coincounttxt = New System.Windows.Forms.Label
        Me.pb_1 = New System.Windows.Forms.PictureBox
        Me.btn_exit = New System.Windows.Forms.Button
        Me.ShutdownTimerPrev = New System.Windows.Forms.Timer(Me.components)
        Me.pbr_2 = New System.Windows.Forms.ProgressBar
        Me.pbr_1 = New System.Windows.Forms.ProgressBar
        CType(Me.pb_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'lbl_appversion
        Me.lbl_appversion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_appversion.AutoSize = True
        Me.lbl_appversion.ForeColor = System.Drawing.Color.Red
        Me.lbl_appversion.Location = New System.Drawing.Point(672, 519)
        Me.lbl_appversion.Name = "lbl_appversion"
        Me.lbl_appversion.Size = New System.Drawing.Size(29, 13)
        Me.lbl_appversion.TabIndex = 12
        Me.lbl_appversion.Text = "Ver:."
        'txt_lockpass
        Me.txt_lockpass.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.txt_lockpass.Location = New System.Drawing.Point(305, 290)
        Me.txt_lockpass.Name = "txt_lockpass"
        Me.txt_lockpass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txt_lockpass.Size = New System.Drawing.Size(136, 20)
        Me.txt_lockpass.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.txt_lockpass, "Admin Password")
        Me.txt_lockpass.Visible = False
        'btn_setting
        Me.btn_setting.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_setting.BackColor = System.Drawing.Color.Yellow
        Me.btn_setting.Image = My.Resources.Resources.settings
        Me.btn_setting.Location = New System.Drawing.Point(9, 494)
        Me.btn_setting.Name = "btn_setting"
        Me.btn_setting.Size = New System.Drawing.Size(44, 44)
        Me.btn_setting.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.btn_setting, "Setting")
        Me.btn_setting.UseVisualStyleBackColor = False
        'btn_hide
        Me.btn_hide.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_hide.BackColor = System.Drawing.Color.Red
        Me.btn_hide.Image = My.Resources.Resources.Hide
        Me.btn_hide.Location = New System.Drawing.Point(59, 494)
        Me.btn_hide.Name = "btn_hide"
        Me.btn_hide.Size = New System.Drawing.Size(44, 44)
        Me.btn_hide.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.btn_hide, "Hide")
        Me.btn_hide.UseVisualStyleBackColor = False
        'btn_adminlock
        Me.btn_adminlock.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_adminlock.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn_adminlock.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_adminlock.Image = My.Resources.Resources.Locked
        Me.btn_adminlock.Location = New System.Drawing.Point(109, 494)
        Me.btn_adminlock.Name = "btn_adminlock"
        Me.btn_adminlock.Size = New System.Drawing.Size(44, 44)
        Me.btn_adminlock.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.btn_adminlock, "Admin lock")
        Me.btn_adminlock.UseVisualStyleBackColor = False
        'NotifyIcon1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "AutoShutdown"
        Me.NotifyIcon1.Visible = True
        'lbl_text
        Me.lbl_text.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_text.AutoSize = True
        Me.lbl_text.ForeColor = System.Drawing.Color.Red
        Me.lbl_text.Location = New System.Drawing.Point(582, 519)
        Me.lbl_text.Name = "lbl_text"
        Me.lbl_text.Size = New System.Drawing.Size(43, 13)
        Me.lbl_text.TabIndex = 10
        Me.lbl_text.Text = "Enable:"
        'lbl_AppEnable
        Me.lbl_AppEnable.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_AppEnable.AutoSize = True
        Me.lbl_AppEnable.ForeColor = System.Drawing.Color.Red
        Me.lbl_AppEnable.Location = New System.Drawing.Point(631, 519)
        Me.lbl_AppEnable.Name = "lbl_AppEnable"
        Me.lbl_AppEnable.Size = New System.Drawing.Size(15, 13)
        Me.lbl_AppEnable.TabIndex = 11
        Me.lbl_AppEnable.Text = "N"
        'lbl_computer
        Me.lbl_computer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_computer.BackColor = System.Drawing.Color.Transparent
        Me.lbl_computer.Font = New System.Drawing.Font("Impact", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_computer.ForeColor = System.Drawing.Color.White
        Me.lbl_computer.Location = New System.Drawing.Point(-1, 349)
        Me.lbl_computer.Name = "lbl_computer"
        Me.lbl_computer.Size = New System.Drawing.Size(756, 39)
        Me.lbl_computer.TabIndex = 5
        Me.lbl_computer.Text = "COMPUTER WILL TURN OFF IN"
        Me.lbl_computer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lbl_ShutdownTimer
        Me.lbl_ShutdownTimer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_ShutdownTimer.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ShutdownTimer.Font = New System.Drawing.Font("Impact", 48.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ShutdownTimer.ForeColor = System.Drawing.Color.White
        Me.lbl_ShutdownTimer.Location = New System.Drawing.Point(-1, 380)
        Me.lbl_ShutdownTimer.Name = "lbl_ShutdownTimer"
        Me.lbl_ShutdownTimer.Size = New System.Drawing.Size(756, 79)
        Me.lbl_ShutdownTimer.TabIndex = 6
        Me.lbl_ShutdownTimer.Text = "60"
        Me.lbl_ShutdownTimer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lbl_banner1
        Me.lbl_banner1.AutoSize = True
        Me.lbl_banner1.BackColor = System.Drawing.Color.Transparent
        Me.lbl_banner1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_banner1.ForeColor = System.Drawing.Color.White
        Me.lbl_banner1.Location = New System.Drawing.Point(632, 16)
        Me.lbl_banner1.Name = "lbl_banner1"
        Me.lbl_banner1.Size = New System.Drawing.Size(123, 31)
        Me.lbl_banner1.TabIndex = 1
        Me.lbl_banner1.Text = "Banner1"
        Me.lbl_banner1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lbl_minsec
        Me.lbl_minsec.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_minsec.BackColor = System.Drawing.Color.Transparent
        Me.lbl_minsec.Font = New System.Drawing.Font("Impact", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_minsec.ForeColor = System.Drawing.Color.White
        Me.lbl_minsec.Location = New System.Drawing.Point(-1, 456)
        Me.lbl_minsec.Name = "lbl_minsec"
        Me.lbl_minsec.Size = New System.Drawing.Size(756, 38)
        Me.lbl_minsec.TabIndex = 7
        Me.lbl_minsec.Text = "SEC"
        Me.lbl_minsec.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lbl_ShopName
        Me.lbl_ShopName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_ShopName.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ShopName.Font = New System.Drawing.Font("Impact", 48.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ShopName.ForeColor = System.Drawing.Color.White
        Me.lbl_ShopName.Location = New System.Drawing.Point(-1, 78)
        Me.lbl_ShopName.Name = "lbl_ShopName"
        Me.lbl_ShopName.Size = New System.Drawing.Size(756, 80)
        Me.lbl_ShopName.TabIndex = 2
        Me.lbl_ShopName.Text = "Shop Name"
        Me.lbl_ShopName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lbl_PcName
        Me.lbl_PcName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_PcName.BackColor = System.Drawing.Color.Transparent
        Me.lbl_PcName.Font = New System.Drawing.Font("Impact", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PcName.ForeColor = System.Drawing.Color.White
        Me.lbl_PcName.Location = New System.Drawing.Point(-1, 156)
        Me.lbl_PcName.Name = "lbl_PcName"
        Me.lbl_PcName.Size = New System.Drawing.Size(756, 42)
        Me.lbl_PcName.TabIndex = 3
        Me.lbl_PcName.Text = "PC Name"
        Me.lbl_PcName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lbl_banner2
        Me.lbl_banner2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_banner2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_banner2.Font = New System.Drawing.Font("Impact", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_banner2.ForeColor = System.Drawing.Color.White
        Me.lbl_banner2.Location = New System.Drawing.Point(-1, 313)
        Me.lbl_banner2.Name = "lbl_banner2"
        Me.lbl_banner2.Size = New System.Drawing.Size(756, 39)
        Me.lbl_banner2.TabIndex = 4
        Me.lbl_banner2.Text = "Banner2"
        Me.lbl_banner2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'lbl_coincount
        Me.lbl_coincount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_coincount.AutoSize = True
        Me.lbl_coincount.ForeColor = System.Drawing.Color.Magenta
        Me.lbl_coincount.Location = New System.Drawing.Point(708, 494)
        Me.lbl_coincount.Name = "lbl_coincount"
        Me.lbl_coincount.Size = New System.Drawing.Size(10, 13)
        Me.lbl_coincount.TabIndex = 17
        Me.lbl_coincount.Text = "-"
        'lbl_coincounttxt
        Me.lbl_coincounttxt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_coincounttxt.AutoSize = True
        Me.lbl_coincounttxt.ForeColor = System.Drawing.Color.Magenta
        Me.lbl_coincounttxt.Location = New System.Drawing.Point(582, 494)
        Me.lbl_coincounttxt.Name = "lbl_coincounttxt"
        Me.lbl_coincounttxt.Size = New System.Drawing.Size(111, 13)
        Me.lbl_coincounttxt.TabIndex = 18
        Me.lbl_coincounttxt.Text = "Estimated Coin Count:"
        'pb_1
        Me.pb_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pb_1.Location = New System.Drawing.Point(0, 0)
        Me.pb_1.Name = "pb_1"
        Me.pb_1.Size = New System.Drawing.Size(754, 551)
        Me.pb_1.TabIndex = 19
        Me.pb_1.TabStop = False
        'btn_exit
        Me.btn_exit.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btn_exit.ForeColor = System.Drawing.Color.Blue
        Me.btn_exit.Location = New System.Drawing.Point(305, 44)
        Me.btn_exit.Name = "btn_exit"
        Me.btn_exit.Size = New System.Drawing.Size(136, 31)
        Me.btn_exit.TabIndex = 20
        Me.btn_exit.Text = "Exit Preview"
        Me.btn_exit.UseVisualStyleBackColor = True
        Me.btn_exit.Visible = False
        'pbr_2
        Me.pbr_2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pbr_2.Location = New System.Drawing.Point(0, 538)
        Me.pbr_2.Name = "pbr_2"
        Me.pbr_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pbr_2.Size = New System.Drawing.Size(754, 13)
        Me.pbr_2.TabIndex = 24
        'pbr_1
        Me.pbr_1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pbr_1.Location = New System.Drawing.Point(0, 0)
        Me.pbr_1.Name = "pbr_1"
        Me.pbr_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.pbr_1.RightToLeftLayout = True
        Me.pbr_1.Size = New System.Drawing.Size(754, 13)
        Me.pbr_1.TabIndex = 23
        'frm_AutoShutdown
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(754, 551)
        Me.Controls.Add(Me.pbr_2)
        Me.Controls.Add(Me.pbr_1)
        Me.Controls.Add(Me.btn_exit)
        Me.Controls.Add(Me.txt_lockpass)
        Me.Controls.Add(Me.lbl_coincounttxt)
        Me.Controls.Add(Me.lbl_coincount)
        Me.Controls.Add(Me.btn_hide)
        Me.Controls.Add(Me.btn_adminlock)
        Me.Controls.Add(Me.lbl_banner2)
        Me.Controls.Add(Me.lbl_PcName)
        Me.Controls.Add(Me.lbl_ShopName)
        Me.Controls.Add(Me.lbl_minsec)
        Me.Controls.Add(Me.lbl_banner1)
        Me.Controls.Add(Me.btn_setting)
        Me.Controls.Add(Me.lbl_ShutdownTimer)
        Me.Controls.Add(Me.lbl_computer)
        Me.Controls.Add(Me.lbl_AppEnable)
        Me.Controls.Add(Me.lbl_text)
        Me.Controls.Add(Me.lbl_appversion)
        Me.Controls.Add(Me.pb_1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_AutoShutdown"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Portable AutoShutdown (PelvaNia) 64bit"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        CType(Me.pb_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LoopTimer As System.Windows.Forms.Timer
    Friend WithEvents lbl_appversion As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ShutdownTimer As System.Windows.Forms.Timer
    Friend WithEvents lbl_text As System.Windows.Forms.Label
    Friend WithEvents lbl_AppEnable As System.Windows.Forms.Label
    Friend WithEvents lbl_computer As System.Windows.Forms.Label
    Friend WithEvents lbl_ShutdownTimer As System.Windows.Forms.Label
    Friend WithEvents btn_setting As System.Windows.Forms.Button
    Friend WithEvents lbl_banner1 As System.Windows.Forms.Label
    Friend WithEvents BannerTimer As System.Windows.Forms.Timer
    Friend WithEvents lbl_minsec As System.Windows.Forms.Label
    Friend WithEvents lbl_ShopName As System.Windows.Forms.Label
    Friend WithEvents lbl_PcName As System.Windows.Forms.Label
    Friend WithEvents lbl_banner2 As System.Windows.Forms.Label
    Friend WithEvents RunTimer As System.Windows.Forms.Timer
    Friend WithEvents btn_adminlock As System.Windows.Forms.Button
    Friend WithEvents txt_lockpass As System.Windows.Forms.TextBox

End Class
