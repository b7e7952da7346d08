' Counts down from 15 once a second on a timer, mirroring the count in a label and a progress bar,
' and forces a Windows shutdown when the label reaches zero. On the first tick, if the message
' label shows the unusual-activity text, processes whose window title names an auto clicker are
' ended. Cancel stops the countdown, clears frm_AutoShutdown.NAUActivate and hides the form, which
' cannot be closed by the user.
Imports System.Windows.Forms
Public Class frm_NoActiveUser
    Const APPCOMMAND_VOLUME_MUTE As Integer = &H80000
    Const APPCOMMAND_VOLUME_UP As Integer = &HA0000
    Const APPCOMMAND_VOLUME_DOWN As Integer = &H90000
    Const WM_APPCOMMAND As Integer = &H319
    ''' <summary>
    ''' Starts at 15, matching the countdown label's starting text; the tick shows it on the bar
    ''' before decreasing it.
    ''' </summary>
    Public AUprogval As Integer = 15
    Public Declare Function SendMessageW Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    Public Declare Function snd Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Private Sub frm_NoActiveUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Sends a raw message to the progress bar's window handle before the bar is filled.
            snd(pbr_1.Handle, &H410, 2, 0)
            AUprogval = 15
            pbr_1.Maximum = 15
            pbr_1.Value = AUprogval
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ShutdownTime_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShutdownTime.Tick
        ' The label reads "15" only before the first decrement, so the process scan runs once per
        ' countdown.
        If lbl_shutdowntime.Text = "15" Then
            If lbl_message.Text = "It appears that there is unusual kboard and mouse Activity." Then
                Try
                    For Each proc As Process In System.Diagnostics.Process.GetProcesses
                        ' A process that exits or refuses to end is passed over, and the scan goes on.
                        Try
                            ' The title is upper-cased so that any casing of the three spellings
                            ' matches.
                            If proc.MainWindowTitle.ToUpper.Contains("AUTO CLICKER") Or proc.MainWindowTitle.ToUpper.Contains("AUTOCLICKER") Or proc.MainWindowTitle.ToUpper.Contains("AUTO-CLICKER") Then
                                proc.Kill()
                            End If
                        Catch ex As Exception
                        End Try
                    Next
                Catch ex As Exception
                End Try
            End If
        End If
        Try
            pbr_1.Value = AUprogval
            ' If a value below the bar's minimum is assigned, the exception is swallowed and the
            ' value still decreases.
            If AUprogval > pbr_1.Maximum Then AUprogval = pbr_1.Maximum
            AUprogval -= 1
        Catch ex As Exception
        End Try
        ' VB converts the label text to a number, subtracts one and stores it back as text, so
        ' "15" becomes "14".
        lbl_shutdowntime.Text -= 1
        If lbl_shutdowntime.Text = 0 Then
            ShutdownTime.Stop()
            Try
                ' Forced shutdown with zero delay; the catch block starts the same command again.
                System.Diagnostics.Process.Start("shutdown", "-s -f -t 00")
            Catch ex As Exception
                System.Diagnostics.Process.Start("shutdown", "-s -f -t 00")
            End Try
        End If
    End Sub

    Private Sub Btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Cancel.Click
        Try
            ' The label text is not reset here, so a new countdown continues from its current
            ' value.
            AUprogval = 15
            pbr_1.Value = AUprogval
            ShutdownTime.Stop()
            frm_AutoShutdown.NAUActivate = False
            If frm_AutoShutdown.AppAUMuteAudio = "YES" Then
                ' Sends volume-down and then volume-up commands through WM_APPCOMMAND to this
                ' form's own window.
                SendMessageW(Me.Handle, WM_APPCOMMAND, Me.Handle, New IntPtr(APPCOMMAND_VOLUME_DOWN))
                SendMessageW(Me.Handle, WM_APPCOMMAND, Me.Handle, New IntPtr(APPCOMMAND_VOLUME_UP))
                Me.ShowInTaskbar = False
            End If
            ' The form is hidden, not closed, so the same instance and its fields stay in use.
            Me.Hide()
        Catch ex As Exception
            Me.Hide()
        End Try
    End Sub
    Private Sub Btn_Cancel_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Cancel.GotFocus
        ' Focus is moved to the label when Cancel gets focus, when the form is activated, and when
        ' Enter or Space is pressed on Cancel.
        lbl_message.Focus()
    End Sub
    Private Sub frm_NoActiveUser_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        lbl_message.Focus()
    End Sub
    Private Sub Btn_Cancel_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Btn_Cancel.KeyDown
        If e.KeyCode = Keys.Enter Then lbl_message.Focus()
        If e.KeyCode = Keys.Space Then lbl_message.Focus()
    End Sub
   
   
    Private Sub frm_NoActiveUser_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a user close is cancelled; closes with other reasons, such as a Windows shutdown,
        ' go ahead.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub
  
End Class
