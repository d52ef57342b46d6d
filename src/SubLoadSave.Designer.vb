<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SubLoadSave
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SubLoadSave))
        Me.cmbchanselect1 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.OpenLogFolderbtn = New System.Windows.Forms.Button
        Me.btnLoad = New System.Windows.Forms.Button
        Me.BtnMove = New System.Windows.Forms.Button
        Me.cmbchanselect2 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.SuspendLayout()
        '
        'cmbchanselect1
        '
        Me.cmbchanselect1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.cmbchanselect1.FormattingEnabled = True
        Me.cmbchanselect1.Location = New System.Drawing.Point(15, 59)
        Me.cmbchanselect1.Name = "cmbchanselect1"
        Me.cmbchanselect1.Size = New System.Drawing.Size(148, 24)
        Me.cmbchanselect1.TabIndex = 3
        Me.cmbchanselect1.Text = "Channel 01"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(12, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(134, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Select Channel Name"
        '
        'OpenLogFolderbtn
        '
        Me.OpenLogFolderbtn.AutoSize = True
        Me.OpenLogFolderbtn.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.OpenLogFolderbtn.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.OpenLogFolderbtn.Location = New System.Drawing.Point(251, 140)
        Me.OpenLogFolderbtn.Name = "OpenLogFolderbtn"
        Me.OpenLogFolderbtn.Size = New System.Drawing.Size(87, 30)
        Me.OpenLogFolderbtn.TabIndex = 19
        Me.OpenLogFolderbtn.Text = "Save-->"
        Me.OpenLogFolderbtn.UseVisualStyleBackColor = True
        '
        'btnLoad
        '
        Me.btnLoad.AutoSize = True
        Me.btnLoad.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.btnLoad.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnLoad.Location = New System.Drawing.Point(251, 196)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(87, 30)
        Me.btnLoad.TabIndex = 20
        Me.btnLoad.Text = "<--Load"
        Me.btnLoad.UseVisualStyleBackColor = True
        '
        'BtnMove
        '
        Me.BtnMove.AutoSize = True
        Me.BtnMove.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.BtnMove.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnMove.Location = New System.Drawing.Point(251, 59)
        Me.BtnMove.Name = "BtnMove"
        Me.BtnMove.Size = New System.Drawing.Size(87, 30)
        Me.BtnMove.TabIndex = 21
        Me.BtnMove.Text = "Move-->"
        Me.BtnMove.UseVisualStyleBackColor = True
        '
        'cmbchanselect2
        '
        Me.cmbchanselect2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.cmbchanselect2.FormattingEnabled = True
        Me.cmbchanselect2.Location = New System.Drawing.Point(415, 59)
        Me.cmbchanselect2.Name = "cmbchanselect2"
        Me.cmbchanselect2.Size = New System.Drawing.Size(148, 24)
        Me.cmbchanselect2.TabIndex = 23
        Me.cmbchanselect2.Text = "Channel 01"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label2.Location = New System.Drawing.Point(412, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 16)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Select Channel Name"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(484, 196)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(79, 30)
        Me.btnCancel.TabIndex = 24
        Me.btnCancel.Text = "Exit"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label3.Location = New System.Drawing.Point(214, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 16)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Data Transmission"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label4.Location = New System.Drawing.Point(214, 106)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(206, 16)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "Reading from and saving to the file"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape4, Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(575, 240)
        Me.ShapeContainer1.TabIndex = 27
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape4
        '
        Me.LineShape4.BorderColor = System.Drawing.Color.White
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 191
        Me.LineShape4.X2 = 191
        Me.LineShape4.Y1 = 70
        Me.LineShape4.Y2 = 213
        '
        'LineShape3
        '
        Me.LineShape3.BorderColor = System.Drawing.Color.White
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 191
        Me.LineShape3.X2 = 245
        Me.LineShape3.Y1 = 212
        Me.LineShape3.Y2 = 212
        '
        'LineShape2
        '
        Me.LineShape2.BorderColor = System.Drawing.Color.White
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 191
        Me.LineShape2.X2 = 245
        Me.LineShape2.Y1 = 155
        Me.LineShape2.Y2 = 155
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.Color.White
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 174
        Me.LineShape1.X2 = 243
        Me.LineShape1.Y1 = 70
        Me.LineShape1.Y2 = 70
        '
        'SubLoadSave
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(575, 240)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.cmbchanselect2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BtnMove)
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.OpenLogFolderbtn)
        Me.Controls.Add(Me.cmbchanselect1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SubLoadSave"
        Me.Text = "Setting value Save/Load (Channel)"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbchanselect1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OpenLogFolderbtn As System.Windows.Forms.Button
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents BtnMove As System.Windows.Forms.Button
    Friend WithEvents cmbchanselect2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape


End Class
