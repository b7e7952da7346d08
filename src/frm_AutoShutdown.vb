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
        Try
            ' components stays Nothing when the designer created no container-owned components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally, so the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WM_APPCOMMAND carries the command in the high word of lParam, so these are the command codes
    ''' shifted left by 16, e.g. mute 8 becomes &amp;H80000. Mute toggles rather than sets, so
    ''' sending it twice restores the sound.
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
    Dim adminlocked As Boolean
    Dim noti1locked As Boolean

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
    Public AppShutDownTimeTEST As Boolean
    Public AppNoti1ShutdownTimeTEST As Boolean
    Public AppCoinMinRateTEST As Boolean
    Public AppNAUShutDownTimeTEST As Boolean
    Public AppNIAUShutDownTimeTEST As Boolean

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

    Private connected As Boolean
    Dim DeActivateNotification As String

    Dim CoinCounterStart As Boolean

    Dim CatchErrorMessage As String
    Dim ComError As Boolean

    Dim LSPreview As Boolean
    Dim LSAnimation As Boolean
    Dim LSOpacity As Double

    Dim TempRunOnStartupPath As String
    Public TempAdminPassword As String

    Public appData As String
    Dim sumofidletime As TimeSpan
    Dim LastLastIdletime As Integer
    Public MKidletime As Integer
    Public NAUActivate As Boolean
    Dim it As Integer
    Dim progval As Integer
    Dim Changebarcol As Integer
    Dim NIdleAUTimer As Double
    Dim LocX As Integer
    Dim LocY As Integer

    ''' <summary>
    ''' Two Random instances created within the same clock tick get the same time-based seed on .NET
    ''' Framework and yield identical sequences.
    ''' </summary>
    Dim AUx As System.Random
    Dim AUy As System.Random

    Dim ActivateAppNoti As Boolean
    Dim AdminLogin As Boolean
    Public CamefromAdminLogin As Boolean

    Private AdminLoginTimer As Integer
    Public AppVersion As String

    Private Declare Function BlockInput Lib "user32" (ByVal fBlock As Long) As Long

    Private Declare Sub keybd_event Lib "user32" (ByVal bVk As Byte, ByVal bScan As Byte, ByVal dwFlags As Long, ByVal dwExtraInfo As Long)

    <DllImport("user32.dll", EntryPoint:="GetLastInputInfo")> _
    Public Shared Function GetLastInputInfo(ByRef plii As LASTINPUTINFO) As Boolean
    End Function

    Public Declare Function snd Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    Private Const KEYEVENTF_EXTENDEDKEY As Long = 1
    ''' <summary>
    ''' Each key sent down must be followed by the same key with this flag, or Windows treats the
    ''' key as still held.
    ''' </summary>
    Private Const KEYEVENTF_KEYUP As Long = &H2 'Key up flag
    Private Const VK_LWIN As Byte = 91 'Left Windows key code (Microsoft Natural Keyboard)
    ''' <summary>
    ''' A low-level hook runs on the installing thread and needs that thread to keep pumping
    ''' messages, which the form's UI thread does.
    ''' </summary>
    Private Const WH_KEYBOARD_LL As Integer = 13
    Private Const WM_KEYUP = &H101

    ''-------------------------- idle mouse and keyboard
    Dim idletime As Integer
    Dim lastInputInf As LASTINPUTINFO

    ''' <summary>
    ''' cbSize must be set to the structure size, 8 bytes, before each GetLastInputInfo call, or the
    ''' call fails and returns False. dwTime is the tick count in milliseconds of the last input.
    ''' Idle time is the current tick count minus dwTime, e.g. 905000 - 845000 = 60000 ms, one
    ''' minute.
    ''' </summary>
    Public Structure LASTINPUTINFO
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U4)> _
        Public cbSize As Int32
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.U4)> _
        Public dwTime As Int32
    End Structure

    ''' <summary>
    ''' The delegate passed as lpfn must stay referenced in a field for as long as the hook is
    ''' installed. Otherwise the garbage collector can free it and the next keystroke calls into
    ''' freed memory.
    ''' </summary>
    Public Declare Auto Function SetWindowsHookEx Lib "user32.dll" ( _
      ByVal idHook As Integer, _
      ByVal lpfn As LowLevelKeyboardProc, _
      ByVal hMod As IntPtr, _
      ByVal dwThreadId As UInteger) As IntPtr

    ''' <summary>
    ''' Every hook handle must be released here before the form closes, or the system keeps calling
    ''' into a dead callback.
    ''' </summary>
    Public Declare Auto Function UnhookWindowsHookEx Lib "user32.dll" ( _
    ByVal hhk As IntPtr) As IntPtr

    ''' <summary>
    ''' The hook callback must pass events on through this call, or it blocks them for every later
    ''' hook. It must always pass them on when nCode is negative.
    ''' </summary>
    Public Declare Auto Function CallNextHookEx Lib "user32.dll" ( _
    ByVal hhk As IntPtr, _
    ByVal nCode As Integer, _
    ByVal wParam As IntPtr, _
    ByVal lParam As IntPtr) As IntPtr

    Public Declare Auto Function GetModuleHandle Lib "kernel32.dll" ( _
    ByVal lpModuleName As String) As IntPtr

    <DllImport("user32.dll", EntryPoint:="SendMessageW")> _
    Public Shared Function SendMessageW(hWnd As IntPtr, Msg As System.Int32, wParam As IntPtr, lParam As IntPtr) As IntPtr
    End Function

End Class
