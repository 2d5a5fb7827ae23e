<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TestForm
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
        Me.txtCmdDescription = New System.Windows.Forms.TextBox
        Me.lblTestName = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblSerialNumber = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtResult = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtReading = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtHighLimit = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtLowLimit = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblCommand = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblStepNumber = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnTestAbort = New System.Windows.Forms.Button
        Me.btnTestClose = New System.Windows.Forms.Button
        Me.btnTestContinue = New System.Windows.Forms.Button
        Me.ckTestSlow = New System.Windows.Forms.CheckBox
        Me.ckStopOnFail = New System.Windows.Forms.CheckBox
        Me.ckSingleStep = New System.Windows.Forms.CheckBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtCmdDescription
        '
        Me.txtCmdDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCmdDescription.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtCmdDescription.Location = New System.Drawing.Point(9, 88)
        Me.txtCmdDescription.Multiline = True
        Me.txtCmdDescription.Name = "txtCmdDescription"
        Me.txtCmdDescription.Size = New System.Drawing.Size(270, 113)
        Me.txtCmdDescription.TabIndex = 100
        Me.txtCmdDescription.Text = "This is the space where the command description will be displayed because we need" & _
            " to know what the test is doing and be aware of that at all times"
        '
        'lblTestName
        '
        Me.lblTestName.AutoSize = True
        Me.lblTestName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTestName.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblTestName.Location = New System.Drawing.Point(97, 21)
        Me.lblTestName.Name = "lblTestName"
        Me.lblTestName.Size = New System.Drawing.Size(133, 16)
        Me.lblTestName.TabIndex = 1
        Me.lblTestName.Text = "Name Of Test File"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Test Name:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Serial #:"
        '
        'lblSerialNumber
        '
        Me.lblSerialNumber.AutoSize = True
        Me.lblSerialNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSerialNumber.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblSerialNumber.Location = New System.Drawing.Point(77, 46)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.Size = New System.Drawing.Size(153, 16)
        Me.lblSerialNumber.TabIndex = 4
        Me.lblSerialNumber.Text = "Board Serial Number"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtResult)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtReading)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtHighLimit)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtLowLimit)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.lblCommand)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.lblStepNumber)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtCmdDescription)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(9, 74)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(288, 310)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        '
        'txtResult
        '
        Me.txtResult.Location = New System.Drawing.Point(128, 278)
        Me.txtResult.Name = "txtResult"
        Me.txtResult.Size = New System.Drawing.Size(100, 22)
        Me.txtResult.TabIndex = 16
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(125, 259)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 16)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Result"
        '
        'txtReading
        '
        Me.txtReading.Location = New System.Drawing.Point(9, 278)
        Me.txtReading.Name = "txtReading"
        Me.txtReading.Size = New System.Drawing.Size(100, 22)
        Me.txtReading.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 259)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 16)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Reading"
        '
        'txtHighLimit
        '
        Me.txtHighLimit.Location = New System.Drawing.Point(128, 232)
        Me.txtHighLimit.Name = "txtHighLimit"
        Me.txtHighLimit.Size = New System.Drawing.Size(100, 22)
        Me.txtHighLimit.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(125, 213)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(76, 16)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "High Limit"
        '
        'txtLowLimit
        '
        Me.txtLowLimit.Location = New System.Drawing.Point(9, 232)
        Me.txtLowLimit.Name = "txtLowLimit"
        Me.txtLowLimit.Size = New System.Drawing.Size(100, 22)
        Me.txtLowLimit.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 213)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 16)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Low Limit"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(164, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Command Description:"
        '
        'lblCommand
        '
        Me.lblCommand.AutoSize = True
        Me.lblCommand.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommand.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblCommand.Location = New System.Drawing.Point(89, 43)
        Me.lblCommand.Name = "lblCommand"
        Me.lblCommand.Size = New System.Drawing.Size(77, 16)
        Me.lblCommand.TabIndex = 7
        Me.lblCommand.Text = "Command"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 16)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Command:"
        '
        'lblStepNumber
        '
        Me.lblStepNumber.AutoSize = True
        Me.lblStepNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStepNumber.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblStepNumber.Location = New System.Drawing.Point(65, 18)
        Me.lblStepNumber.Name = "lblStepNumber"
        Me.lblStepNumber.Size = New System.Drawing.Size(44, 16)
        Me.lblStepNumber.TabIndex = 5
        Me.lblStepNumber.Text = "Step "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Step #:"
        '
        'btnTestAbort
        '
        Me.btnTestAbort.BackColor = System.Drawing.Color.LightGray
        Me.btnTestAbort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTestAbort.Location = New System.Drawing.Point(18, 390)
        Me.btnTestAbort.Name = "btnTestAbort"
        Me.btnTestAbort.Size = New System.Drawing.Size(83, 28)
        Me.btnTestAbort.TabIndex = 6
        Me.btnTestAbort.Text = "Abort"
        Me.btnTestAbort.UseVisualStyleBackColor = False
        '
        'btnTestClose
        '
        Me.btnTestClose.BackColor = System.Drawing.Color.LightGray
        Me.btnTestClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTestClose.Location = New System.Drawing.Point(107, 390)
        Me.btnTestClose.Name = "btnTestClose"
        Me.btnTestClose.Size = New System.Drawing.Size(83, 28)
        Me.btnTestClose.TabIndex = 7
        Me.btnTestClose.Text = "Close"
        Me.btnTestClose.UseVisualStyleBackColor = False
        '
        'btnTestContinue
        '
        Me.btnTestContinue.BackColor = System.Drawing.Color.LightGray
        Me.btnTestContinue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTestContinue.Location = New System.Drawing.Point(196, 390)
        Me.btnTestContinue.Name = "btnTestContinue"
        Me.btnTestContinue.Size = New System.Drawing.Size(92, 28)
        Me.btnTestContinue.TabIndex = 8
        Me.btnTestContinue.Text = "Continue"
        Me.btnTestContinue.UseVisualStyleBackColor = False
        '
        'ckTestSlow
        '
        Me.ckTestSlow.AutoSize = True
        Me.ckTestSlow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckTestSlow.Location = New System.Drawing.Point(9, 434)
        Me.ckTestSlow.Name = "ckTestSlow"
        Me.ckTestSlow.Size = New System.Drawing.Size(130, 20)
        Me.ckTestSlow.TabIndex = 9
        Me.ckTestSlow.Text = "Test Speed Slow"
        Me.ckTestSlow.UseVisualStyleBackColor = True
        '
        'ckStopOnFail
        '
        Me.ckStopOnFail.AutoSize = True
        Me.ckStopOnFail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckStopOnFail.Location = New System.Drawing.Point(148, 434)
        Me.ckStopOnFail.Name = "ckStopOnFail"
        Me.ckStopOnFail.Size = New System.Drawing.Size(139, 20)
        Me.ckStopOnFail.TabIndex = 10
        Me.ckStopOnFail.Text = "Stop on Result Fail"
        Me.ckStopOnFail.UseVisualStyleBackColor = True
        '
        'ckSingleStep
        '
        Me.ckSingleStep.AutoSize = True
        Me.ckSingleStep.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckSingleStep.Location = New System.Drawing.Point(9, 460)
        Me.ckSingleStep.Name = "ckSingleStep"
        Me.ckSingleStep.Size = New System.Drawing.Size(96, 20)
        Me.ckSingleStep.TabIndex = 11
        Me.ckSingleStep.Text = "Single Step"
        Me.ckSingleStep.UseVisualStyleBackColor = True
        '
        'TestForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(308, 488)
        Me.Controls.Add(Me.ckSingleStep)
        Me.Controls.Add(Me.ckStopOnFail)
        Me.Controls.Add(Me.ckTestSlow)
        Me.Controls.Add(Me.btnTestContinue)
        Me.Controls.Add(Me.btnTestClose)
        Me.Controls.Add(Me.btnTestAbort)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblSerialNumber)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblTestName)
        Me.Name = "TestForm"
        Me.Text = "Test File Execution Window"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCmdDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblTestName As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblSerialNumber As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblStepNumber As System.Windows.Forms.Label
    Friend WithEvents lblCommand As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtResult As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtReading As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtHighLimit As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtLowLimit As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnTestAbort As System.Windows.Forms.Button
    Friend WithEvents btnTestClose As System.Windows.Forms.Button
    Friend WithEvents btnTestContinue As System.Windows.Forms.Button
    Friend WithEvents ckTestSlow As System.Windows.Forms.CheckBox
    Friend WithEvents ckStopOnFail As System.Windows.Forms.CheckBox
    Friend WithEvents ckSingleStep As System.Windows.Forms.CheckBox
End Class
