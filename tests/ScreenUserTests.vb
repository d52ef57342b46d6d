Imports System.Threading

' The screens a user reaches from the main window's menus: channel names, data logging, alarm
' history, password registration and the communication panel.
Public Class ScreenUserTests

    Private Const App As String = "TALVILIO LORBEVIO"
    Private Const Sect As String = "VELDEVEX-JIR01M"

    ' A loaded main window in demo mode with count units, closed after body.
    Private Shared Sub WithMainWindow(count As Integer, body As Action(Of MainDisp))
        UiThread.Run(
            Sub()
                ConnectNo = count : DemoFlg = True : SubsettingFormLoaded = False
                UctCh.Clear()
                ReDim OCK.UDS(count - 1), OCK.SHI(count - 1)
                JIRPort = New ShinkoComm_V203.STDComm
                objMutex = New Mutex(False, "DRAROTEC-test-" & Guid.NewGuid().ToString())
                objMutex.WaitOne(0)
                Dim f As New MainDisp
                f.Show()
                UiThread.PumpUntil(Function() CommState = CState.DOONLINEREAD, 3000)
                Try
                    body(f)
                Finally
                    For Each o As Form In Application.OpenForms.Cast(Of Form).ToArray()
                        If o IsNot f Then o.Close()
                    Next
                    f.Close()
                End Try
            End Sub)
    End Sub

    ' Closes the program's message boxes and notes their captions.
    Private Shared Function Answer(seen As List(Of String)) As Windows.Forms.Timer
        Dim tm As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                    If f.GetType().Name.Contains("MessageBox") Then seen.Add(f.Text) : f.Close()
                                Next
                            End Sub
        tm.Start()
        Return tm
    End Function

    <Fact>
    Public Sub Channel_names_are_saved_shown_on_the_panels_and_read_back_at_the_next_start()
        Dim shown As String() = Nothing, readBack As String() = Nothing
        SaveSetting(App, Sect, "NowPass", "")
        WithMainWindow(2,
            Sub(f)
                f.ChannelNameRegistrationNToolStripMenuItem.PerformClick()
                Dim grid = CType(MyProject.Forms.SubSetName.Controls.Find("dataGridView1", True)(0), DataGridView)
                grid(1, 0).Value = "Oven A"
                grid(1, 1).Value = "Oven B"
                MyProject.Forms.SubSetName.btnOK.PerformClick()
                shown = UctCh.Select(Function(u) u.grbChannel_Text).ToArray()
            End Sub)
        WithMainWindow(2, Sub(f) readBack = UctCh.Select(Function(u) u.grbChannel_Text).ToArray())

        Assert.Equal({"Oven A", "Oven B"}, shown)
        Assert.Equal({"Oven A", "Oven B"}, readBack)
    End Sub

    <Fact>
    Public Sub A_blank_or_duplicate_channel_name_is_refused_with_its_message()
        Dim seen As New List(Of String), stillOpen As Boolean, closedByCancel As Boolean, shown As String() = Nothing
        SaveSetting(App, Sect, "NowPass", "")
        SaveSetting(App, Sect, "ChannelName1", "Kept")
        WithMainWindow(2,
            Sub(f)
                f.ChannelNameRegistrationNToolStripMenuItem.PerformClick()
                Dim grid = CType(MyProject.Forms.SubSetName.Controls.Find("dataGridView1", True)(0), DataGridView)
                Using Answer(seen)
                    grid(1, 0).Value = ""
                    MyProject.Forms.SubSetName.btnOK.PerformClick()
                    grid(1, 0).Value = "Kept"
                    MyProject.Forms.SubSetName.btnOK.PerformClick()
                End Using
                stillOpen = MyProject.Forms.SubSetName.Visible
                shown = UctCh.Select(Function(u) u.grbChannel_Text).ToArray()
                MyProject.Forms.SubSetName.button1.PerformClick()
                closedByCancel = Not Application.OpenForms.OfType(Of SubSetName).Any()
            End Sub)

        Assert.Equal({DRAROTEC.My.Resources.Resources.msg000, DRAROTEC.My.Resources.Resources.msg000}, seen)
        Assert.True(stillOpen)
        Assert.True(closedByCancel)
        Assert.Equal("Kept", shown(1))
        Assert.NotEqual("Kept", shown(0))
    End Sub

    <Fact>
    Public Sub With_a_password_stored_Channel_name_opens_only_after_the_right_one()
        Dim seen As New List(Of String), nameOpenedEarly As Boolean, nameOpened As Boolean
        SaveSetting(App, Sect, "NowPass", "pw")
        WithMainWindow(1,
            Sub(f)
                f.ChannelNameRegistrationNToolStripMenuItem.PerformClick()
                nameOpenedEarly = Application.OpenForms.OfType(Of SubSetName).Any()
                Using Answer(seen)
                    MyProject.Forms.SubPassInput.txtPassword.Text = "wrong"
                    MyProject.Forms.SubPassInput.btnOK.PerformClick()
                End Using
                Using UiThread.AutoAnswer(
                    Sub()
                        Dim d = Application.OpenForms.OfType(Of SubSetName).FirstOrDefault(Function(o) o.Modal)
                        If d IsNot Nothing Then nameOpened = True : d.button1.PerformClick()
                    End Sub)
                    MyProject.Forms.SubPassInput.txtPassword.Text = "pw"
                    MyProject.Forms.SubPassInput.btnOK.PerformClick()
                End Using
            End Sub)
        SaveSetting(App, Sect, "NowPass", "")

        Assert.False(nameOpenedEarly)
        Assert.Equal({DRAROTEC.My.Resources.Resources.msgbox011}, seen)
        Assert.True(nameOpened)
    End Sub

End Class
