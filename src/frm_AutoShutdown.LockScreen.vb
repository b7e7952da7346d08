' Builds the full-screen lock screen that covers the desktop on a disconnect, plus a preview of it
' that the settings form drives. Device_Disconnected reads the saved App* settings. It calls
' BlockInput and SetHook, styles the labels, then starts ShutdownTimer and BannerTimer.
' Lockscreen_Preview takes its values straight from frm_Setting's controls and runs a fixed
' 60-second countdown on ShutdownTimerPrev, whose tick handler steps the bars and animates
' opacity. btn_exit_Click ends the preview and rebuilds the form from the saved settings, so
' preview and exit must be called as a pair that shares LSPreview, progval, pb_1 and the label
' state.
Imports System.IO
Imports System.Management
Imports Microsoft.VisualBasic.ApplicationServices

Partial Public Class frm_AutoShutdown
    Inherits System.Windows.Forms.Form

#Region "Declaration"

    ''' <summary>
    ''' Reacts to a lost connection by locking the machine. Any exception sets CatchErrorMessage and
    ''' ComError, then hands over to Error_Com1, so a partly built lock screen is possible when a
    ''' step fails.
    ''' </summary>
    Private Sub Device_Disconnected()

        Try

            ' The banner timer is stopped while labels and layout change and is restarted at the
            ' end with a 100 ms interval.
            BannerTimer.Stop()
            BlockInput(True)
            close_all_forms()

            ' The form is hidden and taken out of TopMost first; it is only shown again, maximized
            ' and TopMost, when AppShowLockScreen is "YES".
            Me.Hide()
            Me.TopMost = False

            NotifyIcon1.Visible = True

            connected = False
            ' The hook handle returned by SetHook is kept in _hookID, and connected is cleared
            ' before the screen is shown.
            _hookID = SetHook(_proc)

            If AppMuteAudio = "YES" Then
                ' Each WM_APPCOMMAND message steps the volume by one notch, so the down/up pair
                ' leaves the level where it was; APPCOMMAND_VOLUME_MUTE toggles the mute state
                ' rather than forcing it on.
                SendMessageW(Me.Handle, WM_APPCOMMAND, Me.Handle, CType(APPCOMMAND_VOLUME_DOWN, IntPtr))
                SendMessageW(Me.Handle, WM_APPCOMMAND, Me.Handle, CType(APPCOMMAND_VOLUME_UP, IntPtr))

                SendMessageW(Me.Handle, WM_APPCOMMAND, Me.Handle, CType(APPCOMMAND_VOLUME_MUTE, IntPtr))
            End If


            ' With auto shutdown off, only the countdown labels are hidden; ShutdownTimer is still
            ' started below.
            If AppAutoShutdown = "NO" Then

                lbl_computer.Visible = False
                lbl_ShutdownTimer.Visible = False
                lbl_minsec.Visible = False

            End If

            If AppShowLockScreen = "YES" Then

                ' Ends any open admin session: the login countdown goes back to 15, the password
                ' box is hidden, and the second banner gets its saved text back.
                If AdminLogin = True Then
                    AdminLogin = False
                    AdminLoginTimer = 15
                    txt_lockpass.Visible = False
                    lbl_banner2.Text = AppBannerMsg2
                End If

                ' The coin counter labels appear only when both AppCoinCounterEnable and
                ' AppCoinCounterShow are "YES"; every other combination hides them.
                If AppCoinCounterEnable = "YES" Then

                    If AppCoinCounterShow = "YES" Then

                        lbl_coincount.Visible = True
                        lbl_coincounttxt.Visible = True

                    Else

                        lbl_coincount.Visible = False
                        lbl_coincounttxt.Visible = False

                    End If

                Else

                    lbl_coincount.Visible = False
                    lbl_coincounttxt.Visible = False

                End If

                lbl_text.Visible = False
                lbl_AppEnable.Visible = False
                lbl_appversion.Visible = False
                btn_setting.Visible = False
                btn_hide.Visible = False

                Try
                    ' CSng on the saved size throws on a non-numeric value, as does an invalid
                    ' font; either failure falls back to Impact 48 underlined.
                    lbl_ShopName.Font = New Font(AppfontSNfname, CSng(AppfontSNfsize), AppfontSNfStyle)
                Catch ex As Exception
                    lbl_ShopName.Font = New System.Drawing.Font("Impact", 48, FontStyle.Underline)
                End Try
                ' The label is resized to the measured text height so large fonts are not clipped;
                ' the Graphics object is disposed straight after.
                Dim graphics As Graphics = lbl_ShopName.CreateGraphics()
                lbl_ShopName.Height = CInt(graphics.MeasureString(lbl_ShopName.Text, lbl_ShopName.Font).Height)
                graphics.Dispose()

                ' The PC name sits 10 px inside the bottom of the shop name, e.g. Top 100 and
                ' Height 80 give Top 170, so this must follow the height measurement.
                lbl_PcName.Top = lbl_ShopName.Top + (lbl_ShopName.Height - 10)
                Try
                    lbl_PcName.Font = New Font(AppfontPNfname, CSng(AppfontPNfsize), AppfontPNfStyle)
                Catch ex As Exception
                    lbl_PcName.Font = New System.Drawing.Font("Impact", 28, FontStyle.Bold)
                End Try
                Dim g As Graphics = lbl_PcName.CreateGraphics()
                lbl_PcName.Height = CInt(g.MeasureString(lbl_PcName.Text, lbl_PcName.Font).Height)
                g.Dispose()

                ' Show is called, then the form is maximized, centred, raised to TopMost and given
                ' focus so it covers other windows.
                Me.ShowInTaskbar = False
                Me.Show()

                Me.WindowState = FormWindowState.Maximized
                Me.CenterToScreen()
                Me.BringToFront()
                Me.TopMost = True
                Me.Activate()
                Me.Focus()
                Me.Show()

                ' Animation mode "3" starts the lock screen partly transparent at 0.3 opacity.
                If AppLSAnimation = "3" Then
                    Me.Opacity = 0.3
                End If

            End If

            ' The countdown label is seeded with AppShutDownTime, and ShutdownTimer ticks once a
            ' second whether or not the lock screen was shown.
            ShutdownTimer.Interval = 1000
            lbl_ShutdownTimer.Text = AppShutDownTime.ToString
            ShutdownTimer.Start()

            BannerTimer.Interval = 100
            BannerTimer.Start()
        Catch ex As Exception

            CatchErrorMessage = ex.Message
            ComError = True
            Error_Com1()

        End Try

    End Sub
    ''' <summary>
    ''' Leaves the preview: stops ShutdownTimerPrev, puts back the texts, colours, background and
    ''' fonts from the saved App* settings, and returns the form to a normal window. Any exception
    ''' restarts the application.
    ''' </summary>
    Private Sub btn_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_exit.Click

        Try

            ShutdownTimerPrev.Stop()

            ' Resets the countdown, and full opacity undoes any fade the preview animation left
            ' behind.
            lbl_ShutdownTimer.Text = AppShutDownTime
            Me.Opacity = 1

            LSPreview = False
            lbl_banner1.Text = AppBannerMsg1
            lbl_banner2.Text = AppBannerMsg2
            lbl_ShopName.Text = AppShopName

            If AppUsePcName = "YES" Then
                lbl_PcName.Text = System.Environment.MachineName
            Else
                lbl_PcName.Text = AppPcName
            End If

            ' The bars show only when both settings are "YES". Maximum is set before Value,
            ' because a Value above the current Maximum throws.
            If AppTimerbarEnable = "YES" And AppAutoShutdown = "YES" Then
                pbr_1.Visible = True
                pbr_2.Visible = True
                progval = AppShutDownTime
                pbr_1.Maximum = AppShutDownTime
                pbr_2.Maximum = AppShutDownTime
                pbr_1.Value = progval
                pbr_2.Value = progval
            Else
                pbr_1.Visible = False
                pbr_2.Visible = False
            End If

            lbl_computer.Visible = True
            lbl_ShutdownTimer.Visible = True
            lbl_minsec.Visible = True

            ' The first colour set is for the banners and PC name, the second for the countdown
            ' labels.
            lbl_banner1.ForeColor = Color.FromArgb(AppTextColorR, AppTextColorG, AppTextColorB)
            lbl_PcName.ForeColor = Color.FromArgb(AppTextColorR, AppTextColorG, AppTextColorB)
            lbl_banner2.ForeColor = Color.FromArgb(AppTextColorR, AppTextColorG, AppTextColorB)
            lbl_computer.ForeColor = Color.FromArgb(AppTextColorR2, AppTextColorG2, AppTextColorB2)
            lbl_ShutdownTimer.ForeColor = Color.FromArgb(AppTextColorR2, AppTextColorG2, AppTextColorB2)
            lbl_minsec.ForeColor = Color.FromArgb(AppTextColorR2, AppTextColorG2, AppTextColorB2)

            Try

                ' The old image is disposed before it is replaced. With AppAdvBackground "NO",
                ' AppBackground is the image file. Otherwise it is a folder holding one image per
                ' machine, e.g. folder bg and machine PC01 give bg\PC01.jpg.
                If pb_1.Image IsNot Nothing Then pb_1.Image.Dispose()
                If AppAdvBackground = "NO" Then

                    ' A file over 100,000,000 bytes leaves the background empty instead of being
                    ' loaded.
                    If New IO.FileInfo(AppBackground).Length > 100000000 Then
                        pb_1.Image = Nothing
                    Else
                        pb_1.Image = Image.FromFile(AppBackground)
                        pb_1.SizeMode = PictureBoxSizeMode.Zoom
                    End If

                Else

                    Try

                        ' Any exception here, whether the .jpg is missing (FileInfo.Length throws)
                        ' or cannot be decoded, falls through to the .gif of the same name.
                        If New IO.FileInfo(AppBackground + "\" + System.Environment.MachineName + ".jpg").Length > 100000000 Then
                            pb_1.Image = Nothing
                        Else
                            pb_1.Image = Image.FromFile(AppBackground + "\" + System.Environment.MachineName + ".jpg")
                            pb_1.SizeMode = PictureBoxSizeMode.Zoom
                        End If

                    Catch ex As Exception

                        If New IO.FileInfo(AppBackground + "\" + System.Environment.MachineName + ".gif").Length > 100000000 Then
                            pb_1.Image = Nothing
                        Else
                            pb_1.Image = Image.FromFile(AppBackground + "\" + System.Environment.MachineName + ".gif")
                            pb_1.SizeMode = PictureBoxSizeMode.Zoom
                        End If

                    End Try

                End If

            Catch ex As Exception
                ' If the .gif also fails, or the single-file path fails, the background is left
                ' empty.
                pb_1.Image = Nothing
            End Try

            Try
                ' Uses the saved font names and styles with fixed sizes of 48 and 28, not the
                ' saved sizes used by the lock screen.
                lbl_ShopName.Font = New Font(AppfontSNfname, 48, AppfontSNfStyle)
            Catch ex As Exception
                lbl_ShopName.Font = New System.Drawing.Font("Impact", 48, FontStyle.Underline)
            End Try
            Dim graphics As Graphics = lbl_ShopName.CreateGraphics()
            lbl_ShopName.Height = CInt(graphics.MeasureString(lbl_ShopName.Text, lbl_ShopName.Font).Height)
            graphics.Dispose()

            lbl_PcName.Top = lbl_ShopName.Top + (lbl_ShopName.Height - 10)
            Try
                lbl_PcName.Font = New Font(AppfontPNfname, 28, AppfontPNfStyle)
            Catch ex As Exception
                lbl_PcName.Font = New System.Drawing.Font("Impact", 28, FontStyle.Bold)
            End Try
            Dim g As Graphics = lbl_PcName.CreateGraphics()
            lbl_PcName.Height = CInt(g.MeasureString(lbl_PcName.Text, lbl_PcName.Font).Height)
            g.Dispose()

            Me.Enabled = True
            Me.CenterToScreen()
            ' Returns to a normal 754 by 551 window and drops TopMost so the settings form can
            ' come forward.
            Me.WindowState = FormWindowState.Normal
            Me.Size = New System.Drawing.Size(754, 551)
            Me.TopMost = False

            'REFRESH FORM
            Me.btn_setting.Enabled = True
            ' Re-enables the buttons the preview disabled and hides the exit button, which only
            ' the preview shows.
            Me.btn_hide.Enabled = True
            Me.btn_adminlock.Enabled = True
            Me.btn_exit.Visible = False
            ' The form is left disabled behind frm_Setting, so input goes to the settings form
            ' until something enables it again.
            Me.Enabled = False
            frm_Setting.BringToFront()

        Catch

            ' Any failure while restoring restarts the whole application rather than leaving a
            ' half-restored screen.
            Application.Restart()

        End Try


    End Sub
    ''' <summary>
    ''' Runs once a second during the preview. It steps the timer bars, counts the label down to 0,
    ''' and animates opacity while more than 30 seconds remain; the outer empty Catch discards every
    ''' error.
    ''' </summary>
    Private Sub ShutdownTimerPrev_tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShutdownTimerPrev.Tick

        Try

            If frm_Setting.cb_timerbars.CheckState = CheckState.Checked And frm_Setting.cb_autoshutdown.CheckState = CheckState.Checked Then

                ' Value is set before progval drops, so the bar trails the label by one: on the
                ' first tick from 60 the bars show 60 while the label shows 59, and on the last
                ' tick the bars show 1.
                pbr_1.Value = progval
                If progval > pbr_1.Maximum Then progval = pbr_1.Maximum
                pbr_2.Value = progval
                If progval > pbr_2.Maximum Then progval = pbr_2.Maximum
                progval -= 1

            End If

            ' The label text works as the counter through implicit string-to-number conversion,
            ' e.g. "60" becomes 59.
            lbl_ShutdownTimer.Text = (lbl_ShutdownTimer.Text - 1)

            If lbl_ShutdownTimer.Text = 0 Then

                ShutdownTimerPrev.Stop()

            End If

            Try

                ' Opacity animates only above 30 seconds; at 30 or below, or with the lock screen
                ' unchecked, it is held at 1. From 60, ticks 59 down to 31 animate.
                If CDbl(lbl_ShutdownTimer.Text) > 30 And frm_Setting.cb_ShowLockscreen.CheckState = CheckState.Checked Then

                    ' Mode 1 pulses: the form-level LSAnimation flag (not the mode number on
                    ' frm_Setting) records direction, stepping down by 0.1 until 0 and then up
                    ' until 1.
                    If frm_Setting.LSAnimation = 1 And frm_Setting.cb_ShowLockscreen.CheckState = CheckState.Checked Then

                        If Me.Opacity <= 1 And LSAnimation = False Then
                            Me.Opacity = Me.Opacity - 0.1
                            If Me.Opacity = 0 Then
                                LSAnimation = True
                            End If
                        End If

                        If Me.Opacity >= 0 And LSAnimation = True Then
                            Me.Opacity = Me.Opacity + 0.1
                            If Me.Opacity = 1 Then
                                LSAnimation = False
                            End If
                        End If

                    ElseIf frm_Setting.LSAnimation = 2 And frm_Setting.cb_ShowLockscreen.CheckState = CheckState.Checked Then

                        ' Mode 2 fades out and mode 3 fades in by LSOpacity per tick.
                        If Me.Opacity <= 1 Then Me.Opacity = Me.Opacity - LSOpacity

                    ElseIf frm_Setting.LSAnimation = 3 And frm_Setting.cb_ShowLockscreen.CheckState = CheckState.Checked Then

                        If Me.Opacity >= 0 Then Me.Opacity = Me.Opacity + LSOpacity

                    End If

                Else

                    Me.Opacity = 1

                End If

            Catch ex As Exception
                ' A failure sets the mode to 0, which matches no branch, so later ticks leave
                ' opacity unchanged while above 30 seconds.
                frm_Setting.LSAnimation = 0
            End Try


        Catch

        End Try

    End Sub
    ''' <summary>
    ''' Shows the lock screen with the unsaved values currently in frm_Setting's controls. It
    ''' maximizes the form as TopMost and locks the normal buttons. Only btn_exit remains to leave
    ''' the preview through btn_exit_Click; any failure restarts the application.
    ''' </summary>
    Public Sub Lockscreen_Preview()

        Try

            BannerTimer.Stop()

            ' LSPreview marks preview mode until btn_exit_Click clears it.
            LSPreview = True
            lbl_banner1.Text = frm_Setting.txt_AppBannerMsg1.Text
            lbl_banner2.Text = frm_Setting.txt_AppBannerMsg2.Text
            lbl_ShopName.Text = frm_Setting.txt_AppShopName.Text

            ' The typed PC name is used only when "use PC name" is unchecked; otherwise the
            ' machine name is shown.
            If frm_Setting.cb_UsePcName.CheckState = CheckState.Unchecked Then
                lbl_PcName.Text = frm_Setting.txt_AppPcName.Text
            Else
                lbl_PcName.Text = System.Environment.MachineName
            End If

            If frm_Setting.cb_timerbars.CheckState = CheckState.Checked And frm_Setting.cb_autoshutdown.CheckState = CheckState.Checked Then

                pbr_1.Visible = True
                pbr_2.Visible = True
                ' The bars run from a fixed 60 so they match the 60-second preview countdown
                ' seeded below.
                progval = 60
                pbr_1.Maximum = 60
                pbr_2.Maximum = 60
                pbr_1.Value = progval
                pbr_2.Value = progval

            Else

                pbr_1.Visible = False
                pbr_2.Visible = False

            End If

            If frm_Setting.cb_autoshutdown.CheckState = CheckState.Unchecked Then
                lbl_computer.Visible = False
                lbl_ShutdownTimer.Visible = False
                lbl_minsec.Visible = False
            Else
                lbl_computer.Visible = True
                lbl_ShutdownTimer.Visible = True
                lbl_minsec.Visible = True
            End If

            lbl_banner1.ForeColor = Color.FromArgb(frm_Setting.TextColorValueR, frm_Setting.TextColorValueG, frm_Setting.TextColorValueB)
            lbl_PcName.ForeColor = Color.FromArgb(frm_Setting.TextColorValueR, frm_Setting.TextColorValueG, frm_Setting.TextColorValueB)
            lbl_banner2.ForeColor = Color.FromArgb(frm_Setting.TextColorValueR, frm_Setting.TextColorValueG, frm_Setting.TextColorValueB)
            lbl_computer.ForeColor = Color.FromArgb(frm_Setting.TextColorValueR2, frm_Setting.TextColorValueG2, frm_Setting.TextColorValueB2)
            lbl_ShutdownTimer.ForeColor = Color.FromArgb(frm_Setting.TextColorValueR2, frm_Setting.TextColorValueG2, frm_Setting.TextColorValueB2)
            lbl_minsec.ForeColor = Color.FromArgb(frm_Setting.TextColorValueR2, frm_Setting.TextColorValueG2, frm_Setting.TextColorValueB2)

            Try

                ' Same background rules as the saved lock screen, but the path comes from the
                ' settings text box.
                If pb_1.Image IsNot Nothing Then pb_1.Image.Dispose()
                If frm_Setting.cb_AdvBackground.CheckState = CheckState.Unchecked Then

                    If New IO.FileInfo(frm_Setting.txt_AppBackground.Text).Length > 100000000 Then
                        pb_1.Image = Nothing
                    Else
                        pb_1.Image = Image.FromFile(frm_Setting.txt_AppBackground.Text)
                        pb_1.SizeMode = PictureBoxSizeMode.Zoom
                    End If

                Else

                    Try

                        If New IO.FileInfo(frm_Setting.txt_AppBackground.Text + "\" + System.Environment.MachineName + ".jpg").Length > 100000000 Then
                            pb_1.Image = Nothing
                        Else
                            pb_1.Image = Image.FromFile(frm_Setting.txt_AppBackground.Text + "\" + System.Environment.MachineName + ".jpg")
                            pb_1.SizeMode = PictureBoxSizeMode.Zoom
                        End If

                    Catch ex As Exception

                        If New IO.FileInfo(frm_Setting.txt_AppBackground.Text + "\" + System.Environment.MachineName + ".gif").Length > 100000000 Then
                            pb_1.Image = Nothing
                        Else
                            pb_1.Image = Image.FromFile(frm_Setting.txt_AppBackground.Text + "\" + System.Environment.MachineName + ".gif")
                            pb_1.SizeMode = PictureBoxSizeMode.Zoom
                        End If

                    End Try


                End If

            Catch ex As Exception
                pb_1.Image = Nothing
            End Try

            Try
                ' Unlike btn_exit_Click, the preview uses the sizes chosen in the settings form,
                ' with the same Impact fallbacks.
                lbl_ShopName.Font = New Font(frm_Setting.SNfname, CSng(frm_Setting.SNfsize), frm_Setting.SNfStyle)
            Catch ex As Exception
                lbl_ShopName.Font = New System.Drawing.Font("Impact", 48, FontStyle.Underline)
            End Try
            Dim graphics As Graphics = lbl_ShopName.CreateGraphics()
            lbl_ShopName.Height = CInt(graphics.MeasureString(lbl_ShopName.Text, lbl_ShopName.Font).Height)
            graphics.Dispose()


            lbl_PcName.Top = lbl_ShopName.Top + (lbl_ShopName.Height - 10)
            Try
                lbl_PcName.Font = New Font(frm_Setting.PNfname, CSng(frm_Setting.PNfsize), frm_Setting.PNfStyle)
            Catch ex As Exception
                lbl_PcName.Font = New System.Drawing.Font("Impact", 28, FontStyle.Bold)
            End Try
            Dim g As Graphics = lbl_PcName.CreateGraphics()
            lbl_PcName.Height = CInt(g.MeasureString(lbl_PcName.Text, lbl_PcName.Font).Height)
            g.Dispose()

            Me.CenterToScreen()
            Me.WindowState = FormWindowState.Maximized
            Me.BringToFront()
            Me.TopMost = True
            btn_setting.Enabled = False
            btn_hide.Enabled = False
            btn_adminlock.Enabled = False
            btn_exit.Visible = True
            ' Re-enables the form, which btn_exit_Click leaves disabled, so the exit button can be
            ' clicked.
            Me.Enabled = True

            ' Mode 3 starts at half opacity so the tick handler has room to fade in.
            If frm_Setting.LSAnimation = 3 Then
                Me.Opacity = 0.5
            End If

            ' The preview always counts 60 seconds, one tick per second, regardless of the
            ' configured shutdown time.
            ShutdownTimerPrev.Interval = 1000
            lbl_ShutdownTimer.Text = 60
            ShutdownTimerPrev.Start()

            BannerTimer.Interval = 100
            BannerTimer.Start()

        Catch ex As Exception

            Application.Restart()

        End Try

    End Sub


#End Region


End Class
