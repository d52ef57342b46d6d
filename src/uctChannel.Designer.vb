<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uctchannel
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.channelgrb = New System.Windows.Forms.GroupBox
        Me.lbla4val = New System.Windows.Forms.Label
        Me.lbla3val = New System.Windows.Forms.Label
        Me.lbla2val = New System.Windows.Forms.Label
        Me.lbla1val = New System.Windows.Forms.Label
        Me.lblPV = New System.Windows.Forms.Label
        Me.lblhold = New System.Windows.Forms.Label
        Me.tanilbl = New System.Windows.Forms.Label
        Me.lbla4 = New System.Windows.Forms.Label
        Me.lbla3 = New System.Windows.Forms.Label
        Me.lbla2 = New System.Windows.Forms.Label
        Me.lbla1 = New System.Windows.Forms.Label
        Me.pvlbl = New System.Windows.Forms.Label
        Me.lblError = New System.Windows.Forms.Label
        Me.channelgrb.SuspendLayout()
        Me.SuspendLayout()
        '
        'channelgrb
        '
        Me.channelgrb.AutoSize = True
        Me.channelgrb.BackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.channelgrb.Controls.Add(Me.lbla4val)
        Me.channelgrb.Controls.Add(Me.lbla3val)
        Me.channelgrb.Controls.Add(Me.lbla2val)
        Me.channelgrb.Controls.Add(Me.lbla1val)
        Me.channelgrb.Controls.Add(Me.lblPV)
        Me.channelgrb.Controls.Add(Me.lblhold)
        Me.channelgrb.Controls.Add(Me.tanilbl)
        Me.channelgrb.Controls.Add(Me.lbla4)
        Me.channelgrb.Controls.Add(Me.lbla3)
        Me.channelgrb.Controls.Add(Me.lbla2)
        Me.channelgrb.Controls.Add(Me.lbla1)
        Me.channelgrb.Controls.Add(Me.pvlbl)
        Me.channelgrb.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.channelgrb.Location = New System.Drawing.Point(1, 3)
        Me.channelgrb.Name = "channelgrb"
        Me.channelgrb.Size = New System.Drawing.Size(250, 156)
        Me.channelgrb.TabIndex = 0
        Me.channelgrb.TabStop = False
        Me.channelgrb.Text = "Ch No"
        '
        'lbla4val
        '
        Me.lbla4val.BackColor = System.Drawing.Color.White
        Me.lbla4val.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbla4val.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbla4val.ForeColor = System.Drawing.Color.Black
        Me.lbla4val.Location = New System.Drawing.Point(172, 114)
        Me.lbla4val.Name = "lbla4val"
        Me.lbla4val.Size = New System.Drawing.Size(64, 23)
        Me.lbla4val.TabIndex = 16
        Me.lbla4val.Text = "10000"
        Me.lbla4val.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbla3val
        '
        Me.lbla3val.BackColor = System.Drawing.Color.White
        Me.lbla3val.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbla3val.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbla3val.ForeColor = System.Drawing.Color.Black
        Me.lbla3val.Location = New System.Drawing.Point(172, 84)
        Me.lbla3val.Name = "lbla3val"
        Me.lbla3val.Size = New System.Drawing.Size(64, 23)
        Me.lbla3val.TabIndex = 15
        Me.lbla3val.Text = "10000"
        Me.lbla3val.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbla2val
        '
        Me.lbla2val.BackColor = System.Drawing.Color.White
        Me.lbla2val.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbla2val.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbla2val.ForeColor = System.Drawing.Color.Black
        Me.lbla2val.Location = New System.Drawing.Point(51, 113)
        Me.lbla2val.Name = "lbla2val"
        Me.lbla2val.Size = New System.Drawing.Size(64, 23)
        Me.lbla2val.TabIndex = 14
        Me.lbla2val.Text = "10000"
        Me.lbla2val.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbla1val
        '
        Me.lbla1val.BackColor = System.Drawing.Color.White
        Me.lbla1val.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbla1val.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbla1val.ForeColor = System.Drawing.Color.Black
        Me.lbla1val.Location = New System.Drawing.Point(51, 84)
        Me.lbla1val.Name = "lbla1val"
        Me.lbla1val.Size = New System.Drawing.Size(64, 23)
        Me.lbla1val.TabIndex = 13
        Me.lbla1val.Text = "10000"
        Me.lbla1val.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPV
        '
        Me.lblPV.BackColor = System.Drawing.Color.White
        Me.lblPV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPV.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPV.ForeColor = System.Drawing.Color.Fuchsia
        Me.lblPV.Location = New System.Drawing.Point(63, 24)
        Me.lblPV.Name = "lblPV"
        Me.lblPV.Size = New System.Drawing.Size(111, 36)
        Me.lblPV.TabIndex = 12
        Me.lblPV.Text = "10000"
        Me.lblPV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblhold
        '
        Me.lblhold.BackColor = System.Drawing.Color.White
        Me.lblhold.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblhold.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblhold.Location = New System.Drawing.Point(195, 63)
        Me.lblhold.Name = "lblhold"
        Me.lblhold.Size = New System.Drawing.Size(41, 15)
        Me.lblhold.TabIndex = 11
        Me.lblhold.Text = "HOLD"
        Me.lblhold.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblhold.Visible = False
        '
        'tanilbl
        '
        Me.tanilbl.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tanilbl.Location = New System.Drawing.Point(197, 28)
        Me.tanilbl.Name = "tanilbl"
        Me.tanilbl.Size = New System.Drawing.Size(44, 20)
        Me.tanilbl.TabIndex = 10
        Me.tanilbl.Text = "℃"
        Me.tanilbl.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbla4
        '
        Me.lbla4.BackColor = System.Drawing.Color.White
        Me.lbla4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbla4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbla4.Location = New System.Drawing.Point(133, 114)
        Me.lbla4.Name = "lbla4"
        Me.lbla4.Size = New System.Drawing.Size(28, 23)
        Me.lbla4.TabIndex = 8
        Me.lbla4.Text = "A4"
        Me.lbla4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbla3
        '
        Me.lbla3.BackColor = System.Drawing.Color.White
        Me.lbla3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbla3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbla3.Location = New System.Drawing.Point(133, 84)
        Me.lbla3.Name = "lbla3"
        Me.lbla3.Size = New System.Drawing.Size(28, 23)
        Me.lbla3.TabIndex = 6
        Me.lbla3.Text = "A3"
        Me.lbla3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbla2
        '
        Me.lbla2.BackColor = System.Drawing.Color.White
        Me.lbla2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbla2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbla2.Location = New System.Drawing.Point(11, 114)
        Me.lbla2.Name = "lbla2"
        Me.lbla2.Size = New System.Drawing.Size(28, 23)
        Me.lbla2.TabIndex = 4
        Me.lbla2.Text = "A2"
        Me.lbla2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbla1
        '
        Me.lbla1.BackColor = System.Drawing.Color.White
        Me.lbla1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbla1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbla1.Location = New System.Drawing.Point(11, 84)
        Me.lbla1.Name = "lbla1"
        Me.lbla1.Size = New System.Drawing.Size(28, 23)
        Me.lbla1.TabIndex = 2
        Me.lbla1.Text = "A1"
        Me.lbla1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pvlbl
        '
        Me.pvlbl.AutoSize = True
        Me.pvlbl.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.pvlbl.ForeColor = System.Drawing.Color.Black
        Me.pvlbl.Location = New System.Drawing.Point(7, 32)
        Me.pvlbl.Name = "pvlbl"
        Me.pvlbl.Size = New System.Drawing.Size(40, 24)
        Me.pvlbl.TabIndex = 0
        Me.pvlbl.Text = "PV"
        '
        'lblError
        '
        Me.lblError.BackColor = System.Drawing.Color.Red
        Me.lblError.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblError.ForeColor = System.Drawing.Color.White
        Me.lblError.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblError.Location = New System.Drawing.Point(26, 58)
        Me.lblError.Name = "lblError"
        Me.lblError.Size = New System.Drawing.Size(203, 33)
        Me.lblError.TabIndex = 24
        Me.lblError.Text = "Communication error"
        Me.lblError.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblError.Visible = False
        '
        'uctchannel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.lblError)
        Me.Controls.Add(Me.channelgrb)
        Me.Name = "uctchannel"
        Me.Size = New System.Drawing.Size(255, 150)
        Me.channelgrb.ResumeLayout(False)
        Me.channelgrb.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents channelgrb As System.Windows.Forms.GroupBox
    Friend WithEvents tanilbl As System.Windows.Forms.Label
    Friend WithEvents lbla4 As System.Windows.Forms.Label
    Friend WithEvents lbla3 As System.Windows.Forms.Label
    Friend WithEvents lbla2 As System.Windows.Forms.Label
    Friend WithEvents lbla1 As System.Windows.Forms.Label
    Friend WithEvents pvlbl As System.Windows.Forms.Label
    Friend WithEvents lblhold As System.Windows.Forms.Label
    Friend WithEvents lblPV As System.Windows.Forms.Label
    Friend WithEvents lbla1val As System.Windows.Forms.Label
    Friend WithEvents lbla2val As System.Windows.Forms.Label
    Friend WithEvents lbla4val As System.Windows.Forms.Label
    Friend WithEvents lbla3val As System.Windows.Forms.Label
    Friend WithEvents lblError As System.Windows.Forms.Label

End Class
