<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Kasety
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Kasety))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.SSTab1_1 = New System.Windows.Forms.TabPage()
        Me.Text4 = New System.Windows.Forms.TextBox()
        Me.Label4_1 = New System.Windows.Forms.Label()
        Me.Text3_0 = New System.Windows.Forms.TextBox()
        Me.Label4_0 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.optStal_2 = New System.Windows.Forms.RadioButton()
        Me.optStal_1 = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.optGrub_5 = New System.Windows.Forms.RadioButton()
        Me.optGrub_4 = New System.Windows.Forms.RadioButton()
        Me.optGrub_3 = New System.Windows.Forms.RadioButton()
        Me.optGrub_2 = New System.Windows.Forms.RadioButton()
        Me.optGrub_1 = New System.Windows.Forms.RadioButton()
        Me.optGrub_0 = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.optTypWym_3 = New System.Windows.Forms.RadioButton()
        Me.optTypWym_2 = New System.Windows.Forms.RadioButton()
        Me.optTypWym_1 = New System.Windows.Forms.RadioButton()
        Me.optTypWym_0 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Ugiecieopt_1 = New System.Windows.Forms.RadioButton()
        Me.Ugiecieopt_0 = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Picture2 = New System.Windows.Forms.PictureBox()
        Me.SSTab1_2 = New System.Windows.Forms.TabPage()
        Me.Text1_2 = New System.Windows.Forms.TextBox()
        Me.Label2_2 = New System.Windows.Forms.Label()
        Me.Text1_1 = New System.Windows.Forms.TextBox()
        Me.Label2_1 = New System.Windows.Forms.Label()
        Me.Text1_3 = New System.Windows.Forms.TextBox()
        Me.Label2_3 = New System.Windows.Forms.Label()
        Me.Label1_5 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.chkRowneL_1 = New System.Windows.Forms.CheckBox()
        Me.chkRowneL_0 = New System.Windows.Forms.CheckBox()
        Me.optUklad_2 = New System.Windows.Forms.RadioButton()
        Me.optUklad_1 = New System.Windows.Forms.RadioButton()
        Me.optUklad_0 = New System.Windows.Forms.RadioButton()
        Me.Picture5_2 = New System.Windows.Forms.PictureBox()
        Me.Picture5_1 = New System.Windows.Forms.PictureBox()
        Me.Picture5_0 = New System.Windows.Forms.PictureBox()
        Me.SSTab1_3 = New System.Windows.Forms.TabPage()
        Me.Label1_2 = New System.Windows.Forms.Label()
        Me.Label1_1 = New System.Windows.Forms.Label()
        Me.Text3_6 = New System.Windows.Forms.TextBox()
        Me.Text3_3 = New System.Windows.Forms.TextBox()
        Me.Text2_6 = New System.Windows.Forms.TextBox()
        Me.Label9_1 = New System.Windows.Forms.Label()
        Me.Text2_3 = New System.Windows.Forms.TextBox()
        Me.Label9_0 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Picture3_2 = New System.Windows.Forms.PictureBox()
        Me.Picture3_1 = New System.Windows.Forms.PictureBox()
        Me.Picture3_0 = New System.Windows.Forms.PictureBox()
        Me.Picture1_3 = New System.Windows.Forms.PictureBox()
        Me.Picture1_2 = New System.Windows.Forms.PictureBox()
        Me.Picture1_1 = New System.Windows.Forms.PictureBox()
        Me.cmdSzukaj_L_2 = New System.Windows.Forms.Button()
        Me.cmdSzukaj_t_2 = New System.Windows.Forms.Button()
        Me.cmdWybrane_2 = New System.Windows.Forms.Button()
        Me.cmdKoniec_2 = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.SSTab1_1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1_2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.Picture5_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture5_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture5_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1_3.SuspendLayout()
        CType(Me.Picture3_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture3_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture3_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.SSTab1_1)
        Me.TabControl1.Controls.Add(Me.SSTab1_2)
        Me.TabControl1.Controls.Add(Me.SSTab1_3)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(2, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(774, 460)
        Me.TabControl1.TabIndex = 0
        '
        'SSTab1_1
        '
        Me.SSTab1_1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.SSTab1_1.Controls.Add(Me.Text4)
        Me.SSTab1_1.Controls.Add(Me.Label4_1)
        Me.SSTab1_1.Controls.Add(Me.Text3_0)
        Me.SSTab1_1.Controls.Add(Me.Label4_0)
        Me.SSTab1_1.Controls.Add(Me.GroupBox2)
        Me.SSTab1_1.Controls.Add(Me.GroupBox4)
        Me.SSTab1_1.Controls.Add(Me.GroupBox3)
        Me.SSTab1_1.Controls.Add(Me.GroupBox1)
        Me.SSTab1_1.Controls.Add(Me.Picture2)
        Me.SSTab1_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.SSTab1_1.Location = New System.Drawing.Point(4, 29)
        Me.SSTab1_1.Name = "SSTab1_1"
        Me.SSTab1_1.Padding = New System.Windows.Forms.Padding(3)
        Me.SSTab1_1.Size = New System.Drawing.Size(766, 427)
        Me.SSTab1_1.TabIndex = 0
        Me.SSTab1_1.Text = "Dane ogólne"
        '
        'Text4
        '
        Me.Text4.Location = New System.Drawing.Point(99, 389)
        Me.Text4.Name = "Text4"
        Me.Text4.ReadOnly = True
        Me.Text4.Size = New System.Drawing.Size(619, 22)
        Me.Text4.TabIndex = 3
        Me.Text4.Text = "Text4"
        '
        'Label4_1
        '
        Me.Label4_1.AutoSize = True
        Me.Label4_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4_1.Location = New System.Drawing.Point(21, 392)
        Me.Label4_1.Name = "Label4_1"
        Me.Label4_1.Size = New System.Drawing.Size(55, 16)
        Me.Label4_1.TabIndex = 2
        Me.Label4_1.Text = "Label4"
        '
        'Text3_0
        '
        Me.Text3_0.Location = New System.Drawing.Point(99, 349)
        Me.Text3_0.Name = "Text3_0"
        Me.Text3_0.ReadOnly = True
        Me.Text3_0.Size = New System.Drawing.Size(619, 22)
        Me.Text3_0.TabIndex = 3
        Me.Text3_0.Text = "Text3"
        '
        'Label4_0
        '
        Me.Label4_0.AutoSize = True
        Me.Label4_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4_0.Location = New System.Drawing.Point(21, 352)
        Me.Label4_0.Name = "Label4_0"
        Me.Label4_0.Size = New System.Drawing.Size(55, 16)
        Me.Label4_0.TabIndex = 2
        Me.Label4_0.Text = "Label4"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.optStal_2)
        Me.GroupBox2.Controls.Add(Me.optStal_1)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Location = New System.Drawing.Point(23, 114)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(488, 59)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'optStal_2
        '
        Me.optStal_2.AutoSize = True
        Me.optStal_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.optStal_2.Location = New System.Drawing.Point(314, 19)
        Me.optStal_2.Name = "optStal_2"
        Me.optStal_2.Size = New System.Drawing.Size(82, 20)
        Me.optStal_2.TabIndex = 2
        Me.optStal_2.TabStop = True
        Me.optStal_2.Text = "S320GD"
        Me.optStal_2.UseVisualStyleBackColor = True
        '
        'optStal_1
        '
        Me.optStal_1.AutoSize = True
        Me.optStal_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.optStal_1.Location = New System.Drawing.Point(228, 18)
        Me.optStal_1.Name = "optStal_1"
        Me.optStal_1.Size = New System.Drawing.Size(82, 20)
        Me.optStal_1.TabIndex = 1
        Me.optStal_1.TabStop = True
        Me.optStal_1.Text = "S280GD"
        Me.optStal_1.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(15, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 16)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Label7"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.optGrub_5)
        Me.GroupBox4.Controls.Add(Me.optGrub_4)
        Me.GroupBox4.Controls.Add(Me.optGrub_3)
        Me.GroupBox4.Controls.Add(Me.optGrub_2)
        Me.GroupBox4.Controls.Add(Me.optGrub_1)
        Me.GroupBox4.Controls.Add(Me.optGrub_0)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Location = New System.Drawing.Point(23, 274)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(703, 56)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(666, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 16)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "mm"
        '
        'optGrub_5
        '
        Me.optGrub_5.AutoSize = True
        Me.optGrub_5.Location = New System.Drawing.Point(609, 20)
        Me.optGrub_5.Name = "optGrub_5"
        Me.optGrub_5.Size = New System.Drawing.Size(50, 20)
        Me.optGrub_5.TabIndex = 2
        Me.optGrub_5.TabStop = True
        Me.optGrub_5.Text = "1.25"
        Me.optGrub_5.UseVisualStyleBackColor = True
        '
        'optGrub_4
        '
        Me.optGrub_4.AutoSize = True
        Me.optGrub_4.Location = New System.Drawing.Point(535, 20)
        Me.optGrub_4.Name = "optGrub_4"
        Me.optGrub_4.Size = New System.Drawing.Size(50, 20)
        Me.optGrub_4.TabIndex = 2
        Me.optGrub_4.TabStop = True
        Me.optGrub_4.Text = "1.20"
        Me.optGrub_4.UseVisualStyleBackColor = True
        '
        'optGrub_3
        '
        Me.optGrub_3.AutoSize = True
        Me.optGrub_3.Location = New System.Drawing.Point(458, 20)
        Me.optGrub_3.Name = "optGrub_3"
        Me.optGrub_3.Size = New System.Drawing.Size(50, 20)
        Me.optGrub_3.TabIndex = 1
        Me.optGrub_3.TabStop = True
        Me.optGrub_3.Text = "1.10"
        Me.optGrub_3.UseVisualStyleBackColor = True
        '
        'optGrub_2
        '
        Me.optGrub_2.AutoSize = True
        Me.optGrub_2.Location = New System.Drawing.Point(385, 18)
        Me.optGrub_2.Name = "optGrub_2"
        Me.optGrub_2.Size = New System.Drawing.Size(50, 20)
        Me.optGrub_2.TabIndex = 2
        Me.optGrub_2.TabStop = True
        Me.optGrub_2.Text = "1.00"
        Me.optGrub_2.UseVisualStyleBackColor = True
        '
        'optGrub_1
        '
        Me.optGrub_1.AutoSize = True
        Me.optGrub_1.Location = New System.Drawing.Point(306, 19)
        Me.optGrub_1.Name = "optGrub_1"
        Me.optGrub_1.Size = New System.Drawing.Size(50, 20)
        Me.optGrub_1.TabIndex = 2
        Me.optGrub_1.TabStop = True
        Me.optGrub_1.Text = "0.88"
        Me.optGrub_1.UseVisualStyleBackColor = True
        '
        'optGrub_0
        '
        Me.optGrub_0.AutoSize = True
        Me.optGrub_0.Location = New System.Drawing.Point(228, 18)
        Me.optGrub_0.Name = "optGrub_0"
        Me.optGrub_0.Size = New System.Drawing.Size(50, 20)
        Me.optGrub_0.TabIndex = 1
        Me.optGrub_0.TabStop = True
        Me.optGrub_0.Text = "0.75"
        Me.optGrub_0.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.Location = New System.Drawing.Point(15, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 16)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Gru"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GroupBox3.Controls.Add(Me.optTypWym_3)
        Me.GroupBox3.Controls.Add(Me.optTypWym_2)
        Me.GroupBox3.Controls.Add(Me.optTypWym_1)
        Me.GroupBox3.Controls.Add(Me.optTypWym_0)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Location = New System.Drawing.Point(23, 199)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(659, 62)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        '
        'optTypWym_3
        '
        Me.optTypWym_3.AutoSize = True
        Me.optTypWym_3.Location = New System.Drawing.Point(542, 20)
        Me.optTypWym_3.Name = "optTypWym_3"
        Me.optTypWym_3.Size = New System.Drawing.Size(74, 20)
        Me.optTypWym_3.TabIndex = 2
        Me.optTypWym_3.TabStop = True
        Me.optTypWym_3.Text = "600x200"
        Me.optTypWym_3.UseVisualStyleBackColor = True
        '
        'optTypWym_2
        '
        Me.optTypWym_2.AutoSize = True
        Me.optTypWym_2.Location = New System.Drawing.Point(437, 18)
        Me.optTypWym_2.Name = "optTypWym_2"
        Me.optTypWym_2.Size = New System.Drawing.Size(74, 20)
        Me.optTypWym_2.TabIndex = 2
        Me.optTypWym_2.TabStop = True
        Me.optTypWym_2.Text = "600x160"
        Me.optTypWym_2.UseVisualStyleBackColor = True
        '
        'optTypWym_1
        '
        Me.optTypWym_1.AutoSize = True
        Me.optTypWym_1.Location = New System.Drawing.Point(337, 19)
        Me.optTypWym_1.Name = "optTypWym_1"
        Me.optTypWym_1.Size = New System.Drawing.Size(74, 20)
        Me.optTypWym_1.TabIndex = 2
        Me.optTypWym_1.TabStop = True
        Me.optTypWym_1.Text = "600x130"
        Me.optTypWym_1.UseVisualStyleBackColor = True
        '
        'optTypWym_0
        '
        Me.optTypWym_0.AutoSize = True
        Me.optTypWym_0.Location = New System.Drawing.Point(228, 18)
        Me.optTypWym_0.Name = "optTypWym_0"
        Me.optTypWym_0.Size = New System.Drawing.Size(74, 20)
        Me.optTypWym_0.TabIndex = 1
        Me.optTypWym_0.TabStop = True
        Me.optTypWym_0.Text = "600x100"
        Me.optTypWym_0.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(15, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Typ"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.Ugiecieopt_1)
        Me.GroupBox1.Controls.Add(Me.Ugiecieopt_0)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Location = New System.Drawing.Point(23, 37)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(488, 59)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'Ugiecieopt_1
        '
        Me.Ugiecieopt_1.AutoSize = True
        Me.Ugiecieopt_1.Location = New System.Drawing.Point(314, 18)
        Me.Ugiecieopt_1.Name = "Ugiecieopt_1"
        Me.Ugiecieopt_1.Size = New System.Drawing.Size(64, 20)
        Me.Ugiecieopt_1.TabIndex = 2
        Me.Ugiecieopt_1.TabStop = True
        Me.Ugiecieopt_1.Text = "L / 200"
        Me.Ugiecieopt_1.UseVisualStyleBackColor = True
        '
        'Ugiecieopt_0
        '
        Me.Ugiecieopt_0.AutoSize = True
        Me.Ugiecieopt_0.Location = New System.Drawing.Point(228, 18)
        Me.Ugiecieopt_0.Name = "Ugiecieopt_0"
        Me.Ugiecieopt_0.Size = New System.Drawing.Size(64, 20)
        Me.Ugiecieopt_0.TabIndex = 1
        Me.Ugiecieopt_0.Text = "L / 150"
        Me.Ugiecieopt_0.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(15, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 16)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Label6"
        '
        'Picture2
        '
        Me.Picture2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture2.ErrorImage = CType(resources.GetObject("Picture2.ErrorImage"), System.Drawing.Image)
        Me.Picture2.Image = CType(resources.GetObject("Picture2.Image"), System.Drawing.Image)
        Me.Picture2.Location = New System.Drawing.Point(568, 23)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.Size = New System.Drawing.Size(162, 170)
        Me.Picture2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture2.TabIndex = 0
        Me.Picture2.TabStop = False
        '
        'SSTab1_2
        '
        Me.SSTab1_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SSTab1_2.Controls.Add(Me.Text1_2)
        Me.SSTab1_2.Controls.Add(Me.Label2_2)
        Me.SSTab1_2.Controls.Add(Me.Text1_1)
        Me.SSTab1_2.Controls.Add(Me.Label2_1)
        Me.SSTab1_2.Controls.Add(Me.Text1_3)
        Me.SSTab1_2.Controls.Add(Me.Label2_3)
        Me.SSTab1_2.Controls.Add(Me.Label1_5)
        Me.SSTab1_2.Controls.Add(Me.GroupBox5)
        Me.SSTab1_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.SSTab1_2.Location = New System.Drawing.Point(4, 29)
        Me.SSTab1_2.Name = "SSTab1_2"
        Me.SSTab1_2.Padding = New System.Windows.Forms.Padding(3)
        Me.SSTab1_2.Size = New System.Drawing.Size(766, 427)
        Me.SSTab1_2.TabIndex = 1
        Me.SSTab1_2.Text = "Schemat statyczny"
        '
        'Text1_2
        '
        Me.Text1_2.Location = New System.Drawing.Point(393, 277)
        Me.Text1_2.Name = "Text1_2"
        Me.Text1_2.Size = New System.Drawing.Size(55, 22)
        Me.Text1_2.TabIndex = 3
        '
        'Label2_2
        '
        Me.Label2_2.AutoSize = True
        Me.Label2_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2_2.Location = New System.Drawing.Point(364, 278)
        Me.Label2_2.Name = "Label2_2"
        Me.Label2_2.Size = New System.Drawing.Size(19, 20)
        Me.Label2_2.TabIndex = 2
        Me.Label2_2.Text = "3"
        '
        'Text1_1
        '
        Me.Text1_1.Location = New System.Drawing.Point(243, 279)
        Me.Text1_1.Name = "Text1_1"
        Me.Text1_1.Size = New System.Drawing.Size(55, 22)
        Me.Text1_1.TabIndex = 3
        '
        'Label2_1
        '
        Me.Label2_1.AutoSize = True
        Me.Label2_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2_1.Location = New System.Drawing.Point(214, 280)
        Me.Label2_1.Name = "Label2_1"
        Me.Label2_1.Size = New System.Drawing.Size(19, 20)
        Me.Label2_1.TabIndex = 2
        Me.Label2_1.Text = "2"
        '
        'Text1_3
        '
        Me.Text1_3.Location = New System.Drawing.Point(98, 278)
        Me.Text1_3.Name = "Text1_3"
        Me.Text1_3.Size = New System.Drawing.Size(55, 22)
        Me.Text1_3.TabIndex = 3
        '
        'Label2_3
        '
        Me.Label2_3.AutoSize = True
        Me.Label2_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2_3.Location = New System.Drawing.Point(69, 279)
        Me.Label2_3.Name = "Label2_3"
        Me.Label2_3.Size = New System.Drawing.Size(19, 20)
        Me.Label2_3.TabIndex = 2
        Me.Label2_3.Text = "1"
        '
        'Label1_5
        '
        Me.Label1_5.AutoSize = True
        Me.Label1_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1_5.ForeColor = System.Drawing.Color.Red
        Me.Label1_5.Location = New System.Drawing.Point(104, 251)
        Me.Label1_5.Name = "Label1_5"
        Me.Label1_5.Size = New System.Drawing.Size(62, 20)
        Me.Label1_5.TabIndex = 1
        Me.Label1_5.Text = "L [mm]"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.chkRowneL_1)
        Me.GroupBox5.Controls.Add(Me.chkRowneL_0)
        Me.GroupBox5.Controls.Add(Me.optUklad_2)
        Me.GroupBox5.Controls.Add(Me.optUklad_1)
        Me.GroupBox5.Controls.Add(Me.optUklad_0)
        Me.GroupBox5.Controls.Add(Me.Picture5_2)
        Me.GroupBox5.Controls.Add(Me.Picture5_1)
        Me.GroupBox5.Controls.Add(Me.Picture5_0)
        Me.GroupBox5.Location = New System.Drawing.Point(25, 17)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(737, 198)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        '
        'chkRowneL_1
        '
        Me.chkRowneL_1.AutoSize = True
        Me.chkRowneL_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.chkRowneL_1.ForeColor = System.Drawing.Color.Red
        Me.chkRowneL_1.Location = New System.Drawing.Point(390, 143)
        Me.chkRowneL_1.Name = "chkRowneL_1"
        Me.chkRowneL_1.Size = New System.Drawing.Size(107, 20)
        Me.chkRowneL_1.TabIndex = 4
        Me.chkRowneL_1.Text = "L1 = L2 = L3"
        Me.chkRowneL_1.UseVisualStyleBackColor = True
        '
        'chkRowneL_0
        '
        Me.chkRowneL_0.AutoSize = True
        Me.chkRowneL_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.chkRowneL_0.ForeColor = System.Drawing.Color.Red
        Me.chkRowneL_0.Location = New System.Drawing.Point(390, 88)
        Me.chkRowneL_0.Name = "chkRowneL_0"
        Me.chkRowneL_0.Size = New System.Drawing.Size(75, 20)
        Me.chkRowneL_0.TabIndex = 4
        Me.chkRowneL_0.Text = "L1 = L2"
        Me.chkRowneL_0.UseVisualStyleBackColor = True
        '
        'optUklad_2
        '
        Me.optUklad_2.AutoSize = True
        Me.optUklad_2.Location = New System.Drawing.Point(25, 147)
        Me.optUklad_2.Name = "optUklad_2"
        Me.optUklad_2.Size = New System.Drawing.Size(14, 13)
        Me.optUklad_2.TabIndex = 3
        Me.optUklad_2.TabStop = True
        Me.optUklad_2.UseVisualStyleBackColor = True
        '
        'optUklad_1
        '
        Me.optUklad_1.AutoSize = True
        Me.optUklad_1.Location = New System.Drawing.Point(25, 88)
        Me.optUklad_1.Name = "optUklad_1"
        Me.optUklad_1.Size = New System.Drawing.Size(14, 13)
        Me.optUklad_1.TabIndex = 3
        Me.optUklad_1.TabStop = True
        Me.optUklad_1.UseVisualStyleBackColor = True
        '
        'optUklad_0
        '
        Me.optUklad_0.AutoSize = True
        Me.optUklad_0.Location = New System.Drawing.Point(25, 33)
        Me.optUklad_0.Name = "optUklad_0"
        Me.optUklad_0.Size = New System.Drawing.Size(14, 13)
        Me.optUklad_0.TabIndex = 3
        Me.optUklad_0.TabStop = True
        Me.optUklad_0.UseVisualStyleBackColor = True
        '
        'Picture5_2
        '
        Me.Picture5_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture5_2.Image = CType(resources.GetObject("Picture5_2.Image"), System.Drawing.Image)
        Me.Picture5_2.Location = New System.Drawing.Point(55, 137)
        Me.Picture5_2.Name = "Picture5_2"
        Me.Picture5_2.Size = New System.Drawing.Size(293, 40)
        Me.Picture5_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture5_2.TabIndex = 2
        Me.Picture5_2.TabStop = False
        '
        'Picture5_1
        '
        Me.Picture5_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture5_1.Image = CType(resources.GetObject("Picture5_1.Image"), System.Drawing.Image)
        Me.Picture5_1.Location = New System.Drawing.Point(56, 78)
        Me.Picture5_1.Name = "Picture5_1"
        Me.Picture5_1.Size = New System.Drawing.Size(202, 38)
        Me.Picture5_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture5_1.TabIndex = 1
        Me.Picture5_1.TabStop = False
        '
        'Picture5_0
        '
        Me.Picture5_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture5_0.Image = CType(resources.GetObject("Picture5_0.Image"), System.Drawing.Image)
        Me.Picture5_0.Location = New System.Drawing.Point(53, 21)
        Me.Picture5_0.Name = "Picture5_0"
        Me.Picture5_0.Size = New System.Drawing.Size(113, 40)
        Me.Picture5_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture5_0.TabIndex = 0
        Me.Picture5_0.TabStop = False
        '
        'SSTab1_3
        '
        Me.SSTab1_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SSTab1_3.Controls.Add(Me.Label1_2)
        Me.SSTab1_3.Controls.Add(Me.Label1_1)
        Me.SSTab1_3.Controls.Add(Me.Text3_6)
        Me.SSTab1_3.Controls.Add(Me.Text3_3)
        Me.SSTab1_3.Controls.Add(Me.Text2_6)
        Me.SSTab1_3.Controls.Add(Me.Label9_1)
        Me.SSTab1_3.Controls.Add(Me.Text2_3)
        Me.SSTab1_3.Controls.Add(Me.Label9_0)
        Me.SSTab1_3.Controls.Add(Me.Label2)
        Me.SSTab1_3.Controls.Add(Me.Label1)
        Me.SSTab1_3.Controls.Add(Me.Picture3_2)
        Me.SSTab1_3.Controls.Add(Me.Picture3_1)
        Me.SSTab1_3.Controls.Add(Me.Picture3_0)
        Me.SSTab1_3.Controls.Add(Me.Picture1_3)
        Me.SSTab1_3.Controls.Add(Me.Picture1_2)
        Me.SSTab1_3.Controls.Add(Me.Picture1_1)
        Me.SSTab1_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.SSTab1_3.Location = New System.Drawing.Point(4, 29)
        Me.SSTab1_3.Name = "SSTab1_3"
        Me.SSTab1_3.Size = New System.Drawing.Size(766, 427)
        Me.SSTab1_3.TabIndex = 2
        Me.SSTab1_3.Text = "Obciążenia"
        '
        'Label1_2
        '
        Me.Label1_2.AutoSize = True
        Me.Label1_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1_2.Location = New System.Drawing.Point(514, 322)
        Me.Label1_2.Name = "Label1_2"
        Me.Label1_2.Size = New System.Drawing.Size(52, 16)
        Me.Label1_2.TabIndex = 5
        Me.Label1_2.Text = "kN/m2"
        '
        'Label1_1
        '
        Me.Label1_1.AutoSize = True
        Me.Label1_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1_1.Location = New System.Drawing.Point(514, 281)
        Me.Label1_1.Name = "Label1_1"
        Me.Label1_1.Size = New System.Drawing.Size(52, 16)
        Me.Label1_1.TabIndex = 5
        Me.Label1_1.Text = "kN/m2"
        '
        'Text3_6
        '
        Me.Text3_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text3_6.ForeColor = System.Drawing.Color.Blue
        Me.Text3_6.Location = New System.Drawing.Point(417, 316)
        Me.Text3_6.Name = "Text3_6"
        Me.Text3_6.Size = New System.Drawing.Size(72, 22)
        Me.Text3_6.TabIndex = 4
        '
        'Text3_3
        '
        Me.Text3_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text3_3.ForeColor = System.Drawing.Color.Red
        Me.Text3_3.Location = New System.Drawing.Point(335, 316)
        Me.Text3_3.Name = "Text3_3"
        Me.Text3_3.Size = New System.Drawing.Size(72, 22)
        Me.Text3_3.TabIndex = 4
        '
        'Text2_6
        '
        Me.Text2_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text2_6.ForeColor = System.Drawing.Color.Blue
        Me.Text2_6.Location = New System.Drawing.Point(417, 275)
        Me.Text2_6.Name = "Text2_6"
        Me.Text2_6.Size = New System.Drawing.Size(72, 22)
        Me.Text2_6.TabIndex = 4
        '
        'Label9_1
        '
        Me.Label9_1.AutoSize = True
        Me.Label9_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9_1.Location = New System.Drawing.Point(47, 318)
        Me.Label9_1.Name = "Label9_1"
        Me.Label9_1.Size = New System.Drawing.Size(55, 16)
        Me.Label9_1.TabIndex = 3
        Me.Label9_1.Text = "Label9"
        '
        'Text2_3
        '
        Me.Text2_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text2_3.ForeColor = System.Drawing.Color.Red
        Me.Text2_3.Location = New System.Drawing.Point(335, 275)
        Me.Text2_3.Name = "Text2_3"
        Me.Text2_3.Size = New System.Drawing.Size(72, 22)
        Me.Text2_3.TabIndex = 4
        '
        'Label9_0
        '
        Me.Label9_0.AutoSize = True
        Me.Label9_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9_0.Location = New System.Drawing.Point(47, 277)
        Me.Label9_0.Name = "Label9_0"
        Me.Label9_0.Size = New System.Drawing.Size(55, 16)
        Me.Label9_0.TabIndex = 3
        Me.Label9_0.Text = "Label9"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(324, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Picture1_1,2,3"
        Me.Label2.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(659, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Picture3_0,1,2"
        Me.Label1.Visible = False
        '
        'Picture3_2
        '
        Me.Picture3_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture3_2.Image = CType(resources.GetObject("Picture3_2.Image"), System.Drawing.Image)
        Me.Picture3_2.Location = New System.Drawing.Point(408, 26)
        Me.Picture3_2.Name = "Picture3_2"
        Me.Picture3_2.Size = New System.Drawing.Size(205, 191)
        Me.Picture3_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture3_2.TabIndex = 1
        Me.Picture3_2.TabStop = False
        '
        'Picture3_1
        '
        Me.Picture3_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture3_1.Image = CType(resources.GetObject("Picture3_1.Image"), System.Drawing.Image)
        Me.Picture3_1.Location = New System.Drawing.Point(407, 27)
        Me.Picture3_1.Name = "Picture3_1"
        Me.Picture3_1.Size = New System.Drawing.Size(205, 191)
        Me.Picture3_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture3_1.TabIndex = 1
        Me.Picture3_1.TabStop = False
        '
        'Picture3_0
        '
        Me.Picture3_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture3_0.Image = CType(resources.GetObject("Picture3_0.Image"), System.Drawing.Image)
        Me.Picture3_0.Location = New System.Drawing.Point(406, 26)
        Me.Picture3_0.Name = "Picture3_0"
        Me.Picture3_0.Size = New System.Drawing.Size(205, 191)
        Me.Picture3_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture3_0.TabIndex = 1
        Me.Picture3_0.TabStop = False
        '
        'Picture1_3
        '
        Me.Picture1_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture1_3.Image = CType(resources.GetObject("Picture1_3.Image"), System.Drawing.Image)
        Me.Picture1_3.Location = New System.Drawing.Point(26, 20)
        Me.Picture1_3.Name = "Picture1_3"
        Me.Picture1_3.Size = New System.Drawing.Size(293, 40)
        Me.Picture1_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture1_3.TabIndex = 0
        Me.Picture1_3.TabStop = False
        '
        'Picture1_2
        '
        Me.Picture1_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture1_2.Image = CType(resources.GetObject("Picture1_2.Image"), System.Drawing.Image)
        Me.Picture1_2.Location = New System.Drawing.Point(26, 21)
        Me.Picture1_2.Name = "Picture1_2"
        Me.Picture1_2.Size = New System.Drawing.Size(204, 40)
        Me.Picture1_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture1_2.TabIndex = 0
        Me.Picture1_2.TabStop = False
        '
        'Picture1_1
        '
        Me.Picture1_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture1_1.Image = CType(resources.GetObject("Picture1_1.Image"), System.Drawing.Image)
        Me.Picture1_1.Location = New System.Drawing.Point(26, 21)
        Me.Picture1_1.Name = "Picture1_1"
        Me.Picture1_1.Size = New System.Drawing.Size(113, 40)
        Me.Picture1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture1_1.TabIndex = 0
        Me.Picture1_1.TabStop = False
        '
        'cmdSzukaj_L_2
        '
        Me.cmdSzukaj_L_2.AutoEllipsis = True
        Me.cmdSzukaj_L_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdSzukaj_L_2.Location = New System.Drawing.Point(9, 475)
        Me.cmdSzukaj_L_2.Name = "cmdSzukaj_L_2"
        Me.cmdSzukaj_L_2.Size = New System.Drawing.Size(222, 45)
        Me.cmdSzukaj_L_2.TabIndex = 1
        Me.cmdSzukaj_L_2.Text = "Button1"
        Me.cmdSzukaj_L_2.UseVisualStyleBackColor = True
        '
        'cmdSzukaj_t_2
        '
        Me.cmdSzukaj_t_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdSzukaj_t_2.Location = New System.Drawing.Point(276, 475)
        Me.cmdSzukaj_t_2.Name = "cmdSzukaj_t_2"
        Me.cmdSzukaj_t_2.Size = New System.Drawing.Size(222, 45)
        Me.cmdSzukaj_t_2.TabIndex = 1
        Me.cmdSzukaj_t_2.Text = "Button1"
        Me.cmdSzukaj_t_2.UseVisualStyleBackColor = True
        '
        'cmdWybrane_2
        '
        Me.cmdWybrane_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdWybrane_2.Location = New System.Drawing.Point(550, 475)
        Me.cmdWybrane_2.Name = "cmdWybrane_2"
        Me.cmdWybrane_2.Size = New System.Drawing.Size(222, 45)
        Me.cmdWybrane_2.TabIndex = 1
        Me.cmdWybrane_2.Text = "Button1"
        Me.cmdWybrane_2.UseVisualStyleBackColor = True
        '
        'cmdKoniec_2
        '
        Me.cmdKoniec_2.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.cmdKoniec_2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdKoniec_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdKoniec_2.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.cmdKoniec_2.Location = New System.Drawing.Point(10, 526)
        Me.cmdKoniec_2.Name = "cmdKoniec_2"
        Me.cmdKoniec_2.Size = New System.Drawing.Size(140, 42)
        Me.cmdKoniec_2.TabIndex = 1
        Me.cmdKoniec_2.Text = "Button1"
        Me.cmdKoniec_2.UseVisualStyleBackColor = False
        '
        'Kasety
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.CancelButton = Me.cmdKoniec_2
        Me.ClientSize = New System.Drawing.Size(780, 576)
        Me.Controls.Add(Me.cmdKoniec_2)
        Me.Controls.Add(Me.cmdWybrane_2)
        Me.Controls.Add(Me.cmdSzukaj_t_2)
        Me.Controls.Add(Me.cmdSzukaj_L_2)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "Kasety"
        Me.Text = "TORLERIX 2"
        Me.TabControl1.ResumeLayout(False)
        Me.SSTab1_1.ResumeLayout(False)
        Me.SSTab1_1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1_2.ResumeLayout(False)
        Me.SSTab1_2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.Picture5_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture5_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture5_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1_3.ResumeLayout(False)
        Me.SSTab1_3.PerformLayout()
        CType(Me.Picture3_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture3_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture3_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents SSTab1_1 As System.Windows.Forms.TabPage
    Friend WithEvents SSTab1_2 As System.Windows.Forms.TabPage
    Friend WithEvents SSTab1_3 As System.Windows.Forms.TabPage
    Friend WithEvents Picture2 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Ugiecieopt_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Ugiecieopt_0 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents optStal_2 As System.Windows.Forms.RadioButton
    Friend WithEvents optStal_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents optTypWym_1 As System.Windows.Forms.RadioButton
    Friend WithEvents optTypWym_0 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Text4 As System.Windows.Forms.TextBox
    Friend WithEvents Label4_1 As System.Windows.Forms.Label
    Friend WithEvents Text3_0 As System.Windows.Forms.TextBox
    Friend WithEvents Label4_0 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents optGrub_5 As System.Windows.Forms.RadioButton
    Friend WithEvents optGrub_4 As System.Windows.Forms.RadioButton
    Friend WithEvents optGrub_3 As System.Windows.Forms.RadioButton
    Friend WithEvents optGrub_2 As System.Windows.Forms.RadioButton
    Friend WithEvents optGrub_1 As System.Windows.Forms.RadioButton
    Friend WithEvents optGrub_0 As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents optTypWym_3 As System.Windows.Forms.RadioButton
    Friend WithEvents optTypWym_2 As System.Windows.Forms.RadioButton
    Friend WithEvents Text1_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2_2 As System.Windows.Forms.Label
    Friend WithEvents Text1_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2_1 As System.Windows.Forms.Label
    Friend WithEvents Text1_3 As System.Windows.Forms.TextBox
    Friend WithEvents Label2_3 As System.Windows.Forms.Label
    Friend WithEvents Label1_5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents chkRowneL_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRowneL_0 As System.Windows.Forms.CheckBox
    Friend WithEvents optUklad_2 As System.Windows.Forms.RadioButton
    Friend WithEvents optUklad_1 As System.Windows.Forms.RadioButton
    Friend WithEvents optUklad_0 As System.Windows.Forms.RadioButton
    Friend WithEvents Picture5_2 As System.Windows.Forms.PictureBox
    Friend WithEvents Picture5_1 As System.Windows.Forms.PictureBox
    Friend WithEvents Picture5_0 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Picture3_2 As System.Windows.Forms.PictureBox
    Friend WithEvents Picture3_1 As System.Windows.Forms.PictureBox
    Friend WithEvents Picture3_0 As System.Windows.Forms.PictureBox
    Friend WithEvents Picture1_3 As System.Windows.Forms.PictureBox
    Friend WithEvents Picture1_2 As System.Windows.Forms.PictureBox
    Friend WithEvents Picture1_1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1_2 As System.Windows.Forms.Label
    Friend WithEvents Label1_1 As System.Windows.Forms.Label
    Friend WithEvents Text3_6 As System.Windows.Forms.TextBox
    Friend WithEvents Text3_3 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_6 As System.Windows.Forms.TextBox
    Friend WithEvents Label9_1 As System.Windows.Forms.Label
    Friend WithEvents Text2_3 As System.Windows.Forms.TextBox
    Friend WithEvents Label9_0 As System.Windows.Forms.Label
    Friend WithEvents cmdSzukaj_L_2 As System.Windows.Forms.Button
    Friend WithEvents cmdSzukaj_t_2 As System.Windows.Forms.Button
    Friend WithEvents cmdWybrane_2 As System.Windows.Forms.Button
    Friend WithEvents cmdKoniec_2 As System.Windows.Forms.Button
End Class
