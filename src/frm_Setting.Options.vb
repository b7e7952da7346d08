' Event handlers for the settings form that keep its controls consistent and pass a few choices to
' the main frm_AutoShutdown form. CheckedChanged handlers enable or disable dependent controls.
' Click handlers show an explanation when an option is switched. Leave handlers check numbers,
' passwords and the background path, resetting bad entries to defaults and returning focus. The
' background and coin-counter pickers each have a traditional mode that uses a single file and a
' diskless mode that uses a folder, selected by cb_AdvBackground and cb_AdvCoinCounter. Closing
' the form re-enables the main form and, when the app is enabled and shows no error banner,
' restarts its loop timer.
Imports System.IO
Partial Public Class frm_Setting
    Inherits Form

    ' Color Value
    Private Sub btn_txtcolor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_txtcolor.Click
        ' Only R, G and B are stored, so alpha from the dialog is not kept.
        ' See if OK was pressed
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            ' The label shows the picked colour at once as a preview. The three components go into
            ' separate class-level values so they can be kept as plain numbers.
            lbl_sample.ForeColor = ColorDialog1.Color
            TextColorValueR = ColorDialog1.Color.R
            TextColorValueG = ColorDialog1.Color.G
            TextColorValueB = ColorDialog1.Color.B
        End If
    End Sub

    Private Sub frm_Setting_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The main form's loop is resumed only when the app is enabled ("YES"). Otherwise the main
        ' form is just re-enabled below.
        If frm_AutoShutdown.AppEnabled = "YES" Then
            ' A banner with this exact text marks an error state on the main form, so its timer is
            ' left stopped and no idle state is reset.
            If frm_AutoShutdown.lbl_banner2.Text = "CHECK AND FIX THE APPLICATION ERROR BELOW!" Then
            Else
                ' And binds before Or, so this reads NAU = "YES" Or (NIAU = "YES" And AppEnabled =
                ' "YES"). The outer check already guarantees AppEnabled is "YES", so either idle
                ' feature being on clears the idle flag and counter before the loop resumes.
                If frm_AutoShutdown.AppNAUEnable = "YES" Or frm_AutoShutdown.AppNIAUEnable = "YES" And frm_AutoShutdown.AppEnabled = "YES" Then
                    frm_AutoShutdown.NAUActivate = False
                    frm_AutoShutdown.MKidletime = 0
                End If
                ' The loop restarts with a 3000 ms (3 second) interval, whatever interval it had
                ' before.
                frm_AutoShutdown.LoopTimer.Interval = 3000
                frm_AutoShutdown.LoopTimer.Start()
            End If
        End If
        ' This runs after every branch above, so the main form is usable again whenever the
        ' settings form closes.
        frm_AutoShutdown.Enabled = True
        frm_AutoShutdown.Focus()
    End Sub

    ' Desktop Background Traditional
    Private Sub btn_Background_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Background.Click
        Try
            ' Unchecked means traditional mode, which takes one JPG file. Checked means diskless
            ' mode, which takes a folder and does no size check.
            If cb_AdvBackground.CheckState = CheckState.Unchecked Then
                Dim opf As New OpenFileDialog()
                Try
                    ' The filter description and the pattern are the same text, so the dialog
                    ' lists .jpg and .jpeg names.
                    opf.Filter = "*.jpg;*.jpeg*|*.jpg;*.jpeg*"
                    opf.Title = "Select file"
                    If opf.ShowDialog = DialogResult.OK Then
                        opf.RestoreDirectory = True
                        ' The path is stored before the size check so FileInfo reads the chosen
                        ' file. A file that is too large is cleared again, which leaves the box
                        ' empty.
                        txt_AppBackground.Text = opf.FileName
                        ' 100000000 bytes is the 100MB in the message, so a file of exactly
                        ' 100,000,000 bytes is accepted.
                        If New System.IO.FileInfo(txt_AppBackground.Text).Length > 100000000 Then
                            MsgBox("The wallpaper you have selected is too large. The maximum size is 100MB.", MsgBoxStyle.Exclamation, "Background")
                            txt_AppBackground.Text = ""

                        End If
                    End If
                Finally
                    ' Dispose runs even if the size check throws, and the exception still reaches
                    ' the outer Catch.
                    If Not opf Is Nothing Then
                        opf.Dispose()
                    End If
                End Try
            Else
                Dim fbd As New FolderBrowserDialog()
                Try

                    If fbd.ShowDialog = DialogResult.OK Then
                        txt_AppBackground.Text = fbd.SelectedPath
                    End If
                Finally
                    If Not fbd Is Nothing Then
                        fbd.Dispose()
                    End If
                End Try
            End If
        Catch ex As Exception
            ' A failure in either mode clears the path so that an unusable value is not kept. The
            ' message title names the mode that failed.
            txt_AppBackground.Text = ""
            If cb_AdvBackground.CheckState = CheckState.Unchecked Then
                MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Traditional Background")
            Else
                MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Diskless Background")
            End If
        End Try
    End Sub

    Private Sub cb_noti1_lockedscr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_noti1_lockedscr.CheckedChanged
        ' The two actions for notification 1 exclude each other. Checking lock screen unchecks the
        ' message box, which also raises that box's CheckedChanged handler.
        If cb_noti1_lockedscr.CheckState = CheckState.Checked Then
            cb_noti1_msgbox.CheckState = CheckState.Unchecked
            cb_noti1_shutdown.Enabled = True
            n_noti1_shutdowntime.Enabled = True
            cb_noti1_shutdown.Enabled = True
            ' The time field follows the shutdown checkbox. With lock screen on and shutdown
            ' unchecked, only the checkbox can be used.
            If cb_noti1_shutdown.CheckState = CheckState.Checked Then
                n_noti1_shutdowntime.Enabled = True
            Else
                n_noti1_shutdowntime.Enabled = False
            End If
        End If

        ' At least one action of the pair stays checked. If the user unchecks lock screen while
        ' the message box is off, the message box is checked again, so the pair behaves like radio
        ' buttons.
        If cb_noti1_msgbox.CheckState = CheckState.Unchecked And cb_noti1_lockedscr.CheckState = CheckState.Unchecked Then
            cb_noti1_msgbox.CheckState = CheckState.Checked
        End If
    End Sub

    Private Sub cb_noti1_msgbox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_noti1_msgbox.CheckedChanged
        ' Message box mode has no shutdown step, so both shutdown controls are disabled while it
        ' is selected. Their checked state and value are left as they are.
        If cb_noti1_msgbox.CheckState = CheckState.Checked Then
            cb_noti1_lockedscr.CheckState = CheckState.Unchecked
            cb_noti1_shutdown.Enabled = False
            n_noti1_shutdowntime.Enabled = False
            cb_noti1_shutdown.Enabled = False
        End If

        ' This is the same rule as in the lock-screen handler. For example, unchecking the message
        ' box while lock screen is off checks it again at once, so the click appears to do
        ' nothing.
        If cb_noti1_msgbox.CheckState = CheckState.Unchecked And cb_noti1_lockedscr.CheckState = CheckState.Unchecked Then
            cb_noti1_msgbox.CheckState = CheckState.Checked
        End If
    End Sub

    Private Sub cb_noti1_shutdown_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_noti1_shutdown.CheckedChanged
        ' The shutdown time can be edited only while the notification shutdown is chosen.
        If cb_noti1_shutdown.CheckState = CheckState.Checked Then
            n_noti1_shutdowntime.Enabled = True
        Else
            n_noti1_shutdowntime.Enabled = False
        End If
    End Sub

    Private Sub cb_noti1_enable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_noti1_enable.CheckedChanged
        ' Disabling the group box disables every control inside it but keeps their values.
        If cb_noti1_enable.CheckState = CheckState.Checked Then
            gb_noti1.Enabled = True
        Else
            gb_noti1.Enabled = False
        End If
    End Sub

    Private Sub btn_logfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_logfile.Click
        ' In traditional mode the user picks one .txt file, whose name defaults to the machine
        ' name.
        If cb_AdvCoinCounter.CheckState = CheckState.Unchecked Then
            SaveFileDialog.Filter = "TXT Files (*.txt*)|*.txt"
            SaveFileDialog.FileName = Environment.MachineName
            Dim lresultcoin As String
            If SaveFileDialog.ShowDialog = DialogResult.OK Then
                Try
                    ' Appending an empty string creates the file if it is missing and leaves
                    ' existing contents untouched, so the read below always has a file to open.
                    My.Computer.FileSystem.WriteAllText(SaveFileDialog.FileName, "", True)
                    txt_logfilepath.Text = SaveFileDialog.FileName
                    If My.Computer.FileSystem.FileExists(txt_logfilepath.Text) Then
                        Using reader As New StreamReader(txt_logfilepath.Text)
                            ' Only the first line is read, because it holds the count.
                            lresultcoin = reader.ReadLine()
                        End Using
                        ' On an empty file ReadLine returns Nothing, which VB compares as equal to
                        ' "", so a new file shows 0. Any other first line is shown as it is,
                        ' without checking that it is a number.
                        lbl_coincount.Text = IIf(lresultcoin = "", 0, lresultcoin) 'readfile
                        btn_coincountreset.Enabled = True
                    Else
                        lbl_coincount.Text = "Err"
                    End If
                Catch ex As Exception
                    lbl_coincount.Text = "Err"
                End Try
                ' Across these handlers, "Err" in the label signals that the count file cannot be
                ' used. The reset button is enabled only when the label does not show it.
                If lbl_coincount.Text = "Err" Then
                    btn_coincountreset.Enabled = False
                Else : btn_coincountreset.Enabled = True
                End If
            End If
        Else
            ' In diskless mode the user picks a folder, and the file is that folder, a backslash,
            ' the machine name and ".txt". For example, on a machine named Pc-1 the file is
            ' <folder>\Pc-1.txt.
            Dim fbd As New FolderBrowserDialog()
            Dim lresultcoin As String
            Try
                If fbd.ShowDialog = DialogResult.OK Then
                    Try
                        txt_logfilepath.Text = fbd.SelectedPath
                        If My.Computer.FileSystem.FileExists(txt_logfilepath.Text & "\" & Environment.MachineName & ".txt") Then
                            Using reader As New StreamReader(txt_logfilepath.Text & "\" & Environment.MachineName & ".txt")
                                lresultcoin = reader.ReadLine()
                            End Using
                            lbl_coincount.Text = IIf(lresultcoin = "", 0, lresultcoin) 'readfile
                            btn_coincountreset.Enabled = True
                        Else
                            ' Unlike the traditional branch, no file is created here. A missing
                            ' file shows 0 and, since that is not "Err", reset is still enabled.
                            lbl_coincount.Text = "0"
                        End If
                    Catch ex As Exception
                        lbl_coincount.Text = "Err"
                    End Try
                    If lbl_coincount.Text = "Err" Then
                        btn_coincountreset.Enabled = False
                    Else : btn_coincountreset.Enabled = True
                    End If
                End If
            Finally
                If Not fbd Is Nothing Then
                    fbd.Dispose()
                End If
            End Try
        End If
    End Sub

    Private Sub cb_coincounter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_coincounter.CheckedChanged
        ' The coin counter settings can be used only while the counter is on.
        If cb_coincounter.CheckState = CheckState.Checked Then
            gb_Coincounter.Enabled = True
        Else : gb_Coincounter.Enabled = False
        End If
    End Sub

    Private Sub btn_coincountreset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_coincountreset.Click
        ' vbOK matches the OK result. Cancel or closing the box changes nothing.
        If MsgBox("Coin count will be reset to 0, continue?", MsgBoxStyle.OkCancel) = vbOK Then
            Try
                ' The path is resolved as in btn_logfile_Click: in traditional mode the text box
                ' holds the file itself, and in diskless mode it holds the folder.
                If cb_AdvCoinCounter.CheckState = CheckState.Unchecked Then
                    If My.Computer.FileSystem.FileExists(txt_logfilepath.Text) Then
                        ' Emptying the file sets the count to zero, because the readers show an
                        ' empty first line as 0. The main form's label is updated too so both
                        ' forms show the same value. A missing file is not recreated, and the
                        ' label shows "Err" instead.
                        File.WriteAllText(txt_logfilepath.Text, "")
                        frm_AutoShutdown.lbl_coincount.Text = "0"
                        lbl_coincount.Text = "0"
                    Else : lbl_coincount.Text = "Err"
                    End If
                Else
                    If My.Computer.FileSystem.FileExists(txt_logfilepath.Text & "\" & Environment.MachineName & ".txt") Then
                        File.WriteAllText(txt_logfilepath.Text & "\" & Environment.MachineName & ".txt", "")
                        frm_AutoShutdown.lbl_coincount.Text = "0"
                        lbl_coincount.Text = "0"
                    Else : lbl_coincount.Text = "Err"
                    End If
                End If
            Catch ex As Exception
                ' Any write failure marks the count as unusable.
                lbl_coincount.Text = "Err"
            End Try
        End If
    End Sub

    Private Sub cb_noti1_enable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_noti1_enable.Click
        ' Click fires after the checkbox has toggled, so CheckState is already the new state and
        ' the explanation appears only when the feature is turned on.
        If cb_noti1_enable.CheckState = CheckState.Checked Then
            MsgBox("This feature will notify the user base on the set time frame. You can create upto 3 schedule and choose LockeScreen or WarningMessage, note that text message is editable." & vbCrLf & vbCrLf & "Ex.From 10:00PM(Closed shop) to 7:00AM(Open shop).", MsgBoxStyle.Information, "Notification (Optional features)")
        End If
    End Sub

    Private Sub cb_coincounter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_coincounter.Click
        ' As with the notification box, the warning appears only when the counter is turned on.
        If cb_coincounter.CheckState = CheckState.Checked Then
            MsgBox("" & _
                   "Warning: Coin Counter may be inaccurate !" & vbCrLf & vbCrLf & _
                   "Counter of the application may interrupt due to the following reason :" & vbCrLf & _
                   "1) Forced shutdown of the computer using shutdown or restart command." & vbCrLf & _
                   "2) power button, power cord unplugged." & vbCrLf & _
                   "3) a restart of the application." & vbCrLf & vbCrLf & _
                   "Note: Coin counter will start counting based on the set time when the screen unlocked." & vbCrLf & vbCrLf & _
                   "Estimated Coin Count only! for your reference only!", MsgBoxStyle.Information, "Coin Counter (Optional features)")
        End If
    End Sub

    Private Sub cb_securefolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_securefolder.Click
        ' The note appears only when the option is checked.
        If cb_securefolder.CheckState = CheckState.Checked Then
            MsgBox("" & _
                   "This function will hide and lock the file path of this application, make sure to put this app in a separate folder before saving." & vbCrLf & vbCrLf & _
                   "Note: The security of the folder will take effect when the app is enable YES. If you secure the app, please make sure to Check Run on Startup, if not you cannot access the app folder upon computer restart.", MsgBoxStyle.Information, "Secure App Directory")
        End If
    End Sub

    Private Sub cb_runonstartup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_runonstartup.Click
        ' The explanation appears only when the option is checked.
        If cb_runonstartup.CheckState = CheckState.Checked Then
            MsgBox("This function include this app from startup menu of the windows and restrict the user from disabling." & vbCrLf & vbCrLf & "Note: Resctriction only take effect when the app is enable YES.", MsgBoxStyle.Information, "Run on Startup")
        End If
    End Sub

    Private Sub cb_AdvBackground_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_AdvBackground.Click
        ' The guide appears only when diskless mode is turned on.
        If cb_AdvBackground.CheckState = CheckState.Checked Then
            MsgBox("" & _
                   "Please make sure that wallpaper you are going to use is not too large or else will not be displayed. The maximum size is 100MB." & vbCrLf & vbCrLf & _
                   "Diskless Background Guide:" & vbCrLf & _
                   "1) Choose a folder for your backgroud path. ex. C:\AutoshutdownWallpaper" & vbCrLf & _
                   "2) Re-name each image base on your client pc name. ex Pc-1,Pc-2,.." & vbCrLf & vbCrLf & _
                   "Note: Image must be in JPG type", _
                   MsgBoxStyle.Information, "Diskless Background")
        End If
        ' The box is cleared on every click, in either direction. Traditional mode expects a file
        ' path and diskless mode a folder path, so a value from the other mode would not fit.
        txt_AppBackground.Text = ""
    End Sub

    Private Sub cb_disablelogoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_disablelogoff.Click
        ' This message appears on every click, checked or unchecked, because the restart note
        ' applies both ways.
        MsgBox("This function Disable Windows Logoff, it requires a computer restart to take effect.", MsgBoxStyle.Information, "Disable Logoff")
    End Sub

    Private Sub cb_disabletaskmanager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_disabletaskmanager.Click
        ' Like the logoff option, this shows its message on every click.
        MsgBox("This function Disable Windows Task Manager, it requires a computer restart to take effect.", MsgBoxStyle.Information, "Disable TaskManager")
    End Sub

    Private Sub cb_AdvCoinCounter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_AdvCoinCounter.Click
        ' Switching mode makes the stored path the wrong kind (file or folder). The path box gets
        ' placeholder text, the count shows "Err" and reset is disabled until btn_logfile_Click
        ' picks a new location.
        txt_logfilepath.Text = "Choose ASAppLogFile Path .."
        lbl_coincount.Text = "Err"
        btn_coincountreset.Enabled = False
        If cb_AdvCoinCounter.CheckState = CheckState.Checked Then
            MsgBox("" & _
                   "Diskless Coin Counter Guide:" & vbCrLf & _
                   "1) Choose a folder for your Coin Counter path. ex. \\Server\AutoshutdownCoinCounter (Shared folder from server/Unfreeze path)." & vbCrLf & vbCrLf & _
                   "Note: The App will automatically create a TextFile(Notepad) file base on your pc name. ex Pc-1,Pc-2,..", MsgBoxStyle.Information, "Diskless Coin Counter")
        End If
    End Sub

    Private Sub cb_services_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_services.Click
        ' This warning appears on unchecking, that is, when services are turned off, not when they
        ' are turned on.
        If cb_services.CheckState = CheckState.Unchecked Then
            MsgBox("" & _
                   "WARNING! WARNING! WARNING!" & vbCrLf & _
                   "Disabling SERVICES may lead user to close the application in TaskManager or kill the application using third party app." & vbCrLf & vbCrLf & _
                   "Note: This option is only use if you occurred a problem in the application." & vbCrLf & vbCrLf & _
                   "If you want to continue, make sure to:" & vbCrLf & _
                   "1) Check 'Disable Task Manager' to prevent user from closing the app." & vbCrLf & _
                   "2) Use other Application to prevent user from installing third party app.", MsgBoxStyle.Critical, "Run services")
        End If
    End Sub

    Private Sub cb_UsePcName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_UsePcName.Click
        ' When checked, the machine name is used and the box is locked so it cannot differ from
        ' it. When unchecked, the box returns to the name held by the main form and can be edited.
        If cb_UsePcName.CheckState = CheckState.Checked Then
            txt_AppPcName.Text = Environment.MachineName
            txt_AppPcName.Enabled = False
        Else
            txt_AppPcName.Text = frm_AutoShutdown.AppPcName
            txt_AppPcName.Enabled = True
        End If
    End Sub

    Private Sub cb_disablepoweroption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_disablepoweroption.Click
        ' The explanation appears only when the option is checked.
        If cb_disablepoweroption.CheckState = CheckState.Checked Then
            MsgBox("" & _
                   "This function includes:" & vbCrLf & _
                   "1) Disable Windows Shutdown, Restart, and Hybernate." & vbCrLf & _
                   "2) Computer Power button when press (Do nothing)." & vbCrLf & vbCrLf & _
                   "Enabling/Disabling requires a computer restart to take effect." & vbCrLf & vbCrLf & _
                   "Note: SHUTDOWN and RESTART Option will be enable on the login menu of this app.", MsgBoxStyle.Information, "Disable Power Options")
        End If
    End Sub

    Private Sub btn_diagnosctic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_diagnosctic.Click
        Run_diagnostic()
    End Sub

    Private Sub txt_adminpassword_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_adminpassword.Leave
        ' InStr is 1-based and returns 0 when the text is not found, so a space anywhere triggers
        ' this. The box is cleared and gets focus back so the user must type the password again.
        If InStr(txt_adminpassword.Text, " ") > 0 Then
            MsgBox("Space is not allowed in password!", MsgBoxStyle.Exclamation)
            txt_adminpassword.Text = ""
            txt_adminpassword.Focus()
        End If
    End Sub

    Private Sub txt_adminrepassword_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_adminrepassword.Leave
        ' The same rule applies to the confirmation field, which is checked on its own, apart from
        ' the first field.
        If InStr(txt_adminrepassword.Text, " ") > 0 Then
            MsgBox("Space is not allowed in password!", MsgBoxStyle.Exclamation)
            txt_adminrepassword.Text = ""
            txt_adminrepassword.Focus()
        End If
    End Sub

    Private Sub btn_about_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_about.Click
        ' Disabling this form before the modeless Show keeps input on frm_about while it is open.
        Me.Enabled = False
        frm_about.Show()
    End Sub

    Private Sub txt_AppBackground_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_AppBackground.Leave
        ' An empty box is left as it is, so clearing the path is allowed.
        If txt_AppBackground.Text = "" Then
        Else

            Try
                ' Only traditional mode checks the size. A folder path in diskless mode is
                ' accepted here without any check.
                If cb_AdvBackground.CheckState = CheckState.Unchecked Then

                    ' This uses the same 100,000,000-byte limit as the Background button. A typed
                    ' path to a missing file makes Length throw, and the Catch below turns that
                    ' into a cleared box and a message.
                    If New System.IO.FileInfo(txt_AppBackground.Text).Length > 100000000 Then
                        MsgBox("" & _
                               "The wallpaper you have selected is too large. The maximum size is 100MB." & vbCrLf & vbCrLf & _
                               "Please make sure to use a correct wallpaper base on your computer and monitor specification.", MsgBoxStyle.Exclamation, "Background")
                        txt_AppBackground.Text = ""

                    End If
                Else
                End If
            Catch ex As Exception
                txt_AppBackground.Text = ""
                If cb_AdvBackground.CheckState = CheckState.Unchecked Then
                    MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Traditional Background")
                Else
                    MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Diskless Background")
                End If
            End Try

        End If
    End Sub

    Private Sub btn_closedApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_closedApp.Click
        ' This follows the same pattern as the About button, using the closing-security form.
        Me.Enabled = False
        frm_ClosedSecurity.Show()
    End Sub

    Private Sub bnt_fontSN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnt_fontSN.Click
        ' Passing Me makes this form the dialog's owner. The name, size and style are kept in
        ' class fields, and the labels show them. The style label uses the enum's name text, for
        ' example "Bold, Italic".
        If FontDialog1.ShowDialog(Me) = DialogResult.OK Then
            SNfname = FontDialog1.Font.Name
            SNfsize = FontDialog1.Font.Size
            SNfStyle = FontDialog1.Font.Style
            lbl_SNfname.Text = SNfname
            lbl_SNfsize.Text = SNfsize
            lbl_SNfStyle.Text = SNfStyle.ToString
        End If
    End Sub

    Private Sub bnt_fontPN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnt_fontPN.Click
        ' This works the same way for the second font, whose fields start with PN.
        If FontDialog2.ShowDialog(Me) = DialogResult.OK Then
            PNfname = FontDialog2.Font.Name
            PNfsize = FontDialog2.Font.Size
            PNfStyle = FontDialog2.Font.Style
            lbl_PNfname.Text = PNfname
            lbl_PNfsize.Text = PNfsize
            lbl_PNfStyle.Text = PNfStyle.ToString
        End If
    End Sub

    Private Sub btn_LSPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_LSPreview.Click
        frm_AutoShutdown.Lockscreen_Preview()
    End Sub

    Private Sub cb_ShowLockscreen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_ShowLockscreen.CheckedChanged
        ' The animation choice and the preview apply only while the lock screen is shown.
        If cb_ShowLockscreen.CheckState = CheckState.Checked Then
            cb_LsAnimation.Enabled = True
            btn_LSPreview.Enabled = True
        Else : cb_LsAnimation.Enabled = False
            btn_LSPreview.Enabled = False
        End If
    End Sub

    Private Sub cb_LsAnimation_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_LsAnimation.Leave
        ' The combo text maps to an index from 0 to 3: None is 0, Fade out Fade in is 1, Fade out
        ' is 2 and Fade in is 3. Any other text leaves LSAnimation unchanged. The mapping runs
        ' only when focus leaves the combo.
        If cb_LsAnimation.Text = "None" Then
            LSAnimation = 0
        ElseIf cb_LsAnimation.Text = "Fade out Fade in" Then
            LSAnimation = 1
        ElseIf cb_LsAnimation.Text = "Fade out" Then
            LSAnimation = 2
        ElseIf cb_LsAnimation.Text = "Fade in" Then
            LSAnimation = 3
        End If
    End Sub

    Private Sub cb_autoshutdown_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_autoshutdown.CheckedChanged
        ' RGB bars need both auto shutdown and timer bars. For example, auto shutdown on with
        ' timer bars off leaves RGB bars disabled.
        If cb_autoshutdown.CheckState = CheckState.Checked Then
            n_shutdowntime.Enabled = True
            cb_timerbars.Enabled = True
            If cb_timerbars.CheckState = CheckState.Checked Then
                cb_RGBbars.Enabled = True
            Else
                cb_RGBbars.Enabled = False
            End If
        Else
            n_shutdowntime.Enabled = False
            cb_timerbars.Enabled = False
            cb_RGBbars.Enabled = False
        End If
    End Sub

    Private Sub cb_NAUEnable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_NAUEnable.CheckedChanged
        If cb_NAUEnable.CheckState = CheckState.Checked Then
            n_NAU_ShutDownTime.Enabled = True
        Else
            n_NAU_ShutDownTime.Enabled = False
        End If

        ' The shared mute option is enabled while either idle feature is on. Both handlers repeat
        ' this test, so the result does not depend on which box changed last.
        If cb_NAUEnable.CheckState = CheckState.Checked Or cb_NIAUEnable.CheckState = CheckState.Checked Then
            cb_NAAutoMuteAudio.Enabled = True
        Else
            cb_NAAutoMuteAudio.Enabled = False
        End If
    End Sub

    Private Sub cb_NIAUEnable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_NIAUEnable.CheckedChanged
        If cb_NIAUEnable.CheckState = CheckState.Checked Then
            n_NIAU_ShutDownTime.Enabled = True
        Else
            n_NIAU_ShutDownTime.Enabled = False
        End If

        ' This is the same shared test as in the NAU handler.
        If cb_NAUEnable.CheckState = CheckState.Checked Or cb_NIAUEnable.CheckState = CheckState.Checked Then
            cb_NAAutoMuteAudio.Enabled = True
        Else
            cb_NAAutoMuteAudio.Enabled = False
        End If
    End Sub

    Private Sub n_shutdowntime_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles n_shutdowntime.Leave
        ' Values under 15 are reset to 60 and the field gets focus back. 15 itself passes, so 14
        ' becomes 60 while 15 stays.
        If n_shutdowntime.Value < 15 Then
            MsgBox("Shutdown timer must be greater than 15 sec!", MsgBoxStyle.Exclamation)
            n_shutdowntime.Value = 60
            n_shutdowntime.Focus()
        End If
    End Sub
    Private Sub n_noti1_shutdowntime_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles n_noti1_shutdowntime.Leave
        ' The notification shutdown time has the same 15-second floor and 60-second default.
        If n_noti1_shutdowntime.Value < 15 Then
            MsgBox("Notification Shutdown timer must be greater than 15 sec!", MsgBoxStyle.Exclamation)
            n_noti1_shutdowntime.Value = 60
            n_noti1_shutdowntime.Focus()
        End If
    End Sub
    Private Sub n_AppCoinMinRate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles n_AppCoinMinRate.Leave
        ' A minute rate of zero or less is reset to 5.
        If n_AppCoinMinRate.Value <= 0 Then
            MsgBox("Minute rate must be greater than 0 in Coin Counter!", MsgBoxStyle.Exclamation)
            n_AppCoinMinRate.Value = 5
            n_AppCoinMinRate.Focus()
        End If
    End Sub
    Private Sub n_NAU_ShutDownTime_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles n_NAU_ShutDownTime.Leave
        ' This timer has a floor of 15 and a default of 30, so 10 becomes 30.
        If n_NAU_ShutDownTime.Value < 15 Then
            MsgBox("No Active user Shutdown timer must be greater than 15 sec!", MsgBoxStyle.Exclamation)
            n_NAU_ShutDownTime.Value = 30
            n_NAU_ShutDownTime.Focus()
        End If
    End Sub

    Private Sub n_NIAU_ShutDownTime_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles n_NIAU_ShutDownTime.Leave
        ' Here the floor and the default are both 60, so 59 becomes 60.
        If n_NIAU_ShutDownTime.Value < 60 Then
            MsgBox("Unusual kboard and mouse activity Shutdown timer must be greater than 60 sec!", MsgBoxStyle.Exclamation)
            n_NIAU_ShutDownTime.Value = 60
            n_NIAU_ShutDownTime.Focus()

        End If
    End Sub

    Private Sub cb_timerbars_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_timerbars.CheckedChanged
        ' The user can toggle cb_timerbars only while it is enabled, and cb_autoshutdown enables
        ' it only while auto shutdown is checked.
        If cb_timerbars.CheckState = CheckState.Checked Then
            cb_RGBbars.Enabled = True
        Else
            cb_RGBbars.Enabled = False
        End If
    End Sub
End Class
