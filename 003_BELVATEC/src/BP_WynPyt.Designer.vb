<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BP_WynPyt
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
        Me.cmdSkroc = New System.Windows.Forms.Button()
        Me.cmdSzczeg = New System.Windows.Forms.Button()
        Me.cmdWroc = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cmdSkroc
        '
        Me.cmdSkroc.AutoSize = True
        Me.cmdSkroc.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdSkroc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdSkroc.ForeColor = System.Drawing.Color.White
        Me.cmdSkroc.Location = New System.Drawing.Point(127, 27)
        Me.cmdSkroc.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSkroc.Name = "cmdSkroc"
        Me.cmdSkroc.Size = New System.Drawing.Size(280, 41)
        Me.cmdSkroc.TabIndex = 0
        Me.cmdSkroc.Text = "Skroc"
        Me.cmdSkroc.UseVisualStyleBackColor = False
        '
        'cmdSzczeg
        '
        Me.cmdSzczeg.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdSzczeg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdSzczeg.ForeColor = System.Drawing.Color.White
        Me.cmdSzczeg.Location = New System.Drawing.Point(127, 87)
        Me.cmdSzczeg.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSzczeg.Name = "cmdSzczeg"
        Me.cmdSzczeg.Size = New System.Drawing.Size(280, 41)
        Me.cmdSzczeg.TabIndex = 0
        Me.cmdSzczeg.Text = "Pelne"
        Me.cmdSzczeg.UseVisualStyleBackColor = False
        '
        'cmdWroc
        '
        Me.cmdWroc.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdWroc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdWroc.ForeColor = System.Drawing.Color.White
        Me.cmdWroc.Location = New System.Drawing.Point(16, 153)
        Me.cmdWroc.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdWroc.Name = "cmdWroc"
        Me.cmdWroc.Size = New System.Drawing.Size(161, 38)
        Me.cmdWroc.TabIndex = 1
        Me.cmdWroc.Text = "Button1"
        Me.cmdWroc.UseVisualStyleBackColor = False
        '
        'BP_WynPyt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(456, 206)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdWroc)
        Me.Controls.Add(Me.cmdSzczeg)
        Me.Controls.Add(Me.cmdSkroc)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "BP_WynPyt"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdSkroc As System.Windows.Forms.Button
    Friend WithEvents cmdSzczeg As System.Windows.Forms.Button
    Friend WithEvents cmdWroc As System.Windows.Forms.Button
End Class
