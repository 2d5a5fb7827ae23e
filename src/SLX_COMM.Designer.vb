<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SLX_COMM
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SLX_COMM))
        Me.cboBaudRate = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboParity = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboSerialPort = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.gbIPAddress = New System.Windows.Forms.GroupBox()
        Me.txtIP_0 = New System.Windows.Forms.TextBox()
        Me.txtIP_1 = New System.Windows.Forms.TextBox()
        Me.txtIP_2 = New System.Windows.Forms.TextBox()
        Me.txtIP_3 = New System.Windows.Forms.TextBox()
        Me.lblDefaultIP = New System.Windows.Forms.Label()
        Me.rbEthernet = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.rbSerial = New System.Windows.Forms.RadioButton()
        Me.nudPollRate = New System.Windows.Forms.NumericUpDown()
        Me.nudSlaveID = New System.Windows.Forms.NumericUpDown()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.btnFindComPort = New System.Windows.Forms.Button()
        Me.btnRefreshPorts = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gbIPAddress.SuspendLayout()
        CType(Me.nudPollRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSlaveID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboBaudRate
        '
        Me.cboBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBaudRate.FormattingEnabled = True
        Me.cboBaudRate.Items.AddRange(New Object() {"2400", "4800", "9600", "19200", "38400", "57600", "115200", "230400", "460800", "921600"})
        Me.cboBaudRate.Location = New System.Drawing.Point(6, 51)
        Me.cboBaudRate.Name = "cboBaudRate"
        Me.cboBaudRate.Size = New System.Drawing.Size(77, 23)
        Me.cboBaudRate.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(89, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 15)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Baud Rate"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(89, 114)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 15)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "Data Bits = 8"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(89, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 15)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "Parity"
        '
        'cboParity
        '
        Me.cboParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboParity.FormattingEnabled = True
        Me.cboParity.Items.AddRange(New Object() {"None", "Odd", "Even"})
        Me.cboParity.Location = New System.Drawing.Point(6, 81)
        Me.cboParity.Name = "cboParity"
        Me.cboParity.Size = New System.Drawing.Size(77, 23)
        Me.cboParity.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 15)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "Stop Bits = 1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(89, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 15)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "Port #"
        '
        'cboSerialPort
        '
        Me.cboSerialPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSerialPort.FormattingEnabled = True
        Me.cboSerialPort.Location = New System.Drawing.Point(6, 22)
        Me.cboSerialPort.Name = "cboSerialPort"
        Me.cboSerialPort.Size = New System.Drawing.Size(77, 23)
        Me.cboSerialPort.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cboSerialPort)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cboParity)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cboBaudRate)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(12, 29)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(185, 139)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Serial Port Config"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.gbIPAddress)
        Me.GroupBox2.Controls.Add(Me.lblDefaultIP)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(208, 30)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(199, 138)
        Me.GroupBox2.TabIndex = 37
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Ethernet Port Config"
        '
        'gbIPAddress
        '
        Me.gbIPAddress.Controls.Add(Me.txtIP_0)
        Me.gbIPAddress.Controls.Add(Me.txtIP_1)
        Me.gbIPAddress.Controls.Add(Me.txtIP_2)
        Me.gbIPAddress.Controls.Add(Me.txtIP_3)
        Me.gbIPAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbIPAddress.Location = New System.Drawing.Point(9, 61)
        Me.gbIPAddress.Name = "gbIPAddress"
        Me.gbIPAddress.Size = New System.Drawing.Size(183, 51)
        Me.gbIPAddress.TabIndex = 16
        Me.gbIPAddress.TabStop = False
        Me.gbIPAddress.Text = "IP Address"
        '
        'txtIP_0
        '
        Me.txtIP_0.Location = New System.Drawing.Point(138, 20)
        Me.txtIP_0.Name = "txtIP_0"
        Me.txtIP_0.Size = New System.Drawing.Size(33, 22)
        Me.txtIP_0.TabIndex = 15
        Me.txtIP_0.Text = "100"
        Me.txtIP_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIP_1
        '
        Me.txtIP_1.Location = New System.Drawing.Point(95, 20)
        Me.txtIP_1.Name = "txtIP_1"
        Me.txtIP_1.Size = New System.Drawing.Size(33, 22)
        Me.txtIP_1.TabIndex = 14
        Me.txtIP_1.Text = "128"
        Me.txtIP_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIP_2
        '
        Me.txtIP_2.AcceptsReturn = True
        Me.txtIP_2.Location = New System.Drawing.Point(52, 20)
        Me.txtIP_2.Name = "txtIP_2"
        Me.txtIP_2.Size = New System.Drawing.Size(33, 22)
        Me.txtIP_2.TabIndex = 13
        Me.txtIP_2.Text = "168"
        Me.txtIP_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIP_3
        '
        Me.txtIP_3.AcceptsReturn = True
        Me.txtIP_3.Location = New System.Drawing.Point(9, 20)
        Me.txtIP_3.Name = "txtIP_3"
        Me.txtIP_3.Size = New System.Drawing.Size(33, 22)
        Me.txtIP_3.TabIndex = 12
        Me.txtIP_3.Text = "192"
        Me.txtIP_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDefaultIP
        '
        Me.lblDefaultIP.AutoSize = True
        Me.lblDefaultIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefaultIP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDefaultIP.Location = New System.Drawing.Point(6, 29)
        Me.lblDefaultIP.Name = "lblDefaultIP"
        Me.lblDefaultIP.Size = New System.Drawing.Size(186, 15)
        Me.lblDefaultIP.TabIndex = 36
        Me.lblDefaultIP.Text = "Default IP: 192.168.128.100"
        '
        'rbEthernet
        '
        Me.rbEthernet.AutoSize = True
        Me.rbEthernet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbEthernet.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.rbEthernet.Location = New System.Drawing.Point(249, 7)
        Me.rbEthernet.Name = "rbEthernet"
        Me.rbEthernet.Size = New System.Drawing.Size(83, 20)
        Me.rbEthernet.TabIndex = 1
        Me.rbEthernet.TabStop = True
        Me.rbEthernet.Text = "Ethernet"
        Me.rbEthernet.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(209, 187)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 15)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Slave ID"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(23, 187)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 15)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Poll Rate (ms)"
        '
        'rbSerial
        '
        Me.rbSerial.AutoSize = True
        Me.rbSerial.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSerial.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.rbSerial.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rbSerial.Location = New System.Drawing.Point(18, 7)
        Me.rbSerial.Name = "rbSerial"
        Me.rbSerial.Size = New System.Drawing.Size(156, 20)
        Me.rbSerial.TabIndex = 0
        Me.rbSerial.TabStop = True
        Me.rbSerial.Text = "RS232, 485 or USB"
        Me.rbSerial.UseVisualStyleBackColor = True
        '
        'nudPollRate
        '
        Me.nudPollRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudPollRate.Increment = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudPollRate.Location = New System.Drawing.Point(128, 185)
        Me.nudPollRate.Maximum = New Decimal(New Integer() {4000, 0, 0, 0})
        Me.nudPollRate.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudPollRate.Name = "nudPollRate"
        Me.nudPollRate.Size = New System.Drawing.Size(55, 22)
        Me.nudPollRate.TabIndex = 38
        Me.nudPollRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudPollRate.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'nudSlaveID
        '
        Me.nudSlaveID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudSlaveID.Location = New System.Drawing.Point(275, 185)
        Me.nudSlaveID.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.nudSlaveID.Minimum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.nudSlaveID.Name = "nudSlaveID"
        Me.nudSlaveID.Size = New System.Drawing.Size(42, 22)
        Me.nudSlaveID.TabIndex = 39
        Me.nudSlaveID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudSlaveID.Value = New Decimal(New Integer() {16, 0, 0, 0})
        '
        'btnCancel
        '
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.Red
        Me.btnCancel.Image = My.Resources.Resources.gq_critical
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(208, 215)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(84, 31)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnConnect
        '
        Me.btnConnect.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnConnect.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConnect.Image = My.Resources.Resources.Start
        Me.btnConnect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConnect.Location = New System.Drawing.Point(107, 215)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(89, 31)
        Me.btnConnect.TabIndex = 7
        Me.btnConnect.Text = "Connect"
        Me.btnConnect.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'btnFindComPort
        '
        Me.btnFindComPort.ForeColor = System.Drawing.Color.Blue
        Me.btnFindComPort.Location = New System.Drawing.Point(320, 220)
        Me.btnFindComPort.Name = "btnFindComPort"
        Me.btnFindComPort.Size = New System.Drawing.Size(82, 22)
        Me.btnFindComPort.TabIndex = 43
        Me.btnFindComPort.Text = "Find Com Port"
        Me.btnFindComPort.UseVisualStyleBackColor = True
        '
        'btnRefreshPorts
        '
        Me.btnRefreshPorts.ForeColor = System.Drawing.Color.Blue
        Me.btnRefreshPorts.Location = New System.Drawing.Point(12, 220)
        Me.btnRefreshPorts.Name = "btnRefreshPorts"
        Me.btnRefreshPorts.Size = New System.Drawing.Size(80, 22)
        Me.btnRefreshPorts.TabIndex = 44
        Me.btnRefreshPorts.Text = "Refresh Ports"
        Me.btnRefreshPorts.UseVisualStyleBackColor = True
        '
        'SLX_COMM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ClientSize = New System.Drawing.Size(419, 251)
        Me.Controls.Add(Me.btnRefreshPorts)
        Me.Controls.Add(Me.btnFindComPort)
        Me.Controls.Add(Me.nudSlaveID)
        Me.Controls.Add(Me.nudPollRate)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.rbEthernet)
        Me.Controls.Add(Me.rbSerial)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnConnect)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SLX_COMM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Communication Setup"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gbIPAddress.ResumeLayout(False)
        Me.gbIPAddress.PerformLayout()
        CType(Me.nudPollRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSlaveID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboParity As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboSerialPort As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDefaultIP As System.Windows.Forms.Label
    Friend WithEvents txtIP_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtIP_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtIP_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtIP_0 As System.Windows.Forms.TextBox
    Friend WithEvents rbSerial As System.Windows.Forms.RadioButton
    Friend WithEvents rbEthernet As System.Windows.Forms.RadioButton
    Friend WithEvents gbIPAddress As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents nudPollRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSlaveID As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnFindComPort As System.Windows.Forms.Button
    Friend WithEvents btnRefreshPorts As System.Windows.Forms.Button
End Class
