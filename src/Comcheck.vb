' Loads serial-port settings from the registry into PortPr, applies them to JIRPort, and runs key
' read and write exchanges with data sets over that port. The usual call order is getcomproperty,
' then LoadComSet, then Protocol_Update1, which fills the OCK.Sdt command fields that later sends
' reuse. SetComChk, OneKmkSet and AllData_RD all send through SendDT, which opens the port itself
' when ComStat bit B0 is clear. Each reply is classified by ComErrMk, and results are kept in the
' shared DataRD and DataKB arrays and in the ComStat, RunStat and MonStat bit flags. AllData_RD
' reports progress by raising AllRdPrg, which AllRDPrg_Show handles by moving SubReadDisp.WaitBar.
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Threading
Imports System.IO.Ports

Public Class Comcheck
    '*
    ' 機能：
    '       Com関連共通クラス
    '*

#Region " Com check Class "

    ''' <summary>
    ''' Only the listed port names and speeds are accepted, and any other stored text falls back to
    ''' the default. For example, a stored "COM9" becomes COM1 and a stored "38400" becomes 9600.
    ''' Protocol and SendAdr are reset to 0 on every load.
    ''' </summary>
    Public Sub getcomproperty()

        '通信関連の設定をレジストリより入力する
        PortPr.Protocol = 0
        PortPr.SendAdr = "0"
        Select Case GetSetting("TALVILIO LORBEVIO", REGNAME2, "Port", "COM1")
            Case "COM1"
                PortPr.Port = "COM1"
            Case "COM2"
                PortPr.Port = "COM2"
            Case "COM3"
                PortPr.Port = "COM3"
            Case "COM4"
                PortPr.Port = "COM4"
            Case "COM5"
                PortPr.Port = "COM5"
            Case "COM6"
                PortPr.Port = "COM6"
            Case "COM7"
                PortPr.Port = "COM7"
            Case "COM8"
                PortPr.Port = "COM8"
            Case Else
                PortPr.Port = "COM1"
        End Select
        Select Case GetSetting("TALVILIO LORBEVIO", REGNAME2, "Speed", "9600")
            Case "2400"
                PortPr.Speed = "2400"
            Case "4800"
                PortPr.Speed = "4800"
            Case "9600"
                PortPr.Speed = "9600"
            Case "19200"
                PortPr.Speed = "19200"
            Case Else
                PortPr.Speed = "9600"
        End Select
        ' The flag is True only when the stored text is exactly "Yes". A missing value reads as
        ' "No".
        ValueReadFlg = (GetSetting("TALVILIO LORBEVIO", REGNAME2, "ValueRead", "No") = "Yes")

    End Sub

    ''' <summary>
    ''' Writes back the same three values that getcomproperty reads, with the flag stored as "Yes"
    ''' or "No" so that it round-trips.
    ''' </summary>
    Public Sub savecomset()

        SaveSetting("TALVILIO LORBEVIO", REGNAME2, "Port", PortPr.Port)
        SaveSetting("TALVILIO LORBEVIO", REGNAME2, "Speed", PortPr.Speed)
        If ValueReadFlg = True Then
            SaveSetting("TALVILIO LORBEVIO", REGNAME2, "ValueRead", "Yes")
        Else
            SaveSetting("TALVILIO LORBEVIO", REGNAME2, "ValueRead", "No")
        End If
    End Sub

    ''' <summary>通信設定</summary>
    Public Sub LoadComSet()

        ' The port is closed before its settings change. Framing is fixed at 7 data bits, even
        ' parity and one stop bit, whatever speed was chosen.
        Try
            JIRPort.PortClose()
            JIRPort.Port = PortPr.Port     'Portの初期化
            JIRPort.BaudRate = PortPr.Speed
            JIRPort.Parity = IO.Ports.Parity.Even
            JIRPort.DataBit = "7"
            JIRPort.StopBit = IO.Ports.StopBits.One       'ストップビットは1
            JIRPort.Sendwait = 0
            JIRPort.TimeOut = 300
            JIRPort.ComMsgCheck = True
        Catch Exp As Exception
            ' Only error number 8021 triggers a single open and close of the port. Any other
            ' exception is swallowed with the settings left partly applied.
            If Err.Number = 8021 Then
                JIRPort.PortOpen()        '通信ポートをオープン
                JIRPort.PortClose()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' The read and write command characters, the address and the sub-address are set only for
    ''' protocol 0. The item count, byte count and retry count are set for every protocol.
    ''' </summary>
    Public Sub Protocol_Update1()

        If PortPr.Protocol = 0 Then 'K3 
            OCK.Sdt.strCommand.Read = " "             'Key R Cmd
            OCK.Sdt.strCommand.Write = "P"             'Key W Cmd
        End If

        OCK.Sdt.strDatanum = "0001"                'たたき数
        OCK.Sdt.strBytenum = "02"

        If PortPr.Protocol = 0 Then 'K3 
            ' The address character is 32 plus the numeric value of SendAdr. For example, "0"
            ' gives Chr(32), a space, and "5" gives Chr(37).
            OCK.Sdt.strAdr = Chr(32 + PortPr.SendAdr) 'JDアドレス
            OCK.Sdt.strSub = " "                         'サブアドレス
        End If

        OCK.Sdt.Retry = 3                          'リトライ回数

    End Sub

    ' 通信ハンドルのチェック（既にオープンしているか）
    ' return  true  : 既にオープンしている
    '             false : 閉じている
    Friend Function ComHandleChk() As Boolean

        ' Returns True when the configured port name appears in the system's current port list.
        ' The name match is an exact string comparison.
        Dim mStr As String
        Dim portNames() As String

        mStr = PortPr.Port

        portNames = System.IO.Ports.SerialPort.GetPortNames()
        ' Bit B13 is set whenever any port exists, even if the configured port is not among
        ' them. It is cleared only when the system reports no ports.
        If portNames.Length > 0 Then
            ComStat = ComStat Or B13                                      ' 通信中のセット
            For Each portName As String In portNames
                If portName = mStr Then
                    Return True
                End If
            Next portName
        Else
            ComStat = ComStat And Not B13                                    ' 通信中のクリア
        End If
        Return False

    End Function

    ' 通信ポートを開く
    ' 機能説明 : 通信ポートを開いて結果を返す
    Friend Function SetComChk() As Boolean

        ' Probes the device with one read of item "0000". The port is opened first, so SendDT sees
        ' B0 set and does not reopen it. The port is closed and B0 is cleared before the reply is
        ' judged, and True is returned only when ComErrMk reports _OK.
        Dim nReturn As Boolean

        nReturn = False

        ' Closing first lets PortOpen start from a closed handle even if an earlier exchange left
        ' the port open.
        JIRPort.PortClose()
        If (JIRPort.PortOpen = True) Then
            Try
                ComStat = ComStat Or B0
                ' SendData
                OCK.Sdt.strRecv = SendDT(OCK.Sdt.strAdr, OCK.Sdt.strSub, OCK.Sdt.strCommand.Read, "0000", "", CShort(OCK.Sdt.Retry), OCK.Sdt.strDatanum, OCK.Sdt.strBytenum)
            Catch Exp As Exception
                CommErrorShow()
            End Try
            JIRPort.PortClose()
            ComStat = ComStat And Not B0
            OCK.Sdt.GetOK = ComErrMk(OCK.Sdt.strRecv)
            If OCK.Sdt.GetOK = Ecst._OK Then Return True
        Else
            ComStat = ComStat And Not B0             ' 通信中のクリア
        End If
        Return nReturn

    End Function

    ' 通信ポートを開く空いてる場合は開かない
    ' 機能説明 : 通信ポートを開いて結果を返す
    Friend Function SetComChk1() As Boolean

        ' Runs the same probe as SetComChk but leaves the port open and B0 set after a reply.
        ' Later SendDT calls can then reuse the connection without reopening it.
        Dim nReturn As Boolean

        nReturn = False


        JIRPort.PortClose()
        If (JIRPort.PortOpen = True) Then
            Try
                ComStat = ComStat Or B0
                ' SendData
                OCK.Sdt.strRecv = SendDT(OCK.Sdt.strAdr, OCK.Sdt.strSub, OCK.Sdt.strCommand.Read, "0000", "", CShort(OCK.Sdt.Retry), OCK.Sdt.strDatanum, OCK.Sdt.strBytenum)
            Catch Exp As Exception
                CommErrorShow()
            End Try
            OCK.Sdt.GetOK = ComErrMk(OCK.Sdt.strRecv)
            If OCK.Sdt.GetOK = Ecst._OK Then Return True
        Else
            ComStat = ComStat And Not B0             ' 通信中のクリア
        End If
        Return nReturn

    End Function
    '
    ''' <summary> データ送信サブルーチン　</summary>
    ''' <remarks> OpenCom 呼び出し後　確実に呼ぶこと </remarks>
    Public Function SendDT(ByVal sAdr As String, ByVal sSub As String, ByVal sCmd As String, ByVal sKmk As String, Optional ByVal sData As String = "", Optional ByVal Rtry As Short = 1, Optional ByVal Dtnum As String = "", Optional ByVal Bnum As String = "") As String

        ' The empty string returned when the port cannot be opened or RWcomm throws is the value
        ' ComErrMk treats as _NonRespon.
        SendDT = ""

        '通信中でない時
        If (ComStat And B0) = 0 Then

            '通信ポートが開かない時は、リターンする
            JIRPort.PortClose()
            ' This runs only when B0 is clear. A successful open sets B0, so later calls in the
            ' same exchange skip reopening.
            If (JIRPort.PortOpen = True) Then
                ComStat = ComStat Or B0
            Else
                ComStat = ComStat And Not B0
                SendDT = ""
                Exit Function
            End If
        End If

        ' Both buffers are cleared so that bytes left over from an earlier exchange are not parsed
        ' as this reply.
        JIRPort.RecvBufClear()
        JIRPort.SendBufClear()
        ' Parameters pass straight through to RWcomm, including the retry count Rtry, which
        ' defaults to 1 here.
        JIRPort.EventsCheck = False
        '通信する
        Try
            SendDT = JIRPort.RWcomm(sAdr, sSub, sCmd, sKmk, sData, Rtry, Dtnum, Bnum)
        Catch Exp As Exception
            CommErrorShow()
            SendDT = ""
        End Try

    End Function

    ' 通信エラーを表示する
    Public Function CommErrorShow() As Boolean

        ' Acts only when Err.Number is 8018, 8021 or 5, and returns True in that case. Inside the
        ' callers' Catch blocks, Err reflects the exception just caught.
        Dim nReturn As Boolean

        nReturn = False
        If (Err.Number = 8018) OrElse (Err.Number = 8021) OrElse (Err.Number = 5) Then '通信エラー番号
            Call Beep()
            ' The message box is shown only while B0 is still set. B0 is cleared at once, so a
            ' chain of failing calls shows one box rather than one per call.
            If (ComStat And B0) <> 0 Then
                ComStat = ComStat And Not B0
                MsgBox(My.Resources.msgbox001 & vbCrLf & My.Resources.msgbox002, MsgBoxStyle.Critical, My.Resources.msg000)
            End If
            nReturn = True
            ' B13, which ComHandleChk sets whenever ports exist, is cleared on every matched
            ' error.
            ComStat = ComStat And Not B13        '通信中でない
        End If
        Return nReturn

    End Function

    ' 機能説明 : 返信データを解析し、エラーコードを返す
    ' 通信エラーチェック
    Friend Function ComErrMk(ByVal RecDT As String) As Integer

        ' Only protocol 0 is decoded, and any other SelectProtocol value returns 0. The first
        ' character of the reply selects the result.
        Dim nReturn As Integer
        Dim firstChar As String
        Dim nErrType As Short


        nReturn = 0
        Select Case JIRPort.SelectProtocol
            Case 0 'K3
                'データがない時
                firstChar = Left(RecDT, 1)
                Select Case firstChar
                    ' An empty reply, such as the one SendDT returns on failure, is treated the
                    ' same as an ESC reply: no response.
                    Case Is = ""
                        Return Ecst._NonRespon
                    Case Is = Chr(ESC)
                        Return Ecst._NonRespon

                    Case Is = Chr(ACK)
                        Return Ecst._OK

                    Case Is = Chr(NAK)
                        ' After a NAK, the character at index 2 is an error digit from 1 to 5,
                        ' which Choose maps in order to _NonCmd through _KeyStat. For example, "3"
                        ' gives _OutRange. A digit outside 1 to 5 makes Choose return Nothing,
                        ' which CInt turns into 0.
                        nErrType = CShort(RecDT.Substring(2, 1))
                        Return CInt(Choose(nErrType, Ecst._NonCmd, Ecst._NonItem, Ecst._OutRange, Ecst._ATStat, Ecst._KeyStat))
                    Case Else
                        Return Ecst._NG
                End Select

        End Select

        Return nReturn

    End Function

    ' 一個のキー設定
    '    機能説明：一つのキーをデータセットする
    ' 戻り値：true = 完了、false = 完了していない
    ' 引数(int ds)       'データセットのアドレス
    ' 引数(int sttKmk)   ' 一次項目コード
    ' 引数(ByVal sKmk)  'キー指定データ
    ' 引数(ByVal sData) 'キー設定データ
    ' 引数(ByVal RDChk As Boolean = True)    ' True は読込み確認
    ' 引数(Optional ByVal Blstat As Boolean = False)
    ' 引数(Optional ByVal Blknum As Integer = 255)
    ' 引数(Optional ByVal PT As Integer = 0)       '  プロトコル指定 初期値0
    ' 引数(Optional ByVal ST As Integer = 0)       '  シリアルタイプ指定　初期値 0
    Friend Function OneKmkSet(ByVal ds As Integer, ByVal sttKmk As Integer, ByVal sKmk As String, ByVal sData As String, Optional ByVal RDChk As Boolean = True, Optional ByVal Blstat As Boolean = False, Optional ByVal Blknum As Integer = 255, Optional ByVal PT As Integer = 0, Optional ByVal ST As Integer = 0) As Boolean


        ' Writes one item to data set ds and then, when RDChk is True, reads it back into DataRD.
        ' True means the write was accepted; a failed read-back is reported only through ComStat
        ' bit B6.
        OneKmkSet = False  ' メソッドのデフォルト値をreturn

        ' The item code is kept in OCK.Sdt.strKoumoku so that the read-back below sends the same
        ' item.
        OCK.Sdt.strAdr = Chr(32 + ds)   'JDアドレス
        OCK.Sdt.strKoumoku = sKmk

        ' キー別の書き込み
        Try

            OCK.strRecv = Comchk.SendDT(OCK.Sdt.strAdr, OCK.Sdt.strSub, OCK.Sdt.strCommand.Write, OCK.Sdt.strKoumoku, sData, 2, OCK.Sdt.strDatanum, OCK.Sdt.strBytenum)

        Catch Exp As Exception
            CommErrorShow()

        Finally

        End Try

        OCK.GetOK = ComErrMk(OCK.strRecv)

        ' _NonRespon is also flagged here, but it still reaches the final Else branch below, which
        ' returns False.
        If (OCK.GetOK = Ecst._NonRespon) Then writting_comerror = True

        If (OCK.GetOK = Ecst._OK) Then
            writting_comerror = False
            ComStat = ComStat And Not B6

            If (RDChk = True) Then
                Try
                    ' OK時データリード
                    OCK.strRecv = Comchk.SendDT(OCK.Sdt.strAdr, OCK.Sdt.strSub, OCK.Sdt.strCommand.Read, OCK.Sdt.strKoumoku, "", 2, OCK.Sdt.strDatanum, "")


                Catch Exp As Exception
                    CommErrorShow()

                End Try
                OCK.GetOK = ComErrMk(OCK.strRecv)

                If (OCK.GetOK = Ecst._OK) Then
                    ' The reply data is parsed as hexadecimal. For example, "1A" becomes 26. The
                    ' column index comes from OCK.Sdt.shtKmk, not from sKmk or sttKmk.
                    DataRD(ds, CInt(OCK.Sdt.shtKmk)) = Val("&H" + JIRPort.GetNData(Nothing, 1))
                Else
                    ComStat = ComStat Or B6
                End If
            End If
            OneKmkSet = True
            keyoperatingflg = False

        ElseIf (OCK.GetOK = Ecst._KeyStat) Then
            ' keyoperatingflg is True only after a _KeyStat refusal, and every other outcome
            ' clears it.
            writting_comerror = True
            keyoperatingflg = True
            OneKmkSet = False
        ElseIf (OCK.GetOK >= 1) Then
            writting_comerror = True
            ComStat = ComStat Or &H240
            OneKmkSet = False
            keyoperatingflg = False
        Else
            writting_comerror = True
            OneKmkSet = False
            keyoperatingflg = False
        End If

    End Function

    ' 読み込み中のキー有効状態
    ' 機能説明 : kmkc = "ALL"
    Public Function UseKmkChk(ByVal nCom As Short, Optional ByVal sCom As Short = 0, Optional ByVal Kmkc As KmkR = Comcheck.KmkR._AllRD, Optional ByVal WRChk As Boolean = False) As Boolean

        ' Decides whether item number nCom is read in mode Kmkc. In the Input, scale and alarm
        ' modes, the item equal to sCom is accepted along with that mode's fixed list. For
        ' example, _InputRD with nCom 10 gives True, while nCom 5 with sCom 1 gives False.
        Dim knbr As Short       ' ncomの値

        UseKmkChk = True

        Select Case Kmkc
            ' In this mode every item number is rejected, so the function returns False.
            Case Comcheck.KmkR._OnlineRD
                UseKmkChk = True
                knbr = nCom
                Select Case knbr
                    Case Else
                        UseKmkChk = False
                End Select

            Case Comcheck.KmkR._InputRD
                knbr = nCom
                Select Case knbr
                    Case sCom, 2, 3, 9 To 13, 34 To 37
                    Case Else
                        UseKmkChk = False
                End Select

            Case Comcheck.KmkR._UpSclRD
                knbr = nCom
                Select Case knbr
                    Case sCom, 46
                    Case Else
                        UseKmkChk = False
                End Select

            Case Comcheck.KmkR._DnSclRD
                knbr = nCom
                Select Case knbr
                    Case sCom, 46
                    Case Else
                        UseKmkChk = False
                End Select

            Case Comcheck.KmkR._Alm1RD
                knbr = nCom
                Select Case knbr
                    Case sCom, 9, 7, 11
                    Case Else
                        UseKmkChk = False
                End Select
            Case Comcheck.KmkR._Alm2RD
                knbr = nCom
                Select Case knbr
                    Case sCom, 10, 7, 11
                    Case Else
                        UseKmkChk = False
                End Select

            Case Comcheck.KmkR._Alm3RD
                knbr = nCom
                Select Case knbr
                    Case sCom, 11
                    Case Else
                        UseKmkChk = False
                End Select

            Case Comcheck.KmkR._Alm4RD
                knbr = nCom
                Select Case knbr
                    Case sCom, 12
                    Case Else
                        UseKmkChk = False
                End Select

            ' The logic is inverted here: every item is read except 0, 41, 45, 48 and 49.
            Case Comcheck.KmkR._AllRD
                UseKmkChk = False
                knbr = nCom
                Select Case knbr
                    Case 0, 41, 45, 48, 49
                    Case Else
                        UseKmkChk = True
                End Select

            ' Only the item equal to sCom passes, except that item 46 also passes when WRChk is
            ' False.
            Case Comcheck.KmkR._OneKmk
                knbr = sCom
                If nCom <> sCom Then UseKmkChk = False
                If (WRChk = False) Then
                    If nCom = 46 Then UseKmkChk = True
                End If
        End Select


    End Function

    'データセットの全キーを読込む
    '機能説明：データセットごとに全キーの状態とデータをRAMに読込む
    '読込むキーに対して以下の状態を０にする。
    '１．キーリードエラー
    '２．キー更新
    '引数(dsnum As Integer)  '読込むデータセットのアドレス
    Friend Sub AllData_RD(ByVal dsnum As Integer, Optional ByVal sKmk As Short = 0)

        ' Reads the items of data set dsnum one by one, choosing which items from sKmk through
        ' UseKmkChk. pos counts the items actually requested and drives the progress bar.
        Dim KmkRd As KmkR
        Dim kix As Short
        Dim pos As Short = 0

        Try

            Select Case sKmk
                Case 1
                    ' 入力値、レンジリード
                    System.Threading.Thread.Sleep(400)
                    KmkRd = KmkR._InputRD
                Case 2
                    ' 上限スケールリード
                    KmkRd = KmkR._UpSclRD
                Case 3
                    ' 下限スケールリード
                    KmkRd = KmkR._DnSclRD
                Case 5
                    ' アラーム１,設定値リード
                    KmkRd = KmkR._Alm1RD
                Case 6
                    '　アラーム2,設定値リード
                    KmkRd = KmkR._Alm2RD
                Case 7
                    '　アラーム3,設定値リード
                    KmkRd = KmkR._Alm3RD
                Case 8
                    '　アラーム4,設定値リード
                    KmkRd = KmkR._Alm4RD
                Case 49
                    KmkRd = KmkR._AllRD        ' ALL_RD
                Case Else
                    KmkRd = KmkR._OneKmk
            End Select


            For kix = 1 To AdrNo_all

                Application.DoEvents()

                ' With MonStat bit B6 set, RunStat bit B7 aborts and is left set.
                ' Otherwise RunStat bit B8 aborts and is cleared here.
                If (MonStat And B6) <> 0 Then
                    If (RunStat And B7) <> 0 Then GoTo AllData_RD_END ' 実行中で中断
                Else
                    If (RunStat And B8) <> 0 Then
                        RunStat = RunStat And Not B8
                        GoTo AllData_RD_END ' 実行中で中断
                    End If
                End If

                ' エラーでの中断
                If (ComStat And B0) = 0 Then
                    GoTo AllData_RD_END ' 通信中でない
                End If

                ' アプリケーションdatasetの分ける
                If NewOrOld(dsnum) = True Then ' New Applicationの場合
                Else                          ' Old Applicationの場合
                    ' For old-application data sets, these item numbers are skipped before any
                    ' check or send.
                    Select Case kix    ' データセットアクセスキー
                        Case 8, 12, 13, 17, 21, 25, 26, 27, 28, 29, 31, 36 To 39, 43, 44, 47
                            GoTo NextAllRDKix
                    End Select

                End If

                ' プログレスバーデータ
