Imports UnitSim

' Only one test of this collection runs at a time, and none alongside other classes: the program
' keeps its state (JIRPort, OCK, DataRD ...) in modules.
<CollectionDefinition("Device", DisableParallelization:=True)>
Public Class DeviceCollection
End Class

' The device jobs through the program's own Comcheck/Header/MainDisp code, against the units'
' stand-in: unit 0 new model, unit 1 old model, nothing at address 2.
<Collection("Device")>
Public Class DeviceTests
    Implements IDisposable

    Private ReadOnly line As UnitLine

    ''' <summary>
    ''' The listener is given port 0, so the system picks a free port. Unit 0 is new model and unit
    ''' 1 old, and NewOrOld is set to match them.
    ''' </summary>
    Public Sub New()
        UiThread.LoadItemTable()
        line = New UnitLine(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DadrJIR.dat"), 0, True, False)
        UiThread.ConnectTo(line)
        ConnectNo = 2
        kmkneedreadflg = False
        NewOrOld(0) = True
        NewOrOld(1) = False
    End Sub

    ''' <summary>
    ''' The port is closed before the listener stops, and ComStat goes back to 0, because module
    ''' state outlives this instance and the next test starts from it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        JIRPort.PortClose()
        ComStat = 0
        line.Dispose()
    End Sub

    <Fact>
    Public Sub SetComChk_FindsUnitsAtConsecutiveAddresses()
        Dim found As New List(Of Boolean)
        For adr = 0 To 2
            PortPr.SendAdr = adr
            OCK.Sdt.strAdr = Chr(&H20 + adr)
            found.Add(Comchk.SetComChk())
        Next
        Assert.Equal({True, True, False}, found)
    End Sub

    <Fact>
    Public Sub ComErrMk_ClassifiesEveryReply()
        Dim ask = Function(adr As Integer, cmd As String, item As String, data As String) CType(Comchk.ComErrMk(Comchk.SendDT(Chr(&H20 + adr), " ", cmd, item, data, 1)), Ecst)
        Assert.Equal(Ecst._OK, ask(0, " ", "0000", ""))
        Assert.Equal(Ecst._NonCmd, ask(0, "Z", "0000", ""))
        Assert.Equal(Ecst._NonItem, ask(0, " ", "0FFF", ""))
        Assert.Equal(Ecst._OutRange, ask(0, "P", "0001", "0026"))   ' sensor 38 of 0..37
        ' Busy is checked before the range, so the in-range value 0001 is refused with NAK 4 here
        ' and NAK 5 below.
        line.Units(0).Busy = "4"c
        Assert.Equal(Ecst._ATStat, ask(0, "P", "0001", "0001"))
        line.Units(0).Busy = "5"c
        Assert.Equal(Ecst._KeyStat, ask(0, "P", "0001", "0001"))
        Assert.Equal(Ecst._NonRespon, ask(2, " ", "0000", ""))
        ' A frame that starts with ESC rather than ACK or NAK is also classed as no response.
        Assert.Equal(Ecst._NonRespon, CType(Comchk.ComErrMk(Chr(27) & " 1" & Chr(3)), Ecst))
    End Sub

    <Fact>
    Public Sub ReadAllData_FillsDataRD_ForNewAndOldUnit()
        ' Item 9 is set negative to see the signed 16-bit word come back as -200 and not as 65336.
        line.SetWord(0, 9, -200)
        line.SetWord(0, 42, 1234)
        line.SetWord(1, 22, 300)
        line.SetWord(1, 42, 567)
        line.SetWord(1, 49, 23)
        DRAROTEC.My.MyProject.Forms.SubOpenDisp.OpenPrgBar.Maximum = 1000
        DRAROTEC.My.MyProject.Forms.SubOpenDisp.OpenPrgBar.Value = 0
        ReadAllData()
        Assert.Equal({"-200", "1234", "63"}, {DataRD(0, 9), DataRD(0, 42), DataRD(0, 49)})
        ' Item 8 is one the old model lacks, so for unit 1 DataRD holds the program's table value
        ' Com_Skc(8).
        Assert.Equal({"300", "567", CStr(Com_Skc(8)), "23"}, {DataRD(1, 22), DataRD(1, 42), DataRD(1, 8), DataRD(1, 49)})
        ' The start's model check (ConnectDaisu_Read): the old unit refuses item 49's new code.
        Assert.NotEqual(Ecst._OK, CType(Comchk.ComErrMk(Comchk.SendDT("!", " ", " ", Com_Kmknew(AdrNo_all - 1), "", 3)), Ecst))
    End Sub

    <Fact>
    Public Sub OneKmkSet_WritesValue_AndOutOfRangeIsRefused()
        OCK.Sdt.shtKmk = "22"
        ' 01F4 is 500. Unit 1 is the old model, so the item is addressed by its old code, and both
        ' the unit's word and DataRD take the value.
        Assert.True(Comchk.OneKmkSet(1, 22, Com_Kmkold(22), "01F4"))
        Assert.Equal({500S, 500S}, {line.GetWord(1, 22), CShort(DataRD(1, 22))})
        Assert.False(Comchk.OneKmkSet(1, 22, Com_Kmkold(22), "2711"))   ' 10001, above 10000
        Assert.Equal(500S, line.GetWord(1, 22))
    End Sub

    <Fact>
    Public Sub SetAllData_NewUnitInOneBlock_OldUnitItemByItem()
        ' SETDATA is indexed from 0, so SETDATA(u, i - 1) holds item i; index 21 is item 22.
        For u = 0 To 1
            For i = 1 To 39
                SETDATA(u, i - 1) = Com_Skc(i)
            Next
            SETDATA(u, 21) = 250    ' item 22
        Next
        SetAllData(0)
        Assert.False(seterror)
        SetAllData(1)
        Assert.False(seterror)
        Assert.Equal({250S, 250S}, {line.GetWord(0, 22), line.GetWord(1, 22)})
        ' The new unit gets items 1..39 in one T block from code 0001, then one P write to code
        ' 000C, and no other request.
        Assert.Equal({"T0001", "P000C"}, line.Units(0).Requests)
        ' Items 1..39 less the 15 old units lack, one "P" each.
        Assert.Equal(24, line.Units(1).Requests.Where(Function(r) r.StartsWith("P")).Count())
        ' This count equals the P count, so the old unit was sent no reads and no block writes.
        Assert.Equal(24, line.Units(1).Requests.Count)
    End Sub

    <Fact>
    Public Sub AllData_RD_ReadsItemChangedAtUnitKeys()
        ' ChangeAtKeys sets item 22 to 300, puts item 22's new code into item 45 and sets STATUS1
        ' bit 15, which ReadMainKmk then sees for unit 0.
        line.ChangeAtKeys(0, 22, 300)
        Dim m As New MainDisp
        m.ReadMainKmk()
        Assert.True(kmkneedreadflg)
        Assert.Equal(0, CInt(kmkneedreaddaisu))
        ' MainDisp's DOREAD step: item 45 names the changed item.
        Comchk.SendDT(" ", " ", " ", Com_Kmknew(45), "", 3)
        ' GetNData(Nothing, 1) takes the last reply's first field. Passing it through Val and Hex
        ' and padding it to four digits gives the code in the form Com_Kmknew holds, and its index
        ' there is the item number.
        Dim item = Array.IndexOf(Com_Kmknew, Right("0000" & Hex(Val("&H" + JIRPort.GetNData(Nothing, 1))), 4))
        Comchk.AllData_RD(0, item)
        Assert.Equal({"22", "300", "0"}, {CStr(item), DataRD(0, 22), CStr(STATUS1(0))})
        m.Dispose()
    End Sub

    <Fact>
    Public Sub ChangedItemRead_FromAUnitThatStoppedAnswering_LetsThePollingGoOn()
        Dim shown As Boolean
        UiThread.Run(
            Sub()
                ConnectNo = 3 : DemoFlg = False : NewOrOld(2) = True        ' nothing answers at address 2
                For u = 0 To 2 : DataRD(u, 1) = 0 : DataRD(u, 4) = 0 : Next
                UctCh.Clear() : ReDim OCK.UDS(2), OCK.SHI(2)
                ParaChk()
                ' Unit 2 named item 22 as changed at its keys (STATUS1 bit 15), then stopped answering.
                DataRD(2, 45) = Val("&H" & Com_Kmknew(22)) : kmkneedreaddaisu = 2 : kmkneedreadflg = True
                Dim f = UiThread.NewMainWindow()
                Try
                    Assert.True(UiThread.PumpUntil(Function() CommState = CState.DOREAD))
                    ' Unit 0's item 42 showing on panel 0 within 20 s proves the polling went on
                    ' past the unit that gave no answer.
                    line.SetWord(0, 42, 1234)
                    shown = UiThread.PumpUntil(Function() UctCh(0).lblPV_Text = "1234", 20000)
                Finally
                    kmkneedreadflg = False
                    UiThread.CloseMainWindow(f)
                End Try
            End Sub)
        Assert.True(shown)
    End Sub

    <Fact>
    Public Sub ReadMainKmk_StatusShow_ShowPvAndRangeOnPanels()
        ' OCK.UDS and OCK.SHI are sized for the two units, indexed 0..1, before ParaChk runs.
        ReDim OCK.UDS(1), OCK.SHI(1)
        DataRD(0, 1) = 0 : DataRD(0, 4) = 0 : DataRD(1, 1) = 0 : DataRD(1, 4) = 0
        ParaChk()
        Dim m As New MainDisp
        UctCh.Clear()
        UctCh.AddRange({New uctchannel, New uctchannel})
        line.SetWord(0, 42, 1234)
        line.SetWord(1, 42, 567)
        ' STATUS1 of the new unit, of the old unit, and what their panels then show.
        For Each c In {({0S, 0S, "1234", "567"}), ({&H10S, &H8S, "----U", "----U"}), ({&H20S, &H10S, "----D", "----D"})}
            line.SetWord(0, 46, c(0))
            line.SetWord(1, 46, c(1))
            m.ReadMainKmk()
            m.StatusShow()
            Assert.Equal({c(2), c(3)}, {UctCh(0).lblPV_Text, UctCh(1).lblPV_Text})
        Next
        ' UctCh is module state, and clearing it keeps these bare panels out of later tests.
        UctCh.Clear()
        m.Dispose()
    End Sub
End Class
