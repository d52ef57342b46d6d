Imports System.Reflection
Imports UnitSim

' Setting data files (User > Setting data save/load): the per-channel and all-channel screens used
' through their buttons, with the file dialogs and message boxes answered as a user would, and the
' main window's polling writing what was loaded to the units' stand-in (two new-model units).
<Collection("Device")>
Public Class ScreenFilesTests

    ''' <summary>
    ''' Setdata and DadrJIR.dat are looked for beside the test assembly.
    ''' </summary>
    Private Shared ReadOnly BinDir As String = AppDomain.CurrentDomain.BaseDirectory

    ' Answers each message box with Yes (or OK), keeping its text in shown, and each file dialog
    ' with fileName.
    Private Shared Function Answer(fileName As String, shown As List(Of String)) As Windows.Forms.Timer
        ' A Windows Forms timer ticks on the UI thread, so it can answer dialogs that a clicked
        ' button shows modally while the click is still running. Callers dispose it with Using,
        ' which stops the answering.
        Dim tm As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                ' OpenForms is copied to an array first, because clicking a button
                                ' closes a form and changes the collection while it is being
                                ' enumerated.
                                For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                    ' Message boxes and file dialogs are found by their internal
                                    ' type names and their text by a non-public field, so this
                                    ' depends on the WinForms implementation the tests run on.
                                    If f.GetType().Name = "MessageBoxForm" Then
                                        shown.Add(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                                        f.Controls.OfType(Of Button).First(Function(b) b.Text = "Yes" OrElse b.Text = "OK").PerformClick()
                                    ElseIf f.GetType().Name = "DialogForm" Then
                                        ' Of the dialog's combo boxes, only the editable one of
                                        ' exactly type ComboBox takes the file name; derived combo
                                        ' types are passed over.
                                        f.Controls.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                                        CType(f.AcceptButton, Button).PerformClick()
                                    End If
                                Next
                            End Sub
        tm.Start()
        Return tm
    End Function

    ' Header.Main's item table and communication set-up, two online units, then the main window
    ' polling them (not demo).
    Private Shared Sub WithUnits(body As Action(Of UnitLine, MainDisp))
        ' Both units are new model here, and the listener is disposed only after the UI work ends.
        Using line As New UnitLine(IO.Path.Combine(BinDir, "DadrJIR.dat"), 0, True, True)
            UiThread.Run(
                Sub()
                    UiThread.LoadItemTable()
                    UiThread.ConnectTo(line)
                    ConnectNo = 2 : DemoFlg = False : SettingChanNoSelect = 0 : SubsettingFormOpenFlg = False
                    MonStat = 0 : kmkneedreadflg = False : allkmkneedreadflg = False : loggingFlag = False
                    For u = 0 To 1
                        NewOrOld(u) = True : tuushinOKDsNo(u) = True
                        ' Every item of both units starts at its table value Com_Skc, so a save
                        ' writes known values apart from those a test changes.
                        For i = 1 To 49 : DataRD(u, i) = Com_Skc(i) : Next
                    Next
                    UctCh.Clear()
                    ReDim OCK.UDS(1), OCK.SHI(1)
                    ' The save and load screens work in Setdata beside the program, so the folder
                    ' is created first.
                    IO.Directory.CreateDirectory(IO.Path.Combine(BinDir, "Setdata"))
                    Dim f = UiThread.NewMainWindow()
                    Try
                        body(line, f)
                    Finally
                        ' The window is closed and ComStat reset even when an assertion fails, so
                        ' the next test starts with no main window and ComStat 0.
                        UiThread.CloseMainWindow(f)
                        ComStat = 0
                    End Try
                End Sub)
        End Using
    End Sub

    Private Shared Sub Remove(name As String)
        Dim p = IO.Path.Combine(BinDir, "Setdata", name)
        ' Attributes are reset first because File.Delete fails on a read-only file.
        If IO.File.Exists(p) Then IO.File.SetAttributes(p, IO.FileAttributes.Normal) : IO.File.Delete(p)
    End Sub

    <Fact>
    Public Sub PerChannel_Save_Load_and_Move_write_the_settings_to_the_chosen_unit()
        Dim shown As New List(Of String), saved As String() = Nothing
        WithUnits(
            Sub(line, main)
                ' In the saved file, line k (from 0) holds item k + 1, so items 2 and 22 come back
                ' as saved(1) and saved(21), and saved(47) is item 48 at its table value.
                DataRD(0, 2) = "-150" : DataRD(0, 22) = "250"
                Remove("ch0.dat")
                main.PerChannelToolStripMenuItem.PerformClick()
                Dim s = MyProject.Forms.SubLoadSave
                Using Answer("ch0.dat", shown)
                    ' OpenLogFolderbtn saves: the timer gives the file dialog ch0.dat and answers
                    ' the message box.
                    s.OpenLogFolderbtn.PerformClick()
                    saved = IO.File.ReadAllLines(IO.Path.Combine(BinDir, "Setdata", "ch0.dat"))
                    s.cmbchanselect1.SelectedIndex = 1
                    s.btnLoad.PerformClick()
                    ' The wait ends once unit 1's item 22 holds 250 and the &H400 bit of MonStat
                    ' is clear again.
                    UiThread.PumpUntil(Function() line.GetWord(1, 22) = 250 AndAlso (MonStat And &H400) = 0)
                    Assert.Equal({-150S, 250S}, {line.GetWord(1, 2), line.GetWord(1, 22)})
                    ' The load reached unit 1 as a block write starting at code 0001.
                    Assert.Contains("T0001", line.Units(1).Requests)
                    ' Move: unit 0's settings straight to unit 1.
                    DataRD(0, 23) = "77"
                    ' Move copies unit 0's DataRD to unit 1 with no file in between, so item 23's
                    ' 77 appears at unit 1.
                    s.cmbchanselect1.SelectedIndex = 0 : s.cmbchanselect2.SelectedIndex = 1
                    s.BtnMove.PerformClick()
                    UiThread.PumpUntil(Function() line.GetWord(1, 23) = 77 AndAlso (MonStat And &H400) = 0)
                    Assert.Equal(77S, line.GetWord(1, 23))
                End Using
                s.Close()
            End Sub)
        Assert.Equal({"-150", "250", "1000"}, {saved(1), saved(21), saved(47)})
        Assert.Equal({DRAROTEC.My.Resources.Resources.msgbox016, DRAROTEC.My.Resources.Resources.msgbox021}, shown)
    End Sub

    <Fact>
    Public Sub Load_refuses_a_file_of_the_other_kind_with_its_message_and_takes_none_of_its_values()
        Dim shown As New List(Of String), untouched As New List(Of Boolean)
        Remove("two.dat") : Remove("one.dat")
        ' two.dat holds 98 lines, two channels of 49, which is the all-channel kind. one.dat holds
        ' 49 lines, one channel. Each file is offered to the screen of the other kind.
        IO.File.WriteAllText(IO.Path.Combine(BinDir, "Setdata", "two.dat"), String.Join(vbCrLf, Enumerable.Repeat("1000", 98)) & vbCrLf)
        IO.File.WriteAllText(IO.Path.Combine(BinDir, "Setdata", "one.dat"), String.Join(vbCrLf, Enumerable.Repeat("7", 49)) & vbCrLf)
        UiThread.Run(
            Sub()
                ConnectNo = 2 : DemoFlg = False : SettingChanNoSelect = 0 : MonStat = 0 : channelname(0) = "A" : channelname(1) = "B"
                ' SETDATA(0, 0) is set to Nothing so that any value a refused load took would
                ' show.
                SETDATA(0, 0) = Nothing
                Dim s = MyProject.Forms.SubLoadSave
                s.Show()
                Using Answer("two.dat", shown)
                    s.btnLoad.PerformClick()
                End Using
                s.Close()
                untouched.Add(SETDATA(0, 0) Is Nothing)
                Dim m = MyProject.Forms.SubLoadSavemulti
                m.Show()
                Using Answer("one.dat", shown)
                    m.LoadBtnMul.PerformClick()
                End Using
                m.Close()
                untouched.Add(SETDATA(0, 0) Is Nothing)
            End Sub)
        Assert.Equal({DRAROTEC.My.Resources.Resources.msgbox016, DRAROTEC.My.Resources.Resources.msgbox017,
                      DRAROTEC.My.Resources.Resources.msgbox018, DRAROTEC.My.Resources.Resources.msgbox019}, shown)
        Assert.Equal({True, True}, untouched)
        Assert.Equal(0, MonStat And &H420)
    End Sub

    <Fact>
    Public Sub AllChannel_Save_then_Load_writes_every_unit_its_own_settings()
        Dim shown As New List(Of String)
        WithUnits(
            Sub(line, main)
                ' Each unit gets different values, to show that each takes its own part of the
                ' file and not the other's.
                DataRD(0, 22) = "250" : DataRD(1, 22) = "260" : DataRD(1, 2) = "-150"
                Remove("all.dat")
                main.AllChannelAToolStripMenuItem.PerformClick()
                Dim s = MyProject.Forms.SubLoadSavemulti
                Using Answer("all.dat", shown)
                    s.OpenLogFolderbtn.PerformClick()
                    ' The same file name answers both the save and the load, so the load reads
                    ' what was just saved.
                    s.LoadBtnMul.PerformClick()
                    UiThread.PumpUntil(Function() line.GetWord(1, 22) = 260 AndAlso (MonStat And &H400) = 0)
                End Using
                Assert.Equal({250S, 260S, -150S}, {line.GetWord(0, 22), line.GetWord(1, 22), line.GetWord(1, 2)})
                ' A shorter file (the second channel ends after its settings, items 1 to 39) loads too.
                Dim items = Function(count As Integer, changed As Integer, value As String) Enumerable.Range(1, count).Select(Function(i) If(i = changed, value, CStr(Com_Skc(i))))
                Remove("short.dat")
                ' short.dat has 88 lines: 49 for channel 0 with item 22 at 240, then 39 for
                ' channel 1 with item 22 at 230. items(count, changed, value) gives items 1..count
                ' at their table values with one of them changed.
                IO.File.WriteAllText(IO.Path.Combine(BinDir, "Setdata", "short.dat"), String.Join(vbCrLf, items(49, 22, "240").Concat(items(39, 22, "230"))) & vbCrLf)
                Using Answer("short.dat", shown)
                    s.LoadBtnMul.PerformClick()
                    UiThread.PumpUntil(Function() line.GetWord(1, 22) = 230 AndAlso (MonStat And &H400) = 0)
                End Using
                Assert.Equal({240S, 230S}, {line.GetWord(0, 22), line.GetWord(1, 22)})
                s.Close()
            End Sub)
        Assert.Equal({DRAROTEC.My.Resources.Resources.msgbox018, DRAROTEC.My.Resources.Resources.msgbox018}, shown)
    End Sub

End Class
