' Drives the IXREREN data form through its search buttons and checks the chosen sheets, their
' thicknesses and utilisations, the report in BP.wyd and the saved BP2B.cfg. Each test starts from
' a new form reading the settings file the constructor writes. Wpisz fills in the scheme and
' inputs, then Wyniki clicks one search button. Dialogs that open during a click are answered by
' handlers passed to Gdy, each set up before the click that opens it, and nested handlers answer a
' dialog opened from inside another. Results are then read from the program's shared globals such
' as NazOK, tOK, WykorzW and WykorzU.
Imports IXREREN
Imports Xunit

''' <summary>
''' Task 0 through the data form and its own buttons, on the shipped sheet tables (spans 1200 to
''' 5200 mm by 400, support widths 60 and 160 mm, thicknesses 0.63, 0.75, 0.88). The expected
''' sheets and utilisations were worked out by hand from those tables.
''' </summary>
<Collection("IXREREN")>
Public Class DaneTests
    Implements IDisposable

    ''' <summary>
    ''' Default instance of the data form; tests that dispose it get a new one from My.Forms on the
    ''' next access.
    ''' </summary>
    Private ReadOnly Okno As IXREREN_Dane

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts with language 1, product 0
    ''' and this 19-line settings file, whose index 17 holds the remembered sheet choice.
    ''' </summary>
    Public Sub New()
        Jezyk = 1
        Produkt = 0
        File.WriteAllLines(Plik("BP2B.cfg"), {"1   KodPrzes", "3000   Rozp_L", "100   szer_b", "2.00   Obc_ob", "1.40   Obc_ch", "2   Ugiecie",
                                              "0  Pozytyw", "Hala", "Dach", "1   Dodaj_cwl", "1.35   g_g", "0   Fire_yes", "80.0   Fire_lim",
                                              "1  S250", "1  S280", "1  S320", "1  S350", "1  Wybr_bl", "1  Wybrtnr"})
        ' Showing the form runs its loading, which fills the controls from the file just written,
        ' as UstawieniaZapisane_iOdczytanePrzyNastepnymOtwarciu checks on a second opening.
        Okno = IXREREN.My.MyProject.Forms.IXREREN_Dane
        Okno.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Cleanup runs before the form is disposed; tests that dispose Okno earlier rely on a
        ' second Dispose being harmless.
        Sprzatnij()
        Okno.Dispose()
    End Sub

    ''' <summary>Picks the static scheme by its picture and types span, width and loads.</summary>
    Private Sub Wpisz(kod As Integer, rozp As String, szer As String, ob As String, ch As String)
        ' kod picks one of the five scheme pictures by zero-based index, so kod 1 clicks
        ' PictureBox2 and kod 4 clicks PictureBox5.
        Klik({Okno.PictureBox1, Okno.PictureBox2, Okno.PictureBox3, Okno.PictureBox4, Okno.PictureBox5}(kod))
        Okno.TextBox3.Text = rozp
        Okno.TextBox4.Text = szer
        Okno.TextBox6.Text = ob
        Okno.TextBox5.Text = ch
    End Sub

    ''' <summary>Clicks the button, goes back from the results it opens; True when they opened.</summary>
    Private Function Wyniki(przycisk As Button) As Boolean
        ' The handler goes in before the click because the results form opens during PerformClick;
        ' its Back button returns to the data form.
        Dim otwarte = Gdy(Of IXREREN_Wyniki)(Sub(f) f.tbrWroc.PerformClick())
        przycisk.PerformClick()
        Sprzatnij()
        ' A search stopped by a warning opens no results, so the count stays 0 and Wyniki gives
        ' False.
        Return otwarte.Count = 1
    End Function

    <Fact>
    Public Sub Najlzejsza_kazdySchemat()
        Dim oczekiwane = {"T80 S250", "T50 S250", "T50 S250", "T50 S250", "T50 S250"}
        For kod = 0 To 4
            Wpisz(kod, "3000", "100", "2.0", "1.4")
            Assert.True(Wyniki(Okno.btnSzukaj1))
            Assert.Equal(oczekiwane(kod), NazOK(ilekka))
            ' 0.63 mm is the thinnest of the three table thicknesses.
            Assert.Equal(0.63!, CSng(tOK(ilekka)))
            Assert.Contains(oczekiwane(kod), Wydruk("BP.wyd"))
            ' The data form stays visible after Back from the results, ready for the next pass of
            ' the loop.
            Assert.True(Okno.Visible)
        Next
        ' Two spans over a 100 mm support: between the 60 and 160 mm tables and between the 2800
        ' and 3200 mm spans.
        Wpisz(1, "3000", "100", "2.0", "1.4")
        Wyniki(Okno.btnSzukaj1)
        Assert.InRange(CSng(WykorzW(ilekka)), 0.947!, 0.949!)
        Assert.InRange(CSng(WykorzU(ilekka)), 0.713!, 0.715!)
    End Sub

    <Fact>
    Public Sub WszystkieBlachy_gatunekS280()
        Wpisz(1, "4000", "100", "2.0", "1.4")
        ' With S250, S320 and S350 unchecked, only S280 sheets may be listed.
        Okno.chkS250.Checked = False
        Okno.chkS320.Checked = False
        Okno.chkS350.Checked = False
        Assert.True(Wyniki(Okno.btnSzukajw))
        ' nrOK counts the listed sheets, numbered from 1, so the five names are read at indices 1
        ' to 5.
        Assert.Equal(5, CInt(nrOK))
        Assert.Equal({"T60 S280", "T80 S280", "T130 S280", "T153 S280", "T160 S280"}, Enumerable.Range(1, 5).Select(Function(k) CStr(NazOK(k))).ToArray())
        Assert.Equal(0.88!, CSng(tOK(1)))
        Dim raport = Wydruk("BP.wyd")
        For k = 1 To 5
            Assert.Contains(CStr(NazOK(k)), raport)
        Next
    End Sub

    ''' <summary>Chooses the third sheet of the list and its second thickness.</summary>
    Private Function Wybrana() As Boolean
        ' SelectedIndex is zero-based: 2 is the third sheet and 1 the second thickness, 0.75 of
        ' 0.63, 0.75 and 0.88 mm.
        Dim wybor = Gdy(Of BP_Wybblachy)(Sub(f)
                                             f.icbBlachy.SelectedIndex = 2
                                             f.cmbGrubosci.SelectedIndex = 1
                                             f.cmdDalej.PerformClick()
                                         End Sub)
        Dim wynik = Wyniki(Okno.btnSzukajwyb)
        ' The chooser must open exactly once for a search with the selected-sheet button.
        Assert.Single(wybor)
        Return wynik
    End Function

    <Fact>
    Public Sub WybranaBlacha_interpolujeRozpietoscISzerokosc()
        ' 3100 mm lies a quarter of the 400 mm step below 3200; 110 mm a half between 60 and 160.
        Wpisz(2, "3100", "110", "2.0", "1.4")
        Assert.True(Wybrana())
        Assert.Equal("T55 S250", Ident)
        Assert.Equal(0.75!, CSng(tOK(1)))
        Assert.InRange(CSng(WykorzW(1)), 0.622!, 0.624!)
        Assert.InRange(CSng(WykorzU(1)), 0.704!, 0.706!)
        Assert.Contains("T55 S250", Wydruk("BP.wyd"))
    End Sub

    <Fact>
    Public Sub WybranaBlacha_nastepneZapisanieDziala_iWyborZapamietany()
        For Each kod In {0, 2, 3}
            Wpisz(kod, "3100", "110", "2.0", "1.4")
            Assert.True(Wybrana(), "wybrana " & kod)
            ' The next search saves the settings through file number 1 again.
            Assert.True(Wyniki(Okno.btnSzukaj1), "najlzejsza " & kod)
            ' Index 17 of BP2B.cfg, written as 1 by the constructor, now holds 3, the third sheet
            ' chosen in Wybrana, kept through the later lightest-sheet search.
            Assert.Equal("3  Wybr_bl", File.ReadAllLines(Plik("BP2B.cfg"))(17))
        Next
    End Sub

    <Fact>
    Public Sub Ostrzezenia_zakresRozpietosciISzerokosci()
        Dim teksty As New List(Of String)
        ' Two spans of 7000 mm make a 14 m sheet; back returns to the data.
        For Each dane In {({"7000", "100"}), ({"3000", "20"})}
            Wpisz(1, dane(0), dane(1), "2.0", "1.4")
            Dim ostrz = Gdy(Of IXREREN_DL14)(Sub(f)
                                                 teksty.Add(f.Label1.Text)
                                                 f.cmdPowrot.PerformClick()
                                             End Sub)
            ' Back on the warning ends the search without results; both the too-long sheet and the
            ' 20 mm width show the same text, Msgtxt(28).
            Assert.False(Wyniki(Okno.btnSzukaj1))
            Assert.Single(ostrz)
        Next
        Assert.Equal({Msgtxt(28), Msgtxt(28)}, teksty.ToArray())
        ' Next on the warning goes on with the search.
        Gdy(Of IXREREN_DL14)(Sub(f) f.cmdDalej_0.PerformClick())
        Assert.True(Wyniki(Okno.btnSzukaj1))
    End Sub

    <Fact>
    Public Sub Ostrzezenia_obciazenieZerowe_wszystkieIWybranaNieSzukaja()
        Dim przed = File.ReadAllLines(Plik("BP2B.cfg"))
        For Each przycisk In {Okno.btnSzukajw, Okno.btnSzukajwyb}
            ' A zero second load in TextBox5 brings the warning whose style DL14StyL is 6.
            Wpisz(1, "3000", "100", "2.0", "0")
            Dim style As New List(Of Integer)
            ' The load warning is answered Back; a second warning would be answered Next.
            Gdy(Of IXREREN_DL14)(Sub(f)
                                     style.Add(DL14StyL)
                                     f.cmdPowrot.PerformClick()
                                     Gdy(Of IXREREN_DL14)(Sub(d)
                                                              style.Add(DL14StyL)
                                                              d.cmdDalej_0.PerformClick()
                                                          End Sub)
                                 End Sub)
            Gdy(Of BP_Wybblachy)(Sub(f) f.cmdDalej.PerformClick())
            Assert.False(Wyniki(przycisk))
            ' A single recorded style means the nested handler never fired: Back on the load
            ' warning ends the search with no second warning.
            Assert.Equal({6}, style.ToArray())
            Assert.True(Okno.Visible)
        Next
        ' A search cancelled at the load warning leaves BP2B.cfg line for line as it was.
        Assert.Equal(przed, File.ReadAllLines(Plik("BP2B.cfg")))
    End Sub

    <Fact>
    Public Sub Ostrzezenia_wybranaBlachaPozaTablicami()
        Dim style As New List(Of Integer)
        ' Each pair lies outside the tables: 5600 above the 5200 mm span, 1000 below 1200, width
        ' 40 below 60 and 200 above 160; they give warning styles 2, 3, 4 and 5 in that order.
        For Each dane In {({"5600", "100"}), ({"1000", "100"}), ({"3000", "40"}), ({"3000", "200"})}
            Wpisz(1, dane(0), dane(1), "2.0", "1.4")
            Gdy(Of IXREREN_DL14)(Sub(f)
                                     style.Add(DL14StyL)
                                     f.cmdPowrot.PerformClick()
                                     ' Back on the warning returns to the sheet chooser, whose own
                                     ' Back then returns to the data form.
                                     Gdy(Of BP_Wybblachy)(Sub(w) w.btnWroc.PerformClick())
                                 End Sub)
            Gdy(Of BP_Wybblachy)(Sub(f) f.cmdDalej.PerformClick())
            Assert.False(Wyniki(Okno.btnSzukajwyb))
            Assert.True(Okno.Visible)
        Next
        Assert.Equal({2, 3, 4, 5}, style.ToArray())
    End Sub

    <Fact>
    Public Sub UstawieniaZapisane_iOdczytanePrzyNastepnymOtwarciu()
        Wpisz(2, "3300", "120", "2.5", "1.8")
        Okno.optUgie300.Checked = True
        Okno.optNegatyw.Checked = True
        Okno.chkFire_yes.Checked = True
        Okno.txbFire_lim.Text = "70"
        Okno.chkS250.Checked = False
        Okno.TextBox1.Text = "Magazyn, hala 2"
        Wyniki(Okno.btnSzukajw)
        ' Disposing ends this instance, so the next My.Forms access builds a new form that must
        ' read the saved settings.
        Okno.Dispose()

        Dim nowe = IXREREN.My.MyProject.Forms.IXREREN_Dane
        nowe.Show()
        ' The chosen scheme picture is marked by a sunken border.
        Assert.Equal(Windows.Forms.BorderStyle.Fixed3D, nowe.PictureBox3.BorderStyle)
        Assert.Equal("3300", nowe.TextBox3.Text)
        Assert.Equal("120", nowe.TextBox4.Text)
        ' The comma is replaced before converting so either decimal separator reads as 2.5; the
        ' last argument compares to three decimals.
        Assert.Equal(2.5!, CSng(nowe.TextBox6.Text.Replace(",", ".")), 3)
        Assert.True(nowe.optUgie300.Checked)
        Assert.True(nowe.optNegatyw.Checked)
        Assert.True(nowe.chkFire_yes.Checked)
        Assert.False(nowe.chkS250.Checked)
        ' Only S250 was unchecked, so S280 stays checked.
        Assert.True(nowe.chkS280.Checked)
        Assert.Equal("Magazyn, hala 2", nowe.TextBox1.Text)
        nowe.Dispose()
    End Sub

    <Fact>
    Public Sub Produkt1_czytaTabliceBazaI()
        ' The data form is disposed first so that the form opened below reads its settings with
        ' Produkt already 1.
        Okno.Dispose()
        Produkt = 1
        ' Product 1 reads MI2B.cfg, given here the same contents as BP2B.cfg.
        File.Copy(Plik("BP2B.cfg"), Plik("MI2B.cfg"), True)
        Dim drugie = IXREREN.My.MyProject.Forms.IXREREN_Dane
        drugie.Show()
        ' The fourth scheme picture is hidden for product 1.
        Assert.False(drugie.PictureBox4.Visible)
        Klik(drugie.PictureBox1)
        drugie.TextBox3.Text = "3000"
        Dim otwarte = Gdy(Of IXREREN_Wyniki)(Sub(f) f.tbrWroc.PerformClick())
        drugie.btnSzukaj1.PerformClick()
        Assert.Single(otwarte)
        Assert.Equal("TR85 S250", NazOK(ilekka))
        drugie.Dispose()
        ' Produkt is shared by the tests; it is set back here, and the constructor also sets it to
        ' 0 for each test.
        Produkt = 0
    End Sub
End Class
