<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Belkawz_dane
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
        Me.picBelka = New System.Windows.Forms.PictureBox()
        Me.lblObc = New System.Windows.Forms.Label()
        Me.cmdWroc = New System.Windows.Forms.Button()
        Me.cmdDodaj = New System.Windows.Forms.Button()
        Me.cmdEdytq = New System.Windows.Forms.Button()
        Me.cmdOdNowa = New System.Windows.Forms.Button()
        Me.cmdOblicz = New System.Windows.Forms.Button()
        CType(Me.picBelka, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picBelka
        '
        Me.picBelka.Location = New System.Drawing.Point(12, 12)
        Me.picBelka.Name = "picBelka"
        Me.picBelka.Size = New System.Drawing.Size(760, 230)
        Me.picBelka.BackColor = System.Drawing.Color.White
        Me.picBelka.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picBelka.TabStop = False
        '
        'lblObc
        '
        Me.lblObc.Location = New System.Drawing.Point(12, 250)
        Me.lblObc.Name = "lblObc"
        Me.lblObc.Size = New System.Drawing.Size(760, 130)
        Me.lblObc.Text = ""
        Me.lblObc.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lblObc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblObc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblObc.TabIndex = 1
        '
        'cmdWroc
        '
        Me.cmdWroc.Location = New System.Drawing.Point(12, 392)
        Me.cmdWroc.Name = "cmdWroc"
        Me.cmdWroc.Size = New System.Drawing.Size(137, 41)
        Me.cmdWroc.Text = "<< Wróć"
        Me.cmdWroc.TabIndex = 2
        '
        'cmdDodaj
        '
        Me.cmdDodaj.Location = New System.Drawing.Point(165, 392)
        Me.cmdDodaj.Name = "cmdDodaj"
        Me.cmdDodaj.Size = New System.Drawing.Size(137, 41)
        Me.cmdDodaj.Text = "Dodaj"
        Me.cmdDodaj.TabIndex = 3
        '
        'cmdEdytq
        '
        Me.cmdEdytq.Location = New System.Drawing.Point(318, 392)
        Me.cmdEdytq.Name = "cmdEdytq"
        Me.cmdEdytq.Size = New System.Drawing.Size(137, 41)
        Me.cmdEdytq.Text = "Edytuj"
        Me.cmdEdytq.TabIndex = 4
        '
        'cmdOdNowa
        '
        Me.cmdOdNowa.Location = New System.Drawing.Point(471, 392)
        Me.cmdOdNowa.Name = "cmdOdNowa"
        Me.cmdOdNowa.Size = New System.Drawing.Size(137, 41)
        Me.cmdOdNowa.Text = "Od nowa"
        Me.cmdOdNowa.TabIndex = 5
        '
        'cmdOblicz
        '
        Me.cmdOblicz.Location = New System.Drawing.Point(635, 392)
        Me.cmdOblicz.Name = "cmdOblicz"
        Me.cmdOblicz.Size = New System.Drawing.Size(137, 41)
        Me.cmdOblicz.Text = "Oblicz >>"
        Me.cmdOblicz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdOblicz.TabIndex = 6
        '
        'Belkawz_dane
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(786, 446)
        Me.Controls.Add(Me.picBelka)
        Me.Controls.Add(Me.lblObc)
        Me.Controls.Add(Me.cmdWroc)
        Me.Controls.Add(Me.cmdDodaj)
        Me.Controls.Add(Me.cmdEdytq)
        Me.Controls.Add(Me.cmdOdNowa)
        Me.Controls.Add(Me.cmdOblicz)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "Belkawz_dane"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Belkawz_dane"
        CType(Me.picBelka, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picBelka As System.Windows.Forms.PictureBox
    Friend WithEvents lblObc As System.Windows.Forms.Label
    Friend WithEvents cmdWroc As System.Windows.Forms.Button
    Friend WithEvents cmdDodaj As System.Windows.Forms.Button
    Friend WithEvents cmdEdytq As System.Windows.Forms.Button
    Friend WithEvents cmdOdNowa As System.Windows.Forms.Button
    Friend WithEvents cmdOblicz As System.Windows.Forms.Button
End Class
