Public Class frm_ClosedSecurity

    ''' <summary>
    ''' The admin password releases input and the keyboard hook and ends the program.
    ''' </summary>
    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        If txt_password.Text = frm_AutoShutdown.AppAdminPassword Then
            frm_AutoShutdown.Release_Input()
            frm_AutoShutdown.NotifyIcon1.Visible = False
            Application.Exit()
        Else
            MsgBox("Incorrect password", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' The settings window was disabled while this one is open, as btn_closedApp_Click left it.
    ''' </summary>
    Private Sub frm_ClosedSecurity_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frm_Setting.Enabled = True
        frm_Setting.Focus()
    End Sub
End Class
