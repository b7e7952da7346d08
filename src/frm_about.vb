Public Class frm_about

    Private Sub frm_about_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbl_title.Text = My.Application.Info.Title
        lbl_version.Text = "Ver:" & frm_AutoShutdown.AppVersion
    End Sub

    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The settings window was disabled while this one is open, as btn_about_Click left it.
    ''' </summary>
    Private Sub frm_about_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frm_Setting.Enabled = True
        frm_Setting.Focus()
    End Sub
End Class
