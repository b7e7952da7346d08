Partial Class frm_Setting
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Setting))
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_adminpassword = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cb_enable = New System.Windows.Forms.ComboBox()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.cb_runonstartup = New System.Windows.Forms.CheckBox()
        Me.cb_DeviceDetection = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.spObj1 = New System.IO.Ports.SerialPort(Me.components)
        Me.cb_services = New System.Windows.Forms.CheckBox()
        Me.txt_adminrepassword = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.gb_noti1 = New System.Windows.Forms.GroupBox()
        Me.gb_scheduler = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txt_message = New System.Windows.Forms.TextBox()
        Me.btn_canel = New System.Windows.Forms.Button()
        Me.btn_insert = New System.Windows.Forms.Button()
        Me.cb_sun = New System.Windows.Forms.CheckBox()
        Me.cb_sat = New System.Windows.Forms.CheckBox()
        Me.cb_fri = New System.Windows.Forms.CheckBox()
        Me.cb_thu = New System.Windows.Forms.CheckBox()
        Me.cb_wed = New System.Windows.Forms.CheckBox()
        Me.cb_tue = New System.Windows.Forms.CheckBox()
        Me.cb_mon = New System.Windows.Forms.CheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.dp_noti1to = New System.Windows.Forms.DateTimePicker()
        Me.dp_noti1from = New System.Windows.Forms.DateTimePicker()
        Me.lbl_scount = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.btn_remove = New System.Windows.Forms.Button()
        Me.btn_add = New System.Windows.Forms.Button()
        Me.dg_1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.n_noti1_shutdowntime = New System.Windows.Forms.NumericUpDown()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cb_noti1_lockedscr = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cb_noti1_shutdown = New System.Windows.Forms.CheckBox()
        Me.cb_noti1_msgbox = New System.Windows.Forms.CheckBox()
        Me.cb_noti1_enable = New System.Windows.Forms.CheckBox()
        Me.cb_securefolder = New System.Windows.Forms.CheckBox()
        Me.gb_Coincounter = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txt_logfilepath = New System.Windows.Forms.TextBox()
        Me.cb_AdvCoinCounter = New System.Windows.Forms.CheckBox()
        Me.btn_coincountreset = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lbl_coincount = New System.Windows.Forms.Label()
        Me.cb_coincountershow = New System.Windows.Forms.CheckBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.n_AppCoinMinRate = New System.Windows.Forms.NumericUpDown()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.btn_logfile = New System.Windows.Forms.Button()
        Me.cb_coincounter = New System.Windows.Forms.CheckBox()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.cb_disablelogoff = New System.Windows.Forms.CheckBox()
        Me.cb_disabletaskmanager = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cb_NAAutoMuteAudio = New System.Windows.Forms.CheckBox()
        Me.n_NIAU_ShutDownTime = New System.Windows.Forms.NumericUpDown()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cb_NIAUEnable = New System.Windows.Forms.CheckBox()
        Me.n_NAU_ShutDownTime = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cb_NAUEnable = New System.Windows.Forms.CheckBox()
        Me.cb_disablepoweroption = New System.Windows.Forms.CheckBox()
        Me.btn_diagnosctic = New System.Windows.Forms.Button()
        Me.btn_closedApp = New System.Windows.Forms.Button()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.FontDialog2 = New System.Windows.Forms.FontDialog()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.gb_Autoshutdown = New System.Windows.Forms.GroupBox()
        Me.cb_AppPCNameRGB = New System.Windows.Forms.CheckBox()
        Me.lbl_sample2 = New System.Windows.Forms.Label()
        Me.btn_txtcolor2 = New System.Windows.Forms.Button()
        Me.cb_RGBbars = New System.Windows.Forms.CheckBox()
        Me.cb_timerbars = New System.Windows.Forms.CheckBox()
        Me.cb_LsAnimation = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.btn_LSPreview = New System.Windows.Forms.Button()
        Me.bnt_fontPN = New System.Windows.Forms.Button()
        Me.lbl_PNfStyle = New System.Windows.Forms.Label()
        Me.lbl_PNfsize = New System.Windows.Forms.Label()
        Me.lbl_PNfname = New System.Windows.Forms.Label()
        Me.lbl_SNfStyle = New System.Windows.Forms.Label()
        Me.lbl_SNfsize = New System.Windows.Forms.Label()
        Me.lbl_SNfname = New System.Windows.Forms.Label()
        Me.bnt_fontSN = New System.Windows.Forms.Button()
        Me.cb_AdvBackground = New System.Windows.Forms.CheckBox()
        Me.cb_AppShopNameRGB = New System.Windows.Forms.CheckBox()
        Me.btn_Background = New System.Windows.Forms.Button()
        Me.txt_AppBannerMsg2 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cb_AutoMuteAudio = New System.Windows.Forms.CheckBox()
        Me.cb_ShowLockscreen = New System.Windows.Forms.CheckBox()
        Me.cb_autoshutdown = New System.Windows.Forms.CheckBox()
        Me.lbl_sample = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btn_txtcolor = New System.Windows.Forms.Button()
        Me.txt_AppBannerMsg1 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_AppPcName = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_AppShopName = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.n_shutdowntime = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_AppBackground = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cb_UsePcName = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btn_about = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.ColorDialog2 = New System.Windows.Forms.ColorDialog()
        Me.gb_noti1.SuspendLayout()
        Me.gb_scheduler.SuspendLayout()
        CType(Me.dg_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.n_noti1_shutdowntime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb_Coincounter.SuspendLayout()
        CType(Me.n_AppCoinMinRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.n_NIAU_ShutDownTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.n_NAU_ShutDownTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.gb_Autoshutdown.SuspendLayout()
        CType(Me.n_shutdowntime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(160, 589)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Admin Password:"
        '
        'txt_adminpassword
        '
        Me.txt_adminpassword.Location = New System.Drawing.Point(267, 586)
        Me.txt_adminpassword.Name = "txt_adminpassword"
        Me.txt_adminpassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txt_adminpassword.Size = New System.Drawing.Size(127, 20)
        Me.txt_adminpassword.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(433, 587)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Enable:"
        '
        'cb_enable
        '
        Me.cb_enable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_enable.FormattingEnabled = True
        Me.cb_enable.Items.AddRange(New Object() {"NO", "YES"})
        Me.cb_enable.Location = New System.Drawing.Point(414, 602)
        Me.cb_enable.Name = "cb_enable"
        Me.cb_enable.Size = New System.Drawing.Size(78, 21)
        Me.cb_enable.TabIndex = 8
        '
        'btn_save
        '
        Me.btn_save.ForeColor = System.Drawing.Color.Blue
        Me.btn_save.Location = New System.Drawing.Point(503, 592)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(58, 33)
        Me.btn_save.TabIndex = 9
        Me.btn_save.Text = "Save"
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'cb_runonstartup
        '
        Me.cb_runonstartup.AutoSize = True
        Me.cb_runonstartup.ForeColor = System.Drawing.Color.Red
        Me.cb_runonstartup.Location = New System.Drawing.Point(400, 19)
        Me.cb_runonstartup.Name = "cb_runonstartup"
        Me.cb_runonstartup.Size = New System.Drawing.Size(98, 17)
        Me.cb_runonstartup.TabIndex = 22
        Me.cb_runonstartup.Text = "Run on Startup"
        Me.cb_runonstartup.UseVisualStyleBackColor = True
        '
        'cb_DeviceDetection
        '
        Me.cb_DeviceDetection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_DeviceDetection.FormattingEnabled = True
        Me.cb_DeviceDetection.Items.AddRange(New Object() {"MOUSE", "KEYBOARD", "COM1", "NONE"})
        Me.cb_DeviceDetection.Location = New System.Drawing.Point(84, 7)
        Me.cb_DeviceDetection.Name = "cb_DeviceDetection"
        Me.cb_DeviceDetection.Size = New System.Drawing.Size(90, 21)
        Me.cb_DeviceDetection.TabIndex = 28
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(8, 10)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(75, 13)
        Me.Label14.TabIndex = 29
        Me.Label14.Text = "Cutoff Device:"
        '
        'cb_services
        '
        Me.cb_services.AutoSize = True
        Me.cb_services.ForeColor = System.Drawing.Color.Red
        Me.cb_services.Location = New System.Drawing.Point(514, 19)
        Me.cb_services.Name = "cb_services"
        Me.cb_services.Size = New System.Drawing.Size(88, 17)
        Me.cb_services.TabIndex = 30
        Me.cb_services.Text = "Run services"
        Me.cb_services.UseVisualStyleBackColor = True
        '
        'txt_adminrepassword
        '
        Me.txt_adminrepassword.Location = New System.Drawing.Point(267, 610)
        Me.txt_adminrepassword.Name = "txt_adminrepassword"
        Me.txt_adminrepassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txt_adminrepassword.Size = New System.Drawing.Size(127, 20)
        Me.txt_adminrepassword.TabIndex = 32
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(160, 613)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(105, 13)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "Admin Re-Password:"
        '
        'gb_noti1
        '
        Me.gb_noti1.Controls.Add(Me.gb_scheduler)
        Me.gb_noti1.Controls.Add(Me.lbl_scount)
        Me.gb_noti1.Controls.Add(Me.Label17)
        Me.gb_noti1.Controls.Add(Me.btn_remove)
        Me.gb_noti1.Controls.Add(Me.btn_add)
        Me.gb_noti1.Controls.Add(Me.dg_1)
        Me.gb_noti1.Controls.Add(Me.GroupBox5)
        Me.gb_noti1.Enabled = False
        Me.gb_noti1.Location = New System.Drawing.Point(11, 342)
        Me.gb_noti1.Name = "gb_noti1"
        Me.gb_noti1.Size = New System.Drawing.Size(608, 104)
        Me.gb_noti1.TabIndex = 35
        Me.gb_noti1.TabStop = False
        '
        'gb_scheduler
        '
        Me.gb_scheduler.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.gb_scheduler.Controls.Add(Me.Label21)
        Me.gb_scheduler.Controls.Add(Me.txt_message)
        Me.gb_scheduler.Controls.Add(Me.btn_canel)
        Me.gb_scheduler.Controls.Add(Me.btn_insert)
        Me.gb_scheduler.Controls.Add(Me.cb_sun)
        Me.gb_scheduler.Controls.Add(Me.cb_sat)
        Me.gb_scheduler.Controls.Add(Me.cb_fri)
        Me.gb_scheduler.Controls.Add(Me.cb_thu)
        Me.gb_scheduler.Controls.Add(Me.cb_wed)
        Me.gb_scheduler.Controls.Add(Me.cb_tue)
        Me.gb_scheduler.Controls.Add(Me.cb_mon)
        Me.gb_scheduler.Controls.Add(Me.Label24)
        Me.gb_scheduler.Controls.Add(Me.Label23)
        Me.gb_scheduler.Controls.Add(Me.dp_noti1to)
        Me.gb_scheduler.Controls.Add(Me.dp_noti1from)
        Me.gb_scheduler.Location = New System.Drawing.Point(2, 12)
        Me.gb_scheduler.Name = "gb_scheduler"
        Me.gb_scheduler.Size = New System.Drawing.Size(604, 90)
        Me.gb_scheduler.TabIndex = 39
        Me.gb_scheduler.TabStop = False
        Me.gb_scheduler.Text = "Notification will appear:"
        Me.gb_scheduler.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(416, 10)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(53, 13)
        Me.Label21.TabIndex = 73
        Me.Label21.Text = "Message:"
        '
        'txt_message
        '
        Me.txt_message.Location = New System.Drawing.Point(354, 25)
        Me.txt_message.Multiline = True
        Me.txt_message.Name = "txt_message"
        Me.txt_message.Size = New System.Drawing.Size(184, 51)
        Me.txt_message.TabIndex = 71
        Me.txt_message.Text = "Sorry, We are already closed !"
        '
        'btn_canel
        '
        Me.btn_canel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_canel.ForeColor = System.Drawing.Color.Blue
        Me.btn_canel.Location = New System.Drawing.Point(574, 61)
        Me.btn_canel.Name = "btn_canel"
        Me.btn_canel.Size = New System.Drawing.Size(24, 21)
        Me.btn_canel.TabIndex = 70
        Me.btn_canel.Text = "X"
        Me.btn_canel.UseVisualStyleBackColor = True
        '
        'btn_insert
        '
        Me.btn_insert.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_insert.ForeColor = System.Drawing.Color.Blue
        Me.btn_insert.Location = New System.Drawing.Point(546, 61)
        Me.btn_insert.Name = "btn_insert"
        Me.btn_insert.Size = New System.Drawing.Size(24, 21)
        Me.btn_insert.TabIndex = 69
        Me.btn_insert.Text = "✓"
        Me.btn_insert.UseVisualStyleBackColor = True
        '
        'cb_sun
        '
        Me.cb_sun.AutoSize = True
        Me.cb_sun.Location = New System.Drawing.Point(292, 27)
        Me.cb_sun.Name = "cb_sun"
        Me.cb_sun.Size = New System.Drawing.Size(45, 17)
        Me.cb_sun.TabIndex = 45
        Me.cb_sun.Text = "Sun"
        Me.cb_sun.UseVisualStyleBackColor = True
        '
        'cb_sat
        '
        Me.cb_sat.AutoSize = True
        Me.cb_sat.Location = New System.Drawing.Point(247, 27)
        Me.cb_sat.Name = "cb_sat"
        Me.cb_sat.Size = New System.Drawing.Size(42, 17)
        Me.cb_sat.TabIndex = 44
        Me.cb_sat.Text = "Sat"
        Me.cb_sat.UseVisualStyleBackColor = True
        '
        'cb_fri
        '
        Me.cb_fri.AutoSize = True
        Me.cb_fri.Location = New System.Drawing.Point(208, 27)
        Me.cb_fri.Name = "cb_fri"
        Me.cb_fri.Size = New System.Drawing.Size(37, 17)
        Me.cb_fri.TabIndex = 43
        Me.cb_fri.Text = "Fri"
        Me.cb_fri.UseVisualStyleBackColor = True
        '
        'cb_thu
        '
        Me.cb_thu.AutoSize = True
        Me.cb_thu.Location = New System.Drawing.Point(162, 27)
        Me.cb_thu.Name = "cb_thu"
        Me.cb_thu.Size = New System.Drawing.Size(45, 17)
        Me.cb_thu.TabIndex = 42
        Me.cb_thu.Text = "Thu"
        Me.cb_thu.UseVisualStyleBackColor = True
        '
        'cb_wed
        '
        Me.cb_wed.AutoSize = True
        Me.cb_wed.Location = New System.Drawing.Point(112, 27)
        Me.cb_wed.Name = "cb_wed"
        Me.cb_wed.Size = New System.Drawing.Size(49, 17)
        Me.cb_wed.TabIndex = 41
        Me.cb_wed.Text = "Wed"
        Me.cb_wed.UseVisualStyleBackColor = True
        '
        'cb_tue
        '
        Me.cb_tue.AutoSize = True
        Me.cb_tue.Location = New System.Drawing.Point(66, 27)
        Me.cb_tue.Name = "cb_tue"
        Me.cb_tue.Size = New System.Drawing.Size(45, 17)
        Me.cb_tue.TabIndex = 40
        Me.cb_tue.Text = "Tue"
        Me.cb_tue.UseVisualStyleBackColor = True
        '
        'cb_mon
        '
        Me.cb_mon.AutoSize = True
        Me.cb_mon.Location = New System.Drawing.Point(17, 27)
        Me.cb_mon.Name = "cb_mon"
        Me.cb_mon.Size = New System.Drawing.Size(47, 17)
        Me.cb_mon.TabIndex = 39
        Me.cb_mon.Text = "Mon"
        Me.cb_mon.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(186, 56)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(23, 13)
        Me.Label24.TabIndex = 38
        Me.Label24.Text = "To:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(50, 56)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(33, 13)
        Me.Label23.TabIndex = 35
        Me.Label23.Text = "From:"
        '
        'dp_noti1to
        '
        Me.dp_noti1to.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dp_noti1to.Location = New System.Drawing.Point(214, 53)
        Me.dp_noti1to.Name = "dp_noti1to"
        Me.dp_noti1to.Size = New System.Drawing.Size(83, 20)
        Me.dp_noti1to.TabIndex = 34
        '
        'dp_noti1from
        '
        Me.dp_noti1from.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dp_noti1from.Location = New System.Drawing.Point(85, 53)
        Me.dp_noti1from.Name = "dp_noti1from"
        Me.dp_noti1from.Size = New System.Drawing.Size(83, 20)
        Me.dp_noti1from.TabIndex = 31
        '
        'lbl_scount
        '
        Me.lbl_scount.AutoSize = True
        Me.lbl_scount.Location = New System.Drawing.Point(94, 85)
        Me.lbl_scount.Name = "lbl_scount"
        Me.lbl_scount.Size = New System.Drawing.Size(13, 13)
        Me.lbl_scount.TabIndex = 69
        Me.lbl_scount.Text = "0"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(7, 85)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(86, 13)
        Me.Label17.TabIndex = 72
        Me.Label17.Text = "Schedule Count:"
        '
        'btn_remove
        '
        Me.btn_remove.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_remove.ForeColor = System.Drawing.Color.Blue
        Me.btn_remove.Location = New System.Drawing.Point(338, 82)
        Me.btn_remove.Name = "btn_remove"
        Me.btn_remove.Size = New System.Drawing.Size(52, 21)
        Me.btn_remove.TabIndex = 71
        Me.btn_remove.Text = "Remove"
        Me.btn_remove.UseVisualStyleBackColor = True
        '
        'btn_add
        '
        Me.btn_add.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_add.ForeColor = System.Drawing.Color.Blue
        Me.btn_add.Location = New System.Drawing.Point(280, 82)
        Me.btn_add.Name = "btn_add"
        Me.btn_add.Size = New System.Drawing.Size(52, 21)
        Me.btn_add.TabIndex = 70
        Me.btn_add.Text = "Add"
        Me.btn_add.UseVisualStyleBackColor = True
        '
        'dg_1
        '
        Me.dg_1.AllowUserToAddRows = False
        Me.dg_1.AllowUserToDeleteRows = False
        Me.dg_1.AllowUserToResizeColumns = False
        Me.dg_1.AllowUserToResizeRows = False
        Me.dg_1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4})
        Me.dg_1.Location = New System.Drawing.Point(6, 12)
        Me.dg_1.Name = "dg_1"
        Me.dg_1.ReadOnly = True
        Me.dg_1.RowHeadersVisible = False
        Me.dg_1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dg_1.Size = New System.Drawing.Size(384, 69)
        Me.dg_1.TabIndex = 41
        '
        'Column1
        '
        Me.Column1.HeaderText = "Day"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.HeaderText = "From"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.HeaderText = "To"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Column4
        '
        Me.Column4.HeaderText = "Message"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.n_noti1_shutdowntime)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Controls.Add(Me.cb_noti1_lockedscr)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.cb_noti1_shutdown)
        Me.GroupBox5.Controls.Add(Me.cb_noti1_msgbox)
        Me.GroupBox5.Location = New System.Drawing.Point(397, 7)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(202, 91)
        Me.GroupBox5.TabIndex = 40
        Me.GroupBox5.TabStop = False
        '
        'n_noti1_shutdowntime
        '
        Me.n_noti1_shutdowntime.Enabled = False
        Me.n_noti1_shutdowntime.Location = New System.Drawing.Point(125, 28)
        Me.n_noti1_shutdowntime.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.n_noti1_shutdowntime.Name = "n_noti1_shutdowntime"
        Me.n_noti1_shutdowntime.Size = New System.Drawing.Size(46, 20)
        Me.n_noti1_shutdowntime.TabIndex = 36
        Me.n_noti1_shutdowntime.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(174, 30)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(27, 13)
        Me.Label19.TabIndex = 37
        Me.Label19.Text = "sec."
        '
        'cb_noti1_lockedscr
        '
        Me.cb_noti1_lockedscr.AutoSize = True
        Me.cb_noti1_lockedscr.Location = New System.Drawing.Point(8, 13)
        Me.cb_noti1_lockedscr.Name = "cb_noti1_lockedscr"
        Me.cb_noti1_lockedscr.Size = New System.Drawing.Size(96, 17)
        Me.cb_noti1_lockedscr.TabIndex = 25
        Me.cb_noti1_lockedscr.Text = "LockedScreen"
        Me.cb_noti1_lockedscr.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(54, 47)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(16, 13)
        Me.Label22.TabIndex = 33
        Me.Label22.Text = "or"
        '
        'cb_noti1_shutdown
        '
        Me.cb_noti1_shutdown.AutoSize = True
        Me.cb_noti1_shutdown.Enabled = False
        Me.cb_noti1_shutdown.Location = New System.Drawing.Point(19, 29)
        Me.cb_noti1_shutdown.Name = "cb_noti1_shutdown"
        Me.cb_noti1_shutdown.Size = New System.Drawing.Size(106, 17)
        Me.cb_noti1_shutdown.TabIndex = 29
        Me.cb_noti1_shutdown.Text = "Shutdown Timer:"
        Me.cb_noti1_shutdown.UseVisualStyleBackColor = True
        '
        'cb_noti1_msgbox
        '
        Me.cb_noti1_msgbox.AutoSize = True
        Me.cb_noti1_msgbox.Location = New System.Drawing.Point(8, 67)
        Me.cb_noti1_msgbox.Name = "cb_noti1_msgbox"
        Me.cb_noti1_msgbox.Size = New System.Drawing.Size(109, 17)
        Me.cb_noti1_msgbox.TabIndex = 27
        Me.cb_noti1_msgbox.Text = "WarningMessage"
        Me.cb_noti1_msgbox.UseVisualStyleBackColor = True
        '
        'cb_noti1_enable
        '
        Me.cb_noti1_enable.AutoSize = True
        Me.cb_noti1_enable.Location = New System.Drawing.Point(11, 331)
        Me.cb_noti1_enable.Name = "cb_noti1_enable"
        Me.cb_noti1_enable.Size = New System.Drawing.Size(168, 17)
        Me.cb_noti1_enable.TabIndex = 23
        Me.cb_noti1_enable.Text = "Notification (Optional features)"
        Me.cb_noti1_enable.UseVisualStyleBackColor = True
        '
        'cb_securefolder
        '
        Me.cb_securefolder.AutoSize = True
        Me.cb_securefolder.ForeColor = System.Drawing.Color.Red
        Me.cb_securefolder.Location = New System.Drawing.Point(259, 19)
        Me.cb_securefolder.Name = "cb_securefolder"
        Me.cb_securefolder.Size = New System.Drawing.Size(127, 17)
        Me.cb_securefolder.TabIndex = 36
        Me.cb_securefolder.Text = "Secure App Directory"
        Me.cb_securefolder.UseVisualStyleBackColor = True
        '
        'gb_Coincounter
        '
        Me.gb_Coincounter.Controls.Add(Me.Label15)
        Me.gb_Coincounter.Controls.Add(Me.Label29)
        Me.gb_Coincounter.Controls.Add(Me.txt_logfilepath)
        Me.gb_Coincounter.Controls.Add(Me.cb_AdvCoinCounter)
        Me.gb_Coincounter.Controls.Add(Me.btn_coincountreset)
        Me.gb_Coincounter.Controls.Add(Me.Label26)
        Me.gb_Coincounter.Controls.Add(Me.lbl_coincount)
        Me.gb_Coincounter.Controls.Add(Me.cb_coincountershow)
        Me.gb_Coincounter.Controls.Add(Me.Label25)
        Me.gb_Coincounter.Controls.Add(Me.Label18)
        Me.gb_Coincounter.Controls.Add(Me.n_AppCoinMinRate)
        Me.gb_Coincounter.Controls.Add(Me.Label20)
        Me.gb_Coincounter.Controls.Add(Me.btn_logfile)
        Me.gb_Coincounter.Location = New System.Drawing.Point(9, 461)
        Me.gb_Coincounter.Name = "gb_Coincounter"
        Me.gb_Coincounter.Size = New System.Drawing.Size(610, 72)
        Me.gb_Coincounter.TabIndex = 38
        Me.gb_Coincounter.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(185, 49)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(111, 13)
        Me.Label15.TabIndex = 55
        Me.Label15.Text = "Estimated Coin Count:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(8, 14)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(52, 13)
        Me.Label29.TabIndex = 54
        Me.Label29.Text = "Log path:"
        '
        'txt_logfilepath
        '
        Me.txt_logfilepath.Location = New System.Drawing.Point(66, 11)
        Me.txt_logfilepath.Name = "txt_logfilepath"
        Me.txt_logfilepath.Size = New System.Drawing.Size(407, 20)
        Me.txt_logfilepath.TabIndex = 53
        '
        'cb_AdvCoinCounter
        '
        Me.cb_AdvCoinCounter.AutoSize = True
        Me.cb_AdvCoinCounter.Location = New System.Drawing.Point(520, 14)
        Me.cb_AdvCoinCounter.Name = "cb_AdvCoinCounter"
        Me.cb_AdvCoinCounter.Size = New System.Drawing.Size(81, 17)
        Me.cb_AdvCoinCounter.TabIndex = 45
        Me.cb_AdvCoinCounter.Text = "Diskless Cc"
        Me.cb_AdvCoinCounter.UseVisualStyleBackColor = True
        '
        'btn_coincountreset
        '
        Me.btn_coincountreset.ForeColor = System.Drawing.Color.Blue
        Me.btn_coincountreset.Location = New System.Drawing.Point(328, 46)
        Me.btn_coincountreset.Name = "btn_coincountreset"
        Me.btn_coincountreset.Size = New System.Drawing.Size(85, 20)
        Me.btn_coincountreset.TabIndex = 44
        Me.btn_coincountreset.Text = "Reset Counter"
        Me.btn_coincountreset.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Magenta
        Me.Label26.Location = New System.Drawing.Point(206, 84)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(111, 13)
        Me.Label26.TabIndex = 43
        Me.Label26.Text = "Estimated Coin Count:"
        '
        'lbl_coincount
        '
        Me.lbl_coincount.AutoSize = True
        Me.lbl_coincount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_coincount.Location = New System.Drawing.Point(302, 50)
        Me.lbl_coincount.Name = "lbl_coincount"
        Me.lbl_coincount.Size = New System.Drawing.Size(13, 13)
        Me.lbl_coincount.TabIndex = 42
        Me.lbl_coincount.Text = "0"
        '
        'cb_coincountershow
        '
        Me.cb_coincountershow.AutoSize = True
        Me.cb_coincountershow.Location = New System.Drawing.Point(435, 48)
        Me.cb_coincountershow.Name = "cb_coincountershow"
        Me.cb_coincountershow.Size = New System.Drawing.Size(169, 17)
        Me.cb_coincountershow.TabIndex = 41
        Me.cb_coincountershow.Text = "Show Counter on LockScreen"
        Me.cb_coincountershow.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Red
        Me.Label25.Location = New System.Drawing.Point(63, 32)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(194, 12)
        Me.Label25.TabIndex = 40
        Me.Label25.Text = "(This file must be save on unfreeze path/drive)"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(133, 50)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(26, 13)
        Me.Label18.TabIndex = 30
        Me.Label18.Text = "min."
        '
        'n_AppCoinMinRate
        '
        Me.n_AppCoinMinRate.Location = New System.Drawing.Point(95, 48)
        Me.n_AppCoinMinRate.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.n_AppCoinMinRate.Name = "n_AppCoinMinRate"
        Me.n_AppCoinMinRate.Size = New System.Drawing.Size(32, 20)
        Me.n_AppCoinMinRate.TabIndex = 29
        Me.n_AppCoinMinRate.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(9, 50)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(80, 13)
        Me.Label20.TabIndex = 28
        Me.Label20.Text = "1 Peso (Php) = "
        '
        'btn_logfile
        '
        Me.btn_logfile.ForeColor = System.Drawing.Color.Blue
        Me.btn_logfile.Location = New System.Drawing.Point(479, 10)
        Me.btn_logfile.Name = "btn_logfile"
        Me.btn_logfile.Size = New System.Drawing.Size(33, 23)
        Me.btn_logfile.TabIndex = 27
        Me.btn_logfile.Text = "..."
        Me.btn_logfile.UseVisualStyleBackColor = True
        '
        'cb_coincounter
        '
        Me.cb_coincounter.AutoSize = True
        Me.cb_coincounter.Location = New System.Drawing.Point(9, 450)
        Me.cb_coincounter.Name = "cb_coincounter"
        Me.cb_coincounter.Size = New System.Drawing.Size(176, 17)
        Me.cb_coincounter.TabIndex = 39
        Me.cb_coincounter.Text = "Coin Counter (Optional features)"
        Me.cb_coincounter.UseVisualStyleBackColor = True
        '
        'cb_disablelogoff
        '
        Me.cb_disablelogoff.AutoSize = True
        Me.cb_disablelogoff.ForeColor = System.Drawing.Color.Red
        Me.cb_disablelogoff.Location = New System.Drawing.Point(156, 19)
        Me.cb_disablelogoff.Name = "cb_disablelogoff"
        Me.cb_disablelogoff.Size = New System.Drawing.Size(94, 17)
        Me.cb_disablelogoff.TabIndex = 42
        Me.cb_disablelogoff.Text = "Disable Logoff"
        Me.cb_disablelogoff.UseVisualStyleBackColor = True
        '
        'cb_disabletaskmanager
        '
        Me.cb_disabletaskmanager.AutoSize = True
        Me.cb_disabletaskmanager.Location = New System.Drawing.Point(4, 19)
        Me.cb_disabletaskmanager.Name = "cb_disabletaskmanager"
        Me.cb_disabletaskmanager.Size = New System.Drawing.Size(130, 17)
        Me.cb_disabletaskmanager.TabIndex = 45
        Me.cb_disabletaskmanager.Text = "Disable TaskManager"
        Me.cb_disabletaskmanager.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cb_NAAutoMuteAudio)
        Me.GroupBox2.Controls.Add(Me.n_NIAU_ShutDownTime)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.cb_NIAUEnable)
        Me.GroupBox2.Controls.Add(Me.n_NAU_ShutDownTime)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.cb_NAUEnable)
        Me.GroupBox2.Location = New System.Drawing.Point(11, 264)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(608, 62)
        Me.GroupBox2.TabIndex = 48
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Additonal features"
        '
        'cb_NAAutoMuteAudio
        '
        Me.cb_NAAutoMuteAudio.AutoSize = True
        Me.cb_NAAutoMuteAudio.Location = New System.Drawing.Point(432, 23)
        Me.cb_NAAutoMuteAudio.Name = "cb_NAAutoMuteAudio"
        Me.cb_NAAutoMuteAudio.Size = New System.Drawing.Size(174, 17)
        Me.cb_NAAutoMuteAudio.TabIndex = 82
        Me.cb_NAAutoMuteAudio.Text = "Auto MuteAudio upon detected"
        Me.cb_NAAutoMuteAudio.UseVisualStyleBackColor = True
        '
        'n_NIAU_ShutDownTime
        '
        Me.n_NIAU_ShutDownTime.Enabled = False
        Me.n_NIAU_ShutDownTime.Location = New System.Drawing.Point(353, 38)
        Me.n_NIAU_ShutDownTime.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.n_NIAU_ShutDownTime.Name = "n_NIAU_ShutDownTime"
        Me.n_NIAU_ShutDownTime.Size = New System.Drawing.Size(46, 20)
        Me.n_NIAU_ShutDownTime.TabIndex = 50
        Me.n_NIAU_ShutDownTime.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(402, 40)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(27, 13)
        Me.Label27.TabIndex = 51
        Me.Label27.Text = "sec."
        '
        'cb_NIAUEnable
        '
        Me.cb_NIAUEnable.AutoSize = True
        Me.cb_NIAUEnable.Location = New System.Drawing.Point(16, 41)
        Me.cb_NIAUEnable.Name = "cb_NIAUEnable"
        Me.cb_NIAUEnable.Size = New System.Drawing.Size(340, 17)
        Me.cb_NIAUEnable.TabIndex = 49
        Me.cb_NIAUEnable.Text = "Auto Shutdown if unusual kboard or mouse activity detected within"
        Me.cb_NIAUEnable.UseVisualStyleBackColor = True
        '
        'n_NAU_ShutDownTime
        '
        Me.n_NAU_ShutDownTime.Enabled = False
        Me.n_NAU_ShutDownTime.Location = New System.Drawing.Point(303, 16)
        Me.n_NAU_ShutDownTime.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.n_NAU_ShutDownTime.Name = "n_NAU_ShutDownTime"
        Me.n_NAU_ShutDownTime.Size = New System.Drawing.Size(46, 20)
        Me.n_NAU_ShutDownTime.TabIndex = 47
        Me.n_NAU_ShutDownTime.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(352, 18)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(27, 13)
        Me.Label13.TabIndex = 48
        Me.Label13.Text = "sec."
        '
        'cb_NAUEnable
        '
        Me.cb_NAUEnable.AutoSize = True
        Me.cb_NAUEnable.Location = New System.Drawing.Point(16, 18)
        Me.cb_NAUEnable.Name = "cb_NAUEnable"
        Me.cb_NAUEnable.Size = New System.Drawing.Size(289, 17)
        Me.cb_NAUEnable.TabIndex = 46
        Me.cb_NAUEnable.Text = "Auto Shutdown if there is no active user detected within"
        Me.cb_NAUEnable.UseVisualStyleBackColor = True
        '
        'cb_disablepoweroption
        '
        Me.cb_disablepoweroption.AutoSize = True
        Me.cb_disablepoweroption.ForeColor = System.Drawing.Color.Red
        Me.cb_disablepoweroption.Location = New System.Drawing.Point(14, 19)
        Me.cb_disablepoweroption.Name = "cb_disablepoweroption"
        Me.cb_disablepoweroption.Size = New System.Drawing.Size(133, 17)
        Me.cb_disablepoweroption.TabIndex = 50
        Me.cb_disablepoweroption.Text = "Disable Power Options"
        Me.cb_disablepoweroption.UseVisualStyleBackColor = True
        '
        'btn_diagnosctic
        '
        Me.btn_diagnosctic.ForeColor = System.Drawing.Color.Blue
        Me.btn_diagnosctic.Location = New System.Drawing.Point(180, 6)
        Me.btn_diagnosctic.Name = "btn_diagnosctic"
        Me.btn_diagnosctic.Size = New System.Drawing.Size(95, 23)
        Me.btn_diagnosctic.TabIndex = 52
        Me.btn_diagnosctic.Text = "Run Diagnostic"
        Me.btn_diagnosctic.UseVisualStyleBackColor = True
        Me.btn_diagnosctic.Visible = False
        '
        'btn_closedApp
        '
        Me.btn_closedApp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_closedApp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_closedApp.Image = My.Resources.Resources.Closed
        Me.btn_closedApp.Location = New System.Drawing.Point(575, 590)
        Me.btn_closedApp.Name = "btn_closedApp"
        Me.btn_closedApp.Size = New System.Drawing.Size(44, 36)
        Me.btn_closedApp.TabIndex = 53
        Me.btn_closedApp.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cb_securefolder)
        Me.GroupBox3.Controls.Add(Me.cb_disablepoweroption)
        Me.GroupBox3.Controls.Add(Me.cb_disablelogoff)
        Me.GroupBox3.Controls.Add(Me.cb_runonstartup)
        Me.GroupBox3.Controls.Add(Me.cb_services)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Red
        Me.GroupBox3.Location = New System.Drawing.Point(8, 536)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(611, 45)
        Me.GroupBox3.TabIndex = 66
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Application Security (Must Check)"
        '
        'gb_Autoshutdown
        '
        Me.gb_Autoshutdown.Controls.Add(Me.cb_AppPCNameRGB)
        Me.gb_Autoshutdown.Controls.Add(Me.lbl_sample2)
        Me.gb_Autoshutdown.Controls.Add(Me.btn_txtcolor2)
        Me.gb_Autoshutdown.Controls.Add(Me.cb_RGBbars)
        Me.gb_Autoshutdown.Controls.Add(Me.cb_timerbars)
        Me.gb_Autoshutdown.Controls.Add(Me.cb_LsAnimation)
        Me.gb_Autoshutdown.Controls.Add(Me.Label30)
        Me.gb_Autoshutdown.Controls.Add(Me.btn_LSPreview)
        Me.gb_Autoshutdown.Controls.Add(Me.bnt_fontPN)
        Me.gb_Autoshutdown.Controls.Add(Me.lbl_PNfStyle)
        Me.gb_Autoshutdown.Controls.Add(Me.lbl_PNfsize)
        Me.gb_Autoshutdown.Controls.Add(Me.lbl_PNfname)
        Me.gb_Autoshutdown.Controls.Add(Me.lbl_SNfStyle)
        Me.gb_Autoshutdown.Controls.Add(Me.lbl_SNfsize)
        Me.gb_Autoshutdown.Controls.Add(Me.lbl_SNfname)
        Me.gb_Autoshutdown.Controls.Add(Me.bnt_fontSN)
        Me.gb_Autoshutdown.Controls.Add(Me.cb_AdvBackground)
        Me.gb_Autoshutdown.Controls.Add(Me.cb_AppShopNameRGB)
        Me.gb_Autoshutdown.Controls.Add(Me.btn_Background)
        Me.gb_Autoshutdown.Controls.Add(Me.txt_AppBannerMsg2)
        Me.gb_Autoshutdown.Controls.Add(Me.Label10)
        Me.gb_Autoshutdown.Controls.Add(Me.cb_AutoMuteAudio)
        Me.gb_Autoshutdown.Controls.Add(Me.cb_ShowLockscreen)
        Me.gb_Autoshutdown.Controls.Add(Me.cb_autoshutdown)
        Me.gb_Autoshutdown.Controls.Add(Me.lbl_sample)
        Me.gb_Autoshutdown.Controls.Add(Me.Label9)
        Me.gb_Autoshutdown.Controls.Add(Me.btn_txtcolor)
        Me.gb_Autoshutdown.Controls.Add(Me.txt_AppBannerMsg1)
        Me.gb_Autoshutdown.Controls.Add(Me.Label8)
        Me.gb_Autoshutdown.Controls.Add(Me.txt_AppPcName)
        Me.gb_Autoshutdown.Controls.Add(Me.Label7)
        Me.gb_Autoshutdown.Controls.Add(Me.txt_AppShopName)
        Me.gb_Autoshutdown.Controls.Add(Me.Label6)
        Me.gb_Autoshutdown.Controls.Add(Me.Label3)
        Me.gb_Autoshutdown.Controls.Add(Me.n_shutdowntime)
        Me.gb_Autoshutdown.Controls.Add(Me.Label2)
        Me.gb_Autoshutdown.Controls.Add(Me.txt_AppBackground)
        Me.gb_Autoshutdown.Controls.Add(Me.Label1)
        Me.gb_Autoshutdown.Controls.Add(Me.cb_UsePcName)
        Me.gb_Autoshutdown.Location = New System.Drawing.Point(11, 27)
        Me.gb_Autoshutdown.Name = "gb_Autoshutdown"
        Me.gb_Autoshutdown.Size = New System.Drawing.Size(608, 236)
        Me.gb_Autoshutdown.TabIndex = 67
        Me.gb_Autoshutdown.TabStop = False
        '
        'cb_AppPCNameRGB
        '
        Me.cb_AppPCNameRGB.AutoSize = True
        Me.cb_AppPCNameRGB.Location = New System.Drawing.Point(518, 138)
        Me.cb_AppPCNameRGB.Name = "cb_AppPCNameRGB"
        Me.cb_AppPCNameRGB.Size = New System.Drawing.Size(93, 17)
        Me.cb_AppPCNameRGB.TabIndex = 104
        Me.cb_AppPCNameRGB.Text = "RGB PcName"
        Me.cb_AppPCNameRGB.UseVisualStyleBackColor = True
        '
        'lbl_sample2
        '
        Me.lbl_sample2.AutoSize = True
        Me.lbl_sample2.Location = New System.Drawing.Point(266, 139)
        Me.lbl_sample2.Name = "lbl_sample2"
        Me.lbl_sample2.Size = New System.Drawing.Size(111, 13)
        Me.lbl_sample2.TabIndex = 103
        Me.lbl_sample2.Text = "Shutdown Timer Color"
        '
        'btn_txtcolor2
        '
        Me.btn_txtcolor2.ForeColor = System.Drawing.Color.Blue
        Me.btn_txtcolor2.Location = New System.Drawing.Point(376, 134)
        Me.btn_txtcolor2.Name = "btn_txtcolor2"
        Me.btn_txtcolor2.Size = New System.Drawing.Size(33, 23)
        Me.btn_txtcolor2.TabIndex = 102
        Me.btn_txtcolor2.Text = "..."
        Me.btn_txtcolor2.UseVisualStyleBackColor = True
        '
        'cb_RGBbars
        '
        Me.cb_RGBbars.AutoSize = True
        Me.cb_RGBbars.Enabled = False
        Me.cb_RGBbars.Location = New System.Drawing.Point(500, 186)
        Me.cb_RGBbars.Name = "cb_RGBbars"
        Me.cb_RGBbars.Size = New System.Drawing.Size(73, 17)
        Me.cb_RGBbars.TabIndex = 101
        Me.cb_RGBbars.Text = "RGB Bars"
        Me.cb_RGBbars.UseVisualStyleBackColor = True
        '
        'cb_timerbars
        '
        Me.cb_timerbars.AutoSize = True
        Me.cb_timerbars.Enabled = False
        Me.cb_timerbars.Location = New System.Drawing.Point(370, 186)
        Me.cb_timerbars.Name = "cb_timerbars"
        Me.cb_timerbars.Size = New System.Drawing.Size(104, 17)
        Me.cb_timerbars.TabIndex = 100
        Me.cb_timerbars.Text = "Timer Prog. Bars"
        Me.cb_timerbars.UseVisualStyleBackColor = True
        '
        'cb_LsAnimation
        '
        Me.cb_LsAnimation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_LsAnimation.FormattingEnabled = True
        Me.cb_LsAnimation.Items.AddRange(New Object() {"None", "Fade out Fade in", "Fade out", "Fade in"})
        Me.cb_LsAnimation.Location = New System.Drawing.Point(264, 210)
        Me.cb_LsAnimation.Name = "cb_LsAnimation"
        Me.cb_LsAnimation.Size = New System.Drawing.Size(148, 21)
        Me.cb_LsAnimation.TabIndex = 99
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(131, 213)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(120, 13)
        Me.Label30.TabIndex = 98
        Me.Label30.Text = "Lock Screen Animation:"
        '
        'btn_LSPreview
        '
        Me.btn_LSPreview.ForeColor = System.Drawing.Color.Blue
        Me.btn_LSPreview.Location = New System.Drawing.Point(455, 206)
        Me.btn_LSPreview.Name = "btn_LSPreview"
        Me.btn_LSPreview.Size = New System.Drawing.Size(131, 25)
        Me.btn_LSPreview.TabIndex = 97
        Me.btn_LSPreview.Text = "LockScreen Preview"
        Me.btn_LSPreview.UseVisualStyleBackColor = True
        '
        'bnt_fontPN
        '
        Me.bnt_fontPN.ForeColor = System.Drawing.Color.Blue
        Me.bnt_fontPN.Location = New System.Drawing.Point(481, 60)
        Me.bnt_fontPN.Name = "bnt_fontPN"
        Me.bnt_fontPN.Size = New System.Drawing.Size(33, 23)
        Me.bnt_fontPN.TabIndex = 96
        Me.bnt_fontPN.Text = "..."
        Me.bnt_fontPN.UseVisualStyleBackColor = True
        '
        'lbl_PNfStyle
        '
        Me.lbl_PNfStyle.AutoSize = True
        Me.lbl_PNfStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PNfStyle.Location = New System.Drawing.Point(325, 70)
        Me.lbl_PNfStyle.Name = "lbl_PNfStyle"
        Me.lbl_PNfStyle.Size = New System.Drawing.Size(26, 12)
        Me.lbl_PNfStyle.TabIndex = 95
        Me.lbl_PNfStyle.Text = "Style"
        '
        'lbl_PNfsize
        '
        Me.lbl_PNfsize.AutoSize = True
        Me.lbl_PNfsize.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PNfsize.Location = New System.Drawing.Point(454, 63)
        Me.lbl_PNfsize.Name = "lbl_PNfsize"
        Me.lbl_PNfsize.Size = New System.Drawing.Size(23, 12)
        Me.lbl_PNfsize.TabIndex = 94
        Me.lbl_PNfsize.Text = "Size"
        '
        'lbl_PNfname
        '
        Me.lbl_PNfname.AutoSize = True
        Me.lbl_PNfname.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PNfname.Location = New System.Drawing.Point(324, 58)
        Me.lbl_PNfname.Name = "lbl_PNfname"
        Me.lbl_PNfname.Size = New System.Drawing.Size(51, 12)
        Me.lbl_PNfname.TabIndex = 93
        Me.lbl_PNfname.Text = "Font Name"
        '
        'lbl_SNfStyle
        '
        Me.lbl_SNfStyle.AutoSize = True
        Me.lbl_SNfStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SNfStyle.Location = New System.Drawing.Point(325, 46)
        Me.lbl_SNfStyle.Name = "lbl_SNfStyle"
        Me.lbl_SNfStyle.Size = New System.Drawing.Size(26, 12)
        Me.lbl_SNfStyle.TabIndex = 92
        Me.lbl_SNfStyle.Text = "Style"
        '
        'lbl_SNfsize
        '
        Me.lbl_SNfsize.AutoSize = True
        Me.lbl_SNfsize.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SNfsize.Location = New System.Drawing.Point(454, 40)
        Me.lbl_SNfsize.Name = "lbl_SNfsize"
        Me.lbl_SNfsize.Size = New System.Drawing.Size(23, 12)
        Me.lbl_SNfsize.TabIndex = 91
        Me.lbl_SNfsize.Text = "Size"
        '
        'lbl_SNfname
        '
        Me.lbl_SNfname.AutoSize = True
        Me.lbl_SNfname.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SNfname.Location = New System.Drawing.Point(324, 34)
        Me.lbl_SNfname.Name = "lbl_SNfname"
        Me.lbl_SNfname.Size = New System.Drawing.Size(51, 12)
        Me.lbl_SNfname.TabIndex = 90
        Me.lbl_SNfname.Text = "Font Name"
        '
        'bnt_fontSN
        '
        Me.bnt_fontSN.ForeColor = System.Drawing.Color.Blue
        Me.bnt_fontSN.Location = New System.Drawing.Point(481, 35)
        Me.bnt_fontSN.Name = "bnt_fontSN"
        Me.bnt_fontSN.Size = New System.Drawing.Size(33, 23)
        Me.bnt_fontSN.TabIndex = 89
        Me.bnt_fontSN.Text = "..."
        Me.bnt_fontSN.UseVisualStyleBackColor = True
        '
        'cb_AdvBackground
        '
        Me.cb_AdvBackground.AutoSize = True
        Me.cb_AdvBackground.Location = New System.Drawing.Point(518, 13)
        Me.cb_AdvBackground.Name = "cb_AdvBackground"
        Me.cb_AdvBackground.Size = New System.Drawing.Size(81, 17)
        Me.cb_AdvBackground.TabIndex = 88
        Me.cb_AdvBackground.Text = "Diskless Bg"
        Me.cb_AdvBackground.UseVisualStyleBackColor = True
        '
        'cb_AppShopNameRGB
        '
        Me.cb_AppShopNameRGB.AutoSize = True
        Me.cb_AppShopNameRGB.Location = New System.Drawing.Point(415, 138)
        Me.cb_AppShopNameRGB.Name = "cb_AppShopNameRGB"
        Me.cb_AppShopNameRGB.Size = New System.Drawing.Size(105, 17)
        Me.cb_AppShopNameRGB.TabIndex = 86
        Me.cb_AppShopNameRGB.Text = "RGB ShopName"
        Me.cb_AppShopNameRGB.UseVisualStyleBackColor = True
        '
        'btn_Background
        '
        Me.btn_Background.ForeColor = System.Drawing.Color.Blue
        Me.btn_Background.Location = New System.Drawing.Point(480, 9)
        Me.btn_Background.Name = "btn_Background"
        Me.btn_Background.Size = New System.Drawing.Size(33, 23)
        Me.btn_Background.TabIndex = 84
        Me.btn_Background.Text = "..."
        Me.btn_Background.UseVisualStyleBackColor = True
        '
        'txt_AppBannerMsg2
        '
        Me.txt_AppBannerMsg2.Location = New System.Drawing.Point(103, 110)
        Me.txt_AppBannerMsg2.Name = "txt_AppBannerMsg2"
        Me.txt_AppBannerMsg2.Size = New System.Drawing.Size(411, 20)
        Me.txt_AppBannerMsg2.TabIndex = 83
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(5, 113)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 13)
        Me.Label10.TabIndex = 82
        Me.Label10.Text = "Banner Msg 2:"
        '
        'cb_AutoMuteAudio
        '
        Me.cb_AutoMuteAudio.AutoSize = True
        Me.cb_AutoMuteAudio.Location = New System.Drawing.Point(8, 161)
        Me.cb_AutoMuteAudio.Name = "cb_AutoMuteAudio"
        Me.cb_AutoMuteAudio.Size = New System.Drawing.Size(102, 17)
        Me.cb_AutoMuteAudio.TabIndex = 81
        Me.cb_AutoMuteAudio.Text = "Auto MuteAudio"
        Me.cb_AutoMuteAudio.UseVisualStyleBackColor = True
        '
        'cb_ShowLockscreen
        '
        Me.cb_ShowLockscreen.AutoSize = True
        Me.cb_ShowLockscreen.Location = New System.Drawing.Point(8, 212)
        Me.cb_ShowLockscreen.Name = "cb_ShowLockscreen"
        Me.cb_ShowLockscreen.Size = New System.Drawing.Size(114, 17)
        Me.cb_ShowLockscreen.TabIndex = 80
        Me.cb_ShowLockscreen.Text = "Show LockScreen"
        Me.cb_ShowLockscreen.UseVisualStyleBackColor = True
        '
        'cb_autoshutdown
        '
        Me.cb_autoshutdown.AutoSize = True
        Me.cb_autoshutdown.Location = New System.Drawing.Point(8, 186)
        Me.cb_autoshutdown.Name = "cb_autoshutdown"
        Me.cb_autoshutdown.Size = New System.Drawing.Size(99, 17)
        Me.cb_autoshutdown.TabIndex = 79
        Me.cb_autoshutdown.Text = "Auto Shutdown"
        Me.cb_autoshutdown.UseVisualStyleBackColor = True
        '
        'lbl_sample
        '
        Me.lbl_sample.AutoSize = True
        Me.lbl_sample.Location = New System.Drawing.Point(65, 139)
        Me.lbl_sample.Name = "lbl_sample"
        Me.lbl_sample.Size = New System.Drawing.Size(165, 13)
        Me.lbl_sample.TabIndex = 78
        Me.lbl_sample.Text = "Shop/PCName | Banner1/2 Color"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(5, 139)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 13)
        Me.Label9.TabIndex = 77
        Me.Label9.Text = "Text Color:"
        '
        'btn_txtcolor
        '
        Me.btn_txtcolor.ForeColor = System.Drawing.Color.Blue
        Me.btn_txtcolor.Location = New System.Drawing.Point(230, 134)
        Me.btn_txtcolor.Name = "btn_txtcolor"
        Me.btn_txtcolor.Size = New System.Drawing.Size(33, 23)
        Me.btn_txtcolor.TabIndex = 76
        Me.btn_txtcolor.Text = "..."
        Me.btn_txtcolor.UseVisualStyleBackColor = True
        '
        'txt_AppBannerMsg1
        '
        Me.txt_AppBannerMsg1.Location = New System.Drawing.Point(103, 85)
        Me.txt_AppBannerMsg1.Name = "txt_AppBannerMsg1"
        Me.txt_AppBannerMsg1.Size = New System.Drawing.Size(411, 20)
        Me.txt_AppBannerMsg1.TabIndex = 75
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(5, 88)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 13)
        Me.Label8.TabIndex = 74
        Me.Label8.Text = "Banner Msg 1:"
        '
        'txt_AppPcName
        '
        Me.txt_AppPcName.Location = New System.Drawing.Point(103, 61)
        Me.txt_AppPcName.Name = "txt_AppPcName"
        Me.txt_AppPcName.Size = New System.Drawing.Size(215, 20)
        Me.txt_AppPcName.TabIndex = 73
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 66)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 13)
        Me.Label7.TabIndex = 72
        Me.Label7.Text = "Pc Name:"
        '
        'txt_AppShopName
        '
        Me.txt_AppShopName.Location = New System.Drawing.Point(103, 36)
        Me.txt_AppShopName.Name = "txt_AppShopName"
        Me.txt_AppShopName.Size = New System.Drawing.Size(215, 20)
        Me.txt_AppShopName.TabIndex = 71
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(5, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 13)
        Me.Label6.TabIndex = 70
        Me.Label6.Text = "Shop Name:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(316, 187)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(27, 13)
        Me.Label3.TabIndex = 69
        Me.Label3.Text = "sec."
        '
        'n_shutdowntime
        '
        Me.n_shutdowntime.Enabled = False
        Me.n_shutdowntime.Location = New System.Drawing.Point(264, 185)
        Me.n_shutdowntime.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.n_shutdowntime.Name = "n_shutdowntime"
        Me.n_shutdowntime.Size = New System.Drawing.Size(46, 20)
        Me.n_shutdowntime.TabIndex = 68
        Me.n_shutdowntime.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(131, 187)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 13)
        Me.Label2.TabIndex = 67
        Me.Label2.Text = "Shutdown Timer:"
        '
        'txt_AppBackground
        '
        Me.txt_AppBackground.Location = New System.Drawing.Point(103, 11)
        Me.txt_AppBackground.Name = "txt_AppBackground"
        Me.txt_AppBackground.Size = New System.Drawing.Size(361, 20)
        Me.txt_AppBackground.TabIndex = 66
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 13)
        Me.Label1.TabIndex = 65
        Me.Label1.Text = "Background path:"
        '
        'cb_UsePcName
        '
        Me.cb_UsePcName.AutoSize = True
        Me.cb_UsePcName.Location = New System.Drawing.Point(518, 64)
        Me.cb_UsePcName.Name = "cb_UsePcName"
        Me.cb_UsePcName.Size = New System.Drawing.Size(89, 17)
        Me.cb_UsePcName.TabIndex = 87
        Me.cb_UsePcName.Text = "Use PcName"
        Me.cb_UsePcName.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DarkViolet
        Me.Label12.Location = New System.Drawing.Point(298, 15)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(284, 21)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Thank you for making a difference in my life. GCash: 09000000000"
        '
        'btn_about
        '
        Me.btn_about.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_about.ForeColor = System.Drawing.Color.Blue
        Me.btn_about.Location = New System.Drawing.Point(600, 5)
        Me.btn_about.Name = "btn_about"
        Me.btn_about.Size = New System.Drawing.Size(24, 21)
        Me.btn_about.TabIndex = 54
        Me.btn_about.Text = "?"
        Me.btn_about.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.BlueViolet
        Me.Label11.Location = New System.Drawing.Point(277, 3)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(325, 20)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Developed by : PELVANIA   Copyright ©  2022 [Freeware] Do Not Sell"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.cb_disabletaskmanager)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 583)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(136, 47)
        Me.GroupBox6.TabIndex = 68
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Optional features"
        '
        'frm_Setting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(629, 635)
        Me.Controls.Add(Me.cb_DeviceDetection)
        Me.Controls.Add(Me.btn_diagnosctic)
        Me.Controls.Add(Me.gb_Autoshutdown)
        Me.Controls.Add(Me.btn_about)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cb_noti1_enable)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btn_closedApp)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cb_coincounter)
        Me.Controls.Add(Me.gb_Coincounter)
        Me.Controls.Add(Me.gb_noti1)
        Me.Controls.Add(Me.txt_adminrepassword)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.btn_save)
        Me.Controls.Add(Me.cb_enable)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txt_adminpassword)
        Me.Controls.Add(Me.Label4)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Setting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Setting"
        Me.gb_noti1.ResumeLayout(False)
        Me.gb_noti1.PerformLayout()
        Me.gb_scheduler.ResumeLayout(False)
        Me.gb_scheduler.PerformLayout()
        CType(Me.dg_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.n_noti1_shutdowntime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb_Coincounter.ResumeLayout(False)
        Me.gb_Coincounter.PerformLayout()
        CType(Me.n_AppCoinMinRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.n_NIAU_ShutDownTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.n_NAU_ShutDownTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.gb_Autoshutdown.ResumeLayout(False)
        Me.gb_Autoshutdown.PerformLayout()
        CType(Me.n_shutdowntime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
