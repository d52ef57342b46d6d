' Shows, enables and fills the controls of a settings form for the channel picked by
' SettingChanNoSelect. kmkDisplaySet sets the visibility of groups and fields from the OPUSE bit
' mask, NewOrOld, DemoFlg, ValueReadedFlg, the sensor code and the alarm mode values in DataRD.
' kmkEnableSet enables or disables every control in FIXArr and FIXcmbArr and colours the status
' label. kmkDataDisplay writes values into those same arrays, taking them from DataRD once values
' are read and from Com_Skc otherwise. The slot number in FIXArr and FIXcmbArr is the parameter
' number used with DataRD and Com_Skc, so the arrays and the data stores must stay aligned.
Partial Public Class SubSetting
    Inherits System.Windows.Forms.Form

#Region "キーに対する表示設定"
    ''' <summary>
    ''' Visibility is decided in passes: the model/demo block, then the sensor block, then one block
    ''' for each alarm (parameters 5 to 8). A later pass can overwrite a field an earlier pass set,
    ''' so the order must be kept. For example, AT_cmbHoujiA1 is shown in the full layout but hidden
    ''' again when DataRD(channel, 5) is 0.
    ''' </summary>
    Sub kmkDisplaySet()
        ' DemoFlg forces the reduced layout even when NewOrOld is true. The alarm blocks below
        ' re-show the holding fields only for a new-model channel outside demo; Enzan and Cutoff
        ' are re-shown by the sensor block, which needs values read.
        If DemoFlg Or Not NewOrOld(SettingChanNoSelect) Then
            ' In the reduced layout grbAlarm4 and grbTrans2 are hidden whatever OPUSE holds, so
            ' bits 8 and &H40 have no effect on this path.
            grbAlarm4.Visible = False
            AT_cmbHoujiA1.Visible = False
            AT_cmbHoujiA1Name.Visible = False
            AT_cmbHoujiA2.Visible = False
            AT_cmbHoujiA2Name.Visible = False
            AT_cmbHoujiA3.Visible = False
            AT_cmbHoujiA3Name.Visible = False
            AT_cmbHoujiA4.Visible = False
            AT_cmbHoujiA4Name.Visible = False
            AT_cmbEnzan.Visible = False
            AT_cmbEnzanName.Visible = False
            AT_Sokeisu.Visible = False
            AT_SokeisuName.Visible = False
            AT_Cutoff.Visible = False
            AT_CutoffName.Visible = False
            grbTrans2.Visible = False
            'A1～A3,S1のみ
            If (OPUSE(SettingChanNoSelect) And 1) Then
                ' Each If tests the masked integer, which VB treats as True when it is nonzero.
                ' For example, OPUSE = 5 (bits 1 and 4) shows grbAlarm1 and grbAlarm3 and hides
                ' grbAlarm2.
                grbAlarm1.Visible = True
            Else
                grbAlarm1.Visible = False
            End If
            If (OPUSE(SettingChanNoSelect) And 2) Then
                grbAlarm2.Visible = True
            Else
                grbAlarm2.Visible = False
            End If
            If (OPUSE(SettingChanNoSelect) And 4) Then
                grbAlarm3.Visible = True
            Else
                grbAlarm3.Visible = False
            End If
            If (OPUSE(SettingChanNoSelect) And 16) Then
                ' In this layout grbTrans1 follows bit 16, but in the full layout it follows &H20,
                ' so the same OPUSE value can show different groups depending on NewOrOld and
                ' DemoFlg.
                grbTrans1.Visible = True
            Else
                grbTrans1.Visible = False
            End If
        Else
            'A1, A3 ,A4S1,S2S1のみ,その他はDXの時のビットがつきます
            If (OPUSE(SettingChanNoSelect) And 1) Then
                ' Full layout: bit 8 now drives grbAlarm4, and Trans1 and Trans2 use &H20 and
                ' &H40.
                grbAlarm1.Visible = True
            Else
                grbAlarm1.Visible = False
            End If
            If (OPUSE(SettingChanNoSelect) And 4) Then
                grbAlarm3.Visible = True
            Else
                grbAlarm3.Visible = False
            End If
            If (OPUSE(SettingChanNoSelect) And 8) Then
                grbAlarm4.Visible = True
            Else
                grbAlarm4.Visible = False
            End If
            If (OPUSE(SettingChanNoSelect) And 2) Then
                If (OPUSE(SettingChanNoSelect) And (1 << 7)) Then
                    ' Bit 2 alone does not show grbAlarm2: it stays hidden if bit 1<<7 (128) or
                    ' bit 1<<8 (256) is also set. For example, OPUSE = 130 (2 + 128) hides it,
                    ' while OPUSE = 2 shows it.
                    grbAlarm2.Visible = False
                Else
                    If (OPUSE(SettingChanNoSelect) And (1 << 8)) Then
                        grbAlarm2.Visible = False
                    Else
                        grbAlarm2.Visible = True
                    End If
                End If
            Else
                grbAlarm2.Visible = False
            End If
            If (OPUSE(SettingChanNoSelect) And &H20) Then
                grbTrans1.Visible = True
            Else
                grbTrans1.Visible = False
            End If
            If (OPUSE(SettingChanNoSelect) And &H40) Then
                grbTrans2.Visible = True
            Else
                grbTrans2.Visible = False
            End If
            ' These holding fields are shown for now, but each pair is hidden again below when its
            ' alarm parameter is 0 (or 5 for Alarm3).
            AT_cmbHoujiA1.Visible = True
            AT_cmbHoujiA1Name.Visible = True
            AT_cmbHoujiA2.Visible = True
            AT_cmbHoujiA2Name.Visible = True
            AT_cmbHoujiA3.Visible = True
            AT_cmbHoujiA3Name.Visible = True
            AT_cmbHoujiA4.Visible = True
            AT_cmbHoujiA4Name.Visible = True
            ' Nothing after this block touches AT_Sokeisu, so its visibility depends only on
            ' NewOrOld and DemoFlg.
            AT_Sokeisu.Visible = True
            AT_SokeisuName.Visible = True
        End If

        'Sensor 表示
        If Not ValueReadedFlg(SettingChanNoSelect) Then
            ' With no values read for the channel, the scaling, unit, Enzan and Cutoff fields are
            ' all hidden. This overrides anything the model block left visible.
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
        Else
            ' Only sensor codes 30 through 37 inclusive show the scaling fields. Any other code
            ' hides them along with Enzan and Cutoff.
            Select Case OCK.UDS(SettingChanNoSelect).sensor
                Case 30 To 37
                    AT_SCLH.Visible = True
                    AT_SCLHName.Visible = True
                    AT_SCLL.Visible = True
                    AT_SCLLName.Visible = True
                    AT_cmbDP.Visible = True
                    AT_cmbDPName.Visible = True
                    AT_Unit.Visible = True
                    AT_UnitName.Visible = True
                    ' Only NewOrOld is tested here, not DemoFlg. When NewOrOld is false, Enzan and
                    ' Cutoff stay hidden as the model block set them.
                    If NewOrOld(SettingChanNoSelect) Then
                        AT_cmbEnzan.Visible = True
                        AT_cmbEnzanName.Visible = True
                        '投入時はAT_Cutoff.Visible = Falseに戻す
                        If DataRD(SettingChanNoSelect, 38) = 0 Then
                            ' Cutoff is shown whenever parameter 38 is nonzero, and hidden when it
                            ' is 0.
                            AT_Cutoff.Visible = False
                            AT_CutoffName.Visible = False
                        Else
                            AT_Cutoff.Visible = True
                            AT_CutoffName.Visible = True
                        End If
                    End If
                Case Else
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

        End If

        '5:Alarm1 
        If DataRD(SettingChanNoSelect, 5) = 0 Then
            ' A value of 0 in parameter 5 hides every Alarm1 field, including the holding pair the
            ' model block may have just shown.
            AT_SETA1.Visible = False
            AT_SETA1Name.Visible = False
            AT_cmbReiziA1.Visible = False
            AT_cmbReiziA1Name.Visible = False
            AT_HYSA1.Visible = False
            AT_HYSA1Name.Visible = False
            AT_DelayA1.Visible = False
            AT_DelayA1Name.Visible = False
            AT_cmbHoujiA1.Visible = False
            AT_cmbHoujiA1Name.Visible = False
        Else
            AT_SETA1.Visible = True
            AT_SETA1Name.Visible = True
            AT_cmbReiziA1.Visible = True
            AT_cmbReiziA1Name.Visible = True
            AT_HYSA1.Visible = True
            AT_HYSA1Name.Visible = True
            AT_DelayA1.Visible = True
            AT_DelayA1Name.Visible = True
            ' Outside a new-model, non-demo channel the holding pair is not set here, so it keeps
            ' the hidden state from the reduced-layout block.
            If NewOrOld(SettingChanNoSelect) AndAlso Not DemoFlg Then
                AT_cmbHoujiA1.Visible = True
                AT_cmbHoujiA1Name.Visible = True
            End If
        End If
        '6:Alarm2 
        If DataRD(SettingChanNoSelect, 6) = 0 Then
            AT_SETA2.Visible = False
            AT_SETA2Name.Visible = False
            AT_cmbReiziA2.Visible = False
            AT_cmbReiziA2Name.Visible = False
            AT_HYSA2.Visible = False
            AT_HYSA2Name.Visible = False
            AT_DelayA2.Visible = False
            AT_DelayA2Name.Visible = False
            AT_cmbHoujiA2.Visible = False
            AT_cmbHoujiA2Name.Visible = False
        Else
            AT_SETA2.Visible = True
            AT_SETA2Name.Visible = True
            AT_cmbReiziA2.Visible = True
            AT_cmbReiziA2Name.Visible = True
            AT_HYSA2.Visible = True
            AT_HYSA2Name.Visible = True
            AT_DelayA2.Visible = True
            AT_DelayA2Name.Visible = True
            If NewOrOld(SettingChanNoSelect) AndAlso Not DemoFlg Then
                AT_cmbHoujiA2.Visible = True
                AT_cmbHoujiA2Name.Visible = True
            End If
        End If
        '7:Alarm3 
        If DataRD(SettingChanNoSelect, 7) = 0 Or DataRD(SettingChanNoSelect, 7) = 5 Then
            ' Alarm3 treats both 0 and 5 as off. This differs from Alarm4, where 5 shows an extra
            ' field.
            AT_SETA3.Visible = False
            AT_SETA3Name.Visible = False
            AT_cmbReiziA3.Visible = False
            AT_cmbReiziA3Name.Visible = False
            AT_HYSA3.Visible = False
            AT_HYSA3Name.Visible = False
            AT_DelayA3.Visible = False
            AT_DelayA3Name.Visible = False
            AT_cmbHoujiA3.Visible = False
            AT_cmbHoujiA3Name.Visible = False
        Else
            AT_SETA3.Visible = True
            AT_SETA3Name.Visible = True
            AT_cmbReiziA3.Visible = True
            AT_cmbReiziA3Name.Visible = True
            AT_HYSA3.Visible = True
            AT_HYSA3Name.Visible = True
            AT_DelayA3.Visible = True
            AT_DelayA3Name.Visible = True
            If NewOrOld(SettingChanNoSelect) AndAlso Not DemoFlg Then
                AT_cmbHoujiA3.Visible = True
                AT_cmbHoujiA3Name.Visible = True
            End If
        End If
        '8:Alarm4
        If DataRD(SettingChanNoSelect, 8) = 0 Then
            AT_SETA4.Visible = False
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
        ElseIf DataRD(SettingChanNoSelect, 8) = 5 Then
            ' Mode 5 is the only mode that also shows the AT_SETA4High setpoint.
            AT_SETA4.Visible = True
            AT_SETA4Name.Visible = True
            AT_SETA4High.Visible = True
            AT_SETA4HighName.Visible = True
            AT_cmbReiziA4.Visible = True
            AT_cmbReiziA4Name.Visible = True
            AT_HYSA4.Visible = True
            AT_HYSA4Name.Visible = True
            AT_DelayA4.Visible = True
            AT_DelayA4Name.Visible = True
            If NewOrOld(SettingChanNoSelect) AndAlso Not DemoFlg Then
                AT_cmbHoujiA4.Visible = True
                AT_cmbHoujiA4Name.Visible = True
            End If
        Else 'Value 1-4
            ' Every value other than 0 and 5 lands here, not just 1 to 4. The High setpoint is
            ' hidden and the single setpoint is shown.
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
            If NewOrOld(SettingChanNoSelect) AndAlso Not DemoFlg Then
                AT_cmbHoujiA4.Visible = True
                AT_cmbHoujiA4Name.Visible = True
            End If
        End If
    End Sub
