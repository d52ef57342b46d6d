''' <summary>
''' Asks for the stored password and, when it matches, closes itself and opens one of two settings
''' forms. On load, the stored value is read from the application's registry settings. Enter and Esc
''' in the text box act as the OK and Cancel buttons. OK checks the entry against the stored value
''' and picks the next form from the number in txtFOpen.
''' </summary>
Public Class SubPassInput
    Dim Pass As String

    '■パスワードセットのロード時の処理
    Private Sub PassInput_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' Reads the value that SubPassSet writes under the same key; when nothing has been saved
        ' yet, the default is an empty string.
        Pass = GetSetting("TALVILIO LORBEVIO", REGNAME2, Now_Pass, "")

    End Sub

    '■パスワード入力時の処理
    Private Sub txtPassword_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress

        Const NLINE As Char = ChrW(13)                 '改行文字
        Const NESC As Char = ChrW(27)                  'Esc文字

        ' A key that an earlier handler already marked as handled is ignored, so it cannot trigger
        ' a button as well.
        If e.Handled = True Then '既に入力チェックで使われていたらここで抜けます
            Exit Sub
        End If
        ' Only Esc and Enter are mapped to buttons; any other character reaches the text box
        ' unchanged.
        Select Case e.KeyChar
            Case NESC
                btnCancel.PerformClick() 'キャンセルボタンが押された状態にします
            Case NLINE
                btnOK.PerformClick() 'OKボタンが押された状態にします
        End Select

    End Sub

    '■入力画面ロード時の処理
    Private Sub SubPassInput_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        btnCancel.Text = My.Resources.Form000
        Me.Text = My.Resources.PasswordInput_000_formPasswordInput
        labelPassword.Text = My.Resources.PasswordInput_001_labelPassword

    End Sub

    '■キャンセルボタンクリック時の処理
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    '■ＯＫボタンクリック時の処理
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' On a mismatch, the form stays open and the entry is selected, so the next keystrokes
        ' replace it.
        If Not PassMatch(Pass, txtPassword.Text) Then
            MsgBox(My.Resources.msgbox010, MsgBoxStyle.OkOnly, My.Resources.msgbox011)
            txtPassword.Focus()
            txtPassword.SelectAll()

        Else
            ' The form closes before the next form opens, and the Or adds these bits to RunStat
            ' without clearing any bits already set.
            Me.Close()
            'パスワードが正しければ処理終了
            RunStat = RunStat Or 4128

            ' Val returns 0 for empty or non-numeric text, so such text opens SubSetName as a
            ' modal dialog; any value other than 0 or 1 opens nothing.
            Select Case Val(txtFOpen.Text)
                Case 0
                    SubSetName.ShowDialog()
                Case 1
                    SubSetting.Show()
                    SubsettingFormOpenFlg = True
            End Select
        End If

    End Sub

End Class
