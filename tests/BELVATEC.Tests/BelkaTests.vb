' Drives the beam program through its forms in the order a user meets them: the scheme in
' BP_Wzmoc, the supports in BP_Danebc, the loads in Belkawz_dane, then Calculate, the report in
' BP_WynikiBwz2, and the joint and 6.27 windows opened from that report. The forms talk only
' through module-level globals (Ile_qc, q1c, MG_RE, MG_SW, DrukBwz and others), so every result is
' read from those globals or from the .wyd and W_KK.txt files written beside the program. The
' helpers build on one another: DoObciazen reaches the loads form, Dodaj adds a load, DoRaportu
' calculates, and Styk opens the joints. A dialog's answers are always set up through Gdy before
' the click that opens it, because a ShowDialog does not return until the dialog closes. All tests
' share one collection, so they never run in parallel over these globals.
Imports BELVATEC
Imports Xunit

''' <summary>
''' The jobs of BELVATEC4a driven through its own forms, in the order a user meets them: the beam
''' scheme, the supports and sheet (002's tables in ..\Baza, sheet 1 = T35 S250, 0.63 mm), the
''' loads, the statics and the report.
''' </summary>
<Collection("BELVATEC")>
Public Class BelkaTests
    Implements IDisposable

    ''' <summary>
    ''' Default instance of the scheme form. The constructor fills it, and each test then changes
    ''' only the fields it needs before clicking Dalej.
    ''' </summary>
    Private ReadOnly Schemat As BP_Wzmoc

    ''' <summary>
    ''' xUnit builds a new instance for each test. Each test therefore starts from this scheme: two
    ''' 3000 mm spans, pinned ends and no overhang or lap, unless the test overrides it.
    ''' </summary>
    Public Sub New()
        Schemat = BELVATEC.My.MyProject.Forms.BP_Wzmoc
        Schemat.Show()
        ' Two spans of 3000 mm, pinned ends, no overhang, no lap.
        Schemat.cmbLiczbaP.SelectedIndex = 1
        Schemat.txtWspL.Text = "0"
        Schemat.txtWspP.Text = "0"
        Schemat.txtL_1.Text = "3000"
        Schemat.txtL_2.Text = "3000"
        Schemat.chkZ_2.Checked = False
    End Sub

    ''' <summary>
    ''' OpenForms is copied with ToList first, because disposing a form removes it from that
    ''' collection and would break the loop.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Sprzatnij()
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        ' Closed dialogs are only hidden: drop every default instance so each test starts afresh.
        For Each wl In GetType(BELVATEC.My.MyProject.MyForms).GetProperties().Where(Function(w) w.CanWrite)
            wl.SetValue(BELVATEC.My.MyProject.Forms, Nothing)
        Next
    End Sub

    ''' <summary>Lines of a shared table in ..\Baza, as 002 ships it.</summary>
    Private Shared Function Baza(plik As String) As String()
        ' The path is relative to the startup folder: the tables must sit in a Baza folder beside
        ' the test output folder.
        Return File.ReadAllLines(Path.Combine(Application.StartupPath, "..", "Baza", plik))
    End Function

    ''' <summary>The first number of a table line.</summary>
    Private Shared Function Liczba(linia As String) As Single
        ' Splits on spaces and commas, drops empty pieces and parses the first one with the
        ' invariant culture, so a dot decimal reads the same under any locale. For example, "
        ' 12.5, 3" gives 12.5.
        Return Single.Parse(linia.Split({" "c, ","c}, StringSplitOptions.RemoveEmptyEntries)(0), Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Shared Function Otwarte(Of T As Form)() As T
        ' Closed dialogs stay in OpenForms only hidden, so only a visible form counts. If none is
        ' visible, the result is Nothing, which is what the Assert.Null checks rely on.
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
    End Function

    ''' <summary>Scheme, then supports and sheet (2010, positive, S250) up to the loads form.</summary>
    Private Function DoObciazen() As Belkawz_dane
        ' Dalej on the scheme builds the nodes and shows BP_Danebc. The sheet picker's answers
        ' must be registered before cmdDalej_4, which opens it modally. They choose the first
        ' sheet and the first thickness.
        Schemat.cmdDalej.PerformClick()
        Dim dane = Otwarte(Of BP_Danebc)()
        dane.Text1_1.Text = "100"
        dane.rbt2010.Checked = True
        dane.rb250.Checked = True
        dane.Ukladopt_1.Checked = True
        dane.chkCiezarwla.Checked = True
        Wybblachy = Gdy(Of BP_Wybblachy)(Sub(f)
                                             f.icbBlachy.SelectedIndex = 0
                                             f.cmbGrubosci.SelectedIndex = 0
                                             f.cmdDalej.PerformClick()
                                         End Sub)
        dane.cmdDalej_4.PerformClick()
        Return Otwarte(Of Belkawz_dane)()
    End Function
    ''' <summary>
    ''' The list returned by Gdy for the sheet picker. A test checks that the picker opened exactly
    ''' once.
    ''' </summary>
    Private Wybblachy As List(Of BP_Wybblachy)

    ''' <summary>Adds one load through Belka_qc as typed (kN/m², mm, factor).</summary>
    Private Sub Dodaj(obc As Belkawz_dane, q1 As String, q2 As String, x1 As String, x2 As String, wsp As String)
        ' The Belka_qc answers must be set up before cmdDodaj, which raises Ile_qc and then blocks
        ' in ShowDialog. Typed as "2.0", "3.0" with factor "1.5", the design values become 3.0 and
        ' 4.5.
        Gdy(Of Belka_qc)(Sub(f)
                             f.Text1_0.Text = q1
                             f.Text1_1.Text = q2
                             f.Text2_0.Text = x1
                             f.Text2_1.Text = x2
                             f.Text3.Text = wsp
                             f.cmdOK.PerformClick()
                         End Sub)
        obc.cmdDodaj.PerformClick()
    End Sub

    <Fact>
    Public Sub Schemat_Dalej_budujeWezlyIOtwieraDanePodpor()
        ' Two 3000 mm spans give 3 supports and 3 nodes (at 0, 3 and 6 m), a total of 6000 mm, and
        ' a support code of 1 at every node.
        Schemat.cmdDalej.PerformClick()

        Assert.False(Schemat.Visible)
        Assert.NotNull(Otwarte(Of BP_Danebc)())
        Assert.Equal(3, CInt(Lpd))
        Assert.Equal(3, CInt(Liczba_wezlowK))
        Assert.Equal(6000.0!, TotalLbw)
        Assert.Equal({1, 1, 1}, {Podpar(1), Podpar(2), Podpar(3)})
    End Sub

    <Fact>
    Public Sub Schemat_zakladIWspornik_dajaWezlyZakladuIPodwojnaSztywnosc()
        ' A 500 mm left overhang moves support 2 to 3500 mm. The lap there reaches 300 mm left and
        ' 400 mm right, so it runs from 3200 to 3900 mm, and the end support lands at 6500 mm.
        Schemat.txtWspL.Text = "500"
        Schemat.chkZ_2.Checked = True
        Schemat.txtZl_2.Text = "300"
        Schemat.txtZp_2.Text = "400"
        Schemat.cmdDalej.PerformClick()

        ' Free end 0, support 500, lap 3200 - 3500 - 3900, support 6500.
        Assert.Equal(6, CInt(Liczba_wezlowK))
        Assert.Equal({0.0!, 0.5!, 3.2!, 3.5!, 3.9!, 6.5!}, {Wspol_W(0), Wspol_W(1), Wspol_W(2), Wspol_W(3), Wspol_W(4), Wspol_W(5)})
        Assert.Equal({2, 2, 1}, {ListaPocZK(3), ListaPocZK(4), ListaPocZK(5)})
        Assert.Equal(1, CInt(Ile_zaK))
        Assert.Equal(2, CInt(NzaK(1)))
        Assert.Equal(-1, CInt(Uzu(1)))
        ' Set by hand because no sheet has been chosen yet. J_el doubles it only on the element
        ' that starts inside the lap (3.2 to 3.5 m).
        Jxbelki = 10
        Assert.Equal(20.0!, Schemat.J_el(3))
        Assert.Equal(10.0!, Schemat.J_el(2))
    End Sub

    <Fact>
    Public Sub Schemat_przesloZerowe_BP_DL14ZNumeremElementu()
        ' A zero span must raise error style 124 with message 24 followed by element number 1. The
        ' scheme stays open, and the supports form never appears.
        Schemat.txtL_1.Text = "0"
        Schemat.cmdDalej.PerformClick()

        Assert.Equal(124, DL14Styl)
        Dim blad = Otwarte(Of BP_DL14)()
        Assert.NotNull(blad)
        Assert.Equal(MsgtxtBl(24) & " 1", blad.Label1.Text)
        Assert.Null(Otwarte(Of BP_Danebc)())
        Assert.True(Schemat.Visible)
    End Sub

    <Fact>
    Public Sub DanePodpor_Wroc_pokazujeSchemat()
        Schemat.cmdDalej.PerformClick()
        ' Back on the supports form must hide it and show the scheme again.
        Otwarte(Of BP_Danebc)().cmdWroc.PerformClick()

        Assert.True(Schemat.Visible)
        Assert.Null(Otwarte(Of BP_Danebc)())
    End Sub

    <Fact>
    Public Sub DanePodpor_Dalej_nosnosciZTablicIObciazenieCiezaremWlasnym()
        ' Obc_od_nowa puts self weight in slot 1 over 0 to TotalLbw / 1000, so 6000 mm gives x2q =
        ' 6.0 m.
        Dim obc = DoObciazen()

        Assert.Single(Wybblachy)
        Assert.NotNull(obc)
        Assert.StartsWith("T35", IdentS)
        ' Sheet 1, first thickness: VR from B2BVR10.dan; PRS1 = q(Lk1) Lk1 / 2000 from B2B10p.dan.
        Assert.Equal(Liczba(Baza("B2BVR10.dan")(0)), VRRd)
        Assert.Equal(Liczba(Baza("B2B10p.dan")(2)) * Liczba(Baza("B2B10.dan")(4)) / 2000, PRS1, 3)
        ' Self weight is load 1 over the whole beam.
        Assert.Equal(1, CInt(Ile_qc))
        Assert.Equal(gk(1), q1c(1))
        Assert.Equal(6.0!, x2q(1))
    End Sub

    <Fact>
    Public Sub DanePodpor_norma2022_pytaOPodporeSkrajna()
        ' Choosing the 2022 standard must ask one extra question (BP7_PodpSkPr) before the sheet
        ' picker. Both answers are registered ahead, and the picker keeps its default choice.
        Schemat.cmdDalej.PerformClick()
        Dim dane = Otwarte(Of BP_Danebc)()
        dane.rbt2022.Checked = True
        Dim podpora = Gdy(Of BP7_PodpSkPr)(Sub(f) f.btnDalej.PerformClick())
        Gdy(Of BP_Wybblachy)(Sub(f) f.cmdDalej.PerformClick())
        dane.cmdDalej_4.PerformClick()

        Assert.Single(podpora)
        Assert.Equal(2022, CInt(Norma))
        Assert.True(R_wRd2022 > 0)
        Assert.NotNull(Otwarte(Of Belkawz_dane)())
    End Sub

    <Fact>
    Public Sub Obciazenia_dodaj_zapisujeWartosciObliczeniowe()
        Dim obc = DoObciazen()
        ' Slot 1 holds self weight, so the first added load is number 2. Its start of 1000 mm is
        ' stored in metres as 1.0.
        Dodaj(obc, "2.0", "3.0", "1000", "2500", "1.5")

        Assert.Equal(2, CInt(Ile_qc))
        Assert.Equal(3.0!, q1chc(2), 4)
        Assert.Equal(4.5!, q2chc(2), 4)
        Assert.Equal(1.0!, x1q(2), 4)
        Assert.True(obc.cmdEdytq.Enabled)
    End Sub

    ''' <summary>
    ''' Each row makes one field invalid and gives the error code expected: negative start 4, end
    ''' beyond 6000 mm 5, factor 2.5 gives 6, start after end 7, negative q2 8.
    ''' </summary>
    <Theory>
    <InlineData("-100", "2500", "1.5", "2.0", 4)>
    <InlineData("1000", "7000", "1.5", "2.0", 5)>
    <InlineData("1000", "2500", "2.5", "2.0", 6)>
    <InlineData("2500", "1000", "1.5", "2.0", 7)>
    <InlineData("1000", "2500", "1.5", "-2.0", 8)>
    Public Sub Obciazenia_dodaj_blednePole_BP_DL14(x1 As String, x2 As String, wsp As String, q2 As String, kod As Integer)
        Dim obc = DoObciazen()
        Dim blad As BP_DL14 = Nothing
        ' The error window is read right after OK, while Belka_qc is still open. The toolbar
        ' button then leaves the dialog, which must undo the count that cmdDodaj raised, so Ile_qc
        ' ends at 1.
        Gdy(Of Belka_qc)(Sub(f)
                             f.Text1_0.Text = "2.0"
                             f.Text1_1.Text = q2
                             f.Text2_0.Text = x1
                             f.Text2_1.Text = x2
                             f.Text3.Text = wsp
                             f.cmdOK.PerformClick()
                             blad = Otwarte(Of BP_DL14)()
                             f.ToolStripButton1.PerformClick()
                         End Sub)
        obc.cmdDodaj.PerformClick()

        Assert.Equal(kod, DL14Styl)
        Assert.NotNull(blad)
        Assert.Equal(MsgtxtBl(kod), blad.Label1.Text)
        Assert.Equal(1, CInt(Ile_qc))
    End Sub

    <Fact>
    Public Sub Obciazenia_tabela_zmieniaIUsuwaZerowe()
        Dim obc = DoObciazen()
        Dodaj(obc, "2.0", "2.0", "0", "6000", "1.5")
        Dodaj(obc, "1.0", "1.0", "0", "3000", "1.5")
        Gdy(Of Belka_edytqc)(Sub(f)
                                 f.Text1_1.Text = "4.0"
                                 f.Text3_1.Text = "4.0"
                                 f.Text1_2.Text = "0"
                                 f.Text3_2.Text = "0"
                                 f.cmdOK.PerformClick()
                             End Sub)
        obc.cmdEdytq.PerformClick()

        Assert.Equal(2, CInt(Ile_qc))
        Assert.Equal(6.0!, q1chc(2), 4)
    End Sub

    <Fact>
    Public Sub Obciazenia_odNowa_zostawiaCiezarWlasny()
        ' Od nowa drops every added load and rebuilds only self weight in slot 1.
        Dim obc = DoObciazen()
        Dodaj(obc, "2.0", "2.0", "0", "6000", "1.5")
        obc.cmdOdNowa.PerformClick()

        Assert.Equal(1, CInt(Ile_qc))
        Assert.Equal(gk(1), q1c(1))
    End Sub

    <Fact>
    Public Sub Obciazenia_Wroc_pokazujeDanePodporIDalejWraca()
        ' Wroc disposes BP_Danebc and shows a new one. The values typed earlier ("100", S250) must
        ' come back from the session values, and the sheet picker runs again before Dalej.
        DoObciazen().cmdWroc.PerformClick()
        Dim dane = Otwarte(Of BP_Danebc)()
        Assert.NotNull(dane)
        Assert.True(dane.cmdDalej_4.Enabled)
        Assert.Equal("100", dane.Text1_1.Text)
        Assert.True(dane.rb250.Checked)

        Gdy(Of BP_Wybblachy)(Sub(f) f.cmdDalej.PerformClick())
        dane.cmdDalej_4.PerformClick()
        Assert.NotNull(Otwarte(Of Belkawz_dane)())
    End Sub

    <Fact>
    Public Sub DanePodpor_WrocPoWyborzeBlachy_schematZnowuDziala()
        ' Back twice, from the loads to the supports and then to the scheme, must leave the
        ' scheme's window enabled and working.
        DoObciazen().cmdWroc.PerformClick()
        Otwarte(Of BP_Danebc)().cmdWroc.PerformClick()

        ' The scheme's window takes input again: Mono keeps a window it disabled for a modal loop
        ' disabled when that dialog ends by Hide.
        Assert.True(Schemat.Visible)
        ' XplatUI is an internal Mono WinForms type, reached by reflection to ask whether the
        ' native window of the scheme is enabled.
        Dim xplat = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUI")
        Assert.True(CBool(xplat.GetMethod("IsEnabled", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Invoke(Nothing, {Schemat.Handle})))
        Schemat.cmdDalej.PerformClick()
        Assert.NotNull(Otwarte(Of BP_Danebc)())
    End Sub

    ''' <summary>Two loads typed in, then Calculate and the full report.</summary>
    Private Function DoRaportu(przycisk As Func(Of BP_WynPyt, Button)) As BP_WynikiBwz2
        ' Design loads 3.0 and 1.5 over the whole 6000 mm, plus self weight. The BP_WynPyt answer
        ' sets DrukBwz; if it stayed at -1, cmdOblicz would stop before showing the report.
        Dim obc = DoObciazen()
        Dodaj(obc, "2.0", "2.0", "0", "6000", "1.5")
        Dodaj(obc, "1.0", "1.0", "0", "6000", "1.5")
        Gdy(Of BP_WynPyt)(Sub(f) przycisk(f).PerformClick())
        obc.cmdOblicz.PerformClick()
        Return Otwarte(Of BP_WynikiBwz2)()
    End Function

    <Fact>
    Public Sub Oblicz_statykaDajeReakcjeBelkiDwuprzeslowejIRaport()
        ' For two equal spans L = 3 m under uniform q: end reactions 3/8 qL, middle 10/8 qL, and
        ' support moment -qL²/8 = -9q/8. With q = 6 that gives 6.75, 22.5 and -6.75. The test
        ' takes the self-weight factor as 1.35.
        Dim raport = DoRaportu(Function(f) f.cmdSzczeg)

        Assert.NotNull(raport)
        ' Uniform design load q = 1.35 g + 3.0 + 1.5 over 2 x 3 m: ends 3/8 qL, middle 10/8 qL.
        Dim q = 1.35! * gk(1) + 4.5!
        Assert.Equal(3 / 8 * q * 3, MG_RE(1, 2), 2)
        Assert.Equal(10 / 8 * q * 3, MG_RE(2, 2), 2)
        Assert.Equal(-q * 9 / 8, MG_SW(2, 5), 2)
        Dim tekst = Wydruk("BP.wyd")
        Assert.Contains(Format(MG_RE(2, 2), "## ##0.00") & " / ", tekst)
        Assert.Contains(Msgtxt(41), tekst)
        ' The print program writes $a2.emf into the folder of W_KK.txt, so its presence shows the
        ' preview ran.
        Assert.True(File.Exists(Path.Combine(Application.StartupPath, "Wykres.png")))
        Assert.True(File.Exists(Path.Combine(Application.StartupPath, "$a2.emf")))
        Assert.NotNull(raport.Picture2.Image)
    End Sub

    <Fact>
    Public Sub Raport_skrocony_iPrzyciski()
        ' Span 1 (4000 mm) deflects most, relative to its length, so the short report names it.
        Schemat.txtL_1.Text = "4000"
        Dim raport = DoRaportu(Function(f) f.cmdSkroc)
        Assert.Equal(1, DrukBwz)
        Dim skrot = Wydruk("BP.wyd")
        Assert.Contains(Msgtxt(30), skrot)
        Assert.Single(skrot.Split({vbCrLf, vbLf}, StringSplitOptions.None).Where(Function(w) w.StartsWith(Msgtxt(58) & "   L/") And w.EndsWith(Msgtxt(60) & "   1")))

        ' Titles, then preview.
        Gdy(Of IXREREN_Pla_Tytul)(Sub(f)
                                      f.Text1_0.Text = "Hala magazynowa"
                                      f.cmdDalej_0.PerformClick()
                                  End Sub)
        raport.ToolStripButton5.PerformClick()
        Assert.Contains("Hala magazynowa", Wydruk("BP1.wyd"))
        Assert.StartsWith("-20,", Wydruk("W_KK.txt"))

        raport.ToolStripButton1.PerformClick()
        Assert.StartsWith("-1,", Wydruk("W_KK.txt"))
        raport.ToolStripButton2.PerformClick()
        Assert.StartsWith("1,", Wydruk("W_KK.txt"))

        ' ToolStripButton4 leaves the report and must bring the loads form back.
        raport.ToolStripButton4.PerformClick()
        Assert.NotNull(Otwarte(Of Belkawz_dane)())
    End Sub
    <Fact>
    Public Sub Raport_zakladyIWsporniki_sprawdzaZakladNadPodpora()
        ' Three spans with a 500 mm left overhang, so the load over 500 + 3 × 3000 = 9500 mm
        ' covers the whole beam. Node 1 is the free end, so element 2 starts at support 1.
        Schemat.cmbLiczbaP.SelectedIndex = 2
        Schemat.txtWspL.Text = "500"
        Schemat.txtL_3.Text = "3000"
        Schemat.chkZ_2.Checked = True
        Schemat.txtZl_2.Text = "300"
        Schemat.txtZp_2.Text = "350"
        Dim obc = DoObciazen()
        Dodaj(obc, "1.0", "1.0", "0", "9500", "1.5")
        Gdy(Of BP_WynPyt)(Sub(f) f.cmdSzczeg.PerformClick())
        obc.cmdOblicz.PerformClick()

        Assert.NotNull(Otwarte(Of BP_WynikiBwz2)())
        ' The overhang carries q = 1.5 + 1.35 g over 0.5 m: M = q 0.5² / 2 over support 1.
        Assert.Equal(-(1.5! + 1.35! * gk(1)) * 0.125!, MG_SW(2, 5), 2)
        Dim tekst = Wydruk("BP.wyd")
        Assert.Contains(Msgtxt(42), tekst)
        Assert.Contains(Msgtxt(44) & " 2", tekst)
        Assert.Contains(Msgtxt(47), tekst)
        Assert.Contains(Msgtxt(43), tekst)
    End Sub

    <Fact>
    Public Sub Raport_skrocony_warunek3DrukujeReakcjePodporyZeWzoru()
        ' Lap over support 2: check 3 is governed by support 3, whose reaction is not the largest.
        Schemat.cmbLiczbaP.SelectedIndex = 2
        Schemat.txtL_1.Text = "4500"
        Schemat.txtL_2.Text = "5000"
        Schemat.txtL_3.Text = "3000"
        Schemat.chkZ_2.Checked = True
        Schemat.txtZl_2.Text = "400"
        Schemat.txtZp_2.Text = "500"
        Dim obc = DoObciazen()
        Dodaj(obc, "2.0", "2.0", "0", "12500", "1.5")
        Gdy(Of BP_WynPyt)(Sub(f) f.cmdSkroc.PerformClick())
        obc.cmdOblicz.PerformClick()

        Dim linie = Wydruk("BP.wyd").Split({vbCrLf, vbLf}, StringSplitOptions.None)
        Dim w = Array.FindIndex(linie, Function(l) l.StartsWith(Msgtxt(44) & " 3   (|"))
        Assert.True(w > 0)
        Assert.StartsWith(Format(MG_RE(3, 2), "## ##0.00") & " / ", linie(w + 2))
    End Sub

    <Theory>
    <InlineData(0, "0", 0)>
    <InlineData(1, "500", 2)>
    Public Sub Raport_skrocony_ugiecieWGoreNazywaPodnoszacySiePrzeslo(indeks As Integer, wspornik As String, przeslo As Integer)
        ' Load on the first 3000 mm only: one span nowhere lifts; of two spans the second lifts,
        ' while the right overhang bends down.
        Schemat.cmbLiczbaP.SelectedIndex = indeks
        Schemat.txtWspP.Text = wspornik
        Dim obc = DoObciazen()
        Dodaj(obc, "2.0", "2.0", "0", "3000", "1.5")
        Gdy(Of BP_WynPyt)(Sub(f) f.cmdSkroc.PerformClick())
        obc.cmdOblicz.PerformClick()

        Dim wiersze = Wydruk("BP.wyd").Split({vbCrLf, vbLf}, StringSplitOptions.None).Where(Function(w) w.StartsWith(Msgtxt(59) & "   L/")).ToList()
        If przeslo = 0 Then
            Assert.Empty(wiersze)
        Else
            Assert.EndsWith(Msgtxt(60) & "   " & przeslo, Assert.Single(wiersze))
        End If
    End Sub

    <Fact>
    Public Sub Raport_pelny_ugiecieWGoreJakWSkroconym()
        ' Load on span 1 of two spans with a right overhang: span 2 lifts, the overhang bends down.
        Schemat.cmbLiczbaP.SelectedIndex = 1
        Schemat.txtWspP.Text = "500"
        Dim obc = DoObciazen()
        Dodaj(obc, "2.0", "2.0", "0", "3000", "1.5")
        Dim wiersz = Function(przycisk As Func(Of BP_WynPyt, Button)) As String
                         Gdy(Of BP_WynPyt)(Sub(f) przycisk(f).PerformClick())
                         obc.cmdOblicz.PerformClick()
                         Otwarte(Of BP_WynikiBwz2)().ToolStripButton4.PerformClick()
                         Return Assert.Single(Wydruk("BP.wyd").Split({vbCrLf, vbLf}, StringSplitOptions.None).Where(Function(w) w.StartsWith(Msgtxt(59) & "   L/ -")))
                     End Function
        Dim skrocony = wiersz(Function(f) f.cmdSkroc)
        Assert.StartsWith(wiersz(Function(f) f.cmdSzczeg) & "   ", skrocony)
    End Sub

    ''' <summary>Lines of the full report for a load of 2.0 x 1.5 over the whole beam.</summary>
    Private Function RaportPelny(dlugosc As String) As String()
        ' The length passed must equal the whole beam length for the load to cover the whole beam.
        Dim obc = DoObciazen()
        Dodaj(obc, "2.0", "2.0", "0", dlugosc, "1.5")
        Gdy(Of BP_WynPyt)(Sub(f) f.cmdSzczeg.PerformClick())
        obc.cmdOblicz.PerformClick()
        Return Wydruk("BP.wyd").Split({vbCrLf, vbLf}, StringSplitOptions.None)
    End Function

    <Fact>
    Public Sub Raport_pelny_grubszaBlachaNadWspornikiem_warunek1JedenWierszZJejNosnoscia()
        ' The 500 mm overhang makes the beam 6500 mm long. The thicker sheet on span 1 must give
        ' support 1 a single row ending with that sheet's capacity PRW1GB.
        Schemat.txtWspL.Text = "500"
        Schemat.chkGB_1.Checked = True
        Dim wiersze = RaportPelny("6500").Where(Function(w) w.StartsWith(Msgtxt(44) & " 1    ")).ToList()

        Assert.EndsWith(" / " & Format(PRW1GB, "####0.00") & " = ", Assert.Single(wiersze))
    End Sub

    <Fact>
    Public Sub Raport_pelny_grubszaBlachaPrzyUtwierdzeniu_warunek2DrukujePodporeUtwierdzona()
        ' Index 1 fixes the left end. The capacity printed depends on the sign of the moment
        ' there: MR2GB when it is negative, else MR1GB.
        Schemat.cmbKonL.SelectedIndex = 1
        Schemat.chkGB_1.Checked = True
        Dim wiersze = RaportPelny("6000").Where(Function(w) w.StartsWith(Msgtxt(44) & " 1   |")).ToList()

        Assert.Equal(Msgtxt(44) & " 1   |" & Format(MG_SW(1, 5), "## ##0.00") & "| / " & Format(If(MG_SW(1, 5) < 0, MR2GB, MR1GB), "## ##0.00") & " = ", Assert.Single(wiersze))
    End Sub

    <Fact>
    Public Sub Schemat_drugaWarstwa_oknoKoncaZamknieteKrzyzykiem_odznaczaPrzeslo()
        ' Closing the end window with its X must clear the second-layer box it was opened for.
        Dim koniec = Gdy(Of IXREREN_koniec2w)(Sub(f) f.Close())
        Schemat.chkD2_1.Checked = True

        Assert.Single(koniec)
        Assert.False(Schemat.chkD2_1.Checked)
    End Sub

    ''' <summary>
    ''' From the report opens the joints at support 2, as lap (True) or continuity, confirms, and
    ''' takes Next; the joint report BELVATEC_StyWyn is left with Back. Returns B2_St.wyd.
    ''' </summary>
    Private Function Styk(raport As BP_WynikiBwz2, zaklad As Boolean, Optional akcja As Action(Of BELVATEC_Styki) = Nothing) As String
        ' All three dialogs are answered before ToolStripButton6 opens the joint form. The form
        ' confirms support 2, runs the optional action, and then takes Dalej and Wroc. BP.wyd is
        ' not read here, only B2_St.wyd.
        Dim wyniki = Gdy(Of BELVATEC_StyWyn)(Sub(w) w.tbrWroc.PerformClick())
        Gdy(Of IXREREN_DL64)(Sub(f) f.btnWroc.PerformClick())
        Gdy(Of BELVATEC_Styki)(Sub(f)
                                   If zaklad Then f.rbtZaklad.Checked = True Else f.rbtUciagl.Checked = True
                                   f.txbNrpodp.Text = "2"
                                   f.btnPotwierdz.PerformClick()
                                   If akcja IsNot Nothing Then akcja(f)
                                   f.btnDalej.PerformClick()
                                   f.btnWroc.PerformClick()
                               End Sub)
        raport.ToolStripButton6.PerformClick()
        Assert.Single(wyniki)
        Return Wydruk("B2_St.wyd")
    End Function

    <Fact>
    Public Sub Styki_zakladNadPodpora_raportZLacznikiemZKatalogu()
        Schemat.chkZ_2.Checked = True
        Schemat.txtZl_2.Text = "300"
        Schemat.txtZp_2.Text = "300"
        Dim tekst = Styk(DoRaportu(Function(f) f.cmdSzczeg), True)

        Assert.Equal(1, CInt(TypSt))
        Assert.True(Ile_wkr >= 1)
        Assert.Contains(File.ReadAllLines(Path.Combine(Application.StartupPath, "B2_StPL.txt"))(9) & " 2", tekst)
        Assert.Contains(Baza("Laczni1.txt")(2), tekst)
        Assert.Contains(" = " & Format(Nuc(1), "###0.00") & " kN/m", tekst)
    End Sub

    <Fact>
    Public Sub Styki_uciaglenie_raportZLacznikiemUzytkownika()
        ' The user's own fastener (capacity 2.50) is entered in BELVATEC_Lacz, which opens when
        ' the last item of the fastener list is chosen. Continuity is TypSt 0.
        Dim raport = DoRaportu(Function(f) f.cmdSzczeg)
        Dim wlasny = Gdy(Of BELVATEC_Lacz)(Sub(f)
                                               f.txbNosnosc.Text = "2.50"
                                               f.cmdDalej.PerformClick()
                                           End Sub)
        Dim tekst = Styk(raport, False, Sub(f) f.cmbLaczniki.SelectedIndex = f.cmbLaczniki.Items.Count - 1)

        Assert.Single(wlasny)
        Assert.Equal(0, CInt(TypSt))
        Assert.Equal(2.5!, Nos_lacz)
        Assert.Contains(File.ReadAllLines(Path.Combine(Application.StartupPath, "B2_StPL.txt"))(0) & " 2", tekst)
        ' The moment over support 2 of the two equal spans.
        Assert.Equal(MG_SW(2, 5), Muc)
        Assert.Contains(Format(Muc, "###0.00") & " kNm/m", tekst)
    End Sub

    <Fact>
    Public Sub Styki_ostatniaPodporaWewnetrzna_silyTejPodporyILiczbaLacznikow()
        ' Spans 4000, 5000 and 3000, loaded over all 12000 mm. The second Styk call reuses the
        ' same open report and changes the support to 3 before Dalej.
        Schemat.cmbLiczbaP.SelectedIndex = 2
        Schemat.txtL_1.Text = "4000"
        Schemat.txtL_2.Text = "5000"
        Schemat.txtL_3.Text = "3000"
        Dim obc = DoObciazen()
        Dodaj(obc, "6.0", "6.0", "0", "12000", "1.5")
        Gdy(Of BP_WynPyt)(Sub(f) f.cmdSzczeg.PerformClick())
        obc.cmdOblicz.PerformClick()
        ' Support 2 first, then support 3, which starts element 3: its moment and shear, not
        ' support 2's.
        Dim raport = Otwarte(Of BP_WynikiBwz2)()
        Styk(raport, False)
        Dim tekst = Styk(raport, False, Sub(f) f.txbNrpodp.Text = "3")

        Assert.Equal(0, CInt(TypSt))
        Assert.Equal(MG_SW(3, 5), Muc)
        Assert.Equal(MG_SW(3, 3), Quc)
        Assert.NotEqual(MG_SW(2, 5), Muc)
        ' |M| / (0.001 A) + Q sets the count: about 16 / 0.4 + 19 kN/m takes more than the floor
        ' of two fasteners.
        Assert.True(Ile_wkr > 2)
        Assert.Contains(Format(Muc, "###0.00") & " kNm/m", tekst)
    End Sub

    ''' <summary>
    ''' Each row gives a support number and the two values, plus the error code expected from
    ''' IXREREN_DL64. The result window must then never open.
    ''' </summary>
    <Theory>
    <InlineData("1", "300", "270", 8)>
    <InlineData("2", "200", "150", 9)>
    <InlineData("2", "300", "290", 10)>
    Public Sub Styki_bledneDane_IXREREN_DL64(podpora As String, z As String, a As String, kod As Integer)
        Dim raport = DoRaportu(Function(f) f.cmdSzczeg)
        Dim bledy = Gdy(Of IXREREN_DL64)(Sub(f) f.btnWroc.PerformClick())
        Dim wyniki = Gdy(Of BELVATEC_StyWyn)(Sub(w) w.tbrWroc.PerformClick())
        Gdy(Of BELVATEC_Styki)(Sub(f)
                                   f.rbtUciagl.Checked = True
                                   f.txbNrpodp.Text = "2"
                                   f.btnPotwierdz.PerformClick()
                                   f.txbNrpodp.Text = podpora
                                   f.txbZ.Text = z
                                   f.txbA.Text = a
                                   f.btnDalej.PerformClick()
                                   f.btnWroc.PerformClick()
                               End Sub)
        raport.ToolStripButton6.PerformClick()

        Assert.Single(bledy)
        Assert.Equal(kod, DL14Styl)
        Assert.Empty(wyniki)
    End Sub

    <Fact>
    Public Sub StykWydruk_drukIDrukZWyborem()
        ' Both print buttons of the joint report are pressed while it is open. Plain print must
        ' write mode -1 to W_KK.txt, and print with choice mode 1.
        Dim raport = DoRaportu(Function(f) f.cmdSzczeg)
        Dim tryby As New List(Of String)
        Gdy(Of BELVATEC_StyWyn)(Sub(w)
                                    w.tbrDrukuj.PerformClick()
                                    tryby.Add(Wydruk("W_KK.txt"))
                                    w.tbrDrukujw.PerformClick()
                                    tryby.Add(Wydruk("W_KK.txt"))
                                    w.tbrWroc.PerformClick()
                                End Sub)
        Gdy(Of BELVATEC_Styki)(Sub(f)
                                   f.rbtUciagl.Checked = True
                                   f.txbNrpodp.Text = "2"
                                   f.btnPotwierdz.PerformClick()
                                   f.btnDalej.PerformClick()
                                   f.btnWroc.PerformClick()
                               End Sub)
        raport.ToolStripButton6.PerformClick()

        Assert.Equal(2, tryby.Count)
        Assert.StartsWith("-1,", tryby(0))
        Assert.StartsWith("1,", tryby(1))
    End Sub

    <Fact>
    Public Sub Warunek627_pytaOPrzesloIDrukuje()
        ' Three 3000 mm spans loaded over 9000 mm. The 6.27 window opens from Dalej of the span
        ' question, so its answers are registered inside that question's handler.
        Schemat.cmbLiczbaP.SelectedIndex = 2
        Schemat.txtL_3.Text = "3000"
        Dim obc = DoObciazen()
        Dodaj(obc, "2.0", "2.0", "0", "9000", "1.5")
        Gdy(Of BP_WynPyt)(Sub(f) f.cmdSzczeg.PerformClick())
        obc.cmdOblicz.PerformClick()
        Dim raport = Otwarte(Of BP_WynikiBwz2)()
        Dim okno As BP7_F627 = Nothing
        Gdy(Of BP7_Pytanie3)(Sub(q)
                                 q.txbNumer.Text = "2"
                                 Aktywuj(q)
                                 Gdy(Of BP7_F627)(Sub(f)
                                                      okno = f
                                                      f.txbN.Text = "5.0"
                                                      f.btnOdswiez.PerformClick()
                                                      f.btnPrint.PerformClick()
                                                      f.btnExit.PerformClick()
                                                  End Sub)
                                 q.btnDalej.PerformClick()
                             End Sub)
        raport.ToolStripButton7.PerformClick()

        Assert.NotNull(okno)
        Assert.Equal(2, CInt(Nr_prze_edy1))
        ' N_Rd of the first thickness from Param\BP2Par10.dan; M_Ed is the span moment the report found.
        Dim nrd = Format(Liczba(Baza("Param/BP2Par10.dan")(0)), "####0.0")
        Assert.Equal(nrd, okno.Label1.Text)
        Assert.Equal(Format(Mprz627(2), "##0.00"), okno.TextBox1.Text)
        Dim tekst = Wydruk("BP.wyd")
        Assert.Contains(Msgtxt(54) & " (6.27)", tekst)
        Assert.Contains(" = 5.0 / " & nrd & " + ", tekst)
        Assert.Contains(IdentS & "   t= " & Grub & " mm    " & Msgtxt(106), tekst)
        ' Three spans: the support line (M < 0) is printed too.
        Assert.Equal(2, CInt(Kod_przes))
        Assert.Contains(Msgtxt(20) & " M < 0", tekst)
        Assert.Contains(vbLf & "| / M", tekst)
    End Sub

    <Fact>
    Public Sub Styki_drugieOtwarcie_uciaglenieDalejPrzyjete()
        ' The joint form is first left with Wroc alone. A second opening through Styk must still
        ' accept continuity and print its moment.
        Dim raport = DoRaportu(Function(f) f.cmdSzczeg)
        Gdy(Of BELVATEC_Styki)(Sub(f) f.btnWroc.PerformClick())
        raport.ToolStripButton6.PerformClick()

        Dim tekst = Styk(raport, False)
        Assert.Equal(0, CInt(TypSt))
        Assert.Contains(Format(Muc, "###0.00") & " kNm/m", tekst)
    End Sub
End Class
