' Lays out the form's background picture and overlay labels, and runs several one-second
' countdowns: a coin tally kept in a text file, an automatic shutdown count held in a label, a
' pair of progress bars, an admin login timeout and a lock-screen fade of the form's opacity. The
' counters keep their state partly in label text and partly in shared variables, so those labels
' act as both display and storage. The tray icon and the settings button hand control to other
' forms. Shutdown runs the Windows "shutdown" command with force and a zero delay.
Imports System.IO
Partial Public Class frm_AutoShutdown
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When AppAdvBackground is "NO", AppBackground is a single image path. Otherwise it is a
    ''' folder holding one image per machine, named after the machine name, tried as .jpg and then
    ''' as .gif. A file over 100,000,000 bytes leaves the picture box empty.
    ''' </summary>
    Public Sub App_background()
        Dim g As Graphics
        Dim graphics As Graphics

        Try
            ' Disposing the old image first releases the file lock and memory that Image.FromFile
            ' holds before a new image replaces it.
            If pb_1.Image IsNot Nothing Then pb_1.Image.Dispose()
            If AppAdvBackground = "NO" Then
                If New FileInfo(AppBackground).Length > 100000000 Then
                    pb_1.Image = Nothing
                Else
                    pb_1.Image = Image.FromFile(AppBackground)
                    pb_1.SizeMode = PictureBoxSizeMode.Zoom
                End If
            Else
                Try
                    ' If the .jpg does not exist, FileInfo.Length throws, and the catch tries the
                    ' .gif instead.
                    If New FileInfo(AppBackground + "\" + System.Environment.MachineName + ".jpg").Length > 100000000 Then
                        pb_1.Image = Nothing
                    Else
                        pb_1.Image = Image.FromFile(AppBackground + "\" + System.Environment.MachineName + ".jpg")
                        pb_1.SizeMode = PictureBoxSizeMode.Zoom
                    End If
                Catch ex As Exception
                    ' If the .gif also fails, the outer catch clears the picture and skips the
                    ' font setup.
                    If New FileInfo(AppBackground + "\" + System.Environment.MachineName + ".gif").Length > 100000000 Then
                        pb_1.Image = Nothing
                    Else
                        pb_1.Image = Image.FromFile(AppBackground + "\" + System.Environment.MachineName + ".gif")
                        pb_1.SizeMode = PictureBoxSizeMode.Zoom
                    End If
                End Try
            End If
            Try
                ' If the configured font cannot be built, Impact at the same size is used instead.
                lbl_ShopName.Font = New Font(AppfontSNfname, 48, AppfontSNfStyle)
            Catch ex As Exception
                lbl_ShopName.Font = New Font("Impact", 48, FontStyle.Underline)
            End Try
            graphics = lbl_ShopName.CreateGraphics
            ' The label's height is set to the measured text height so that the PC name label can
            ' be placed right below it.
            lbl_ShopName.Height = graphics.MeasureString(lbl_ShopName.Text, lbl_ShopName.Font).Height
            graphics.Dispose()
            ' This overlaps the shop name by 10 pixels. For example, Top 20 and Height 80 put the
            ' PC name at 90.
            lbl_PcName.Top = lbl_ShopName.Top + (lbl_ShopName.Height - 10)
            Try
                lbl_PcName.Font = New Font(AppfontPNfname, 28, AppfontPNfStyle)
            Catch ex As Exception
                lbl_PcName.Font = New Font("Impact", 28, FontStyle.Bold)
            End Try
            g = lbl_PcName.CreateGraphics
            lbl_PcName.Height = g.MeasureString(lbl_PcName.Text, lbl_PcName.Font).Height
            g.Dispose()
            ' Once pb_1 is their parent, these controls draw inside the picture box over its
            ' image, and their positions become relative to it.
            lbl_banner1.Parent = pb_1
            lbl_ShopName.Parent = pb_1
            lbl_PcName.Parent = pb_1
            lbl_banner2.Parent = pb_1
            lbl_computer.Parent = pb_1
            lbl_ShutdownTimer.Parent = pb_1
            lbl_minsec.Parent = pb_1

            btn_setting.Parent = pb_1
            btn_adminlock.Parent = pb_1
            btn_hide.Parent = pb_1
            txt_lockpass.Parent = pb_1

            btn_exit.Parent = pb_1
        Catch ex As Exception
            ' The same reparenting is repeated here, so the overlays are still placed even when
            ' the image or font setup fails.
            pb_1.Image = Nothing
            lbl_banner1.Parent = pb_1
            lbl_ShopName.Parent = pb_1
            lbl_PcName.Parent = pb_1
            lbl_banner2.Parent = pb_1
            lbl_computer.Parent = pb_1
            lbl_ShutdownTimer.Parent = pb_1
            lbl_minsec.Parent = pb_1

            btn_setting.Parent = pb_1
            btn_adminlock.Parent = pb_1
            btn_hide.Parent = pb_1
            txt_lockpass.Parent = pb_1

            btn_exit.Parent = pb_1
        End Try
    End Sub
    ''' <summary>
    ''' Any error while closing is ignored.
    ''' </summary>
    Private Sub close_all_forms()
        Try
            ' And binds tighter than Or, so this reads as AppNAUEnable = "YES" Or (AppNIAUEnable =
            ' "YES" And AppEnabled = "YES").
            If AppNAUEnable = "YES" Or AppNIAUEnable = "YES" And AppEnabled = "YES" Then
                NAUActivate = True
                MKidletime = 0
                Call My.Forms.frm_NoActiveUser.Close()
            End If
            Call My.Forms.frm_SettingSecutiry.Close()
        Catch ex As Exception

        End Try
    End Sub
    '=========================================================================================================================================
    'Variable for App_CoinCounter
    ''' <summary>
    ''' Counts down once per tick and adds one coin each time the count reaches zero.
    ''' </summary>
    Private Sub CoinCounter_tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoinCounter.Tick
        ' Below the SaveAdd and SaveNew are the calculation to automatic increase number of coin
        Try
            Dim SaveAdd As Integer
            Dim SaveNew As Integer
            ' CoinCounterTimer counts down the ticks. With AppCoinSecRate 60 and a 1000 ms
            ' interval, one coin is added every 60 ticks.
            CoinCounterTimer = (CoinCounterTimer - 1)
            If CoinCounterTimer = 0 Then
                ' The timer stays stopped while the file is handled and is restarted below with
                ' the count reset.
                CoinCounter.Stop()
                Try
                    If AppAdvCoinCounter = "NO" Then
                        If My.Computer.FileSystem.FileExists(AppCoinCounterPath) Then

                        Else
                            ' Creating the file and closing it at once leaves an empty file, which
                            ' ReadAllText can read and WriteAllText can overwrite.
                            System.IO.File.Create(AppCoinCounterPath).Close()
                        End If
                        ' The label holds the running count and the file is only overwritten with
                        ' it. An empty label counts as 0, and "Err" from a failed write takes the
                        ' count back from the file.
                        If lbl_coincount.Text = "Err" Then lbl_coincount.Text = Val(System.IO.File.ReadAllText(AppCoinCounterPath))
                        ' Text that is not numeric makes the conversion throw, and the catch sets
                        ' the label to "Err". A label of "4" writes "5" to the file and shows 5.
                        SaveAdd = IIf(lbl_coincount.Text = "", 0, lbl_coincount.Text)
                        System.IO.File.WriteAllText(AppCoinCounterPath, SaveAdd + 1)
                        lbl_coincount.Text = SaveAdd + 1
                    Else
                        ' In advanced mode, AppCoinCounterPath is a folder, and each machine keeps
                        ' its own file named after it.
                        If My.Computer.FileSystem.FileExists(AppCoinCounterPath + "\" + System.Environment.MachineName + ".txt") Then

                        Else
                            System.IO.File.Create(AppCoinCounterPath + "\" + System.Environment.MachineName + ".txt").Close()
                        End If
                        If lbl_coincount.Text = "Err" Then lbl_coincount.Text = Val(System.IO.File.ReadAllText(AppCoinCounterPath + "\" + System.Environment.MachineName + ".txt"))
                        SaveNew = IIf(lbl_coincount.Text = "", 0, lbl_coincount.Text)
                        System.IO.File.WriteAllText(AppCoinCounterPath + "\" + System.Environment.MachineName + ".txt", SaveNew + 1)
                        lbl_coincount.Text = SaveNew + 1
                    End If

                Catch ex As Exception
                    ' "Err" marks the failure, and on the next coin the count is recovered from
                    ' the file. Val returns 0 for content that is not numeric.
                    lbl_coincount.Text = "Err"
                End Try
                CoinCounterTimer = AppCoinSecRate
                CoinCounter.Interval = 1000
                CoinCounter.Start()
            End If
        Catch ex As Exception
            lbl_coincount.Text = "Err"
        End Try
    End Sub
    '---------------------------------------------------------------------------------------------------------
    'Variable for App_LockScreen Animation
    '=========================================================================================================================================
    Private Sub ShutdownTimer_tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShutdownTimer.Tick
        ' Each tick handles, in order, the shutdown count, the progress bars, the admin login
        ' timeout and the lock-screen animation. Any error in them is swallowed by the outer
        ' catch.
        Try
            If AppAutoShutdown = "YES" Then
                ' The label text is the remaining count. It is parsed, lowered by one and written
                ' back, so "30" becomes "29".
                lbl_ShutdownTimer.Text = CDbl(lbl_ShutdownTimer.Text) - 1
                If CDbl(lbl_ShutdownTimer.Text) = 0 Then
                    ShutdownTimer.Stop()
                    If ComError = True Then
                        ' -s shuts down, -f closes running applications without asking, and -t 00
                        ' sets no delay.
                        System.Diagnostics.Process.Start("shutdown", "-s -f -t 00")
                        Exit Sub
                    Else
                        System.Diagnostics.Process.Start("shutdown", "-s -f -t 00")
                    End If
                End If
            End If
            'This below is progress bar timer
            If AppTimerbarEnable = "YES" And AppAutoShutdown = "YES" Then
                ' Both bars show the same value, which falls by one each tick. It is kept inside
                ' the bars' range before it is shown, as a ProgressBar throws outside it.
                If progval > pbr_1.Maximum Then
                    progval = pbr_1.Maximum
                End If
                If progval < pbr_1.Minimum Then
                    progval = pbr_1.Minimum
                End If

                pbr_1.Value = progval

                If progval > pbr_2.Maximum Then
                    progval = pbr_2.Maximum
                End If

                pbr_2.Value = progval
                ' The value is lowered after it is shown, so the bars show each value for one
                ' tick.
                progval = progval - 1
            End If
            'This below is for the admin login
            If AdminLogin = True Then
                ' AdminLoginTimer counts down a login session. At 0 the session ends, the timer is
                ' reset to 15, the password box is hidden and the normal banner returns.
                AdminLoginTimer = (AdminLoginTimer - 1)
                lbl_banner2.Text = "Admin Login timeout in: " & AdminLoginTimer.ToString()
                If AdminLoginTimer = 0 Then
                    AdminLogin = False
                    AdminLoginTimer = 15
                    txt_lockpass.Visible = False
                    lbl_banner2.Text = AppBannerMsg2
                End If
            End If
            'Below is for the Lockscreen animation
            Try
                ' The animation stops once the shutdown label reads "0".
                If lbl_ShutdownTimer.Text = "0" Then

                Else
                    If AppLSAnimation = "1" And AppShowLockScreen = "YES" Then
                        ' Mode 1 pulses: opacity falls by 0.1 per tick to 0, then rises back to 1.
                        ' LSAnimation records which way it is moving.
                        If Opacity <= 1 And LSAnimation = False Then
                            Opacity = Opacity - 0.1
                            If Opacity = 0 Then
                                LSAnimation = True
                            End If
                        End If
                        If Opacity >= 0 And LSAnimation = True Then
                            Opacity = Opacity + 0.1
                            If Opacity = 1 Then
                                LSAnimation = False
                            End If
                        End If
                    ElseIf AppLSAnimation = "2" And AppShowLockScreen = "YES" Then
                        If Opacity <= 1 Then
                            ' Mode 2 fades the form out by LSOpacity per tick, and mode 3 fades it
                            ' in. Form.Opacity keeps the value within 0 to 1.
                            Opacity = Opacity - LSOpacity
                        End If
                    ElseIf AppLSAnimation = "3" And AppShowLockScreen = "YES" Then
                        If Opacity >= 0 Then
                            Opacity = Opacity + LSOpacity
                        End If
                    End If
                End If
            Catch ex As Exception
                ' Setting the mode to "0" matches none of the branches, so the animation stops
                ' after an error.
                AppLSAnimation = "0"
            End Try
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs a separate countdown in the same label and shuts down at 0 only when AppNoti1Shutdown
    ''' is "YES". If the label cannot be parsed, the catch triggers the same shutdown under the same
    ''' setting.
    ''' </summary>
    Private Sub Noti1ShutdownTimer_tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Noti1ShutdownTimer.Tick
        Try
            lbl_ShutdownTimer.Text = CDbl(lbl_ShutdownTimer.Text) - 1
            If CDbl(lbl_ShutdownTimer.Text) = 0 Then
                Noti1ShutdownTimer.Stop()
                If AppNoti1Shutdown = "YES" Then
                    System.Diagnostics.Process.Start("shutdown", "-s -f -t 00")
                End If
            End If
        Catch ex As Exception
            If AppNoti1Shutdown = "YES" Then
                System.Diagnostics.Process.Start("shutdown", "-s -f -t 00")
            End If
        End Try
    End Sub
    '====================================================================
