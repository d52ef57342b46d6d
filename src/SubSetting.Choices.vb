' Drives a settings form that edits numbered items for one selected channel at a time. Changing
' the channel stores its index in SettingChanNoSelect, which every other handler here reads to
' index DataRD, NewOrOld, ValueReadedFlg and tuushinOKDsNo. It then rebuilds the input choice list
' and either requests a full read through CommState or refreshes the controls at once. When a
' tagged combo box changes and its selection differs from the stored value, the item is staged in
' OCK.Sdt and MonStat bits are raised to ask for a write. kmkDisplayUpdate shows or hides groups
' of related controls from one item's current value.
Partial Public Class SubSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' While chnamechangeflg is True the handler returns at once. SettingChanNoSelect, the input
    ''' list and the display then keep their previous state, so the combo box and the stored index
    ''' can differ until the next real selection.
    ''' </summary>
    Private Sub cmbChanNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbChanNo.SelectedIndexChanged

        If chnamechangeflg = True Then
            Exit Sub
        End If

        ' Stored first because the list choice, the read request and the display calls below all
        ' use this index. SelectedIndex is stored as is, so it is -1 when nothing is selected.
        SettingChanNoSelect = cmbChanNo.SelectedIndex
        ' Cleared before each AddRange so the entries do not pile up across channel changes. The
        ' new list is built from the resource order, so an item's position in the array is its
        ' SelectedIndex.
        AT_cmbInput.Items.Clear()

        ' In demo mode the channel's NewOrOld and RD_PRS_number are not consulted, and the
        ' 36-entry list below is always used.
        If Not DemoFlg Then
            ' The 36-entry list is used only when both hold: NewOrOld is False and RD_PRS_number
            ' matches PRS_numberOld. For example, NewOrOld True, or a non-matching number, selects
            ' the 38-entry list.
            If NewOrOld(SettingChanNoSelect) = False AndAlso RD_PRS_number(SettingChanNoSelect) = PRS_numberOld Then

                ' Thirty-six entries, resources 020 to 055. Several positions use the resource
                ' variants whose names end in an extra 1 (for example Items011 and Items071)
                ' rather than the plain names used in the longer list.
                AT_cmbInput.Items.AddRange(New Object() {My.Resources.SubDisp_Set_New_020_AT_cmbInput_Items00,
                                            My.Resources.SubDisp_Set_New_021_AT_cmbInput_Items011,
                                    My.Resources.SubDisp_Set_New_022_AT_cmbInput_Items02,
                                    My.Resources.SubDisp_Set_New_023_AT_cmbInput_Items03,
                                    My.Resources.SubDisp_Set_New_024_AT_cmbInput_Items04,
                                    My.Resources.SubDisp_Set_New_025_AT_cmbInput_Items05,
                                    My.Resources.SubDisp_Set_New_026_AT_cmbInput_Items06,
                                    My.Resources.SubDisp_Set_New_027_AT_cmbInput_Items071,
                                    My.Resources.SubDisp_Set_New_028_AT_cmbInput_Items08,
                                    My.Resources.SubDisp_Set_New_029_AT_cmbInput_Items09,
                                    My.Resources.SubDisp_Set_New_030_AT_cmbInput_Items10,
                                    My.Resources.SubDisp_Set_New_031_AT_cmbInput_Items111,
                                    My.Resources.SubDisp_Set_New_032_AT_cmbInput_Items121,
                                    My.Resources.SubDisp_Set_New_033_AT_cmbInput_Items13,
                                    My.Resources.SubDisp_Set_New_034_AT_cmbInput_Items14,
                                    My.Resources.SubDisp_Set_New_035_AT_cmbInput_Items15,
                                    My.Resources.SubDisp_Set_New_036_AT_cmbInput_Items161,
                                    My.Resources.SubDisp_Set_New_037_AT_cmbInput_Items17,
                                    My.Resources.SubDisp_Set_New_038_AT_cmbInput_Items18,
                                    My.Resources.SubDisp_Set_New_039_AT_cmbInput_Items19,
                                    My.Resources.SubDisp_Set_New_040_AT_cmbInput_Items20,
                                    My.Resources.SubDisp_Set_New_041_AT_cmbInput_Items21,
                                    My.Resources.SubDisp_Set_New_042_AT_cmbInput_Items221,
                                    My.Resources.SubDisp_Set_New_043_AT_cmbInput_Items23,
                                    My.Resources.SubDisp_Set_New_044_AT_cmbInput_Items24,
                                    My.Resources.SubDisp_Set_New_045_AT_cmbInput_Items25,
                                    My.Resources.SubDisp_Set_New_046_AT_cmbInput_Items261,
                                    My.Resources.SubDisp_Set_New_047_AT_cmbInput_Items271,
                                    My.Resources.SubDisp_Set_New_048_AT_cmbInput_Items28,
                                    My.Resources.SubDisp_Set_New_049_AT_cmbInput_Items29,
                                    My.Resources.SubDisp_Set_New_050_AT_cmbInput_Items301,
                                    My.Resources.SubDisp_Set_New_051_AT_cmbInput_Items311,
                                    My.Resources.SubDisp_Set_New_052_AT_cmbInput_Items321,
                                    My.Resources.SubDisp_Set_New_053_AT_cmbInput_Items331,
                                    My.Resources.SubDisp_Set_New_054_AT_cmbInput_Items341,
                My.Resources.SubDisp_Set_New_055_AT_cmbInput_Items351})

            Else

                ' Thirty-eight entries, resources 020 to 057, all with the plain names. This gives
                ' two more selectable positions (36 and 37) than the other list.
                AT_cmbInput.Items.AddRange(New Object() {My.Resources.SubDisp_Set_New_020_AT_cmbInput_Items00,
                                            My.Resources.SubDisp_Set_New_021_AT_cmbInput_Items01,
                                    My.Resources.SubDisp_Set_New_022_AT_cmbInput_Items02,
                                    My.Resources.SubDisp_Set_New_023_AT_cmbInput_Items03,
                                    My.Resources.SubDisp_Set_New_024_AT_cmbInput_Items04,
                                    My.Resources.SubDisp_Set_New_025_AT_cmbInput_Items05,
                                    My.Resources.SubDisp_Set_New_026_AT_cmbInput_Items06,
                                    My.Resources.SubDisp_Set_New_027_AT_cmbInput_Items07,
                                    My.Resources.SubDisp_Set_New_028_AT_cmbInput_Items08,
                                    My.Resources.SubDisp_Set_New_029_AT_cmbInput_Items09,
                                    My.Resources.SubDisp_Set_New_030_AT_cmbInput_Items10,
                                    My.Resources.SubDisp_Set_New_031_AT_cmbInput_Items11,
                                    My.Resources.SubDisp_Set_New_032_AT_cmbInput_Items12,
                                    My.Resources.SubDisp_Set_New_033_AT_cmbInput_Items13,
                                    My.Resources.SubDisp_Set_New_034_AT_cmbInput_Items14,
                                    My.Resources.SubDisp_Set_New_035_AT_cmbInput_Items15,
                                    My.Resources.SubDisp_Set_New_036_AT_cmbInput_Items16,
                                    My.Resources.SubDisp_Set_New_037_AT_cmbInput_Items17,
                                    My.Resources.SubDisp_Set_New_038_AT_cmbInput_Items18,
                                    My.Resources.SubDisp_Set_New_039_AT_cmbInput_Items19,
                                    My.Resources.SubDisp_Set_New_040_AT_cmbInput_Items20,
                                    My.Resources.SubDisp_Set_New_041_AT_cmbInput_Items21,
                                    My.Resources.SubDisp_Set_New_042_AT_cmbInput_Items22,
                                    My.Resources.SubDisp_Set_New_043_AT_cmbInput_Items23,
                                    My.Resources.SubDisp_Set_New_044_AT_cmbInput_Items24,
                                    My.Resources.SubDisp_Set_New_045_AT_cmbInput_Items25,
                                    My.Resources.SubDisp_Set_New_046_AT_cmbInput_Items26,
                                    My.Resources.SubDisp_Set_New_047_AT_cmbInput_Items27,
                                    My.Resources.SubDisp_Set_New_048_AT_cmbInput_Items28,
                                    My.Resources.SubDisp_Set_New_049_AT_cmbInput_Items29,
                                    My.Resources.SubDisp_Set_New_050_AT_cmbInput_Items30,
                                    My.Resources.SubDisp_Set_New_051_AT_cmbInput_Items31,
                                    My.Resources.SubDisp_Set_New_052_AT_cmbInput_Items32,
                                    My.Resources.SubDisp_Set_New_053_AT_cmbInput_Items33,
                                    My.Resources.SubDisp_Set_New_054_AT_cmbInput_Items34,
                                    My.Resources.SubDisp_Set_New_055_AT_cmbInput_Items35,
                                    My.Resources.SubDisp_Set_New_056_AT_cmbInput_Items36,
                                    My.Resources.SubDisp_Set_New_057_AT_cmbInput_Items37})

            End If
        Else
            ' Same 36 entries in the same order as the first list, so demo mode and the first
            ' real-channel case offer identical choices.
            AT_cmbInput.Items.AddRange(New Object() {My.Resources.SubDisp_Set_New_020_AT_cmbInput_Items00,
                                            My.Resources.SubDisp_Set_New_021_AT_cmbInput_Items011,
                                    My.Resources.SubDisp_Set_New_022_AT_cmbInput_Items02,
                                    My.Resources.SubDisp_Set_New_023_AT_cmbInput_Items03,
                                    My.Resources.SubDisp_Set_New_024_AT_cmbInput_Items04,
                                    My.Resources.SubDisp_Set_New_025_AT_cmbInput_Items05,
                                    My.Resources.SubDisp_Set_New_026_AT_cmbInput_Items06,
                                    My.Resources.SubDisp_Set_New_027_AT_cmbInput_Items071,
                                    My.Resources.SubDisp_Set_New_028_AT_cmbInput_Items08,
                                    My.Resources.SubDisp_Set_New_029_AT_cmbInput_Items09,
                                    My.Resources.SubDisp_Set_New_030_AT_cmbInput_Items10,
                                    My.Resources.SubDisp_Set_New_031_AT_cmbInput_Items111,
                                    My.Resources.SubDisp_Set_New_032_AT_cmbInput_Items121,
                                    My.Resources.SubDisp_Set_New_033_AT_cmbInput_Items13,
                                    My.Resources.SubDisp_Set_New_034_AT_cmbInput_Items14,
                                    My.Resources.SubDisp_Set_New_035_AT_cmbInput_Items15,
                                    My.Resources.SubDisp_Set_New_036_AT_cmbInput_Items161,
                                    My.Resources.SubDisp_Set_New_037_AT_cmbInput_Items17,
                                    My.Resources.SubDisp_Set_New_038_AT_cmbInput_Items18,
                                    My.Resources.SubDisp_Set_New_039_AT_cmbInput_Items19,
                                    My.Resources.SubDisp_Set_New_040_AT_cmbInput_Items20,
                                    My.Resources.SubDisp_Set_New_041_AT_cmbInput_Items21,
                                    My.Resources.SubDisp_Set_New_042_AT_cmbInput_Items221,
                                    My.Resources.SubDisp_Set_New_043_AT_cmbInput_Items23,
                                    My.Resources.SubDisp_Set_New_044_AT_cmbInput_Items24,
                                    My.Resources.SubDisp_Set_New_045_AT_cmbInput_Items25,
                                    My.Resources.SubDisp_Set_New_046_AT_cmbInput_Items261,
                                    My.Resources.SubDisp_Set_New_047_AT_cmbInput_Items271,
                                    My.Resources.SubDisp_Set_New_048_AT_cmbInput_Items28,
                                    My.Resources.SubDisp_Set_New_049_AT_cmbInput_Items29,
                                    My.Resources.SubDisp_Set_New_050_AT_cmbInput_Items301,
                                    My.Resources.SubDisp_Set_New_051_AT_cmbInput_Items311,
                                    My.Resources.SubDisp_Set_New_052_AT_cmbInput_Items321,
                                    My.Resources.SubDisp_Set_New_053_AT_cmbInput_Items331,
                                    My.Resources.SubDisp_Set_New_054_AT_cmbInput_Items341,
                                    My.Resources.SubDisp_Set_New_055_AT_cmbInput_Items351})
        End If

        ' A channel whose values are not yet read, but whose communication is OK, asks for a read
        ' instead of drawing the controls now. On that path kmkDataDisplay and kmkDisplaySet are
        ' not called here.
        If ValueReadedFlg(SettingChanNoSelect) = False Then
            If tuushinOKDsNo(SettingChanNoSelect) = True Then
                ' The channel to read and the new CommState are both set before the handler
                ' returns. The state change alone does not say which channel needs reading.
                kmkneedreaddaisu = SettingChanNoSelect

                CommState = CState.DOALLREAD
            Else        'DOALLREADに行くべきなのだが実機接続なしのときここに来てしまう
                ' With the values unread and communication not OK, the controls are filled from
                ' whatever DataRD already holds for this channel.
                kmkDataDisplay()           'コントロールに表示
                kmkDisplaySet()
            End If
        Else
            kmkDataDisplay()           'コントロールに表示
            kmkDisplaySet()
        End If

        ' unitshow runs only after the form has finished loading. A selection change raised during
        ' loading skips it.
        If SubsettingFormLoaded = True Then
            unitshow()
        End If
    End Sub

    ''' <summary>
    ''' No Handles clause, so this runs only if attached with AddHandler. Marking every KeyPress
    ''' handled stops typed characters from reaching the control, so the text can change only by
    ''' choosing an item.
    ''' </summary>
    Friend Sub AT_cmbName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        e.Handled = True

    End Sub

    ''' <summary>
    ''' Also attached only through AddHandler. Every KeyDown is marked handled, but SuppressKeyPress
    ''' is not set, so the KeyPress event still follows for character keys.
    ''' </summary>
    Friend Sub AT_cmbInput_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        e.Handled = True

    End Sub

    ''' <summary>
    ''' Shared by any combo box attached with AddHandler. The item number comes from the sender's
    ''' Tag, and the new value is the sender's SelectedIndex, so one handler serves every tagged
    ''' item.
    ''' </summary>
    Friend Sub cmbSets_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Data As Short
        Dim Chanel_tmp As Integer
        Dim Kmk_tmp As Integer

        ' Selection changes raised while the form is still loading are ignored. This keeps the
        ' initial filling of the combo boxes from staging writes.
        If SubsettingFormLoaded = False Then
            Exit Sub
        End If

        ' Captured once so OCK.Sdt.Ds and kmkneedsetdaisu below both receive the same channel.
        Chanel_tmp = SettingChanNoSelect
        ' sender is Object, so .tag and .SelectedIndex are resolved late at run time; this needs
        ' Option Strict Off and a sender that has those members.
        ' Tag must be a string whose first four characters hold the item number, e.g. "0030..."
        ' gives 30. A Tag shorter than four characters throws on Substring, and a missing Tag
        ' throws on Nothing. Non-numeric text gives Val 0, which addresses item 0.
        Kmk_tmp = CInt(Val(CType(sender.tag, String).Substring(0, 4)))

        '通常の運転通信で変更された場合は設定ファイルには影響を及ぼしませんがセンサの運転情報として書き込みはします
        If ValueReadedFlg(SettingChanNoSelect) = True OrElse tuushinOKDsNo(SettingChanNoSelect) = True Then     'このメンでの運転通信が始まってから書き込みデータを使う
            'データが途中で変わった場合は転送するデータも変更する
            Data = CType(DataRD(SettingChanNoSelect, Kmk_tmp), Short)
            ' A write is staged only when the new selection differs from the stored value (DataRD
            ' converted to Short). For example, a stored 3 with SelectedIndex 3 does nothing,
            ' while SelectedIndex 4 stages item Kmk_tmp with value 4. Nothing is staged when the
            ' values are unread and communication is not OK.
            If Data <> sender.SelectedIndex Then
                '通信待ちキューの所定の場所にデータセット
                If NewOrOld(SettingChanNoSelect) = True Then
                    ' The item name comes from Com_Kmknew or Com_Kmkold by the channel's NewOrOld
                    ' flag, indexed by the same item number.
                    OCK.Sdt.strKoumoku = Com_Kmknew(Kmk_tmp)										'項目名
                Else
                    OCK.Sdt.strKoumoku = Com_Kmkold(Kmk_tmp)										'項目名
                End If

                ' The item number goes into the Short field, so the number taken from the Tag must
                ' fit a Short.
                OCK.Sdt.shtKmk = Kmk_tmp						'項目コード
                ' The string field receives the index in decimal, for example SelectedIndex 10
                ' gives "10".
                OCK.Sdt.shtData = CStr(sender.SelectedIndex)		'コマンドコード
                ' The index is turned into four hex digits with zero padding. For example, 10
                ' gives "A", then "0000A", then "000A", and 300 gives "012C". For hex values
                ' longer than four digits, Right keeps only the low four.
                OCK.Sdt.strData = Microsoft.VisualBasic.Right("0000" & Hex(sender.SelectedIndex), 4)		'一般用			'データ（表示用）
                ' The staged record's channel and kmkneedsetdaisu both come from the value
                ' captured at entry, not from a later read of SettingChanNoSelect.
                OCK.Sdt.Ds = Chanel_tmp
                kmkneedsetdaisu = Chanel_tmp

                '通信起動或いはデータセット状態のセット
                MonStat = MonStat Or B10         'センサー変更指示値書込指令

                ' Bits &H1800 are set or cleared depending on bit B3, after bit B10 has already
                ' been set. &HE7FFS masks off only &H1800 and keeps &H400. Example: MonStat &H0008
                ' becomes &H0408 and stays &H0408; MonStat &H0000 becomes &H0400, then &H1C00.
                If (MonStat And B3) <> 0 Then
                    MonStat = MonStat And &HE7FFS
                Else
                    MonStat = MonStat Or &H1800S
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Only item numbers 1, 5, 6, 7, 8 and 38 change anything. For any other Kmk the call returns
    ''' without touching a control. Each case reads the selected channel's current values, so DataRD
    ''' must already hold them.
    ''' </summary>
    Public Sub kmkDisplayUpdate(ByVal Kmk As Integer)

        Select Case Kmk

            Case 1
                ' Item 1 is decided from OCK.UDS(...).sensor for the channel, not from DataRD.
                ' Sensor codes 30 through 37 show the scale, decimal point and unit controls, and
                ' any other code hides them.
                Select Case OCK.UDS(SettingChanNoSelect).sensor
                    Case 30 To 37				'No.030        センサー入力選択 

                        AT_SCLH.Visible = True
                        AT_SCLHName.Visible = True
                        AT_SCLL.Visible = True
                        AT_SCLLName.Visible = True
                        AT_cmbDP.Visible = True
                        AT_cmbDPName.Visible = True
                        AT_Unit.Visible = True
                        AT_UnitName.Visible = True
                        ' The Enzan and cutoff controls are changed here only when not in demo
                        ' mode and NewOrOld is True. Otherwise they keep whatever visibility they
                        ' already had, because this branch does not hide them.
                        If (Not DemoFlg) AndAlso NewOrOld(SettingChanNoSelect) = True Then  '@2010/08/09
                            AT_cmbEnzan.Visible = True
                            AT_cmbEnzanName.Visible = True

                            ' Cutoff visibility follows item 38 by the same test as Case 38: a
                            ' value of 0 hides it, and any other value shows it.
                            If CDbl(DataRD(SettingChanNoSelect, 38)) = 0 Then
                                AT_Cutoff.Visible = False
                                AT_CutoffName.Visible = False
                            Else
                                AT_Cutoff.Visible = True
                                AT_CutoffName.Visible = True
                            End If
                        End If
                    Case Else
                        ' Outside 30 to 37 every scale-related control is hidden, including Enzan
                        ' and cutoff, whatever the demo and NewOrOld state.
                        AT_SCLH.Visible = False
                        AT_SCLHName.Visible = False
                        AT_SCLL.Visible = False
                        AT_SCLLName.Visible = False
                        AT_cmbDP.Visible = False
                        AT_cmbDPName.Visible = False
                        AT_Unit.Visible = False
                        AT_UnitName.Visible = False
                        AT_cmbEnzan.Visible = False
                        AT_cmbEnzanName.Visible = False
                        AT_Cutoff.Visible = False
                        AT_CutoffName.Visible = False
                End Select


            Case 5				'No.005        設定値１
                ' Value 0 hides all five label/control pairs of group A1. Any other value shows
                ' four pairs. CDbl needs a numeric value here, and non-numeric text throws.
                If CDbl(DataRD(SettingChanNoSelect, 5)) = 0 Then			' 5:発信有無
                    AT_SETA1.Visible = False							'   0:なし
                    AT_SETA1Name.Visible = False
                    AT_cmbReiziA1.Visible = False
                    AT_cmbReiziA1Name.Visible = False
                    AT_HYSA1.Visible = False
                    AT_HYSA1Name.Visible = False
                    AT_DelayA1.Visible = False
                    AT_DelayA1Name.Visible = False
                    AT_cmbHoujiA1.Visible = False
                    AT_cmbHoujiA1Name.Visible = False
                Else												'   0以外:あり
                    AT_SETA1.Visible = True
                    AT_SETA1Name.Visible = True
                    AT_cmbReiziA1.Visible = True
                    AT_cmbReiziA1Name.Visible = True
                    AT_HYSA1.Visible = True
                    AT_HYSA1Name.Visible = True
                    AT_DelayA1.Visible = True
                    AT_DelayA1Name.Visible = True
                    ' The Houji pair is shown only for a non-demo channel with NewOrOld True.
                    ' Otherwise it keeps its earlier visibility, which stays hidden if a previous
                    ' 0 hid it.
                    If (Not DemoFlg) AndAlso NewOrOld(SettingChanNoSelect) = True Then  '@2010/08/09
                        AT_cmbHoujiA1.Visible = True
                        AT_cmbHoujiA1Name.Visible = True
                    End If

                End If

            Case 6				'No.006        設定値２
                ' Group A2 follows the same rule as A1, driven by item 6: 0 hides everything, and
                ' other values show the group, with Houji gated by demo mode and NewOrOld.
                If CDbl(DataRD(SettingChanNoSelect, 6)) = 0 Then			' 6:発信有無
                    AT_SETA2.Visible = False							'   0:なし
                    AT_SETA2Name.Visible = False
                    AT_cmbReiziA2.Visible = False
                    AT_cmbReiziA2Name.Visible = False
                    AT_HYSA2.Visible = False
                    AT_HYSA2Name.Visible = False
                    AT_DelayA2.Visible = False
                    AT_DelayA2Name.Visible = False
                    AT_cmbHoujiA2.Visible = False
                    AT_cmbHoujiA2Name.Visible = False
                Else												'   0以外:あり
                    AT_SETA2.Visible = True
                    AT_SETA2Name.Visible = True
                    AT_cmbReiziA2.Visible = True
                    AT_cmbReiziA2Name.Visible = True
                    AT_HYSA2.Visible = True
                    AT_HYSA2Name.Visible = True
                    AT_DelayA2.Visible = True
                    AT_DelayA2Name.Visible = True
                    If (Not DemoFlg) AndAlso NewOrOld(SettingChanNoSelect) = True Then  '@2010/08/09
                        AT_cmbHoujiA2.Visible = True
                        AT_cmbHoujiA2Name.Visible = True
                    End If

                End If

            Case 7				'No.007        設定値３
                ' For item 7 both 0 and 5 hide group A3. For example, a value of 5 hides A3, while
                ' 5 on item 8 instead shows an extra field.
                If CDbl(DataRD(SettingChanNoSelect, 7)) = 0 Or
                    CDbl(DataRD(SettingChanNoSelect, 7)) = 5 Then			'7:発信有無
                    AT_SETA3.Visible = False							'  0:なし	5:２個目絶対上
                    AT_SETA3Name.Visible = False
                    AT_cmbReiziA3.Visible = False
                    AT_cmbReiziA3Name.Visible = False
                    AT_HYSA3.Visible = False
                    AT_HYSA3Name.Visible = False
                    AT_DelayA3.Visible = False
                    AT_DelayA3Name.Visible = False
                    AT_cmbHoujiA3.Visible = False
                    AT_cmbHoujiA3Name.Visible = False
                Else												'   0、5以外:あり
                    AT_SETA3.Visible = True
                    AT_SETA3Name.Visible = True
                    AT_cmbReiziA3.Visible = True
                    AT_cmbReiziA3Name.Visible = True
                    AT_HYSA3.Visible = True
                    AT_HYSA3Name.Visible = True
                    AT_DelayA3.Visible = True
                    AT_DelayA3Name.Visible = True
                    If (Not DemoFlg) AndAlso NewOrOld(SettingChanNoSelect) = True Then  '@2010/08/09
                        AT_cmbHoujiA3.Visible = True
                        AT_cmbHoujiA3Name.Visible = True
                    End If

                End If

            Case 8				'No.008       設定値４
                ' Reads DataRD with Kmk, which is always 8 in this case, so it matches the literal
                ' index used in the other cases.
                If CDbl(DataRD(SettingChanNoSelect, Kmk)) = 0 Then			' 8:発信有無
                    AT_SETA4.Visible = False							'   0:なし
                    AT_SETA4Name.Visible = False
                    AT_SETA4High.Visible = False
                    AT_SETA4HighName.Visible = False
                    AT_cmbReiziA4.Visible = False
                    AT_cmbReiziA4Name.Visible = False
                    AT_HYSA4.Visible = False
                    AT_HYSA4Name.Visible = False
                    AT_DelayA4.Visible = False
                    AT_DelayA4Name.Visible = False
                    AT_cmbHoujiA4.Visible = False
                    AT_cmbHoujiA4Name.Visible = False

                ElseIf CDbl(DataRD(SettingChanNoSelect, Kmk)) = 5 Then
                    ' Value 5 is the only value that shows the extra AT_SETA4High pair together
                    ' with the rest of group A4.
                    AT_SETA4.Visible = True									'2:ウインドコンパレータ	5:セットデュアル２
                    AT_SETA4Name.Visible = True
                    AT_SETA4High.Visible = True
                    AT_SETA4HighName.Visible = True
                    AT_cmbReiziA4.Visible = True
                    AT_cmbReiziA4Name.Visible = True
                    AT_HYSA4.Visible = True
                    AT_HYSA4Name.Visible = True
                    AT_DelayA4.Visible = True
                    AT_DelayA4Name.Visible = True
                    If (Not DemoFlg) AndAlso NewOrOld(SettingChanNoSelect) = True Then  '@2010/08/09
                        AT_cmbHoujiA4.Visible = True
                        AT_cmbHoujiA4Name.Visible = True
                    End If

                Else												'   0、5以外:あり
                    ' Any value other than 0 or 5 shows group A4 without the High pair. Hiding
                    ' High here also clears it after a switch away from 5.
                    AT_SETA4.Visible = True
                    AT_SETA4Name.Visible = True
                    AT_SETA4High.Visible = False
                    AT_SETA4HighName.Visible = False
                    AT_cmbReiziA4.Visible = True
                    AT_cmbReiziA4Name.Visible = True
                    AT_HYSA4.Visible = True
                    AT_HYSA4Name.Visible = True
                    AT_DelayA4.Visible = True
                    AT_DelayA4Name.Visible = True
                    If (Not DemoFlg) AndAlso NewOrOld(SettingChanNoSelect) = True Then  '@2010/08/09
                        AT_cmbHoujiA4.Visible = True
                        AT_cmbHoujiA4Name.Visible = True
                    End If

                End If
            Case 38				'No.038        カットオフ
                ' In demo mode, or with NewOrOld False, item 38 changes nothing and the cutoff
                ' pair keeps its previous visibility.
                If (Not DemoFlg) AndAlso NewOrOld(SettingChanNoSelect) = True Then
                    If CDbl(DataRD(SettingChanNoSelect, 38)) = 0 Then
                        AT_Cutoff.Visible = False
                        AT_CutoffName.Visible = False
                    Else
                        AT_Cutoff.Visible = True
                        AT_CutoffName.Visible = True
                    End If
                End If
        End Select

    End Sub

End Class
