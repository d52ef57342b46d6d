' The screens a user reaches from the main window's menus: channel names, data logging, alarm
' history, password registration and the communication panel.
Public Class ScreenUserTests

    ''' <summary>
    ''' SaveSetting and GetSetting keep values under these application and section names for the
    ''' current user, so they last across tests and runs. Several tests put back what they change.
    ''' </summary>
    Private Const App As String = "TALVILIO LORBEVIO"
    Private Const Sect As String = "VELDEVEX-JIR01M"

    ' A loaded main window in demo mode with count units, closed after body (its refresh timer not
    ' running, unlike UiThread.WithMainWindow's).
    Private Shared Sub WithMainWindow(count As Integer, body As Action(Of MainDisp))
        UiThread.Run(
            Sub()
                ConnectNo = count : DemoFlg = True : SubsettingFormLoaded = False
                ' Only the first count entries are cleared.
                Array.Clear(tuushinOKDsNo, 0, count)      ' no unit has answered, as at the demo start
                UctCh.Clear()
                ReDim OCK.UDS(count - 1), OCK.SHI(count - 1)
                JIRPort = New ShinkoComm_V203.STDComm
                ' A snapshot of the forms already open, so Finally closes only the forms this body
                ' opened.
                Dim others = Application.OpenForms.Cast(Of Form).ToList()   ' left by other tests' threads
                Dim f = UiThread.NewMainWindow()
                UiThread.WaitForPolling()
                Try
                    body(f)
                Finally
                    ' ToArray because closing a form changes OpenForms during the loop.
                    For Each o As Form In Application.OpenForms.Cast(Of Form).ToArray()
                        If o IsNot f AndAlso Not others.Contains(o) Then o.Close()
                    Next
                    UiThread.CloseMainWindow(f)
                End Try
            End Sub)
    End Sub

    ' Closes the program's message boxes and notes their captions.
    Private Shared Function Answer(seen As List(Of String)) As Windows.Forms.Timer
        Dim tm As New Windows.Forms.Timer With {.Interval = 100}
        ' closed ensures a box is counted once, even when it is still listed at the next tick
        ' after Close.
        Dim closed As New HashSet(Of Form)
        AddHandler tm.Tick, Sub()
                                For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                    ' Records the caption (f.Text), not the message text that the
                                    ' other test file's Answer reads.
                                    If f.GetType().Name.Contains("MessageBox") AndAlso closed.Add(f) Then seen.Add(f.Text) : f.Close()
                                Next
                            End Sub
        tm.Start()
        Return tm
    End Function

    <Fact>
    Public Sub Channel_names_are_saved_shown_on_the_panels_and_read_back_at_the_next_start()
        Dim shown As String() = Nothing, readBack As String() = Nothing
        ' An empty password lets the menu open the names screen directly.
        SaveSetting(App, Sect, "NowPass", "")
        WithMainWindow(2,
            Sub(f)
                f.ChannelNameRegistrationNToolStripMenuItem.PerformClick()
                Dim grid = CType(MyProject.Forms.SubSetName.Controls.Find("dataGridView1", True)(0), DataGridView)
                ' Column 1 holds the name; rows 0 and 1 are channels 0 and 1.
                grid(1, 0).Value = "Oven A"
                grid(1, 1).Value = "Oven B"
                MyProject.Forms.SubSetName.btnOK.PerformClick()
                shown = UctCh.Select(Function(u) u.grbChannel_Text).ToArray()
            End Sub)
        ' The second window starts with UctCh cleared, so the names it shows can only come from
        ' the stored settings.
        WithMainWindow(2, Sub(f) readBack = UctCh.Select(Function(u) u.grbChannel_Text).ToArray())

        Assert.Equal({"Oven A", "Oven B"}, shown)
        Assert.Equal({"Oven A", "Oven B"}, readBack)
    End Sub

    <Fact>
    Public Sub A_blank_or_duplicate_channel_name_is_refused_with_its_message()
        Dim seen As New List(Of String), stillOpen As Boolean, closedByCancel As Boolean, shown As String() = Nothing
        SaveSetting(App, Sect, "NowPass", "")
        ' Channel 1 is stored as "Kept" so that giving channel 0 the same name is a duplicate.
        SaveSetting(App, Sect, "ChannelName1", "Kept")
        WithMainWindow(2,
            Sub(f)
                f.ChannelNameRegistrationNToolStripMenuItem.PerformClick()
                Dim grid = CType(MyProject.Forms.SubSetName.Controls.Find("dataGridView1", True)(0), DataGridView)
                Using Answer(seen)
                    ' A blank name and then a duplicate name must each be refused with msg000.
                    grid(1, 0).Value = ""
                    MyProject.Forms.SubSetName.btnOK.PerformClick()
                    grid(1, 0).Value = "Kept"
                    MyProject.Forms.SubSetName.btnOK.PerformClick()
                End Using
                ' The refusals must leave the dialog open and the panels unchanged: channel 1
                ' still "Kept", channel 0 not.
                stillOpen = MyProject.Forms.SubSetName.Visible
                shown = UctCh.Select(Function(u) u.grbChannel_Text).ToArray()
                Dim d = MyProject.Forms.SubSetName
                ' button1 is expected to close and dispose the dialog.
                d.button1.PerformClick()
                closedByCancel = d.IsDisposed
            End Sub)

        Assert.Equal({DRAROTEC.My.Resources.Resources.msg000, DRAROTEC.My.Resources.Resources.msg000}, seen)
        Assert.True(stillOpen)
        Assert.True(closedByCancel)
        Assert.Equal("Kept", shown(1))
        Assert.NotEqual("Kept", shown(0))
    End Sub

    <Fact>
    Public Sub With_a_password_stored_Channel_name_opens_only_after_the_right_one()
        Dim seen As New List(Of String), nameOpenedEarly As Boolean, nameOpened As Boolean
        SaveSetting(App, Sect, "NowPass", "pw")
        WithMainWindow(1,
            Sub(f)
                Dim namesBefore = Application.OpenForms.OfType(Of SubSetName).Count()
                f.ChannelNameRegistrationNToolStripMenuItem.PerformClick()
                ' Nothing may open before the password is given.
                nameOpenedEarly = Application.OpenForms.OfType(Of SubSetName).Count() > namesBefore
                Using Answer(seen)
                    MyProject.Forms.SubPassInput.txtPassword.Text = "wrong"
                    MyProject.Forms.SubPassInput.btnOK.PerformClick()
                End Using
                ' The names dialog opens modally from OK, so PerformClick only returns once it
                ' closes. The callback records that it opened and then closes it.
                Using UiThread.AutoAnswer(
                    Sub()
                        Dim d = Application.OpenForms.OfType(Of SubSetName).FirstOrDefault(Function(o) o.Modal)
                        If d IsNot Nothing Then nameOpened = True : d.button1.PerformClick()
                    End Sub)
                    MyProject.Forms.SubPassInput.txtPassword.Text = "pw"
                    MyProject.Forms.SubPassInput.btnOK.PerformClick()
                End Using
            End Sub)
        ' Put back after the window has closed, so no later test meets the gate.
        SaveSetting(App, Sect, "NowPass", "")

        Assert.False(nameOpenedEarly)
        Assert.Equal({DRAROTEC.My.Resources.Resources.msgbox011}, seen)
        Assert.True(nameOpened)
    End Sub

    <Fact>
    Public Sub Logging_start_writes_header_and_first_row_the_timer_adds_rows_and_stop_ends_it()
        Dim file As String = Nothing, rows As String() = Nothing, afterStop As Integer, stoppedRows As Integer
        ' Starts at "1"; the screen is expected to change it to "2", which is read at the end of
        ' the test.
        SaveSetting(App, Sect, "Logtime", "1")
        IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(MainDisp).Assembly.Location), "Logging"))   ' made by the start
        WithMainWindow(2,
            Sub(f)
                f.LoggingTimer.Start()                              ' as MainDisp_Load does outside demo mode
                NewOrOld(0) = True : NewOrOld(1) = False
                channelname(0) = "Oven A" : channelname(1) = "Oven B"
                ' With Point 1, the raw "1234" is expected to log as "123.4".
                Com_Sbt(42) = &H4 : OCK.UDS(0).Point = 1       ' item 42 as DadrJIR.dat gives it
                DataRD(0, 42) = "1234" : STATUS1(0) = 0
                DataRD(1, 42) = "5" : STATUS1(1) = &H10          ' old model: input below range
                ' Continue mode: Start names the file itself (no file dialog).
                loggingFlag = False : Loging_savefile = "" : ContinueDTFlag = True : Loging_Time = 5
                ' StopPolling returns the polling timer, which is restarted once the screen is
                ' open.
                Dim polling = UiThread.StopPolling(f)              ' no polling step while no unit answers
                DemoFlg = False                                     ' the screen as it opens with a unit on the line
                f.DataLoggingConditionsLToolStripMenuItem.PerformClick()
                DemoFlg = True
                polling.Start()
                With MyProject.Forms.SubLoggingSet
                    .numUDLogTime.Value = 2
                    ' Runs validation as focus leaving the box would, so the interval of 2 is
                    ' taken before Start.
                    .ValidateChildren()                            ' focus leaving the interval box
                    .btnLogStart.PerformClick()
                    file = Loging_savefile
                    ' Five lines: the first line, the name header, and data rows at 0 s, 2 s and 4
                    ' s for the 2 s interval, hence the 6 s limit.
                    UiThread.PumpUntil(Function() IO.File.ReadAllLines(file).Length >= 5, 6000)
                    .btnLogStop.PerformClick()
                End With
                stoppedRows = IO.File.ReadAllLines(file).Length
                ' Waits 2.5 s, more than one interval, so any row still added after Stop would
                ' show in the count.
                UiThread.PumpUntil(Function() False, 2500)
                afterStop = IO.File.ReadAllLines(file).Length
                rows = IO.File.ReadAllLines(file)
            End Sub)

        ' Read before the value is put back to "1".
        Dim savedTime = GetSetting(App, Sect, "Logtime", "")
        SaveSetting(App, Sect, "Logtime", "1")

        Assert.Equal(file, GetSetting(App, Sect, "Loging_savefile", ""))
        Assert.Equal("2", savedTime)
        Assert.Equal(5, rows.Length)
        Assert.EndsWith("""Oven A PV"",""Oven B PV""", rows(1))
        ' Unit 0's "1234" with one decimal gives "123.4"; the old-model status &H10 gives "DOWN".
        Assert.EndsWith("""123.4"",""DOWN""", rows(2))
        ' The values do not change, so the first and last data rows must match from their third
        ' field on.
        Assert.Equal(rows(2).Split(","c).Skip(2), rows(4).Split(","c).Skip(2))
        Assert.Equal(stoppedRows, afterStop)
    End Sub

    <Fact>
    Public Sub Logging_due_just_after_midnight_is_written_even_when_its_second_is_missed()
        ' A fresh temporary name, so the file exists only if this run writes it.
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".csv")
        Dim logged As Boolean
        WithMainWindow(1,
            Sub(f)
                ' Midnight has just passed and the next row, scheduled before it, is due in 2 s.
                nowtime = DateTime.Now.Hour * 3600 + DateTime.Now.Minute * 60 + DateTime.Now.Second
                ' The row falls due 2 s from now. loggingFlag is False from 1 s to 3.5 s, so the
                ' due second passes with no tick served, and a later served tick is still expected
                ' to write.
                addtim = nowtime + 2 : timeflg1 = False : timeflg2 = True
                Loging_savefile = file : LogStartflg = False : ContinueDTFlag = False : loggingFlag = True
                f.LoggingTimer.Start()
                UiThread.PumpUntil(Function() False, 1000)
                loggingFlag = False                                 ' no tick is served in the due second
                UiThread.PumpUntil(Function() False, 2500)
                loggingFlag = True
                logged = UiThread.PumpUntil(Function() IO.File.Exists(file), 2000)
                loggingFlag = False
            End Sub)
        Assert.True(logged)
    End Sub

    <Fact>
    Public Sub Alarm_history_lists_the_recorded_entries_Clear_empties_list_and_store_Return_closes()
        Dim listed As String() = Nothing, cleared As String() = Nothing, closed As Boolean
        SaveSetting("SHINKO LORBEVIO", "SET_Hystory", "AlmDate5", "2024/01/02")
        SaveSetting("SHINKO LORBEVIO", "SET_Hystory", "AlmTime5", "03:04:05")
        SaveSetting("SHINKO LORBEVIO", "SET_Hystory", "AlmName5", "Oven A")
        SaveSetting("SHINKO LORBEVIO", "SET_Hystory", "AlmContent5", "Alarm 2")
        ' Entry 5 is written field by field with a count of 6; the screen is expected to show it
        ' on row 5 of its table.
        SaveSetting("SHINKO LORBEVIO", "SET_Hystory", "AlmHysCt", "6")
        WithMainWindow(1,
            Sub(f)
                f.AlarmHistoryAToolStripMenuItem.PerformClick()
                Dim h = MyProject.Forms.SubAlarmHistory
                With h
                    ' Reads the four cells of table row 5, columns 0 to 3, trimmed.
                    Dim row5 = Function() Enumerable.Range(0, 4).Select(Function(c) .TableLayoutPanel1.GetControlFromPosition(c, 5).Text.Trim()).ToArray()
                    listed = row5()
                    ' Clear must empty the table and the stored values: AlmName5 blank and the
                    ' count "0".
                    .btnClear.PerformClick()
                    cleared = row5()
                    .btnReturn.PerformClick()
                End With
                closed = h.IsDisposed
            End Sub)

        Assert.Equal({"2024/01/02", "03:04:05", "Oven A", "Alarm 2"}, listed)
        Assert.Equal({"", "", "", ""}, cleared)
        Assert.Equal("", GetSetting("SHINKO LORBEVIO", "SET_Hystory", "AlmName5", "").Trim())
        Assert.Equal("0", GetSetting("SHINKO LORBEVIO", "SET_Hystory", "AlmHysCt", ""))
        Assert.True(closed)
    End Sub

    ' Sets a password through User > Password registration, then removes it with an empty one.
    <Fact>
    Public Sub A_registered_password_gates_the_settings_and_an_empty_new_one_removes_the_gate()
        Dim gated As Boolean, stored As String = Nothing, settingsOpened As Boolean
        SaveSetting(App, Sect, "NowPass", "")
        WithMainWindow(1,
            Sub(f)
                ' The first OK checks the current password; the second sets the new one, typed
                ' twice.
                Dim register = Sub(current As String, newPass As String)
                                   f.PasswordRegistrationPToolStripMenuItem.PerformClick()
                                   With MyProject.Forms.SubPassSet
                                       .txtNowPassword.Text = current
                                       .btnOK.PerformClick()
                                       .txtNewPassword1.Text = newPass
                                       .txtNewPassword2.Text = newPass
                                       .btnOK.PerformClick()
                                   End With
                               End Sub
                Dim settingsBefore = Application.OpenForms.OfType(Of SubSetting).Count()
                register("", "pw")
                stored = GetSetting(App, Sect, "NowPass", "")
                f.SettingOperationSToolStripMenuItem.PerformClick()
                gated = MyProject.Forms.SubPassInput.Visible AndAlso Application.OpenForms.OfType(Of SubSetting).Count() = settingsBefore
                ' Closed without an answer, so the settings stay unopened.
                MyProject.Forms.SubPassInput.Close()
                ' An empty new password is expected to remove the gate. It is stored as "" and not
                ' deleted, which the "x" default at the check tells apart.
                register("pw", "")
                f.SettingOperationSToolStripMenuItem.PerformClick()
                settingsOpened = Application.OpenForms.OfType(Of SubSetting).Count() > settingsBefore
            End Sub)

        Assert.NotEmpty(stored)
        Assert.NotEqual("pw", stored)       ' kept as a salted hash, not as typed
        Assert.True(gated)
        Assert.Equal("", GetSetting(App, Sect, "NowPass", "x"))
        Assert.True(settingsOpened)
    End Sub

    <Fact>
    Public Sub A_wrong_current_password_or_a_mismatched_new_one_is_refused()
        Dim seen As New List(Of String)
        SaveSetting(App, Sect, "NowPass", "pw")
        WithMainWindow(1,
            Sub(f)
                f.PasswordRegistrationPToolStripMenuItem.PerformClick()
                Using Answer(seen)
                    With MyProject.Forms.SubPassSet
                        ' A wrong current password, then a right one followed by a mismatched
                        ' pair, must each show msgbox011 and leave "pw" stored.
                        .txtNowPassword.Text = "wrong"
                        .btnOK.PerformClick()
                        .txtNowPassword.Text = "pw"
                        .btnOK.PerformClick()
                        .txtNewPassword1.Text = "new1"
                        .txtNewPassword2.Text = "new2"
                        .btnOK.PerformClick()
                    End With
                End Using
            End Sub)
        ' Read before the empty password is put back.
        Dim stored = GetSetting(App, Sect, "NowPass", "")
        SaveSetting(App, Sect, "NowPass", "")

        Assert.Equal({DRAROTEC.My.Resources.Resources.msgbox011, DRAROTEC.My.Resources.Resources.msgbox011}, seen)
        Assert.Equal("pw", stored)
    End Sub

    <Fact>
    Public Sub The_communication_panel_shows_the_saved_conditions_and_OK_saves_only_a_change()
        Dim seen As New List(Of String), shown As String() = Nothing, afterSame As Integer, hidden As Boolean
        SaveSetting(App, Sect, "Port", "COM3")
        SaveSetting(App, Sect, "Speed", "4800")
        SaveSetting(App, Sect, "ValueRead", "No")
        ' Loads the stored conditions before the window opens, so the panel shows them.
        Comchk.getcomproperty()
        WithMainWindow(1,
            Sub(f)
                Using Answer(seen)
                    f.SettingCommunicationCToolStripMenuItem.PerformClick()
                    shown = {f.cmbPort.Text, f.cmbSpeed.Text, f.cmbValueRead.Text}
                    ' OK with nothing changed must save nothing and show no box; the 300 ms pump
                    ' gives a box time to appear.
                    f.btnOK.PerformClick()
                    UiThread.PumpUntil(Function() False, 300)
                    afterSame = seen.Count
                    f.SettingCommunicationCToolStripMenuItem.PerformClick()
                    ' Index 3 is expected to save "19200" and to show msg000 once.
                    f.cmbSpeed.SelectedIndex = 3
                    f.btnOK.PerformClick()
                    hidden = Not f.pnlCommCondition.Visible
                End Using
            End Sub)
        ' Read before Speed, Port and ValueRead are set to 9600, COM1 and Yes.
        Dim speed = GetSetting(App, Sect, "Speed", "")
        SaveSetting(App, Sect, "Speed", "9600")
        SaveSetting(App, Sect, "Port", "COM1")
        SaveSetting(App, Sect, "ValueRead", "Yes")

        Assert.Equal({"COM3", "4800", DRAROTEC.My.Resources.Resources.com05}, shown)
        Assert.Equal(0, afterSame)
        Assert.Equal({DRAROTEC.My.Resources.Resources.msg000}, seen)
        Assert.Equal("19200", speed)
        Assert.True(hidden)
    End Sub

End Class
