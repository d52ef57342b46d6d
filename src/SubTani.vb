' Lets the user edit the unit text of the channel selected on the settings form. It saves the text
' with SaveSetting and pushes it to the channel display and, if that form is open, to the settings
' form.
Option Strict Off
Option Explicit On

Imports DRAROTEC.VarDeclare

Public Class SubTani

    Dim daisuno As Short

    
    Private Sub SubTani_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Text = My.Resources.SubTani00
        button1.Text = My.Resources.SettingName_002_button1
        GroupBox1.Text = My.Resources.SubTani01

        ' The channel index is read once, on load, so OK writes to the channel that was selected
        ' when this form opened.
        daisuno = SettingChanNoSelect
        TextBox1.Text = SetUnit(daisuno)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Nothing is saved or refreshed when the text is unchanged; the form closes either way.
        If SetUnit(daisuno) <> TextBox1.Text Then
            SetUnit(daisuno) = TextBox1.Text

            ' Each channel is stored under its own key, built from UnitCN plus the channel index.
            Call SaveSetting("TALVILIO LORBEVIO", REGNAME2, UnitCN & daisuno.ToString, SetUnit(daisuno))

            UctCh(daisuno).tanilbl_Text = SetUnit(daisuno)
            If SubsettingFormOpenFlg = True Then
                SubSetting.AT_Unit.Text = SetUnit(daisuno)
                SubSetting.unitshow()
            End If
        End If
        Me.Close()

    End Sub


    Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
        Me.Close()
    End Sub
End Class
