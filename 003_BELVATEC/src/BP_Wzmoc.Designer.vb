<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BP_Wzmoc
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
        Me.picSchemat = New System.Windows.Forms.PictureBox()
        Me.lblLiczbaP = New System.Windows.Forms.Label()
        Me.cmbLiczbaP = New System.Windows.Forms.ComboBox()
        Me.lblWspL = New System.Windows.Forms.Label()
        Me.txtWspL = New System.Windows.Forms.TextBox()
        Me.lblWspP = New System.Windows.Forms.Label()
        Me.txtWspP = New System.Windows.Forms.TextBox()
        Me.lblKonL = New System.Windows.Forms.Label()
        Me.cmbKonL = New System.Windows.Forms.ComboBox()
        Me.lblKonP = New System.Windows.Forms.Label()
        Me.cmbKonP = New System.Windows.Forms.ComboBox()
        Me.lblHPrz = New System.Windows.Forms.Label()
        Me.lblHL = New System.Windows.Forms.Label()
        Me.lblHGB = New System.Windows.Forms.Label()
        Me.lblHDW = New System.Windows.Forms.Label()
        Me.lblHD2 = New System.Windows.Forms.Label()
        Me.lblP_1 = New System.Windows.Forms.Label()
        Me.txtL_1 = New System.Windows.Forms.TextBox()
        Me.chkGB_1 = New System.Windows.Forms.CheckBox()
        Me.chkDW_1 = New System.Windows.Forms.CheckBox()
        Me.chkD2_1 = New System.Windows.Forms.CheckBox()
        Me.lblP_2 = New System.Windows.Forms.Label()
        Me.txtL_2 = New System.Windows.Forms.TextBox()
        Me.chkGB_2 = New System.Windows.Forms.CheckBox()
        Me.chkDW_2 = New System.Windows.Forms.CheckBox()
        Me.chkD2_2 = New System.Windows.Forms.CheckBox()
        Me.lblP_3 = New System.Windows.Forms.Label()
        Me.txtL_3 = New System.Windows.Forms.TextBox()
        Me.chkGB_3 = New System.Windows.Forms.CheckBox()
        Me.chkDW_3 = New System.Windows.Forms.CheckBox()
        Me.chkD2_3 = New System.Windows.Forms.CheckBox()
        Me.lblP_4 = New System.Windows.Forms.Label()
        Me.txtL_4 = New System.Windows.Forms.TextBox()
        Me.chkGB_4 = New System.Windows.Forms.CheckBox()
        Me.chkDW_4 = New System.Windows.Forms.CheckBox()
        Me.chkD2_4 = New System.Windows.Forms.CheckBox()
        Me.lblP_5 = New System.Windows.Forms.Label()
        Me.txtL_5 = New System.Windows.Forms.TextBox()
        Me.chkGB_5 = New System.Windows.Forms.CheckBox()
        Me.chkDW_5 = New System.Windows.Forms.CheckBox()
        Me.chkD2_5 = New System.Windows.Forms.CheckBox()
        Me.lblP_6 = New System.Windows.Forms.Label()
        Me.txtL_6 = New System.Windows.Forms.TextBox()
        Me.chkGB_6 = New System.Windows.Forms.CheckBox()
        Me.chkDW_6 = New System.Windows.Forms.CheckBox()
        Me.chkD2_6 = New System.Windows.Forms.CheckBox()
        Me.lblP_7 = New System.Windows.Forms.Label()
        Me.txtL_7 = New System.Windows.Forms.TextBox()
        Me.chkGB_7 = New System.Windows.Forms.CheckBox()
        Me.chkDW_7 = New System.Windows.Forms.CheckBox()
        Me.chkD2_7 = New System.Windows.Forms.CheckBox()
        Me.lblP_8 = New System.Windows.Forms.Label()
        Me.txtL_8 = New System.Windows.Forms.TextBox()
        Me.chkGB_8 = New System.Windows.Forms.CheckBox()
        Me.chkDW_8 = New System.Windows.Forms.CheckBox()
        Me.chkD2_8 = New System.Windows.Forms.CheckBox()
        Me.lblHPod = New System.Windows.Forms.Label()
        Me.lblHZ = New System.Windows.Forms.Label()
        Me.lblHZl = New System.Windows.Forms.Label()
        Me.lblHZp = New System.Windows.Forms.Label()
        Me.lblS_2 = New System.Windows.Forms.Label()
        Me.chkZ_2 = New System.Windows.Forms.CheckBox()
        Me.txtZl_2 = New System.Windows.Forms.TextBox()
        Me.txtZp_2 = New System.Windows.Forms.TextBox()
        Me.lblS_3 = New System.Windows.Forms.Label()
        Me.chkZ_3 = New System.Windows.Forms.CheckBox()
        Me.txtZl_3 = New System.Windows.Forms.TextBox()
        Me.txtZp_3 = New System.Windows.Forms.TextBox()
        Me.lblS_4 = New System.Windows.Forms.Label()
        Me.chkZ_4 = New System.Windows.Forms.CheckBox()
        Me.txtZl_4 = New System.Windows.Forms.TextBox()
        Me.txtZp_4 = New System.Windows.Forms.TextBox()
        Me.lblS_5 = New System.Windows.Forms.Label()
        Me.chkZ_5 = New System.Windows.Forms.CheckBox()
        Me.txtZl_5 = New System.Windows.Forms.TextBox()
        Me.txtZp_5 = New System.Windows.Forms.TextBox()
        Me.lblS_6 = New System.Windows.Forms.Label()
        Me.chkZ_6 = New System.Windows.Forms.CheckBox()
        Me.txtZl_6 = New System.Windows.Forms.TextBox()
        Me.txtZp_6 = New System.Windows.Forms.TextBox()
        Me.lblS_7 = New System.Windows.Forms.Label()
        Me.chkZ_7 = New System.Windows.Forms.CheckBox()
        Me.txtZl_7 = New System.Windows.Forms.TextBox()
        Me.txtZp_7 = New System.Windows.Forms.TextBox()
        Me.lblS_8 = New System.Windows.Forms.Label()
        Me.chkZ_8 = New System.Windows.Forms.CheckBox()
        Me.txtZl_8 = New System.Windows.Forms.TextBox()
        Me.txtZp_8 = New System.Windows.Forms.TextBox()
        Me.cmdKoniec = New System.Windows.Forms.Button()
        Me.cmdDalej = New System.Windows.Forms.Button()
        CType(Me.picSchemat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picSchemat
        '
        Me.picSchemat.Location = New System.Drawing.Point(12, 12)
        Me.picSchemat.Name = "picSchemat"
        Me.picSchemat.Size = New System.Drawing.Size(760, 150)
        Me.picSchemat.BackColor = System.Drawing.Color.White
        Me.picSchemat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picSchemat.TabStop = False
        '
        'lblLiczbaP
        '
        Me.lblLiczbaP.Location = New System.Drawing.Point(12, 176)
        Me.lblLiczbaP.Name = "lblLiczbaP"
        Me.lblLiczbaP.Size = New System.Drawing.Size(150, 20)
        Me.lblLiczbaP.Text = "Liczba przęseł"
        Me.lblLiczbaP.TabIndex = 1
        '
        'cmbLiczbaP
        '
        Me.cmbLiczbaP.Location = New System.Drawing.Point(170, 173)
        Me.cmbLiczbaP.Name = "cmbLiczbaP"
        Me.cmbLiczbaP.Size = New System.Drawing.Size(50, 21)
        Me.cmbLiczbaP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLiczbaP.TabIndex = 2
        '
        'lblWspL
        '
        Me.lblWspL.Location = New System.Drawing.Point(240, 176)
        Me.lblWspL.Name = "lblWspL"
        Me.lblWspL.Size = New System.Drawing.Size(150, 20)
        Me.lblWspL.Text = "Wspornik lewy"
        Me.lblWspL.TabIndex = 3
        '
        'txtWspL
        '
        Me.txtWspL.Location = New System.Drawing.Point(395, 173)
        Me.txtWspL.Name = "txtWspL"
        Me.txtWspL.Size = New System.Drawing.Size(60, 20)
        Me.txtWspL.Text = "0"
        Me.txtWspL.TabIndex = 4
        '
        'lblWspP
        '
        Me.lblWspP.Location = New System.Drawing.Point(470, 176)
        Me.lblWspP.Name = "lblWspP"
        Me.lblWspP.Size = New System.Drawing.Size(150, 20)
        Me.lblWspP.Text = "Wspornik prawy"
        Me.lblWspP.TabIndex = 5
        '
        'txtWspP
        '
        Me.txtWspP.Location = New System.Drawing.Point(625, 173)
        Me.txtWspP.Name = "txtWspP"
        Me.txtWspP.Size = New System.Drawing.Size(60, 20)
        Me.txtWspP.Text = "0"
        Me.txtWspP.TabIndex = 6
        '
        'lblKonL
        '
        Me.lblKonL.Location = New System.Drawing.Point(240, 204)
        Me.lblKonL.Name = "lblKonL"
        Me.lblKonL.Size = New System.Drawing.Size(150, 20)
        Me.lblKonL.Text = "Koniec lewy"
        Me.lblKonL.TabIndex = 7
        '
        'cmbKonL
        '
        Me.cmbKonL.Location = New System.Drawing.Point(395, 201)
        Me.cmbKonL.Name = "cmbKonL"
        Me.cmbKonL.Size = New System.Drawing.Size(140, 21)
        Me.cmbKonL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKonL.TabIndex = 8
        '
        'lblKonP
        '
        Me.lblKonP.Location = New System.Drawing.Point(545, 204)
        Me.lblKonP.Name = "lblKonP"
        Me.lblKonP.Size = New System.Drawing.Size(90, 20)
        Me.lblKonP.Text = "Koniec prawy"
        Me.lblKonP.TabIndex = 9
        '
        'cmbKonP
        '
        Me.cmbKonP.Location = New System.Drawing.Point(640, 201)
        Me.cmbKonP.Name = "cmbKonP"
        Me.cmbKonP.Size = New System.Drawing.Size(132, 21)
        Me.cmbKonP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKonP.TabIndex = 10
        '
        'lblHPrz
        '
        Me.lblHPrz.Location = New System.Drawing.Point(12, 240)
        Me.lblHPrz.Name = "lblHPrz"
        Me.lblHPrz.Size = New System.Drawing.Size(60, 20)
        Me.lblHPrz.Text = "Przęsło"
        Me.lblHPrz.TabIndex = 11
        '
        'lblHL
        '
        Me.lblHL.Location = New System.Drawing.Point(80, 240)
        Me.lblHL.Name = "lblHL"
        Me.lblHL.Size = New System.Drawing.Size(70, 20)
        Me.lblHL.Text = "L [mm]"
        Me.lblHL.TabIndex = 12
        '
        'lblHGB
        '
        Me.lblHGB.Location = New System.Drawing.Point(160, 240)
        Me.lblHGB.Name = "lblHGB"
        Me.lblHGB.Size = New System.Drawing.Size(40, 20)
        Me.lblHGB.Text = "GB"
        Me.lblHGB.TabIndex = 13
        '
        'lblHDW
        '
        Me.lblHDW.Location = New System.Drawing.Point(205, 240)
        Me.lblHDW.Name = "lblHDW"
        Me.lblHDW.Size = New System.Drawing.Size(40, 20)
        Me.lblHDW.Text = "DW"
        Me.lblHDW.TabIndex = 14
        '
        'lblHD2
        '
        Me.lblHD2.Location = New System.Drawing.Point(250, 240)
        Me.lblHD2.Name = "lblHD2"
        Me.lblHD2.Size = New System.Drawing.Size(40, 20)
        Me.lblHD2.Text = "D2"
        Me.lblHD2.TabIndex = 15
        '
        'lblP_1
        '
        Me.lblP_1.Location = New System.Drawing.Point(12, 265)
        Me.lblP_1.Name = "lblP_1"
        Me.lblP_1.Size = New System.Drawing.Size(60, 20)
        Me.lblP_1.Text = "1"
        Me.lblP_1.TabIndex = 16
        '
        'txtL_1
        '
        Me.txtL_1.Location = New System.Drawing.Point(80, 262)
        Me.txtL_1.Name = "txtL_1"
        Me.txtL_1.Size = New System.Drawing.Size(70, 20)
        Me.txtL_1.Text = "0"
        Me.txtL_1.TabIndex = 17
        '
        'chkGB_1
        '
        Me.chkGB_1.Location = New System.Drawing.Point(165, 262)
        Me.chkGB_1.Name = "chkGB_1"
        Me.chkGB_1.Size = New System.Drawing.Size(30, 20)
        Me.chkGB_1.Text = ""
        Me.chkGB_1.TabIndex = 18
        '
        'chkDW_1
        '
        Me.chkDW_1.Location = New System.Drawing.Point(210, 262)
        Me.chkDW_1.Name = "chkDW_1"
        Me.chkDW_1.Size = New System.Drawing.Size(30, 20)
        Me.chkDW_1.Text = ""
        Me.chkDW_1.TabIndex = 19
        '
        'chkD2_1
        '
        Me.chkD2_1.Location = New System.Drawing.Point(255, 262)
        Me.chkD2_1.Name = "chkD2_1"
        Me.chkD2_1.Size = New System.Drawing.Size(30, 20)
        Me.chkD2_1.Text = ""
        Me.chkD2_1.TabIndex = 20
        '
        'lblP_2
        '
        Me.lblP_2.Location = New System.Drawing.Point(12, 287)
        Me.lblP_2.Name = "lblP_2"
        Me.lblP_2.Size = New System.Drawing.Size(60, 20)
        Me.lblP_2.Text = "2"
        Me.lblP_2.TabIndex = 21
        '
        'txtL_2
        '
        Me.txtL_2.Location = New System.Drawing.Point(80, 284)
        Me.txtL_2.Name = "txtL_2"
        Me.txtL_2.Size = New System.Drawing.Size(70, 20)
        Me.txtL_2.Text = "0"
        Me.txtL_2.TabIndex = 22
        '
        'chkGB_2
        '
        Me.chkGB_2.Location = New System.Drawing.Point(165, 284)
        Me.chkGB_2.Name = "chkGB_2"
        Me.chkGB_2.Size = New System.Drawing.Size(30, 20)
        Me.chkGB_2.Text = ""
        Me.chkGB_2.TabIndex = 23
        '
        'chkDW_2
        '
        Me.chkDW_2.Location = New System.Drawing.Point(210, 284)
        Me.chkDW_2.Name = "chkDW_2"
        Me.chkDW_2.Size = New System.Drawing.Size(30, 20)
        Me.chkDW_2.Text = ""
        Me.chkDW_2.TabIndex = 24
        '
        'chkD2_2
        '
        Me.chkD2_2.Location = New System.Drawing.Point(255, 284)
        Me.chkD2_2.Name = "chkD2_2"
        Me.chkD2_2.Size = New System.Drawing.Size(30, 20)
        Me.chkD2_2.Text = ""
        Me.chkD2_2.TabIndex = 25
        '
        'lblP_3
        '
        Me.lblP_3.Location = New System.Drawing.Point(12, 309)
        Me.lblP_3.Name = "lblP_3"
        Me.lblP_3.Size = New System.Drawing.Size(60, 20)
        Me.lblP_3.Text = "3"
        Me.lblP_3.TabIndex = 26
        '
        'txtL_3
        '
        Me.txtL_3.Location = New System.Drawing.Point(80, 306)
        Me.txtL_3.Name = "txtL_3"
        Me.txtL_3.Size = New System.Drawing.Size(70, 20)
        Me.txtL_3.Text = "0"
        Me.txtL_3.TabIndex = 27
        '
        'chkGB_3
        '
        Me.chkGB_3.Location = New System.Drawing.Point(165, 306)
        Me.chkGB_3.Name = "chkGB_3"
        Me.chkGB_3.Size = New System.Drawing.Size(30, 20)
        Me.chkGB_3.Text = ""
        Me.chkGB_3.TabIndex = 28
        '
        'chkDW_3
        '
        Me.chkDW_3.Location = New System.Drawing.Point(210, 306)
        Me.chkDW_3.Name = "chkDW_3"
        Me.chkDW_3.Size = New System.Drawing.Size(30, 20)
        Me.chkDW_3.Text = ""
        Me.chkDW_3.TabIndex = 29
        '
        'chkD2_3
        '
        Me.chkD2_3.Location = New System.Drawing.Point(255, 306)
        Me.chkD2_3.Name = "chkD2_3"
        Me.chkD2_3.Size = New System.Drawing.Size(30, 20)
        Me.chkD2_3.Text = ""
        Me.chkD2_3.TabIndex = 30
        '
        'lblP_4
        '
        Me.lblP_4.Location = New System.Drawing.Point(12, 331)
        Me.lblP_4.Name = "lblP_4"
        Me.lblP_4.Size = New System.Drawing.Size(60, 20)
        Me.lblP_4.Text = "4"
        Me.lblP_4.TabIndex = 31
        '
        'txtL_4
        '
        Me.txtL_4.Location = New System.Drawing.Point(80, 328)
        Me.txtL_4.Name = "txtL_4"
        Me.txtL_4.Size = New System.Drawing.Size(70, 20)
        Me.txtL_4.Text = "0"
        Me.txtL_4.TabIndex = 32
        '
        'chkGB_4
        '
        Me.chkGB_4.Location = New System.Drawing.Point(165, 328)
        Me.chkGB_4.Name = "chkGB_4"
        Me.chkGB_4.Size = New System.Drawing.Size(30, 20)
        Me.chkGB_4.Text = ""
        Me.chkGB_4.TabIndex = 33
        '
        'chkDW_4
        '
        Me.chkDW_4.Location = New System.Drawing.Point(210, 328)
        Me.chkDW_4.Name = "chkDW_4"
        Me.chkDW_4.Size = New System.Drawing.Size(30, 20)
        Me.chkDW_4.Text = ""
        Me.chkDW_4.TabIndex = 34
        '
        'chkD2_4
        '
        Me.chkD2_4.Location = New System.Drawing.Point(255, 328)
        Me.chkD2_4.Name = "chkD2_4"
        Me.chkD2_4.Size = New System.Drawing.Size(30, 20)
        Me.chkD2_4.Text = ""
        Me.chkD2_4.TabIndex = 35
        '
        'lblP_5
        '
        Me.lblP_5.Location = New System.Drawing.Point(12, 353)
        Me.lblP_5.Name = "lblP_5"
        Me.lblP_5.Size = New System.Drawing.Size(60, 20)
        Me.lblP_5.Text = "5"
        Me.lblP_5.TabIndex = 36
        '
        'txtL_5
        '
        Me.txtL_5.Location = New System.Drawing.Point(80, 350)
        Me.txtL_5.Name = "txtL_5"
        Me.txtL_5.Size = New System.Drawing.Size(70, 20)
        Me.txtL_5.Text = "0"
        Me.txtL_5.TabIndex = 37
        '
        'chkGB_5
        '
        Me.chkGB_5.Location = New System.Drawing.Point(165, 350)
        Me.chkGB_5.Name = "chkGB_5"
        Me.chkGB_5.Size = New System.Drawing.Size(30, 20)
        Me.chkGB_5.Text = ""
        Me.chkGB_5.TabIndex = 38
        '
        'chkDW_5
        '
        Me.chkDW_5.Location = New System.Drawing.Point(210, 350)
        Me.chkDW_5.Name = "chkDW_5"
        Me.chkDW_5.Size = New System.Drawing.Size(30, 20)
        Me.chkDW_5.Text = ""
        Me.chkDW_5.TabIndex = 39
        '
        'chkD2_5
        '
        Me.chkD2_5.Location = New System.Drawing.Point(255, 350)
        Me.chkD2_5.Name = "chkD2_5"
        Me.chkD2_5.Size = New System.Drawing.Size(30, 20)
        Me.chkD2_5.Text = ""
        Me.chkD2_5.TabIndex = 40
        '
        'lblP_6
        '
        Me.lblP_6.Location = New System.Drawing.Point(12, 375)
        Me.lblP_6.Name = "lblP_6"
        Me.lblP_6.Size = New System.Drawing.Size(60, 20)
        Me.lblP_6.Text = "6"
        Me.lblP_6.TabIndex = 41
        '
        'txtL_6
        '
        Me.txtL_6.Location = New System.Drawing.Point(80, 372)
        Me.txtL_6.Name = "txtL_6"
        Me.txtL_6.Size = New System.Drawing.Size(70, 20)
        Me.txtL_6.Text = "0"
        Me.txtL_6.TabIndex = 42
        '
        'chkGB_6
        '
        Me.chkGB_6.Location = New System.Drawing.Point(165, 372)
        Me.chkGB_6.Name = "chkGB_6"
        Me.chkGB_6.Size = New System.Drawing.Size(30, 20)
        Me.chkGB_6.Text = ""
        Me.chkGB_6.TabIndex = 43
        '
        'chkDW_6
        '
        Me.chkDW_6.Location = New System.Drawing.Point(210, 372)
        Me.chkDW_6.Name = "chkDW_6"
        Me.chkDW_6.Size = New System.Drawing.Size(30, 20)
        Me.chkDW_6.Text = ""
        Me.chkDW_6.TabIndex = 44
        '
        'chkD2_6
        '
        Me.chkD2_6.Location = New System.Drawing.Point(255, 372)
        Me.chkD2_6.Name = "chkD2_6"
        Me.chkD2_6.Size = New System.Drawing.Size(30, 20)
        Me.chkD2_6.Text = ""
        Me.chkD2_6.TabIndex = 45
        '
        'lblP_7
        '
        Me.lblP_7.Location = New System.Drawing.Point(12, 397)
        Me.lblP_7.Name = "lblP_7"
        Me.lblP_7.Size = New System.Drawing.Size(60, 20)
        Me.lblP_7.Text = "7"
        Me.lblP_7.TabIndex = 46
        '
        'txtL_7
        '
        Me.txtL_7.Location = New System.Drawing.Point(80, 394)
        Me.txtL_7.Name = "txtL_7"
        Me.txtL_7.Size = New System.Drawing.Size(70, 20)
        Me.txtL_7.Text = "0"
        Me.txtL_7.TabIndex = 47
        '
        'chkGB_7
        '
        Me.chkGB_7.Location = New System.Drawing.Point(165, 394)
        Me.chkGB_7.Name = "chkGB_7"
        Me.chkGB_7.Size = New System.Drawing.Size(30, 20)
        Me.chkGB_7.Text = ""
        Me.chkGB_7.TabIndex = 48
        '
        'chkDW_7
        '
        Me.chkDW_7.Location = New System.Drawing.Point(210, 394)
        Me.chkDW_7.Name = "chkDW_7"
        Me.chkDW_7.Size = New System.Drawing.Size(30, 20)
        Me.chkDW_7.Text = ""
        Me.chkDW_7.TabIndex = 49
        '
        'chkD2_7
        '
        Me.chkD2_7.Location = New System.Drawing.Point(255, 394)
        Me.chkD2_7.Name = "chkD2_7"
        Me.chkD2_7.Size = New System.Drawing.Size(30, 20)
        Me.chkD2_7.Text = ""
        Me.chkD2_7.TabIndex = 50
        '
        'lblP_8
        '
        Me.lblP_8.Location = New System.Drawing.Point(12, 419)
        Me.lblP_8.Name = "lblP_8"
        Me.lblP_8.Size = New System.Drawing.Size(60, 20)
        Me.lblP_8.Text = "8"
        Me.lblP_8.TabIndex = 51
        '
        'txtL_8
        '
        Me.txtL_8.Location = New System.Drawing.Point(80, 416)
        Me.txtL_8.Name = "txtL_8"
        Me.txtL_8.Size = New System.Drawing.Size(70, 20)
        Me.txtL_8.Text = "0"
        Me.txtL_8.TabIndex = 52
        '
        'chkGB_8
        '
        Me.chkGB_8.Location = New System.Drawing.Point(165, 416)
        Me.chkGB_8.Name = "chkGB_8"
        Me.chkGB_8.Size = New System.Drawing.Size(30, 20)
        Me.chkGB_8.Text = ""
        Me.chkGB_8.TabIndex = 53
        '
        'chkDW_8
        '
        Me.chkDW_8.Location = New System.Drawing.Point(210, 416)
        Me.chkDW_8.Name = "chkDW_8"
        Me.chkDW_8.Size = New System.Drawing.Size(30, 20)
        Me.chkDW_8.Text = ""
        Me.chkDW_8.TabIndex = 54
        '
        'chkD2_8
        '
        Me.chkD2_8.Location = New System.Drawing.Point(255, 416)
        Me.chkD2_8.Name = "chkD2_8"
        Me.chkD2_8.Size = New System.Drawing.Size(30, 20)
        Me.chkD2_8.Text = ""
        Me.chkD2_8.TabIndex = 55
        '
        'lblHPod
        '
        Me.lblHPod.Location = New System.Drawing.Point(330, 240)
        Me.lblHPod.Name = "lblHPod"
        Me.lblHPod.Size = New System.Drawing.Size(60, 20)
        Me.lblHPod.Text = "Podpora"
        Me.lblHPod.TabIndex = 56
        '
        'lblHZ
        '
        Me.lblHZ.Location = New System.Drawing.Point(395, 240)
        Me.lblHZ.Name = "lblHZ"
        Me.lblHZ.Size = New System.Drawing.Size(60, 20)
        Me.lblHZ.Text = "Zakład"
        Me.lblHZ.TabIndex = 57
        '
        'lblHZl
        '
        Me.lblHZl.Location = New System.Drawing.Point(460, 240)
        Me.lblHZl.Name = "lblHZl"
        Me.lblHZl.Size = New System.Drawing.Size(70, 20)
        Me.lblHZl.Text = "Z' [mm]"
        Me.lblHZl.TabIndex = 58
        '
        'lblHZp
        '
        Me.lblHZp.Location = New System.Drawing.Point(540, 240)
        Me.lblHZp.Name = "lblHZp"
        Me.lblHZp.Size = New System.Drawing.Size(70, 20)
        Me.lblHZp.Text = "Z'' [mm]"
        Me.lblHZp.TabIndex = 59
        '
        'lblS_2
        '
        Me.lblS_2.Location = New System.Drawing.Point(330, 265)
        Me.lblS_2.Name = "lblS_2"
        Me.lblS_2.Size = New System.Drawing.Size(60, 20)
        Me.lblS_2.Text = "2"
        Me.lblS_2.TabIndex = 60
        '
        'chkZ_2
        '
        Me.chkZ_2.Location = New System.Drawing.Point(405, 262)
        Me.chkZ_2.Name = "chkZ_2"
        Me.chkZ_2.Size = New System.Drawing.Size(30, 20)
        Me.chkZ_2.Text = ""
        Me.chkZ_2.TabIndex = 61
        '
        'txtZl_2
        '
        Me.txtZl_2.Location = New System.Drawing.Point(460, 262)
        Me.txtZl_2.Name = "txtZl_2"
        Me.txtZl_2.Size = New System.Drawing.Size(70, 20)
        Me.txtZl_2.Text = "0"
        Me.txtZl_2.TabIndex = 62
        '
        'txtZp_2
        '
        Me.txtZp_2.Location = New System.Drawing.Point(540, 262)
        Me.txtZp_2.Name = "txtZp_2"
        Me.txtZp_2.Size = New System.Drawing.Size(70, 20)
        Me.txtZp_2.Text = "0"
        Me.txtZp_2.TabIndex = 63
        '
        'lblS_3
        '
        Me.lblS_3.Location = New System.Drawing.Point(330, 287)
        Me.lblS_3.Name = "lblS_3"
        Me.lblS_3.Size = New System.Drawing.Size(60, 20)
        Me.lblS_3.Text = "3"
        Me.lblS_3.TabIndex = 64
        '
        'chkZ_3
        '
        Me.chkZ_3.Location = New System.Drawing.Point(405, 284)
        Me.chkZ_3.Name = "chkZ_3"
        Me.chkZ_3.Size = New System.Drawing.Size(30, 20)
        Me.chkZ_3.Text = ""
        Me.chkZ_3.TabIndex = 65
        '
        'txtZl_3
        '
        Me.txtZl_3.Location = New System.Drawing.Point(460, 284)
        Me.txtZl_3.Name = "txtZl_3"
        Me.txtZl_3.Size = New System.Drawing.Size(70, 20)
        Me.txtZl_3.Text = "0"
        Me.txtZl_3.TabIndex = 66
        '
        'txtZp_3
        '
        Me.txtZp_3.Location = New System.Drawing.Point(540, 284)
        Me.txtZp_3.Name = "txtZp_3"
        Me.txtZp_3.Size = New System.Drawing.Size(70, 20)
        Me.txtZp_3.Text = "0"
        Me.txtZp_3.TabIndex = 67
        '
        'lblS_4
        '
        Me.lblS_4.Location = New System.Drawing.Point(330, 309)
        Me.lblS_4.Name = "lblS_4"
        Me.lblS_4.Size = New System.Drawing.Size(60, 20)
        Me.lblS_4.Text = "4"
        Me.lblS_4.TabIndex = 68
        '
        'chkZ_4
        '
        Me.chkZ_4.Location = New System.Drawing.Point(405, 306)
        Me.chkZ_4.Name = "chkZ_4"
        Me.chkZ_4.Size = New System.Drawing.Size(30, 20)
        Me.chkZ_4.Text = ""
        Me.chkZ_4.TabIndex = 69
        '
        'txtZl_4
        '
        Me.txtZl_4.Location = New System.Drawing.Point(460, 306)
        Me.txtZl_4.Name = "txtZl_4"
        Me.txtZl_4.Size = New System.Drawing.Size(70, 20)
        Me.txtZl_4.Text = "0"
        Me.txtZl_4.TabIndex = 70
        '
        'txtZp_4
        '
        Me.txtZp_4.Location = New System.Drawing.Point(540, 306)
        Me.txtZp_4.Name = "txtZp_4"
        Me.txtZp_4.Size = New System.Drawing.Size(70, 20)
        Me.txtZp_4.Text = "0"
        Me.txtZp_4.TabIndex = 71
        '
        'lblS_5
        '
        Me.lblS_5.Location = New System.Drawing.Point(330, 331)
        Me.lblS_5.Name = "lblS_5"
        Me.lblS_5.Size = New System.Drawing.Size(60, 20)
        Me.lblS_5.Text = "5"
        Me.lblS_5.TabIndex = 72
        '
        'chkZ_5
        '
        Me.chkZ_5.Location = New System.Drawing.Point(405, 328)
        Me.chkZ_5.Name = "chkZ_5"
        Me.chkZ_5.Size = New System.Drawing.Size(30, 20)
        Me.chkZ_5.Text = ""
        Me.chkZ_5.TabIndex = 73
        '
        'txtZl_5
        '
        Me.txtZl_5.Location = New System.Drawing.Point(460, 328)
        Me.txtZl_5.Name = "txtZl_5"
        Me.txtZl_5.Size = New System.Drawing.Size(70, 20)
        Me.txtZl_5.Text = "0"
        Me.txtZl_5.TabIndex = 74
        '
        'txtZp_5
        '
        Me.txtZp_5.Location = New System.Drawing.Point(540, 328)
        Me.txtZp_5.Name = "txtZp_5"
        Me.txtZp_5.Size = New System.Drawing.Size(70, 20)
        Me.txtZp_5.Text = "0"
        Me.txtZp_5.TabIndex = 75
        '
        'lblS_6
        '
        Me.lblS_6.Location = New System.Drawing.Point(330, 353)
        Me.lblS_6.Name = "lblS_6"
        Me.lblS_6.Size = New System.Drawing.Size(60, 20)
        Me.lblS_6.Text = "6"
        Me.lblS_6.TabIndex = 76
        '
        'chkZ_6
        '
        Me.chkZ_6.Location = New System.Drawing.Point(405, 350)
        Me.chkZ_6.Name = "chkZ_6"
        Me.chkZ_6.Size = New System.Drawing.Size(30, 20)
        Me.chkZ_6.Text = ""
        Me.chkZ_6.TabIndex = 77
        '
        'txtZl_6
        '
        Me.txtZl_6.Location = New System.Drawing.Point(460, 350)
        Me.txtZl_6.Name = "txtZl_6"
        Me.txtZl_6.Size = New System.Drawing.Size(70, 20)
        Me.txtZl_6.Text = "0"
        Me.txtZl_6.TabIndex = 78
        '
        'txtZp_6
        '
        Me.txtZp_6.Location = New System.Drawing.Point(540, 350)
        Me.txtZp_6.Name = "txtZp_6"
        Me.txtZp_6.Size = New System.Drawing.Size(70, 20)
        Me.txtZp_6.Text = "0"
        Me.txtZp_6.TabIndex = 79
        '
        'lblS_7
        '
        Me.lblS_7.Location = New System.Drawing.Point(330, 375)
        Me.lblS_7.Name = "lblS_7"
        Me.lblS_7.Size = New System.Drawing.Size(60, 20)
        Me.lblS_7.Text = "7"
        Me.lblS_7.TabIndex = 80
        '
        'chkZ_7
        '
        Me.chkZ_7.Location = New System.Drawing.Point(405, 372)
        Me.chkZ_7.Name = "chkZ_7"
        Me.chkZ_7.Size = New System.Drawing.Size(30, 20)
        Me.chkZ_7.Text = ""
        Me.chkZ_7.TabIndex = 81
        '
        'txtZl_7
        '
        Me.txtZl_7.Location = New System.Drawing.Point(460, 372)
        Me.txtZl_7.Name = "txtZl_7"
        Me.txtZl_7.Size = New System.Drawing.Size(70, 20)
        Me.txtZl_7.Text = "0"
        Me.txtZl_7.TabIndex = 82
        '
        'txtZp_7
        '
        Me.txtZp_7.Location = New System.Drawing.Point(540, 372)
        Me.txtZp_7.Name = "txtZp_7"
        Me.txtZp_7.Size = New System.Drawing.Size(70, 20)
        Me.txtZp_7.Text = "0"
        Me.txtZp_7.TabIndex = 83
        '
        'lblS_8
        '
        Me.lblS_8.Location = New System.Drawing.Point(330, 397)
        Me.lblS_8.Name = "lblS_8"
        Me.lblS_8.Size = New System.Drawing.Size(60, 20)
        Me.lblS_8.Text = "8"
        Me.lblS_8.TabIndex = 84
        '
        'chkZ_8
        '
        Me.chkZ_8.Location = New System.Drawing.Point(405, 394)
        Me.chkZ_8.Name = "chkZ_8"
        Me.chkZ_8.Size = New System.Drawing.Size(30, 20)
        Me.chkZ_8.Text = ""
        Me.chkZ_8.TabIndex = 85
        '
        'txtZl_8
        '
        Me.txtZl_8.Location = New System.Drawing.Point(460, 394)
        Me.txtZl_8.Name = "txtZl_8"
        Me.txtZl_8.Size = New System.Drawing.Size(70, 20)
        Me.txtZl_8.Text = "0"
        Me.txtZl_8.TabIndex = 86
        '
        'txtZp_8
        '
        Me.txtZp_8.Location = New System.Drawing.Point(540, 394)
        Me.txtZp_8.Name = "txtZp_8"
        Me.txtZp_8.Size = New System.Drawing.Size(70, 20)
        Me.txtZp_8.Text = "0"
        Me.txtZp_8.TabIndex = 87
        '
        'cmdKoniec
        '
        Me.cmdKoniec.Location = New System.Drawing.Point(12, 440)
        Me.cmdKoniec.Name = "cmdKoniec"
        Me.cmdKoniec.Size = New System.Drawing.Size(137, 41)
        Me.cmdKoniec.Text = "Koniec"
        Me.cmdKoniec.TabIndex = 88
        '
        'cmdDalej
        '
        Me.cmdDalej.Location = New System.Drawing.Point(635, 440)
        Me.cmdDalej.Name = "cmdDalej"
        Me.cmdDalej.Size = New System.Drawing.Size(137, 41)
        Me.cmdDalej.Text = "Dalej >>"
        Me.cmdDalej.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdDalej.TabIndex = 89
        '
        'BP_Wzmoc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.cmdKoniec
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(786, 494)
        Me.Controls.Add(Me.picSchemat)
        Me.Controls.Add(Me.lblLiczbaP)
        Me.Controls.Add(Me.cmbLiczbaP)
        Me.Controls.Add(Me.lblWspL)
        Me.Controls.Add(Me.txtWspL)
        Me.Controls.Add(Me.lblWspP)
        Me.Controls.Add(Me.txtWspP)
        Me.Controls.Add(Me.lblKonL)
        Me.Controls.Add(Me.cmbKonL)
        Me.Controls.Add(Me.lblKonP)
        Me.Controls.Add(Me.cmbKonP)
        Me.Controls.Add(Me.lblHPrz)
        Me.Controls.Add(Me.lblHL)
        Me.Controls.Add(Me.lblHGB)
        Me.Controls.Add(Me.lblHDW)
        Me.Controls.Add(Me.lblHD2)
        Me.Controls.Add(Me.lblP_1)
        Me.Controls.Add(Me.txtL_1)
        Me.Controls.Add(Me.chkGB_1)
        Me.Controls.Add(Me.chkDW_1)
        Me.Controls.Add(Me.chkD2_1)
        Me.Controls.Add(Me.lblP_2)
        Me.Controls.Add(Me.txtL_2)
        Me.Controls.Add(Me.chkGB_2)
        Me.Controls.Add(Me.chkDW_2)
        Me.Controls.Add(Me.chkD2_2)
        Me.Controls.Add(Me.lblP_3)
        Me.Controls.Add(Me.txtL_3)
        Me.Controls.Add(Me.chkGB_3)
        Me.Controls.Add(Me.chkDW_3)
        Me.Controls.Add(Me.chkD2_3)
        Me.Controls.Add(Me.lblP_4)
        Me.Controls.Add(Me.txtL_4)
        Me.Controls.Add(Me.chkGB_4)
        Me.Controls.Add(Me.chkDW_4)
        Me.Controls.Add(Me.chkD2_4)
        Me.Controls.Add(Me.lblP_5)
        Me.Controls.Add(Me.txtL_5)
        Me.Controls.Add(Me.chkGB_5)
        Me.Controls.Add(Me.chkDW_5)
        Me.Controls.Add(Me.chkD2_5)
        Me.Controls.Add(Me.lblP_6)
        Me.Controls.Add(Me.txtL_6)
        Me.Controls.Add(Me.chkGB_6)
        Me.Controls.Add(Me.chkDW_6)
        Me.Controls.Add(Me.chkD2_6)
        Me.Controls.Add(Me.lblP_7)
        Me.Controls.Add(Me.txtL_7)
        Me.Controls.Add(Me.chkGB_7)
        Me.Controls.Add(Me.chkDW_7)
        Me.Controls.Add(Me.chkD2_7)
        Me.Controls.Add(Me.lblP_8)
        Me.Controls.Add(Me.txtL_8)
        Me.Controls.Add(Me.chkGB_8)
        Me.Controls.Add(Me.chkDW_8)
        Me.Controls.Add(Me.chkD2_8)
        Me.Controls.Add(Me.lblHPod)
        Me.Controls.Add(Me.lblHZ)
        Me.Controls.Add(Me.lblHZl)
        Me.Controls.Add(Me.lblHZp)
        Me.Controls.Add(Me.lblS_2)
        Me.Controls.Add(Me.chkZ_2)
        Me.Controls.Add(Me.txtZl_2)
        Me.Controls.Add(Me.txtZp_2)
        Me.Controls.Add(Me.lblS_3)
        Me.Controls.Add(Me.chkZ_3)
        Me.Controls.Add(Me.txtZl_3)
        Me.Controls.Add(Me.txtZp_3)
        Me.Controls.Add(Me.lblS_4)
        Me.Controls.Add(Me.chkZ_4)
        Me.Controls.Add(Me.txtZl_4)
        Me.Controls.Add(Me.txtZp_4)
        Me.Controls.Add(Me.lblS_5)
        Me.Controls.Add(Me.chkZ_5)
        Me.Controls.Add(Me.txtZl_5)
        Me.Controls.Add(Me.txtZp_5)
        Me.Controls.Add(Me.lblS_6)
        Me.Controls.Add(Me.chkZ_6)
        Me.Controls.Add(Me.txtZl_6)
        Me.Controls.Add(Me.txtZp_6)
        Me.Controls.Add(Me.lblS_7)
        Me.Controls.Add(Me.chkZ_7)
        Me.Controls.Add(Me.txtZl_7)
        Me.Controls.Add(Me.txtZp_7)
        Me.Controls.Add(Me.lblS_8)
        Me.Controls.Add(Me.chkZ_8)
        Me.Controls.Add(Me.txtZl_8)
        Me.Controls.Add(Me.txtZp_8)
        Me.Controls.Add(Me.cmdKoniec)
        Me.Controls.Add(Me.cmdDalej)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "BP_Wzmoc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BP_Wzmoc"
        CType(Me.picSchemat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picSchemat As System.Windows.Forms.PictureBox
    Friend WithEvents lblLiczbaP As System.Windows.Forms.Label
    Friend WithEvents cmbLiczbaP As System.Windows.Forms.ComboBox
    Friend WithEvents lblWspL As System.Windows.Forms.Label
    Friend WithEvents txtWspL As System.Windows.Forms.TextBox
    Friend WithEvents lblWspP As System.Windows.Forms.Label
    Friend WithEvents txtWspP As System.Windows.Forms.TextBox
    Friend WithEvents lblKonL As System.Windows.Forms.Label
    Friend WithEvents cmbKonL As System.Windows.Forms.ComboBox
    Friend WithEvents lblKonP As System.Windows.Forms.Label
    Friend WithEvents cmbKonP As System.Windows.Forms.ComboBox
    Friend WithEvents lblHPrz As System.Windows.Forms.Label
    Friend WithEvents lblHL As System.Windows.Forms.Label
    Friend WithEvents lblHGB As System.Windows.Forms.Label
    Friend WithEvents lblHDW As System.Windows.Forms.Label
    Friend WithEvents lblHD2 As System.Windows.Forms.Label
    Friend WithEvents lblP_1 As System.Windows.Forms.Label
    Friend WithEvents txtL_1 As System.Windows.Forms.TextBox
    Friend WithEvents chkGB_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDW_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkD2_1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblP_2 As System.Windows.Forms.Label
    Friend WithEvents txtL_2 As System.Windows.Forms.TextBox
    Friend WithEvents chkGB_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDW_2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkD2_2 As System.Windows.Forms.CheckBox
    Friend WithEvents lblP_3 As System.Windows.Forms.Label
    Friend WithEvents txtL_3 As System.Windows.Forms.TextBox
    Friend WithEvents chkGB_3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDW_3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkD2_3 As System.Windows.Forms.CheckBox
    Friend WithEvents lblP_4 As System.Windows.Forms.Label
    Friend WithEvents txtL_4 As System.Windows.Forms.TextBox
    Friend WithEvents chkGB_4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDW_4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkD2_4 As System.Windows.Forms.CheckBox
    Friend WithEvents lblP_5 As System.Windows.Forms.Label
    Friend WithEvents txtL_5 As System.Windows.Forms.TextBox
    Friend WithEvents chkGB_5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDW_5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkD2_5 As System.Windows.Forms.CheckBox
    Friend WithEvents lblP_6 As System.Windows.Forms.Label
    Friend WithEvents txtL_6 As System.Windows.Forms.TextBox
    Friend WithEvents chkGB_6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDW_6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkD2_6 As System.Windows.Forms.CheckBox
    Friend WithEvents lblP_7 As System.Windows.Forms.Label
    Friend WithEvents txtL_7 As System.Windows.Forms.TextBox
    Friend WithEvents chkGB_7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDW_7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkD2_7 As System.Windows.Forms.CheckBox
    Friend WithEvents lblP_8 As System.Windows.Forms.Label
    Friend WithEvents txtL_8 As System.Windows.Forms.TextBox
    Friend WithEvents chkGB_8 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDW_8 As System.Windows.Forms.CheckBox
    Friend WithEvents chkD2_8 As System.Windows.Forms.CheckBox
    Friend WithEvents lblHPod As System.Windows.Forms.Label
    Friend WithEvents lblHZ As System.Windows.Forms.Label
    Friend WithEvents lblHZl As System.Windows.Forms.Label
    Friend WithEvents lblHZp As System.Windows.Forms.Label
    Friend WithEvents lblS_2 As System.Windows.Forms.Label
    Friend WithEvents chkZ_2 As System.Windows.Forms.CheckBox
    Friend WithEvents txtZl_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtZp_2 As System.Windows.Forms.TextBox
    Friend WithEvents lblS_3 As System.Windows.Forms.Label
    Friend WithEvents chkZ_3 As System.Windows.Forms.CheckBox
    Friend WithEvents txtZl_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtZp_3 As System.Windows.Forms.TextBox
    Friend WithEvents lblS_4 As System.Windows.Forms.Label
    Friend WithEvents chkZ_4 As System.Windows.Forms.CheckBox
    Friend WithEvents txtZl_4 As System.Windows.Forms.TextBox
    Friend WithEvents txtZp_4 As System.Windows.Forms.TextBox
    Friend WithEvents lblS_5 As System.Windows.Forms.Label
    Friend WithEvents chkZ_5 As System.Windows.Forms.CheckBox
    Friend WithEvents txtZl_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtZp_5 As System.Windows.Forms.TextBox
    Friend WithEvents lblS_6 As System.Windows.Forms.Label
    Friend WithEvents chkZ_6 As System.Windows.Forms.CheckBox
    Friend WithEvents txtZl_6 As System.Windows.Forms.TextBox
    Friend WithEvents txtZp_6 As System.Windows.Forms.TextBox
    Friend WithEvents lblS_7 As System.Windows.Forms.Label
    Friend WithEvents chkZ_7 As System.Windows.Forms.CheckBox
    Friend WithEvents txtZl_7 As System.Windows.Forms.TextBox
    Friend WithEvents txtZp_7 As System.Windows.Forms.TextBox
    Friend WithEvents lblS_8 As System.Windows.Forms.Label
    Friend WithEvents chkZ_8 As System.Windows.Forms.CheckBox
    Friend WithEvents txtZl_8 As System.Windows.Forms.TextBox
    Friend WithEvents txtZp_8 As System.Windows.Forms.TextBox
    Friend WithEvents cmdKoniec As System.Windows.Forms.Button
    Friend WithEvents cmdDalej As System.Windows.Forms.Button
End Class
