<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Graph
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Graph))
        Me.WaveformGraph = New NationalInstruments.UI.WindowsForms.WaveformGraph
        Me.WaveformPlot0 = New NationalInstruments.UI.WaveformPlot
        Me.XAxis1 = New NationalInstruments.UI.XAxis
        Me.YAxis1 = New NationalInstruments.UI.YAxis
        Me.WaveformPlot1 = New NationalInstruments.UI.WaveformPlot
        Me.WaveformPlot2 = New NationalInstruments.UI.WaveformPlot
        Me.WaveformPlot3 = New NationalInstruments.UI.WaveformPlot
        Me.WaveformPlot4 = New NationalInstruments.UI.WaveformPlot
        Me.WaveformPlot5 = New NationalInstruments.UI.WaveformPlot
        Me.WaveformPlot6 = New NationalInstruments.UI.WaveformPlot
        Me.WaveformPlot7 = New NationalInstruments.UI.WaveformPlot
        Me.WaveformPlot8 = New NationalInstruments.UI.WaveformPlot
        Me.WaveformPlot9 = New NationalInstruments.UI.WaveformPlot
        Me.WaveformPlot10 = New NationalInstruments.UI.WaveformPlot
        Me.WaveformPlot11 = New NationalInstruments.UI.WaveformPlot
        Me.nudNumberSamples = New System.Windows.Forms.NumericUpDown
        Me.btnStopGraph = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblContinuousCount = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.hsbGraph = New System.Windows.Forms.HScrollBar
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.tmrGraphUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.ckVolts = New System.Windows.Forms.CheckBox
        Me.lblSampleMode = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        CType(Me.WaveformGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudNumberSamples, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WaveformGraph
        '
        Me.WaveformGraph.Location = New System.Drawing.Point(5, 12)
        Me.WaveformGraph.Name = "WaveformGraph"
        Me.WaveformGraph.Plots.AddRange(New NationalInstruments.UI.WaveformPlot() {Me.WaveformPlot0, Me.WaveformPlot1, Me.WaveformPlot2, Me.WaveformPlot3, Me.WaveformPlot4, Me.WaveformPlot5, Me.WaveformPlot6, Me.WaveformPlot7, Me.WaveformPlot8, Me.WaveformPlot9, Me.WaveformPlot10, Me.WaveformPlot11})
        Me.WaveformGraph.Size = New System.Drawing.Size(668, 398)
        Me.WaveformGraph.TabIndex = 107
        Me.WaveformGraph.XAxes.AddRange(New NationalInstruments.UI.XAxis() {Me.XAxis1})
        Me.WaveformGraph.YAxes.AddRange(New NationalInstruments.UI.YAxis() {Me.YAxis1})
        '
        'WaveformPlot0
        '
        Me.WaveformPlot0.LineColor = System.Drawing.Color.Brown
        Me.WaveformPlot0.XAxis = Me.XAxis1
        Me.WaveformPlot0.YAxis = Me.YAxis1
        '
        'XAxis1
        '
        Me.XAxis1.Caption = "Time (sec)"
        Me.XAxis1.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XAxis1.MajorDivisions.GridVisible = True
        Me.XAxis1.Mode = NationalInstruments.UI.AxisMode.AutoScaleLoose
        '
        'YAxis1
        '
        Me.YAxis1.Caption = "Counts"
        Me.YAxis1.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YAxis1.MajorDivisions.GridVisible = True
        Me.YAxis1.Mode = NationalInstruments.UI.AxisMode.ManualScale
        Me.YAxis1.Range = New NationalInstruments.UI.Range(0, 4095)
        '
        'WaveformPlot1
        '
        Me.WaveformPlot1.LineColor = System.Drawing.Color.Red
        Me.WaveformPlot1.XAxis = Me.XAxis1
        Me.WaveformPlot1.YAxis = Me.YAxis1
        '
        'WaveformPlot2
        '
        Me.WaveformPlot2.LineColor = System.Drawing.Color.OrangeRed
        Me.WaveformPlot2.XAxis = Me.XAxis1
        Me.WaveformPlot2.YAxis = Me.YAxis1
        '
        'WaveformPlot3
        '
        Me.WaveformPlot3.LineColor = System.Drawing.Color.Yellow
        Me.WaveformPlot3.XAxis = Me.XAxis1
        Me.WaveformPlot3.YAxis = Me.YAxis1
        '
        'WaveformPlot4
        '
        Me.WaveformPlot4.LineColor = System.Drawing.Color.Green
        Me.WaveformPlot4.XAxis = Me.XAxis1
        Me.WaveformPlot4.YAxis = Me.YAxis1
        '
        'WaveformPlot5
        '
        Me.WaveformPlot5.XAxis = Me.XAxis1
        Me.WaveformPlot5.YAxis = Me.YAxis1
        '
        'WaveformPlot6
        '
        Me.WaveformPlot6.LineColor = System.Drawing.Color.Blue
        Me.WaveformPlot6.XAxis = Me.XAxis1
        Me.WaveformPlot6.YAxis = Me.YAxis1
        '
        'WaveformPlot7
        '
        Me.WaveformPlot7.LineColor = System.Drawing.Color.Cyan
        Me.WaveformPlot7.XAxis = Me.XAxis1
        Me.WaveformPlot7.YAxis = Me.YAxis1
        '
        'WaveformPlot8
        '
        Me.WaveformPlot8.LineColor = System.Drawing.Color.Purple
        Me.WaveformPlot8.XAxis = Me.XAxis1
        Me.WaveformPlot8.YAxis = Me.YAxis1
        '
        'WaveformPlot9
        '
        Me.WaveformPlot9.LineColor = System.Drawing.Color.Fuchsia
        Me.WaveformPlot9.XAxis = Me.XAxis1
        Me.WaveformPlot9.YAxis = Me.YAxis1
        '
        'WaveformPlot10
        '
        Me.WaveformPlot10.LineColor = System.Drawing.Color.DimGray
        Me.WaveformPlot10.XAxis = Me.XAxis1
        Me.WaveformPlot10.YAxis = Me.YAxis1
        '
        'WaveformPlot11
        '
        Me.WaveformPlot11.LineColor = System.Drawing.Color.Crimson
        Me.WaveformPlot11.XAxis = Me.XAxis1
        Me.WaveformPlot11.YAxis = Me.YAxis1
        '
        'nudNumberSamples
        '
        Me.nudNumberSamples.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudNumberSamples.Increment = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudNumberSamples.Location = New System.Drawing.Point(725, 276)
        Me.nudNumberSamples.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudNumberSamples.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudNumberSamples.Name = "nudNumberSamples"
        Me.nudNumberSamples.Size = New System.Drawing.Size(50, 21)
        Me.nudNumberSamples.TabIndex = 115
        Me.nudNumberSamples.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'btnStopGraph
        '
        Me.btnStopGraph.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStopGraph.Location = New System.Drawing.Point(715, 303)
        Me.btnStopGraph.Name = "btnStopGraph"
        Me.btnStopGraph.Size = New System.Drawing.Size(75, 23)
        Me.btnStopGraph.TabIndex = 114
        Me.btnStopGraph.Text = "Stop"
        Me.btnStopGraph.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label1.Location = New System.Drawing.Point(688, 241)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(132, 15)
        Me.Label1.TabIndex = 113
        Me.Label1.Text = "Number of samples"
        '
        'lblContinuousCount
        '
        Me.lblContinuousCount.AutoSize = True
        Me.lblContinuousCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContinuousCount.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblContinuousCount.Location = New System.Drawing.Point(760, 44)
        Me.lblContinuousCount.Name = "lblContinuousCount"
        Me.lblContinuousCount.Size = New System.Drawing.Size(24, 16)
        Me.lblContinuousCount.TabIndex = 0
        Me.lblContinuousCount.Text = "00"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.Brown
        Me.CheckBox1.Location = New System.Drawing.Point(6, 10)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox1.TabIndex = 114
        Me.CheckBox1.Text = "CH 00"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.ForeColor = System.Drawing.Color.Red
        Me.CheckBox2.Location = New System.Drawing.Point(6, 30)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox2.TabIndex = 115
        Me.CheckBox2.Text = "CH 01"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.ForeColor = System.Drawing.Color.Chocolate
        Me.CheckBox3.Location = New System.Drawing.Point(6, 50)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox3.TabIndex = 116
        Me.CheckBox3.Text = "CH 02"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CheckBox4.Location = New System.Drawing.Point(6, 70)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox4.TabIndex = 117
        Me.CheckBox4.Text = "CH 03"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox5.ForeColor = System.Drawing.Color.Green
        Me.CheckBox5.Location = New System.Drawing.Point(6, 90)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox5.TabIndex = 118
        Me.CheckBox5.Text = "CH 04"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox6.ForeColor = System.Drawing.Color.Lime
        Me.CheckBox6.Location = New System.Drawing.Point(6, 110)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox6.TabIndex = 119
        Me.CheckBox6.Text = "CH 05"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox7.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox7.Location = New System.Drawing.Point(73, 10)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox7.TabIndex = 125
        Me.CheckBox7.Text = "CH 06"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox8.ForeColor = System.Drawing.Color.Cyan
        Me.CheckBox8.Location = New System.Drawing.Point(73, 30)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox8.TabIndex = 124
        Me.CheckBox8.Text = "CH 07"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox9.ForeColor = System.Drawing.Color.Purple
        Me.CheckBox9.Location = New System.Drawing.Point(73, 50)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox9.TabIndex = 123
        Me.CheckBox9.Text = "CH 08"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox10.ForeColor = System.Drawing.Color.Fuchsia
        Me.CheckBox10.Location = New System.Drawing.Point(73, 70)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox10.TabIndex = 122
        Me.CheckBox10.Text = "CH 09"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox11.ForeColor = System.Drawing.Color.DimGray
        Me.CheckBox11.Location = New System.Drawing.Point(73, 90)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox11.TabIndex = 121
        Me.CheckBox11.Text = "CH 10"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox12.ForeColor = System.Drawing.Color.Crimson
        Me.CheckBox12.Location = New System.Drawing.Point(73, 110)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(61, 17)
        Me.CheckBox12.TabIndex = 120
        Me.CheckBox12.Text = "CH 11"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label2.Location = New System.Drawing.Point(688, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 15)
        Me.Label2.TabIndex = 126
        Me.Label2.Text = "Channels To Graph"
        '
        'hsbGraph
        '
        Me.hsbGraph.Location = New System.Drawing.Point(5, 413)
        Me.hsbGraph.Name = "hsbGraph"
        Me.hsbGraph.Size = New System.Drawing.Size(668, 23)
        Me.hsbGraph.TabIndex = 127
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label3.Location = New System.Drawing.Point(688, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 15)
        Me.Label3.TabIndex = 130
        Me.Label3.Text = "Sample Mode"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(688, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 15)
        Me.Label4.TabIndex = 114
        Me.Label4.Text = "Sample #"
        '
        'tmrGraphUpdate
        '
        Me.tmrGraphUpdate.Interval = 1000
        '
        'ckVolts
        '
        Me.ckVolts.AutoSize = True
        Me.ckVolts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckVolts.Location = New System.Drawing.Point(691, 68)
        Me.ckVolts.Name = "ckVolts"
        Me.ckVolts.Size = New System.Drawing.Size(54, 17)
        Me.ckVolts.TabIndex = 131
        Me.ckVolts.Text = "Volts"
        Me.ckVolts.UseVisualStyleBackColor = True
        '
        'lblSampleMode
        '
        Me.lblSampleMode.AutoSize = True
        Me.lblSampleMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSampleMode.ForeColor = System.Drawing.Color.Green
        Me.lblSampleMode.Location = New System.Drawing.Point(688, 27)
        Me.lblSampleMode.Name = "lblSampleMode"
        Me.lblSampleMode.Size = New System.Drawing.Size(55, 15)
        Me.lblSampleMode.TabIndex = 132
        Me.lblSampleMode.Text = "********"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.GroupBox1.Controls.Add(Me.CheckBox7)
        Me.GroupBox1.Controls.Add(Me.CheckBox8)
        Me.GroupBox1.Controls.Add(Me.CheckBox9)
        Me.GroupBox1.Controls.Add(Me.CheckBox10)
        Me.GroupBox1.Controls.Add(Me.CheckBox11)
        Me.GroupBox1.Controls.Add(Me.CheckBox12)
        Me.GroupBox1.Controls.Add(Me.CheckBox6)
        Me.GroupBox1.Controls.Add(Me.CheckBox5)
        Me.GroupBox1.Controls.Add(Me.CheckBox4)
        Me.GroupBox1.Controls.Add(Me.CheckBox3)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(681, 106)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(141, 132)
        Me.GroupBox1.TabIndex = 133
        Me.GroupBox1.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label5.Location = New System.Drawing.Point(716, 256)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 15)
        Me.Label5.TabIndex = 134
        Me.Label5.Text = "to display"
        '
        'Graph
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ClientSize = New System.Drawing.Size(831, 445)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblSampleMode)
        Me.Controls.Add(Me.ckVolts)
        Me.Controls.Add(Me.lblContinuousCount)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.hsbGraph)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.nudNumberSamples)
        Me.Controls.Add(Me.btnStopGraph)
        Me.Controls.Add(Me.WaveformGraph)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Graph"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Graphic Display of Channel Data"
        CType(Me.WaveformGraph, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudNumberSamples, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents WaveformGraph As NationalInstruments.UI.WindowsForms.WaveformGraph
    Friend WithEvents WaveformPlot0 As NationalInstruments.UI.WaveformPlot
    Friend WithEvents XAxis1 As NationalInstruments.UI.XAxis
    Friend WithEvents YAxis1 As NationalInstruments.UI.YAxis
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnStopGraph As System.Windows.Forms.Button
    Friend WithEvents nudNumberSamples As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblContinuousCount As System.Windows.Forms.Label
    Friend WithEvents WaveformPlot1 As NationalInstruments.UI.WaveformPlot
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents WaveformPlot2 As NationalInstruments.UI.WaveformPlot
    Friend WithEvents WaveformPlot3 As NationalInstruments.UI.WaveformPlot
    Friend WithEvents WaveformPlot4 As NationalInstruments.UI.WaveformPlot
    Friend WithEvents WaveformPlot5 As NationalInstruments.UI.WaveformPlot
    Friend WithEvents WaveformPlot6 As NationalInstruments.UI.WaveformPlot
    Friend WithEvents WaveformPlot7 As NationalInstruments.UI.WaveformPlot
    Friend WithEvents WaveformPlot8 As NationalInstruments.UI.WaveformPlot
    Friend WithEvents WaveformPlot9 As NationalInstruments.UI.WaveformPlot
    Friend WithEvents WaveformPlot10 As NationalInstruments.UI.WaveformPlot
    Friend WithEvents WaveformPlot11 As NationalInstruments.UI.WaveformPlot
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents hsbGraph As System.Windows.Forms.HScrollBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tmrGraphUpdate As System.Windows.Forms.Timer
    Friend WithEvents ckVolts As System.Windows.Forms.CheckBox
    Friend WithEvents lblSampleMode As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
