Imports BELVATEC
Imports Xunit

''' <summary>
''' Leaving the program ends the process, so it is tried on BELVATEC4a.exe started as its own
''' process in this folder, with Esc (the scheme form's cancel button) sent through xdotool.
''' </summary>
<Collection("BELVATEC")>
Public Class WyjscieTests

    <Fact>
    Public Sub Koniec_mowiEkranowiStartowemuBySiePokazal()
        Dim folder = Application.StartupPath
        Dim kont = Path.Combine(folder, "IXREREN_KontMod2.cfg")
        File.Delete(kont)

        Dim program = Process.Start(New ProcessStartInfo("mono", "BELVATEC4a.exe") With {.WorkingDirectory = folder, .UseShellExecute = False})
        Uruchom("xdotool", "search --sync --onlyvisible --name Schemat")
        Threading.Thread.Sleep(1000)
        Uruchom("xdotool", "key Escape")
        Assert.True(program.WaitForExit(20000))

        Assert.Equal(1, CInt(File.ReadAllText(kont)))
    End Sub
End Class
