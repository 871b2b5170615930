<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Belka_edytqc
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Belka_edytqc))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.Picture1 = New System.Windows.Forms.Label()
        Me.Label5_0 = New System.Windows.Forms.Label()
        Me.Label3_0 = New System.Windows.Forms.Label()
        Me.Label3_2 = New System.Windows.Forms.Label()
        Me.Text1_0 = New System.Windows.Forms.TextBox()
        Me.Label5_1 = New System.Windows.Forms.Label()
        Me.Text2_0 = New System.Windows.Forms.TextBox()
        Me.Label5_2 = New System.Windows.Forms.Label()
        Me.Label3_1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Text3_0 = New System.Windows.Forms.TextBox()
        Me.Label5_3 = New System.Windows.Forms.Label()
        Me.Text4_0 = New System.Windows.Forms.TextBox()
        Me.Label5_4 = New System.Windows.Forms.Label()
        Me.Text5_0 = New System.Windows.Forms.TextBox()
        Me.Label5_5 = New System.Windows.Forms.Label()
        Me.Label3_6 = New System.Windows.Forms.Label()
        Me.Label3_4 = New System.Windows.Forms.Label()
        Me.Label6_0 = New System.Windows.Forms.Label()
        Me.Label2_0 = New System.Windows.Forms.Label()
        Me.Label5_6 = New System.Windows.Forms.Label()
        Me.Label3_7 = New System.Windows.Forms.Label()
        Me.Label3_5 = New System.Windows.Forms.Label()
        Me.Label7_0 = New System.Windows.Forms.Label()
        Me.Label2_1 = New System.Windows.Forms.Label()
        Me.Text1_1 = New System.Windows.Forms.TextBox()
        Me.Text2_1 = New System.Windows.Forms.TextBox()
        Me.Text5_1 = New System.Windows.Forms.TextBox()
        Me.Text4_1 = New System.Windows.Forms.TextBox()
        Me.Text3_1 = New System.Windows.Forms.TextBox()
        Me.Label6_1 = New System.Windows.Forms.Label()
        Me.Label7_1 = New System.Windows.Forms.Label()
        Me.Label2_2 = New System.Windows.Forms.Label()
        Me.Text1_2 = New System.Windows.Forms.TextBox()
        Me.Text2_2 = New System.Windows.Forms.TextBox()
        Me.Text5_2 = New System.Windows.Forms.TextBox()
        Me.Text4_2 = New System.Windows.Forms.TextBox()
        Me.Text3_2 = New System.Windows.Forms.TextBox()
        Me.Label6_2 = New System.Windows.Forms.Label()
        Me.Label7_2 = New System.Windows.Forms.Label()
        Me.Label2_3 = New System.Windows.Forms.Label()
        Me.Text1_3 = New System.Windows.Forms.TextBox()
        Me.Text2_3 = New System.Windows.Forms.TextBox()
        Me.Text5_3 = New System.Windows.Forms.TextBox()
        Me.Text4_3 = New System.Windows.Forms.TextBox()
        Me.Text3_3 = New System.Windows.Forms.TextBox()
        Me.Label6_3 = New System.Windows.Forms.Label()
        Me.Label7_3 = New System.Windows.Forms.Label()
        Me.Label2_4 = New System.Windows.Forms.Label()
        Me.Text1_4 = New System.Windows.Forms.TextBox()
        Me.Text2_4 = New System.Windows.Forms.TextBox()
        Me.Text5_4 = New System.Windows.Forms.TextBox()
        Me.Text4_4 = New System.Windows.Forms.TextBox()
        Me.Text3_4 = New System.Windows.Forms.TextBox()
        Me.Label6_4 = New System.Windows.Forms.Label()
        Me.Label7_4 = New System.Windows.Forms.Label()
        Me.Label2_5 = New System.Windows.Forms.Label()
        Me.Text1_5 = New System.Windows.Forms.TextBox()
        Me.Text2_5 = New System.Windows.Forms.TextBox()
        Me.Text5_5 = New System.Windows.Forms.TextBox()
        Me.Text4_5 = New System.Windows.Forms.TextBox()
        Me.Text3_5 = New System.Windows.Forms.TextBox()
        Me.Label6_5 = New System.Windows.Forms.Label()
        Me.Label7_5 = New System.Windows.Forms.Label()
        Me.Label2_6 = New System.Windows.Forms.Label()
        Me.Text1_6 = New System.Windows.Forms.TextBox()
        Me.Text2_6 = New System.Windows.Forms.TextBox()
        Me.Text5_6 = New System.Windows.Forms.TextBox()
        Me.Text4_6 = New System.Windows.Forms.TextBox()
        Me.Text3_6 = New System.Windows.Forms.TextBox()
        Me.Label6_6 = New System.Windows.Forms.Label()
        Me.Label7_6 = New System.Windows.Forms.Label()
        Me.Label2_7 = New System.Windows.Forms.Label()
        Me.Text1_7 = New System.Windows.Forms.TextBox()
        Me.Text2_7 = New System.Windows.Forms.TextBox()
        Me.Text5_7 = New System.Windows.Forms.TextBox()
        Me.Text4_7 = New System.Windows.Forms.TextBox()
        Me.Text3_7 = New System.Windows.Forms.TextBox()
        Me.Label6_7 = New System.Windows.Forms.Label()
        Me.Label7_7 = New System.Windows.Forms.Label()
        Me.Label2_8 = New System.Windows.Forms.Label()
        Me.Text1_8 = New System.Windows.Forms.TextBox()
        Me.Text2_8 = New System.Windows.Forms.TextBox()
        Me.Text5_8 = New System.Windows.Forms.TextBox()
        Me.Text4_8 = New System.Windows.Forms.TextBox()
        Me.Text3_8 = New System.Windows.Forms.TextBox()
        Me.Label6_8 = New System.Windows.Forms.Label()
        Me.Label7_8 = New System.Windows.Forms.Label()
        Me.Label2_9 = New System.Windows.Forms.Label()
        Me.Text1_9 = New System.Windows.Forms.TextBox()
        Me.Text2_9 = New System.Windows.Forms.TextBox()
        Me.Text5_9 = New System.Windows.Forms.TextBox()
        Me.Text4_9 = New System.Windows.Forms.TextBox()
        Me.Text3_9 = New System.Windows.Forms.TextBox()
        Me.Label6_9 = New System.Windows.Forms.Label()
        Me.Label7_9 = New System.Windows.Forms.Label()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.Label2_10 = New System.Windows.Forms.Label()
        Me.Text1_10 = New System.Windows.Forms.TextBox()
        Me.Text2_10 = New System.Windows.Forms.TextBox()
        Me.Text5_10 = New System.Windows.Forms.TextBox()
        Me.Text4_10 = New System.Windows.Forms.TextBox()
        Me.Text3_10 = New System.Windows.Forms.TextBox()
        Me.Label6_10 = New System.Windows.Forms.Label()
        Me.Label7_10 = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(41, 38)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.ToolStripButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(784, 45)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(45, 42)
        Me.ToolStripButton2.Text = "Odswież"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(45, 42)
        Me.ToolStripButton1.Text = "Cofnij"
        '
        'Picture1
        '
        Me.Picture1.AutoSize = True
        Me.Picture1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Picture1.ForeColor = System.Drawing.Color.Blue
        Me.Picture1.Location = New System.Drawing.Point(13, 51)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(57, 20)
        Me.Picture1.TabIndex = 1
        Me.Picture1.Text = "Label1"
        '
        'Label5_0
        '
        Me.Label5_0.AutoSize = True
        Me.Label5_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5_0.Location = New System.Drawing.Point(32, 81)
        Me.Label5_0.Name = "Label5_0"
        Me.Label5_0.Size = New System.Drawing.Size(95, 16)
        Me.Label5_0.TabIndex = 2
        Me.Label5_0.Text = "q    [kN/m    ]"
        '
        'Label3_0
        '
        Me.Label3_0.AutoSize = True
        Me.Label3_0.BackColor = System.Drawing.Color.Transparent
        Me.Label3_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3_0.Location = New System.Drawing.Point(44, 90)
        Me.Label3_0.Name = "Label3_0"
        Me.Label3_0.Size = New System.Drawing.Size(17, 16)
        Me.Label3_0.TabIndex = 2
        Me.Label3_0.Text = "a"
        '
        'Label3_2
        '
        Me.Label3_2.AutoSize = True
        Me.Label3_2.BackColor = System.Drawing.Color.Transparent
        Me.Label3_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3_2.Location = New System.Drawing.Point(102, 74)
        Me.Label3_2.Name = "Label3_2"
        Me.Label3_2.Size = New System.Drawing.Size(16, 16)
        Me.Label3_2.TabIndex = 2
        Me.Label3_2.Text = "2"
        '
        'Text1_0
        '
        Me.Text1_0.Location = New System.Drawing.Point(38, 119)
        Me.Text1_0.Name = "Text1_0"
        Me.Text1_0.Size = New System.Drawing.Size(79, 20)
        Me.Text1_0.TabIndex = 0
        '
        'Label5_1
        '
        Me.Label5_1.AutoSize = True
        Me.Label5_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5_1.Location = New System.Drawing.Point(137, 81)
        Me.Label5_1.Name = "Label5_1"
        Me.Label5_1.Size = New System.Drawing.Size(75, 16)
        Me.Label5_1.TabIndex = 2
        Me.Label5_1.Text = "    a  [mm]"
        '
        'Text2_0
        '
        Me.Text2_0.Location = New System.Drawing.Point(140, 119)
        Me.Text2_0.Name = "Text2_0"
        Me.Text2_0.Size = New System.Drawing.Size(79, 20)
        Me.Text2_0.TabIndex = 0
        '
        'Label5_2
        '
        Me.Label5_2.AutoSize = True
        Me.Label5_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5_2.Location = New System.Drawing.Point(242, 81)
        Me.Label5_2.Name = "Label5_2"
        Me.Label5_2.Size = New System.Drawing.Size(95, 16)
        Me.Label5_2.TabIndex = 2
        Me.Label5_2.Text = "q    [kN/m    ]"
        '
        'Label3_1
        '
        Me.Label3_1.AutoSize = True
        Me.Label3_1.BackColor = System.Drawing.Color.Transparent
        Me.Label3_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3_1.Location = New System.Drawing.Point(254, 90)
        Me.Label3_1.Name = "Label3_1"
        Me.Label3_1.Size = New System.Drawing.Size(17, 16)
        Me.Label3_1.TabIndex = 2
        Me.Label3_1.Text = "b"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(312, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "2"
        '
        'Text3_0
        '
        Me.Text3_0.Location = New System.Drawing.Point(245, 119)
        Me.Text3_0.Name = "Text3_0"
        Me.Text3_0.Size = New System.Drawing.Size(79, 20)
        Me.Text3_0.TabIndex = 0
        '
        'Label5_3
        '
        Me.Label5_3.AutoSize = True
        Me.Label5_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5_3.Location = New System.Drawing.Point(350, 81)
        Me.Label5_3.Name = "Label5_3"
        Me.Label5_3.Size = New System.Drawing.Size(75, 16)
        Me.Label5_3.TabIndex = 2
        Me.Label5_3.Text = "    b  [mm]"
        '
        'Text4_0
        '
        Me.Text4_0.Location = New System.Drawing.Point(353, 119)
        Me.Text4_0.Name = "Text4_0"
        Me.Text4_0.Size = New System.Drawing.Size(79, 20)
        Me.Text4_0.TabIndex = 0
        '
        'Label5_4
        '
        Me.Label5_4.AutoSize = True
        Me.Label5_4.Font = New System.Drawing.Font("Symbol", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label5_4.Location = New System.Drawing.Point(474, 76)
        Me.Label5_4.Name = "Label5_4"
        Me.Label5_4.Size = New System.Drawing.Size(25, 23)
        Me.Label5_4.TabIndex = 2
        Me.Label5_4.Text = " g"
        Me.Label5_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Text5_0
        '
        Me.Text5_0.Location = New System.Drawing.Point(456, 119)
        Me.Text5_0.Name = "Text5_0"
        Me.Text5_0.Size = New System.Drawing.Size(79, 20)
        Me.Text5_0.TabIndex = 0
        '
        'Label5_5
        '
        Me.Label5_5.AutoSize = True
        Me.Label5_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5_5.Location = New System.Drawing.Point(546, 82)
        Me.Label5_5.Name = "Label5_5"
        Me.Label5_5.Size = New System.Drawing.Size(119, 16)
        Me.Label5_5.TabIndex = 2
        Me.Label5_5.Text = "q          [kN/m    ]"
        '
        'Label3_6
        '
        Me.Label3_6.AutoSize = True
        Me.Label3_6.BackColor = System.Drawing.Color.Transparent
        Me.Label3_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3_6.Location = New System.Drawing.Point(558, 91)
        Me.Label3_6.Name = "Label3_6"
        Me.Label3_6.Size = New System.Drawing.Size(40, 16)
        Me.Label3_6.TabIndex = 2
        Me.Label3_6.Text = "a,Ed"
        '
        'Label3_4
        '
        Me.Label3_4.AutoSize = True
        Me.Label3_4.BackColor = System.Drawing.Color.Transparent
        Me.Label3_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3_4.Location = New System.Drawing.Point(640, 75)
        Me.Label3_4.Name = "Label3_4"
        Me.Label3_4.Size = New System.Drawing.Size(16, 16)
        Me.Label3_4.TabIndex = 2
        Me.Label3_4.Text = "2"
        '
        'Label6_0
        '
        Me.Label6_0.AutoSize = True
        Me.Label6_0.Location = New System.Drawing.Point(576, 119)
        Me.Label6_0.Name = "Label6_0"
        Me.Label6_0.Size = New System.Drawing.Size(39, 13)
        Me.Label6_0.TabIndex = 4
        Me.Label6_0.Text = "Label1"
        '
        'Label2_0
        '
        Me.Label2_0.AutoSize = True
        Me.Label2_0.BackColor = System.Drawing.Color.Transparent
        Me.Label2_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2_0.Location = New System.Drawing.Point(14, 121)
        Me.Label2_0.Name = "Label2_0"
        Me.Label2_0.Size = New System.Drawing.Size(16, 16)
        Me.Label2_0.TabIndex = 2
        Me.Label2_0.Text = "1"
        '
        'Label5_6
        '
        Me.Label5_6.AutoSize = True
        Me.Label5_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5_6.Location = New System.Drawing.Point(666, 82)
        Me.Label5_6.Name = "Label5_6"
        Me.Label5_6.Size = New System.Drawing.Size(119, 16)
        Me.Label5_6.TabIndex = 2
        Me.Label5_6.Text = "q          [kN/m    ]"
        '
        'Label3_7
        '
        Me.Label3_7.AutoSize = True
        Me.Label3_7.BackColor = System.Drawing.Color.Transparent
        Me.Label3_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3_7.Location = New System.Drawing.Point(678, 91)
        Me.Label3_7.Name = "Label3_7"
        Me.Label3_7.Size = New System.Drawing.Size(40, 16)
        Me.Label3_7.TabIndex = 2
        Me.Label3_7.Text = "b,Ed"
        '
        'Label3_5
        '
        Me.Label3_5.AutoSize = True
        Me.Label3_5.BackColor = System.Drawing.Color.Transparent
        Me.Label3_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3_5.Location = New System.Drawing.Point(757, 72)
        Me.Label3_5.Name = "Label3_5"
        Me.Label3_5.Size = New System.Drawing.Size(16, 16)
        Me.Label3_5.TabIndex = 2
        Me.Label3_5.Text = "2"
        '
        'Label7_0
        '
        Me.Label7_0.AutoSize = True
        Me.Label7_0.Location = New System.Drawing.Point(690, 119)
        Me.Label7_0.Name = "Label7_0"
        Me.Label7_0.Size = New System.Drawing.Size(39, 13)
        Me.Label7_0.TabIndex = 4
        Me.Label7_0.Text = "Label1"
        '
        'Label2_1
        '
        Me.Label2_1.AutoSize = True
        Me.Label2_1.BackColor = System.Drawing.Color.Transparent
        Me.Label2_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2_1.Location = New System.Drawing.Point(14, 147)
        Me.Label2_1.Name = "Label2_1"
        Me.Label2_1.Size = New System.Drawing.Size(16, 16)
        Me.Label2_1.TabIndex = 2
        Me.Label2_1.Text = "2"
        '
        'Text1_1
        '
        Me.Text1_1.Location = New System.Drawing.Point(38, 145)
        Me.Text1_1.Name = "Text1_1"
        Me.Text1_1.Size = New System.Drawing.Size(79, 20)
        Me.Text1_1.TabIndex = 1
        '
        'Text2_1
        '
        Me.Text2_1.Location = New System.Drawing.Point(140, 145)
        Me.Text2_1.Name = "Text2_1"
        Me.Text2_1.Size = New System.Drawing.Size(79, 20)
        Me.Text2_1.TabIndex = 1
        '
        'Text5_1
        '
        Me.Text5_1.Location = New System.Drawing.Point(456, 145)
        Me.Text5_1.Name = "Text5_1"
        Me.Text5_1.Size = New System.Drawing.Size(79, 20)
        Me.Text5_1.TabIndex = 1
        '
        'Text4_1
        '
        Me.Text4_1.Location = New System.Drawing.Point(353, 145)
        Me.Text4_1.Name = "Text4_1"
        Me.Text4_1.Size = New System.Drawing.Size(79, 20)
        Me.Text4_1.TabIndex = 1
        '
        'Text3_1
        '
        Me.Text3_1.Location = New System.Drawing.Point(245, 145)
        Me.Text3_1.Name = "Text3_1"
        Me.Text3_1.Size = New System.Drawing.Size(79, 20)
        Me.Text3_1.TabIndex = 1
        '
        'Label6_1
        '
        Me.Label6_1.AutoSize = True
        Me.Label6_1.Location = New System.Drawing.Point(576, 145)
        Me.Label6_1.Name = "Label6_1"
        Me.Label6_1.Size = New System.Drawing.Size(39, 13)
        Me.Label6_1.TabIndex = 4
        Me.Label6_1.Text = "Label1"
        '
        'Label7_1
        '
        Me.Label7_1.AutoSize = True
        Me.Label7_1.Location = New System.Drawing.Point(690, 145)
        Me.Label7_1.Name = "Label7_1"
        Me.Label7_1.Size = New System.Drawing.Size(39, 13)
        Me.Label7_1.TabIndex = 4
        Me.Label7_1.Text = "Label1"
        '
        'Label2_2
        '
        Me.Label2_2.AutoSize = True
        Me.Label2_2.BackColor = System.Drawing.Color.Transparent
        Me.Label2_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2_2.Location = New System.Drawing.Point(14, 173)
        Me.Label2_2.Name = "Label2_2"
        Me.Label2_2.Size = New System.Drawing.Size(16, 16)
        Me.Label2_2.TabIndex = 2
        Me.Label2_2.Text = "3"
        '
        'Text1_2
        '
        Me.Text1_2.Location = New System.Drawing.Point(38, 171)
        Me.Text1_2.Name = "Text1_2"
        Me.Text1_2.Size = New System.Drawing.Size(79, 20)
        Me.Text1_2.TabIndex = 2
        '
        'Text2_2
        '
        Me.Text2_2.Location = New System.Drawing.Point(140, 171)
        Me.Text2_2.Name = "Text2_2"
        Me.Text2_2.Size = New System.Drawing.Size(79, 20)
        Me.Text2_2.TabIndex = 2
        '
        'Text5_2
        '
        Me.Text5_2.Location = New System.Drawing.Point(456, 171)
        Me.Text5_2.Name = "Text5_2"
        Me.Text5_2.Size = New System.Drawing.Size(79, 20)
        Me.Text5_2.TabIndex = 2
        '
        'Text4_2
        '
        Me.Text4_2.Location = New System.Drawing.Point(353, 171)
        Me.Text4_2.Name = "Text4_2"
        Me.Text4_2.Size = New System.Drawing.Size(79, 20)
        Me.Text4_2.TabIndex = 2
        '
        'Text3_2
        '
        Me.Text3_2.Location = New System.Drawing.Point(245, 171)
        Me.Text3_2.Name = "Text3_2"
        Me.Text3_2.Size = New System.Drawing.Size(79, 20)
        Me.Text3_2.TabIndex = 2
        '
        'Label6_2
        '
        Me.Label6_2.AutoSize = True
        Me.Label6_2.Location = New System.Drawing.Point(576, 171)
        Me.Label6_2.Name = "Label6_2"
        Me.Label6_2.Size = New System.Drawing.Size(39, 13)
        Me.Label6_2.TabIndex = 4
        Me.Label6_2.Text = "Label1"
        '
        'Label7_2
        '
        Me.Label7_2.AutoSize = True
        Me.Label7_2.Location = New System.Drawing.Point(690, 171)
        Me.Label7_2.Name = "Label7_2"
        Me.Label7_2.Size = New System.Drawing.Size(39, 13)
        Me.Label7_2.TabIndex = 4
        Me.Label7_2.Text = "Label1"
        '
        'Label2_3
        '
        Me.Label2_3.AutoSize = True
        Me.Label2_3.BackColor = System.Drawing.Color.Transparent
        Me.Label2_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2_3.Location = New System.Drawing.Point(14, 199)
        Me.Label2_3.Name = "Label2_3"
        Me.Label2_3.Size = New System.Drawing.Size(16, 16)
        Me.Label2_3.TabIndex = 2
        Me.Label2_3.Text = "4"
        '
        'Text1_3
        '
        Me.Text1_3.Location = New System.Drawing.Point(38, 197)
        Me.Text1_3.Name = "Text1_3"
        Me.Text1_3.Size = New System.Drawing.Size(79, 20)
        Me.Text1_3.TabIndex = 3
        '
        'Text2_3
        '
        Me.Text2_3.Location = New System.Drawing.Point(140, 197)
        Me.Text2_3.Name = "Text2_3"
        Me.Text2_3.Size = New System.Drawing.Size(79, 20)
        Me.Text2_3.TabIndex = 3
        '
        'Text5_3
        '
        Me.Text5_3.Location = New System.Drawing.Point(456, 197)
        Me.Text5_3.Name = "Text5_3"
        Me.Text5_3.Size = New System.Drawing.Size(79, 20)
        Me.Text5_3.TabIndex = 3
        '
        'Text4_3
        '
        Me.Text4_3.Location = New System.Drawing.Point(353, 197)
        Me.Text4_3.Name = "Text4_3"
        Me.Text4_3.Size = New System.Drawing.Size(79, 20)
        Me.Text4_3.TabIndex = 3
        '
        'Text3_3
        '
        Me.Text3_3.Location = New System.Drawing.Point(245, 197)
        Me.Text3_3.Name = "Text3_3"
        Me.Text3_3.Size = New System.Drawing.Size(79, 20)
        Me.Text3_3.TabIndex = 3
        '
        'Label6_3
        '
        Me.Label6_3.AutoSize = True
        Me.Label6_3.Location = New System.Drawing.Point(576, 197)
        Me.Label6_3.Name = "Label6_3"
        Me.Label6_3.Size = New System.Drawing.Size(39, 13)
        Me.Label6_3.TabIndex = 4
        Me.Label6_3.Text = "Label1"
        '
        'Label7_3
        '
        Me.Label7_3.AutoSize = True
        Me.Label7_3.Location = New System.Drawing.Point(690, 197)
        Me.Label7_3.Name = "Label7_3"
        Me.Label7_3.Size = New System.Drawing.Size(39, 13)
        Me.Label7_3.TabIndex = 4
        Me.Label7_3.Text = "Label1"
        '
        'Label2_4
        '
        Me.Label2_4.AutoSize = True
        Me.Label2_4.BackColor = System.Drawing.Color.Transparent
        Me.Label2_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2_4.Location = New System.Drawing.Point(14, 225)
        Me.Label2_4.Name = "Label2_4"
        Me.Label2_4.Size = New System.Drawing.Size(16, 16)
        Me.Label2_4.TabIndex = 2
        Me.Label2_4.Text = "5"
        '
        'Text1_4
        '
        Me.Text1_4.Location = New System.Drawing.Point(38, 223)
        Me.Text1_4.Name = "Text1_4"
        Me.Text1_4.Size = New System.Drawing.Size(79, 20)
        Me.Text1_4.TabIndex = 4
        '
        'Text2_4
        '
        Me.Text2_4.Location = New System.Drawing.Point(140, 223)
        Me.Text2_4.Name = "Text2_4"
        Me.Text2_4.Size = New System.Drawing.Size(79, 20)
        Me.Text2_4.TabIndex = 4
        '
        'Text5_4
        '
        Me.Text5_4.Location = New System.Drawing.Point(456, 223)
        Me.Text5_4.Name = "Text5_4"
        Me.Text5_4.Size = New System.Drawing.Size(79, 20)
        Me.Text5_4.TabIndex = 4
        '
        'Text4_4
        '
        Me.Text4_4.Location = New System.Drawing.Point(353, 223)
        Me.Text4_4.Name = "Text4_4"
        Me.Text4_4.Size = New System.Drawing.Size(79, 20)
        Me.Text4_4.TabIndex = 4
        '
        'Text3_4
        '
        Me.Text3_4.Location = New System.Drawing.Point(245, 223)
        Me.Text3_4.Name = "Text3_4"
        Me.Text3_4.Size = New System.Drawing.Size(79, 20)
        Me.Text3_4.TabIndex = 4
        '
        'Label6_4
        '
        Me.Label6_4.AutoSize = True
        Me.Label6_4.Location = New System.Drawing.Point(576, 223)
        Me.Label6_4.Name = "Label6_4"
        Me.Label6_4.Size = New System.Drawing.Size(39, 13)
        Me.Label6_4.TabIndex = 4
        Me.Label6_4.Text = "Label1"
        '
        'Label7_4
        '
        Me.Label7_4.AutoSize = True
        Me.Label7_4.Location = New System.Drawing.Point(690, 223)
        Me.Label7_4.Name = "Label7_4"
        Me.Label7_4.Size = New System.Drawing.Size(39, 13)
        Me.Label7_4.TabIndex = 4
        Me.Label7_4.Text = "Label1"
        '
        'Label2_5
        '
        Me.Label2_5.AutoSize = True
        Me.Label2_5.BackColor = System.Drawing.Color.Transparent
        Me.Label2_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2_5.Location = New System.Drawing.Point(14, 251)
        Me.Label2_5.Name = "Label2_5"
        Me.Label2_5.Size = New System.Drawing.Size(16, 16)
        Me.Label2_5.TabIndex = 2
        Me.Label2_5.Text = "6"
        '
        'Text1_5
        '
        Me.Text1_5.Location = New System.Drawing.Point(38, 249)
        Me.Text1_5.Name = "Text1_5"
        Me.Text1_5.Size = New System.Drawing.Size(79, 20)
        Me.Text1_5.TabIndex = 5
        '
        'Text2_5
        '
        Me.Text2_5.Location = New System.Drawing.Point(140, 249)
        Me.Text2_5.Name = "Text2_5"
        Me.Text2_5.Size = New System.Drawing.Size(79, 20)
        Me.Text2_5.TabIndex = 5
        '
        'Text5_5
        '
        Me.Text5_5.Location = New System.Drawing.Point(456, 249)
        Me.Text5_5.Name = "Text5_5"
        Me.Text5_5.Size = New System.Drawing.Size(79, 20)
        Me.Text5_5.TabIndex = 5
        '
        'Text4_5
        '
        Me.Text4_5.Location = New System.Drawing.Point(353, 249)
        Me.Text4_5.Name = "Text4_5"
        Me.Text4_5.Size = New System.Drawing.Size(79, 20)
        Me.Text4_5.TabIndex = 5
        '
        'Text3_5
        '
        Me.Text3_5.Location = New System.Drawing.Point(245, 249)
        Me.Text3_5.Name = "Text3_5"
        Me.Text3_5.Size = New System.Drawing.Size(79, 20)
        Me.Text3_5.TabIndex = 5
        '
        'Label6_5
        '
        Me.Label6_5.AutoSize = True
        Me.Label6_5.Location = New System.Drawing.Point(576, 249)
        Me.Label6_5.Name = "Label6_5"
        Me.Label6_5.Size = New System.Drawing.Size(39, 13)
        Me.Label6_5.TabIndex = 4
        Me.Label6_5.Text = "Label1"
        '
        'Label7_5
        '
        Me.Label7_5.AutoSize = True
        Me.Label7_5.Location = New System.Drawing.Point(690, 249)
        Me.Label7_5.Name = "Label7_5"
        Me.Label7_5.Size = New System.Drawing.Size(39, 13)
        Me.Label7_5.TabIndex = 4
        Me.Label7_5.Text = "Label1"
        '
        'Label2_6
        '
        Me.Label2_6.AutoSize = True
        Me.Label2_6.BackColor = System.Drawing.Color.Transparent
        Me.Label2_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2_6.Location = New System.Drawing.Point(14, 277)
        Me.Label2_6.Name = "Label2_6"
        Me.Label2_6.Size = New System.Drawing.Size(16, 16)
        Me.Label2_6.TabIndex = 2
        Me.Label2_6.Text = "7"
        '
        'Text1_6
        '
        Me.Text1_6.Location = New System.Drawing.Point(38, 275)
        Me.Text1_6.Name = "Text1_6"
        Me.Text1_6.Size = New System.Drawing.Size(79, 20)
        Me.Text1_6.TabIndex = 6
        '
        'Text2_6
        '
        Me.Text2_6.Location = New System.Drawing.Point(140, 275)
        Me.Text2_6.Name = "Text2_6"
        Me.Text2_6.Size = New System.Drawing.Size(79, 20)
        Me.Text2_6.TabIndex = 6
        '
        'Text5_6
        '
        Me.Text5_6.Location = New System.Drawing.Point(456, 275)
        Me.Text5_6.Name = "Text5_6"
        Me.Text5_6.Size = New System.Drawing.Size(79, 20)
        Me.Text5_6.TabIndex = 6
        '
        'Text4_6
        '
        Me.Text4_6.Location = New System.Drawing.Point(353, 275)
        Me.Text4_6.Name = "Text4_6"
        Me.Text4_6.Size = New System.Drawing.Size(79, 20)
        Me.Text4_6.TabIndex = 6
        '
        'Text3_6
        '
        Me.Text3_6.Location = New System.Drawing.Point(245, 275)
        Me.Text3_6.Name = "Text3_6"
        Me.Text3_6.Size = New System.Drawing.Size(79, 20)
        Me.Text3_6.TabIndex = 6
        '
        'Label6_6
        '
        Me.Label6_6.AutoSize = True
        Me.Label6_6.Location = New System.Drawing.Point(576, 275)
        Me.Label6_6.Name = "Label6_6"
        Me.Label6_6.Size = New System.Drawing.Size(39, 13)
        Me.Label6_6.TabIndex = 4
        Me.Label6_6.Text = "Label1"
        '
        'Label7_6
        '
        Me.Label7_6.AutoSize = True
        Me.Label7_6.Location = New System.Drawing.Point(690, 275)
        Me.Label7_6.Name = "Label7_6"
        Me.Label7_6.Size = New System.Drawing.Size(39, 13)
        Me.Label7_6.TabIndex = 4
        Me.Label7_6.Text = "Label1"
        '
        'Label2_7
        '
        Me.Label2_7.AutoSize = True
        Me.Label2_7.BackColor = System.Drawing.Color.Transparent
        Me.Label2_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2_7.Location = New System.Drawing.Point(14, 303)
        Me.Label2_7.Name = "Label2_7"
        Me.Label2_7.Size = New System.Drawing.Size(16, 16)
        Me.Label2_7.TabIndex = 2
        Me.Label2_7.Text = "8"
        '
        'Text1_7
        '
        Me.Text1_7.Location = New System.Drawing.Point(38, 301)
        Me.Text1_7.Name = "Text1_7"
        Me.Text1_7.Size = New System.Drawing.Size(79, 20)
        Me.Text1_7.TabIndex = 7
        '
        'Text2_7
        '
        Me.Text2_7.Location = New System.Drawing.Point(140, 301)
        Me.Text2_7.Name = "Text2_7"
        Me.Text2_7.Size = New System.Drawing.Size(79, 20)
        Me.Text2_7.TabIndex = 7
        '
        'Text5_7
        '
        Me.Text5_7.Location = New System.Drawing.Point(456, 301)
        Me.Text5_7.Name = "Text5_7"
        Me.Text5_7.Size = New System.Drawing.Size(79, 20)
        Me.Text5_7.TabIndex = 7
        '
        'Text4_7
        '
        Me.Text4_7.Location = New System.Drawing.Point(353, 301)
        Me.Text4_7.Name = "Text4_7"
        Me.Text4_7.Size = New System.Drawing.Size(79, 20)
        Me.Text4_7.TabIndex = 7
        '
        'Text3_7
        '
        Me.Text3_7.Location = New System.Drawing.Point(245, 301)
        Me.Text3_7.Name = "Text3_7"
        Me.Text3_7.Size = New System.Drawing.Size(79, 20)
        Me.Text3_7.TabIndex = 7
        '
        'Label6_7
        '
        Me.Label6_7.AutoSize = True
        Me.Label6_7.Location = New System.Drawing.Point(576, 301)
        Me.Label6_7.Name = "Label6_7"
        Me.Label6_7.Size = New System.Drawing.Size(39, 13)
        Me.Label6_7.TabIndex = 4
        Me.Label6_7.Text = "Label1"
        '
        'Label7_7
        '
        Me.Label7_7.AutoSize = True
        Me.Label7_7.Location = New System.Drawing.Point(690, 301)
        Me.Label7_7.Name = "Label7_7"
        Me.Label7_7.Size = New System.Drawing.Size(39, 13)
        Me.Label7_7.TabIndex = 4
        Me.Label7_7.Text = "Label1"
        '
        'Label2_8
        '
        Me.Label2_8.AutoSize = True
        Me.Label2_8.BackColor = System.Drawing.Color.Transparent
        Me.Label2_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2_8.Location = New System.Drawing.Point(14, 329)
        Me.Label2_8.Name = "Label2_8"
        Me.Label2_8.Size = New System.Drawing.Size(16, 16)
        Me.Label2_8.TabIndex = 2
        Me.Label2_8.Text = "9"
        '
        'Text1_8
        '
        Me.Text1_8.Location = New System.Drawing.Point(38, 327)
        Me.Text1_8.Name = "Text1_8"
        Me.Text1_8.Size = New System.Drawing.Size(79, 20)
        Me.Text1_8.TabIndex = 8
        '
        'Text2_8
        '
        Me.Text2_8.Location = New System.Drawing.Point(140, 327)
        Me.Text2_8.Name = "Text2_8"
        Me.Text2_8.Size = New System.Drawing.Size(79, 20)
        Me.Text2_8.TabIndex = 8
        '
        'Text5_8
        '
        Me.Text5_8.Location = New System.Drawing.Point(456, 327)
        Me.Text5_8.Name = "Text5_8"
        Me.Text5_8.Size = New System.Drawing.Size(79, 20)
        Me.Text5_8.TabIndex = 8
        '
        'Text4_8
        '
        Me.Text4_8.Location = New System.Drawing.Point(353, 327)
        Me.Text4_8.Name = "Text4_8"
        Me.Text4_8.Size = New System.Drawing.Size(79, 20)
        Me.Text4_8.TabIndex = 8
        '
        'Text3_8
        '
        Me.Text3_8.Location = New System.Drawing.Point(245, 327)
        Me.Text3_8.Name = "Text3_8"
        Me.Text3_8.Size = New System.Drawing.Size(79, 20)
        Me.Text3_8.TabIndex = 8
        '
        'Label6_8
        '
        Me.Label6_8.AutoSize = True
        Me.Label6_8.Location = New System.Drawing.Point(576, 327)
        Me.Label6_8.Name = "Label6_8"
        Me.Label6_8.Size = New System.Drawing.Size(39, 13)
        Me.Label6_8.TabIndex = 4
        Me.Label6_8.Text = "Label1"
        '
        'Label7_8
        '
        Me.Label7_8.AutoSize = True
        Me.Label7_8.Location = New System.Drawing.Point(690, 327)
        Me.Label7_8.Name = "Label7_8"
        Me.Label7_8.Size = New System.Drawing.Size(39, 13)
        Me.Label7_8.TabIndex = 4
        Me.Label7_8.Text = "Label1"
        '
        'Label2_9
        '
        Me.Label2_9.AutoSize = True
        Me.Label2_9.BackColor = System.Drawing.Color.Transparent
        Me.Label2_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2_9.Location = New System.Drawing.Point(7, 355)
        Me.Label2_9.Name = "Label2_9"
        Me.Label2_9.Size = New System.Drawing.Size(24, 16)
        Me.Label2_9.TabIndex = 2
        Me.Label2_9.Text = "10"
        '
        'Text1_9
        '
        Me.Text1_9.Location = New System.Drawing.Point(38, 353)
        Me.Text1_9.Name = "Text1_9"
        Me.Text1_9.Size = New System.Drawing.Size(79, 20)
        Me.Text1_9.TabIndex = 9
        '
        'Text2_9
        '
        Me.Text2_9.Location = New System.Drawing.Point(140, 353)
        Me.Text2_9.Name = "Text2_9"
        Me.Text2_9.Size = New System.Drawing.Size(79, 20)
        Me.Text2_9.TabIndex = 9
        '
        'Text5_9
        '
        Me.Text5_9.Location = New System.Drawing.Point(456, 353)
        Me.Text5_9.Name = "Text5_9"
        Me.Text5_9.Size = New System.Drawing.Size(79, 20)
        Me.Text5_9.TabIndex = 9
        '
        'Text4_9
        '
        Me.Text4_9.Location = New System.Drawing.Point(353, 353)
        Me.Text4_9.Name = "Text4_9"
        Me.Text4_9.Size = New System.Drawing.Size(79, 20)
        Me.Text4_9.TabIndex = 9
        '
        'Text3_9
        '
        Me.Text3_9.Location = New System.Drawing.Point(245, 353)
        Me.Text3_9.Name = "Text3_9"
        Me.Text3_9.Size = New System.Drawing.Size(79, 20)
        Me.Text3_9.TabIndex = 9
        '
        'Label6_9
        '
        Me.Label6_9.AutoSize = True
        Me.Label6_9.Location = New System.Drawing.Point(576, 353)
        Me.Label6_9.Name = "Label6_9"
        Me.Label6_9.Size = New System.Drawing.Size(39, 13)
        Me.Label6_9.TabIndex = 4
        Me.Label6_9.Text = "Label1"
        '
        'Label7_9
        '
        Me.Label7_9.AutoSize = True
        Me.Label7_9.Location = New System.Drawing.Point(690, 353)
        Me.Label7_9.Name = "Label7_9"
        Me.Label7_9.Size = New System.Drawing.Size(39, 13)
        Me.Label7_9.TabIndex = 4
        Me.Label7_9.Text = "Label1"
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.Color.Silver
        Me.cmdOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdOK.Location = New System.Drawing.Point(669, 404)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(90, 29)
        Me.cmdOK.TabIndex = 5
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'Label2_10
        '
        Me.Label2_10.AutoSize = True
        Me.Label2_10.BackColor = System.Drawing.Color.Transparent
        Me.Label2_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2_10.Location = New System.Drawing.Point(7, 381)
        Me.Label2_10.Name = "Label2_10"
        Me.Label2_10.Size = New System.Drawing.Size(24, 16)
        Me.Label2_10.TabIndex = 2
        Me.Label2_10.Text = "11"
        '
        'Text1_10
        '
        Me.Text1_10.Location = New System.Drawing.Point(38, 379)
        Me.Text1_10.Name = "Text1_10"
        Me.Text1_10.Size = New System.Drawing.Size(79, 20)
        Me.Text1_10.TabIndex = 10
        '
        'Text2_10
        '
        Me.Text2_10.Location = New System.Drawing.Point(140, 379)
        Me.Text2_10.Name = "Text2_10"
        Me.Text2_10.Size = New System.Drawing.Size(79, 20)
        Me.Text2_10.TabIndex = 10
        '
        'Text5_10
        '
        Me.Text5_10.Location = New System.Drawing.Point(456, 379)
        Me.Text5_10.Name = "Text5_10"
        Me.Text5_10.Size = New System.Drawing.Size(79, 20)
        Me.Text5_10.TabIndex = 10
        '
        'Text4_10
        '
        Me.Text4_10.Location = New System.Drawing.Point(353, 379)
        Me.Text4_10.Name = "Text4_10"
        Me.Text4_10.Size = New System.Drawing.Size(79, 20)
        Me.Text4_10.TabIndex = 10
        '
        'Text3_10
        '
        Me.Text3_10.Location = New System.Drawing.Point(245, 379)
        Me.Text3_10.Name = "Text3_10"
        Me.Text3_10.Size = New System.Drawing.Size(79, 20)
        Me.Text3_10.TabIndex = 10
        '
        'Label6_10
        '
        Me.Label6_10.AutoSize = True
        Me.Label6_10.Location = New System.Drawing.Point(576, 379)
        Me.Label6_10.Name = "Label6_10"
        Me.Label6_10.Size = New System.Drawing.Size(39, 13)
        Me.Label6_10.TabIndex = 4
        Me.Label6_10.Text = "Label1"
        '
        'Label7_10
        '
        Me.Label7_10.AutoSize = True
        Me.Label7_10.Location = New System.Drawing.Point(690, 379)
        Me.Label7_10.Name = "Label7_10"
        Me.Label7_10.Size = New System.Drawing.Size(39, 13)
        Me.Label7_10.TabIndex = 4
        Me.Label7_10.Text = "Label1"
        '
        'Belka_edytqc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 439)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Label7_10)
        Me.Controls.Add(Me.Label7_9)
        Me.Controls.Add(Me.Label7_8)
        Me.Controls.Add(Me.Label7_7)
        Me.Controls.Add(Me.Label7_6)
        Me.Controls.Add(Me.Label7_5)
        Me.Controls.Add(Me.Label7_4)
        Me.Controls.Add(Me.Label7_3)
        Me.Controls.Add(Me.Label7_2)
        Me.Controls.Add(Me.Label7_1)
        Me.Controls.Add(Me.Label7_0)
        Me.Controls.Add(Me.Label6_10)
        Me.Controls.Add(Me.Label6_9)
        Me.Controls.Add(Me.Label6_8)
        Me.Controls.Add(Me.Label6_7)
        Me.Controls.Add(Me.Label6_6)
        Me.Controls.Add(Me.Label6_5)
        Me.Controls.Add(Me.Label6_4)
        Me.Controls.Add(Me.Label6_3)
        Me.Controls.Add(Me.Label6_2)
        Me.Controls.Add(Me.Label6_1)
        Me.Controls.Add(Me.Label6_0)
        Me.Controls.Add(Me.Text3_10)
        Me.Controls.Add(Me.Text3_9)
        Me.Controls.Add(Me.Text4_10)
        Me.Controls.Add(Me.Text4_9)
        Me.Controls.Add(Me.Text3_8)
        Me.Controls.Add(Me.Text4_8)
        Me.Controls.Add(Me.Text3_7)
        Me.Controls.Add(Me.Text4_7)
        Me.Controls.Add(Me.Text3_6)
        Me.Controls.Add(Me.Text4_6)
        Me.Controls.Add(Me.Text3_5)
        Me.Controls.Add(Me.Text4_5)
        Me.Controls.Add(Me.Text5_10)
        Me.Controls.Add(Me.Text3_4)
        Me.Controls.Add(Me.Text5_9)
        Me.Controls.Add(Me.Text4_4)
        Me.Controls.Add(Me.Text5_8)
        Me.Controls.Add(Me.Text3_3)
        Me.Controls.Add(Me.Text5_7)
        Me.Controls.Add(Me.Text4_3)
        Me.Controls.Add(Me.Text5_6)
        Me.Controls.Add(Me.Text3_2)
        Me.Controls.Add(Me.Text5_5)
        Me.Controls.Add(Me.Text2_10)
        Me.Controls.Add(Me.Text4_2)
        Me.Controls.Add(Me.Text2_9)
        Me.Controls.Add(Me.Text5_4)
        Me.Controls.Add(Me.Text2_8)
        Me.Controls.Add(Me.Text3_1)
        Me.Controls.Add(Me.Text2_7)
        Me.Controls.Add(Me.Text5_3)
        Me.Controls.Add(Me.Text2_6)
        Me.Controls.Add(Me.Text4_1)
        Me.Controls.Add(Me.Text2_5)
        Me.Controls.Add(Me.Text1_10)
        Me.Controls.Add(Me.Text5_2)
        Me.Controls.Add(Me.Text1_9)
        Me.Controls.Add(Me.Text2_4)
        Me.Controls.Add(Me.Text1_8)
        Me.Controls.Add(Me.Text3_0)
        Me.Controls.Add(Me.Text1_7)
        Me.Controls.Add(Me.Text2_3)
        Me.Controls.Add(Me.Text1_6)
        Me.Controls.Add(Me.Text5_1)
        Me.Controls.Add(Me.Text1_5)
        Me.Controls.Add(Me.Text2_2)
        Me.Controls.Add(Me.Text1_4)
        Me.Controls.Add(Me.Text4_0)
        Me.Controls.Add(Me.Text1_3)
        Me.Controls.Add(Me.Text2_1)
        Me.Controls.Add(Me.Text1_2)
        Me.Controls.Add(Me.Text5_0)
        Me.Controls.Add(Me.Text1_1)
        Me.Controls.Add(Me.Text2_0)
        Me.Controls.Add(Me.Text1_0)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label3_5)
        Me.Controls.Add(Me.Label3_4)
        Me.Controls.Add(Me.Label3_2)
        Me.Controls.Add(Me.Label2_10)
        Me.Controls.Add(Me.Label3_1)
        Me.Controls.Add(Me.Label2_9)
        Me.Controls.Add(Me.Label2_8)
        Me.Controls.Add(Me.Label5_3)
        Me.Controls.Add(Me.Label2_7)
        Me.Controls.Add(Me.Label2_6)
        Me.Controls.Add(Me.Label2_5)
        Me.Controls.Add(Me.Label2_4)
        Me.Controls.Add(Me.Label5_4)
        Me.Controls.Add(Me.Label2_3)
        Me.Controls.Add(Me.Label2_2)
        Me.Controls.Add(Me.Label3_7)
        Me.Controls.Add(Me.Label2_1)
        Me.Controls.Add(Me.Label3_6)
        Me.Controls.Add(Me.Label2_0)
        Me.Controls.Add(Me.Label3_0)
        Me.Controls.Add(Me.Label5_1)
        Me.Controls.Add(Me.Label5_6)
        Me.Controls.Add(Me.Label5_2)
        Me.Controls.Add(Me.Label5_5)
        Me.Controls.Add(Me.Label5_0)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Belka_edytqc"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Belka_edytqc"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Picture1 As System.Windows.Forms.Label
    Friend WithEvents Label5_0 As System.Windows.Forms.Label
    Friend WithEvents Label3_0 As System.Windows.Forms.Label
    Friend WithEvents Label3_2 As System.Windows.Forms.Label
    Friend WithEvents Text1_0 As System.Windows.Forms.TextBox
    Friend WithEvents Label5_1 As System.Windows.Forms.Label
    Friend WithEvents Text2_0 As System.Windows.Forms.TextBox
    Friend WithEvents Label5_2 As System.Windows.Forms.Label
    Friend WithEvents Label3_1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Text3_0 As System.Windows.Forms.TextBox
    Friend WithEvents Label5_3 As System.Windows.Forms.Label
    Friend WithEvents Text4_0 As System.Windows.Forms.TextBox
    Friend WithEvents Label5_4 As System.Windows.Forms.Label
    Friend WithEvents Text5_0 As System.Windows.Forms.TextBox
    Friend WithEvents Label5_5 As System.Windows.Forms.Label
    Friend WithEvents Label3_6 As System.Windows.Forms.Label
    Friend WithEvents Label3_4 As System.Windows.Forms.Label
    Friend WithEvents Label6_0 As System.Windows.Forms.Label
    Friend WithEvents Label2_0 As System.Windows.Forms.Label
    Friend WithEvents Label5_6 As System.Windows.Forms.Label
    Friend WithEvents Label3_7 As System.Windows.Forms.Label
    Friend WithEvents Label3_5 As System.Windows.Forms.Label
    Friend WithEvents Label7_0 As System.Windows.Forms.Label
    Friend WithEvents Label2_1 As System.Windows.Forms.Label
    Friend WithEvents Text1_1 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_1 As System.Windows.Forms.TextBox
    Friend WithEvents Text5_1 As System.Windows.Forms.TextBox
    Friend WithEvents Text4_1 As System.Windows.Forms.TextBox
    Friend WithEvents Text3_1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6_1 As System.Windows.Forms.Label
    Friend WithEvents Label7_1 As System.Windows.Forms.Label
    Friend WithEvents Label2_2 As System.Windows.Forms.Label
    Friend WithEvents Text1_2 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_2 As System.Windows.Forms.TextBox
    Friend WithEvents Text5_2 As System.Windows.Forms.TextBox
    Friend WithEvents Text4_2 As System.Windows.Forms.TextBox
    Friend WithEvents Text3_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label6_2 As System.Windows.Forms.Label
    Friend WithEvents Label7_2 As System.Windows.Forms.Label
    Friend WithEvents Label2_3 As System.Windows.Forms.Label
    Friend WithEvents Text1_3 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_3 As System.Windows.Forms.TextBox
    Friend WithEvents Text5_3 As System.Windows.Forms.TextBox
    Friend WithEvents Text4_3 As System.Windows.Forms.TextBox
    Friend WithEvents Text3_3 As System.Windows.Forms.TextBox
    Friend WithEvents Label6_3 As System.Windows.Forms.Label
    Friend WithEvents Label7_3 As System.Windows.Forms.Label
    Friend WithEvents Label2_4 As System.Windows.Forms.Label
    Friend WithEvents Text1_4 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_4 As System.Windows.Forms.TextBox
    Friend WithEvents Text5_4 As System.Windows.Forms.TextBox
    Friend WithEvents Text4_4 As System.Windows.Forms.TextBox
    Friend WithEvents Text3_4 As System.Windows.Forms.TextBox
    Friend WithEvents Label6_4 As System.Windows.Forms.Label
    Friend WithEvents Label7_4 As System.Windows.Forms.Label
    Friend WithEvents Label2_5 As System.Windows.Forms.Label
    Friend WithEvents Text1_5 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_5 As System.Windows.Forms.TextBox
    Friend WithEvents Text5_5 As System.Windows.Forms.TextBox
    Friend WithEvents Text4_5 As System.Windows.Forms.TextBox
    Friend WithEvents Text3_5 As System.Windows.Forms.TextBox
    Friend WithEvents Label6_5 As System.Windows.Forms.Label
    Friend WithEvents Label7_5 As System.Windows.Forms.Label
    Friend WithEvents Label2_6 As System.Windows.Forms.Label
    Friend WithEvents Text1_6 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_6 As System.Windows.Forms.TextBox
    Friend WithEvents Text5_6 As System.Windows.Forms.TextBox
    Friend WithEvents Text4_6 As System.Windows.Forms.TextBox
    Friend WithEvents Text3_6 As System.Windows.Forms.TextBox
    Friend WithEvents Label6_6 As System.Windows.Forms.Label
    Friend WithEvents Label7_6 As System.Windows.Forms.Label
    Friend WithEvents Label2_7 As System.Windows.Forms.Label
    Friend WithEvents Text1_7 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_7 As System.Windows.Forms.TextBox
    Friend WithEvents Text5_7 As System.Windows.Forms.TextBox
    Friend WithEvents Text4_7 As System.Windows.Forms.TextBox
    Friend WithEvents Text3_7 As System.Windows.Forms.TextBox
    Friend WithEvents Label6_7 As System.Windows.Forms.Label
    Friend WithEvents Label7_7 As System.Windows.Forms.Label
    Friend WithEvents Label2_8 As System.Windows.Forms.Label
    Friend WithEvents Text1_8 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_8 As System.Windows.Forms.TextBox
    Friend WithEvents Text5_8 As System.Windows.Forms.TextBox
    Friend WithEvents Text4_8 As System.Windows.Forms.TextBox
    Friend WithEvents Text3_8 As System.Windows.Forms.TextBox
    Friend WithEvents Label6_8 As System.Windows.Forms.Label
    Friend WithEvents Label7_8 As System.Windows.Forms.Label
    Friend WithEvents Label2_9 As System.Windows.Forms.Label
    Friend WithEvents Text1_9 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_9 As System.Windows.Forms.TextBox
    Friend WithEvents Text5_9 As System.Windows.Forms.TextBox
    Friend WithEvents Text4_9 As System.Windows.Forms.TextBox
    Friend WithEvents Text3_9 As System.Windows.Forms.TextBox
    Friend WithEvents Label6_9 As System.Windows.Forms.Label
    Friend WithEvents Label7_9 As System.Windows.Forms.Label
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents Label2_10 As System.Windows.Forms.Label
    Friend WithEvents Text1_10 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_10 As System.Windows.Forms.TextBox
    Friend WithEvents Text5_10 As System.Windows.Forms.TextBox
    Friend WithEvents Text4_10 As System.Windows.Forms.TextBox
    Friend WithEvents Text3_10 As System.Windows.Forms.TextBox
    Friend WithEvents Label6_10 As System.Windows.Forms.Label
    Friend WithEvents Label7_10 As System.Windows.Forms.Label
End Class
