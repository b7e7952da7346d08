' Edits the shutdown program's settings in one window. On Load, every control is filled from
' frm_AutoShutdown's public fields, and the Task Manager and logoff boxes are filled from the
' Windows policy registry values. The color, font and animation fields hold the working choices
' between Load and save. Saving checks the admin password, writes each value as text under
' frm_AutoShutdown's two registry keys, has frm_AutoShutdown reload them and apply the two policy
' boxes, then closes. Run_diagnostic and spClose1 let frm_Diagnostic use the device while this
' window waits.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Setting
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Load and save treat this box like cb_AppShopNameRGB, as a "YES"/"NO" value under
    ''' AppPCNameRGB.
    ''' </summary>
    Friend WithEvents cb_AppPCNameRGB As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Working color channels for lbl_sample (R, G, B) and lbl_sample2 (the set ending in 2). They
    ''' are copied from frm_AutoShutdown when this form instance is constructed and kept as strings.
    ''' They are converted to numbers only when Load passes them to Color.FromArgb, and save writes
    ''' them back as they stand.
    ''' </summary>
    Public TextColorValueR As String = frm_AutoShutdown.AppTextColorR
    Public TextColorValueG As String = frm_AutoShutdown.AppTextColorG
    Public TextColorValueB As String = frm_AutoShutdown.AppTextColorB
    Public TextColorValueR2 As String = frm_AutoShutdown.AppTextColorR2
    Public TextColorValueG2 As String = frm_AutoShutdown.AppTextColorG2
    Public TextColorValueB2 As String = frm_AutoShutdown.AppTextColorB2
    ''' <summary>
    ''' The SN set feeds the lbl_SNf labels and the PN set the lbl_PNf labels. Save stores size and
    ''' style as integer text, so a style of Bold Or Italic (1 + 2) is written as "3".
    ''' </summary>
    Public SNfname As String
    Public SNfsize As Integer
    Public SNfStyle As FontStyle
    Public PNfname As String
    Public PNfsize As Integer
    Public PNfStyle As FontStyle
    ''' <summary>
    ''' Save writes this field, not cb_LsAnimation's current SelectedIndex.
    ''' </summary>
    Public LSAnimation As Integer
    Dim DGR_Count As Integer
    Dim Activate_notischeduler As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Form dispose itself even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Fills every control from frm_AutoShutdown's fields. The two policy boxes are read from their
    ''' Windows policy values.
    ''' </summary>
    Private Sub frm_Setting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Most settings are stored as "YES"/"NO", so each box is checked only on an exact "YES".
        ' Any other text, including an empty one, leaves it clear.
        With frm_AutoShutdown
            txt_adminpassword.Text = .AppAdminPassword
            txt_adminrepassword.Text = .AppAdminPassword
            cb_enable.Text = .AppEnabled
            cb_runonstartup.Checked = .AppRunOnStartup = "YES"
            cb_services.Checked = .AppServices = "YES"
            cb_securefolder.Checked = .AppSecureFolder = "YES"
            cb_disablepoweroption.Checked = .Appdisablepoweroption = "YES"
            ' The policy value defaults to 0 when missing, so only a stored 1 checks these boxes.
            cb_disabletaskmanager.Checked = My.Computer.Registry.GetValue(frm_AutoShutdown.PoliciesKey & "System", "DisableTaskMgr", 0) = 1
            cb_disablelogoff.Checked = My.Computer.Registry.GetValue(frm_AutoShutdown.PoliciesKey & "Explorer", "NoLogoff", 0) = 1

            cb_AdvBackground.Checked = .AppAdvBackground = "YES"
            txt_AppBackground.Text = .AppBackground
            txt_AppShopName.Text = .AppShopName
            cb_UsePcName.Checked = .AppUsePcName = "YES"
            ' When the machine name is in use, the box shows Environment.MachineName and is
            ' locked. The stored AppPcName is then neither shown nor overwritten on save.
            If cb_UsePcName.Checked Then
                txt_AppPcName.Text = Environment.MachineName
                txt_AppPcName.Enabled = False
            Else
                txt_AppPcName.Text = .AppPcName
            End If
            txt_AppBannerMsg1.Text = .AppBannerMsg1
            txt_AppBannerMsg2.Text = .AppBannerMsg2
            ' The string channels are converted to integers here. Each must lie from 0 to 255, or
            ' FromArgb throws and the rest of Load does not run.
            lbl_sample.ForeColor = Color.FromArgb(TextColorValueR, TextColorValueG, TextColorValueB)
            lbl_sample2.ForeColor = Color.FromArgb(TextColorValueR2, TextColorValueG2, TextColorValueB2)
            cb_AppShopNameRGB.Checked = .AppShopNameRGB = "YES"
            cb_AppPCNameRGB.Checked = .AppPCNameRGB = "YES"
            SNfname = .AppfontSNfname
            SNfsize = .AppfontSNfsize
            SNfStyle = .AppfontSNfStyle
            lbl_SNfname.Text = SNfname
            lbl_SNfsize.Text = SNfsize
            lbl_SNfStyle.Text = SNfStyle.ToString
            PNfname = .AppfontPNfname
            PNfsize = .AppfontPNfsize
            PNfStyle = .AppfontPNfStyle
            lbl_PNfname.Text = PNfname
            lbl_PNfsize.Text = PNfsize
            lbl_PNfStyle.Text = PNfStyle.ToString
            cb_autoshutdown.Checked = .AppAutoShutdown = "YES"
            ' Each NumericUpDown value must lie within that control's Minimum and Maximum, or
            ' setting it throws.
            n_shutdowntime.Value = .AppShutDownTime
            cb_timerbars.Checked = .AppTimerbarEnable = "YES"
            cb_RGBbars.Checked = .AppRGBbar = "YES"
            cb_ShowLockscreen.Checked = .AppShowLockScreen = "YES"
            cb_AutoMuteAudio.Checked = .AppMuteAudio = "YES"
            ' The combo items stand in the order of the codes 0 to 3.
            LSAnimation = .AppLSAnimation
            cb_LsAnimation.SelectedIndex = LSAnimation

            cb_noti1_enable.Checked = .AppNoti1Enable = "YES"
            cb_noti1_msgbox.Checked = .AppNoti1Msgbox = "YES"
            cb_noti1_lockedscr.Checked = .AppNoti1lockedscr = "YES"
            cb_noti1_shutdown.Checked = .AppNoti1Shutdown = "YES"
            n_noti1_shutdowntime.Value = .AppNoti1ShutdownTime
            ' Only schedules with a non-empty first cell become grid rows, so blank stored slots
            ' do not appear in dg_1.
            For Each sched As String() In .Noti_Schedules()
                If sched(0) <> "" Then dg_1.Rows.Add(sched)
            Next
            lbl_scount.Text = dg_1.Rows.Count

            cb_coincounter.Checked = .AppCoinCounterEnable = "YES"
            cb_AdvCoinCounter.Checked = .AppAdvCoinCounter = "YES"
            txt_logfilepath.Text = .AppCoinCounterPath
            n_AppCoinMinRate.Value = .AppCoinMinRate
            cb_coincountershow.Checked = .AppCoinCounterShow = "YES"
            ' This copies the count shown on the main form's label; it is not a stored setting.
            lbl_coincount.Text = .lbl_coincount.Text

            cb_NAUEnable.Checked = .AppNAUEnable = "YES"
            n_NAU_ShutDownTime.Value = .AppNAUShutDownTime
            cb_NIAUEnable.Checked = .AppNIAUEnable = "YES"
            n_NIAU_ShutDownTime.Value = .AppNIAUShutDownTime
            cb_NAAutoMuteAudio.Checked = .AppAUMuteAudio = "YES"
            ' Last, so that the device's rules for the groups above stand.
            cb_DeviceDetection.Text = .AppDeviceDetection
        End With
    End Sub

    ''' <summary>
    ''' Inverse of Load's = "YES" test. A checked box saves "YES" and a cleared one "NO", so a value
    ''' loaded as anything other than "YES" is saved back as "NO".
    ''' </summary>
    Private Function YesNo(ByVal box As CheckBox) As String
        If box.Checked Then Return "YES"
        Return "NO"
    End Function

    ''' <summary>
    ''' Writes every value back where frm_AutoShutdown's Load_Settings reads it, then lets it reload
    ''' and applies the security options. A password that is empty or differs from its repeat saves
    ''' nothing.
    ''' </summary>
    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click
        ' Runs before any write, so a rejected password leaves every stored value as it was.
        If txt_adminpassword.Text = "" Or txt_adminpassword.Text <> txt_adminrepassword.Text Then
            MsgBox("Password and Re-Password must be the same and must not be empty!", MsgBoxStyle.Exclamation, "Setting")
            Exit Sub
        End If
        ' k and s are the two registry key paths. Each value goes under the key from which
        ' frm_AutoShutdown reads it back.
        Const k As String = frm_AutoShutdown.DravinorKey
        Const s As String = frm_AutoShutdown.PersonalizationKey
        With My.Computer.Registry
            .SetValue(k, "AppAdminPassword", txt_adminpassword.Text)
            ' The enable and device-detection settings are saved as their combo text rather than
            ' as "YES"/"NO".
            .SetValue(s, "Delbane", cb_enable.Text)
            .SetValue(s, "NoitcetedEcived", cb_DeviceDetection.Text)
            .SetValue(s, "PutratsnONuR", YesNo(cb_runonstartup))
            .SetValue(s, "Secivres", YesNo(cb_services))
            .SetValue(s, "RedlofEruces", YesNo(cb_securefolder))
            .SetValue(s, "noitporewopelbasid", YesNo(cb_disablepoweroption))
            .SetValue(s, "elbanEUAN", YesNo(cb_NAUEnable))
            .SetValue(s, "elbanEUAIN", YesNo(cb_NIAUEnable))

            .SetValue(k, "AppAdvBackground", YesNo(cb_AdvBackground))
            .SetValue(k, "AppBackground", txt_AppBackground.Text)
            .SetValue(k, "AppShopName", txt_AppShopName.Text)
            .SetValue(k, "AppUsePcName", YesNo(cb_UsePcName))
            ' AppPcName is written only when typed by hand. With the machine name in use, the
            ' previously stored name stays.
            If cb_UsePcName.Checked = False Then .SetValue(k, "AppPcName", txt_AppPcName.Text)
            .SetValue(k, "AppBannerMsg1", txt_AppBannerMsg1.Text)
            .SetValue(k, "AppBannerMsg2", txt_AppBannerMsg2.Text)
            .SetValue(k, "AppTextColorR", TextColorValueR)
            .SetValue(k, "AppTextColorG", TextColorValueG)
            .SetValue(k, "AppTextColorB", TextColorValueB)
            .SetValue(k, "AppTextColorR2", TextColorValueR2)
            .SetValue(k, "AppTextColorG2", TextColorValueG2)
            .SetValue(k, "AppTextColorB2", TextColorValueB2)
            .SetValue(k, "AppShopNameRGB", YesNo(cb_AppShopNameRGB))
            .SetValue(k, "AppPCNameRGB", YesNo(cb_AppPCNameRGB))
            .SetValue(k, "AppfontSNfname", SNfname)
            ' Numbers are stored as text, and each font style is first turned into its integer
            ' flag value.
            .SetValue(k, "AppfontSNfsize", CStr(SNfsize))
            .SetValue(k, "AppfontSNfStyle", CStr(CInt(SNfStyle)))
            .SetValue(k, "AppfontPNfname", PNfname)
            .SetValue(k, "AppfontPNfsize", CStr(PNfsize))
            .SetValue(k, "AppfontPNfStyle", CStr(CInt(PNfStyle)))
            .SetValue(k, "AppAutoShutdown", YesNo(cb_autoshutdown))
            .SetValue(k, "AppShutDownTime", CStr(n_shutdowntime.Value))
            .SetValue(k, "AppTimerbarEnable", YesNo(cb_timerbars))
            .SetValue(k, "AppRGBbar", YesNo(cb_RGBbars))
            .SetValue(k, "AppShowLockScreen", YesNo(cb_ShowLockscreen))
            .SetValue(k, "AppMuteAudio", YesNo(cb_AutoMuteAudio))
            .SetValue(k, "AppLSAnimation", CStr(LSAnimation))

            .SetValue(k, "AppNoti1Enable", YesNo(cb_noti1_enable))
            .SetValue(k, "AppNoti1Msgbox", YesNo(cb_noti1_msgbox))
            .SetValue(k, "AppNoti1lockedscr", YesNo(cb_noti1_lockedscr))
            .SetValue(k, "AppNoti1Shutdown", YesNo(cb_noti1_shutdown))
            .SetValue(k, "AppNoti1ShutdownTime", CStr(n_noti1_shutdowntime.Value))
            ' Row 1 goes to AppNoti1Sched1, AppNoti1FromTime, AppNoti1ToTime and AppNoti1Message;
            ' rows 2 and 3 to the names ending in 2 and 3. A missing row clears its values.
            For i As Integer = 0 To 2
                ' Sched always takes i + 1, while the other three names get a suffix only from the
                ' second row on. For i = 0, n is "", giving AppNoti1Sched1 and AppNoti1FromTime.
                ' For i = 2, n is "3", giving AppNoti1Sched3 and AppNoti1FromTime3.
                Dim n As String = IIf(i = 0, "", CStr(i + 1))
                Dim cells() As String = {"", "", "", ""}
                ' Rows past the third are not saved. For a row that exists, each of its first four
                ' cells is converted to String.
                If i < dg_1.Rows.Count Then
                    For c As Integer = 0 To 3
                        cells(c) = dg_1.Rows(i).Cells(c).Value
                    Next
                End If
                .SetValue(k, "AppNoti1Sched" & (i + 1), cells(0))
                .SetValue(k, "AppNoti1FromTime" & n, cells(1))
                .SetValue(k, "AppNoti1ToTime" & n, cells(2))
                .SetValue(k, "AppNoti1Message" & n, cells(3))
            Next

            .SetValue(k, "AppCoinCounterEnable", YesNo(cb_coincounter))
            .SetValue(k, "AppAdvCoinCounter", YesNo(cb_AdvCoinCounter))
            .SetValue(k, "AppCoinCounterPath", txt_logfilepath.Text)
            .SetValue(k, "AppCoinMinRate", CStr(n_AppCoinMinRate.Value))
            .SetValue(k, "AppCoinCounterShow", YesNo(cb_coincountershow))
            .SetValue(k, "AppNAUShutDownTime", CStr(n_NAU_ShutDownTime.Value))
            .SetValue(k, "AppNIAUShutDownTime", CStr(n_NIAU_ShutDownTime.Value))
            .SetValue(k, "AppAUMuteAudio", YesNo(cb_NAAutoMuteAudio))
        End With
        ' The order matters. Values are written first so that Load_Settings reads the new ones.
        ' The two policy boxes are not stored here but are passed straight to Apply_Security.
        frm_AutoShutdown.Load_Settings()
        frm_AutoShutdown.Apply_Security(cb_disabletaskmanager.Checked, cb_disablelogoff.Checked)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the device test. This window stays disabled until frm_Diagnostic closes.
    ''' </summary>
    Public Sub Run_diagnostic()
        ' frm_Diagnostic is shown without blocking, so disabling this window is what keeps the
        ' user out of it meanwhile.
        Me.Enabled = False
        frm_Diagnostic.Show()
    End Sub

    ''' <summary>
    ''' Frees this window's port for the device test, as frm_Diagnostic.spClose1 does for its own.
    ''' </summary>
    Public Sub spClose1()
        ' Any error while closing is ignored. The port is closed and disposed only when it reports
        ' itself open.
        Try
            If spObj1.IsOpen = True Then
                spObj1.Close()
                spObj1.Dispose()
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
