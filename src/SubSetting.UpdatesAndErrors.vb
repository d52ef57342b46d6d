' Refreshes the on-screen settings of the selected channel, opens a value-entry dialog for a
' clicked setting label, shows and times out error messages, hides the form on close and records
' the layout of its controls. SettingChanNoSelect picks the channel row of DataRD that every
' display and dialog method reads. The flags seterror, keyoperatingflg and reading_comerror decide
' which message ErrorShow puts in lblmError. Timer3s's tick hides that message and clears the
' first two flags. FormClosing keeps the instance alive by hiding it and clearing
' SubsettingFormOpenFlg.
Partial Public Class SubSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Re-displays whatever depends on item number kmk2 of the selected channel's DataRD row. A
    ''' kmk2 with no Case still refreshes the unit label at the end.
    ''' </summary>
    Public Sub kmkDataDisplay_KankeiUpdate(ByVal kmk2 As Integer)

        Select Case kmk2

            ' Items 1 and 4 hand the whole redisplay to kmkDataDisplay instead of patching single
            ' fields.
            Case 1
                kmkDataDisplay()

            Case 4
                kmkDataDisplay()

            Case 5

                ' Each FIXArr and FIXcmbArr slot can be Nothing, so every update below is guarded
                ' and a missing control is skipped.
                If IsNothing(FIXArr(9)) = False Then
                    FIXArr(9).Text = MakeText(SettingChanNoSelect, 9, DataRD(SettingChanNoSelect, 9), False)
                End If

                ' The sixth combo entry is offered only when items 5 and 6 are both in 1..4 with
                ' one odd and one even. For example (2,3) adds it. (2,4), (1,3) or equal values
                ' fall to the Else branch, which removes it.
                If DataRD(SettingChanNoSelect, 5) = 1 AndAlso DataRD(SettingChanNoSelect, 6) = 2 Then
                    If IsNothing(FIXcmbArr(7)) = False Then
                        ' Adding only at exactly 5 entries keeps repeated calls from appending
                        ' duplicates.
                        If FIXcmbArr(7).Items.Count = 5 Then
                            FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                        End If
                    End If

                ElseIf DataRD(SettingChanNoSelect, 5) = 1 AndAlso DataRD(SettingChanNoSelect, 6) = 4 Then
                    If IsNothing(FIXcmbArr(7)) = False Then
                        If FIXcmbArr(7).Items.Count = 5 Then
                            FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                        End If
                    End If

                ElseIf DataRD(SettingChanNoSelect, 5) = 2 AndAlso DataRD(SettingChanNoSelect, 6) = 1 Then
                    If IsNothing(FIXcmbArr(7)) = False Then
                        If FIXcmbArr(7).Items.Count = 5 Then
                            FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                        End If
                    End If


                ElseIf DataRD(SettingChanNoSelect, 5) = 2 AndAlso DataRD(SettingChanNoSelect, 6) = 3 Then
                    If IsNothing(FIXcmbArr(7)) = False Then
                        If FIXcmbArr(7).Items.Count = 5 Then
                            FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                        End If
                    End If

                ElseIf DataRD(SettingChanNoSelect, 5) = 3 AndAlso DataRD(SettingChanNoSelect, 6) = 2 Then
                    If IsNothing(FIXcmbArr(7)) = False Then
                        If FIXcmbArr(7).Items.Count = 5 Then
                            FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                        End If
                    End If

                ElseIf DataRD(SettingChanNoSelect, 5) = 3 AndAlso DataRD(SettingChanNoSelect, 6) = 4 Then
                    If IsNothing(FIXcmbArr(7)) = False Then
                        If FIXcmbArr(7).Items.Count = 5 Then
                            FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                        End If
                    End If

                ElseIf DataRD(SettingChanNoSelect, 5) = 4 AndAlso DataRD(SettingChanNoSelect, 6) = 1 Then
                    If IsNothing(FIXcmbArr(7)) = False Then
                        If FIXcmbArr(7).Items.Count = 5 Then
                            FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                        End If
                    End If

                ElseIf DataRD(SettingChanNoSelect, 5) = 4 AndAlso DataRD(SettingChanNoSelect, 6) = 3 Then
                    If IsNothing(FIXcmbArr(7)) = False Then
                        If FIXcmbArr(7).Items.Count = 5 Then
                            FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                        End If
                    End If

                Else
                    If IsNothing(FIXcmbArr(7)) = False Then
                        If FIXcmbArr(7).Items.Count = 6 Then
                            ' Removal is by value and only when the extra entry is present (6
                            ' items), so a list already at 5 is left alone.
                            FIXcmbArr(7).Items.Remove(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                        End If
                    End If

                End If


                If IsNothing(FIXcmbArr(7)) = False Then
                    ' The stored selection is applied after the list is resized. It must be -1 or
                    ' below the resulting item count, or setting SelectedIndex throws.
                    FIXcmbArr(7).SelectedIndex = DataRD(SettingChanNoSelect, 7)
                End If

                If IsNothing(FIXArr(11)) = False Then
                    ' Item 11's text is rebuilt after the combo changes. Cases 5, 6 and 7 all
                    ' refresh it.
                    FIXArr(11).Text = MakeText(SettingChanNoSelect, 11, DataRD(SettingChanNoSelect, 11), False)
                End If


            Case 6
                If IsNothing(FIXArr(10)) = False Then
                    FIXArr(10).Text = MakeText(SettingChanNoSelect, 10, DataRD(SettingChanNoSelect, 10), False)
                End If

                ' The same eight pairs as in case 5, with the operands swapped, so changing either
                ' item leaves the combo in the same state.
                If DataRD(SettingChanNoSelect, 6) = 1 AndAlso DataRD(SettingChanNoSelect, 5) = 2 Then
                    If IsNothing(FIXcmbArr(7)) = False Then
                        If FIXcmbArr(7).Items.Count = 5 Then
                            FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                        End If
                    End If

                ElseIf DataRD(SettingChanNoSelect, 6) = 1 AndAlso DataRD(SettingChanNoSelect, 5) = 4 Then
                    If IsNothing(FIXcmbArr(7)) = False Then
                        If FIXcmbArr(7).Items.Count = 5 Then
                            FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                        End If
                    End If

                ElseIf DataRD(SettingChanNoSelect, 6) = 2 AndAlso DataRD(SettingChanNoSelect, 5) = 1 Then
                    If IsNothing(FIXcmbArr(7)) = False Then
                        If FIXcmbArr(7).Items.Count = 5 Then
                            FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                        End If
                    End If

                ElseIf DataRD(SettingChanNoSelect, 6) = 2 AndAlso DataRD(SettingChanNoSelect, 5) = 3 Then
                    If IsNothing(FIXcmbArr(7)) = False Then
                        If FIXcmbArr(7).Items.Count = 5 Then
                            FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                        End If
                    End If

                ElseIf DataRD(SettingChanNoSelect, 6) = 3 AndAlso DataRD(SettingChanNoSelect, 5) = 2 Then
                    If IsNothing(FIXcmbArr(7)) = False Then
                        If FIXcmbArr(7).Items.Count = 5 Then
                            FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                        End If
                    End If


                ElseIf DataRD(SettingChanNoSelect, 6) = 3 AndAlso DataRD(SettingChanNoSelect, 5) = 4 Then
                    If IsNothing(FIXcmbArr(7)) = False Then
                        If FIXcmbArr(7).Items.Count = 5 Then
                            FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                        End If
                    End If

                ElseIf DataRD(SettingChanNoSelect, 6) = 4 AndAlso DataRD(SettingChanNoSelect, 5) = 1 Then
                    If IsNothing(FIXcmbArr(7)) = False Then
                        If FIXcmbArr(7).Items.Count = 5 Then
                            FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                        End If
                    End If

                ElseIf DataRD(SettingChanNoSelect, 6) = 4 AndAlso DataRD(SettingChanNoSelect, 5) = 3 Then
                    If IsNothing(FIXcmbArr(7)) = False Then
                        If FIXcmbArr(7).Items.Count = 5 Then
                            FIXcmbArr(7).Items.Add(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                        End If
                    End If

                Else
                    If IsNothing(FIXcmbArr(7)) = False Then
                        If FIXcmbArr(7).Items.Count = 6 Then
                            FIXcmbArr(7).Items.Remove(My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05)
                        End If
                    End If

                End If


                If IsNothing(FIXcmbArr(7)) = False Then
                    FIXcmbArr(7).SelectedIndex = DataRD(SettingChanNoSelect, 7)
                End If

                If IsNothing(FIXArr(11)) = False Then
                    FIXArr(11).Text = MakeText(SettingChanNoSelect, 11, DataRD(SettingChanNoSelect, 11), False)
                End If


            Case 7

                If IsNothing(FIXArr(11)) = False Then
                    FIXArr(11).Text = MakeText(SettingChanNoSelect, 11, DataRD(SettingChanNoSelect, 11), False)
                End If


            Case 8

                If IsNothing(FIXArr(12)) = False Then
                    FIXArr(12).Text = MakeText(SettingChanNoSelect, 12, DataRD(SettingChanNoSelect, 12), False)
                End If

        End Select

        ' Runs for every kmk2, including values no Case matches.
        AT_Unit.Text = SetUnit(SettingChanNoSelect)

    End Sub

    ''' <summary>
    ''' Opens the SubSetDisp dialog for the setting named by the clicked control's Tag, pre-filled
    ''' with the selected channel's current value, its unit, range and display text.
    ''' </summary>
    Private Sub lblSets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim ds_int As Integer
        Dim nCom_int As Integer

        Dim value_short As Short
        Dim nCom_str As String

        ' A negative channel selection is clamped to 0 for formatting and limit lookups. DataRD is
        ' still read with the unclamped index.
        ds_int = System.Math.Max(0, SettingChanNoSelect)

        ' sender is typed Object, so Tag is read late-bound and converted to String.
        nCom_str = sender.tag

        ' The item number is the first four characters of the Tag. Val stops at the first
        ' non-numeric character, so "0012x" gives 12. A Tag shorter than four characters makes
        ' Substring throw.
        nCom_int = Val(nCom_str.Substring(0, 4))

        ' The conversion to Short overflows if the stored value is outside -32768..32767.
        value_short = CType(DataRD(SettingChanNoSelect, nCom_int), Short)

        ' NewOrOld selects which of the two item-name tables supplies the name placed in OCK.Sdt.
        If NewOrOld(SettingChanNoSelect) = True Then
            OCK.Sdt.strKoumoku = Com_Kmknew(nCom_int)
        Else
            OCK.Sdt.strKoumoku = Com_Kmkold(nCom_int)
        End If

        Dim SetSDF As New SubSetDisp
        SetSDF.txtSetDisp.Visible = True

        ' Formatted value, a space, then the unit. For example "12.5" and "V" give "12.5 V".
        SetSDF.lblValue.Text = (MakeText(ds_int, CType(nCom_int, Short), value_short, True) + " ") & MakeTani(CType(nCom_int, Short), ds_int)
        SetSDF.lblRange.Text = MakeHani(CType(nCom_int, UInt16), ds_int)

        ' These text boxes carry the channel, raw value and item number into the dialog as
        ' strings.
        SetSDF.txtDs.Text = CType(ds_int, String)
        SetSDF.txtSetDisp.Text = MakeText(ds_int, CType(nCom_int, Short), value_short, True)
        SetSDF.txtValue.Text = CType(value_short, String)
        SetSDF.txtnCom.Text = CType(nCom_int, String)

        ' The sign button is enabled only when the channel's lower limit is negative, i.e. when
        ' negative entry is possible.
        SetSDF.cmdSign.Enabled = CType(IIf(OCK.SHI(ds_int).LowSet >= 0.0F, False, True), Boolean)
        ' The decimal-point button is enabled only when the channel has a nonzero digit setting.
        SetSDF.cmdTen.Enabled = CType(IIf(OCK.SHI(ds_int).DigitSet <> 0, True, False), Boolean)

        SetSDF.txtSetDisp.Select()
        ' Marking the box modified after focusing it lets the dialog treat the pre-filled text as
        ' changed input.
        SetSDF.txtSetDisp.Modified = True

        ' The dialog result is not used here. Dispose follows because a form shown with ShowDialog
        ' is not disposed when it closes.
        If SetSDF.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
        End If
        SetSDF.Dispose()
    End Sub

    ''' <summary>
    ''' Closing by the user or by code only hides the window. Cancelling keeps the same instance so
    ''' it can be shown again, and the flag records that it is no longer open. A close for any other
    ''' reason (program or Windows shutting down) is let through.
    ''' </summary>
    Private Sub SubSetting_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Hiding and clearing the open flag happen before the cancel decision, so they also run
        ' for closes that are let through.
        Me.Hide()
        SubsettingFormOpenFlg = False

        ' Only UserClosing is cancelled. Any other reason leaves Cancel False so the close
        ' proceeds.
        e.Cancel = (e.CloseReason = CloseReason.UserClosing)

    End Sub

    ''' <summary>
    ''' One-shot expiry of a timed error message: the label is hidden and emptied and the timer
    ''' stopped, so it fires once per Start.
    ''' </summary>
    Private Sub Timer3s_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3s.Tick
        lblmError.Visible = False
        lblmError.Text = ""
        Timer3s.Stop()
        ' Clearing seterror and keyoperatingflg here means a later ErrorShow shows no setting
        ' error unless the flags are set again.
        If seterror = True Then
            seterror = False
        End If
        If keyoperatingflg = True Then
            keyoperatingflg = False
        End If

    End Sub

    ''' <summary>
    ''' Updates lblmError for the communication error count of the selected channel.
    ''' </summary>
    Public Sub ErrorShow_tuushinijou()

        ' The message appears only above 3. A count of 3 does not show it, a count of 4 does. It
        ' stays up with no timer until a later call clears it. When seterror is set, the label is
        ' left as ErrorShow put it, so a timed message is not cut short.
        If ErrorNo(SettingChanNoSelect) > 3 Then

            lblmError.Text = My.Resources.msgbox031
            lblmError.Visible = True


        ElseIf seterror = True Then

        Else
            ' Reached only with no communication error and no pending setting error.
            lblmError.Text = ""
            lblmError.Visible = False

        End If

    End Sub



    ''' <summary>
    ''' Shows a timed message and starts Timer3s, whose tick hides it again. If neither flag is set,
    ''' the label is left unchanged.
    ''' </summary>
    Public Sub ErrorShow()

        ' A setting error takes priority over a read error. keyoperatingflg chooses between its
        ' two texts.
        If seterror = True Then
            If keyoperatingflg = True Then
                lblmError.Text = My.Resources.msgbox032
            Else
                lblmError.Text = My.Resources.msgbox030
            End If
            lblmError.Visible = True
            Timer3s.Start()
        ElseIf reading_comerror = True Then
            lblmError.Text = My.Resources.msgbox029
            lblmError.Visible = True
            Timer3s.Start()
        End If
    End Sub
    ''' <summary>
    ''' Copies position, size and font of every control up to five levels below container into the
    ''' flat arrays SubFrm and SubFrm_HasChi1 to SubFrm_HasChi4, one array per depth, then the
    ''' container's size. Each array must be large enough for every control at its depth, or
    ''' indexing fails. Controls nested deeper than that are not recorded.
    ''' </summary>
    Private Sub SaveSizeSetting(ByVal container As Control)
        Dim comdx As Integer = 0
        Dim comdx_chi As Integer = 0
        Dim comdx_chi1 As Integer = 0
        Dim comdx_chi2 As Integer = 0
        Dim comdx_chi3 As Integer = 0


        ' Each depth keeps a single counter that is never reset per parent, so entries are in
        ' traversal order. For example, panel A with two children and panel B with three give
        ' SubFrm 0=A and 1=B, and SubFrm_HasChi1 0..1 for A's children and 2..4 for B's.
        For Each ctl As Control In container.Controls
            SubFrm(comdx).Left = ctl.Left
            SubFrm(comdx).Top = ctl.Top
            SubFrm(comdx).Width = ctl.Width
            SubFrm(comdx).Height = ctl.Height
            SubFrm(comdx).FontSize = ctl.Font.Size
            SubFrm(comdx).FontName = ctl.Font.Name
            SubFrm(comdx).FontStyle = ctl.Font.Style
            SubFrm(comdx).Name = ctl.Name
            ' Nested controls are recorded before the counter of the current level moves on. The
            ' Name stored with each entry is the only other link back to its control.
            If ctl.HasChildren Then
                For Each ctlChi As Control In ctl.Controls
                    SubFrm_HasChi1(comdx_chi).Left = ctlChi.Left
                    SubFrm_HasChi1(comdx_chi).Top = ctlChi.Top
                    SubFrm_HasChi1(comdx_chi).Width = ctlChi.Width
                    SubFrm_HasChi1(comdx_chi).Height = ctlChi.Height
                    SubFrm_HasChi1(comdx_chi).FontSize = ctlChi.Font.Size
                    SubFrm_HasChi1(comdx_chi).FontName = ctlChi.Font.Name
                    SubFrm_HasChi1(comdx_chi).FontStyle = ctlChi.Font.Style
                    SubFrm_HasChi1(comdx_chi).Name = ctlChi.Name

                    If ctlChi.HasChildren Then
                        For Each ctlChi1 As Control In ctlChi.Controls
                            SubFrm_HasChi2(comdx_chi1).Left = ctlChi1.Left
                            SubFrm_HasChi2(comdx_chi1).Top = ctlChi1.Top
                            SubFrm_HasChi2(comdx_chi1).Width = ctlChi1.Width
                            SubFrm_HasChi2(comdx_chi1).Height = ctlChi1.Height
                            SubFrm_HasChi2(comdx_chi1).FontSize = ctlChi1.Font.Size
                            SubFrm_HasChi2(comdx_chi1).FontName = ctlChi1.Font.Name
                            SubFrm_HasChi2(comdx_chi1).FontStyle = ctlChi1.Font.Style
                            SubFrm_HasChi2(comdx_chi1).Name = ctlChi1.Name


                            If ctlChi1.HasChildren Then
                                For Each ctlChi2 As Control In ctlChi1.Controls
                                    SubFrm_HasChi3(comdx_chi2).Left = ctlChi2.Left
                                    SubFrm_HasChi3(comdx_chi2).Top = ctlChi2.Top
                                    SubFrm_HasChi3(comdx_chi2).Width = ctlChi2.Width
                                    SubFrm_HasChi3(comdx_chi2).Height = ctlChi2.Height
                                    SubFrm_HasChi3(comdx_chi2).FontSize = ctlChi2.Font.Size
                                    SubFrm_HasChi3(comdx_chi2).FontName = ctlChi2.Font.Name
                                    SubFrm_HasChi3(comdx_chi2).FontStyle = ctlChi2.Font.Style
                                    SubFrm_HasChi3(comdx_chi2).Name = ctlChi2.Name

                                    If ctlChi2.HasChildren Then
                                        For Each ctlChi3 As Control In ctlChi2.Controls
                                            SubFrm_HasChi4(comdx_chi3).Left = ctlChi3.Left
                                            SubFrm_HasChi4(comdx_chi3).Top = ctlChi3.Top
                                            SubFrm_HasChi4(comdx_chi3).Width = ctlChi3.Width
                                            SubFrm_HasChi4(comdx_chi3).Height = ctlChi3.Height
                                            SubFrm_HasChi4(comdx_chi3).FontSize = ctlChi3.Font.Size
                                            SubFrm_HasChi4(comdx_chi3).FontName = ctlChi3.Font.Name
                                            SubFrm_HasChi4(comdx_chi3).FontStyle = ctlChi3.Font.Style
                                            SubFrm_HasChi4(comdx_chi3).Name = ctlChi3.Name

                                            ' Each depth's counter advances after its record, even
                                            ' for controls that have no children.
                                            comdx_chi3 += 1
                                        Next
                                    End If
                                    comdx_chi2 += 1
                                Next
                            End If

                            comdx_chi1 += 1
                        Next
                    End If

                    comdx_chi += 1
                Next
            End If

            comdx += 1
        Next
        ' The container's own size is stored separately from the per-control arrays.
        Sub_Wid = container.Width
        Sub_Hei = container.Height

    End Sub

End Class