#End Region

#Region "キーに対するEnable設定"
    ''' <summary>
    ''' Controls are editable only when the channel is not in demo, its communication flag is set
    ''' and its values have been read. The status label below ignores the communication flag, so a
    ''' read channel with communication down shows msg004 while its controls are disabled.
    ''' </summary>
    Sub kmkEnableSet()
        If DemoFlg Or Not tuushinOKDsNo(SettingChanNoSelect) Or Not ValueReadedFlg(SettingChanNoSelect) Then

            ' Slots holding Nothing are skipped because the arrays are indexed by parameter number
            ' and may have gaps. An empty array runs no iterations.
            For i As Integer = 0 To FIXArr.Count - 1
                If Not IsNothing(FIXArr(i)) Then
                    FIXArr(i).Enabled = False
                End If
            Next i
            ' Combo boxes follow the same rule as the text controls in FIXArr, so the whole set is
            ' disabled together.
            For i As Integer = 0 To FIXcmbArr.Count - 1
                If Not IsNothing(FIXcmbArr(i)) Then
                    FIXcmbArr(i).Enabled = False
                End If
            Next i

        Else
            For i As Integer = 0 To FIXArr.Count - 1
                If Not IsNothing(FIXArr(i)) Then
                    FIXArr(i).Enabled = True
                End If
            Next i
            For i As Integer = 0 To FIXcmbArr.Count - 1
                If Not IsNothing(FIXcmbArr(i)) Then
                    FIXcmbArr(i).Enabled = True
                End If
            Next i
        End If
        If DemoFlg Or Not ValueReadedFlg(SettingChanNoSelect) Then
            ' The label text and colour depend only on DemoFlg and ValueReadedFlg.
            lbljoutai.Text = My.Resources.msg005
            lbljoutai.BackColor = Color.SkyBlue
        Else
            lbljoutai.Text = My.Resources.msg004
            lbljoutai.BackColor = Color.FromArgb(186, 215, 166)
        End If

    End Sub
#End Region

#Region "データ表示"
    ''' <summary>
    ''' Both branches do the same three steps, differing only in the source: DataRD(channel, i) when
    ''' values are read, Com_Skc(i) otherwise. The steps are: format each text field with MakeText,
    ''' adjust the item list of combo slot 7, then select each combo index.
    ''' </summary>
    Sub kmkDataDisplay()
        Dim i As Integer
        'クラスに読み込んであるパラメータを読み出せる場合
        If ValueReadedFlg(SettingChanNoSelect) = True Then
            'データをヘッダーから読みだす
            '表示テキスト
            For i = 0 To FIXArr.Count - 1
                ' MakeText gets the channel, the parameter number and the raw value; the final
                ' False is passed in both branches.
                If Not IsNothing(FIXArr(i)) Then
                    ' Where the stored value compares equal to Nothing, 0 is passed to MakeText in
                    ' its place.
                    If DataRD(SettingChanNoSelect, i) = Nothing Then
                        FIXArr(i).Text = MakeText(SettingChanNoSelect, i, 0, False)
                    Else
                        FIXArr(i).Text = MakeText(SettingChanNoSelect, i, DataRD(SettingChanNoSelect, i), False)
                    End If
                End If
            Next
            '表示コンボボックス
            If DataRD(SettingChanNoSelect, 5) = 1 AndAlso DataRD(SettingChanNoSelect, 6) = 2 Then
                ' The sixth item is added to combo slot 7 only for eight pairs of parameters 5 and
                ' 6: both values lie in 1 to 4 and one is odd while the other is even. For
                ' example, (1,2) or (4,3) adds it, while (1,3) or (2,4) falls to the Else branch,
                ' which removes it.
                If Not IsNothing(FIXcmbArr(7)) Then
                    ' The count check makes the add run once, so repeated calls never add a second
                    ' copy. A list that does not hold exactly 5 items is left unchanged.
                    If FIXcmbArr(7).Items.Count = 5 Then
                        FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                    End If
                End If
            ElseIf DataRD(SettingChanNoSelect, 5) = 1 AndAlso DataRD(SettingChanNoSelect, 6) = 4 Then
                If Not IsNothing(FIXcmbArr(7)) Then
                    If FIXcmbArr(7).Items.Count = 5 Then
                        FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                    End If
                End If
            ElseIf DataRD(SettingChanNoSelect, 5) = 2 AndAlso DataRD(SettingChanNoSelect, 6) = 1 Then
                If Not IsNothing(FIXcmbArr(7)) Then
                    If FIXcmbArr(7).Items.Count = 5 Then
                        FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                    End If
                End If
            ElseIf DataRD(SettingChanNoSelect, 5) = 2 AndAlso DataRD(SettingChanNoSelect, 6) = 3 Then
                If Not IsNothing(FIXcmbArr(7)) Then
                    If FIXcmbArr(7).Items.Count = 5 Then
                        FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                    End If
                End If
            ElseIf DataRD(SettingChanNoSelect, 5) = 3 AndAlso DataRD(SettingChanNoSelect, 6) = 2 Then
                If Not IsNothing(FIXcmbArr(7)) Then
                    If FIXcmbArr(7).Items.Count = 5 Then
                        FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                    End If
                End If
            ElseIf DataRD(SettingChanNoSelect, 5) = 3 AndAlso DataRD(SettingChanNoSelect, 6) = 4 Then
                If Not IsNothing(FIXcmbArr(7)) Then
                    If FIXcmbArr(7).Items.Count = 5 Then
                        FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                    End If
                End If
            ElseIf DataRD(SettingChanNoSelect, 5) = 4 AndAlso DataRD(SettingChanNoSelect, 6) = 1 Then
                If Not IsNothing(FIXcmbArr(7)) Then
                    If FIXcmbArr(7).Items.Count = 5 Then
                        FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                    End If
                End If
            ElseIf DataRD(SettingChanNoSelect, 5) = 4 AndAlso DataRD(SettingChanNoSelect, 6) = 3 Then
                If Not IsNothing(FIXcmbArr(7)) Then
                    If FIXcmbArr(7).Items.Count = 5 Then
                        FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                    End If
                End If
            Else
                If Not IsNothing(FIXcmbArr(7)) Then
                    If FIXcmbArr(7).Items.Count = 6 Then
                        ' Remove matches by value, so it drops the item added above rather than
                        ' relying on its position.
                        FIXcmbArr(7).Items.Remove(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                    End If
                End If
            End If


            ' Indexes are set after the item list is adjusted, so a stored 5 for slot 7 can only
            ' be selected once the sixth item exists. In WinForms, an index at or past the item
            ' count throws ArgumentOutOfRangeException, and -1 clears the selection.
            For i = 0 To FIXcmbArr.Count - 1
                If Not IsNothing(FIXcmbArr(i)) Then
                    FIXcmbArr(i).SelectedIndex = DataRD(SettingChanNoSelect, i)
                End If
            Next
        Else
            'データをシリアルから読む場合（ValueReadedFlg(SettingChanNoSelect) = False
            '表示テキスト
            For i = 0 To FIXArr.Count - 1
                If Not IsNothing(FIXArr(i)) Then
                    ' Com_Skc is indexed by the same parameter number as DataRD. The sixth-item
                    ' test below reads the same Com_Skc values that are shown.
                    FIXArr(i).Text = MakeText(SettingChanNoSelect, i, Com_Skc(i), False)
                End If
            Next
            '表示コンボボックス
            If Com_Skc(5) = 1 AndAlso Com_Skc(6) = 2 Then
                ' Same odd/even pairing rule as the read branch, applied to Com_Skc(5) and
                ' Com_Skc(6).
                If Not IsNothing(FIXcmbArr(7)) Then
                    If FIXcmbArr(7).Items.Count = 5 Then
                        FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                    End If
                End If
            ElseIf Com_Skc(5) = 1 AndAlso Com_Skc(6) = 4 Then
                If Not IsNothing(FIXcmbArr(7)) Then
                    If FIXcmbArr(7).Items.Count = 5 Then
                        FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                    End If
                End If
            ElseIf Com_Skc(5) = 2 AndAlso Com_Skc(6) = 1 Then
                If Not IsNothing(FIXcmbArr(7)) Then
                    If FIXcmbArr(7).Items.Count = 5 Then
                        FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                    End If
                End If
            ElseIf Com_Skc(5) = 2 AndAlso Com_Skc(6) = 3 Then
                If Not IsNothing(FIXcmbArr(7)) Then
                    If FIXcmbArr(7).Items.Count = 5 Then
                        FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                    End If
                End If
            ElseIf Com_Skc(5) = 3 AndAlso Com_Skc(6) = 2 Then
                If Not IsNothing(FIXcmbArr(7)) Then
                    If FIXcmbArr(7).Items.Count = 5 Then
                        FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                    End If
                End If
            ElseIf Com_Skc(5) = 3 AndAlso Com_Skc(6) = 4 Then
                If Not IsNothing(FIXcmbArr(7)) Then
                    If FIXcmbArr(7).Items.Count = 5 Then
                        FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                    End If
                End If
            ElseIf Com_Skc(5) = 4 AndAlso Com_Skc(6) = 1 Then
                If Not IsNothing(FIXcmbArr(7)) Then
                    If FIXcmbArr(7).Items.Count = 5 Then
                        FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                    End If
                End If
            ElseIf Com_Skc(5) = 4 AndAlso Com_Skc(6) = 3 Then
                If Not IsNothing(FIXcmbArr(7)) Then
                    If FIXcmbArr(7).Items.Count = 5 Then
                        FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                    End If
                End If
            Else
                If Not IsNothing(FIXcmbArr(7)) Then
                    If FIXcmbArr(7).Items.Count = 6 Then
                        ' As in the read branch, the item is removed only when exactly six are
                        ' present, which keeps a 5-item list untouched.
                        FIXcmbArr(7).Items.Remove(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                    End If
                End If
            End If

            For i = 0 To FIXcmbArr.Count - 1
                If Not IsNothing(FIXcmbArr(i)) Then
                    ' Each combo takes Com_Skc at its own slot number, which must be a valid index
                    ' for that combo's current items.
                    FIXcmbArr(i).SelectedIndex = Com_Skc(i)
                End If
            Next
        End If
        ' The unit text is refreshed in both branches and always comes from SetUnit for the
        ' channel, not from the arrays.
        AT_Unit.Text = SetUnit(SettingChanNoSelect)
    End Sub
#End Region

End Class
