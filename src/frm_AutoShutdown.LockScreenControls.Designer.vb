Partial Class frm_AutoShutdown
    Inherits System.Windows.Forms.Form

    Friend WithEvents btn_hide As System.Windows.Forms.Button
    Friend WithEvents spObj As System.IO.Ports.SerialPort
    Friend WithEvents Noti1ShutdownTimer As System.Windows.Forms.Timer
    Friend WithEvents CoinCounter As System.Windows.Forms.Timer
    Friend WithEvents lbl_coincount As System.Windows.Forms.Label
    Friend WithEvents lbl_coincounttxt As System.Windows.Forms.Label
    Friend WithEvents pb_1 As System.Windows.Forms.PictureBox
    Friend WithEvents btn_exit As System.Windows.Forms.Button
    Friend WithEvents ShutdownTimerPrev As System.Windows.Forms.Timer
    Friend WithEvents pbr_2 As System.Windows.Forms.ProgressBar
    Friend WithEvents pbr_1 As System.Windows.Forms.ProgressBar

    Private Shared _proc As LowLevelKeyboardProc = New LowLevelKeyboardProc(AddressOf HookCallback)
    Private Shared _hookID As IntPtr = IntPtr.Zero
End Class
