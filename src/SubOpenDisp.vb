Public Class SubOpenDisp

    Private Sub SubOpenDisp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = My.Resources.msg000
        Me.lblMsg.Text = My.Resources.ReadDisp_002_lblMsg
        lblCommPort.Text = My.Resources.com01
        lblCommSpeed.Text = My.Resources.com02
        lblReading.Text = My.Resources.com03
        ' Index 0 is com04 and index 1 is com05, as on the main window's panel.
        Me.cmbValueRead.Items.Clear()
        Me.cmbValueRead.Items.Add(My.Resources.com04)
        Me.cmbValueRead.Items.Add(My.Resources.com05)
        Application.UseWaitCursor = True

    End Sub

    '■通信設定パネル表示時の処理 (Header shows it after getcomproperty has read the settings)
    Private Sub pnlCommCondition_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlCommCondition.VisibleChanged

        If pnlCommCondition.Visible Then
            cmbPort.SelectedIndex = Math.Max(0, cmbPort.Items.IndexOf(PortPr.Port))
            cmbSpeed.SelectedIndex = Math.Max(0, cmbSpeed.Items.IndexOf(PortPr.Speed))
            cmbValueRead.SelectedIndex = IIf(ValueReadFlg, 0, 1)
        End If

    End Sub

    '■ＯＫボタンクリック時の処理
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        PortPr.Port = cmbPort.Text
        PortPr.Speed = cmbSpeed.Text
        ValueReadFlg = (cmbValueRead.SelectedIndex = 0)
        Comchk.savecomset()

        Application.UseWaitCursor = True
        Me.Cursor = Cursors.WaitCursor
        ConnectDaisu_Read()
        Me.Cursor = Cursors.Arrow
        Application.UseWaitCursor = False
        ' Still no unit: Header.Main shows its message again and waits.
        If ConnectNo = 0 Then
            waitendflg = True
        End If

    End Sub

    '■デモボタンクリック時の処理
    Private Sub btnDemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDemo.Click

        DemoFlg = True

    End Sub

    '■フォームクローズ時の処理 (closed by hand, not by the program)
    Private Sub SubOpenDisp_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        If OpenDispClose = False Then
            End
        End If

    End Sub

End Class
