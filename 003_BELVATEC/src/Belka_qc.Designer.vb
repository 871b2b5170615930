<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Belka_qc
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Belka_qc))
        Me.Ile_obc = New System.Windows.Forms.Label()
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.Text1_0 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8_1 = New System.Windows.Forms.Label()
        Me.Text1_1 = New System.Windows.Forms.TextBox()
        Me.Label3_1 = New System.Windows.Forms.Label()
        Me.Label7_0 = New System.Windows.Forms.Label()
        Me.Text2_0 = New System.Windows.Forms.TextBox()
        Me.Text2_1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4_1 = New System.Windows.Forms.Label()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me.Picture5_22 = New System.Windows.Forms.Label()
        Me.Label5_33 = New System.Windows.Forms.Label()
        Me.Label5_0 = New System.Windows.Forms.Label()
        Me.Label5_1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.Picture6_1 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Ile_obc
        '
        Me.Ile_obc.AutoSize = True
        Me.Ile_obc.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Ile_obc.ForeColor = System.Drawing.Color.Blue
        Me.Ile_obc.Location = New System.Drawing.Point(211, 49)
        Me.Ile_obc.Name = "Ile_obc"
        Me.Ile_obc.Size = New System.Drawing.Size(19, 20)
        Me.Ile_obc.TabIndex = 0
        Me.Ile_obc.Text = "2"
        Me.Ile_obc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Picture1
        '
        Me.Picture1.Image = CType(resources.GetObject("Picture1.Image"), System.Drawing.Image)
        Me.Picture1.Location = New System.Drawing.Point(12, 87)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(128, 72)
        Me.Picture1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture1.TabIndex = 2
        Me.Picture1.TabStop = False
        '
        'Text1_0
        '
        Me.Text1_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text1_0.Location = New System.Drawing.Point(388, 83)
        Me.Text1_0.Name = "Text1_0"
        Me.Text1_0.Size = New System.Drawing.Size(59, 26)
        Me.Text1_0.TabIndex = 4
        Me.Text1_0.Text = "1.0"
        Me.Text1_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(473, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 20)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "q  ="
        '
        'Label8_1
        '
        Me.Label8_1.AutoSize = True
        Me.Label8_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8_1.Location = New System.Drawing.Point(486, 98)
        Me.Label8_1.Name = "Label8_1"
        Me.Label8_1.Size = New System.Drawing.Size(16, 16)
        Me.Label8_1.TabIndex = 6
        Me.Label8_1.Text = "b"
        '
        'Text1_1
        '
        Me.Text1_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text1_1.Location = New System.Drawing.Point(517, 82)
        Me.Text1_1.Name = "Text1_1"
        Me.Text1_1.Size = New System.Drawing.Size(59, 26)
        Me.Text1_1.TabIndex = 4
        Me.Text1_1.Text = "1.0"
        Me.Text1_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3_1
        '
        Me.Label3_1.AutoSize = True
        Me.Label3_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3_1.Location = New System.Drawing.Point(578, 87)
        Me.Label3_1.Name = "Label3_1"
        Me.Label3_1.Size = New System.Drawing.Size(45, 20)
        Me.Label3_1.TabIndex = 7
        Me.Label3_1.Text = "kN/m"
        '
        'Label7_0
        '
        Me.Label7_0.AutoSize = True
        Me.Label7_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7_0.Location = New System.Drawing.Point(617, 80)
        Me.Label7_0.Name = "Label7_0"
        Me.Label7_0.Size = New System.Drawing.Size(16, 16)
        Me.Label7_0.TabIndex = 8
        Me.Label7_0.Text = "2"
        '
        'Text2_0
        '
        Me.Text2_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text2_0.Location = New System.Drawing.Point(388, 115)
        Me.Text2_0.Name = "Text2_0"
        Me.Text2_0.Size = New System.Drawing.Size(59, 26)
        Me.Text2_0.TabIndex = 4
        Me.Text2_0.Text = "0"
        Me.Text2_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text2_1
        '
        Me.Text2_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text2_1.Location = New System.Drawing.Point(517, 114)
        Me.Text2_1.Name = "Text2_1"
        Me.Text2_1.Size = New System.Drawing.Size(59, 26)
        Me.Text2_1.TabIndex = 4
        Me.Text2_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(477, 118)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 20)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "b ="
        '
        'Label4_1
        '
        Me.Label4_1.AutoSize = True
        Me.Label4_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4_1.Location = New System.Drawing.Point(586, 119)
        Me.Label4_1.Name = "Label4_1"
        Me.Label4_1.Size = New System.Drawing.Size(35, 20)
        Me.Label4_1.TabIndex = 7
        Me.Label4_1.Text = "mm"
        '
        'Text3
        '
        Me.Text3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text3.Location = New System.Drawing.Point(517, 146)
        Me.Text3.Name = "Text3"
        Me.Text3.Size = New System.Drawing.Size(59, 26)
        Me.Text3.TabIndex = 4
        Me.Text3.Text = "1.0"
        Me.Text3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Picture5_22
        '
        Me.Picture5_22.AutoSize = True
        Me.Picture5_22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Picture5_22.Location = New System.Drawing.Point(278, 203)
        Me.Picture5_22.Name = "Picture5_22"
        Me.Picture5_22.Size = New System.Drawing.Size(32, 15)
        Me.Picture5_22.TabIndex = 9
        Me.Picture5_22.Text = "a,Ed"
        '
        'Label5_33
        '
        Me.Label5_33.AutoSize = True
        Me.Label5_33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5_33.Location = New System.Drawing.Point(278, 248)
        Me.Label5_33.Name = "Label5_33"
        Me.Label5_33.Size = New System.Drawing.Size(32, 15)
        Me.Label5_33.TabIndex = 9
        Me.Label5_33.Text = "b,Ed"
        '
        'Label5_0
        '
        Me.Label5_0.AutoSize = True
        Me.Label5_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5_0.Location = New System.Drawing.Point(322, 199)
        Me.Label5_0.Name = "Label5_0"
        Me.Label5_0.Size = New System.Drawing.Size(56, 20)
        Me.Label5_0.TabIndex = 10
        Me.Label5_0.Text = "    1.00"
        '
        'Label5_1
        '
        Me.Label5_1.AutoSize = True
        Me.Label5_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5_1.Location = New System.Drawing.Point(322, 239)
        Me.Label5_1.Name = "Label5_1"
        Me.Label5_1.Size = New System.Drawing.Size(56, 20)
        Me.Label5_1.TabIndex = 10
        Me.Label5_1.Text = "    1.00"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(380, 203)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 20)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "kN/m"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(415, 196)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(14, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "2"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(379, 241)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 20)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "kN/m"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(415, 234)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(14, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "2"
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdOK.ForeColor = System.Drawing.Color.White
        Me.cmdOK.Location = New System.Drawing.Point(538, 224)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(140, 31)
        Me.cmdOK.TabIndex = 11
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'Picture6_1
        '
        Me.Picture6_1.AutoSize = True
        Me.Picture6_1.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Picture6_1.Location = New System.Drawing.Point(491, 147)
        Me.Picture6_1.Name = "Picture6_1"
        Me.Picture6_1.Size = New System.Drawing.Size(19, 20)
        Me.Picture6_1.TabIndex = 5
        Me.Picture6_1.Text = "="
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(41, 38)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(700, 45)
        Me.ToolStrip1.TabIndex = 12
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(45, 42)
        Me.ToolStripButton1.Text = "Wroc"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(45, 42)
        Me.ToolStripButton2.Text = "Odświeżyć"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(306, 198)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(19, 20)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "="
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.Location = New System.Drawing.Point(306, 239)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(19, 20)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "="
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label40.Location = New System.Drawing.Point(205, 121)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(171, 20)
        Me.Label40.TabIndex = 14
        Me.Label40.Text = "L40"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.Location = New System.Drawing.Point(341, 84)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 20)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "q  ="
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.Location = New System.Drawing.Point(353, 96)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(16, 16)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "a"
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label30.Location = New System.Drawing.Point(196, 84)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(139, 24)
        Me.Label30.TabIndex = 17
        Me.Label30.Text = "L30"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label60.Location = New System.Drawing.Point(194, 148)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(273, 23)
        Me.Label60.TabIndex = 18
        Me.Label60.Text = "L60"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label61.Location = New System.Drawing.Point(473, 147)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(18, 23)
        Me.Label61.TabIndex = 19
        Me.Label61.Text = "g"
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label52.Location = New System.Drawing.Point(29, 197)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(253, 23)
        Me.Label52.TabIndex = 20
        Me.Label52.Text = "L52"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label53.Location = New System.Drawing.Point(29, 236)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(253, 23)
        Me.Label53.TabIndex = 21
        Me.Label53.Text = "L53"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(29, 45)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(176, 29)
        Me.Label20.TabIndex = 22
        Me.Label20.Text = "L20"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Belka_qc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 280)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.Label61)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Label5_1)
        Me.Controls.Add(Me.Label5_0)
        Me.Controls.Add(Me.Label5_33)
        Me.Controls.Add(Me.Picture5_22)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label7_0)
        Me.Controls.Add(Me.Label4_1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label3_1)
        Me.Controls.Add(Me.Label8_1)
        Me.Controls.Add(Me.Picture6_1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Text3)
        Me.Controls.Add(Me.Text2_1)
        Me.Controls.Add(Me.Text1_1)
        Me.Controls.Add(Me.Text2_0)
        Me.Controls.Add(Me.Text1_0)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Ile_obc)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Belka_qc"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Belka_qc"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Ile_obc As System.Windows.Forms.Label
    Friend WithEvents Picture1 As System.Windows.Forms.PictureBox
    Friend WithEvents Text1_0 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8_1 As System.Windows.Forms.Label
    Friend WithEvents Text1_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3_1 As System.Windows.Forms.Label
    Friend WithEvents Label7_0 As System.Windows.Forms.Label
    Friend WithEvents Text2_0 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4_1 As System.Windows.Forms.Label
    Friend WithEvents Text3 As System.Windows.Forms.TextBox
    Friend WithEvents Picture5_22 As System.Windows.Forms.Label
    Friend WithEvents Label5_33 As System.Windows.Forms.Label
    Friend WithEvents Label5_0 As System.Windows.Forms.Label
    Friend WithEvents Label5_1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents Picture6_1 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
End Class
