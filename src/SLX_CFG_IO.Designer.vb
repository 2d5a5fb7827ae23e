Partial Class SLX_CFG_IO
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SLX_CFG_IO))
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.btnViewConfig = New System.Windows.Forms.Button
        Me.btnLoadConfig = New System.Windows.Forms.Button
        Me.btnOpenConfig = New System.Windows.Forms.Button
        Me.btnSaveConfig = New System.Windows.Forms.Button
        Me.rtbConfigFile = New System.Windows.Forms.RichTextBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.gbSampleConfig = New System.Windows.Forms.GroupBox
        Me.nudDateCode = New System.Windows.Forms.NumericUpDown
        Me.nudSerial2 = New System.Windows.Forms.NumericUpDown
        Me.nudSerial1 = New System.Windows.Forms.NumericUpDown
        Me.btnSaveSerialNo = New System.Windows.Forms.Button
        Me.Label66 = New System.Windows.Forms.Label
        Me.btnWriteDateCode = New System.Windows.Forms.Button
        Me.btnWriteSerialNo = New System.Windows.Forms.Button
        Me.cboSampleMode = New System.Windows.Forms.ComboBox
        Me.btnSampleModeSet = New System.Windows.Forms.Button
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.btnAnalogResetDefault = New System.Windows.Forms.Button
        Me.btnAnalogReset = New System.Windows.Forms.Button
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.btnDigitalResetDefault = New System.Windows.Forms.Button
        Me.btnDigitalReset = New System.Windows.Forms.Button
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.gbIPAddress = New System.Windows.Forms.GroupBox
        Me.txtIP_0 = New System.Windows.Forms.TextBox
        Me.txtIP_1 = New System.Windows.Forms.TextBox
        Me.txtIP_2 = New System.Windows.Forms.TextBox
        Me.txtIP_3 = New System.Windows.Forms.TextBox
        Me.gbSubnetmask = New System.Windows.Forms.GroupBox
        Me.txtSM_0 = New System.Windows.Forms.TextBox
        Me.txtSM_1 = New System.Windows.Forms.TextBox
        Me.txtSM_2 = New System.Windows.Forms.TextBox
        Me.txtSM_3 = New System.Windows.Forms.TextBox
        Me.btnSaveETH = New System.Windows.Forms.Button
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.btnSaveSerial = New System.Windows.Forms.Button
        Me.Label50 = New System.Windows.Forms.Label
        Me.cboRS485TermEnable = New System.Windows.Forms.ComboBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.cboRS4852Wire = New System.Windows.Forms.ComboBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.cboParity = New System.Windows.Forms.ComboBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.cboBaudRate = New System.Windows.Forms.ComboBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label71 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.lblDACInterval = New System.Windows.Forms.Label
        Me.btnSetDACInterval = New System.Windows.Forms.Button
        Me.txtDACInterval = New System.Windows.Forms.TextBox
        Me.btnDacLoadBurstFile = New System.Windows.Forms.Button
        Me.txtDacFile = New System.Windows.Forms.TextBox
        Me.btnOpenDacFile = New System.Windows.Forms.Button
        Me.gbAOUTCal = New System.Windows.Forms.GroupBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.pgbDACcalibration = New System.Windows.Forms.ProgressBar
        Me.btnAOut_Cal = New System.Windows.Forms.Button
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtAOut_b1 = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtAOut_m1 = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtAOut_b0 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtAOut_m0 = New System.Windows.Forms.TextBox
        Me.cboAOut_Cal = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.btnSetAoutD = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtAoutDefault = New System.Windows.Forms.TextBox
        Me.cboAout_Default = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.btnSaveAnalogOut = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.btnResetAvg = New System.Windows.Forms.Button
        Me.btnResetMin = New System.Windows.Forms.Button
        Me.btnResetMax = New System.Windows.Forms.Button
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.nudScanList = New System.Windows.Forms.NumericUpDown
        Me.btnSaveAnalogIn2 = New System.Windows.Forms.Button
        Me.Label55 = New System.Windows.Forms.Label
        Me.btnScanListRemove = New System.Windows.Forms.Button
        Me.btnScanListAdd = New System.Windows.Forms.Button
        Me.Label54 = New System.Windows.Forms.Label
        Me.lstScanList = New System.Windows.Forms.ListBox
        Me.cboSampleSize = New System.Windows.Forms.ComboBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.cbSampleRate = New System.Windows.Forms.ComboBox
        Me.gbAINCal = New System.Windows.Forms.GroupBox
        Me.nudAnalogInCal = New System.Windows.Forms.NumericUpDown
        Me.lblAnalogInOffset = New System.Windows.Forms.Label
        Me.btnAnalogInOffset = New System.Windows.Forms.Button
        Me.lblAnalogInGain = New System.Windows.Forms.Label
        Me.btnAnalogInGain = New System.Windows.Forms.Button
        Me.Label41 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.nudAlarmAnalog = New System.Windows.Forms.NumericUpDown
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.cboHAOutChan = New System.Windows.Forms.ComboBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.txtHTrip = New System.Windows.Forms.TextBox
        Me.txtHDefault = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.rbHAAnlg = New System.Windows.Forms.RadioButton
        Me.rbHADig = New System.Windows.Forms.RadioButton
        Me.rbHAReg = New System.Windows.Forms.RadioButton
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.txtLDB = New System.Windows.Forms.TextBox
        Me.txtAlarmLLimit = New System.Windows.Forms.TextBox
        Me.txtHDB = New System.Windows.Forms.TextBox
        Me.txtAlarmHLimit = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cboHHAOutChan = New System.Windows.Forms.ComboBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.txtHHTrip = New System.Windows.Forms.TextBox
        Me.txtHHDefault = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.rbHHAAnlg = New System.Windows.Forms.RadioButton
        Me.rbHHADig = New System.Windows.Forms.RadioButton
        Me.rbHHAReg = New System.Windows.Forms.RadioButton
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.txtLLDB = New System.Windows.Forms.TextBox
        Me.txtAlarmLLLimit = New System.Windows.Forms.TextBox
        Me.txtHHDB = New System.Windows.Forms.TextBox
        Me.txtAlarmHHLimit = New System.Windows.Forms.TextBox
        Me.btnSaveAnalogAlarm = New System.Windows.Forms.Button
        Me.btnAlarmReset = New System.Windows.Forms.Button
        Me.btnSetAlarm = New System.Windows.Forms.Button
        Me.cboAlarmTrigger = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cboAlarmMode = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.ckCJCEnable = New System.Windows.Forms.CheckBox
        Me.nudAnalogIn = New System.Windows.Forms.NumericUpDown
        Me.btnSaveAnalogIn = New System.Windows.Forms.Button
        Me.txtAvgWeight = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboCJCType = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lstAnalogInConfig = New System.Windows.Forms.ListBox
        Me.btnAnalogChannelConfig = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btnResetDAlarm = New System.Windows.Forms.Button
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtHLDB = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtLLimit = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtHLimit = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtHHLLDB = New System.Windows.Forms.TextBox
        Me.btnSaveDIOAlarm = New System.Windows.Forms.Button
        Me.Label45 = New System.Windows.Forms.Label
        Me.btnSetDAlarm = New System.Windows.Forms.Button
        Me.txtLLLimit = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.cboAlarmType = New System.Windows.Forms.ComboBox
        Me.txtHHLimit = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.cboAlarmOutput = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.cboAlarmLimit = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.cboAlarm = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.cboCounter = New System.Windows.Forms.ComboBox
        Me.cboSpecialFunction = New System.Windows.Forms.ComboBox
        Me.grpDIOGeneral = New System.Windows.Forms.GroupBox
        Me.nudDIOChannel = New System.Windows.Forms.NumericUpDown
        Me.btnSaveDIODefault = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.cboDIOconfig = New System.Windows.Forms.ComboBox
        Me.btnConfigDigitalChannel = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.cboDigitalOutput = New System.Windows.Forms.ComboBox
        Me.btnToggOut = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.lstDIOStatus = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lstDIOConfig = New System.Windows.Forms.ListBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.lblFileSize = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.lblSDTime = New System.Windows.Forms.Label
        Me.lblSDCardFree = New System.Windows.Forms.Label
        Me.lblSDCardSize = New System.Windows.Forms.Label
        Me.btnSDStartLog = New System.Windows.Forms.Button
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.btnSDInterval = New System.Windows.Forms.Button
        Me.nudSDSampleQty = New System.Windows.Forms.NumericUpDown
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.nudSDInterval = New System.Windows.Forms.NumericUpDown
        Me.Label67 = New System.Windows.Forms.Label
        Me.btnFileName = New System.Windows.Forms.Button
        Me.txtSDFile = New System.Windows.Forms.TextBox
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.btnSDWriteAddr = New System.Windows.Forms.Button
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.nudSDAddrQty3 = New System.Windows.Forms.NumericUpDown
        Me.nudSDAddrQty2 = New System.Windows.Forms.NumericUpDown
        Me.nudSDAddrQty1 = New System.Windows.Forms.NumericUpDown
        Me.nudSDAddrQty0 = New System.Windows.Forms.NumericUpDown
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.nudSDAddr3 = New System.Windows.Forms.NumericUpDown
        Me.nudSDAddr2 = New System.Windows.Forms.NumericUpDown
        Me.nudSDAddr1 = New System.Windows.Forms.NumericUpDown
        Me.nudSDAddr0 = New System.Windows.Forms.NumericUpDown
        Me.lblSDCardIn = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.tmrSD = New System.Windows.Forms.Timer(Me.components)
        Me.TabPage6.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.gbSampleConfig.SuspendLayout()
        CType(Me.nudDateCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSerial2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSerial1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.gbIPAddress.SuspendLayout()
        Me.gbSubnetmask.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.gbAOUTCal.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.nudScanList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbAINCal.SuspendLayout()
        CType(Me.nudAnalogInCal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.nudAlarmAnalog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.nudAnalogIn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.grpDIOGeneral.SuspendLayout()
        CType(Me.nudDIOChannel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        CType(Me.nudSDSampleQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSDInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox17.SuspendLayout()
        CType(Me.nudSDAddrQty3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSDAddrQty2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSDAddrQty1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSDAddrQty0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSDAddr3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSDAddr2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSDAddr1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSDAddr0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage6.Controls.Add(Me.GroupBox16)
        Me.TabPage6.Controls.Add(Me.rtbConfigFile)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(827, 248)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "System Config Operations"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.btnViewConfig)
        Me.GroupBox16.Controls.Add(Me.btnLoadConfig)
        Me.GroupBox16.Controls.Add(Me.btnOpenConfig)
        Me.GroupBox16.Controls.Add(Me.btnSaveConfig)
        Me.GroupBox16.Location = New System.Drawing.Point(4, 12)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(175, 162)
        Me.GroupBox16.TabIndex = 4
        Me.GroupBox16.TabStop = False
        '
        'btnViewConfig
        '
        Me.btnViewConfig.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnViewConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewConfig.Image = My.Resources.Resources.additionalfile
        Me.btnViewConfig.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnViewConfig.Location = New System.Drawing.Point(6, 19)
        Me.btnViewConfig.Name = "btnViewConfig"
        Me.btnViewConfig.Size = New System.Drawing.Size(145, 29)
        Me.btnViewConfig.TabIndex = 0
        Me.btnViewConfig.Text = "Read System Config"
        Me.btnViewConfig.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnViewConfig.UseVisualStyleBackColor = True
        '
        'btnLoadConfig
        '
        Me.btnLoadConfig.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLoadConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoadConfig.Image = My.Resources.Resources.gq_cmd_file_open
        Me.btnLoadConfig.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLoadConfig.Location = New System.Drawing.Point(6, 124)
        Me.btnLoadConfig.Name = "btnLoadConfig"
        Me.btnLoadConfig.Size = New System.Drawing.Size(158, 29)
        Me.btnLoadConfig.TabIndex = 3
        Me.btnLoadConfig.Text = "Load Config on System"
        Me.btnLoadConfig.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLoadConfig.UseVisualStyleBackColor = True
        '
        'btnOpenConfig
        '
        Me.btnOpenConfig.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOpenConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenConfig.Image = My.Resources.Resources.Folder_open
        Me.btnOpenConfig.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOpenConfig.Location = New System.Drawing.Point(6, 89)
        Me.btnOpenConfig.Name = "btnOpenConfig"
        Me.btnOpenConfig.Size = New System.Drawing.Size(158, 29)
        Me.btnOpenConfig.TabIndex = 2
        Me.btnOpenConfig.Text = "Open Config from File"
        Me.btnOpenConfig.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOpenConfig.UseVisualStyleBackColor = True
        '
        'btnSaveConfig
        '
        Me.btnSaveConfig.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaveConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveConfig.Image = My.Resources.Resources.Save
        Me.btnSaveConfig.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveConfig.Location = New System.Drawing.Point(6, 54)
        Me.btnSaveConfig.Name = "btnSaveConfig"
        Me.btnSaveConfig.Size = New System.Drawing.Size(145, 29)
        Me.btnSaveConfig.TabIndex = 1
        Me.btnSaveConfig.Text = "Save Config to File"
        Me.btnSaveConfig.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveConfig.UseVisualStyleBackColor = True
        '
        'rtbConfigFile
        '
        Me.rtbConfigFile.BackColor = System.Drawing.Color.White
        Me.rtbConfigFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbConfigFile.Location = New System.Drawing.Point(185, 12)
        Me.rtbConfigFile.Name = "rtbConfigFile"
        Me.rtbConfigFile.ReadOnly = True
        Me.rtbConfigFile.Size = New System.Drawing.Size(509, 211)
        Me.rtbConfigFile.TabIndex = 1
        Me.rtbConfigFile.Text = ""
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage4.Controls.Add(Me.gbSampleConfig)
        Me.TabPage4.Controls.Add(Me.GroupBox14)
        Me.TabPage4.Controls.Add(Me.GroupBox15)
        Me.TabPage4.Controls.Add(Me.GroupBox13)
        Me.TabPage4.Controls.Add(Me.GroupBox12)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(827, 248)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Communication and Reset Functions"
        '
        'gbSampleConfig
        '
        Me.gbSampleConfig.Controls.Add(Me.nudDateCode)
        Me.gbSampleConfig.Controls.Add(Me.nudSerial2)
        Me.gbSampleConfig.Controls.Add(Me.nudSerial1)
        Me.gbSampleConfig.Controls.Add(Me.btnSaveSerialNo)
        Me.gbSampleConfig.Controls.Add(Me.Label66)
        Me.gbSampleConfig.Controls.Add(Me.btnWriteDateCode)
        Me.gbSampleConfig.Controls.Add(Me.btnWriteSerialNo)
        Me.gbSampleConfig.Controls.Add(Me.cboSampleMode)
        Me.gbSampleConfig.Controls.Add(Me.btnSampleModeSet)
        Me.gbSampleConfig.Location = New System.Drawing.Point(455, 16)
        Me.gbSampleConfig.Name = "gbSampleConfig"
        Me.gbSampleConfig.Size = New System.Drawing.Size(283, 189)
        Me.gbSampleConfig.TabIndex = 4
        Me.gbSampleConfig.TabStop = False
        Me.gbSampleConfig.Text = "Sampling Configuration"
        '
        'nudDateCode
        '
        Me.nudDateCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudDateCode.Location = New System.Drawing.Point(132, 113)
        Me.nudDateCode.Maximum = New Decimal(New Integer() {5299, 0, 0, 0})
        Me.nudDateCode.Name = "nudDateCode"
        Me.nudDateCode.Size = New System.Drawing.Size(50, 20)
        Me.nudDateCode.TabIndex = 113
        Me.nudDateCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudSerial2
        '
        Me.nudSerial2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudSerial2.Location = New System.Drawing.Point(220, 73)
        Me.nudSerial2.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.nudSerial2.Name = "nudSerial2"
        Me.nudSerial2.Size = New System.Drawing.Size(38, 20)
        Me.nudSerial2.TabIndex = 112
        Me.nudSerial2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudSerial1
        '
        Me.nudSerial1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudSerial1.Location = New System.Drawing.Point(132, 73)
        Me.nudSerial1.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.nudSerial1.Name = "nudSerial1"
        Me.nudSerial1.Size = New System.Drawing.Size(70, 20)
        Me.nudSerial1.TabIndex = 111
        Me.nudSerial1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnSaveSerialNo
        '
        Me.btnSaveSerialNo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSaveSerialNo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaveSerialNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveSerialNo.Image = My.Resources.Resources.Save
        Me.btnSaveSerialNo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveSerialNo.Location = New System.Drawing.Point(36, 144)
        Me.btnSaveSerialNo.Name = "btnSaveSerialNo"
        Me.btnSaveSerialNo.Size = New System.Drawing.Size(58, 30)
        Me.btnSaveSerialNo.TabIndex = 110
        Me.btnSaveSerialNo.Text = "Save"
        Me.btnSaveSerialNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveSerialNo.UseVisualStyleBackColor = True
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(205, 74)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(13, 16)
        Me.Label66.TabIndex = 109
        Me.Label66.Text = "-"
        '
        'btnWriteDateCode
        '
        Me.btnWriteDateCode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnWriteDateCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWriteDateCode.Location = New System.Drawing.Point(6, 109)
        Me.btnWriteDateCode.Name = "btnWriteDateCode"
        Me.btnWriteDateCode.Size = New System.Drawing.Size(115, 26)
        Me.btnWriteDateCode.TabIndex = 108
        Me.btnWriteDateCode.Text = "Write Date Code"
        Me.btnWriteDateCode.UseVisualStyleBackColor = True
        '
        'btnWriteSerialNo
        '
        Me.btnWriteSerialNo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnWriteSerialNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWriteSerialNo.Location = New System.Drawing.Point(6, 69)
        Me.btnWriteSerialNo.Name = "btnWriteSerialNo"
        Me.btnWriteSerialNo.Size = New System.Drawing.Size(115, 26)
        Me.btnWriteSerialNo.TabIndex = 106
        Me.btnWriteSerialNo.Text = "Write Serial #"
        Me.btnWriteSerialNo.UseVisualStyleBackColor = True
        '
        'cboSampleMode
        '
        Me.cboSampleMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSampleMode.FormattingEnabled = True
        Me.cboSampleMode.Items.AddRange(New Object() {"Single End", "Differential", "Pseudo Diff"})
        Me.cboSampleMode.Location = New System.Drawing.Point(16, 23)
        Me.cboSampleMode.Name = "cboSampleMode"
        Me.cboSampleMode.Size = New System.Drawing.Size(90, 21)
        Me.cboSampleMode.TabIndex = 103
        Me.cboSampleMode.Text = "Single End"
        '
        'btnSampleModeSet
        '
        Me.btnSampleModeSet.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSampleModeSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSampleModeSet.Location = New System.Drawing.Point(117, 19)
        Me.btnSampleModeSet.Name = "btnSampleModeSet"
        Me.btnSampleModeSet.Size = New System.Drawing.Size(123, 26)
        Me.btnSampleModeSet.TabIndex = 102
        Me.btnSampleModeSet.Text = "Set Sample Mode"
        Me.btnSampleModeSet.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.btnAnalogResetDefault)
        Me.GroupBox14.Controls.Add(Me.btnAnalogReset)
        Me.GroupBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.Location = New System.Drawing.Point(275, 115)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(144, 90)
        Me.GroupBox14.TabIndex = 3
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Analog I/O Resets"
        '
        'btnAnalogResetDefault
        '
        Me.btnAnalogResetDefault.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnalogResetDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnalogResetDefault.Location = New System.Drawing.Point(16, 51)
        Me.btnAnalogResetDefault.Name = "btnAnalogResetDefault"
        Me.btnAnalogResetDefault.Size = New System.Drawing.Size(112, 26)
        Me.btnAnalogResetDefault.TabIndex = 103
        Me.btnAnalogResetDefault.Text = "Reset to Default"
        Me.btnAnalogResetDefault.UseVisualStyleBackColor = True
        '
        'btnAnalogReset
        '
        Me.btnAnalogReset.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnalogReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnalogReset.Location = New System.Drawing.Point(16, 19)
        Me.btnAnalogReset.Name = "btnAnalogReset"
        Me.btnAnalogReset.Size = New System.Drawing.Size(112, 26)
        Me.btnAnalogReset.TabIndex = 102
        Me.btnAnalogReset.Text = "Standard Reset"
        Me.btnAnalogReset.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.btnDigitalResetDefault)
        Me.GroupBox15.Controls.Add(Me.btnDigitalReset)
        Me.GroupBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox15.Location = New System.Drawing.Point(275, 12)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(144, 90)
        Me.GroupBox15.TabIndex = 2
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Digital I/O Resets"
        '
        'btnDigitalResetDefault
        '
        Me.btnDigitalResetDefault.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDigitalResetDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDigitalResetDefault.Location = New System.Drawing.Point(16, 51)
        Me.btnDigitalResetDefault.Name = "btnDigitalResetDefault"
        Me.btnDigitalResetDefault.Size = New System.Drawing.Size(112, 26)
        Me.btnDigitalResetDefault.TabIndex = 101
        Me.btnDigitalResetDefault.Text = "Reset to Default"
        Me.btnDigitalResetDefault.UseVisualStyleBackColor = True
        '
        'btnDigitalReset
        '
        Me.btnDigitalReset.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDigitalReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDigitalReset.Location = New System.Drawing.Point(16, 19)
        Me.btnDigitalReset.Name = "btnDigitalReset"
        Me.btnDigitalReset.Size = New System.Drawing.Size(112, 26)
        Me.btnDigitalReset.TabIndex = 100
        Me.btnDigitalReset.Text = "Standard Reset"
        Me.btnDigitalReset.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.GroupBox13.Controls.Add(Me.gbIPAddress)
        Me.GroupBox13.Controls.Add(Me.gbSubnetmask)
        Me.GroupBox13.Controls.Add(Me.btnSaveETH)
        Me.GroupBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.ForeColor = System.Drawing.SystemColors.Desktop
        Me.GroupBox13.Location = New System.Drawing.Point(13, 129)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(256, 112)
        Me.GroupBox13.TabIndex = 1
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Ethernet Settings"
        '
        'gbIPAddress
        '
        Me.gbIPAddress.Controls.Add(Me.txtIP_0)
        Me.gbIPAddress.Controls.Add(Me.txtIP_1)
        Me.gbIPAddress.Controls.Add(Me.txtIP_2)
        Me.gbIPAddress.Controls.Add(Me.txtIP_3)
        Me.gbIPAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbIPAddress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbIPAddress.Location = New System.Drawing.Point(10, 19)
        Me.gbIPAddress.Name = "gbIPAddress"
        Me.gbIPAddress.Size = New System.Drawing.Size(171, 42)
        Me.gbIPAddress.TabIndex = 17
        Me.gbIPAddress.TabStop = False
        Me.gbIPAddress.Text = "IP Address"
        '
        'txtIP_0
        '
        Me.txtIP_0.Location = New System.Drawing.Point(126, 15)
        Me.txtIP_0.Name = "txtIP_0"
        Me.txtIP_0.Size = New System.Drawing.Size(33, 20)
        Me.txtIP_0.TabIndex = 15
        Me.txtIP_0.Text = "100"
        Me.txtIP_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIP_1
        '
        Me.txtIP_1.Location = New System.Drawing.Point(87, 15)
        Me.txtIP_1.Name = "txtIP_1"
        Me.txtIP_1.Size = New System.Drawing.Size(33, 20)
        Me.txtIP_1.TabIndex = 14
        Me.txtIP_1.Text = "128"
        Me.txtIP_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIP_2
        '
        Me.txtIP_2.AcceptsReturn = True
        Me.txtIP_2.Location = New System.Drawing.Point(48, 15)
        Me.txtIP_2.Name = "txtIP_2"
        Me.txtIP_2.Size = New System.Drawing.Size(33, 20)
        Me.txtIP_2.TabIndex = 13
        Me.txtIP_2.Text = "168"
        Me.txtIP_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIP_3
        '
        Me.txtIP_3.AcceptsReturn = True
        Me.txtIP_3.Location = New System.Drawing.Point(9, 15)
        Me.txtIP_3.Name = "txtIP_3"
        Me.txtIP_3.Size = New System.Drawing.Size(33, 20)
        Me.txtIP_3.TabIndex = 12
        Me.txtIP_3.Text = "192"
        Me.txtIP_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'gbSubnetmask
        '
        Me.gbSubnetmask.Controls.Add(Me.txtSM_0)
        Me.gbSubnetmask.Controls.Add(Me.txtSM_1)
        Me.gbSubnetmask.Controls.Add(Me.txtSM_2)
        Me.gbSubnetmask.Controls.Add(Me.txtSM_3)
        Me.gbSubnetmask.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbSubnetmask.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbSubnetmask.Location = New System.Drawing.Point(10, 67)
        Me.gbSubnetmask.Name = "gbSubnetmask"
        Me.gbSubnetmask.Size = New System.Drawing.Size(171, 42)
        Me.gbSubnetmask.TabIndex = 100
        Me.gbSubnetmask.TabStop = False
        Me.gbSubnetmask.Text = "Subnet Mask"
        '
        'txtSM_0
        '
        Me.txtSM_0.Location = New System.Drawing.Point(126, 15)
        Me.txtSM_0.Name = "txtSM_0"
        Me.txtSM_0.Size = New System.Drawing.Size(33, 20)
        Me.txtSM_0.TabIndex = 15
        Me.txtSM_0.Text = "0"
        Me.txtSM_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSM_1
        '
        Me.txtSM_1.Location = New System.Drawing.Point(87, 15)
        Me.txtSM_1.Name = "txtSM_1"
        Me.txtSM_1.Size = New System.Drawing.Size(33, 20)
        Me.txtSM_1.TabIndex = 14
        Me.txtSM_1.Text = "0"
        Me.txtSM_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSM_2
        '
        Me.txtSM_2.AcceptsReturn = True
        Me.txtSM_2.Location = New System.Drawing.Point(48, 15)
        Me.txtSM_2.Name = "txtSM_2"
        Me.txtSM_2.Size = New System.Drawing.Size(33, 20)
        Me.txtSM_2.TabIndex = 13
        Me.txtSM_2.Text = "255"
        Me.txtSM_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSM_3
        '
        Me.txtSM_3.AcceptsReturn = True
        Me.txtSM_3.Location = New System.Drawing.Point(9, 15)
        Me.txtSM_3.Name = "txtSM_3"
        Me.txtSM_3.Size = New System.Drawing.Size(33, 20)
        Me.txtSM_3.TabIndex = 12
        Me.txtSM_3.Text = "255"
        Me.txtSM_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnSaveETH
        '
        Me.btnSaveETH.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSaveETH.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaveETH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveETH.Image = My.Resources.Resources.Save
        Me.btnSaveETH.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveETH.Location = New System.Drawing.Point(192, 42)
        Me.btnSaveETH.Name = "btnSaveETH"
        Me.btnSaveETH.Size = New System.Drawing.Size(58, 30)
        Me.btnSaveETH.TabIndex = 99
        Me.btnSaveETH.Text = "Save"
        Me.btnSaveETH.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveETH.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.btnSaveSerial)
        Me.GroupBox12.Controls.Add(Me.Label50)
        Me.GroupBox12.Controls.Add(Me.cboRS485TermEnable)
        Me.GroupBox12.Controls.Add(Me.Label49)
        Me.GroupBox12.Controls.Add(Me.cboRS4852Wire)
        Me.GroupBox12.Controls.Add(Me.Label47)
        Me.GroupBox12.Controls.Add(Me.cboParity)
        Me.GroupBox12.Controls.Add(Me.Label48)
        Me.GroupBox12.Controls.Add(Me.cboBaudRate)
        Me.GroupBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(13, 12)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(256, 111)
        Me.GroupBox12.TabIndex = 0
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Serial Settings"
        '
        'btnSaveSerial
        '
        Me.btnSaveSerial.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSaveSerial.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaveSerial.Image = My.Resources.Resources.Save
        Me.btnSaveSerial.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveSerial.Location = New System.Drawing.Point(192, 47)
        Me.btnSaveSerial.Name = "btnSaveSerial"
        Me.btnSaveSerial.Size = New System.Drawing.Size(58, 30)
        Me.btnSaveSerial.TabIndex = 94
        Me.btnSaveSerial.Text = "Save"
        Me.btnSaveSerial.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveSerial.UseVisualStyleBackColor = True
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(101, 58)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(87, 15)
        Me.Label50.TabIndex = 13
        Me.Label50.Text = "RS485 Term"
        '
        'cboRS485TermEnable
        '
        Me.cboRS485TermEnable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRS485TermEnable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRS485TermEnable.FormattingEnabled = True
        Me.cboRS485TermEnable.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cboRS485TermEnable.Location = New System.Drawing.Point(104, 76)
        Me.cboRS485TermEnable.Name = "cboRS485TermEnable"
        Me.cboRS485TermEnable.Size = New System.Drawing.Size(77, 21)
        Me.cboRS485TermEnable.TabIndex = 93
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(116, 16)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(50, 15)
        Me.Label49.TabIndex = 11
        Me.Label49.Text = "RS485"
        '
        'cboRS4852Wire
        '
        Me.cboRS4852Wire.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRS4852Wire.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRS4852Wire.FormattingEnabled = True
        Me.cboRS4852Wire.Items.AddRange(New Object() {"2 Wire", "4 Wire"})
        Me.cboRS4852Wire.Location = New System.Drawing.Point(104, 34)
        Me.cboRS4852Wire.Name = "cboRS4852Wire"
        Me.cboRS4852Wire.Size = New System.Drawing.Size(77, 21)
        Me.cboRS4852Wire.TabIndex = 92
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(24, 58)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(43, 15)
        Me.Label47.TabIndex = 9
        Me.Label47.Text = "Parity"
        '
        'cboParity
        '
        Me.cboParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboParity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboParity.FormattingEnabled = True
        Me.cboParity.Items.AddRange(New Object() {"None", "Odd", "Even"})
        Me.cboParity.Location = New System.Drawing.Point(12, 76)
        Me.cboParity.Name = "cboParity"
        Me.cboParity.Size = New System.Drawing.Size(77, 21)
        Me.cboParity.TabIndex = 91
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(15, 16)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(74, 15)
        Me.Label48.TabIndex = 7
        Me.Label48.Text = "Baud Rate"
        '
        'cboBaudRate
        '
        Me.cboBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBaudRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBaudRate.FormattingEnabled = True
        Me.cboBaudRate.Items.AddRange(New Object() {"2400", "4800", "9600", "19200", "38400", "57600", "115200", "230400", "460800", "921600"})
        Me.cboBaudRate.Location = New System.Drawing.Point(12, 34)
        Me.cboBaudRate.Name = "cboBaudRate"
        Me.cboBaudRate.Size = New System.Drawing.Size(77, 21)
        Me.cboBaudRate.TabIndex = 90
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage3.Controls.Add(Me.Label71)
        Me.TabPage3.Controls.Add(Me.GroupBox7)
        Me.TabPage3.Controls.Add(Me.gbAOUTCal)
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Controls.Add(Me.btnSaveAnalogOut)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(827, 248)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Analog Output"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(56, 190)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(171, 13)
        Me.Label71.TabIndex = 84
        Me.Label71.Text = "Save All Analog Out Settings"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.GroupBox8)
        Me.GroupBox7.Controls.Add(Me.btnDacLoadBurstFile)
        Me.GroupBox7.Controls.Add(Me.txtDacFile)
        Me.GroupBox7.Controls.Add(Me.btnOpenDacFile)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(200, 12)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(227, 163)
        Me.GroupBox7.TabIndex = 74
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Load Analog Output Burst Data"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.lblDACInterval)
        Me.GroupBox8.Controls.Add(Me.btnSetDACInterval)
        Me.GroupBox8.Controls.Add(Me.txtDACInterval)
        Me.GroupBox8.Location = New System.Drawing.Point(10, 98)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(183, 55)
        Me.GroupBox8.TabIndex = 80
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "DAC Interval (ms)"
        '
        'lblDACInterval
        '
        Me.lblDACInterval.AutoSize = True
        Me.lblDACInterval.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDACInterval.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblDACInterval.Location = New System.Drawing.Point(116, 21)
        Me.lblDACInterval.Name = "lblDACInterval"
        Me.lblDACInterval.Size = New System.Drawing.Size(44, 18)
        Me.lblDACInterval.TabIndex = 76
        Me.lblDACInterval.Text = "0000"
        '
        'btnSetDACInterval
        '
        Me.btnSetDACInterval.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSetDACInterval.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetDACInterval.Image = My.Resources.Resources.Start
        Me.btnSetDACInterval.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSetDACInterval.Location = New System.Drawing.Point(57, 18)
        Me.btnSetDACInterval.Name = "btnSetDACInterval"
        Me.btnSetDACInterval.Size = New System.Drawing.Size(53, 26)
        Me.btnSetDACInterval.TabIndex = 76
        Me.btnSetDACInterval.Text = "Set"
        Me.btnSetDACInterval.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSetDACInterval.UseVisualStyleBackColor = True
        '
        'txtDACInterval
        '
        Me.txtDACInterval.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDACInterval.Location = New System.Drawing.Point(6, 20)
        Me.txtDACInterval.Name = "txtDACInterval"
        Me.txtDACInterval.Size = New System.Drawing.Size(45, 24)
        Me.txtDACInterval.TabIndex = 75
        Me.txtDACInterval.Text = "10"
        Me.txtDACInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnDacLoadBurstFile
        '
        Me.btnDacLoadBurstFile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnDacLoadBurstFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDacLoadBurstFile.Image = My.Resources.Resources.gq_cmd_file_open
        Me.btnDacLoadBurstFile.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDacLoadBurstFile.Location = New System.Drawing.Point(126, 63)
        Me.btnDacLoadBurstFile.Name = "btnDacLoadBurstFile"
        Me.btnDacLoadBurstFile.Size = New System.Drawing.Size(83, 25)
        Me.btnDacLoadBurstFile.TabIndex = 74
        Me.btnDacLoadBurstFile.Text = "Load File"
        Me.btnDacLoadBurstFile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDacLoadBurstFile.UseVisualStyleBackColor = True
        '
        'txtDacFile
        '
        Me.txtDacFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDacFile.Location = New System.Drawing.Point(10, 16)
        Me.txtDacFile.Multiline = True
        Me.txtDacFile.Name = "txtDacFile"
        Me.txtDacFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDacFile.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.txtDacFile.Size = New System.Drawing.Size(210, 40)
        Me.txtDacFile.TabIndex = 63
        Me.txtDacFile.WordWrap = False
        '
        'btnOpenDacFile
        '
        Me.btnOpenDacFile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnOpenDacFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOpenDacFile.Image = My.Resources.Resources.Folder_open
        Me.btnOpenDacFile.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOpenDacFile.Location = New System.Drawing.Point(16, 63)
        Me.btnOpenDacFile.Name = "btnOpenDacFile"
        Me.btnOpenDacFile.Size = New System.Drawing.Size(93, 25)
        Me.btnOpenDacFile.TabIndex = 73
        Me.btnOpenDacFile.Text = "Select File"
        Me.btnOpenDacFile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOpenDacFile.UseVisualStyleBackColor = True
        '
        'gbAOUTCal
        '
        Me.gbAOUTCal.Controls.Add(Me.Label40)
        Me.gbAOUTCal.Controls.Add(Me.pgbDACcalibration)
        Me.gbAOUTCal.Controls.Add(Me.btnAOut_Cal)
        Me.gbAOUTCal.Controls.Add(Me.Label38)
        Me.gbAOUTCal.Controls.Add(Me.txtAOut_b1)
        Me.gbAOUTCal.Controls.Add(Me.Label39)
        Me.gbAOUTCal.Controls.Add(Me.txtAOut_m1)
        Me.gbAOUTCal.Controls.Add(Me.Label36)
        Me.gbAOUTCal.Controls.Add(Me.txtAOut_b0)
        Me.gbAOUTCal.Controls.Add(Me.Label12)
        Me.gbAOUTCal.Controls.Add(Me.txtAOut_m0)
        Me.gbAOUTCal.Controls.Add(Me.cboAOut_Cal)
        Me.gbAOUTCal.Controls.Add(Me.Label11)
        Me.gbAOUTCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbAOUTCal.Location = New System.Drawing.Point(433, 12)
        Me.gbAOUTCal.Name = "gbAOUTCal"
        Me.gbAOUTCal.Size = New System.Drawing.Size(219, 163)
        Me.gbAOUTCal.TabIndex = 75
        Me.gbAOUTCal.TabStop = False
        Me.gbAOUTCal.Text = "Analog Output Calibration"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(44, 118)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(120, 13)
        Me.Label40.TabIndex = 72
        Me.Label40.Text = "Calibration Progress"
        '
        'pgbDACcalibration
        '
        Me.pgbDACcalibration.Location = New System.Drawing.Point(12, 134)
        Me.pgbDACcalibration.Name = "pgbDACcalibration"
        Me.pgbDACcalibration.Size = New System.Drawing.Size(196, 22)
        Me.pgbDACcalibration.TabIndex = 71
        '
        'btnAOut_Cal
        '
        Me.btnAOut_Cal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAOut_Cal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAOut_Cal.Image = My.Resources.Resources.Start
        Me.btnAOut_Cal.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAOut_Cal.Location = New System.Drawing.Point(114, 24)
        Me.btnAOut_Cal.Name = "btnAOut_Cal"
        Me.btnAOut_Cal.Size = New System.Drawing.Size(82, 26)
        Me.btnAOut_Cal.TabIndex = 79
        Me.btnAOut_Cal.Text = "Calibrate"
        Me.btnAOut_Cal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAOut_Cal.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(111, 94)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(21, 13)
        Me.Label38.TabIndex = 69
        Me.Label38.Text = "b1"
        '
        'txtAOut_b1
        '
        Me.txtAOut_b1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAOut_b1.Location = New System.Drawing.Point(140, 91)
        Me.txtAOut_b1.Name = "txtAOut_b1"
        Me.txtAOut_b1.Size = New System.Drawing.Size(65, 20)
        Me.txtAOut_b1.TabIndex = 68
        Me.txtAOut_b1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(6, 94)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(23, 13)
        Me.Label39.TabIndex = 67
        Me.Label39.Text = "m1"
        '
        'txtAOut_m1
        '
        Me.txtAOut_m1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAOut_m1.Location = New System.Drawing.Point(35, 91)
        Me.txtAOut_m1.Name = "txtAOut_m1"
        Me.txtAOut_m1.Size = New System.Drawing.Size(65, 20)
        Me.txtAOut_m1.TabIndex = 66
        Me.txtAOut_m1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(111, 63)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(21, 13)
        Me.Label36.TabIndex = 65
        Me.Label36.Text = "b0"
        '
        'txtAOut_b0
        '
        Me.txtAOut_b0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAOut_b0.Location = New System.Drawing.Point(140, 60)
        Me.txtAOut_b0.Name = "txtAOut_b0"
        Me.txtAOut_b0.Size = New System.Drawing.Size(65, 20)
        Me.txtAOut_b0.TabIndex = 64
        Me.txtAOut_b0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(6, 63)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 13)
        Me.Label12.TabIndex = 63
        Me.Label12.Text = "m0"
        '
        'txtAOut_m0
        '
        Me.txtAOut_m0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAOut_m0.Location = New System.Drawing.Point(35, 60)
        Me.txtAOut_m0.Name = "txtAOut_m0"
        Me.txtAOut_m0.Size = New System.Drawing.Size(65, 20)
        Me.txtAOut_m0.TabIndex = 62
        Me.txtAOut_m0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cboAOut_Cal
        '
        Me.cboAOut_Cal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAOut_Cal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAOut_Cal.FormattingEnabled = True
        Me.cboAOut_Cal.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.cboAOut_Cal.Location = New System.Drawing.Point(56, 28)
        Me.cboAOut_Cal.Name = "cboAOut_Cal"
        Me.cboAOut_Cal.Size = New System.Drawing.Size(42, 21)
        Me.cboAOut_Cal.TabIndex = 78
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(16, 31)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(34, 13)
        Me.Label11.TabIndex = 55
        Me.Label11.Text = "Ch #"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Controls.Add(Me.Label32)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.Label34)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.btnSetAoutD)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.txtAoutDefault)
        Me.GroupBox3.Controls.Add(Me.cboAout_Default)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(20, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(174, 163)
        Me.GroupBox3.TabIndex = 73
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Analog Output Default"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label35.Location = New System.Drawing.Point(75, 132)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(30, 16)
        Me.Label35.TabIndex = 76
        Me.Label35.Text = "0 V"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label32.Location = New System.Drawing.Point(75, 72)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(30, 16)
        Me.Label32.TabIndex = 75
        Me.Label32.Text = "0 V"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label33.Location = New System.Drawing.Point(75, 92)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(30, 16)
        Me.Label33.TabIndex = 74
        Me.Label33.Text = "0 V"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label34.Location = New System.Drawing.Point(75, 112)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(30, 16)
        Me.Label34.TabIndex = 73
        Me.Label34.Text = "0 V"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(36, 132)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(38, 16)
        Me.Label20.TabIndex = 72
        Me.Label20.Text = "Ch 3"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(36, 112)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(38, 16)
        Me.Label18.TabIndex = 71
        Me.Label18.Text = "Ch 2"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(36, 92)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(38, 16)
        Me.Label17.TabIndex = 70
        Me.Label17.Text = "Ch 1"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(36, 72)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(38, 16)
        Me.Label16.TabIndex = 69
        Me.Label16.Text = "Ch 0"
        '
        'btnSetAoutD
        '
        Me.btnSetAoutD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSetAoutD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetAoutD.Image = My.Resources.Resources.Start
        Me.btnSetAoutD.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSetAoutD.Location = New System.Drawing.Point(115, 36)
        Me.btnSetAoutD.Name = "btnSetAoutD"
        Me.btnSetAoutD.Size = New System.Drawing.Size(53, 26)
        Me.btnSetAoutD.TabIndex = 72
        Me.btnSetAoutD.Text = "Set"
        Me.btnSetAoutD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSetAoutD.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(46, 24)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(67, 13)
        Me.Label19.TabIndex = 63
        Me.Label19.Text = "Setting (V)"
        '
        'txtAoutDefault
        '
        Me.txtAoutDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAoutDefault.Location = New System.Drawing.Point(49, 40)
        Me.txtAoutDefault.Name = "txtAoutDefault"
        Me.txtAoutDefault.Size = New System.Drawing.Size(55, 20)
        Me.txtAoutDefault.TabIndex = 71
        Me.txtAoutDefault.Text = "0"
        Me.txtAoutDefault.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cboAout_Default
        '
        Me.cboAout_Default.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAout_Default.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAout_Default.FormattingEnabled = True
        Me.cboAout_Default.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.cboAout_Default.Location = New System.Drawing.Point(6, 40)
        Me.cboAout_Default.Name = "cboAout_Default"
        Me.cboAout_Default.Size = New System.Drawing.Size(35, 21)
        Me.cboAout_Default.TabIndex = 70
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(6, 24)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(34, 13)
        Me.Label22.TabIndex = 54
        Me.Label22.Text = "Ch #"
        '
        'btnSaveAnalogOut
        '
        Me.btnSaveAnalogOut.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveAnalogOut.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSaveAnalogOut.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaveAnalogOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveAnalogOut.Image = My.Resources.Resources.Save
        Me.btnSaveAnalogOut.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveAnalogOut.Location = New System.Drawing.Point(240, 181)
        Me.btnSaveAnalogOut.Name = "btnSaveAnalogOut"
        Me.btnSaveAnalogOut.Size = New System.Drawing.Size(61, 30)
        Me.btnSaveAnalogOut.TabIndex = 77
        Me.btnSaveAnalogOut.Text = "Save"
        Me.btnSaveAnalogOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveAnalogOut.UseVisualStyleBackColor = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage2.Controls.Add(Me.GroupBox11)
        Me.TabPage2.Controls.Add(Me.GroupBox10)
        Me.TabPage2.Controls.Add(Me.gbAINCal)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(827, 248)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Analog Input"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.btnResetAvg)
        Me.GroupBox11.Controls.Add(Me.btnResetMin)
        Me.GroupBox11.Controls.Add(Me.btnResetMax)
        Me.GroupBox11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.Location = New System.Drawing.Point(359, 6)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(101, 115)
        Me.GroupBox11.TabIndex = 72
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Resets Readings"
        '
        'btnResetAvg
        '
        Me.btnResetAvg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnResetAvg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResetAvg.Image = My.Resources.Resources.EditUndo
        Me.btnResetAvg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnResetAvg.Location = New System.Drawing.Point(25, 85)
        Me.btnResetAvg.Name = "btnResetAvg"
        Me.btnResetAvg.Size = New System.Drawing.Size(57, 26)
        Me.btnResetAvg.TabIndex = 44
        Me.btnResetAvg.Text = "Avg"
        Me.btnResetAvg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnResetAvg.UseVisualStyleBackColor = True
        '
        'btnResetMin
        '
        Me.btnResetMin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnResetMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResetMin.Image = My.Resources.Resources.EditUndo
        Me.btnResetMin.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnResetMin.Location = New System.Drawing.Point(25, 58)
        Me.btnResetMin.Name = "btnResetMin"
        Me.btnResetMin.Size = New System.Drawing.Size(57, 26)
        Me.btnResetMin.TabIndex = 43
        Me.btnResetMin.Text = "Min"
        Me.btnResetMin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnResetMin.UseVisualStyleBackColor = True
        '
        'btnResetMax
        '
        Me.btnResetMax.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnResetMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResetMax.Image = My.Resources.Resources.EditUndo
        Me.btnResetMax.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnResetMax.Location = New System.Drawing.Point(25, 31)
        Me.btnResetMax.Name = "btnResetMax"
        Me.btnResetMax.Size = New System.Drawing.Size(57, 26)
        Me.btnResetMax.TabIndex = 42
        Me.btnResetMax.Text = "Max"
        Me.btnResetMax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnResetMax.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.nudScanList)
        Me.GroupBox10.Controls.Add(Me.btnSaveAnalogIn2)
        Me.GroupBox10.Controls.Add(Me.Label55)
        Me.GroupBox10.Controls.Add(Me.btnScanListRemove)
        Me.GroupBox10.Controls.Add(Me.btnScanListAdd)
        Me.GroupBox10.Controls.Add(Me.Label54)
        Me.GroupBox10.Controls.Add(Me.lstScanList)
        Me.GroupBox10.Controls.Add(Me.cboSampleSize)
        Me.GroupBox10.Controls.Add(Me.Label53)
        Me.GroupBox10.Controls.Add(Me.Label52)
        Me.GroupBox10.Controls.Add(Me.cbSampleRate)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(226, 6)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(128, 234)
        Me.GroupBox10.TabIndex = 71
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Buffer Scan Settings"
        '
        'nudScanList
        '
        Me.nudScanList.Location = New System.Drawing.Point(10, 106)
        Me.nudScanList.Maximum = New Decimal(New Integer() {11, 0, 0, 0})
        Me.nudScanList.Name = "nudScanList"
        Me.nudScanList.Size = New System.Drawing.Size(40, 20)
        Me.nudScanList.TabIndex = 87
        '
        'btnSaveAnalogIn2
        '
        Me.btnSaveAnalogIn2.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveAnalogIn2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSaveAnalogIn2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaveAnalogIn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveAnalogIn2.Image = My.Resources.Resources.Save
        Me.btnSaveAnalogIn2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveAnalogIn2.Location = New System.Drawing.Point(9, 194)
        Me.btnSaveAnalogIn2.Name = "btnSaveAnalogIn2"
        Me.btnSaveAnalogIn2.Size = New System.Drawing.Size(58, 30)
        Me.btnSaveAnalogIn2.TabIndex = 41
        Me.btnSaveAnalogIn2.Text = "Save"
        Me.btnSaveAnalogIn2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveAnalogIn2.UseVisualStyleBackColor = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(6, 87)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(34, 13)
        Me.Label55.TabIndex = 86
        Me.Label55.Text = "Ch #"
        '
        'btnScanListRemove
        '
        Me.btnScanListRemove.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnScanListRemove.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnScanListRemove.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScanListRemove.ForeColor = System.Drawing.Color.Red
        Me.btnScanListRemove.Image = My.Resources.Resources.Minus
        Me.btnScanListRemove.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnScanListRemove.Location = New System.Drawing.Point(9, 158)
        Me.btnScanListRemove.Name = "btnScanListRemove"
        Me.btnScanListRemove.Size = New System.Drawing.Size(52, 25)
        Me.btnScanListRemove.TabIndex = 40
        Me.btnScanListRemove.Text = "Del"
        Me.btnScanListRemove.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnScanListRemove.UseVisualStyleBackColor = False
        '
        'btnScanListAdd
        '
        Me.btnScanListAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnScanListAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScanListAdd.ForeColor = System.Drawing.Color.Green
        Me.btnScanListAdd.Image = My.Resources.Resources.Plus
        Me.btnScanListAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnScanListAdd.Location = New System.Drawing.Point(9, 130)
        Me.btnScanListAdd.Name = "btnScanListAdd"
        Me.btnScanListAdd.Size = New System.Drawing.Size(52, 25)
        Me.btnScanListAdd.TabIndex = 39
        Me.btnScanListAdd.Text = "Add"
        Me.btnScanListAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnScanListAdd.UseVisualStyleBackColor = True
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(65, 85)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(60, 13)
        Me.Label54.TabIndex = 80
        Me.Label54.Text = "Scan List"
        '
        'lstScanList
        '
        Me.lstScanList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstScanList.FormattingEnabled = True
        Me.lstScanList.Location = New System.Drawing.Point(75, 101)
        Me.lstScanList.Name = "lstScanList"
        Me.lstScanList.Size = New System.Drawing.Size(38, 121)
        Me.lstScanList.TabIndex = 79
        '
        'cboSampleSize
        '
        Me.cboSampleSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSampleSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSampleSize.FormattingEnabled = True
        Me.cboSampleSize.Items.AddRange(New Object() {"1", "5", "10", "20", "40", "60", "80", "100", "200", "256"})
        Me.cboSampleSize.Location = New System.Drawing.Point(71, 58)
        Me.cboSampleSize.Name = "cboSampleSize"
        Me.cboSampleSize.Size = New System.Drawing.Size(51, 21)
        Me.cboSampleSize.TabIndex = 37
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(6, 61)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(48, 13)
        Me.Label53.TabIndex = 77
        Me.Label53.Text = "Size ks"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(6, 37)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(64, 13)
        Me.Label52.TabIndex = 76
        Me.Label52.Text = "Rate ksps"
        '
        'cbSampleRate
        '
        Me.cbSampleRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSampleRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSampleRate.FormattingEnabled = True
        Me.cbSampleRate.Items.AddRange(New Object() {"6", "10", "20", "40", "60", "80", "100"})
        Me.cbSampleRate.Location = New System.Drawing.Point(71, 34)
        Me.cbSampleRate.Name = "cbSampleRate"
        Me.cbSampleRate.Size = New System.Drawing.Size(51, 21)
        Me.cbSampleRate.TabIndex = 36
        '
        'gbAINCal
        '
        Me.gbAINCal.Controls.Add(Me.nudAnalogInCal)
        Me.gbAINCal.Controls.Add(Me.lblAnalogInOffset)
        Me.gbAINCal.Controls.Add(Me.btnAnalogInOffset)
        Me.gbAINCal.Controls.Add(Me.lblAnalogInGain)
        Me.gbAINCal.Controls.Add(Me.btnAnalogInGain)
        Me.gbAINCal.Controls.Add(Me.Label41)
        Me.gbAINCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbAINCal.Location = New System.Drawing.Point(359, 129)
        Me.gbAINCal.Name = "gbAINCal"
        Me.gbAINCal.Size = New System.Drawing.Size(101, 111)
        Me.gbAINCal.TabIndex = 72
        Me.gbAINCal.TabStop = False
        Me.gbAINCal.Text = "Analog Input Calibration"
        '
        'nudAnalogInCal
        '
        Me.nudAnalogInCal.Location = New System.Drawing.Point(46, 30)
        Me.nudAnalogInCal.Maximum = New Decimal(New Integer() {11, 0, 0, 0})
        Me.nudAnalogInCal.Name = "nudAnalogInCal"
        Me.nudAnalogInCal.Size = New System.Drawing.Size(40, 20)
        Me.nudAnalogInCal.TabIndex = 88
        '
        'lblAnalogInOffset
        '
        Me.lblAnalogInOffset.AutoSize = True
        Me.lblAnalogInOffset.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblAnalogInOffset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAnalogInOffset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnalogInOffset.ForeColor = System.Drawing.Color.Blue
        Me.lblAnalogInOffset.Location = New System.Drawing.Point(6, 57)
        Me.lblAnalogInOffset.Name = "lblAnalogInOffset"
        Me.lblAnalogInOffset.Size = New System.Drawing.Size(34, 18)
        Me.lblAnalogInOffset.TabIndex = 64
        Me.lblAnalogInOffset.Text = "512"
        '
        'btnAnalogInOffset
        '
        Me.btnAnalogInOffset.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnalogInOffset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnalogInOffset.Location = New System.Drawing.Point(44, 56)
        Me.btnAnalogInOffset.Name = "btnAnalogInOffset"
        Me.btnAnalogInOffset.Size = New System.Drawing.Size(51, 23)
        Me.btnAnalogInOffset.TabIndex = 63
        Me.btnAnalogInOffset.Text = "Offset"
        Me.btnAnalogInOffset.UseVisualStyleBackColor = True
        '
        'lblAnalogInGain
        '
        Me.lblAnalogInGain.AutoSize = True
        Me.lblAnalogInGain.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblAnalogInGain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAnalogInGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnalogInGain.ForeColor = System.Drawing.Color.Blue
        Me.lblAnalogInGain.Location = New System.Drawing.Point(6, 85)
        Me.lblAnalogInGain.Name = "lblAnalogInGain"
        Me.lblAnalogInGain.Size = New System.Drawing.Size(34, 18)
        Me.lblAnalogInGain.TabIndex = 62
        Me.lblAnalogInGain.Text = "512"
        '
        'btnAnalogInGain
        '
        Me.btnAnalogInGain.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnalogInGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnalogInGain.Location = New System.Drawing.Point(44, 82)
        Me.btnAnalogInGain.Name = "btnAnalogInGain"
        Me.btnAnalogInGain.Size = New System.Drawing.Size(51, 23)
        Me.btnAnalogInGain.TabIndex = 61
        Me.btnAnalogInGain.Text = "Gain"
        Me.btnAnalogInGain.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(6, 32)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(34, 13)
        Me.Label41.TabIndex = 55
        Me.Label41.Text = "Ch #"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.nudAlarmAnalog)
        Me.GroupBox2.Controls.Add(Me.GroupBox9)
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Controls.Add(Me.btnSaveAnalogAlarm)
        Me.GroupBox2.Controls.Add(Me.btnAlarmReset)
        Me.GroupBox2.Controls.Add(Me.btnSetAlarm)
        Me.GroupBox2.Controls.Add(Me.cboAlarmTrigger)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.cboAlarmMode)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(465, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(355, 233)
        Me.GroupBox2.TabIndex = 73
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Alarm Setup"
        '
        'nudAlarmAnalog
        '
        Me.nudAlarmAnalog.Location = New System.Drawing.Point(6, 31)
        Me.nudAlarmAnalog.Maximum = New Decimal(New Integer() {11, 0, 0, 0})
        Me.nudAlarmAnalog.Name = "nudAlarmAnalog"
        Me.nudAlarmAnalog.Size = New System.Drawing.Size(81, 20)
        Me.nudAlarmAnalog.TabIndex = 115
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.cboHAOutChan)
        Me.GroupBox9.Controls.Add(Me.Label56)
        Me.GroupBox9.Controls.Add(Me.txtHTrip)
        Me.GroupBox9.Controls.Add(Me.txtHDefault)
        Me.GroupBox9.Controls.Add(Me.Label13)
        Me.GroupBox9.Controls.Add(Me.Label10)
        Me.GroupBox9.Controls.Add(Me.rbHAAnlg)
        Me.GroupBox9.Controls.Add(Me.rbHADig)
        Me.GroupBox9.Controls.Add(Me.rbHAReg)
        Me.GroupBox9.Controls.Add(Me.Label57)
        Me.GroupBox9.Controls.Add(Me.Label58)
        Me.GroupBox9.Controls.Add(Me.Label59)
        Me.GroupBox9.Controls.Add(Me.Label60)
        Me.GroupBox9.Controls.Add(Me.txtLDB)
        Me.GroupBox9.Controls.Add(Me.txtAlarmLLimit)
        Me.GroupBox9.Controls.Add(Me.txtHDB)
        Me.GroupBox9.Controls.Add(Me.txtAlarmHLimit)
        Me.GroupBox9.Location = New System.Drawing.Point(93, 114)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(255, 100)
        Me.GroupBox9.TabIndex = 114
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "High - Low Limits (V)"
        '
        'cboHAOutChan
        '
        Me.cboHAOutChan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHAOutChan.FormattingEnabled = True
        Me.cboHAOutChan.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cboHAOutChan.Location = New System.Drawing.Point(216, 71)
        Me.cboHAOutChan.Name = "cboHAOutChan"
        Me.cboHAOutChan.Size = New System.Drawing.Size(34, 21)
        Me.cboHAOutChan.TabIndex = 121
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(181, 75)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(34, 13)
        Me.Label56.TabIndex = 120
        Me.Label56.Text = "Ch #"
        '
        'txtHTrip
        '
        Me.txtHTrip.Location = New System.Drawing.Point(143, 72)
        Me.txtHTrip.Name = "txtHTrip"
        Me.txtHTrip.Size = New System.Drawing.Size(32, 20)
        Me.txtHTrip.TabIndex = 119
        Me.txtHTrip.Text = "1"
        '
        'txtHDefault
        '
        Me.txtHDefault.Location = New System.Drawing.Point(58, 72)
        Me.txtHDefault.Name = "txtHDefault"
        Me.txtHDefault.Size = New System.Drawing.Size(32, 20)
        Me.txtHDefault.TabIndex = 118
        Me.txtHDefault.Text = "0"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(92, 75)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(51, 13)
        Me.Label13.TabIndex = 117
        Me.Label13.Text = "Trip Val"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(4, 75)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 13)
        Me.Label10.TabIndex = 116
        Me.Label10.Text = "Deft Val"
        '
        'rbHAAnlg
        '
        Me.rbHAAnlg.AutoSize = True
        Me.rbHAAnlg.Location = New System.Drawing.Point(162, 49)
        Me.rbHAAnlg.Name = "rbHAAnlg"
        Me.rbHAAnlg.Size = New System.Drawing.Size(74, 17)
        Me.rbHAAnlg.TabIndex = 115
        Me.rbHAAnlg.Text = "Anlg Out"
        Me.rbHAAnlg.UseVisualStyleBackColor = True
        '
        'rbHADig
        '
        Me.rbHADig.AutoSize = True
        Me.rbHADig.Location = New System.Drawing.Point(162, 31)
        Me.rbHADig.Name = "rbHADig"
        Me.rbHADig.Size = New System.Drawing.Size(68, 17)
        Me.rbHADig.TabIndex = 114
        Me.rbHADig.Text = "Dig Out"
        Me.rbHADig.UseVisualStyleBackColor = True
        '
        'rbHAReg
        '
        Me.rbHAReg.AutoSize = True
        Me.rbHAReg.Checked = True
        Me.rbHAReg.Location = New System.Drawing.Point(162, 13)
        Me.rbHAReg.Name = "rbHAReg"
        Me.rbHAReg.Size = New System.Drawing.Size(72, 17)
        Me.rbHAReg.TabIndex = 113
        Me.rbHAReg.TabStop = True
        Me.rbHAReg.Text = "Register"
        Me.rbHAReg.UseVisualStyleBackColor = True
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(4, 46)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(37, 13)
        Me.Label57.TabIndex = 100
        Me.Label57.Text = "H DB"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(85, 48)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(35, 13)
        Me.Label58.TabIndex = 99
        Me.Label58.Text = "L DB"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(85, 22)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(30, 13)
        Me.Label59.TabIndex = 98
        Me.Label59.Text = "Low"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(5, 22)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(33, 13)
        Me.Label60.TabIndex = 97
        Me.Label60.Text = "High"
        '
        'txtLDB
        '
        Me.txtLDB.Location = New System.Drawing.Point(121, 45)
        Me.txtLDB.Name = "txtLDB"
        Me.txtLDB.Size = New System.Drawing.Size(32, 20)
        Me.txtLDB.TabIndex = 58
        Me.txtLDB.Text = "0"
        '
        'txtAlarmLLimit
        '
        Me.txtAlarmLLimit.Location = New System.Drawing.Point(121, 19)
        Me.txtAlarmLLimit.Name = "txtAlarmLLimit"
        Me.txtAlarmLLimit.Size = New System.Drawing.Size(32, 20)
        Me.txtAlarmLLimit.TabIndex = 57
        Me.txtAlarmLLimit.Text = "0"
        '
        'txtHDB
        '
        Me.txtHDB.Location = New System.Drawing.Point(44, 43)
        Me.txtHDB.Name = "txtHDB"
        Me.txtHDB.Size = New System.Drawing.Size(32, 20)
        Me.txtHDB.TabIndex = 56
        Me.txtHDB.Text = "0"
        '
        'txtAlarmHLimit
        '
        Me.txtAlarmHLimit.Location = New System.Drawing.Point(44, 19)
        Me.txtAlarmHLimit.Name = "txtAlarmHLimit"
        Me.txtAlarmHLimit.Size = New System.Drawing.Size(32, 20)
        Me.txtAlarmHLimit.TabIndex = 55
        Me.txtAlarmHLimit.Text = "5"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboHHAOutChan)
        Me.GroupBox1.Controls.Add(Me.Label61)
        Me.GroupBox1.Controls.Add(Me.txtHHTrip)
        Me.GroupBox1.Controls.Add(Me.txtHHDefault)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.Label51)
        Me.GroupBox1.Controls.Add(Me.rbHHAAnlg)
        Me.GroupBox1.Controls.Add(Me.rbHHADig)
        Me.GroupBox1.Controls.Add(Me.rbHHAReg)
        Me.GroupBox1.Controls.Add(Me.Label62)
        Me.GroupBox1.Controls.Add(Me.Label63)
        Me.GroupBox1.Controls.Add(Me.Label64)
        Me.GroupBox1.Controls.Add(Me.Label65)
        Me.GroupBox1.Controls.Add(Me.txtLLDB)
        Me.GroupBox1.Controls.Add(Me.txtAlarmLLLimit)
        Me.GroupBox1.Controls.Add(Me.txtHHDB)
        Me.GroupBox1.Controls.Add(Me.txtAlarmHHLimit)
        Me.GroupBox1.Location = New System.Drawing.Point(93, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(255, 100)
        Me.GroupBox1.TabIndex = 113
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "High-High Low-Low Limits (V)"
        '
        'cboHHAOutChan
        '
        Me.cboHHAOutChan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHHAOutChan.FormattingEnabled = True
        Me.cboHHAOutChan.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cboHHAOutChan.Location = New System.Drawing.Point(216, 73)
        Me.cboHHAOutChan.Name = "cboHHAOutChan"
        Me.cboHHAOutChan.Size = New System.Drawing.Size(34, 21)
        Me.cboHHAOutChan.TabIndex = 125
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(181, 77)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(34, 13)
        Me.Label61.TabIndex = 124
        Me.Label61.Text = "Ch #"
        '
        'txtHHTrip
        '
        Me.txtHHTrip.Location = New System.Drawing.Point(143, 74)
        Me.txtHHTrip.Name = "txtHHTrip"
        Me.txtHHTrip.Size = New System.Drawing.Size(32, 20)
        Me.txtHHTrip.TabIndex = 123
        Me.txtHHTrip.Text = "1"
        '
        'txtHHDefault
        '
        Me.txtHHDefault.Location = New System.Drawing.Point(58, 74)
        Me.txtHHDefault.Name = "txtHHDefault"
        Me.txtHHDefault.Size = New System.Drawing.Size(32, 20)
        Me.txtHHDefault.TabIndex = 122
        Me.txtHHDefault.Text = "0"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(92, 77)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(51, 13)
        Me.Label37.TabIndex = 121
        Me.Label37.Text = "Trip Val"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(4, 77)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(53, 13)
        Me.Label51.TabIndex = 120
        Me.Label51.Text = "Deft Val"
        '
        'rbHHAAnlg
        '
        Me.rbHHAAnlg.AutoSize = True
        Me.rbHHAAnlg.Location = New System.Drawing.Point(175, 49)
        Me.rbHHAAnlg.Name = "rbHHAAnlg"
        Me.rbHHAAnlg.Size = New System.Drawing.Size(74, 17)
        Me.rbHHAAnlg.TabIndex = 112
        Me.rbHHAAnlg.Text = "Anlg Out"
        Me.rbHHAAnlg.UseVisualStyleBackColor = True
        '
        'rbHHADig
        '
        Me.rbHHADig.AutoSize = True
        Me.rbHHADig.Location = New System.Drawing.Point(175, 31)
        Me.rbHHADig.Name = "rbHHADig"
        Me.rbHHADig.Size = New System.Drawing.Size(68, 17)
        Me.rbHHADig.TabIndex = 111
        Me.rbHHADig.Text = "Dig Out"
        Me.rbHHADig.UseVisualStyleBackColor = True
        '
        'rbHHAReg
        '
        Me.rbHHAReg.AutoSize = True
        Me.rbHHAReg.Checked = True
        Me.rbHHAReg.Location = New System.Drawing.Point(175, 13)
        Me.rbHHAReg.Name = "rbHHAReg"
        Me.rbHHAReg.Size = New System.Drawing.Size(72, 17)
        Me.rbHHAReg.TabIndex = 110
        Me.rbHHAReg.TabStop = True
        Me.rbHHAReg.Text = "Register"
        Me.rbHHAReg.UseVisualStyleBackColor = True
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(5, 46)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(46, 13)
        Me.Label62.TabIndex = 109
        Me.Label62.Text = "HH DB"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(92, 48)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(42, 13)
        Me.Label63.TabIndex = 108
        Me.Label63.Text = "LL DB"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(106, 22)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(25, 13)
        Me.Label64.TabIndex = 107
        Me.Label64.Text = "L-L"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(19, 22)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(29, 13)
        Me.Label65.TabIndex = 106
        Me.Label65.Text = "H-H"
        '
        'txtLLDB
        '
        Me.txtLLDB.Location = New System.Drawing.Point(137, 45)
        Me.txtLLDB.Name = "txtLLDB"
        Me.txtLLDB.Size = New System.Drawing.Size(32, 20)
        Me.txtLLDB.TabIndex = 54
        Me.txtLLDB.Text = "0"
        '
        'txtAlarmLLLimit
        '
        Me.txtAlarmLLLimit.Location = New System.Drawing.Point(137, 19)
        Me.txtAlarmLLLimit.Name = "txtAlarmLLLimit"
        Me.txtAlarmLLLimit.Size = New System.Drawing.Size(32, 20)
        Me.txtAlarmLLLimit.TabIndex = 53
        Me.txtAlarmLLLimit.Text = "0"
        '
        'txtHHDB
        '
        Me.txtHHDB.Location = New System.Drawing.Point(54, 43)
        Me.txtHHDB.Name = "txtHHDB"
        Me.txtHHDB.Size = New System.Drawing.Size(32, 20)
        Me.txtHHDB.TabIndex = 52
        Me.txtHHDB.Text = "0"
        '
        'txtAlarmHHLimit
        '
        Me.txtAlarmHHLimit.Location = New System.Drawing.Point(54, 19)
        Me.txtAlarmHHLimit.Name = "txtAlarmHHLimit"
        Me.txtAlarmHHLimit.Size = New System.Drawing.Size(32, 20)
        Me.txtAlarmHHLimit.TabIndex = 51
        Me.txtAlarmHHLimit.Text = "5"
        '
        'btnSaveAnalogAlarm
        '
        Me.btnSaveAnalogAlarm.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveAnalogAlarm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSaveAnalogAlarm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaveAnalogAlarm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveAnalogAlarm.Image = My.Resources.Resources.Save
        Me.btnSaveAnalogAlarm.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveAnalogAlarm.Location = New System.Drawing.Point(6, 198)
        Me.btnSaveAnalogAlarm.Name = "btnSaveAnalogAlarm"
        Me.btnSaveAnalogAlarm.Size = New System.Drawing.Size(64, 30)
        Me.btnSaveAnalogAlarm.TabIndex = 60
        Me.btnSaveAnalogAlarm.Text = "Save"
        Me.btnSaveAnalogAlarm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveAnalogAlarm.UseVisualStyleBackColor = False
        '
        'btnAlarmReset
        '
        Me.btnAlarmReset.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAlarmReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAlarmReset.Image = My.Resources.Resources.EditUndo
        Me.btnAlarmReset.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAlarmReset.Location = New System.Drawing.Point(6, 170)
        Me.btnAlarmReset.Name = "btnAlarmReset"
        Me.btnAlarmReset.Size = New System.Drawing.Size(64, 26)
        Me.btnAlarmReset.TabIndex = 61
        Me.btnAlarmReset.Text = "Reset"
        Me.btnAlarmReset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAlarmReset.UseVisualStyleBackColor = True
        '
        'btnSetAlarm
        '
        Me.btnSetAlarm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSetAlarm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetAlarm.Image = My.Resources.Resources.Start
        Me.btnSetAlarm.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSetAlarm.Location = New System.Drawing.Point(6, 142)
        Me.btnSetAlarm.Name = "btnSetAlarm"
        Me.btnSetAlarm.Size = New System.Drawing.Size(53, 26)
        Me.btnSetAlarm.TabIndex = 59
        Me.btnSetAlarm.Text = "Set"
        Me.btnSetAlarm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSetAlarm.UseVisualStyleBackColor = True
        '
        'cboAlarmTrigger
        '
        Me.cboAlarmTrigger.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAlarmTrigger.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAlarmTrigger.FormattingEnabled = True
        Me.cboAlarmTrigger.Items.AddRange(New Object() {"H", "L", "H-L", "H, H-H", "L, L-L", "H,L,H-H,L-L"})
        Me.cboAlarmTrigger.Location = New System.Drawing.Point(6, 114)
        Me.cboAlarmTrigger.Name = "cboAlarmTrigger"
        Me.cboAlarmTrigger.Size = New System.Drawing.Size(81, 21)
        Me.cboAlarmTrigger.TabIndex = 47
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 98)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 13)
        Me.Label9.TabIndex = 59
        Me.Label9.Text = "Alarm Limit"
        '
        'cboAlarmMode
        '
        Me.cboAlarmMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAlarmMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAlarmMode.FormattingEnabled = True
        Me.cboAlarmMode.Items.AddRange(New Object() {"Tracking", "Latched"})
        Me.cboAlarmMode.Location = New System.Drawing.Point(6, 72)
        Me.cboAlarmMode.Name = "cboAlarmMode"
        Me.cboAlarmMode.Size = New System.Drawing.Size(81, 21)
        Me.cboAlarmMode.TabIndex = 46
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 56)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 13)
        Me.Label7.TabIndex = 57
        Me.Label7.Text = "Alarm Type"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 13)
        Me.Label6.TabIndex = 54
        Me.Label6.Text = "Alarm Ch #"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.ckCJCEnable)
        Me.GroupBox6.Controls.Add(Me.nudAnalogIn)
        Me.GroupBox6.Controls.Add(Me.btnSaveAnalogIn)
        Me.GroupBox6.Controls.Add(Me.txtAvgWeight)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Controls.Add(Me.cboCJCType)
        Me.GroupBox6.Controls.Add(Me.Label4)
        Me.GroupBox6.Controls.Add(Me.lstAnalogInConfig)
        Me.GroupBox6.Controls.Add(Me.btnAnalogChannelConfig)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(214, 234)
        Me.GroupBox6.TabIndex = 70
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Analog Input Channel"
        '
        'ckCJCEnable
        '
        Me.ckCJCEnable.AutoSize = True
        Me.ckCJCEnable.Location = New System.Drawing.Point(7, 98)
        Me.ckCJCEnable.Name = "ckCJCEnable"
        Me.ckCJCEnable.Size = New System.Drawing.Size(91, 17)
        Me.ckCJCEnable.TabIndex = 89
        Me.ckCJCEnable.Text = "CJC Enable"
        Me.ckCJCEnable.UseVisualStyleBackColor = True
        '
        'nudAnalogIn
        '
        Me.nudAnalogIn.Location = New System.Drawing.Point(48, 27)
        Me.nudAnalogIn.Maximum = New Decimal(New Integer() {11, 0, 0, 0})
        Me.nudAnalogIn.Name = "nudAnalogIn"
        Me.nudAnalogIn.Size = New System.Drawing.Size(40, 20)
        Me.nudAnalogIn.TabIndex = 88
        '
        'btnSaveAnalogIn
        '
        Me.btnSaveAnalogIn.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveAnalogIn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSaveAnalogIn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaveAnalogIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveAnalogIn.Image = My.Resources.Resources.Save
        Me.btnSaveAnalogIn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveAnalogIn.Location = New System.Drawing.Point(6, 201)
        Me.btnSaveAnalogIn.Name = "btnSaveAnalogIn"
        Me.btnSaveAnalogIn.Size = New System.Drawing.Size(58, 30)
        Me.btnSaveAnalogIn.TabIndex = 35
        Me.btnSaveAnalogIn.Text = "Save"
        Me.btnSaveAnalogIn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveAnalogIn.UseVisualStyleBackColor = False
        '
        'txtAvgWeight
        '
        Me.txtAvgWeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAvgWeight.Location = New System.Drawing.Point(7, 66)
        Me.txtAvgWeight.Name = "txtAvgWeight"
        Me.txtAvgWeight.Size = New System.Drawing.Size(46, 21)
        Me.txtAvgWeight.TabIndex = 31
        Me.txtAvgWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(7, 50)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(73, 13)
        Me.Label14.TabIndex = 59
        Me.Label14.Text = "Avg Weight"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 118)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 13)
        Me.Label5.TabIndex = 47
        Me.Label5.Text = "Model Number"
        '
        'cboCJCType
        '
        Me.cboCJCType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCJCType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCJCType.FormattingEnabled = True
        Me.cboCJCType.Items.AddRange(New Object() {"None", "8B37J", "8B37K", "8B37T", "8B37R", "8B37S", "8B47J-01", "8B47J-02", "8B47J-03", "8B47J-12", "8B47K-04", "8B47K-05", "8B47K-13", "8B47K-14", "8B47T-06", "8B47T-07"})
        Me.cboCJCType.Location = New System.Drawing.Point(6, 134)
        Me.cboCJCType.Name = "cboCJCType"
        Me.cboCJCType.Size = New System.Drawing.Size(92, 21)
        Me.cboCJCType.TabIndex = 33
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(98, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 13)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "Ch #, TC in Model"
        '
        'lstAnalogInConfig
        '
        Me.lstAnalogInConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstAnalogInConfig.FormattingEnabled = True
        Me.lstAnalogInConfig.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.lstAnalogInConfig.Location = New System.Drawing.Point(105, 32)
        Me.lstAnalogInConfig.Name = "lstAnalogInConfig"
        Me.lstAnalogInConfig.Size = New System.Drawing.Size(102, 160)
        Me.lstAnalogInConfig.TabIndex = 56
        '
        'btnAnalogChannelConfig
        '
        Me.btnAnalogChannelConfig.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnalogChannelConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnalogChannelConfig.Image = My.Resources.Resources.Start
        Me.btnAnalogChannelConfig.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAnalogChannelConfig.Location = New System.Drawing.Point(6, 170)
        Me.btnAnalogChannelConfig.Name = "btnAnalogChannelConfig"
        Me.btnAnalogChannelConfig.Size = New System.Drawing.Size(55, 26)
        Me.btnAnalogChannelConfig.TabIndex = 34
        Me.btnAnalogChannelConfig.Text = "Set"
        Me.btnAnalogChannelConfig.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAnalogChannelConfig.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 13)
        Me.Label3.TabIndex = 53
        Me.Label3.Text = "Ch #"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.grpDIOGeneral)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(827, 248)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Digital Input/Output "
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnResetDAlarm)
        Me.GroupBox4.Controls.Add(Me.Label42)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Controls.Add(Me.txtHLDB)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.txtLLimit)
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.txtHLimit)
        Me.GroupBox4.Controls.Add(Me.Label44)
        Me.GroupBox4.Controls.Add(Me.Label43)
        Me.GroupBox4.Controls.Add(Me.txtHHLLDB)
        Me.GroupBox4.Controls.Add(Me.btnSaveDIOAlarm)
        Me.GroupBox4.Controls.Add(Me.Label45)
        Me.GroupBox4.Controls.Add(Me.btnSetDAlarm)
        Me.GroupBox4.Controls.Add(Me.txtLLLimit)
        Me.GroupBox4.Controls.Add(Me.Label30)
        Me.GroupBox4.Controls.Add(Me.Label46)
        Me.GroupBox4.Controls.Add(Me.cboAlarmType)
        Me.GroupBox4.Controls.Add(Me.txtHHLimit)
        Me.GroupBox4.Controls.Add(Me.Label29)
        Me.GroupBox4.Controls.Add(Me.cboAlarmOutput)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.cboAlarmLimit)
        Me.GroupBox4.Controls.Add(Me.Label26)
        Me.GroupBox4.Controls.Add(Me.cboAlarm)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.cboCounter)
        Me.GroupBox4.Controls.Add(Me.cboSpecialFunction)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(269, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(395, 213)
        Me.GroupBox4.TabIndex = 55
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Digital Special Function Alarms"
        '
        'btnResetDAlarm
        '
        Me.btnResetDAlarm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnResetDAlarm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnResetDAlarm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResetDAlarm.Image = My.Resources.Resources.EditUndo
        Me.btnResetDAlarm.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnResetDAlarm.Location = New System.Drawing.Point(302, 130)
        Me.btnResetDAlarm.Name = "btnResetDAlarm"
        Me.btnResetDAlarm.Size = New System.Drawing.Size(64, 26)
        Me.btnResetDAlarm.TabIndex = 21
        Me.btnResetDAlarm.Text = "Reset"
        Me.btnResetDAlarm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnResetDAlarm.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(10, 105)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(104, 13)
        Me.Label42.TabIndex = 95
        Me.Label42.Text = "High - Low Limits"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(10, 178)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(24, 13)
        Me.Label25.TabIndex = 94
        Me.Label25.Text = "DB"
        '
        'txtHLDB
        '
        Me.txtHLDB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHLDB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtHLDB.Location = New System.Drawing.Point(44, 175)
        Me.txtHLDB.Name = "txtHLDB"
        Me.txtHLDB.Size = New System.Drawing.Size(47, 20)
        Me.txtHLDB.TabIndex = 15
        Me.txtHLDB.Text = "0"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(10, 152)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(30, 13)
        Me.Label24.TabIndex = 92
        Me.Label24.Text = "Low"
        '
        'txtLLimit
        '
        Me.txtLLimit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLLimit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtLLimit.Location = New System.Drawing.Point(44, 149)
        Me.txtLLimit.Name = "txtLLimit"
        Me.txtLLimit.Size = New System.Drawing.Size(66, 20)
        Me.txtLLimit.TabIndex = 14
        Me.txtLLimit.Text = "0"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(10, 126)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(33, 13)
        Me.Label23.TabIndex = 90
        Me.Label23.Text = "High"
        '
        'txtHLimit
        '
        Me.txtHLimit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHLimit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtHLimit.Location = New System.Drawing.Point(44, 123)
        Me.txtHLimit.Name = "txtHLimit"
        Me.txtHLimit.Size = New System.Drawing.Size(66, 20)
        Me.txtHLimit.TabIndex = 13
        Me.txtHLimit.Text = "0"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(140, 178)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(24, 13)
        Me.Label44.TabIndex = 87
        Me.Label44.Text = "DB"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(120, 105)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(157, 13)
        Me.Label43.TabIndex = 88
        Me.Label43.Text = "High-High  Low-Low Limits"
        '
        'txtHHLLDB
        '
        Me.txtHHLLDB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHHLLDB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtHHLLDB.Location = New System.Drawing.Point(174, 175)
        Me.txtHHLLDB.Name = "txtHHLLDB"
        Me.txtHHLLDB.Size = New System.Drawing.Size(47, 20)
        Me.txtHHLLDB.TabIndex = 18
        Me.txtHHLLDB.Text = "0"
        '
        'btnSaveDIOAlarm
        '
        Me.btnSaveDIOAlarm.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveDIOAlarm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSaveDIOAlarm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaveDIOAlarm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveDIOAlarm.Image = My.Resources.Resources.Save
        Me.btnSaveDIOAlarm.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveDIOAlarm.Location = New System.Drawing.Point(302, 160)
        Me.btnSaveDIOAlarm.Name = "btnSaveDIOAlarm"
        Me.btnSaveDIOAlarm.Size = New System.Drawing.Size(64, 30)
        Me.btnSaveDIOAlarm.TabIndex = 20
        Me.btnSaveDIOAlarm.Text = "Save"
        Me.btnSaveDIOAlarm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveDIOAlarm.UseVisualStyleBackColor = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(140, 152)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(30, 13)
        Me.Label45.TabIndex = 85
        Me.Label45.Text = "Low"
        '
        'btnSetDAlarm
        '
        Me.btnSetDAlarm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnSetDAlarm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSetDAlarm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetDAlarm.Image = My.Resources.Resources.Start
        Me.btnSetDAlarm.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSetDAlarm.Location = New System.Drawing.Point(302, 97)
        Me.btnSetDAlarm.Name = "btnSetDAlarm"
        Me.btnSetDAlarm.Size = New System.Drawing.Size(50, 30)
        Me.btnSetDAlarm.TabIndex = 19
        Me.btnSetDAlarm.Text = "Set"
        Me.btnSetDAlarm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSetDAlarm.UseVisualStyleBackColor = True
        '
        'txtLLLimit
        '
        Me.txtLLLimit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLLLimit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtLLLimit.Location = New System.Drawing.Point(174, 149)
        Me.txtLLLimit.Name = "txtLLLimit"
        Me.txtLLLimit.Size = New System.Drawing.Size(66, 20)
        Me.txtLLLimit.TabIndex = 17
        Me.txtLLLimit.Text = "0"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(10, 19)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(59, 13)
        Me.Label30.TabIndex = 78
        Me.Label30.Text = "Channels"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(140, 126)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(33, 13)
        Me.Label46.TabIndex = 83
        Me.Label46.Text = "High"
        '
        'cboAlarmType
        '
        Me.cboAlarmType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAlarmType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAlarmType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cboAlarmType.FormattingEnabled = True
        Me.cboAlarmType.Items.AddRange(New Object() {"Tracking", "Latched"})
        Me.cboAlarmType.Location = New System.Drawing.Point(278, 43)
        Me.cboAlarmType.Name = "cboAlarmType"
        Me.cboAlarmType.Size = New System.Drawing.Size(111, 21)
        Me.cboAlarmType.TabIndex = 10
        '
        'txtHHLimit
        '
        Me.txtHHLimit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHHLimit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtHHLimit.Location = New System.Drawing.Point(174, 123)
        Me.txtHHLimit.Name = "txtHHLimit"
        Me.txtHHLimit.Size = New System.Drawing.Size(66, 20)
        Me.txtHHLimit.TabIndex = 16
        Me.txtHHLimit.Text = "0"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(210, 48)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(70, 13)
        Me.Label29.TabIndex = 76
        Me.Label29.Text = "Alarm Type"
        '
        'cboAlarmOutput
        '
        Me.cboAlarmOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAlarmOutput.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAlarmOutput.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cboAlarmOutput.FormattingEnabled = True
        Me.cboAlarmOutput.Items.AddRange(New Object() {"Reg, Reg", "Reg, DL", "Reg, DH", "DL, Reg", "DL, DL", "DL, DH", "DH, Reg", "DH, DL", "DH, DH"})
        Me.cboAlarmOutput.Location = New System.Drawing.Point(278, 72)
        Me.cboAlarmOutput.Name = "cboAlarmOutput"
        Me.cboAlarmOutput.Size = New System.Drawing.Size(111, 21)
        Me.cboAlarmOutput.TabIndex = 12
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(210, 75)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(62, 13)
        Me.Label28.TabIndex = 74
        Me.Label28.Text = "Alarm Out"
        '
        'cboAlarmLimit
        '
        Me.cboAlarmLimit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAlarmLimit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAlarmLimit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cboAlarmLimit.FormattingEnabled = True
        Me.cboAlarmLimit.Items.AddRange(New Object() {"Low", "High", "High & Low", "Low, Low-Low", "High, High-High", "All Limits"})
        Me.cboAlarmLimit.Location = New System.Drawing.Point(86, 70)
        Me.cboAlarmLimit.Name = "cboAlarmLimit"
        Me.cboAlarmLimit.Size = New System.Drawing.Size(104, 21)
        Me.cboAlarmLimit.TabIndex = 11
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(10, 73)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(68, 13)
        Me.Label26.TabIndex = 72
        Me.Label26.Text = "Alarm Limit"
        '
        'cboAlarm
        '
        Me.cboAlarm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAlarm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAlarm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cboAlarm.FormattingEnabled = True
        Me.cboAlarm.Items.AddRange(New Object() {"None", "Pulse / Events Count", "Frequency", "RPM", "Positive Pulse Width", "Time Between Events"})
        Me.cboAlarm.Location = New System.Drawing.Point(56, 43)
        Me.cboAlarm.Name = "cboAlarm"
        Me.cboAlarm.Size = New System.Drawing.Size(134, 21)
        Me.cboAlarm.TabIndex = 9
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(10, 46)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(38, 13)
        Me.Label27.TabIndex = 70
        Me.Label27.Text = "Alarm"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(153, 19)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(56, 13)
        Me.Label21.TabIndex = 52
        Me.Label21.Text = "Function"
        '
        'cboCounter
        '
        Me.cboCounter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCounter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCounter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cboCounter.FormattingEnabled = True
        Me.cboCounter.Items.AddRange(New Object() {"Ch 0 - 3", "Ch 4 - 7"})
        Me.cboCounter.Location = New System.Drawing.Point(72, 16)
        Me.cboCounter.Name = "cboCounter"
        Me.cboCounter.Size = New System.Drawing.Size(73, 21)
        Me.cboCounter.TabIndex = 7
        '
        'cboSpecialFunction
        '
        Me.cboSpecialFunction.BackColor = System.Drawing.SystemColors.Window
        Me.cboSpecialFunction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpecialFunction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSpecialFunction.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cboSpecialFunction.FormattingEnabled = True
        Me.cboSpecialFunction.Items.AddRange(New Object() {"None", "Pulse/Freq Cntr", "Pulse/Freq Cntr Debnc", "Waveform Measurement", "Time Between Events"})
        Me.cboSpecialFunction.Location = New System.Drawing.Point(215, 16)
        Me.cboSpecialFunction.Name = "cboSpecialFunction"
        Me.cboSpecialFunction.Size = New System.Drawing.Size(174, 21)
        Me.cboSpecialFunction.TabIndex = 8
        '
        'grpDIOGeneral
        '
        Me.grpDIOGeneral.Controls.Add(Me.nudDIOChannel)
        Me.grpDIOGeneral.Controls.Add(Me.btnSaveDIODefault)
        Me.grpDIOGeneral.Controls.Add(Me.Label15)
        Me.grpDIOGeneral.Controls.Add(Me.Label68)
        Me.grpDIOGeneral.Controls.Add(Me.cboDIOconfig)
        Me.grpDIOGeneral.Controls.Add(Me.btnConfigDigitalChannel)
        Me.grpDIOGeneral.Controls.Add(Me.GroupBox5)
        Me.grpDIOGeneral.Controls.Add(Me.Label2)
        Me.grpDIOGeneral.Controls.Add(Me.lstDIOStatus)
        Me.grpDIOGeneral.Controls.Add(Me.Label1)
        Me.grpDIOGeneral.Controls.Add(Me.lstDIOConfig)
        Me.grpDIOGeneral.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpDIOGeneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDIOGeneral.Location = New System.Drawing.Point(6, 6)
        Me.grpDIOGeneral.Name = "grpDIOGeneral"
        Me.grpDIOGeneral.Size = New System.Drawing.Size(257, 213)
        Me.grpDIOGeneral.TabIndex = 41
        Me.grpDIOGeneral.TabStop = False
        Me.grpDIOGeneral.Text = "Digital Channel"
        '
        'nudDIOChannel
        '
        Me.nudDIOChannel.Location = New System.Drawing.Point(6, 32)
        Me.nudDIOChannel.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.nudDIOChannel.Name = "nudDIOChannel"
        Me.nudDIOChannel.Size = New System.Drawing.Size(40, 20)
        Me.nudDIOChannel.TabIndex = 89
        '
        'btnSaveDIODefault
        '
        Me.btnSaveDIODefault.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveDIODefault.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnSaveDIODefault.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaveDIODefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveDIODefault.Image = My.Resources.Resources.Save
        Me.btnSaveDIODefault.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveDIODefault.Location = New System.Drawing.Point(193, 26)
        Me.btnSaveDIODefault.Name = "btnSaveDIODefault"
        Me.btnSaveDIODefault.Size = New System.Drawing.Size(58, 30)
        Me.btnSaveDIODefault.TabIndex = 6
        Me.btnSaveDIODefault.Text = "Save"
        Me.btnSaveDIODefault.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveDIODefault.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(60, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(61, 13)
        Me.Label15.TabIndex = 51
        Me.Label15.Text = "Configure"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(6, 16)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(34, 13)
        Me.Label68.TabIndex = 50
        Me.Label68.Text = "Ch #"
        '
        'cboDIOconfig
        '
        Me.cboDIOconfig.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDIOconfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDIOconfig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cboDIOconfig.FormattingEnabled = True
        Me.cboDIOconfig.Items.AddRange(New Object() {"VACANT", "INPUT", "OUTPUT", "ALARM"})
        Me.cboDIOconfig.Location = New System.Drawing.Point(50, 32)
        Me.cboDIOconfig.Name = "cboDIOconfig"
        Me.cboDIOconfig.Size = New System.Drawing.Size(81, 21)
        Me.cboDIOconfig.TabIndex = 2
        '
        'btnConfigDigitalChannel
        '
        Me.btnConfigDigitalChannel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnConfigDigitalChannel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnConfigDigitalChannel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfigDigitalChannel.Image = My.Resources.Resources.Start
        Me.btnConfigDigitalChannel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConfigDigitalChannel.Location = New System.Drawing.Point(135, 26)
        Me.btnConfigDigitalChannel.Name = "btnConfigDigitalChannel"
        Me.btnConfigDigitalChannel.Size = New System.Drawing.Size(53, 30)
        Me.btnConfigDigitalChannel.TabIndex = 5
        Me.btnConfigDigitalChannel.Text = "Set"
        Me.btnConfigDigitalChannel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConfigDigitalChannel.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label31)
        Me.GroupBox5.Controls.Add(Me.cboDigitalOutput)
        Me.GroupBox5.Controls.Add(Me.btnToggOut)
        Me.GroupBox5.Location = New System.Drawing.Point(149, 102)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(89, 92)
        Me.GroupBox5.TabIndex = 20
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Digital Out Default"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(61, 34)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(22, 13)
        Me.Label31.TabIndex = 42
        Me.Label31.Text = "Ch"
        '
        'cboDigitalOutput
        '
        Me.cboDigitalOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDigitalOutput.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDigitalOutput.FormattingEnabled = True
        Me.cboDigitalOutput.Location = New System.Drawing.Point(16, 31)
        Me.cboDigitalOutput.Name = "cboDigitalOutput"
        Me.cboDigitalOutput.Size = New System.Drawing.Size(39, 21)
        Me.cboDigitalOutput.TabIndex = 3
        '
        'btnToggOut
        '
        Me.btnToggOut.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnToggOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnToggOut.Location = New System.Drawing.Point(16, 58)
        Me.btnToggOut.Name = "btnToggOut"
        Me.btnToggOut.Size = New System.Drawing.Size(63, 22)
        Me.btnToggOut.TabIndex = 4
        Me.btnToggOut.Text = "Toggle"
        Me.btnToggOut.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(102, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Default Status"
        '
        'lstDIOStatus
        '
        Me.lstDIOStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDIOStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lstDIOStatus.FormattingEnabled = True
        Me.lstDIOStatus.Location = New System.Drawing.Point(115, 86)
        Me.lstDIOStatus.Name = "lstDIOStatus"
        Me.lstDIOStatus.Size = New System.Drawing.Size(25, 108)
        Me.lstDIOStatus.TabIndex = 41
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "DIO Config"
        '
        'lstDIOConfig
        '
        Me.lstDIOConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDIOConfig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lstDIOConfig.FormattingEnabled = True
        Me.lstDIOConfig.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.lstDIOConfig.Location = New System.Drawing.Point(9, 86)
        Me.lstDIOConfig.Name = "lstDIOConfig"
        Me.lstDIOConfig.Size = New System.Drawing.Size(85, 108)
        Me.lstDIOConfig.TabIndex = 40
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(4, 4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(835, 274)
        Me.TabControl1.TabIndex = 59
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage5.Controls.Add(Me.lblFileSize)
        Me.TabPage5.Controls.Add(Me.Label85)
        Me.TabPage5.Controls.Add(Me.Label73)
        Me.TabPage5.Controls.Add(Me.Label70)
        Me.TabPage5.Controls.Add(Me.lblSDTime)
        Me.TabPage5.Controls.Add(Me.lblSDCardFree)
        Me.TabPage5.Controls.Add(Me.lblSDCardSize)
        Me.TabPage5.Controls.Add(Me.btnSDStartLog)
        Me.TabPage5.Controls.Add(Me.GroupBox18)
        Me.TabPage5.Controls.Add(Me.GroupBox17)
        Me.TabPage5.Controls.Add(Me.lblSDCardIn)
        Me.TabPage5.Controls.Add(Me.Label72)
        Me.TabPage5.Controls.Add(Me.Label69)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(827, 248)
        Me.TabPage5.TabIndex = 6
        Me.TabPage5.Text = "SD Memory"
        '
        'lblFileSize
        '
        Me.lblFileSize.AutoSize = True
        Me.lblFileSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileSize.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblFileSize.Location = New System.Drawing.Point(92, 87)
        Me.lblFileSize.Name = "lblFileSize"
        Me.lblFileSize.Size = New System.Drawing.Size(40, 13)
        Me.lblFileSize.TabIndex = 24
        Me.lblFileSize.Text = "00 kB"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(6, 87)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(82, 13)
        Me.Label85.TabIndex = 23
        Me.Label85.Text = "Max File Size"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label73.Location = New System.Drawing.Point(15, 197)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(326, 13)
        Me.Label73.TabIndex = 22
        Me.Label73.Text = "* This option is only available in the SLX300-xxU models"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label70.Location = New System.Drawing.Point(6, 109)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(78, 13)
        Me.Label70.TabIndex = 21
        Me.Label70.Text = "Time Left (s)"
        '
        'lblSDTime
        '
        Me.lblSDTime.AutoSize = True
        Me.lblSDTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSDTime.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblSDTime.Location = New System.Drawing.Point(92, 109)
        Me.lblSDTime.Name = "lblSDTime"
        Me.lblSDTime.Size = New System.Drawing.Size(58, 13)
        Me.lblSDTime.TabIndex = 20
        Me.lblSDTime.Text = "00.0 Sec"
        '
        'lblSDCardFree
        '
        Me.lblSDCardFree.AutoSize = True
        Me.lblSDCardFree.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSDCardFree.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblSDCardFree.Location = New System.Drawing.Point(92, 65)
        Me.lblSDCardFree.Name = "lblSDCardFree"
        Me.lblSDCardFree.Size = New System.Drawing.Size(37, 13)
        Me.lblSDCardFree.TabIndex = 18
        Me.lblSDCardFree.Text = "None"
        '
        'lblSDCardSize
        '
        Me.lblSDCardSize.AutoSize = True
        Me.lblSDCardSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSDCardSize.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblSDCardSize.Location = New System.Drawing.Point(92, 45)
        Me.lblSDCardSize.Name = "lblSDCardSize"
        Me.lblSDCardSize.Size = New System.Drawing.Size(37, 13)
        Me.lblSDCardSize.TabIndex = 17
        Me.lblSDCardSize.Text = "None"
        '
        'btnSDStartLog
        '
        Me.btnSDStartLog.BackColor = System.Drawing.Color.Lime
        Me.btnSDStartLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSDStartLog.Location = New System.Drawing.Point(18, 137)
        Me.btnSDStartLog.Name = "btnSDStartLog"
        Me.btnSDStartLog.Size = New System.Drawing.Size(80, 33)
        Me.btnSDStartLog.TabIndex = 0
        Me.btnSDStartLog.Text = "Start Log"
        Me.btnSDStartLog.UseVisualStyleBackColor = False
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.btnSDInterval)
        Me.GroupBox18.Controls.Add(Me.nudSDSampleQty)
        Me.GroupBox18.Controls.Add(Me.Label84)
        Me.GroupBox18.Controls.Add(Me.Label83)
        Me.GroupBox18.Controls.Add(Me.Label82)
        Me.GroupBox18.Controls.Add(Me.nudSDInterval)
        Me.GroupBox18.Controls.Add(Me.Label67)
        Me.GroupBox18.Controls.Add(Me.btnFileName)
        Me.GroupBox18.Controls.Add(Me.txtSDFile)
        Me.GroupBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox18.Location = New System.Drawing.Point(189, 16)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(226, 154)
        Me.GroupBox18.TabIndex = 16
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Log Interval and Samples"
        '
        'btnSDInterval
        '
        Me.btnSDInterval.Location = New System.Drawing.Point(62, 125)
        Me.btnSDInterval.Name = "btnSDInterval"
        Me.btnSDInterval.Size = New System.Drawing.Size(100, 23)
        Me.btnSDInterval.TabIndex = 4
        Me.btnSDInterval.Text = "Write Interval"
        Me.btnSDInterval.UseVisualStyleBackColor = True
        '
        'nudSDSampleQty
        '
        Me.nudSDSampleQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudSDSampleQty.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudSDSampleQty.Location = New System.Drawing.Point(78, 99)
        Me.nudSDSampleQty.Maximum = New Decimal(New Integer() {0, 1, 0, 0})
        Me.nudSDSampleQty.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudSDSampleQty.Name = "nudSDSampleQty"
        Me.nudSDSampleQty.Size = New System.Drawing.Size(97, 20)
        Me.nudSDSampleQty.TabIndex = 3
        Me.nudSDSampleQty.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(6, 101)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(66, 13)
        Me.Label84.TabIndex = 14
        Me.Label84.Text = "# Samples"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(165, 73)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(22, 13)
        Me.Label83.TabIndex = 13
        Me.Label83.Text = "ms"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(6, 73)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(50, 13)
        Me.Label82.TabIndex = 12
        Me.Label82.Text = "Interval"
        '
        'nudSDInterval
        '
        Me.nudSDInterval.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudSDInterval.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudSDInterval.Location = New System.Drawing.Point(62, 71)
        Me.nudSDInterval.Maximum = New Decimal(New Integer() {0, 1, 0, 0})
        Me.nudSDInterval.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nudSDInterval.Name = "nudSDInterval"
        Me.nudSDInterval.Size = New System.Drawing.Size(97, 20)
        Me.nudSDInterval.TabIndex = 2
        Me.nudSDInterval.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(6, 21)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(63, 13)
        Me.Label67.TabIndex = 1
        Me.Label67.Text = "File Name"
        '
        'btnFileName
        '
        Me.btnFileName.Location = New System.Drawing.Point(120, 35)
        Me.btnFileName.Name = "btnFileName"
        Me.btnFileName.Size = New System.Drawing.Size(100, 23)
        Me.btnFileName.TabIndex = 1
        Me.btnFileName.Text = "Write Name"
        Me.btnFileName.UseVisualStyleBackColor = True
        '
        'txtSDFile
        '
        Me.txtSDFile.Location = New System.Drawing.Point(9, 37)
        Me.txtSDFile.Name = "txtSDFile"
        Me.txtSDFile.Size = New System.Drawing.Size(100, 20)
        Me.txtSDFile.TabIndex = 0
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Label95)
        Me.GroupBox17.Controls.Add(Me.Label94)
        Me.GroupBox17.Controls.Add(Me.Label93)
        Me.GroupBox17.Controls.Add(Me.Label92)
        Me.GroupBox17.Controls.Add(Me.Label91)
        Me.GroupBox17.Controls.Add(Me.Label90)
        Me.GroupBox17.Controls.Add(Me.Label89)
        Me.GroupBox17.Controls.Add(Me.Label88)
        Me.GroupBox17.Controls.Add(Me.Label87)
        Me.GroupBox17.Controls.Add(Me.Label86)
        Me.GroupBox17.Controls.Add(Me.btnSDWriteAddr)
        Me.GroupBox17.Controls.Add(Me.Label81)
        Me.GroupBox17.Controls.Add(Me.Label80)
        Me.GroupBox17.Controls.Add(Me.Label79)
        Me.GroupBox17.Controls.Add(Me.Label78)
        Me.GroupBox17.Controls.Add(Me.nudSDAddrQty3)
        Me.GroupBox17.Controls.Add(Me.nudSDAddrQty2)
        Me.GroupBox17.Controls.Add(Me.nudSDAddrQty1)
        Me.GroupBox17.Controls.Add(Me.nudSDAddrQty0)
        Me.GroupBox17.Controls.Add(Me.Label77)
        Me.GroupBox17.Controls.Add(Me.Label76)
        Me.GroupBox17.Controls.Add(Me.Label75)
        Me.GroupBox17.Controls.Add(Me.Label74)
        Me.GroupBox17.Controls.Add(Me.nudSDAddr3)
        Me.GroupBox17.Controls.Add(Me.nudSDAddr2)
        Me.GroupBox17.Controls.Add(Me.nudSDAddr1)
        Me.GroupBox17.Controls.Add(Me.nudSDAddr0)
        Me.GroupBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.Location = New System.Drawing.Point(421, 16)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(306, 226)
        Me.GroupBox17.TabIndex = 15
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Register Addresses for Logging"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.ForeColor = System.Drawing.Color.Blue
        Me.Label95.Location = New System.Drawing.Point(77, 210)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(72, 13)
        Me.Label95.TabIndex = 32
        Me.Label95.Text = "Users Manual"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.Blue
        Me.Label94.Location = New System.Drawing.Point(74, 196)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(193, 13)
        Me.Label94.TabIndex = 31
        Me.Label94.Text = "*For more details see MA1032 Software" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(153, 160)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(102, 13)
        Me.Label93.TabIndex = 30
        Me.Label93.Text = "Alarm Status = 8240"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.Location = New System.Drawing.Point(153, 178)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(101, 13)
        Me.Label92.TabIndex = 29
        Me.Label92.Text = "DIO Status = 32800"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(84, 178)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(58, 13)
        Me.Label91.TabIndex = 28
        Me.Label91.Text = "AO = 4352"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(84, 160)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(63, 13)
        Me.Label90.TabIndex = 27
        Me.Label90.Text = "AI Avg = 36"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(6, 196)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(64, 13)
        Me.Label89.TabIndex = 26
        Me.Label89.Text = "AI Max = 24"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(6, 178)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(61, 13)
        Me.Label88.TabIndex = 25
        Me.Label88.Text = "AI Min = 12"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.Location = New System.Drawing.Point(6, 160)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(72, 13)
        Me.Label87.TabIndex = 24
        Me.Label87.Text = "AI Current = 0"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(6, 141)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(65, 13)
        Me.Label86.TabIndex = 23
        Me.Label86.Text = "Addresses"
        '
        'btnSDWriteAddr
        '
        Me.btnSDWriteAddr.Location = New System.Drawing.Point(106, 125)
        Me.btnSDWriteAddr.Name = "btnSDWriteAddr"
        Me.btnSDWriteAddr.Size = New System.Drawing.Size(100, 23)
        Me.btnSDWriteAddr.TabIndex = 8
        Me.btnSDWriteAddr.Text = "Write Values"
        Me.btnSDWriteAddr.UseVisualStyleBackColor = True
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(168, 101)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(75, 13)
        Me.Label81.TabIndex = 22
        Me.Label81.Text = "Address Qty"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(168, 75)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(75, 13)
        Me.Label80.TabIndex = 21
        Me.Label80.Text = "Address Qty"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(168, 49)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(75, 13)
        Me.Label79.TabIndex = 20
        Me.Label79.Text = "Address Qty"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(168, 24)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(75, 13)
        Me.Label78.TabIndex = 19
        Me.Label78.Text = "Address Qty"
        '
        'nudSDAddrQty3
        '
        Me.nudSDAddrQty3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudSDAddrQty3.Location = New System.Drawing.Point(249, 100)
        Me.nudSDAddrQty3.Name = "nudSDAddrQty3"
        Me.nudSDAddrQty3.Size = New System.Drawing.Size(43, 20)
        Me.nudSDAddrQty3.TabIndex = 7
        '
        'nudSDAddrQty2
        '
        Me.nudSDAddrQty2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudSDAddrQty2.Location = New System.Drawing.Point(249, 74)
        Me.nudSDAddrQty2.Name = "nudSDAddrQty2"
        Me.nudSDAddrQty2.Size = New System.Drawing.Size(43, 20)
        Me.nudSDAddrQty2.TabIndex = 5
        '
        'nudSDAddrQty1
        '
        Me.nudSDAddrQty1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudSDAddrQty1.Location = New System.Drawing.Point(249, 48)
        Me.nudSDAddrQty1.Name = "nudSDAddrQty1"
        Me.nudSDAddrQty1.Size = New System.Drawing.Size(43, 20)
        Me.nudSDAddrQty1.TabIndex = 3
        '
        'nudSDAddrQty0
        '
        Me.nudSDAddrQty0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudSDAddrQty0.Location = New System.Drawing.Point(249, 22)
        Me.nudSDAddrQty0.Name = "nudSDAddrQty0"
        Me.nudSDAddrQty0.Size = New System.Drawing.Size(43, 20)
        Me.nudSDAddrQty0.TabIndex = 1
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(6, 101)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(94, 13)
        Me.Label77.TabIndex = 14
        Me.Label77.Text = "Start Address 3"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(6, 75)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(94, 13)
        Me.Label76.TabIndex = 13
        Me.Label76.Text = "Start Address 2"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(6, 49)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(94, 13)
        Me.Label75.TabIndex = 12
        Me.Label75.Text = "Start Address 1"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(6, 24)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(94, 13)
        Me.Label74.TabIndex = 11
        Me.Label74.Text = "Start Address 0"
        '
        'nudSDAddr3
        '
        Me.nudSDAddr3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudSDAddr3.Location = New System.Drawing.Point(106, 99)
        Me.nudSDAddr3.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudSDAddr3.Name = "nudSDAddr3"
        Me.nudSDAddr3.Size = New System.Drawing.Size(56, 20)
        Me.nudSDAddr3.TabIndex = 6
        '
        'nudSDAddr2
        '
        Me.nudSDAddr2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudSDAddr2.Location = New System.Drawing.Point(106, 73)
        Me.nudSDAddr2.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudSDAddr2.Name = "nudSDAddr2"
        Me.nudSDAddr2.Size = New System.Drawing.Size(56, 20)
        Me.nudSDAddr2.TabIndex = 4
        '
        'nudSDAddr1
        '
        Me.nudSDAddr1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudSDAddr1.Location = New System.Drawing.Point(106, 47)
        Me.nudSDAddr1.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudSDAddr1.Name = "nudSDAddr1"
        Me.nudSDAddr1.Size = New System.Drawing.Size(56, 20)
        Me.nudSDAddr1.TabIndex = 2
        '
        'nudSDAddr0
        '
        Me.nudSDAddr0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudSDAddr0.Location = New System.Drawing.Point(106, 21)
        Me.nudSDAddr0.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudSDAddr0.Name = "nudSDAddr0"
        Me.nudSDAddr0.Size = New System.Drawing.Size(56, 20)
        Me.nudSDAddr0.TabIndex = 0
        '
        'lblSDCardIn
        '
        Me.lblSDCardIn.AutoSize = True
        Me.lblSDCardIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSDCardIn.Location = New System.Drawing.Point(15, 16)
        Me.lblSDCardIn.Name = "lblSDCardIn"
        Me.lblSDCardIn.Size = New System.Drawing.Size(127, 13)
        Me.lblSDCardIn.TabIndex = 6
        Me.lblSDCardIn.Text = "Memory Card Present"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(6, 65)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(79, 13)
        Me.Label72.TabIndex = 5
        Me.Label72.Text = "Memory Free"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(6, 45)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(82, 13)
        Me.Label69.TabIndex = 3
        Me.Label69.Text = "SD Card Size"
        '
        'tmrSD
        '
        Me.tmrSD.Enabled = True
        Me.tmrSD.Interval = 500
        '
        'SLX_CFG_IO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(840, 280)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SLX_CFG_IO"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Input / Output Channel Configuration"
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.gbSampleConfig.ResumeLayout(False)
        Me.gbSampleConfig.PerformLayout()
        CType(Me.nudDateCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSerial2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSerial1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.gbIPAddress.ResumeLayout(False)
        Me.gbIPAddress.PerformLayout()
        Me.gbSubnetmask.ResumeLayout(False)
        Me.gbSubnetmask.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.gbAOUTCal.ResumeLayout(False)
        Me.gbAOUTCal.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        CType(Me.nudScanList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbAINCal.ResumeLayout(False)
        Me.gbAINCal.PerformLayout()
        CType(Me.nudAnalogInCal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.nudAlarmAnalog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.nudAnalogIn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.grpDIOGeneral.ResumeLayout(False)
        Me.grpDIOGeneral.PerformLayout()
        CType(Me.nudDIOChannel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        CType(Me.nudSDSampleQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSDInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        CType(Me.nudSDAddrQty3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSDAddrQty2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSDAddrQty1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSDAddrQty0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSDAddr3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSDAddr2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSDAddr1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSDAddr0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
