<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Noise_Analisys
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Noise_Analisys))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label57 = New System.Windows.Forms.Label
        Me.cboScanList = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cboReadQty = New System.Windows.Forms.ComboBox
        Me.dgvNoiseSpectrum = New System.Windows.Forms.DataGridView
        Me.Counts = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Number_Instances = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ckContinuous = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.pbNoise = New System.Windows.Forms.ProgressBar
        Me.btnScan = New System.Windows.Forms.Button
        CType(Me.dgvNoiseSpectrum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlText
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(242, 17)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(319, 203)
        Me.Panel1.TabIndex = 0
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(9, 20)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(53, 13)
        Me.Label57.TabIndex = 84
        Me.Label57.Text = "Channel"
        '
        'cboScanList
        '
        Me.cboScanList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboScanList.FormattingEnabled = True
        Me.cboScanList.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11"})
        Me.cboScanList.Location = New System.Drawing.Point(68, 17)
        Me.cboScanList.MaxDropDownItems = 12
        Me.cboScanList.Name = "cboScanList"
        Me.cboScanList.Size = New System.Drawing.Size(37, 21)
        Me.cboScanList.TabIndex = 83
        Me.cboScanList.Text = "0"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(2, 45)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(60, 13)
        Me.Label16.TabIndex = 86
        Me.Label16.Text = "Read Qty"
        '
        'cboReadQty
        '
        Me.cboReadQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboReadQty.FormattingEnabled = True
        Me.cboReadQty.Items.AddRange(New Object() {"50", "100", "150", "200", "250"})
        Me.cboReadQty.Location = New System.Drawing.Point(65, 42)
        Me.cboReadQty.Name = "cboReadQty"
        Me.cboReadQty.Size = New System.Drawing.Size(47, 21)
        Me.cboReadQty.TabIndex = 85
        Me.cboReadQty.Text = "100"
        '
        'dgvNoiseSpectrum
        '
        Me.dgvNoiseSpectrum.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvNoiseSpectrum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvNoiseSpectrum.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvNoiseSpectrum.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Counts, Me.Number_Instances})
        Me.dgvNoiseSpectrum.Location = New System.Drawing.Point(116, 17)
        Me.dgvNoiseSpectrum.Name = "dgvNoiseSpectrum"
        Me.dgvNoiseSpectrum.RowHeadersVisible = False
        Me.dgvNoiseSpectrum.Size = New System.Drawing.Size(120, 203)
        Me.dgvNoiseSpectrum.TabIndex = 87
        '
        'Counts
        '
        Me.Counts.HeaderText = "Counts"
        Me.Counts.Name = "Counts"
        '
        'Number_Instances
        '
        Me.Number_Instances.HeaderText = "Qty"
        Me.Number_Instances.Name = "Number_Instances"
        '
        'ckContinuous
        '
        Me.ckContinuous.AutoSize = True
        Me.ckContinuous.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckContinuous.Location = New System.Drawing.Point(12, 73)
        Me.ckContinuous.Name = "ckContinuous"
        Me.ckContinuous.Size = New System.Drawing.Size(89, 17)
        Me.ckContinuous.TabIndex = 89
        Me.ckContinuous.Text = "Continuous"
        Me.ckContinuous.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(562, 176)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 13)
        Me.Label3.TabIndex = 92
        Me.Label3.Text = "20%"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(562, 134)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 13)
        Me.Label4.TabIndex = 93
        Me.Label4.Text = "40%"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(562, 92)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 13)
        Me.Label5.TabIndex = 94
        Me.Label5.Text = "60%"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(562, 52)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 13)
        Me.Label6.TabIndex = 95
        Me.Label6.Text = "80%"
        '
        'pbNoise
        '
        Me.pbNoise.Location = New System.Drawing.Point(10, 91)
        Me.pbNoise.Name = "pbNoise"
        Me.pbNoise.Size = New System.Drawing.Size(100, 23)
        Me.pbNoise.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbNoise.TabIndex = 97
        '
        'btnScan
        '
        Me.btnScan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnScan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScan.Image = My.Resources.Resources.Start
        Me.btnScan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnScan.Location = New System.Drawing.Point(24, 121)
        Me.btnScan.Name = "btnScan"
        Me.btnScan.Size = New System.Drawing.Size(60, 26)
        Me.btnScan.TabIndex = 88
        Me.btnScan.Text = "Start"
        Me.btnScan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnScan.UseVisualStyleBackColor = True
        '
        'Noise_Analisys
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ClientSize = New System.Drawing.Size(599, 232)
        Me.Controls.Add(Me.pbNoise)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ckContinuous)
        Me.Controls.Add(Me.btnScan)
        Me.Controls.Add(Me.dgvNoiseSpectrum)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.cboReadQty)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.cboScanList)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Noise_Analisys"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Noise Analysis"
        CType(Me.dgvNoiseSpectrum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents cboScanList As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cboReadQty As System.Windows.Forms.ComboBox
    Friend WithEvents dgvNoiseSpectrum As System.Windows.Forms.DataGridView
    Friend WithEvents btnScan As System.Windows.Forms.Button
    Friend WithEvents Counts As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Number_Instances As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ckContinuous As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents pbNoise As System.Windows.Forms.ProgressBar
End Class
