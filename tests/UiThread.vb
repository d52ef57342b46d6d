Imports System.Threading

' The program keeps its state in modules and its forms are default instances per thread: the tests
' run one at a time, each on a thread of its own.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module UiThread

    ''' <summary>Runs body on a new STA thread and rethrows what it threw.</summary>
    Friend Sub Run(body As Action)
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    body()
                                Catch ex As Exception
                                    failure = ex
                                End Try
                                ' Forms left open on a finished thread stall the next test's windows.
                                For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                    If Not f.InvokeRequired Then f.Dispose()
                                Next
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        If Not t.Join(120000) Then Throw New TimeoutException("UI thread did not finish")
        If failure IsNot Nothing Then Throw New Exception(failure.ToString(), failure)
    End Sub

    ''' <summary>Pumps messages until cond holds; False when ms run out first.</summary>
    Friend Function PumpUntil(cond As Func(Of Boolean), Optional ms As Integer = 10000) As Boolean
        Dim sw = Stopwatch.StartNew()
        While Not cond()
            If sw.ElapsedMilliseconds > ms Then Return False
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        Return True
    End Function

    ''' <summary>
    ''' Starts a UI timer that answers the program's message boxes (the default button) and runs
    ''' onTick on each tick; the caller disposes it.
    ''' </summary>
    Friend Function AutoAnswer(Optional onTick As Action = Nothing) As Windows.Forms.Timer
        Dim tm As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                    If f.GetType().Name.Contains("MessageBox") Then f.Close()
                                Next
                                If onTick IsNot Nothing Then onTick()
                            End Sub
        tm.Start()
        Return tm
    End Function

    ''' <summary>Header.Main's loading of the item table DadrJIR.dat into the Com_* tables.</summary>
    Friend Sub LoadItemTable()
        Dim i = 0
        Using r As New FileIO.TextFieldParser(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DadrJIR.dat"))
            r.SetDelimiters(",")
            While Not r.EndOfData
                Dim f = r.ReadFields()
                Com_Mno(i) = f(0) : Com_Kmkold(i) = f(1) : Com_Kmknew(i) = f(2)
                Com_Sbt(i) = Val("&H" + f(3)) : Com_Tbt(i) = Val("&H" + f(4))
                Com_Min(i) = Val(f(5)) : Com_Max(i) = Val(f(6)) : Com_Skc(i) = Val(f(7))
                i += 1
            End While
        End Using
    End Sub

    ''' <summary>The program's communication set-up (Comcheck.LoadComSet, Protocol_Update1) on a new port to the units' stand-in.</summary>
    Friend Sub ConnectTo(line As UnitSim.UnitLine)
        JIRPort = New ShinkoComm_V203.STDComm
        ComStat = 0
        PortPr.Port = "127.0.0.1:" & line.Port : PortPr.Speed = "9600" : PortPr.Protocol = 0 : PortPr.SendAdr = "0"
        Comchk.LoadComSet()
        Comchk.Protocol_Update1()
    End Sub

    ''' <summary>Shows a new main window, holding the single-instance mutex its closing releases.</summary>
    Friend Function NewMainWindow() As MainDisp
        objMutex = New Threading.Mutex(False, "DRAROTEC-test-" & Guid.NewGuid().ToString())
        objMutex.WaitOne(0)
        Dim f As New MainDisp
        f.Show()
        Return f
    End Function

    ''' <summary>Waits until a new main window's polling has loaded its data and reached the online step; fails if it does not.</summary>
    Friend Sub WaitForPolling()
        Assert.True(PumpUntil(Function() CommState = CState.DOONLINEREAD), "the main window's polling did not reach DOONLINEREAD")
    End Sub

    ''' <summary>Stops a main window's polling once no polling step runs: a step in progress would start its timer again.</summary>
    Friend Function StopPolling(f As MainDisp) As Timers.Timer
        Dim field = Function(n As String) GetType(MainDisp).GetField(n, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
        Dim timer = CType(field("MainTimer"), Timers.Timer)
        Do
            timer.Stop()
            UiThread.PumpUntil(Function() False, 300)
        Loop While CBool(field("MainTimerFlag")) OrElse timer.Enabled
        Return timer
    End Function

    ''' <summary>Closes a main window once no polling step runs.</summary>
    Friend Sub CloseMainWindow(f As MainDisp)
        StopPolling(f)
        f.Close()
    End Sub

    ''' <summary>A loaded main window (demo data) with that many new-model units, its refresh service running.</summary>
    Friend Sub WithMainWindow(units As Integer, body As Action(Of MainDisp))
        UiThread.Run(
            Sub()
                ConnectNo = units : DemoFlg = True : NewOrOld(0) = True : NewOrOld(1) = True
                UctCh.Clear()
                ReDim OCK.UDS(units - 1), OCK.SHI(units - 1)
                JIRPort = New ShinkoComm_V203.STDComm
                Dim f = NewMainWindow()
                WaitForPolling()
                tuushinOKDsNo(0) = True : STATUS1(0) = 0
                f.TimerKoushin.Start()
                Try
                    body(f)
                Finally
                    If Not f.IsDisposed Then CloseMainWindow(f)
                End Try
            End Sub)
    End Sub

End Module
