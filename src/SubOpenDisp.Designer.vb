<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SubOpenDisp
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
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.OpenPrgBar = New System.Windows.Forms.ProgressBar()
        Me.pnlCommCondition = New System.Windows.Forms.Panel()
        Me.lblCommPort = New System.Windows.Forms.Label()
        Me.cmbPort = New System.Windows.Forms.ComboBox()
        Me.lblCommSpeed = New System.Windows.Forms.Label()
        Me.cmbSpeed = New System.Windows.Forms.ComboBox()
        Me.lblReading = New System.Windows.Forms.Label()
        Me.cmbValueRead = New System.Windows.Forms.ComboBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnDemo = New System.Windows.Forms.Button()
        Me.pnlCommCondition.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMsg
        '
        Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.lblMsg.Location = New System.Drawing.Point(12, 14)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(363, 24)
        Me.lblMsg.TabIndex = 0
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OpenPrgBar
        '
        Me.OpenPrgBar.ForeColor = System.Drawing.Color.Lime
        Me.OpenPrgBar.Location = New System.Drawing.Point(14, 44)
        Me.OpenPrgBar.Name = "OpenPrgBar"
        Me.OpenPrgBar.Size = New System.Drawing.Size(363, 15)
        Me.OpenPrgBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.OpenPrgBar.TabIndex = 1
        '
        'pnlCommCondition
        '
        Me.pnlCommCondition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCommCondition.Controls.Add(Me.btnDemo)
        Me.pnlCommCondition.Controls.Add(Me.btnOK)
        Me.pnlCommCondition.Controls.Add(Me.cmbValueRead)
        Me.pnlCommCondition.Controls.Add(Me.lblReading)
        Me.pnlCommCondition.Controls.Add(Me.cmbSpeed)
        Me.pnlCommCondition.Controls.Add(Me.lblCommSpeed)
        Me.pnlCommCondition.Controls.Add(Me.cmbPort)
        Me.pnlCommCondition.Controls.Add(Me.lblCommPort)
        Me.pnlCommCondition.Location = New System.Drawing.Point(14, 70)
        Me.pnlCommCondition.Name = "pnlCommCondition"
        Me.pnlCommCondition.Size = New System.Drawing.Size(363, 128)
        Me.pnlCommCondition.TabIndex = 2
        Me.pnlCommCondition.Visible = False
        '
        'lblCommPort
        '
        Me.lblCommPort.Location = New System.Drawing.Point(8, 11)
        Me.lblCommPort.Name = "lblCommPort"
        Me.lblCommPort.Size = New System.Drawing.Size(180, 16)
        '
        'cmbPort
        '
        Me.cmbPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPort.Items.AddRange(New Object() {"COM1", "COM2", "COM3", "COM4", "COM5", "COM6", "COM7", "COM8"})
        Me.cmbPort.Location = New System.Drawing.Point(196, 8)
        Me.cmbPort.Name = "cmbPort"
        Me.cmbPort.Size = New System.Drawing.Size(96, 20)
        '
        'lblCommSpeed
        '
        Me.lblCommSpeed.Location = New System.Drawing.Point(8, 39)
        Me.lblCommSpeed.Name = "lblCommSpeed"
        Me.lblCommSpeed.Size = New System.Drawing.Size(180, 16)
        '
        'cmbSpeed
        '
        Me.cmbSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSpeed.Items.AddRange(New Object() {"2400", "4800", "9600", "19200"})
        Me.cmbSpeed.Location = New System.Drawing.Point(196, 36)
        Me.cmbSpeed.Name = "cmbSpeed"
        Me.cmbSpeed.Size = New System.Drawing.Size(96, 20)
        '
        'lblReading
        '
        Me.lblReading.Location = New System.Drawing.Point(8, 67)
        Me.lblReading.Name = "lblReading"
        Me.lblReading.Size = New System.Drawing.Size(180, 16)
        '
        'cmbValueRead
        '
        Me.cmbValueRead.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbValueRead.Location = New System.Drawing.Point(196, 64)
        Me.cmbValueRead.Name = "cmbValueRead"
        Me.cmbValueRead.Size = New System.Drawing.Size(96, 20)
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(180, 94)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 26)
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnDemo
        '
        Me.btnDemo.Location = New System.Drawing.Point(270, 94)
        Me.btnDemo.Name = "btnDemo"
        Me.btnDemo.Size = New System.Drawing.Size(80, 26)
        Me.btnDemo.Text = "Demo"
        Me.btnDemo.UseVisualStyleBackColor = True
        '
        'SubOpenDisp
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(394, 210)
        Me.Controls.Add(Me.pnlCommCondition)
        Me.Controls.Add(Me.OpenPrgBar)
        Me.Controls.Add(Me.lblMsg)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "SubOpenDisp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SubOpenDisp"
        Me.pnlCommCondition.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents OpenPrgBar As System.Windows.Forms.ProgressBar
    Friend WithEvents pnlCommCondition As System.Windows.Forms.Panel
    Friend WithEvents lblCommPort As System.Windows.Forms.Label
    Friend WithEvents cmbPort As System.Windows.Forms.ComboBox
    Friend WithEvents lblCommSpeed As System.Windows.Forms.Label
    Friend WithEvents cmbSpeed As System.Windows.Forms.ComboBox
    Friend WithEvents lblReading As System.Windows.Forms.Label
    Friend WithEvents cmbValueRead As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnDemo As System.Windows.Forms.Button
End Class
