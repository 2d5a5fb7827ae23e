<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SLX_CommFind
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

        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.nudSlaveID = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboBaudRate = New System.Windows.Forms.ComboBox
        Me.cboPortNumber = New System.Windows.Forms.ComboBox
        Me.ckBaudRate = New System.Windows.Forms.CheckBox
        Me.ckPortNumber = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.pgbBaudRate = New System.Windows.Forms.ProgressBar
        Me.pgbPortNumber = New System.Windows.Forms.ProgressBar
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ToolStripMenuStartScan = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuStopScan = New System.Windows.Forms.ToolStripMenuItem
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudSlaveID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.nudSlaveID)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cboBaudRate)
        Me.GroupBox1.Controls.Add(Me.cboPortNumber)
        Me.GroupBox1.Controls.Add(Me.ckBaudRate)
        Me.GroupBox1.Controls.Add(Me.ckPortNumber)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(137, 176)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Port And Baud Rate"
        '
        'nudSlaveID
        '
        Me.nudSlaveID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudSlaveID.Location = New System.Drawing.Point(82, 142)
        Me.nudSlaveID.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.nudSlaveID.Minimum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.nudSlaveID.Name = "nudSlaveID"
        Me.nudSlaveID.Size = New System.Drawing.Size(39, 22)
        Me.nudSlaveID.TabIndex = 4
        Me.nudSlaveID.Value = New Decimal(New Integer() {16, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 146)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Slave ID"
        '
        'cboBaudRate
        '
        Me.cboBaudRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBaudRate.FormattingEnabled = True
        Me.cboBaudRate.Items.AddRange(New Object() {"921600", "460800", "230400", "115200", "57600", "19200", "9600", "4800", "2400"})
        Me.cboBaudRate.Location = New System.Drawing.Point(19, 109)
        Me.cboBaudRate.Name = "cboBaudRate"
        Me.cboBaudRate.Size = New System.Drawing.Size(102, 24)
        Me.cboBaudRate.TabIndex = 4
        '
        'cboPortNumber
        '
        Me.cboPortNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPortNumber.FormattingEnabled = True
        Me.cboPortNumber.Location = New System.Drawing.Point(19, 51)
        Me.cboPortNumber.Name = "cboPortNumber"
        Me.cboPortNumber.Size = New System.Drawing.Size(102, 24)
        Me.cboPortNumber.TabIndex = 0
        '
        'ckBaudRate
        '
        Me.ckBaudRate.AutoSize = True
        Me.ckBaudRate.Checked = True
        Me.ckBaudRate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckBaudRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckBaudRate.Location = New System.Drawing.Point(7, 86)
        Me.ckBaudRate.Name = "ckBaudRate"
        Me.ckBaudRate.Size = New System.Drawing.Size(114, 17)
        Me.ckBaudRate.TabIndex = 3
        Me.ckBaudRate.Text = "Find Baud Rate"
        Me.ckBaudRate.UseVisualStyleBackColor = True
        '
        'ckPortNumber
        '
        Me.ckPortNumber.AutoSize = True
        Me.ckPortNumber.Checked = True
        Me.ckPortNumber.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckPortNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckPortNumber.Location = New System.Drawing.Point(7, 28)
        Me.ckPortNumber.Name = "ckPortNumber"
        Me.ckPortNumber.Size = New System.Drawing.Size(124, 17)
        Me.ckPortNumber.TabIndex = 2
        Me.ckPortNumber.Text = "Find Port Number"
        Me.ckPortNumber.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.pgbBaudRate)
        Me.GroupBox2.Controls.Add(Me.pgbPortNumber)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(155, 40)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(264, 176)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Scan Progress"
        '
        'pgbBaudRate
        '
        Me.pgbBaudRate.Location = New System.Drawing.Point(20, 122)
        Me.pgbBaudRate.Name = "pgbBaudRate"
        Me.pgbBaudRate.Size = New System.Drawing.Size(227, 35)
        Me.pgbBaudRate.TabIndex = 3
        '
        'pgbPortNumber
        '
        Me.pgbPortNumber.Location = New System.Drawing.Point(20, 50)
        Me.pgbPortNumber.Name = "pgbPortNumber"
        Me.pgbPortNumber.Size = New System.Drawing.Size(227, 35)
        Me.pgbPortNumber.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(17, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Baud Rate"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(17, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Port Number"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuStartScan, Me.ToolStripMenuStopScan})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(432, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuStartScan
        '
        Me.ToolStripMenuStartScan.Image = My.Resources.Resources.Start
        Me.ToolStripMenuStartScan.Name = "ToolStripMenuStartScan"
        Me.ToolStripMenuStartScan.Size = New System.Drawing.Size(64, 20)
        Me.ToolStripMenuStartScan.Text = "Start"
        '
        'ToolStripMenuStopScan
        '
        Me.ToolStripMenuStopScan.Image = My.Resources.Resources.gq_critical
        Me.ToolStripMenuStopScan.Name = "ToolStripMenuStopScan"
        Me.ToolStripMenuStopScan.Size = New System.Drawing.Size(62, 20)
        Me.ToolStripMenuStopScan.Text = "Stop"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(55, 225)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(317, 41)
        Me.TextBox1.TabIndex = 4
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SLX_CommFind
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(432, 279)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "SLX_CommFind"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SLX300 Port Finder"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.nudSlaveID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents cboPortNumber As System.Windows.Forms.ComboBox
    Friend WithEvents ckBaudRate As System.Windows.Forms.CheckBox
    Friend WithEvents ckPortNumber As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents pgbBaudRate As System.Windows.Forms.ProgressBar
    Friend WithEvents pgbPortNumber As System.Windows.Forms.ProgressBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuStartScan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuStopScan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents nudSlaveID As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

End Class
