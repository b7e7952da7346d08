' Checks that the computer has exactly one serial port and that it is named COM1, then polls that
' port once a second and reads its DSR line to report whether the external timer board's relay
' wiring is connected. Load releases the settings form's port and starts tm_test. Each tick stops
' the timer, recounts the ports, runs Device_Test, then opens the port through spCheck1 and
' spOpen1 if needed and reads DsrHolding. Results pass between methods through label texts:
' lbl_ComCount feeds Device_Test, and lbl_status1 decides the tick's branch and whether polling
' restarts.
Imports System.IO.Ports

Public Class frm_Diagnostic

    Public Declare Ansi Function snd Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    Private Sub frm_Diagnostic_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The port is released before frm_Setting is re-enabled, so the settings form can open
        ' COM1 again without finding it held by this form.
        spClose1()
        frm_Setting.Enabled = True
        frm_Setting.Focus()
    End Sub

    Private Sub frm_Diagnostic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The settings form's port is closed first because only one handle to a serial port can be
        ' open at a time. The first check runs one second after load.
        frm_Setting.spClose1()
        tm_test.Interval = 1000
        tm_test.Start()
    End Sub

    Private Sub spOpen1()
        ' Closing before opening means reconfiguring never touches an open port. Any failure stops
        ' tm_test, which halts polling with the message shown in txt_err2 and txt_sol2.
        Try
            spClose1()
            spObj3.PortName = "COM1"
            spObj3.DtrEnable = True
            spObj3.RtsEnable = True
            spObj3.Open()
        Catch ex As Exception
            tm_test.Stop()

            txt_err2.Text = ex.Message
            txt_sol2.Text = "The COM Port ran into a problem and needs a comoputer restart."
        End Try
    End Sub

    Public Sub spClose1()
        ' The port object is disposed right after Close. A failure here also stops the timer.
        Try
            If spObj3.IsOpen = True Then
                spObj3.Close()
                spObj3.Dispose()
            End If
        Catch ex As Exception
            tm_test.Stop()

            txt_err2.Text = ex.Message
            txt_sol2.Text = "The COM Port ran into a problem and needs a comoputer restart."
        End Try
    End Sub

    Public Sub spCheck1()
        Try
            ' The port is opened only when it is closed, so successive ticks reuse a port that is
            ' already open.
            If spObj3.IsOpen = True Then

            Else
                spOpen1()
            End If
        Catch ex As Exception
            tm_test.Stop()

            txt_err2.Text = ex.Message
            txt_sol2.Text = "The COM Port ran into a problem and needs a comoputer restart."
        End Try
    End Sub

    Public Sub ComCount()
        ' The grid is rebuilt from scratch on each call, and the count is kept as label text. For
        ' example, ports COM1 and COM3 give two rows and a count of "2".
        dg_1.Rows.Clear()
        lbl_ComCount.Text = 0

        Dim ComPort As String

        For Each ComPort In My.Computer.Ports.SerialPortNames
            dg_1.Rows.Add(ComPort)
            lbl_ComCount.Text = lbl_ComCount.Text + 1
        Next
    End Sub


    Public Sub Device_Test()
        Try
            txt_err1.Text = ""
            txt_sol1.Text = ""

            ' Device_Test reads the count from the label, so ComCount must run before it. VB
            ' converts the label text to a number for these comparisons.
            If lbl_ComCount.Text = 0 Then
                txt_err1.Text = "No Available COM on this computer."
                txt_sol1.Text = "1)Double check COM on this computer if exist: Device Manager > Ports (COM&LPT) " & vbCrLf & "2)If there is no COM exist use 'USB to Rs232' device."

                lbl_status1.Text = "Unknown"
                lbl_status1.ForeColor = Color.Red

                lbl_failed.Text = "Failed: 2"
                lbl_passed.Text = "Passed: 0"
                Exit Sub
            ElseIf lbl_ComCount.Text > 1 Then
                txt_err1.Text = "Only 1 Active COM is required."
                txt_sol1.Text = "Disable other COM:" & vbCrLf & "Device Manager > Ports (COM&LPT) > Right click on COM > Disable device."

                lbl_status1.Text = "Unknown"
                lbl_status1.ForeColor = Color.Red

                lbl_failed.Text = "Failed: 2"
                lbl_passed.Text = "Passed: 0"
                Exit Sub
            Else
                Dim ComPort As String
                ' This branch is reached only with exactly one port, so the loop checks that the
                ' only port is named COM1.
                For Each ComPort In My.Computer.Ports.SerialPortNames
                    If ComPort <> "COM1" Then
                        txt_err1.Text = "Cannot detect 'COM1' name."
                        txt_sol1.Text = "Change COM#:" & vbCrLf & "Device Manager > Ports (COM&LPT) > Right click COM > Properties > Port Settings > Advanced > COM Port Number to 'COM1'"

                        lbl_status1.Text = "Unknown"
                        lbl_status1.ForeColor = Color.Red

                        lbl_failed.Text = "Failed: 2"
                        lbl_passed.Text = "Passed: 0"
                        Exit Sub
                    End If
                Next
                lbl_status1.Text = "Detected"
                lbl_status1.ForeColor = Color.Green

                ' The tallies cover two tests, device detection and connection. Here the
                ' connection test is still pending, so it counts as failed until the tick reads
                ' DSR.
                lbl_failed.Text = "Failed: 1"
                lbl_passed.Text = "Passed: 1"
            End If
        Catch ex As Exception

            ' The exception text is shown, but the status labels keep the values they had before.
            txt_err1.Text = ex.Message
        End Try

    End Sub

    Private Sub tm_test_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm_test.Tick
        ' The timer is stopped on entry so that a slow tick cannot overlap with the next one. It
        ' is restarted only at the end of the tick.
        tm_test.Stop()
        ComCount()
        Device_Test()
        If lbl_status1.Text <> "Unknown" Then
            txt_err2.Text = ""
            txt_sol2.Text = ""
            spCheck1()

            Try
                If spObj3.IsOpen = True Then
                    ' A held DSR line is taken to mean the relay wiring is closed and the board is
                    ' connected.
                    If spObj3.DsrHolding = True Then
                        lbl_status2.Text = "Connected"
                        lbl_status2.ForeColor = Color.Green

                        lbl_failed.Text = "Failed: 0"
                        lbl_passed.Text = "Passed: 2"

                        ' lbl_timecon counts consecutive connected ticks, roughly seconds at the
                        ' 1000 ms interval. It is reset to 0 on a disconnect or when no device is
                        ' found.
                        lbl_timecon.Text = lbl_timecon.Text + 1

                        pb_1.Value = 100
                        pb_2.Value = 100

                        ' This sends message &H410 to pb_2's window with wParam 1. The
                        ' disconnected branch sends 2 and the no-device branch sends 1.
                        snd(pb_2.Handle, &H410, 1, 0)
                    Else
                        txt_err2.Text = "Connection Time Out."
                        txt_sol2.Text = "Check the following:" & vbCrLf & "1)Timer board must not be zero(0) time, Insert Coin." & vbCrLf & "2)Make sure that wiring from Timer board Relay is properly connected to COMPort."

                        lbl_status2.Text = "Disconnected"
                        lbl_status2.ForeColor = Color.Red

                        lbl_failed.Text = "Failed: 1"
                        lbl_passed.Text = "Passed: 1"

                        lbl_timecon.Text = 0

                        pb_1.Value = 100
                        pb_2.Value = 50

                        snd(pb_2.Handle, &H410, 2, 0)
                    End If
                End If
            Catch ex As Exception
                ' A failed DSR read retries the open. Polling resumes only if the port ends up
                ' open.
                spCheck1()
            End Try
        Else
            pb_1.Value = 0
            pb_2.Value = 0

            snd(pb_2.Handle, &H410, 1, 0)

            txt_err2.Text = ""
            txt_sol2.Text = ""

            lbl_status2.Text = "-"

            lbl_timecon.Text = 0

            ' When no valid device is found, the port is closed so it is not held while the user
            ' changes port settings.
            spClose1()
        End If

        ' A port that could not be opened keeps its error on screen: the test stays stopped, as
        ' the port's Catch left it.
        If spObj3.IsOpen Or lbl_status1.Text = "Unknown" Then
            tm_test.Interval = 1000
            tm_test.Start()
        End If


    End Sub

    Private Sub btn_devicemanager_Click(sender As System.Object, e As System.EventArgs) Handles btn_devicemanager.Click
        Try
            Try
                ' Any window titled Device Manager is closed first, so only one instance runs.
                ' Failures while listing or killing processes are ignored.
                For Each r As Process In Process.GetProcesses
                    If r.MainWindowTitle.Contains("Device Manager") Then
                        r.Kill()
                    End If
                Next
            Catch ex As Exception

            End Try
            ' Device Manager is launched from a fixed system path. Launch errors are shown in a
            ' message box.
            Shell("C:\WINDOWS\system32\mmc.exe C:\WINDOWS\system32\devmgmt.msc")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Device Manager")
        End Try
    End Sub


    Private Sub btn_guide_Click(sender As System.Object, e As System.EventArgs) Handles btn_guide.Click
        ' The guide picture and its close button are shown together and hidden together by
        ' btn_closeguide.
        btn_closeguide.Visible = True
        pbox_1.Visible = True
    End Sub

    Private Sub btn_closeguide_Click(sender As System.Object, e As System.EventArgs) Handles btn_closeguide.Click
        pbox_1.Visible = False
        btn_closeguide.Visible = False
    End Sub


    Private Sub btn_guide2_Click(sender As System.Object, e As System.EventArgs) Handles btn_guide2.Click
        ' These static tips are shown in a message box for problems the automatic tests cannot
        ' resolve.
        MsgBox("If the problem still persists, try to do the following:" & vbCrLf & "1) Use the other CutOff relay of the Timerboard." & vbCrLf & "2) Replace the two wires." & vbCrLf & "3) Use the other ComPort of the Motherboard. If there is no other COMPort, use USB to Rs232 device.", MsgBoxStyle.Information, "Device and Connection Diagnostic Test")
    End Sub
End Class