NextKmkChk:
                ' Rejected items are skipped by moving kix forward inside the loop. Reaching
                ' AdrNo_all ends the sweep, so that last item number is never sent.
                If UseKmkChk(kix, sKmk, KmkRd, False) = False Then
                    kix = CShort(kix + 1)
                    If kix = AdrNo_all Then GoTo AllData_RD_END
                    GoTo NextKmkChk
                End If

                pos = CShort(pos + 1)

                If kix = AdrNo_all Then GoTo AllData_RD_END

                ' 項目設定
                If NewOrOld(dsnum) = True Then ' New Applicationの場合
                    OCK.Sdt.strKoumoku = Com_Kmknew(kix) ' データ送信の項目設定        
                Else
                    OCK.Sdt.strKoumoku = Com_Kmkold(kix)
                End If

                ' The address character uses the same Chr(32 + n) rule as Protocol_Update1.
                OCK.Sdt.strAdr = Chr(32 + dsnum)  'JDアドレス

                Try
                    OCK.strRecv = Comchk.SendDT(OCK.Sdt.strAdr, OCK.Sdt.strSub, OCK.Sdt.strCommand.Read, OCK.Sdt.strKoumoku, "", 2, OCK.Sdt.strDatanum, "")

                Catch Exp As Exception
                    ' An exception during a send ends the sweep after flagging B8 and
                    ' reading_comerror. The Finally block still runs.
                    CommErrorShow()
                    ComStat = ComStat Or B8
                    reading_comerror = True
                    Exit Sub
                End Try

                OCK.GetOK = ComErrMk(OCK.strRecv)

                ' The first non-response ends the whole sweep and clears MonStat bit B4. Items
                ' already read keep their values.
                If (OCK.GetOK = Ecst._NonRespon) Then
                    reading_comerror = True
                    ComStat = ComStat Or B8
                    MonStat = MonStat And Not B4
                    RunStat = RunStat And Not B8

                    Exit Sub        ' データなし

                ElseIf (OCK.GetOK = Ecst._OK) Then  '送受信OK
                    reading_comerror = False
                    ' The reply is parsed as hexadecimal. DataKB False marks the item as read
                    ' successfully, and True below marks it as failed.
                    DataRD(dsnum, kix) = Val("&H" + JIRPort.GetNData(Nothing, 1))  'データセット
                    DataKB(dsnum, kix) = False
                    ' アラームステータス取り込み
                    Select Case kix
                        ' Items 46, 47 and 49 are also copied into STATUS1, STATUS2 and SETTYPE
                        ' for the data set.
                        Case 46
                            STATUS1(dsnum) = CShort(DataRD(dsnum, kix))
                        Case 47
                            STATUS2(dsnum) = CShort(DataRD(dsnum, kix))
                        Case 49
                            SETTYPE = CShort(DataRD(dsnum, kix))
                    End Select

                    If KmkRd = KmkR._InputRD Or KmkRd = KmkR._AllRD Or KmkRd = KmkR._Alm1RD Or KmkRd = KmkR._Alm2RD Or KmkRd = KmkR._Alm3RD Or KmkRd = KmkR._Alm4RD Then
                        If CommState = CState.DOALLSET Then
                            If allchannelset = True Then
                                ' During DOALLSET with allchannelset, progress is the bar's
                                ' current value plus one rather than pos. This lets the bar keep
                                ' climbing across successive data sets.
                                RaiseEvent AllRdPrg(CShort(SubReadDisp.WaitBar.Value + 1))   ' ここをProgressBar(allset)
                            Else
                                RaiseEvent AllRdPrg(pos)   ' ここをProgressBar(allset)
                            End If
                        Else
                            RaiseEvent AllRdPrg(pos)   ' ここをProgressBar(allset)
                        End If
                    End If


                    If KmkRd = KmkR._OneKmk Or KmkRd = KmkR._UpSclRD Or KmkRd = KmkR._DnSclRD Then
                        RaiseEvent AllRdPrg(pos)   ' ここをProgressBar(allset)
                    End If
                    If KmkRd = KmkR._AllRD Then
                        If ValueReadedFlg(dsnum) = False Then
                            ' ValueReadedFlg is set once, in full-read mode, after more than 20
                            ' items of the data set have been read successfully.
                            If pos > 20 Then
                                ValueReadedFlg(dsnum) = True
                            End If
                        End If
                    End If
                Else
                    DataKB(dsnum, kix) = True
                    ' A failed item sets the bit values &H100 and &H40 in ComStat, and the sweep
                    ' continues with the next item.
                    ComStat = ComStat Or &H140
                End If
