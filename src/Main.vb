' Partial class for the main window form: it declares the form's state fields and its checkbox,
' textbox, button, timer, group box, label and menu controls, builds those controls in the
' constructor, and frees the component container on disposal before handing off to the base form.
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.Marshal
Imports NationalInstruments

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Private DataUpdated As Boolean = True
    Private SoftwareVersion As String = "Config SW Tool V1.50"
    Private Close_Main As Boolean
    Private Timer_Start As Single
    Private UpdateTimer As Double = 0

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These controls are declared WithEvents so that any method with a Handles clause on one of
    ''' them is hooked up whenever the field is assigned.
    ''' </summary>
    Friend WithEvents ckLoopRead As System.Windows.Forms.CheckBox
    Friend WithEvents txtReadQty As System.Windows.Forms.TextBox
    Friend WithEvents btnBufRead As System.Windows.Forms.Button
    Friend WithEvents ckDisplayData As System.Windows.Forms.CheckBox
    Friend WithEvents TmrLog As System.Windows.Forms.Timer
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TestEquipmentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConnectTEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenTestFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigureIOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuickStartGuideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UsersManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

#Region "Main Form Initialization and Exiting"

    ''' <summary>
    ''' InitializeComponent has to run before anything touches the controls, because it is what
    ''' creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the container
        ' throws.
        Try
            ' The container is freed only on an explicit Dispose, and only if it exists, because
            ' it stays Nothing when the form holds no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

#End Region

End Class
