Imports System.Threading

' Header.Main with no unit on the line (no COM port here): the open screen, its Demo and OK buttons,
' and the settings the start reads back.
Public Class StartTests

    <Fact>
    Public Sub Demo_on_the_open_screen_starts_demo_mode_with_the_saved_logging_settings()
        ' Minus one stays if no tick ever sees the main window online, so the first assertion
        ' fails instead of passing on a default value.
        Dim shownConnectNo As Integer = -1
        Dim shownPoint As String = Nothing, shownMain As MainDisp = Nothing
        UiThread.Run(
            Sub()
                ' SubLoggingSet saves the continue choice; the start must read it back.
                SaveSetting("TALVILIO LORBEVIO", "VELDEVEX-JIR01M", "loggingFlag", False)
                ' These module values may be left over from earlier tests, so they are reset
                ' before the logging form opens.
                Loging_Time = 1 : DemoFlg = False : UctCh.Clear()
                MyProject.Forms.SubLoggingSet.Show()
                ' Toggling and then setting True always ends on a change to True, whatever the box
                ' held before, so the form has a change to save.
                MyProject.Forms.SubLoggingSet.chkboxContinueDT.Checked = Not MyProject.Forms.SubLoggingSet.chkboxContinueDT.Checked
                MyProject.Forms.SubLoggingSet.chkboxContinueDT.Checked = True
                MyProject.Forms.SubLoggingSet.Close()
                ' With the flag cleared after the form saved it, only the start reading the
                ' setting back can make the last assertion pass.
                ContinueDTFlag = False
                ConnectNo = 0 : DemoFlg = False : AllDataLoadedFlg = False
                ' Started from another folder, with its folders already beside the program.
                For Each d In {"Logging", "Setdata", "History"}
                    IO.Directory.CreateDirectory(IO.Path.Combine(Application.StartupPath, d))
                Next
                ' The working directory is moved away from the program, so the start must find its
                ' folders beside the program, not in the current directory.
                ChDir(IO.Path.GetTempPath())

                ' Every 100 ms the timer closes message boxes, presses Demo while the
                ' communication panel shows, and records the main window once its polling reaches
                ' DOONLINEREAD.
                Using UiThread.AutoAnswer(
                    Sub()
                        If MyProject.Forms.SubOpenDisp.pnlCommCondition.Visible Then MyProject.Forms.SubOpenDisp.btnDemo.PerformClick()
                        Dim main = Application.OpenForms.OfType(Of MainDisp).FirstOrDefault()
                        If main IsNot Nothing AndAlso CommState = CState.DOONLINEREAD Then
                            shownConnectNo = ConnectNo
                            shownPoint = DataRD(0, 2)
                            shownMain = main
                            main.Close()
                        End If
                    End Sub)
                    Header.Main()
                End Using
                UiThread.StopPolling(shownMain)      ' a polling step that was running starts its timer again
            End Sub)

        Assert.Equal(1, shownConnectNo)
        ' The value shown for item 0 must equal the item table's Com_Skc(2) as text, and the next
        ' check makes sure that value is not zero.
        Assert.Equal(CStr(Com_Skc(2)), shownPoint)
        Assert.True(Com_Skc(2) <> 0)
        Assert.True(ContinueDTFlag)
    End Sub

    <Fact>
    Public Sub OK_on_the_open_screen_with_still_no_unit_asks_the_start_to_wait_again()
        UiThread.Run(
            Sub()
                ' Both values start cleared, so only the OK button can set waitendflg.
                ConnectNo = 0 : waitendflg = False
                JIRPort = New ShinkoComm_V203.STDComm
                Comchk.getcomproperty()
                MyProject.Forms.SubOpenDisp.Show()
                MyProject.Forms.SubOpenDisp.pnlCommCondition.Visible = True
                Using UiThread.AutoAnswer()
                    MyProject.Forms.SubOpenDisp.btnOK.PerformClick()
                End Using
                OpenDispClose = True
                MyProject.Forms.SubOpenDisp.Close()
            End Sub)

        Assert.True(waitendflg)
        Assert.Equal(0, ConnectNo)
    End Sub

    <Fact>
    Public Sub A_saved_read_values_choice_is_read_back_with_the_port_settings()
        ' The value is saved under the same names that getcomproperty reads, so "Yes" must turn
        ' the flag on.
        SaveSetting("TALVILIO LORBEVIO", "VELDEVEX-JIR01M", "ValueRead", "Yes")
        ValueReadFlg = False
        Comchk.getcomproperty()
        Assert.True(ValueReadFlg)
    End Sub

End Class
