Partial Class SubSetting
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SubSetting))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbChanNo = New System.Windows.Forms.ComboBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnAlarmDisplay = New System.Windows.Forms.Button()
        Me.btnOtherDisplay = New System.Windows.Forms.Button()
        Me.btnTransDisplay = New System.Windows.Forms.Button()
        Me.btnInputDisplay = New System.Windows.Forms.Button()
        Me.grbAlarmSet = New System.Windows.Forms.GroupBox()
        Me.grbAlarm4 = New System.Windows.Forms.GroupBox()
        Me.AT_SETA4High = New System.Windows.Forms.Label()
        Me.AT_SETA4HighName = New System.Windows.Forms.Label()
        Me.AT_cmbHoujiA4Name = New System.Windows.Forms.Label()
        Me.AT_cmbHoujiA4 = New System.Windows.Forms.ComboBox()
        Me.AT_SETA4 = New System.Windows.Forms.Label()
        Me.AT_SETA4Name = New System.Windows.Forms.Label()
        Me.AT_HYSA4 = New System.Windows.Forms.Label()
        Me.AT_cmbA4Name = New System.Windows.Forms.Label()
        Me.AT_HYSA4Name = New System.Windows.Forms.Label()
        Me.AT_DelayA4Name = New System.Windows.Forms.Label()
        Me.AT_cmbA4 = New System.Windows.Forms.ComboBox()
        Me.AT_DelayA4 = New System.Windows.Forms.Label()
        Me.AT_cmbReiziA4Name = New System.Windows.Forms.Label()
        Me.AT_cmbReiziA4 = New System.Windows.Forms.ComboBox()
        Me.grbAlarm3 = New System.Windows.Forms.GroupBox()
        Me.AT_cmbHoujiA3Name = New System.Windows.Forms.Label()
        Me.AT_cmbHoujiA3 = New System.Windows.Forms.ComboBox()
        Me.AT_SETA3 = New System.Windows.Forms.Label()
        Me.AT_SETA3Name = New System.Windows.Forms.Label()
        Me.AT_HYSA3 = New System.Windows.Forms.Label()
        Me.AT_cmbA3Name = New System.Windows.Forms.Label()
        Me.AT_HYSA3Name = New System.Windows.Forms.Label()
        Me.AT_DelayA3Name = New System.Windows.Forms.Label()
        Me.AT_cmbA3 = New System.Windows.Forms.ComboBox()
        Me.AT_DelayA3 = New System.Windows.Forms.Label()
        Me.AT_cmbReiziA3Name = New System.Windows.Forms.Label()
        Me.AT_cmbReiziA3 = New System.Windows.Forms.ComboBox()
        Me.grbAlarm2 = New System.Windows.Forms.GroupBox()
        Me.AT_cmbHoujiA2Name = New System.Windows.Forms.Label()
        Me.AT_cmbHoujiA2 = New System.Windows.Forms.ComboBox()
        Me.AT_SETA2 = New System.Windows.Forms.Label()
        Me.AT_SETA2Name = New System.Windows.Forms.Label()
        Me.AT_HYSA2 = New System.Windows.Forms.Label()
        Me.AT_cmbA2Name = New System.Windows.Forms.Label()
        Me.AT_HYSA2Name = New System.Windows.Forms.Label()
        Me.AT_DelayA2Name = New System.Windows.Forms.Label()
        Me.AT_cmbA2 = New System.Windows.Forms.ComboBox()
        Me.AT_DelayA2 = New System.Windows.Forms.Label()
        Me.AT_cmbReiziA2Name = New System.Windows.Forms.Label()
        Me.AT_cmbReiziA2 = New System.Windows.Forms.ComboBox()
        Me.grbAlarm1 = New System.Windows.Forms.GroupBox()
        Me.AT_cmbHoujiA1Name = New System.Windows.Forms.Label()
        Me.AT_cmbHoujiA1 = New System.Windows.Forms.ComboBox()
        Me.AT_SETA1 = New System.Windows.Forms.Label()
        Me.AT_SETA1Name = New System.Windows.Forms.Label()
        Me.AT_HYSA1 = New System.Windows.Forms.Label()
        Me.AT_cmbA1Name = New System.Windows.Forms.Label()
        Me.AT_HYSA1Name = New System.Windows.Forms.Label()
        Me.AT_DelayA1Name = New System.Windows.Forms.Label()
        Me.AT_cmbA1 = New System.Windows.Forms.ComboBox()
        Me.AT_DelayA1 = New System.Windows.Forms.Label()
        Me.AT_cmbReiziA1Name = New System.Windows.Forms.Label()
        Me.AT_cmbReiziA1 = New System.Windows.Forms.ComboBox()
        Me.grbOtherSet = New System.Windows.Forms.GroupBox()
        Me.grbOther = New System.Windows.Forms.GroupBox()
        Me.AT_Cutoff = New System.Windows.Forms.Label()
        Me.AT_CutoffName = New System.Windows.Forms.Label()
        Me.AT_cmbEnzan = New System.Windows.Forms.ComboBox()
        Me.AT_cmbEnzanName = New System.Windows.Forms.Label()
        Me.AT_So = New System.Windows.Forms.Label()
        Me.AT_SoName = New System.Windows.Forms.Label()
        Me.AT_cmbLOCK = New System.Windows.Forms.ComboBox()
        Me.AT_Sokeisu = New System.Windows.Forms.Label()
        Me.AT_SokeisuName = New System.Windows.Forms.Label()
        Me.AT_cmbLOCKName = New System.Windows.Forms.Label()
        Me.grbTransSet = New System.Windows.Forms.GroupBox()
        Me.grbTrans2 = New System.Windows.Forms.GroupBox()
        Me.AT_Trans2L = New System.Windows.Forms.Label()
        Me.AT_Trans2H = New System.Windows.Forms.Label()
        Me.AT_Trans2LName = New System.Windows.Forms.Label()
        Me.AT_Trans2HName = New System.Windows.Forms.Label()
        Me.grbTrans1 = New System.Windows.Forms.GroupBox()
        Me.AT_Trans1L = New System.Windows.Forms.Label()
        Me.AT_Trans1H = New System.Windows.Forms.Label()
        Me.AT_Trans1LName = New System.Windows.Forms.Label()
        Me.AT_Trans1HName = New System.Windows.Forms.Label()
        Me.grbInputSet = New System.Windows.Forms.GroupBox()
        Me.grbInput = New System.Windows.Forms.GroupBox()
        Me.AT_Unit = New System.Windows.Forms.Label()
        Me.AT_UnitName = New System.Windows.Forms.Label()
        Me.AT_Filter = New System.Windows.Forms.Label()
        Me.AT_SCLL = New System.Windows.Forms.Label()
        Me.AT_SCLH = New System.Windows.Forms.Label()
        Me.AT_cmbDP = New System.Windows.Forms.ComboBox()
        Me.AT_FilterName = New System.Windows.Forms.Label()
        Me.AT_cmbDPName = New System.Windows.Forms.Label()
        Me.AT_SCLLName = New System.Windows.Forms.Label()
        Me.AT_SCLHName = New System.Windows.Forms.Label()
        Me.AT_cmbInputName = New System.Windows.Forms.Label()
        Me.AT_cmbInput = New System.Windows.Forms.ComboBox()
        Me.lbljoutai = New System.Windows.Forms.Label()
        Me.Timer3s = New System.Windows.Forms.Timer(Me.components)
        Me.lblmError = New System.Windows.Forms.Label()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grbAlarmSet.SuspendLayout()
        Me.grbAlarm4.SuspendLayout()
        Me.grbAlarm3.SuspendLayout()
        Me.grbAlarm2.SuspendLayout()
        Me.grbAlarm1.SuspendLayout()
        Me.grbOtherSet.SuspendLayout()
        Me.grbOther.SuspendLayout()
        Me.grbTransSet.SuspendLayout()
        Me.grbTrans2.SuspendLayout()
        Me.grbTrans1.SuspendLayout()
        Me.grbInputSet.SuspendLayout()
        Me.grbInput.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(495, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(134, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Select Channel Name"
        '
        'cmbChanNo
        '
        Me.cmbChanNo.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.cmbChanNo.FormattingEnabled = True
        Me.cmbChanNo.Location = New System.Drawing.Point(656, 1)
        Me.cmbChanNo.Name = "cmbChanNo"
        Me.cmbChanNo.Size = New System.Drawing.Size(148, 24)
        Me.cmbChanNo.TabIndex = 1
        Me.cmbChanNo.Text = "Channel 01"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Location = New System.Drawing.Point(9, 26)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.AutoScroll = True
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer1.Panel2.Controls.Add(Me.grbTransSet)
        Me.SplitContainer1.Panel2.Controls.Add(Me.grbInputSet)
        Me.SplitContainer1.Panel2.Controls.Add(Me.grbAlarmSet)
        Me.SplitContainer1.Panel2.Controls.Add(Me.grbOtherSet)
        Me.SplitContainer1.Size = New System.Drawing.Size(987, 656)
        Me.SplitContainer1.SplitterDistance = 163
        Me.SplitContainer1.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.btnAlarmDisplay)
        Me.GroupBox1.Controls.Add(Me.btnOtherDisplay)
        Me.GroupBox1.Controls.Add(Me.btnTransDisplay)
        Me.GroupBox1.Controls.Add(Me.btnInputDisplay)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(157, 651)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'btnAlarmDisplay
        '
        Me.btnAlarmDisplay.Font = New System.Drawing.Font("Arial Narrow", 12.75!)
        Me.btnAlarmDisplay.Image = CType(resources.GetObject("btnAlarmDisplay.Image"), System.Drawing.Image)
        Me.btnAlarmDisplay.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAlarmDisplay.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAlarmDisplay.Location = New System.Drawing.Point(4, 24)
        Me.btnAlarmDisplay.Name = "btnAlarmDisplay"
        Me.btnAlarmDisplay.Size = New System.Drawing.Size(150, 46)
        Me.btnAlarmDisplay.TabIndex = 0
        Me.btnAlarmDisplay.Tag = "0"
        Me.btnAlarmDisplay.Text = "Alarm "
        Me.btnAlarmDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAlarmDisplay.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAlarmDisplay.UseVisualStyleBackColor = True
        '
        'btnOtherDisplay
        '
        Me.btnOtherDisplay.Font = New System.Drawing.Font("Arial Narrow", 12.75!)
        Me.btnOtherDisplay.Image = My.Resources.Resources.OtherPNG
        Me.btnOtherDisplay.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOtherDisplay.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOtherDisplay.Location = New System.Drawing.Point(4, 210)
        Me.btnOtherDisplay.Name = "btnOtherDisplay"
        Me.btnOtherDisplay.Size = New System.Drawing.Size(150, 46)
        Me.btnOtherDisplay.TabIndex = 3
        Me.btnOtherDisplay.Tag = "3"
        Me.btnOtherDisplay.Text = "Other "
        Me.btnOtherDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOtherDisplay.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOtherDisplay.UseVisualStyleBackColor = True
        '
        'btnTransDisplay
        '
        Me.btnTransDisplay.Font = New System.Drawing.Font("Arial Narrow", 12.75!)
        Me.btnTransDisplay.Image = My.Resources.Resources.transmissionPNG
        Me.btnTransDisplay.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTransDisplay.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnTransDisplay.Location = New System.Drawing.Point(4, 147)
        Me.btnTransDisplay.Name = "btnTransDisplay"
        Me.btnTransDisplay.Size = New System.Drawing.Size(150, 46)
        Me.btnTransDisplay.TabIndex = 2
        Me.btnTransDisplay.Tag = "2"
        Me.btnTransDisplay.Text = "Transmission "
        Me.btnTransDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTransDisplay.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnTransDisplay.UseVisualStyleBackColor = True
        '
        'btnInputDisplay
        '
        Me.btnInputDisplay.Font = New System.Drawing.Font("Arial Narrow", 12.75!)
        Me.btnInputDisplay.Image = My.Resources.Resources.InputPNG
        Me.btnInputDisplay.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInputDisplay.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnInputDisplay.Location = New System.Drawing.Point(4, 85)
        Me.btnInputDisplay.Name = "btnInputDisplay"
        Me.btnInputDisplay.Size = New System.Drawing.Size(150, 46)
        Me.btnInputDisplay.TabIndex = 1
        Me.btnInputDisplay.Tag = "1"
        Me.btnInputDisplay.Text = "Input "
        Me.btnInputDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInputDisplay.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnInputDisplay.UseVisualStyleBackColor = True
        '
        'grbAlarmSet
        '
        Me.grbAlarmSet.BackColor = System.Drawing.Color.White
        Me.grbAlarmSet.Controls.Add(Me.grbAlarm4)
        Me.grbAlarmSet.Controls.Add(Me.grbAlarm3)
        Me.grbAlarmSet.Controls.Add(Me.grbAlarm2)
        Me.grbAlarmSet.Controls.Add(Me.grbAlarm1)
        Me.grbAlarmSet.Location = New System.Drawing.Point(9, 0)
        Me.grbAlarmSet.Name = "grbAlarmSet"
        Me.grbAlarmSet.Size = New System.Drawing.Size(808, 653)
        Me.grbAlarmSet.TabIndex = 0
        Me.grbAlarmSet.TabStop = False
        '
        'grbAlarm4
        '
        Me.grbAlarm4.BackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.grbAlarm4.Controls.Add(Me.AT_SETA4High)
        Me.grbAlarm4.Controls.Add(Me.AT_SETA4HighName)
        Me.grbAlarm4.Controls.Add(Me.AT_cmbHoujiA4Name)
        Me.grbAlarm4.Controls.Add(Me.AT_cmbHoujiA4)
        Me.grbAlarm4.Controls.Add(Me.AT_SETA4)
        Me.grbAlarm4.Controls.Add(Me.AT_SETA4Name)
        Me.grbAlarm4.Controls.Add(Me.AT_HYSA4)
        Me.grbAlarm4.Controls.Add(Me.AT_cmbA4Name)
        Me.grbAlarm4.Controls.Add(Me.AT_HYSA4Name)
        Me.grbAlarm4.Controls.Add(Me.AT_DelayA4Name)
        Me.grbAlarm4.Controls.Add(Me.AT_cmbA4)
        Me.grbAlarm4.Controls.Add(Me.AT_DelayA4)
        Me.grbAlarm4.Controls.Add(Me.AT_cmbReiziA4Name)
        Me.grbAlarm4.Controls.Add(Me.AT_cmbReiziA4)
        Me.grbAlarm4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.grbAlarm4.Location = New System.Drawing.Point(6, 477)
        Me.grbAlarm4.Name = "grbAlarm4"
        Me.grbAlarm4.Size = New System.Drawing.Size(793, 174)
        Me.grbAlarm4.TabIndex = 21
        Me.grbAlarm4.TabStop = False
        Me.grbAlarm4.Text = "Alarm 4 information"
        '
        'AT_SETA4High
        '
        Me.AT_SETA4High.BackColor = System.Drawing.Color.White
        Me.AT_SETA4High.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AT_SETA4High.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_SETA4High.ImageKey = "(none)"
        Me.AT_SETA4High.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_SETA4High.Location = New System.Drawing.Point(329, 57)
        Me.AT_SETA4High.Name = "AT_SETA4High"
        Me.AT_SETA4High.Size = New System.Drawing.Size(454, 19)
        Me.AT_SETA4High.TabIndex = 22
        Me.AT_SETA4High.Text = "-1999.9"
        Me.AT_SETA4High.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AT_SETA4HighName
        '
        Me.AT_SETA4HighName.AutoSize = True
        Me.AT_SETA4HighName.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_SETA4HighName.ImageKey = "(none)"
        Me.AT_SETA4HighName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_SETA4HighName.Location = New System.Drawing.Point(18, 60)
        Me.AT_SETA4HighName.Name = "AT_SETA4HighName"
        Me.AT_SETA4HighName.Size = New System.Drawing.Size(84, 16)
        Me.AT_SETA4HighName.TabIndex = 21
        Me.AT_SETA4HighName.Text = "A4上限設定"
        '
        'AT_cmbHoujiA4Name
        '
        Me.AT_cmbHoujiA4Name.AutoSize = True
        Me.AT_cmbHoujiA4Name.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbHoujiA4Name.ImageKey = "(none)"
        Me.AT_cmbHoujiA4Name.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_cmbHoujiA4Name.Location = New System.Drawing.Point(18, 152)
        Me.AT_cmbHoujiA4Name.Name = "AT_cmbHoujiA4Name"
        Me.AT_cmbHoujiA4Name.Size = New System.Drawing.Size(118, 16)
        Me.AT_cmbHoujiA4Name.TabIndex = 19
        Me.AT_cmbHoujiA4Name.Text = "A4 保持機能選択"
        '
        'AT_cmbHoujiA4
        '
        Me.AT_cmbHoujiA4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AT_cmbHoujiA4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbHoujiA4.FormattingEnabled = True
        Me.AT_cmbHoujiA4.Items.AddRange(New Object() {"Energized", "De-energized"})
        Me.AT_cmbHoujiA4.Location = New System.Drawing.Point(329, 146)
        Me.AT_cmbHoujiA4.Name = "AT_cmbHoujiA4"
        Me.AT_cmbHoujiA4.Size = New System.Drawing.Size(454, 24)
        Me.AT_cmbHoujiA4.TabIndex = 20
        '
        'AT_SETA4
        '
        Me.AT_SETA4.BackColor = System.Drawing.Color.White
        Me.AT_SETA4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AT_SETA4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_SETA4.ImageKey = "(none)"
        Me.AT_SETA4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_SETA4.Location = New System.Drawing.Point(329, 36)
        Me.AT_SETA4.Name = "AT_SETA4"
        Me.AT_SETA4.Size = New System.Drawing.Size(454, 19)
        Me.AT_SETA4.TabIndex = 18
        Me.AT_SETA4.Text = "-1999.9"
        Me.AT_SETA4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AT_SETA4Name
        '
        Me.AT_SETA4Name.AutoSize = True
        Me.AT_SETA4Name.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_SETA4Name.ImageKey = "(none)"
        Me.AT_SETA4Name.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_SETA4Name.Location = New System.Drawing.Point(18, 39)
        Me.AT_SETA4Name.Name = "AT_SETA4Name"
        Me.AT_SETA4Name.Size = New System.Drawing.Size(67, 16)
        Me.AT_SETA4Name.TabIndex = 17
        Me.AT_SETA4Name.Text = "A4 setting"
        '
        'AT_HYSA4
        '
        Me.AT_HYSA4.BackColor = System.Drawing.Color.White
        Me.AT_HYSA4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AT_HYSA4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_HYSA4.ImageKey = "(none)"
        Me.AT_HYSA4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_HYSA4.Location = New System.Drawing.Point(329, 78)
        Me.AT_HYSA4.Name = "AT_HYSA4"
        Me.AT_HYSA4.Size = New System.Drawing.Size(454, 19)
        Me.AT_HYSA4.TabIndex = 16
        Me.AT_HYSA4.Text = "-1999.9"
        Me.AT_HYSA4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AT_cmbA4Name
        '
        Me.AT_cmbA4Name.AutoSize = True
        Me.AT_cmbA4Name.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbA4Name.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_cmbA4Name.Location = New System.Drawing.Point(18, 19)
        Me.AT_cmbA4Name.Name = "AT_cmbA4Name"
        Me.AT_cmbA4Name.Size = New System.Drawing.Size(119, 16)
        Me.AT_cmbA4Name.TabIndex = 0
        Me.AT_cmbA4Name.Text = "A4 action selection"
        '
        'AT_HYSA4Name
        '
        Me.AT_HYSA4Name.AutoSize = True
        Me.AT_HYSA4Name.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_HYSA4Name.ImageKey = "(none)"
        Me.AT_HYSA4Name.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_HYSA4Name.Location = New System.Drawing.Point(18, 81)
        Me.AT_HYSA4Name.Name = "AT_HYSA4Name"
        Me.AT_HYSA4Name.Size = New System.Drawing.Size(131, 16)
        Me.AT_HYSA4Name.TabIndex = 0
        Me.AT_HYSA4Name.Text = "A4 hysteresis setting"
        '
        'AT_DelayA4Name
        '
        Me.AT_DelayA4Name.AutoSize = True
        Me.AT_DelayA4Name.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_DelayA4Name.ImageKey = "(none)"
        Me.AT_DelayA4Name.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_DelayA4Name.Location = New System.Drawing.Point(18, 102)
        Me.AT_DelayA4Name.Name = "AT_DelayA4Name"
        Me.AT_DelayA4Name.Size = New System.Drawing.Size(145, 16)
        Me.AT_DelayA4Name.TabIndex = 0
        Me.AT_DelayA4Name.Text = "A4 delayed time setting"
        '
        'AT_cmbA4
        '
        Me.AT_cmbA4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AT_cmbA4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbA4.FormattingEnabled = True
        Me.AT_cmbA4.Items.AddRange(New Object() {"No alarm action", "High limit alarm", "High limit alarm with standby", "Low limit alarm", "Low limit alarm with standby", "High/Low limits", "High/Low limits with standby", "High/Low limit range", "High/Low limits with standby independent", "Process high alarm", "Process high alarm with standby", "Process low alarm", "Process low alarm with standby", "Pattern end output", "Loop break alarm output", "Output during AT"})
        Me.AT_cmbA4.Location = New System.Drawing.Point(329, 11)
        Me.AT_cmbA4.Name = "AT_cmbA4"
        Me.AT_cmbA4.Size = New System.Drawing.Size(454, 24)
        Me.AT_cmbA4.TabIndex = 1
        '
        'AT_DelayA4
        '
        Me.AT_DelayA4.BackColor = System.Drawing.Color.White
        Me.AT_DelayA4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AT_DelayA4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_DelayA4.ImageKey = "(none)"
        Me.AT_DelayA4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_DelayA4.Location = New System.Drawing.Point(329, 99)
        Me.AT_DelayA4.Name = "AT_DelayA4"
        Me.AT_DelayA4.Size = New System.Drawing.Size(454, 19)
        Me.AT_DelayA4.TabIndex = 16
        Me.AT_DelayA4.Text = "-1999.9"
        Me.AT_DelayA4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AT_cmbReiziA4Name
        '
        Me.AT_cmbReiziA4Name.AutoSize = True
        Me.AT_cmbReiziA4Name.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbReiziA4Name.ImageKey = "(none)"
        Me.AT_cmbReiziA4Name.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_cmbReiziA4Name.Location = New System.Drawing.Point(18, 127)
        Me.AT_cmbReiziA4Name.Name = "AT_cmbReiziA4Name"
        Me.AT_cmbReiziA4Name.Size = New System.Drawing.Size(162, 16)
        Me.AT_cmbReiziA4Name.TabIndex = 0
        Me.AT_cmbReiziA4Name.Text = "A4 energized/de-energized"
        '
        'AT_cmbReiziA4
        '
        Me.AT_cmbReiziA4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AT_cmbReiziA4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbReiziA4.FormattingEnabled = True
        Me.AT_cmbReiziA4.Items.AddRange(New Object() {"Energized", "De-energized"})
        Me.AT_cmbReiziA4.Location = New System.Drawing.Point(329, 121)
        Me.AT_cmbReiziA4.Name = "AT_cmbReiziA4"
        Me.AT_cmbReiziA4.Size = New System.Drawing.Size(454, 24)
        Me.AT_cmbReiziA4.TabIndex = 3
        '
        'grbAlarm3
        '
        Me.grbAlarm3.BackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.grbAlarm3.Controls.Add(Me.AT_cmbHoujiA3Name)
        Me.grbAlarm3.Controls.Add(Me.AT_cmbHoujiA3)
        Me.grbAlarm3.Controls.Add(Me.AT_SETA3)
        Me.grbAlarm3.Controls.Add(Me.AT_SETA3Name)
        Me.grbAlarm3.Controls.Add(Me.AT_HYSA3)
        Me.grbAlarm3.Controls.Add(Me.AT_cmbA3Name)
        Me.grbAlarm3.Controls.Add(Me.AT_HYSA3Name)
        Me.grbAlarm3.Controls.Add(Me.AT_DelayA3Name)
        Me.grbAlarm3.Controls.Add(Me.AT_cmbA3)
        Me.grbAlarm3.Controls.Add(Me.AT_DelayA3)
        Me.grbAlarm3.Controls.Add(Me.AT_cmbReiziA3Name)
        Me.grbAlarm3.Controls.Add(Me.AT_cmbReiziA3)
        Me.grbAlarm3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.grbAlarm3.Location = New System.Drawing.Point(6, 322)
        Me.grbAlarm3.Name = "grbAlarm3"
        Me.grbAlarm3.Size = New System.Drawing.Size(793, 152)
        Me.grbAlarm3.TabIndex = 20
        Me.grbAlarm3.TabStop = False
        Me.grbAlarm3.Text = "Alarm 3 information"
        '
        'AT_cmbHoujiA3Name
        '
        Me.AT_cmbHoujiA3Name.AutoSize = True
        Me.AT_cmbHoujiA3Name.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbHoujiA3Name.ImageKey = "(none)"
        Me.AT_cmbHoujiA3Name.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_cmbHoujiA3Name.Location = New System.Drawing.Point(18, 130)
        Me.AT_cmbHoujiA3Name.Name = "AT_cmbHoujiA3Name"
        Me.AT_cmbHoujiA3Name.Size = New System.Drawing.Size(118, 16)
        Me.AT_cmbHoujiA3Name.TabIndex = 19
        Me.AT_cmbHoujiA3Name.Text = "A3 保持機能選択"
        '
        'AT_cmbHoujiA3
        '
        Me.AT_cmbHoujiA3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AT_cmbHoujiA3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbHoujiA3.FormattingEnabled = True
        Me.AT_cmbHoujiA3.Items.AddRange(New Object() {"Energized", "De-energized"})
        Me.AT_cmbHoujiA3.Location = New System.Drawing.Point(329, 124)
        Me.AT_cmbHoujiA3.Name = "AT_cmbHoujiA3"
        Me.AT_cmbHoujiA3.Size = New System.Drawing.Size(454, 24)
        Me.AT_cmbHoujiA3.TabIndex = 20
        '
        'AT_SETA3
        '
        Me.AT_SETA3.BackColor = System.Drawing.Color.White
        Me.AT_SETA3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AT_SETA3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_SETA3.ImageKey = "(none)"
        Me.AT_SETA3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_SETA3.Location = New System.Drawing.Point(329, 35)
        Me.AT_SETA3.Name = "AT_SETA3"
        Me.AT_SETA3.Size = New System.Drawing.Size(454, 19)
        Me.AT_SETA3.TabIndex = 18
        Me.AT_SETA3.Text = "-1999.9"
        Me.AT_SETA3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AT_SETA3Name
        '
        Me.AT_SETA3Name.AutoSize = True
        Me.AT_SETA3Name.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_SETA3Name.ImageKey = "(none)"
        Me.AT_SETA3Name.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_SETA3Name.Location = New System.Drawing.Point(18, 38)
        Me.AT_SETA3Name.Name = "AT_SETA3Name"
        Me.AT_SETA3Name.Size = New System.Drawing.Size(67, 16)
        Me.AT_SETA3Name.TabIndex = 17
        Me.AT_SETA3Name.Text = "A3 setting"
        '
        'AT_HYSA3
        '
        Me.AT_HYSA3.BackColor = System.Drawing.Color.White
        Me.AT_HYSA3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AT_HYSA3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_HYSA3.ImageKey = "(none)"
        Me.AT_HYSA3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_HYSA3.Location = New System.Drawing.Point(329, 56)
        Me.AT_HYSA3.Name = "AT_HYSA3"
        Me.AT_HYSA3.Size = New System.Drawing.Size(454, 19)
        Me.AT_HYSA3.TabIndex = 16
        Me.AT_HYSA3.Text = "-1999.9"
        Me.AT_HYSA3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AT_cmbA3Name
        '
        Me.AT_cmbA3Name.AutoSize = True
        Me.AT_cmbA3Name.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbA3Name.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_cmbA3Name.Location = New System.Drawing.Point(18, 18)
        Me.AT_cmbA3Name.Name = "AT_cmbA3Name"
        Me.AT_cmbA3Name.Size = New System.Drawing.Size(119, 16)
        Me.AT_cmbA3Name.TabIndex = 0
        Me.AT_cmbA3Name.Text = "A3 action selection"
        '
        'AT_HYSA3Name
        '
        Me.AT_HYSA3Name.AutoSize = True
        Me.AT_HYSA3Name.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_HYSA3Name.ImageKey = "(none)"
        Me.AT_HYSA3Name.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_HYSA3Name.Location = New System.Drawing.Point(18, 59)
        Me.AT_HYSA3Name.Name = "AT_HYSA3Name"
        Me.AT_HYSA3Name.Size = New System.Drawing.Size(131, 16)
        Me.AT_HYSA3Name.TabIndex = 0
        Me.AT_HYSA3Name.Text = "A3 hysteresis setting"
        '
        'AT_DelayA3Name
        '
        Me.AT_DelayA3Name.AutoSize = True
        Me.AT_DelayA3Name.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_DelayA3Name.ImageKey = "(none)"
        Me.AT_DelayA3Name.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_DelayA3Name.Location = New System.Drawing.Point(18, 80)
        Me.AT_DelayA3Name.Name = "AT_DelayA3Name"
        Me.AT_DelayA3Name.Size = New System.Drawing.Size(145, 16)
        Me.AT_DelayA3Name.TabIndex = 0
        Me.AT_DelayA3Name.Text = "A3 delayed time setting"
        '
        'AT_cmbA3
        '
        Me.AT_cmbA3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AT_cmbA3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbA3.FormattingEnabled = True
        Me.AT_cmbA3.Items.AddRange(New Object() {"No alarm action", "High limit alarm", "High limit alarm with standby", "Low limit alarm", "Low limit alarm with standby", "High/Low limits", "High/Low limits with standby", "High/Low limit range", "High/Low limits with standby independent", "Process high alarm", "Process high alarm with standby", "Process low alarm", "Process low alarm with standby", "Pattern end output", "Loop break alarm output", "Output during AT"})
        Me.AT_cmbA3.Location = New System.Drawing.Point(329, 10)
        Me.AT_cmbA3.Name = "AT_cmbA3"
        Me.AT_cmbA3.Size = New System.Drawing.Size(454, 24)
        Me.AT_cmbA3.TabIndex = 1
        '
        'AT_DelayA3
        '
        Me.AT_DelayA3.BackColor = System.Drawing.Color.White
        Me.AT_DelayA3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AT_DelayA3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_DelayA3.ImageKey = "(none)"
        Me.AT_DelayA3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_DelayA3.Location = New System.Drawing.Point(329, 77)
        Me.AT_DelayA3.Name = "AT_DelayA3"
        Me.AT_DelayA3.Size = New System.Drawing.Size(454, 19)
        Me.AT_DelayA3.TabIndex = 16
        Me.AT_DelayA3.Text = "-1999.9"
        Me.AT_DelayA3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AT_cmbReiziA3Name
        '
        Me.AT_cmbReiziA3Name.AutoSize = True
        Me.AT_cmbReiziA3Name.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbReiziA3Name.ImageKey = "(none)"
        Me.AT_cmbReiziA3Name.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_cmbReiziA3Name.Location = New System.Drawing.Point(18, 105)
        Me.AT_cmbReiziA3Name.Name = "AT_cmbReiziA3Name"
        Me.AT_cmbReiziA3Name.Size = New System.Drawing.Size(162, 16)
        Me.AT_cmbReiziA3Name.TabIndex = 0
        Me.AT_cmbReiziA3Name.Text = "A3 energized/de-energized"
        '
        'AT_cmbReiziA3
        '
        Me.AT_cmbReiziA3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AT_cmbReiziA3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbReiziA3.FormattingEnabled = True
        Me.AT_cmbReiziA3.Items.AddRange(New Object() {"Energized", "De-energized"})
        Me.AT_cmbReiziA3.Location = New System.Drawing.Point(329, 99)
        Me.AT_cmbReiziA3.Name = "AT_cmbReiziA3"
        Me.AT_cmbReiziA3.Size = New System.Drawing.Size(454, 24)
        Me.AT_cmbReiziA3.TabIndex = 3
        '
        'grbAlarm2
        '
        Me.grbAlarm2.BackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.grbAlarm2.Controls.Add(Me.AT_cmbHoujiA2Name)
        Me.grbAlarm2.Controls.Add(Me.AT_cmbHoujiA2)
        Me.grbAlarm2.Controls.Add(Me.AT_SETA2)
        Me.grbAlarm2.Controls.Add(Me.AT_SETA2Name)
        Me.grbAlarm2.Controls.Add(Me.AT_HYSA2)
        Me.grbAlarm2.Controls.Add(Me.AT_cmbA2Name)
        Me.grbAlarm2.Controls.Add(Me.AT_HYSA2Name)
        Me.grbAlarm2.Controls.Add(Me.AT_DelayA2Name)
        Me.grbAlarm2.Controls.Add(Me.AT_cmbA2)
        Me.grbAlarm2.Controls.Add(Me.AT_DelayA2)
        Me.grbAlarm2.Controls.Add(Me.AT_cmbReiziA2Name)
        Me.grbAlarm2.Controls.Add(Me.AT_cmbReiziA2)
        Me.grbAlarm2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.grbAlarm2.Location = New System.Drawing.Point(6, 167)
        Me.grbAlarm2.Name = "grbAlarm2"
        Me.grbAlarm2.Size = New System.Drawing.Size(793, 152)
        Me.grbAlarm2.TabIndex = 19
        Me.grbAlarm2.TabStop = False
        Me.grbAlarm2.Text = "Alarm 2 information"
        '
        'AT_cmbHoujiA2Name
        '
        Me.AT_cmbHoujiA2Name.AutoSize = True
        Me.AT_cmbHoujiA2Name.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbHoujiA2Name.ImageKey = "(none)"
        Me.AT_cmbHoujiA2Name.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_cmbHoujiA2Name.Location = New System.Drawing.Point(18, 130)
        Me.AT_cmbHoujiA2Name.Name = "AT_cmbHoujiA2Name"
        Me.AT_cmbHoujiA2Name.Size = New System.Drawing.Size(118, 16)
        Me.AT_cmbHoujiA2Name.TabIndex = 19
        Me.AT_cmbHoujiA2Name.Text = "A2 保持機能選択"
        '
        'AT_cmbHoujiA2
        '
        Me.AT_cmbHoujiA2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AT_cmbHoujiA2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbHoujiA2.FormattingEnabled = True
        Me.AT_cmbHoujiA2.Items.AddRange(New Object() {"Energized", "De-energized"})
        Me.AT_cmbHoujiA2.Location = New System.Drawing.Point(329, 124)
        Me.AT_cmbHoujiA2.Name = "AT_cmbHoujiA2"
        Me.AT_cmbHoujiA2.Size = New System.Drawing.Size(454, 24)
        Me.AT_cmbHoujiA2.TabIndex = 20
        '
        'AT_SETA2
        '
        Me.AT_SETA2.BackColor = System.Drawing.Color.White
        Me.AT_SETA2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AT_SETA2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_SETA2.ImageKey = "(none)"
        Me.AT_SETA2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_SETA2.Location = New System.Drawing.Point(329, 35)
        Me.AT_SETA2.Name = "AT_SETA2"
        Me.AT_SETA2.Size = New System.Drawing.Size(454, 19)
        Me.AT_SETA2.TabIndex = 18
        Me.AT_SETA2.Text = "-1999.9"
        Me.AT_SETA2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AT_SETA2Name
        '
        Me.AT_SETA2Name.AutoSize = True
        Me.AT_SETA2Name.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_SETA2Name.ImageKey = "(none)"
        Me.AT_SETA2Name.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_SETA2Name.Location = New System.Drawing.Point(18, 39)
        Me.AT_SETA2Name.Name = "AT_SETA2Name"
        Me.AT_SETA2Name.Size = New System.Drawing.Size(67, 16)
        Me.AT_SETA2Name.TabIndex = 17
        Me.AT_SETA2Name.Text = "A2 setting"
        '
        'AT_HYSA2
        '
        Me.AT_HYSA2.BackColor = System.Drawing.Color.White
        Me.AT_HYSA2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AT_HYSA2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_HYSA2.ImageKey = "(none)"
        Me.AT_HYSA2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_HYSA2.Location = New System.Drawing.Point(329, 56)
        Me.AT_HYSA2.Name = "AT_HYSA2"
        Me.AT_HYSA2.Size = New System.Drawing.Size(454, 19)
        Me.AT_HYSA2.TabIndex = 16
        Me.AT_HYSA2.Text = "-1999.9"
        Me.AT_HYSA2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AT_cmbA2Name
        '
        Me.AT_cmbA2Name.AutoSize = True
        Me.AT_cmbA2Name.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbA2Name.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_cmbA2Name.Location = New System.Drawing.Point(18, 18)
        Me.AT_cmbA2Name.Name = "AT_cmbA2Name"
        Me.AT_cmbA2Name.Size = New System.Drawing.Size(119, 16)
        Me.AT_cmbA2Name.TabIndex = 0
        Me.AT_cmbA2Name.Text = "A2 action selection"
        '
        'AT_HYSA2Name
        '
        Me.AT_HYSA2Name.AutoSize = True
        Me.AT_HYSA2Name.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_HYSA2Name.ImageKey = "(none)"
        Me.AT_HYSA2Name.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_HYSA2Name.Location = New System.Drawing.Point(18, 59)
        Me.AT_HYSA2Name.Name = "AT_HYSA2Name"
        Me.AT_HYSA2Name.Size = New System.Drawing.Size(131, 16)
        Me.AT_HYSA2Name.TabIndex = 0
        Me.AT_HYSA2Name.Text = "A2 hysteresis setting"
        '
        'AT_DelayA2Name
        '
        Me.AT_DelayA2Name.AutoSize = True
        Me.AT_DelayA2Name.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_DelayA2Name.ImageKey = "(none)"
        Me.AT_DelayA2Name.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_DelayA2Name.Location = New System.Drawing.Point(18, 80)
        Me.AT_DelayA2Name.Name = "AT_DelayA2Name"
        Me.AT_DelayA2Name.Size = New System.Drawing.Size(145, 16)
        Me.AT_DelayA2Name.TabIndex = 0
        Me.AT_DelayA2Name.Text = "A2 delayed time setting"
        '
        'AT_cmbA2
        '
        Me.AT_cmbA2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AT_cmbA2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbA2.FormattingEnabled = True
        Me.AT_cmbA2.Items.AddRange(New Object() {"No alarm action", "High limit alarm", "High limit alarm with standby", "Low limit alarm", "Low limit alarm with standby", "High/Low limits", "High/Low limits with standby", "High/Low limit range", "High/Low limits with standby independent", "Process high alarm", "Process high alarm with standby", "Process low alarm", "Process low alarm with standby", "Pattern end output", "Loop break alarm output", "Output during AT"})
        Me.AT_cmbA2.Location = New System.Drawing.Point(329, 10)
        Me.AT_cmbA2.Name = "AT_cmbA2"
        Me.AT_cmbA2.Size = New System.Drawing.Size(454, 24)
        Me.AT_cmbA2.TabIndex = 1
        '
        'AT_DelayA2
        '
        Me.AT_DelayA2.BackColor = System.Drawing.Color.White
        Me.AT_DelayA2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AT_DelayA2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_DelayA2.ImageKey = "(none)"
        Me.AT_DelayA2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_DelayA2.Location = New System.Drawing.Point(329, 77)
        Me.AT_DelayA2.Name = "AT_DelayA2"
        Me.AT_DelayA2.Size = New System.Drawing.Size(454, 19)
        Me.AT_DelayA2.TabIndex = 16
        Me.AT_DelayA2.Text = "-1999.9"
        Me.AT_DelayA2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AT_cmbReiziA2Name
        '
        Me.AT_cmbReiziA2Name.AutoSize = True
        Me.AT_cmbReiziA2Name.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbReiziA2Name.ImageKey = "(none)"
        Me.AT_cmbReiziA2Name.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_cmbReiziA2Name.Location = New System.Drawing.Point(18, 105)
        Me.AT_cmbReiziA2Name.Name = "AT_cmbReiziA2Name"
        Me.AT_cmbReiziA2Name.Size = New System.Drawing.Size(162, 16)
        Me.AT_cmbReiziA2Name.TabIndex = 0
        Me.AT_cmbReiziA2Name.Text = "A2 energized/de-energized"
        '
        'AT_cmbReiziA2
        '
        Me.AT_cmbReiziA2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AT_cmbReiziA2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbReiziA2.FormattingEnabled = True
        Me.AT_cmbReiziA2.Items.AddRange(New Object() {"Energized", "De-energized"})
        Me.AT_cmbReiziA2.Location = New System.Drawing.Point(329, 99)
        Me.AT_cmbReiziA2.Name = "AT_cmbReiziA2"
        Me.AT_cmbReiziA2.Size = New System.Drawing.Size(454, 24)
        Me.AT_cmbReiziA2.TabIndex = 3
        '
        'grbAlarm1
        '
        Me.grbAlarm1.BackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.grbAlarm1.Controls.Add(Me.AT_cmbHoujiA1Name)
        Me.grbAlarm1.Controls.Add(Me.AT_cmbHoujiA1)
        Me.grbAlarm1.Controls.Add(Me.AT_SETA1)
        Me.grbAlarm1.Controls.Add(Me.AT_SETA1Name)
        Me.grbAlarm1.Controls.Add(Me.AT_HYSA1)
        Me.grbAlarm1.Controls.Add(Me.AT_cmbA1Name)
        Me.grbAlarm1.Controls.Add(Me.AT_HYSA1Name)
        Me.grbAlarm1.Controls.Add(Me.AT_DelayA1Name)
        Me.grbAlarm1.Controls.Add(Me.AT_cmbA1)
        Me.grbAlarm1.Controls.Add(Me.AT_DelayA1)
        Me.grbAlarm1.Controls.Add(Me.AT_cmbReiziA1Name)
        Me.grbAlarm1.Controls.Add(Me.AT_cmbReiziA1)
        Me.grbAlarm1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.grbAlarm1.Location = New System.Drawing.Point(6, 12)
        Me.grbAlarm1.Name = "grbAlarm1"
        Me.grbAlarm1.Size = New System.Drawing.Size(793, 152)
        Me.grbAlarm1.TabIndex = 18
        Me.grbAlarm1.TabStop = False
        Me.grbAlarm1.Text = "Alarm 1 information"
        '
        'AT_cmbHoujiA1Name
        '
        Me.AT_cmbHoujiA1Name.AutoSize = True
        Me.AT_cmbHoujiA1Name.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbHoujiA1Name.ImageKey = "(none)"
        Me.AT_cmbHoujiA1Name.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_cmbHoujiA1Name.Location = New System.Drawing.Point(18, 130)
        Me.AT_cmbHoujiA1Name.Name = "AT_cmbHoujiA1Name"
        Me.AT_cmbHoujiA1Name.Size = New System.Drawing.Size(118, 16)
        Me.AT_cmbHoujiA1Name.TabIndex = 19
        Me.AT_cmbHoujiA1Name.Text = "A1 保持機能選択"
        '
        'AT_cmbHoujiA1
        '
        Me.AT_cmbHoujiA1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AT_cmbHoujiA1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbHoujiA1.FormattingEnabled = True
        Me.AT_cmbHoujiA1.Items.AddRange(New Object() {"Energized", "De-energized"})
        Me.AT_cmbHoujiA1.Location = New System.Drawing.Point(329, 124)
        Me.AT_cmbHoujiA1.Name = "AT_cmbHoujiA1"
        Me.AT_cmbHoujiA1.Size = New System.Drawing.Size(454, 24)
        Me.AT_cmbHoujiA1.TabIndex = 20
        '
        'AT_SETA1
        '
        Me.AT_SETA1.BackColor = System.Drawing.Color.White
        Me.AT_SETA1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AT_SETA1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_SETA1.ImageKey = "(none)"
        Me.AT_SETA1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_SETA1.Location = New System.Drawing.Point(329, 35)
        Me.AT_SETA1.Name = "AT_SETA1"
        Me.AT_SETA1.Size = New System.Drawing.Size(454, 19)
        Me.AT_SETA1.TabIndex = 18
        Me.AT_SETA1.Text = "-1999.9"
        Me.AT_SETA1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AT_SETA1Name
        '
        Me.AT_SETA1Name.AutoSize = True
        Me.AT_SETA1Name.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_SETA1Name.ImageKey = "(none)"
        Me.AT_SETA1Name.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_SETA1Name.Location = New System.Drawing.Point(18, 39)
        Me.AT_SETA1Name.Name = "AT_SETA1Name"
        Me.AT_SETA1Name.Size = New System.Drawing.Size(67, 16)
        Me.AT_SETA1Name.TabIndex = 17
        Me.AT_SETA1Name.Text = "A1 setting"
        '
        'AT_HYSA1
        '
        Me.AT_HYSA1.BackColor = System.Drawing.Color.White
        Me.AT_HYSA1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AT_HYSA1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_HYSA1.ImageKey = "(none)"
        Me.AT_HYSA1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_HYSA1.Location = New System.Drawing.Point(329, 56)
        Me.AT_HYSA1.Name = "AT_HYSA1"
        Me.AT_HYSA1.Size = New System.Drawing.Size(454, 19)
        Me.AT_HYSA1.TabIndex = 16
        Me.AT_HYSA1.Text = "-1999.9"
        Me.AT_HYSA1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AT_cmbA1Name
        '
        Me.AT_cmbA1Name.AutoSize = True
        Me.AT_cmbA1Name.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbA1Name.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_cmbA1Name.Location = New System.Drawing.Point(18, 18)
        Me.AT_cmbA1Name.Name = "AT_cmbA1Name"
        Me.AT_cmbA1Name.Size = New System.Drawing.Size(119, 16)
        Me.AT_cmbA1Name.TabIndex = 0
        Me.AT_cmbA1Name.Text = "A1 action selection"
        '
        'AT_HYSA1Name
        '
        Me.AT_HYSA1Name.AutoSize = True
        Me.AT_HYSA1Name.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_HYSA1Name.ImageKey = "(none)"
        Me.AT_HYSA1Name.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_HYSA1Name.Location = New System.Drawing.Point(18, 59)
        Me.AT_HYSA1Name.Name = "AT_HYSA1Name"
        Me.AT_HYSA1Name.Size = New System.Drawing.Size(131, 16)
        Me.AT_HYSA1Name.TabIndex = 0
        Me.AT_HYSA1Name.Text = "A1 hysteresis setting"
        '
        'AT_DelayA1Name
        '
        Me.AT_DelayA1Name.AutoSize = True
        Me.AT_DelayA1Name.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_DelayA1Name.ImageKey = "(none)"
        Me.AT_DelayA1Name.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_DelayA1Name.Location = New System.Drawing.Point(18, 80)
        Me.AT_DelayA1Name.Name = "AT_DelayA1Name"
        Me.AT_DelayA1Name.Size = New System.Drawing.Size(145, 16)
        Me.AT_DelayA1Name.TabIndex = 0
        Me.AT_DelayA1Name.Text = "A1 delayed time setting"
        '
        'AT_cmbA1
        '
        Me.AT_cmbA1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AT_cmbA1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbA1.FormattingEnabled = True
        Me.AT_cmbA1.Items.AddRange(New Object() {"No alarm action", "High limit alarm", "High limit alarm with standby", "Low limit alarm", "Low limit alarm with standby", "High/Low limits", "High/Low limits with standby", "High/Low limit range", "High/Low limits with standby independent", "Process high alarm", "Process high alarm with standby", "Process low alarm", "Process low alarm with standby", "Pattern end output", "Loop break alarm output", "Output during AT"})
        Me.AT_cmbA1.Location = New System.Drawing.Point(329, 10)
        Me.AT_cmbA1.Name = "AT_cmbA1"
        Me.AT_cmbA1.Size = New System.Drawing.Size(454, 24)
        Me.AT_cmbA1.TabIndex = 1
        '
        'AT_DelayA1
        '
        Me.AT_DelayA1.BackColor = System.Drawing.Color.White
        Me.AT_DelayA1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AT_DelayA1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_DelayA1.ImageKey = "(none)"
        Me.AT_DelayA1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_DelayA1.Location = New System.Drawing.Point(329, 77)
        Me.AT_DelayA1.Name = "AT_DelayA1"
        Me.AT_DelayA1.Size = New System.Drawing.Size(454, 19)
        Me.AT_DelayA1.TabIndex = 16
        Me.AT_DelayA1.Text = "-1999.9"
        Me.AT_DelayA1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AT_cmbReiziA1Name
        '
        Me.AT_cmbReiziA1Name.AutoSize = True
        Me.AT_cmbReiziA1Name.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbReiziA1Name.ImageKey = "(none)"
        Me.AT_cmbReiziA1Name.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_cmbReiziA1Name.Location = New System.Drawing.Point(18, 105)
        Me.AT_cmbReiziA1Name.Name = "AT_cmbReiziA1Name"
        Me.AT_cmbReiziA1Name.Size = New System.Drawing.Size(162, 16)
        Me.AT_cmbReiziA1Name.TabIndex = 0
        Me.AT_cmbReiziA1Name.Text = "A1 energized/de-energized"
        '
        'AT_cmbReiziA1
        '
        Me.AT_cmbReiziA1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AT_cmbReiziA1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbReiziA1.FormattingEnabled = True
        Me.AT_cmbReiziA1.Items.AddRange(New Object() {"Energized", "De-energized"})
        Me.AT_cmbReiziA1.Location = New System.Drawing.Point(329, 99)
        Me.AT_cmbReiziA1.Name = "AT_cmbReiziA1"
        Me.AT_cmbReiziA1.Size = New System.Drawing.Size(454, 24)
        Me.AT_cmbReiziA1.TabIndex = 3
        '
        'grbOtherSet
        '
        Me.grbOtherSet.BackColor = System.Drawing.Color.White
        Me.grbOtherSet.Controls.Add(Me.grbOther)
        Me.grbOtherSet.Location = New System.Drawing.Point(9, 0)
        Me.grbOtherSet.Name = "grbOtherSet"
        Me.grbOtherSet.Size = New System.Drawing.Size(808, 653)
        Me.grbOtherSet.TabIndex = 25
        Me.grbOtherSet.TabStop = False
        '
        'grbOther
        '
        Me.grbOther.BackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.grbOther.Controls.Add(Me.AT_Cutoff)
        Me.grbOther.Controls.Add(Me.AT_CutoffName)
        Me.grbOther.Controls.Add(Me.AT_cmbEnzan)
        Me.grbOther.Controls.Add(Me.AT_cmbEnzanName)
        Me.grbOther.Controls.Add(Me.AT_So)
        Me.grbOther.Controls.Add(Me.AT_SoName)
        Me.grbOther.Controls.Add(Me.AT_cmbLOCK)
        Me.grbOther.Controls.Add(Me.AT_Sokeisu)
        Me.grbOther.Controls.Add(Me.AT_SokeisuName)
        Me.grbOther.Controls.Add(Me.AT_cmbLOCKName)
        Me.grbOther.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbOther.Location = New System.Drawing.Point(7, 18)
        Me.grbOther.Name = "grbOther"
        Me.grbOther.Size = New System.Drawing.Size(793, 178)
        Me.grbOther.TabIndex = 28
        Me.grbOther.TabStop = False
        Me.grbOther.Text = "Other information"
        '
        'AT_Cutoff
        '
        Me.AT_Cutoff.BackColor = System.Drawing.Color.White
        Me.AT_Cutoff.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AT_Cutoff.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_Cutoff.ImageKey = "(none)"
        Me.AT_Cutoff.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_Cutoff.Location = New System.Drawing.Point(327, 144)
        Me.AT_Cutoff.Name = "AT_Cutoff"
        Me.AT_Cutoff.Size = New System.Drawing.Size(454, 19)
        Me.AT_Cutoff.TabIndex = 48
        Me.AT_Cutoff.Text = "1.0"
        Me.AT_Cutoff.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AT_CutoffName
        '
        Me.AT_CutoffName.AutoSize = True
        Me.AT_CutoffName.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_CutoffName.ImageKey = "(none)"
        Me.AT_CutoffName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_CutoffName.Location = New System.Drawing.Point(18, 146)
        Me.AT_CutoffName.Name = "AT_CutoffName"
        Me.AT_CutoffName.Size = New System.Drawing.Size(148, 16)
        Me.AT_CutoffName.TabIndex = 47
        Me.AT_CutoffName.Text = "ローレベルカットオフ設定"
        '
        'AT_cmbEnzan
        '
        Me.AT_cmbEnzan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AT_cmbEnzan.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbEnzan.FormattingEnabled = True
        Me.AT_cmbEnzan.Items.AddRange(New Object() {"Energized", "De-energized"})
        Me.AT_cmbEnzan.Location = New System.Drawing.Point(327, 109)
        Me.AT_cmbEnzan.Name = "AT_cmbEnzan"
        Me.AT_cmbEnzan.Size = New System.Drawing.Size(454, 24)
        Me.AT_cmbEnzan.TabIndex = 46
        '
        'AT_cmbEnzanName
        '
        Me.AT_cmbEnzanName.AutoSize = True
        Me.AT_cmbEnzanName.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbEnzanName.ImageKey = "(none)"
        Me.AT_cmbEnzanName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_cmbEnzanName.Location = New System.Drawing.Point(18, 115)
        Me.AT_cmbEnzanName.Name = "AT_cmbEnzanName"
        Me.AT_cmbEnzanName.Size = New System.Drawing.Size(128, 16)
        Me.AT_cmbEnzanName.TabIndex = 45
        Me.AT_cmbEnzanName.Text = "開平演算機能選択"
        '
        'AT_So
        '
        Me.AT_So.BackColor = System.Drawing.Color.White
        Me.AT_So.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AT_So.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_So.ImageKey = "(none)"
        Me.AT_So.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_So.Location = New System.Drawing.Point(327, 78)
        Me.AT_So.Name = "AT_So"
        Me.AT_So.Size = New System.Drawing.Size(454, 19)
        Me.AT_So.TabIndex = 42
        Me.AT_So.Text = "-1999.9"
        Me.AT_So.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AT_SoName
        '
        Me.AT_SoName.AutoSize = True
        Me.AT_SoName.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_SoName.ImageKey = "(none)"
        Me.AT_SoName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_SoName.Location = New System.Drawing.Point(18, 80)
        Me.AT_SoName.Name = "AT_SoName"
        Me.AT_SoName.Size = New System.Drawing.Size(186, 16)
        Me.AT_SoName.TabIndex = 41
        Me.AT_SoName.Text = "Sensor correction value setting"
        '
        'AT_cmbLOCK
        '
        Me.AT_cmbLOCK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AT_cmbLOCK.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbLOCK.FormattingEnabled = True
        Me.AT_cmbLOCK.Items.AddRange(New Object() {"Energized", "De-energized"})
        Me.AT_cmbLOCK.Location = New System.Drawing.Point(327, 15)
        Me.AT_cmbLOCK.Name = "AT_cmbLOCK"
        Me.AT_cmbLOCK.Size = New System.Drawing.Size(454, 24)
        Me.AT_cmbLOCK.TabIndex = 40
        '
        'AT_Sokeisu
        '
        Me.AT_Sokeisu.BackColor = System.Drawing.Color.White
        Me.AT_Sokeisu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AT_Sokeisu.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_Sokeisu.ImageKey = "(none)"
        Me.AT_Sokeisu.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_Sokeisu.Location = New System.Drawing.Point(327, 48)
        Me.AT_Sokeisu.Name = "AT_Sokeisu"
        Me.AT_Sokeisu.Size = New System.Drawing.Size(454, 19)
        Me.AT_Sokeisu.TabIndex = 39
        Me.AT_Sokeisu.Text = "-1999.9"
        Me.AT_Sokeisu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AT_SokeisuName
        '
        Me.AT_SokeisuName.AutoSize = True
        Me.AT_SokeisuName.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_SokeisuName.ImageKey = "(none)"
        Me.AT_SokeisuName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_SokeisuName.Location = New System.Drawing.Point(18, 52)
        Me.AT_SokeisuName.Name = "AT_SokeisuName"
        Me.AT_SokeisuName.Size = New System.Drawing.Size(133, 16)
        Me.AT_SokeisuName.TabIndex = 34
        Me.AT_SokeisuName.Text = "センサ補正係数設定"
        '
        'AT_cmbLOCKName
        '
        Me.AT_cmbLOCKName.AutoSize = True
        Me.AT_cmbLOCKName.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbLOCKName.ImageKey = "(none)"
        Me.AT_cmbLOCKName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_cmbLOCKName.Location = New System.Drawing.Point(18, 24)
        Me.AT_cmbLOCKName.Name = "AT_cmbLOCKName"
        Me.AT_cmbLOCKName.Size = New System.Drawing.Size(180, 16)
        Me.AT_cmbLOCKName.TabIndex = 33
        Me.AT_cmbLOCKName.Text = "Setting value lock designation"
        '
        'grbTransSet
        '
        Me.grbTransSet.BackColor = System.Drawing.Color.White
        Me.grbTransSet.Controls.Add(Me.grbTrans2)
        Me.grbTransSet.Controls.Add(Me.grbTrans1)
        Me.grbTransSet.Location = New System.Drawing.Point(9, 0)
        Me.grbTransSet.Name = "grbTransSet"
        Me.grbTransSet.Size = New System.Drawing.Size(808, 653)
        Me.grbTransSet.TabIndex = 24
        Me.grbTransSet.TabStop = False
        '
        'grbTrans2
        '
        Me.grbTrans2.BackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.grbTrans2.Controls.Add(Me.AT_Trans2L)
        Me.grbTrans2.Controls.Add(Me.AT_Trans2H)
        Me.grbTrans2.Controls.Add(Me.AT_Trans2LName)
        Me.grbTrans2.Controls.Add(Me.AT_Trans2HName)
        Me.grbTrans2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbTrans2.Location = New System.Drawing.Point(7, 112)
        Me.grbTrans2.Name = "grbTrans2"
        Me.grbTrans2.Size = New System.Drawing.Size(793, 84)
        Me.grbTrans2.TabIndex = 29
        Me.grbTrans2.TabStop = False
        Me.grbTrans2.Text = "Transmission output 2 information"
        '
        'AT_Trans2L
        '
        Me.AT_Trans2L.BackColor = System.Drawing.Color.White
        Me.AT_Trans2L.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AT_Trans2L.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_Trans2L.ImageKey = "(none)"
        Me.AT_Trans2L.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_Trans2L.Location = New System.Drawing.Point(327, 50)
        Me.AT_Trans2L.Name = "AT_Trans2L"
        Me.AT_Trans2L.Size = New System.Drawing.Size(454, 19)
        Me.AT_Trans2L.TabIndex = 39
        Me.AT_Trans2L.Text = "-1999.9"
        Me.AT_Trans2L.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AT_Trans2H
        '
        Me.AT_Trans2H.BackColor = System.Drawing.Color.White
        Me.AT_Trans2H.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AT_Trans2H.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_Trans2H.ImageKey = "(none)"
        Me.AT_Trans2H.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_Trans2H.Location = New System.Drawing.Point(327, 20)
        Me.AT_Trans2H.Name = "AT_Trans2H"
        Me.AT_Trans2H.Size = New System.Drawing.Size(454, 19)
        Me.AT_Trans2H.TabIndex = 38
        Me.AT_Trans2H.Text = "9999.9"
        Me.AT_Trans2H.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AT_Trans2LName
        '
        Me.AT_Trans2LName.AutoSize = True
        Me.AT_Trans2LName.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_Trans2LName.ImageKey = "(none)"
        Me.AT_Trans2LName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_Trans2LName.Location = New System.Drawing.Point(18, 52)
        Me.AT_Trans2LName.Name = "AT_Trans2LName"
        Me.AT_Trans2LName.Size = New System.Drawing.Size(230, 16)
        Me.AT_Trans2LName.TabIndex = 34
        Me.AT_Trans2LName.Text = "Transmission output 2 low limit setting"
        '
        'AT_Trans2HName
        '
        Me.AT_Trans2HName.AutoSize = True
        Me.AT_Trans2HName.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_Trans2HName.ImageKey = "(none)"
        Me.AT_Trans2HName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_Trans2HName.Location = New System.Drawing.Point(18, 24)
        Me.AT_Trans2HName.Name = "AT_Trans2HName"
        Me.AT_Trans2HName.Size = New System.Drawing.Size(235, 16)
        Me.AT_Trans2HName.TabIndex = 33
        Me.AT_Trans2HName.Text = "Transmission output 2 high limit setting"
        '
        'grbTrans1
        '
        Me.grbTrans1.BackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.grbTrans1.Controls.Add(Me.AT_Trans1L)
        Me.grbTrans1.Controls.Add(Me.AT_Trans1H)
        Me.grbTrans1.Controls.Add(Me.AT_Trans1LName)
        Me.grbTrans1.Controls.Add(Me.AT_Trans1HName)
        Me.grbTrans1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbTrans1.Location = New System.Drawing.Point(7, 18)
        Me.grbTrans1.Name = "grbTrans1"
        Me.grbTrans1.Size = New System.Drawing.Size(793, 84)
        Me.grbTrans1.TabIndex = 28
        Me.grbTrans1.TabStop = False
        Me.grbTrans1.Text = "Transmission output 1 information"
        '
        'AT_Trans1L
        '
        Me.AT_Trans1L.BackColor = System.Drawing.Color.White
        Me.AT_Trans1L.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AT_Trans1L.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_Trans1L.ImageKey = "(none)"
        Me.AT_Trans1L.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_Trans1L.Location = New System.Drawing.Point(327, 50)
        Me.AT_Trans1L.Name = "AT_Trans1L"
        Me.AT_Trans1L.Size = New System.Drawing.Size(454, 19)
        Me.AT_Trans1L.TabIndex = 39
        Me.AT_Trans1L.Text = "-1999.9"
        Me.AT_Trans1L.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AT_Trans1H
        '
        Me.AT_Trans1H.BackColor = System.Drawing.Color.White
        Me.AT_Trans1H.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AT_Trans1H.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_Trans1H.ImageKey = "(none)"
        Me.AT_Trans1H.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_Trans1H.Location = New System.Drawing.Point(327, 20)
        Me.AT_Trans1H.Name = "AT_Trans1H"
        Me.AT_Trans1H.Size = New System.Drawing.Size(454, 19)
        Me.AT_Trans1H.TabIndex = 38
        Me.AT_Trans1H.Text = "9999.9"
        Me.AT_Trans1H.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AT_Trans1LName
        '
        Me.AT_Trans1LName.AutoSize = True
        Me.AT_Trans1LName.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_Trans1LName.ImageKey = "(none)"
        Me.AT_Trans1LName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_Trans1LName.Location = New System.Drawing.Point(18, 52)
        Me.AT_Trans1LName.Name = "AT_Trans1LName"
        Me.AT_Trans1LName.Size = New System.Drawing.Size(230, 16)
        Me.AT_Trans1LName.TabIndex = 34
        Me.AT_Trans1LName.Text = "Transmission output 1 low limit setting"
        '
        'AT_Trans1HName
        '
        Me.AT_Trans1HName.AutoSize = True
        Me.AT_Trans1HName.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_Trans1HName.ImageKey = "(none)"
        Me.AT_Trans1HName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_Trans1HName.Location = New System.Drawing.Point(18, 24)
        Me.AT_Trans1HName.Name = "AT_Trans1HName"
        Me.AT_Trans1HName.Size = New System.Drawing.Size(235, 16)
        Me.AT_Trans1HName.TabIndex = 33
        Me.AT_Trans1HName.Text = "Transmission output 1 high limit setting"
        '
        'grbInputSet
        '
        Me.grbInputSet.BackColor = System.Drawing.Color.White
        Me.grbInputSet.Controls.Add(Me.grbInput)
        Me.grbInputSet.Location = New System.Drawing.Point(9, 0)
        Me.grbInputSet.Name = "grbInputSet"
        Me.grbInputSet.Size = New System.Drawing.Size(808, 653)
        Me.grbInputSet.TabIndex = 26
        Me.grbInputSet.TabStop = False
        Me.grbInputSet.Tag = "Version information(V)"
        '
        'grbInput
        '
        Me.grbInput.BackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.grbInput.Controls.Add(Me.AT_Unit)
        Me.grbInput.Controls.Add(Me.AT_UnitName)
        Me.grbInput.Controls.Add(Me.AT_Filter)
        Me.grbInput.Controls.Add(Me.AT_SCLL)
        Me.grbInput.Controls.Add(Me.AT_SCLH)
        Me.grbInput.Controls.Add(Me.AT_cmbDP)
        Me.grbInput.Controls.Add(Me.AT_FilterName)
        Me.grbInput.Controls.Add(Me.AT_cmbDPName)
        Me.grbInput.Controls.Add(Me.AT_SCLLName)
        Me.grbInput.Controls.Add(Me.AT_SCLHName)
        Me.grbInput.Controls.Add(Me.AT_cmbInputName)
        Me.grbInput.Controls.Add(Me.AT_cmbInput)
        Me.grbInput.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbInput.Location = New System.Drawing.Point(7, 18)
        Me.grbInput.Name = "grbInput"
        Me.grbInput.Size = New System.Drawing.Size(793, 218)
        Me.grbInput.TabIndex = 28
        Me.grbInput.TabStop = False
        Me.grbInput.Text = "Input information"
        '
        'AT_Unit
        '
        Me.AT_Unit.BackColor = System.Drawing.Color.White
        Me.AT_Unit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AT_Unit.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_Unit.ImageKey = "(none)"
        Me.AT_Unit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_Unit.Location = New System.Drawing.Point(327, 181)
        Me.AT_Unit.Name = "AT_Unit"
        Me.AT_Unit.Size = New System.Drawing.Size(454, 19)
        Me.AT_Unit.TabIndex = 41
        Me.AT_Unit.Text = "%"
        Me.AT_Unit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AT_UnitName
        '
        Me.AT_UnitName.AutoSize = True
        Me.AT_UnitName.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_UnitName.ImageKey = "(none)"
        Me.AT_UnitName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_UnitName.Location = New System.Drawing.Point(18, 185)
        Me.AT_UnitName.Name = "AT_UnitName"
        Me.AT_UnitName.Size = New System.Drawing.Size(87, 16)
        Me.AT_UnitName.TabIndex = 40
        Me.AT_UnitName.Text = "Unit selection"
        '
        'AT_Filter
        '
        Me.AT_Filter.BackColor = System.Drawing.Color.White
        Me.AT_Filter.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AT_Filter.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_Filter.ImageKey = "(none)"
        Me.AT_Filter.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_Filter.Location = New System.Drawing.Point(327, 151)
        Me.AT_Filter.Name = "AT_Filter"
        Me.AT_Filter.Size = New System.Drawing.Size(454, 19)
        Me.AT_Filter.TabIndex = 37
        Me.AT_Filter.Text = "0.0"
        Me.AT_Filter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AT_SCLL
        '
        Me.AT_SCLL.BackColor = System.Drawing.Color.White
        Me.AT_SCLL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AT_SCLL.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_SCLL.ImageKey = "(none)"
        Me.AT_SCLL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_SCLL.Location = New System.Drawing.Point(327, 86)
        Me.AT_SCLL.Name = "AT_SCLL"
        Me.AT_SCLL.Size = New System.Drawing.Size(454, 19)
        Me.AT_SCLL.TabIndex = 39
        Me.AT_SCLL.Text = "-2000"
        Me.AT_SCLL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AT_SCLH
        '
        Me.AT_SCLH.BackColor = System.Drawing.Color.White
        Me.AT_SCLH.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AT_SCLH.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_SCLH.ImageKey = "(none)"
        Me.AT_SCLH.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_SCLH.Location = New System.Drawing.Point(327, 56)
        Me.AT_SCLH.Name = "AT_SCLH"
        Me.AT_SCLH.Size = New System.Drawing.Size(454, 19)
        Me.AT_SCLH.TabIndex = 38
        Me.AT_SCLH.Text = "10000"
        Me.AT_SCLH.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AT_cmbDP
        '
        Me.AT_cmbDP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AT_cmbDP.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbDP.FormattingEnabled = True
        Me.AT_cmbDP.Items.AddRange(New Object() {"xxxx", "xxx.x", "xx.xx", "x.xxx"})
        Me.AT_cmbDP.Location = New System.Drawing.Point(327, 116)
        Me.AT_cmbDP.Name = "AT_cmbDP"
        Me.AT_cmbDP.Size = New System.Drawing.Size(454, 24)
        Me.AT_cmbDP.TabIndex = 35
        '
        'AT_FilterName
        '
        Me.AT_FilterName.AutoSize = True
        Me.AT_FilterName.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_FilterName.ImageKey = "(none)"
        Me.AT_FilterName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_FilterName.Location = New System.Drawing.Point(18, 153)
        Me.AT_FilterName.Name = "AT_FilterName"
        Me.AT_FilterName.Size = New System.Drawing.Size(180, 16)
        Me.AT_FilterName.TabIndex = 30
        Me.AT_FilterName.Text = "PV filter time constant setting"
        '
        'AT_cmbDPName
        '
        Me.AT_cmbDPName.AutoSize = True
        Me.AT_cmbDPName.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbDPName.ImageKey = "(none)"
        Me.AT_cmbDPName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_cmbDPName.Location = New System.Drawing.Point(18, 121)
        Me.AT_cmbDPName.Name = "AT_cmbDPName"
        Me.AT_cmbDPName.Size = New System.Drawing.Size(178, 16)
        Me.AT_cmbDPName.TabIndex = 32
        Me.AT_cmbDPName.Text = "Decimal point place selection"
        '
        'AT_SCLLName
        '
        Me.AT_SCLLName.AutoSize = True
        Me.AT_SCLLName.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_SCLLName.ImageKey = "(none)"
        Me.AT_SCLLName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_SCLLName.Location = New System.Drawing.Point(18, 89)
        Me.AT_SCLLName.Name = "AT_SCLLName"
        Me.AT_SCLLName.Size = New System.Drawing.Size(145, 16)
        Me.AT_SCLLName.TabIndex = 34
        Me.AT_SCLLName.Text = "Scaling low limit setting"
        '
        'AT_SCLHName
        '
        Me.AT_SCLHName.AutoSize = True
        Me.AT_SCLHName.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_SCLHName.ImageKey = "(none)"
        Me.AT_SCLHName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_SCLHName.Location = New System.Drawing.Point(18, 59)
        Me.AT_SCLHName.Name = "AT_SCLHName"
        Me.AT_SCLHName.Size = New System.Drawing.Size(150, 16)
        Me.AT_SCLHName.TabIndex = 33
        Me.AT_SCLHName.Text = "Scaling high limit setting"
        '
        'AT_cmbInputName
        '
        Me.AT_cmbInputName.AutoSize = True
        Me.AT_cmbInputName.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbInputName.ImageKey = "(none)"
        Me.AT_cmbInputName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AT_cmbInputName.Location = New System.Drawing.Point(18, 30)
        Me.AT_cmbInputName.Name = "AT_cmbInputName"
        Me.AT_cmbInputName.Size = New System.Drawing.Size(121, 16)
        Me.AT_cmbInputName.TabIndex = 28
        Me.AT_cmbInputName.Text = "Input type selection"
        '
        'AT_cmbInput
        '
        Me.AT_cmbInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AT_cmbInput.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.AT_cmbInput.FormattingEnabled = True
        Me.AT_cmbInput.Items.AddRange(New Object() {"Energized", "De-energized"})
        Me.AT_cmbInput.Location = New System.Drawing.Point(327, 20)
        Me.AT_cmbInput.Name = "AT_cmbInput"
        Me.AT_cmbInput.Size = New System.Drawing.Size(454, 24)
        Me.AT_cmbInput.TabIndex = 29
        '
        'lbljoutai
        '
        Me.lbljoutai.BackColor = System.Drawing.Color.LightSkyBlue
        Me.lbljoutai.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lbljoutai.Location = New System.Drawing.Point(819, 3)
        Me.lbljoutai.Name = "lbljoutai"
        Me.lbljoutai.Size = New System.Drawing.Size(177, 20)
        Me.lbljoutai.TabIndex = 3
        Me.lbljoutai.Text = "Default setting value"
        Me.lbljoutai.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Timer3s
        '
        Me.Timer3s.Interval = 3000
        '
        'lblmError
        '
        Me.lblmError.BackColor = System.Drawing.Color.Red
        Me.lblmError.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblmError.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblmError.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lblmError.ForeColor = System.Drawing.Color.White
        Me.lblmError.ImageKey = "(なし)"
        Me.lblmError.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblmError.Location = New System.Drawing.Point(197, 316)
        Me.lblmError.Name = "lblmError"
        Me.lblmError.Size = New System.Drawing.Size(780, 68)
        Me.lblmError.TabIndex = 137
        Me.lblmError.Text = "Error in the communication of JIR to be choosing."
        Me.lblmError.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblmError.Visible = False
        '
        'SubSetting
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1008, 683)
        Me.Controls.Add(Me.lblmError)
        Me.Controls.Add(Me.lbljoutai)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.cmbChanNo)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(682, 501)
        Me.Name = "SubSetting"
        Me.Text = "Setting Display"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.grbAlarmSet.ResumeLayout(False)
        Me.grbAlarm4.ResumeLayout(False)
        Me.grbAlarm4.PerformLayout()
        Me.grbAlarm3.ResumeLayout(False)
        Me.grbAlarm3.PerformLayout()
        Me.grbAlarm2.ResumeLayout(False)
        Me.grbAlarm2.PerformLayout()
        Me.grbAlarm1.ResumeLayout(False)
        Me.grbAlarm1.PerformLayout()
        Me.grbOtherSet.ResumeLayout(False)
        Me.grbOther.ResumeLayout(False)
        Me.grbOther.PerformLayout()
        Me.grbTransSet.ResumeLayout(False)
        Me.grbTrans2.ResumeLayout(False)
        Me.grbTrans2.PerformLayout()
        Me.grbTrans1.ResumeLayout(False)
        Me.grbTrans1.PerformLayout()
        Me.grbInputSet.ResumeLayout(False)
        Me.grbInput.ResumeLayout(False)
        Me.grbInput.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
