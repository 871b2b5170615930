Imports IXREREN
Imports Xunit

''' <summary>
''' The start screen: languages, task choice, product, task 0 and the way out.
''' </summary>
<Collection("IXREREN")>
Public Class GlowneTests
    Implements IDisposable

    Private ReadOnly Okno As Glowne

    Public Sub New()
        File.WriteAllLines(Plik("B2Main.cfg"), {"0   Jezyk", "0     Zadanie", "0   Produkt"})
        Okno = New Glowne()
        Okno.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Sprzatnij()
        Okno.Dispose()
    End Sub

    <Fact>
    Public Sub Jezyki_napisyIWyborWracaPrzyNastepnymStarcie()
        Dim flagi = {Okno.PictureBox1, Okno.PictureBox2, Okno.PictureBox3, Okno.PictureBox4, Okno.PictureBox5, Okno.PictureBox6, Okno.PictureBox7}
        Dim dalej = {"Dalej  >>", "Next  >>", "Mai departe >>", "Дальше  >>", "Tovább  >>", "Dále  >>", "Ďalej  >>"}
        For j = 0 To 6
            Klik(flagi(j))
            Assert.Equal(dalej(j), Okno.btnDalej.Text)
            Using nastepne As New Glowne()
                nastepne.Show()
                Assert.Equal(dalej(j), nastepne.btnDalej.Text)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub WyborZadania_iProduktu()
        Klik(Okno.Label3)
        Assert.Equal(2, Zad)
        Assert.Equal("NOŚNOŚĆ  BLACH  TRAPEZOWYCH II", Okno.Label1.Text)
        Klik(Okno.Label4)
        Assert.Equal("NOŚNOŚĆ  KASET  ŚCIENNYCH", Okno.Label1.Text)
        Klik(Okno.Label2)
        Assert.Equal(0, Zad)
        Assert.Equal("NOŚNOŚĆ  BLACH  TRAPEZOWYCH I", Okno.Label1.Text)

        Klik(Okno.PictureBoxL)
        Assert.Equal(1, Produkt)
        Klik(Okno.PictureBox1)
        Using nastepne As New Glowne()
            nastepne.Show()
            Assert.Equal(1, Produkt)
        End Using
        Klik(Okno.PictureBoxL)
        Assert.Equal(0, Produkt)
    End Sub

    ''' <summary>
    ''' Clicks the first visible window whose name fits wzor (under Mono each control is a window
    ''' named by its text), waiting up to 30 s for it to show.
    ''' </summary>
    Private Sub KliknijOkno(wzor As String)
        Dim okno As String = ""
        For proba = 1 To 60
            okno = Uruchom("xdotool", "search --onlyvisible --name """ & wzor & """").Trim()
            If okno <> "" Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Assert.NotEqual("", okno)
        Threading.Thread.Sleep(500)
        Uruchom("xdotool", "mousemove --window " & okno.Split(ControlChars.Lf)(0) & " 10 10 click 1")
    End Sub

    ''' <summary>
    ''' Starts IXREREN.exe as its own process in this folder, with this test's start screen hidden so
    ''' that the clicks reach the program's windows.
    ''' </summary>
    Private Function Start() As Process
        Okno.Hide()
        Application.DoEvents()
        Dim program As New ProcessStartInfo("mono", """" & Plik("IXREREN.exe") & """") With {.UseShellExecute = False, .WorkingDirectory = Application.StartupPath}
        program.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(program)
    End Function

    <Fact>
    Public Sub Zadanie0_powrotDajeDzialajacyEkranStartowy()
        File.WriteAllLines(Plik("B2Main.cfg"), {"1   Jezyk", "0     Zadanie", "0   Produkt"})
        Using p = Start()
            ' Task 0 twice, each time back; then task 1 and back; then the way out.
            For Each nazwa In {"^Next  >>$", "^<< Back$", "^Next  >>$", "^<< Back$", "^Wall trays$"}
                KliknijOkno(nazwa)
            Next
            Dim wyjscie = ZamknijGdyOtwarte("^Kasety$")
            KliknijOkno("^Next  >>$")
            Assert.True(wyjscie.Wait(30000))
            ' The start screen's buttons stay on screen while it waits for KasetyK, so the way out
            ' is clicked once KasetyK's window is gone.
            For proba = 1 To 60
                If Uruchom("xdotool", "search --onlyvisible --name ^Kasety$").Trim() = "" Then Exit For
                Threading.Thread.Sleep(500)
            Next
            Threading.Thread.Sleep(1500)
            KliknijOkno("^<<  Exit$")
            Assert.True(p.WaitForExit(20000))
        End Using
    End Sub

    <Fact>
    Public Sub Wyjscie_zapisujeJezykIKonczyProgram()
        File.WriteAllLines(Plik("B2Main.cfg"), {"4   Jezyk", "0     Zadanie", "0   Produkt"})
        Zad = 0
        Using p = Start()
            KliknijOkno("Kil")
            Assert.True(p.WaitForExit(20000))
        End Using
        Assert.Equal({"4   Jezyk", "0     Zadanie", "0   Produkt"}, File.ReadAllLines(Plik("B2Main.cfg")))
    End Sub

    ''' <summary>
    ''' Sends Esc to a module's window once it shows, from a thread of its own, while Glowne waits
    ''' for the module to end.
    ''' </summary>
    Private Function ZamknijGdyOtwarte(tytul As String) As Threading.Tasks.Task
        Return Threading.Tasks.Task.Run(Sub()
                                            Dim okno = Uruchom("xdotool", "search --sync --onlyvisible --name " & tytul).Trim().Split(ControlChars.Lf)(0)
                                            Threading.Thread.Sleep(1000)
                                            Uruchom("xdotool", "windowfocus " & okno & " key Escape")
                                        End Sub)
    End Function

    <Fact>
    Public Sub Zadanie1_uruchamiaKasetyKPoAngielskuDlaJezykaSpozaJegoTrzechIWraca()
        Dim folder = Path.Combine(Application.StartupPath, "Kasety")
        File.Delete(Path.Combine(folder, "Koniec.txt"))
        Klik(Okno.PictureBox4)
        Klik(Okno.Label4)
        Dim wyjscie = ZamknijGdyOtwarte("^Kasety$")
        Okno.btnDalej.PerformClick()
        Assert.True(wyjscie.Wait(30000))
        Assert.StartsWith("1 ", File.ReadAllLines(Path.Combine(folder, "B2Main.cfg"))(0))
        Assert.Equal("1", File.ReadAllText(Path.Combine(folder, "Koniec.txt")).Trim())
        Assert.True(Okno.Visible)
    End Sub

    <Fact>
    Public Sub Zadanie2_uruchamiaBELVATEC4aWWybranymJezykuIWraca()
        Dim folder = Path.Combine(Application.StartupPath, "Modul2")
        File.Delete(Path.Combine(folder, "IXREREN_KontMod2.cfg"))
        Klik(Okno.PictureBox2)
        Klik(Okno.Label3)
        Dim wyjscie = ZamknijGdyOtwarte("Beam.scheme")
        Okno.btnDalej.PerformClick()
        Assert.True(wyjscie.Wait(30000))
        Assert.Equal({"1   Jezyk", "2     Zadanie", "0   Produkt"}, File.ReadAllLines(Path.Combine(folder, "B2Main.cfg")))
        Assert.Equal(1, CInt(File.ReadAllText(Path.Combine(folder, "IXREREN_KontMod2.cfg"))))
        Assert.True(Okno.Visible)
    End Sub

End Class
