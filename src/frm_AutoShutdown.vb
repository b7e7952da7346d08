' Runs a shop PC's lock screen and shutdown countdown: on load it reads every setting from two
' registry keys into public fields, then two one-second timers drive the rest. LoopTimer reads the
' chosen device (the COM1 DSR line, or whether WMI sees a mouse or keyboard), locks through
' Device_Disconnected when the reading turns to no time left and unlocks through Device_Connected
' when it turns back, then runs the notification schedules and the idle checks. A global low-level
' keyboard hook watches for Home on the locked screen to open a password box, and the right
' password brings up the admin window and releases input. RunTimer keeps the Run entry and ends
' Task Manager while enabled, and Apply_Security writes the policy values after the settings
' window saves. Options are held as "YES"/"NO" strings and numbers as strings, converted where
' they are used.
Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Security.Principal
Imports System.Security
Imports System.Diagnostics
Imports System.Management
Imports System.IO.Ports

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_AutoShutdown
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Standard designer disposal: the component container is released only on an explicit
        ' dispose, and the base form is disposed even if that throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WM_APPCOMMAND carries the command in the high word of lParam, hence the values shifted left
    ''' by 16 bits.
    ''' </summary>
    Private Const APPCOMMAND_VOLUME_MUTE As Integer = &H80000
    Private Const APPCOMMAND_VOLUME_UP As Integer = &HA0000
    Private Const APPCOMMAND_VOLUME_DOWN As Integer = &H90000
    Private Const WM_APPCOMMAND As Integer = &H319

    Dim LastValue As String
    Dim LastValueR As String
    Dim LastValueR1 As String
    Dim Changecol As Integer
    Dim Changesiz As Integer
    Dim DeviceDetection As String
    ''' <summary>
    ''' Set by the admin lock button and cleared by a correct password.
    ''' </summary>
    Dim adminlocked As Boolean
    ''' <summary>
    ''' While True, LoopTimer ignores device changes so that only the end of the notification window
    ''' unlocks the screen.
    ''' </summary>
    Dim noti1locked As Boolean

    ''' <summary>
    ''' Public settings fields filled by Load_Settings; switches hold "YES" or "NO" and are compared
    ''' as text everywhere.
    ''' </summary>
    Public AppBackground As String
    Public AppShutDownTime As String
    Public AppShopName As String
    Public AppPcName As String
    Public AppBannerMsg1 As String
    Public AppBannerMsg2 As String

    Public AppTextColorR As String
    Public AppTextColorG As String
    Public AppTextColorB As String

    Public AppTextColorR2 As String
    Public AppTextColorG2 As String
    Public AppTextColorB2 As String
    Public AppAutoShutdown As String
    Public AppShowLockScreen As String
    Public AppShopNameRGB As String
    Public AppPCNameRGB As String
    Public AppMuteAudio As String

    Public AppNoti1FromTime As String
    Public AppNoti1ToTime As String
    Public AppNoti1FromTime2 As String
    Public AppNoti1ToTime2 As String
    Public AppNoti1FromTime3 As String
    Public AppNoti1ToTime3 As String
    Public AppNoti1lockedscr As String
    Public AppNoti1Msgbox As String
    Public AppNoti1Shutdown As String
    Public AppNoti1Enable As String
    Public AppNoti1Message As String
    Public AppNoti1Message2 As String
    Public AppNoti1Message3 As String
    Public AppNoti1ShutdownTime As String
    Public AppCoinCounterEnable As String
    Public AppCoinCounterPath As String
    Public AppCoinMinRate As String
    Public AppCoinCounterShow As String
    Public AppUsePcName As String
    Public AppAdvBackground As String
    Public AppAdvCoinCounter As String
    Public AppfontSNfname As String
    Public AppfontSNfsizeTest As Boolean
    Public AppfontSNfsize As Integer
    Public AppfontSNfStyleTest As Boolean
    Public AppfontSNfStyle As FontStyle
    Public AppfontPNfname As String
    Public AppfontPNfsizeTest As Boolean
    Public AppfontPNfsize As Integer
    Public AppfontPNfStyleTest As Boolean
    Public AppfontPNfStyle As FontStyle
    Public AppLSAnimation As String
    Public AppTimerbarEnable As String
    Public AppRGBbar As String
    Public AppNAUShutDownTime As String
    Public AppNIAUShutDownTime As String
    Public AppAUMuteAudio As String
    Public AppNoti1Sched1 As String
    Public AppNoti1Sched2 As String
    Public AppNoti1Sched3 As String
    Public AppEnabled As String
    Public AppAdminPassword As String
    Public AppLocation As String
    Public AppDeviceDetection As String
    Public Appdisablepoweroption As String
    Public AppRunOnStartup As String
    Public AppSecureFolder As String
    Public AppServices As String
    Public AppNAUEnable As String
    Public AppNIAUEnable As String
    ''' <summary>
    ''' Each ...TEST flag is set through Number's ByRef argument and tells whether the stored value
    ''' was numeric or the default was used.
    ''' </summary>
    Public AppShutDownTimeTEST As Boolean
    Public AppNoti1ShutdownTimeTEST As Boolean
    Public AppCoinMinRateTEST As Boolean
    Public AppNAUShutDownTimeTEST As Boolean
    Public AppNIAUShutDownTimeTEST As Boolean

    ''' <summary>
    ''' Seconds left in the current coin period; both are reset from AppCoinMinRate * 60 in
    ''' Load_Settings and Device_Connected.
    ''' </summary>
    Dim CoinCounterTimer As Integer
    Dim AppCoinSecRate As Integer

    Dim AppTextColorRTEST As Boolean
    Dim AppTextColorGTEST As Boolean
    Dim AppTextColorBTEST As Boolean
    Dim AppTextColorRTEST2 As Boolean
    Dim AppTextColorGTEST2 As Boolean
    Dim AppTextColorBTEST2 As Boolean

    Dim p() As Diagnostics.Process        'diklarasikan untuk check process yang berjalan (mengecek aplikasi lain yang aktif)
    Dim p1() As Diagnostics.Process        'diklarasikan untuk check process yang berjalan (mengecek aplikasi lain yang aktif)
    Dim p0() As Diagnostics.Process        'diklarasikan untuk check process yang berjalan (mengecek aplikasi lain yang aktif)

    ''' <summary>
    ''' True while time is left and the screen is unlocked; LoopTimer compares each device reading
    ''' with it, so it acts only on a change.
    ''' </summary>
    Private connected As Boolean
    Dim DeActivateNotification As String

    Dim CoinCounterStart As Boolean

    Dim CatchErrorMessage As String
    ''' <summary>
    ''' Set when a device read or an unlock throws; LoopTimer then returns with itself stopped.
    ''' </summary>
    Dim ComError As Boolean

    ''' <summary>
    ''' When LSPreview is True, BannerTimer takes its colour switches from the settings window's
    ''' check boxes instead of the saved values.
    ''' </summary>
    Dim LSPreview As Boolean
    Dim LSAnimation As Boolean
    ''' <summary>
    ''' Opacity step per second, 1 / AppShutDownTime.
    ''' </summary>
    Dim LSOpacity As Double

    ''' <summary>
    ''' The executable path written as the Run value.
    ''' </summary>
    Dim TempRunOnStartupPath As String
    Public TempAdminPassword As String

    Public appData As String
    Dim sumofidletime As TimeSpan
    Dim LastLastIdletime As Integer
    ''' <summary>
    ''' Consecutive loop ticks that each saw input within the last second; reset by any tick with a
    ''' second or more idle.
    ''' </summary>
    Public MKidletime As Integer
    ''' <summary>
    ''' True while the no-active-user window is up; the loop skips Check_ActiveUser until it is
    ''' False again.
    ''' </summary>
    Public NAUActivate As Boolean
    Dim it As Integer
    Dim progval As Integer
    Dim Changebarcol As Integer
    Dim NIdleAUTimer As Double
    Dim LocX As Integer
    Dim LocY As Integer

    Dim AUx As System.Random
    Dim AUy As System.Random

    ''' <summary>
    ''' True from the first tick inside a schedule window until the first tick outside it, so a
    ''' window shows its message once.
    ''' </summary>
    Dim ActivateAppNoti As Boolean
    ''' <summary>
    ''' True while the password box is open; the box's Leave handler takes focus back while it is
    ''' set.
    ''' </summary>
    Dim AdminLogin As Boolean
    Public CamefromAdminLogin As Boolean

    ''' <summary>
    ''' Reset to 15 by every key in the password box and on each lock or unlock.
    ''' </summary>
    Private AdminLoginTimer As Integer
    Public AppVersion As String

    ''' <summary>
    ''' Release_Input passes False, which converts to 0 and so unblocks keyboard and mouse input.
    ''' </summary>
    Private Declare Function BlockInput Lib "user32" (ByVal fBlock As Integer) As Integer

    Private Declare Sub keybd_event Lib "user32" (ByVal bVk As Byte, ByVal bScan As Byte, ByVal dwFlags As Integer, ByVal dwExtraInfo As IntPtr)

    ''' <summary>
    ''' Fills dwTime with the tick count, in milliseconds, of the last keyboard or mouse input;
    ''' cbSize must be set first.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="GetLastInputInfo")> _
    Public Shared Function GetLastInputInfo(ByRef plii As LASTINPUTINFO) As Boolean
    End Function

    ''' <summary>
    ''' Takes handles as Integer; used to send the progress bar state message to the timer bars.
    ''' </summary>
    Public Declare Function snd Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    Private Const KEYEVENTF_EXTENDEDKEY As Long = 1
    Private Const KEYEVENTF_KEYUP As Long = &H2 'Key up flag
    Private Const VK_LWIN As Byte = 91 'Left Windows key code (Microsoft Natural Keyboard)
    ''' <summary>
    ''' Hook type 13 is the low-level keyboard hook, which sees keys system-wide; WM_KEYUP is
    ''' matched in HookCallback.
    ''' </summary>
    Private Const WH_KEYBOARD_LL As Integer = 13
    Private Const WM_KEYUP = &H101

    ''-------------------------- idle mouse and keyboard
    Dim idletime As Integer
    Dim lastInputInf As LASTINPUTINFO

    ''' <summary>
    ''' Must match the Win32 LASTINPUTINFO layout: two 32-bit unsigned fields.
    ''' </summary>
    Public Structure LASTINPUTINFO
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U4)> _
        Public cbSize As Int32
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U4)> _
        Public dwTime As Int32
    End Structure

    Public Delegate Function LowLevelKeyboardProc(ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr

    ''' <summary>
    ''' Registered with thread 0 and a module handle, so the hook applies to all desktop threads.
    ''' </summary>
    Public Declare Auto Function SetWindowsHookEx Lib "user32.dll" ( _
      ByVal idHook As Integer, _
      ByVal lpfn As LowLevelKeyboardProc, _
      ByVal hMod As IntPtr, _
      ByVal dwThreadId As UInteger) As IntPtr

    Public Declare Auto Function UnhookWindowsHookEx Lib "user32.dll" ( _
    ByVal hhk As IntPtr) As IntPtr

    Public Declare Auto Function CallNextHookEx Lib "user32.dll" ( _
    ByVal hhk As IntPtr, _
    ByVal nCode As Integer, _
    ByVal wParam As IntPtr, _
    ByVal lParam As IntPtr) As IntPtr

    Public Declare Auto Function GetModuleHandle Lib "kernel32.dll" ( _
    ByVal lpModuleName As String) As IntPtr

    ''' <summary>
    ''' Used for the volume commands, sent to this form's own window handle.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="SendMessageW")> _
    Public Shared Function SendMessageW(hWnd As IntPtr, Msg As System.Int32, wParam As IntPtr, lParam As IntPtr) As IntPtr
    End Function

    Private Const RunKey As String = "HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Run"
    Public Const DravinorKey As String = "HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR"
    Public Const PersonalizationKey As String = "HKEY_LOCAL_MACHINE\SOFTWARE\SystemHostProtocol\SystemPersonalization"
    ''' <summary>
    ''' Ends in a backslash so "System" and "Explorer" can be appended as subkey names.
    ''' </summary>
    Public Const PoliciesKey As String = "HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\"
    Dim NotiMessage As String

    Private Sub frm_AutoShutdown_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Check_registry runs first so the values Load_Settings reads already exist.
        Check_registry()
        Load_Settings()
        AppVersion = My.Application.Info.Version.ToString
        lbl_appversion.Text = "Ver:" & AppVersion
        TempRunOnStartupPath = Application.ExecutablePath
        ' The device is taken to have time left until the loop reads otherwise.
        connected = True
        ' Both loops tick once a second; LoopTimer stops itself at the start of every tick and
        ' restarts only at the end of a tick that completes.
        RunTimer.Interval = 1000
        RunTimer.Start()
        LoopTimer.Interval = 1000
        LoopTimer.Start()
    End Sub

    ''' <summary>
    ''' Returns the stored number, or the default when it does not parse; parsed tells which.
    ''' </summary>
    Private Function Number(ByVal value As Object, ByVal fallback As String, ByRef parsed As Boolean) As String
        ' IsNumeric is False for Nothing, so a missing value also falls back; e.g. a stored "abc"
        ' for AppShutDownTime gives "60" and parsed False.
        parsed = IsNumeric(value)
        If parsed Then Return value
        Return fallback
    End Function

    ''' <summary>
    ''' Reads every setting from where Check_registry writes it into its field and shows it. The
    ''' settings window calls it again after a save.
    ''' </summary>
    Public Sub Load_Settings()
        Const k As String = DravinorKey
        Const s As String = PersonalizationKey
        With My.Computer.Registry
            AppBackground = .GetValue(k, "AppBackground", "")
            ' The second argument to GetValue is the value name and the third the default returned
            ' when the value is absent.
            AppShutDownTime = Number(.GetValue(k, "AppShutDownTime", Nothing), "60", AppShutDownTimeTEST)
            AppShopName = .GetValue(k, "AppShopName", "COMPUTER SHOP NAME")
            AppPcName = .GetValue(k, "AppPcName", "PC Name")
            AppBannerMsg1 = .GetValue(k, "AppBannerMsg1", "")
            AppBannerMsg2 = .GetValue(k, "AppBannerMsg2", "")
            ' The colour values end up in Color.FromArgb, which only accepts 0 to 255 for each
            ' channel.
            AppTextColorR = Number(.GetValue(k, "AppTextColorR", Nothing), "255", AppTextColorRTEST)
            AppTextColorG = Number(.GetValue(k, "AppTextColorG", Nothing), "255", AppTextColorGTEST)
            AppTextColorB = Number(.GetValue(k, "AppTextColorB", Nothing), "255", AppTextColorBTEST)
            AppTextColorR2 = Number(.GetValue(k, "AppTextColorR2", Nothing), "255", AppTextColorRTEST2)
            AppTextColorG2 = Number(.GetValue(k, "AppTextColorG2", Nothing), "255", AppTextColorGTEST2)
            AppTextColorB2 = Number(.GetValue(k, "AppTextColorB2", Nothing), "255", AppTextColorBTEST2)
            AppAutoShutdown = .GetValue(k, "AppAutoShutdown", "NO")
            AppShowLockScreen = .GetValue(k, "AppShowLockScreen", "NO")
            AppShopNameRGB = .GetValue(k, "AppShopNameRGB", "YES")
            AppPCNameRGB = .GetValue(k, "AppPCNameRGB", "NO")
            AppMuteAudio = .GetValue(k, "AppMuteAudio", "NO")
            AppNoti1FromTime = .GetValue(k, "AppNoti1FromTime", "")
            AppNoti1ToTime = .GetValue(k, "AppNoti1ToTime", "")
            AppNoti1FromTime2 = .GetValue(k, "AppNoti1FromTime2", "")
            AppNoti1ToTime2 = .GetValue(k, "AppNoti1ToTime2", "")
            AppNoti1FromTime3 = .GetValue(k, "AppNoti1FromTime3", "")
            AppNoti1ToTime3 = .GetValue(k, "AppNoti1ToTime3", "")
            AppNoti1lockedscr = .GetValue(k, "AppNoti1lockedscr", "NO")
            AppNoti1Msgbox = .GetValue(k, "AppNoti1Msgbox", "YES")
            AppNoti1Shutdown = .GetValue(k, "AppNoti1Shutdown", "NO")
            AppNoti1ShutdownTime = Number(.GetValue(k, "AppNoti1ShutdownTime", Nothing), "60", AppNoti1ShutdownTimeTEST)
            AppNoti1Message = .GetValue(k, "AppNoti1Message", "")
            AppNoti1Message2 = .GetValue(k, "AppNoti1Message2", "")
            AppNoti1Message3 = .GetValue(k, "AppNoti1Message3", "")
            AppNoti1Enable = .GetValue(k, "AppNoti1Enable", "NO")
            AppCoinCounterEnable = .GetValue(k, "AppCoinCounterEnable", "NO")
            AppCoinCounterPath = .GetValue(k, "AppCoinCounterPath", "Choose ASAppLogFile Path ..")
            AppCoinMinRate = Number(.GetValue(k, "AppCoinMinRate", Nothing), "5", AppCoinMinRateTEST)
            AppCoinCounterShow = .GetValue(k, "AppCoinCounterShow", "NO")
            AppUsePcName = .GetValue(k, "AppUsePcName", "NO")
            AppAdvBackground = .GetValue(k, "AppAdvBackground", "NO")
            AppAdvCoinCounter = .GetValue(k, "AppAdvCoinCounter", "NO")
            AppfontSNfname = .GetValue(k, "AppfontSNfname", "Impact")
            AppfontSNfsize = Number(.GetValue(k, "AppfontSNfsize", Nothing), "48", AppfontSNfsizeTest)
            ' FontStyle is a flag set, so the default 5 is Bold (1) plus Underline (4); the
            ' default 1 below is Bold alone.
            AppfontSNfStyle = Number(.GetValue(k, "AppfontSNfStyle", Nothing), "5", AppfontSNfStyleTest)
            AppfontPNfname = .GetValue(k, "AppfontPNfname", "Impact")
            AppfontPNfsize = Number(.GetValue(k, "AppfontPNfsize", Nothing), "28", AppfontPNfsizeTest)
            AppfontPNfStyle = Number(.GetValue(k, "AppfontPNfStyle", Nothing), "1", AppfontPNfStyleTest)
            AppLSAnimation = .GetValue(k, "AppLSAnimation", "0")
            AppTimerbarEnable = .GetValue(k, "AppTimerbarEnable", "YES")
            AppRGBbar = .GetValue(k, "AppRGBbar", "YES")
            AppNAUShutDownTime = Number(.GetValue(k, "AppNAUShutDownTime", Nothing), "30", AppNAUShutDownTimeTEST)
            AppNIAUShutDownTime = Number(.GetValue(k, "AppNIAUShutDownTime", Nothing), "60", AppNIAUShutDownTimeTEST)
            AppAUMuteAudio = .GetValue(k, "AppAUMuteAudio", "NO")
            AppNoti1Sched1 = .GetValue(k, "AppNoti1Sched1", "")
            AppNoti1Sched2 = .GetValue(k, "AppNoti1Sched2", "")
            AppNoti1Sched3 = .GetValue(k, "AppNoti1Sched3", "")
            AppAdminPassword = .GetValue(k, "AppAdminPassword", "admin")
            ' These values come from the second key, each with its own default when absent.
            AppSecureFolder = .GetValue(s, "RedlofEruces", "NO")
            AppDeviceDetection = .GetValue(s, "NoitcetedEcived", "NONE")
            AppEnabled = .GetValue(s, "Delbane", "NO")
            AppRunOnStartup = .GetValue(s, "PutratsnONuR", "NO")
            AppServices = .GetValue(s, "Secivres", "YES")
            Appdisablepoweroption = .GetValue(s, "noitporewopelbasid", "NO")
            ' With no stored location the folder that Apply_Security hides is the one the program
            ' started from.
            AppLocation = .GetValue(s, "noitacol", Application.StartupPath)
            AppNAUEnable = .GetValue(s, "elbanEUAN", "NO")
            AppNIAUEnable = .GetValue(s, "elbanEUAIN", "NO")
        End With

        lbl_AppEnable.Text = IIf(AppEnabled = "YES", "Y", "N")
        ' The admin lock button is shown only while the program is not enabled.
        btn_adminlock.Visible = AppEnabled <> "YES"
        lbl_ShopName.Text = AppShopName
        If AppUsePcName = "YES" Then
            lbl_PcName.Text = System.Environment.MachineName
        Else
            lbl_PcName.Text = AppPcName
        End If
        lbl_banner1.Text = AppBannerMsg1
        lbl_banner2.Text = AppBannerMsg2
        lbl_ShutdownTimer.Text = AppShutDownTime
        lbl_banner1.ForeColor = Color.FromArgb(AppTextColorR, AppTextColorG, AppTextColorB)
        lbl_PcName.ForeColor = Color.FromArgb(AppTextColorR, AppTextColorG, AppTextColorB)
        lbl_banner2.ForeColor = Color.FromArgb(AppTextColorR, AppTextColorG, AppTextColorB)
        lbl_computer.ForeColor = Color.FromArgb(AppTextColorR2, AppTextColorG2, AppTextColorB2)
        lbl_ShutdownTimer.ForeColor = Color.FromArgb(AppTextColorR2, AppTextColorG2, AppTextColorB2)
        lbl_minsec.ForeColor = Color.FromArgb(AppTextColorR2, AppTextColorG2, AppTextColorB2)
        ' The bars start full: Maximum and Value both equal the countdown, e.g. 60 and 60.
        progval = AppShutDownTime
        pbr_1.Maximum = AppShutDownTime
        pbr_2.Maximum = AppShutDownTime
        pbr_1.Value = progval
        pbr_2.Value = progval
        ' Bars appear only when both the timer bar and auto shutdown are switched on.
        pbr_1.Visible = AppTimerbarEnable = "YES" And AppAutoShutdown = "YES"
        pbr_2.Visible = pbr_1.Visible
        App_background()

        ' The coin count is the first line of its file, as btn_logfile reads it in the settings.
        Dim coinfile As String = AppCoinCounterPath
        ' In advanced mode each PC has its own file in the chosen folder, e.g. folder D:\Coins on
        ' PC01 gives D:\Coins\PC01.txt.
        If AppAdvCoinCounter = "YES" Then coinfile = AppCoinCounterPath & "\" & System.Environment.MachineName & ".txt"
        Dim coins As String = ""
        If My.Computer.FileSystem.FileExists(coinfile) Then
            Using reader As New IO.StreamReader(coinfile)
                ' ReadLine returns Nothing on an empty file, and Nothing equals "" in a VB string
                ' comparison, so the label then shows 0.
                coins = reader.ReadLine()
            End Using
        End If
        lbl_coincount.Text = IIf(coins = "", 0, coins)

        ' Modes 2 and 3 fade over the whole countdown, one step a second.
        LSOpacity = 1 / CDbl(AppShutDownTime)
        ' Minutes to seconds: the default 5 gives 300.
        AppCoinSecRate = AppCoinMinRate * 60
        CoinCounterTimer = AppCoinSecRate
    End Sub

    ''' <summary>
    ''' The three notification schedules, each as days, from time, to time and message.
    ''' </summary>
    Public Function Noti_Schedules() As String()()
        ' Element order is days, from, to, message, which is how Noti_Schedule indexes each entry.
        Return {New String() {AppNoti1Sched1, AppNoti1FromTime, AppNoti1ToTime, AppNoti1Message}, _
                New String() {AppNoti1Sched2, AppNoti1FromTime2, AppNoti1ToTime2, AppNoti1Message2}, _
                New String() {AppNoti1Sched3, AppNoti1FromTime3, AppNoti1ToTime3, AppNoti1Message3}}
    End Function

    ''' <summary>
    ''' Once a second while the program is enabled: reads the cut-off device, locks on a change to
    ''' no time and unlocks on a change back, then runs the notification schedule and the idle
    ''' checks. The timer is stopped while a tick runs, as frm_Diagnostic's test timer is.
    ''' </summary>
    Private Sub LoopTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoopTimer.Tick
        ' Stopping here keeps a long tick from overlapping the next; every early Exit Sub below
        ' leaves the loop stopped.
        LoopTimer.Stop()
        ' Disabled: the loop stays off until something starts it again.
        If AppEnabled <> "YES" Then Exit Sub
        Dim timeleft As Boolean = True
        ' Cleared each tick so only this tick's errors count.
        ComError = False
        Try
            ' With DTR raised the port signals the device, and time is left while the device holds
            ' DSR.
            If AppDeviceDetection = "COM1" Then
                If spObj.IsOpen = False Then
                    spObj.PortName = "COM1"
                    spObj.DtrEnable = True
                    spObj.Open()
                End If
                timeleft = spObj.DsrHolding
            ElseIf AppDeviceDetection = "MOUSE" Then
                ' Time is left while WMI reports at least one pointing device, so unplugging it
                ' ends the time.
                timeleft = New System.Management.ManagementObjectSearcher("SELECT * FROM Win32_PointingDevice").Get().Count > 0
            ElseIf AppDeviceDetection = "KEYBOARD" Then
                ' Same test for keyboards; any other setting, such as the default NONE, keeps
                ' timeleft True.
                timeleft = New System.Management.ManagementObjectSearcher("SELECT * FROM Win32_Keyboard").Get().Count > 0
            End If
        Catch ex As Exception
            ' Any read error shows the error window and leaves the loop stopped.
            CatchErrorMessage = ex.Message
            ComError = True
            Error_Com1()
            Exit Sub
        End Try

        ' A notification lock holds until its window ends, whatever the device reads.
        If noti1locked = False Then
            ' Acts only on a change of state; repeated readings of the same state do nothing.
            If timeleft = False And connected = True Then
                ' The coin counter stops before the lock so no time is counted while locked.
                CoinCounter.Stop()
                Device_Disconnected()
            ElseIf timeleft = True And connected = False Then
                Device_Connected()
            End If
        End If
        ' Device_Connected reports its own errors through ComError, so the loop ends here in that
        ' case.
        If ComError = True Then Exit Sub

        If AppNoti1Enable = "YES" Then Noti_Schedule()
        ' Idle checks run only while unlocked and while no idle prompt is already showing.
        If connected = True And NAUActivate = False Then Check_ActiveUser()

        ' Restarted before the message box because MsgBox blocks this handler; NotiMessage is
        ' cleared first so a later tick that arrives while the box is open finds nothing to show.
        LoopTimer.Interval = 1000
        LoopTimer.Start()
        ' The message box is shown last, with the loop already running again.
        If NotiMessage <> "" Then
            Dim message As String = NotiMessage
            NotiMessage = ""
            MsgBox(message, MsgBoxStyle.Exclamation Or MsgBoxStyle.SystemModal, "Notification")
        End If
    End Sub

    ''' <summary>
    ''' Acts on the schedule whose days hold today and whose From..To window holds the time. A
    ''' window whose To is before its From passes midnight, e.g. 22:00:00 to 07:00:00.
    ''' </summary>
    Private Sub Noti_Schedule()
        ' The invariant culture gives English day abbreviations such as "Mon"; a schedule's days
        ' string matches if it contains today's, e.g. "Mon,Wed".
        Dim today As String = Now.ToString("ddd", Globalization.CultureInfo.InvariantCulture)
        ' Zero-padded 24-hour text sorts the same as the times, so string comparison works; from
        ' and to must be kept in this same form.
        Dim time As String = Format(Now, "HH:mm:ss")
        Dim message As String = Nothing
        For Each sched As String() In Noti_Schedules()
            ' Schedules with no days are skipped, and a later matching schedule overrides an
            ' earlier one's message.
            If sched(0) <> "" AndAlso sched(0).Contains(today) Then
                ' E.g. 08:00:00 to 12:00:00 matches 09:30:00 but not 12:00:00, since To is
                ' exclusive; an empty From and To never match because no time is less than "".
                If sched(1) <= sched(2) And time >= sched(1) And time < sched(2) Then message = sched(3)
                ' Midnight window: at 23:15:00 the first test holds, at 06:59:59 the second. Each
                ' side is checked against today's days only, so the morning part needs that day
                ' listed too.
                If sched(1) > sched(2) And (time >= sched(1) Or time < sched(2)) Then message = sched(3)
            End If
        Next

        If message IsNot Nothing Then
            ' The message box is shown once a window.
            If AppNoti1Msgbox = "YES" And ActivateAppNoti = False Then NotiMessage = message
            ActivateAppNoti = True
            ' Locks only a screen that is currently unlocked.
            If AppNoti1lockedscr = "YES" And connected = True Then
                noti1locked = True
                Lock_Screen()
                lbl_banner2.Text = message
                If AppNoti1Shutdown = "YES" Then
                    ' Lock_Screen hid these countdown labels, so they are shown again here for the
                    ' notification's own shutdown countdown.
                    lbl_computer.Visible = True
                    lbl_ShutdownTimer.Visible = True
                    lbl_minsec.Visible = True
                    lbl_ShutdownTimer.Text = AppNoti1ShutdownTime
                    Noti1ShutdownTimer.Interval = 1000
                    Noti1ShutdownTimer.Start()
                End If
            End If
        ElseIf ActivateAppNoti = True Then
            ' First tick after the window: reset so the next window shows its message again, and
            ' unlock only if this notification did the locking.
            ActivateAppNoti = False
            If noti1locked = True Then
                noti1locked = False
                Noti1ShutdownTimer.Stop()
                Device_Connected()
            End If
        End If
    End Sub

    ''' <summary>
    ''' No active user: no input for AppNAUShutDownTime seconds. Unusual activity: input with no
    ''' pause of a second for AppNIAUShutDownTime seconds, counted in MKidletime.
    ''' </summary>
    Private Sub Check_ActiveUser()
        If AppNAUEnable <> "YES" And AppNIAUEnable <> "YES" Then Exit Sub
        ' GetLastInputInfo needs cbSize set to the structure size before each call.
        lastInputInf.cbSize = Marshal.SizeOf(lastInputInf)
        GetLastInputInfo(lastInputInf)
        ' Both values are milliseconds; e.g. TickCount 100500 and dwTime 95000 give 5 seconds idle
        ' after integer division.
        idletime = (CLng(Environment.TickCount) - lastInputInf.dwTime) \ 1000
        If idletime < 1 Then
            ' One loop tick is a second, so AppNIAUShutDownTime 60 means 60 straight ticks each
            ' with input under a second old.
            MKidletime += 1
        Else
            MKidletime = 0
        End If
        ' No active user is tested first; the unusual-activity check runs only if that one does
        ' not fire.
        If AppNAUEnable = "YES" And idletime >= CInt(AppNAUShutDownTime) Then
            Show_NoActiveUser("It appears that there is no active user.")
        ElseIf AppNIAUEnable = "YES" And MKidletime >= CInt(AppNIAUShutDownTime) Then
            Show_NoActiveUser("It appears that there is unusual kboard and mouse Activity.")
        End If
    End Sub

    Private Sub Show_NoActiveUser(ByVal message As String)
        ' Set before the window opens so later loop ticks skip the check.
        NAUActivate = True
        MKidletime = 0
        AUx = New System.Random()
        ' Seeded from the first generator so the two do not produce the same sequence when created
        ' in the same instant.
        AUy = New System.Random(AUx.Next())
        With My.Forms.frm_NoActiveUser
            .lbl_message.Text = message
            ' The idle window starts its own countdown text at 15.
            .lbl_shutdowntime.Text = "15"
            .TopMost = True
            .Show()
            ' The cancel button lands at a random place, so it takes the mouse to reach it.
            LocX = AUx.Next(0, .ClientSize.Width - .Btn_Cancel.Width)
            LocY = AUy.Next(0, .ClientSize.Height - .Btn_Cancel.Height)
            .Btn_Cancel.Location = New Point(LocX, LocY)
            .ShutdownTime.Interval = 1000
            .ShutdownTime.Start()
        End With
        If AppAUMuteAudio = "YES" Then
            ' A step down and a step up leave the level as it was; the mute command then toggles
            ' the sound.
            SendMessageW(Me.Handle, WM_APPCOMMAND, Me.Handle, CType(APPCOMMAND_VOLUME_DOWN, IntPtr))
            SendMessageW(Me.Handle, WM_APPCOMMAND, Me.Handle, CType(APPCOMMAND_VOLUME_UP, IntPtr))
            SendMessageW(Me.Handle, WM_APPCOMMAND, Me.Handle, CType(APPCOMMAND_VOLUME_MUTE, IntPtr))
        End If
    End Sub

    ''' <summary>
    ''' Undoes Device_Disconnected when time is added: input and hook released, lock screen
    ''' hidden, countdown stopped and reset, sound restored and the coin counter started.
    ''' </summary>
    Private Sub Device_Connected()
        Try
            ' Marked connected first so the loop's comparison sees the unlocked state on the next
            ' tick.
            connected = True
            ShutdownTimer.Stop()
            BannerTimer.Stop()
            AdminLogin = False
            ' Closes any open admin login and resets its time.
            AdminLoginTimer = 15
            txt_lockpass.Visible = False
            lbl_banner2.Text = AppBannerMsg2
            lbl_ShutdownTimer.Text = AppShutDownTime
            ' The countdown and both bars are refilled, e.g. to 60 of 60.
            progval = AppShutDownTime
            pbr_1.Value = progval
            pbr_2.Value = progval
            ' Full opacity is restored and the lock window is hidden and released from the top.
            Me.Opacity = 1
            Me.TopMost = False
            Me.Hide()
            If AppMuteAudio = "YES" Then
                ' Mute toggles, so sending it again restores the sound that the lock muted.
                SendMessageW(Me.Handle, WM_APPCOMMAND, Me.Handle, CType(APPCOMMAND_VOLUME_MUTE, IntPtr))
            End If
            If AppCoinCounterEnable = "YES" Then
                ' A fresh coin period of AppCoinSecRate seconds starts on every unlock.
                CoinCounterTimer = AppCoinSecRate
                CoinCounter.Interval = 1000
                CoinCounter.Start()
            End If
            ' Keyboard and mouse are released last, once the lock window is hidden.
            Release_Input()
        Catch ex As Exception
            ' An error here ends with the error window, and LoopTimer stops on ComError.
            CatchErrorMessage = ex.Message
            ComError = True
            Error_Com1()
        End Try
    End Sub

    ''' <summary>
    ''' Locks as Device_Disconnected does, always with the lock screen shown and with no shutdown
    ''' countdown: the admin lock and the notification lock.
    ''' </summary>
    Private Sub Lock_Screen()
        ' AppShowLockScreen is forced to YES only for this call and restored at once, so the saved
        ' setting is unchanged.
        Dim showlockscreen As String = AppShowLockScreen
        AppShowLockScreen = "YES"
        Device_Disconnected()
        AppShowLockScreen = showlockscreen
        ' Runs after the lock so these locks have no shutdown countdown and no countdown labels.
        ShutdownTimer.Stop()
        lbl_computer.Visible = False
        lbl_ShutdownTimer.Visible = False
        lbl_minsec.Visible = False
    End Sub

    Public Sub Release_Input()
        ' Unblocks input and removes the keyboard hook, undoing what the lock set.
        BlockInput(False)
        UnhookWindowsHookEx(_hookID)
    End Sub

    ''' <summary>
    ''' Stops the loop and shows the normal window with the error for the admin to fix.
    ''' ShutdownTimer is left as it is: its tick shuts down on ComError.
    ''' </summary>
    Private Sub Error_Com1()
        Try
            ' The loop stays stopped; the admin must fix the error and start it again.
            LoopTimer.Stop()
            lbl_banner2.Text = "CHECK AND FIX THE APPLICATION ERROR BELOW!"
            lbl_computer.Text = CatchErrorMessage
            lbl_computer.Visible = True
            Me.TopMost = False
            Me.Show()
            Me.WindowState = FormWindowState.Normal
            ' Input is released so the admin can use the error window.
            Release_Input()
        Catch ex As Exception
        End Try
    End Sub

    Private Shared Function SetHook(ByVal proc As LowLevelKeyboardProc) As IntPtr
        ' The module handle of the running program is what SetWindowsHookEx needs for a global
        ' low-level hook.
        Using curProcess As Process = Process.GetCurrentProcess(), curModule As ProcessModule = curProcess.MainModule
            Return SetWindowsHookEx(WH_KEYBOARD_LL, proc, GetModuleHandle(curModule.ModuleName), 0)
        End Using
    End Function

    ''' <summary>
    ''' Windows calls this for each key while the lock hook is set. Home released on the locked
    ''' screen opens the admin login.
    ''' </summary>
    Private Shared Function HookCallback(ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
        ' For a low-level hook lParam points to a structure whose first 32-bit field is the
        ' virtual key code, so this matches the Home key being released.
        If nCode >= 0 AndAlso wParam = New IntPtr(WM_KEYUP) AndAlso Marshal.ReadInt32(lParam) = Keys.Home Then
            ' The callback is Shared, so it reaches the form through its default instance.
            With My.Forms.frm_AutoShutdown
                ' Acts only while locked; on an unlocked screen Home does nothing here.
                If .connected = False Then
                    .AdminLogin = True
                    .AdminLoginTimer = 15
                    .txt_lockpass.Visible = True
                    .txt_lockpass.Focus()
                End If
            End With
        End If
        ' Every key is passed on to the next hook, Home included.
        Return CallNextHookEx(_hookID, nCode, wParam, lParam)
    End Function

    Private Sub txt_lockpass_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_lockpass.KeyDown
        ' Only Enter submits the password.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        If txt_lockpass.Text = AppAdminPassword Then
            ShutdownTimer.Stop()
            Noti1ShutdownTimer.Stop()
            ' The loop is stopped so the admin session is not locked again while settings are
            ' changed.
            LoopTimer.Stop()
            CamefromAdminLogin = True
            AdminLogin = False
            AdminLoginTimer = 15
            adminlocked = False
            noti1locked = False
            txt_lockpass.Visible = False
            lbl_banner2.Text = AppBannerMsg2
            lbl_text.Visible = True
            lbl_AppEnable.Visible = True
            lbl_appversion.Visible = True
            btn_setting.Visible = True
            btn_hide.Visible = True
            btn_adminlock.Visible = AppEnabled <> "YES"
            Me.TopMost = False
            Me.Opacity = 1
            Me.WindowState = FormWindowState.Normal
            ' The admin window is restored to its fixed size and centred, undoing the full-screen
            ' lock.
            Me.Size = New Size(754, 551)
            Me.CenterToScreen()
            Me.Show()
            Release_Input()
        End If
        ' The box is cleared on every Enter, right or wrong.
        txt_lockpass.Text = ""
    End Sub

    Private Sub txt_lockpass_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_lockpass.KeyUp
        ' Each key gives the admin another 15 seconds to finish the password.
        AdminLoginTimer = 15
    End Sub

    Private Sub txt_lockpass_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_lockpass.Leave
        ' Keeps focus in the password box while the login is open.
        If AdminLogin = True Then txt_lockpass.Focus()
    End Sub

    Private Sub btn_hide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_hide.Click
        Me.Hide()
        ' The tray icon is the only visible trace left after hiding.
        NotifyIcon1.Visible = True
    End Sub

    Private Sub btn_adminlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_adminlock.Click
        ' Marked before locking so the lock is known to be the admin's.
        adminlocked = True
        Lock_Screen()
    End Sub

    ''' <summary>
    ''' Steps the shop and PC names through colours and the timer bars through their states. In a
    ''' preview the settings window's boxes decide.
    ''' </summary>
    Private Sub BannerTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BannerTimer.Tick
        Try
            Dim shoprgb As Boolean = AppShopNameRGB = "YES"
            Dim pcrgb As Boolean = AppPCNameRGB = "YES"
            Dim barrgb As Boolean = AppRGBbar = "YES"
            ' A preview follows the settings window's unsaved check boxes.
            If LSPreview = True Then
                shoprgb = frm_Setting.cb_AppShopNameRGB.Checked
                pcrgb = frm_Setting.cb_AppPCNameRGB.Checked
                barrgb = frm_Setting.cb_RGBbars.Checked
            End If
            Dim colours() As Color = {Color.Red, Color.Orange, Color.Yellow, Color.Lime, Color.Cyan, Color.Blue, Color.Magenta}
            ' Changecol runs 0 to 6 and wraps; the PC name is three colours ahead, e.g. Changecol
            ' 1 gives Orange for the shop and Cyan (index 4) for the PC.
            Changecol = (Changecol + 1) Mod colours.Length
            If shoprgb Then lbl_ShopName.ForeColor = colours(Changecol)
            If pcrgb Then lbl_PcName.ForeColor = colours((Changecol + 3) Mod colours.Length)
            If barrgb And pbr_1.Visible Then
                ' PBM_SETSTATE: 1 normal (green), 2 error (red), 3 paused (yellow).
                Changebarcol = Changebarcol Mod 3 + 1
                snd(pbr_1.Handle, &H410, Changebarcol, 0)
                snd(pbr_2.Handle, &H410, Changebarcol, 0)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the Run on Startup value and Run services once a second while the program is enabled.
    ''' </summary>
    Private Sub RunTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunTimer.Tick
        Try
            If AppEnabled <> "YES" Then Exit Sub
            ' The Run value is written back only when it is missing; GetValue returns the Nothing
            ' default both for a missing value and for a missing key.
            If AppRunOnStartup = "YES" AndAlso My.Computer.Registry.GetValue(RunKey, "AutoShutdownApp", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue(RunKey, "AutoShutdownApp", TempRunOnStartupPath)
            End If
            If AppServices = "YES" Then
                ' Any running Task Manager is ended on each tick while this option is on.
                For Each proc As Process In Process.GetProcessesByName("taskmgr")
                    proc.Kill()
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Applies the security options after a save. Task Manager and Logoff live only in their
    ''' Windows policy values, so the settings window hands them in.
    ''' </summary>
    Public Sub Apply_Security(ByVal disabletaskmanager As Boolean, ByVal disablelogoff As Boolean)
        With My.Computer.Registry
            ' Each policy is a DWORD, 1 to switch it on and 0 to switch it off.
            .SetValue(PoliciesKey & "System", "DisableTaskMgr", IIf(disabletaskmanager, 1, 0), RegistryValueKind.DWord)
            .SetValue(PoliciesKey & "Explorer", "NoLogoff", IIf(disablelogoff, 1, 0), RegistryValueKind.DWord)
            ' Unlike the two arguments, the power option comes from the loaded setting.
            .SetValue(PoliciesKey & "Explorer", "NoClose", IIf(Appdisablepoweroption = "YES", 1, 0), RegistryValueKind.DWord)
            If AppRunOnStartup = "YES" Then
                .SetValue(RunKey, "AutoShutdownApp", TempRunOnStartupPath)
            Else
                ' CreateSubKey opens the Run key if it exists, and DeleteValue with False does not
                ' throw when the value is already gone.
                .LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run").DeleteValue("AutoShutdownApp", False)
            End If
        End With
        Try
            Dim folder As New IO.DirectoryInfo(AppLocation)
            If AppSecureFolder = "YES" Then
                ' Only the Hidden and System bits change; the folder's other attributes are kept.
                folder.Attributes = folder.Attributes Or IO.FileAttributes.Hidden Or IO.FileAttributes.System
            Else
                folder.Attributes = folder.Attributes And Not (IO.FileAttributes.Hidden Or IO.FileAttributes.System)
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
