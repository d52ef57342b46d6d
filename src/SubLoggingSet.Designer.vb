<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SubLoggingSet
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SubLoggingSet))
        Me.grblog = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.numUDLogTime = New System.Windows.Forms.NumericUpDown()
        Me.chkboxContinueDT = New System.Windows.Forms.CheckBox()
        Me.btnLogFoldSelect = New System.Windows.Forms.Button()
        Me.textboxLogName = New System.Windows.Forms.TextBox()
        Me.btnLogStop = New System.Windows.Forms.Button()
        Me.btnLogStart = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbllogtime = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grblog.SuspendLayout()
        CType(Me.numUDLogTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grblog
        '
        Me.grblog.Controls.Add(Me.Label2)
        Me.grblog.Controls.Add(Me.numUDLogTime)
        Me.grblog.Controls.Add(Me.chkboxContinueDT)
        Me.grblog.Controls.Add(Me.btnLogFoldSelect)
        Me.grblog.Controls.Add(Me.textboxLogName)
        Me.grblog.Controls.Add(Me.btnLogStop)
        Me.grblog.Controls.Add(Me.btnLogStart)
        Me.grblog.Controls.Add(Me.Label1)
        Me.grblog.Controls.Add(Me.lbllogtime)
        Me.grblog.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.grblog.Location = New System.Drawing.Point(12, 7)
        Me.grblog.Name = "grblog"
        Me.grblog.Size = New System.Drawing.Size(658, 190)
        Me.grblog.TabIndex = 15
        Me.grblog.TabStop = False
        Me.grblog.Text = "Data Logging Conditions"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label2.Location = New System.Drawing.Point(286, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 16)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Second"
        '
        'numUDLogTime
        '
        Me.numUDLogTime.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numUDLogTime.Location = New System.Drawing.Point(160, 27)
        Me.numUDLogTime.Maximum = New Decimal(New Integer() {1800, 0, 0, 0})
        Me.numUDLogTime.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numUDLogTime.Name = "numUDLogTime"
        Me.numUDLogTime.Size = New System.Drawing.Size(120, 29)
        Me.numUDLogTime.TabIndex = 21
        Me.numUDLogTime.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkboxContinueDT
        '
        Me.chkboxContinueDT.AutoSize = True
        Me.chkboxContinueDT.Location = New System.Drawing.Point(25, 64)
        Me.chkboxContinueDT.Name = "chkboxContinueDT"
        Me.chkboxContinueDT.Size = New System.Drawing.Size(152, 20)
        Me.chkboxContinueDT.TabIndex = 20
        Me.chkboxContinueDT.Text = "Continue to save data"
        Me.chkboxContinueDT.UseVisualStyleBackColor = True
        '
        'btnLogFoldSelect
        '
        Me.btnLogFoldSelect.AutoSize = True
        Me.btnLogFoldSelect.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.btnLogFoldSelect.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnLogFoldSelect.Location = New System.Drawing.Point(523, 90)
        Me.btnLogFoldSelect.Name = "btnLogFoldSelect"
        Me.btnLogFoldSelect.Size = New System.Drawing.Size(121, 30)
        Me.btnLogFoldSelect.TabIndex = 19
        Me.btnLogFoldSelect.Text = "File save"
        Me.btnLogFoldSelect.UseVisualStyleBackColor = True
        '
        'textboxLogName
        '
        Me.textboxLogName.Location = New System.Drawing.Point(25, 131)
        Me.textboxLogName.Multiline = True
        Me.textboxLogName.Name = "textboxLogName"
        Me.textboxLogName.ReadOnly = True
        Me.textboxLogName.Size = New System.Drawing.Size(619, 45)
        Me.textboxLogName.TabIndex = 5
        '
        'btnLogStop
        '
        Me.btnLogStop.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.btnLogStop.Location = New System.Drawing.Point(523, 27)
        Me.btnLogStop.Name = "btnLogStop"
        Me.btnLogStop.Size = New System.Drawing.Size(121, 30)
        Me.btnLogStop.TabIndex = 4
        Me.btnLogStop.Text = "Logging Stop"
        Me.btnLogStop.UseVisualStyleBackColor = True
        '
        'btnLogStart
        '
        Me.btnLogStart.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.btnLogStart.Location = New System.Drawing.Point(392, 27)
        Me.btnLogStart.Name = "btnLogStart"
        Me.btnLogStart.Size = New System.Drawing.Size(121, 30)
        Me.btnLogStart.TabIndex = 3
        Me.btnLogStart.Text = "Logging Start"
        Me.btnLogStart.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(22, 97)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(197, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "File name for saving logging data"
        '
        'lbllogtime
        '
        Me.lbllogtime.AutoSize = True
        Me.lbllogtime.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lbllogtime.Location = New System.Drawing.Point(22, 36)
        Me.lbllogtime.Name = "lbllogtime"
        Me.lbllogtime.Size = New System.Drawing.Size(82, 16)
        Me.lbllogtime.TabIndex = 0
        Me.lbllogtime.Text = "Logging time"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(590, 214)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(79, 30)
        Me.btnCancel.TabIndex = 17
        Me.btnCancel.Text = "Exit"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'SubLoggingSet
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(682, 260)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grblog)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SubLoggingSet"
        Me.Text = "Data Logging Conditions Setting Display"
        Me.grblog.ResumeLayout(False)
        Me.grblog.PerformLayout()
        CType(Me.numUDLogTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grblog As System.Windows.Forms.GroupBox
    Friend WithEvents lbllogtime As System.Windows.Forms.Label
    Friend WithEvents btnLogStop As System.Windows.Forms.Button
    Friend WithEvents btnLogStart As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnLogFoldSelect As System.Windows.Forms.Button
    Friend WithEvents textboxLogName As System.Windows.Forms.TextBox
    Friend WithEvents chkboxContinueDT As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents numUDLogTime As System.Windows.Forms.NumericUpDown
End Class
