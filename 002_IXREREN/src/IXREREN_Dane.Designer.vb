<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IXREREN_Dane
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IXREREN_Dane))
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkS350 = New System.Windows.Forms.CheckBox
        Me.chkS320 = New System.Windows.Forms.CheckBox
        Me.chkS280 = New System.Windows.Forms.CheckBox
        Me.chkS250 = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.optNegatyw = New System.Windows.Forms.RadioButton
        Me.optPozytyw = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.optUgie300 = New System.Windows.Forms.RadioButton
        Me.optUgie200 = New System.Windows.Forms.RadioButton
        Me.optUgie150 = New System.Windows.Forms.RadioButton
        Me.Label17 = New System.Windows.Forms.Label
        Me.chkDodaj_cwl = New System.Windows.Forms.CheckBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.btnSzukaj1 = New System.Windows.Forms.Button
        Me.btnSzukajw = New System.Windows.Forms.Button
        Me.btnSzukajwyb = New System.Windows.Forms.Button
        Me.btnWroc = New System.Windows.Forms.Button
        Me.txbGammaCwl = New System.Windows.Forms.TextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.chkFire_yes = New System.Windows.Forms.CheckBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txbFire_lim = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(1, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "1."
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(33, 26)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(305, 21)
        Me.TextBox1.TabIndex = 1
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(33, 50)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(305, 21)
        Me.TextBox2.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkS350)
        Me.GroupBox1.Controls.Add(Me.chkS320)
        Me.GroupBox1.Controls.Add(Me.chkS280)
        Me.GroupBox1.Controls.Add(Me.chkS250)
        Me.GroupBox1.Location = New System.Drawing.Point(33, 169)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(295, 42)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'chkS350
        '
        Me.chkS350.AutoSize = True
        Me.chkS350.Location = New System.Drawing.Point(218, 15)
        Me.chkS350.Name = "chkS350"
        Me.chkS350.Size = New System.Drawing.Size(67, 17)
        Me.chkS350.TabIndex = 3
        Me.chkS350.Text = "S350GD"
        Me.chkS350.UseVisualStyleBackColor = True
        '
        'chkS320
        '
        Me.chkS320.AutoSize = True
        Me.chkS320.Location = New System.Drawing.Point(145, 15)
        Me.chkS320.Name = "chkS320"
        Me.chkS320.Size = New System.Drawing.Size(67, 17)
        Me.chkS320.TabIndex = 2
        Me.chkS320.Text = "S320GD"
        Me.chkS320.UseVisualStyleBackColor = True
        '
        'chkS280
        '
        Me.chkS280.AutoSize = True
        Me.chkS280.Location = New System.Drawing.Point(74, 16)
        Me.chkS280.Name = "chkS280"
        Me.chkS280.Size = New System.Drawing.Size(67, 17)
        Me.chkS280.TabIndex = 1
        Me.chkS280.Text = "S280GD"
        Me.chkS280.UseVisualStyleBackColor = True
        '
        'chkS250
        '
        Me.chkS250.AutoSize = True
        Me.chkS250.Location = New System.Drawing.Point(6, 16)
        Me.chkS250.Name = "chkS250"
        Me.chkS250.Size = New System.Drawing.Size(67, 17)
        Me.chkS250.TabIndex = 0
        Me.chkS250.Text = "S250GD"
        Me.chkS250.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(1, 138)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 25)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "3."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(1, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 25)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "2."
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PictureBox5)
        Me.GroupBox2.Controls.Add(Me.PictureBox4)
        Me.GroupBox2.Controls.Add(Me.PictureBox3)
        Me.GroupBox2.Controls.Add(Me.PictureBox2)
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox2.Location = New System.Drawing.Point(33, 77)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(631, 43)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(481, 18)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(121, 18)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 4
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.ErrorImage = CType(resources.GetObject("PictureBox4.ErrorImage"), System.Drawing.Image)
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(367, 18)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(90, 17)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 3
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(213, 18)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(121, 17)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 2
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(103, 18)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(90, 17)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Red
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(17, 18)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(56, 17)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(1, 180)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 25)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "5."
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.optNegatyw)
        Me.GroupBox3.Controls.Add(Me.optPozytyw)
        Me.GroupBox3.Location = New System.Drawing.Point(385, 173)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(226, 38)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        '
        'optNegatyw
        '
        Me.optNegatyw.AutoSize = True
        Me.optNegatyw.Location = New System.Drawing.Point(122, 12)
        Me.optNegatyw.Name = "optNegatyw"
        Me.optNegatyw.Size = New System.Drawing.Size(80, 17)
        Me.optNegatyw.TabIndex = 1
        Me.optNegatyw.TabStop = True
        Me.optNegatyw.Text = "NEGATYW"
        Me.optNegatyw.UseVisualStyleBackColor = True
        '
        'optPozytyw
        '
        Me.optPozytyw.AutoSize = True
        Me.optPozytyw.Location = New System.Drawing.Point(26, 11)
        Me.optPozytyw.Name = "optPozytyw"
        Me.optPozytyw.Size = New System.Drawing.Size(79, 17)
        Me.optPozytyw.TabIndex = 0
        Me.optPozytyw.TabStop = True
        Me.optPozytyw.Text = "POZYTYW"
        Me.optPozytyw.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(347, 134)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 25)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "4."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(39, 144)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(111, 15)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Rozpiętość przęseł"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(160, 143)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(66, 20)
        Me.TextBox3.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(232, 146)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(23, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "mm"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(641, 147)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(23, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "mm"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(592, 143)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(43, 20)
        Me.TextBox4.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.Location = New System.Drawing.Point(382, 143)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(194, 15)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Szerokość podparcia pośredniego"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(347, 180)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(32, 25)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "6."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(281, 274)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 13)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "kN/m2"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(209, 271)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(66, 20)
        Me.TextBox5.TabIndex = 19
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.Location = New System.Drawing.Point(30, 274)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(168, 15)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "Obciążenie charakterystyczne"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(1, 226)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(32, 25)
        Me.Label13.TabIndex = 17
        Me.Label13.Text = "7."
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(617, 277)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 13)
        Me.Label14.TabIndex = 24
        Me.Label14.Text = "kN/m2"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(545, 272)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(66, 20)
        Me.TextBox6.TabIndex = 23
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label15.Location = New System.Drawing.Point(382, 275)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(144, 15)
        Me.Label15.TabIndex = 22
        Me.Label15.Text = "Obciążenie obliczeniowe"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(485, 15)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(179, 56)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 25
        Me.PictureBox6.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(1, 267)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(32, 25)
        Me.Label16.TabIndex = 26
        Me.Label16.Text = "8."
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.optUgie300)
        Me.GroupBox4.Controls.Add(Me.optUgie200)
        Me.GroupBox4.Controls.Add(Me.optUgie150)
        Me.GroupBox4.Location = New System.Drawing.Point(185, 226)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(293, 38)
        Me.GroupBox4.TabIndex = 27
        Me.GroupBox4.TabStop = False
        '
        'optUgie300
        '
        Me.optUgie300.AutoSize = True
        Me.optUgie300.Location = New System.Drawing.Point(212, 11)
        Me.optUgie300.Name = "optUgie300"
        Me.optUgie300.Size = New System.Drawing.Size(57, 17)
        Me.optUgie300.TabIndex = 2
        Me.optUgie300.TabStop = True
        Me.optUgie300.Text = "L /300"
        Me.optUgie300.UseVisualStyleBackColor = True
        '
        'optUgie200
        '
        Me.optUgie200.AutoSize = True
        Me.optUgie200.Location = New System.Drawing.Point(122, 12)
        Me.optUgie200.Name = "optUgie200"
        Me.optUgie200.Size = New System.Drawing.Size(57, 17)
        Me.optUgie200.TabIndex = 1
        Me.optUgie200.TabStop = True
        Me.optUgie200.Text = "L /200"
        Me.optUgie200.UseVisualStyleBackColor = True
        '
        'optUgie150
        '
        Me.optUgie150.AutoSize = True
        Me.optUgie150.Location = New System.Drawing.Point(26, 11)
        Me.optUgie150.Name = "optUgie150"
        Me.optUgie150.Size = New System.Drawing.Size(57, 17)
        Me.optUgie150.TabIndex = 0
        Me.optUgie150.TabStop = True
        Me.optUgie150.Text = "L /150"
        Me.optUgie150.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label17.Location = New System.Drawing.Point(30, 236)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(123, 15)
        Me.Label17.TabIndex = 28
        Me.Label17.Text = "Ograniczenie ugięcia"
        '
        'chkDodaj_cwl
        '
        Me.chkDodaj_cwl.AutoSize = True
        Me.chkDodaj_cwl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.chkDodaj_cwl.Location = New System.Drawing.Point(33, 302)
        Me.chkDodaj_cwl.Name = "chkDodaj_cwl"
        Me.chkDodaj_cwl.Size = New System.Drawing.Size(133, 19)
        Me.chkDodaj_cwl.TabIndex = 29
        Me.chkDodaj_cwl.Text = "Dodaj ciężar blachy"
        Me.chkDodaj_cwl.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(1, 340)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(32, 25)
        Me.Label18.TabIndex = 31
        Me.Label18.Text = "9."
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Symbol", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label20.Location = New System.Drawing.Point(238, 302)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(27, 19)
        Me.Label20.TabIndex = 36
        Me.Label20.Text = "g ="
        '
        'btnSzukaj1
        '
        Me.btnSzukaj1.Location = New System.Drawing.Point(126, 399)
        Me.btnSzukaj1.Name = "btnSzukaj1"
        Me.btnSzukaj1.Size = New System.Drawing.Size(149, 31)
        Me.btnSzukaj1.TabIndex = 37
        Me.btnSzukaj1.Text = "Znajdź najlżejszą blachę"
        Me.btnSzukaj1.UseVisualStyleBackColor = True
        '
        'btnSzukajw
        '
        Me.btnSzukajw.Location = New System.Drawing.Point(296, 399)
        Me.btnSzukajw.Name = "btnSzukajw"
        Me.btnSzukajw.Size = New System.Drawing.Size(171, 31)
        Me.btnSzukajw.TabIndex = 38
        Me.btnSzukajw.Text = "Sprawdź wszystkie blachy"
        Me.btnSzukajw.UseVisualStyleBackColor = True
        '
        'btnSzukajwyb
        '
        Me.btnSzukajwyb.Location = New System.Drawing.Point(485, 399)
        Me.btnSzukajwyb.Name = "btnSzukajwyb"
        Me.btnSzukajwyb.Size = New System.Drawing.Size(179, 31)
        Me.btnSzukajwyb.TabIndex = 39
        Me.btnSzukajwyb.Text = "Sprawdź wybraną blachę"
        Me.btnSzukajwyb.UseVisualStyleBackColor = True
        '
        'btnWroc
        '
        Me.btnWroc.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnWroc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnWroc.ForeColor = System.Drawing.Color.White
        Me.btnWroc.Location = New System.Drawing.Point(12, 399)
        Me.btnWroc.Name = "btnWroc"
        Me.btnWroc.Size = New System.Drawing.Size(100, 31)
        Me.btnWroc.TabIndex = 40
        Me.btnWroc.Text = "<< Wróć"
        Me.btnWroc.UseVisualStyleBackColor = False
        '
        'txbGammaCwl
        '
        Me.txbGammaCwl.Location = New System.Drawing.Point(271, 303)
        Me.txbGammaCwl.Name = "txbGammaCwl"
        Me.txbGammaCwl.Size = New System.Drawing.Size(57, 20)
        Me.txbGammaCwl.TabIndex = 41
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.chkFire_yes)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Controls.Add(Me.txbFire_lim)
        Me.GroupBox5.Location = New System.Drawing.Point(33, 334)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(624, 44)
        Me.GroupBox5.TabIndex = 42
        Me.GroupBox5.TabStop = False
        '
        'chkFire_yes
        '
        Me.chkFire_yes.AutoSize = True
        Me.chkFire_yes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.chkFire_yes.Location = New System.Drawing.Point(12, 16)
        Me.chkFire_yes.Name = "chkFire_yes"
        Me.chkFire_yes.Size = New System.Drawing.Size(334, 19)
        Me.chkFire_yes.TabIndex = 37
        Me.chkFire_yes.Text = "Ograniczenie wykorzystania nośności stali ze wzgl. ppoż."
        Me.chkFire_yes.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label19.Location = New System.Drawing.Point(584, 16)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(20, 16)
        Me.Label19.TabIndex = 36
        Me.Label19.Text = "%"
        '
        'txbFire_lim
        '
        Me.txbFire_lim.Location = New System.Drawing.Point(511, 12)
        Me.txbFire_lim.Name = "txbFire_lim"
        Me.txbFire_lim.Size = New System.Drawing.Size(67, 20)
        Me.txbFire_lim.TabIndex = 35
        '
        'IXREREN_Dane
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(686, 452)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.txbGammaCwl)
        Me.Controls.Add(Me.btnWroc)
        Me.Controls.Add(Me.btnSzukajwyb)
        Me.Controls.Add(Me.btnSzukajw)
        Me.Controls.Add(Me.btnSzukaj1)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.chkDodaj_cwl)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "IXREREN_Dane"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IXREREN: Dane - układy podstawowe"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkS250 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents chkS350 As System.Windows.Forms.CheckBox
    Friend WithEvents chkS320 As System.Windows.Forms.CheckBox
    Friend WithEvents chkS280 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents optNegatyw As System.Windows.Forms.RadioButton
    Friend WithEvents optPozytyw As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents optUgie300 As System.Windows.Forms.RadioButton
    Friend WithEvents optUgie200 As System.Windows.Forms.RadioButton
    Friend WithEvents optUgie150 As System.Windows.Forms.RadioButton
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents chkDodaj_cwl As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents btnSzukaj1 As System.Windows.Forms.Button
    Friend WithEvents btnSzukajw As System.Windows.Forms.Button
    Friend WithEvents btnSzukajwyb As System.Windows.Forms.Button
    Friend WithEvents btnWroc As System.Windows.Forms.Button
    Friend WithEvents txbGammaCwl As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents chkFire_yes As System.Windows.Forms.CheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txbFire_lim As System.Windows.Forms.TextBox
End Class
