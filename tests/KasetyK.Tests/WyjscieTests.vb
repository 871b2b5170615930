Imports KasetyK
Imports Xunit

''' <summary>
''' The way out of the start form ends the process (End), so it is tried on KasetyK.exe started as
''' its own process in this folder, with Esc (the form's cancel button) sent through xdotool.
''' </summary>
<Collection("KasetyK")>
Public Class WyjscieTests

    <Fact>
    Public Sub Wyjscie_zapisujeUstawieniaIMowiEkranowiStartowemuBySiePokazal()
        Dim folder = Application.StartupPath
        Dim cfg = Path.Combine(folder, "BP2Kas.cfg")
        File.WriteAllText(cfg, "0 x" & vbCrLf & "1 x" & vbCrLf & "5000 x" & vbCrLf & "600 x" & vbCrLf &
                          "2.000 1.500 x" & vbCrLf & "1.000 0.700 x" & vbCrLf & "2 x" & vbCrLf & "3 x" & vbCrLf &
                          "4 x" & vbCrLf & "Tytul zapisany" & vbCrLf & "Druga linia" & vbCrLf & "0 0.00 x" & vbCrLf &
                          "3 x" & vbCrLf & "5000 x" & vbCrLf & "5000 x" & vbCrLf & "5000 x" & vbCrLf)
        File.Delete(Path.Combine(folder, "Koniec.txt"))

        Dim program = Process.Start(New ProcessStartInfo("mono", "KasetyK.exe") With {.WorkingDirectory = folder, .UseShellExecute = False})
        Uruchom("xdotool", "search --sync --onlyvisible --name ^Kasety$")
        Threading.Thread.Sleep(1000)
        Uruchom("xdotool", "key Escape")
        Assert.True(program.WaitForExit(20000))

        Assert.Equal(1, CInt(File.ReadAllText(Path.Combine(folder, "Koniec.txt"))))
        Dim zapis = File.ReadAllLines(cfg)
        Assert.Contains("Schema", zapis(1))
        Assert.StartsWith("5000", zapis(2))
        Assert.Contains("Typ_Wym", zapis(7))

        ' The next start shows the saved choices.
        Dim okno = KasetyK.My.MyProject.Forms.Kasety
        okno.Show()
        Try
            Assert.True(okno.optUklad_1.Checked)
            Assert.True(okno.optTypWym_3.Checked)
            Assert.True(okno.optGrub_4.Checked)
            Assert.True(okno.Ugiecieopt_1.Checked)
            Assert.True(okno.optStal_2.Checked)
            Assert.Equal("5 000", okno.Text1_3.Text)
            Assert.Equal("2.00", okno.Text2_3.Text)
            Assert.Equal("Tytul zapisany", okno.Text3_0.Text.Trim())
        Finally
            okno.Dispose()
        End Try
    End Sub
End Class
