''' <summary>
''' A numeric entry dialog whose text box is filled either by typing or by on-screen keypad buttons,
''' then checked against the limits of OcK.SHI(DsNo) and the decimal places shown in lblRange. A
''' valid value is scaled by DigitSet into txtValue and, as four hex digits, into txtKekka; OK
''' copies these to OcK.Sdt and sets B10 in MonStat only when the value differs from the one loaded.
''' Keypad clicks edit from a caret and selection snapshot that TextIchi takes when the box loses
''' focus or gets a key. Each edit rebuilds the text with the selection removed and puts the caret
''' at intStart + 1, so branches that insert nothing first decrement intStart to leave the caret in
''' place.
''' </summary>
Public Class SubSetDisp
    Friend Rpt As Short '設定値区分
    ''' <summary>
    ''' Passed as the forward argument of SelectNextControl in cmd0_Click; entering the box tagged
    ''' 16 resets it to False.
    ''' </summary>
    Friend blnMs As Boolean = False '入力ｴﾘｱ内にフォーカスがある時

    ''' <summary>
    ''' Value of txtValue at load; OK writes back only when txtValue no longer equals it.
    ''' </summary>
    Dim DataSD As Short
    ''' <summary>
    ''' Index into OcK.SHI for the limits and DigitSet, and the value copied to kmkneedsetdaisu on
    ''' OK.
    ''' </summary>
    Dim DsNo As Short

    ''' <summary>
    ''' Boxes are looked up by their TabIndex (intTabNo), so a box's TabIndex must match its
    ''' position in this list.
    ''' </summary>
    Dim txtArr As New List(Of TextBox)

    Dim intTabNo As Integer '選択エリアNo

    '-----数値入力(PC)処理用変数----
    Dim txtBuff(6) As String '各入力エリア用バッファー
    ''' <summary>
    ''' Caret, selection length, text length and text, all taken by TextIchi and used by the next
    ''' edit.
    ''' </summary>
    Dim intStart As Integer 'カーソル位置用
    Dim intSel As Integer '選択ﾃｷｽﾄ数
    Dim TextLen As Integer '入力テキスト長
    Dim TextSet As String '入力されている全てのテキスト値
    '---------------------------------
    '設定値範囲
    Dim shtMin As Short
    Dim shtSec As Short
    ''' <summary>
    ''' Parsed by Validating and reused by Validated, so Validated depends on Validating having run
    ''' first.
    ''' </summary>
    Dim sngDt As Single

    Private Sub SubSetDisp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '表示文字の読込
        Label1.Text = My.Resources.Form002
        Label3.Text = My.Resources.Form003
        ' Placed after the captions are loaded so each value label sits 10 px right of its
        ' caption's right edge.
        lblValue.Left = Label1.Right + 10
        lblRange.Left = Label3.Right + 10

        Me.Text = My.Resources.Form001
        'リセットを閉じる
        cmdCancel.Text = My.Resources.Form000

        '設定タブ化1
        txtArr.Add(txtSetDisp)

        ' Val gives 0 for empty or non-numeric text, so that becomes the baseline.
        DataSD = Val(txtValue.Text)

        DsNo = Val(txtDs.Text)

    End Sub

    Private Sub EnterR(ByVal sender As Object, ByVal e As EventArgs) _
Handles cmdSign.Enter, cmdDel.Enter, _
                 cmdTen.Enter, cmdCe.Enter, cmd0.Enter, _
            cmd1.Enter, cmd2.Enter, cmd3.Enter, cmd4.Enter, _
            cmd5.Enter, cmd6.Enter, cmd7.Enter, cmd8.Enter, cmd9.Enter,
            txtSetDisp.Enter

        '選択項目の取り出し

        Select Case Val(sender.tag)
            ' A sender tagged 16 has all its text selected, so the next keypad press replaces it;
            ' keypad tags 0–13 do nothing here.
            Case 16
                blnMs = False
                txtSetDisp.SelectAll()

            Case 0 To 13

        End Select
    End Sub

    ''' <summary>
    ''' Runs only when the control gaining focus and the form both cause validation, and not while
    ''' closesubdisp_set_flg is set.
    ''' </summary>
    Private Sub txtSetDisp_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSetDisp.Validating

        If closesubdisp_set_flg Then
            Exit Sub
        End If

        '数値精査
        If Me.ActiveControl.CausesValidation = True Then

            '-----処理を中止しない場合-----
            If Me.CausesValidation = False Then Exit Sub

            Try

                '数値以外、既定値範囲
                If sender.modified Then

                    '設定範囲の小数点以下桁数
                    Dim shtSan As Short

                    ' Counts the characters after the last point: for a range text of "0.00 -
                    ' 9.99" (length 11, last point at 8), 11 - 1 - 8 = 2; with no point the result
                    ' is -1.
                    shtSan = lblRange.Text.LastIndexOf(".")

                    shtSan = IIf(shtSan > -1, Len(lblRange.Text) - 1 - shtSan, -1)


                    '入力値の小数点以下桁数
                    Dim shtDs As Short

                    ' Integer input gives -1, so it passes any range; input with decimals against
                    ' a range with none gives at least 1 > -1 and is rejected.
                    shtDs = txtSetDisp.Text.LastIndexOf(".")

                    shtDs = IIf(shtDs > -1, Len(txtSetDisp.Text) - 1 - shtDs, -1)

                    ' CSng throws on empty text or partial entries such as "-" or ".", which sends
                    ' them to the Catch branch.
                    sngDt = CSng(txtSetDisp.Text)

                    ' Both limits are inclusive.
                    If sngDt < OcK.SHI(DsNo).LowSet _
        Or sngDt > OcK.SHI(DsNo).HightSet _
        Or shtDs > shtSan Then

                        MsgBox(My.Resources.msgbox009)
                        ' Cancelling stops the OK click until the value is valid. The box takes the
                        ' focus back, so the next keypad press retakes its text and caret (LostFocus).
                        e.Cancel = True
                        txtArr.Item(intTabNo).Focus()
                        txtArr.Item(intTabNo).SelectAll()

                        Exit Sub
                    End If

                End If

            Catch s As Exception
                ' Conversion failures get the same message, cancellation and refocus as an
                ' out-of-range value.
                MsgBox(My.Resources.msgbox009)


                e.Cancel = True
                txtArr.Item(intTabNo).Focus()
                txtArr.Item(intTabNo).SelectAll()

            End Try
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Uses the same guard as Validating, so the display fields are only updated when the value was
    ''' actually checked.
    ''' </summary>
    Private Sub txtSetDisp_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles txtSetDisp.Validated
        '-----処理を中止しない場合は抜ける-----
        If Me.ActiveControl.CausesValidation = True Then
            If Me.CausesValidation = False Then Exit Sub
        Else
            Exit Sub
        End If


        If txtSetDisp.Text = "" Then

            ' Empty text is shown as 0.
            sngDt = 0

        Else

            '小数点以下桁数に併せる
            sngDt = sngDt * (10 ^ OcK.SHI(DsNo).DigitSet)

        End If

        '入力数値の表示
        txtValue.Text = sngDt.ToString

        '簡易表示用にも設定
        '下位4桁
        txtKekka.Text = Strings.Right("0000" & Hex(sngDt), 4)

    End Sub

    ''' <summary>
    ''' Also reached from Enter and Esc in the key handler through PerformClick; Cancel only closes.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles cmdOk.Click, cmdCancel.Click

        '要求区分名
        Select Case sender.name

            Case "cmdOk"

                If DataSD <> Val(txtValue.Text) Then

                    ' The item number, scaled value and hex text are all written together, and
                    ' only when the value has changed.
                    OcK.Sdt.shtKmk = Val(txtnCom.Text)

                    OcK.Sdt.shtData = Val(txtValue.Text)

                    OcK.Sdt.strData = txtKekka.Text
                    kmkneedsetdaisu = (DsNo)

                    'ステータス展開
                    MonStat = MonStat Or B10

                End If


            Case "cmdCancel"


        End Select

        '終了
        Me.Close()

    End Sub

    ''' <summary>
    ''' Keypad buttons take focus before their click, so the snapshot taken here is what cmd0_Click
    ''' edits.
    ''' </summary>
    Private Sub txtSetDisp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtSetDisp.LostFocus
        intTabNo = sender.tabIndex
        Call TextIchi()

    End Sub

    ''' <summary>
    ''' Partial entries "-", "-.", "." and "_" count as editable even though they are not numeric.
    ''' </summary>
    Private Sub TextIchi()

        TextSet = txtArr.Item(intTabNo).Text

        '数値でも符号・小数点のみでもない時は処理を終了する
        If IsNumeric(TextSet) = False _
        AndAlso TextSet <> "-" _
        AndAlso TextSet <> "-." _
        AndAlso TextSet <> "." _
        AndAlso TextSet <> "_" Then
            ' Any other non-numeric text is discarded, so the next edit starts from an empty
            ' string at position 0.
            intStart = 0
            intSel = 0
            TextLen = 0
            TextSet = Nothing
            Exit Sub

        End If

        intStart = txtArr.Item(intTabNo).SelectionStart
        intSel = txtArr.Item(intTabNo).SelectionLength

        TextLen = txtArr.Item(intTabNo).Text.Length

    End Sub

    ''' <summary>
    ''' Tags 0–9 insert digits, 10 a point, 11 toggles a leading sign, 12 deletes backward, 13
    ''' clears and 14 inserts "-" at the caret; tags 0–11 index NumButton.
    ''' </summary>
    Private Sub cmd0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd0.Click, cmd1.Click, _
                                                                        cmd2.Click, cmd3.Click, cmd4.Click, _
                                                                        cmd5.Click, cmd6.Click, cmd7.Click, _
                                                                        cmd8.Click, cmd9.Click, cmdDel.Click, _
                                                                        cmdCe.Click, cmdSign.Click, cmdTen.Click

        Dim NumButton() As Char = {"0", "1", "2", "3", "4", "5", _
                                   "6", "7", "8", "9", ".", "-"}
        Dim after As String
        Dim shtNo As Object

        ' Moves focus with blnMs as the direction before the edit is applied.
        Me.TopLevelControl.SelectNextControl(Me, blnMs, True, True, True)

        '選択ﾃｷｽﾄを取り除いたもの
        If TextLen <> 0 Then
            ' Removes the selection: "1234" with intStart 1 and intSel 2 gives "1" & "4" = "14".
            after = TextSet.Substring(0, intStart) & TextSet.Substring(intStart + intSel, TextLen - (intStart + intSel))
        Else
            after = ""
        End If

        '選択項目の取り出し
        shtNo = sender.tag

        If (0 <= shtNo And shtNo <= 9) = True Then

            ' When the box is full and nothing is selected, the text stays as it was and the
            ' decrement cancels the +1 below, so the caret does not move.
            If txtArr.Item(intTabNo).Text.Length >= txtArr.Item(intTabNo).MaxLength _
                AndAlso intSel = 0 Then
                '文字列が多い時
                '入力された文字列が表示可動数を超えせず
                '選択ﾃｷｽﾄが無い時はｶｰｿﾙ位置を前にする
                intStart -= 1
            Else
                ' Example: "14" with the caret at 1, pressing 7 gives "174" and a caret at 2.
                after = after.Insert(intStart, NumButton(CInt(sender.tag)))
            End If

        ElseIf shtNo = 10 Then
            '文字列が多い時
            If txtArr.Item(intTabNo).Text.Length >= txtArr.Item(intTabNo).MaxLength _
               AndAlso intSel = 0 _
        Then
                intStart -= 1
                '既に'.'が含まれている時
                'ｶｰｿﾙ位置を前にする
            ElseIf InStr(after, ".", vbTextCompare) <> 0 _
               AndAlso intSel = 0 _
            Then
                intStart -= 1

            Else
                after = after.Insert(intStart, NumButton(CInt(sender.tag)))

            End If
        ElseIf shtNo = 11 Then

            '符号反転
            '文字列が多い時
            If txtArr.Item(intTabNo).Text.Length >= txtArr.Item(intTabNo).MaxLength _
                 AndAlso txtArr.Item(intTabNo).Text.Substring(0, 1) <> "-" _
                 AndAlso intSel = 0 Then
                '符号が'-'でない時
                intStart -= 1
                '既に'-'が含まれている時
            ElseIf InStr(after, "-", vbTextCompare) <> 0 Then
                ' Drops the first character as the sign; intStart - 2 followed by the +1 below
                ' moves the caret one left, and Math.Max keeps it at 0 or above.
                after = after.Substring(1)
                intStart = Math.Max(-1, intStart - 2)

            Else
                ' The caret then moves right by one, so it stays after the same digit.
                after = after.Insert(0, NumButton(CInt(sender.tag)))

            End If

        ElseIf shtNo = 12 Then
            ' A selection was already removed from after, so only the caret is adjusted to the
            ' selection start.
            If after = "" OrElse intSel <> 0 Then

                intStart -= 1
            Else
                Select Case intStart
                    Case 0
                        after = after.Substring(1)
                    Case TextLen
                        after = after.Substring(0, TextLen - 1)
                    Case Else
                        ' Removes the character before the caret: "1234" with the caret at 2 gives
                        ' "134", with the caret at 2 - 2 + 1 = 1.
                        after = after.Substring(0, intStart - 1) & after.Substring(intStart)
                End Select
                intStart = Math.Max(-1, intStart - 2)
            End If
        ElseIf shtNo = 13 Then
            ' Clears everything; the caret ends at 0.
            after = ""
            intStart -= 1

        ElseIf shtNo = 14 Then

            '符号反転

            '文字列が多い時
            If txtArr.Item(intTabNo).Text.Length >= txtArr.Item(intTabNo).MaxLength _
                      AndAlso intSel = 0 Then
                '符号が'-'でない時
                intStart -= 1
            Else
                ' Unlike tag 11, this inserts at the caret instead of at position 0.
                after = after.Insert(intStart, "-")

            End If

        End If

        txtArr.Item(intTabNo).Text = after
        txtArr.Item(intTabNo).SelectionStart = intStart + 1
        txtArr.Item(intTabNo).SelectionLength = 0
        ' Marks the box modified so that Validating range-checks the new text.
        txtArr.Item(intTabNo).Modified = True

    End Sub

    ''' <summary>
    ''' Handles typed keys with the same rules as the keypad; the snapshot is taken fresh for each
    ''' key.
    ''' </summary>
    Private Sub txtSec_KeyPress(ByVal sender As Object, _
                                  ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                                  Handles txtSetDisp.KeyPress

        Dim after As String

        '-----キーイベントを回避-----
        If e.Handled = True Then Exit Sub

        intTabNo = sender.tabIndex

        Call TextIchi()

        '選択ﾃｷｽﾄを取り除いたもの
        If TextLen <> 0 Then

            after = TextSet.Substring(0, intStart) & TextSet.Substring(intStart + intSel, TextLen - (intStart + intSel))

        Else

            after = ""

        End If

        Select Case e.KeyChar

            Case "0" To "9"

                If txtArr.Item(intTabNo).Text.Length >= txtArr.Item(intTabNo).MaxLength _
                    AndAlso intSel = 0 Then
                    '文字列が多い時
                    '入力された文字列が表示可動数を超えせず
                    '選択ﾃｷｽﾄが無い時はｶｰｿﾙ位置を前にする
                    intStart -= 1
                Else
                    after = after.Insert(intStart, e.KeyChar)
                End If

            Case "-"     '符号反転

                '使用不可なら無視
                If cmdSign.Enabled = False Then
                    e.Handled = True
                    Exit Sub
                End If

                '文字列が多い時
                If txtArr.Item(intTabNo).Text.Length >= txtArr.Item(intTabNo).MaxLength _
                   AndAlso txtArr.Item(intTabNo).Text.Substring(0, 1) <> "-" _
                   AndAlso intSel = 0 Then
                    '符号が'-'でない時
                    intStart -= 1
                    '既に'-'が含まれている時
                ElseIf InStr(after, "-", vbTextCompare) <> 0 Then
                    after = after.Substring(1)
                    intStart = Math.Max(-1, intStart - 2)

                Else
                    after = after.Insert(0, e.KeyChar)

                End If

            Case "."

                '小数点以下が設定されていない時は無視
                If cmdTen.Enabled = False Then
                    e.Handled = True
                    Exit Sub
                End If

                '文字列が多い時
                If txtArr.Item(intTabNo).Text.Length >= txtArr.Item(intTabNo).MaxLength _
                    AndAlso intSel = 0 Then
                    '文字列が多い時
                    '入力された文字列が表示可動数を超えせず
                    '選択ﾃｷｽﾄが無い時はｶｰｿﾙ位置を前にする
                    intStart -= 1

                ElseIf InStr(after, ".", vbTextCompare) <> 0 _
                    AndAlso intSel = 0 Then
                    '既に'.'が含まれている時
                    'ｶｰｿﾙ位置を前にする
                    intStart -= 1

                Else
                    '既に'.'が含まれていない時
                    after = after.Insert(intStart, e.KeyChar)

                End If

            Case Chr(Keys.Back)

                If after = "" OrElse intSel <> 0 Then

                    intStart -= 1
                Else
                    Select Case intStart
                        Case 0
                            after = after.Substring(1)
                        Case TextLen
                            after = after.Substring(0, TextLen - 1)
                        Case Else
                            after = after.Substring(0, intStart - 1) & after.Substring(intStart)
                    End Select
                    intStart = Math.Max(-1, intStart - 2)
                End If


            ' The key is not inserted; the rewrite below still removes any selected text.
            Case "'"               'シングルクォーテーション無効

            Case "%"               'パーセント無効


            Case Chr(Keys.Escape)

                '[ESC]
                txtArr.Item(intTabNo).Modified = False
                cmdCancel.PerformClick()
                Exit Sub

            Case Chr(Keys.Enter)

                '[Enter]
                txtArr.Item(intTabNo).Modified = True
                cmdOk.PerformClick()
                Exit Sub

            Case Else
                ' Every other key is swallowed.
                e.Handled = True
                Exit Sub

        End Select

        txtArr.Item(intTabNo).Text = after
        txtArr.Item(intTabNo).SelectionStart = intStart + 1
        ' Refreshes the snapshot so a following keypad press starts from the new caret.
        Call TextIchi()
        txtArr.Item(intTabNo).Modified = True

        ' The text was already rebuilt, so the TextBox must not insert the key a second time.
        e.Handled = True

    End Sub
End Class
