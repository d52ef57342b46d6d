' Polls each connected unit over the serial port for a fixed set of items and keeps the replies in
' DataRD, with a failure counter per unit. The display side turns those values into main-screen
' labels, alarm colours and an alarm history. LoggingTimer calls Logging at a seconds-of-day time
' that can wrap past midnight. TimerKoushin refreshes the settings screen, the unit status and the
' alarm history on the UI thread. The reading and display sides share module-level arrays and
' flags (DataRD, STATUS1, ErrorNo, tuushinOKDsNo, ComStat); the menu handlers open or restore
' sub-forms, put settings screens behind a stored password, and load or save port settings.
Imports DRAROTEC.Header
Imports DRAROTEC.VarDeclare

Partial Public Class MainDisp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calls Logging once nowtime reaches or passes addtim, then sets addtim to nowtime +
    ''' Loging_Time, wrapped by 86400. timeflg1 blocks a second call while addtim still equals the
    ''' current second. timeflg2 marks a due time that has wrapped into the next day. Example: at
    ''' 86390 with Loging_Time 30, addtim becomes 86420 - 86400 = 20 and timeflg2 is set. Until
    ''' midnight addtim is below nowtime, but timeflg2 holds logging back. After midnight nowtime is
    ''' below 20, so the final Else clears timeflg2, and logging fires at second 20.
    ''' </summary>
    Private Sub LoggingTimer_Tick()
        ' Stopping the timer for the length of the tick stops ticks from piling up while Logging
        ' runs.
        LoggingTimer.Stop()
        If loggingFlag Then
            ' Seconds since midnight, in the range 0 to 86399.
            nowtime = (DateTime.Now.Hour * 3600) + (DateTime.Now.Minute * 60) + DateTime.Now.Second
            If addtim = nowtime Then
                If timeflg1 = False Then
                    addtim = nowtime + Loging_Time
                    ' 86399 is the last second of the day, so any larger due time is moved into
                    ' the next day.
                    If addtim > 86399 Then
                        addtim = addtim - 86400
                        timeflg2 = True
                    Else
                        timeflg2 = False
                    End If
                    timeflg1 = True
                    Call Logging()
                End If
            ElseIf addtim < nowtime Then
                If timeflg2 = False Then
                    addtim = nowtime + Loging_Time
                    If addtim > 86399 Then
                        addtim = addtim - 86400
                        timeflg2 = True
                    End If
                    timeflg1 = True
                    Call Logging()
                Else
                    timeflg1 = False
                End If
            Else
                timeflg1 = False
                ' A due time still ahead means midnight is behind us, so a wrapped time no longer
                ' belongs to the next day.
                timeflg2 = False
            End If
        End If
        ' The timer restarts even while logging is off, so checks resume as soon as loggingFlag is
        ' set.
        LoggingTimer.Start()
    End Sub

    ''' <summary>
    ''' Refreshes the settings-screen control for item kmkno, but only when dsnum is the unit
    ''' selected on that screen. The shown value is read again from DataRD.
    ''' </summary>
    Public Sub updatekmkdata(ByVal dsnum As Integer, ByVal kmkno As Integer, ByVal data As String)
        Select Case dsnum
            ' A Case with a variable matches only when dsnum currently equals SettingChanNoSelect.
            Case SettingChanNoSelect

                ' An item has either a text control in FIXArr or a combo in FIXcmbArr. If both
                ' exist, the text control is used. A combo's SelectedIndex is the stored value
                ' itself.
                If IsNothing(FIXArr(kmkno)) = False Then
                    FIXArr(kmkno).Text = MakeText(SettingChanNoSelect, CShort(kmkno), CShort(DataRD(SettingChanNoSelect, kmkno)), False)
                ElseIf IsNothing(FIXcmbArr(kmkno)) = False Then
                    'option 選択
                    FIXcmbArr(kmkno).SelectedIndex = CInt(DataRD(SettingChanNoSelect, kmkno))
                End If

        End Select

    End Sub
    ''' <summary>
    ''' For each unit address, reads the items listed in cmdno and stores each reply in DataRD(addr,
    ''' item). It returns at once while response_wait is set, so it does not start an exchange while
    ''' a reply is awaited. For older units (NewOrOld False), item 12 is skipped, matching
    ''' StatusShow, which only shows item 12 for new units.
    ''' </summary>
    Public Sub ReadMainKmk() '/////////////////////'

        If response_wait Then
            Exit Sub
        End If
        Dim kmkno As Integer
        Try
            For addr As Integer = 0 To (ConnectNo - 1)
                ' The address character is &H20 plus the unit index, so unit 0 sends character
                ' code &H20 and unit 3 sends &H23.
                OCK.Sdt.strAdr = Chr(&H20 + addr)
                For j As Integer = 0 To 6
                    ' Static keeps this array between calls instead of building it on each pass.
                    Static cmdno() As Short = {42, 46, 47, 9, 10, 11, 12}
                    ' Counts every item request with an atomic increment.
                    System.Threading.Interlocked.Increment(OCK.Sdt.KmkCt)
                    kmkno = cmdno(j)
                    ' New and older units use different command tables, so the same item number
                    ' can map to a different item code string.
                    If NewOrOld(addr) = True Then

                        OCK.Sdt.strKoumoku = Com_Kmknew(kmkno)
                    Else
                        If kmkno = 12 Then

                            Continue For
                        End If
                        OCK.Sdt.strKoumoku = Com_Kmkold(kmkno)
                    End If
                    Try

                        ' Both buffers are cleared first so that leftover bytes are not parsed as
                        ' this item's reply.
                        JIRPort.RecvBufClear()
                        JIRPort.SendBufClear()
                        JIRPort.EventsCheck = False
                        JIRPort.TimeOut = 200
                        ' Sends one read request using the retry count and the data and byte
                        ' counts in OCK.Sdt; ComErrMk then classifies the reply string.
                        OCK.strRecv = Comchk.SendDT(OCK.Sdt.strAdr, OCK.Sdt.strSub, OCK.Sdt.strCommand.Read, OCK.Sdt.strKoumoku, "", CShort(OCK.Sdt.Retry), OCK.Sdt.strDatanum, OCK.Sdt.strBytenum)
                        OCK.GetOK = Comchk.ComErrMk(OCK.strRecv)
                        If OCK.GetOK = Ecst._NonRespon Then

                            ' ErrorNo counts failures up to a cap of 4. A missing reply at the cap
                            ' marks the unit as not communicating.
                            If ErrorNo(addr) < 4 Then
                                ErrorNo(addr) += 1

                            Else
                                tuushinOKDsNo(addr) = False
                            End If
                        End If

                    Catch ex As Exception
                        OCK.strRecv = ""
                        ' Only these error numbers lead to a check of the port handle. Any other
                        ' exception falls through with an empty reply, which the code below treats
                        ' as a failure.
                        If Err.Number = 8018 OrElse Err.Number = 8021 OrElse Err.Number = 5 Then
                            ' When the port handle is gone, the user is alerted and every unit is
                            ' marked down at the maximum error count. The code then clears status
                            ' bits &H1 and &H2000, sets CommState to DOCHECK, restarts MainTimer,
                            ' and leaves the whole scan.
                            If Comchk.ComHandleChk() = False Then
                                Beep()
                                MsgBox(My.Resources.msgbox001 & vbNewLine & My.Resources.msgbox002, MsgBoxStyle.Critical, My.Resources.msg000)

                                For intLoop As Integer = 0 To (ConnectNo - 1)
                                    tuushinOKDsNo(intLoop) = False
                                    ErrorNo(intLoop) = 4
                                Next intLoop

                                If (ComStat And B0) <> 0 Then

                                    ComStat = (ComStat And (Not &H1))
                                End If
                                ComStat = (ComStat And (Not &H2000))

                                CommState = CState.DOCHECK

                                MainTimerFlag = False
                                MainTimer.Start()
                                Exit Sub
                            End If
                        End If
                    End Try
                    ' The reply is classified again here because the exception path above can fall
                    ' through without returning; it then counts as no reply.
                    OCK.GetOK = Comchk.ComErrMk(OCK.strRecv)

                    ' On success, the failure counter and the DataKB failure marker are reset,
                    ' ComStat bits &H8 and &H1000 are cleared, and the reply is stored.
                    If OCK.GetOK = Ecst._OK Then
                        '通信OK

                        tuushinOKDsNo(addr) = True
                        ErrorNo(addr) = 0
                        DataKB(addr, kmkno) = False
                        ComStat = (ComStat And (Not &H8))
                        ComStat = (ComStat And (Not &H1000))
                        ' The reply data is hex text; the "&H" prefix lets Val parse it, so "1A"
                        ' is stored as 26.
                        DataRD(addr, kmkno) = Val("&H" & JIRPort.GetNData(Nothing, 1))
                        ' Item 46 is the status word kept in STATUS1. Its B15 bit asks for a full
                        ' item read. A unit is recorded only while no request is pending, so the
                        ' first unit found is kept.
                        If kmkno = 46 Then
                            STATUS1(addr) = CShort(DataRD(addr, kmkno))
                            'JIRSSU
                            If (STATUS1(addr) And B15) Then
                                If kmkneedreadflg = False Then

                                    kmkneedreadflg = True
                                    kmkneedreaddaisu = CShort(addr)
                                End If
                            End If
                        End If

                    Else
                        ' A missing reply was already counted above.
                        If ErrorNo(addr) < 4 AndAlso OCK.GetOK <> Ecst._NonRespon Then ErrorNo(addr) += 1
                        ' On failure the item is marked bad and DataRD is set to "". Since "" =
                        ' Nothing holds for VB strings, StatusShow then shows a blank or "0" for
                        ' it.
                        DataKB(addr, kmkno) = True
                        DataRD(addr, kmkno) = ""
                        ' After four counted failures the unit is shown as not communicating.
                        If ErrorNo(addr) > 3 Then
                            tuushinOKDsNo(addr) = False
                        End If

                    End If
                Next j
            Next addr
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows the AL4 label and its value only for new-type units, and never in demo mode.
    ''' </summary>
    Public Sub mainkmkdisp()

        For addr As Integer = 0 To (ConnectNo - 1)
            If DemoFlg = True Or NewOrOld(addr) = False Then
                UctCh(addr).lbla4.Visible = False
                UctCh(addr).lbla4val.Visible = False
            Else
                UctCh(addr).lbla4.Visible = True
                UctCh(addr).lbla4val.Visible = True
            End If


        Next

    End Sub

    '******************************************************************************
    '機能    : 画面更新タイマー (UI スレッド)。MainTimer_Tick の更新要求に応え、
    '          通信エラー、ユニット状態、警報履歴を表示する
    '******************************************************************************
    Private Sub TimerKoushin_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerKoushin.Tick
        ' Holds the selected unit's link-down state from the previous tick, so the comms-error
        ' display runs for one more tick after the link comes back.
        Static wasDown As Boolean
        Dim stat As Short
        Dim almOn As Boolean

        '設定画面の表示更新 (MainTimer_Tick は kmkkoushinendflg を待っている)
        If (kmkneedkoushinflg OrElse kankeikmkkoushinflg OrElse allkmkkoushinflg) AndAlso kmkkoushinendflg = False Then
            ' Drawing happens only when the settings form is open on the same unit. The checks run
            ' in order of priority: a single item, then its related items, then a full redraw.
            If SubsettingFormOpenFlg AndAlso SettingChanNoSelect = kmkneedkoushindaisu Then
                If kmkneedkoushinflg Then
                    updatekmkdata(kmkneedkoushindaisu, kmkneedkoushin, DataRD(kmkneedkoushindaisu, kmkneedkoushin))
                    SubSetting.kmkDisplayUpdate(kmkneedkoushin)
                ElseIf kankeikmkkoushinflg Then
                    SubSetting.kmkDataDisplay_KankeiUpdate(kankeikmkkoushin)
                    SubSetting.kmkDisplayUpdate(kankeikmkkoushin)
                Else
                    SubSetting.kmkDisplaySet()
                    SubSetting.kmkEnableSet()
                    SubSetting.kmkDataDisplay()
                End If
            End If
            ' This is set even when nothing was drawn, so the waiting side is released in every
            ' case.
            kmkkoushinendflg = True
        End If

        '設定画面の通信エラー表示
        If SubsettingFormOpenFlg Then
            If writting_comerror OrElse reading_comerror Then
                SubSetting.ErrorShow()
                ' Only the read error is cleared here; writting_comerror keeps its value.
                reading_comerror = False
            End If
            If tuushinOKDsNo(SettingChanNoSelect) = False OrElse wasDown Then
                SubSetting.ErrorShow_tuushinijou()
            End If
            wasDown = Not tuushinOKDsNo(SettingChanNoSelect)
        End If

        For addr As Integer = 0 To ConnectNo - 1
            'ユニット状態 (警報有無 &H1-&H8, HOLD &H10, 通信異常 &H20)
            stat = OPUSE(addr) And &HF
            For bit As Integer = 0 To 3
                If (stat And (1 << bit)) <> 0 AndAlso Val(DataRD(addr, 26 + bit)) <> 0 Then stat = stat Or &H10
            Next
            If tuushinOKDsNo(addr) = False Then stat = stat Or &H20
            UctCh(addr).UctChannelStatus = stat

            '警報履歴 (AL4 は新品番のみ)
            For bit As Integer = 0 To IIf(NewOrOld(addr), 3, 2)
                almOn = (STATUS1(addr) And (1 << bit)) <> 0
                If almOn AndAlso Not CBool(AlmState(bit, addr)) Then
                    ' Choose counts from 1, so alarm bit 0 picks the first resource.
                    AlarmHysAdd(channelname(addr), Choose(bit + 1, My.Resources.SubSetting_grbAlarm1, My.Resources.SubSetting_grbAlarm2, My.Resources.SubSetting_grbAlarm3, My.Resources.SubSetting_grbAlarm4))
                End If
                AlmState(bit, addr) = almOn
            Next
        Next
        mainkmkdisp()

    End Sub

    '警報履歴の登録 (レジストリ 100 件リング、履歴画面、History CSV)
    Private Sub AlarmHysAdd(ByVal chName As String, ByVal content As String)
        ' Writes history slot n (0 to 99) to the registry, then updates the open history screen.
        ' It then advances Hysct modulo 100 and also appends the entry through HysSave. Example:
        ' with Hysct at 99, slot 99 is written and the counter wraps to 0, so the next entry
        ' overwrites the oldest.
        Dim Dat As String = DateTime.Now.ToString("yyyy/MM/dd")
        Dim Tim As String = DateTime.Now.ToString("HH:mm:ss")
        Dim n As Integer = OCK.Sdt.Hysct

        SaveSetting("SHINKO LORBEVIO", REGNAME6, RegNAMEDate & n.ToString, Dat)
        SaveSetting("SHINKO LORBEVIO", REGNAME6, RegNAMETime & n.ToString, Tim)
        SaveSetting("SHINKO LORBEVIO", REGNAME6, RegNAMEName & n.ToString, chName)
        SaveSetting("SHINKO LORBEVIO", REGNAME6, RegNAMEContent & n.ToString, content)
        ' The open history screen added the last 100 labels of each list.
        If SubAlarmHistoryOpeningFlg AndAlso AlmDateArr.Count >= 100 Then
            ' Example: with 250 labels in each list, slot 7 maps to label index 250 - 100 + 7 =
            ' 157.
            AlmDateArr(AlmDateArr.Count - 100 + n).Text = Dat
            AlmTimeArr(AlmTimeArr.Count - 100 + n).Text = Tim
            AlmNameArr(AlmNameArr.Count - 100 + n).Text = chName
            AlmContentArr(AlmContentArr.Count - 100 + n).Text = content
        End If
        OCK.Sdt.Hysct = (n + 1) Mod 100
        SaveSetting("SHINKO LORBEVIO", REGNAME6, RegNAMEHysct, OCK.Sdt.Hysct.ToString)
        HysSave(Dat, Tim, chName, content)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub MainDisp_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The timers stop before the port closes, so no tick runs against a closed port. Releasing
        ' the mutex lets the program start again.
        MainTimer.Stop()
        LoggingTimer.Stop()
        TimerKoushin.Stop()
        JIRPort.PortClose()
        '二重起動防止の解除
        objMutex.ReleaseMutex()
        objMutex.Close()
    End Sub

    Private Sub VersionInformationVToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VersionInformationVToolStripMenuItem.Click
        ' Puts a fixed resource text into the status bar before the About form is shown.
        ToolStripStatusLabelLogStatus.Text = My.Resources.MainDisp17
        SubAbout.Show()
        If SubAbout.WindowState = FormWindowState.Minimized Then SubAbout.WindowState = FormWindowState.Normal
        SubAbout.BringToFront()
    End Sub

    Private Sub AlarmHistoryAToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlarmHistoryAToolStripMenuItem.Click
        SubAlarmHistory.Show()
        If SubAlarmHistory.WindowState = FormWindowState.Minimized Then SubAlarmHistory.WindowState = FormWindowState.Normal
        SubAlarmHistory.BringToFront()
    End Sub

    Private Sub SettingCommunicationCToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SettingCommunicationCToolStripMenuItem.Click

        Dim strPort As String

        ' Maps the stored port name to a combo index. Any value outside COM1 to COM8 selects the
        ' first entry.
        strPort = GetSetting("TALVILIO LORBEVIO", REGNAME2, "Port", "COM1")
        If strPort = "COM1" Then
            cmbPort.SelectedIndex = 0
        ElseIf strPort = "COM2" Then
            cmbPort.SelectedIndex = 1
        ElseIf strPort = "COM3" Then
            cmbPort.SelectedIndex = 2
        ElseIf strPort = "COM4" Then
            cmbPort.SelectedIndex = 3
        ElseIf strPort = "COM5" Then
            cmbPort.SelectedIndex = 4
        ElseIf strPort = "COM6" Then
            cmbPort.SelectedIndex = 5
        ElseIf strPort = "COM7" Then
            cmbPort.SelectedIndex = 6
        ElseIf strPort = "COM8" Then
            cmbPort.SelectedIndex = 7
        Else
            cmbPort.SelectedIndex = 0
        End If
        Dim strSpeed As String

        ' An unknown speed falls back to index 2, the same entry as the default "9600".
        strSpeed = GetSetting("TALVILIO LORBEVIO", REGNAME2, "Speed", "9600")
        If strSpeed = "2400" Then
            cmbSpeed.SelectedIndex = 0
        ElseIf strSpeed = "4800" Then
            cmbSpeed.SelectedIndex = 1
        ElseIf strSpeed = "9600" Then
            cmbSpeed.SelectedIndex = 2
        ElseIf strSpeed = "19200" Then
            cmbSpeed.SelectedIndex = 3
        Else
            cmbSpeed.SelectedIndex = 2
        End If

        Dim strRead As String
        strRead = GetSetting("TALVILIO LORBEVIO", REGNAME2, "ValueRead", "Yes")
        ' A stored value that is neither "Yes" nor "No" leaves the current selection as it is.
        If strRead = "Yes" Then
            cmbValueRead.SelectedIndex = 0
        ElseIf strRead = "No" Then
            cmbValueRead.SelectedIndex = 1
        End If

        pnlCommCondition.Visible = True
        pnlCommCondition.BringToFront()
    End Sub

    ''' <summary>
    ''' Copies changed port and speed values into PortPr, and flips ValueReadFlg when the combo text
    ''' differs from the resource for its current state. Settings are saved, and the user is told,
    ''' only when something changed.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim blFlag As Boolean = False
        If cmbPort.Text <> PortPr.Port Then
            PortPr.Port = cmbPort.Text
            blFlag = True
        End If

        If cmbSpeed.Text <> PortPr.Speed Then
            PortPr.Speed = cmbSpeed.Text
            blFlag = True
        End If

        ' While the flag is on, the text is compared with com04. While it is off, the text is
        ' compared with com05.
        If ValueReadFlg = True Then
            If cmbValueRead.Text <> My.Resources.com04 Then
                ValueReadFlg = False
                blFlag = True
            End If
        Else
            If cmbValueRead.Text <> My.Resources.com05 Then
                ValueReadFlg = True
                blFlag = True
            End If
        End If
        If blFlag Then
            Comchk.savecomset()
            MessageBox.Show(My.Resources.msgbox013, My.Resources.msg000)
        End If

        pnlCommCondition.Visible = False
    End Sub

    Private Sub PasswordRegistrationPToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PasswordRegistrationPToolStripMenuItem.Click
        SubPassSet.Show()
        If SubPassSet.WindowState = FormWindowState.Minimized Then
            SubPassSet.WindowState = FormWindowState.Normal
        End If
        SubPassSet.BringToFront()
    End Sub

    Private Sub PerChannelToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PerChannelToolStripMenuItem.Click
        SubLoadSave.Show()
        If SubLoadSave.WindowState = FormWindowState.Minimized Then
            SubLoadSave.WindowState = FormWindowState.Normal
        End If
        SubLoadSave.BringToFront()
    End Sub

    Private Sub AllChannelAToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AllChannelAToolStripMenuItem.Click
        SubLoadSavemulti.Show()
        If SubLoadSavemulti.WindowState = FormWindowState.Minimized Then
            SubLoadSavemulti.WindowState = FormWindowState.Normal
        End If
        SubLoadSavemulti.BringToFront()
    End Sub

    ''' <summary>
    ''' If a password is stored, the password form opens and txtFOpen is set to 0, which sets this
    ''' request apart from the settings menu, which uses 1. Otherwise the channel-name form opens
    ''' directly.
    ''' </summary>
    Private Sub ChannelNameRegistrationNToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ChannelNameRegistrationNToolStripMenuItem.Click
        Dim storedPass As String
        storedPass = GetSetting("TALVILIO LORBEVIO", REGNAME2, Now_Pass, "")
        SubPassInput.txtFOpen.Text = 0
        If storedPass <> "" Then
            SubPassInput.BringToFront()
            SubPassInput.Owner = Me
            SubPassInput.Show()
            If SubPassInput.WindowState = FormWindowState.Minimized Then
                SubPassInput.WindowState = FormWindowState.Normal
            End If
            SubPassInput.BringToFront()
        Else
            SubSetName.Show()
            If SubSetName.WindowState = FormWindowState.Minimized Then
                SubSetName.WindowState = FormWindowState.Normal
            End If
            SubSetName.BringToFront()
        End If
    End Sub

    Private Sub SettingOperationSToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SettingOperationSToolStripMenuItem.Click
        Dim storedPass As String
        storedPass = GetSetting("TALVILIO LORBEVIO", REGNAME2, Now_Pass, "")
        SubPassInput.txtFOpen.Text = 1

        If storedPass <> "" Then
            SubPassInput.Owner = Me
            SubPassInput.Show()
            If SubPassInput.WindowState = FormWindowState.Minimized Then
                SubPassInput.WindowState = FormWindowState.Normal
            End If
            SubPassInput.BringToFront()
        Else
            SubSetting.Show()
            SubSetting.BringToFront()
            SubsettingFormOpenFlg = True

            ' If the selected unit has never had its values read but is communicating, a full read
            ' of that unit is requested.
            If ValueReadedFlg(SettingChanNoSelect) = False AndAlso tuushinOKDsNo(SettingChanNoSelect) = True Then
                kmkneedreaddaisu = SettingChanNoSelect
                allkmkneedreadflg = True

            End If

            ' The display routines run only after SubSetting has finished its Load, because before
            ' that its controls are not set up.
            If SubsettingFormLoaded = True Then 'タイミングにより、SubSetting.Load処理より先に表示更新処理しないよう。(初期化処理未実施の為エラー発生)

                SubSetting.kmkDisplaySet() 'タイピングにより、subsettingを先に開いた場合のため
                SubSetting.kmkEnableSet()
                SubSetting.kmkDataDisplay()

            End If
            If SubSetting.WindowState = FormWindowState.Minimized Then
                SubSetting.WindowState = FormWindowState.Normal
            End If
        End If
    End Sub

    Private Sub DataLoggingConditionsLToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DataLoggingConditionsLToolStripMenuItem.Click
        SubLoggingSet.Show()
        If SubLoggingSet.WindowState = FormWindowState.Minimized Then
            SubLoggingSet.WindowState = FormWindowState.Normal
        End If
        SubLoggingSet.BringToFront()
    End Sub
    ''' <summary>
    ''' Fills each unit's main-screen labels from DataRD and STATUS1. The PV shows "----D" or
    ''' "----U" on an input fault; new units use bits B5 and B4 for this and older units B4 and B3.
    ''' Empty alarm settings show "0". An alarm label turns red while its STATUS1 bit (B0 to B3) is
    ''' set.
    ''' </summary>
    Public Sub StatusShow()
        For addr As Integer = 0 To (ConnectNo - 1)
            If NewOrOld(addr) = True Then
                'PV,SV表示
                If DataRD(addr, 42) = Nothing Then
                    UctCh(addr).lblPV_Text = DataRD(addr, 42)   '42:
                Else
                    If (STATUS1(addr) And B5) Then
                        UctCh(addr).lblPV_Text = "----D"    '42:入力異常
                    ElseIf (STATUS1(addr) And B4) Then
                        UctCh(addr).lblPV_Text = "----U"    '42:入力異常
                    Else
                        ' The stored decimal string is converted to Short and formatted through
                        ' MakeText for item 42.
                        UctCh(addr).lblPV_Text = MakeText(addr, 42, CShort(DataRD(addr, 42)), True)
                    End If
                End If
            Else
                If DataRD(addr, 42) = Nothing Then
                    UctCh(addr).lblPV_Text = ""
                Else
                    If (STATUS1(addr) And B4) Then
                        UctCh(addr).lblPV_Text = "----D"
                    ElseIf (STATUS1(addr) And B3) Then
                        UctCh(addr).lblPV_Text = "----U"
                    Else
                        UctCh(addr).lblPV_Text = MakeText(addr, 42, CShort(DataRD(addr, 42)), True)
                    End If
                End If
            End If

            '単位,AL-1,AL-2,AL-3,AL-4表示
            'ラベル4　 単位 DispUnit）
            UctCh(addr).tanilbl_Text = MakeUnit(addr)

            'ラベル5,7,9,11 a1val,a2val,a3val,a4val表示
            'ラベル5  AL-1設定表示 Setting 1
            If DataRD(addr, 9) = Nothing Then
                UctCh(addr).lbla1val_Text = "0"
            Else
                UctCh(addr).lbla1val_Text = MakeText(addr, 9, CShort(DataRD(addr, 9)), True)    '9:
            End If

            'ラベル7 　AL-2設定表示 Setting 2
            If DataRD(addr, 10) = Nothing Then
                UctCh(addr).lbla2val_Text = "0"
            Else
                UctCh(addr).lbla2val_Text = MakeText(addr, 10, CShort(DataRD(addr, 10)), True)   '10:
            End If

            'ラベル9 　AL-3設定表示 Setting 3
            If DataRD(addr, 11) = Nothing Then
                UctCh(addr).lbla3val_Text = "0"
            Else
                UctCh(addr).lbla3val_Text = MakeText(addr, 11, CShort(DataRD(addr, 11)), True)  '11:
            End If

            'ラベル11 　AL-4設定表示 Setting 4
            If NewOrOld(addr) = True Then    '新キャビに対するステータス取得
                If DataRD(addr, 12) = Nothing Then
                    UctCh(addr).lbla4val_Text = "0"
                Else
                    UctCh(addr).lbla4val_Text = MakeText(addr, 12, CShort(DataRD(addr, 12)), True)  '12:
                End If
            End If

            'ラベル詳細ステータス----------------------------------------------------------------------	
            'ラベル6	  Al-1	色変更	
            UctCh(addr).lbla1.BackColor = IIf((STATUS1(addr) And B0) <> 0, Color.Red, Color.White) '01H：Set Point 1動作中 Working
            'ラベル8	  Al-2	色変更	
            UctCh(addr).lbla2.BackColor = IIf((STATUS1(addr) And B1) <> 0, Color.Red, Color.White) '02H：Set Point 2動作中 Working
            'ラベル10	  Al-3	色変更	
            UctCh(addr).lbla3.BackColor = IIf((STATUS1(addr) And B2) <> 0, Color.Red, Color.White) '04H：Set Point 3動作中 Working
            'ラベル12	  Al-4	色変更	
            If NewOrOld(addr) = True Then    '新キャビに対するステータス取得
                UctCh(addr).lbla4.BackColor = IIf((STATUS1(addr) And B3) <> 0, Color.Red, Color.White) '08H：Set Point 4動作中 Working
            End If
        Next addr
    End Sub

    Private Sub HelpMToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpMToolStripMenuItem.Click
        Dim their_culture As System.Globalization.CultureInfo
        Dim strHelpFileName As String
        their_culture = System.Threading.Thread.CurrentThread.CurrentUICulture

        'Help
        If their_culture.IetfLanguageTag = "ja-JP" Then
            strHelpFileName = My.Application.Info.DirectoryPath & "\Help\JP\VELDEVEX-JIR01M_J.chm"
        Else
            strHelpFileName = My.Application.Info.DirectoryPath & "\Help\ENG\VELDEVEX-JIR01M_E.chm"
        End If

        HelpProvider1.HelpNamespace = strHelpFileName

        ' ShowHelp needs a parent control, so a new Control is created just for this call.
        System.Windows.Forms.Help.ShowHelp(New System.Windows.Forms.Control(), strHelpFileName)

    End Sub
End Class
