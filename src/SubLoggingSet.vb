''' <summary>
''' Dialog that starts and stops CSV logging and saves the log file path, interval, continue mode
''' and running state to the registry through SaveSetting. It reads and writes state held outside
''' the form (Loging_savefile, Old_FileName, Loging_Time, loggingFlag, ContinueDTFlag, DemoFlg) and
''' passes the actual logging to MainDisp. The start handler chooses the file from that state. With
''' no file set, it asks for one, or in continue mode it uses a generated name. Otherwise it reuses
''' or confirms the previous file. Old_FileName changes only on start, so a file picked with the
''' folder button counts as new at the next start.
''' </summary>
Public Class SubLoggingSet

    ''' <summary>
    ''' Does nothing while logging already runs. Every path that goes on leaves Loging_savefile
    ''' equal to Old_FileName. A cancelled dialog or a No answer returns before any state or button
    ''' changes.
    ''' </summary>
    Private Sub btnLogStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogStart.Click
        Dim msgres As Short
        Dim dialog As New SaveFileDialog

        If Not loggingFlag Then
            ' Comparing a String to Nothing with = is true for both Nothing and an empty string,
            ' so an empty saved path also means no file has been chosen.
            If Loging_savefile = Nothing Then
                If Not ContinueDTFlag Then
                    msgres = MsgBox(My.Resources.SubLogging_msg111, MsgBoxStyle.OkOnly)
                    With dialog
                        .InitialDirectory = My.Application.Info.DirectoryPath + "\logging"
                        .Filter = "*.csv(csv file)|*.csv"
                        .DefaultExt = "csv"
                        If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
                            Loging_savefile = dialog.FileName
                            textboxLogName.Text = Loging_savefile
                            ' SaveSetting stores the value as a string under the given application
                            ' and section in the current user's registry, so the path survives a
                            ' restart.
                            SaveSetting("TALVILIO LORBEVIO", REGNAME2, "Loging_savefile", Loging_savefile)

                            Old_FileName = Loging_savefile
                        Else
                            Exit Sub
                        End If
                    End With
                Else
                    ' In continue mode no dialog is shown. The name comes from
                    ' MainDisp.Makelogname, and the dialog object only carries it into
                    ' Loging_savefile.
                    dialog.FileName = MainDisp.Makelogname
                    dialog.InitialDirectory = My.Application.Info.DirectoryPath + "\logging"

                    Loging_savefile = dialog.FileName
                    textboxLogName.Text = Loging_savefile
                    SaveSetting("TALVILIO LORBEVIO", REGNAME2, "Loging_savefile", Loging_savefile)
                    Old_FileName = Loging_savefile

                End If

            Else
                '前回と同じファイル
                If Loging_savefile = dialog.FileName Then
                    If Old_FileName = dialog.FileName Then
                        If ContinueDTFlag Then
                            dialog.FileName = Old_FileName
                            dialog.InitialDirectory = My.Application.Info.DirectoryPath + "\logging"
                            Loging_savefile = dialog.FileName
                            Old_FileName = Loging_savefile
                        Else
                            msgres = MsgBox(My.Resources.SubLogging_msg110, MsgBoxStyle.Question + MsgBoxStyle.YesNo)
                            Select Case msgres
                                ' With a Yes/No box no other value comes back, so there is no
                                ' Case Else.
                                Case MsgBoxResult.Yes                        '_6_はいが選択されたとき
                                    dialog.FileName = Old_FileName
                                    dialog.InitialDirectory = My.Application.Info.DirectoryPath + "\logging"
                                    Loging_savefile = dialog.FileName
                                    Old_FileName = Loging_savefile
                                Case MsgBoxResult.No                        '_7_いいえが選択されたとき
                                    MsgBox(My.Resources.SubLogging_msg111, MsgBoxStyle.OkOnly)
                                    Exit Sub
                            End Select
                        End If
                    Else
                        dialog.InitialDirectory = dialog.FileName
                        Loging_savefile = dialog.FileName
                        Old_FileName = Loging_savefile
                    End If
                ElseIf Loging_savefile = Old_FileName Then

                    If ContinueDTFlag Then
                        ' These assignments pass the path through the dialog and back, so
                        ' Loging_savefile and Old_FileName keep their value.
                        dialog.FileName = Loging_savefile
                        dialog.InitialDirectory = My.Application.Info.DirectoryPath + "\logging"
                        Loging_savefile = dialog.FileName
                        Old_FileName = Loging_savefile
                    Else
                        msgres = MsgBox(My.Resources.SubLogging_msg110, MsgBoxStyle.Question + MsgBoxStyle.YesNo)
                        Select Case msgres
                            Case MsgBoxResult.Yes                        '_6_はいが選択されたとき
                                dialog.FileName = Loging_savefile
                                dialog.InitialDirectory = My.Application.Info.DirectoryPath + "\logging"
                                Loging_savefile = dialog.FileName
                                Old_FileName = Loging_savefile
                            Case MsgBoxResult.No                        '_7_いいえが選択されたとき
                                MsgBox(My.Resources.SubLogging_msg111, MsgBoxStyle.OkOnly)
                                Exit Sub
                        End Select
                    End If
                Else
                    ' A file different from the last run is taken without a prompt and becomes the
                    ' new Old_FileName. For example, this happens with a file picked through
                    ' btnLogFoldSelect.
                    dialog.FileName = Loging_savefile
                    Old_FileName = Loging_savefile
                End If
            End If
            ' Start is disabled and Stop enabled before MainDisp.Logging and Next_time_make are
            ' called. loggingFlag turns True only after both return.
            LogStartflg = False
            btnLogStart.Enabled = False
            btnLogStop.Enabled = True
            MainDisp.Logging()
            MainDisp.Next_time_make()
            loggingFlag = True
            btnLogFoldSelect.Enabled = False

            ' Loging_Time is written under the key Log_flg, apart from the Logtime key that the
            ' interval control writes. The Boolean loggingFlag is stored as its string form.
            SaveSetting("TALVILIO LORBEVIO", REGNAME2, "Log_flg", Loging_Time)
            SaveSetting("TALVILIO LORBEVIO", REGNAME2, "loggingFlag", loggingFlag)
        End If
    End Sub

    Private Sub btnLogStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogStop.Click

        ' Stopping clears the persisted running flag, resets both log error flags and swaps the
        ' buttons back. Folder selection is enabled again.
        If loggingFlag Then
            loggingFlag = False
            SaveSetting("TALVILIO LORBEVIO", REGNAME2, "loggingFlag", loggingFlag)

            LogStartflg = False
            btnLogFoldSelect.Enabled = True
            LogErrflg1 = False
            LogErrflg2 = False
            btnLogStart.Enabled = True
            btnLogStop.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Picks a file without starting logging and without touching Old_FileName. At the next start
    ''' the path differs from Old_FileName and is used without asking. Cancel changes nothing.
    ''' </summary>
    Private Sub btnLogFoldSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogFoldSelect.Click
        Dim dialog As New SaveFileDialog

        With dialog
            .InitialDirectory = My.Application.Info.DirectoryPath + "\logging"
            .Filter = "*.csv(csv file)|*.csv"
            .DefaultExt = "csv"
            If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
                Loging_savefile = dialog.FileName
                textboxLogName.Text = Loging_savefile
                SaveSetting("TALVILIO LORBEVIO", REGNAME2, "Loging_savefile", Loging_savefile)
            End If
        End With

    End Sub

    Private Sub numUDLogTime_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles numUDLogTime.Validated

        ' Convert.ToInt16 rounds a fractional Decimal to the nearest even whole number, so 2.5
        ' gives 2 and 3.5 gives 4. It throws OverflowException outside -32768 to 32767.
        Loging_Time = Convert.ToInt16(Me.numUDLogTime.Value)
        SaveSetting("TALVILIO LORBEVIO", REGNAME2, "Logtime", Loging_Time)

    End Sub


    ''' <summary>
    ''' Captions come from localized resources, and the controls then mirror the shared state.
    ''' Setting numUDLogTime.Value throws ArgumentOutOfRangeException if Loging_Time is outside the
    ''' control's Minimum and Maximum.
    ''' </summary>
    Private Sub SubLoggingSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = My.Resources.SubLoggingSet00
        grblog.Text = My.Resources.SubLoggingSet01
        btnCancel.Text = My.Resources.SubLoadSave_04
        btnLogStart.Text = My.Resources.SubLoggingSet02
        btnLogStop.Text = My.Resources.SubLoggingSet03
        btnLogFoldSelect.Text = My.Resources.SubLoggingSet04
        lbllogtime.Text = My.Resources.SubLoggingSet05
        Label2.Text = My.Resources.SubLoggingSet06
        chkboxContinueDT.Text = My.Resources.SubLoggingSet07
        Label1.Text = My.Resources.SubLoggingSet08

        textboxLogName.Text = Loging_savefile
        Me.numUDLogTime.Value = Loging_Time

        ' The file can be changed only outside demo mode and while logging is stopped.
        If Not DemoFlg Then
            If loggingFlag Then
                btnLogFoldSelect.Enabled = False
            Else
                btnLogFoldSelect.Enabled = True
            End If
        Else
            btnLogFoldSelect.Enabled = False
        End If

        ' Setting Checked to a new value raises CheckedChanged, which writes ContinueDTFlag back
        ' to the registry.
        If ContinueDTFlag Then
            chkboxContinueDT.Checked = True
        Else
            chkboxContinueDT.Checked = False
        End If

        If loggingFlag Then
            btnLogStart.Enabled = False    '複数チェック防止
            btnLogStop.Enabled = True

        Else
            btnLogStart.Enabled = True
            btnLogStop.Enabled = False    '複数チェック防止

        End If

        ' Demo mode overrides the state above and disables both Start and Stop.
        If DemoFlg Then
            btnLogStart.Enabled = False
            btnLogStop.Enabled = False
        End If

    End Sub

    Private Sub chkboxContinueDT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkboxContinueDT.CheckedChanged

        ' The flag follows the box and is saved at once, so it applies to the next Start click
        ' even if the form is then closed with Cancel.
        If chkboxContinueDT.Checked Then
            ContinueDTFlag = True
        Else
            ContinueDTFlag = False
        End If

        SaveSetting("TALVILIO LORBEVIO", REGNAME2, "LogContinue", ContinueDTFlag)

    End Sub

    ''' <summary>
    ''' Cancel only closes the form. Changes already saved by the other handlers stay in effect.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
