' Builds the main window at load: it sizes the form and tab control to the number of connected
' units, reads each channel's name and unit from the registry, then lays out one channel control
' per unit in a grid on the first tab. Load then sets the starting communication state from the
' demo flag, wires the resize and timer handlers, and starts one-shot timers for the first display
' and for logging. Channel names must be read before LoadUctchannel runs, because each control
' takes its label from VarDeclare.channelname.
Imports System.Timers
Imports ShinkoComm_V203

Partial Public Class MainDisp
    Inherits System.Windows.Forms.Form

#Region " Uctのロード "

    ''' <summary>
    ''' Each new control is both added to TabPage1 and appended to VarDeclare.UctCh, so a control's
    ''' position in that list equals its channel index only when UctCh is empty on entry.
    ''' </summary>
    Private Sub LoadUctchannel()
        Dim X As Integer
        Dim Y As Integer
        Dim ch As Integer
        For ch = 0 To VarDeclare.ConnectNo - 1

            Select Case VarDeclare.ConnectNo
                Case 3, 4
                    ' Columns depend on ConnectNo: 3-4 units use 2 columns, 5-9 use 3, and every
                    ' other count (1, 2 and 10 or more) uses 4. Each cell is 252 by 148 pixels.
                    ' For example, with ConnectNo 6 and ch 4, Y is (4 \ 3) * 148 = 148 and X is (4
                    ' Mod 3) * 252 = 252.
                    Y = (ch \ 2) * 148
                    X = (ch Mod 2) * 252
                Case 5, 6, 7, 8, 9
                    Y = (ch \ 3) * 148
                    X = (ch Mod 3) * 252
                Case Else
                    Y = (ch \ 4) * 148
                    X = (ch Mod 4) * 252

            End Select

            ' uctchan is a field reassigned on every pass, so after the loop it holds only the
            ' last channel's control; UctCh keeps them all.
            uctchan = New uctchannel
            With uctchan
                .Name = "uctchan" & ch.ToString
                .TabIndex = ch
                .Font = New Font(Me.Font.Name, 8)
                ' A width of 250 in a 252-pixel column leaves a 2-pixel gap between columns, while
                ' the height of 148 equals the row pitch, so rows touch.
                .Size = New Point(250, 148)
                .Location = New Point(X, Y)
                ' Name and Tag both carry the channel index as text, so a control can be mapped
                ' back to its channel.
                .Tag = ch.ToString
                .grbChannel_Text = VarDeclare.channelname(ch)                        'ラベル文字セット
                .Visible = True
            End With
            Me.TabPage1.Controls.Add(uctchan)
            VarDeclare.UctCh.Add(uctchan)

        Next

    End Sub
#End Region

#Region "発生イベント(1)"

