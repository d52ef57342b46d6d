' Records data to CSV files and rescales the form's controls. HysSave appends alarm-history rows
' to one Shift-JIS file under History, fixing its name on the first call. Logging appends one row
' per call to the file named by Loging_savefile, which Makelogname builds, and Next_time_make
' gives the next sample time as seconds since midnight. SaveSizes stores each control's geometry
' and font by nesting depth, and MainDisp_Resize later finds each control's record by name and
' scales it by the form's size ratio. SaveSizes must run first, because MainDisp_Resize divides by
' Main_Wid and Main_Hei and searches the arrays it fills.
Imports System         'ｼｽﾃﾑの定数を宣言している
Imports System.IO      'FileExitsを使用するために宣言した
Partial Public Class MainDisp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one CSV row "Tim,chName,content". The first call picks the file name, creates or
    ''' overwrites that file, and writes two header lines before the row. Every later call appends
    ''' to that same file, even though strFile is rebuilt from the current time on each call.
    ''' </summary>
    Private Sub HysSave(ByVal Dat As String, ByVal Tim As String, ByVal chName As String, ByVal content As String)

        Dim msgWrite As StreamWriter                                                        'SteramWriter宣言
        Dim strMsg As Text.StringBuilder                                                    '文字列を追加する為の宣言
        ' Static locals keep their values between calls, so the header branch runs only once and
        ' saveFile stays fixed afterwards.
        Static fileCreated As Boolean = False                                               'StaticのBollean宣言
        Static saveFile As String                                                           'Staticの保存ファイル名称宣言
        Dim strFile, strFolde, FIL As String                                               'ファイル名称宣言
        Dim OBJWrite As System.IO.StreamWriter                                              'SteramWriter宣言

        ' The History folder must already exist, because no folder is created here and
        ' StreamWriter throws if the directory is missing.
        strFolde = My.Application.Info.DirectoryPath & "\History\"                          'フォルダー名称の作成
        ' Parts are not zero-padded, so a call at 9:05:07 ends the name with "_9_5_7.csv". Two
        ' files created within the same second would get the same name.
        FIL = "His" & System.DateTime.Now.Year & "_" & System.DateTime.Now.Month & "_" & System.DateTime.Now.Day      'ファイル名称の作成
        FIL = FIL & "_" & System.DateTime.Now.Hour & "_" & System.DateTime.Now.Minute & "_" & System.DateTime.Now.Second & ".csv" 'ファイル名称の作成
        strFile = strFolde & FIL                                                            '全体の合成

        strMsg = New Text.StringBuilder(1000)                                               '文字列の初期化
        If (fileCreated = False) Then                                                       '起動して初めての書き込み時に時刻をヘッダーに記入
            saveFile = strFile                                                              '保存ファイル名称のStaticへの登録
            strMsg.Append(My.Resources.Subalarm_msg095)                                     '警報Mess
            strMsg.Append(",")
            strMsg.Append(My.Resources.Subalarm_msg096)
            ' Dat follows msg096 with no comma between them, so both land in the same CSV field.
            strMsg.Append(Dat)
            strMsg.Append(ControlChars.CrLf)
            ' The second header line holds three column titles that match the Tim, chName and
            ' content fields of every data row.
            strMsg.Append(My.Resources.Subalarm_msg097)
            strMsg.Append(",")
            strMsg.Append(My.Resources.Subalarm_msg098)
            strMsg.Append(",")
            strMsg.Append(My.Resources.Subalarm_msg099)
            strMsg.Append(ControlChars.CrLf)

            strMsg.Append(Tim)
            strMsg.Append(",")
            strMsg.Append(chName)
            strMsg.Append(",")
            strMsg.Append(content)
            fileCreated = True
            ' Append is False, so the first write truncates any existing file of that name.
            ' Dispose flushes and closes the file, so it is not held open between calls.
            OBJWrite = New System.IO.StreamWriter(saveFile, False, System.Text.Encoding.GetEncoding("Shift-JIS"))      '全ての文字をｼﾌﾄJISに設定
            OBJWrite.WriteLine(strMsg)
            OBJWrite.Dispose()

        Else

            ' Later calls write only the data row, with no header.
            strMsg.Append(Tim)
            strMsg.Append(",")
            strMsg.Append(chName)
            strMsg.Append(",")
            strMsg.Append(content)

            ' Append is True and the target is saveFile from the first call, not this call's
            ' strFile.
            msgWrite = New System.IO.StreamWriter(saveFile, True, System.Text.Encoding.GetEncoding("Shift-JIS"))           '全ての文字をｼﾌﾄJISに設定
            msgWrite.WriteLine(strMsg)                                                      '書き込み内容確定
            msgWrite.Dispose()

        End If

    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    '       ロギングファイルの作成 
    '----------------------------------------------------------------------------------------------------------------------
    Sub Logging()
        ' Writes one snapshot row using VB file I/O. Write emits a comma-separated field with
        ' strings in quotes, and WriteLine also ends the record. The header block runs only while
        ' LogStartflg is False. Each row holds the date, the time and one column per channel from
        ' 0 to ConnectNo - 1.
        Dim fileno As Integer
        Dim i As Integer
        ' Any runtime error below, including a failed FileOpen or Short conversion, jumps to
        ' Errproces, and the rest of the row is not written.
        On Error GoTo Errproces
        If LogStartflg = False Then
            '////////////////////////////////////////////////////////////////////////////////////////////////////////////
            '   （１）  処理時の新規ファイルオープン＆タイトル表示）
            '////////////////////////////////////////////////////////////////////////////////////////////////////////////
            fileno = FreeFile()
            ' When ContinueDTFlag is True, the existing file keeps its contents and the new header
            ' goes after them. Otherwise the file is truncated.
            If ContinueDTFlag = True Then
                FileOpen(fileno, Loging_savefile, OpenMode.Append)               ' ファイルを開く
            Else
                FileOpen(fileno, Loging_savefile, OpenMode.Output)               ' ファイルを開く
            End If
            ' Title row: msg107, then an empty field, then another empty field that ends the line.
            Write(fileno, My.Resources.SubLogging_msg107)
            Write(fileno, "")
            WriteLine(fileno, "")
            Write(fileno, My.Resources.SubLogging_msg108)
            Write(fileno, My.Resources.SubLogging_msg109)
            ' Only the last channel uses WriteLine, so the column-title row ends right after the
            ' final channel name. The data rows below follow the same rule so their columns line
            ' up.
            For i = 0 To ConnectNo - 1
                If i = ConnectNo - 1 Then
                    WriteLine(fileno, channelname(i) & " PV")       'ロギング中元信号
                Else
                    Write(fileno, channelname(i) & " PV")           'ロギング中元信号
                End If
            Next i

            ' Set after the header is written, so later calls skip straight to appending data.
            LogStartflg = True

        Else
            ' The file is reopened in append mode on every call and closed at the end, so nothing
            ' stays open between samples.
            fileno = FreeFile()
            FileOpen(fileno, Loging_savefile, OpenMode.Append)               ' ファイルを開く
        End If
        '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        '   （２）    ロギング実施
        '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        Write(fileno, System.DateTime.Now.ToShortDateString())                          '日付書き込み
        Write(fileno, System.DateTime.Now.ToLongTimeString())                           '時間書き込み
        For i = 0 To ConnectNo - 1
            ' NewOrOld selects which STATUS1 bits mean DOWN and UP. New mode uses B5 for DOWN and
            ' B4 for UP, and old mode uses B4 and B3. DOWN is tested first, so it wins when both
            ' bits are set.
            If NewOrOld(i) = True Then                      '新モードでの処理
                ' A value equal to Nothing is written as it is, so the column keeps its place in
                ' the row.
                If DataRD(i, 42) = Nothing Then
                    If i = ConnectNo - 1 Then
                        WriteLine(fileno, DataRD(i, 42))    'データが無い時には相手のデータを書き込める
                    Else
                        Write(fileno, DataRD(i, 42))        'データが無い時には相手のデータを書き込める
                    End If
                ElseIf (STATUS1(i) And B5) Then
                    If i = ConnectNo - 1 Then
                        WriteLine(fileno, "DOWN")           'Ver100d
                    Else
                        Write(fileno, "DOWN")               'Ver100d
                    End If
                ElseIf (STATUS1(i) And B4) Then
                    If i = ConnectNo - 1 Then
                        WriteLine(fileno, "UP")             'Ver100d
                    Else
                        Write(fileno, "UP")                 'Ver100d
                    End If
                Else                                           'データが無い時には相手のデータを書き込める
                    If i = ConnectNo - 1 Then
                        ' The raw value is converted to Short before formatting. A value outside
                        ' -32768..32767 raises an error, which sends control to Errproces and
                        ' leaves the row unfinished.
                        WriteLine(fileno, MakeText(i, 42, CType(DataRD(i, 42), Short), True))    'データが無い時には相手のデータを書き込める
                    Else
                        Write(fileno, MakeText(i, 42, CType(DataRD(i, 42), Short), True))        'データが無い時には相手のデータを書き込める
                    End If
                End If
            Else                                            '旧モードでの処理
                If DataRD(i, 42) = Nothing Then
                    If i = ConnectNo - 1 Then
                        WriteLine(fileno, DataRD(i, 42))    'データが無い時には相手のデータを書き込める
                    Else
                        Write(fileno, DataRD(i, 42))        'データが無い時には相手のデータを書き込める
                    End If
                ElseIf (STATUS1(i) And B4) Then
                    If i = ConnectNo - 1 Then
                        WriteLine(fileno, "DOWN")            'Ver100d
                    Else
                        Write(fileno, "DOWN")                'Ver100d
                    End If
                ElseIf (STATUS1(i) And B3) Then
                    If i = ConnectNo - 1 Then
                        WriteLine(fileno, "UP")              'Ver100d
                    Else
                        Write(fileno, "UP")                  'Ver100d
                    End If
                Else                                           'データが無い時には相手のデータを書き込める
                    If i = ConnectNo - 1 Then
                        WriteLine(fileno, MakeText(i, 42, CType(DataRD(i, 42), Short), True))    'データが無い時には相手のデータを書き込める
                    Else
                        Write(fileno, MakeText(i, 42, CType(DataRD(i, 42), Short), True))        'データが無い時には相手のデータを書き込める
                    End If
                End If
            End If
        Next i
        ' Both flags are cleared only after a full row is written, so the next failure shows its
        ' message again.
        FileClose(fileno)                 'ファイルクロース
        If LogErrflg1 = True Then
            LogErrflg1 = False
        End If
        If LogErrflg2 = True Then
            LogErrflg2 = False
        End If
        Exit Sub
' Each message box appears once per run of failures. A later successful call clears the flags and
' lets it show again.
Errproces:
        ' The file opened above is closed here too, or a later FileOpen of it fails.
        FileClose(fileno)
        '/////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        '  LogErrflg1=FALSE/50:ファイルnot open   58:ファイルが既存 42:存在しないファイルのクローズ     75:ディレクトリがない
        '  LogErrflg2=FALSE/上記以外のエラー 
        '/////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        If Err().Number = 75 Then
            If LogErrflg1 = False Then
                LogErrflg1 = True
                MsgBox(My.Resources.SubLogging_msg105)            'ファイルが無いエラー1の時（初回）にメッセージ表示【ロギングエラー・ロギングファイルが作成されていません。】

            End If
            Exit Sub
        End If
        ' VB error 9 (subscript out of range) exits with no message and leaves the flags
        ' unchanged.
        If Err().Number = 9 Then
            Exit Sub
        End If
        ' Every other error shows msg106 once until a successful call clears LogErrflg2.
        If LogErrflg2 = False Then
            LogErrflg2 = True
            MsgBox(My.Resources.SubLogging_msg106)          'ファイルが無いエラー2の時（初回）にメッセージ表示【ロギングエラー・一旦ＰＣＪＩＲを閉じて下さい。】

        End If

    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    '  ロギングファイルの作成（ディレクトリ①　ファイル名②を自動作成する）
    '----------------------------------------------------------------------------------------------------------------------
    Function Makelogname() As String

        ' Returns a full path under the application's Logging folder, named from the current time
        ' with no zero padding, for example "..._9_5_7.csv" at 9:05:07. The folder is not created
        ' here.
        Dim strFolder As String         ''フォルダー名称
        Dim FIL As String               ''ファイル名称

        ' Stores the startup folder in the path field as a side effect. The returned name does not
        ' use it.
        path = System.Windows.Forms.Application.StartupPath

        ' Moves the current directory (and on Windows the drive) to the application folder, so later
        ' relative paths resolve there.
        ChDir(My.Application.Info.DirectoryPath)

        strFolder = My.Application.Info.DirectoryPath & "\Logging\"                                                                  'フォルダー名称の作成
        FIL = System.DateTime.Now.Year & "_" & System.DateTime.Now.Month & "_" & System.DateTime.Now.Day                           '作成月日をロギングファイル名称に利用
        FIL = FIL & "_" & System.DateTime.Now.Hour & "_" & System.DateTime.Now.Minute & "_" & System.DateTime.Now.Second & ".csv" 'ファイル名称の作成

        Return strFolder & FIL

    End Function
    '----------------------------------------------------------------------------------------------------------------------
    '   次回の記録時間の算出
    '----------------------------------------------------------------------------------------------------------------------
    Sub Next_time_make()
        ' Sets Start_Time to the current second of the day and addtim to that value plus
        ' Loging_Time, wrapped past midnight. Example: at 23:59:50, nowtime is 86390; with an
        ' interval of 30 the sum is 86420, which exceeds 86399 and becomes 20, that is 00:00:20.
        Nextadd = Loging_Time                                       '測定間隔を取り込む
        nowtim_H = System.DateTime.Now.Hour                         '時取り込み
        nowtim_H = nowtim_H * 3600                                  'sに変換
        nowtim_M = System.DateTime.Now.Minute                       '分取り込み
        nowtim_M = nowtim_M * 60                                    'sに変換
        nowtim_S = System.DateTime.Now.Second                       '秒
        nowtime = nowtim_H + nowtim_M + nowtim_S                    'sに変換
        Start_Time = nowtime                                        '基本時間
        addtim = nowtime + Nextadd                                  '基本時間に測定間隔を加算する
        ' One subtraction keeps addtim within 0..86399 only while Loging_Time is between 0 and
        ' 86400.
        If addtim > 86399 Then                                      'sで比較
            addtim = addtim - 86400
        End If

    End Sub
    ''' <summary>
    ''' Records the left, top, width, height and font of every control up to five levels deep.
    ''' Direct children go into MainFrm and deeper levels into MainFrm_HasChi1 through
    ''' MainFrm_HasChi4. Each level's index is a running count over the whole form, not per parent,
    ''' so each array lists all controls at that depth in traversal order. The arrays must already
    ''' be large enough. MainDisp_Resize reads Me, so its lookups match only when container is this
    ''' form.
    ''' </summary>
    Private Sub SaveSizes(ByVal container As Control)

        Dim ctl As Control
        Dim ctlx As Control
        Dim ctly As Control
        Dim ctlz As Control
        Dim ctlw As Control

        Dim ctrlIndex As Integer
        Dim ctrlIndex1 As Integer
        Dim ctrlIndex2 As Integer
        Dim ctrlIndex3 As Integer
        Dim ctrlIndex4 As Integer


        ' Indexes start at zero on each call, so calling again overwrites earlier records rather
        ' than adding to them.
        ctrlIndex = 0
        ctrlIndex1 = 0
        ctrlIndex2 = 0
        ctrlIndex3 = 0
        ctrlIndex4 = 0


        '加筆 フォームの初期サイズを記復する]
        For Each ctl In container.Controls                    ' フォーム上の全ビジュアルコントロールで
            With MainFrm(ctrlIndex)
                .Left = ctl.Left
                .Top = ctl.Top
                .Width = ctl.Width
                .Height = ctl.Height
                .FontSize = ctl.Font.Size
                .FontName = ctl.Font.Name
                .FontStyle = ctl.Font.Style
                .Name = ctl.Name
            End With
            ' Only containers are descended into, and each depth writes to its own array.
            If ctl.HasChildren Then
                For Each ctlx In ctl.Controls                    ' フォーム上の全ビジュアルコントロールで
                    With MainFrm_HasChi1(ctrlIndex1)
                        .Left = ctlx.Left
                        .Top = ctlx.Top
                        .Width = ctlx.Width
                        .Height = ctlx.Height
                        .FontSize = ctlx.Font.Size
                        .FontName = ctlx.Font.Name
                        .FontStyle = ctlx.Font.Style
                        .Name = ctlx.Name
                    End With
                    If ctlx.HasChildren Then

                        For Each ctly In ctlx.Controls                    ' フォーム上の全ビジュアルコントロールで

                            With MainFrm_HasChi2(ctrlIndex2)
                                .Left = ctly.Left
                                .Top = ctly.Top
                                .Width = ctly.Width
                                .Height = ctly.Height
                                .FontSize = ctly.Font.Size
                                .FontName = ctly.Font.Name
                                .FontStyle = ctly.Font.Style
                                .Name = ctly.Name
                            End With
                            If ctly.HasChildren Then

                                For Each ctlz In ctly.Controls                    ' フォーム上の全ビジュアルコントロールで

                                    With MainFrm_HasChi3(ctrlIndex3)
                                        .Left = ctlz.Left
                                        .Top = ctlz.Top
                                        .Width = ctlz.Width
                                        .Height = ctlz.Height
                                        .FontSize = ctlz.Font.Size
                                        .FontName = ctlz.Font.Name
                                        .FontStyle = ctlz.Font.Style
                                        .Name = ctlz.Name
                                    End With
                                    If ctlz.HasChildren Then
                                        For Each ctlw In ctlz.Controls                    ' フォーム上の全ビジュアルコントロールで
                                            With MainFrm_HasChi4(ctrlIndex4)
                                                .Left = ctlw.Left
                                                .Top = ctlw.Top
                                                .Width = ctlw.Width
                                                .Height = ctlw.Height
                                                .FontSize = ctlw.Font.Size
                                                .FontName = ctlw.Font.Name
                                                .FontStyle = ctlw.Font.Style
                                                .Name = ctlw.Name
                                            End With
                                            ' Controls deeper than the fifth level are not
                                            ' recorded, and MainDisp_Resize does not touch them.
                                            If ctlw.HasChildren Then
                                            End If
                                            ctrlIndex4 = ctrlIndex4 + 1
                                        Next
                                    End If
                                    ctrlIndex3 = ctrlIndex3 + 1
                                Next
                            End If
                            ctrlIndex2 = ctrlIndex2 + 1
                        Next
                    End If
                    ctrlIndex1 = ctrlIndex1 + 1
                Next
            End If
            ctrlIndex = ctrlIndex + 1
        Next ctl


        ' These become the baseline for the scale ratios and must be nonzero before
        ' MainDisp_Resize runs.
        Main_Wid = container.Width
        Main_Hei = container.Height

    End Sub
    ''' <summary>
    ''' Scales every recorded control from its saved geometry, never from its current one, so
    ''' repeated resizes do not build up rounding error. Each control's record is found by a linear
    ''' name search in the array for its depth.
    ''' </summary>
    Private Sub MainDisp_Resize()

        Dim FontSizeF As Single
        Dim Indx As Integer
        Dim Indx1 As Integer
        Dim LS As Integer
        Dim TS As Integer
        Dim WS As Integer
        Dim HS As Integer

        ' In an auto-scrolled page a child's Left and Top are offset by the scroll amount.
        ' Resetting the scroll keeps the positions written below relative to the unscrolled origin
        ' that was saved.
        TabPage1.AutoScrollPosition = New Point(0, 0)                       'スクロールバーをリセット
        ' Dividing by the saved size gives a Double ratio. Example: a form saved at 800 wide and
        ' now 1200 wide gives 1.5.
        x_scale = Me.Width / Main_Wid                               '新しい横幅の古い横幅での比率
        y_scale = Me.Height / Main_Hei                              '新しい高さの古い高さでの比率

        ' Layout is suspended so the many size and font changes below do not each trigger a
        ' relayout. ResumeLayout at the end applies them together.
        Me.SuspendLayout()                                          'レイアウト ロジックを一時中断します

        For Each ctl As Control In Me.Controls                      '全てのコントロールに対し処理ループ
            Indx = 0
            ' Looks for the first record with a matching name. A control added or renamed after
            ' SaveSizes has no match, and the index then runs past the array end. Two controls at
            ' the same depth with the same name both get the first record.
            While Not (ctl.Name = MainFrm(Indx).Name)               'コントロール情報を捜す
                Indx = Indx + 1                                     '次の候補へ
            End While
            With MainFrm(Indx)                                      '目的のコントロール情報なら
                LS = .Left                                          '保存された左位置を取り込む
                TS = .Top                                           '保存された上位置を取り込む
                WS = .Width                                         '保存された幅を取り込む
                HS = .Height                                        '保存された高さを取り込む
                ' Assigning a Double to an Integer property rounds half to even. Example: a saved
                ' Left of 15 at scale 1.5 gives 22.5, which becomes 22.
                ctl.Left = x_scale * LS                             '現状のフォームに合わせた左位置を設定する
                ctl.Top = y_scale * TS                              '現状のフォームに合わせた上位置を設定する
                WS = x_scale * WS                                   '現状のフォームに合わせた幅を決める
                HS = y_scale * HS                                   '現状のフォームに合わせた高さを決める
                ctl.Size = New Drawing.Size(WS, HS)                 '現状のサイズに合わせる
                ' The smaller scale keeps text inside both dimensions, and Fix drops the fraction.
                ' Example: 9 pt with scales 1.5 and 1.2 gives 10.8, which becomes 10. The lower
                ' bound of 3 keeps tiny forms from producing unreadable or zero sizes.
                FontSizeF = Fix(.FontSize * Math.Min(x_scale, y_scale))   '現状のサイズに小数点以下を切り捨てをして整数化を行う
                If FontSizeF < 3 Then FontSizeF = 3                 'フォントが小さすぎるときは3にしてしてしまう
                ctl.Font = New System.Drawing.Font(MainFrm(Indx).FontName, FontSizeF, MainFrm(Indx).FontStyle) 'フォントの設定
            End With

            If ctl.HasChildren Then
                ' Each nested level repeats the same steps, matching against the array SaveSizes
                ' filled for that depth. Indx is reset before every search.
                For Each ctl1 As Control In ctl.Controls                ' 全てのコントロールに対し処理ループ
                    Indx = 0
                    While Not (ctl1.Name = MainFrm_HasChi1(Indx).Name)   ' 全てのコントロールに対し処理ループ
                        Indx = Indx + 1
                    End While
                    With MainFrm_HasChi1(Indx)
                        LS = .Left
                        TS = .Top
                        WS = .Width
                        HS = .Height
                        ctl1.Left = x_scale * LS
                        ctl1.Top = y_scale * TS
                        WS = x_scale * WS
                        HS = y_scale * HS
                        ctl1.Size = New Drawing.Size(WS, HS)
                        FontSizeF = Fix(.FontSize * Math.Min(x_scale, y_scale))
                        If FontSizeF < 3 Then FontSizeF = 3                 'フォントが小さすぎるときは3にしてしてしまう

                        ctl1.Font = New System.Drawing.Font(MainFrm_HasChi1(Indx).FontName, FontSizeF, MainFrm_HasChi1(Indx).FontStyle)
                    End With
                    If ctl1.HasChildren Then
                        For Each ctl2 As Control In ctl1.Controls                   ' 全てのコントロールに対し処理ループ
                            Indx = 0
                            While Not (ctl2.Name = MainFrm_HasChi2(Indx).Name)       ' 全てのコントロールに対し処理ループ
                                Indx = Indx + 1
                            End While
                            With MainFrm_HasChi2(Indx)
                                LS = .Left
                                TS = .Top
                                WS = .Width
                                HS = .Height

                                ctl2.Left = x_scale * LS
                                ctl2.Top = y_scale * TS
                                WS = x_scale * WS
                                HS = y_scale * HS
                                ctl2.Size = New Drawing.Size(WS, HS)
                                FontSizeF = Fix(.FontSize * Math.Min(x_scale, y_scale))
                                If FontSizeF < 3 Then FontSizeF = 3                 'フォントが小さすぎるときは3にしてしてしまう
                                ctl2.Font = New System.Drawing.Font(MainFrm_HasChi2(Indx).FontName, FontSizeF, MainFrm_HasChi2(Indx).FontStyle)
                            End With

                            If ctl2.HasChildren Then
                                For Each ctl3 As Control In ctl2.Controls                   ' 全てのコントロールに対し処理ループ
                                    Indx = 0
                                    While Not (ctl3.Name = MainFrm_HasChi3(Indx).Name)       ' 全てのコントロールに対し処理ループ
                                        Indx = Indx + 1
                                    End While
                                    With MainFrm_HasChi3(Indx)
                                        LS = .Left
                                        TS = .Top
                                        WS = .Width
                                        HS = .Height

                                        ctl3.Left = x_scale * LS
                                        ctl3.Top = y_scale * TS
                                        WS = x_scale * WS
                                        HS = y_scale * HS
                                        ctl3.Size = New Drawing.Size(WS, HS)
                                        FontSizeF = Fix(.FontSize * Math.Min(x_scale, y_scale))
                                        If FontSizeF < 3 Then FontSizeF = 3                 'フォントが小さすぎるときは3にしてしてしまう
                                        ctl3.Font = New System.Drawing.Font(MainFrm_HasChi3(Indx).FontName, FontSizeF, MainFrm_HasChi3(Indx).FontStyle)
                                    End With

                                    If ctl3.HasChildren Then
                                        For Each ctl4 As Control In ctl3.Controls                   ' 全てのコントロールに対し処理ループ
                                            Indx = 0
                                            While Not (ctl4.Name = MainFrm_HasChi4(Indx).Name)       ' 全てのコントロールに対し処理ループ
                                                Indx = Indx + 1
                                            End While
                                            With MainFrm_HasChi4(Indx)
                                                LS = .Left
                                                TS = .Top
                                                WS = .Width
                                                HS = .Height

                                                ctl4.Left = x_scale * LS
                                                ctl4.Top = y_scale * TS
                                                WS = x_scale * WS
                                                HS = y_scale * HS
                                                ctl4.Size = New Drawing.Size(WS, HS)
                                                FontSizeF = Fix(.FontSize * Math.Min(x_scale, y_scale))
                                                If FontSizeF < 3 Then FontSizeF = 3                 'フォントが小さすぎるときは3にしてしてしまう
                                                ctl4.Font = New System.Drawing.Font(MainFrm_HasChi4(Indx).FontName, FontSizeF, MainFrm_HasChi4(Indx).FontStyle)
                                            End With
                                            ' Controls below the fifth level keep their current
                                            ' size and font.
                                            If ctl4.HasChildren Then
                                            End If

                                        Next
                                    End If
                                Next
                            End If
                        Next
                    End If
                Next
            End If
        Next ctl

        ' A ToolStripStatusLabel is a ToolStripItem, not a Control, so the Controls loops never
        ' reach it. Its saved width is scaled separately, by the horizontal ratio only.
        ToolStripStatusLabelLogStatus.Width = ToolStip_Wei(0) * x_scale
        Me.ResumeLayout()

    End Sub

End Class
