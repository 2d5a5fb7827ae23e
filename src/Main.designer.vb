Imports mbusmaster.net.mbusmaster
Imports mbusmaster.net.mbusmTCPM
Imports Ivi.Visa.Interop
Imports System.Threading
Imports System.Timers
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class Main
  Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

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
