Imports System.IO
''' <summary>
''' Results of task 0. Each time the window loads or a toolbar button is pressed, the report is
''' rebuilt from the shared search results (Szuka 1 lightest sheet, 2 all sheets, 3 chosen sheet):
''' W_KK.txt is written, Zapis_Wyniki rewrites BP.wyd and BP1.wyd, W98_prt.exe is run hidden on the
''' control file, and the $a2.emf it leaves is shown in PictureBox1. Back sets KoniecG 1, End 0.
''' </summary>
Public Class IXREREN_Wyniki
    Dim fs As FileStream
    Dim forw As String = "##0.0"

    Private Sub IXREREN_Wyniki_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim k As Integer

        Me.Text = Firma & ": " & Msgtxt(1)
        tbrDrukuj.Text = Msgtxt(39)
        tbrDrukujw.Text = Msgtxt(40)
        tbrKoment.Text = Msgtxt(41)
        tbrStyki.Text = Msgtxt(42)
        tbr627.Text = Msgtxt(43)
        tbrWroc.Text = Msgtxt(44)
        tbrExit.Text = Msgtxt(45)
        cmbWynik.ToolTipText = Msgtxt(38)

        ' The joints and the 6.27 check need a sheet; the joints also need a support (schemes 1-4).
        tbr627.Enabled = (Szuka = 3 Or nrOK > 0)
        tbrStyki.Enabled = (Szuka = 3 Or nrOK > 0) And KodPrzes > 0

        ' With all sheets checked, the list picks the sheet that the joints and the 6.27 check take.
        cmbWynik.Items.Clear()
        If Szuka = 2 Then
            For k = 1 To nrOK
                cmbWynik.Items.Add(NazOK(k) & "  t = " & Format(tOK(k), "0.00"))
            Next k
        End If
        cmbWynik.Visible = (cmbWynik.Items.Count > 1)
        If cmbWynik.Items.Count > 0 Then cmbWynik.SelectedIndex = 0

        ' Closing the window goes back to the data form, as Back does.
        KoniecG = 1
        Pokaz("-2, 1.0, 0.5, 0.9")
    End Sub

    ''' <summary>
    ''' Writes W_KK.txt with the mode Tryb (-2 preview, -1 print, 1 print with choice), the report,
    ''' runs W98_prt.exe and shows the picture it leaves.
    ''' </summary>
    Private Sub Pokaz(ByVal Tryb As String)
        Dim IdProcesu As Integer

        FileOpen(1, Application.StartupPath & "\W_KK.txt", OpenMode.Output)
        Print(1, Tryb, vbCrLf)
        Print(1, P1S & "\BP.wyd", vbCrLf)
        Print(1, P1S & "\BP1.wyd", vbCrLf)
        FileClose(1)
        Zapis_Wyniki()

        IdProcesu = Shell("""" & Application.StartupPath & "\W98_prt.exe"" """ & Application.StartupPath & "\W_KK.txt""", AppWinStyle.Hide, True, 10000)
        If IdProcesu <> 0 Then Exit Sub
        fs = New FileStream(Application.StartupPath & "\$a2.emf", FileMode.Open, FileAccess.Read)
        Dim stary As System.Drawing.Image = PictureBox1.Image
        Try
            PictureBox1.Image = System.Drawing.Image.FromStream(New MemoryStream(New BinaryReader(fs).ReadBytes(CInt(fs.Length))))
        Finally
            fs.Close()
        End Try
        If stary IsNot Nothing Then stary.Dispose()

        ' The page keeps its proportions; the bar scrolls what lies below the window.
        PictureBox1.Height = PictureBox1.Width * PictureBox1.Image.Height / PictureBox1.Image.Width
        VScrollBar1.Minimum = CInt(0 - ToolStrip1.Height)
        VScrollBar1.Maximum = CInt(PictureBox1.Height - (Me.ClientSize.Height - PictureBox1.Top))
        VScrollBar1.Height = Me.ClientSize.Height - ToolStrip1.Height
    End Sub

    ' Jeden wiersz raportu w x, na wysokości Akty
    Private Sub Wiersz(ByVal x As Single, ByVal Tekst As String, ByVal Gruby As Boolean)
        If Gruby Then
            kan.WriteLine("3," & NaszFor(x, "##0.0") & "," & NaszFor(Akty, "##0.0") & ",1,1.75,3.4,1.,0.,0,0,0,700,5")
        Else
            kan.WriteLine("3," & NaszFor(x, "##0.0") & "," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
        End If
        kan.WriteLine(Tekst)
        Akty = Akty + 4.8
    End Sub

    ' Wyniki k-tej znalezionej blachy
    Private Sub Wynik_blachy(ByVal k As Integer)
        Wiersz(5, Format(k, "#0") & ". " & Msgtxt(23) & ":  " & NazOK(k) & "    " & Msgtxt(24) & Format(tOK(k), "0.00") & mm & "    " & Msgtxt(26) & Format(GOK(k), "0.000") & kNm2, True)
        Wiersz(10, Msgtxt(17) & Msgtxt(18) & ":  " & Format(100 * WykorzW(k), forw) & " %      " & Msgtxt(17) & Msgtxt(19) & ":  " & Format(100 * WykorzU(k), forw) & " %", False)
        ' bmax1 is -99 when b lies on the tables; DrukdodL1 is 0 when L lies on them.
        If bmax1(k) <> -99 Then Wiersz(10, Msgtxt(35) & Format(bmax1(k), "##0") & mm, False)
        If DrukdodL1(k) > 0 Then Wiersz(10, Msgtxt(36) & Format(DrukdodL1(k), "####0") & mm, False)
    End Sub

    ''' <summary>
    ''' Writes the report: Glowka_WL header into BP1.wyd and BP.wyd, then the data and the results
    ''' into BP.wyd, which Nozka_WL ends. Akty is left at the foot of the report.
    ''' </summary>
    Private Sub Zapis_Wyniki()
        Dim k As Integer
        Dim txt2 As String = " L/"

        Select Case Ugie
            Case 1 : txt2 = txt2 & "150"
            Case 2 : txt2 = txt2 & "200"
            Case 3 : txt2 = txt2 & "300"
        End Select

        Glowka_WL()
        kan.WriteLine("18,1")
        Akty = 25
        Wiersz(5, Msgtxt(1), True)
        ' Scheme picture for schemes 1-4 (2b.bmp ... 5b.bmp), right of the data.
        If KodPrzes > 0 Then
            kan.WriteLine("5,110.,30.,60.,15.")
            kan.WriteLine(Application.StartupPath & "\" & Format(KodPrzes + 1, "0") & "b.bmp")
        End If
        Wiersz(5, Msgtxt(46), True)
        Wiersz(10, Msgtxt(11) & Msgtxt(12 + KodPrzes), False)
        Wiersz(10, Msgtxt(37) & Format(L / 1000, "##0.000") & " m", False)
        If KodPrzes = 1 Or KodPrzes = 2 Then Wiersz(10, Msgtxt(9) & Format(b, "##0") & mm, False)
        Wiersz(10, Msgtxt(4) & Format(Obc_ob, "##0.00") & kNm2, False)
        Wiersz(10, Msgtxt(5) & Format(Obc_ch, "##0.00") & kNm2, False)
        Wiersz(10, Msgtxt(8) & txt2, False)
        If Pozytyw Then
            Wiersz(10, Msgtxt(6), False)
        Else
            Wiersz(10, Msgtxt(7), False)
        End If
        If Dodaj_cwl = 1 Then Wiersz(10, Msgtxt(33) & Format(g_g, "0.00"), False)
        If Fire_yes = 1 Then Wiersz(10, Msgtxt(34) & Format(100 * Fire_lim, "##0") & " %", False)

        Akty = Akty + 3
        Wiersz(5, Msgtxt(10), True)
        Select Case Szuka
            Case 1
                If nrOK = 0 Then
                    Wiersz(5, Msgtxt(27), True)
                Else
                    Wiersz(5, Msgtxt(29), False)
                    Wynik_blachy(ilekka)
                End If
            Case 2
                If nrOK = 0 Then
                    Wiersz(5, Msgtxt(27), True)
                Else
                    Wiersz(5, Msgtxt(30), False)
                    For k = 1 To nrOK
                        Wynik_blachy(k)
                    Next k
                End If
            Case 3
                Wiersz(5, Msgtxt(31), False)
                Wiersz(5, Msgtxt(23) & ":  " & Ident & "    " & Msgtxt(24) & Format(tOK(1), "0.00") & mm & "    " & Msgtxt(26) & Format(gk(Wybr_tnr), "0.000") & kNm2, True)
                Wiersz(10, Msgtxt(17) & Msgtxt(18) & ":  " & Format(100 * WykorzW(1), forw) & " %      " & Msgtxt(17) & Msgtxt(19) & ":  " & Format(100 * WykorzU(1), forw) & " %", False)
                If b_poza(Nr_wybr_blachy) Then Wiersz(10, Msgtxt(35) & Format(bmax(Nr_wybr_blachy), "##0") & mm, False)
        End Select

        Nozka_WL()
        kan.Close()
    End Sub

    ''' <summary>
    ''' Sets what the joints and the 6.27 check read: the sheet number, the thickness index, the
    ''' sheet header (Ile_t, gk, tk, Lk), Ident, Nazwa_profilu and Grubot. The chosen sheet (Szuka
    ''' 3) has them from BP_Wybblachy; otherwise they come from the k-th found sheet.
    ''' </summary>
    Private Sub Ustaw_blache()
        Dim i, j, k, ile As Integer

        If Szuka <> 3 Then
            If Szuka = 1 Then k = ilekka Else k = cmbWynik.SelectedIndex + 1
            ile = 0
            For i = 1 To Ile_blach
                If ZnalW(i) > 0 Then
                    ile = ile + 1
                    If ile = k Then Exit For
                End If
            Next i
            Nr_wybr_blachy = i
            Wybr_tnr = ZnalW(i)

            Select Case KodPrzes
                Case 0, 1, 2
                    If Produkt = 0 Then Nazwa = "\Baza\B2B" Else Nazwa = "\BazaI\B2I"
                Case Else
                    Nazwa = "\Zaklad\B2Z"
            End Select
            FileOpen(1, P1S & Nazwa & Format(9 + Nr_wybr_blachy, "00") & ".dan", OpenMode.Input)
            Ident = LineInput(1)
            Input(1, IXREREN_Kas_Rama.Ile_t)
            Input(1, IXREREN_Kas_Rama.Ile_L)
            Input(1, IXREREN_Kas_Rama.Ile_b)
            Input(1, Lk(1))
            Input(1, Krok)
            For j = 2 To IXREREN_Kas_Rama.Ile_L
                Lk(j) = Lk(j - 1) + Krok
            Next j
            For j = 1 To IXREREN_Kas_Rama.Ile_b
                Input(1, bk(j))
            Next j
            For j = 1 To IXREREN_Kas_Rama.Ile_t
                Input(1, tk(j))
                Input(1, IXREREN_Kas_Rama.gk(j))
            Next j
            FileClose(1)
        End If
        Nazwa_profilu = Ident
        Grubot = tk(Wybr_tnr)
    End Sub

    Private Sub tbrDrukuj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrDrukuj.Click
        Pokaz("-1, 1.0, 0.5, 0.9")
    End Sub

    Private Sub tbrDrukujw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrDrukujw.Click
        Pokaz("1, 1.0, 0.5, 0.9")
    End Sub

    ''' <summary>
    ''' The edited titles also go back into the data form, whose next search reads them from there.
    ''' </summary>
    Private Sub tbrKoment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrKoment.Click
        IXREREN_Pla_Tytul.ShowDialog()
        IXREREN_Dane.TextBox1.Text = Nagl4
        IXREREN_Dane.TextBox2.Text = Nagl6
        Pokaz("-2, 1.0, 0.5, 0.9")
    End Sub

    Private Sub tbrStyki_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrStyki.Click
        Ustaw_blache()
        IXREREN_Styki.ShowDialog()
    End Sub

    Private Sub tbr627_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbr627.Click
        Ustaw_blache()
        IXREREN_Pytanie3.ShowDialog()
        If Kontynuacja Then IXREREN_F627typ.ShowDialog()
    End Sub

    Private Sub tbrWroc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrWroc.Click
        KoniecG = 1
        Me.Close()
    End Sub

    Private Sub tbrExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrExit.Click
        KoniecG = 0
        Me.Close()
    End Sub

    Private Sub VScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll
        PictureBox1.Top = 0 - VScrollBar1.Value
    End Sub
End Class
