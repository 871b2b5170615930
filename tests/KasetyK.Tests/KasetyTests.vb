' Tests each job of the Kasety start form by pressing its buttons against the shipped tables,
' starting from the fixed case set in the constructor. Wyniki arms an answer that closes the
' results dialog, presses the button, checks that exactly one dialog opened and returns the report
' file it wrote. The search results are then read from globals such as Wybr_t, Dobrynr, WykorzW,
' LSt and Szuka. Warnings come through the IXREREN_DL14 dialog, whose style lands in DL14StyL.
' When a warning is refused, the unused results answer stays armed until Sprzatnij.
Imports KasetyK
Imports Xunit

''' <summary>
''' The jobs of the Kasety start form, driven through its own buttons with the shipped tables
''' (600 x 100, S280GD: design capacity 8 M / L² with M = 2.6 kNm/m per mm of thickness).
''' </summary>
<Collection("KasetyK")>
Public Class KasetyTests
    Implements IDisposable

    Private ReadOnly Okno As Kasety

    Public Sub New()
        Okno = KasetyK.My.MyProject.Forms.Kasety
        Okno.Show()
        ' 600 x 100, S280GD, L/150, one span of 4500 mm, pressure 1.2/0.8, suction 1.0/0.7 kN/m².
        Okno.optTypWym_0.Checked = True
        Okno.optStal_1.Checked = True
        Okno.Ugiecieopt_0.Checked = True
        Okno.optUklad_0.Checked = True
        Okno.optGrub_2.Checked = True
        Wpisz("4500", "1.20", "0.80", "1.00", "0.70")
    End Sub

    ''' <summary>
    ''' The arguments are the span in mm, then design and characteristic pressure, then design and
    ''' characteristic suction, all in kN/m².
    ''' </summary>
    Private Sub Wpisz(rozp As String, parcieOb As String, parcieCh As String, ssanieOb As String, ssanieCh As String)
        Okno.Text1_3.Text = rozp
        Okno.Text2_3.Text = parcieOb
        Okno.Text3_3.Text = parcieCh
        Okno.Text2_6.Text = ssanieOb
        Okno.Text3_6.Text = ssanieCh
    End Sub

    ''' <summary>Clicks the button and closes the results dialog it opens; returns its report.</summary>
    Private Function Wyniki(przycisk As Button) As String
        ' The answer has to exist before the click, because the modal dialog blocks PerformClick
        ' until it is closed.
        Dim otwarte = Gdy(Of IXREREN_Kas_Wyniki)(Sub(f) f.Close())
        przycisk.PerformClick()
        Assert.Single(otwarte)
        ' The report is read only after the dialog has closed and PerformClick has returned.
        Return Wydruk("Pla1.wyd")
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Sprzatnij()
        Okno.Dispose()
    End Sub

    <Fact>
    Public Sub MinimalnaGrubosc_bierzePierwszaKtoraNiesie()
        Dim raport = Wyniki(Okno.cmdSzukaj_t_2)
        ' 1.10 mm carries 1.13 kN/m² at 4.5 m, 1.20 mm 1.23: 1.20 mm governs for pressure.
        Assert.Equal(1.2!, CSng(Wybr_t))
        ' Dobrynr is nonzero when a thickness passes: 1 for the thinnest, 0.75 mm, and 0 when none
        ' does, as the next two tests show.
        Assert.Equal(5, CInt(Dobrynr))
        ' Utilisation is load over capacity: 1.2 / 1.23 = 0.976, inside 0.97 to 0.98.
        Assert.InRange(CSng(WykorzW(1)), 0.97!, 0.98!)
        Assert.Contains("t = 1.20 mm", raport)
        Assert.DoesNotContain(Msgtxt(26), raport)
        Assert.True(File.Exists(Path.Combine(Application.StartupPath, "$a1.emf")))
    End Sub

    <Fact>
    Public Sub MinimalnaGrubosc_najciensza_nieMowiZeZadnaNieSpelnia()
        ' At these light loads the thinnest sheet already carries, so the search stops at 0.75 mm
        ' without the failure message.
        Wpisz("4500", "0.30", "0.20", "0.30", "0.20")
        Dim raport = Wyniki(Okno.cmdSzukaj_t_2)
        Assert.Equal(0.75!, CSng(Wybr_t))
        Assert.Equal(1, CInt(Dobrynr))
        Assert.DoesNotContain(Msgtxt(26), raport)
    End Sub

    <Fact>
    Public Sub MinimalnaGrubosc_zadnaNieNiesie_bierzeNajgrubszaIMowiTo()
        ' A design pressure of 9.00 is beyond every thickness, so the search falls back to the
        ' thickest, 1.25 mm, sets Dobrynr to 0 and adds message 26 to the report.
        Wpisz("4500", "9.00", "8.00", "1.00", "0.70")
        Dim raport = Wyniki(Okno.cmdSzukaj_t_2)
        Assert.Equal(1.25!, CSng(Wybr_t))
        Assert.Equal(0, CInt(Dobrynr))
        Assert.Contains(Msgtxt(26), raport)
    End Sub

    <Fact>
    Public Sub OptymalnaRozpietosc_najdluzszaKtoraNiesie()
        Dim raport = Wyniki(Okno.cmdSzukaj_L_2)
        ' 1.00 mm carries 1.30 kN/m² at 4.0 m and 1.03 at 4.5 m; 1.2 is reached at 4.18 m.
        Assert.Equal(1, CInt(Szuka))
        ' The span comes back in mm, and the report prints it in metres to three decimals.
        Assert.Equal(4180.0!, CSng(LSt(1)))
        Assert.Equal(1.0!, CSng(Wybr_t))
        ' At the longest carrying span the governing utilisation sits just under 1.
        Assert.InRange(CSng(WykorzW(1)), 0.99!, 1.0!)
        ' The other pressure check and both suction checks must also hold at that span.
        Assert.True(CSng(WykorzW(2)) <= 1 And CSng(WykorzU(1)) <= 1 And CSng(WykorzU(2)) <= 1)
        Assert.Contains("L = 4.180 m", raport)
        Assert.DoesNotContain(Msgtxt(27), raport)
    End Sub

    <Fact>
    Public Sub OptymalnaRozpietosc_zadnaNieNiesie()
        Wpisz("4500", "9.00", "8.00", "1.00", "0.70")
        Dim raport = Wyniki(Okno.cmdSzukaj_L_2)
        Assert.Equal(0, CInt(Dobrynr))
        Assert.Contains(Msgtxt(27), raport)
    End Sub

    <Fact>
    Public Sub SprawdzKasete_wykorzystanieNaRozpietosciZEkranu()
        ' Checking the chosen sheet uses the span on screen, and no search takes place.
        Dim raport = Wyniki(Okno.cmdWybrane_2)
        ' 1.00 mm at 4.5 m carries 1.027 kN/m²: 1.2 / 1.027 = 116.8 %.
        Assert.Equal(3, CInt(Szuka))
        Assert.Equal(4500.0!, CSng(LSt(1)))
        Assert.InRange(CSng(WykorzW(1)), 1.168!, 1.169!)
        ' The utilisation is over 100 %, so no sheet is marked as passing.
        Assert.Equal(0, CInt(Dobrynr))
        Assert.Contains("116.8%", raport)
    End Sub

    <Fact>
    Public Sub SprawdzKasete_nierowneRozpietosci()
        ' Two unequal spans: the first stays 4500 mm from the constructor, and the second is set
        ' to 4400 mm.
        Okno.optUklad_1.Checked = True
        Okno.chkRowneL_0.Checked = False
        Okno.Text1_1.Text = "4400"
        Dim raport = Wyniki(Okno.cmdWybrane_2)
        ' Within 3 %: checked at the longer span, every span listed, whole percentages.
        Assert.Equal(300, CInt(Szuka))
        Assert.Equal(4500.0!, CSng(L))
        Assert.Contains("L1 = 4.500 m", raport)
        Assert.Contains("L2 = 4.400 m", raport)

        ' 4500 against 3000 mm is far beyond the 3 % limit, so a style 4 warning appears.
        ' Returning from it means the results dialog never opens and its answer stays armed until
        ' Dispose.
        Okno.Text1_1.Text = "3000"
        Dim ostrzezenie = Gdy(Of IXREREN_DL14)(Sub(f) f.cmdPowrot.PerformClick())
        Dim okienko = Gdy(Of IXREREN_Kas_Wyniki)(Sub(f) f.Close())
        Okno.cmdWybrane_2.PerformClick()
        Assert.Single(ostrzezenie)
        Assert.Equal(4, CInt(DL14StyL))
        Assert.Empty(okienko)
    End Sub

    ''' <summary>
    ''' True when the control, drawn without its border, shows both dark and light pixels: its text
    ''' stands out from its background.
    ''' </summary>
    Private Function Czytelny(c As Control) As Boolean
        ' A 3-pixel margin is skipped so the border does not count. Brightness under 0.3 counts as
        ' dark and over 0.7 as light, and both must be found.
        Dim ciemne = False, jasne = False
        Using obraz As New Drawing.Bitmap(c.Width, c.Height)
            c.DrawToBitmap(obraz, New Drawing.Rectangle(0, 0, c.Width, c.Height))
            For x = 3 To c.Width - 4
                For y = 3 To c.Height - 4
                    Dim jasnosc = obraz.GetPixel(x, y).GetBrightness()
                    ciemne = ciemne Or jasnosc < 0.3
                    jasne = jasne Or jasnosc > 0.7
                Next
            Next
        End Using
        Return ciemne And jasne
    End Function

    <Fact>
    Public Sub Ostrzezenia_rozpietoscPonad8500_pustaRozpietosc_iObliczenioweMniejszeOdCharakterystycznego()
        Dim tekst As String = Nothing
        Dim czytelne As Boolean
        ' Each case gives the span and design pressure, the expected DL14 style and the message
        ' index. 9000 mm is over the span limit and gives style 5 with message 22, while 0.50
        ' below the characteristic 0.80 gives style 6 with message 2.
        For Each przypadek In {({"9000", "1.20"}, 5, 22), ({"4500", "0.50"}, 6, 2)}
            Wpisz(przypadek.Item1(0), przypadek.Item1(1), "0.80", "1.00", "0.70")
            Dim ostrzezenie = Gdy(Of IXREREN_DL14)(Sub(f)
                                                      tekst = f.Label1.Text
                                                      ' The continue button is checked only when the
                                                      ' dialog shows it.
                                                      czytelne = Czytelny(f.Label1) And (Not f.cmdDalej_0.Visible OrElse Czytelny(f.cmdDalej_0))
                                                      f.cmdPowrot.PerformClick()
                                                  End Sub)
            Dim okienko = Gdy(Of IXREREN_Kas_Wyniki)(Sub(f) f.Close())
            Okno.cmdSzukaj_t_2.PerformClick()
            Assert.Single(ostrzezenie)
            Assert.Equal(przypadek.Item2, CInt(DL14StyL))
            Assert.Equal(Msgtxt(przypadek.Item3), tekst)
            Assert.True(czytelne)
            Assert.Empty(okienko)
            ' Clears the unused results answer so it cannot catch the next case's dialog.
            Sprzatnij()
        Next

        ' Continue after the span warning goes on at 8500 mm with the loads on screen: 1.10 mm
        ' carries 0.32 kN/m² there, 1.00 mm 0.29.
        Wpisz("9000", "0.30", "0.20", "0.25", "0.15")
        Dim dalej = Gdy(Of IXREREN_DL14)(Sub(f) f.cmdDalej_0.PerformClick())
        ' The warning answer was armed on the line above, so pressing continue lets the search go
        ' on and the results dialog opens for Wyniki to close.
        Dim raport = Wyniki(Okno.cmdSzukaj_t_2)
        Assert.Single(dalej)
        Assert.Equal(1.1!, CSng(Wybr_t))
        Assert.Contains("L = 8.500 m", raport)
        Assert.Contains("q = 0.30", raport)
        Sprzatnij()

        ' An empty span is refused before any search.
        Wpisz("", "1.20", "0.80", "1.00", "0.70")
        ' No warning is expected here, and the results answer staying empty shows the refusal.
        Dim puste = Gdy(Of IXREREN_Kas_Wyniki)(Sub(f) f.Close())
        Okno.cmdSzukaj_t_2.PerformClick()
        Assert.Empty(puste)
    End Sub

    <Fact>
    Public Sub OknoWynikow_drukPodgladEmfTytulPowrotIWyjscie()
        Dim tryby As New List(Of String)
        Dim otwarte = Gdy(Of IXREREN_Kas_Wyniki)(
            Sub(f)
                ' Here the mode is read only after each of the three buttons, not before them as
                ' well.
                For Each przycisk In {f.tbrDrukuj, f.tbrDrukujw, f.tbrZapiszEMF}
                    przycisk.PerformClick()
                    tryby.Add(File.ReadAllLines(Path.Combine(Application.StartupPath, "W_KK.txt"))(0).Split(","c)(0))
                Next
                Gdy(Of IXREREN_Pla_Tytul)(Sub(t)
                                              t.Text1_0.Text = "Nowy tytul"
                                              t.Text1_1.Text = "Sciana, os A"
                                              t.cmdDalej_0.PerformClick()
                                          End Sub)
                f.tbrKoment.PerformClick()
                f.tbrWroc.PerformClick()
            End Sub)
        Okno.cmdSzukaj_t_2.PerformClick()
        Assert.Single(otwarte)
        Assert.Equal({"-1", "1", "2"}, tryby.ToArray())
        Assert.Equal("Nowy tytul", Okno.Text3_0.Text)
        ' The titles entered in the dialog are written back to the form and into BP2Kas.cfg, which
        ' the next start reads.
        Assert.Contains("Nowy tytul", File.ReadAllText(Path.Combine(Application.StartupPath, "BP2Kas.cfg")))
        Assert.Contains("Nowy tytul", Wydruk("Pla.wyd"))
        Assert.True(Okno.Visible)

        Dim koniec = Gdy(Of IXREREN_Kas_Wyniki)(Sub(f) f.tbrExit.PerformClick())
        Okno.cmdSzukaj_t_2.PerformClick()
        Assert.Single(koniec)
        Assert.False(Okno.Visible)
        ' Exit writes 0 to Koniec.txt and hides the form.
        Assert.Equal(0, CInt(File.ReadAllText(Path.Combine(Application.StartupPath, "Koniec.txt"))))

        ' The next start reads the saved titles back whole, commas included.
        Dim nastepne = KasetyK.My.MyProject.Forms.Kasety
        nastepne.Show()
        Try
            Assert.Equal("Sciana, os A", nastepne.Text4.Text)
        Finally
            nastepne.Dispose()
        End Try
    End Sub
End Class
