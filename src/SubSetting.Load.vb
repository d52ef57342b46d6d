' Sets up a settings form for one channel: it fills the channel list, puts localized text on every
' caption and shows one of four settings groups at a time. Load runs the setup in order: captions
' are set first, then maketextforLabelname records the plain captions, and unitshow appends units
' to them. The three DisplayButton handlers look up the sender's position in lstDisplay1Buttons,
' and that position indexes the highlight and the hover images. The form sets the shared flags
' SubsettingFormLoaded and SubsettingFormOpenFlg and resets junban, and attaches its Resize
' handler only once setup is done.
Partial Public Class SubSetting
    Inherits System.Windows.Forms.Form

    '前景画像を格納するList(選択状態)
    '前景画像を格納するList(非選択状態)
    ''' <summary>
    ''' Keeps exactly one of the group buttons highlighted and shows the matching settings group.
    ''' The button's index in lstDisplay1Buttons decides the highlight and the early exit, but its
    ''' Tag decides which group is shown, so both must follow the order alarm 0, input 1,
    ''' transmission 2, other 3.
    ''' </summary>
    Private Sub DisplayButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '1個の選択状態のみにする処理

        Dim senderBtn As Button = CType(sender, Button)
        'Buttonのindexを取得
        Dim i As Short = CType(lstDisplay1Buttons.IndexOf(senderBtn), Short)
        'Buttonのindex以外を非選択状態にする
        Dim btnIdx As Integer
        ' Every button except the clicked one goes back to the unselected look, so at most one
        ' button stays highlighted.
        For btnIdx = 0 To lstDisplay1Buttons.Count - 1
            If btnIdx <> i Then
                '選択状態の背景と同じ色に設定
                lstDisplay1Buttons(btnIdx).BackColor = Color.Transparent
            End If
        Next
        'Buttonのindexの背景を選択状態の色に設定

        '選択状態の背景と同じ色に設定 
        lstDisplay1Buttons.Item(i).BackColor = Color.FromArgb(186, 215, 166)
        ' Clicking the button whose group is already visible stops here, so the panels are not
        ' hidden and shown again.
        Select Case i
            Case 0
                If grbAlarmSet.Visible = True Then Exit Sub
            Case 1
                If grbInputSet.Visible = True Then Exit Sub
            Case 2
                If grbTransSet.Visible = True Then Exit Sub
            Case 3
                If grbOtherSet.Visible = True Then Exit Sub
        End Select
        Dim groupNo As Double
        grbAlarmSet.Visible = False
        grbInputSet.Visible = False
        grbTransSet.Visible = False
        grbOtherSet.Visible = False
        ' Val reads the Tag's leading number, so a Tag of "2" gives 2. A Tag outside 0 to 3 leaves
        ' all four groups hidden.
        groupNo = Val(sender.tag)
        If groupNo = 0 Then
            grbAlarmSet.Visible = True
        ElseIf groupNo = 1 Then
            grbInputSet.Visible = True
        ElseIf groupNo = 2 Then
            grbTransSet.Visible = True
        ElseIf groupNo = 3 Then
            grbOtherSet.Visible = True
        End If

    End Sub
    Private Sub DisplayButton_MouseMove(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim senderBtn As Button = CType(sender, Button)
        'Buttonのindexを取得
        Dim i As Short = CType(lstDisplay1Buttons.IndexOf(senderBtn), Short)
        ' A new Font is built with the same name and size, so only the weight changes to bold
        ' while the pointer is over the button.
        senderBtn.Font = New Font(senderBtn.Font.Name, senderBtn.Font.Size, FontStyle.Bold)
        ' lstDisplay1MoveImage is indexed by the button's position, so it must list its images in
        ' the same order as lstDisplay1Buttons.
        senderBtn.Image = lstDisplay1MoveImage(i)


    End Sub
    Private Sub DisplayButton_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim senderBtn As Button = CType(sender, Button)
        'Buttonのindexを取得
        Dim i As Short = CType(lstDisplay1Buttons.IndexOf(senderBtn), Short)
        ' Undoes the hover state: the weight goes back to regular and the image comes from
        ' lstDisplay1LeaveImage at the same position.
        senderBtn.Font = New Font(senderBtn.Font.Name, senderBtn.Font.Size, FontStyle.Regular)
        senderBtn.Image = lstDisplay1LeaveImage(i)

    End Sub

    Private Sub SubSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' initial() runs before anything else so its setup is done before the controls are filled.
        initial()
        Dim chno As Integer
        cmbChanNo.Items.Clear()
        For chno = 0 To ConnectNo - 1
            cmbChanNo.Items.Add(channelname(chno))
        Next
        ' SettingChanNoSelect must lie between 0 and ConnectNo - 1, the range of entries just
        ' added, or setting SelectedIndex throws.
        cmbChanNo.SelectedIndex = SettingChanNoSelect
        lblmError.Text = My.Resources.Sub_Setting_lblmError_00
        ' The alarm group is the one shown when the form opens.
        grbAlarmSet.Visible = True
        grbInputSet.Visible = False
        grbTransSet.Visible = False
        grbOtherSet.Visible = False
        Me.Text = My.Resources.SubSetting00
        Me.btnAlarmDisplay.Text = My.Resources.SubSetting01
        btnInputDisplay.Text = My.Resources.SubSetting02
        btnTransDisplay.Text = My.Resources.SubSetting03
        btnOtherDisplay.Text = My.Resources.SubSetting04
        Label1.Text = My.Resources.SubSetting05

        grbInput.Text = My.Resources.SubSetting_grbInput
        grbAlarm1.Text = My.Resources.SubSetting_grbAlarm1
        grbAlarm2.Text = My.Resources.SubSetting_grbAlarm2
        grbAlarm3.Text = My.Resources.SubSetting_grbAlarm3
        grbAlarm4.Text = My.Resources.SubSetting_grbAlarm4
        grbOther.Text = My.Resources.SubSetting_grbOther
        grbTrans1.Text = My.Resources.SubSetting_grbTrans1
        grbTrans2.Text = My.Resources.SubSetting_grbTrans2

        AT_cmbInputName.Text = My.Resources.SubSetting_AT_cmbInputName
        AT_SCLHName.Text = My.Resources.SubSetting_AT_SCLHName
        AT_SCLLName.Text = My.Resources.SubSetting_AT_SCLLName
        AT_cmbDPName.Text = My.Resources.SubSetting_AT_DPName

        AT_cmbA1Name.Text = My.Resources.SubSetting_AT_cmbA1Name
        AT_cmbA2Name.Text = My.Resources.SubSetting_AT_cmbA2Name
        AT_cmbA3Name.Text = My.Resources.SubSetting_AT_cmbA3Name
        AT_cmbA4Name.Text = My.Resources.SubSetting_AT_cmbA4Name

        AT_SETA1Name.Text = My.Resources.SubSetting_AT_SETA1Name
        AT_SETA2Name.Text = My.Resources.SubSetting_AT_SETA2Name
        AT_SETA3Name.Text = My.Resources.SubSetting_AT_SETA3Name
        AT_SETA4Name.Text = My.Resources.SubSetting_AT_SETA4Name
        AT_SETA4HighName.Text = My.Resources.SubSetting_AT_SETA4HighName

        AT_HYSA1Name.Text = My.Resources.SubSetting_AT_HYSA1Name
        AT_HYSA2Name.Text = My.Resources.SubSetting_AT_HYSA2Name
        AT_HYSA3Name.Text = My.Resources.SubSetting_AT_HYSA3Name
        AT_HYSA4Name.Text = My.Resources.SubSetting_AT_HYSA4Name

        AT_cmbReiziA1Name.Text = My.Resources.SubSetting_AT_cmbReiziA1Name
        AT_cmbReiziA2Name.Text = My.Resources.SubSetting_AT_cmbReiziA2Name
        AT_cmbReiziA3Name.Text = My.Resources.SubSetting_AT_cmbReiziA3Name
        AT_cmbReiziA4Name.Text = My.Resources.SubSetting_AT_cmbReiziA4Name

        AT_DelayA1Name.Text = My.Resources.SubSetting_AT_DelayA1Name
        AT_DelayA2Name.Text = My.Resources.SubSetting_AT_DelayA2Name
        AT_DelayA3Name.Text = My.Resources.SubSetting_AT_DelayA3Name
        AT_DelayA4Name.Text = My.Resources.SubSetting_AT_DelayA4Name

        AT_cmbHoujiA1Name.Text = My.Resources.SubSetting_AT_cmbHoujiA1Name
        AT_cmbHoujiA2Name.Text = My.Resources.SubSetting_AT_cmbHoujiA2Name
        AT_cmbHoujiA3Name.Text = My.Resources.SubSetting_AT_cmbHoujiA3Name
        AT_cmbHoujiA4Name.Text = My.Resources.SubSetting_AT_cmbHoujiA4Name

        AT_cmbLOCKName.Text = My.Resources.SubSetting_AT_cmbLOCKName
        AT_SokeisuName.Text = My.Resources.SubSetting_AT_SokeisuName
        AT_SoName.Text = My.Resources.SubSetting_AT_SoName
        AT_FilterName.Text = My.Resources.SubSetting_AT_FilterName
        AT_Trans1HName.Text = My.Resources.SubSetting_AT_Trans1HName
        AT_Trans1LName.Text = My.Resources.SubSetting_AT_Trans1LName
        AT_Trans2HName.Text = My.Resources.SubSetting_AT_Trans2HName
        AT_Trans2LName.Text = My.Resources.SubSetting_AT_Trans2LName
        AT_cmbEnzanName.Text = My.Resources.SubSetting_AT_cmbEnzanName
        AT_CutoffName.Text = My.Resources.SubSetting_AT_CutoffName
        AT_UnitName.Text = My.Resources.SubSetting_AT_UnitName
        ' This must come after the caption assignments above, because it copies the .Text they
        ' set. unitshow must follow it, because it reads the copies.
        Call maketextforLabelname()
        Call unitshow()

        Call kmkDisplaySet()
        Call kmkEnableSet()
        Call kmkDataDisplay()
        SubsettingFormLoaded = True
        SubsettingFormOpenFlg = True
        ' SaveSizeSetting is called before the Resize handler is attached.
        SaveSizeSetting(Me)
        junban = 0
        ' The handler is attached last, so any resize that happens while the form is loading never
        ' reaches Setting_Resize.
        AddHandler Me.Resize, AddressOf Setting_Resize
    End Sub
    Public Sub maketextforLabelname()
        Dim i As Integer
        ' The loop appends AdrNo_all - 9 empty entries, indexes 0 to AdrNo_all - 10. For example,
        ' AdrNo_all = 49 gives indexes 0 to 39, the highest one written below. The list is not
        ' cleared first, so the writes below land in its first entries.
        For i = 0 To AdrNo_all - 10
            ListStrName.Add(Nothing)
        Next
        ' Only addresses that have a caption label get text; the rest stay Nothing, and unitshow
        ' skips them. The stored text is the plain caption, before any unit is added.
        ListStrName(2) = AT_SCLHName.Text
        ListStrName(3) = AT_SCLLName.Text
        ListStrName(4) = AT_cmbDPName.Text
        ListStrName(9) = AT_SETA1Name.Text
        ListStrName(10) = AT_SETA2Name.Text
        ListStrName(11) = AT_SETA3Name.Text
        ListStrName(12) = AT_SETA4Name.Text
        ListStrName(13) = AT_SETA4HighName.Text
        ListStrName(14) = AT_HYSA1Name.Text
        ListStrName(15) = AT_HYSA2Name.Text
        ListStrName(16) = AT_HYSA3Name.Text
        ListStrName(17) = AT_HYSA4Name.Text
        ListStrName(22) = AT_DelayA1Name.Text
        ListStrName(23) = AT_DelayA2Name.Text
        ListStrName(24) = AT_DelayA3Name.Text
        ListStrName(25) = AT_DelayA4Name.Text
        ListStrName(32) = AT_SoName.Text
        ListStrName(33) = AT_FilterName.Text
        ListStrName(34) = AT_Trans1HName.Text
        ListStrName(35) = AT_Trans1LName.Text
        ListStrName(36) = AT_Trans2HName.Text
        ListStrName(37) = AT_Trans2LName.Text
        ListStrName(39) = AT_CutoffName.Text

        For i = 0 To AdrNo_all - 10
            FIXArrName.Add(Nothing)
        Next
        ' FIXArrName holds the label controls at the same indexes as their captions in
        ' ListStrName, so unitshow can pair each caption with its control.
        FIXArrName(2) = AT_SCLHName
        FIXArrName(3) = AT_SCLLName
        FIXArrName(4) = AT_cmbDPName
        FIXArrName(9) = AT_SETA1Name
        FIXArrName(10) = AT_SETA2Name
        FIXArrName(11) = AT_SETA3Name
        FIXArrName(12) = AT_SETA4Name
        FIXArrName(13) = AT_SETA4HighName
        FIXArrName(14) = AT_HYSA1Name
        FIXArrName(15) = AT_HYSA2Name
        FIXArrName(16) = AT_HYSA3Name
        FIXArrName(17) = AT_HYSA4Name
        FIXArrName(22) = AT_DelayA1Name
        FIXArrName(23) = AT_DelayA2Name
        FIXArrName(24) = AT_DelayA3Name
        FIXArrName(25) = AT_DelayA4Name
        FIXArrName(32) = AT_SoName
        FIXArrName(33) = AT_FilterName
        FIXArrName(34) = AT_Trans1HName
        FIXArrName(35) = AT_Trans1LName
        FIXArrName(36) = AT_Trans2HName
        FIXArrName(37) = AT_Trans2LName
        FIXArrName(39) = AT_CutoffName
    End Sub
    Public Sub unitshow()
        Dim kmk As Integer
        ' The range is the same one used to size ListStrName and FIXArrName.
        For kmk = 0 To AdrNo_all - 10
            ' A caption is stored only where a label is also stored, so FIXArrName(kmk) is set
            ' whenever this test passes. When MakeTani returns Nothing, the label keeps whatever
            ' text it already shows.
            If Not ListStrName(kmk) Is Nothing AndAlso Not MakeTani(CShort(kmk), SettingChanNoSelect) Is Nothing Then

                ' The label text is rebuilt from the stored plain caption, so a caption "Setting"
                ' with unit "mm" becomes "Setting [mm]". Running this again for another channel
                ' replaces the unit instead of adding a second one.
                FIXArrName(kmk).Text = ListStrName(kmk) + " [" + MakeTani(CShort(kmk), SettingChanNoSelect) + "]"
            End If
        Next
    End Sub

End Class
