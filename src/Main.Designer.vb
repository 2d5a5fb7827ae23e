Imports FieldTalk
Imports Ivi.Visa.Interop
Imports System.Threading
Imports System.Timers
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class Main
  Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateLogFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenConfigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenTestFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CommunicationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConnectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisableCommToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigureIOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoiseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestEquipmentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConnectTEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickStartGuideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsersManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tsProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.tsConnectStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsPollRate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssCharCount = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tmrMain = New System.Windows.Forms.Timer(Me.components)
        Me.TmrLog = New System.Windows.Forms.Timer(Me.components)
        Me.tmrTest = New System.Windows.Forms.Timer(Me.components)
        Me.grpAnalogData = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.cboScanMode = New System.Windows.Forms.ComboBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.cboAnalogInDType = New System.Windows.Forms.ComboBox()
        Me.ckDisplayVolts = New System.Windows.Forms.CheckBox()
        Me.ckDisplayData = New System.Windows.Forms.CheckBox()
        Me.ckGraph = New System.Windows.Forms.CheckBox()
        Me.btnBufRead = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtReadQty = New System.Windows.Forms.TextBox()
        Me.ckLoopRead = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.cboAnalogOutput = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtAnalogOut = New System.Windows.Forms.TextBox()
        Me.btnOutputBurst = New System.Windows.Forms.Button()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.cboAlarmLatched = New System.Windows.Forms.ComboBox()
        Me.btnResetAlarm = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.lblTemperature = New System.Windows.Forms.Label()
        Me.grpDIOGeneral = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lstDIOConfig = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lstDIOStatus = New System.Windows.Forms.ListBox()
        Me.btnToggOut = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ckAnalogIn = New System.Windows.Forms.CheckBox()
        Me.ckAnalogOut = New System.Windows.Forms.CheckBox()
        Me.ckTemp = New System.Windows.Forms.CheckBox()
        Me.ckDIOStatus = New System.Windows.Forms.CheckBox()
        Me.ckDIOSF = New System.Windows.Forms.CheckBox()
        Me.ckAnalogAlarm = New System.Windows.Forms.CheckBox()
        Me.ckFastLoop = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.grpDIOSpecialFunct0 = New System.Windows.Forms.GroupBox()
        Me.cboDIOFunctions_0 = New System.Windows.Forms.ComboBox()
        Me.btnFunctionSelect_0 = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cboSettings_1 = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cboSettings_2 = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cboSettings_3 = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtSettings_1 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtSettings_2 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtSettings_3 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtSettings_4 = New System.Windows.Forms.TextBox()
        Me.btnWriteSettings_0 = New System.Windows.Forms.Button()
        Me.btnFunctionArm_0 = New System.Windows.Forms.Button()
        Me.btnClearReg_0 = New System.Windows.Forms.Button()
        Me.btnSave_0 = New System.Windows.Forms.Button()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.lblAlarm0Stat = New System.Windows.Forms.Label()
        Me.rtxtCounter0_Readings = New System.Windows.Forms.RichTextBox()
        Me.grpDIOSpecialFunct1 = New System.Windows.Forms.GroupBox()
        Me.cboDIOFunctions_1 = New System.Windows.Forms.ComboBox()
        Me.btnFunctionSelect_1 = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cboSettings_1b = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cboSettings_2b = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cboSettings_3b = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtSettings_1b = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtSettings_2b = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtSettings_3b = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtSettings_4b = New System.Windows.Forms.TextBox()
        Me.btnWriteSettings_1 = New System.Windows.Forms.Button()
        Me.btnFunctionArm_1 = New System.Windows.Forms.Button()
        Me.btnClearReg_1 = New System.Windows.Forms.Button()
        Me.btnSave_1 = New System.Windows.Forms.Button()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.lblAlarm1Stat = New System.Windows.Forms.Label()
        Me.rtxtCounter1_Readings = New System.Windows.Forms.RichTextBox()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.grpAnalogData.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.grpDIOGeneral.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.grpDIOSpecialFunct0.SuspendLayout()
        Me.grpDIOSpecialFunct1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.CommunicationToolStripMenuItem, Me.ConfigureIOToolStripMenuItem, Me.NoiseToolStripMenuItem, Me.TestEquipmentToolStripMenuItem, Me.HelpToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(784, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateLogFileToolStripMenuItem, Me.OpenTestFileToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'CreateLogFileToolStripMenuItem
        '
        Me.CreateLogFileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenConfigToolStripMenuItem})
        Me.CreateLogFileToolStripMenuItem.Name = "CreateLogFileToolStripMenuItem"
        Me.CreateLogFileToolStripMenuItem.Text = "Create &Log File"
        '
        'OpenConfigToolStripMenuItem
        '
        Me.OpenConfigToolStripMenuItem.Name = "OpenConfigToolStripMenuItem"
        Me.OpenConfigToolStripMenuItem.Text = "Log &Configuration..."
        '
        'OpenTestFileToolStripMenuItem
        '
        Me.OpenTestFileToolStripMenuItem.Name = "OpenTestFileToolStripMenuItem"
        Me.OpenTestFileToolStripMenuItem.Text = "Open &Test File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'CommunicationToolStripMenuItem
        '
        Me.CommunicationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConnectToolStripMenuItem, Me.ConfigureToolStripMenuItem, Me.DisableCommToolStripMenuItem})
        Me.CommunicationToolStripMenuItem.Name = "CommunicationToolStripMenuItem"
        Me.CommunicationToolStripMenuItem.Text = "&Communication"
        '
        'ConnectToolStripMenuItem
        '
        Me.ConnectToolStripMenuItem.Name = "ConnectToolStripMenuItem"
        Me.ConnectToolStripMenuItem.Text = "C&onnect"
        '
        'ConfigureToolStripMenuItem
        '
        Me.ConfigureToolStripMenuItem.Name = "ConfigureToolStripMenuItem"
        Me.ConfigureToolStripMenuItem.Text = "Con&figure..."
        '
        'DisableCommToolStripMenuItem
        '
        Me.DisableCommToolStripMenuItem.Name = "DisableCommToolStripMenuItem"
        Me.DisableCommToolStripMenuItem.Text = "&Disconnect"
        '
        'ConfigureIOToolStripMenuItem
        '
        Me.ConfigureIOToolStripMenuItem.Name = "ConfigureIOToolStripMenuItem"
        Me.ConfigureIOToolStripMenuItem.Text = "Configure &I/O"
        '
        'NoiseToolStripMenuItem
        '
        Me.NoiseToolStripMenuItem.Name = "NoiseToolStripMenuItem"
        Me.NoiseToolStripMenuItem.Text = "&Noise"
        '
        'TestEquipmentToolStripMenuItem
        '
        Me.TestEquipmentToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConnectTEToolStripMenuItem})
        Me.TestEquipmentToolStripMenuItem.Name = "TestEquipmentToolStripMenuItem"
        Me.TestEquipmentToolStripMenuItem.Text = "Test &Equipment"
        '
        'ConnectTEToolStripMenuItem
        '
        Me.ConnectTEToolStripMenuItem.Name = "ConnectTEToolStripMenuItem"
        Me.ConnectTEToolStripMenuItem.Text = "Connect TE"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuickStartGuideToolStripMenuItem, Me.UsersManualToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'QuickStartGuideToolStripMenuItem
        '
        Me.QuickStartGuideToolStripMenuItem.Name = "QuickStartGuideToolStripMenuItem"
        Me.QuickStartGuideToolStripMenuItem.Text = "&Quick Start Guide"
        '
        'UsersManualToolStripMenuItem
        '
        Me.UsersManualToolStripMenuItem.Name = "UsersManualToolStripMenuItem"
        Me.UsersManualToolStripMenuItem.Text = "&Users Manual"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsProgressBar, Me.tsConnectStatus, Me.tsPollRate, Me.tssCharCount})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 589)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(784, 22)
        Me.StatusStrip1.TabIndex = 1
        '
        'tsProgressBar
        '
        Me.tsProgressBar.Name = "tsProgressBar"
        Me.tsProgressBar.Size = New System.Drawing.Size(100, 16)
        '
        'tsConnectStatus
        '
        Me.tsConnectStatus.Name = "tsConnectStatus"
        Me.tsConnectStatus.Text = "Disconnected"
        '
        'tsPollRate
        '
        Me.tsPollRate.Name = "tsPollRate"
        Me.tsPollRate.Text = "Poll Rate:"
        '
        'tssCharCount
        '
        Me.tssCharCount.Name = "tssCharCount"
        Me.tssCharCount.Text = ""
        '
        'tmrMain
        '
        Me.tmrMain.Interval = 100
        '
        'TmrLog
        '
        Me.TmrLog.Interval = 1000
        '
        'grpAnalogData
        '
        Me.grpAnalogData.Controls.Add(Me.GroupBox1)
        Me.grpAnalogData.Controls.Add(Me.GroupBox2)
        Me.grpAnalogData.Controls.Add(Me.GroupBox8)
        Me.grpAnalogData.Controls.Add(Me.GroupBox4)
        Me.grpAnalogData.Controls.Add(Me.GroupBox3)
        Me.grpAnalogData.Location = New System.Drawing.Point(4, 27)
        Me.grpAnalogData.Name = "grpAnalogData"
        Me.grpAnalogData.Size = New System.Drawing.Size(470, 352)
        Me.grpAnalogData.TabIndex = 0
        Me.grpAnalogData.Text = "Analog Data"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.Label45)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.Label46)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.Label47)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.Label48)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.Label49)
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.Controls.Add(Me.Label50)
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.GroupBox1.Controls.Add(Me.Label51)
        Me.GroupBox1.Controls.Add(Me.Label40)
        Me.GroupBox1.Controls.Add(Me.Label52)
        Me.GroupBox1.Controls.Add(Me.Label41)
        Me.GroupBox1.Controls.Add(Me.Label53)
        Me.GroupBox1.Controls.Add(Me.Label42)
        Me.GroupBox1.Controls.Add(Me.Label54)
        Me.GroupBox1.Controls.Add(Me.Label43)
        Me.GroupBox1.Controls.Add(Me.Label55)
        Me.GroupBox1.Controls.Add(Me.Label44)
        Me.GroupBox1.Controls.Add(Me.Label56)
        Me.GroupBox1.Controls.Add(Me.Label57)
        Me.GroupBox1.Controls.Add(Me.cboScanMode)
        Me.GroupBox1.Controls.Add(Me.Label58)
        Me.GroupBox1.Controls.Add(Me.cboAnalogInDType)
        Me.GroupBox1.Controls.Add(Me.ckDisplayVolts)
        Me.GroupBox1.Controls.Add(Me.ckDisplayData)
        Me.GroupBox1.Controls.Add(Me.ckGraph)
        Me.GroupBox1.Controls.Add(Me.btnBufRead)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtReadQty)
        Me.GroupBox1.Controls.Add(Me.ckLoopRead)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(300, 245)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.Text = "Analog Inputs"
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(8, 20)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(42, 15)
        Me.Label33.TabIndex = 2
        Me.Label33.Text = "CH 0"
        '
        'Label45
        '
        Me.Label45.ForeColor = System.Drawing.Color.Blue
        Me.Label45.Location = New System.Drawing.Point(52, 20)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(90, 15)
        Me.Label45.TabIndex = 3
        Me.Label45.Text = ""
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(8, 42)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(42, 15)
        Me.Label34.TabIndex = 4
        Me.Label34.Text = "CH 1"
        '
        'Label46
        '
        Me.Label46.ForeColor = System.Drawing.Color.Blue
        Me.Label46.Location = New System.Drawing.Point(52, 42)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(90, 15)
        Me.Label46.TabIndex = 5
        Me.Label46.Text = ""
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(8, 64)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(42, 15)
        Me.Label35.TabIndex = 6
        Me.Label35.Text = "CH 2"
        '
        'Label47
        '
        Me.Label47.ForeColor = System.Drawing.Color.Blue
        Me.Label47.Location = New System.Drawing.Point(52, 64)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(90, 15)
        Me.Label47.TabIndex = 7
        Me.Label47.Text = ""
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(8, 86)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(42, 15)
        Me.Label36.TabIndex = 8
        Me.Label36.Text = "CH 3"
        '
        'Label48
        '
        Me.Label48.ForeColor = System.Drawing.Color.Blue
        Me.Label48.Location = New System.Drawing.Point(52, 86)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(90, 15)
        Me.Label48.TabIndex = 9
        Me.Label48.Text = ""
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(8, 108)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(42, 15)
        Me.Label37.TabIndex = 10
        Me.Label37.Text = "CH 4"
        '
        'Label49
        '
        Me.Label49.ForeColor = System.Drawing.Color.Blue
        Me.Label49.Location = New System.Drawing.Point(52, 108)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(90, 15)
        Me.Label49.TabIndex = 11
        Me.Label49.Text = ""
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(8, 130)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(42, 15)
        Me.Label38.TabIndex = 12
        Me.Label38.Text = "CH 5"
        '
        'Label50
        '
        Me.Label50.ForeColor = System.Drawing.Color.Blue
        Me.Label50.Location = New System.Drawing.Point(52, 130)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(90, 15)
        Me.Label50.TabIndex = 13
        Me.Label50.Text = ""
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(156, 20)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(42, 15)
        Me.Label39.TabIndex = 14
        Me.Label39.Text = "CH 6"
        '
        'Label51
        '
        Me.Label51.ForeColor = System.Drawing.Color.Blue
        Me.Label51.Location = New System.Drawing.Point(200, 20)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(90, 15)
        Me.Label51.TabIndex = 15
        Me.Label51.Text = ""
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(156, 42)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(42, 15)
        Me.Label40.TabIndex = 16
        Me.Label40.Text = "CH 7"
        '
        'Label52
        '
        Me.Label52.ForeColor = System.Drawing.Color.Blue
        Me.Label52.Location = New System.Drawing.Point(200, 42)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(90, 15)
        Me.Label52.TabIndex = 17
        Me.Label52.Text = ""
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(156, 64)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(42, 15)
        Me.Label41.TabIndex = 18
        Me.Label41.Text = "CH 8"
        '
        'Label53
        '
        Me.Label53.ForeColor = System.Drawing.Color.Blue
        Me.Label53.Location = New System.Drawing.Point(200, 64)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(90, 15)
        Me.Label53.TabIndex = 19
        Me.Label53.Text = ""
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(156, 86)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(42, 15)
        Me.Label42.TabIndex = 20
        Me.Label42.Text = "CH 9"
        '
        'Label54
        '
        Me.Label54.ForeColor = System.Drawing.Color.Blue
        Me.Label54.Location = New System.Drawing.Point(200, 86)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(90, 15)
        Me.Label54.TabIndex = 21
        Me.Label54.Text = ""
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(156, 108)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(42, 15)
        Me.Label43.TabIndex = 22
        Me.Label43.Text = "CH 10"
        '
        'Label55
        '
        Me.Label55.ForeColor = System.Drawing.Color.Blue
        Me.Label55.Location = New System.Drawing.Point(200, 108)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(90, 15)
        Me.Label55.TabIndex = 23
        Me.Label55.Text = ""
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(156, 130)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(42, 15)
        Me.Label44.TabIndex = 24
        Me.Label44.Text = "CH 11"
        '
        'Label56
        '
        Me.Label56.ForeColor = System.Drawing.Color.Blue
        Me.Label56.Location = New System.Drawing.Point(200, 130)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(90, 15)
        Me.Label56.TabIndex = 25
        Me.Label56.Text = ""
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(8, 152)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(62, 15)
        Me.Label57.TabIndex = 26
        Me.Label57.Text = "Scan Mode"
        '
        'cboScanMode
        '
        Me.cboScanMode.Items.AddRange(New Object() {"CONFIG", "CONTIN", "BUFFER"})
        Me.cboScanMode.FormattingEnabled = True
        Me.cboScanMode.Location = New System.Drawing.Point(72, 148)
        Me.cboScanMode.Name = "cboScanMode"
        Me.cboScanMode.Size = New System.Drawing.Size(70, 21)
        Me.cboScanMode.TabIndex = 27
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(150, 152)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(60, 15)
        Me.Label58.TabIndex = 28
        Me.Label58.Text = "Data Type"
        '
        'cboAnalogInDType
        '
        Me.cboAnalogInDType.Items.AddRange(New Object() {"Reading", "Min", "Max", "Average"})
        Me.cboAnalogInDType.FormattingEnabled = True
        Me.cboAnalogInDType.Location = New System.Drawing.Point(212, 148)
        Me.cboAnalogInDType.Name = "cboAnalogInDType"
        Me.cboAnalogInDType.Size = New System.Drawing.Size(82, 21)
        Me.cboAnalogInDType.TabIndex = 29
        '
        'ckDisplayVolts
        '
        Me.ckDisplayVolts.UseVisualStyleBackColor = True
        Me.ckDisplayVolts.Location = New System.Drawing.Point(8, 176)
        Me.ckDisplayVolts.Name = "ckDisplayVolts"
        Me.ckDisplayVolts.Size = New System.Drawing.Size(90, 20)
        Me.ckDisplayVolts.TabIndex = 30
        Me.ckDisplayVolts.Text = "Volts / deg C"
        '
        'ckDisplayData
        '
        Me.ckDisplayData.UseVisualStyleBackColor = True
        Me.ckDisplayData.Location = New System.Drawing.Point(110, 176)
        Me.ckDisplayData.Name = "ckDisplayData"
        Me.ckDisplayData.Size = New System.Drawing.Size(95, 20)
        Me.ckDisplayData.TabIndex = 31
        Me.ckDisplayData.Text = "Display Data"
        '
        'ckGraph
        '
        Me.ckGraph.UseVisualStyleBackColor = True
        Me.ckGraph.Location = New System.Drawing.Point(215, 176)
        Me.ckGraph.Name = "ckGraph"
        Me.ckGraph.Size = New System.Drawing.Size(70, 20)
        Me.ckGraph.TabIndex = 32
        Me.ckGraph.Text = "Graph"
        '
        'btnBufRead
        '
        Me.btnBufRead.UseVisualStyleBackColor = True
        Me.btnBufRead.Location = New System.Drawing.Point(8, 205)
        Me.btnBufRead.Name = "btnBufRead"
        Me.btnBufRead.Size = New System.Drawing.Size(90, 25)
        Me.btnBufRead.TabIndex = 33
        Me.btnBufRead.Text = "Buffer Read"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(104, 210)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(55, 15)
        Me.Label13.TabIndex = 34
        Me.Label13.Text = "Read Qty"
        '
        'txtReadQty
        '
        Me.txtReadQty.Location = New System.Drawing.Point(160, 207)
        Me.txtReadQty.Name = "txtReadQty"
        Me.txtReadQty.Size = New System.Drawing.Size(50, 20)
        Me.txtReadQty.TabIndex = 35
        Me.txtReadQty.Text = "100"
        '
        'ckLoopRead
        '
        Me.ckLoopRead.UseVisualStyleBackColor = True
        Me.ckLoopRead.Location = New System.Drawing.Point(215, 208)
        Me.ckLoopRead.Name = "ckLoopRead"
        Me.ckLoopRead.Size = New System.Drawing.Size(80, 20)
        Me.ckLoopRead.TabIndex = 36
        Me.ckLoopRead.Text = "Loop Read"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label65)
        Me.GroupBox2.Controls.Add(Me.Label61)
        Me.GroupBox2.Controls.Add(Me.Label66)
        Me.GroupBox2.Controls.Add(Me.Label62)
        Me.GroupBox2.Controls.Add(Me.Label67)
        Me.GroupBox2.Controls.Add(Me.Label63)
        Me.GroupBox2.Controls.Add(Me.Label93)
        Me.GroupBox2.Controls.Add(Me.Label64)
        Me.GroupBox2.Controls.Add(Me.Label60)
        Me.GroupBox2.Controls.Add(Me.cboAnalogOutput)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtAnalogOut)
        Me.GroupBox2.Controls.Add(Me.btnOutputBurst)
        Me.GroupBox2.Location = New System.Drawing.Point(312, 15)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(150, 245)
        Me.GroupBox2.TabIndex = 37
        Me.GroupBox2.Text = "Analog Outputs"
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(8, 20)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(40, 15)
        Me.Label65.TabIndex = 38
        Me.Label65.Text = "AO 0"
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(52, 20)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(80, 15)
        Me.Label61.TabIndex = 39
        Me.Label61.Text = ""
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(8, 42)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(40, 15)
        Me.Label66.TabIndex = 40
        Me.Label66.Text = "AO 1"
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(52, 42)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(80, 15)
        Me.Label62.TabIndex = 41
        Me.Label62.Text = ""
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(8, 64)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(40, 15)
        Me.Label67.TabIndex = 42
        Me.Label67.Text = "AO 2"
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(52, 64)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(80, 15)
        Me.Label63.TabIndex = 43
        Me.Label63.Text = ""
        '
        'Label93
        '
        Me.Label93.Location = New System.Drawing.Point(8, 86)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(40, 15)
        Me.Label93.TabIndex = 44
        Me.Label93.Text = "AO 3"
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(52, 86)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(80, 15)
        Me.Label64.TabIndex = 45
        Me.Label64.Text = ""
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(8, 115)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(55, 15)
        Me.Label60.TabIndex = 46
        Me.Label60.Text = "Channel"
        '
        'cboAnalogOutput
        '
        Me.cboAnalogOutput.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.cboAnalogOutput.FormattingEnabled = True
        Me.cboAnalogOutput.Location = New System.Drawing.Point(70, 111)
        Me.cboAnalogOutput.Name = "cboAnalogOutput"
        Me.cboAnalogOutput.Size = New System.Drawing.Size(60, 21)
        Me.cboAnalogOutput.TabIndex = 47
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 143)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(55, 15)
        Me.Label15.TabIndex = 48
        Me.Label15.Text = "Volts"
        '
        'txtAnalogOut
        '
        Me.txtAnalogOut.Location = New System.Drawing.Point(70, 140)
        Me.txtAnalogOut.Name = "txtAnalogOut"
        Me.txtAnalogOut.Size = New System.Drawing.Size(70, 20)
        Me.txtAnalogOut.TabIndex = 49
        '
        'btnOutputBurst
        '
        Me.btnOutputBurst.Image = Global.SLX300.My.Resources.Resources.Play
        Me.btnOutputBurst.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOutputBurst.UseVisualStyleBackColor = True
        Me.btnOutputBurst.Location = New System.Drawing.Point(8, 172)
        Me.btnOutputBurst.Name = "btnOutputBurst"
        Me.btnOutputBurst.Size = New System.Drawing.Size(134, 45)
        Me.btnOutputBurst.TabIndex = 50
        Me.btnOutputBurst.Text = "Run Burst File"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label59)
        Me.GroupBox8.Controls.Add(Me.cboAlarmLatched)
        Me.GroupBox8.Controls.Add(Me.btnResetAlarm)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 262)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(300, 44)
        Me.GroupBox8.TabIndex = 51
        Me.GroupBox8.Text = "Latched Alarms"
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(8, 19)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(50, 15)
        Me.Label59.TabIndex = 52
        Me.Label59.Text = "Channel"
        '
        'cboAlarmLatched
        '
        Me.cboAlarmLatched.FormattingEnabled = True
        Me.cboAlarmLatched.Location = New System.Drawing.Point(60, 15)
        Me.cboAlarmLatched.Name = "cboAlarmLatched"
        Me.cboAlarmLatched.Size = New System.Drawing.Size(60, 21)
        Me.cboAlarmLatched.TabIndex = 53
        '
        'btnResetAlarm
        '
        Me.btnResetAlarm.UseVisualStyleBackColor = True
        Me.btnResetAlarm.Location = New System.Drawing.Point(128, 13)
        Me.btnResetAlarm.Name = "btnResetAlarm"
        Me.btnResetAlarm.Size = New System.Drawing.Size(70, 24)
        Me.btnResetAlarm.TabIndex = 54
        Me.btnResetAlarm.Text = "Reset"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 308)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(300, 40)
        Me.GroupBox4.TabIndex = 55
        Me.GroupBox4.Text = "Alarm Colours"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 17)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(288, 15)
        Me.Label16.TabIndex = 56
        Me.Label16.Text = "Reading: blue no alarm, purple alarm, red HH/LL alarm"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label71)
        Me.GroupBox3.Controls.Add(Me.Label69)
        Me.GroupBox3.Controls.Add(Me.Label72)
        Me.GroupBox3.Controls.Add(Me.Label70)
        Me.GroupBox3.Controls.Add(Me.Label73)
        Me.GroupBox3.Controls.Add(Me.lblTemperature)
        Me.GroupBox3.Location = New System.Drawing.Point(312, 262)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(150, 86)
        Me.GroupBox3.TabIndex = 57
        Me.GroupBox3.Text = "Temperature"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 15)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "T0"
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(40, 23)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(50, 15)
        Me.Label71.TabIndex = 59
        Me.Label71.Text = ""
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(8, 43)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(30, 15)
        Me.Label69.TabIndex = 60
        Me.Label69.Text = "T1"
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(40, 43)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(45, 15)
        Me.Label72.TabIndex = 61
        Me.Label72.Text = ""
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(8, 63)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(30, 15)
        Me.Label70.TabIndex = 62
        Me.Label70.Text = "T2"
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(40, 63)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(50, 15)
        Me.Label73.TabIndex = 63
        Me.Label73.Text = ""
        '
        'lblTemperature
        '
        Me.lblTemperature.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblTemperature.Location = New System.Drawing.Point(100, 23)
        Me.lblTemperature.Name = "lblTemperature"
        Me.lblTemperature.Size = New System.Drawing.Size(45, 15)
        Me.lblTemperature.TabIndex = 64
        Me.lblTemperature.Text = "deg F"
        '
        'grpDIOGeneral
        '
        Me.grpDIOGeneral.Controls.Add(Me.Label1)
        Me.grpDIOGeneral.Controls.Add(Me.lstDIOConfig)
        Me.grpDIOGeneral.Controls.Add(Me.Label2)
        Me.grpDIOGeneral.Controls.Add(Me.lstDIOStatus)
        Me.grpDIOGeneral.Controls.Add(Me.btnToggOut)
        Me.grpDIOGeneral.Controls.Add(Me.Label32)
        Me.grpDIOGeneral.Location = New System.Drawing.Point(4, 382)
        Me.grpDIOGeneral.Name = "grpDIOGeneral"
        Me.grpDIOGeneral.Size = New System.Drawing.Size(470, 155)
        Me.grpDIOGeneral.TabIndex = 65
        Me.grpDIOGeneral.Text = "Digital I/O"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 15)
        Me.Label1.TabIndex = 66
        Me.Label1.Text = "Configuration"
        '
        'lstDIOConfig
        '
        Me.lstDIOConfig.FormattingEnabled = True
        Me.lstDIOConfig.Location = New System.Drawing.Point(8, 33)
        Me.lstDIOConfig.Name = "lstDIOConfig"
        Me.lstDIOConfig.Size = New System.Drawing.Size(150, 108)
        Me.lstDIOConfig.TabIndex = 67
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(165, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 15)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "Status"
        '
        'lstDIOStatus
        '
        Me.lstDIOStatus.FormattingEnabled = True
        Me.lstDIOStatus.Location = New System.Drawing.Point(165, 33)
        Me.lstDIOStatus.Name = "lstDIOStatus"
        Me.lstDIOStatus.Size = New System.Drawing.Size(80, 108)
        Me.lstDIOStatus.TabIndex = 69
        '
        'btnToggOut
        '
        Me.btnToggOut.UseVisualStyleBackColor = True
        Me.btnToggOut.Location = New System.Drawing.Point(255, 33)
        Me.btnToggOut.Name = "btnToggOut"
        Me.btnToggOut.Size = New System.Drawing.Size(75, 25)
        Me.btnToggOut.TabIndex = 70
        Me.btnToggOut.Text = "Toggle"
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(255, 64)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(205, 15)
        Me.Label32.TabIndex = 71
        Me.Label32.Text = "Select an OUTPUT, then Toggle"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.ckAnalogIn)
        Me.GroupBox5.Controls.Add(Me.ckAnalogOut)
        Me.GroupBox5.Controls.Add(Me.ckTemp)
        Me.GroupBox5.Controls.Add(Me.ckDIOStatus)
        Me.GroupBox5.Controls.Add(Me.ckDIOSF)
        Me.GroupBox5.Controls.Add(Me.ckAnalogAlarm)
        Me.GroupBox5.Controls.Add(Me.ckFastLoop)
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Location = New System.Drawing.Point(4, 540)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(470, 48)
        Me.GroupBox5.TabIndex = 72
        Me.GroupBox5.Text = "Poll"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 15)
        Me.Label3.TabIndex = 73
        Me.Label3.Text = "Read"
        '
        'ckAnalogIn
        '
        Me.ckAnalogIn.Checked = True
        Me.ckAnalogIn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckAnalogIn.UseVisualStyleBackColor = True
        Me.ckAnalogIn.Location = New System.Drawing.Point(38, 18)
        Me.ckAnalogIn.Name = "ckAnalogIn"
        Me.ckAnalogIn.Size = New System.Drawing.Size(52, 20)
        Me.ckAnalogIn.TabIndex = 74
        Me.ckAnalogIn.Text = "AIn"
        '
        'ckAnalogOut
        '
        Me.ckAnalogOut.Checked = True
        Me.ckAnalogOut.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckAnalogOut.UseVisualStyleBackColor = True
        Me.ckAnalogOut.Location = New System.Drawing.Point(92, 18)
        Me.ckAnalogOut.Name = "ckAnalogOut"
        Me.ckAnalogOut.Size = New System.Drawing.Size(52, 20)
        Me.ckAnalogOut.TabIndex = 75
        Me.ckAnalogOut.Text = "AOut"
        '
        'ckTemp
        '
        Me.ckTemp.Checked = True
        Me.ckTemp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckTemp.UseVisualStyleBackColor = True
        Me.ckTemp.Location = New System.Drawing.Point(146, 18)
        Me.ckTemp.Name = "ckTemp"
        Me.ckTemp.Size = New System.Drawing.Size(52, 20)
        Me.ckTemp.TabIndex = 76
        Me.ckTemp.Text = "Temp"
        '
        'ckDIOStatus
        '
        Me.ckDIOStatus.Checked = True
        Me.ckDIOStatus.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckDIOStatus.UseVisualStyleBackColor = True
        Me.ckDIOStatus.Location = New System.Drawing.Point(200, 18)
        Me.ckDIOStatus.Name = "ckDIOStatus"
        Me.ckDIOStatus.Size = New System.Drawing.Size(52, 20)
        Me.ckDIOStatus.TabIndex = 77
        Me.ckDIOStatus.Text = "DIO"
        '
        'ckDIOSF
        '
        Me.ckDIOSF.Checked = True
        Me.ckDIOSF.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckDIOSF.UseVisualStyleBackColor = True
        Me.ckDIOSF.Location = New System.Drawing.Point(254, 18)
        Me.ckDIOSF.Name = "ckDIOSF"
        Me.ckDIOSF.Size = New System.Drawing.Size(52, 20)
        Me.ckDIOSF.TabIndex = 78
        Me.ckDIOSF.Text = "SF"
        '
        'ckAnalogAlarm
        '
        Me.ckAnalogAlarm.Checked = True
        Me.ckAnalogAlarm.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckAnalogAlarm.UseVisualStyleBackColor = True
        Me.ckAnalogAlarm.Location = New System.Drawing.Point(308, 18)
        Me.ckAnalogAlarm.Name = "ckAnalogAlarm"
        Me.ckAnalogAlarm.Size = New System.Drawing.Size(52, 20)
        Me.ckAnalogAlarm.TabIndex = 79
        Me.ckAnalogAlarm.Text = "Alarm"
        '
        'ckFastLoop
        '
        Me.ckFastLoop.UseVisualStyleBackColor = True
        Me.ckFastLoop.Location = New System.Drawing.Point(362, 18)
        Me.ckFastLoop.Name = "ckFastLoop"
        Me.ckFastLoop.Size = New System.Drawing.Size(50, 20)
        Me.ckFastLoop.TabIndex = 80
        Me.ckFastLoop.Text = "Fast"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Location = New System.Drawing.Point(414, 8)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(52, 36)
        Me.GroupBox6.TabIndex = 81
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(2, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 15)
        Me.Label5.TabIndex = 82
        Me.Label5.Text = "800x650"
        '
        'grpDIOSpecialFunct0
        '
        Me.grpDIOSpecialFunct0.Controls.Add(Me.cboDIOFunctions_0)
        Me.grpDIOSpecialFunct0.Controls.Add(Me.btnFunctionSelect_0)
        Me.grpDIOSpecialFunct0.Controls.Add(Me.Label17)
        Me.grpDIOSpecialFunct0.Controls.Add(Me.cboSettings_1)
        Me.grpDIOSpecialFunct0.Controls.Add(Me.Label18)
        Me.grpDIOSpecialFunct0.Controls.Add(Me.cboSettings_2)
        Me.grpDIOSpecialFunct0.Controls.Add(Me.Label19)
        Me.grpDIOSpecialFunct0.Controls.Add(Me.cboSettings_3)
        Me.grpDIOSpecialFunct0.Controls.Add(Me.Label20)
        Me.grpDIOSpecialFunct0.Controls.Add(Me.txtSettings_1)
        Me.grpDIOSpecialFunct0.Controls.Add(Me.Label21)
        Me.grpDIOSpecialFunct0.Controls.Add(Me.txtSettings_2)
        Me.grpDIOSpecialFunct0.Controls.Add(Me.Label22)
        Me.grpDIOSpecialFunct0.Controls.Add(Me.txtSettings_3)
        Me.grpDIOSpecialFunct0.Controls.Add(Me.Label23)
        Me.grpDIOSpecialFunct0.Controls.Add(Me.txtSettings_4)
        Me.grpDIOSpecialFunct0.Controls.Add(Me.btnWriteSettings_0)
        Me.grpDIOSpecialFunct0.Controls.Add(Me.btnFunctionArm_0)
        Me.grpDIOSpecialFunct0.Controls.Add(Me.btnClearReg_0)
        Me.grpDIOSpecialFunct0.Controls.Add(Me.btnSave_0)
        Me.grpDIOSpecialFunct0.Controls.Add(Me.Label68)
        Me.grpDIOSpecialFunct0.Controls.Add(Me.lblAlarm0Stat)
        Me.grpDIOSpecialFunct0.Controls.Add(Me.rtxtCounter0_Readings)
        Me.grpDIOSpecialFunct0.Location = New System.Drawing.Point(478, 27)
        Me.grpDIOSpecialFunct0.Name = "grpDIOSpecialFunct0"
        Me.grpDIOSpecialFunct0.Size = New System.Drawing.Size(302, 278)
        Me.grpDIOSpecialFunct0.TabIndex = 83
        Me.grpDIOSpecialFunct0.Text = "Special Functions Bank 0"
        '
        'cboDIOFunctions_0
        '
        Me.cboDIOFunctions_0.Items.AddRange(New Object() {"None", "Pulse/Freq Counter", "Pulse/Freq Counter Debounce", "Waveform Measurement", "Time Between Events", "Frequency Generator", "PWM Generator", "One Shot"})
        Me.cboDIOFunctions_0.FormattingEnabled = True
        Me.cboDIOFunctions_0.Location = New System.Drawing.Point(8, 18)
        Me.cboDIOFunctions_0.Name = "cboDIOFunctions_0"
        Me.cboDIOFunctions_0.Size = New System.Drawing.Size(200, 21)
        Me.cboDIOFunctions_0.TabIndex = 84
        '
        'btnFunctionSelect_0
        '
        Me.btnFunctionSelect_0.UseVisualStyleBackColor = True
        Me.btnFunctionSelect_0.Location = New System.Drawing.Point(214, 17)
        Me.btnFunctionSelect_0.Name = "btnFunctionSelect_0"
        Me.btnFunctionSelect_0.Size = New System.Drawing.Size(80, 23)
        Me.btnFunctionSelect_0.TabIndex = 85
        Me.btnFunctionSelect_0.Text = "Select"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(8, 50)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 15)
        Me.Label17.TabIndex = 86
        Me.Label17.Text = ""
        '
        'cboSettings_1
        '
        Me.cboSettings_1.FormattingEnabled = True
        Me.cboSettings_1.Location = New System.Drawing.Point(130, 47)
        Me.cboSettings_1.Name = "cboSettings_1"
        Me.cboSettings_1.Size = New System.Drawing.Size(100, 21)
        Me.cboSettings_1.TabIndex = 87
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(8, 74)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(120, 15)
        Me.Label18.TabIndex = 88
        Me.Label18.Text = ""
        '
        'cboSettings_2
        '
        Me.cboSettings_2.FormattingEnabled = True
        Me.cboSettings_2.Location = New System.Drawing.Point(130, 71)
        Me.cboSettings_2.Name = "cboSettings_2"
        Me.cboSettings_2.Size = New System.Drawing.Size(100, 21)
        Me.cboSettings_2.TabIndex = 89
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(8, 98)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(120, 15)
        Me.Label19.TabIndex = 90
        Me.Label19.Text = ""
        '
        'cboSettings_3
        '
        Me.cboSettings_3.FormattingEnabled = True
        Me.cboSettings_3.Location = New System.Drawing.Point(130, 95)
        Me.cboSettings_3.Name = "cboSettings_3"
        Me.cboSettings_3.Size = New System.Drawing.Size(100, 21)
        Me.cboSettings_3.TabIndex = 91
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(8, 122)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(120, 15)
        Me.Label20.TabIndex = 92
        Me.Label20.Text = ""
        '
        'txtSettings_1
        '
        Me.txtSettings_1.Location = New System.Drawing.Point(130, 119)
        Me.txtSettings_1.Name = "txtSettings_1"
        Me.txtSettings_1.Size = New System.Drawing.Size(100, 20)
        Me.txtSettings_1.TabIndex = 93
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(8, 146)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(120, 15)
        Me.Label21.TabIndex = 94
        Me.Label21.Text = ""
        '
        'txtSettings_2
        '
        Me.txtSettings_2.Location = New System.Drawing.Point(130, 143)
        Me.txtSettings_2.Name = "txtSettings_2"
        Me.txtSettings_2.Size = New System.Drawing.Size(100, 20)
        Me.txtSettings_2.TabIndex = 95
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(8, 170)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 15)
        Me.Label22.TabIndex = 96
        Me.Label22.Text = ""
        '
        'txtSettings_3
        '
        Me.txtSettings_3.Location = New System.Drawing.Point(130, 167)
        Me.txtSettings_3.Name = "txtSettings_3"
        Me.txtSettings_3.Size = New System.Drawing.Size(100, 20)
        Me.txtSettings_3.TabIndex = 97
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(8, 194)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(120, 15)
        Me.Label23.TabIndex = 98
        Me.Label23.Text = ""
        '
        'txtSettings_4
        '
        Me.txtSettings_4.Location = New System.Drawing.Point(130, 191)
        Me.txtSettings_4.Name = "txtSettings_4"
        Me.txtSettings_4.Size = New System.Drawing.Size(100, 20)
        Me.txtSettings_4.TabIndex = 99
        '
        'btnWriteSettings_0
        '
        Me.btnWriteSettings_0.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnWriteSettings_0.UseVisualStyleBackColor = False
        Me.btnWriteSettings_0.Location = New System.Drawing.Point(236, 45)
        Me.btnWriteSettings_0.Name = "btnWriteSettings_0"
        Me.btnWriteSettings_0.Size = New System.Drawing.Size(60, 36)
        Me.btnWriteSettings_0.TabIndex = 100
        Me.btnWriteSettings_0.Text = "Write Settings"
        '
        'btnFunctionArm_0
        '
        Me.btnFunctionArm_0.Image = Global.SLX300.My.Resources.Resources.Start
        Me.btnFunctionArm_0.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFunctionArm_0.UseVisualStyleBackColor = True
        Me.btnFunctionArm_0.Location = New System.Drawing.Point(236, 84)
        Me.btnFunctionArm_0.Name = "btnFunctionArm_0"
        Me.btnFunctionArm_0.Size = New System.Drawing.Size(60, 36)
        Me.btnFunctionArm_0.TabIndex = 101
        Me.btnFunctionArm_0.Text = "Start"
        '
        'btnClearReg_0
        '
        Me.btnClearReg_0.UseVisualStyleBackColor = True
        Me.btnClearReg_0.Location = New System.Drawing.Point(236, 123)
        Me.btnClearReg_0.Name = "btnClearReg_0"
        Me.btnClearReg_0.Size = New System.Drawing.Size(60, 36)
        Me.btnClearReg_0.TabIndex = 102
        Me.btnClearReg_0.Text = "Clear Reg"
        '
        'btnSave_0
        '
        Me.btnSave_0.UseVisualStyleBackColor = True
        Me.btnSave_0.Location = New System.Drawing.Point(236, 162)
        Me.btnSave_0.Name = "btnSave_0"
        Me.btnSave_0.Size = New System.Drawing.Size(60, 27)
        Me.btnSave_0.TabIndex = 103
        Me.btnSave_0.Text = "Save"
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(236, 195)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(34, 15)
        Me.Label68.TabIndex = 104
        Me.Label68.Text = "Alarm"
        '
        'lblAlarm0Stat
        '
        Me.lblAlarm0Stat.Location = New System.Drawing.Point(270, 195)
        Me.lblAlarm0Stat.Name = "lblAlarm0Stat"
        Me.lblAlarm0Stat.Size = New System.Drawing.Size(28, 15)
        Me.lblAlarm0Stat.TabIndex = 105
        Me.lblAlarm0Stat.Text = "OFF"
        '
        'rtxtCounter0_Readings
        '
        Me.rtxtCounter0_Readings.BackColor = System.Drawing.Color.White
        Me.rtxtCounter0_Readings.Location = New System.Drawing.Point(8, 218)
        Me.rtxtCounter0_Readings.Name = "rtxtCounter0_Readings"
        Me.rtxtCounter0_Readings.Size = New System.Drawing.Size(288, 54)
        Me.rtxtCounter0_Readings.TabIndex = 106
        Me.rtxtCounter0_Readings.Text = ""
        '
        'grpDIOSpecialFunct1
        '
        Me.grpDIOSpecialFunct1.Controls.Add(Me.cboDIOFunctions_1)
        Me.grpDIOSpecialFunct1.Controls.Add(Me.btnFunctionSelect_1)
        Me.grpDIOSpecialFunct1.Controls.Add(Me.Label24)
        Me.grpDIOSpecialFunct1.Controls.Add(Me.cboSettings_1b)
        Me.grpDIOSpecialFunct1.Controls.Add(Me.Label25)
        Me.grpDIOSpecialFunct1.Controls.Add(Me.cboSettings_2b)
        Me.grpDIOSpecialFunct1.Controls.Add(Me.Label26)
        Me.grpDIOSpecialFunct1.Controls.Add(Me.cboSettings_3b)
        Me.grpDIOSpecialFunct1.Controls.Add(Me.Label27)
        Me.grpDIOSpecialFunct1.Controls.Add(Me.txtSettings_1b)
        Me.grpDIOSpecialFunct1.Controls.Add(Me.Label28)
        Me.grpDIOSpecialFunct1.Controls.Add(Me.txtSettings_2b)
        Me.grpDIOSpecialFunct1.Controls.Add(Me.Label29)
        Me.grpDIOSpecialFunct1.Controls.Add(Me.txtSettings_3b)
        Me.grpDIOSpecialFunct1.Controls.Add(Me.Label30)
        Me.grpDIOSpecialFunct1.Controls.Add(Me.txtSettings_4b)
        Me.grpDIOSpecialFunct1.Controls.Add(Me.btnWriteSettings_1)
        Me.grpDIOSpecialFunct1.Controls.Add(Me.btnFunctionArm_1)
        Me.grpDIOSpecialFunct1.Controls.Add(Me.btnClearReg_1)
        Me.grpDIOSpecialFunct1.Controls.Add(Me.btnSave_1)
        Me.grpDIOSpecialFunct1.Controls.Add(Me.Label89)
        Me.grpDIOSpecialFunct1.Controls.Add(Me.lblAlarm1Stat)
        Me.grpDIOSpecialFunct1.Controls.Add(Me.rtxtCounter1_Readings)
        Me.grpDIOSpecialFunct1.Location = New System.Drawing.Point(478, 308)
        Me.grpDIOSpecialFunct1.Name = "grpDIOSpecialFunct1"
        Me.grpDIOSpecialFunct1.Size = New System.Drawing.Size(302, 278)
        Me.grpDIOSpecialFunct1.TabIndex = 107
        Me.grpDIOSpecialFunct1.Text = "Special Functions Bank 1"
        '
        'cboDIOFunctions_1
        '
        Me.cboDIOFunctions_1.Items.AddRange(New Object() {"None", "Pulse/Freq Counter", "Pulse/Freq Counter Debounce", "Waveform Measurement", "Time Between Events", "Frequency Generator", "PWM Generator", "One Shot"})
        Me.cboDIOFunctions_1.FormattingEnabled = True
        Me.cboDIOFunctions_1.Location = New System.Drawing.Point(8, 18)
        Me.cboDIOFunctions_1.Name = "cboDIOFunctions_1"
        Me.cboDIOFunctions_1.Size = New System.Drawing.Size(200, 21)
        Me.cboDIOFunctions_1.TabIndex = 108
        '
        'btnFunctionSelect_1
        '
        Me.btnFunctionSelect_1.UseVisualStyleBackColor = True
        Me.btnFunctionSelect_1.Location = New System.Drawing.Point(214, 17)
        Me.btnFunctionSelect_1.Name = "btnFunctionSelect_1"
        Me.btnFunctionSelect_1.Size = New System.Drawing.Size(80, 23)
        Me.btnFunctionSelect_1.TabIndex = 109
        Me.btnFunctionSelect_1.Text = "Select"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(8, 50)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(120, 15)
        Me.Label24.TabIndex = 110
        Me.Label24.Text = ""
        '
        'cboSettings_1b
        '
        Me.cboSettings_1b.FormattingEnabled = True
        Me.cboSettings_1b.Location = New System.Drawing.Point(130, 47)
        Me.cboSettings_1b.Name = "cboSettings_1b"
        Me.cboSettings_1b.Size = New System.Drawing.Size(100, 21)
        Me.cboSettings_1b.TabIndex = 111
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(8, 74)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(120, 15)
        Me.Label25.TabIndex = 112
        Me.Label25.Text = ""
        '
        'cboSettings_2b
        '
        Me.cboSettings_2b.FormattingEnabled = True
        Me.cboSettings_2b.Location = New System.Drawing.Point(130, 71)
        Me.cboSettings_2b.Name = "cboSettings_2b"
        Me.cboSettings_2b.Size = New System.Drawing.Size(100, 21)
        Me.cboSettings_2b.TabIndex = 113
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(8, 98)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(120, 15)
        Me.Label26.TabIndex = 114
        Me.Label26.Text = ""
        '
        'cboSettings_3b
        '
        Me.cboSettings_3b.FormattingEnabled = True
        Me.cboSettings_3b.Location = New System.Drawing.Point(130, 95)
        Me.cboSettings_3b.Name = "cboSettings_3b"
        Me.cboSettings_3b.Size = New System.Drawing.Size(100, 21)
        Me.cboSettings_3b.TabIndex = 115
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(8, 122)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(120, 15)
        Me.Label27.TabIndex = 116
        Me.Label27.Text = ""
        '
        'txtSettings_1b
        '
        Me.txtSettings_1b.Location = New System.Drawing.Point(130, 119)
        Me.txtSettings_1b.Name = "txtSettings_1b"
        Me.txtSettings_1b.Size = New System.Drawing.Size(100, 20)
        Me.txtSettings_1b.TabIndex = 117
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(8, 146)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(120, 15)
        Me.Label28.TabIndex = 118
        Me.Label28.Text = ""
        '
        'txtSettings_2b
        '
        Me.txtSettings_2b.Location = New System.Drawing.Point(130, 143)
        Me.txtSettings_2b.Name = "txtSettings_2b"
        Me.txtSettings_2b.Size = New System.Drawing.Size(100, 20)
        Me.txtSettings_2b.TabIndex = 119
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(8, 170)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(120, 15)
        Me.Label29.TabIndex = 120
        Me.Label29.Text = ""
        '
        'txtSettings_3b
        '
        Me.txtSettings_3b.Location = New System.Drawing.Point(130, 167)
        Me.txtSettings_3b.Name = "txtSettings_3b"
        Me.txtSettings_3b.Size = New System.Drawing.Size(100, 20)
        Me.txtSettings_3b.TabIndex = 121
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(8, 194)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(120, 15)
        Me.Label30.TabIndex = 122
        Me.Label30.Text = ""
        '
        'txtSettings_4b
        '
        Me.txtSettings_4b.Location = New System.Drawing.Point(130, 191)
        Me.txtSettings_4b.Name = "txtSettings_4b"
        Me.txtSettings_4b.Size = New System.Drawing.Size(100, 20)
        Me.txtSettings_4b.TabIndex = 123
        '
        'btnWriteSettings_1
        '
        Me.btnWriteSettings_1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnWriteSettings_1.UseVisualStyleBackColor = False
        Me.btnWriteSettings_1.Location = New System.Drawing.Point(236, 45)
        Me.btnWriteSettings_1.Name = "btnWriteSettings_1"
        Me.btnWriteSettings_1.Size = New System.Drawing.Size(60, 36)
        Me.btnWriteSettings_1.TabIndex = 124
        Me.btnWriteSettings_1.Text = "Write Settings"
        '
        'btnFunctionArm_1
        '
        Me.btnFunctionArm_1.Image = Global.SLX300.My.Resources.Resources.Start
        Me.btnFunctionArm_1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFunctionArm_1.UseVisualStyleBackColor = True
        Me.btnFunctionArm_1.Location = New System.Drawing.Point(236, 84)
        Me.btnFunctionArm_1.Name = "btnFunctionArm_1"
        Me.btnFunctionArm_1.Size = New System.Drawing.Size(60, 36)
        Me.btnFunctionArm_1.TabIndex = 125
        Me.btnFunctionArm_1.Text = "Start"
        '
        'btnClearReg_1
        '
        Me.btnClearReg_1.UseVisualStyleBackColor = True
        Me.btnClearReg_1.Location = New System.Drawing.Point(236, 123)
        Me.btnClearReg_1.Name = "btnClearReg_1"
        Me.btnClearReg_1.Size = New System.Drawing.Size(60, 36)
        Me.btnClearReg_1.TabIndex = 126
        Me.btnClearReg_1.Text = "Clear Reg"
        '
        'btnSave_1
        '
        Me.btnSave_1.UseVisualStyleBackColor = True
        Me.btnSave_1.Location = New System.Drawing.Point(236, 162)
        Me.btnSave_1.Name = "btnSave_1"
        Me.btnSave_1.Size = New System.Drawing.Size(60, 27)
        Me.btnSave_1.TabIndex = 127
        Me.btnSave_1.Text = "Save"
        '
        'Label89
        '
        Me.Label89.Location = New System.Drawing.Point(236, 195)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(34, 15)
        Me.Label89.TabIndex = 128
        Me.Label89.Text = "Alarm"
        '
        'lblAlarm1Stat
        '
        Me.lblAlarm1Stat.Location = New System.Drawing.Point(270, 195)
        Me.lblAlarm1Stat.Name = "lblAlarm1Stat"
        Me.lblAlarm1Stat.Size = New System.Drawing.Size(28, 15)
        Me.lblAlarm1Stat.TabIndex = 129
        Me.lblAlarm1Stat.Text = "OFF"
        '
        'rtxtCounter1_Readings
        '
        Me.rtxtCounter1_Readings.BackColor = System.Drawing.Color.White
        Me.rtxtCounter1_Readings.Location = New System.Drawing.Point(8, 218)
        Me.rtxtCounter1_Readings.Name = "rtxtCounter1_Readings"
        Me.rtxtCounter1_Readings.Size = New System.Drawing.Size(288, 54)
        Me.rtxtCounter1_Readings.TabIndex = 130
        Me.rtxtCounter1_Readings.Text = ""
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 611)
        Me.Controls.Add(Me.grpAnalogData)
        Me.Controls.Add(Me.grpDIOGeneral)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.grpDIOSpecialFunct0)
        Me.Controls.Add(Me.grpDIOSpecialFunct1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Main"
        Me.Text = "SLX300 Configuration Tool"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.grpAnalogData.ResumeLayout(False)
        Me.grpAnalogData.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.grpDIOGeneral.ResumeLayout(False)
        Me.grpDIOGeneral.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.grpDIOSpecialFunct0.ResumeLayout(False)
        Me.grpDIOSpecialFunct0.PerformLayout()
        Me.grpDIOSpecialFunct1.ResumeLayout(False)
        Me.grpDIOSpecialFunct1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


  Friend WithEvents lstDIOConfig As System.Windows.Forms.ListBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents lstDIOStatus As System.Windows.Forms.ListBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents btnToggOut As System.Windows.Forms.Button
  Friend WithEvents tmrMain As System.Windows.Forms.Timer
  Friend WithEvents grpDIOGeneral As System.Windows.Forms.GroupBox
  Friend WithEvents grpDIOSpecialFunct0 As System.Windows.Forms.GroupBox
  Friend WithEvents grpAnalogData As System.Windows.Forms.GroupBox
  Friend WithEvents cboDIOFunctions_0 As System.Windows.Forms.ComboBox
  Friend WithEvents cboScanMode As System.Windows.Forms.ComboBox
  Friend WithEvents cboSettings_1 As System.Windows.Forms.ComboBox
  Friend WithEvents cboSettings_2 As System.Windows.Forms.ComboBox
  Friend WithEvents txtSettings_3 As System.Windows.Forms.TextBox
  Friend WithEvents txtSettings_2 As System.Windows.Forms.TextBox
  Friend WithEvents txtSettings_1 As System.Windows.Forms.TextBox
  Friend WithEvents cboSettings_3 As System.Windows.Forms.ComboBox
  Friend WithEvents btnFunctionSelect_0 As System.Windows.Forms.Button
  Friend WithEvents Label22 As System.Windows.Forms.Label
  Friend WithEvents Label21 As System.Windows.Forms.Label
  Friend WithEvents Label20 As System.Windows.Forms.Label
  Friend WithEvents Label19 As System.Windows.Forms.Label
  Friend WithEvents Label18 As System.Windows.Forms.Label
  Friend WithEvents Label17 As System.Windows.Forms.Label
  Friend WithEvents Label23 As System.Windows.Forms.Label
  Friend WithEvents txtSettings_4 As System.Windows.Forms.TextBox
  Friend WithEvents btnWriteSettings_0 As System.Windows.Forms.Button
  Friend WithEvents rtxtCounter0_Readings As System.Windows.Forms.RichTextBox
  Friend WithEvents btnFunctionArm_0 As System.Windows.Forms.Button
  Friend WithEvents grpDIOSpecialFunct1 As System.Windows.Forms.GroupBox
  Friend WithEvents btnFunctionArm_1 As System.Windows.Forms.Button
  Friend WithEvents rtxtCounter1_Readings As System.Windows.Forms.RichTextBox
  Friend WithEvents btnWriteSettings_1 As System.Windows.Forms.Button
  Friend WithEvents Label30 As System.Windows.Forms.Label
  Friend WithEvents txtSettings_4b As System.Windows.Forms.TextBox
  Friend WithEvents btnFunctionSelect_1 As System.Windows.Forms.Button
  Friend WithEvents Label29 As System.Windows.Forms.Label
  Friend WithEvents Label28 As System.Windows.Forms.Label
  Friend WithEvents Label27 As System.Windows.Forms.Label
  Friend WithEvents Label26 As System.Windows.Forms.Label
  Friend WithEvents Label24 As System.Windows.Forms.Label
  Friend WithEvents txtSettings_3b As System.Windows.Forms.TextBox
  Friend WithEvents txtSettings_2b As System.Windows.Forms.TextBox
  Friend WithEvents txtSettings_1b As System.Windows.Forms.TextBox
  Friend WithEvents cboSettings_3b As System.Windows.Forms.ComboBox
  Friend WithEvents cboSettings_2b As System.Windows.Forms.ComboBox
  Friend WithEvents cboSettings_1b As System.Windows.Forms.ComboBox
  Friend WithEvents cboDIOFunctions_1 As System.Windows.Forms.ComboBox
  Friend WithEvents Label40 As System.Windows.Forms.Label
  Friend WithEvents Label39 As System.Windows.Forms.Label
  Friend WithEvents Label25 As System.Windows.Forms.Label
  Friend WithEvents Label36 As System.Windows.Forms.Label
  Friend WithEvents Label35 As System.Windows.Forms.Label
  Friend WithEvents Label34 As System.Windows.Forms.Label
  Friend WithEvents Label38 As System.Windows.Forms.Label
  Friend WithEvents Label37 As System.Windows.Forms.Label
  Friend WithEvents Label33 As System.Windows.Forms.Label
  Friend WithEvents Label45 As System.Windows.Forms.Label
  Friend WithEvents Label44 As System.Windows.Forms.Label
  Friend WithEvents Label43 As System.Windows.Forms.Label
  Friend WithEvents Label42 As System.Windows.Forms.Label
  Friend WithEvents Label41 As System.Windows.Forms.Label
  Friend WithEvents Label56 As System.Windows.Forms.Label
  Friend WithEvents Label55 As System.Windows.Forms.Label
  Friend WithEvents Label54 As System.Windows.Forms.Label
  Friend WithEvents Label53 As System.Windows.Forms.Label
  Friend WithEvents Label52 As System.Windows.Forms.Label
  Friend WithEvents Label51 As System.Windows.Forms.Label
  Friend WithEvents Label50 As System.Windows.Forms.Label
  Friend WithEvents Label49 As System.Windows.Forms.Label
  Friend WithEvents Label48 As System.Windows.Forms.Label
  Friend WithEvents Label47 As System.Windows.Forms.Label
  Friend WithEvents Label46 As System.Windows.Forms.Label
  Friend WithEvents ckDisplayVolts As System.Windows.Forms.CheckBox
  Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip

#End Region

End Class
