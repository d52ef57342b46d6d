Imports UnitSim

' The settings screen per channel (Setting > Setting operation: SubPassInput, SubSetting, SubSetDisp),
' the unit text (SubTani), demo mode and the window scaling of the main and settings windows.
<Collection("Device")>
Public Class ScreenSettingsTests

    ' n new-model units, none read yet; the settings screen's lists are module state, filled by its
    ' first Load.
    Private Shared Sub Channels(n As Integer, demo As Boolean)
        ' Channels resets the module state that the main window and the settings screen read, so
        ' each test starts from the same shape whatever an earlier test in the Device collection
        ' left behind.
        UiThread.LoadItemTable()
        path = Application.StartupPath
        ' MonStat 0 leaves bit &H400 clear, and the tests read that bit as a write still pending.
        ' SubsettingFormLoaded False makes the next opening of the screen run its first Load
        ' again.
        ConnectNo = n : DemoFlg = demo : SettingChanNoSelect = 0 : MonStat = 0 : SubsettingFormLoaded = False
        For i = 0 To n - 1
            ' Outside demo each unit counts as answering; in demo none does, so demo screens show
            ' table values. Channels are named "CH0", "CH1" and so on.
            NewOrOld(i) = True : ValueReadedFlg(i) = False : tuushinOKDsNo(i) = Not demo : channelname(i) = "CH" & i
        Next
        ' Cleared so that the screen's first Load fills these lists from empty rather than on top
        ' of another test's entries.
        UctCh.Clear() : FIXArr.Clear() : FIXcmbArr.Clear() : ListStrName.Clear() : FIXArrName.Clear()
        ' ReDim without Preserve drops earlier contents and leaves indices 0 to n - 1 in both
        ' arrays, for example 0 and 1 when n is 2.
        ReDim OCK.UDS(n - 1), OCK.SHI(n - 1)
        JIRPort = New ShinkoComm_V203.STDComm
        ' An empty stored password lets the settings open without the password dialog. The
        ' password tests store one and put the empty value back afterwards.
        SaveSetting("TALVILIO LORBEVIO", "VELDEVEX-JIR01M", "NowPass", "")
    End Sub

    ' The settings screen on channel, opened from a main window that polls n new-model units on the
    ' stand-in's line, read as the start reads them with "read values" on.
    Private Shared Sub WithSettingsOnTheLine(line As UnitLine, n As Integer, channel As Integer, body As Action(Of SubSetting))
        UiThread.Run(
            Sub()
                ' Setup, connection and the start's reads all run inside UiThread.Run, together
                ' with the body.
                Channels(n, False)
                UiThread.ConnectTo(line)
                MyProject.Forms.SubOpenDisp.OpenPrgBar.Maximum = 1000
                ' Same order as at start: values are read first, then KatameChk and ParaChk work
                ' on what was read.
                ReadAllData()
                KatameChk()
                ParaChk()
                ' Set before the menu click, because the screen opens on the selected channel.
                SettingChanNoSelect = channel
                Dim f = UiThread.NewMainWindow()
                Try
                    ' The menu item takes the user's path, including the password check, which
                    ' finds the empty NowPass stored by Channels.
                    f.SettingOperationSToolStripMenuItem.PerformClick()
                    body(MyProject.Forms.SubSetting)
                Finally
                    ' Finally closes the main window even when body throws, so no window is left
                    ' open for the next test.
                    UiThread.CloseMainWindow(f)
                End Try
            End Sub)
    End Sub

    ' Answers the program's message boxes, keeping their texts, and posts stepAction on each tick
    ' (not again while one is running; a message box it opens is answered by a later tick).
    Private Shared Function Answer(texts As List(Of String), Optional stepAction As Action = Nothing) As Windows.Forms.Timer
        ' busy keeps at most one stepAction posted or running. Ticks that arrive while one is
        ' running only answer message boxes.
        Dim busy As Boolean
        ' A control whose handle is created gives BeginInvoke a target on this thread, so
        ' stepAction runs after the tick handler has returned rather than inside it.
        Dim poster As New Control
        poster.CreateControl()
        Dim tm As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                        ' ToArray copies the list because closing a form while enumerating
                        ' Application.OpenForms would change it.
                        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                            If f.GetType().Name.Contains("MessageBox") Then
                                ' The text is read from the private msgbox_text field by
                                ' reflection. If that field is absent, GetField returns Nothing
                                ' and GetValue throws inside the tick.
                                texts.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                                f.Close()
                            End If
                        Next
                        ' A box that stepAction opens blocks it in a modal loop. That loop keeps
                        ' pumping timer messages, so a later tick finds the box and closes it.
                        If stepAction IsNot Nothing AndAlso Not busy Then
                            busy = True
                            poster.BeginInvoke(Sub()
                                                                     Try
                                                                         stepAction()
                                                                     Finally
                                                                         ' busy is cleared even when stepAction throws, so
                                                                         ' the next tick calls it again; the test's stage
                                                                         ' counter relies on that.
                                                                         busy = False
                                                                     End Try
                                                                 End Sub)
                        End If
                    End Sub
        tm.Start()
        ' Returned running; disposing it in Using stops the ticks.
        Return tm
    End Function

    ' A user's mouse click on a keypad button: the messages the button gets from the mouse, which
    ' give it the focus (validating what loses it) and then click it.
    Private Shared Sub Press(d As SubSetDisp, name As String)
        ' Find with True also searches nested containers; the index throws if no control has that
        ' name.
        Dim b = d.Controls.Find(name, True)(0)
        ' WndProc is invoked directly so the button receives real mouse messages; PerformClick
        ' would not move the focus to it.
        Dim wndProc = GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' &H201 and &H202 are the Win32 left-button down and up messages, and wParam 1 marks the
        ' left button as held. lParam packs y in the high word and x in the low word, so &H50005
        ' means x 5, y 5.
        wndProc.Invoke(b, {Message.Create(b.Handle, &H201, New IntPtr(1), New IntPtr(&H50005))})   ' left button down at (5, 5)
        wndProc.Invoke(b, {Message.Create(b.Handle, &H202, IntPtr.Zero, New IntPtr(&H50005))})     ' left button up
    End Sub

    ' A user's click on a control that has no PerformClick.
    Private Shared Sub Click(c As Control)
        ' OnClick is protected, so reflection raises Click as a user's click would, with no mouse
        ' messages and no focus change.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub A_value_typed_in_the_keypad_is_written_to_the_unit_and_shown_back()
        Dim shownBefore As String = Nothing, range As String = Nothing, shownAfter As String = Nothing, afterRefusal As String = Nothing
        Dim texts As New List(Of String)
        Dim queued As Boolean, written As Boolean
        Using line As New UnitLine(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DadrJIR.dat"), 0, True)
            line.SetWord(0, 5, 1)       ' AL1 on
            line.SetWord(0, 22, 7)      ' AL1 delay
            WithSettingsOnTheLine(line, 1, 0,
                Sub(s)
                    ' The start read word 22 as 7, so the box is expected to show "7" before
                    ' anything is typed.
                    shownBefore = s.AT_DelayA1.Text
                    ' stage counts the passes that find the keypad open. Stage 1 types 10001,
                    ' above the 0..10000 range, and is refused with a message box that keeps the
                    ' keypad open. Stage 2 edits the value to 250, which is accepted.
                    Dim stage = 0
                    Using Answer(texts,
                        Sub()
                            Dim d = Application.OpenForms.OfType(Of SubSetDisp).FirstOrDefault()
                            ' Ticks before the Click below has opened the keypad do nothing and
                            ' are not counted as stages.
                            If d Is Nothing Then Return
                            stage += 1
                            ' A stage that threw leaves the keypad open.
                            If stage > 2 Then d.Close() : Return
                            range = d.lblRange.Text
                            ' Ce empties the box, so the keys build the value from nothing.
                            Press(d, "cmdCe")
                            ' After the refused 10001 the keys edit what the box shows: 7, then three Dels and 250.
                            For Each c In If(stage = 1, "10001", "7")
                                Press(d, "cmd" & c)
                            Next
                            If stage = 2 Then
                                afterRefusal = d.txtSetDisp.Text
                                ' Starting from "7", three Dels leave the box empty (the extra
                                ' ones do nothing to an empty box), then 2, 5 and 0 give "250".
                                For Each c In {"Del", "Del", "Del", "2", "5", "0"}
                                    Press(d, "cmd" & c)
                                Next
                            End If
                            ' In stage 1 OK refuses 10001 and shows msgbox009. This call only
                            ' returns after a later tick closes that box, and busy keeps stage 2
                            ' from starting meanwhile.
                            Press(d, "cmdOk")
                        End Sub)
                        ' The queue is checked right after this line, so Click is expected to
                        ' return only once the keypad has accepted 250 and closed.
                        Click(s.AT_DelayA1)
                        ' 250 is &HFA, written as four hex digits "00FA" for item 22.
                        ' kmkneedsetdaisu is expected to hold the channel index: 0 here, and 1 in
                        ' the combo test.
                        queued = OCK.Sdt.shtKmk = 22 AndAlso OCK.Sdt.strData = "00FA" AndAlso kmkneedsetdaisu = 0
                        ' Passes only when the unit's word holds 250, the pending bit has cleared
                        ' and the box shows the value read back, all within 10 s.
                        written = UiThread.PumpUntil(Function() line.GetWord(0, 22) = 250 AndAlso (MonStat And &H400) = 0 AndAlso s.AT_DelayA1.Text = "250", 10000)
                        shownAfter = s.AT_DelayA1.Text
                    End Using
                End Sub)
        End Using
        Assert.Equal("7", shownBefore)
        Assert.Equal("0 " & DRAROTEC.My.Resources.Resources.msg003 & " 10000", range)
        Assert.NotEmpty(texts)
        ' Every box seen must be the range refusal; NotEmpty above shows that stage 1 was refused
        ' at all.
        Assert.All(texts, Sub(t) Assert.Equal(DRAROTEC.My.Resources.Resources.msgbox009, t))
        Assert.Equal("7", afterRefusal)
        Assert.True(queued)
        Assert.True(written)
        Assert.Equal("250", shownAfter)
    End Sub

    <Fact>
    Public Sub A_combo_change_queues_a_write_for_the_selected_unit_and_then_shows_the_alarms_rows()
        Dim queued As Boolean, hiddenBefore As Boolean, shown As Boolean, writtenAfterClose As Boolean, texts As New List(Of String)
        Using line As New UnitLine(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DadrJIR.dat"), 0, True, True)
            ' Two units with the screen on channel 1, so the write has to reach the second unit's
            ' words (1, 5) and (1, 6), not the first unit's.
            WithSettingsOnTheLine(line, 2, 1,
                Sub(s)
                    hiddenBefore = Not s.AT_SETA1.Visible         ' A1 action "none", as the table starts it
                    Using Answer(texts)
                        s.AT_cmbA1.SelectedIndex = 2
                        ' Index 2 is queued as "0002" for item 5, with unit 1 selected and bit
                        ' &H400 set, meaning the write is pending until polling sends it.
                        queued = OCK.Sdt.shtKmk = 5 AndAlso OCK.Sdt.strData = "0002" AndAlso kmkneedsetdaisu = 1 AndAlso (MonStat And &H400) <> 0
                        ' Alarm 1's rows are expected to appear only after the write has gone out
                        ' and the pending bit has cleared.
                        shown = UiThread.PumpUntil(Function() line.GetWord(1, 5) = 2 AndAlso (MonStat And &H400) = 0 AndAlso s.AT_SETA1.Visible, 10000)
                        ' A change made just before the screen is closed is written all the same.
                        s.AT_cmbA2.SelectedIndex = 1
                        ' Close comes right after the change, before polling has sent it.
                        s.Close()
                        writtenAfterClose = UiThread.PumpUntil(Function() line.GetWord(1, 6) = 1 AndAlso (MonStat And &H400) = 0, 10000)
                    End Using
                End Sub)
        End Using
        ' Neither write may raise a message box.
        Assert.Empty(texts)
        Assert.True(hiddenBefore)
        Assert.True(queued)
        Assert.True(shown)
        Assert.True(writtenAfterClose)
    End Sub

    <Fact>
    Public Sub An_unread_unit_that_stopped_answering_shows_the_table_values_and_the_alarm_3_types_they_allow()
        Dim a3Types As Integer
        Using silent As New UnitLine(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DadrJIR.dat"), 0)
            UiThread.Run(
                Sub()
                    ' Nothing is read before the screen opens, unlike WithSettingsOnTheLine, so
                    ' ValueReadedFlg(0) stays False as Channels set it.
                    Channels(1, False)
                    UiThread.ConnectTo(silent)
                    DataRD(0, 5) = 1 : DataRD(0, 6) = 2         ' alarm 1 and 2 types read after a change at its keys
                    ' Marks the unit as not answering after Channels set it True, so the screen
                    ' takes table values instead of DataRD.
                    tuushinOKDsNo(0) = False
                    Dim f = UiThread.NewMainWindow()
                    UiThread.StopPolling(f)                     ' the screen alone is looked at
                    f.SettingOperationSToolStripMenuItem.PerformClick()
                    ' Five entries are expected, matching alarm types 1 and 2 shown as "none" from
                    ' the table rather than the 1 and 2 set in DataRD.
                    a3Types = MyProject.Forms.SubSetting.AT_cmbA3.Items.Count
                    UiThread.CloseMainWindow(f)
                End Sub)
        End Using
        Assert.Equal(5, a3Types)    ' as for the shown table types of alarms 1 and 2 (none)
    End Sub

    <Fact>
    Public Sub With_a_password_stored_the_settings_open_only_after_it_is_given()
        Dim texts As New List(Of String)
        Dim openOnWrong, openOnRight As Boolean
        UiThread.Run(
            Sub()
                Channels(1, True)
                Dim f = UiThread.NewMainWindow()
                Try
                    ' The value is stored as typed, and the test expects typing "pw1" to open the
                    ' screen.
                    SaveSetting("TALVILIO LORBEVIO", "VELDEVEX-JIR01M", "NowPass", "pw1")
                    ' With a password stored, the menu opens SubPassInput first instead of the
                    ' settings.
                    f.SettingOperationSToolStripMenuItem.PerformClick()
                    Dim p = MyProject.Forms.SubPassInput, s = MyProject.Forms.SubSetting
                    Using Answer(texts)
                        p.txtPassword.Text = "pw2"
                        ' A wrong password shows msgbox010, which the timer answers, and must
                        ' leave the settings hidden.
                        p.btnOK.PerformClick()
                        openOnWrong = s.Visible
                        p.txtPassword.Text = "pw1"
                        p.btnOK.PerformClick()
                        openOnRight = s.Visible
                    End Using
                Finally
                    ' Puts the empty password back so later tests open the settings without the
                    ' dialog.
                    SaveSetting("TALVILIO LORBEVIO", "VELDEVEX-JIR01M", "NowPass", "")
                    UiThread.CloseMainWindow(f)
                End Try
            End Sub)
        ' Exactly one box, from the wrong try; the right password shows none.
        Assert.Equal({DRAROTEC.My.Resources.Resources.msgbox010}, texts)
        Assert.False(openOnWrong)
        Assert.True(openOnRight)
    End Sub

    <Fact>
    Public Sub A_unit_text_is_saved_per_channel_shown_for_sensors_30_to_37_and_read_back_at_the_next_start()
        Dim unitShown As Boolean, label As String = Nothing, panel As String = Nothing, readBack As String = Nothing
        UiThread.Run(
            Sub()
                Channels(1, True)
                ' The stored text and the in-memory text both start empty, so the value read back
                ' later can only come from this test's save.
                SaveSetting("TALVILIO LORBEVIO", "VELDEVEX-JIR01M", "ChannelUnit0", "")
                SetUnit(0) = ""
                Dim f = UiThread.NewMainWindow()
                UiThread.WaitForPolling()
                ' Input type 30 marks the unit as read with a type in the 30 to 37 range for which
                ' the unit text is shown; ParaChk then works from that value.
                DataRD(0, 1) = "30" : ValueReadedFlg(0) = True
                ParaChk()
                f.SettingOperationSToolStripMenuItem.PerformClick()
                Dim s = MyProject.Forms.SubSetting
                ' The unit text control is on the input display page, so that page is opened
                ' before its visibility is read.
                CType(s.Controls.Find("btnInputDisplay", True)(0), Button).PerformClick()
                unitShown = s.AT_Unit.Visible
                Click(s.AT_Unit)
                MyProject.Forms.SubTani.TextBox1.Text = "m3/h"
                MyProject.Forms.SubTani.btnOK.PerformClick()
                ' The label is expected to end with " [m3/h]", and the channel panel to show the
                ' bare text.
                label = s.AT_SCLHName.Text
                panel = UctCh(0).tanilbl_Text
                UiThread.CloseMainWindow(f)

                ' Memory and panels are cleared, so the second window can only get the text from
                ' the stored ChannelUnit0.
                SetUnit(0) = "" : UctCh.Clear()
                f = UiThread.NewMainWindow()
                readBack = SetUnit(0)
                UiThread.CloseMainWindow(f)
            End Sub)
        Assert.True(unitShown)
        Assert.Equal("m3/h", GetSetting("TALVILIO LORBEVIO", "VELDEVEX-JIR01M", "ChannelUnit0", ""))
        Assert.EndsWith(" [m3/h]", label)
        Assert.Equal("m3/h", panel)
        Assert.Equal("m3/h", readBack)
    End Sub

    <Fact>
    Public Sub Demo_mode_shows_the_table_values_read_only_and_disables_loading_and_saving()
        Dim filter As String = Nothing, state As String = Nothing, inputEnabled As Boolean = True
        Dim buttonsEnabled As New List(Of Boolean), texts As New List(Of String)
        UiThread.Run(
            Sub()
                Channels(1, True)
                ' Shown with one decimal, so 25 is expected to read "2.5".
                Com_Skc(33) = 25      ' PV filter 2.5 s, as a table of initial values could give
                Dim f = UiThread.NewMainWindow()
                UiThread.WaitForPolling()
                f.SettingOperationSToolStripMenuItem.PerformClick()
                Dim s = MyProject.Forms.SubSetting
                filter = s.AT_Filter.Text
                state = s.lbljoutai.Text
                inputEnabled = s.AT_cmbInput.Enabled
                ' Opening both load and save screens in demo must raise no message box; any box
                ' would land in texts.
                Using Answer(texts)
                    f.PerChannelToolStripMenuItem.PerformClick()
                    f.AllChannelAToolStripMenuItem.PerformClick()
                End Using
                With MyProject.Forms.SubLoadSave
                    ' All five buttons across the two screens are expected to be disabled in demo.
                    buttonsEnabled.AddRange({.BtnMove.Enabled, .OpenLogFolderbtn.Enabled, .btnLoad.Enabled})
                End With
                With MyProject.Forms.SubLoadSavemulti
                    buttonsEnabled.AddRange({.OpenLogFolderbtn.Enabled, .LoadBtnMul.Enabled})
                End With
                UiThread.CloseMainWindow(f)
            End Sub)
        Assert.Empty(texts)
        Assert.Equal("2.5", filter)
        Assert.Equal(DRAROTEC.My.Resources.Resources.msg005, state)
        Assert.False(inputEnabled)
        Assert.Equal({False, False, False, False, False}, buttonsEnabled)
    End Sub

    <Fact>
    Public Sub Resizing_the_main_window_and_the_settings_screen_rescales_their_controls()
        Dim mainScaled, settingScaled, stripDocked As Boolean
        UiThread.Run(
            Sub()
                Channels(1, True)
                Dim f = UiThread.NewMainWindow()
                Dim w0 = f.TabControl1.Width
                f.Size = New Drawing.Size(f.Width * 2, f.Height * 2)
                ' A threshold of 1.5 rather than 2 leaves room for borders and margins that do not
                ' scale.
                mainScaled = f.TabControl1.Width > w0 * 1.5
                ' The status strip must stay at the bottom of the client area after the resize.
                stripDocked = f.StatusStrip1.Bottom = f.ClientSize.Height
                f.SettingOperationSToolStripMenuItem.PerformClick()
                Dim s = MyProject.Forms.SubSetting
                Dim b = s.Controls.Find("btnInputDisplay", True)(0)
                Dim b0 = b.Width
                ' Integer division gives three halves, for example 600 becomes 900; the 1.3
                ' threshold leaves the same kind of margin below 1.5.
                s.Size = New Drawing.Size(s.Width * 3 \ 2, s.Height * 3 \ 2)
                settingScaled = b.Width > b0 * 1.3
                UiThread.CloseMainWindow(f)
            End Sub)
        Assert.True(mainScaled)
        Assert.True(stripDocked)
        Assert.True(settingScaled)
    End Sub

End Class
