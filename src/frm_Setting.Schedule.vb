' Drives the schedule and option controls of the settings form. The device-port combo box enables
' or disables the dependent option groups and the COM1 diagnostic button. The notification
' scheduler keeps up to three rows in dg_1, each holding a joined day string, a start time, an end
' time and a message. Add opens the editor with only the unused days selectable, and Insert writes
' a row and closes it. Both clear_noti_scheduler and noti_sheduler reset the day checkboxes, so
' the order in which they run decides which days end up enabled. The remaining handlers store a
' chosen text colour, show explanatory message boxes and gate the save button.
Imports System.Diagnostics.Process
Imports System.Threading
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Management
Imports System.IO.Ports
Imports System.Drawing.Color
Imports System.Windows.Forms.VisualStyles
Imports Microsoft.VisualBasic
Partial Public Class frm_Setting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The port choice gates the shutdown, notice and coin-counter options. With "NONE", every
    ''' dependent control is disabled. With any other port, each group box follows its own checkbox.
    ''' </summary>
    Private Sub cb_DeviceDetection_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_DeviceDetection.SelectedValueChanged

        If cb_DeviceDetection.Text <> "NONE" Then
            gb_Autoshutdown.Enabled = True
            cb_noti1_enable.Enabled = True
            cb_coincounter.Enabled = True

            If cb_coincounter.CheckState = CheckState.Checked Then
                gb_Coincounter.Enabled = True
            Else
                gb_Coincounter.Enabled = False
            End If

            If cb_noti1_enable.CheckState = CheckState.Checked Then
                gb_noti1.Enabled = True
            Else
                gb_noti1.Enabled = False
            End If
        Else
            gb_Autoshutdown.Enabled = False
            cb_noti1_enable.Enabled = False
            cb_coincounter.Enabled = False
            gb_noti1.Enabled = False
            gb_Coincounter.Enabled = False
        End If

        ' The diagnostic button is shown only for COM1. It is disabled only while frm_AutoShutdown
        ' reports AppEnabled "YES" with a device other than "NONE"; any other combination leaves
        ' it clickable.
        If cb_DeviceDetection.Text = "COM1" Then
            btn_diagnosctic.Visible = True
            If frm_AutoShutdown.AppEnabled = "YES" Then
                If frm_AutoShutdown.AppDeviceDetection = "NONE" Then
                    btn_diagnosctic.Enabled = True
                Else
                    btn_diagnosctic.Enabled = False
                End If
            Else
                btn_diagnosctic.Enabled = True
            End If
        Else
            btn_diagnosctic.Visible = False
        End If

    End Sub

    Private Sub btn_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_add.Click
        ' Clearing first re-enables and unchecks every day; noti_sheduler then disables the days
        ' already used. Reversing the two calls would re-enable every day and allow a day to be
        ' scheduled twice.
        clear_noti_scheduler()
        noti_sheduler()
        ' The defaults run 22:00 to 07:00. Only the time of day is kept when a row is inserted, so
        ' this default window crosses midnight.
        dp_noti1from.Value = Today.AddHours(22)
        dp_noti1to.Value = Today.AddHours(7)
        txt_message.Text = "Sorry, We are already closed !"
        ' The defaults above are applied even when the limit refuses the editor.
        ' Activate_notischeduler stays True while the editor is open, and Insert or Cancel set it
        ' back to False.
        If dg_1.Rows.Count <> 3 Then
            gb_scheduler.Visible = True
            Activate_notischeduler = True
        Else
            MsgBox("You are no allowed to add morethan 3 scheduled notification.", MsgBoxStyle.Exclamation)
        End If
    End Sub
    ''' <summary>
    ''' Disables each day checkbox whose abbreviation appears in the first cell of any existing row.
    ''' For example, rows "MonWed" and "Fri" disable Mon, Wed and Fri and enable the other four.
    ''' With zero rows, no branch runs and the checkboxes keep whatever state clear_noti_scheduler
    ''' left.
    ''' </summary>
    Private Sub noti_sheduler()
        ' The row count is kept in the shared DGR_Count field as well as being used for the branch
        ' choice below.
        DGR_Count = dg_1.Rows.Count


        ' Each abbreviation starts with a capital letter and String.Contains is case-sensitive, so
        ' a joined string such as "MonTue" cannot produce a false match across the boundary
        ' between two days.
        If DGR_Count = 1 Then
            If dg_1.Rows.Item(0).Cells(0).Value.Contains("Mon") Then
                cb_mon.Enabled = False
            Else
                cb_mon.Enabled = True
            End If
            If dg_1.Rows.Item(0).Cells(0).Value.Contains("Tue") Then
                cb_tue.Enabled = False
            Else
                cb_tue.Enabled = True
            End If
            If dg_1.Rows.Item(0).Cells(0).Value.Contains("Wed") Then
                cb_wed.Enabled = False
            Else
                cb_wed.Enabled = True
            End If
            If dg_1.Rows.Item(0).Cells(0).Value.Contains("Thu") Then
                cb_thu.Enabled = False
            Else
                cb_thu.Enabled = True
            End If
            If dg_1.Rows.Item(0).Cells(0).Value.Contains("Fri") Then
                cb_fri.Enabled = False
            Else
                cb_fri.Enabled = True
            End If
            If dg_1.Rows.Item(0).Cells(0).Value.Contains("Sat") Then
                cb_sat.Enabled = False
            Else
                cb_sat.Enabled = True
            End If
            If dg_1.Rows.Item(0).Cells(0).Value.Contains("Sun") Then
                cb_sun.Enabled = False
            Else
                cb_sun.Enabled = True
            End If
            'END DGR1
        ElseIf DGR_Count = 2 Then

            If dg_1.Rows.Item(0).Cells(0).Value.Contains("Mon") Or dg_1.Rows.Item(1).Cells(0).Value.Contains("Mon") Then
                cb_mon.Enabled = False
            Else
                cb_mon.Enabled = True
            End If
            If dg_1.Rows.Item(0).Cells(0).Value.Contains("Tue") Or dg_1.Rows.Item(1).Cells(0).Value.Contains("Tue") Then
                cb_tue.Enabled = False
            Else
                cb_tue.Enabled = True
            End If
            If dg_1.Rows.Item(0).Cells(0).Value.Contains("Wed") Or dg_1.Rows.Item(1).Cells(0).Value.Contains("Wed") Then
                cb_wed.Enabled = False
            Else
                cb_wed.Enabled = True
            End If
            If dg_1.Rows.Item(0).Cells(0).Value.Contains("Thu") Or dg_1.Rows.Item(1).Cells(0).Value.Contains("Thu") Then
                cb_thu.Enabled = False
            Else
                cb_thu.Enabled = True
            End If
            If dg_1.Rows.Item(0).Cells(0).Value.Contains("Fri") Or dg_1.Rows.Item(1).Cells(0).Value.Contains("Fri") Then
                cb_fri.Enabled = False
            Else
                cb_fri.Enabled = True
            End If
            If dg_1.Rows.Item(0).Cells(0).Value.Contains("Sat") Or dg_1.Rows.Item(1).Cells(0).Value.Contains("Sat") Then
                cb_sat.Enabled = False
            Else
                cb_sat.Enabled = True
            End If
            If dg_1.Rows.Item(0).Cells(0).Value.Contains("Sun") Or dg_1.Rows.Item(1).Cells(0).Value.Contains("Sun") Then
                cb_sun.Enabled = False
            Else
                cb_sun.Enabled = True
            End If
            'END DGR2
        ElseIf DGR_Count = 3 Then

            If dg_1.Rows.Item(0).Cells(0).Value.Contains("Mon") Or dg_1.Rows.Item(1).Cells(0).Value.Contains("Mon") Or dg_1.Rows.Item(2).Cells(0).Value.Contains("Mon") Then
                cb_mon.Enabled = False
            Else
                cb_mon.Enabled = True
            End If
            If dg_1.Rows.Item(0).Cells(0).Value.Contains("Tue") Or dg_1.Rows.Item(1).Cells(0).Value.Contains("Tue") Or dg_1.Rows.Item(2).Cells(0).Value.Contains("Tue") Then
                cb_tue.Enabled = False
            Else
                cb_tue.Enabled = True
            End If
            If dg_1.Rows.Item(0).Cells(0).Value.Contains("Wed") Or dg_1.Rows.Item(1).Cells(0).Value.Contains("Wed") Or dg_1.Rows.Item(2).Cells(0).Value.Contains("Wed") Then
                cb_wed.Enabled = False
            Else
                cb_wed.Enabled = True
            End If
            If dg_1.Rows.Item(0).Cells(0).Value.Contains("Thu") Or dg_1.Rows.Item(1).Cells(0).Value.Contains("Thu") Or dg_1.Rows.Item(2).Cells(0).Value.Contains("Thu") Then
                cb_thu.Enabled = False
            Else
                cb_thu.Enabled = True
            End If
            If dg_1.Rows.Item(0).Cells(0).Value.Contains("Fri") Or dg_1.Rows.Item(1).Cells(0).Value.Contains("Fri") Or dg_1.Rows.Item(2).Cells(0).Value.Contains("Fri") Then
                cb_fri.Enabled = False
            Else
                cb_fri.Enabled = True
            End If
            If dg_1.Rows.Item(0).Cells(0).Value.Contains("Sat") Or dg_1.Rows.Item(1).Cells(0).Value.Contains("Sat") Or dg_1.Rows.Item(2).Cells(0).Value.Contains("Sat") Then
                cb_sat.Enabled = False
            Else
                cb_sat.Enabled = True
            End If
            If dg_1.Rows.Item(0).Cells(0).Value.Contains("Sun") Or dg_1.Rows.Item(1).Cells(0).Value.Contains("Sun") Or dg_1.Rows.Item(2).Cells(0).Value.Contains("Sun") Then
                cb_sun.Enabled = False
            Else
                cb_sun.Enabled = True
            End If
        End If
    End Sub
    Private Sub btn_remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_remove.Click

        ' Without this guard, an empty grid would have no current row to remove.
        If dg_1.RowCount = 0 Then
            Exit Sub
        End If
        ' The freed days become selectable again the next time Add runs, because noti_sheduler
        ' recomputes them from the remaining rows.
        dg_1.Rows.RemoveAt(dg_1.CurrentRow.Index)
        ' The label is updated here and in clear_noti_scheduler, so it tracks both removals and
        ' insertions.
        lbl_scount.Text = dg_1.Rows.Count
    End Sub

    Private Sub btn_insert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_insert.Click

        ' A schedule with no day is refused before any row is added.
        If cb_mon.CheckState = CheckState.Unchecked And cb_tue.CheckState = CheckState.Unchecked And cb_wed.CheckState = CheckState.Unchecked And cb_thu.CheckState = CheckState.Unchecked And cb_fri.CheckState = CheckState.Unchecked And cb_sat.CheckState = CheckState.Unchecked And cb_sun.CheckState = CheckState.Unchecked Then
            MsgBox("Please check atleast one DAY in order to proceed!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Each day contributes its abbreviation or an empty string, joined in Monday-to-Sunday
        ' order with no separator. For example, checking Fri and Mon gives "MonFri", which is the
        ' text noti_sheduler searches later.
        Dim mon, tue, wed, thu, fri, sat, sun, days As String

        mon = ""
        tue = ""
        wed = ""
        thu = ""
        fri = ""
        sat = ""
        sun = ""
        If cb_mon.CheckState = CheckState.Checked Then mon = "Mon"
        If cb_tue.CheckState = CheckState.Checked Then tue = "Tue"
        If cb_wed.CheckState = CheckState.Checked Then wed = "Wed"
        If cb_thu.CheckState = CheckState.Checked Then thu = "Thu"
        If cb_fri.CheckState = CheckState.Checked Then fri = "Fri"
        If cb_sat.CheckState = CheckState.Checked Then sat = "Sat"
        If cb_sun.CheckState = CheckState.Checked Then sun = "Sun"
        days = mon & tue & wed & thu & fri & sat & sun
        ' The row columns are the days, the start time, the end time and the message. The times
        ' are formatted as 24-hour "HH:mm:ss", so the date part of the pickers is dropped.
        dg_1.Rows.Add(days, Format(dp_noti1from.Value, "HH:mm:ss"), Format(dp_noti1to.Value, "HH:mm:ss"), txt_message.Text)
        ' Clearing after the add also refreshes the row-count label, which then includes the new
        ' row.
        clear_noti_scheduler()
        gb_scheduler.Visible = False
        Activate_notischeduler = False
    End Sub


    ''' <summary>
    ''' Discards the editor without adding a row; the checkbox reset and the flag reset match the
    ''' end of Insert.
    ''' </summary>
    Private Sub btn_canel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_canel.Click
        clear_noti_scheduler()
        gb_scheduler.Visible = False
        Activate_notischeduler = False
    End Sub
    ''' <summary>
    ''' Returns all seven day checkboxes to enabled and unchecked, resizes the grid columns to fit
    ''' their content and shows the current row count.
    ''' </summary>
    Private Sub clear_noti_scheduler()
        cb_mon.Enabled = True
        cb_tue.Enabled = True
        cb_wed.Enabled = True
        cb_thu.Enabled = True
        cb_fri.Enabled = True
        cb_sat.Enabled = True
        cb_sun.Enabled = True
        cb_mon.CheckState = CheckState.Unchecked
        cb_tue.CheckState = CheckState.Unchecked
        cb_wed.CheckState = CheckState.Unchecked
        cb_thu.CheckState = CheckState.Unchecked
        cb_fri.CheckState = CheckState.Unchecked
        cb_sat.CheckState = CheckState.Unchecked
        cb_sun.CheckState = CheckState.Unchecked
        dg_1.AutoResizeColumns()
        lbl_scount.Text = dg_1.Rows.Count
    End Sub

    ''' <summary>
    ''' The label previews the colour, and the three component fields keep its red, green and blue
    ''' bytes. A cancelled dialog leaves both unchanged.
    ''' </summary>
    Private Sub btn_txtcolor2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_txtcolor2.Click
        If ColorDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then
            lbl_sample2.ForeColor = ColorDialog2.Color
            TextColorValueR2 = ColorDialog2.Color.R
            TextColorValueG2 = ColorDialog2.Color.G
            TextColorValueB2 = ColorDialog2.Color.B
        End If

    End Sub

    ''' <summary>
    ''' When Click fires, the checkbox has already toggled, so the explanation appears only when the
    ''' click turns the option on.
    ''' </summary>
    Private Sub cb_NAUEnable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_NAUEnable.Click
        If cb_NAUEnable.CheckState = CheckState.Checked Then
            MsgBox("If there is no activity deteted within the set period of time, it will prompt a confirmation message for another 15 sec. before shutting down." & vbNewLine & vbNewLine &
                   "Note: Cancel Shutdown button is randomly displayed and it is only be accessible with mouse.", MsgBoxStyle.Information, "No active user Autoshutdown")
        End If
    End Sub

    ''' <summary>
    ''' This handler follows the same rule: the message appears only on the click that checks the
    ''' box.
    ''' </summary>
    Private Sub cb_NIAUEnable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_NIAUEnable.Click
        If cb_NIAUEnable.CheckState = CheckState.Checked Then
            MsgBox("If there is unusual/strange mouse or keyboard activity within the set period of time, it will prompt a confirmation message for another 15 sec. before shutting down." & vbNewLine & vbNewLine &
                   "Autoshutdown is still working, even if:" & vbNewLine &
                   "1) The user run an Auto CLicker." & vbNewLine &
                   "2) Things ran over the keyboard that cause unstoppable keypress. ex. headset" & vbNewLine &
                   "3) Improper placement of mouse that cause unstoppable cursor movement." & vbNewLine & vbNewLine &
                   "Note: Cancel Shutdown button is randomly displayed and it is only be accessible with mouse.", MsgBoxStyle.Information, "Unusual kboard and mouse activity Autoshutdown")
        End If
    End Sub

    ''' <summary>
    ''' The unlock-key hint is shown only when the lock-screen option is being enabled.
    ''' </summary>
    Private Sub cb_ShowLockscreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_ShowLockscreen.Click
        If cb_ShowLockscreen.CheckState = CheckState.Checked Then
            MsgBox("In order to Unlock the Screen upon Lock Screen just press the key on keyboard:" & vbNewLine &
                   "1) Ctrl + Alt + Delete" & vbNewLine &
                   "2) Esc" & vbNewLine &
                   "3) Home" & vbNewLine &
                   "(Press the key as fast as you can) to access the Admin login.", MsgBoxStyle.Information, "Show LockScreen")
        End If
    End Sub

    ''' <summary>
    ''' Handling both TextChanged and SelectedIndexChanged catches typed text as well as picks from
    ''' the list. The save button is switched only when the form was reached from the admin login;
    ''' otherwise it keeps its current state.
    ''' </summary>
    Private Sub cb_enable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_enable.TextChanged, cb_enable.SelectedIndexChanged
        If frm_AutoShutdown.CamefromAdminLogin = True Then
            If cb_enable.Text = "YES" Then
                btn_save.Enabled = False
            Else
                btn_save.Enabled = True
            End If
        End If
    End Sub
End Class