#Region "Notiification System"

    ''' <summary>
    ''' Hides this form and the tray icon, then brings the settings-security form forward with its
    ''' login countdown started at 1000 ms per tick. Its label starts from that form's LCountDown.
    ''' Any failure restarts the whole application.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As System.Object, _
            ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        Try
            Call Me.Hide()
            NotifyIcon1.Visible = False

            Call My.Forms.frm_SettingSecutiry.Show()
            Call My.Forms.frm_SettingSecutiry.BringToFront() ' for making the form come to the front of other form
            Call My.Forms.frm_SettingSecutiry.Activate()
            Call My.Forms.frm_SettingSecutiry.Focus()
            My.Forms.frm_SettingSecutiry.t_login.Interval = 1000
            My.Forms.frm_SettingSecutiry.lbl_loginexit.Text = My.Forms.frm_SettingSecutiry.LCountDown
            Call My.Forms.frm_SettingSecutiry.t_login.Start()
            Call My.Forms.frm_SettingSecutiry.txt_password.Focus()
        Catch ex As Exception
            Call Application.Restart()
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' The condition groups the same way as in close_all_forms. LoopTimer is stopped and this form
    ''' is disabled, so input goes only to the settings form, which Show opens modelessly.
    ''' </summary>
    Private Sub btn_setting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_setting.Click
        If AppNAUEnable = "YES" Or AppNIAUEnable = "YES" And AppEnabled = "YES" Then
            NAUActivate = True
            MKidletime = 0
        End If
        LoopTimer.Stop()
        Me.Enabled = False
        Call My.Forms.frm_Setting.Show()
    End Sub

End Class
