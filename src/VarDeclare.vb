''' <summary>
''' Declares the program-wide shared state for a program that talks to a set of units over a serial
''' link and shows their values in Windows Forms. The state covers link settings, protocol control
''' codes, reply status codes, per-unit and per-item data grids, and lists of form controls. Every
''' field is module-level, so any form or routine reads and writes the same values without passing
''' them around. Per-unit arrays are sized from Maxdaisu (95 slots) and per-item arrays from
''' AdrNo_all (51 slots), and those sizes are fixed when the module first initializes. Many Boolean
''' and Short fields serve as flags, so their meaning depends on the order in which other code sets
''' and clears them.
''' </summary>
Module VarDeclare

    ''' <summary>
    ''' Pairs the text of a read request with the text of a write request, so a SENDDT can carry
    ''' both directions of one command in its strCommand field.
    ''' </summary>
    Structure CMD_RW

        Dim Read As String
        Dim Write As String

    End Structure

    ''' <summary>
    ''' Mixes reply status codes and control modes in one enum, and OCKTYPE uses it for both GetOK
    ''' and PID. Members without a value count up from the one before, so _NonCmd through _NonRespon
    ''' become 1 to 6 and _P through _PID become 1 to 4. Several names therefore share a number:
    ''' _empty and _NonRespon are both 6, and _OK and _OnOff are both 0, so a comparison against one
    ''' name also matches the other.
    ''' </summary>
    Enum Ecst
        ''' <summary>
        ''' _NG is set to 99, away from the counted codes, so it cannot equal any of the values 0 to
        ''' 7 below.
        ''' </summary>
        _NG = 99
        _OK = 0                  'OK
        _NonCmd                  '無効なコマンド(1)
        _NonItem                 '無効なデータ項目(2)
        _OutRange                '設定範囲外(3)
        _ATStat                  '自動チューニング中(4)
        _KeyStat                 '運転準備中(5)
        _NonRespon
        ''' <summary>
        ''' Needs an explicit 7 because the counting run above ends at 6 with _NonRespon.
        ''' </summary>
        _チェックサムエラー = 7
        _empty = 6                '応答なし（タイムアウト）(6)
        ''' <summary>
        ''' Restarting at 0 begins a second counting run for the control modes, so the members after
        ''' this count up from here and not from the status codes.
        ''' </summary>
        _OnOff = 0               '0 オン オフ
        _P                       '1 ＰＩＤ
        _PI                      '2
        _PD                      '3
        _PID                     '4

    End Enum

    ''' <summary>
    ''' Holds no instance until one is assigned, so it is Nothing at start.
    ''' </summary>
    Public objMutex As System.Threading.Mutex

    Public JIRPort As ShinkoComm_V203.STDComm
    Friend PortPr As COMSET
    ''' <summary>
    ''' Serial-link settings. Speed, Databit, Stopbit, Parity, Retry and SendAdr are stored as text
    ''' and must be converted before numeric use, while Protocol, TimeOut and Sendwait are already
    ''' Short.
    ''' </summary>
    Friend Structure COMSET
        Dim Protocol As Short
        Dim Port As String
        Dim Speed As String
        Dim Databit As String
        Dim Stopbit As String
        Dim Parity As String
        Dim TimeOut As Short
        Dim Sendwait As Short
        Dim Retry As String
        Dim SendAdr As String
        Dim DemoMode As Boolean
    End Structure

    Public ConnectOKNo As Integer
    Public ConnectNo As Integer
    Friend CommState As CState

    ''' <summary>
    ''' Each member has an explicit value, so numbers stored in CommState or compared against it
    ''' stay the same even if the members are reordered.
    ''' </summary>
    Friend Enum CState
        DOINIT = 0
        DOCHECK = 1
        DOSHOW = 2
        DOSET = 3
        DOREAD = 4
        DOALLSET = 5
        DOALLREAD = 6
        DOONLINEREAD = 7
    End Enum

    ''' <summary>
    ''' Describes a control's placement and appearance. Next to the base Text and Fontcolor it keeps
    ''' separate text_off and text_on strings and a Fontcolor_on colour.
    ''' </summary>
    Friend Structure ControlPositionType
        Dim Left As Single
        Dim Top As Single
        Dim Width As Single
        Dim Height As Single
        Dim FontSize As Single
        Dim FontName As String
        Dim Fontcolor As Long
        Dim TextAlign As String
        Dim Text As String
        Dim Shape As String
        Dim order As Single
        Dim text_off As String
        Dim text_on As String
        Dim Fontcolor_on As Long
        Dim FontStyle As System.Drawing.FontStyle
        Dim Name As String
        Dim Font As System.Drawing.Font
    End Structure

    Public MonStat As Short
    Public moji As String
    Public path As String
    Public LanguageMode As Boolean
    Public strMyPath As String
    Public Const REGNAME1 As String = "CYVORIO"
    Public Const REGNAME2 As String = "VELDEVEX-JIR01M"

    Public Const DataFile1 As String = "DadrJIR.dat"
    Public Const REGNAME6 As String = "SET_Hystory"

    Public Const RegNAMEDate As String = "AlmDate"
    Public Const RegNAMETime As String = "AlmTime"
    Public Const RegNAMEName As String = "AlmName"
    Public Const RegNAMEContent As String = "AlmContent"
    Public Const RegNAMEHysct As String = "AlmHysCt"

    ''' <summary>
    ''' Single-bit masks for a 16-bit Short, from B0 = 1 up to B14 = 16384, each twice the one
    ''' before. A bit is tested with (value And Bn) &lt;&gt; 0.
    ''' </summary>
    Public Const B0 As Short = 1
    Public Const B1 As Short = 2
    Public Const B2 As Short = 4
    Public Const B3 As Short = 8
    Public Const B4 As Short = 16
    Public Const B5 As Short = 32
    Public Const B6 As Short = 64
    Public Const B7 As Short = 128
    Public Const B8 As Short = 256
    Public Const B9 As Short = 512
    Public Const B10 As Short = 1024
    Public Const B11 As Short = 2048
    Public Const B12 As Short = 4096
    Public Const B13 As Short = 8192
    Public Const B14 As Short = 16384
    ''' <summary>
    ''' Bit 15 is the sign bit of a Short, so its mask is written as -32768, the signed reading of
    ''' &amp;H8000. The value 32768 would not fit in a Short.
    ''' </summary>
    Public Const B15 As Short = -32768

    ''' <summary>
    ''' Named indices 0 to 50. They match the 51 slots of the Com_ item arrays and the second
    ''' dimension of DataRD, DataKB and SETDATA, since AdrNo_all is 50.
    ''' </summary>
    Public Const Com_0000 As Short = 0
    Public Const Com_0001 As Short = 1
    Public Const Com_0002 As Short = 2
    Public Const Com_0003 As Short = 3
    Public Const Com_0004 As Short = 4
    Public Const Com_0005 As Short = 5
    Public Const Com_0006 As Short = 6
    Public Const Com_0007 As Short = 7
    Public Const Com_0008 As Short = 8
    Public Const Com_0009 As Short = 9
    Public Const Com_0010 As Short = 10
    Public Const Com_0011 As Short = 11
    Public Const Com_0012 As Short = 12
    Public Const Com_0013 As Short = 13
    Public Const Com_0014 As Short = 14
    Public Const Com_0015 As Short = 15
    Public Const Com_0016 As Short = 16
    Public Const Com_0017 As Short = 17
    Public Const Com_0018 As Short = 18
    Public Const Com_0019 As Short = 19
    Public Const Com_0020 As Short = 20
    Public Const Com_0021 As Short = 21
    Public Const Com_0022 As Short = 22
    Public Const Com_0023 As Short = 23
    Public Const Com_0024 As Short = 24
    Public Const Com_0025 As Short = 25
    Public Const Com_0026 As Short = 26
    Public Const Com_0027 As Short = 27
    Public Const Com_0028 As Short = 28
    Public Const Com_0029 As Short = 29
    Public Const Com_0030 As Short = 30
    Public Const Com_0031 As Short = 31
    Public Const Com_0032 As Short = 32
    Public Const Com_0033 As Short = 33
    Public Const Com_0034 As Short = 34
    Public Const Com_0035 As Short = 35
    Public Const Com_0036 As Short = 36
    Public Const Com_0037 As Short = 37
    Public Const Com_0038 As Short = 38
    Public Const Com_0039 As Short = 39
    Public Const Com_0040 As Short = 40
    Public Const Com_0041 As Short = 41
    Public Const Com_0042 As Short = 42
    Public Const Com_0043 As Short = 43
    Public Const Com_0044 As Short = 44
    Public Const Com_0045 As Short = 45
    Public Const Com_0046 As Short = 46
    Public Const Com_0047 As Short = 47
    Public Const Com_0048 As Short = 48
    Public Const Com_0049 As Short = 49
    Public Const Com_0050 As Short = 50

    Public Const Password As String = "PASSWORD_PLACEHOLDER"

    ''' <summary>
    ''' Module fields initialize in declaration order, so Maxdaisu and AdrNo_all must stay above
    ''' every array sized from them. A VB array bound is its upper index, so 94 gives 95 slots (0 to
    ''' 94). These are variables rather than constants, yet assigning them later does not resize
    ''' arrays that already exist.
    ''' </summary>
    Public Maxdaisu As Short = 94
    Public AdrNo_all As Short = 50
    ''' <summary>
    ''' A unit number above 94 used on this or any other Maxdaisu-sized array throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Public NewOrOld(Maxdaisu) As Boolean
    Public RD_PRS_number(Maxdaisu) As Integer
    ''' <summary>
    ''' PRS_numberNew also appears inside InpSens and InpSensnew, so changing it changes one entry
    ''' in both tables.
    ''' </summary>
    Public Const PRS_numberNew As Integer = 1820
    Public Const PRS_numberNew_Tokuchu As Integer = 1912
    Public Const PRS_numberOld As Integer = 19017
    Public Const PRS_numberOld2 As Integer = 1274

    ''' <summary>
    ''' Grid of 95 units by 51 items (indices 0..94 and 0..50). DataKB and SETDATA have the same
    ''' shape, so one (unit, item) pair addresses matching cells in each.
    ''' </summary>
    Friend DataRD(Maxdaisu, AdrNo_all) As String
    Friend DataKB(Maxdaisu, AdrNo_all) As Boolean
    Public AllDataLoadedFlg As Boolean
    Public channelname(Maxdaisu) As String
    Public SettingChanNoSelect As Short
    Public tuushinOKDsNo(Maxdaisu) As Boolean
    ''' <summary>
    ''' Created during module initialization, so this and the other List fields are never Nothing,
    ''' and code can Add to them directly.
    ''' </summary>
    Public lstDisplay1Buttons As New List(Of Windows.Forms.Button)
    Public FIXArr As New List(Of Windows.Forms.Label)
    Public FIXcmbArr As New List(Of System.Windows.Forms.ComboBox)
    Public ListStrName As New List(Of String)
    Public FIXArrName As New List(Of Windows.Forms.Label)

    ''' <summary>
    ''' Parallel per-item attribute arrays in which index i refers to the same item in each. All
    ''' eight must stay the same length, 51 slots taken from AdrNo_all.
    ''' </summary>
    Friend Com_Mno() As String = New String(AdrNo_all) {}
    Friend Com_Kmkold() As String = New String(AdrNo_all) {}
    Friend Com_Kmknew() As String = New String(AdrNo_all) {}
    Friend Com_Sbt() As Short = New Short(AdrNo_all) {}
    Friend Com_Tbt() As Short = New Short(AdrNo_all) {}
    Friend Com_Min() As Short = New Short(AdrNo_all) {}
    Friend Com_Max() As Short = New Short(AdrNo_all) {}
    Friend Com_Skc() As Short = New Short(AdrNo_all) {}

    Public DemoFlg As Boolean = False
    Public ValueReadFlg As Boolean = False
    Public OpenDispClose As Boolean = False

    Friend OCK As OCKTYPE
    ''' <summary>
    ''' UDS and SHI are declared without bounds, so they are Nothing until ReDim sizes them, and
    ''' indexing them before that throws. strSend, strRecv and GetOK exist both here and inside Sdt
    ''' as separate fields, so setting one does not set the other.
    ''' </summary>
    Friend Structure OCKTYPE
        Dim Sdt As SENDDT
        Dim strSend As String
        Dim strRecv As String
        Dim GetOK As Ecst
        Dim PID As Ecst
        Dim UDS() As PARASET
        Dim SHI() As HANI

    End Structure

    Structure PARASET
        Dim DispLow As Single
        Dim DispHigh As Single
        Dim RatedLow As Single
        Dim RatedHigh As Single
        Dim InputSpan As Single
        Dim Point As Short
        Dim sensor As Short

    End Structure
    Structure HANI
        Dim LowSet As Single
        Dim HightSet As Single
        Dim DigitSet As Short
    End Structure
    ''' <summary>
    ''' Working record for one exchange. It holds the request pieces (address, sub, command pair,
    ''' item, counts, data), the built send text, the received text, the result in GetOK, and
    ''' counters such as Retry and KmkCt.
    ''' </summary>
    Structure SENDDT
        Dim strAdr As String
        Dim strSub As String
        Dim strCommand As CMD_RW
        Dim strKoumoku As String
        Dim strDatanum As String
        Dim strBytenum As String
        Dim strData As String
        Dim Retry As Integer
        Dim KmkCt As Integer
        Dim strSend As String
        Dim strRecv As String
        Dim GetOK As Ecst
        Dim shtKmk As String
        Dim shtData As String
        Dim datasuu As Short
        Dim x1 As Integer
        Dim y1 As Integer
        Dim Ds As Integer
        Dim PT As Integer
        Dim ST As Integer
        Dim DsSource As Integer
        Dim RDFail As Boolean
        Dim Hysct As Integer

    End Structure


    Public ComStat As Short

    ''' <summary>
    ''' ASCII control codes: STX = 2 and ETX = 3 mark the start and end of text, ACK = 6 and NAK =
    ''' 21 accept or reject, and ESC = 27 escapes. They are stored as Short, so they need ChrW
    ''' before being joined into a string.
    ''' </summary>
    Public Const STX As Short = 2
    Public Const ETX As Short = 3
    Public Const ACK As Short = 6
    Public Const NAK As Short = 21
    Public Const ESC As Short = 27

    Public offline_flg As Boolean = False
    Public onlining_error As Boolean = False
    Public RunStat As Short

    Public CheckSeihinFlg(Maxdaisu) As Boolean

    ''' <summary>
    ''' Short values written so that, taking them two at a time from the start, the first of each
    ''' pair is always the smaller. The runs on each line vary in length (2, 4, 8 or 12 values), so
    ''' positions are counted across the whole array. Every entry must fit in a Short (-32768 to
    ''' 32767). PRS_numberNew (1820) is accepted because it is a constant that converts at compile
    ''' time.
    ''' </summary>
    Friend InpSens() As Short = {-200, 1370, -250, 1420, -1999, 4000, -1999, 4500, _
                                 -200, 1000, -250, 1050, _
                                 0, 1760, -50, 1810, _
                                 0, 1760, -50, 1810, _
                                 0, PRS_numberNew, -50, 1870, _
                                 -200, 800, -250, 850, -1999, 4000, -1999, 4500, _
                                 -200, 1300, -250, 1350, _
                                 0, 1390, -50, 1440, _
                                 0, 2315, -50, 2365, -1999, 8500, -1999, 9000, -1999, 5000, -1999, 5500, _
                                 -200, 850, -210, 900, _
                                 -200, 500, -206, 550, _
                                 -320, 2500, -420, 2600, -1999, 7500, -1999, 8500, _
                                 -320, 1800, -420, 1900, _
                                 0, 3200, -100, 3300, _
                                 0, 3200, -100, 3300, _
                                 0, 3300, -100, 3400, _
                                 -320, 1500, -420, 1600, -1999, 7500, -1999, 8500, _
                                 -320, 2300, -420, 2400, _
                                 0, 2500, -100, 2600, _
                                 0, 4200, -100, 4300, _
                                  -1999, 9999, _
                                  -1999, 9999, -1999, 9000, -1999, 9999, _
                                  -300, 1500, -318, 1600, _
                                  -300, 900, -312, 1000, _
                                  -1999, 9999, _
                                  -1999, 9999, _
                                  -1999, 9999, _
                                  -1999, 9999, _
                                  -1999, 9999, _
                                  -1999, 9999, _
                                  -1999, 9999, _
                                  -1999, 9999, _
                                  -1999, 9999, _
                                  -1999, 9999, _
                                  -1999, 9999, _
                                  -1999, 9999, _
                                  -1999, 9999, _
                                  -1999, 9999, _
                                  -1999, 9999, _
                                  -1999, 9999}

    ''' <summary>
    ''' Same layout as InpSens but with some values changed. For example, on the first line the
    ''' third pair is -2000, 4000 here against -1999, 4000 there, and the fourth pair is -2500, 4500
    ''' against -1999, 4500.
    ''' </summary>
    Friend InpSensnew() As Short = {-200, 1370, -250, 1420, -2000, 4000, -2500, 4500, _
                                  -200, 1000, -250, 1050, _
                                  0, 1760, -50, 1810, _
                                  0, 1760, -50, 1810, _
                                  0, PRS_numberNew, -50, 1870, _
                                  -200, 800, -250, 850, -2000, 4000, -2500, 4500, _
                                  -200, 1300, -250, 1350, _
                                  0, 1390, -50, 1440, _
                                  0, 2315, -50, 2365, -2000, 8500, -2010, 9000, -2000, 5000, -2070, 5500, _
                                  -200, 850, -210, 900, _
                                  -200, 500, -207, 550, _
                                  -320, 2500, -420, 2600, -2000, 7500, -3000, 8500, _
                                  -320, 1800, -420, 1900, _
                                  0, 3200, -100, 3300, _
                                  0, 3200, -100, 3300, _
                                  0, 3300, -100, 3400, _
                                  -320, 1500, -420, 1600, -2000, 7500, -3000, 8500, _
                                  -320, 2300, -420, 2400, _
                                  0, 2500, -100, 2600, _
                                  0, 4200, -100, 4300, _
                                  -2000, 10000, -2120, 11000, -2000, 9000, -2110, 10000, _
                                  -300, 1500, -318, 1600, _
                                  -300, 900, -312, 1000, _
                                  -2000, 10000, _
                                  -2000, 10000, _
                                  -2000, 10000, _
                                  -2000, 10000, _
                                  -2000, 10000, _
                                  -2000, 10000, _
                                  -2000, 10000, _
                                  -2000, 10000, _
                                  -2000, 10000, _
                                  -2000, 10000, _
                                  -2000, 10000, _
                                  -2000, 10000, _
                                  -2000, 10000, _
                                  -2000, 10000, _
                                  -2000, 10000, _
                                  -2000, 10000}

    Public UctCh As New List(Of uctchannel)

    Friend STATUS1(Maxdaisu) As Short
    Friend STATUS2(Maxdaisu) As Short

    Public response_wait As Boolean = False

    ''' <summary>
    ''' FromArgb with three arguments gives a fully opaque colour built from red, green and blue
    ''' components, each from 0 to 255.
    ''' </summary>
    Public COMERRColor As Drawing.Color = Color.FromArgb(185, 50, 70)
    Public comOKColor As Drawing.Color = Color.FromArgb(11, 211, 24)

    Public closesubdisp_set_flg As Boolean = False

    Public kmkneedkoushinflg As Boolean = False
    Public kmkkoushinendflg As Boolean = True
    Public kmkneedreadflg As Boolean = False
    Public kmkneedreaddaisu As Short
    Public kmkneedkoushin As Short
    Public kmkneedkoushindaisu As Short
    Public kmkneedsetdaisu As Short
    Public kmkneedset As Short
    Public SubsettingFormLoaded As Boolean = False
    Public SubsettingFormOpenFlg As Boolean = False
    Public writting_comerror As Boolean = False
    Public keyoperatingflg As Boolean = False

    Public allkmkkoushinflg As Boolean = False
    Public kankeikmkkoushinflg As Boolean = False
    Public kankeikmkkoushin As Short

    Public waitflg As Boolean = False
    Public waitendflg As Boolean = False

    Public reading_comerror As Boolean = False

    Public SETTYPE As Short
    Friend Count As Integer

    Public Const Now_Pass As String = "NowPass"
    Public Const RegCN As String = "ChannelName"
    Public Const UnitCN As String = "ChannelUnit"

    Public saveloadchno As Short
    Public MoveToChNo As Short
    Public MoveFromChNo As Short

    Public MoveFlg As Short = 0

    Public OPUSE(Maxdaisu) As Short
    Public OPUSENew(Maxdaisu) As Short

    Public allchannelset As Boolean = False

    Public SETDATA(Maxdaisu, AdrNo_all) As String

    Public seterror As Boolean = False

    Public loadfilereadflg As Boolean = False

    Public ErrorNo(Maxdaisu) As Short
    Public KmkSet As Short

    Public JIR_width As Double
    Public JIR_height As Double
    Public JIR_top As Double
    Public JIR_left As Double
    Public junban As Integer = 0

    Public SetUnit(Maxdaisu) As String

    Public Main_Wid As Single
    Public Main_Hei As Single
    Public Sub_Wid As Single
    Public Sub_Hei As Single
    Public Main_WidSave As Single
    Public Main_HeiSave As Single

    Public Tab_Main_Wid As Single
    Public Tab_Main_Hei As Single

    Public x_scale As Single
    Public y_scale As Single

    Public Sub_x_scale As Single
    Public Sub_y_scale As Single

    ''' <summary>
    ''' A bound of 1 gives two elements, indices 0 and 1.
    ''' </summary>
    Public ToolStip_Wei(1) As Single
    Public ValueReadedFlg(Maxdaisu) As Boolean

    Public allkmkneedreadflg As Boolean
    Public chnamechangeflg As Boolean

    Public AlmDateArr As New List(Of Windows.Forms.Label)
    Public AlmTimeArr As New List(Of Windows.Forms.Label)
    Public AlmNameArr As New List(Of Windows.Forms.Label)
    Public AlmContentArr As New List(Of Windows.Forms.Label)

    ''' <summary>
    ''' Object grid of 18 rows (0..17) by 95 units. Unlike DataRD, the unit is the second index
    ''' here, so cells are addressed as AlmState(row, unit).
    ''' </summary>
    Public AlmState(17, Maxdaisu) As Object
    Public OldEVT1 As String
    Public OldEVT2 As String
    Public OldEVT3 As String
    Public SubAlarmHistoryOpeningFlg As Boolean
    Public Timecount As Short
    Public Timecount_flg As Boolean

    Public Loging_Time As Short
    Public Loging_savefile As String
    Public Old_FileName As String
    Public loggingPath As String
    Public loggingFlag As Boolean
    Public Nextadd As Integer

    Public nowtim_H As Integer
    Public nowtim_M As Integer
    Public nowtim_S As Integer
    Public nowtime As Integer
    Public New_Time As Integer
    Public Start_Time As Integer

    Public addtim As Integer

    Public timeflg1 As Boolean
    Public timeflg2 As Boolean
    Public LogStartflg As Boolean
    Public LogErrflg1 As Boolean
    Public LogErrflg2 As Boolean

    Public nowtime1 As Integer
    Public addtim1 As Integer

    Public Chart_Time As Integer
    Public Charttimeflg1 As Boolean
    Public Charttimeflg2 As Boolean

    Public Pagebuttonflg As Boolean
    Public ResetSeries As Boolean

    Public ContinueDTFlag As Boolean

End Module
