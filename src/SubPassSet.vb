''' <summary>
''' Lets the user replace the stored password after giving either the current password or the master
''' password. On load, both stored values are read from the registry settings. OK works in two
''' rounds: the first correct entry reveals the new-password fields, and a later OK saves the new
''' password once both copies agree. The saved value goes under the key that SubPassInput reads.
''' </summary>
Public Class SubPassSet
    Dim NowPass As String
    Dim MasterPass As String
    Dim NewPass1 As String
    Dim NewPass2 As String

    '■パスワードセット画面ロード時の処理
    Private Sub SubPassSet_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Me.Text = My.Resources.PasswordSet_000_formPasswordSet
        lblNowPassword.Text = My.Resources.PasswordSet_003_lblNowPassword
        lblNewPassword1.Text = My.Resources.PasswordSet_001_lblNewPassword1
        lblNewPassword2.Text = My.Resources.PasswordSet_002_lblNewPassword2
        btnCancel.Text = My.Resources.Form000

    End Sub

    '■パスワードロード時の処理
    Private Sub Sub_Password_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' An empty string here means no password has been saved yet.
        NowPass = GetSetting("TALVILIO LORBEVIO", REGNAME2, Now_Pass, "")
        ' The master password is a setting of its own; unset (empty) it opens nothing.
        MasterPass = GetSetting("TALVILIO LORBEVIO", REGNAME2, "MasterPass", "")

    End Sub

    '■ＯＫボタンクリック時の処理
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Each press of OK checks the current-password box again, so clearing it before the second
        ' round fails with the same message.
        If PassMatch(NowPass, txtNowPassword.Text) OrElse (MasterPass <> "" AndAlso PassMatch(MasterPass, txtNowPassword.Text)) Then
            ' Hidden new-password fields mark the first round; this branch only reveals them and
            ' saves nothing.
            If txtNewPassword1.Visible = False Then
                txtNewPassword1.Visible = True
                lblNewPassword1.Visible = True
                txtNewPassword2.Visible = True
                lblNewPassword2.Visible = True
                txtNewPassword1.Focus()
            Else
                ' The two new entries must be identical, and this case reuses the same message as
                ' a wrong password.
                If txtNewPassword1.Text <> txtNewPassword2.Text Then
                    MsgBox(My.Resources.msgbox010, MsgBoxStyle.OkOnly, My.Resources.msgbox011)
                    txtNewPassword1.Focus()
                    txtNewPassword2.SelectAll()
                Else
                    ' Stores the hash of the new password, not the text, under the same key that
                    ' both forms read.
                    SaveSetting("TALVILIO LORBEVIO", REGNAME2, Now_Pass, PassHash(txtNewPassword1.Text))
                    Me.Close()


                End If
            End If
        Else
            ' Neither the current password nor a non-empty master password matched, so the entry
            ' is selected for retyping.
            MsgBox(My.Resources.msgbox010, MsgBoxStyle.OkOnly, My.Resources.msgbox011)
            txtNowPassword.Select()
        End If

    End Sub

    '■キャンセルボタンクリック時の処理
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

End Class
