<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SubPassSet
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SubPassSet))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.txtNewPassword2 = New System.Windows.Forms.TextBox()
        Me.txtNewPassword1 = New System.Windows.Forms.TextBox()
        Me.txtNowPassword = New System.Windows.Forms.TextBox()
        Me.lblNewPassword2 = New System.Windows.Forms.Label()
        Me.lblNewPassword1 = New System.Windows.Forms.Label()
        Me.lblNowPassword = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(321, 109)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 30)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.btnOK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOK.Location = New System.Drawing.Point(225, 109)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 30)
        Me.btnOK.TabIndex = 10
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'txtNewPassword2
        '
        Me.txtNewPassword2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNewPassword2.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.txtNewPassword2.Location = New System.Drawing.Point(226, 77)
        Me.txtNewPassword2.MaxLength = 20
        Me.txtNewPassword2.Name = "txtNewPassword2"
        Me.txtNewPassword2.Size = New System.Drawing.Size(241, 26)
        Me.txtNewPassword2.TabIndex = 9
        Me.txtNewPassword2.UseSystemPasswordChar = True
        Me.txtNewPassword2.Visible = False
        '
        'txtNewPassword1
        '
        Me.txtNewPassword1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNewPassword1.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.txtNewPassword1.Location = New System.Drawing.Point(226, 46)
        Me.txtNewPassword1.MaxLength = 20
        Me.txtNewPassword1.Name = "txtNewPassword1"
        Me.txtNewPassword1.Size = New System.Drawing.Size(241, 26)
        Me.txtNewPassword1.TabIndex = 7
        Me.txtNewPassword1.UseSystemPasswordChar = True
        Me.txtNewPassword1.Visible = False
        '
        'txtNowPassword
        '
        Me.txtNowPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNowPassword.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.txtNowPassword.Location = New System.Drawing.Point(226, 15)
        Me.txtNowPassword.MaxLength = 20
        Me.txtNowPassword.Name = "txtNowPassword"
        Me.txtNowPassword.Size = New System.Drawing.Size(241, 26)
        Me.txtNowPassword.TabIndex = 6
        Me.txtNowPassword.UseSystemPasswordChar = True
        '
        'lblNewPassword2
        '
        Me.lblNewPassword2.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.lblNewPassword2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNewPassword2.Location = New System.Drawing.Point(12, 81)
        Me.lblNewPassword2.Name = "lblNewPassword2"
        Me.lblNewPassword2.Size = New System.Drawing.Size(182, 17)
        Me.lblNewPassword2.TabIndex = 8
        Me.lblNewPassword2.Text = "Input of the new password:"
        Me.lblNewPassword2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNewPassword2.Visible = False
        '
        'lblNewPassword1
        '
        Me.lblNewPassword1.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.lblNewPassword1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNewPassword1.Location = New System.Drawing.Point(12, 50)
        Me.lblNewPassword1.Name = "lblNewPassword1"
        Me.lblNewPassword1.Size = New System.Drawing.Size(182, 17)
        Me.lblNewPassword1.TabIndex = 11
        Me.lblNewPassword1.Text = "Input of the new password:"
        Me.lblNewPassword1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNewPassword1.Visible = False
        '
        'lblNowPassword
        '
        Me.lblNowPassword.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.lblNowPassword.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblNowPassword.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNowPassword.Location = New System.Drawing.Point(12, 19)
        Me.lblNowPassword.Name = "lblNowPassword"
        Me.lblNowPassword.Size = New System.Drawing.Size(204, 17)
        Me.lblNowPassword.TabIndex = 12
        Me.lblNowPassword.Text = "Input of the present password:"
        Me.lblNowPassword.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SubPassSet
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(479, 151)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtNewPassword2)
        Me.Controls.Add(Me.txtNewPassword1)
        Me.Controls.Add(Me.txtNowPassword)
        Me.Controls.Add(Me.lblNewPassword2)
        Me.Controls.Add(Me.lblNewPassword1)
        Me.Controls.Add(Me.lblNowPassword)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SubPassSet"
        Me.Text = "Registration of the Password"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents txtNewPassword2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNewPassword1 As System.Windows.Forms.TextBox
    Friend WithEvents txtNowPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblNewPassword2 As System.Windows.Forms.Label
    Friend WithEvents lblNewPassword1 As System.Windows.Forms.Label
    Friend WithEvents lblNowPassword As System.Windows.Forms.Label
End Class
