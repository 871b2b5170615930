<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IXREREN_Kas_Wyniki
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IXREREN_Kas_Wyniki))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tbrDrukuj = New System.Windows.Forms.ToolStripButton()
        Me.tbrDrukujw = New System.Windows.Forms.ToolStripButton()
        Me.tbrZapiszEMF = New System.Windows.Forms.ToolStripButton()
        Me.tbrWroc = New System.Windows.Forms.ToolStripButton()
        Me.tbrKoment = New System.Windows.Forms.ToolStripButton()
        Me.tbrExit = New System.Windows.Forms.ToolStripButton()
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.ImageLocation = ""
        Me.PictureBox1.Location = New System.Drawing.Point(0, 44)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(656, 400)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.WaitOnLoad = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(37, 34)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbrDrukuj, Me.tbrDrukujw, Me.tbrZapiszEMF, Me.tbrWroc, Me.tbrKoment, Me.tbrExit})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(834, 41)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tbrDrukuj
        '
        Me.tbrDrukuj.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrDrukuj.Image = CType(resources.GetObject("tbrDrukuj.Image"), System.Drawing.Image)
        Me.tbrDrukuj.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrDrukuj.Name = "tbrDrukuj"
        Me.tbrDrukuj.Size = New System.Drawing.Size(41, 38)
        Me.tbrDrukuj.Text = "Drukuj"
        '
        'tbrDrukujw
        '
        Me.tbrDrukujw.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbrDrukujw.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrDrukujw.Image = CType(resources.GetObject("tbrDrukujw.Image"), System.Drawing.Image)
        Me.tbrDrukujw.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrDrukujw.Name = "tbrDrukujw"
        Me.tbrDrukujw.Size = New System.Drawing.Size(41, 38)
        Me.tbrDrukujw.Text = "Drukuj z wyborem urządzenia"
        '
        'tbrZapiszEMF
        '
        Me.tbrZapiszEMF.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrZapiszEMF.Image = CType(resources.GetObject("tbrZapiszEMF.Image"), System.Drawing.Image)
        Me.tbrZapiszEMF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrZapiszEMF.Name = "tbrZapiszEMF"
        Me.tbrZapiszEMF.Size = New System.Drawing.Size(41, 38)
        Me.tbrZapiszEMF.Text = "Zachowaj w formacie EMF"
        '
        'tbrWroc
        '
        Me.tbrWroc.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrWroc.Image = CType(resources.GetObject("tbrWroc.Image"), System.Drawing.Image)
        Me.tbrWroc.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrWroc.Name = "tbrWroc"
        Me.tbrWroc.Size = New System.Drawing.Size(41, 38)
        Me.tbrWroc.Text = "Cofnij"
        '
        'tbrKoment
        '
        Me.tbrKoment.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrKoment.Image = CType(resources.GetObject("tbrKoment.Image"), System.Drawing.Image)
        Me.tbrKoment.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrKoment.Name = "tbrKoment"
        Me.tbrKoment.Size = New System.Drawing.Size(41, 38)
        Me.tbrKoment.Text = "Komentarz"
        '
        'tbrExit
        '
        Me.tbrExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrExit.Image = CType(resources.GetObject("tbrExit.Image"), System.Drawing.Image)
        Me.tbrExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrExit.Name = "tbrExit"
        Me.tbrExit.Size = New System.Drawing.Size(41, 38)
        Me.tbrExit.Text = "Koniec"
        Me.tbrExit.ToolTipText = "Koniec"
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Location = New System.Drawing.Point(659, 44)
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(19, 384)
        Me.VScrollBar1.SmallChange = 10
        Me.VScrollBar1.TabIndex = 3
        '
        'IXREREN_Kas_Wyniki
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(834, 454)
        Me.ControlBox = False
        Me.Controls.Add(Me.VScrollBar1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "IXREREN_Kas_Wyniki"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Northwind Steel"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tbrDrukuj As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrDrukujw As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrZapiszEMF As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrWroc As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrKoment As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
End Class
