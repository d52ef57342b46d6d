<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SubSetDisp
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SubSetDisp))
        Me.cmdDel = New System.Windows.Forms.Button()
        Me.cmdTen = New System.Windows.Forms.Button()
        Me.txtSetDisp = New System.Windows.Forms.TextBox()
        Me.cmd3 = New System.Windows.Forms.Button()
        Me.cmd2 = New System.Windows.Forms.Button()
        Me.lblRange = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.lblValue = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmd0 = New System.Windows.Forms.Button()
        Me.cmdSign = New System.Windows.Forms.Button()
        Me.cmdCe = New System.Windows.Forms.Button()
        Me.cmd7 = New System.Windows.Forms.Button()
        Me.cmd8 = New System.Windows.Forms.Button()
        Me.cmd9 = New System.Windows.Forms.Button()
        Me.cmd4 = New System.Windows.Forms.Button()
        Me.cmd5 = New System.Windows.Forms.Button()
        Me.cmd6 = New System.Windows.Forms.Button()
        Me.cmd1 = New System.Windows.Forms.Button()
        Me.txtDs = New System.Windows.Forms.TextBox()
        Me.txtIndex = New System.Windows.Forms.TextBox()
        Me.txtSetMode = New System.Windows.Forms.TextBox()
        Me.txtnCom = New System.Windows.Forms.TextBox()
        Me.txtValue = New System.Windows.Forms.TextBox()
        Me.txtKekka = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'cmdDel
        '
        Me.cmdDel.CausesValidation = False
        Me.cmdDel.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdDel.ImageKey = "(none)"
        Me.cmdDel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdDel.Location = New System.Drawing.Point(162, 156)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.Size = New System.Drawing.Size(50, 31)
        Me.cmdDel.TabIndex = 104
        Me.cmdDel.TabStop = False
        Me.cmdDel.Tag = "12"
        Me.cmdDel.Text = "Del"
        Me.cmdDel.UseVisualStyleBackColor = True
        '
        'cmdTen
        '
        Me.cmdTen.CausesValidation = False
        Me.cmdTen.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdTen.ImageKey = "(none)"
        Me.cmdTen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdTen.Location = New System.Drawing.Point(121, 231)
        Me.cmdTen.Name = "cmdTen"
        Me.cmdTen.Size = New System.Drawing.Size(35, 34)
        Me.cmdTen.TabIndex = 112
        Me.cmdTen.TabStop = False
        Me.cmdTen.Tag = "10"
        Me.cmdTen.Text = "."
        Me.cmdTen.UseVisualStyleBackColor = True
        '
        'txtSetDisp
        '
        Me.txtSetDisp.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSetDisp.Location = New System.Drawing.Point(29, 69)
        Me.txtSetDisp.MaxLength = 7
        Me.txtSetDisp.Name = "txtSetDisp"
        Me.txtSetDisp.Size = New System.Drawing.Size(221, 29)
        Me.txtSetDisp.TabIndex = 0
        Me.txtSetDisp.Tag = "16"
        Me.txtSetDisp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmd3
        '
        Me.cmd3.CausesValidation = False
        Me.cmd3.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmd3.ImageKey = "(none)"
        Me.cmd3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd3.Location = New System.Drawing.Point(121, 191)
        Me.cmd3.Name = "cmd3"
        Me.cmd3.Size = New System.Drawing.Size(35, 34)
        Me.cmd3.TabIndex = 96
        Me.cmd3.TabStop = False
        Me.cmd3.Tag = "3"
        Me.cmd3.Text = "3"
        Me.cmd3.UseVisualStyleBackColor = True
        '
        'cmd2
        '
        Me.cmd2.CausesValidation = False
        Me.cmd2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmd2.ImageKey = "(none)"
        Me.cmd2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd2.Location = New System.Drawing.Point(83, 190)
        Me.cmd2.Name = "cmd2"
        Me.cmd2.Size = New System.Drawing.Size(35, 34)
        Me.cmd2.TabIndex = 95
        Me.cmd2.TabStop = False
        Me.cmd2.Tag = "2"
        Me.cmd2.Text = "2"
        Me.cmd2.UseVisualStyleBackColor = True
        '
        'lblRange
        '
        Me.lblRange.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRange.ImageKey = "(none)"
        Me.lblRange.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRange.Location = New System.Drawing.Point(123, 42)
        Me.lblRange.Name = "lblRange"
        Me.lblRange.Size = New System.Drawing.Size(147, 24)
        Me.lblRange.TabIndex = 111
        Me.lblRange.Text = "-200～1370"
        '
        'cmdCancel
        '
        Me.cmdCancel.CausesValidation = False
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("MS UI Gothic", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdCancel.ImageKey = "(none)"
        Me.cmdCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdCancel.Location = New System.Drawing.Point(121, 281)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(91, 32)
        Me.cmdCancel.TabIndex = 110
        Me.cmdCancel.TabStop = False
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOk.Font = New System.Drawing.Font("MS UI Gothic", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdOk.ImageKey = "(none)"
        Me.cmdOk.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdOk.Location = New System.Drawing.Point(45, 281)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(73, 32)
        Me.cmdOk.TabIndex = 109
        Me.cmdOk.TabStop = False
        Me.cmdOk.Text = "OK"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'lblValue
        '
        Me.lblValue.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblValue.ImageKey = "(none)"
        Me.lblValue.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblValue.Location = New System.Drawing.Point(151, 9)
        Me.lblValue.Name = "lblValue"
        Me.lblValue.Size = New System.Drawing.Size(119, 24)
        Me.lblValue.TabIndex = 108
        Me.lblValue.Text = "-1999.9"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ImageKey = "(none)"
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 16)
        Me.Label1.TabIndex = 107
        Me.Label1.Text = "Current set value:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ImageKey = "(none)"
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(12, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 16)
        Me.Label3.TabIndex = 106
        Me.Label3.Text = "Setting range:"
        '
        'cmd0
        '
        Me.cmd0.CausesValidation = False
        Me.cmd0.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmd0.ImageKey = "(none)"
        Me.cmd0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd0.Location = New System.Drawing.Point(45, 231)
        Me.cmd0.Name = "cmd0"
        Me.cmd0.Size = New System.Drawing.Size(73, 34)
        Me.cmd0.TabIndex = 93
        Me.cmd0.TabStop = False
        Me.cmd0.Tag = "0"
        Me.cmd0.Text = "0"
        Me.cmd0.UseVisualStyleBackColor = True
        '
        'cmdSign
        '
        Me.cmdSign.CausesValidation = False
        Me.cmdSign.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdSign.ImageKey = "(none)"
        Me.cmdSign.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdSign.Location = New System.Drawing.Point(162, 116)
        Me.cmdSign.Name = "cmdSign"
        Me.cmdSign.Size = New System.Drawing.Size(50, 34)
        Me.cmdSign.TabIndex = 103
        Me.cmdSign.TabStop = False
        Me.cmdSign.Tag = "11"
        Me.cmdSign.Text = "+/-"
        Me.cmdSign.UseVisualStyleBackColor = True
        '
        'cmdCe
        '
        Me.cmdCe.CausesValidation = False
        Me.cmdCe.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdCe.ImageKey = "(none)"
        Me.cmdCe.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdCe.Location = New System.Drawing.Point(162, 190)
        Me.cmdCe.Name = "cmdCe"
        Me.cmdCe.Size = New System.Drawing.Size(50, 75)
        Me.cmdCe.TabIndex = 105
        Me.cmdCe.TabStop = False
        Me.cmdCe.Tag = "13"
        Me.cmdCe.Text = "CE"
        Me.cmdCe.UseVisualStyleBackColor = True
        '
        'cmd7
        '
        Me.cmd7.CausesValidation = False
        Me.cmd7.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmd7.ImageKey = "(none)"
        Me.cmd7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd7.Location = New System.Drawing.Point(45, 116)
        Me.cmd7.Name = "cmd7"
        Me.cmd7.Size = New System.Drawing.Size(35, 34)
        Me.cmd7.TabIndex = 100
        Me.cmd7.TabStop = False
        Me.cmd7.Tag = "7"
        Me.cmd7.Text = "7"
        Me.cmd7.UseVisualStyleBackColor = True
        '
        'cmd8
        '
        Me.cmd8.CausesValidation = False
        Me.cmd8.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmd8.ImageKey = "(none)"
        Me.cmd8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd8.Location = New System.Drawing.Point(83, 116)
        Me.cmd8.Name = "cmd8"
        Me.cmd8.Size = New System.Drawing.Size(35, 34)
        Me.cmd8.TabIndex = 101
        Me.cmd8.TabStop = False
        Me.cmd8.Tag = "8"
        Me.cmd8.Text = "8"
        Me.cmd8.UseVisualStyleBackColor = True
        '
        'cmd9
        '
        Me.cmd9.CausesValidation = False
        Me.cmd9.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmd9.ImageKey = "(none)"
        Me.cmd9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd9.Location = New System.Drawing.Point(121, 116)
        Me.cmd9.Name = "cmd9"
        Me.cmd9.Size = New System.Drawing.Size(35, 34)
        Me.cmd9.TabIndex = 102
        Me.cmd9.TabStop = False
        Me.cmd9.Tag = "9"
        Me.cmd9.Text = "9"
        Me.cmd9.UseVisualStyleBackColor = True
        '
        'cmd4
        '
        Me.cmd4.CausesValidation = False
        Me.cmd4.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmd4.ImageKey = "(none)"
        Me.cmd4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd4.Location = New System.Drawing.Point(45, 153)
        Me.cmd4.Name = "cmd4"
        Me.cmd4.Size = New System.Drawing.Size(35, 34)
        Me.cmd4.TabIndex = 97
        Me.cmd4.TabStop = False
        Me.cmd4.Tag = "4"
        Me.cmd4.Text = "4"
        Me.cmd4.UseVisualStyleBackColor = True
        '
        'cmd5
        '
        Me.cmd5.CausesValidation = False
        Me.cmd5.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmd5.ImageKey = "(none)"
        Me.cmd5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd5.Location = New System.Drawing.Point(83, 153)
        Me.cmd5.Name = "cmd5"
        Me.cmd5.Size = New System.Drawing.Size(35, 34)
        Me.cmd5.TabIndex = 98
        Me.cmd5.TabStop = False
        Me.cmd5.Tag = "5"
        Me.cmd5.Text = "5"
        Me.cmd5.UseVisualStyleBackColor = True
        '
        'cmd6
        '
        Me.cmd6.CausesValidation = False
        Me.cmd6.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmd6.ImageKey = "(none)"
        Me.cmd6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd6.Location = New System.Drawing.Point(121, 153)
        Me.cmd6.Name = "cmd6"
        Me.cmd6.Size = New System.Drawing.Size(35, 34)
        Me.cmd6.TabIndex = 99
        Me.cmd6.TabStop = False
        Me.cmd6.Tag = "6"
        Me.cmd6.Text = "6"
        Me.cmd6.UseVisualStyleBackColor = True
        '
        'cmd1
        '
        Me.cmd1.CausesValidation = False
        Me.cmd1.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmd1.ImageKey = "(none)"
        Me.cmd1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd1.Location = New System.Drawing.Point(45, 190)
        Me.cmd1.Name = "cmd1"
        Me.cmd1.Size = New System.Drawing.Size(35, 34)
        Me.cmd1.TabIndex = 94
        Me.cmd1.TabStop = False
        Me.cmd1.Tag = "1"
        Me.cmd1.Text = "1"
        Me.cmd1.UseVisualStyleBackColor = True
        '
        'txtDs
        '
        Me.txtDs.Location = New System.Drawing.Point(6, 309)
        Me.txtDs.Name = "txtDs"
        Me.txtDs.Size = New System.Drawing.Size(33, 19)
        Me.txtDs.TabIndex = 118
        Me.txtDs.TabStop = False
        Me.txtDs.Visible = False
        '
        'txtIndex
        '
        Me.txtIndex.Location = New System.Drawing.Point(6, 284)
        Me.txtIndex.Name = "txtIndex"
        Me.txtIndex.Size = New System.Drawing.Size(33, 19)
        Me.txtIndex.TabIndex = 117
        Me.txtIndex.TabStop = False
        Me.txtIndex.Visible = False
        '
        'txtSetMode
        '
        Me.txtSetMode.Location = New System.Drawing.Point(6, 239)
        Me.txtSetMode.Name = "txtSetMode"
        Me.txtSetMode.Size = New System.Drawing.Size(33, 19)
        Me.txtSetMode.TabIndex = 116
        Me.txtSetMode.TabStop = False
        Me.txtSetMode.Visible = False
        '
        'txtnCom
        '
        Me.txtnCom.Enabled = False
        Me.txtnCom.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold)
        Me.txtnCom.Location = New System.Drawing.Point(6, 194)
        Me.txtnCom.MaxLength = 7
        Me.txtnCom.Name = "txtnCom"
        Me.txtnCom.Size = New System.Drawing.Size(33, 44)
        Me.txtnCom.TabIndex = 115
        Me.txtnCom.TabStop = False
        Me.txtnCom.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtnCom.Visible = False
        '
        'txtValue
        '
        Me.txtValue.Enabled = False
        Me.txtValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold)
        Me.txtValue.Location = New System.Drawing.Point(6, 149)
        Me.txtValue.MaxLength = 7
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(33, 44)
        Me.txtValue.TabIndex = 114
        Me.txtValue.TabStop = False
        Me.txtValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtValue.Visible = False
        '
        'txtKekka
        '
        Me.txtKekka.Enabled = False
        Me.txtKekka.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold)
        Me.txtKekka.Location = New System.Drawing.Point(6, 104)
        Me.txtKekka.MaxLength = 7
        Me.txtKekka.Name = "txtKekka"
        Me.txtKekka.Size = New System.Drawing.Size(33, 44)
        Me.txtKekka.TabIndex = 113
        Me.txtKekka.TabStop = False
        Me.txtKekka.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtKekka.Visible = False
        '
        'SubSetDisp
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(274, 332)
        Me.Controls.Add(Me.txtDs)
        Me.Controls.Add(Me.txtIndex)
        Me.Controls.Add(Me.txtSetMode)
        Me.Controls.Add(Me.txtnCom)
        Me.Controls.Add(Me.txtValue)
        Me.Controls.Add(Me.txtKekka)
        Me.Controls.Add(Me.cmdDel)
        Me.Controls.Add(Me.cmdTen)
        Me.Controls.Add(Me.txtSetDisp)
        Me.Controls.Add(Me.cmd3)
        Me.Controls.Add(Me.cmd2)
        Me.Controls.Add(Me.lblRange)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.lblValue)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmd0)
        Me.Controls.Add(Me.cmdSign)
        Me.Controls.Add(Me.cmdCe)
        Me.Controls.Add(Me.cmd7)
        Me.Controls.Add(Me.cmd8)
        Me.Controls.Add(Me.cmd9)
        Me.Controls.Add(Me.cmd4)
        Me.Controls.Add(Me.cmd5)
        Me.Controls.Add(Me.cmd6)
        Me.Controls.Add(Me.cmd1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SubSetDisp"
        Me.Text = "Set value setting display"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents cmdCancel As System.Windows.Forms.Button
    Private WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents txtSetDisp As System.Windows.Forms.TextBox
    Friend WithEvents cmdDel As System.Windows.Forms.Button
    Friend WithEvents cmdTen As System.Windows.Forms.Button
    Friend WithEvents cmd3 As System.Windows.Forms.Button
    Friend WithEvents cmd2 As System.Windows.Forms.Button
    Friend WithEvents lblRange As System.Windows.Forms.Label
    Friend WithEvents lblValue As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmd0 As System.Windows.Forms.Button
    Friend WithEvents cmdSign As System.Windows.Forms.Button
    Friend WithEvents cmdCe As System.Windows.Forms.Button
    Friend WithEvents cmd8 As System.Windows.Forms.Button
    Friend WithEvents cmd9 As System.Windows.Forms.Button
    Friend WithEvents cmd4 As System.Windows.Forms.Button
    Friend WithEvents cmd5 As System.Windows.Forms.Button
    Friend WithEvents cmd6 As System.Windows.Forms.Button
    Friend WithEvents cmd1 As System.Windows.Forms.Button
    Friend WithEvents txtDs As System.Windows.Forms.TextBox
    Friend WithEvents txtIndex As System.Windows.Forms.TextBox
    Friend WithEvents txtSetMode As System.Windows.Forms.TextBox
    Friend WithEvents txtnCom As System.Windows.Forms.TextBox
    Friend WithEvents txtValue As System.Windows.Forms.TextBox
    Friend WithEvents txtKekka As System.Windows.Forms.TextBox
    Private WithEvents cmd7 As System.Windows.Forms.Button
End Class
