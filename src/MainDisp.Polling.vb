' Drives a timer-based state machine that exchanges commands with connected units through Comchk
' and keeps the DataRD and DataKB arrays and the settings screen in step with them. Each tick
' stops MainTimer, sets MainTimerFlag, runs the one step chosen by CommState, then clears the flag
' and restarts the timer, so ticks cannot pile up while a step is still running. DOCHECK and
' DOSHOW lead to DOONLINEREAD, and DOINIT fills unit 0 from Com_Skc before moving to DOSHOW.
' DOONLINEREAD polls the monitored items and then picks DOSET, DOALLSET, DOREAD or DOALLREAD from
' the MonStat bits and the request flags. Each of those steps sets CommState back to DOONLINEREAD
' when it finishes. Screen refreshes are handed over through shared flags: a step raises a refresh
' flag, clears kmkkoushinendflg, and loops until kmkkoushinendflg is True.
Partial Public Class MainDisp
    Inherits System.Windows.Forms.Form

    Private Sub MainTimer_Tick()  '<--タイマーイベントで監視

        ' Any exception thrown by a step is caught at the bottom, where the timer is restarted.
        ' CommState keeps whatever value it had when the exception was thrown, so a step that
        ' fails before its own CommState assignment runs again on the next tick.
        Try
            ' MainTimerFlag stays True for the whole step and is cleared on both the normal and
            ' the exception path.
            MainTimerFlag = True    '処理中フラグセット
            ' The timer stays stopped because several steps below pump messages with DoEvents and
            ' sleep, sometimes for most of a second. A running timer could raise another tick
            ' during those pauses.
            MainTimer.Stop()        '処理中はタイマー停止
            Select Case CommState

                Case CState.DOCHECK    'HD接続

                    ' Both checks must return True before polling starts. If either check returns
                    ' False, CommState stays DOCHECK and the same checks are repeated on the next
                    ' tick.
                    If Comchk.ComHandleChk Then
                        ' Bit B14 is only ever OR'ed in here; this method never clears it.
                        ComStat = ComStat Or B14     'オフライン
                        If Comchk.SetComChk1 Then
                            CommState = CState.DOONLINEREAD

                        End If
                    End If
                Case CState.DOINIT      'Paraでの初期設定

                    ' Copies Com_Skc into row 0 of DataRD as strings for indices 0 to AdrNo_all -
                    ' 2. This loop does not touch the last index, AdrNo_all - 1.
                    For i As Integer = 0 To AdrNo_all - 2  'ParaData=0 Chfuncmetch=0 (0,1)
                        DataRD(0, i) = CStr(Com_Skc(i))
                    Next
                    ' Index 49 of unit 0 is then forced to 63 and marked as not in error. The same
                    ' value is copied into OPUSENew(0).
                    DataRD(0, 49) = 63
                    DataKB(0, 49) = False
                    OPUSENew(0) = DataRD(0, 49)
                    ' A True entry in NewOrOld makes every later lookup for this unit use the
                    ' Com_Kmknew code table instead of Com_Kmkold.
                    NewOrOld(0) = True
                    ' KatameChk and then ParaChk run on the filled row before DOSHOW displays
                    ' anything. DOALLREAD calls them in the same order.
                    KatameChk()
                    ParaChk()
                    CommState = CState.DOSHOW
                ' Reads item 45 of unit kmkneedreaddaisu to learn which item code changed, then
                ' reads that item itself. It then rereads the unit through AllData_RD and, if the
                ' settings screen shows this unit, flags a redisplay.
                Case CState.DOREAD
                    Dim GetKmkName As String
                    Dim GetKmkNo As Integer
                    ' The loop repeats while kmkneedreadflg is True. The success path and the
                    ' not-found path clear the flag, and the failure path leaves through Exit Do.
                    Do

                        With OCK.Sdt
                            ' The unit address is the character with code 32 plus the unit number.
                            ' For example, unit 1 gives code 33 ("!") and unit 0 gives code 32, a
                            ' space.
                            .strAdr = Chr(32 + kmkneedreaddaisu)  'デフォルトのアドレス 0=空白なので、1から始まり０はすべてのアドレスに対して読み込み
                            ' One data item of two bytes is requested. The same OCK.Sdt settings
                            ' are reused unchanged for the second read below.
                            .strDatanum = "0001"
                            .strBytenum = "02"
                            .strCommand.Write = " "
                            '項目ナンバー18H（0F050,0F051,0F060,0F070,0F076でのFREQを見に行く
                            If NewOrOld(kmkneedreaddaisu) = True Then
                                .strKoumoku = Com_Kmknew(45)
                            Else
                                .strKoumoku = Com_Kmkold(45)
                            End If
                            Try
                                ' SendDT takes the address, sub-address, read command, item code,
                                ' an empty data string, the retry count, the data count and the
                                ' byte count, all from OCK.Sdt. If SendDT throws, the Catch leaves
                                ' strRecv as an empty string.
                                OCK.strRecv = Comchk.SendDT(.strAdr, .strSub, .strCommand.Read, .strKoumoku, "", .Retry, .strDatanum, .strBytenum)
                                OCK.GetOK = Comchk.ComErrMk(OCK.strRecv)
                                If OCK.GetOK = Ecst._NonRespon Then
                                End If
                            Catch ex As Exception
                                OCK.strRecv = ""
                            End Try
                            ' The reply is graded again after the Try. This second grading also
                            ' covers the exception path, where strRecv is empty.
                            OCK.GetOK = Comchk.ComErrMk(OCK.strRecv)    '変数.strRecvを読む
                            If OCK.GetOK = Ecst._OK Then
                                ' On success, the value returned by JIRPort.GetNData is parsed as
                                ' hexadecimal. For example, a reply of "1801" is stored as 6145.
                                DataRD(kmkneedreaddaisu, 45) = Val("&H" + JIRPort.GetNData(Nothing, 1))
                                DataKB(kmkneedreaddaisu, 45) = False
                            Else
                                ' On failure, item 45 is marked in error and ComStat bit B6 is
                                ' set. The code below still runs with whatever value DataRD(unit,
                                ' 45) already held.
                                DataKB(kmkneedreaddaisu, 45) = True
                                ComStat = ComStat Or B6
                            End If
                        End With
                        ' Turns the stored value back into a four-digit upper-case hex string
                        ' padded with zeros. For example, 6145 becomes "1801" and 24 becomes
                        ' "0018"; only the last four hex digits of a larger value are kept.
                        GetKmkName = Strings.Right("0000" & Hex(DataRD(kmkneedreaddaisu, 45)), 4)  '項目ナンバーを取得継電器コード（1801H）
                        If NewOrOld(kmkneedreaddaisu) Then
                            ' IndexOf searches the same table that NewOrOld chose above. The
                            ' position found is used as the item number, and -1 means the code is
                            ' not in the table.
                            GetKmkNo = Array.IndexOf(Com_Kmknew, GetKmkName)    '継電器コードが存在している項目番号を取得
                        Else
                            GetKmkNo = Array.IndexOf(Com_Kmkold, GetKmkName)    '継電器コードが存在している項目番号を取得
                        End If
                        ' A result of -1, a result of 0 and the code "0000" are all treated as not
                        ' found. In that case the Else branch below drops the request.
                        If GetKmkNo > 0 AndAlso GetKmkName <> "0000" Then
                            ' Only strKoumoku changes in OCK.Sdt, so the second read goes to the
                            ' same unit address with the same counts as the first.
                            With OCK.Sdt
                                If NewOrOld(kmkneedreaddaisu) Then
                                    .strKoumoku = Com_Kmknew(GetKmkNo)
                                Else
                                    .strKoumoku = Com_Kmkold(GetKmkNo)
                                End If

                            End With

                            ' Reads the found item with the same parameter order as the first
                            ' SendDT call. The reply is graded the same way.
                            OCK.strRecv = Comchk.SendDT(OCK.Sdt.strAdr, OCK.Sdt.strSub, OCK.Sdt.strCommand.Read, OCK.Sdt.strKoumoku, "", OCK.Sdt.Retry, OCK.Sdt.strDatanum, OCK.Sdt.strBytenum)
                            OCK.GetOK = Comchk.ComErrMk(OCK.strRecv)
                            If OCK.GetOK = Ecst._NonRespon Then
                            End If
                            OCK.GetOK = Comchk.ComErrMk(OCK.strRecv)    '変数.strRecvを読む
                            If OCK.GetOK = Ecst._OK Then
                                ' The new value is stored under the found item number, and that
                                ' item's error mark is cleared.
                                DataRD(kmkneedreaddaisu, GetKmkNo) = Val("&H" + JIRPort.GetNData(Nothing, 1))
                                DataKB(kmkneedreaddaisu, GetKmkNo) = False
                                ' For items 1 and 4, ParaChk runs right after the value is stored
                                ' and before the unit is reread.
                                If GetKmkNo = 1 Or GetKmkNo = 4 Then
                                    ParaChk()
                                End If

                                ' Each branch rereads the unit through AllData_RD for the found
                                ' item while SubReadDisp is shown. Items 1 and 5 to 8 and the Else
                                ' branch also store the item number in KmkSet; items 2 and 3 do
                                ' not. Item 4 has no Case of its own, so it falls into the Else
                                ' branch.
                                Select Case GetKmkNo        'SWMの場合には関係する項目の設定が複数なので設定後の変更状態などを把握する必要がある
                                    Case 1
                                        KmkSet = 1
                                        SubReadDisp.Show()
                                        Comchk.AllData_RD(kmkneedreaddaisu, 1)
                                        ' Six passes of DoEvents and a 100 ms sleep, about 0.6 s,
                                        ' keep SubReadDisp painted before it closes. The other
                                        ' branches use seven passes, about 0.7 s.
                                        For i As Integer = 0 To 5
                                            Application.DoEvents()
                                            System.Threading.Thread.Sleep(100)
                                        Next
                                        SubReadDisp.Close()
                                    Case 2
                                        SubReadDisp.Show()
                                        Comchk.AllData_RD(kmkneedreaddaisu, 2)
                                        For i As Integer = 0 To 6
                                            Application.DoEvents()
                                            System.Threading.Thread.Sleep(100)
                                        Next
                                        SubReadDisp.Close()
                                    Case 3
                                        SubReadDisp.Show()
                                        Comchk.AllData_RD(kmkneedreaddaisu, 3)
                                        For i As Integer = 0 To 6
                                            Application.DoEvents()
                                            System.Threading.Thread.Sleep(100)
                                        Next
                                        SubReadDisp.Close()
                                    Case 5
                                        KmkSet = 5
                                        SubReadDisp.Show()
                                        Comchk.AllData_RD(kmkneedreaddaisu, 5)
                                        For i As Integer = 0 To 6
                                            Application.DoEvents()
                                            System.Threading.Thread.Sleep(100)
                                        Next
                                        SubReadDisp.Close()
                                    Case 6
                                        KmkSet = 6
                                        SubReadDisp.Show()
                                        Comchk.AllData_RD(kmkneedreaddaisu, 6)
                                        For i As Integer = 0 To 6
                                            Application.DoEvents()
                                            System.Threading.Thread.Sleep(100)
                                        Next
                                        SubReadDisp.Close()
                                    Case 7
                                        KmkSet = 7
                                        SubReadDisp.Show()
                                        Comchk.AllData_RD(kmkneedreaddaisu, 7)
                                        For i As Integer = 0 To 6
                                            Application.DoEvents()
                                            System.Threading.Thread.Sleep(100)
                                        Next
                                        SubReadDisp.Close()
                                    Case 8
                                        KmkSet = 8
                                        SubReadDisp.Show()
                                        Comchk.AllData_RD(kmkneedreaddaisu, 8)
                                        For i As Integer = 0 To 6
                                            Application.DoEvents()
                                            System.Threading.Thread.Sleep(100)
                                        Next
                                        SubReadDisp.Close()
                                    Case Else
                                        ' CShort narrows the item number. The value is a table
                                        ' index, so it fits in a Short.
                                        KmkSet = CShort(GetKmkNo)
                                        SubReadDisp.Show()
                                        Comchk.AllData_RD(kmkneedreaddaisu, CShort(GetKmkNo))
                                        For i As Integer = 0 To 6
                                            Application.DoEvents()
                                            System.Threading.Thread.Sleep(100)
                                        Next
                                        SubReadDisp.Close()
                                End Select
                                ' A redisplay of one item is flagged only when the settings screen
                                ' is open and showing this unit. Clearing kmkkoushinendflg lets
                                ' the wait loop below tell when the screen has finished.
                                If SettingChanNoSelect = kmkneedreaddaisu AndAlso SubsettingFormOpenFlg Then
                                    kmkneedkoushin = CShort(GetKmkNo)
                                    kmkneedkoushindaisu = kmkneedreaddaisu
                                    kmkkoushinendflg = False
                                    kmkneedkoushinflg = True        '設定中のメイン画面をフォーカスしている場合には表示更新する
                                Else
                                    kmkneedkoushinflg = False
                                End If
                                ' Clearing kmkneedreadflg ends the read loop after this pass, and
                                ' the unit number is reset to 0.
                                kmkneedreadflg = False
                                kmkneedreaddaisu = 0
                            Else
                                ' If the second read fails, the found item is marked in error and
                                ' ComStat bit B6 is set.
                                DataKB(kmkneedreaddaisu, GetKmkNo) = True
                                ComStat = ComStat Or B6              'データを受信できなかった場合はエラー処理
                                ' kmkneedreadflg stays True, so the read is tried again after the
                                ' next online poll rather than at once in this loop.
                                CommState = CState.DOONLINEREAD
                                ' Exit Do leaves only the read loop. The wait loop below still
                                ' runs, and CommState is set to DOONLINEREAD again after it.
                                Exit Do
                            End If
                        Else
                            ' Not found: all three flags are cleared, so no reread happens and the
                            ' wait loop below has nothing to wait for.
                            kmkneedreadflg = False
                            kmkneedreaddaisu = 0
                            kmkneedkoushinflg = False               'なんらかの原因で項目見つからなかった場合には読み込みを中止
                        End If

                    Loop While kmkneedreadflg
                    ' This loop has no DoEvents or Sleep. When kmkneedkoushinflg is False it runs
                    ' once and falls through. Otherwise it repeats until kmkkoushinendflg is True,
                    ' then clears the item and unit numbers.
                    Do
                        If kmkneedkoushinflg AndAlso kmkkoushinendflg Then
                            kmkneedkoushinflg = False                       '更新済みフラグ
                            kmkneedkoushin = 0                              '項目番号
                            kmkneedkoushindaisu = 0                         '台番号
                        End If
                    Loop While kmkneedkoushinflg
                    CommState = CState.DOONLINEREAD
                Case CState.DOSET
                    '書込み（保護）はコマンド＝「P」、データの内容は00000～9999だが、上４けた目に1を加算する

                    If (MonStat And B10) <> 0 Then

                        ' The two branches below are identical except that this one takes the item
                        ' code from Com_Kmknew and the other from Com_Kmkold.
                        If NewOrOld(kmkneedsetdaisu) Then
                            With OCK.Sdt
                                ' The data count, byte count and write command are set in OCK.Sdt
                                ' before OneKmkSet is called with the item and data already held
                                ' there.
                                .strDatanum = "0001"
                                .strBytenum = "02"
                                .strCommand.Write = "P"
                                ' OneKmkSet writes .strData to item shtKmk of unit kmkneedsetdaisu
                                ' using the code from the table. A True result clears seterror,
                                ' and a False result sets it.
                                If Comchk.OneKmkSet(kmkneedsetdaisu, CInt(.shtKmk), Com_Kmknew(CInt(.shtKmk)), .strData, True, False, 255, 0, 0) Then
                                    seterror = False
                                    ' After a good write, items 1 and 5 to 8 reread the whole unit
                                    ' with SubReadDisp shown and about 0.7 s of pumped waiting.
                                    ' Items 2 and 3 reread it without the form or the wait. Any
                                    ' other item, item 4 included, is not reread here.
                                    Select Case .shtKmk 'SWM項目は設定により連動することが多いので台のすべての情報を更新する
                                        Case 1
                                            KmkSet = 1
                                            SubReadDisp.Show()
                                            Comchk.AllData_RD(kmkneedsetdaisu, 1)
                                            For i As Integer = 0 To 6
                                                Application.DoEvents()
                                                System.Threading.Thread.Sleep(100)
                                            Next
                                            SubReadDisp.Close()
                                        Case 2
                                            Comchk.AllData_RD(kmkneedsetdaisu, 2)
                                        Case 3
                                            Comchk.AllData_RD(kmkneedsetdaisu, 3)
                                        Case 5
                                            KmkSet = 5
                                            SubReadDisp.Show()
                                            Comchk.AllData_RD(kmkneedsetdaisu, 5)
                                            For i As Integer = 0 To 6
                                                Application.DoEvents()
                                                System.Threading.Thread.Sleep(100)
                                            Next
                                            SubReadDisp.Close()
                                        Case 6
                                            KmkSet = 6
                                            SubReadDisp.Show()
                                            Comchk.AllData_RD(kmkneedsetdaisu, 6)
                                            For i As Integer = 0 To 6
                                                Application.DoEvents()
                                                System.Threading.Thread.Sleep(100)
                                            Next
                                            SubReadDisp.Close()
                                        Case 7
                                            KmkSet = 7
                                            SubReadDisp.Show()
                                            Comchk.AllData_RD(kmkneedsetdaisu, 7)
                                            For i As Integer = 0 To 6
                                                Application.DoEvents()
                                                System.Threading.Thread.Sleep(100)
                                            Next
                                            SubReadDisp.Close()
                                        Case 8
                                            KmkSet = 8
                                            SubReadDisp.Show()
                                            Comchk.AllData_RD(kmkneedsetdaisu, 8)
                                            For i As Integer = 0 To 6
                                                Application.DoEvents()
                                                System.Threading.Thread.Sleep(100)
                                            Next
                                            SubReadDisp.Close()
                                    End Select
                                    ' These flags are raised only when the settings screen shows
                                    ' the unit just written. Items 1 and 4 rerun ParaChk and ask
                                    ' for a redisplay of every item. Items 5 to 8 ask for the
                                    ' related tile numbered in kankeikmkkoushin, and any other
                                    ' item asks for its own item number.
                                    If SettingChanNoSelect = kmkneedsetdaisu AndAlso SubsettingFormOpenFlg Then
                                        Select Case .shtKmk
                                            Case 1
                                                ParaChk()
                                                kmkneedkoushindaisu = kmkneedsetdaisu
                                                kmkkoushinendflg = False                        '更新済フラグをフォームが表示中にオフにする変数
                                                allkmkkoushinflg = True
                                            Case 4
                                                ParaChk()
                                                kmkneedkoushindaisu = kmkneedsetdaisu
                                                kmkkoushinendflg = False                        '更新済フラグをフォームが表示中にオフにする変数
                                                allkmkkoushinflg = True
                                            Case 5
                                                kmkneedkoushindaisu = kmkneedsetdaisu
                                                kankeikmkkoushin = 5                    '関係する強調する項目タイル番号
                                                kmkkoushinendflg = False                        '更新済フラグをフォームが表示中にオフにする変数
                                                kankeikmkkoushinflg = True
                                            Case 6
                                                kmkneedkoushindaisu = kmkneedsetdaisu
                                                kankeikmkkoushin = 6                   '関係する強調する項目タイル番号
                                                kmkkoushinendflg = False                       '更新済フラグをフォームが表示中にオフにする変数
                                                kankeikmkkoushinflg = True
                                            Case 7
                                                kmkneedkoushindaisu = kmkneedsetdaisu
                                                kankeikmkkoushin = 7                    '関係する強調する項目タイル番号
                                                kmkkoushinendflg = False                        '更新済フラグをフォームが表示中にオフにする変数
                                                kankeikmkkoushinflg = True
                                            Case 8
                                                kmkneedkoushindaisu = kmkneedsetdaisu
                                                kankeikmkkoushin = 8                    '関係する強調する項目タイル番号
                                                kmkkoushinendflg = False                        '更新済フラグをフォームが表示中にオフにする変数
                                                kankeikmkkoushinflg = True
                                            Case Else
                                                ' CShort narrows shtKmk, which already indexed the
                                                ' code table above.
                                                kmkneedkoushin = CShort(.shtKmk)        '設定中のメイン画面をフォーカスしている場合には表示更新する
                                                kmkneedkoushindaisu = kmkneedsetdaisu
                                                kmkkoushinendflg = False                        '更新済フラグをフォームが表示中にオフにする変数
                                                kmkneedkoushinflg = True
                                        End Select
                                    End If
                                Else
                                    ' seterror is read by the wait loop below, which decides
                                    ' whether a failed write should still trigger a redisplay.
                                    seterror = True
                                End If
                            End With
                        Else
                            ' Same steps as the branch above, for a unit whose NewOrOld entry is
                            ' False.
                            With OCK.Sdt
                                .strDatanum = "0001"
                                .strBytenum = "02"
                                .strCommand.Write = "P"
                                If Comchk.OneKmkSet(kmkneedsetdaisu, CInt(.shtKmk), Com_Kmkold(CInt(.shtKmk)), .strData, True, False, 255, 0, 0) Then
                                    seterror = False
                                    Select Case .shtKmk 'SWM項目は設定により連動することが多いので台のすべての情報を更新する
                                        Case 1
                                            KmkSet = 1
                                            SubReadDisp.Show()
                                            Comchk.AllData_RD(kmkneedsetdaisu, 1)
                                            For i As Integer = 0 To 6
                                                Application.DoEvents()
                                                System.Threading.Thread.Sleep(100)
                                            Next
                                            SubReadDisp.Close()
                                        Case 2
                                            Comchk.AllData_RD(kmkneedsetdaisu, 2)
                                        Case 3
                                            Comchk.AllData_RD(kmkneedsetdaisu, 3)
                                        Case 5
                                            KmkSet = 5
                                            SubReadDisp.Show()
                                            Comchk.AllData_RD(kmkneedsetdaisu, 5)
                                            For i As Integer = 0 To 6
                                                Application.DoEvents()
                                                System.Threading.Thread.Sleep(100)
                                            Next
                                            SubReadDisp.Close()
                                        Case 6
                                            KmkSet = 6
                                            SubReadDisp.Show()
                                            Comchk.AllData_RD(kmkneedsetdaisu, 6)
                                            For i As Integer = 0 To 6
                                                Application.DoEvents()
                                                System.Threading.Thread.Sleep(100)
                                            Next
                                            SubReadDisp.Close()
                                        Case 7
                                            KmkSet = 7
                                            SubReadDisp.Show()
                                            Comchk.AllData_RD(kmkneedsetdaisu, 7)
                                            For i As Integer = 0 To 6
                                                Application.DoEvents()
                                                System.Threading.Thread.Sleep(100)
                                            Next
                                            SubReadDisp.Close()
                                        Case 8
                                            KmkSet = 8
                                            SubReadDisp.Show()
                                            Comchk.AllData_RD(kmkneedsetdaisu, 8)
                                            For i As Integer = 0 To 6
                                                Application.DoEvents()
                                                System.Threading.Thread.Sleep(100)
                                            Next
                                            SubReadDisp.Close()
                                    End Select
                                    If SettingChanNoSelect = kmkneedsetdaisu AndAlso SubsettingFormOpenFlg Then
                                        Select Case .shtKmk
                                            Case 1
                                                ParaChk()
                                                kmkneedkoushindaisu = kmkneedsetdaisu
                                                kmkkoushinendflg = False                        '更新済フラグをフォームが表示中にオフにする変数
                                                allkmkkoushinflg = True
                                            Case 4
                                                ParaChk()
                                                kmkneedkoushindaisu = kmkneedsetdaisu
                                                kmkkoushinendflg = False                        '更新済フラグをフォームが表示中にオフにする変数
                                                allkmkkoushinflg = True
                                            Case 5
                                                kmkneedkoushindaisu = kmkneedsetdaisu
                                                kankeikmkkoushin = 5                    '関係する強調する項目タイル番号
                                                kmkkoushinendflg = False                        '更新済フラグをフォームが表示中にオフにする変数
                                                kankeikmkkoushinflg = True
                                            Case 6
                                                kmkneedkoushindaisu = kmkneedsetdaisu
                                                kankeikmkkoushin = 6                   '関係する強調する項目タイル番号
                                                kmkkoushinendflg = False                       '更新済フラグをフォームが表示中にオフにする変数
                                                kankeikmkkoushinflg = True
                                            Case 7
                                                kmkneedkoushindaisu = kmkneedsetdaisu
                                                kankeikmkkoushin = 7                    '関係する強調する項目タイル番号
                                                kmkkoushinendflg = False                        '更新済フラグをフォームが表示中にオフにする変数
                                                kankeikmkkoushinflg = True
                                            Case 8
                                                kmkneedkoushindaisu = kmkneedsetdaisu
                                                kankeikmkkoushin = 8                    '関係する強調する項目タイル番号
                                                kmkkoushinendflg = False                        '更新済フラグをフォームが表示中にオフにする変数
                                                kankeikmkkoushinflg = True
                                            Case Else
                                                kmkneedkoushin = CShort(.shtKmk)        '設定中のメイン画面をフォーカスしている場合には表示更新する
                                                kmkneedkoushindaisu = kmkneedsetdaisu
                                                kmkkoushinendflg = False                        '更新済フラグをフォームが表示中にオフにする変数
                                                kmkneedkoushinflg = True
                                        End Select
                                    End If
                                Else
                                    seterror = True
                                End If
                            End With

                        End If
                        ' This waits for the screen to confirm the refresh. After a failed write,
                        ' the listed items ask once for their own item to be redisplayed; any other
                        ' item ends the wait at once. With no refresh flag raised (the screen is
                        ' closed or shows another unit) there is nothing to wait for.
                        Dim exitflag As Boolean = False
                        Do
                            ' This block runs only while no single-item refresh is pending. Once a
                            ' listed item raises kmkneedkoushinflg, the block is skipped on later
                            ' passes.
                            If seterror AndAlso Not kmkneedkoushinflg Then
                                Select Case OCK.Sdt.shtKmk
                                    ' For example, a failed write to shtKmk 18 sets kmkneedkoushin
                                    ' to 18 and then waits like any single-item refresh. A failed
                                    ' write to shtKmk 2 sets exitflag on the first pass.
                                    Case 1, 4, 5, 6, 7, 8, 18, 19, 20, 21, 26, 27, 28, 29, 30, 38
                                        kmkneedkoushin = CShort(OCK.Sdt.shtKmk)
                                        kmkneedkoushindaisu = kmkneedsetdaisu
                                        kmkkoushinendflg = False
                                        kmkneedkoushinflg = True
                                    Case Else
                                        exitflag = True
                                End Select
                            End If
                            ' The three kinds of refresh are checked in this order, and only the
                            ' first that is both pending and confirmed by kmkkoushinendflg is
                            ' cleared. If a refresh is still pending and kmkkoushinendflg is
                            ' False, the loop repeats without DoEvents or Sleep.
                            If kmkkoushinendflg AndAlso kmkneedkoushinflg Then '更新完了でkmkneedkoushinflgがTrueの時にfalse更新項目番号、台番号に0を代入
                                exitflag = True
                                kmkneedkoushinflg = False
                                kmkneedkoushin = 0
                                kmkneedkoushindaisu = 0
                            ElseIf kmkkoushinendflg AndAlso kankeikmkkoushinflg Then   '全ての項目に対し設定の場合での全ての項目に対して更新完了の場合0代入
                                exitflag = True
                                kankeikmkkoushinflg = False
                                kankeikmkkoushin = 0
                                kmkneedkoushindaisu = 0
                            ElseIf kmkkoushinendflg AndAlso allkmkkoushinflg Then
                                exitflag = True
                                allkmkkoushinflg = False
                                kmkneedkoushindaisu = 0
                            ElseIf Not (kmkneedkoushinflg OrElse kankeikmkkoushinflg OrElse allkmkkoushinflg) Then
                                exitflag = True
                            End If
                        Loop While exitflag = False
                        ' Bit B10 is cleared only after the write and the wait, so one request
                        ' leads to exactly one write.
                        MonStat = MonStat And Not B10
                        ' The write path returns to polling only after the wait loop above has
                        ' ended.
                        CommState = CState.DOONLINEREAD         '次の処理にコマンドで必要な監視を入れる
                    Else
                        ' If DOSET is reached while bit B10 is clear, nothing is written and the
                        ' step goes straight back to polling.
                        CommState = CState.DOONLINEREAD         '次の処理にコマンドで必要な監視を入れる
                    End If
                Case CState.DOALLSET

                    ' allchannelset chooses between writing every connected unit, 0 to ConnectNo -
                    ' 1, and writing only unit kmkneedsetdaisu.
                    If allchannelset Then
                        For i As Integer = 0 To ConnectNo - 1
                            ' Every unit is written before any unit is reread.
                            SetAllData(i)
                        Next
                        ' One display of SubReadDisp covers the reread of all units, followed by a
                        ' single wait of eight passes, about 0.8 s.
                        SubReadDisp.Show()
                        For i As Integer = 0 To ConnectNo - 1
                            ' Sets OCK.Sdt.strAdr to character 32 plus the unit number before each
                            ' unit is reread. For example, i = 2 gives code 34.
                            OCK.Sdt.strAdr = Chr(32 + i)     '23年8月17日追加稼働監視は16番の２進で見ているため
                            ' Item 49 is the argument this method passes to AllData_RD wherever
                            ' every item of a unit is reread.
                            Comchk.AllData_RD(i, 49)             '全ての台の全項目を読み込む
                        Next
                        For i As Integer = 0 To 7
                            Application.DoEvents()
                            System.Threading.Thread.Sleep(100)
                        Next
                        SubReadDisp.Close()
                        ' SETDATA is set to Nothing for every unit and for items 0 to AdrNo_all -
                        ' 1, but only after all the writes and rereads are done.
                        For i As Integer = 0 To ConnectNo - 1
                            For j As Integer = 0 To AdrNo_all - 1
                                SETDATA(i, j) = Nothing             '全てのこうスウへの設定が終わった段階でグローバル変数をヌルにする
                            Next
                        Next

                    Else
                        ' Single-unit case: write the unit, set KmkSet to 49, reread it with about
                        ' 0.7 s of waiting, then clear only that unit's row of SETDATA.
                        SetAllData(kmkneedsetdaisu)         '優先設定処理
                        KmkSet = 49
                        SubReadDisp.Show()
                        Comchk.AllData_RD(kmkneedsetdaisu, 49)
                        For i As Integer = 0 To 6
                            Application.DoEvents()
                            System.Threading.Thread.Sleep(100)
                        Next
                        SubReadDisp.Close()
                        For j As Integer = 0 To AdrNo_all - 1
                            SETDATA(kmkneedsetdaisu, j) = Nothing             '全てのこうスウへの設定が終わった段階でグローバル変数をヌルにする
                        Next
                    End If
                    ' Bits B5 and B10 are both cleared so that DOONLINEREAD does not send control
                    ' back to DOALLSET.
                    MonStat = MonStat And Not B5
                    MonStat = MonStat And Not B10
                    ' kmkneedkoushindaisu is set before either branch below. It is reset to 0 only
                    ' inside a wait loop, so it keeps the value kmkneedsetdaisu when no wait loop
                    ' runs.
                    kmkneedkoushindaisu = kmkneedsetdaisu
                    ' In the all-unit case, a full redisplay is requested whenever the settings
                    ' screen is open, whichever unit it shows.
                    If allchannelset Then               '変更した項目を表示しない事でクリア
                        ParaChk()
                        If SubsettingFormOpenFlg Then
                            kmkkoushinendflg = False    '更新済フラグをフォームが表示中にオフにする
                            allkmkkoushinflg = True
                            ' This loop has no DoEvents or Sleep. It ends only once
                            ' kmkkoushinendflg is True, and then clears the request and the unit
                            ' number.
                            Do
                                If kmkkoushinendflg AndAlso allkmkkoushinflg Then
                                    allkmkkoushinflg = False                        '全ての項目更新したのでフラグをオフ
                                    kmkneedkoushindaisu = 0                         '台番号についてはupdate海田田フォームでチェック項目台番号がkmkneedkoushindaisuなのでnothing,
                                End If                                              '上判定の定数でkmkneedsetdaisuを代入前で0になっていたとしても1台目を見に行ってしまうので
                            Loop While allkmkkoushinflg                                    'kmkneedkoushindaisu=0が必要
                        End If
                    Else
                        ' In the single-unit case, ParaChk always runs. A redisplay is requested
                        ' only when the screen shows kmkneedkoushindaisu, which was set to
                        ' kmkneedsetdaisu just above.
                        ParaChk()
                        If SettingChanNoSelect = kmkneedkoushindaisu AndAlso SubsettingFormOpenFlg Then
                            kmkkoushinendflg = False    '更新済フラグをフォームが表示中にオフにする
                            allkmkkoushinflg = True
                            ' Same wait as in the all-unit branch: the loop ends only once
                            ' kmkkoushinendflg is True.
                            Do
                                If kmkkoushinendflg AndAlso allkmkkoushinflg Then
                                    allkmkkoushinflg = False                        '全ての項目更新したのでフラグをオフ
                                    kmkneedkoushindaisu = 0                         '台番号についてはupdate海田田フォームでチェック項目台番号がkmkneedkoushindaisuなのでnothing,
                                End If                                              '上判定の定数でkmkneedsetdaisuを代入前で0になっていたとしても1台目を見に行ってしまうので
                            Loop While allkmkkoushinflg                                    'kmkneedkoushindaisu=0が必要
                        End If
                    End If

                    ' Both branches return to polling once any redisplay has been confirmed.
                    CommState = CState.DOONLINEREAD         '次の処理にコマンドで必要な監視を入れる

                ' Rereads every item of unit kmkneedreaddaisu. Unlike DOSET and DOALLSET, this
                ' step always requests a full redisplay and waits for kmkkoushinendflg, whether or
                ' not the settings screen is open.
                Case CState.DOALLREAD
                    KmkSet = 49
                    SubReadDisp.Show()
                    ' Refresh paints SubReadDisp immediately, before the blocking read starts.
                    SubReadDisp.Refresh()
                    Comchk.AllData_RD(kmkneedreaddaisu, 49) '項目に関係なく選択している台の全項目を読み込む
                    For i As Integer = 0 To 6
                        Application.DoEvents()
                        System.Threading.Thread.Sleep(100)
                    Next
                    SubReadDisp.Close()
                    ' Clearing allkmkneedreadflg stops DOONLINEREAD from choosing DOALLREAD again.
                    ' kmkneedreaddaisu is left unchanged.
                    allkmkneedreadflg = False
                    kmkneedkoushindaisu = kmkneedreaddaisu
                    kmkkoushinendflg = False '更新済フラグをフォームが表示中にオフにする
                    allkmkkoushinflg = True
                    ' This loop also has no DoEvents or Sleep. It ends only once kmkkoushinendflg
                    ' is True, and then resets the unit number to 0.
                    Do
                        If kmkkoushinendflg AndAlso allkmkkoushinflg Then '更新完了でkmkneedkoushinflgがTrueの時にfalse 更新項目番号、台番号に0を代入
                            allkmkkoushinflg = False
                            kmkneedkoushindaisu = 0
                        End If
                    Loop While allkmkkoushinflg
                    ' KatameChk and then ParaChk run on the freshly read data before the step
                    ' returns to polling.
                    KatameChk()
                    ParaChk()
                    CommState = CState.DOONLINEREAD

                ' Clears the wait cursor if it is on, shows the status, and hands control to
                ' polling.
                Case CState.DOSHOW
                    Application.DoEvents()
                    If Application.UseWaitCursor = True Then
                        Application.UseWaitCursor = False
                    End If
                    StatusShow()
                    CommState = CState.DOONLINEREAD
                    ' Both SendDT calls in DOREAD pass strCommand.Read, so the value set here is
                    ' the read command those requests use.
                    OCK.Sdt.strCommand.Read = " "                                       '通信要求はコマンドを指定
                ' Requests are served in a fixed order. A write (MonStat bit B10) comes first,
                ' and it becomes DOALLSET when bit B5 is also set. Next comes a single
                ' changed-item read (kmkneedreadflg), then a full read of one unit
                ' (allkmkneedreadflg), then the automatic read for the settings screen.
                Case CState.DOONLINEREAD
                    ' DoEvents lets pending screen messages run before the poll.
                    Application.DoEvents()
                    ' With DemoFlg set, nothing is polled and CommState stays DOONLINEREAD, so
                    ' every tick repeats this check.
                    If DemoFlg Then
                    Else
                        ' The monitored items are read and the status is shown on every poll,
                        ' before any request is considered.
                        ReadMainKmk()        '稼働監視の項目を読み込み
                        StatusShow()
                        If (MonStat And B10) <> 0 Then
                            If (MonStat And B5) <> 0 Then
                                CommState = CState.DOALLSET
                            Else
                                CommState = CState.DOSET
                            End If
                        Else
                            If kmkneedreadflg = True Then
                                CommState = CState.DOREAD
                            ElseIf allkmkneedreadflg = True Then
                                CommState = CState.DOALLREAD
                            Else


                                ' When the settings screen is open on a unit whose tuushinOKDsNo
                                ' entry is True but whose ValueReadedFlg entry is False, a full
                                ' read of that unit is queued. For example, with
                                ' SettingChanNoSelect 3, kmkneedreaddaisu becomes 3 and a later
                                ' poll chooses DOALLREAD.
                                If ValueReadedFlg(SettingChanNoSelect) = False AndAlso tuushinOKDsNo(SettingChanNoSelect) AndAlso SubsettingFormOpenFlg Then
                                    '設定画面(ApOption.SubSetｔingForm)が開かれてる場合には台選択の台を読み込み、データが格納されていない場合には読み込み必要フラグを立て読み込む
                                    kmkneedreaddaisu = SettingChanNoSelect
                                    ' CommState is not changed here. The request is picked up by
                                    ' the allkmkneedreadflg check on a later tick.
                                    allkmkneedreadflg = True        '画面起動すぐの時に読み込まれてなかったらじぶんでよみにいくマシン側にも書き込み
                                End If
                            End If
                        End If
                    End If
            End Select
            ' This line is reached after whichever step ran, so the flag is cleared and the timer
            ' restarted for the next tick.
            MainTimerFlag = False
            MainTimer.Start()       '処理完了後にタイマースタート
        Catch ex As Exception
            ' On an exception, the flag and the timer are restored the same way, and CommState
            ' keeps the value it had when the exception was thrown.
            MainTimerFlag = False
            MainTimer.Start()       '処理完了後にタイマースタート
        End Try

    End Sub
End Class
