<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BP_Wybblachy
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BP_Wybblachy))
        Me.Picture1 = New System.Windows.Forms.Label()
        Me.icbBlachy = New System.Windows.Forms.ComboBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.cmbGrubosci = New System.Windows.Forms.ComboBox()
        Me.cmdDalej = New System.Windows.Forms.Button()
        Me.btnWroc = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.AutoSize = True
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Picture1.Location = New System.Drawing.Point(28, 22)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(57, 20)
        Me.Picture1.TabIndex = 0
        Me.Picture1.Text = "Label1"
        '
        'icbBlachy
        '
        Me.icbBlachy.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.icbBlachy.FormattingEnabled = True
        Me.icbBlachy.Location = New System.Drawing.Point(32, 58)
        Me.icbBlachy.Name = "icbBlachy"
        Me.icbBlachy.Size = New System.Drawing.Size(164, 26)
        Me.icbBlachy.TabIndex = 1
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "T50_320.bmp")
        Me.ImageList1.Images.SetKeyName(1, "T55_320.bmp")
        Me.ImageList1.Images.SetKeyName(2, "T60P_320.bmp")
        Me.ImageList1.Images.SetKeyName(3, "T80_320.bmp")
        Me.ImageList1.Images.SetKeyName(4, "T92_320.bmp")
        Me.ImageList1.Images.SetKeyName(5, "T130_320.bmp")
        Me.ImageList1.Images.SetKeyName(6, "T135_320.bmp")
        Me.ImageList1.Images.SetKeyName(7, "T150_320.bmp")
        Me.ImageList1.Images.SetKeyName(8, "T160_320.bmp")
        Me.ImageList1.Images.SetKeyName(9, "T50_350.bmp")
        Me.ImageList1.Images.SetKeyName(10, "T60P_350.bmp")
        Me.ImageList1.Images.SetKeyName(11, "T80_350.bmp")
        Me.ImageList1.Images.SetKeyName(12, "T92_350.bmp")
        Me.ImageList1.Images.SetKeyName(13, "T130_350.bmp")
        Me.ImageList1.Images.SetKeyName(14, "T135_350.bmp")
        Me.ImageList1.Images.SetKeyName(15, "T150_350.bmp")
        Me.ImageList1.Images.SetKeyName(16, "T160_350.bmp")
        '
        'cmbGrubosci
        '
        Me.cmbGrubosci.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmbGrubosci.FormattingEnabled = True
        Me.cmbGrubosci.Location = New System.Drawing.Point(256, 58)
        Me.cmbGrubosci.Name = "cmbGrubosci"
        Me.cmbGrubosci.Size = New System.Drawing.Size(62, 28)
        Me.cmbGrubosci.TabIndex = 2
        '
        'cmdDalej
        '
        Me.cmdDalej.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdDalej.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdDalej.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.cmdDalej.Location = New System.Drawing.Point(249, 280)
        Me.cmdDalej.Name = "cmdDalej"
        Me.cmdDalej.Size = New System.Drawing.Size(130, 31)
        Me.cmdDalej.TabIndex = 4
        Me.cmdDalej.Text = "Button1"
        Me.cmdDalej.UseVisualStyleBackColor = False
        '
        'btnWroc
        '
        Me.btnWroc.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnWroc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnWroc.ForeColor = System.Drawing.Color.White
        Me.btnWroc.Location = New System.Drawing.Point(32, 276)
        Me.btnWroc.Name = "btnWroc"
        Me.btnWroc.Size = New System.Drawing.Size(100, 31)
        Me.btnWroc.TabIndex = 41
        Me.btnWroc.Text = "<< Wróć"
        Me.btnWroc.UseVisualStyleBackColor = False
        '
        'BP_Wybblachy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(419, 326)
        Me.Controls.Add(Me.btnWroc)
        Me.Controls.Add(Me.cmdDalej)
        Me.Controls.Add(Me.cmbGrubosci)
        Me.Controls.Add(Me.icbBlachy)
        Me.Controls.Add(Me.Picture1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "BP_Wybblachy"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BP_Wybblachy"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Picture1 As System.Windows.Forms.Label
    Friend WithEvents icbBlachy As System.Windows.Forms.ComboBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents cmbGrubosci As System.Windows.Forms.ComboBox
    Friend WithEvents cmdDalej As System.Windows.Forms.Button
    Friend WithEvents btnWroc As System.Windows.Forms.Button
End Class
