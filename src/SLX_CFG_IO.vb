' Windows Forms dialog that spreads a module's I/O settings over tab pages: digital channels and
' alarms, analog input with scan list and alarms, analog output and calibration, serial and
' Ethernet links, a configuration file, and SD-card logging. When the form loads, it copies the
' mode string into ScanMode, calls one loader per area in a fixed sequence, and then, in the
' public build, calls Public_Version. It shares ScanMode, ScanModeStr, PublicVers and Main.tmrMain
' with the rest of the program, and closing the form re-enables that timer. Option Strict Off lets
' control text and Decimal values convert implicitly to the numeric fields below, checked at run
' time instead of compile time.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Math
Imports FieldTalk

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SLX_CFG_IO
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"
    ''' <summary>
    ''' Designer container for non-visual components. Every WithEvents field after it lets a Handles
    ''' clause in this partial class bind to that control, and assigning a new object to such a
    ''' field moves those handlers to the new object.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Open, load, view and save buttons sit on one page with rtbConfigFile, the rich text box they
    ''' work against.
    ''' </summary>
    Friend WithEvents btnOpenConfig As System.Windows.Forms.Button
    Friend WithEvents btnLoadConfig As System.Windows.Forms.Button
    Friend WithEvents btnViewConfig As System.Windows.Forms.Button
    ''' <summary>
    ''' A RichTextBox holds its whole contents as one string in Text, so a large file shown here is
    ''' kept in memory in full.
    ''' </summary>
    Friend WithEvents rtbConfigFile As System.Windows.Forms.RichTextBox
    Friend WithEvents btnSaveConfig As System.Windows.Forms.Button
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAnalogResetDefault As System.Windows.Forms.Button
    Friend WithEvents btnAnalogReset As System.Windows.Forms.Button
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDigitalResetDefault As System.Windows.Forms.Button
    Friend WithEvents btnDigitalReset As System.Windows.Forms.Button
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSaveETH As System.Windows.Forms.Button
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSaveSerial As System.Windows.Forms.Button
    Friend WithEvents Label50 As System.Windows.Forms.Label
    ''' <summary>
    ''' For each ComboBox here and below, SelectedIndex is -1 while nothing is chosen, so code that
    ''' indexes by it must handle that case.
    ''' </summary>
    Friend WithEvents cboRS485TermEnable As System.Windows.Forms.ComboBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents cboRS4852Wire As System.Windows.Forms.ComboBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents cboParity As System.Windows.Forms.ComboBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    ''' <summary>
    ''' Baud rate, parity, two-wire mode and termination are separate combos, and btnSaveSerial is
    ''' the only save button in their group.
    ''' </summary>
    Friend WithEvents cboBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents btnSaveAnalogOut As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDACInterval As System.Windows.Forms.Label
    Friend WithEvents btnSetDACInterval As System.Windows.Forms.Button
    ''' <summary>
    ''' The interval arrives as text. Under Option Strict Off, assigning it to a number converts
    ''' implicitly and throws InvalidCastException on text that is not numeric.
    ''' </summary>
    Friend WithEvents txtDACInterval As System.Windows.Forms.TextBox
    Friend WithEvents btnDacLoadBurstFile As System.Windows.Forms.Button
    Friend WithEvents txtDacFile As System.Windows.Forms.TextBox
    Friend WithEvents btnOpenDacFile As System.Windows.Forms.Button
    Friend WithEvents gbAOUTCal As System.Windows.Forms.GroupBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ProgressBar throws ArgumentOutOfRangeException if Value is set outside Minimum..Maximum,
    ''' so calibration steps must stay inside that range.
    ''' </summary>
    Friend WithEvents pgbDACcalibration As System.Windows.Forms.ProgressBar
    Friend WithEvents btnAOut_Cal As System.Windows.Forms.Button
    Friend WithEvents Label38 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each of the two calibration lines has its own m and b text box (m0/b0 and m1/b1), and
    ''' cboAOut_Cal selects the channel to calibrate.
    ''' </summary>
    Friend WithEvents txtAOut_b1 As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtAOut_m1 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtAOut_b0 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtAOut_m0 As System.Windows.Forms.TextBox
    Friend WithEvents cboAOut_Cal As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnSetAoutD As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtAoutDefault As System.Windows.Forms.TextBox
    Friend WithEvents cboAout_Default As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents btnResetAvg As System.Windows.Forms.Button
    Friend WithEvents btnResetMin As System.Windows.Forms.Button
    Friend WithEvents btnResetMax As System.Windows.Forms.Button
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSaveAnalogIn2 As System.Windows.Forms.Button
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents btnScanListRemove As System.Windows.Forms.Button
    Friend WithEvents btnScanListAdd As System.Windows.Forms.Button
    Friend WithEvents Label54 As System.Windows.Forms.Label
    ''' <summary>
    ''' The scan list is edited through the add and remove buttons using nudScanList, and
    ''' btnSaveAnalogIn2 saves it together with sample size and rate.
    ''' </summary>
    Friend WithEvents lstScanList As System.Windows.Forms.ListBox
    Friend WithEvents cboSampleSize As System.Windows.Forms.ComboBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents cbSampleRate As System.Windows.Forms.ComboBox
    Friend WithEvents gbAINCal As System.Windows.Forms.GroupBox
    Friend WithEvents lblAnalogInOffset As System.Windows.Forms.Label
    Friend WithEvents btnAnalogInOffset As System.Windows.Forms.Button
    Friend WithEvents lblAnalogInGain As System.Windows.Forms.Label
    Friend WithEvents btnAnalogInGain As System.Windows.Forms.Button
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents btnSaveAnalogAlarm As System.Windows.Forms.Button
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each alarm level (L, H, LL, HH) pairs a limit text box with its own deadband text box, and
    ''' btnSetAlarm and btnSaveAnalogAlarm act on the set as a whole.
    ''' </summary>
    Friend WithEvents txtLDB As System.Windows.Forms.TextBox
    Friend WithEvents txtAlarmLLimit As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents txtHDB As System.Windows.Forms.TextBox
    Friend WithEvents txtAlarmHLimit As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents txtLLDB As System.Windows.Forms.TextBox
    Friend WithEvents txtAlarmLLLimit As System.Windows.Forms.TextBox
    Friend WithEvents txtHHDB As System.Windows.Forms.TextBox
    Friend WithEvents btnAlarmReset As System.Windows.Forms.Button
    Friend WithEvents txtAlarmHHLimit As System.Windows.Forms.TextBox
    Friend WithEvents btnSetAlarm As System.Windows.Forms.Button
    Friend WithEvents cboAlarmTrigger As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboAlarmMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSaveAnalogIn As System.Windows.Forms.Button
    Friend WithEvents txtAvgWeight As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboCJCType As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' Input channel settings are listed here, and nudAnalogIn and btnAnalogChannelConfig work with
    ''' this list.
    ''' </summary>
    Friend WithEvents lstAnalogInConfig As System.Windows.Forms.ListBox
    Friend WithEvents btnAnalogChannelConfig As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnResetDAlarm As System.Windows.Forms.Button
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    ''' <summary>
    ''' The digital alarm group has high and low limits, their double levels, and two shared
    ''' deadbands: one for H/L and one for HH/LL.
    ''' </summary>
    Friend WithEvents txtHLDB As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtLLimit As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtHLimit As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtHHLLDB As System.Windows.Forms.TextBox
    Friend WithEvents btnSaveDIOAlarm As System.Windows.Forms.Button
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents btnSetDAlarm As System.Windows.Forms.Button
    Friend WithEvents txtLLLimit As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents cboAlarmType As System.Windows.Forms.ComboBox
    Friend WithEvents txtHHLimit As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cboAlarmOutput As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cboAlarmLimit As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents cboAlarm As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cboCounter As System.Windows.Forms.ComboBox
    Friend WithEvents cboSpecialFunction As System.Windows.Forms.ComboBox
    Friend WithEvents grpDIOGeneral As System.Windows.Forms.GroupBox
    Friend WithEvents btnSaveDIODefault As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents cboDIOconfig As System.Windows.Forms.ComboBox
    Friend WithEvents btnConfigDigitalChannel As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents cboDigitalOutput As System.Windows.Forms.ComboBox
    Friend WithEvents btnToggOut As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstDIOStatus As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Separate list boxes show configuration and live status for the digital channels, and
    ''' nudDIOChannel picks the channel.
    ''' </summary>
    Friend WithEvents lstDIOConfig As System.Windows.Forms.ListBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents gbSubnetmask As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The subnet mask, like the IP address below it, is split into four octet boxes, so each box
    ''' holds one number and all four are needed to build a full value.
    ''' </summary>
    Friend WithEvents txtSM_0 As System.Windows.Forms.TextBox
    Friend WithEvents txtSM_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtSM_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSM_3 As System.Windows.Forms.TextBox
    Friend WithEvents gbIPAddress As System.Windows.Forms.GroupBox
    Friend WithEvents txtIP_0 As System.Windows.Forms.TextBox
    Friend WithEvents txtIP_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtIP_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtIP_3 As System.Windows.Forms.TextBox
    Friend WithEvents gbSampleConfig As System.Windows.Forms.GroupBox
    Friend WithEvents cboSampleMode As System.Windows.Forms.ComboBox
    Friend WithEvents btnSampleModeSet As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' RadioButtons inside the same GroupBox clear each other automatically, so exactly one of
    ''' analog, digital or register can be checked for the HH action.
    ''' </summary>
    Friend WithEvents rbHHAAnlg As System.Windows.Forms.RadioButton
    Friend WithEvents rbHHADig As System.Windows.Forms.RadioButton
    Friend WithEvents rbHHAReg As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' This group is the H counterpart of the HH group above, with its own independent exclusive
    ''' choice, trip and default boxes, and output-channel combo.
    ''' </summary>
    Friend WithEvents rbHAAnlg As System.Windows.Forms.RadioButton
    Friend WithEvents rbHADig As System.Windows.Forms.RadioButton
    Friend WithEvents rbHAReg As System.Windows.Forms.RadioButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtHTrip As System.Windows.Forms.TextBox
    Friend WithEvents txtHDefault As System.Windows.Forms.TextBox
    Friend WithEvents txtHHTrip As System.Windows.Forms.TextBox
    Friend WithEvents txtHHDefault As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents cboHAOutChan As System.Windows.Forms.ComboBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents cboHHAOutChan As System.Windows.Forms.ComboBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown.Value is Decimal. Assigning it implicitly to an integer rounds to even (2.5
    ''' becomes 2) and throws OverflowException if the result does not fit.
    ''' </summary>
    Friend WithEvents nudScanList As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudAnalogIn As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudAnalogInCal As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudAlarmAnalog As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudDIOChannel As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnWriteSerialNo As System.Windows.Forms.Button
    Friend WithEvents btnSaveSerialNo As System.Windows.Forms.Button
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents btnWriteDateCode As System.Windows.Forms.Button
    ''' <summary>
    ''' The serial number is held in two numeric boxes, with a separate date-code box.
    ''' btnWriteSerialNo, btnWriteDateCode and btnSaveSerialNo act on them.
    ''' </summary>
    Friend WithEvents nudSerial1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudDateCode As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSerial2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents lblSDCardIn As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents btnFileName As System.Windows.Forms.Button
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents txtSDFile As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting Value in code outside Minimum..Maximum throws ArgumentOutOfRangeException, while a
    ''' value typed by the user is clamped into range when it is validated.
    ''' </summary>
    Friend WithEvents nudSDAddr3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSDAddr2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSDAddr1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSDAddr0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The four address quantity boxes pair by index with the four start address boxes above (Qty0
    ''' with Addr0, and so on), and btnSDWriteAddr writes them.
    ''' </summary>
    Friend WithEvents nudSDAddrQty3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSDAddrQty2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSDAddrQty1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSDAddrQty0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents nudSDInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnSDStartLog As System.Windows.Forms.Button
    Friend WithEvents nudSDSampleQty As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents btnSDInterval As System.Windows.Forms.Button
    Friend WithEvents btnSDWriteAddr As System.Windows.Forms.Button
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handler runs between other UI
    ''' events and can update the SD labels directly. TmrSDBusy is the form-level flag declared next
    ''' to it.
    ''' </summary>
    Friend WithEvents tmrSD As System.Windows.Forms.Timer
    Friend WithEvents lblSDCardFree As System.Windows.Forms.Label
    Friend WithEvents lblSDCardSize As System.Windows.Forms.Label
    Friend WithEvents lblSDTime As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents lblFileSize As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckBox is written without the namespace, so it resolves through the project's imports
    ''' because this file does not import System.Windows.Forms.
    ''' </summary>
    Friend WithEvents ckCJCEnable As CheckBox
#End Region

    '--- Module variables
    Private TmrSDBusy As Boolean

    'DAC Configuratoin
    Private OutType As Integer
    ''' <summary>
    ''' ChanOut and OutType are form-level so their values survive between event handlers. Both
    ''' start at 0 each time a new form instance is created.
    ''' </summary>
    Private ChanOut As Integer

    'Channel Config Codes
    Private Counter As Byte
    ''' <summary>
    ''' Counter and Special_Function are Bytes (0 to 255). With default overflow checking, an
    ''' implicit assignment outside that range throws OverflowException.
    ''' </summary>
    Private Special_Function As Byte
    ''' <summary>
    ''' UInt16 accepts 0 to 65535, so a negative value or one above 65535 assigned here throws
    ''' OverflowException under default checking.
    ''' </summary>
    Private Alarm_Config As UInt16

    'Alarm Codes
    Private High_Limit As Integer
    ''' <summary>
    ''' The limits and deadband are Integers that start at 0, so code reading them before any
    ''' assignment gets zero limits and a zero deadband.
    ''' </summary>
    Private Low_Limit As Integer
    Private DeadBand As Integer

    ''' <summary>
    ''' Each loader must return before the next one starts, so if one throws, the later ones do not
    ''' run and their pages keep their designer values.
    ''' </summary>
    Private Sub SLX_CFG_IO_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The checks in this form read ScanMode, so it takes the mode Main left the module in.
        ScanMode = ScanModeStr
        ' Analog input first, the SD card last because it starts tmrSD.
        Load_Analog_In_Settings()
        ' Each loader call runs before the form is first shown, so a slow one delays the window's
        ' appearance.
        Load_Analog_Out_Data()
        ' All loaders finish before Public_Version runs, so controls that end up hidden have still
        ' been filled.
        DigitalIO_Configuration()
        ' Serial and Ethernet settings are filled after the I/O pages and before the SD-card page.
        Load_Comm_Settings()
        ' Whatever this starts has already run by the time the public-version check is made.
        Load_SDCard_Settings()
        ' The public build hides the engineering groups on every opening, not only the first.
        If PublicVers = True Then Public_Version()
    End Sub

    ''' <summary>
    ''' FormClosing fires for user closes and for Close calls alike, so Main's timer is turned back
    ''' on whichever way the window shuts.
    ''' </summary>
    Private Sub SLX_CFG_IO_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Main's poll resumes, as it does when the other child windows close.
        Main.tmrMain.Enabled = True
    End Sub

End Class
