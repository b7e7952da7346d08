' Guards the main frm_AutoShutdown window behind an admin password, and offers immediate shutdown
' or restart buttons when that form's setting allows. A correct password restores and reconfigures
' the main form, restarts its banner timer at a fast interval and closes this form. A wrong
' password only shows a warning. The t_login timer counts a label down and closes the form at
' zero. FormClosed uses the Adminunlocked flag to tell an unlock from a timeout or cancel, and
' puts the tray icon back only in the latter case.
Imports System.Management
Public Class frm_SettingSecutiry

    ''' <summary>
    ''' Only login sets this to True, and it does so before calling Close, so a timeout or manual
    ''' close leaves it False.
    ''' </summary>
    Private Adminunlocked As Boolean = False
    Public LCountDown As Integer = 15

    Private Sub btn_ok_Click(sender As System.Object, e As System.EventArgs) Handles btn_ok.Click
        login()
    End Sub

    ''' <summary>
    ''' Enter is seen after the key is released; Enter and the OK button both go through login.
    ''' </summary>
    Private Sub txt_password_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txt_password.KeyUp
        If e.KeyCode = Keys.Enter Then login()
    End Sub
    Private Sub frm_SettingSecutiry_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Text = "AS Security " & frm_AutoShutdown.AppVersion

        ' Only the exact string "YES" enables the buttons; any other value, including an empty
        ' one, disables both.
        If frm_AutoShutdown.Appdisablepoweroption = "YES" Then
            btn_shutdown.Enabled = True
            btn_restart.Enabled = True
        Else
            btn_shutdown.Enabled = False
            btn_restart.Enabled = False
        End If

        Me.BringToFront()
        Me.Focus()
        txt_password.Focus()

    End Sub
    Private Sub frm_SettingSecutiry_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Stops the countdown so no tick runs against a closing form.
        t_login.Stop()
        If Adminunlocked = False Then frm_AutoShutdown.NotifyIcon1.Visible = True
    End Sub
    Private Sub login()
        Try
            ' Plain string equality, so the comparison is case-sensitive and an empty password
            ' matches an empty stored one.
            If txt_password.Text = frm_AutoShutdown.AppAdminPassword Then
                t_login.Stop()
                frm_AutoShutdown.BannerTimer.Stop()
                frm_AutoShutdown.Show()
                frm_AutoShutdown.WindowState = FormWindowState.Normal
                Me.CenterToScreen()
                frm_AutoShutdown.BringToFront()
                frm_AutoShutdown.Activate()
                frm_AutoShutdown.Focus()
                frm_AutoShutdown.Size = New Size(754, 551)
                frm_AutoShutdown.ShowInTaskbar = True
                frm_AutoShutdown.NotifyIcon1.Visible = False
                'Admin will open the auto shutdown after login
                If frm_AutoShutdown.AppEnabled = "YES" Then
                    frm_AutoShutdown.btn_setting.Visible = True
                    frm_AutoShutdown.btn_hide.Visible = True
                    frm_AutoShutdown.btn_adminlock.Visible = False
                Else
                    frm_AutoShutdown.btn_setting.Visible = True
                    frm_AutoShutdown.btn_hide.Visible = True
                    frm_AutoShutdown.btn_adminlock.Visible = True
                End If
                ' Must come before Close, because Close raises FormClosed, which reads this flag
                ' to decide whether to re-show the tray icon.
                Adminunlocked = True
                frm_AutoShutdown.CamefromAdminLogin = False
                ' A 100 ms interval makes the banner restart almost at once.
                frm_AutoShutdown.BannerTimer.Interval = 100
                frm_AutoShutdown.BannerTimer.Start()
                Close()
                frm_AutoShutdown.Show()
                Me.CenterToScreen()
            Else
                Adminunlocked = False
                MsgBox("Incorrect password", MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub t_login_Tick(sender As System.Object, e As System.EventArgs) Handles t_login.Tick
        ' Uses implicit conversion of the label text, so "15" becomes "14". The form closes on the
        ' tick that reaches 0.
        lbl_loginexit.Text = lbl_loginexit.Text - 1
        If lbl_loginexit.Text = 0 Then
            t_login.Stop()
            frm_AutoShutdown.NotifyIcon1.Visible = True
            Me.Close()
        End If
    End Sub

    Private Sub btn_shutdown_Click(sender As System.Object, e As System.EventArgs) Handles btn_shutdown.Click
        If MsgBox("Are you sure you want to shut down your computer now?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            ' The -s flag shuts down, -f forces running applications to close, and -t 00 removes
            ' the delay.
            System.Diagnostics.Process.Start("shutdown", "-s -f -t 00")
        End If
    End Sub

    Private Sub btn_restart_Click(sender As System.Object, e As System.EventArgs) Handles btn_restart.Click
        If MsgBox("Are you sure you want to restart your computer now?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            ' Same as shutdown, but -r restarts the machine instead.
            System.Diagnostics.Process.Start("shutdown", "-r -f -t 00")
        End If
    End Sub
End Class
