' Shows up to 100 stored alarm-history rows (date, time, name and content) read from the "SHINKO
' LORBEVIO" registry section REGNAME6, and can clear them. The constructor builds four columns of
' labels in TableLayoutPanel1 and fills each one from its stored value. Load then sets the
' captions from resources, sets bit B10 in the shared RunStat and raises
' SubAlarmHistoryOpeningFlg. Both buttons go to one handler that chooses its action from the
' sender's Tag, and FormClosed clears B10 again.
Option Explicit On

Imports System
Imports ShinkoComm_V203


Public Class SubAlarmHistory

    Private Sub SubAlarmHistory_FormClosed(ByVal sender As Object, _
                                           ByVal e As System.Windows.Forms.FormClosedEventArgs) _
                                           Handles Me.FormClosed

        ' Clears only bit B10, the one set in Load, and keeps the other RunStat bits.
        RunStat = RunStat And Not B10

    End Sub

    Private Sub SubAlarmHistory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = My.Resources.SubAlarmHistory00
        btnClear.Text = My.Resources.SubAlarmHistory01
        btnReturn.Text = My.Resources.SubAlarmHistory02
        Label1.Text = My.Resources.SubAlarmHistory03
        Label2.Text = My.Resources.SubAlarmHistory04
        Label3.Text = My.Resources.SubAlarmHistory05
        Label4.Text = My.Resources.SubAlarmHistory06
        lblUpdate.Text = My.Resources.SubAlarmHistory07

        ' Sets bit B10 while this form is open; FormClosed clears it again.
        RunStat = RunStat Or B10
        SubAlarmHistoryOpeningFlg = True

    End Sub

    ''' <summary>
    ''' Val(sender.tag) picks the action: 1 clears the history and 2 clears the opening flag and
    ''' closes the form. Any other Tag value does nothing.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click, btnReturn.Click

        Dim btnKind As Double
        Dim ps, rs As Integer

        btnKind = Val(sender.tag)

        If btnKind = 1 Then

            ' The form is disabled while the labels are blanked, and layout is suspended so that
            ' the panel is not laid out again after every text change.
            Enabled = False

            TableLayoutPanel1.SuspendLayout()
            ' The loop count comes from AlmDateArr alone. This works because the constructor adds
            ' to all four lists in the same loop, so their lengths match.
            For ps = 0 To AlmDateArr.Count - 1

                AlmDateArr(ps).Text = ""
                AlmTimeArr(ps).Text = ""
                AlmNameArr(ps).Text = ""
                AlmContentArr(ps).Text = ""

            Next

            TableLayoutPanel1.ResumeLayout()
            Enabled = True

            ' OCK.Sdt.Hysct is set to 0 and saved under RegNAMEHysct, so the stored value agrees
            ' with the one in memory.
            OCK.Sdt.Hysct = 0
            SaveSetting("SHINKO LORBEVIO", REGNAME6, RegNAMEHysct, OCK.Sdt.Hysct.ToString)

            ' All 100 slots, 0 to 99, are overwritten with a single space, matching the rows built
            ' in New. A cleared slot therefore loads back as " " and not as the empty default.
            For rs = 0 To 99

                SaveSetting("SHINKO LORBEVIO", REGNAME6, RegNAMEDate & rs.ToString, " ")
                SaveSetting("SHINKO LORBEVIO", REGNAME6, RegNAMETime & rs.ToString, " ")
                SaveSetting("SHINKO LORBEVIO", REGNAME6, RegNAMEName & rs.ToString, " ")
                SaveSetting("SHINKO LORBEVIO", REGNAME6, RegNAMEContent & rs.ToString, " ")

            Next

        ElseIf btnKind = 2 Then
            SubAlarmHistoryOpeningFlg = False
            Close()

        End If

    End Sub


    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' ReDim(MaxSize) gives 101 elements, 0 to 100, but the loop fills only indices 0 to 99.
        Dim MaxSize As Integer = 100
        ReDim LblDate(MaxSize), LblTime(MaxSize), LblName(MaxSize), LblContent(MaxSize)
        Dim LblIdx As Integer

        For LblIdx = 0 To MaxSize - 1

            LblDate(LblIdx) = New Label
            With LblDate(LblIdx)
                ' Format pads the name to two digits, for example index 7 gives "LblDate07", while
                ' Tag keeps the plain "7".
                .Name = "LblDate" & Format(LblIdx, "00")
                .AutoSize = False
                .BackColor = Color.White
                .BorderStyle = BorderStyle.None
                .Anchor = AnchorStyles.Left
                .TextAlign = ContentAlignment.MiddleLeft
                .Height = 25
                .Width = 100
                ' The key is the prefix plus the unpadded index, for example RegNAMEDate & "7",
                ' which is the same form btnClear writes. A missing key gives "".
                .Text = GetSetting("SHINKO LORBEVIO", REGNAME6, RegNAMEDate & LblIdx.ToString, "")
                .Tag = LblIdx.ToString
            End With
            ' The column is fixed per field (date 0, time 1, name 2, content 3), and the row
            ' equals the index.
            TableLayoutPanel1.Controls.Add(LblDate(LblIdx), 0, LblIdx)
            AlmDateArr.Add(LblDate(LblIdx))

            LblTime(LblIdx) = New Label
            With LblTime(LblIdx)
                .Name = "LblTime" & Format(LblIdx, "00")
                .AutoSize = False
                .BackColor = Color.White
                .BorderStyle = BorderStyle.None
                .Anchor = AnchorStyles.Left
                .TextAlign = ContentAlignment.MiddleLeft
                .Height = 25
                .Width = 100
                .Text = GetSetting("SHINKO LORBEVIO", REGNAME6, RegNAMETime & LblIdx.ToString, "")
                .Tag = LblIdx.ToString
            End With
            TableLayoutPanel1.Controls.Add(LblTime(LblIdx), 1, LblIdx)
            AlmTimeArr.Add(LblTime(LblIdx))

            LblName(LblIdx) = New Label
            With LblName(LblIdx)
                .Name = "LblName" & Format(LblIdx, "00")
                .AutoSize = False
                .BackColor = Color.White
                .BorderStyle = BorderStyle.None
                .Anchor = AnchorStyles.Left
                .TextAlign = ContentAlignment.MiddleLeft
                .Height = 25
                .Width = 120
                .Text = GetSetting("SHINKO LORBEVIO", REGNAME6, RegNAMEName & LblIdx.ToString, "")
                .Tag = LblIdx.ToString
            End With
            TableLayoutPanel1.Controls.Add(LblName(LblIdx), 2, LblIdx)
            AlmNameArr.Add(LblName(LblIdx))

            LblContent(LblIdx) = New Label
            With LblContent(LblIdx)
                .Name = "LblContent" & Format(LblIdx, "00")
                .AutoSize = False
                .BackColor = Color.White
                .BorderStyle = BorderStyle.None
                .Anchor = AnchorStyles.Left
                .TextAlign = ContentAlignment.MiddleLeft
                .Height = 25
                .Width = 460
                .Text = GetSetting("SHINKO LORBEVIO", REGNAME6, RegNAMEContent & LblIdx.ToString, "")
                .Tag = LblIdx.ToString()
            End With
            TableLayoutPanel1.Controls.Add(LblContent(LblIdx), 3, LblIdx)
            AlmContentArr.Add(LblContent(LblIdx))

        Next

    End Sub

End Class
