Imports Microsoft.Win32

''' <summary>
''' The tray login, the settings window and what opens from it.
''' </summary>
<Collection("Program")>
Public Class SettingsTests

    ''' <summary>
    ''' Returns the default My.Forms instance after btn_setting is clicked. The tests rely on that
    ''' click having opened this same instance.
    ''' </summary>
    Private Function OpenSettings(ByVal main As frm_AutoShutdown) As frm_Setting
        main.btn_setting.PerformClick()
        Return My.Forms.frm_Setting
    End Function

    <Fact>
    Public Sub TrayLogin_OpensTheMainWindowOnlyWithThePassword()
        Dim main As frm_AutoShutdown = Start()
        main.Hide()
        ' The private double-click handler is called directly with a left double click. The login
        ' appears and the tray icon stays hidden while it is up.
        CallPrivate(main, "NotifyIcon1_MouseDoubleClick", main.NotifyIcon1, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        Dim login As frm_SettingSecutiry = My.Forms.frm_SettingSecutiry
        Assert.True(login.Visible)
        Assert.False(main.NotifyIcon1.Visible)

        ' A wrong password answers "Incorrect password" and leaves the main window hidden. The
        ' right one shows the main window with its settings button and disposes the login.
        login.txt_password.Text = "nimda"
        Assert.Equal("Incorrect password", Answer(Sub() login.btn_ok.PerformClick()))
        Assert.False(main.Visible)
        login.txt_password.Text = "admin"
        login.btn_ok.PerformClick()
        Assert.True(main.Visible)
        Assert.True(main.btn_setting.Visible)
        Assert.True(login.IsDisposed)
    End Sub

    <Fact>
    Public Sub TrayLogin_ClosesAfterFifteenSecondsWithoutLogin()
        Dim main As frm_AutoShutdown = Start()
        CallPrivate(main, "NotifyIcon1_MouseDoubleClick", main.NotifyIcon1, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        Dim login As frm_SettingSecutiry = My.Forms.frm_SettingSecutiry
        ' Fourteen ticks keep the login open. The fifteenth disposes it and brings the tray icon
        ' back.
        Tick(login.t_login, 14)
        Assert.True(login.Visible)
        Tick(login.t_login)
        Assert.True(login.IsDisposed)
        Assert.True(main.NotifyIcon1.Visible)
    End Sub

    <Fact>
    Public Sub Save_WritesEverySettingAndARestartShowsThem()
        Dim main As frm_AutoShutdown = Start("NoitcetedEcived=COM1")
        Dim settings As frm_Setting = OpenSettings(main)
        ' A first start shows the defaults: the shop name COMPUTER SHOP NAME and a shutdown time
        ' of 60.
        Assert.Equal("COMPUTER SHOP NAME", settings.txt_AppShopName.Text)
        Assert.Equal(60D, settings.n_shutdowntime.Value)
        settings.txt_AppShopName.Text = "CORNER NET"
        settings.txt_AppBannerMsg2.Text = "DROP A COIN"
        settings.n_shutdowntime.Value = 45
        settings.cb_noti1_enable.Checked = True
        ' btn_add opens the scheduler with a default message. btn_insert, with Monday and Friday
        ' ticked, then adds one row running from 22:00:00 to 07:00:00.
        settings.btn_add.PerformClick()
        Assert.True(settings.gb_scheduler.Visible)
        Assert.Equal("Sorry, We are already closed !", settings.txt_message.Text)
        settings.cb_mon.Checked = True
        settings.cb_fri.Checked = True
        settings.btn_insert.PerformClick()
        Assert.Equal("22:00:00", settings.dg_1.Rows(0).Cells(1).Value)
        Assert.Equal("07:00:00", settings.dg_1.Rows(0).Cells(2).Value)
        ' Save only goes through when both password boxes match and are not empty, as
        ' Save_RefusesAnEmptyOrUnrepeatedPassword checks.
        settings.txt_adminpassword.Text = "secret"
        settings.txt_adminrepassword.Text = "secret"
        settings.cb_enable.Text = "YES"
        ' Saving closes the window, applies the name and banner to the main window at once and
        ' writes the registry. The ticked days are stored as short names joined together, so Mon
        ' and Fri give "MonFri", and the unused second schedule is stored as an empty string.
        settings.btn_save.PerformClick()
        Assert.True(settings.IsDisposed)
        Assert.Equal("CORNER NET", main.lbl_ShopName.Text)
        Assert.Equal("DROP A COIN", main.lbl_banner2.Text)
        Assert.Equal("YES", Registry.GetValue(Personalization, "Delbane", Nothing))
        Assert.Equal("MonFri", Registry.GetValue(Dravinor, "AppNoti1Sched1", Nothing))
        Assert.Equal("", Registry.GetValue(Dravinor, "AppNoti1Sched2", Nothing))

        ' Restart reads everything back, so the reopened settings must show the saved values, the
        ' single schedule row with its message, and the new password.
        main = Restart()
        settings = OpenSettings(main)
        Assert.Equal("CORNER NET", settings.txt_AppShopName.Text)
        Assert.Equal(45D, settings.n_shutdowntime.Value)
        Assert.Equal("YES", settings.cb_enable.Text)
        Assert.True(settings.cb_noti1_enable.Checked)
        Assert.Equal(1, settings.dg_1.Rows.Count)
        Assert.Equal("07:00:00", settings.dg_1.Rows(0).Cells(2).Value)
        Assert.Equal("Sorry, We are already closed !", settings.dg_1.Rows(0).Cells(3).Value)
        Assert.Equal("secret", main.AppAdminPassword)
    End Sub

    <Fact>
    Public Sub Save_RefusesAnEmptyOrUnrepeatedPassword()
        Dim main As frm_AutoShutdown = Start()
        Dim settings As frm_Setting = OpenSettings(main)
        settings.txt_AppShopName.Text = "NOT SAVED"
        settings.txt_adminpassword.Text = "secret"
        settings.txt_adminrepassword.Text = "secrets"
        ' The mismatched pair, then the empty pair, each give a message and keep the window open.
        ' Nothing is written, so the registry keeps the default name and the password stays admin.
        Assert.NotNull(Answer(Sub() settings.btn_save.PerformClick()))
        settings.txt_adminpassword.Text = ""
        settings.txt_adminrepassword.Text = ""
        Assert.NotNull(Answer(Sub() settings.btn_save.PerformClick()))
        Assert.False(settings.IsDisposed)
        Assert.Equal("COMPUTER SHOP NAME", Registry.GetValue(Dravinor, "AppShopName", Nothing))
        Assert.Equal("admin", main.AppAdminPassword)
    End Sub

    <Fact>
    Public Sub Save_AppliesTheSecurityOptionsAndTheRunTimerKeepsThem()
        Dim main As frm_AutoShutdown = Start("NoitcetedEcived=COM1", "Secivres=YES")
        Dim settings As frm_Setting = OpenSettings(main)
        settings.cb_enable.Text = "YES"
        settings.cb_runonstartup.Checked = True
        settings.cb_disabletaskmanager.Checked = True
        settings.cb_disablepoweroption.Checked = True
        settings.btn_save.PerformClick()
        ' Saving with these options ticked writes DisableTaskMgr 1, NoLogoff 0 and NoClose 1 under
        ' the policy keys. It also stores the executable path under the Run key as
        ' AutoShutdownApp.
        Assert.Equal(1, Registry.GetValue(frm_AutoShutdown.PoliciesKey & "System", "DisableTaskMgr", Nothing))
        Assert.Equal(0, Registry.GetValue(frm_AutoShutdown.PoliciesKey & "Explorer", "NoLogoff", Nothing))
        Assert.Equal(1, Registry.GetValue(frm_AutoShutdown.PoliciesKey & "Explorer", "NoClose", Nothing))
        Assert.Equal(Application.ExecutablePath, Registry.GetValue(RunKey, "AutoShutdownApp", Nothing))

        ' The Run value is deleted and a copy of sleep named taskmgr runs for 30 seconds. This
        ' lets one RunTimer tick be seen to end that process within two seconds and write the Run
        ' value again.
        Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True).DeleteValue("AutoShutdownApp")
        Dim taskmgr As String = IO.Path.Combine(IO.Path.GetTempPath(), "taskmgr")
        IO.File.Copy("/bin/sleep", taskmgr, True)
        Dim running As Process = Process.Start(taskmgr, "30")
        Tick(main.RunTimer)
        Assert.True(running.WaitForExit(2000))
        Assert.Equal(Application.ExecutablePath, Registry.GetValue(RunKey, "AutoShutdownApp", Nothing))
        ' The task manager option is still checked when the settings are opened again after the
        ' RunTimer tick.
        Assert.True(OpenSettings(main).cb_disabletaskmanager.Checked)
    End Sub

    <Fact>
    Public Sub Preview_ShowsTheUnsavedLockScreenUntilExit()
        Dim main As frm_AutoShutdown = Start("NoitcetedEcived=COM1")
        Dim settings As frm_Setting = OpenSettings(main)
        ' Preview shows the unsaved shop name on the main window along with an exit button. Exit
        ' restores the saved name and hides the button.
        settings.cb_ShowLockscreen.Checked = True
        settings.txt_AppShopName.Text = "PREVIEWED"
        settings.btn_LSPreview.PerformClick()
        Assert.Equal("PREVIEWED", main.lbl_ShopName.Text)
        Assert.True(main.btn_exit.Visible)
        main.btn_exit.PerformClick()
        Assert.Equal("COMPUTER SHOP NAME", main.lbl_ShopName.Text)
        Assert.False(main.btn_exit.Visible)
    End Sub

    <Fact>
    Public Sub Diagnostic_DisablesTheSettingsUntilItCloses()
        Dim settings As frm_Setting = OpenSettings(Start("NoitcetedEcived=COM1"))
        ' The diagnostic window disables the settings while it is open and enables them again when
        ' it closes.
        settings.btn_diagnosctic.PerformClick()
        Assert.False(settings.Enabled)
        Assert.True(My.Forms.frm_Diagnostic.Visible)
        My.Forms.frm_Diagnostic.Close()
        Assert.True(settings.Enabled)
    End Sub

    <Fact>
    Public Sub About_ShowsTheVersionAndGivesTheSettingsBack()
        Dim main As frm_AutoShutdown = Start()
        Dim settings As frm_Setting = OpenSettings(main)
        ' About also disables the settings. Its OK button closes frm_about, whose FormClosed
        ' handler enables frm_Setting again and gives it focus.
        settings.btn_about.PerformClick()
        Assert.False(settings.Enabled)
        Assert.Equal("Ver:" & main.AppVersion, My.Forms.frm_about.lbl_version.Text)
        My.Forms.frm_about.btn_ok.PerformClick()
        Assert.True(settings.Enabled)
    End Sub

    <Fact>
    Public Sub CloseProgram_EndsItOnlyWithThePassword()
        Dim main As frm_AutoShutdown = Start()
        Dim settings As frm_Setting = OpenSettings(main)
        ' Closing the program asks for the password. A wrong one answers "Incorrect password" and
        ' keeps the main window; the right one hides the window and removes the tray icon.
        settings.btn_closedApp.PerformClick()
        Dim closing As frm_ClosedSecurity = My.Forms.frm_ClosedSecurity
        closing.txt_password.Text = "guess"
        Assert.Equal("Incorrect password", Answer(Sub() closing.btn_ok.PerformClick()))
        Assert.True(main.Visible)
        closing.txt_password.Text = "admin"
        closing.btn_ok.PerformClick()
        Assert.False(main.Visible)
        Assert.False(main.NotifyIcon1.Visible)
    End Sub

End Class
