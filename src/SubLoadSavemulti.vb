' Saves and loads settings for every connected channel to a Shift-JIS .dat file, one value per
' line with each channel's block following the previous one. On save, the rows come from DataRD
' and the file is then marked read-only. On load, the file is first size-checked, then read back
' into SETDATA. After a successful load, fileloadmul sets the shared flags that make the rest of
' the program apply the data to all channels.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Text

Public Class SubLoadSavemulti

    Private Sub OpenLogFolderbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenLogFolderbtn.Click

        Dim dialog As New SaveFileDialog
        Dim ret As Short        '戻り値　2012/12/07
        Dim attr As FileAttribute
        With dialog
            Try
                dialog.InitialDirectory = My.Application.Info.DirectoryPath & "\Setdata\"
                .Filter = "*.dat(dat file)|*.dat"
                '　拡張子の設定
                .DefaultExt = "dat"
                '　　ファイル選択
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    '  ファイル書き込み
                    If System.IO.File.Exists(.FileName) = True Then
                        ' Yes clears the read-only mark the previous save left, so the overwrite
                        ' can proceed; No aborts the save.
                        ret = MsgBox(My.Resources.msgbox014, MsgBoxStyle.Question + MsgBoxStyle.YesNo, My.Resources.msg000)

                        Select Case ret

                            Case MsgBoxResult.Yes
                                ' attr is never assigned and starts at zero, so this sets the
                                ' file's attributes to Normal, clearing every attribute and not
                                ' only ReadOnly.
                                attr = attr And Not FileAttribute.ReadOnly
                                System.IO.File.SetAttributes(.FileName, attr)
                            Case MsgBoxResult.No
                                MsgBox(My.Resources.msgbox015, MsgBoxStyle.OkCancel, My.Resources.msg000)
                                Exit Sub
                        End Select
                    End If
                    SaveFileDTMul(saveloadchno, .FileName)

                End If

            Catch ex As Exception
                ' Any exception, including one from SaveFileDTMul, ends here with the same failure
                ' message and nothing further written.
                MsgBox(My.Resources.msgbox015, MsgBoxStyle.OkCancel, My.Resources.msg000)
                Exit Sub
            End Try
        End With

    End Sub
    Private Sub SaveFileDTMul(ByVal ch As Short, ByVal Filename As String)
        ' Written as Shift-JIS with CrLf line ends (also under Mono) to match ReadFileMul, which reads with the same encoding and splits at CrLf.
        Using objSW As StreamWriter = New StreamWriter(Filename, False, System.Text.Encoding.GetEncoding("Shift-JIS")) With {.NewLine = vbCrLf}
            Dim I, J As Integer
            Dim s As String
            Dim sb As StringBuilder

            s = My.Application.Info.Version.ToString
            s = Replace(s, ".", vbNullString)   'versionは"2.0.0.1"なのでドットを抜く
            For I = 0 To ConnectNo - 1
                DataRD(I, 48) = CStr(CShort(s))
                ' Each channel contributes AdrNo_all - 1 values, from index 1 upward; index 0 is
                ' not saved.
                sb = New StringBuilder(AdrNo_all - 1)
                For J = 1 To AdrNo_all - 1

                    ' Empty entries are saved as 0, so no line in the file is blank.
                    If DataRD(I, J) = vbNullString Then DataRD(I, J) = 0
                    sb.Append(DataRD(I, J))
                    '最後は改行を行わない
                    If J <> AdrNo_all - 1 Then
                        sb.Append(vbNewLine)
                    End If
                Next
                ' WriteLine ends each block with CrLf, so the blocks join into one continuous list
                ' and the file ends with a trailing CrLf.
                objSW.WriteLine(sb.ToString)
            Next

        End Using
        ' Marked read-only after writing, which is why a later save asks before overwriting.
        System.IO.File.SetAttributes(Filename, FileAttributes.ReadOnly)
    End Sub

    Private Sub LoadBtnMul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadBtnMul.Click
        Dim retMul As String        '戻り値　2012/12/07
        'データを読み込む
        retMul = MsgBox(My.Resources.msgbox018, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, My.Resources.msg000)
        Select Case retMul

            Case MsgBoxResult.Yes

                fileloadmul()

                '保存ファイルの読み込み
        End Select
    End Sub
    Private Sub fileloadmul()
        Dim dialog As New OpenFileDialog

        ' Reset so the post-load flags below are raised only when ReadFileMul finishes without
        ' error.
        loadfilereadflg = False
        With dialog
            Try
                dialog.InitialDirectory = My.Application.Info.DirectoryPath & "\Setdata"
                .Filter = "*.dat(dat file)|*.dat"
                .DefaultExt = ".dat"
                .FileName = ""
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    'ファイルチェック (読み込む前に)
                    If Header.fileSizeCheck(FileLen(dialog.FileName)) <> 1 Then
                        MsgBox(My.Resources.msgbox019, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, My.Resources.msg000)
                        Exit Sub
                    End If
                    ReadFileMul(.FileName)
                End If

            Catch ex As Exception
                ' ReadFileMul catches its own errors, so this handler covers failures in the
                ' dialog, FileLen or the size check.
                CommState = CState.DOONLINEREAD
            End Try
        End With
        ' kmkneedsetdaisu takes the saved channel count, and bits B5, B10 and B11 are OR-ed in
        ' without clearing any other bit of MonStat.
        If loadfilereadflg = True Then
            allchannelset = True

            kmkneedsetdaisu = saveloadchno
            MonStat = MonStat Or B5
            MonStat = MonStat Or B10
            MonStat = MonStat Or B11
        End If
    End Sub

    ''' <summary>
    ''' Returns True and sets loadfilereadflg on success; on any exception it sets CommState to
    ''' DOSHOW and returns False.
    ''' </summary>
    Friend Function ReadFileMul(ByVal Filename As String) As Boolean
        Dim objSR As StreamReader
        Dim objSTR As String
        Dim dataarray As String() 'Returns an array including the number of substrings, divided by the delimiter
        Dim attr As FileAttribute
        Dim current_i, current_j As Integer
        Dim kmk As Short

        Try
            'Open file
            objSR = New StreamReader(Filename, System.Text.Encoding.GetEncoding("Shift-JIS"))
            objSTR = objSR.ReadToEnd
            objSR.Dispose()
            'Replace the line breaks
            objSTR = objSTR.Replace(vbCrLf, ",")
            'Split the file
            dataarray = objSTR.Split(","c)
            For current_i = 0 To ConnectNo - 1
                For current_j = 1 To AdrNo_all - 1
                    '    数合わせ
                    If dataarray.ElementAtOrDefault(current_i * (AdrNo_all - 1) + current_j - 1) <> Nothing Then
                        ' The index is shifted down by one, so the saved DataRD(i,1) lands in
                        ' SETDATA(i,0) and the version from slot 48 lands in 47.
                        SETDATA(current_i, current_j - 1) = dataarray(current_i * (AdrNo_all - 1) + current_j - 1)
                    Else
                        SETDATA(current_i, current_j - 1) = Com_Skc(current_j)
                    End If

                Next

                ' Clears slots 41 to 48, which includes the version value now sitting in 47; slot
                ' 49 is left as loaded.
                For kmk = 41 To 49 'エラーログの消去
                    If kmk <> 49 Then
                        SETDATA(current_i, kmk) = Nothing
                    End If
                Next
            Next

            ' As in the save, attr is zero here, so the file's attributes are reset to Normal.
            attr = attr And Not FileAttribute.ReadOnly
            '読み取り専用属性を解除
            System.IO.File.SetAttributes(Filename, attr)

            loadfilereadflg = True
            Return True

        Catch ex As Exception
            CommState = CState.DOSHOW
            Return False
        End Try
    End Function

    Private Sub SubLoadSavemulti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = My.Resources.SubLoadSaveMulti_00
        btnCancel.Text = My.Resources.SubLoadSave_04
        Label1.Text = My.Resources.SubLoadSaveMulti_01
        Label4.Text = My.Resources.SubLoadSave_03
        Label2.Visible = False
        ' In demo mode neither saving nor loading is offered.
        If DemoFlg = True Then
            OpenLogFolderbtn.Enabled = False
            LoadBtnMul.Enabled = False
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub
End Class
