Imports System.Threading

' The main window (MainDisp): built, loaded with its channel panels and menus, closed by File > Exit.
Public Class MainDispTests

    <Fact>
    Public Sub Main_window_shows_a_panel_per_unit_and_File_Exit_closes_it_releasing_the_program()
        ' The name is unique to this run, so the mutex is never shared with a running program or
        ' another test.
        Dim mutexName As String = "DRAROTEC-test-" & Guid.NewGuid().ToString()
        Dim panels As Integer, exitText As String = Nothing
        Dim closed As Boolean, timersStopped As Boolean
        UiThread.Run(
            Sub()
                ' This is demo mode with two units, so two panels are expected on the first tab.
                ConnectNo = 2 : DemoFlg = True
                UctCh.Clear()
                ReDim OCK.UDS(1), OCK.SHI(1)
                JIRPort = New ShinkoComm_V203.STDComm
                objMutex = New Mutex(False, mutexName)
                ' The UI thread holds the mutex, so the test thread's WaitOne at the end succeeds
                ' only if closing released it.
                objMutex.WaitOne(0)

                Dim f As New MainDisp
                f.Show()
                UiThread.WaitForPolling()
                panels = f.TabPage1.Controls.OfType(Of uctchannel).Count()
                exitText = f.ExitToolStripMenuItem.Text

                f.ExitToolStripMenuItem.PerformClick()
                closed = f.IsDisposed
                timersStopped = Not f.LoggingTimer.Enabled AndAlso Not f.TimerKoushin.Enabled
                UiThread.StopPolling(f)     ' a polling step that was running starts its timer again
            End Sub)

        Assert.Equal(2, panels)
        Assert.Equal(DRAROTEC.My.Resources.Resources.MainDisp01, exitText)
        Assert.True(closed)
        Assert.True(timersStopped)
        ' Released by the closing: another thread can take the single-instance mutex now.
        Using m As New Mutex(False, mutexName)
            Assert.True(m.WaitOne(0))
            m.ReleaseMutex()
        End Using
    End Sub

    <Fact>
    Public Sub Help_menu_hands_the_help_viewer_an_existing_help_file()
        Dim helpFile As String = Nothing
        ' With MONO_HELP_VIEWER set to true, the help call runs the Unix true command, which exits
        ' at once. No viewer opens, but the help file's path is still set.
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", "true")
        UiThread.WithMainWindow(1,
            Sub(f)
                f.HelpMToolStripMenuItem.PerformClick()
                helpFile = f.HelpProvider1.HelpNamespace
            End Sub)
        Assert.EndsWith("VELDEVEX-JIR01M_E.chm", helpFile)
        Assert.True(IO.File.Exists(helpFile))
    End Sub

End Class
