<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IXREREN_Pla_Tytul
    Inherits System.Windows.Forms.Form

    'Formularz przesłania metodę dispose, aby wyczyścić listę składników.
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

    'Wymagane przez Projektanta formularzy systemu Windows
    Private components As System.ComponentModel.IContainer

    'UWAGA: następująca procedura jest wymagana przez Projektanta formularzy systemu Windows
    'Możesz to modyfikować, używając Projektanta formularzy systemu Windows.  
    'Nie należy modyfikować za pomocą edytora kodu.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IXREREN_Pla_Tytul))
        Me.Label1_0 = New System.Windows.Forms.Label
        Me.Label1_1 = New System.Windows.Forms.Label
        Me.Text1_0 = New System.Windows.Forms.TextBox
        Me.Command2 = New System.Windows.Forms.Button
        Me.Command3 = New System.Windows.Forms.Button
        Me.cmdDalej_0 = New System.Windows.Forms.Button
        Me.Text1_1 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Label1_0
        '
        Me.Label1_0.AutoSize = True
        Me.Label1_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1_0.Location = New System.Drawing.Point(42, 35)
        Me.Label1_0.Name = "Label1_0"
        Me.Label1_0.Size = New System.Drawing.Size(32, 25)
        Me.Label1_0.TabIndex = 0
        Me.Label1_0.Text = "1:"
        '
        'Label1_1
        '
        Me.Label1_1.AutoSize = True
        Me.Label1_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1_1.Location = New System.Drawing.Point(42, 150)
        Me.Label1_1.Name = "Label1_1"
        Me.Label1_1.Size = New System.Drawing.Size(32, 25)
        Me.Label1_1.TabIndex = 0
        Me.Label1_1.Text = "2:"
        '
        'Text1_0
        '
        Me.Text1_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text1_0.Location = New System.Drawing.Point(88, 40)
        Me.Text1_0.Name = "Text1_0"
        Me.Text1_0.Size = New System.Drawing.Size(313, 22)
        Me.Text1_0.TabIndex = 1
        Me.Text1_0.Text = "cos1"
        '
        'Command2
        '
        Me.Command2.Image = CType(resources.GetObject("Command2.Image"), System.Drawing.Image)
        Me.Command2.Location = New System.Drawing.Point(34, 77)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(93, 58)
        Me.Command2.TabIndex = 2
        Me.Command2.UseVisualStyleBackColor = True
        '
        'Command3
        '
        Me.Command3.Image = CType(resources.GetObject("Command3.Image"), System.Drawing.Image)
        Me.Command3.Location = New System.Drawing.Point(34, 186)
        Me.Command3.Name = "Command3"
        Me.Command3.Size = New System.Drawing.Size(93, 58)
        Me.Command3.TabIndex = 2
        Me.Command3.UseVisualStyleBackColor = True
        '
        'cmdDalej_0
        '
        Me.cmdDalej_0.AutoSize = True
        Me.cmdDalej_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdDalej_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdDalej_0.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.cmdDalej_0.Location = New System.Drawing.Point(228, 228)
        Me.cmdDalej_0.Name = "cmdDalej_0"
        Me.cmdDalej_0.Size = New System.Drawing.Size(100, 31)
        Me.cmdDalej_0.TabIndex = 3
        Me.cmdDalej_0.Text = "Button1"
        Me.cmdDalej_0.UseVisualStyleBackColor = False
        '
        'Text1_1
        '
        Me.Text1_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text1_1.Location = New System.Drawing.Point(85, 150)
        Me.Text1_1.Name = "Text1_1"
        Me.Text1_1.Size = New System.Drawing.Size(313, 22)
        Me.Text1_1.TabIndex = 1
        Me.Text1_1.Text = "cos2"
        '
        'IXREREN_Pla_Tytul
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(410, 280)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdDalej_0)
        Me.Controls.Add(Me.Command3)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.Text1_1)
        Me.Controls.Add(Me.Text1_0)
        Me.Controls.Add(Me.Label1_1)
        Me.Controls.Add(Me.Label1_0)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "IXREREN_Pla_Tytul"
        Me.Text = "TORLERIX 2"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1_0 As System.Windows.Forms.Label
    Friend WithEvents Label1_1 As System.Windows.Forms.Label
    Friend WithEvents Text1_0 As System.Windows.Forms.TextBox
    Friend WithEvents Command2 As System.Windows.Forms.Button
    Friend WithEvents Command3 As System.Windows.Forms.Button
    Friend WithEvents cmdDalej_0 As System.Windows.Forms.Button
    Friend WithEvents Text1_1 As System.Windows.Forms.TextBox
End Class
