' Form for renaming each connected channel in a two-column grid showing the index and the name,
' filled on load from the shared channelname array for ConnectNo rows. On OK the names are checked
' for missing entries and duplicates. If they pass, they are copied back into channelname, saved
' per channel with SaveSetting, and pushed to the channel controls and to any open settings or
' load/save combo boxes. checkflag carries the validation result into FormClosing, which blocks
' closing while it is set.
Imports DRAROTEC.VarDeclare
Public Class SubSetName
    ''' <summary>
    ''' Stays True after a failed check, so FormClosing cancels every close until OK succeeds or
    ''' button1 clears it.
    ''' </summary>
    Dim checkflag As Boolean = False
    Private Sub SubSetName_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Text = My.Resources.Resources.SettingName_000_formSettingName
        button1.Text = My.Resources.Resources.SettingName_002_button1
        Column1.HeaderText = My.Resources.Resources.SettingName_003_Column1_HeaderText
        Column3.HeaderText = My.Resources.Resources.SettingName_005_Column3_HeaderText
        ' Rows are added first so the fill loop can address cells by (column, row).
        For i As Integer = 0 To ConnectNo - 1
            dataGridView1.Rows.Add()
        Next
        For i As Integer = 0 To ConnectNo - 1
            dataGridView1(0, i).Value = i
            dataGridView1(1, i).Value = channelname(i)
        Next
    End Sub
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        checkflag = False
        For i As Integer = 0 To ConnectNo - 1
            ' A missing name ends the scan. The inner loop compares each name with every later
            ' one, so names A, B, A flag row 0 against row 2.
            If dataGridView1(1, i).Value = Nothing Then
                checkflag = True
                Exit For
            End If
            For j As Integer = i + 1 To ConnectNo - 1
                If dataGridView1(1, i).Value = dataGridView1(1, j).Value Then
                    checkflag = True
                    Exit For
                End If
            Next
        Next
        If checkflag Then
            MsgBox(My.Resources.Resources.msgbox012, , My.Resources.Resources.msg000)
        Else
            Try
                ' channelname is updated first because the save and the refresh loops below all
                ' read it.
                For i As Integer = 0 To ConnectNo - 1
                    channelname(i) = dataGridView1(1, i).Value
                Next
                For ch As Integer = 0 To ConnectNo - 1
                    SaveSetting("TALVILIO LORBEVIO", REGNAME2, RegCN + ch.ToString, channelname(ch))
                Next
                For i As Integer = 0 To ConnectNo - 1
                    UctCh(i).grbChannel_Text = channelname(i)
                Next
                If SubsettingFormLoaded = True Then
                    For i As Integer = 0 To ConnectNo - 1
                        ' chnamechangeflg is True only while each combo item is replaced.
                        chnamechangeflg = True
                        My.Forms.SubSetting.cmbChanNo.Items(i) = channelname(i)
                        chnamechangeflg = False
                    Next
                End If
                If My.Forms.SubLoadSave.Visible Then
                    For i As Integer = 0 To ConnectNo - 1
                        My.Forms.SubLoadSave.cmbchanselect1.Items(i) = channelname(i)
                        My.Forms.SubLoadSave.cmbchanselect2.Items(i) = channelname(i)
                    Next
                End If
            Catch ex As Exception
            Finally
                Me.Close()
            End Try
        End If
    End Sub

    Private Sub SubSetName_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If checkflag = True Then
            e.Cancel = True
        Else
            checkflag = False
        End If
    End Sub

    Private Sub button1_Click(sender As System.Object, e As System.EventArgs) Handles button1.Click
        ' Clearing the flag lets the form close after a failed check, dropping the edits.
        checkflag = False
        Me.Close()
    End Sub
End Class
