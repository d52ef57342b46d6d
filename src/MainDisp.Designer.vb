Partial Class MainDisp
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChannelNameRegistrationNToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingOperationSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataLoggingConditionsLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserUToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlarmHistoryAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingDataSaveLoadDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerChannelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllChannelAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasswordRegistrationPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingCommunicationCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VersionInformationVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChannelNameRegistrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingOperationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingLoggingDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlarmHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasswordRegistrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CommunicationConditionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VersionInfomationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusCom = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLog = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusComErr = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelLogStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.pnlCommCondition = New System.Windows.Forms.Panel()
        Me.lblCommPort = New System.Windows.Forms.Label()
        Me.cmbPort = New System.Windows.Forms.ComboBox()
        Me.lblCommSpeed = New System.Windows.Forms.Label()
        Me.cmbSpeed = New System.Windows.Forms.ComboBox()
        Me.lblReading = New System.Windows.Forms.Label()
        Me.cmbValueRead = New System.Windows.Forms.ComboBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.TimerKoushin = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.pnlCommCondition.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem1, Me.SettingSToolStripMenuItem, Me.UserUToolStripMenuItem, Me.HelpHToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(334, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'FileToolStripMenuItem1
        '
        Me.FileToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem1.Name = "FileToolStripMenuItem1"
        Me.FileToolStripMenuItem1.Text = "&File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'SettingSToolStripMenuItem
        '
        Me.SettingSToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChannelNameRegistrationNToolStripMenuItem, Me.SettingOperationSToolStripMenuItem, Me.DataLoggingConditionsLToolStripMenuItem})
        Me.SettingSToolStripMenuItem.Name = "SettingSToolStripMenuItem"
        Me.SettingSToolStripMenuItem.Text = "&Setting"
        '
        'ChannelNameRegistrationNToolStripMenuItem
        '
        Me.ChannelNameRegistrationNToolStripMenuItem.Name = "ChannelNameRegistrationNToolStripMenuItem"
        Me.ChannelNameRegistrationNToolStripMenuItem.Text = "Channel &name"
        '
        'SettingOperationSToolStripMenuItem
        '
        Me.SettingOperationSToolStripMenuItem.Name = "SettingOperationSToolStripMenuItem"
        Me.SettingOperationSToolStripMenuItem.Text = "&Setting operation"
        '
        'DataLoggingConditionsLToolStripMenuItem
        '
        Me.DataLoggingConditionsLToolStripMenuItem.Name = "DataLoggingConditionsLToolStripMenuItem"
        Me.DataLoggingConditionsLToolStripMenuItem.Text = "Data &logging conditions"
        '
        'UserUToolStripMenuItem
        '
        Me.UserUToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlarmHistoryAToolStripMenuItem, Me.SettingDataSaveLoadDToolStripMenuItem, Me.PasswordRegistrationPToolStripMenuItem, Me.SettingCommunicationCToolStripMenuItem})
        Me.UserUToolStripMenuItem.Name = "UserUToolStripMenuItem"
        Me.UserUToolStripMenuItem.Text = "&User"
        '
        'AlarmHistoryAToolStripMenuItem
        '
        Me.AlarmHistoryAToolStripMenuItem.Name = "AlarmHistoryAToolStripMenuItem"
        Me.AlarmHistoryAToolStripMenuItem.Text = "&Alarm history"
        '
        'SettingDataSaveLoadDToolStripMenuItem
        '
        Me.SettingDataSaveLoadDToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PerChannelToolStripMenuItem, Me.AllChannelAToolStripMenuItem})
        Me.SettingDataSaveLoadDToolStripMenuItem.Name = "SettingDataSaveLoadDToolStripMenuItem"
        Me.SettingDataSaveLoadDToolStripMenuItem.Text = "Setting &data save/load"
        '
        'PerChannelToolStripMenuItem
        '
        Me.PerChannelToolStripMenuItem.Name = "PerChannelToolStripMenuItem"
        Me.PerChannelToolStripMenuItem.Text = "&Per channel"
        '
        'AllChannelAToolStripMenuItem
        '
        Me.AllChannelAToolStripMenuItem.Name = "AllChannelAToolStripMenuItem"
        Me.AllChannelAToolStripMenuItem.Text = "&All channel"
        '
        'PasswordRegistrationPToolStripMenuItem
        '
        Me.PasswordRegistrationPToolStripMenuItem.Name = "PasswordRegistrationPToolStripMenuItem"
        Me.PasswordRegistrationPToolStripMenuItem.Text = "&Password registration"
        '
        'SettingCommunicationCToolStripMenuItem
        '
        Me.SettingCommunicationCToolStripMenuItem.Name = "SettingCommunicationCToolStripMenuItem"
        Me.SettingCommunicationCToolStripMenuItem.Text = "Setting &communication"
        '
        'HelpHToolStripMenuItem
        '
        Me.HelpHToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpMToolStripMenuItem, Me.VersionInformationVToolStripMenuItem})
        Me.HelpHToolStripMenuItem.Name = "HelpHToolStripMenuItem"
        Me.HelpHToolStripMenuItem.Text = "&Help"
        '
        'HelpMToolStripMenuItem
        '
        Me.HelpMToolStripMenuItem.Name = "HelpMToolStripMenuItem"
        Me.HelpMToolStripMenuItem.Text = "&Help"
        '
        'VersionInformationVToolStripMenuItem
        '
        Me.VersionInformationVToolStripMenuItem.Name = "VersionInformationVToolStripMenuItem"
        Me.VersionInformationVToolStripMenuItem.Text = "&Version information"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        '
        'SettingToolStripMenuItem
        '
        Me.SettingToolStripMenuItem.Name = "SettingToolStripMenuItem"
        '
        'ChannelNameRegistrationToolStripMenuItem
        '
        Me.ChannelNameRegistrationToolStripMenuItem.Name = "ChannelNameRegistrationToolStripMenuItem"
        '
        'SettingOperationToolStripMenuItem
        '
        Me.SettingOperationToolStripMenuItem.Name = "SettingOperationToolStripMenuItem"
        '
        'SettingLoggingDataToolStripMenuItem
        '
        Me.SettingLoggingDataToolStripMenuItem.Name = "SettingLoggingDataToolStripMenuItem"
        '
        'UserToolStripMenuItem
        '
        Me.UserToolStripMenuItem.Name = "UserToolStripMenuItem"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        '
        'AlarmHistoryToolStripMenuItem
        '
        Me.AlarmHistoryToolStripMenuItem.Name = "AlarmHistoryToolStripMenuItem"
        '
        'PasswordRegistrationToolStripMenuItem
        '
        Me.PasswordRegistrationToolStripMenuItem.Name = "PasswordRegistrationToolStripMenuItem"
        '
        'CommunicationConditionToolStripMenuItem
        '
        Me.CommunicationConditionToolStripMenuItem.Name = "CommunicationConditionToolStripMenuItem"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        '
        'VersionInfomationToolStripMenuItem
        '
        Me.VersionInfomationToolStripMenuItem.Name = "VersionInfomationToolStripMenuItem"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusCom, Me.ToolStripStatusLog, Me.ToolStripStatusComErr, Me.ToolStripStatusLabelLogStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 209)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(334, 22)
        Me.StatusStrip1.TabIndex = 2
        '
        'ToolStripStatusCom
        '
        Me.ToolStripStatusCom.Name = "ToolStripStatusCom"
        '
        'ToolStripStatusLog
        '
        Me.ToolStripStatusLog.Name = "ToolStripStatusLog"
        '
        'ToolStripStatusComErr
        '
        Me.ToolStripStatusComErr.Name = "ToolStripStatusComErr"
        '
        'ToolStripStatusLabelLogStatus
        '
        Me.ToolStripStatusLabelLogStatus.Name = "ToolStripStatusLabelLogStatus"
        Me.ToolStripStatusLabelLogStatus.AutoSize = False
        Me.ToolStripStatusLabelLogStatus.Size = New System.Drawing.Size(200, 17)
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(5, 27)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(320, 177)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(312, 151)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "CH"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'pnlCommCondition
        '
        Me.pnlCommCondition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCommCondition.Controls.Add(Me.btnOK)
        Me.pnlCommCondition.Controls.Add(Me.cmbValueRead)
        Me.pnlCommCondition.Controls.Add(Me.lblReading)
        Me.pnlCommCondition.Controls.Add(Me.cmbSpeed)
        Me.pnlCommCondition.Controls.Add(Me.lblCommSpeed)
        Me.pnlCommCondition.Controls.Add(Me.cmbPort)
        Me.pnlCommCondition.Controls.Add(Me.lblCommPort)
        Me.pnlCommCondition.Location = New System.Drawing.Point(80, 60)
        Me.pnlCommCondition.Name = "pnlCommCondition"
        Me.pnlCommCondition.Size = New System.Drawing.Size(240, 136)
        Me.pnlCommCondition.TabIndex = 3
        Me.pnlCommCondition.Visible = False
        '
        'lblCommPort
        '
        Me.lblCommPort.Location = New System.Drawing.Point(8, 11)
        Me.lblCommPort.Name = "lblCommPort"
        Me.lblCommPort.Size = New System.Drawing.Size(120, 16)
        '
        'cmbPort
        '
        Me.cmbPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPort.Items.AddRange(New Object() {"COM1", "COM2", "COM3", "COM4", "COM5", "COM6", "COM7", "COM8"})
        Me.cmbPort.Location = New System.Drawing.Point(132, 8)
        Me.cmbPort.Name = "cmbPort"
        Me.cmbPort.Size = New System.Drawing.Size(96, 20)
        '
        'lblCommSpeed
        '
        Me.lblCommSpeed.Location = New System.Drawing.Point(8, 39)
        Me.lblCommSpeed.Name = "lblCommSpeed"
        Me.lblCommSpeed.Size = New System.Drawing.Size(120, 16)
        '
        'cmbSpeed
        '
        Me.cmbSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSpeed.Items.AddRange(New Object() {"2400", "4800", "9600", "19200"})
        Me.cmbSpeed.Location = New System.Drawing.Point(132, 36)
        Me.cmbSpeed.Name = "cmbSpeed"
        Me.cmbSpeed.Size = New System.Drawing.Size(96, 20)
        '
        'lblReading
        '
        Me.lblReading.Location = New System.Drawing.Point(8, 67)
        Me.lblReading.Name = "lblReading"
        Me.lblReading.Size = New System.Drawing.Size(120, 16)
        '
        'cmbValueRead
        '
        Me.cmbValueRead.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbValueRead.Location = New System.Drawing.Point(132, 64)
        Me.cmbValueRead.Name = "cmbValueRead"
        Me.cmbValueRead.Size = New System.Drawing.Size(96, 20)
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(148, 98)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 26)
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'TimerKoushin
        '
        Me.TimerKoushin.Interval = 100
        '
        'MainDisp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(334, 231)
        Me.Controls.Add(Me.pnlCommCondition)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainDisp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.pnlCommCondition.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
