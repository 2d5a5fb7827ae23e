<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SLX_LOGCONFIG
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SLX_LOGCONFIG))
        Me.ckAnalogIn = New System.Windows.Forms.CheckBox()
        Me.ckAnalogOut = New System.Windows.Forms.CheckBox()
        Me.ckDIO = New System.Windows.Forms.CheckBox()
        Me.ckTemp = New System.Windows.Forms.CheckBox()
        Me.nudLogInterval = New System.Windows.Forms.NumericUpDown()
        Me.btnStartLog = New System.Windows.Forms.Button()
        Me.btnCloseLog = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ckFrequency0 = New System.Windows.Forms.CheckBox()
        Me.ckEventCount0 = New System.Windows.Forms.CheckBox()
        Me.ckDutyCycle0 = New System.Windows.Forms.CheckBox()
        Me.ckTBE0 = New System.Windows.Forms.CheckBox()
        Me.ckTBE1 = New System.Windows.Forms.CheckBox()
        Me.ckDutyCycle1 = New System.Windows.Forms.CheckBox()
        Me.ckEventCount1 = New System.Windows.Forms.CheckBox()
        Me.ckFrequency1 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblLogCount = New System.Windows.Forms.Label()
        Me.ckAGTemp = New System.Windows.Forms.CheckBox()
        Me.ckAGVDC = New System.Windows.Forms.CheckBox()
        Me.ckCustom = New System.Windows.Forms.CheckBox()
        CType(Me.nudLogInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ckAnalogIn
        '
        Me.ckAnalogIn.AutoSize = True
        Me.ckAnalogIn.Location = New System.Drawing.Point(12, 26)
        Me.ckAnalogIn.Margin = New System.Windows.Forms.Padding(4)
        Me.ckAnalogIn.Name = "ckAnalogIn"
        Me.ckAnalogIn.Size = New System.Drawing.Size(145, 20)
        Me.ckAnalogIn.TabIndex = 0
        Me.ckAnalogIn.Text = "Analog In Readings"
        Me.ckAnalogIn.UseVisualStyleBackColor = True
        '
        'ckAnalogOut
        '
        Me.ckAnalogOut.AutoSize = True
        Me.ckAnalogOut.Location = New System.Drawing.Point(12, 46)
        Me.ckAnalogOut.Margin = New System.Windows.Forms.Padding(4)
        Me.ckAnalogOut.Name = "ckAnalogOut"
        Me.ckAnalogOut.Size = New System.Drawing.Size(155, 20)
        Me.ckAnalogOut.TabIndex = 1
        Me.ckAnalogOut.Text = "Analog Out Readings"
        Me.ckAnalogOut.UseVisualStyleBackColor = True
        '
        'ckDIO
        '
        Me.ckDIO.AutoSize = True
        Me.ckDIO.Location = New System.Drawing.Point(12, 66)
        Me.ckDIO.Margin = New System.Windows.Forms.Padding(4)
        Me.ckDIO.Name = "ckDIO"
        Me.ckDIO.Size = New System.Drawing.Size(143, 20)
        Me.ckDIO.TabIndex = 2
        Me.ckDIO.Text = "Digital IO Readings"
        Me.ckDIO.UseVisualStyleBackColor = True
        '
        'ckTemp
        '
        Me.ckTemp.AutoSize = True
        Me.ckTemp.Location = New System.Drawing.Point(12, 86)
        Me.ckTemp.Margin = New System.Windows.Forms.Padding(4)
        Me.ckTemp.Name = "ckTemp"
        Me.ckTemp.Size = New System.Drawing.Size(125, 20)
        Me.ckTemp.TabIndex = 3
        Me.ckTemp.Text = "Temp Readings"
        Me.ckTemp.UseVisualStyleBackColor = True
        '
        'nudLogInterval
        '
        Me.nudLogInterval.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudLogInterval.Location = New System.Drawing.Point(75, 114)
        Me.nudLogInterval.Margin = New System.Windows.Forms.Padding(4)
        Me.nudLogInterval.Maximum = New Decimal(New Integer() {86400, 0, 0, 0})
        Me.nudLogInterval.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudLogInterval.Name = "nudLogInterval"
        Me.nudLogInterval.Size = New System.Drawing.Size(65, 22)
        Me.nudLogInterval.TabIndex = 5
        Me.nudLogInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudLogInterval.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnStartLog
        '
        Me.btnStartLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStartLog.Location = New System.Drawing.Point(75, 146)
        Me.btnStartLog.Margin = New System.Windows.Forms.Padding(4)
        Me.btnStartLog.Name = "btnStartLog"
        Me.btnStartLog.Size = New System.Drawing.Size(87, 28)
        Me.btnStartLog.TabIndex = 10
        Me.btnStartLog.Text = "Start Log"
        Me.btnStartLog.UseVisualStyleBackColor = True
        '
        'btnCloseLog
        '
        Me.btnCloseLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseLog.Location = New System.Drawing.Point(175, 146)
        Me.btnCloseLog.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCloseLog.Name = "btnCloseLog"
        Me.btnCloseLog.Size = New System.Drawing.Size(87, 28)
        Me.btnCloseLog.TabIndex = 11
        Me.btnCloseLog.Text = "Stop Log"
        Me.btnCloseLog.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(147, 116)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 16)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Log Interval (Sec)"
        '
        'btnExit
        '
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(275, 146)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(4)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(87, 28)
        Me.btnExit.TabIndex = 13
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(31, 181)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(381, 38)
        Me.TextBox1.TabIndex = 14
        Me.TextBox1.Text = "To START logging press START LOG and after you have entered the file name press EX" & _
            "IT. To STOP logging re-enter this menu and press STOP LOG."
        '
        'ckFrequency0
        '
        Me.ckFrequency0.AutoSize = True
        Me.ckFrequency0.Location = New System.Drawing.Point(178, 28)
        Me.ckFrequency0.Name = "ckFrequency0"
        Me.ckFrequency0.Size = New System.Drawing.Size(91, 20)
        Me.ckFrequency0.TabIndex = 15
        Me.ckFrequency0.Text = "Frequency"
        Me.ckFrequency0.UseVisualStyleBackColor = True
        '
        'ckEventCount0
        '
        Me.ckEventCount0.AutoSize = True
        Me.ckEventCount0.Location = New System.Drawing.Point(178, 48)
        Me.ckEventCount0.Name = "ckEventCount0"
        Me.ckEventCount0.Size = New System.Drawing.Size(98, 20)
        Me.ckEventCount0.TabIndex = 16
        Me.ckEventCount0.Text = "Event Count"
        Me.ckEventCount0.UseVisualStyleBackColor = True
        '
        'ckDutyCycle0
        '
        Me.ckDutyCycle0.AutoSize = True
        Me.ckDutyCycle0.Location = New System.Drawing.Point(178, 68)
        Me.ckDutyCycle0.Name = "ckDutyCycle0"
        Me.ckDutyCycle0.Size = New System.Drawing.Size(91, 20)
        Me.ckDutyCycle0.TabIndex = 17
        Me.ckDutyCycle0.Text = "Duty Cycle"
        Me.ckDutyCycle0.UseVisualStyleBackColor = True
        '
        'ckTBE0
        '
        Me.ckTBE0.AutoSize = True
        Me.ckTBE0.Location = New System.Drawing.Point(178, 88)
        Me.ckTBE0.Name = "ckTBE0"
        Me.ckTBE0.Size = New System.Drawing.Size(133, 20)
        Me.ckTBE0.TabIndex = 18
        Me.ckTBE0.Text = "Time Btwn Events"
        Me.ckTBE0.UseVisualStyleBackColor = True
        '
        'ckTBE1
        '
        Me.ckTBE1.AutoSize = True
        Me.ckTBE1.Location = New System.Drawing.Point(333, 88)
        Me.ckTBE1.Name = "ckTBE1"
        Me.ckTBE1.Size = New System.Drawing.Size(133, 20)
        Me.ckTBE1.TabIndex = 22
        Me.ckTBE1.Text = "Time Btwn Events"
        Me.ckTBE1.UseVisualStyleBackColor = True
        '
        'ckDutyCycle1
        '
        Me.ckDutyCycle1.AutoSize = True
        Me.ckDutyCycle1.Location = New System.Drawing.Point(333, 68)
        Me.ckDutyCycle1.Name = "ckDutyCycle1"
        Me.ckDutyCycle1.Size = New System.Drawing.Size(91, 20)
        Me.ckDutyCycle1.TabIndex = 21
        Me.ckDutyCycle1.Text = "Duty Cycle"
        Me.ckDutyCycle1.UseVisualStyleBackColor = True
        '
        'ckEventCount1
        '
        Me.ckEventCount1.AutoSize = True
        Me.ckEventCount1.Location = New System.Drawing.Point(333, 48)
        Me.ckEventCount1.Name = "ckEventCount1"
        Me.ckEventCount1.Size = New System.Drawing.Size(98, 20)
        Me.ckEventCount1.TabIndex = 20
        Me.ckEventCount1.Text = "Event Count"
        Me.ckEventCount1.UseVisualStyleBackColor = True
        '
        'ckFrequency1
        '
        Me.ckFrequency1.AutoSize = True
        Me.ckFrequency1.Location = New System.Drawing.Point(333, 28)
        Me.ckFrequency1.Name = "ckFrequency1"
        Me.ckFrequency1.Size = New System.Drawing.Size(91, 20)
        Me.ckFrequency1.TabIndex = 19
        Me.ckFrequency1.Text = "Frequency"
        Me.ckFrequency1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(43, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 16)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "General"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(189, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 16)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Counter 0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(339, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 16)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Counter 1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(294, 116)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 16)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "Log Count"
        '
        'lblLogCount
        '
        Me.lblLogCount.AutoSize = True
        Me.lblLogCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogCount.Location = New System.Drawing.Point(371, 116)
        Me.lblLogCount.Name = "lblLogCount"
        Me.lblLogCount.Size = New System.Drawing.Size(40, 16)
        Me.lblLogCount.TabIndex = 27
        Me.lblLogCount.Text = "0000"
        '
        'ckAGTemp
        '
        Me.ckAGTemp.AutoSize = True
        Me.ckAGTemp.Location = New System.Drawing.Point(31, 226)
        Me.ckAGTemp.Margin = New System.Windows.Forms.Padding(4)
        Me.ckAGTemp.Name = "ckAGTemp"
        Me.ckAGTemp.Size = New System.Drawing.Size(85, 20)
        Me.ckAGTemp.TabIndex = 28
        Me.ckAGTemp.Text = "AG Temp"
        Me.ckAGTemp.UseVisualStyleBackColor = True
        '
        'ckAGVDC
        '
        Me.ckAGVDC.AutoSize = True
        Me.ckAGVDC.Location = New System.Drawing.Point(124, 226)
        Me.ckAGVDC.Margin = New System.Windows.Forms.Padding(4)
        Me.ckAGVDC.Name = "ckAGVDC"
        Me.ckAGVDC.Size = New System.Drawing.Size(77, 20)
        Me.ckAGVDC.TabIndex = 29
        Me.ckAGVDC.Text = "AG VDC"
        Me.ckAGVDC.UseVisualStyleBackColor = True
        '
        'ckCustom
        '
        Me.ckCustom.AutoSize = True
        Me.ckCustom.Location = New System.Drawing.Point(209, 226)
        Me.ckCustom.Margin = New System.Windows.Forms.Padding(4)
        Me.ckCustom.Name = "ckCustom"
        Me.ckCustom.Size = New System.Drawing.Size(92, 20)
        Me.ckCustom.TabIndex = 30
        Me.ckCustom.Text = "Custom Bd"
        Me.ckCustom.UseVisualStyleBackColor = True
        '
        'SLX_LOGCONFIG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(479, 253)
        Me.Controls.Add(Me.ckCustom)
        Me.Controls.Add(Me.ckAGVDC)
        Me.Controls.Add(Me.ckAGTemp)
        Me.Controls.Add(Me.lblLogCount)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ckTBE1)
        Me.Controls.Add(Me.ckDutyCycle1)
        Me.Controls.Add(Me.ckEventCount1)
        Me.Controls.Add(Me.ckFrequency1)
        Me.Controls.Add(Me.ckTBE0)
        Me.Controls.Add(Me.ckDutyCycle0)
        Me.Controls.Add(Me.ckEventCount0)
        Me.Controls.Add(Me.ckFrequency0)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.nudLogInterval)
        Me.Controls.Add(Me.btnCloseLog)
        Me.Controls.Add(Me.btnStartLog)
        Me.Controls.Add(Me.ckTemp)
        Me.Controls.Add(Me.ckDIO)
        Me.Controls.Add(Me.ckAnalogOut)
        Me.Controls.Add(Me.ckAnalogIn)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(464, 282)
        Me.Name = "SLX_LOGCONFIG"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LOG FILE CONFIGURATION"
        CType(Me.nudLogInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ckAnalogIn As System.Windows.Forms.CheckBox
    Friend WithEvents ckAnalogOut As System.Windows.Forms.CheckBox
    Friend WithEvents ckDIO As System.Windows.Forms.CheckBox
    Friend WithEvents ckTemp As System.Windows.Forms.CheckBox
    Friend WithEvents nudLogInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnStartLog As System.Windows.Forms.Button
    Friend WithEvents btnCloseLog As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ckFrequency0 As System.Windows.Forms.CheckBox
    Friend WithEvents ckEventCount0 As System.Windows.Forms.CheckBox
    Friend WithEvents ckDutyCycle0 As System.Windows.Forms.CheckBox
    Friend WithEvents ckTBE0 As System.Windows.Forms.CheckBox
    Friend WithEvents ckTBE1 As System.Windows.Forms.CheckBox
    Friend WithEvents ckDutyCycle1 As System.Windows.Forms.CheckBox
    Friend WithEvents ckEventCount1 As System.Windows.Forms.CheckBox
    Friend WithEvents ckFrequency1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblLogCount As System.Windows.Forms.Label
    Friend WithEvents ckAGTemp As System.Windows.Forms.CheckBox
    Friend WithEvents ckAGVDC As System.Windows.Forms.CheckBox
    Friend WithEvents ckCustom As System.Windows.Forms.CheckBox
End Class
