<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BELVATEC_Lacz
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdDalej = New System.Windows.Forms.Button
        Me.txbNazwa = New System.Windows.Forms.TextBox
        Me.txbNosnosc = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(21, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Label1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(22, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Label2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(22, 99)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Label3"
        '
        'cmdDalej
        '
        Me.cmdDalej.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdDalej.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdDalej.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.cmdDalej.Location = New System.Drawing.Point(259, 172)
        Me.cmdDalej.Name = "cmdDalej"
        Me.cmdDalej.Size = New System.Drawing.Size(130, 31)
        Me.cmdDalej.TabIndex = 5
        Me.cmdDalej.Text = "Dalej"
        Me.cmdDalej.UseVisualStyleBackColor = False
        '
        'txbNazwa
        '
        Me.txbNazwa.Location = New System.Drawing.Point(256, 59)
        Me.txbNazwa.Name = "txbNazwa"
        Me.txbNazwa.Size = New System.Drawing.Size(119, 20)
        Me.txbNazwa.TabIndex = 6
        '
        'txbNosnosc
        '
        Me.txbNosnosc.Location = New System.Drawing.Point(254, 96)
        Me.txbNosnosc.Name = "txbNosnosc"
        Me.txbNosnosc.Size = New System.Drawing.Size(98, 20)
        Me.txbNosnosc.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(365, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(21, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "kN"
        '
        'BELVATEC_Lacz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(413, 224)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txbNosnosc)
        Me.Controls.Add(Me.txbNazwa)
        Me.Controls.Add(Me.cmdDalej)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "BELVATEC_Lacz"
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdDalej As System.Windows.Forms.Button
    Friend WithEvents txbNazwa As System.Windows.Forms.TextBox
    Friend WithEvents txbNosnosc As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
