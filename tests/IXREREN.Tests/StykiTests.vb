' Checks the joints form, its report and the 6.27 check, each reached from the results of a task 0
' lightest-sheet search. The constructor writes the settings file and IXREREN_Lacz.cfg, which
' holds the user's own fastener as a name line and a capacity line. Styk and Warunek627 nest
' handlers passed to Gdy so that each dialog is answered in the order it opens. The results form
' opens the next dialog, that dialog is filled and confirmed, and Back unwinds to the data form.
' Results are then read from the program's shared globals and from the printed files B2_St.wyd,
' BP.wyd and W_KK.txt.
Imports IXREREN
Imports Xunit

''' <summary>
''' The joints and the 6.27 check that the results window opens, for the lightest sheet of two
''' spans of 3000 mm (T50 S250, t = 0.63 mm) or of the lap scheme.
''' </summary>
<Collection("IXREREN")>
Public Class StykiTests
    Implements IDisposable

    ''' <summary>
    ''' Default instance; RaportStyku_drukDrukZWyboremIJezyki disposes it and shows a new one
    ''' through My.Forms.
    ''' </summary>
    Private ReadOnly Okno As IXREREN_Dane

    ''' <summary>
    ''' Language 1 gives the English texts the assertions look for, such as Span 2 and the range
    ''' messages.
    ''' </summary>
    Public Sub New()
        Jezyk = 1
        Produkt = 0
        File.WriteAllLines(Plik("BP2B.cfg"), {"1   KodPrzes", "3000   Rozp_L", "100   szer_b", "2.00   Obc_ob", "1.40   Obc_ch", "2   Ugiecie",
                                              "0  Pozytyw", "Hala", "Dach", "1   Dodaj_cwl", "1.35   g_g", "0   Fire_yes", "80.0   Fire_lim",
                                              "1  S250", "1  S280", "1  S320", "1  S350", "1  Wybr_bl", "1  Wybrtnr"})
        ' The first line is the user fastener's name and the second its capacity;
        ' Styk_lacznikUzytkownika checks the file is rewritten in the same two-line form.
        File.WriteAllLines(Plik("IXREREN_Lacz.cfg"), {"Wkret uzytkownika 6.3", "2.50"})
        Okno = IXREREN.My.MyProject.Forms.IXREREN_Dane
        Okno.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Sprzatnij()
        Okno.Dispose()
    End Sub

    ''' <summary>
    ''' Finds the lightest sheet, opens the joints from the results, lets wpisz fill them in and
    ''' press Next, and answers the report with odpowiedz. True when the report opened.
    ''' </summary>
    Private Function Styk(wpisz As Action(Of IXREREN_Styki), odpowiedz As Action(Of BELVATEC_StyWyn)) As Boolean
        ' Set up first, before any click, since the report opens deep inside the nested clicks
        ' below; after odpowiedz, its Back closes it.
        Dim raport = Gdy(Of BELVATEC_StyWyn)(Sub(r)
                                                 odpowiedz(r)
                                                 r.tbrWroc.PerformClick()
                                             End Sub)
        Gdy(Of IXREREN_Wyniki)(Sub(f)
                                   Gdy(Of IXREREN_Styki)(Sub(s)
                                                             wpisz(s)
                                                             ' Next opens the report while the joints form is
                                                             ' still open, so Back on the joints form runs only
                                                             ' after the report handler has answered.
                                                             s.btnDalej.PerformClick()
                                                             s.btnWroc.PerformClick()
                                                         End Sub)
                                   ' The joints open from the results toolbar; Back from the
                                   ' results then returns to the data form.
                                   f.tbrStyki.PerformClick()
                                   f.tbrWroc.PerformClick()
                               End Sub)
        ' This one click drives the whole chain set up above.
        Okno.btnSzukaj1.PerformClick()
        ' A range message stops the joints at Next, so no report opens and Styk gives False.
        Return raport.Count = 1
    End Function

    <Fact>
    Public Sub Styk_lacznikZKatalogu()
        Dim lista As New List(Of String)
        Assert.True(Styk(Sub(s)
                             ' The list is copied before the selection so the assertions can count
                             ' the offered fasteners.
                             lista.AddRange(s.cmbLaczniki.Items.Cast(Of Object).Select(Function(o) o.ToString()))
                             s.cmbLaczniki.SelectedIndex = 0
                         End Sub, Sub(r)
                                  End Sub))
        ' Only the first catalogue fastener fits S250 and 0.63 mm; the user's comes last.
        Assert.Equal(2, lista.Count)
        Assert.Equal("T50 S250", Nazwa_profilu)
        Assert.Equal(0.63!, Grubot)
        ' Capacity compared to three decimals.
        Assert.Equal(1.51!, Nos_lacz, 3)
        Dim tekst = Wydruk("B2_St.wyd")
        Assert.Contains("Wkret samowiercacy 4.8 x 20", tekst)
        Assert.Contains("Continuity joint at support no. 2", tekst)
        ' Ile_wkr is read after the run, so the printed count must match the global.
        Assert.Contains("Number of fasteners on each side of the joint:  " & Ile_wkr, tekst)
    End Sub

    <Fact>
    Public Sub Styk_lacznikUzytkownika()
        Assert.True(Styk(Sub(s)
                             ' The last item is the user's fastener; picking it opens
                             ' BELVATEC_Lacz filled from IXREREN_Lacz.cfg.
                             s.cmbLaczniki.SelectedIndex = s.cmbLaczniki.Items.Count - 1
                             Gdy(Of BELVATEC_Lacz)(Sub(l)
                                                       Assert.Equal("Wkret uzytkownika 6.3", l.txbNazwa.Text)
                                                       l.txbNazwa.Text = "Moj wkret"
                                                       l.txbNosnosc.Text = "3.2"
                                                       l.cmdDalej.PerformClick()
                                                   End Sub)
                         End Sub, Sub(r)
                                  End Sub))
        ' Capacity typed as 3.2 is saved with two decimals, as 3.20, and the report shows it with
        ' kN.
        Assert.Equal({"Moj wkret", "3.20"}, File.ReadAllLines(Plik("IXREREN_Lacz.cfg")))
        Assert.Contains("Moj wkret", Wydruk("B2_St.wyd"))
        Assert.Contains("3.20 kN", Wydruk("B2_St.wyd"))
    End Sub

    <Fact>
    Public Sub Styk_lacznikUzytkownika_nazwaZPrzecinkiemWracaCala()
        Dim zapisany As String() = Nothing
        ' Each call runs a full search and joint; the second call sees in the fastener form what
        ' the first one saved.
        Dim wpisz = Sub(nazwa As String) Styk(Sub(s)
                                                   s.cmbLaczniki.SelectedIndex = s.cmbLaczniki.Items.Count - 1
                                                   Gdy(Of BELVATEC_Lacz)(Sub(l)
                                                                             zapisany = {l.txbNazwa.Text, l.txbNosnosc.Text}
                                                                             l.txbNazwa.Text = nazwa
                                                                             l.txbNosnosc.Text = "3.2"
                                                                             l.cmdDalej.PerformClick()
                                                                         End Sub)
                                               End Sub, Sub(r)
                                                        End Sub)
        wpisz("Wkret, 6.3")
        wpisz("Wkret, 6.3")

        ' zapisany holds the second opening, so the name with its comma and the capacity 3.20 came
        ' back whole from the file.
        Assert.Equal({"Wkret, 6.3", "3.20"}, zapisany)
    End Sub

    <Fact>
    Public Sub Styk_zakresyOdrzuconeZKomunikatem()
        Dim komunikaty As New List(Of String)
        ' Support 3 does not exist on two spans, Z = 50 is below 8 % of L, a = 290 is not 20 below Z = 300.
        For Each dane In {({"3", "300", "270"}), ({"2", "50", "40"}), ({"2", "300", "290"})}
            Assert.False(Styk(Sub(s)
                                  s.txbNrpodp.Text = dane(0)
                                  s.txbZ.Text = dane(1)
                                  s.txbA.Text = dane(2)
                                  Gdy(Of IXREREN_DL64)(Sub(d)
                                                           ' The message label is read only when visible; a
                                                           ' hidden label is recorded as empty, so a missing
                                                           ' message shows in the comparison.
                                                           komunikaty.Add(If(d.Label1.Visible, d.Label1.Text, ""))
                                                           d.btnWroc.PerformClick()
                                                       End Sub)
                              End Sub, Sub(r)
                                       End Sub))
            Sprzatnij()
        Next
        ' For L = 3000 the Z range 240...360 is 8 % and 12 % of L; a must stay at least 20 below
        ' Z, so with Z = 300 the limit is 280 and a = 290 is refused.
        Assert.Equal({"Wrong supprt number!", "Dimension Z should be in a range 240...360 !", "Dimension a is too large !"}, komunikaty.ToArray())
    End Sub

    <Fact>
    Public Sub RaportStyku_drukDrukZWyboremIJezyki()
        Dim tryby As New List(Of String)
        Assert.True(Styk(Sub(s) s.cmbLaczniki.SelectedIndex = 0,
                         Sub(r)
                             ' Both print buttons are pressed in turn, and the first
                             ' comma-separated field of W_KK.txt is read after each.
                             For Each przycisk In {r.tbrDrukuj, r.tbrDrukujw}
                                 przycisk.PerformClick()
                                 tryby.Add(File.ReadAllLines(Plik("W_KK.txt"))(0).Split(","c)(0))
                             Next
                         End Sub))
        ' Plain print writes -1 and print with choice writes 1.
        Assert.Equal({"-1", "1"}, tryby.ToArray())
        ' Czech and Slovak each read their own text file.
        For Each jez In {5, 6}
            Sprzatnij()
            Okno.Dispose()
            ' Jezyk is set before the form opens, so the new form and its report use language 5 or
            ' 6.
            Jezyk = jez
            Dim teksty = Plik(If(jez = 5, "B2_StCZ.txt", "B2_StSK.txt"))
            ' The text file's bytes are kept so it can be put back after the run.
            Dim dawne = File.ReadAllBytes(teksty)
            ' Eleven numbered lines, Jazyk5 1 to Jazyk5 11 for Czech, mark the report text as
            ' coming from this file.
            File.WriteAllLines(teksty, Enumerable.Range(1, 11).Select(Function(n) "Jazyk" & jez & " " & n))
            IXREREN.My.MyProject.Forms.IXREREN_Dane.Show()
            Dim raport = Gdy(Of BELVATEC_StyWyn)(Sub(r) r.tbrWroc.PerformClick())
            Gdy(Of IXREREN_Wyniki)(Sub(f)
                                       Gdy(Of IXREREN_Styki)(Sub(s)
                                                                 s.btnDalej.PerformClick()
                                                                 s.btnWroc.PerformClick()
                                                             End Sub)
                                       f.tbrStyki.PerformClick()
                                       f.tbrWroc.PerformClick()
                                   End Sub)
            IXREREN.My.MyProject.Forms.IXREREN_Dane.btnSzukaj1.PerformClick()
            ' Restored before the assertions, so a failed assertion still leaves the shipped text
            ' file in place.
            File.WriteAllBytes(teksty, dawne)
            Assert.Single(raport)
            Assert.Contains("Jazyk" & jez & " 1 2", Wydruk("B2_St.wyd"))
        Next
    End Sub

    ''' <summary>Opens the 6.27 check from the results for span 2, typed before the user comes back to the window, prints it and closes it.</summary>
    Private Function Warunek627() As IXREREN_F627typ
        Dim okno627 As IXREREN_F627typ = Nothing
        Gdy(Of IXREREN_Wyniki)(Sub(f)
                                   Gdy(Of IXREREN_Pytanie3)(Sub(p)
                                                                ' Span 2 is typed before Aktywuj and Next, and the
                                                                ' 6.27 form shows it as Span 2.
                                                                p.txbNumer.Text = "2"
                                                                Aktywuj(p)
                                                                p.btnDalej.PerformClick()
                                                            End Sub)
                                   Gdy(Of IXREREN_F627typ)(Sub(w)
                                                               ' The form is kept so its labels can be read after
                                                               ' it closes.
                                                               okno627 = w
                                                               w.txbN.Text = "10"
                                                               ' Refresh applies N = 10 before printing, so the
                                                               ' printout shows 10.0 divided by the value in
                                                               ' Label1.
                                                               w.btnOdswiez.PerformClick()
                                                               w.btnPrint.PerformClick()
                                                               w.btnExit.PerformClick()
                                                           End Sub)
                                   f.tbr627.PerformClick()
                                   f.tbrWroc.PerformClick()
                               End Sub)
        Okno.btnSzukaj1.PerformClick()
        Return okno627
    End Function

    <Fact>
    Public Sub Warunek627_obliczenieIWydruk()
        Dim w = Warunek627()
        Assert.NotNull(w)
        Assert.Equal("Span 2", w.lblPrzes.Text)
        ' N_Rd of T50 S250 0.63 from Baza\Param\BP2Par11.dan.
        Dim ncr = File.ReadAllLines(Path.Combine(Application.StartupPath, "Baza", "Param", "BP2Par11.dan"))(0).Split(" "c)(0)
        ' NrParam 11 matches the table number in the file name BP2Par11.dan.
        Assert.Equal(11, NrParam)
        Assert.Equal(ncr, w.Label1.Text.Replace(",", "."))
        ' The 6.27 print writes -1 as the first field of W_KK.txt, as the plain print of the joint
        ' report does.
        Assert.Equal("-1", File.ReadAllLines(Plik("W_KK.txt"))(0).Split(","c)(0))
        Dim tekst = Wydruk("BP.wyd")
        Assert.Contains("Clause (6.27)", tekst)
        Assert.Contains("T50 S250", tekst)
        Assert.Contains(" = 10.0 / " & w.Label1.Text & " + ", tekst)
        ' The sheet, its thickness and its position as the form shows them; two spans print M < 0.
        Assert.Contains(Ident & "   " & w.lblGrub.Text & "    " & Msgtxt(6), tekst)
        Assert.Contains(vbLf & "| / M", tekst)
    End Sub

    <Fact>
    Public Sub Warunek627_zakladBierzeTabliceZNazwy()
        ' PictureBox4 selects the lap scheme before the search.
        Klik(Okno.PictureBox4)
        Assert.NotNull(Warunek627())
        ' Lap-catalogue sheet 2 (T50 S250) is sheet 2 of Naz_Bla.txt: table 11.
        Assert.Equal(2, Nr_wybr_blachy)
        ' The lap scheme reaches the same table 11 as two spans, through the sheet's number in the
        ' lap catalogue.
        Assert.Equal(11, NrParam)
    End Sub
End Class
