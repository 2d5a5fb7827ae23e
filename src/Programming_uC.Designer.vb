<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Programming_Uc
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Programming_Uc))
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.btnProgram = New System.Windows.Forms.Button()
        Me.picProcessor = New System.Windows.Forms.PictureBox()
        CType(Me.picProcessor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Red
        Me.TextBox1.Location = New System.Drawing.Point(21, 294)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(559, 84)
        Me.TextBox1.TabIndex = 2
        Me.TextBox1.Text = resources.GetString("TextBox1.Text")
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnProgram
        '
        Me.btnProgram.BackColor = System.Drawing.Color.LimeGreen
        Me.btnProgram.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnProgram.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProgram.Location = New System.Drawing.Point(248, 384)
        Me.btnProgram.Name = "btnProgram"
        Me.btnProgram.Size = New System.Drawing.Size(117, 30)
        Me.btnProgram.TabIndex = 1
        Me.btnProgram.Text = "PROGRAM"
        Me.btnProgram.UseVisualStyleBackColor = False
        '
        'picProcessor
        '
        Me.picProcessor.BackgroundImage = My.Resources.Resources.LPC_2368
        Me.picProcessor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picProcessor.Location = New System.Drawing.Point(21, 3)
        Me.picProcessor.Name = "picProcessor"
        Me.picProcessor.Size = New System.Drawing.Size(559, 285)
        Me.picProcessor.TabIndex = 0
        Me.picProcessor.TabStop = False
        '
        'Programming_Uc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.ClientSize = New System.Drawing.Size(606, 421)
        Me.Controls.Add(Me.btnProgram)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.picProcessor)
        Me.Name = "Programming_Uc"
        Me.Text = "Programming_uC"
        CType(Me.picProcessor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picProcessor As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents btnProgram As System.Windows.Forms.Button
End Class
