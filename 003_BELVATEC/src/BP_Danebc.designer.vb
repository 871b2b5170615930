<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BP_Danebc
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BP_Danebc))
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Text1_1 = New System.Windows.Forms.TextBox()
        Me.Label3_1 = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkCiezarwla = New System.Windows.Forms.CheckBox()
        Me.Label3_6 = New System.Windows.Forms.Label()
        Me.Ukladfrm = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Ukladopt_0 = New System.Windows.Forms.RadioButton()
        Me.Ukladopt_1 = New System.Windows.Forms.RadioButton()
        Me.Label3_2 = New System.Windows.Forms.Label()
        Me.frmStal = New System.Windows.Forms.GroupBox()
        Me.rb350 = New System.Windows.Forms.RadioButton()
        Me.rb320 = New System.Windows.Forms.RadioButton()
        Me.rb250 = New System.Windows.Forms.RadioButton()
        Me.rb280 = New System.Windows.Forms.RadioButton()
        Me.Label3_4 = New System.Windows.Forms.Label()
        Me.cmdDalej_4 = New System.Windows.Forms.Button()
        Me.cmdWroc = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.rbt2022 = New System.Windows.Forms.RadioButton()
        Me.rbt2010 = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Frame1.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Ukladfrm.SuspendLayout()
        Me.frmStal.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.Text1_1)
        Me.Frame1.Controls.Add(Me.Label3_1)
        Me.Frame1.Location = New System.Drawing.Point(10, 10)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(469, 46)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(367, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "mm"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(50, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Label1"
        '
        'Text1_1
        '
        Me.Text1_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text1_1.Location = New System.Drawing.Point(305, 13)
        Me.Text1_1.Name = "Text1_1"
        Me.Text1_1.Size = New System.Drawing.Size(45, 22)
        Me.Text1_1.TabIndex = 3
        Me.Text1_1.Text = "120"
        '
        'Label3_1
        '
        Me.Label3_1.AutoSize = True
        Me.Label3_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3_1.ForeColor = System.Drawing.Color.Red
        Me.Label3_1.Location = New System.Drawing.Point(12, 10)
        Me.Label3_1.Name = "Label3_1"
        Me.Label3_1.Size = New System.Drawing.Size(27, 24)
        Me.Label3_1.TabIndex = 1
        Me.Label3_1.Text = "1."
        '
        'Frame3
        '
        Me.Frame3.Controls.Add(Me.TextBox2)
        Me.Frame3.Controls.Add(Me.Label4)
        Me.Frame3.Controls.Add(Me.chkCiezarwla)
        Me.Frame3.Controls.Add(Me.Label3_6)
        Me.Frame3.Location = New System.Drawing.Point(10, 62)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(469, 54)
        Me.Frame3.TabIndex = 2
        Me.Frame3.TabStop = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(348, 16)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(58, 20)
        Me.TextBox2.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label4.Location = New System.Drawing.Point(301, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 20)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "g ="
        '
        'chkCiezarwla
        '
        Me.chkCiezarwla.AutoSize = True
        Me.chkCiezarwla.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.chkCiezarwla.Location = New System.Drawing.Point(52, 21)
        Me.chkCiezarwla.Name = "chkCiezarwla"
        Me.chkCiezarwla.Size = New System.Drawing.Size(66, 21)
        Me.chkCiezarwla.TabIndex = 3
        Me.chkCiezarwla.Text = "Dodaj.."
        Me.chkCiezarwla.UseCompatibleTextRendering = True
        Me.chkCiezarwla.UseVisualStyleBackColor = True
        '
        'Label3_6
        '
        Me.Label3_6.AutoSize = True
        Me.Label3_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3_6.ForeColor = System.Drawing.Color.Red
        Me.Label3_6.Location = New System.Drawing.Point(12, 16)
        Me.Label3_6.Name = "Label3_6"
        Me.Label3_6.Size = New System.Drawing.Size(27, 24)
        Me.Label3_6.TabIndex = 1
        Me.Label3_6.Text = "2."
        '
        'Ukladfrm
        '
        Me.Ukladfrm.Controls.Add(Me.Label3)
        Me.Ukladfrm.Controls.Add(Me.Ukladopt_0)
        Me.Ukladfrm.Controls.Add(Me.Ukladopt_1)
        Me.Ukladfrm.Controls.Add(Me.Label3_2)
        Me.Ukladfrm.Location = New System.Drawing.Point(10, 122)
        Me.Ukladfrm.Name = "Ukladfrm"
        Me.Ukladfrm.Size = New System.Drawing.Size(469, 52)
        Me.Ukladfrm.TabIndex = 3
        Me.Ukladfrm.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(52, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Polozenie"
        '
        'Ukladopt_0
        '
        Me.Ukladopt_0.AutoSize = True
        Me.Ukladopt_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Ukladopt_0.Location = New System.Drawing.Point(348, 22)
        Me.Ukladopt_0.Name = "Ukladopt_0"
        Me.Ukladopt_0.Size = New System.Drawing.Size(95, 20)
        Me.Ukladopt_0.TabIndex = 3
        Me.Ukladopt_0.TabStop = True
        Me.Ukladopt_0.Text = "NEGATYW"
        Me.Ukladopt_0.UseVisualStyleBackColor = True
        '
        'Ukladopt_1
        '
        Me.Ukladopt_1.AutoSize = True
        Me.Ukladopt_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Ukladopt_1.Location = New System.Drawing.Point(172, 26)
        Me.Ukladopt_1.Name = "Ukladopt_1"
        Me.Ukladopt_1.Size = New System.Drawing.Size(93, 20)
        Me.Ukladopt_1.TabIndex = 3
        Me.Ukladopt_1.TabStop = True
        Me.Ukladopt_1.Text = "POZYTYW"
        Me.Ukladopt_1.UseVisualStyleBackColor = True
        '
        'Label3_2
        '
        Me.Label3_2.AutoSize = True
        Me.Label3_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3_2.ForeColor = System.Drawing.Color.Red
        Me.Label3_2.Location = New System.Drawing.Point(13, 18)
        Me.Label3_2.Name = "Label3_2"
        Me.Label3_2.Size = New System.Drawing.Size(27, 24)
        Me.Label3_2.TabIndex = 1
        Me.Label3_2.Text = "3."
        '
        'frmStal
        '
        Me.frmStal.Controls.Add(Me.rb350)
        Me.frmStal.Controls.Add(Me.rb320)
        Me.frmStal.Controls.Add(Me.rb250)
        Me.frmStal.Controls.Add(Me.rb280)
        Me.frmStal.Controls.Add(Me.Label3_4)
        Me.frmStal.Location = New System.Drawing.Point(9, 180)
        Me.frmStal.Name = "frmStal"
        Me.frmStal.Size = New System.Drawing.Size(470, 58)
        Me.frmStal.TabIndex = 4
        Me.frmStal.TabStop = False
        '
        'rb350
        '
        Me.rb350.AutoSize = True
        Me.rb350.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rb350.Location = New System.Drawing.Point(349, 27)
        Me.rb350.Name = "rb350"
        Me.rb350.Size = New System.Drawing.Size(76, 20)
        Me.rb350.TabIndex = 5
        Me.rb350.TabStop = True
        Me.rb350.Text = "S350GD"
        Me.rb350.UseVisualStyleBackColor = True
        '
        'rb320
        '
        Me.rb320.AutoSize = True
        Me.rb320.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rb320.Location = New System.Drawing.Point(255, 27)
        Me.rb320.Name = "rb320"
        Me.rb320.Size = New System.Drawing.Size(76, 20)
        Me.rb320.TabIndex = 4
        Me.rb320.TabStop = True
        Me.rb320.Text = "S320GD"
        Me.rb320.UseVisualStyleBackColor = True
        '
        'rb250
        '
        Me.rb250.AutoSize = True
        Me.rb250.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rb250.Location = New System.Drawing.Point(45, 27)
        Me.rb250.Name = "rb250"
        Me.rb250.Size = New System.Drawing.Size(76, 20)
        Me.rb250.TabIndex = 3
        Me.rb250.TabStop = True
        Me.rb250.Text = "S250GD"
        Me.rb250.UseVisualStyleBackColor = True
        '
        'rb280
        '
        Me.rb280.AutoSize = True
        Me.rb280.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rb280.Location = New System.Drawing.Point(140, 27)
        Me.rb280.Name = "rb280"
        Me.rb280.Size = New System.Drawing.Size(76, 20)
        Me.rb280.TabIndex = 2
        Me.rb280.TabStop = True
        Me.rb280.Text = "S280GD"
        Me.rb280.UseVisualStyleBackColor = True
        '
        'Label3_4
        '
        Me.Label3_4.AutoSize = True
        Me.Label3_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3_4.ForeColor = System.Drawing.Color.Red
        Me.Label3_4.Location = New System.Drawing.Point(12, 23)
        Me.Label3_4.Name = "Label3_4"
        Me.Label3_4.Size = New System.Drawing.Size(27, 24)
        Me.Label3_4.TabIndex = 1
        Me.Label3_4.Text = "4."
        '
        'cmdDalej_4
        '
        Me.cmdDalej_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdDalej_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold)
        Me.cmdDalej_4.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.cmdDalej_4.Location = New System.Drawing.Point(312, 301)
        Me.cmdDalej_4.Name = "cmdDalej_4"
        Me.cmdDalej_4.Size = New System.Drawing.Size(130, 31)
        Me.cmdDalej_4.TabIndex = 5
        Me.cmdDalej_4.Text = "Dalej "
        Me.cmdDalej_4.UseVisualStyleBackColor = False
        '
        'cmdWroc
        '
        Me.cmdWroc.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdWroc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold)
        Me.cmdWroc.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.cmdWroc.Location = New System.Drawing.Point(12, 301)
        Me.cmdWroc.Name = "cmdWroc"
        Me.cmdWroc.Size = New System.Drawing.Size(100, 31)
        Me.cmdWroc.TabIndex = 5
        Me.cmdWroc.Text = "Wroc"
        Me.cmdWroc.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.rbt2022)
        Me.GroupBox1.Controls.Add(Me.rbt2010)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 244)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(467, 52)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(27, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Podpora skrajna wg"
        '
        'rbt2022
        '
        Me.rbt2022.AutoSize = True
        Me.rbt2022.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rbt2022.Location = New System.Drawing.Point(320, 20)
        Me.rbt2022.Name = "rbt2022"
        Me.rbt2022.Size = New System.Drawing.Size(141, 20)
        Me.rbt2022.TabIndex = 3
        Me.rbt2022.TabStop = True
        Me.rbt2022.Text = "prEN 1993-1-3:2022"
        Me.rbt2022.UseVisualStyleBackColor = True
        '
        'rbt2010
        '
        Me.rbt2010.AutoSize = True
        Me.rbt2010.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rbt2010.Location = New System.Drawing.Point(161, 19)
        Me.rbt2010.Name = "rbt2010"
        Me.rbt2010.Size = New System.Drawing.Size(152, 20)
        Me.rbt2010.TabIndex = 3
        Me.rbt2010.TabStop = True
        Me.rbt2010.Text = "PN-EN 1993-1-3:2010"
        Me.rbt2010.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(6, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(27, 24)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "5."
        '
        'BP_Danebc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(491, 343)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdWroc)
        Me.Controls.Add(Me.cmdDalej_4)
        Me.Controls.Add(Me.frmStal)
        Me.Controls.Add(Me.Ukladfrm)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "BP_Danebc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BP_Danebc"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Ukladfrm.ResumeLayout(False)
        Me.Ukladfrm.PerformLayout()
        Me.frmStal.ResumeLayout(False)
        Me.frmStal.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3_1 As System.Windows.Forms.Label
    Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkCiezarwla As System.Windows.Forms.CheckBox
    Friend WithEvents Label3_6 As System.Windows.Forms.Label
    Friend WithEvents Ukladfrm As System.Windows.Forms.GroupBox
    Friend WithEvents Label3_2 As System.Windows.Forms.Label
    Friend WithEvents Ukladopt_0 As System.Windows.Forms.RadioButton
    Friend WithEvents Ukladopt_1 As System.Windows.Forms.RadioButton
    Friend WithEvents frmStal As System.Windows.Forms.GroupBox
    Friend WithEvents Label3_4 As System.Windows.Forms.Label
    Friend WithEvents cmdDalej_4 As System.Windows.Forms.Button
    Friend WithEvents cmdWroc As System.Windows.Forms.Button
    Friend WithEvents Text1_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rb350 As System.Windows.Forms.RadioButton
    Friend WithEvents rb320 As System.Windows.Forms.RadioButton
    Friend WithEvents rb250 As System.Windows.Forms.RadioButton
    Friend WithEvents rb280 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents rbt2022 As System.Windows.Forms.RadioButton
    Friend WithEvents rbt2010 As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
#End Region
End Class
