<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BELVATEC_StyWyn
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BELVATEC_StyWyn))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tbrDrukuj = New System.Windows.Forms.ToolStripButton()
        Me.tbrDrukujw = New System.Windows.Forms.ToolStripButton()
        Me.tbrZapiszEMF = New System.Windows.Forms.ToolStripButton()
        Me.tbrWroc = New System.Windows.Forms.ToolStripButton()
        Me.tbrExit = New System.Windows.Forms.ToolStripButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(41, 39)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbrDrukuj, Me.tbrDrukujw, Me.tbrZapiszEMF, Me.tbrWroc, Me.tbrExit})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(674, 46)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tbrDrukuj
        '
        Me.tbrDrukuj.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrDrukuj.Image = CType(resources.GetObject("tbrDrukuj.Image"), System.Drawing.Image)
        Me.tbrDrukuj.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrDrukuj.Name = "tbrDrukuj"
        Me.tbrDrukuj.Size = New System.Drawing.Size(45, 43)
        Me.tbrDrukuj.ToolTipText = "Wydruk (drukarka domyślna)"
        '
        'tbrDrukujw
        '
        Me.tbrDrukujw.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbrDrukujw.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrDrukujw.Image = CType(resources.GetObject("tbrDrukujw.Image"), System.Drawing.Image)
        Me.tbrDrukujw.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrDrukujw.Name = "tbrDrukujw"
        Me.tbrDrukujw.Size = New System.Drawing.Size(45, 43)
        Me.tbrDrukujw.Text = "ToolStripButton2"
        Me.tbrDrukujw.ToolTipText = "Wydruk (dowolna drukarka)"
        '
        'tbrZapiszEMF
        '
        Me.tbrZapiszEMF.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrZapiszEMF.Image = CType(resources.GetObject("tbrZapiszEMF.Image"), System.Drawing.Image)
        Me.tbrZapiszEMF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrZapiszEMF.Name = "tbrZapiszEMF"
        Me.tbrZapiszEMF.Size = New System.Drawing.Size(45, 43)
        Me.tbrZapiszEMF.Text = "ToolStripButton3"
        Me.tbrZapiszEMF.ToolTipText = "Zapisz w formacie EMF"
        '
        'tbrWroc
        '
        Me.tbrWroc.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrWroc.Image = CType(resources.GetObject("tbrWroc.Image"), System.Drawing.Image)
        Me.tbrWroc.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrWroc.Name = "tbrWroc"
        Me.tbrWroc.Size = New System.Drawing.Size(45, 43)
        Me.tbrWroc.Text = "ToolStripButton4"
        Me.tbrWroc.ToolTipText = "Powrót"
        '
        'tbrExit
        '
        Me.tbrExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrExit.Image = CType(resources.GetObject("tbrExit.Image"), System.Drawing.Image)
        Me.tbrExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrExit.Name = "tbrExit"
        Me.tbrExit.Size = New System.Drawing.Size(45, 43)
        Me.tbrExit.Text = "ToolStripButton1"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.ImageLocation = ""
        Me.PictureBox1.Location = New System.Drawing.Point(0, 46)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(674, 466)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.WaitOnLoad = True
        '
        'VScrollBar1
        '
        Me.VScrollBar1.LargeChange = 100
        Me.VScrollBar1.Location = New System.Drawing.Point(835, 44)
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(19, 453)
        Me.VScrollBar1.SmallChange = 10
        Me.VScrollBar1.TabIndex = 5
        Me.VScrollBar1.Visible = False
        '
        'BELVATEC_StyWyn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(674, 512)
        Me.Controls.Add(Me.VScrollBar1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "BELVATEC_StyWyn"
        Me.Text = "Blachprofil 2"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tbrDrukuj As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrDrukujw As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrZapiszEMF As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrWroc As System.Windows.Forms.ToolStripButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents tbrExit As System.Windows.Forms.ToolStripButton
End Class
