<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SubReadDisp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SubReadDisp))
        Me.lblpercent = New System.Windows.Forms.Label()
        Me.WaitBar = New System.Windows.Forms.ProgressBar()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblpercent
        '
        Me.lblpercent.AutoSize = True
        Me.lblpercent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.lblpercent.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblpercent.Location = New System.Drawing.Point(13, 50)
        Me.lblpercent.Name = "lblpercent"
        Me.lblpercent.Size = New System.Drawing.Size(0, 16)
        Me.lblpercent.TabIndex = 16
        '
        'WaitBar
        '
        Me.WaitBar.ForeColor = System.Drawing.Color.Lime
        Me.WaitBar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.WaitBar.Location = New System.Drawing.Point(14, 78)
        Me.WaitBar.Maximum = 1000
        Me.WaitBar.Name = "WaitBar"
        Me.WaitBar.Size = New System.Drawing.Size(363, 15)
        Me.WaitBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.WaitBar.TabIndex = 15
        '
        'lblMsg
        '
        Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMsg.Location = New System.Drawing.Point(12, 22)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(359, 24)
        Me.lblMsg.TabIndex = 14
        Me.lblMsg.Text = "Uploading data now."
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SubReadDisp
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(394, 116)
        Me.Controls.Add(Me.lblpercent)
        Me.Controls.Add(Me.WaitBar)
        Me.Controls.Add(Me.lblMsg)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SubReadDisp"
        Me.Text = "SubReadDisp"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblpercent As System.Windows.Forms.Label
    Friend WithEvents WaitBar As System.Windows.Forms.ProgressBar
    Friend WithEvents lblMsg As System.Windows.Forms.Label
End Class
