' Tests the results window opened from the data form's search button, driving it through its
' toolbar while a timer answer from Gdy runs inside the window's modal loop. Each test registers
' its answers before the click, because the click blocks until the window closes, and then reads
' what the window left behind: the global results, the print files beside the program and the data
' form's state. Dispose stops any answers that never fired and disposes the form, so the next test
' gets a new default instance.
Imports IXREREN
Imports Xunit

''' <summary>
''' The results window that the data form opens: preview and print through W98_prt, titles, back to
''' the data form and end.
''' </summary>
<Collection("IXREREN")>
Public Class WynikiTests
    Implements IDisposable

    Private ReadOnly Okno As IXREREN_Dane

    Public Sub New()
        ' These shared settings persist between tests, so they are reset to 0 before the data form
        ' is fetched and shown.
        Jezyk = 0
        Produkt = 0
        ' The file is rewritten before the form exists, so every test starts from this fixed
        ' content whatever an earlier run left in it.
        File.WriteAllLines(Plik("BP2B.cfg"), {"0   KodPrzes", "3000   Rozp_L", "100   szer_b", "2.00   Obc_ob", "1.40   Obc_ch", "2   Ugiecie",
                                              "0  Pozytyw", "Hala", "Dach", "1   Dodaj_cwl", "1.35   g_g", "0   Fire_yes", "80.0   Fire_lim",
                                              "1  S250", "1  S280", "1  S320", "1  S350", "1  Wybr_bl", "1  Wybrtnr"})
        Okno = IXREREN.My.MyProject.Forms.IXREREN_Dane
        Okno.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Leftover timers must stop first, or an unanswered Gdy could fire on a form that the next
        ' test shows.
        Sprzatnij()
        Okno.Dispose()
    End Sub

    Private Function Tryb() As String
        ' Takes the first comma-separated field of the first line of W_KK.txt.
        Return File.ReadAllLines(Plik("W_KK.txt"))(0).Split(","c)(0)
    End Function

    <Fact>
    Public Sub Wyniki_podgladDrukTytulyPowrotIKoniec()
        Dim tryby As New List(Of String)
        Dim obraz As Drawing.Image = Nothing
        ' Registered before the click, because the results window is modal and the click only
        ' returns once it closes.
        Dim otwarte = Gdy(Of IXREREN_Wyniki)(
            Sub(f)
                ' Recorded once before any print button and once after each, which gives the three
                ' values compared in order below.
                tryby.Add(Tryb())
                obraz = f.PictureBox1.Image
                For Each przycisk In {f.tbrDrukuj, f.tbrDrukujw}
                    przycisk.PerformClick()
                    tryby.Add(Tryb())
                Next
                ' The title dialog opens from the comment button clicked after this, so its answer
                ' has to be waiting already.
                Gdy(Of IXREREN_Pla_Tytul)(Sub(t)
                                              t.Text1_0.Text = "Nowy tytul"
                                              t.cmdDalej_0.PerformClick()
                                          End Sub)
                f.tbrKoment.PerformClick()
                f.tbrWroc.PerformClick()
            End Sub)
        Okno.btnSzukaj1.PerformClick()
        Assert.Single(otwarte)
        Assert.Equal({"-2", "-1", "1"}, tryby.ToArray())
        Assert.NotNull(obraz)
        Assert.Contains("T80 S250", Wydruk("BP.wyd"))
        Assert.Contains(Msgtxt(29), Wydruk("BP.wyd"))
        Assert.Contains("Nowy tytul", Wydruk("BP.wyd"))
        Assert.Contains("Nowy tytul", Wydruk("BP1.wyd"))
        Assert.Equal("Nowy tytul", Okno.TextBox1.Text)
        ' Going back leaves KoniecG at 1 with the data form still visible, while the exit button
        ' in the second run sets it to 0 and hides the form.
        Assert.Equal(1, KoniecG)
        Assert.True(Okno.Visible)

        Dim koniec = Gdy(Of IXREREN_Wyniki)(Sub(f) f.tbrExit.PerformClick())
        Okno.btnSzukaj1.PerformClick()
        Assert.Single(koniec)
        Assert.Equal(0, KoniecG)
        Assert.False(Okno.Visible)
    End Sub

    <Fact>
    Public Sub Wyniki_zadnaBlachaNieSpelnia()
        ' With these two inputs the search finds no passing sheet, so nrOK stays 0 and two toolbar
        ' buttons come up disabled.
        Okno.TextBox6.Text = "40"
        Okno.TextBox5.Text = "30"
        Dim otwarte = Gdy(Of IXREREN_Wyniki)(Sub(f)
                                                 Assert.False(f.tbrStyki.Enabled)
                                                 Assert.False(f.tbr627.Enabled)
                                                 f.tbrWroc.PerformClick()
                                             End Sub)
        Okno.btnSzukaj1.PerformClick()
        Assert.Single(otwarte)
        Assert.Equal(0, CInt(nrOK))
        Assert.Contains(Msgtxt(27), Wydruk("BP.wyd"))
    End Sub
End Class