NextAllRDKix:

            Next kix

AllData_RD_END:

        Catch Exp As Exception
            ' Any unexpected exception inside the sweep is reduced to ComStat bit B8.
            ComStat = ComStat Or B8
        Finally

            ' Runs on every exit path, including Exit Sub and the GoTo jumps, so bit B8 of
            ' RunStat and Count are always reset after a read.
            RunStat = RunStat And Not B8
            Count = 0
        End Try

    End Sub

    ' 機能説明：データセットの全キーを読込んだ後の処理
    '           （ソフト表示の再現など）
    Friend Sub AllRDPrg_Show(ByVal cProgress As Short) Handles Me.AllRdPrg

        ' cProgress must lie between the bar's Minimum and Maximum, or the ProgressBar Value
        ' setter throws.
        SubReadDisp.WaitBar.Value = cProgress
        SubReadDisp.WaitBar.Refresh()

    End Sub

    ' 読込み後
    ''' <summary> シーケンス　</summary>
    Friend Event AllRdPrg(ByVal cProgress As Short)

    ''' <summary>
    ''' AllData_RD maps sKmk to these values: 1 to _InputRD, 2 and 3 to the scale reads, 5 to 8 to
    ''' the alarm reads, 49 to _AllRD, and anything else to _OneKmk. It never selects _OnlineRD.
    ''' </summary>
    Public Enum KmkR
        _AllRD = 0
        _OnlineRD = 1
        _InputRD = 2
        _UpSclRD = 3
        _DnSclRD = 4
        _Alm1RD = 5
        _Alm2RD = 6
        _Alm3RD = 7
        _Alm4RD = 8
        _OneKmk = 9
    End Enum

#End Region

End Class
