Imports System.Runtime.InteropServices

''' <summary>
''' The loop: the cut-off device, the notification schedule, the coin counter and the idle checks.
''' </summary>
<Collection("Program")>
Public Class MonitorTests

    Private Function StartOnCom1(ByVal ParamArray settings() As String) As frm_AutoShutdown
        ' Each test here starts with a device on COM1, the lock screen and auto shutdown on, and a
        ' 20-tick countdown. A test's own settings are added after these.
        Return Start(New String() {"Delbane=YES", "NoitcetedEcived=COM1", "AppShowLockScreen=YES", "AppAutoShutdown=YES", "AppShutDownTime=20"}.Concat(settings).ToArray())
    End Function

    <Fact>
    Public Sub TimeOver_LocksTheScreenAndShutsDownWhenTheCountdownEnds()
        Dim main As frm_AutoShutdown = StartOnCom1()
        ' Before any relay reading is given, the first tick neither locks nor starts the
        ' countdown, and the loop keeps running.
        Tick(main.LoopTimer)
        Assert.False(main.ShutdownTimer.Enabled)
        Assert.True(main.LoopTimer.Enabled)

        ' Once the relay reads "0", the next tick locks: the window is shown on top, the settings
        ' and admin-lock buttons are hidden, and the countdown starts.
        Relay("0")
        Tick(main.LoopTimer)
        Assert.True(main.Visible)
        Assert.True(main.TopMost)
        Assert.False(main.btn_setting.Visible)
        Assert.False(main.btn_adminlock.Visible)
        Assert.True(main.ShutdownTimer.Enabled)
        Dim before As String = ShutdownLog()
        ' From 20, nineteen ticks leave "1" on the label and the shutdown log unchanged. The
        ' twentieth adds the line "-s -f -t 00", a forced shutdown with no delay.
        Tick(main.ShutdownTimer, 19)
        Assert.Equal("1", main.lbl_ShutdownTimer.Text)
        Assert.Equal(before, ShutdownLog())
        Tick(main.ShutdownTimer)
        Assert.Equal(before & "-s -f -t 00" & vbLf, ShutdownLogAfter(before))
    End Sub

    <Fact>
    Public Sub CoinsAdded_UnlockAndStartTheCoinCounter()
        ' A fresh random folder keeps the coin file apart from other runs and lets the test move
        ' the folder away below.
        Dim folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        Dim coins As String = IO.Path.Combine(folder, "coins.txt")
        Dim main As frm_AutoShutdown = StartOnCom1("AppCoinCounterEnable=YES", "AppCoinMinRate=1", "AppCoinCounterPath=" & coins)
        Relay("0")
        Tick(main.LoopTimer)
        ' The countdown running while locked does not start CoinCounter.
        Tick(main.ShutdownTimer, 5)
        Assert.False(main.CoinCounter.Enabled)

        ' Relay "1" unlocks on the next tick. It stops the countdown, resets its label to the full
        ' 20 and starts CoinCounter.
        Relay("1")
        Tick(main.LoopTimer)
        Assert.False(main.Visible)
        Assert.False(main.ShutdownTimer.Enabled)
        Assert.Equal("20", main.lbl_ShutdownTimer.Text)
        Assert.True(main.CoinCounter.Enabled)
        ' With AppCoinMinRate=1, sixty CoinCounter ticks write a count of 1 to the file.
        Tick(main.CoinCounter, 60)
        Assert.Equal("1", IO.File.ReadAllText(coins))
        ' A coin whose write fails, its folder gone for a while, shows Err; the next counts on from the file.
        IO.Directory.Move(folder, folder & ".away")
        Tick(main.CoinCounter, 60)
        Assert.Equal("Err", main.lbl_coincount.Text)
        IO.Directory.Move(folder & ".away", folder)
        Tick(main.CoinCounter, 60)
        Assert.Equal("2", IO.File.ReadAllText(coins))

        ' When the relay goes back to "0", the next loop tick stops the coin counter.
        Relay("0")
        Tick(main.LoopTimer)
        Assert.False(main.CoinCounter.Enabled)
    End Sub

    <Fact>
    Public Sub FailingDeviceQuery_ShowsTheErrorAndStopsTheLoop()
        ' WMI is missing under Mono, so the mouse query fails as a broken port would.
        Dim main As frm_AutoShutdown = Start("Delbane=YES", "NoitcetedEcived=MOUSE")
        Tick(main.LoopTimer)
        Assert.Equal("CHECK AND FIX THE APPLICATION ERROR BELOW!", main.lbl_banner2.Text)
        Assert.NotEqual("COMPUTER WILL TURN OFF IN", main.lbl_computer.Text)
        Assert.False(main.LoopTimer.Enabled)
        Assert.True(main.Visible)
    End Sub

    <Fact>
    Public Sub Schedule_LocksWithItsMessageAndCountsDownUntilTheWindowEnds()
        Dim main As frm_AutoShutdown = StartOnCom1("AppNoti1Enable=YES", "AppNoti1lockedscr=YES", "AppNoti1Msgbox=NO", "AppNoti1Shutdown=YES", "AppNoti1ShutdownTime=15",
                                                   "AppNoti1Sched2=" & Now.ToString("ddd", Globalization.CultureInfo.InvariantCulture),
                                                   "AppNoti1FromTime2=" & Now.AddMinutes(-10).ToString("HH:mm:ss"), "AppNoti1ToTime2=" & Now.AddMinutes(10).ToString("HH:mm:ss"),
                                                   "AppNoti1Message2=Closed for the night")
        ' The schedule is matched on today's day name. When ten minutes either side of now fall on
        ' different days, the test ends here instead of checking a window that crosses midnight.
        If Now.AddMinutes(-10).Day <> Now.AddMinutes(10).Day Then Return
        Tick(main.LoopTimer)
        Assert.True(main.TopMost)
        Assert.Equal("Closed for the night", main.lbl_banner2.Text)
        ' The schedule uses its own Noti1ShutdownTimer, started from AppNoti1ShutdownTime=15,
        ' instead of ShutdownTimer. One tick shows 14.
        Assert.False(main.ShutdownTimer.Enabled)
        Assert.True(main.Noti1ShutdownTimer.Enabled)
        Tick(main.Noti1ShutdownTimer)
        Assert.Equal("14", main.lbl_ShutdownTimer.Text)

        ' Setting the end time five minutes in the past closes the window. The next tick then
        ' unlocks, stops that timer and restores the coin banner.
        main.AppNoti1ToTime2 = Now.AddMinutes(-5).ToString("HH:mm:ss")
        Tick(main.LoopTimer)
        Assert.False(main.Visible)
        Assert.False(main.Noti1ShutdownTimer.Enabled)
        Assert.Equal("< INSERT COIN TO CONTINUE >", main.lbl_banner2.Text)
    End Sub

    <Fact>
    Public Sub Schedule_PassingMidnightShowsItsMessageOncePerWindow()
        ' From an hour ago to two hours ago: the window runs through midnight and holds now.
        Dim main As frm_AutoShutdown = StartOnCom1("AppNoti1Enable=YES", "AppNoti1Sched1=" & Now.ToString("ddd", Globalization.CultureInfo.InvariantCulture),
                                                   "AppNoti1FromTime=" & Now.AddHours(-1).ToString("HH:mm:ss"), "AppNoti1ToTime=" & Now.AddHours(-2).ToString("HH:mm:ss"),
                                                   "AppNoti1Message=Shop closes soon")
        ' The first tick inside the window gives the message, and a second tick in the same window
        ' gives none. TopMost stays off throughout.
        Assert.Equal("Shop closes soon", Answer(Sub() Tick(main.LoopTimer)))
        Assert.Null(Answer(Sub() Tick(main.LoopTimer)))
        Assert.False(main.TopMost)

        ' One tick with tomorrow's day name leaves the window. After switching back to today, the
        ' next tick shows the message again.
        main.AppNoti1Sched1 = Now.AddDays(1).ToString("ddd", Globalization.CultureInfo.InvariantCulture)
        Tick(main.LoopTimer)
        main.AppNoti1Sched1 = Now.ToString("ddd", Globalization.CultureInfo.InvariantCulture)
        Assert.Equal("Shop closes soon", Answer(Sub() Tick(main.LoopTimer)))
    End Sub

    <Fact>
    Public Sub NoInput_AsksForTheActiveUserWithACountdown()
        ' With AppNAUShutDownTime=0, the first loop tick already raises the no-active-user prompt,
        ' whose countdown starts at 15, and sets NAUActivate. Cancel hides the prompt and clears
        ' the flag.
        Dim main As frm_AutoShutdown = StartOnCom1("elbanEUAN=YES", "AppNAUShutDownTime=0")
        Tick(main.LoopTimer)
        Dim ask As frm_NoActiveUser = My.Forms.frm_NoActiveUser
        Assert.True(ask.Visible)
        Assert.Equal("It appears that there is no active user.", ask.lbl_message.Text)
        Assert.Equal("15", ask.lbl_shutdowntime.Text)
        Assert.True(ask.ShutdownTime.Enabled)
        Assert.True(main.NAUActivate)

        ask.Btn_Cancel.PerformClick()
        Assert.False(ask.Visible)
        Assert.False(main.NAUActivate)
    End Sub

    <Fact>
    Public Sub InputWithoutAPause_CountsAsUnusualActivity()
        Dim main As frm_AutoShutdown = StartOnCom1("elbanEUAIN=YES", "AppNIAUShutDownTime=2")
        ' Each of the two ticks follows a real mouse move made with xdotool. With
        ' AppNIAUShutDownTime=2, two such ticks in a row bring up the prompt with the
        ' unusual-activity message.
        For i As Integer = 1 To 2
            Process.Start("xdotool", "mousemove_relative 1 1").WaitForExit()
            Tick(main.LoopTimer)
        Next
        Dim ask As frm_NoActiveUser = My.Forms.frm_NoActiveUser
        Assert.True(ask.Visible)
        Assert.Equal("It appears that there is unusual kboard and mouse Activity.", ask.lbl_message.Text)
    End Sub

    <Fact>
    Public Sub APause_RestartsTheUnusualActivityCount()
        Dim main As frm_AutoShutdown = StartOnCom1("elbanEUAIN=YES", "AppNIAUShutDownTime=2")
        Process.Start("xdotool", "mousemove_relative 1 1").WaitForExit()
        Tick(main.LoopTimer)
        ' The 1.2 second pause with no input before the second tick restarts the count. The move
        ' before the third tick then counts only once, and the prompt stays off.
        Threading.Thread.Sleep(1200)
        Tick(main.LoopTimer)
        Process.Start("xdotool", "mousemove_relative 1 1").WaitForExit()
        Tick(main.LoopTimer)
        Assert.False(main.NAUActivate)
    End Sub

End Class
