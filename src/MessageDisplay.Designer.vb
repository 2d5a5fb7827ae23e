<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MessageDisplay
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
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnYES = New System.Windows.Forms.Button()
        Me.btnNO = New System.Windows.Forms.Button()
        Me.btnRETRY = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(12, 12)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(423, 130)
        Me.TextBox1.TabIndex = 10
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.Color.Red
        Me.btnCANCEL.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCANCEL.Location = New System.Drawing.Point(344, 148)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(90, 36)
        Me.btnCANCEL.TabIndex = 2
        Me.btnCANCEL.Text = "CANCEL"
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(178, 148)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(77, 36)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnYES
        '
        Me.btnYES.BackColor = System.Drawing.Color.Lime
        Me.btnYES.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnYES.Location = New System.Drawing.Point(95, 148)
        Me.btnYES.Name = "btnYES"
        Me.btnYES.Size = New System.Drawing.Size(77, 36)
        Me.btnYES.TabIndex = 1
        Me.btnYES.Text = "YES"
        Me.btnYES.UseVisualStyleBackColor = False
        '
        'btnNO
        '
        Me.btnNO.BackColor = System.Drawing.Color.Red
        Me.btnNO.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNO.Location = New System.Drawing.Point(261, 148)
        Me.btnNO.Name = "btnNO"
        Me.btnNO.Size = New System.Drawing.Size(77, 36)
        Me.btnNO.TabIndex = 2
        Me.btnNO.Text = "NO"
        Me.btnNO.UseVisualStyleBackColor = False
        '
        'btnRETRY
        '
        Me.btnRETRY.BackColor = System.Drawing.Color.Lime
        Me.btnRETRY.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRETRY.Location = New System.Drawing.Point(12, 148)
        Me.btnRETRY.Name = "btnRETRY"
        Me.btnRETRY.Size = New System.Drawing.Size(77, 36)
        Me.btnRETRY.TabIndex = 1
        Me.btnRETRY.Text = "RETRY"
        Me.btnRETRY.UseVisualStyleBackColor = False
        '
        'MessageDisplay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(445, 188)
        Me.Controls.Add(Me.btnRETRY)
        Me.Controls.Add(Me.btnNO)
        Me.Controls.Add(Me.btnYES)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.TextBox1)
        Me.Name = "MessageDisplay"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SLX300 Message Box"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnYES As System.Windows.Forms.Button
    Friend WithEvents btnNO As System.Windows.Forms.Button
    Friend WithEvents btnRETRY As System.Windows.Forms.Button
End Class
