<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IXREREN_Wyniki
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tbrDrukuj = New System.Windows.Forms.ToolStripButton()
        Me.tbrDrukujw = New System.Windows.Forms.ToolStripButton()
        Me.tbrKoment = New System.Windows.Forms.ToolStripButton()
        Me.tbrStyki = New System.Windows.Forms.ToolStripButton()
        Me.tbr627 = New System.Windows.Forms.ToolStripButton()
        Me.cmbWynik = New System.Windows.Forms.ToolStripComboBox()
        Me.tbrWroc = New System.Windows.Forms.ToolStripButton()
        Me.tbrExit = New System.Windows.Forms.ToolStripButton()
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Location = New System.Drawing.Point(0, 30)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(720, 600)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbrDrukuj, Me.tbrDrukujw, Me.tbrKoment, Me.tbrStyki, Me.tbr627, Me.cmbWynik, Me.tbrWroc, Me.tbrExit})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(760, 28)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tbrDrukuj
        '
        Me.tbrDrukuj.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbrDrukuj.Name = "tbrDrukuj"
        Me.tbrDrukuj.Text = "Drukuj"
        '
        'tbrDrukujw
        '
        Me.tbrDrukujw.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbrDrukujw.Name = "tbrDrukujw"
        Me.tbrDrukujw.Text = "Drukuj z wyborem"
        '
        'tbrKoment
        '
        Me.tbrKoment.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbrKoment.Name = "tbrKoment"
        Me.tbrKoment.Text = "Tytuły"
        '
        'tbrStyki
        '
        Me.tbrStyki.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbrStyki.Name = "tbrStyki"
        Me.tbrStyki.Text = "Styki"
        '
        'tbr627
        '
        Me.tbr627.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbr627.Name = "tbr627"
        Me.tbr627.Text = "6.27"
        '
        'cmbWynik
        '
        Me.cmbWynik.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWynik.Name = "cmbWynik"
        Me.cmbWynik.Size = New System.Drawing.Size(160, 28)
        '
        'tbrWroc
        '
        Me.tbrWroc.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbrWroc.Name = "tbrWroc"
        Me.tbrWroc.Text = "<< Wróć"
        '
        'tbrExit
        '
        Me.tbrExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbrExit.Name = "tbrExit"
        Me.tbrExit.Text = "Koniec"
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Location = New System.Drawing.Point(724, 30)
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(19, 600)
        Me.VScrollBar1.TabIndex = 2
        '
        'IXREREN_Wyniki
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(760, 640)
        Me.Controls.Add(Me.VScrollBar1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "IXREREN_Wyniki"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IXREREN"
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
    Friend WithEvents tbrKoment As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrStyki As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbr627 As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmbWynik As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tbrWroc As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
End Class
