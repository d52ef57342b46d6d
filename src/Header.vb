' Starts the application and holds the shared logic for reading the connected units over the
' serial link and turning their raw setting values into display text. Main allows one running
' instance, picks Japanese or English mode from the UI culture, creates working folders, restores
' logging settings from the registry, loads the item table from a CSV file into the Com_* arrays,
' then calls ConnectDaisu_Read behind a splash form and finally runs the main form.
' ConnectDaisu_Read finds the responding addresses, classifies each unit as new or old type from
' its product number, fills DataRD either through ReadAllData or with defaults, sizes OCK.UDS and
' OCK.SHI to ConnectNo, and then runs KatameChk and ParaChk. MakeHani, MakeText, MakeTani and
' MakeUnit index OCK.UDS by unit, so they depend on that sequence having finished. The module ends
' with bit-shift helpers that work through binary strings, and with salted password hashing and
' matching.
Option Strict Off
Option Explicit On
Imports ShinkoComm_V203
Imports System.IO
Imports System.IO.FileStream
Imports Microsoft.VisualBasic.FileIO
Imports System.Globalization
Imports System.Threading

Module Header

    Public Uctchan As List(Of uctchannel) = New List(Of uctchannel)
    ''' <summary>
    ''' MaxNo is the upper bound of DataCn, so DataCn holds 95 flags, indexes 0 to 94.
    ''' </summary>
    Friend MaxNo As Short = 94
    Friend Event OpenAllRdPrg(ByVal cProgress As Short)
    Friend Event AllRdPrg(ByVal cProgress As Short)
    Friend DataCn(MaxNo) As Boolean
    Public Comchk As New Comcheck
    ''' <summary>
    ''' The startup steps run in a fixed order. The CSV item table must be loaded before
    ''' ConnectDaisu_Read, because every device read takes its item code from Com_Kmknew or
    ''' Com_Kmkold. The retry loop further down leaves only when demo mode is on, ConnectNo becomes
    ''' nonzero, or AllDataLoadedFlg becomes True.
    ''' </summary>
    Public Sub Main()
        Application.EnableVisualStyles()

        'ポート設定
        JIRPort = New STDComm
        '二重起動防止
        objMutex = New Threading.Mutex(False, "VELDEVEX-JIR01M")
        ' WaitOne with a zero timeout returns at once. False means another process already owns
        ' the named mutex, so this instance shows a message and ends. objMutex is kept in a shared
        ' variable, so the first instance holds the mutex for as long as it runs.
        If (objMutex.WaitOne(0, False) = False) Then
            MsgBox(My.Resources.msgbox000, MsgBoxStyle.Critical, My.Resources.msg000)
            objMutex.Close()
            Beep()
            End
        End If

        ' The UI thread takes the current culture. Its first two letters pick the language, so
        ' "ja-JP" gives "ja".
        Dim cul As CultureInfo = CultureInfo.CurrentCulture
        Thread.CurrentThread.CurrentUICulture = cul
        moji = Left$(Thread.CurrentThread.CurrentUICulture.Name, 2)


        '言語チェック
        Select Case moji
            ' Only a Japanese culture leaves LanguageMode False. Every other culture, including an
            ' invariant one with an empty name, switches to English mode.
            Case "ja"
                LanguageMode = False '日本語モード
            Case Else
                LanguageMode = True '英語モード
        End Select
        Dim i As Int16
        '設定データの取得
        Dim currentRow As String()
        ' Dir with the Directory attribute returns an empty string when the folder is missing.
        ' Each of the three working folders is therefore created only once, beside the executable.
        path = Application.StartupPath
        If Dir(path + "\Logging", FileAttribute.Directory) = "" Then
            MkDir(path + "\Logging")
        End If
        If Dir(path + "\Setdata", FileAttribute.Directory) = "" Then
            MkDir(path + "\Setdata")
        End If
        If Dir(path + "\History", FileAttribute.Directory) = "" Then
            MkDir(path + "\History")
        End If

        ' Registry defaults apply when a value has never been saved: a log interval of 1, no log
        ' file name, and logging off.
        strMyPath = path + "\Setdata"
        'Logファイル保存時間取得
        Loging_Time = GetSetting("TALVILIO LORBEVIO", REGNAME2, "Logtime", 1)

        'Log保存用ファイル名取得
        Loging_savefile = GetSetting("TALVILIO LORBEVIO", REGNAME2, "Loging_savefile", "")

        'ログ保存フラグの取得
        loggingFlag = GetSetting("TALVILIO LORBEVIO", REGNAME2, "loggingFlag", False)
        ' With no saved name, a CSV name is built from the current time under the logging folder.
        ' The parts are not zero padded, so a one-digit month or minute appears as a single digit.
        If Loging_savefile = Nothing Then
            Loging_savefile = My.Application.Info.DirectoryPath _
                        + "\logging\" _
                        + CStr(DateTime.Now.Year) + "_" _
                        + CStr(DateTime.Now.Month) + "_" _
                        + CStr(DateTime.Now.Day) + "_" _
                        + CStr(DateTime.Now.Hour) + "_" _
                        + CStr(DateTime.Now.Minute) + "_" _
                        + CStr(DateTime.Now.Second) + ".csv"
        End If
        ContinueDTFlag = GetSetting("TALVILIO LORBEVIO", REGNAME2, "LogContinue", False)

        ' In both branches the outcome depends only on loggingFlag. With logging on, the chosen
        ' name is remembered in Old_FileName; with logging off, the name is cleared.
        If ContinueDTFlag = False Then
            If loggingFlag Then
                Old_FileName = Loging_savefile
            Else
                Loging_savefile = ""
            End If
        Else
            If loggingFlag Then
                Old_FileName = Loging_savefile
            Else
                Loging_savefile = ""
            End If
        End If
        ' Changing to the executable folder lets a relative DataFile1 path resolve there.
        ChDir(My.Application.Info.DirectoryPath)
        ' Without the item table, nothing else can work, so the program reports the error and ends
        ' here.
        If File.Exists(DataFile1) Then
            Dim paraReader As New FileIO.TextFieldParser(DataFile1)
            paraReader.SetDelimiters(",")
            ' Each CSV row fills slot i of the Com_* arrays, in file order from 0. A second row
            ' with the same item number gets its own slot and does not replace the first.
            While paraReader.EndOfData = False
                currentRow = paraReader.ReadFields()
                Com_Mno(i) = currentRow(0)             '項目No
                Com_Kmkold(i) = currentRow(1)          '項目
                Com_Kmknew(i) = currentRow(2)
                ' Columns 3 and 4 are hexadecimal, so "2A" becomes 42. Val returns 0 for text it
                ' cannot parse. Com_Sbt is read later as bit fields: bits 0 to 2 give the decimal
                ' mode, bits 3 to 7 the range kind, and bits 8 to 12 the display kind.
                Com_Sbt(i) = Val("&H" + currentRow(3)) '種別
                Com_Tbt(i) = Val("&H" + currentRow(4)) '単位
                Com_Min(i) = Val(currentRow(5))        '設定範囲最小
                Com_Max(i) = Val(currentRow(6))        '設定範囲最大
                Com_Skc(i) = Val(currentRow(7))        '初期値
                i = i + 1 '項目数カウント
            End While
            paraReader.Dispose()
        Else
            MsgBox(My.Resources.msgbox005, MsgBoxStyle.Critical)
            End
            End
        End If
        ' The splash progress bar is reset and shown before the blocking device scan, because
        ' ConnectDaisu_Read advances it.
        SubOpenDisp.OpenPrgBar.Value = 0
        SubOpenDisp.Show()
        ConnectDaisu_Read()
        '全データ読み込み完了していれば
        If AllDataLoadedFlg = True Then
            ' Setting OpenDispClose and pumping messages six times at 100 ms gives the splash
            ' about 0.6 s to react before it is closed.
            OpenDispClose = True
            For iWait As Integer = 0 To 5
                Application.DoEvents()
                Thread.Sleep(100)
            Next iWait
            SubOpenDisp.Close()
        ElseIf Not (DemoFlg = False) Then
            ConnectNo = 1
            NewOrOld(0) = True
            AllDataLoadedFlg = True
            ReDim OCK.UDS(0), OCK.SHI(0)
            KatameChk()
            ParaChk()
            OpenDispClose = True
            SubOpenDisp.Close()
        Else
            Dim intSelect As String
            intSelect = MsgBox(My.Resources.msgbox006 + vbNewLine + My.Resources.msgbox007, MsgBoxStyle.Critical, My.Resources.msg000)
            ' The loop polls, while pumping messages, until demo mode is switched on or a
            ' connection appears. On the first pass with no connection, it shows the communication
            ' panel and a normal cursor. When waitendflg is raised, it repeats the error message
            ' and resets both flags, so the panel logic runs again.
            Do
                Application.DoEvents()
                If Not (DemoFlg = False) Then
                    ConnectNo = 1
                    NewOrOld(0) = True
                    AllDataLoadedFlg = True
                    ReDim OCK.UDS(0), OCK.SHI(0)
                    KatameChk()
                    OpenDispClose = True
                    For iWait As Integer = 0 To 5
                        Application.DoEvents()
                        Thread.Sleep(100)
                    Next iWait
                    SubOpenDisp.Close()
                    Exit Do
                Else

                    '接続無しであれば
                    If ConnectNo = 0 Then
                        If waitendflg Then
                            intSelect = MsgBox(My.Resources.msgbox006 + vbNewLine + My.Resources.msgbox007, MsgBoxStyle.Critical, My.Resources.msg000)
                            waitendflg = False
                            waitflg = False
                        ElseIf waitflg = False Then
                            waitflg = True
                            waitendflg = False
                            SubOpenDisp.pnlCommCondition.Visible = True
                            SubOpenDisp.Focus()
                            Application.UseWaitCursor = False
                            SubOpenDisp.Cursor = Cursors.Arrow ' 矢印に再設定
                            SubOpenDisp.BringToFront()
                        End If
                    Else
                        OpenDispClose = True
                        For iWait As Integer = 0 To 5
                            Application.DoEvents()
                            Thread.Sleep(100)
                        Next iWait
                        SubOpenDisp.Close()
                        Exit Do
                    End If

                End If
            Loop Until AllDataLoadedFlg = True
        End If
        '通常処理開始
        Dim GamenX As New MainDisp
        ' Application.Run blocks until the main form closes, so Main ends with the program.
        Application.Run(GamenX)

    End Sub
    '******************************************************************************
    '機能    : 設定データ読み込み関数
    '     
    '備考    : 無 
    '******************************************************************************
    Public Sub ConnectDaisu_Read()
        ' Scans the bus, identifies each unit and loads its settings. The ComStat and MonStat bits
        ' it sets, together with ConnectNo, NewOrOld, DataRD and OPUSENew, are the state that
        ' later code reads.
        Dim Res As String       'メッセージ
        Dim i, j As Integer
        Dim ij, ii As Integer
        Dim k, ConCheck As Integer
        Application.DoEvents()

        Comchk.getcomproperty()
        '初期表示時にIniファイル更新
        Comchk.savecomset()
        'ボーレート、ポート番号の設定
        Comchk.LoadComSet()
        Comchk.Protocol_Update1()
        'ポートオープン 
        If Comchk.ComHandleChk = True Then
            ' Bit B14 of ComStat records that the port opened.
            ComStat = (ComStat Or B14)
            ' Addresses are probed from 0 upward. The address character is Chr(&H20 + n), so unit
            ' 0 is a space and unit 3 is "#". The scan stops at the first silent address, so
            ' ConnectOKNo counts only the unbroken run from 0. If units 0 and 1 answer and 2 does
            ' not, ConnectOKNo is 2 and later addresses are never tried.
            For ij = 0 To Maxdaisu
                PortPr.SendAdr = ij   'IniファイルデータよりCH1からアクセス開始設定
                OCK.Sdt.strAdr = Chr(&H20 + PortPr.SendAdr)
                If Comchk.SetComChk = True Then                      '接続確認コマンド送信True
                    CheckSeihinFlg(ij) = True
                    ConnectOKNo = ij + 1
                Else
                    CheckSeihinFlg(ij) = False
                    Exit For
                End If
            Next

            ' Bit B7 of MonStat records that at least one unit answered.
            If ConnectOKNo > 0 Then
                MonStat = (MonStat Or B7)
            Else
                MonStat = (MonStat And Not B7)
            End If
        Else
            ComStat = (ComStat And Not B14)
        End If

        ' Reading continues only when bit B13 of ComStat is set. This routine itself changes
        ' only B14 and B12.
        If ComStat And B13 Then

            ' Product numbers are read only when the scan above found at least one unit.
            If MonStat And B7 Then
                '品番取得
                For k = 0 To ConnectOKNo - 1
                    PortPr.SendAdr = k '初期表示時にIniファイルデータよりCH1からアクセス開始設定
                    OCK.Sdt.strAdr = Chr(&H20 + PortPr.SendAdr)

                    ' Each unit gets up to three tries at reading item "0000". The first data
                    ' field is parsed as hex and compared with the known product numbers: old
                    ' numbers set NewOrOld False, new and Tokuchu numbers set it True. ConnectNo
                    ' becomes k + 1, so it ends as the position of the last recognised unit. An
                    ' unrecognised number leaves the tries at once without changing ConnectNo.
                    For ConCheck = 0 To 2 ' 通信確認
                        OCK.Sdt.strRecv = Comchk.SendDT(OCK.Sdt.strAdr, OCK.Sdt.strSub, OCK.Sdt.strCommand.Read, "0000", "", 3, OCK.Sdt.strDatanum, OCK.Sdt.strBytenum) '読込
                        OCK.GetOK = Comchk.ComErrMk(OCK.Sdt.strRecv)
                        If OCK.GetOK = Ecst._OK Then
                            'メモリに読み込みリード
                            RD_PRS_number(k) = Val("&H" + JIRPort.GetNData(Nothing, 1))
                            '正式品番０１９０１７

                            If RD_PRS_number(k) = PRS_numberOld Or RD_PRS_number(k) = PRS_numberOld2 Then

                                ConnectNo = k + 1
                                NewOrOld(k) = False
                                Exit For

                            ElseIf RD_PRS_number(k) = PRS_numberNew Or RD_PRS_number(k) = PRS_numberNew_Tokuchu Then
                                ConnectNo = k + 1
                                NewOrOld(k) = True
                                Exit For
                            Else
                                Exit For
                            End If
                        End If

                    Next ConCheck

                    ' A unit still failing after three tries ends the whole identification scan,
                    ' so units after it stay unknown.
                    If OCK.GetOK <> Ecst._OK Then Exit For
                Next

                '接続無しであれば
                If ConnectNo = 0 Then
                    Res = MsgBox(My.Resources.msgbox006 + vbNewLine + My.Resources.msgbox007, MsgBoxStyle.Critical, My.Resources.msg000)
                    SubOpenDisp.pnlCommCondition.Visible = True
                Else
                    ComStat = (ComStat And Not B12)

                    Dim ihyouji As Short
                    ihyouji = 0
                    ' Sizes the progress bar: 49 steps for each new-type unit that answers a read
                    ' of item AdrNo_all - 1, and 29 for every other unit. A new-type unit that
                    ' fails this probe is downgraded to old type, so all later reads use old item
                    ' codes. One new and one old unit give 49 + 29 = 78.
                    For j = 0 To ConnectNo - 1

                        If NewOrOld(j) = True Then          '新品番の場合
                            PortPr.SendAdr = j      '初期表示時にIniファイルデータよりCH1からアクセス開始設定
                            OCK.Sdt.strAdr = Chr(&H20 + PortPr.SendAdr)
                            OCK.Sdt.strKoumoku = Com_Kmknew(AdrNo_all - 1)
                            OCK.Sdt.strRecv = Comchk.SendDT(OCK.Sdt.strAdr, OCK.Sdt.strSub, OCK.Sdt.strCommand.Read, OCK.Sdt.strKoumoku, "", 3, OCK.Sdt.strDatanum, OCK.Sdt.strBytenum)
                            OCK.GetOK = Comchk.ComErrMk(OCK.Sdt.strRecv)
                            If OCK.GetOK = Ecst._OK Then
                                ihyouji = ihyouji + 49
                            ElseIf OCK.GetOK = Ecst._NonCmd Then
                                NewOrOld(j) = False
                                ihyouji = ihyouji + 29
                            Else
                                NewOrOld(j) = False
                                ihyouji = ihyouji + 29
                            End If
                        Else
                            ihyouji = ihyouji + 29
                        End If
                        tuushinOKDsNo(j) = True '通信OKのユニットNo配列に格納
                    Next

                    'ProgressBar設定
                    SubOpenDisp.OpenPrgBar.Maximum = ihyouji
                    SubOpenDisp.OpenPrgBar.Value = 0
                    ' ValueReadFlg selects a full read of every item; otherwise defaults are used
                    ' and only items 49, 1 and 4 are read from each unit.
                    If ValueReadFlg Then
                        ReadAllData()
                    Else
                        'データ配列にdefault値格納
                        For i = 0 To AdrNo_all - 2
                            Select Case i
                                Case 1, 4
                                Case Else
                                    DataRD(0, i) = Com_Skc(i)
                            End Select
                        Next
                        ' Three reads per unit, so the bar maximum becomes ConnectNo × 3.
                        SubOpenDisp.OpenPrgBar.Maximum = ConnectNo * 3
                        SubOpenDisp.OpenPrgBar.Value = 0
                        For ii = 0 To ConnectNo - 1

                            If NewOrOld(ii) = True Then '新品番の場合
                                OCK.Sdt.strKoumoku = Com_Kmknew(49)
                            Else
                                OCK.Sdt.strKoumoku = Com_Kmkold(49)
                            End If

                            ' These OCK.Sdt fields stay set after this block. Any later SendDT
                            ' call that does not set them again uses a one-value, two-byte single
                            ' read.
                            OCK.Sdt.strDatanum = "0001" '読込総データ数
                            OCK.Sdt.strBytenum = "02" 'データの総バイト数
                            OCK.Sdt.strCommand.Read = " " '読込コマンド
                            PortPr.SendAdr = ii      '初期表示時にIniファイルデータよりCH1からアクセス開始設定
                            OCK.Sdt.strAdr = Chr(&H20 + PortPr.SendAdr)
                            OCK.Sdt.strRecv = Comchk.SendDT(OCK.Sdt.strAdr, OCK.Sdt.strSub, OCK.Sdt.strCommand.Read, OCK.Sdt.strKoumoku, "", 3, OCK.Sdt.strDatanum, OCK.Sdt.strBytenum)
                            OCK.GetOK = Comchk.ComErrMk(OCK.Sdt.strRecv)

                            If OCK.GetOK = Ecst._OK Then  '通信OKなら
                                DataRD(ii, 49) = Val("&H" + JIRPort.GetNData(Nothing, 1))
                                DataKB(ii, 49) = False
                                OPUSENew(ii) = DataRD(ii, 49)
                            Else
                                ' A failed read of item 49 falls back to 63 for new type and 31
                                ' for old type. In binary these are six and five low bits set.
                                ' KatameChk keeps ten bits for new types and five for old, so both
                                ' fallbacks turn on every flag bit an old-type unit can have.
                                If NewOrOld(ii) = True Then
                                    DataRD(ii, 49) = 63
                                    DataKB(ii, 49) = False
                                    OPUSENew(ii) = DataRD(ii, 49)
                                Else
                                    DataRD(ii, 49) = 31
                                    DataKB(ii, 49) = False
                                    OPUSENew(ii) = DataRD(ii, 49)
                                End If


                            End If
                            SubOpenDisp.OpenPrgBar.Value += 1


                            ' Item 1 gives the sensor type and item 4 gives the decimal point;
                            ' both fall back to 0 when a read fails. ParaChk needs both of them
                            ' before any limits can be derived.
                            If NewOrOld(ii) = True Then
                                OCK.Sdt.strKoumoku = Com_Kmknew(1)
                            Else
                                OCK.Sdt.strKoumoku = Com_Kmkold(1)
                            End If
                            OCK.Sdt.strRecv = Comchk.SendDT(OCK.Sdt.strAdr, OCK.Sdt.strSub, OCK.Sdt.strCommand.Read, OCK.Sdt.strKoumoku, "", 3, OCK.Sdt.strDatanum, OCK.Sdt.strBytenum)
                            OCK.GetOK = Comchk.ComErrMk(OCK.Sdt.strRecv)

                            If OCK.GetOK = Ecst._OK Then  '通信OKなら
                                DataRD(ii, 1) = Val("&H" + JIRPort.GetNData(Nothing, 1))
                                DataKB(ii, 1) = False
                            Else
                                DataRD(ii, 1) = 0
                                DataKB(ii, 1) = False

                            End If
                            SubOpenDisp.OpenPrgBar.Value += 1

                            If NewOrOld(ii) = True Then
                                OCK.Sdt.strKoumoku = Com_Kmknew(4)
                            Else
                                OCK.Sdt.strKoumoku = Com_Kmkold(4)
                            End If

                            OCK.Sdt.strRecv = Comchk.SendDT(OCK.Sdt.strAdr, OCK.Sdt.strSub, OCK.Sdt.strCommand.Read, OCK.Sdt.strKoumoku, "", 3, OCK.Sdt.strDatanum, OCK.Sdt.strBytenum)
                            OCK.GetOK = Comchk.ComErrMk(OCK.Sdt.strRecv)

                            If OCK.GetOK = Ecst._OK Then  '通信OKなら
                                DataRD(ii, 4) = Val("&H" + JIRPort.GetNData(Nothing, 1))
                                DataKB(ii, 4) = False

                            Else
                                DataRD(ii, 4) = 0
                                DataKB(ii, 4) = False

                            End If
                            SubOpenDisp.OpenPrgBar.Value += 1
                        Next


                        ' In this default path the data counts as loaded even if some reads fell
                        ' back to defaults.
                        AllDataLoadedFlg = True
                    End If


                    ' ReDim without Preserve discards earlier contents and sizes both arrays to
                    ' ConnectNo entries. This must come before ParaChk, which writes OCK.UDS(ii)
                    ' for every connected unit.
                    ReDim OCK.UDS(ConnectNo - 1), OCK.SHI(ConnectNo - 1)

                    KatameChk()
                    ParaChk()
                End If
            End If
        Else
            ' This message appears whenever bit B13 of ComStat is clear, whatever the scan above
            ' found.
            Res = MsgBox(My.Resources.msgbox026 + vbNewLine + My.Resources.msgbox028, MsgBoxStyle.Critical, My.Resources.msg000)
            SubOpenDisp.pnlCommCondition.Visible = True

        End If

    End Sub


    ''' <summary>
    ''' Writes SETDATA row setchanno to the unit. Index i - 1 is sent as item i, and each value is
    ''' four hex digits, so 300 becomes "012C". Only the last four hex digits are kept, so larger
    ''' values are cut. seterror is cleared at the start and ends True if any single write failed.
    ''' </summary>
    Public Sub SetAllData(ByVal setchanno As Integer) 'ユニットデータSet
        Dim i As Int16

        If NewOrOld(setchanno) = True Then '新品番の場合
            OCK.Sdt.strAdr = Chr(&H20 + setchanno)
            JIRPort.TimeOut = 800
            ' A new-type unit takes one block write of 39 values starting at item 1. The count is
            ' sent as "0027" (hex 39) and the byte count as "4E" (hex 78, two bytes per value),
            ' with a longer 800 ms timeout for the larger frame.
            OCK.Sdt.strDatanum = Microsoft.VisualBasic.Right("0000" & Hex(39), 4)
            OCK.Sdt.strBytenum = Microsoft.VisualBasic.Right("00" & Hex(78), 2)

            OCK.Sdt.strKoumoku = Com_Kmknew(1)
            OCK.Sdt.strCommand.Write = "T"
            Dim setdatastr As String = ""

            For i = 1 To 39
                setdatastr = setdatastr + Microsoft.VisualBasic.Right("0000" & Hex(SETDATA(setchanno, i - 1)), 4)

            Next
            seterror = False
            OCK.Sdt.strData = setdatastr
            If Comchk.OneKmkSet(setchanno, 1, OCK.Sdt.strKoumoku, OCK.Sdt.strData, False, False, 255, 0, 0) = True Then
            Else
                seterror = True
            End If
            ' Item 12 is written again on its own with the single-write command, from SETDATA
            ' index 11. The shorter 200 ms timeout suits a one-value frame.
            OCK.Sdt.strDatanum = "0001"
            OCK.Sdt.strBytenum = "02"
            OCK.Sdt.strCommand.Write = "P"
            JIRPort.TimeOut = 200
            OCK.Sdt.strAdr = Chr(&H20 + setchanno)
            OCK.Sdt.strKoumoku = Com_Kmknew(12) '基準能力制御設定
            OCK.Sdt.strData = Microsoft.VisualBasic.Right("0000" & Hex(SETDATA(setchanno, 11)), 4)
            If Comchk.OneKmkSet(setchanno, 12, OCK.Sdt.strKoumoku, OCK.Sdt.strData, False, False, 255, 0, 0) = True Then

            Else
                seterror = True

            End If
        Else
            OCK.Sdt.strDatanum = "0001"
            OCK.Sdt.strBytenum = "02"
            OCK.Sdt.strCommand.Write = "P"
            JIRPort.TimeOut = 200
            OCK.Sdt.strAdr = Chr(&H20 + setchanno)
            seterror = False
            ' Old-type units are written one item at a time. The listed items are never sent, and
            ' their SETDATA slots are ignored.
            For i = 1 To 39
                '旧品番の場合
                Select Case i
                    Case 8, 12, 13, 17, 21, 25, 26, 27, 28, 29, 31, 36, 37, 38, 39
                    Case Else
                        OCK.Sdt.strKoumoku = Com_Kmkold(i)
                        OCK.Sdt.strData = Microsoft.VisualBasic.Right("0000" & Hex(SETDATA(setchanno, i - 1)), 4)

                        If Comchk.OneKmkSet(setchanno, i, Com_Kmkold(i), OCK.Sdt.strData, False, False, 255, 0, 0) = True Then

                        Else
                            seterror = True
                        End If
                End Select
            Next

        End If
    End Sub
    '******************************************************************************
    '機能    : 全データ読込処理関数
    '     
    '備考    : 無 
    '******************************************************************************
    Public Sub ReadAllData()

        ' Reads all settings of every connected unit into DataRD and marks each one unmodified in
        ' DataKB. A unit that does not respond shows a message and ends the whole routine, so
        ' units after it keep their previous values. AllDataLoadedFlg and ValueReadedFlg are set
        ' only when a read succeeds.
        Dim ichno As Int32
        Dim igyono As Integer
        Dim ikoumoku As Integer
        For ichno = 0 To ConnectNo - 1

            PortPr.SendAdr = ichno      '初期表示時にIniファイルデータよりCH1からアクセス開始設定
            OCK.Sdt.strAdr = Chr(&H20 + PortPr.SendAdr)
            If NewOrOld(ichno) = True Then '新品番の場合

                ' A new-type unit uses the "$" block read: 39 values from item "0001", 78 bytes.
                ' Field n of the reply goes to DataRD item n for n = 1 to AdrNo_all.
                OCK.Sdt.strCommand.Read = "$" '連続読込コマンド
                OCK.Sdt.strKoumoku = "0001" '先頭項目No
                OCK.Sdt.strDatanum = Right("0000" & Hex(39), 4) '読込総データ数
                OCK.Sdt.strBytenum = Right("00" & Hex(78), 2) 'データの総バイト数
                JIRPort.TimeOut = 800 '通信回復待ち時間
                OCK.Sdt.strRecv = Comchk.SendDT(OCK.Sdt.strAdr, OCK.Sdt.strSub, OCK.Sdt.strCommand.Read, OCK.Sdt.strKoumoku, "", OCK.Sdt.Retry, OCK.Sdt.strDatanum, OCK.Sdt.strBytenum) '読込
                OCK.Sdt.GetOK = Comchk.ComErrMk(OCK.Sdt.strRecv)
                If OCK.Sdt.GetOK = Ecst._NonRespon Then
                    MsgBox(My.Resources.msgbox008, MsgBoxStyle.OkCancel, My.Resources.msg000)
                    Exit Sub
                End If
                If OCK.Sdt.GetOK = Ecst._OK Then  '通信OKなら
                    '配列に読み込み
                    For ikoumoku = 0 To AdrNo_all - 1
                        DataRD(ichno, ikoumoku + 1) = Val("&H" + JIRPort.GetNData(OCK.Sdt.strRecv, ikoumoku + 1))
                        DataKB(ichno, ikoumoku + 1) = False
                    Next
                    SubOpenDisp.OpenPrgBar.Value += 39

                End If

                ' The second block reads 19 values from item "0100" (count "0013", bytes "26").
                ' Only fields 1 to 3, 13 to 15, 18 and 19 are kept, packed into DataRD items 42 to
                ' 49.
                OCK.Sdt.strKoumoku = "0100" '先頭項目No
                OCK.Sdt.strDatanum = Right("0000" & Hex(19), 4) '読込総データ数
                OCK.Sdt.strBytenum = Right("00" & Hex(38), 2) 'データの総バイト数
                JIRPort.TimeOut = 500 '通信回復待ち時間
                OCK.Sdt.strRecv = Comchk.SendDT(OCK.Sdt.strAdr, OCK.Sdt.strSub, OCK.Sdt.strCommand.Read, OCK.Sdt.strKoumoku, "", OCK.Sdt.Retry, OCK.Sdt.strDatanum, OCK.Sdt.strBytenum) '読込
                OCK.Sdt.GetOK = Comchk.ComErrMk(OCK.Sdt.strRecv)
                If OCK.Sdt.GetOK = Ecst._NonRespon Then
                    MsgBox(My.Resources.msgbox008, MsgBoxStyle.OkCancel, My.Resources.msg000)
                    Exit Sub
                End If
                If OCK.Sdt.GetOK = Ecst._OK Then  '通信OKなら
                    '配列に読み込み
                    DataRD(ichno, 42) = Val("&H" + JIRPort.GetNData(OCK.Sdt.strRecv, 1))
                    DataRD(ichno, 43) = Val("&H" + JIRPort.GetNData(OCK.Sdt.strRecv, 2))
                    DataRD(ichno, 44) = Val("&H" + JIRPort.GetNData(OCK.Sdt.strRecv, 3))
                    DataRD(ichno, 45) = Val("&H" + JIRPort.GetNData(OCK.Sdt.strRecv, 13))
                    DataRD(ichno, 46) = Val("&H" + JIRPort.GetNData(OCK.Sdt.strRecv, 14))
                    DataRD(ichno, 47) = Val("&H" + JIRPort.GetNData(OCK.Sdt.strRecv, 15))
                    DataRD(ichno, 48) = Val("&H" + JIRPort.GetNData(OCK.Sdt.strRecv, 18))
                    DataRD(ichno, 49) = Val("&H" + JIRPort.GetNData(OCK.Sdt.strRecv, 19))
                    DataKB(ichno, 42) = False
                    DataKB(ichno, 43) = False
                    DataKB(ichno, 44) = False
                    DataKB(ichno, 45) = False
                    DataKB(ichno, 46) = False
                    DataKB(ichno, 47) = False
                    DataKB(ichno, 48) = False
                    DataKB(ichno, 49) = False
                    SubOpenDisp.OpenPrgBar.Value += 9
                    AllDataLoadedFlg = True
                    ValueReadedFlg(ichno) = True
                End If
                ' OPUSENew is taken from item 49 even when the second block failed, and then it
                ' holds whatever item 49 already contained.
                OPUSENew(ichno) = DataRD(ichno, 49)
            Else '他の品番
                ' Old-type units are read one item at a time with the single-read command. The
                ' count and byte fields of OCK.Sdt are left as they were set by earlier calls.
                OCK.Sdt.strCommand.Read = " "
                JIRPort.TimeOut = 200
                For igyono = 1 To AdrNo_all - 1

                    Select Case igyono
                        ' Items an old-type unit does not support are filled from the table
                        ' default Com_Skc, so every slot up to AdrNo_all - 1 has a value.
                        Case 8, 12, 13, 17, 21, 25, 26, 27, 28, 29, 31, 36, 37, 38, 39, 40, 43, 44, 47
                            DataRD(ichno, igyono) = Com_Skc(igyono) '読込なしなら初期値
                            DataKB(ichno, igyono) = False
                        Case Else

                            OCK.Sdt.strKoumoku = Com_Kmkold(igyono)
                            OCK.Sdt.strRecv = Comchk.SendDT(OCK.Sdt.strAdr, OCK.Sdt.strSub, OCK.Sdt.strCommand.Read, OCK.Sdt.strKoumoku, "", 3, OCK.Sdt.strDatanum, OCK.Sdt.strBytenum)
                            OCK.Sdt.GetOK = Comchk.ComErrMk(OCK.Sdt.strRecv)
                            If OCK.Sdt.GetOK = Ecst._NonRespon Then
                                MsgBox(My.Resources.msgbox008, MsgBoxStyle.OkCancel, My.Resources.msg000)
                                Exit Sub
                            End If
                            If OCK.Sdt.GetOK = Ecst._OK Then
                                DataRD(ichno, igyono) = Val("&H" + JIRPort.GetNData(Nothing, 1))
                                DataKB(ichno, igyono) = False
                                SubOpenDisp.OpenPrgBar.Value += 1
                                AllDataLoadedFlg = True
                                ValueReadedFlg(ichno) = True
                            End If
                    End Select
                Next
                OPUSENew(ichno) = DataRD(ichno, 49)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds the "low msg003 high" range text for item nCom on unit Ds and stores the limits in
    ''' OCK.SHI(Ds). For example, Com_Sbt = &amp;H2A gives low bits 2, which means two decimals and
    ''' the format "0.00", and (&amp;H28 &gt;&gt; 3) = 5, which selects range kind 5. Range kinds
    ''' above 13 return Nothing and leave LowSet and HightSet unchanged.
    ''' </summary>
    Friend Function MakeHani(ByVal nCom As UInt16, ByVal Ds As Integer) As String
        Dim iTen As Short
        Dim strSPD() As String = {"0", "0.0", "0.00", "0.000"}

        MakeHani = Nothing
        Select Case Com_Sbt(nCom) And &H7  '下位3ビット
            Case 0  '整数
                iTen = 0
            Case 1  '小数点1ヶ
                iTen = 1
            Case 2  '小数点2ヶ
                iTen = 2
            Case 3  '小数点3ヶ
                iTen = 3
            Case 4  '小数点任意
                iTen = OCK.UDS(Ds).Point
        End Select
        ' DigitSet is stored before the range kind is examined. Range kinds 5 and 10 may overwrite
        ' it with their own fixed decimal count.
        OCK.SHI(Ds).DigitSet = iTen '小数点Set
        Dim figures As String

        ' iTen indexes strSPD, so the unit's Point must be 0 to 3 when the low bits are 4.
        ' Decimal codes 5 to 7 leave iTen at 0.
        figures = strSPD(iTen)
        ' Bits 3 to 7 select how the limits are derived.
        Dim chksys As Int16 = RollRight(Com_Sbt(nCom) And &HF8, 3)
        Select Case chksys
            Case 0

                ' The table limits are stored raw first. Only display kind 0 replaces them with
                ' formatted text; any other display kind returns Nothing and keeps these raw
                ' values.
                OCK.SHI(Ds).LowSet = Com_Min(nCom) '下限Set
                OCK.SHI(Ds).HightSet = Com_Max(nCom) '上限Set
                Dim chkdisp As Int16 = RollRight(Com_Sbt(nCom) And &H1F00, 8)
                Select Case chkdisp
                    Case 0 '小数点表示

                        ' Items 22 to 25 use the full table maximum for new-type units and for
                        ' units holding a new or Tokuchu product number that were downgraded to
                        ' old type. Every other unit gets Com_Max - 1.
                        If 21 < nCom AndAlso nCom < 26 Then
                            If NewOrOld(Ds) = True Then
                                OCK.SHI(Ds).HightSet = MakeText(Ds, nCom, Com_Max(nCom))

                            Else
                                If NewOrOld(Ds) = False AndAlso RD_PRS_number(Ds) = PRS_numberNew Then
                                    OCK.SHI(Ds).HightSet = MakeText(Ds, nCom, Com_Max(nCom))
                                Else
                                    If NewOrOld(Ds) = False AndAlso RD_PRS_number(Ds) = PRS_numberNew_Tokuchu Then
                                        OCK.SHI(Ds).HightSet = MakeText(Ds, nCom, Com_Max(nCom))
                                    Else

                                        OCK.SHI(Ds).HightSet = MakeText(Ds, nCom, Com_Max(nCom) - 1)

                                    End If
                                End If
                            End If
                            OCK.SHI(Ds).LowSet = MakeText(Ds, nCom, Com_Min(nCom))
                            MakeHani = Format(OCK.SHI(Ds).LowSet, figures) & " " & My.Resources.msg003 & " " & Format(OCK.SHI(Ds).HightSet, figures)

                        Else
                            OCK.SHI(Ds).LowSet = MakeText(Ds, nCom, Com_Min(nCom))
                            OCK.SHI(Ds).HightSet = MakeText(Ds, nCom, Com_Max(nCom))
                            MakeHani = Format(OCK.SHI(Ds).LowSet, figures) & " " & My.Resources.msg003 & " " & Format(OCK.SHI(Ds).HightSet, figures)
                        End If
                End Select
            ' One limit comes from the unit's rated range and the other from a setting already
            ' read into DataRD, so the range follows the current values of items 2, 3, 12 and 34
            ' to 37.
            Case 1  'RL〜DL
                OCK.SHI(Ds).LowSet = OCK.UDS(Ds).RatedLow
                OCK.SHI(Ds).HightSet = MakeText(Ds, nCom, DataRD(Ds, 2))
                MakeHani = Format(OCK.SHI(Ds).LowSet, figures) & " " & My.Resources.msg003 & " " & Format(OCK.SHI(Ds).HightSet, figures)

            Case 2  'RH〜DH
                OCK.SHI(Ds).HightSet = OCK.UDS(Ds).RatedHigh
                OCK.SHI(Ds).LowSet = MakeText(Ds, nCom, DataRD(Ds, 3))
                MakeHani = Format(OCK.SHI(Ds).LowSet, figures) & " " & My.Resources.msg003 & " " & Format(OCK.SHI(Ds).HightSet, figures)
            Case 3  'HH〜LL
                ' Range kinds 3 and 11 to 13 are alarm settings; they pass items 5 to 8 to
                ' KeihouHaniChk.
                MakeHani = KeihouHaniChk(5, iTen, figures, Ds)

            Case 4
                '◎注入圧
                '注入圧設定    RH＝上限値
                Dim iSensor As Int16 = OCK.UDS(Ds).sensor
                ' Sensor types 30 to 37 take both limits from items 12 and 2. All other sensors
                ' use the rated high limit instead of item 2.
                If iSensor >= 30 AndAlso iSensor <= 37 Then
                    OCK.SHI(Ds).LowSet = MakeText(Ds, nCom, DataRD(Ds, 12))
                    OCK.SHI(Ds).HightSet = MakeText(Ds, nCom, DataRD(Ds, 2))
                Else
                    OCK.SHI(Ds).HightSet = OCK.UDS(Ds).RatedHigh
                    OCK.SHI(Ds).LowSet = MakeText(Ds, nCom, DataRD(Ds, 12))
                End If
                MakeHani = Format(OCK.SHI(Ds).LowSet, figures) & " " & My.Resources.msg003 & " " & Format(OCK.SHI(Ds).HightSet, figures)
            Case 5
                '一段加速開始流量
                Dim iSensor As Int16 = OCK.UDS(Ds).sensor
                ' For sensor types 30 to 37 the range is 1 to 1000 shifted by the decimal point:
                ' Point 2 gives 0.01 to 10. Other sensors always get 0.1 to 100 with one decimal.
                If iSensor >= 30 AndAlso iSensor <= 37 Then
                    Select Case iTen
                        Case 0
                            OCK.SHI(Ds).HightSet = 1000
                            OCK.SHI(Ds).LowSet = 1
                            OCK.SHI(Ds).DigitSet = 0
                            MakeHani = Format(OCK.SHI(Ds).LowSet, figures) & " " & My.Resources.msg003 & " " & Format(OCK.SHI(Ds).HightSet, figures)

                        Case 1
                            OCK.SHI(Ds).HightSet = 100
                            OCK.SHI(Ds).LowSet = 0.1
                            OCK.SHI(Ds).DigitSet = 1
                            MakeHani = Format(OCK.SHI(Ds).LowSet, figures) & " " & My.Resources.msg003 & " " & Format(OCK.SHI(Ds).HightSet, figures)

                        Case 2
                            OCK.SHI(Ds).HightSet = 10
                            OCK.SHI(Ds).LowSet = 0.01
                            OCK.SHI(Ds).DigitSet = 2
                            MakeHani = Format(OCK.SHI(Ds).LowSet, figures) & " " & My.Resources.msg003 & " " & Format(OCK.SHI(Ds).HightSet, figures)

                        Case Else
                            OCK.SHI(Ds).HightSet = 1
                            OCK.SHI(Ds).LowSet = 0.001
                            OCK.SHI(Ds).DigitSet = 3
                            MakeHani = Format(OCK.SHI(Ds).LowSet, figures) & " " & My.Resources.msg003 & " " & Format(OCK.SHI(Ds).HightSet, figures)
                    End Select
                Else
                    OCK.SHI(Ds).HightSet = 100
                    OCK.SHI(Ds).LowSet = 0.1
                    OCK.SHI(Ds).DigitSet = 1
                    MakeHani = Format(OCK.SHI(Ds).LowSet, "0.0") & " " & My.Resources.msg003 & " " & Format(OCK.SHI(Ds).HightSet, "0.0")

                End If

            Case 6
                '下限流量(RL)
                OCK.SHI(Ds).HightSet = MakeText(Ds, nCom, DataRD(Ds, 34))
                OCK.SHI(Ds).LowSet = OCK.UDS(Ds).RatedLow
                MakeHani = Format(OCK.SHI(Ds).LowSet, figures) & " " & My.Resources.msg003 & " " & Format(OCK.SHI(Ds).HightSet, figures)
            Case 7
                '上限流量(RH)
                OCK.SHI(Ds).HightSet = OCK.UDS(Ds).RatedHigh
                OCK.SHI(Ds).LowSet = MakeText(Ds, nCom, DataRD(Ds, 35))
                MakeHani = Format(OCK.SHI(Ds).LowSet, figures) & " " & My.Resources.msg003 & " " & Format(OCK.SHI(Ds).HightSet, figures)

            Case 8
                OCK.SHI(Ds).HightSet = MakeText(Ds, nCom, DataRD(Ds, 36))
                OCK.SHI(Ds).LowSet = OCK.UDS(Ds).RatedLow
                MakeHani = Format(OCK.SHI(Ds).LowSet, figures) & " " & My.Resources.msg003 & " " & Format(OCK.SHI(Ds).HightSet, figures)

            Case 9
                OCK.SHI(Ds).HightSet = OCK.UDS(Ds).RatedHigh
                OCK.SHI(Ds).LowSet = MakeText(Ds, nCom, DataRD(Ds, 37))
                MakeHani = Format(OCK.SHI(Ds).LowSet, figures) & " " & My.Resources.msg003 & " " & Format(OCK.SHI(Ds).HightSet, figures)

            Case 10
                Dim iSensor As Int16 = OCK.UDS(Ds).sensor
                ' A symmetric range is built. New-type units get ten times the span of old ones,
                ' so with one decimal a new unit gets -1000 to 1000 and an old unit -100 to 100.
                If iSensor >= 30 AndAlso iSensor <= 37 Then
                    Select Case iTen
                        Case 0
                            If NewOrOld(Ds) = True Then
                                OCK.SHI(Ds).HightSet = 10000
                                OCK.SHI(Ds).LowSet = -10000

                            Else
                                OCK.SHI(Ds).HightSet = 1000
                                OCK.SHI(Ds).LowSet = -1000

                            End If
                            OCK.SHI(Ds).DigitSet = 0
                            MakeHani = Format(OCK.SHI(Ds).LowSet, figures) & " " & My.Resources.msg003 & " " & Format(OCK.SHI(Ds).HightSet, figures)
                        Case 1
                            If NewOrOld(Ds) = True Then
                                OCK.SHI(Ds).HightSet = 1000
                                OCK.SHI(Ds).LowSet = -1000

                            Else
                                OCK.SHI(Ds).HightSet = 100
                                OCK.SHI(Ds).LowSet = -100
                            End If
                            OCK.SHI(Ds).DigitSet = 1
                            MakeHani = Format(OCK.SHI(Ds).LowSet, figures) & " " & My.Resources.msg003 & " " & Format(OCK.SHI(Ds).HightSet, figures)
                        Case 2
                            If NewOrOld(Ds) = True Then
                                OCK.SHI(Ds).HightSet = 100
                                OCK.SHI(Ds).LowSet = -100
                            Else
                                OCK.SHI(Ds).HightSet = 10
                                OCK.SHI(Ds).LowSet = -10
                            End If
                            OCK.SHI(Ds).DigitSet = 2
                            MakeHani = Format(OCK.SHI(Ds).LowSet, figures) & " " & My.Resources.msg003 & " " & Format(OCK.SHI(Ds).HightSet, figures)
                        Case Else
                            If NewOrOld(Ds) = True Then
                                OCK.SHI(Ds).HightSet = 10
                                OCK.SHI(Ds).LowSet = -10
                            Else
                                OCK.SHI(Ds).HightSet = 1
                                OCK.SHI(Ds).LowSet = -1
                            End If
                            OCK.SHI(Ds).DigitSet = 3

                            MakeHani = Format(OCK.SHI(Ds).LowSet, figures) & " " & My.Resources.msg003 & " " & Format(OCK.SHI(Ds).HightSet, figures)

                    End Select
                Else
                    If NewOrOld(Ds) = True Then
                        OCK.SHI(Ds).HightSet = 1000
                        OCK.SHI(Ds).LowSet = -1000
                    Else
                        OCK.SHI(Ds).HightSet = 100
                        OCK.SHI(Ds).LowSet = -100
                    End If
                    OCK.SHI(Ds).DigitSet = 1
                    MakeHani = Format(OCK.SHI(Ds).LowSet, "0.0") & " " & My.Resources.msg003 & " " & Format(OCK.SHI(Ds).HightSet, "0.0")
                End If
            Case 11
                MakeHani = KeihouHaniChk(6, iTen, figures, Ds)
            Case 12
                MakeHani = KeihouHaniChk(7, iTen, figures, Ds)
            Case 13
                MakeHani = KeihouHaniChk(8, iTen, figures, Ds)
        End Select
    End Function

    '******************************************************************************
    '機能    : 警報制御の範囲文字列作成
    '
    '引数    :nCom   警報制御設定の項目No
    '         iTen   小数点位置
    '         strTen 小数点書式
    '
    '戻り値  :範囲文字列
    '
    '備考    :なし
    '******************************************************************************
    Private Function KeihouHaniChk(ByVal nCom As Short, ByVal iTen As Short, ByVal strTen As String, ByVal Ds As Integer) As String

        ' The iTen argument is replaced by the unit's own decimal point. For sensor types 30 to 37
        ' the system limits come from items 2 and 3; for other sensors they are the rated limits.
        Dim iSensor As Int16 = OCK.UDS(Ds).sensor
        iTen = OCK.UDS(Ds).Point
        Dim dblLimL, dblLimH, dblLimLsys, dblLimHsys As Single 'レンジ設定値、下限、上限、システム下限、上限
        If 29 < iSensor AndAlso iSensor < 38 Then
            dblLimHsys = MakeText(Ds, 2, DataRD(Ds, 2)) 'システム上限
            dblLimLsys = MakeText(Ds, 3, DataRD(Ds, 3)) 'システム下限
            dblLimH = dblLimHsys - dblLimLsys
        Else
            dblLimHsys = OCK.UDS(Ds).RatedHigh 'システム上限
            dblLimLsys = OCK.UDS(Ds).RatedLow 'システム下限
            dblLimH = dblLimHsys - dblLimLsys
        End If

        Dim iKeihou As Short
        iKeihou = DataRD(Ds, nCom) '警報制御の設定内容
        Dim dblLimHtemp, dblLimHout As Single
        ' Setting 0, and any value outside 1 to 5, leaves both limits at 0, so the text reads "0
        ' msg003 0". Settings 1 to 4 use the system limits, and 5 takes the high limit from item
        ' 13. Math.Round rounds to even by default, so with Point 1 a value of 99.96 becomes
        ' 100.0.
        Select Case iKeihou

            Case 0
                '無し

            Case 1 To 4
                dblLimL = Math.Round(dblLimLsys, iTen)
                dblLimHout = Math.Round(dblLimHsys, iTen)

            Case 5
                dblLimL = Math.Round(dblLimLsys, iTen)
                dblLimHtemp = MakeText(Ds, 13, DataRD(Ds, 13))
                dblLimHout = Math.Round(dblLimHtemp, iTen)

        End Select

        OCK.SHI(Ds).LowSet = dblLimL '下限Set
        OCK.SHI(Ds).HightSet = dblLimHout '上限Set
        KeihouHaniChk = Format(dblLimL, strTen) & " " & My.Resources.msg003 & " " & Format(dblLimHout, strTen)
    End Function


    ''' <summary>
    ''' Turns a raw integer setting into display text. Only display kind 0 applies a decimal point;
    ''' other display kinds return the plain integer. For decimal mode 1, Data 1234 gives "123.4".
    ''' Decimal modes 5 to 7 return Nothing. Mode 4 takes the unit's Point, which must be 0 to 3 to
    ''' index eso.
    ''' </summary>
    Friend Function MakeText(ByVal ds As Int32, ByVal nCom As Short, ByVal Data As Short, Optional ByVal GrpBit As Boolean = False) As String
        'eso()領域数値0:表示なし　1:#.#　2:#.##　3:#.###
        Dim eso() As String = {"0", "0.0", "0.00", "0.000"}
        Dim selmsg() As String = {"selmsg"}
        Dim dispKind As Int16 = RollRight(Com_Sbt(nCom) And &H1F00, 8)
        MakeText = Nothing
        Select Case dispKind
            Case 0
                Select Case Com_Sbt(nCom) And &H7  '下位3ビット
                    Case 0  '整数
                        MakeText = Format(Data, "")
                    Case 1  '小数点1ヶ
                        MakeText = Format(Data / 10, "0.0")
                    Case 2  '小数点2ヶ
                        MakeText = Format(Data / 100, "0.00")
                    Case 3  '小数点3ヶ
                        MakeText = Format(Data / 1000, "0.000")
                    Case 4  '小数点任意
                        'OCK.UDS(ds)の値をみる

                        Dim chksys As Int16 = RollRight(Com_Sbt(nCom) And &HF8, 3)
                        Select Case chksys
                            Case 6 To 9 '設定項目
                                Dim iTen As Int16 = OCK.UDS(ds).Point
                                Dim figures As String = eso(iTen) '小数点位置による書式の指定
                                MakeText = Format(Data / (10 ^ iTen), figures)

                            ' Range kinds 5 and 10 use the unit's decimal point only for sensor
                            ' types 30 to 37. Other sensors always show one decimal, matching the
                            ' fixed ranges in MakeHani.
                            Case 5, 10

                                Dim iTen As Int16 = OCK.UDS(ds).Point
                                Dim figures As String = eso(iTen) '小数点位置による書式の指定
                                Dim iSensor As Int16 = OCK.UDS(ds).sensor
                                If iSensor >= 30 AndAlso iSensor <= 37 Then
                                    MakeText = Format(Data / (10 ^ iTen), figures)

                                Else
                                    MakeText = Format(Data / 10, "0.0")
                                End If

                            Case Else

                                Dim iTen As Int16 = OCK.UDS(ds).Point
                                Dim figures As String = eso(iTen) '小数点位置による書式の指定
                                MakeText = Format(Data / (10 ^ iTen), figures)

                        End Select
                    Case Else

                End Select

            Case Else

                MakeText = Data.ToString

        End Select
    End Function


    ''' <summary>
    ''' Shifts right by n bits by deleting the last n binary digits. For &amp;H28, "101000" shifted
    ''' by 3 becomes "101", which is 5. When n is at least the digit count, the result stays 0.
    ''' Callers mask their inputs first, which keeps the values small and non-negative.
    ''' </summary>
    Public Function RollRight(ByVal Value As Long, ByVal n As Byte) As Long
        Dim result As Long
        Dim s As String = DecToBin(Value)

        If n < Len(s) Then
            s = Left$(s, Len(s) - n)
            result = BinToDec(s)
        Else
            RollRight = 0
        End If

        RollRight = result

    End Function

    ''' <summary>
    ''' Sets the bits into a 32-character buffer and clears each one from Value until nothing is
    ''' left. It then returns the digits from the highest set bit down, so 5 gives "101". For 0 the
    ''' loop runs once and returns "0".
    ''' </summary>
    Public Function DecToBin(ByVal Value As Long) As String
        Dim i As Integer
        Dim Data As String = New String("0"c, 32)

        Do
            If (Value And CLng(2 ^ i)) Then
                Mid(Data, (32 - i), 1) = "1"
                Value = (Value Xor CLng(2 ^ i))
            End If
            i += 1
        Loop Until (Value = 0&)
        DecToBin = Mid$(Data, (33 - i))
    End Function
    ''' <summary>
    ''' Reads the digits from the right, doubling the weight for each digit, so "101" gives 1 + 4 =
    ''' 5. Any character other than "0" or "1" raises error 5.
    ''' </summary>
    Public Function BinToDec(ByVal Value As String) As Long
        Dim i As Integer
        Dim n As Long
        Dim n2 As Integer
        For i = Len(Value) To 1 Step -1
            Select Case Asc(Mid$(Value, i, 1))
                Case 48 : n2 += 1                           '0
                Case 49 : n = n + (2 ^ n2) : n2 += 1        '1
                Case Else : Err.Raise(5)
            End Select
        Next
        BinToDec = n
    End Function

    '******************************************************************************
    '機能    : 単位を作成する関数
    '     
    '備考    : 無 
    '******************************************************************************

    Public Function MakeTani(ByVal iCom As Short, ByVal Ds As Int32) As String
        ' The low three bits of Com_Tbt select the unit kind, and bits 3 to 6 give a sub-code. For
        ' example, &H0B gives kind 3 and sub-code 1, which returns SubTani2. Kind 1 follows the
        ' unit's sensor type the same way MakeUnit does. Any other kind, sub-code or sensor type
        ' returns Nothing.
        Dim iTaniSub As Short

        MakeTani = Nothing
        iTaniSub = RollRight(Com_Tbt(iCom) And &H78, 3)
        Select Case Com_Tbt(iCom) And &H7
            Case 0
                '単位なし
                MakeTani = Nothing
            Case 1
                Dim sensortype As Int16 = OCK.UDS(Ds).sensor

                Select Case sensortype
                    Case 0 To 14

                        MakeTani = My.Resources.SubTani0

                    Case 15 To 29

                        MakeTani = My.Resources.SubTani1
                    Case 30 To 37

                        MakeTani = SetUnit(Ds)

                End Select
            Case 3  '単位 
                Select Case iTaniSub
                    Case 1
                        MakeTani = My.Resources.SubTani2
                    Case 2

                        MakeTani = My.Resources.SubTani3
                End Select
        End Select
    End Function

    '******************************************************************************
    '機能    : 単位を作成する関数
    '     
    '備考    : 無 
    '******************************************************************************
    Public Function MakeUnit(ByVal Ds As Int32) As String
        ' Sensor types 0 to 14 and 15 to 29 map to fixed unit texts, and 30 to 37 ask SetUnit for
        ' the unit's own unit. Any other type returns Nothing.
        MakeUnit = Nothing
        Dim sensortype As Int16 = OCK.UDS(Ds).sensor

        Select Case sensortype
            Case 0 To 14

                MakeUnit = My.Resources.SubTani0

            Case 15 To 29

                MakeUnit = My.Resources.SubTani1
            Case 30 To 37

                MakeUnit = SetUnit(Ds)

        End Select
    End Function

    Public Sub KatameChk()
        Dim ii As Int32
        '適用項目の表示

        For ii = 0 To ConnectNo - 1
            ' OPUSE is rebuilt from OPUSENew bit by bit. New types keep bits 1 to 512 and old
            ' types keep bits 1 to 16, which equals OPUSENew masked with &H3FF or &H1F. An
            ' OPUSENew of 63 therefore gives 63 for a new unit and 31 for an old one.
            OPUSE(ii) = 0
            If NewOrOld(ii) = True Then '新品番の場合
                OPUSE(ii) = IIf(OPUSENew(ii) And 1, OPUSE(ii) Or 1, OPUSE(ii) And Not 1)
                OPUSE(ii) = IIf(OPUSENew(ii) And 2, OPUSE(ii) Or 2, OPUSE(ii) And Not 2)
                OPUSE(ii) = IIf(OPUSENew(ii) And 4, OPUSE(ii) Or 4, OPUSE(ii) And Not 4)
                OPUSE(ii) = IIf(OPUSENew(ii) And 8, OPUSE(ii) Or 8, OPUSE(ii) And Not 8)
                OPUSE(ii) = IIf(OPUSENew(ii) And 16, OPUSE(ii) Or 16, OPUSE(ii) And Not 16)
                OPUSE(ii) = IIf(OPUSENew(ii) And 32, OPUSE(ii) Or 32, OPUSE(ii) And Not 32)
                OPUSE(ii) = IIf(OPUSENew(ii) And 64, OPUSE(ii) Or 64, OPUSE(ii) And Not 64)
                OPUSE(ii) = IIf(OPUSENew(ii) And 128, OPUSE(ii) Or 128, OPUSE(ii) And Not 128)
                OPUSE(ii) = IIf(OPUSENew(ii) And 256, OPUSE(ii) Or 256, OPUSE(ii) And Not 256)
                OPUSE(ii) = IIf(OPUSENew(ii) And 512, OPUSE(ii) Or 512, OPUSE(ii) And Not 512)
            Else '他の品番
                OPUSE(ii) = IIf(OPUSENew(ii) And 1, OPUSE(ii) Or 1, OPUSE(ii) And Not 1)
                OPUSE(ii) = IIf(OPUSENew(ii) And 2, OPUSE(ii) Or 2, OPUSE(ii) And Not 2)
                OPUSE(ii) = IIf(OPUSENew(ii) And 4, OPUSE(ii) Or 4, OPUSE(ii) And Not 4)
                OPUSE(ii) = IIf(OPUSENew(ii) And 8, OPUSE(ii) Or 8, OPUSE(ii) And Not 8)
                OPUSE(ii) = IIf(OPUSENew(ii) And 16, OPUSE(ii) Or 16, OPUSE(ii) And Not 16)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Derives each unit's sensor parameters from items 1 and 4 in DataRD. It writes into OCK.UDS,
    ''' so the ReDim in ConnectDaisu_Read or Main must have run first.
    ''' </summary>
    Public Sub ParaChk()
        Dim ii As Int32

        For ii = 0 To ConnectNo - 1

            Dim isensor As Int16

            isensor = DataRD(ii, 1) 'ユニットタイプ読込
            OCK.UDS(ii).sensor = isensor
            ' Sensor types 30 to 37 take their decimal point from item 4. The listed types always
            ' use one decimal, and all others use none.
            Select Case isensor
                Case 30, 31, 32, 33, 34, 35, 36, 37
                    OCK.UDS(ii).Point = DataRD(ii, 4)

                Case 1, 7, 11, 12, 16, 22, 26, 27
                    OCK.UDS(ii).Point = 1

                Case Else
                    OCK.UDS(ii).Point = 0
            End Select

            'Bug 電流値、電圧値限数に合わせて設定(2012/08/21)
            If NewOrOld(ii) = True Then '新品番の場合
                ' Each sensor type has four table entries starting at isensor × 4: rated low,
                ' rated high, display low and display high, each divided by 10^Point. Sensor 7
                ' with Point 1 uses entries 28 to 31, so a raw 1000 becomes 100.0. InputSpan is
                ' rated high minus rated low.
                OCK.UDS(ii).RatedLow = InpSensnew(isensor * 4) / 10 ^ OCK.UDS(ii).Point
                OCK.UDS(ii).RatedHigh = InpSensnew(isensor * 4 + 1) / 10 ^ OCK.UDS(ii).Point
                OCK.UDS(ii).DispLow = InpSensnew(isensor * 4 + 2) / 10 ^ OCK.UDS(ii).Point
                OCK.UDS(ii).DispHigh = InpSensnew(isensor * 4 + 3) / 10 ^ OCK.UDS(ii).Point
                OCK.UDS(ii).InputSpan = OCK.UDS(ii).RatedHigh - OCK.UDS(ii).RatedLow

            ElseIf NewOrOld(ii) = False AndAlso RD_PRS_number(ii) = PRS_numberNew Then '22T2
                OCK.UDS(ii).RatedLow = InpSensnew(isensor * 4) / 10 ^ OCK.UDS(ii).Point
                OCK.UDS(ii).RatedHigh = InpSensnew(isensor * 4 + 1) / 10 ^ OCK.UDS(ii).Point
                OCK.UDS(ii).DispLow = InpSensnew(isensor * 4 + 2) / 10 ^ OCK.UDS(ii).Point
                OCK.UDS(ii).DispHigh = InpSensnew(isensor * 4 + 3) / 10 ^ OCK.UDS(ii).Point
                OCK.UDS(ii).InputSpan = OCK.UDS(ii).RatedHigh - OCK.UDS(ii).RatedLow

            ElseIf NewOrOld(ii) = False AndAlso RD_PRS_number(ii) = PRS_numberNew_Tokuchu Then '22T3


                OCK.UDS(ii).RatedLow = InpSensnew(isensor * 4) / 10 ^ OCK.UDS(ii).Point
                OCK.UDS(ii).RatedHigh = InpSensnew(isensor * 4 + 1) / 10 ^ OCK.UDS(ii).Point
                OCK.UDS(ii).DispLow = InpSensnew(isensor * 4 + 2) / 10 ^ OCK.UDS(ii).Point
                OCK.UDS(ii).DispHigh = InpSensnew(isensor * 4 + 3) / 10 ^ OCK.UDS(ii).Point
                OCK.UDS(ii).InputSpan = OCK.UDS(ii).RatedHigh - OCK.UDS(ii).RatedLow

            Else

                OCK.UDS(ii).RatedLow = InpSens(isensor * 4) / 10 ^ OCK.UDS(ii).Point
                OCK.UDS(ii).RatedHigh = InpSens(isensor * 4 + 1) / 10 ^ OCK.UDS(ii).Point
                OCK.UDS(ii).DispLow = InpSens(isensor * 4 + 2) / 10 ^ OCK.UDS(ii).Point
                OCK.UDS(ii).DispHigh = InpSens(isensor * 4 + 3) / 10 ^ OCK.UDS(ii).Point
                OCK.UDS(ii).InputSpan = OCK.UDS(ii).RatedHigh - OCK.UDS(ii).RatedLow


            End If
        Next
    End Sub

    '******************************************************************************
    '機能    : ﾌｧｲﾙｻｲｽﾞが指定値を超えるかを判定する
    '     
    '備考    : 無 
    '******************************************************************************
    Public Function fileSizeCheck(ByVal N As Long) As Integer

        ' &H12C is 300, so 300 returns 0 and 301 returns 1.
        If N > &H12C Then
            fileSizeCheck = 1
        Else
            fileSizeCheck = 0
        End If

    End Function

    '******************************************************************************
    '機能    : パスワードの保存形式 (塩付き PBKDF2-SHA256 "塩:ハッシュ"、空はパスワード無し)
    '******************************************************************************
    Public Function PassHash(ByVal pass As String, Optional ByVal salt As Byte() = Nothing) As String
        ' An empty password is stored as an empty string and no hash is made. PassMatch then
        ' matches it only against an empty input.
        If pass = "" Then Return ""
        ' Without a given salt, 16 random bytes are drawn, so hashing the same password twice
        ' gives different stored strings. PassMatch passes the stored salt back in to reproduce
        ' the hash.
        If salt Is Nothing Then
            ReDim salt(15)
            Security.Cryptography.RandomNumberGenerator.Create().GetBytes(salt)
        End If
        ' PBKDF2 with SHA-256 and 10,000 iterations gives a 32-byte key. The result is the Base64
        ' salt (24 characters for 16 bytes), a colon, then the Base64 key (44 characters).
        Using kdf As New Security.Cryptography.Rfc2898DeriveBytes(pass, salt, 10000, Security.Cryptography.HashAlgorithmName.SHA256)
            Return Convert.ToBase64String(salt) & ":" & Convert.ToBase64String(kdf.GetBytes(32))
        End Using
    End Function

    '******************************************************************************
    '機能    : 入力パスワードと保存値の照合 (以前の平文の保存値もそのまま照合する)
    '******************************************************************************
    Public Function PassMatch(ByVal stored As String, ByVal pass As String) As Boolean
        Dim parts As String() = stored.Split(":"c)
        ' Any value that is not exactly two parts with a 44-character second part is compared as
        ' plain text, which also covers an empty stored value. A malformed Base64 salt in the
        ' first part makes FromBase64String throw.
        If parts.Length <> 2 OrElse parts(1).Length <> 44 Then Return pass = stored
        Return PassHash(pass, Convert.FromBase64String(parts(0))) = stored
    End Function

End Module
