' Saves one channel's read setting data (DataRD) to a .dat text file, loads such a file into a
' channel's outgoing setting data (SETDATA), or copies one channel's read data into another
' channel's SETDATA. cmbchanselect1 picks the source channel, stored in saveloadchno, and
' cmbchanselect2 picks the copy target, stored in MoveToChNo. Load and copy both end by setting
' allchannelset, kmkneedsetdaisu and bits B5 and B10 of MonStat in the shared VarDeclare state.
' Every saved file is made read-only, and both save and load reset its attributes again before or
' after touching it.
Imports System
Imports System.Text
Imports System.IO
Imports VB = Microsoft.VisualBasic
Imports System.IO.Ports
Imports ShinkoComm_V203

Public Class SubLoadSave

    '共通定数設定

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub
    Private Sub OpenLogFolderbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenLogFolderbtn.Click

        '***************************************************************************
        'Name           : OpenLogFolderbtn_Click()
        'Inputs         : sender, e : 自動に定義されている
        'Outputs        : 
        'Description    : Saving the data to a file 
        'Version        : 
        '
        'Date Created   : 
        'Modifications  : 
        '***************************************************************************

        Dim msgResult As Short

        ' The channel is read at click time, so SaveFileDT writes whichever channel is selected
        ' when the button is pressed.
        VarDeclare.saveloadchno = cmbchanselect1.SelectedIndex 'セットデータオブジェクト番号（チャンネル情報）

        Dim SaveFileD As SaveFileDialog = New SaveFileDialog

        Try

            With SaveFileD
                .InitialDirectory = My.Application.Info.DirectoryPath & "\Setdata\"
                .Filter = "*.dat(dat file)|*.dat"
                .DefaultExt = "dat"
                ' Cancelling the dialog leaves the Try without saving or showing any message.
                If .ShowDialog() <> DialogResult.OK Then
                    Exit Try
                End If
                If System.IO.File.Exists(.FileName) Then
                    msgResult = MsgBox(My.Resources.msgbox014, _
                                       MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Resources.msg000)
                    Select Case msgResult
                        Case MsgBoxResult.Yes
                            ' Attr starts at zero, so the file's attributes are reset; this
                            ' removes the read-only flag set on every saved file so the
                            ' StreamWriter can overwrite it.
                            Dim Attr As FileAttribute
                            Attr = Attr And Not vbReadOnly
                            System.IO.File.SetAttributes(.FileName, Attr)
                        ' Declining to overwrite shows the failure message and returns without
                        ' writing.
                        Case MsgBoxResult.No
                            MsgBox(My.Resources.msgbox015, _
                                       MsgBoxStyle.OkCancel, My.Resources.msg000)
                            Exit Sub
                    End Select
                End If

                SaveFileDT(saveloadchno, SaveFileD.FileName)
            End With

        Catch ex As Exception
            ' Any exception from the dialog, the attribute change or SaveFileDT ends here with the
            ' same failure message.
            MsgBox(My.Resources.msgbox015, MsgBoxStyle.OkCancel, My.Resources.msg000)
        End Try

    End Sub
    'ファイル保存処理
    Private Sub SaveFileDT(ByVal ch As Short, ByVal Filename As String)

        '***************************************************************************
        'Name           : SaveFileDT()
        'Inputs         : ch : チャンネル番号, Filename : ファイル名
        'Outputs        : NONE
        'Description    : 
        'Version        : 2012/09/16
        '
        'Date Created   : 2012/09/16
        'Modifications  : 
        '***************************************************************************

        ' 書き込み用に Stream Writer を開く
        Using writer As New StreamWriter(Filename, _
                                      False, _
                                      System.Text.Encoding.GetEncoding("Shift-JIS"))

            Dim result As New StringBuilder(VarDeclare.AdrNo_all - 1)

            ' The application version, with all its parts run together as digits, is stored in
            ' DataRD index 48 before writing; if those digits exceed the Short range, CShort
            ' throws and the caller's Catch shows the failure message.
            Dim Ver As String = My.Application.Info.Version.ToString
            Ver = Replace(Ver, ".", "")
            VarDeclare.DataRD(ch, 48) = CStr(CShort(Ver))

            ' Indexes 1 to AdrNo_all - 1 are written one per line and index 0 is never saved; with
            ' AdrNo_all = 4 the file holds DataRD(ch,1), (ch,2) and (ch,3), and WriteLine ends the
            ' last one with a newline.
            For i As Integer = 1 To VarDeclare.AdrNo_all - 1

                If VarDeclare.DataRD(ch, i) = Nothing Then
                    ' An empty entry is written as 0 and also stored back as 0 in DataRD, so the
                    ' channel's in-memory data changes too.
                    VarDeclare.DataRD(ch, i) = 0  'エラー解除用にNothingになった場合

                End If

                result.Append(VarDeclare.DataRD(ch, i))

                If i <> VarDeclare.AdrNo_all - 1 Then
                    result.Append(vbCrLf)
                End If

            Next

            writer.WriteLine(result.ToString())

        ' StreamWriter を閉じる
        End Using

        ' Set only after the Using block has closed the writer; a later save or load has to clear
        ' this attribute again.
        System.IO.File.SetAttributes(Filename, FileAttributes.ReadOnly)  'Access

    End Sub

    Private Sub SubLoadSave_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Both combo boxes list channel names 0 to ConnectNo - 1, so their SelectedIndex is the
        ' channel number used as the first DataRD and SETDATA index.
        Me.Text = My.Resources.SubLoadSave_00
        Label1.Text = My.Resources.SubLoadSave_01
        Label2.Text = My.Resources.SubLoadSave_01
        Label3.Text = My.Resources.SubLoadSave_02
        Label4.Text = My.Resources.SubLoadSave_03

        btnCancel.Text = My.Resources.SubLoadSave_04

        'コンボボックスデータ登録
        cmbchanselect1.Items.Clear()
        For chno As Integer = 0 To ConnectNo - 1
            cmbchanselect1.Items.Add(channelname(chno))
        Next
        cmbchanselect1.SelectedIndex = SettingChanNoSelect

        'コンボボックスデータ登録
        cmbchanselect2.Items.Clear()
        For chno As Integer = 0 To ConnectNo - 1
            cmbchanselect2.Items.Add(channelname(chno))
        Next
        cmbchanselect2.SelectedIndex = 0

        ' Demo mode disables copy, save and load, leaving only Cancel.
        If DemoFlg = True Then
            BtnMove.Enabled = False
            OpenLogFolderbtn.Enabled = False
            btnLoad.Enabled = False
        End If

    End Sub

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click

        VarDeclare.saveloadchno = cmbchanselect1.SelectedIndex 'セットデータオブジェクト番号（チャンネル情報）

        Dim msgResult As String

        msgResult = MsgBox(My.Resources.msgbox016, MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.Critical, My.Resources.msg000)

        ' Only Yes starts loading; No does nothing.
        Select Case msgResult

            Case MsgBoxResult.Yes
                'ファイルからデータをロードする
                fileload()

            Case MsgBoxResult.No
        End Select

    End Sub

    'ファイルから設定データをロードする
    Private Sub fileload()

        Dim op As New OpenFileDialog

        ' Cleared first, so the check after the Try reflects only a ReadFile made during this
        ' call.
        VarDeclare.loadfilereadflg = False

        Try
            With op
                '最初のフォルダを指定する
                op.InitialDirectory = My.Application.Info.DirectoryPath & "\Setdata"
                '[ファイルの種類]に表示される選択肢を指定する
                .Filter = "*.dat(dat file)|*.dat"
                .DefaultExt = ".dat"
                .FileName = ""

                'ダイアログを表示する
                If .ShowDialog() = DialogResult.OK Then

                    ' If fileSizeCheck returns True, the method returns before the file is read
                    ' and the channel flagged for sending.
                    If Header.fileSizeCheck(FileLen(op.FileName)) Then

                        MsgBox(My.Resources.msgbox017, _
                               MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.Critical, _
                               My.Resources.msg000)
                        Exit Sub
                    End If

                    'OKボタンがクリックされたとき、ファイルを読み込む
                    ReadFile(VarDeclare.saveloadchno, .FileName)
                End If

            End With

        Catch ex As Exception

            ' ReadFile catches its own errors, so this handler only sees failures from the dialog,
            ' FileLen or fileSizeCheck.
            VarDeclare.CommState = CState.DOONLINEREAD  'Read/Write確認実行

        End Try

        If VarDeclare.loadfilereadflg = True Then '読取OKの場合

            ' Only runs after a successful ReadFile: the loaded channel is named in
            ' kmkneedsetdaisu with allchannelset False before the two probe bits are raised.
            VarDeclare.allchannelset = False 'コメントNo12,20111117
            VarDeclare.kmkneedsetdaisu = VarDeclare.saveloadchno 'コメントNo10,20111117
            ' Bits B5 and B10 in MonStat request the RD_SET_DATA and SET_DATA probes.
            VarDeclare.MonStat = VarDeclare.MonStat Or B5  '設定（RD_SET_DATAプローブ）フラグセット,20111129
            VarDeclare.MonStat = VarDeclare.MonStat Or B10  '設定（SET_DATAプローブ）フラグセット,20111129

        End If
    End Sub 'fileload

    Private Sub BtnMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMove.Click

        Dim msgResult As String

        ' Target and source channels are both read at click time.
        VarDeclare.MoveToChNo = cmbchanselect2.SelectedIndex
        VarDeclare.saveloadchno = cmbchanselect1.SelectedIndex 'セットデータオブジェクト番号（チャンネル情報）

        msgResult = MsgBox(My.Resources.msgbox021, MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.Critical, My.Resources.msg000)

        Select Case msgResult

            Case MsgBoxResult.Yes

                ' Copying happens only when tuushinOKDsNo is True for the target; otherwise
                ' msgbox020 is shown and no data changes.
                If VarDeclare.tuushinOKDsNo(VarDeclare.MoveToChNo) = True Then

                    'チャンネルデータを通信状態を調査せずに設定データ変数にセット
                    For i As Integer = 1 To VarDeclare.AdrNo_all - 1
                        ' DataRD index i goes to SETDATA index i - 1, the same shift ReadFile
                        ' applies, so DataRD(source,1) becomes SETDATA(target,0).
                        VarDeclare.SETDATA(VarDeclare.MoveToChNo, i - 1) = VarDeclare.DataRD(VarDeclare.saveloadchno, i)
                    Next

                    VarDeclare.allchannelset = False 'コメントNo12,20111117
                    VarDeclare.kmkneedsetdaisu = VarDeclare.MoveToChNo
                    VarDeclare.MonStat = VarDeclare.MonStat Or B5  '設定（RD_SET_DATAプローブ）フラグセット,20111129
                    VarDeclare.MonStat = VarDeclare.MonStat Or B10  '設定（SET_DATAプローブ）フラグセット,20111129
                Else
                    MsgBox(My.Resources.msgbox020, MsgBoxStyle.OkCancel, My.Resources.msg000)

                End If

            Case MsgBoxResult.No

        End Select

    End Sub

    'ファイルから設定データを取り込む
    Public Function ReadFile(ByVal dsno1 As Short, ByVal Filename As String) As Boolean

        Try

            Dim R As StreamReader
            Dim S As String
            Dim C1 As String() 'まず改行区切りで取得（データ配列の一次元目）
            Dim i As Integer = 0

            R = New StreamReader(Filename, System.Text.Encoding.GetEncoding("Shift-JIS"))

            S = R.ReadToEnd
            R.Dispose()
            ' Turning CRLF into commas lets both line breaks and commas separate values; a file
            ' from SaveFileDT ends in CRLF, which leaves one empty last element that the loop
            ' never reaches, because it stops at C1(AdrNo_all - 2).
            C1 = S.Replace(vbCrLf, ",").Split(","c)   'カンマ区切りで取得（データ配列の二次元目）

            ' Values a shorter file lacks (or leaves empty) take their initial values.
            For i = 1 To AdrNo_all - 1

                ' ElementAtOrDefault returns Nothing past the end of the array instead of
                ' throwing, and VB string comparison treats "" like Nothing, so Com_Skc(i) fills
                ' both cases.
                If C1.ElementAtOrDefault(i - 1) <> Nothing Then

                    VarDeclare.SETDATA(dsno1, (i - 1)) = C1(i - 1)  'コメントNo7,20111026

                Else
                    VarDeclare.SETDATA(dsno1, (i - 1)) = Com_Skc(i)

                End If

            Next i

            ' Indexes 41 to 48 are emptied, including index 47, where the version number saved at
            ' DataRD index 48 lands after the one-place shift.
            For j As Short = 41 To 49  '追加データに初期値をセット
                If j <> 49 Then '49に意味なし 
                    SETDATA(dsno1, j) = Nothing
                End If
            Next

            ' The same attribute reset as in the save path removes read-only from the loaded file.
            Dim Attr As FileAttribute
            Attr = Attr And Not vbReadOnly
            System.IO.File.SetAttributes(Filename, Attr)

            loadfilereadflg = True

            ReadFile = True

        Catch ex As Exception
            CommState = CState.DOSHOW
            ReadFile = False

        End Try

    End Function

    ''' <summary>
    ''' Every KeyPress and KeyDown on both channel combo boxes is marked handled in these four
    ''' handlers, so typed keys are not passed on as unhandled.
    ''' </summary>
    Private Sub cmbchanselect1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbchanselect1.KeyPress
        e.Handled = True
    End Sub
    Private Sub cmbchanselect1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbchanselect1.KeyDown
        e.Handled = True
    End Sub
    Private Sub cmbchanselect2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbchanselect2.KeyPress
        e.Handled = True
    End Sub
    Private Sub cmbchanselect2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbchanselect2.KeyDown
        e.Handled = True
    End Sub

End Class 'SubLoadSave
