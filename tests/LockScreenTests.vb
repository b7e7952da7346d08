Imports System.Runtime.InteropServices

''' <summary>
''' The admin login on the lock screen, the main window's buttons and the name and bar colours.
''' </summary>
<Collection("Program")>
Public Class LockScreenTests

    ''' <summary>
    ''' Hands the keyboard hook a key released, as Windows does.
    ''' </summary>
    Private Sub KeyUpInHook(ByVal key As Keys)
        ' The key code goes at offset 0 of the block. The block is freed as soon as the private
        ' HookCallback returns, so the hook has to read the key during the call and must not keep
        ' the pointer.
        Dim info As IntPtr = Marshal.AllocHGlobal(24)
        Marshal.WriteInt32(info, key)
        CallPrivate(GetType(frm_AutoShutdown), "HookCallback", 0, New IntPtr(&H101), info)
        Marshal.FreeHGlobal(info)
    End Sub

    ''' <summary>
    ''' A test's own settings are appended after the four defaults. The device relay is set to "0"
    ''' and one LoopTimer tick runs, so the window comes back already locked.
    ''' </summary>
    Private Function Locked(ByVal ParamArray settings() As String) As frm_AutoShutdown
        Dim main As frm_AutoShutdown = Start(New String() {"Delbane=YES", "NoitcetedEcived=COM1", "AppShowLockScreen=YES", "AppAutoShutdown=YES"}.Concat(settings).ToArray())
        Relay("0")
        Tick(main.LoopTimer)
        Return main
    End Function

    <Fact>
    Public Sub HomeOnTheLockScreen_OpensTheAdminLoginAndThePasswordUnlocks()
        Dim main As frm_AutoShutdown = Locked()
        ' Escape leaves the password box hidden. Only Home, released through the hook, opens the
        ' admin login.
        KeyUpInHook(Keys.Escape)
        Assert.False(main.txt_lockpass.Visible)
        KeyUpInHook(Keys.Home)
        Assert.True(main.txt_lockpass.Visible)

        ' The right password drops TopMost, stops both timers and sets CamefromAdminLogin.
        ' Settings opened after this come up with btn_save disabled.
        TypeKey(main.txt_lockpass, "admin", Keys.Enter)
        Assert.False(main.TopMost)
        Assert.True(main.btn_setting.Visible)
        Assert.False(main.ShutdownTimer.Enabled)
        Assert.False(main.LoopTimer.Enabled)
        Assert.True(main.CamefromAdminLogin)

        main.btn_setting.PerformClick()
        Assert.False(My.Forms.frm_Setting.btn_save.Enabled)
    End Sub

    <Fact>
    Public Sub WrongPassword_ClearsTheBoxAndEachKeyRestartsTheTimeout()
        Dim main As frm_AutoShutdown = Locked()
        KeyUpInHook(Keys.Home)
        ' Three ticks take the login timeout from 15 to 12.
        Tick(main.ShutdownTimer, 3)
        Assert.Equal("Admin Login timeout in: 12", main.lbl_banner2.Text)
        ' A wrong password empties the box but keeps the lock and its timer. The next tick shows
        ' 14, so the Enter press restarted the timeout at 15 before that tick took one off.
        TypeKey(main.txt_lockpass, "guess", Keys.Enter)
        Assert.Equal("", main.txt_lockpass.Text)
        Assert.True(main.TopMost)
        Assert.True(main.ShutdownTimer.Enabled)
        Tick(main.ShutdownTimer)
        Assert.Equal("Admin Login timeout in: 14", main.lbl_banner2.Text)
    End Sub

    <Fact>
    Public Sub ShutdownTimeZero_TheTimerBarsStopAtZeroAndTheLoginTimeoutStillCounts()
        ' With AppShutDownTime=0, pbr_1 stays at 0 rather than going lower. The login timeout
        ' still counts from 15 to 12 over three ticks.
        Dim main As frm_AutoShutdown = Locked("AppShutDownTime=0")
        KeyUpInHook(Keys.Home)
        Tick(main.ShutdownTimer, 3)
        Assert.Equal("Admin Login timeout in: 12", main.lbl_banner2.Text)
        Assert.Equal(0, main.pbr_1.Value)
    End Sub

    <Fact>
    Public Sub Hide_SendsTheWindowToTheTray()
        Dim main As frm_AutoShutdown = Start()
        ' The tray icon is hidden first, so the last assertion can only pass if btn_hide shows it.
        main.NotifyIcon1.Visible = False
        main.btn_hide.PerformClick()
        Assert.False(main.Visible)
        Assert.True(main.NotifyIcon1.Visible)
    End Sub

    <Fact>
    Public Sub AdminLock_LocksWithoutACountdownUntilThePassword()
        Dim main As frm_AutoShutdown = Start("AppAutoShutdown=YES")
        ' The admin lock raises the window without starting ShutdownTimer or showing its
        ' countdown. The Home key and password lift it and bring btn_adminlock back.
        main.btn_adminlock.PerformClick()
        Assert.True(main.TopMost)
        Assert.False(main.ShutdownTimer.Enabled)
        Assert.False(main.lbl_ShutdownTimer.Visible)
        KeyUpInHook(Keys.Home)
        TypeKey(main.txt_lockpass, "admin", Keys.Enter)
        Assert.False(main.TopMost)
        Assert.True(main.btn_adminlock.Visible)
    End Sub

    <Fact>
    Public Sub BannerTimer_StepsTheShopNameColourUnlessThePreviewTurnsItOff()
        Dim main As frm_AutoShutdown = Start("AppShopNameRGB=YES", "NoitcetedEcived=COM1")
        Tick(main.BannerTimer)
        Dim first As Color = main.lbl_ShopName.ForeColor
        Tick(main.BannerTimer)
        Assert.NotEqual(first, main.lbl_ShopName.ForeColor)

        ' Unchecking the RGB option and previewing applies it to the main window straight away, so
        ' a further BannerTimer tick leaves the colour as the preview set it.
        main.btn_setting.PerformClick()
        Dim settings As frm_Setting = My.Forms.frm_Setting
        settings.cb_ShowLockscreen.Checked = True
        settings.cb_AppShopNameRGB.Checked = False
        settings.btn_LSPreview.PerformClick()
        Dim previewed As Color = main.lbl_ShopName.ForeColor
        Tick(main.BannerTimer)
        Assert.Equal(previewed, main.lbl_ShopName.ForeColor)
    End Sub

End Class
