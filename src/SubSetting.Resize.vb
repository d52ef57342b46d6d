' Rescales every control of the settings form, down to four levels of nesting, from layout tables
' that hold each control's design-time position, size and font. The horizontal and vertical
' factors are the form's current width and height divided by Sub_Wid and Sub_Hei. Each nesting
' depth has its own table, SubFrm and then SubFrm_HasChi1 to SubFrm_HasChi4, and controls are
' found in them by name. The file also opens the SubTani unit editor from the AT_Unit button and
' swallows keyboard input on the channel combo box.
Option Strict Off
Option Explicit On

Imports DRAROTEC.VarDeclare

Partial Public Class SubSetting
    Inherits System.Windows.Forms.Form


    'プロパティテーブル構造定義

    Private Sub Setting_Resize()
        Dim index As Integer
        Dim FitWidth As Integer
        Dim FitHeight As Integer

        Dim FitFontsize As Single
        Dim ctl_chi1 As Control
        Dim ctl_chi2 As Control
        Dim ctl_chi3 As Control
        Dim ctl_chi4 As Control
        Dim ctl As Control

        index = 0

        ' For example, a width of 960 against a Sub_Wid of 640 gives 1.5, so a control stored at
        ' Left 100 moves to 150. With Option Strict Off, the Double results are rounded to Integer
        ' when assigned.
        Sub_x_scale = Me.Width / Sub_Wid
        Sub_y_scale = Me.Height / Sub_Hei
        ' Layout is suspended so the form isn't laid out again after each single move and resize;
        ' the matching ResumeLayout runs once, after all levels are done.
        Me.SuspendLayout()            '外観の一時停止

        For Each ctl In Me.Controls
            index = 0
            ' The search by name has no upper bound, so every control on the form must have an
            ' entry in SubFrm or the index runs past the end of the table.
            Do While ctl.Name <> SubFrm(index).Name
                index = index + 1
            Loop
            ctl.Left = Sub_x_scale * SubFrm(index).Left
            ctl.Top = Sub_y_scale * SubFrm(index).Top
            FitWidth = Sub_x_scale * SubFrm(index).Width
            FitHeight = Sub_y_scale * SubFrm(index).Height
            ctl.Size = New Size(FitWidth, FitHeight)
            ' The font uses the smaller of the two factors so text keeps its proportions. Fix
            ' truncates, so 10 pt at factors 1.5 and 0.75 gives 7.5 and becomes 7, and any result
            ' below 3 is raised to 3.
            FitFontsize = Fix(SubFrm(index).FontSize * (Math.Min(Sub_x_scale, Sub_y_scale)))
            If FitFontsize < 3 Then : FitFontsize = 3
            End If
            ctl.Font = New Font(SubFrm(index).FontName, FitFontsize, SubFrm(index).FontStyle)
            If (ctl.HasChildren) Then
                For Each ctl_chi1 In ctl.Controls
                    index = 0
                    ' Children of a top-level control are looked up only in SubFrm_HasChi1, so a
                    ' name must be registered in the table that matches its nesting depth.
                    Do While ctl_chi1.Name <> SubFrm_HasChi1(index).Name
                        index = index + 1
                    Loop
                    ctl_chi1.Left = Sub_x_scale * SubFrm_HasChi1(index).Left
                    ctl_chi1.Top = Sub_y_scale * SubFrm_HasChi1(index).Top
                    FitWidth = Sub_x_scale * SubFrm_HasChi1(index).Width
                    FitHeight = Sub_y_scale * SubFrm_HasChi1(index).Height
                    ctl_chi1.Size = New Size(FitWidth, FitHeight)
                    FitFontsize = Fix(SubFrm_HasChi1(index).FontSize * (Math.Min(Sub_x_scale, Sub_y_scale)))
                    If FitFontsize < 3 Then : FitFontsize = 3
                    End If
                    ctl_chi1.Font = New Font(SubFrm_HasChi1(index).FontName, FitFontsize, SubFrm_HasChi1(index).FontStyle)
                    If ctl_chi1.HasChildren Then
                        For Each ctl_chi2 In ctl_chi1.Controls
                            index = 0
                            Do While ctl_chi2.Name <> SubFrm_HasChi2(index).Name
                                index = index + 1
                            Loop
                            ctl_chi2.Left = Sub_x_scale * SubFrm_HasChi2(index).Left
                            ctl_chi2.Top = Sub_y_scale * SubFrm_HasChi2(index).Top
                            FitWidth = Sub_x_scale * SubFrm_HasChi2(index).Width
                            FitHeight = Sub_y_scale * SubFrm_HasChi2(index).Height
                            ctl_chi2.Size = New Size(FitWidth, FitHeight)
                            FitFontsize = Fix(SubFrm_HasChi2(index).FontSize * (Math.Min(Sub_x_scale, Sub_y_scale)))
                            If FitFontsize < 3 Then : FitFontsize = 3
                            End If
                            ctl_chi2.Font = New Font(SubFrm_HasChi2(index).FontName, FitFontsize, SubFrm_HasChi2(index).FontStyle)
                            If ctl_chi2.HasChildren Then
                                For Each ctl_chi3 In ctl_chi2.Controls
                                    index = 0
                                    Do While ctl_chi3.Name <> SubFrm_HasChi3(index).Name
                                        index = index + 1
                                    Loop
                                    ctl_chi3.Left = Sub_x_scale * SubFrm_HasChi3(index).Left
                                    ctl_chi3.Top = Sub_y_scale * SubFrm_HasChi3(index).Top
                                    FitWidth = Sub_x_scale * SubFrm_HasChi3(index).Width
                                    FitHeight = Sub_y_scale * SubFrm_HasChi3(index).Height
                                    ctl_chi3.Size = New Size(FitWidth, FitHeight)
                                    FitFontsize = Fix(SubFrm_HasChi3(index).FontSize * (Math.Min(Sub_x_scale, Sub_y_scale)))
                                    ' Only at this third nesting level is the font also capped;
                                    ' since Fix has already produced a whole number, any result of
                                    ' 13 or more becomes 12.5.
                                    If FitFontsize > 12.5 Then : FitFontsize = 12.5
                                    ElseIf FitFontsize < 3 Then : FitFontsize = 3
                                    End If
                                    ctl_chi3.Font = New Font(SubFrm_HasChi3(index).FontName, FitFontsize, SubFrm_HasChi3(index).FontStyle)
                                    If ctl_chi3.HasChildren Then
                                        For Each ctl_chi4 In ctl_chi3.Controls
                                            index = 0
                                            Do While ctl_chi4.Name <> SubFrm_HasChi4(index).Name
                                                index = index + 1
                                            Loop
                                            ctl_chi4.Left = Sub_x_scale * SubFrm_HasChi4(index).Left
                                            ctl_chi4.Top = Sub_y_scale * SubFrm_HasChi4(index).Top
                                            FitWidth = Sub_x_scale * SubFrm_HasChi4(index).Width
                                            FitHeight = Sub_y_scale * SubFrm_HasChi4(index).Height
                                            ctl_chi4.Size = New Size(FitWidth, FitHeight)
                                            FitFontsize = Fix(SubFrm_HasChi4(index).FontSize * (Math.Min(Sub_x_scale, Sub_y_scale)))
                                            If FitFontsize < 3 Then : FitFontsize = 3
                                            End If
                                            ctl_chi4.Font = New Font(SubFrm_HasChi4(index).FontName, FitFontsize, SubFrm_HasChi4(index).FontStyle)
                                            ' Controls nested below the fourth level are not
                                            ' rescaled.
                                            If ctl_chi4.HasChildren Then
                                            End If
                                        Next
                                    End If
                                Next
                            End If
                        Next
                    End If
                Next
            End If
        Next
        Me.ResumeLayout()
    End Sub

    Private Sub AT_Unit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AT_Unit.Click
        ' SubTani is used through its default instance, so while it is open, repeated clicks raise
        ' the existing window rather than opening another.
        SubTani.Show()
        SubTani.BringToFront()
    End Sub

    Private Sub cmbChanNo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbChanNo.KeyPress
        ' Marking every key as handled keeps typed characters from reaching the combo box, so the
        ' channel can't be changed by typing.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Key-down events are marked handled too, together with the KeyPress handler above, so
    ''' keyboard input is blocked at both stages.
    ''' </summary>
    Private Sub cmbChanNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbChanNo.KeyDown
        e.Handled = True
    End Sub


End Class
