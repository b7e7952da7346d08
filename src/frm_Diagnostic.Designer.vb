<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Diagnostic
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
        Me.components = New System.ComponentModel.Container
        Me.Label11 = New System.Windows.Forms.Label
        Me.btn_guide = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.pb_2 = New System.Windows.Forms.ProgressBar
        Me.pb_1 = New System.Windows.Forms.ProgressBar
        Me.rb_4 = New System.Windows.Forms.RadioButton
        Me.rb_3 = New System.Windows.Forms.RadioButton
        Me.rb_2 = New System.Windows.Forms.RadioButton
        Me.rb_1 = New System.Windows.Forms.RadioButton
        Me.lbl_timecon = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lbl_status2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txt_sol2 = New System.Windows.Forms.TextBox
        Me.txt_err2 = New System.Windows.Forms.TextBox
        Me.tm_test = New System.Windows.Forms.Timer(Me.components)
        Me.btn_devicemanager = New System.Windows.Forms.Button
        Me.lbl_status1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_sol1 = New System.Windows.Forms.TextBox
        Me.txt_err1 = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lbl_ComCount = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.dg_1 = New System.Windows.Forms.DataGridView
        Me.AvailableCOM = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.spObj3 = New System.IO.Ports.SerialPort(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lbl_failed = New System.Windows.Forms.Label
        Me.lbl_passed = New System.Windows.Forms.Label
        Me.btn_closeguide = New System.Windows.Forms.Button
        Me.pbox_1 = New System.Windows.Forms.PictureBox
        Me.btn_guide2 = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.dg_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.pbox_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(89, 57)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 13)
        Me.Label11.TabIndex = 55
        Me.Label11.Text = "Wire"
        '
        'btn_guide
        '
        Me.btn_guide.ForeColor = System.Drawing.Color.Blue
        Me.btn_guide.Location = New System.Drawing.Point(51, 162)
        Me.btn_guide.Name = "btn_guide"
        Me.btn_guide.Size = New System.Drawing.Size(95, 23)
        Me.btn_guide.TabIndex = 54
        Me.btn_guide.Text = "Image Guide"
        Me.btn_guide.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 51)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 13)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "Timer relay"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(138, 51)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Com Port"
        '
        'pb_2
        '
        Me.pb_2.Location = New System.Drawing.Point(51, 94)
        Me.pb_2.Name = "pb_2"
        Me.pb_2.Size = New System.Drawing.Size(103, 10)
        Me.pb_2.TabIndex = 19
        '
        'pb_1
        '
        Me.pb_1.Location = New System.Drawing.Point(51, 73)
        Me.pb_1.Name = "pb_1"
        Me.pb_1.Size = New System.Drawing.Size(103, 10)
        Me.pb_1.TabIndex = 18
        '
        'rb_4
        '
        Me.rb_4.AutoSize = True
        Me.rb_4.Enabled = False
        Me.rb_4.Location = New System.Drawing.Point(154, 92)
        Me.rb_4.Name = "rb_4"
        Me.rb_4.Size = New System.Drawing.Size(14, 13)
        Me.rb_4.TabIndex = 17
        Me.rb_4.UseVisualStyleBackColor = True
        '
        'rb_3
        '
        Me.rb_3.AutoSize = True
        Me.rb_3.Enabled = False
        Me.rb_3.Location = New System.Drawing.Point(154, 72)
        Me.rb_3.Name = "rb_3"
        Me.rb_3.Size = New System.Drawing.Size(14, 13)
        Me.rb_3.TabIndex = 16
        Me.rb_3.UseVisualStyleBackColor = True
        '
        'rb_2
        '
        Me.rb_2.AutoSize = True
        Me.rb_2.Enabled = False
        Me.rb_2.Location = New System.Drawing.Point(38, 92)
        Me.rb_2.Name = "rb_2"
        Me.rb_2.Size = New System.Drawing.Size(14, 13)
        Me.rb_2.TabIndex = 15
        Me.rb_2.UseVisualStyleBackColor = True
        '
        'rb_1
        '
        Me.rb_1.AutoSize = True
        Me.rb_1.CausesValidation = False
        Me.rb_1.Enabled = False
        Me.rb_1.Location = New System.Drawing.Point(38, 71)
        Me.rb_1.Name = "rb_1"
        Me.rb_1.Size = New System.Drawing.Size(14, 13)
        Me.rb_1.TabIndex = 14
        Me.rb_1.UseVisualStyleBackColor = True
        '
        'lbl_timecon
        '
        Me.lbl_timecon.AutoSize = True
        Me.lbl_timecon.Location = New System.Drawing.Point(122, 123)
        Me.lbl_timecon.Name = "lbl_timecon"
        Me.lbl_timecon.Size = New System.Drawing.Size(13, 13)
        Me.lbl_timecon.TabIndex = 13
        Me.lbl_timecon.Text = "0"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(32, 123)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 13)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Time Connected:"
        '
        'lbl_status2
        '
        Me.lbl_status2.AutoSize = True
        Me.lbl_status2.ForeColor = System.Drawing.Color.Black
        Me.lbl_status2.Location = New System.Drawing.Point(392, 172)
        Me.lbl_status2.Name = "lbl_status2"
        Me.lbl_status2.Size = New System.Drawing.Size(10, 13)
        Me.lbl_status2.TabIndex = 11
        Me.lbl_status2.Text = "-"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(289, 172)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Connection Status:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(197, 86)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 13)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Solution:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(197, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Problem:"
        '
        'txt_sol2
        '
        Me.txt_sol2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txt_sol2.Location = New System.Drawing.Point(200, 102)
        Me.txt_sol2.Multiline = True
        Me.txt_sol2.Name = "txt_sol2"
        Me.txt_sol2.ReadOnly = True
        Me.txt_sol2.Size = New System.Drawing.Size(264, 59)
        Me.txt_sol2.TabIndex = 7
        '
        'txt_err2
        '
        Me.txt_err2.ForeColor = System.Drawing.Color.Red
        Me.txt_err2.Location = New System.Drawing.Point(200, 26)
        Me.txt_err2.Multiline = True
        Me.txt_err2.Name = "txt_err2"
        Me.txt_err2.ReadOnly = True
        Me.txt_err2.Size = New System.Drawing.Size(264, 57)
        Me.txt_err2.TabIndex = 6
        '
        'tm_test
        '
        '
        'btn_devicemanager
        '
        Me.btn_devicemanager.ForeColor = System.Drawing.Color.Blue
        Me.btn_devicemanager.Location = New System.Drawing.Point(51, 163)
        Me.btn_devicemanager.Name = "btn_devicemanager"
        Me.btn_devicemanager.Size = New System.Drawing.Size(95, 23)
        Me.btn_devicemanager.TabIndex = 53
        Me.btn_devicemanager.Text = "Device Manager"
        Me.btn_devicemanager.UseVisualStyleBackColor = True
        '
        'lbl_status1
        '
        Me.lbl_status1.AutoSize = True
        Me.lbl_status1.ForeColor = System.Drawing.Color.Red
        Me.lbl_status1.Location = New System.Drawing.Point(392, 173)
        Me.lbl_status1.Name = "lbl_status1"
        Me.lbl_status1.Size = New System.Drawing.Size(53, 13)
        Me.lbl_status1.TabIndex = 11
        Me.lbl_status1.Text = "Unknown"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(309, 173)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Device Status:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(197, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Solution:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(197, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Problem:"
        '
        'txt_sol1
        '
        Me.txt_sol1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txt_sol1.Location = New System.Drawing.Point(200, 103)
        Me.txt_sol1.Multiline = True
        Me.txt_sol1.Name = "txt_sol1"
        Me.txt_sol1.ReadOnly = True
        Me.txt_sol1.Size = New System.Drawing.Size(264, 59)
        Me.txt_sol1.TabIndex = 7
        '
        'txt_err1
        '
        Me.txt_err1.ForeColor = System.Drawing.Color.Red
        Me.txt_err1.Location = New System.Drawing.Point(200, 27)
        Me.txt_err1.Multiline = True
        Me.txt_err1.Name = "txt_err1"
        Me.txt_err1.ReadOnly = True
        Me.txt_err1.Size = New System.Drawing.Size(264, 57)
        Me.txt_err1.TabIndex = 6
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn_devicemanager)
        Me.GroupBox1.Controls.Add(Me.lbl_status1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txt_sol1)
        Me.GroupBox1.Controls.Add(Me.txt_err1)
        Me.GroupBox1.Controls.Add(Me.lbl_ComCount)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dg_1)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(471, 202)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "1) Device"
        '
        'lbl_ComCount
        '
        Me.lbl_ComCount.AutoSize = True
        Me.lbl_ComCount.Location = New System.Drawing.Point(114, 143)
        Me.lbl_ComCount.Name = "lbl_ComCount"
        Me.lbl_ComCount.Size = New System.Drawing.Size(13, 13)
        Me.lbl_ComCount.TabIndex = 3
        Me.lbl_ComCount.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(66, 143)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Count:"
        '
        'dg_1
        '
        Me.dg_1.AllowUserToAddRows = False
        Me.dg_1.AllowUserToDeleteRows = False
        Me.dg_1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AvailableCOM})
        Me.dg_1.Location = New System.Drawing.Point(9, 27)
        Me.dg_1.Name = "dg_1"
        Me.dg_1.ReadOnly = True
        Me.dg_1.RowHeadersVisible = False
        Me.dg_1.Size = New System.Drawing.Size(182, 108)
        Me.dg_1.TabIndex = 0
        '
        'AvailableCOM
        '
        Me.AvailableCOM.HeaderText = "Available COM Ports"
        Me.AvailableCOM.Name = "AvailableCOM"
        Me.AvailableCOM.ReadOnly = True
        Me.AvailableCOM.Width = 178
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.btn_guide)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.pb_2)
        Me.GroupBox2.Controls.Add(Me.pb_1)
        Me.GroupBox2.Controls.Add(Me.rb_4)
        Me.GroupBox2.Controls.Add(Me.rb_3)
        Me.GroupBox2.Controls.Add(Me.rb_2)
        Me.GroupBox2.Controls.Add(Me.rb_1)
        Me.GroupBox2.Controls.Add(Me.lbl_timecon)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.lbl_status2)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txt_sol2)
        Me.GroupBox2.Controls.Add(Me.txt_err2)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 226)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(471, 202)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "2) Connection"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(140, 122)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(27, 13)
        Me.Label17.TabIndex = 60
        Me.Label17.Text = "sec."
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(167, 92)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(28, 13)
        Me.Label15.TabIndex = 59
        Me.Label15.Text = "Pin6"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(167, 72)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(28, 13)
        Me.Label16.TabIndex = 58
        Me.Label16.Text = "Pin4"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 91)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(28, 13)
        Me.Label14.TabIndex = 57
        Me.Label14.Text = "Pos."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 70)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(30, 13)
        Me.Label13.TabIndex = 56
        Me.Label13.Text = "Neg."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(77, 487)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(354, 13)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "In order to save the application setting, all diagnostic test must be passed."
        '
        'lbl_failed
        '
        Me.lbl_failed.AutoSize = True
        Me.lbl_failed.ForeColor = System.Drawing.Color.Red
        Me.lbl_failed.Location = New System.Drawing.Point(199, 465)
        Me.lbl_failed.Name = "lbl_failed"
        Me.lbl_failed.Size = New System.Drawing.Size(47, 13)
        Me.lbl_failed.TabIndex = 11
        Me.lbl_failed.Text = "Failed: 0"
        '
        'lbl_passed
        '
        Me.lbl_passed.AutoSize = True
        Me.lbl_passed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl_passed.Location = New System.Drawing.Point(252, 465)
        Me.lbl_passed.Name = "lbl_passed"
        Me.lbl_passed.Size = New System.Drawing.Size(54, 13)
        Me.lbl_passed.TabIndex = 12
        Me.lbl_passed.Text = "Passed: 0"
        '
        'btn_closeguide
        '
        Me.btn_closeguide.ForeColor = System.Drawing.Color.Blue
        Me.btn_closeguide.Location = New System.Drawing.Point(385, 12)
        Me.btn_closeguide.Name = "btn_closeguide"
        Me.btn_closeguide.Size = New System.Drawing.Size(95, 23)
        Me.btn_closeguide.TabIndex = 54
        Me.btn_closeguide.Text = "Close guide"
        Me.btn_closeguide.UseVisualStyleBackColor = True
        Me.btn_closeguide.Visible = False
        '
        'pbox_1
        '
        Me.pbox_1.BackgroundImage = My.Resources.Resources.Device_Guide
        Me.pbox_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbox_1.Location = New System.Drawing.Point(-2, 0)
        Me.pbox_1.Name = "pbox_1"
        Me.pbox_1.Size = New System.Drawing.Size(496, 521)
        Me.pbox_1.TabIndex = 13
        Me.pbox_1.TabStop = False
        Me.pbox_1.Visible = False
        '
        'btn_guide2
        '
        Me.btn_guide2.ForeColor = System.Drawing.Color.Blue
        Me.btn_guide2.Location = New System.Drawing.Point(182, 434)
        Me.btn_guide2.Name = "btn_guide2"
        Me.btn_guide2.Size = New System.Drawing.Size(133, 23)
        Me.btn_guide2.TabIndex = 55
        Me.btn_guide2.Text = "Problem still persists?"
        Me.btn_guide2.UseVisualStyleBackColor = True
        '
        'frm_Diagnostic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(493, 518)
        Me.Controls.Add(Me.btn_closeguide)
        Me.Controls.Add(Me.pbox_1)
        Me.Controls.Add(Me.btn_guide2)
        Me.Controls.Add(Me.lbl_passed)
        Me.Controls.Add(Me.lbl_failed)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Diagnostic"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Device and Connection Diagnostic Test"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dg_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.pbox_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btn_guide As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents pb_2 As System.Windows.Forms.ProgressBar
    Friend WithEvents pb_1 As System.Windows.Forms.ProgressBar
    Friend WithEvents rb_4 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_1 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_timecon As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lbl_status2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_sol2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_err2 As System.Windows.Forms.TextBox
    Friend WithEvents tm_test As System.Windows.Forms.Timer
    Friend WithEvents btn_devicemanager As System.Windows.Forms.Button
    Friend WithEvents lbl_status1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_sol1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_err1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_ComCount As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dg_1 As System.Windows.Forms.DataGridView
    Friend WithEvents AvailableCOM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents spObj3 As System.IO.Ports.SerialPort
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lbl_failed As System.Windows.Forms.Label
    Friend WithEvents lbl_passed As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents pbox_1 As System.Windows.Forms.PictureBox
    Friend WithEvents btn_closeguide As System.Windows.Forms.Button
    Friend WithEvents btn_guide2 As System.Windows.Forms.Button
End Class
