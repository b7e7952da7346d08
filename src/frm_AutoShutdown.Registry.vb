' Creates the program's settings in the local-machine registry: for each setting it reads the
' value, and only when that read returns nothing does it write a default and copy the same default
' into the matching form field. Settings live in two places, the program's own key under SOFTWARE
' and a SystemPersonalization key under SystemHostProtocol, and several settings appear in both
' with different value names and defaults. A value that already exists under HKEY_LOCAL_MACHINE is
' not rewritten, so edited settings survive every later call, and their fields are not touched
' here. The method ends by setting one current-user desktop value, and any exception along the way
' ends the method without a report.
Partial Public Class frm_AutoShutdown
    Inherits Form

    ''' <summary>
    ''' Calling this again is harmless. A second call finds every value present, so the only write
    ''' it makes is the AutoEndTasks value at the end. Each check-and-write block stands alone, so
    ''' adding a setting means adding one more block in the same shape: the registry name, the
    ''' default text and the field assignment.
    ''' </summary>
    Private Sub Check_registry()
        ' The Try covers every step. A failure, such as denied write access to HKEY_LOCAL_MACHINE,
        ' stops the sequence at that point. Defaults written before it stay, later ones are never
        ' created, and the empty Catch leaves no trace.
        Try
            ' Create a key.
            If My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\DRAVINOR", True) Is Nothing Then
                ' SOFTWARE is opened writable so that CreateSubKey can add the program's key
                ' directly beneath it. This is the same path that the full-name GetValue and
                ' SetValue calls below address.
                My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE", True).CreateSubKey("DRAVINOR")
            End If

            ' Registry.GetValue returns the supplied default, Nothing here, both when the value
            ' name is missing and when the key itself is missing, so one test covers both cases.
            ' Any stored value, whatever its content, counts as present and is left alone.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppBackground", Nothing) Is Nothing Then
                ' The colon joins two statements: the registry write, then the field assignment
                ' with the same default. This gives the form a value without reading the key
                ' again. When the value already exists, neither statement runs.
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppBackground", "") : AppBackground = ""
            End If

            ' Numeric settings are stored as text too, as with this "60". Whatever reads them gets
            ' a string, not a number.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppShutDownTime", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppShutDownTime", "60") : AppShutDownTime = "60"
            End If

            ' Set values for the new key you created.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppShopName", Nothing) Is Nothing Then
                ' The shop name, PC name and the two banner lines below start as placeholder
                ' display text, not as values taken from the machine.
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppShopName", "COMPUTER SHOP NAME") : AppShopName = "COMPUTER SHOP NAME"
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppPcName", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppPcName", "PC Name") : AppPcName = "PC Name"
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppBannerMsg1", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppBannerMsg1", "THE NEW PISONET AUTOSHUTDOWN BY PELVANIA") : AppBannerMsg1 = "THE NEW PISONET AUTOSHUTDOWN BY PELVANIA"
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppBannerMsg2", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppBannerMsg2", "< INSERT COIN TO CONTINUE >") : AppBannerMsg2 = "< INSERT COIN TO CONTINUE >"
            End If
            ' Two color triples follow, R/G/B and R2/G2/B2, each component stored as text. With
            ' 255 in every component, both start as white when read as RGB.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppTextColorR", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppTextColorR", "255") : AppTextColorR = "255"
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppTextColorG", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppTextColorG", "255") : AppTextColorG = "255"
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppTextColorB", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppTextColorB", "255") : AppTextColorB = "255"
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppTextColorR2", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppTextColorR2", "255") : AppTextColorR2 = "255"
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppTextColorG2", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppTextColorG2", "255") : AppTextColorG2 = "255"
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppTextColorB2", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppTextColorB2", "255") : AppTextColorB2 = "255"
            End If

            ' Flags from here on are stored as the text "YES" or "NO" rather than as numeric
            ' registry values.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppAutoShutdown", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppAutoShutdown", "NO") : AppAutoShutdown = "NO"
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppShowLockScreen", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppShowLockScreen", "NO") : AppShowLockScreen = "NO"
            End If
            ' The RGB flags for the two names start differently: "YES" for the shop name and "NO"
            ' for the PC name.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppShopNameRGB", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppShopNameRGB", "YES") : AppShopNameRGB = "YES"
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppPCNameRGB", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppPCNameRGB", "NO") : AppPCNameRGB = "NO"
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppMuteAudio", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppMuteAudio", "NO") : AppMuteAudio = "NO"
            End If
            ' Three from/to time pairs start empty. So do the three messages and the three
            ' schedule values further down.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1FromTime", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1FromTime", "") : AppNoti1FromTime = ""
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1ToTime", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1ToTime", "") : AppNoti1ToTime = ""
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1FromTime2", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1FromTime2", "") : AppNoti1FromTime2 = ""
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1ToTime2", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1ToTime2", "") : AppNoti1ToTime2 = ""
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1FromTime3", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1FromTime3", "") : AppNoti1FromTime3 = ""
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1ToTime3", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1ToTime3", "") : AppNoti1ToTime3 = ""
            End If

            ' This flag and the message-box, shutdown and shutdown-time values below belong to the
            ' same notification group as the time pairs above.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1lockedscr", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1lockedscr", "NO") : AppNoti1lockedscr = "NO"
            End If

            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1Msgbox", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1Msgbox", "YES") : AppNoti1Msgbox = "YES"
            End If

            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1Shutdown", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1Shutdown", "NO") : AppNoti1Shutdown = "NO"
            End If

            ' This holds "60", the same text as AppShutDownTime, but as a separate value, so the
            ' two can differ once edited.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1ShutdownTime", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1ShutdownTime", "60") : AppNoti1ShutdownTime = "60"
            End If

            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1Message", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1Message", "") : AppNoti1Message = ""
            End If

            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1Message2", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1Message2", "") : AppNoti1Message2 = ""
            End If

            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1Message3", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1Message3", "") : AppNoti1Message3 = ""
            End If
            ' This enable flag is created after the details it governs. The blocks are
            ' independent, so that order has no effect on what gets written.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1Enable", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1Enable", "NO") : AppNoti1Enable = "NO"
            End If

            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppCoinCounterEnable", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppCoinCounterEnable", "NO") : AppCoinCounterEnable = "NO"
            End If
            ' The default path is prompt text, not a file path.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppCoinCounterPath", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppCoinCounterPath", "Choose ASAppLogFile Path ..") : AppCoinCounterPath = "Choose ASAppLogFile Path .."
            End If
            ' The minimum rate is stored as the text "5", like the other numbers.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppCoinMinRate", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppCoinMinRate", "5") : AppCoinMinRate = "5"
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppCoinCounterShow", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppCoinCounterShow", "NO") : AppCoinCounterShow = "NO"
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppUsePcName", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppUsePcName", "NO") : AppUsePcName = "NO"
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppAdvBackground", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppAdvBackground", "NO") : AppAdvBackground = "NO"
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppAdvCoinCounter", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppAdvCoinCounter", "NO") : AppAdvCoinCounter = "NO"
            End If
            ' Font settings come in two groups, SN and PN, each with a name, size and style, and
            ' both names start as Impact.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppfontSNfname", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppfontSNfname", "Impact") : AppfontSNfname = "Impact"
            End If
            ' The registry holds the text "48", while the field is assigned the numeric literal 48
            ' rather than a string.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppfontSNfsize", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppfontSNfsize", "48") : AppfontSNfsize = 48
            End If
            ' The style is stored as the integer text of a FontStyle flag combination. Bold is 1
            ' and Underline is 4, so Bold Or Underline is 1 Or 4 = 5, which matches the stored
            ' "5". The field gets the enum value directly.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppfontSNfStyle", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppfontSNfStyle", "5") : AppfontSNfStyle = FontStyle.Bold Or FontStyle.Underline
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppfontPNfname", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppfontPNfname", "Impact") : AppfontPNfname = "Impact"
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppfontPNfsize", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppfontPNfsize", "28") : AppfontPNfsize = 28
            End If
            ' Here "1" is FontStyle.Bold alone, so the second font starts bold without underline,
            ' at size 28 against 48 for the first.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppfontPNfStyle", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppfontPNfStyle", "1") : AppfontPNfStyle = FontStyle.Bold
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppLSAnimation", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppLSAnimation", "0") : AppLSAnimation = "0"
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppTimerbarEnable", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppTimerbarEnable", "YES") : AppTimerbarEnable = "YES"
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppRGBbar", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppRGBbar", "YES") : AppRGBbar = "YES"
            End If
            ' The two shutdown times, "30" and "60", are text like AppShutDownTime.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNAUShutDownTime", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNAUShutDownTime", "30") : AppNAUShutDownTime = "30"
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNIAUShutDownTime", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNIAUShutDownTime", "60") : AppNIAUShutDownTime = "60"
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppAUMuteAudio", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppAUMuteAudio", "NO") : AppAUMuteAudio = "NO"
            End If
            ' The three schedule values start empty, as do the notification times above.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1Sched1", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1Sched1", "") : AppNoti1Sched1 = ""
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1Sched2", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1Sched2", "") : AppNoti1Sched2 = ""
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1Sched3", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppNoti1Sched3", "") : AppNoti1Sched3 = ""
            End If
            ' From here to Appdisablepoweroption, defaults are written without assigning any
            ' field. The matching fields are assigned only in the SystemPersonalization blocks
            ' below, under other value names.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppAdminPassword", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppAdminPassword", "admin")
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppSecureFolder", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppSecureFolder", "YES")
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppDeviceDetection", Nothing) Is Nothing Then
                ' The default here is "COM1".
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppDeviceDetection", "COM1")
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppEnabled", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppEnabled", "YES")
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppRunOnStartup", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppRunOnStartup", "YES")
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppServices", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "AppServices", "YES")
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "Appdisablepoweroption", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\DRAVINOR", "Appdisablepoweroption", "YES")
            End If
            ' SystemHostProtocol is handled before its subkeys because each child is created
            ' through its parent, opened with OpenSubKey. If the parent were missing, that call
            ' would return Nothing and the CreateSubKey call on it would throw.
            If My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\SystemHostProtocol", True) Is Nothing Then
                My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE", True).CreateSubKey("SystemHostProtocol")
            End If
            If My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\SystemHostProtocol\SystemAssistance", True) Is Nothing Then
                ' SystemAssistance and SystemRouter are created, but nothing in this method writes
                ' values into them.
                My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\SystemHostProtocol", True).CreateSubKey("SystemAssistance")
            End If
            If My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\SystemHostProtocol\SystemRouter", True) Is Nothing Then
                My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\SystemHostProtocol", True).CreateSubKey("SystemRouter")
            End If
            ' SystemPersonalization holds every value read below.
            If My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\SystemHostProtocol\SystemPersonalization", True) Is Nothing Then
                My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\SystemHostProtocol", True).CreateSubKey("SystemPersonalization")
            End If
            ' These values live in a separate key from DRAVINOR, and their names differ from the
            ' field names they fill. Searching for the field name will not find the registry
            ' entry.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\SystemHostProtocol\SystemPersonalization", "DrowssapNimda", Nothing) Is Nothing Then
                ' The text written to the registry and the literal assigned to the field are
                ' different strings. The field gets the literal directly rather than the value
                ' just written.
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\SystemHostProtocol\SystemPersonalization", "DrowssapNimda", "nqzv{")
                AppAdminPassword = "admin"
            End If
            ' The default here is "NO", while AppSecureFolder under DRAVINOR defaults to "YES". The
            ' field follows this value.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\SystemHostProtocol\SystemPersonalization", "RedlofEruces", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\SystemHostProtocol\SystemPersonalization", "RedlofEruces", "NO")
                AppSecureFolder = "NO"
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\SystemHostProtocol\SystemPersonalization", "NoitcetedEcived", Nothing) Is Nothing Then
                ' Device detection takes "NONE" here, unlike the "COM1" created under the
                ' program's own key, and the field follows "NONE".
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\SystemHostProtocol\SystemPersonalization", "NoitcetedEcived", "NONE")
                AppDeviceDetection = "NONE"
            End If
            ' The field is set to "NO" here, while AppEnabled under DRAVINOR defaults to "YES".
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\SystemHostProtocol\SystemPersonalization", "Delbane", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\SystemHostProtocol\SystemPersonalization", "Delbane", "NO")
                AppEnabled = "NO"
            End If
            ' Run-on-startup is "NO" here, while the other key's AppRunOnStartup starts as "YES".
            ' The field takes "NO".
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\SystemHostProtocol\SystemPersonalization", "PutratsnONuR", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\SystemHostProtocol\SystemPersonalization", "PutratsnONuR", "NO")
                AppRunOnStartup = "NO"
            End If
            ' Services is the one setting in this group whose default, "YES", matches its
            ' counterpart under the program's own key.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\SystemHostProtocol\SystemPersonalization", "Secivres", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\SystemHostProtocol\SystemPersonalization", "Secivres", "YES")
                AppServices = "YES"
            End If
            ' The power-option setting is "NO" here, against "YES" under the program's own key,
            ' and the field takes "NO".
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\SystemHostProtocol\SystemPersonalization", "noitporewopelbasid", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\SystemHostProtocol\SystemPersonalization", "noitporewopelbasid", "NO")
                Appdisablepoweroption = "NO"
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\SystemHostProtocol\SystemPersonalization", "noitacol", Nothing) Is Nothing Then
                ' Application.StartupPath is the folder that holds the running executable, and it
                ' is captured only on the first call. If the program later runs from another
                ' folder, the stored location keeps the old path, because an existing value is not
                ' rewritten.
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\SystemHostProtocol\SystemPersonalization", "noitacol", Application.StartupPath)
                AppLocation = Application.StartupPath
            End If
            ' These two flags have no counterpart under DRAVINOR. Their shutdown times, however,
            ' are stored there as AppNAUShutDownTime and AppNIAUShutDownTime.
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\SystemHostProtocol\SystemPersonalization", "elbanEUAN", Nothing) Is Nothing Then
                ' Both flags start as "NO", and each field is assigned only when its value is
                ' first created.
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\SystemHostProtocol\SystemPersonalization", "elbanEUAN", "NO")
                AppNAUEnable = "NO"
            End If
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\SystemHostProtocol\SystemPersonalization", "elbanEUAIN", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\SystemHostProtocol\SystemPersonalization", "elbanEUAIN", "NO")
                AppNIAUEnable = "NO"
            End If
            ' This value is written on every call, outside any existence check, and to
            ' HKEY_CURRENT_USER rather than the local machine. With AutoEndTasks set to "1",
            ' Windows closes applications that do not respond at logoff or shutdown instead of
            ' waiting for the user. It runs last, so an earlier exception in the Try skips it.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\Desktop", "AutoEndTasks", "1")
        Catch ex As Exception
        End Try
    End Sub
End Class
