' STAND-IN for W98_prt.exe, the outside print/preview program that every report of the product
' calls. It is not the real program: it reads the control file W_KK.txt named on its command line
' (line 1 "mode, size, f, f", line 2 the report .wyd, line 3 the header .wyd), draws the lines,
' texts and picture frames of both .wyd drawing scripts onto one white page, and saves that page
' as the preview picture beside W_KK.txt: $a2.emf, and $a1.emf too unless a report draws
' $a1.emf as one of its own pictures. Printing (modes -1 and 1) has no printer here: every mode
' only leaves the picture. The picture is a PNG, which Image.FromFile reads whatever its name.
Module Program
    Const Skala As Single = 4.0F    ' pixels per mm

    Function Sciezka(p As String) As String
        p = p.Trim()
        If Path.DirectorySeparatorChar = "/"c Then p = p.Replace("\", "/")
        Return p
    End Function

    Function Liczba(s As String, poprzednia As Single) As Single
        s = s.Trim().Replace("$", "")
        If s = "" Then Return poprzednia
        If s.StartsWith("@") Then Return poprzednia + Val(s.Substring(1))
        Return Val(s)
    End Function

    Function Main(args As String()) As Integer
        If args.Length < 1 Then Return 1
        Dim wkk As String = Sciezka(String.Join(" ", args).Trim(""""c, " "c))
        Dim linie As String() = File.ReadAllLines(wkk)
        Dim pliki As New List(Of String())
        For i = 1 To Math.Min(2, linie.Length - 1)
            Dim p As String = Sciezka(linie(i))
            If File.Exists(p) Then pliki.Add(File.ReadAllLines(p))
        Next
        ' The page is as high as the lowest thing drawn, at least an A4 page.
        Dim wysokosc As Single = 297
        Dim rysujA1 As Boolean = True
        For Each rekordy In pliki
            For k = 0 To rekordy.Length - 1
                Dim pola As String() = rekordy(k).Split(","c)
                If pola.Length > 2 AndAlso (pola(0).Trim() = "1" OrElse pola(0).Trim() = "3" OrElse pola(0).Trim() = "5") Then
                    Dim y As Single = Liczba(pola(2), 0)
                    If pola(0).Trim() = "5" AndAlso pola.Length > 4 Then y += Val(pola(4))
                    If y + 10 > wysokosc Then wysokosc = y + 10
                End If
                If pola(0).Trim() = "5" AndAlso k + 1 < rekordy.Length AndAlso rekordy(k + 1).Trim().EndsWith("$a1.emf", StringComparison.OrdinalIgnoreCase) Then rysujA1 = False
            Next
        Next
        Dim strona As New Bitmap(CInt(180 * Skala), CInt(wysokosc * Skala))
        Using g As Graphics = Graphics.FromImage(strona), pioro As New Pen(Color.Black), czcionka As New Font(FontFamily.GenericSansSerif, 9.0F)
            g.Clear(Color.White)
            For Each rekordy In pliki
                Dim x, y As Single
                Dim k As Integer = 0
                While k < rekordy.Length
                    Dim pola As String() = rekordy(k).Split(","c)
                    Select Case pola(0).Trim()
                        Case "1"            ' line point: x, y, 0 = move, 1 = draw to it
                            If pola.Length > 3 Then
                                Dim nx As Single = Liczba(pola(1), x), ny As Single = Liczba(pola(2), y)
                                If Val(pola(3)) <> 0 Then g.DrawLine(pioro, x * Skala, y * Skala, nx * Skala, ny * Skala)
                                x = nx : y = ny
                            End If
                        Case "3"            ' text at x, y; the text is the next line
                            If pola.Length > 2 AndAlso k + 1 < rekordy.Length Then
                                x = Liczba(pola(1), x) : y = Liczba(pola(2), y)
                                k += 1
                                g.DrawString(rekordy(k), czcionka, Brushes.Black, x * Skala, y * Skala)
                                x += g.MeasureString(rekordy(k), czcionka).Width / Skala
                            End If
                        Case "5"            ' picture x, y, w, h; its path is the next line
                            If pola.Length > 4 AndAlso k + 1 < rekordy.Length Then
                                k += 1
                                Dim r As New RectangleF(Val(pola(1)) * Skala, Val(pola(2)) * Skala, Val(pola(3)) * Skala, Val(pola(4)) * Skala)
                                Dim obraz As String = Sciezka(rekordy(k))
                                Try
                                    Using img As Image = Image.FromFile(obraz)
                                        g.DrawImage(img, r)
                                    End Using
                                Catch ex As Exception
                                End Try
                                g.DrawRectangle(pioro, r.X, r.Y, r.Width, r.Height)
                            End If
                    End Select
                    k += 1
                End While
            Next
        End Using
        Dim folder As String = Path.GetDirectoryName(Path.GetFullPath(wkk))
        strona.Save(Path.Combine(folder, "$a2.emf"), Imaging.ImageFormat.Png)
        If rysujA1 Then strona.Save(Path.Combine(folder, "$a1.emf"), Imaging.ImageFormat.Png)
        Return 0
    End Function
End Module
