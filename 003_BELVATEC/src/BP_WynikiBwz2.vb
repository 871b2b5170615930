' Shows a result drawing in a fixed dialog. On load it derives a height hw from IdentS,
' reclassifies the end flags Uzu(1) and Uzu(Lpd), and calls ZapisBwz_dla_W98. It then writes the
' control file W_KK.txt and runs W98_prt.exe, which must produce $a2.emf for Picture2 to display.
' OpisPdpskr appends end-support description lines to kan, each preceded by a positioning record,
' and advances the shared offset Akty. Numer_podp finds a support's index in MG_RR.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Graphics
Imports System.Drawing.Drawing2D

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BP_WynikiBwz2
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is only non-null when the designer added container-owned components, so
            ' the check avoids disposing nothing.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BP_WynikiBwz2))
        Me.Picture2 = New System.Windows.Forms.PictureBox
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.Exit2 = New System.Windows.Forms.ToolStripButton
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Picture2
        '
        Me.Picture2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Picture2.Location = New System.Drawing.Point(16, 48)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.Size = New System.Drawing.Size(820, 446)
        Me.Picture2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Picture2.TabIndex = 0
        Me.Picture2.TabStop = False
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Location = New System.Drawing.Point(697, 41)
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(19, 453)
        Me.VScrollBar1.SmallChange = 10
        Me.VScrollBar1.TabIndex = 1
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(41, 38)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripButton7, Me.Exit2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(862, 45)
        Me.ToolStrip1.TabIndex = 5
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(45, 42)
        Me.ToolStripButton1.Text = "Drukuj"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(45, 42)
        Me.ToolStripButton2.Text = "Drukuj z wyborem"
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(45, 42)
        Me.ToolStripButton3.Text = "Zapisz w formacie EMF"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(45, 42)
        Me.ToolStripButton4.Text = "Cofnij"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(45, 42)
        Me.ToolStripButton5.Text = "Edytuj nagłówek"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(45, 42)
        Me.ToolStripButton6.Text = "Styki"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(45, 42)
        Me.ToolStripButton7.Text = "ToolStripButton7"
        Me.ToolStripButton7.ToolTipText = "6.27(N+M)"
        '
        'Exit2
        '
        Me.Exit2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Exit2.Image = CType(resources.GetObject("Exit2.Image"), System.Drawing.Image)
        Me.Exit2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Exit2.Name = "Exit2"
        Me.Exit2.Size = New System.Drawing.Size(45, 42)
        Me.Exit2.Text = "Koniec"
        '
        'BP_WynikiBwz2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(862, 504)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.VScrollBar1)
        Me.Controls.Add(Me.Picture2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "BP_WynikiBwz2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "W"
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Picture2 As System.Windows.Forms.PictureBox
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Exit2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Of these, only hw and drub are set in the code shown; hw feeds the 1.5 * hw overhang test in
    ''' Load.
    ''' </summary>
    Dim rob3, rob3max, Aktyrys, hw, wspor As Single
    Dim drub As Boolean
    Dim bUwaga As Boolean = False
    Dim iUwaga As Integer = 0

    Dim DoWar3S(9, 2) As Single, DoWar3p(9) As Integer

    Private Sub OpisPdpskr()
        Dim Warm1, Warm2, Warm3, Warm4, Warm5, Warm6, Warm7 As String
        Dim Warm8(14) As String, Warm9 As String

        ' Jezyk 0 selects Polish texts, and any other value selects English. Only Warm8 slots 3, 4
        ' and 11 to 14 are filled, so PodparPr is expected to be one of those.
        Select Case Jezyk
            Case 0
                Warm1 = "Kategoria "
                Warm2 = "Podpora skrajna: "
                Warm3 = "Nominala długość sztywnego podparcia = "
                Warm4 = "Efektywna długość podparcia = "
                Warm5 = "Długość swobodnego końca = "
                Warm6 = "Grubość blachy podpory = "
                Warm7 = "Szerokość półki = "
                Warm8(11) = "Profil zimnogięty typu C"
                Warm8(12) = "Profil zimnogięty typu Z"
                Warm8(13) = "Dwa profile zimnogięte typu C"
                Warm8(14) = "Dwa profile zimnogięte typu Z"
                Warm8(3) = "Rura"
                Warm8(4) = "Podparcie sztywne"

            Case Else
                Warm1 = "Category "
                Warm2 = "End support: "
                Warm3 = "Nominal length of the stiff bearing = "
                Warm4 = "Effective the bearing length = "
                Warm5 = "Free end length = "
                Warm6 = "Thickness of the support = "
                Warm7 = "Width of the flange = "
                Warm8(11) = "Cold formed C profile"
                Warm8(12) = "Cold formed Z profile"
                Warm8(13) = "Two cold formed C profiles"
                Warm8(14) = "Two cold formed Z profiles"
                Warm8(3) = "Pipe"
                Warm8(4) = "Rigid support"

        End Select

        ' Each text line advances Akty by 4.5 before its record is written. For example, starting
        ' at 10 with PodparPr 12 and Categ 2, the lines land at 14.5, 19, 23.5, 28, 32.5 and 37.
        Akty += 4.5
        Warm9 = Warm2 & Warm8(PodparPr) & " , " & Warm1 & Format(Categ, " #")
        ' Each kan text line is preceded by a numeric record carrying Akty. The heading uses 4.5
        ' in the second field, while detail lines use 8 and are also indented by three spaces.
        kan.WriteLine("3,4.5," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine(Warm9)

        ' The thickness line and the flange-width line below are written only for PodparPr 12, 13
        ' or 14.
        Select Case PodparPr
            Case 12, 13, 14
                Warm9 = "   " & Warm6 & Format(t_supp, "#0.00") & " " & "mm"
                Akty += 4.5
                kan.WriteLine("3,8.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(Warm9)
        End Select

        Select Case PodparPr
            Case 12, 13, 14
                Warm9 = "   " & Warm7 & Format(bz, "##0.0") & " " & "mm"
                Akty += 4.5
                kan.WriteLine("3,8.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(Warm9)
        End Select

        ' The nominal length line is added only for category 2. The effective length line after it
        ' is always written.
        If Categ = 2 Then
            Warm9 = "   " & Warm3 & Format(l_sb, "###0.0") & " " & "mm"
            Akty += 4.5
            kan.WriteLine("3,8.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine(Warm9)
        End If

        Warm9 = "   " & Warm4 & Format(l_bl, "##0.0") & " " & "mm"
        Akty += 4.5
        kan.WriteLine("3,8.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine(Warm9)

        ' PodparPr 11 gets no free end length line.
        If PodparPr <> 11 Then
            Warm9 = "   " & Warm5 & Format(l_end, "###0.0") & " " & "mm"
            Akty += 4.5
            kan.WriteLine("3,8.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine(Warm9)
        End If
    End Sub

    ''' <summary>
    ''' Returns the first index from 2 to Koniec where MG_RR equals i. If nothing matches, the loop
    ''' leaves j at Koniec + 1, so with Koniec 5 the result is 6. If Koniec is below 2, the result
    ''' is 2.
    ''' </summary>
    Public Function Numer_podp(ByVal i, ByVal Koniec) As Integer
        Dim j As Integer
        For j = 2 To CInt(Koniec)
            If MG_RR(j) = i Then
                Exit For
            End If
        Next
        Numer_podp = j
    End Function

    Private Sub BP_WynikiBwz2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '=========================================================================
        'Obsługa komunikatów -mlitera= 'W'
        'Opis komponentów, których nazwy są umieszczone w tabelach TabC oraz TabK
        'znajduje się w pliku tekstowym Msgtxt
        '=========================================================================
        Dim fi As FileStream
        'Wyświetlanie na formularzu tekstu z pliku Msgtxt.
        'Tekst ma postać jednoliniową i dla różnych języków znajduje się
        'w różnych plikach Msgtxt.
        'Język wybierany jest za pomocą okna 1 formularza 'Edycja' ='BPMain').
        'Wszelkie wersje językowe muszą być komplementarne.

        Dim Warm1, skrNapr As String, stycz As Integer, Jeden As String

        Dim tekstnaglowka As String
        ' Now is converted implicitly to its string form because Option Strict is off.
        tekstnaglowka = Now

        skrNapr = Msgtxt(0) & " - " & Msgtxt(1)

        Text = skrNapr

        ' Adds 25 for every qc beyond three, so Ile_qc 5 gives 50 and values up to 3 give 0.
        If Ile_qc > 3 Then
            stycz = (Ile_qc - 3) * 25
        Else
            stycz = 0
        End If

        ' For Produkt 0, hw comes from characters 2 to 4 of IdentS, or from characters 2 to 3 when
        ' the fourth is "E". For example, "B12E" gives "12". Otherwise the text before the last
        ' "R" is taken without its first character, so "X250R" gives "250".
        If Produkt = 0 Then
            'For BP
            Jeden = Mid(IdentS, 2, 3)
            If Mid(Jeden, 3, 1) = "E" Then
                Jeden = Mid(IdentS, 2, 2)
            End If
        Else
            'For RP
            Warm1 = Mid(IdentS, 1, IdentS.LastIndexOf("R"))
            Dim strLen As Integer = Len(Warm1)
            Jeden = Mid(Warm1, 2, strLen - 1)
        End If
        hw = CzytajSng(Jeden)

        ' A -1 end becomes -2 when the overhang minus half of b is at most 1.5 * hw, and a -2 end
        ' goes back when it exceeds that. For example, hw 250, b 100 and Wspo_l 400 give 350 <=
        ' 375, so the result is -2. Other values are left unchanged.
        Select Case (Uzu(1))
            Case Is = -1
                If Wspo_l - b / 2 <= 1.5 * hw Then
                    Uzu(1) = -2
                End If
            Case Is = -2
                If Wspo_l - b / 2 > 1.5 * hw Then
                    Uzu(1) = -1
                End If
        End Select

        Select Case (Uzu(Lpd))
            Case Is = -1
                If Wspo_p - b / 2 <= 1.5 * hw Then
                    Uzu(Lpd) = -2
                End If
            Case Is = -2
                If Wspo_p - b / 2 > 1.5 * hw Then
                    Uzu(Lpd) = -1
                End If
        End Select

        ' drub is cleared only for two supports whose end flags are both 0.
        drub = True
        If Lpd = 2 Then
            If Uzu(1) = 0 And Uzu(Lpd) = 0 Then drub = False
        End If

        ZapisBwz_dla_W98()

        ' Akty is read after ZapisBwz_dla_W98 returns, so the picture height is 5 units per Akty
        ' unit. The scroll range starts above zero by the toolbar height.
        Picture2.Height = CInt(Akty * 5.0)
        Picture2.Width = 820
        VScrollBar1.Minimum = -ToolStrip1.Height
        VScrollBar1.Maximum = Picture2.Height - Me.Height
        VScrollBar1.Left = Picture2.Width + 15

        Dim k, ip As Integer
        ip = 0
        ' ip ends as the highest support index with a positive Uzu, or 0 if there is none.
        For k = 1 To Lpd
            If Uzu(k) > 0 Then ip = k
        Next

        ' The control file passed to W98_prt.exe holds a numeric record followed by the paths of
        ' BP.wyd and BP1.wyd.
        FileOpen(1, P1S & "\W_KK.txt", OpenMode.Output)
        Print(1, "-20, 0.70, 0.3, 0.9" & vbCrLf)
        Print(1, P1S & "\BP.wyd" & vbCrLf)
        Print(1, P1S & "\BP1.wyd")
        FileClose(1)

        ' Removing the old EMF first means a missing new file cannot be mistaken for a fresh one.
        Clipboard.Clear()
        If File.Exists(P1S & "\$a2.emf") Then
            File.Delete(P1S & "\$a2.emf")
        End If
        'Drukujemy
        Dim s As Integer

        ' Waits up to 10 000 ms for the utility to exit; $a2.emf is opened only if it did.
        s = Shell(Chr(34) & P1S & "\W98_prt.exe" & Chr(34) & " " & Chr(34) & P1S & "\W_KK.txt" & Chr(34), AppWinStyle.Hide, True, 10000)
        ' On timeout Load returns early, leaving Picture2 without an image.
        If s <> 0 Then Exit Sub

        'Wczytujemy obraz z pliku
        fi = New System.IO.FileStream(P1S & "\$a2.emf", IO.FileMode.Open, IO.FileAccess.Read)
        Try
            ' The bytes are copied into a MemoryStream because Image.FromStream needs its stream
            ' to stay open for the image's lifetime. This lets the file be closed at once.
            Picture2.Image = Image.FromStream(New MemoryStream(New BinaryReader(fi).ReadBytes(CInt(fi.Length))))
        Finally
            fi.Close()
        End Try

    End Sub

End Class