#Region "起動時"


    Private Sub MainDisp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ch As Integer

        _alarmHistory = New SubAlarmHistory                                                             ' アラーム履歴シーケンサ用タスクスレッド作成
        ' Val turns the stored text into a number and yields 0 for text that does not start with a
        ' number, so a missing or non-numeric entry gives a hysteresis of 0.
        OCK.Sdt.Hysct = Val(GetSetting("SHINKO LORBEVIO", REGNAME6, VarDeclare.RegNAMEHysct, "0"))

        Me.Text = My.Resources.msg000
        lblCommPort.Text = My.Resources.com01
        lblCommSpeed.Text = My.Resources.com02
        lblReading.Text = My.Resources.com03
        FileToolStripMenuItem1.Text = My.Resources.MainDisp00
        ExitToolStripMenuItem.Text = My.Resources.MainDisp01
        SettingSToolStripMenuItem.Text = My.Resources.MainDisp02
        ChannelNameRegistrationNToolStripMenuItem.Text = My.Resources.MainDisp03
        SettingOperationSToolStripMenuItem.Text = My.Resources.MainDisp04
        DataLoggingConditionsLToolStripMenuItem.Text = My.Resources.MainDisp05
        UserUToolStripMenuItem.Text = My.Resources.MainDisp06
        AlarmHistoryAToolStripMenuItem.Text = My.Resources.MainDisp07
        SettingDataSaveLoadDToolStripMenuItem.Text = My.Resources.MainDisp08
        PerChannelToolStripMenuItem.Text = My.Resources.MainDisp09
        AllChannelAToolStripMenuItem.Text = My.Resources.MainDisp10
        PasswordRegistrationPToolStripMenuItem.Text = My.Resources.MainDisp11
        SettingCommunicationCToolStripMenuItem.Text = My.Resources.MainDisp12
        HelpHToolStripMenuItem.Text = My.Resources.MainDisp13
        HelpMToolStripMenuItem.Text = My.Resources.MainDisp14
        VersionInformationVToolStripMenuItem.Text = My.Resources.MainDisp15
        Me.cmbValueRead.Items.Clear()
        Me.cmbValueRead.Items.Add(My.Resources.com04)
        Me.cmbValueRead.Items.Add(My.Resources.com05)

        '=====コントロールチャンネル文字、サーボ数の表示=====
        Select Case VarDeclare.ConnectNo
            ' Each size is chosen to fit the grid that LoadUctchannel builds. For example, 5 or 6
            ' units give two rows of three: 3 * 252 = 756 fits the 773-wide tab and 2 * 148 = 296
            ' fits its 307 height. Two units fall into the four-column layout and sit side by side
            ' in 504 of the 522 pixels.
            Case 1
                Me.Width = 350
                Me.Height = 270
                Me.TabControl1.Width = 320
                Me.TabControl1.Height = 177
            Case 2
                Me.Width = 542
                Me.Height = 250
                Me.TabControl1.Width = 522
                Me.TabControl1.Height = 157
            Case 3, 4
                Me.Width = 542
                Me.Height = 400
                Me.TabControl1.Width = 522
                Me.TabControl1.Height = 307
            Case 5, 6
                Me.Width = 793
                Me.Height = 400
                Me.TabControl1.Width = 773
                Me.TabControl1.Height = 307
            Case 7, 8, 9
                Me.Width = 793
                Me.Height = 550
                Me.TabControl1.Width = 773
                Me.TabControl1.Height = 457
            Case 10, 11, 12
                Me.Width = 1046
                Me.Height = 550
                Me.TabControl1.Width = 1026
                Me.TabControl1.Height = 457
            Case 13, 14, 15, 16
                Me.Width = 1048
                Me.Height = 700
                Me.TabControl1.Width = 1028
                Me.TabControl1.Height = 607
            Case Else
                Me.Width = 1055
                Me.Height = 700
                Me.TabControl1.Width = 1035
                Me.TabControl1.Height = 607
        End Select
        For ch = 0 To VarDeclare.ConnectNo - 1
            ' A missing name defaults to msg001 followed by the index. A missing unit keeps the
            ' value SetUnit already holds.
            VarDeclare.channelname(ch) = GetSetting("TALVILIO LORBEVIO", REGNAME2, RegCN & ch.ToString, My.Resources.msg001 & ch.ToString)
            VarDeclare.SetUnit(ch) = GetSetting("TALVILIO LORBEVIO", REGNAME2, UnitCN & ch.ToString, VarDeclare.SetUnit(ch))
        Next
        LoadUctchannel()
        ' Records the status label's width after the layout is built.
        VarDeclare.ToolStip_Wei(0) = ToolStripStatusLabelLogStatus.Width
        '-----通信設定-----
        pnlCommCondition.Left = Me.TabControl1.Right - pnlCommCondition.Width - 5
        pnlCommCondition.Top = Me.TabControl1.Bottom - pnlCommCondition.Height - 5

        '最前面表示に設定
        Me.TopMost = True
        Me.Activate()
        'フォームサイズ調整用(フォームの変更をチェック)
        SaveSizes(Me)

        VarDeclare.junban = 0

        ' Attached only after all sizing is done, so the size changes made during load never reach
        ' MainDisp_Resize.
        AddHandler Me.Resize, AddressOf MainDisp_Resize

        ' Demo mode starts in DOINIT and a live connection starts in DOSHOW.
        If VarDeclare.DemoFlg Then
            VarDeclare.CommState = VarDeclare.CState.DOINIT
        Else
            VarDeclare.CommState = VarDeclare.CState.DOSHOW
        End If
        ' The handlers are attached before the one-shot timers start, so a slow load cannot let
        ' the first Elapsed pass unhandled.
        AddHandler MainTimer.Elapsed, AddressOf MainTimer_Tick
        AddHandler LoggingTimer.Elapsed, AddressOf LoggingTimer_Tick
        'タイマ起動時に初期表示を行う
        MainTimer.Interval = 100
        ' With AutoReset off, each timer raises Elapsed once per Start.
        MainTimer.AutoReset = False
        MainTimer.Start()

        ' The interval is set in both modes, but the timer is started only when not in demo mode.
        LoggingTimer.Interval = 200
        LoggingTimer.AutoReset = False
        '=== データロギングスタートボタン装備 20140807 ===
        If Not (VarDeclare.DemoFlg) Then
            LoggingTimer.Start()
            If VarDeclare.loggingFlag = True Then
                Me.ToolStripStatusLabelLogStatus.Text = My.Resources.MainDisp16
            Else
                Me.ToolStripStatusLabelLogStatus.Text = My.Resources.MainDisp17
            End If
        Else
            Me.ToolStripStatusLabelLogStatus.Text = My.Resources.MainDisp17
        End If

        ' When logging is already on, LogStartflg is cleared and folder selection in SubLoggingSet
        ' is disabled.
        If VarDeclare.loggingFlag = True Then
            VarDeclare.LogStartflg = False
            VarDeclare.loggingFlag = True
            SubLoggingSet.btnLogFoldSelect.Enabled = False
        End If

        If Not (VarDeclare.DemoFlg) Then
            ' TimerKoushin runs only outside demo mode.
            TimerKoushin.Enabled = True
        End If

        Me.TopMost = False
        Me.Activate()           '発生イベントの実行
    End Sub


#End Region

#End Region

End Class
