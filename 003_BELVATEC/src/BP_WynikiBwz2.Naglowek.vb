' Builds a results page as a text file of layout records that the class writes through the shared
' writer kan. ZapisBwz_dla_W98 drives the whole page: Glowka2 writes the header, Rep_danych writes
' the input data and load table, then the chart images, results, note and footer follow. Akty is
' the shared vertical cursor: each block writes at the current Akty and then advances it, so the
' order of calls fixes the layout. Records starting with 3 are followed by a line of text, and
' records starting with 5 are followed by an image path. kan is left open between calls and is
' closed only at the end of ZapisBwz_dla_W98.
Partial Public Class BP_WynikiBwz2
    Inherits System.Windows.Forms.Form

    Private Sub ZapisBwz_dla_W98()
        Dim b As Single, aa As String
        Dim graf As Integer
        ' rob3max is cleared before any output so that later result routines start from zero.
        rob3max = 0
        ' Glowka2 must run first, because it creates kan on BP.wyd and leaves it open for every
        ' later write.
        Glowka2()

        ' The data section starts at 24, below the header frame, which Glowka2 draws down to 15.
        Akty = 24
        Rep_danych()

        'wykres
        graf = Ile_qc - 2 : If graf < 0 Then graf = 0
        kan.WriteLine("5,5.," & NaszFor(Akty, "##0.0") & ",170.," & NaszFor(13.5 + graf * 2.7, "##0.0"))
        kan.WriteLine(P1S & "\$a1.emf")
        ' The cursor moves past the first image by 30 plus 2 per extra row, then back by 4. With
        ' graf = 3 the net gain is 32 before Wykres.bmp is placed.
        Akty += 30 + (graf * 2)
        Akty -= 4
        kan.WriteLine("5,3.5," & NaszFor(Akty, "##0.0") & ",159.,57.6")
        kan.WriteLine(Application.StartupPath & "\Wykres.bmp")

        ' Wykres.bmp is 57.6 high, so advancing by 60 places the results heading just below it.
        Akty += 60
        kan.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,3.0,5.5,1.,0.,0,0,0,700,5")
        ' The last two characters of Msgtxt(17) are dropped and a colon is appended to form the
        ' heading.
        aa = BP_Module.Left(Msgtxt(17), Len(Msgtxt(17)) - 2) & ":"
        kan.WriteLine(aa)

        ' DrukBwz = 1 selects the short result routines (WynSkroc, Wyniki_UgieS). Any other value
        ' selects the long ones.
        If DrukBwz = 1 Then
            WynSkroc()
            Wyniki_UgieS()
        Else
            WynDlug()
            Wyniki_Ugie()
        End If

        ' iUwaga is set in Rep_danych when the profile identifier contains "*". In that case the
        ' note text Msgtxt(13) is added under the results.
        If iUwaga = 1 Then
            Akty += 4.5 : kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(13))
        End If
        Akty += 5 : kan.WriteLine("3,10.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5") : kan.WriteLine(" ")

        ' Nozka writes the footer while kan is still open. Only after that is the stream closed,
        ' which completes BP.wyd.
        Nozka()
        kan.Close()
    End Sub
    Sub Glowka2()
        Dim Temat As String
        Dim dnia As Date
        Dim vv As Integer

        dnia = Now
        Temat = " "

        ' The same header is written twice. The first pass creates BP1.wyd and closes it, so that
        ' file holds only the header. The second pass leaves kan open on BP.wyd for the caller to
        ' continue writing.
        For vv = 1 To 2
            If vv = 1 Then
                ' Passing False overwrites any existing file, and both files are written as
                ' Unicode text.
                kan = New IO.StreamWriter(P1S & "\BP1.wyd", False, System.Text.Encoding.Unicode)
            Else
                kan = New IO.StreamWriter(P1S & "\BP.wyd", False, System.Text.Encoding.Unicode)
            End If

            kan.WriteLine("18,1")

            ' These records trace the header frame: an outer box 177 wide and 15 high, with a
            ' divider at x = 143 that separates the date column.
            kan.WriteLine("1,178.,0.,0,1")
            kan.WriteLine("1,178.,0.1,1")
            kan.WriteLine("1,0.,0.,0")
            kan.WriteLine("1,177.,0.,1")
            kan.WriteLine("1,177.,15.,1")
            kan.WriteLine("1,0.,15.,1")
            kan.WriteLine("1,0.,0.,1")
            kan.WriteLine("1,143.,15.,0")
            kan.WriteLine("1,143.,0.,1")
            kan.WriteLine("3,145.,8.5,1,1.7,3.5,1.,0.,0,0,0,400,5")
            ' TimeString is trimmed by three characters to drop the seconds, so "14:05:33" prints
            ' as "14:05".
            kan.WriteLine(Format(dnia, "dd/MM/yyyy") + "  " + Mid(TimeString, 1, Len(TimeString) - 3))
            kan.WriteLine("5,1.,1.5,53.0,12.5")
            ' This takes P1S up to its last separator ('\' or '/'), so the logo is read from the
            ' parent folder, e.g. "C:\A\B" gives "C:\A".
            Temat = Mid(P1S, 1, P1S.LastIndexOfAny({"\"c, "/"c}))

            ' Produkt = 0 selects BP2logo.bmp, and any other value selects BP2logo_i.bmp. Both are
            ' read from the parent of P1S.
            If Produkt = 0 Then
                kan.WriteLine(Temat & "\BP2logo.bmp")
            Else
                kan.WriteLine(Temat & "\BP2logo_i.bmp")
            End If

            kan.WriteLine("3,55.,6.,1,2.5,5.,1.,0.,0,0,0,700,5")
            kan.WriteLine(Nagl4)
            kan.WriteLine("3,55.,12.,1,2.5,5.,1.,0.,0,0,0,700,5")
            kan.WriteLine(Nagl6)
            kan.WriteLine("3,150.,14.2,1,1.45,3.,1.,0.,0,0,0,400,5")
            ' Msgtxt(109) is printed with the fixed suffix ": 2.14" in the header's lower right
            ' corner.
            kan.WriteLine(Msgtxt(109) + ": 2.14")
            kan.WriteLine("3,158.,20.,1,1.45,3.,1.,0.,0,0,0,400,5")
            kan.WriteLine("  ")

            If vv = 1 Then kan.Close()
        Next

    End Sub

    Private Sub Rep_danych()
        Dim asz As String
        Dim tekst As String
        Dim suma As Single
        Dim j, yc As Integer

        ' When Jezyk = 3, an extra "8,1" record is written before the data section.
        If Jezyk = 3 Then kan.WriteLine("8,1")
        j = 0

        kan.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,3.,5.5,1.,0.,0,0,0,700,5")
        ' Aktyrys keeps a position just below this heading. It is overwritten later if connector
        ' images are drawn.
        kan.WriteLine(Msgtxt(2)) : Aktyrys = Akty + 3
        Akty += 5
        kan.WriteLine("3,6.," & NaszFor(Akty, "##0.0") & ",1,1.9,4.0,1.,0.,0,0,0,700,5")

        If Not GBjest Then
            asz = IdentS & " x " & Grub
        Else
            asz = IdentS & " x " & Grub & " / " & Grub2
        End If

        ' The profile label is extended for each active variant: a second thickness after "/", a
        ' sum after "/ (", and Grub2w after "//".
        If DWjest Then asz += " / (" & Grub & "+" & Grub3 & ")"
        If D2jest Then asz += " // " + Format(Grub2w, "0.00")

        asz += " mm"
        ' An asterisk in IdentS raises iUwaga. Nothing in this routine clears it, so the note then
        ' prints under the results.
        bUwaga = IdentS.Contains("*")
        If bUwaga Then iUwaga = 1

        kan.WriteLine(asz)
        kan.WriteLine("3,100.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        If Pozytyw Then kan.WriteLine(Msgtxt(6)) Else kan.WriteLine(Msgtxt(7))
        Akty += 5
        kan.WriteLine("3,6.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine(Msgtxt(32) & ":")
        Akty += 5

        If Wspo_l > 0 Then
            kan.WriteLine("3,6.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            ' The last five characters of Msgtxt(68) are cut off before the value is appended.
            ' Msgtxt(69) is treated the same way for the right-hand value.
            kan.WriteLine(Mid(Msgtxt(68), 1, Len(Msgtxt(68)) - 5) & " = " & Format(Wspo_l, "") & " mm")
            Akty += 4.5
        End If

        kan.WriteLine("3,6.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine("L")
        IndexL("1")
        kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine(" = " & Format(Lbw(1), "") & " mm")

        ' Span lengths L1 to L6 share one line, each appended after a comma. From the seventh
        ' span, Akty advances and a new line starts with L7.
        If Liczba_p > 1 Then
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(",   L")
            IndexL("2")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" = " & Format(Lbw(2), "") & " mm")
        End If

        If Liczba_p > 2 Then
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(",   L")
            IndexL("3")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" = " & Format(Lbw(3), "") & " mm")
        End If

        If Liczba_p > 3 Then
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(",   L")
            IndexL("4")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" = " & Format(Lbw(4), "") & " mm")
        End If

        If Liczba_p > 4 Then
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(",   L")
            IndexL("5")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" = " & Format(Lbw(5), "") & " mm")

        End If

        If Liczba_p > 5 Then
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(",   L")
            IndexL("6")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5") : kan.WriteLine(" = " & Format(Lbw(6), "") & " mm")

        End If

        If Liczba_p > 6 Then
            Akty += 4.5
            kan.WriteLine("3,6.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine("L")
            IndexL("7")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" = " & Format(Lbw(7), "") & " mm")

        End If

        If Liczba_p > 7 Then
            kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(",   L")
            IndexL("8")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" = " & Format(Lbw(8), "") & " mm")

        End If

        If Wspo_p > 0 Then
            Akty += 4.5
            kan.WriteLine("3,6.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Mid(Msgtxt(69), 1, Len(Msgtxt(69)) - 5) & " = " & Format(Wspo_p, "") & " mm")
        End If

        Akty += 4.5 : kan.WriteLine("3,6.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
        ' IndexL("sys") attaches the suffix to the "L" just written, the same way the numbered
        ' spans are labelled.
        kan.WriteLine(Msgtxt(37) & "  L ") : IndexL("sys")
        kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine(" = " & NaszFor(TotalLbw, "### ##0") & " mm")

        '======   Zl
        Dim blok As String
        Dim xp As Single = 115
        ' When connectors exist, OznZ.bmp is placed at x = 115, two units above the current
        ' cursor, beside the rows that follow.
        If Ile_zaK > 0 Then
            Aktyrys = Akty - 2
            kan.WriteLine("5," & NaszFor(xp, "###0.0") & "," & NaszFor(Aktyrys, "###0.0") & ",31.,14.8")
            kan.WriteLine(P1S + "\OznZ.bmp")
            xp += 35
        End If

        Akty += 4.5
        If Ile_zaK > 0 Then
            ' Each connector gets its own row showing both lengths, Lzl(1,i) and Lzl(2,i),
            ' labelled with its number from NzaK.
            For i = 1 To Ile_zaK
                blok = Format(NzaK(i), "0")
                kan.WriteLine("3,6.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine(Msgtxt(38) & "  Z'") : IndexL(blok)
                kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine("=" & Format(Lzl(1, i), "###0") & " mm,   Z''") : IndexL(blok)
                kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine("=" & Format(Lzl(2, i), "###0") & " mm")
                Akty += 4.5
            Next
        End If

        '==========   u (wstepny udzial w przejeciu Mzl)
        If Nzu > 0 Then
            j = 0
            Akty += 4.5 : kan.WriteLine("3,6.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            tekst = Msgtxt(81)
            kan.WriteLine(tekst)
            ' j adds up every positive Lzu entry. A Zp entry stays on the same row only while j is
            ' still zero, meaning no earlier length was printed. Otherwise it moves to a new,
            ' indented row.
            For i = 1 To Nzu
                If Lzu(1, i) > 0 Then
                    tekst = "  Zl"
                    blok = Format(Math.Abs(Lzu(2, i)), "0")
                    kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5") : kan.WriteLine(tekst) : IndexL(blok)
                    kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine(" =" & Format(Lzu(1, i), "###0") & " mm")
                    j += Lzu(1, i)
                End If
                If Lzu(2, i) > 0 Then
                    If j = 0 Then
                        tekst = "  Zp"
                        blok = Format(Math.Abs(Lzu(1, i)), "0")
                        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5") : kan.WriteLine(tekst) : IndexL(blok)
                    Else
                        Akty += 4.5 : kan.WriteLine("3,6.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                        tekst = "                     Zp"
                        blok = Format(Math.Abs(Lzu(1, i)), "0")
                        kan.WriteLine(tekst) : IndexL(blok)
                    End If

                    kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine("=" & Format(Lzu(2, i), "###0") & " mm")
                    j += Lzu(2, i)
                End If
            Next i
        End If

        ' Spans flagged in DWtak add their length once more. Spans flagged in D2tak add it once
        ' more plus a tenth. For example, a 3000 mm span with D2tak = 1 adds 3300 to j.
        For i = 1 To Lpd
            If DWtak(i) = 1 Then j += Lbw(i)
            If D2tak(i) = 1 Then j += Lbw(i)
            If D2tak(i) = 1 Then j += 0.1 * Lbw(i)
        Next i
        kan.WriteLine("3,6.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")

        kan.WriteLine(Msgtxt(39) & "    ")
        kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
        ' The total is TotalLbw plus j plus both lengths of every connector. For example, 6000 +
        ' 3300 + (500 + 400) gives 10200 mm.
        suma = TotalLbw + j
        If Ile_zaK > 0 Then
            For i = 1 To Ile_zaK
                suma = suma + Lzl(1, i) + Lzl(2, i)
            Next
        End If
        kan.WriteLine(Format(suma, "### ##0") + " mm")

        Akty += 4.5 : kan.WriteLine("3,6.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
        ' A is printed for the base profile. GB adds aa(2) after a slash, DW adds aa(1)+aa(3), and
        ' D2 adds aa(1)+aa(4) after a double slash. J below follows the same pattern.
        kan.WriteLine("A = " & NaszFor(aa(1), "##0.00"))
        If GBjest Then
            kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" / " & Format(aa(2), "### ### ###.00"))
        End If
        If DWjest Then
            kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" / " & Format(aa(1) + aa(3), "### ### ###.00"))
        End If
        If D2jest Then
            kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" // " & Format(aa(1) + aa(4), "### ### ###.00"))
        End If

        kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine(" cm")
        ' The unit is assembled from pieces: " cm", then Wykladnik with "2" (or "4" for J), then
        ' "/m".
        Wykladnik("2")
        kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine("/m")

        Akty += 4.5
        kan.WriteLine("3,6.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine("J = " & NaszFor(Jxbelki, "### ### ###.0#"))
        If GBjest Then
            kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" / " & Format(Jxbelki2, "### ### ###.0#"))
        End If
        If DWjest Then
            kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" / " & Format(Jxbelki + Jxbelki3, "### ### ###.0#"))
        End If
        If D2jest Then
            kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" // " & Format(Jxbelki + Jxbelki4, "### ### ###.0#"))
        End If

        kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine(" cm")
        Wykladnik("4")
        kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine("/m")


        ' The extra OpisPdpskr block is written only when Norma = 2022.
        If Norma = 2022 Then
            OpisPdpskr()
        End If

        If drub Then
            Akty += 4.5
            kan.WriteLine("3,6.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(BP_Module.Left(Msgtxt(9), Len(Msgtxt(9)) - 4) & ":  " & Format(b, "###0") & " mm")
        End If

        Akty += 5
        kan.WriteLine("3,6.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.2,1.,0.,0,0,0,400,5")
        kan.WriteLine(Msgtxt(33) & " : ")
        ' When Uw_cwl = 1, Msgtxt(78) is followed on the same line by GammaCwla with two decimals
        ' and a closing parenthesis.
        If Uw_cwl = 1 Then
            kan.WriteLine("3,,,1,,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(78) & Format(GammaCwla, " #0.00") & ")")
        End If
        Akty += 4.5

        ' The column headers sit at x = 10, 40, 70, 100 and 130. The units row and the data rows
        ' below use nearby x positions so the values line up under them.
        kan.WriteLine("3,10.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine("q")
        kan.WriteLine("3,,@1.,1,1.25,2.5,1.,0.,0,0,0,400,5")
        kan.WriteLine("a")

        kan.WriteLine("3,40.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine("q")
        kan.WriteLine("3,,@1.,1,1.25,2.5,1.,0.,0,0,0,400,5")
        kan.WriteLine("b")

        kan.WriteLine("3,70.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine("a")
        kan.WriteLine("3,100.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine("b")

        kan.WriteLine("3,130.," & NaszFor(Akty, "##0.0") & ",1,1.9,4.0,1.,0.,0,0,0,400,2")
        kan.WriteLine("g")
        kan.WriteLine("3,,@1.,1,1.25,2.5,1.,0.,0,0,0,400,5")
        kan.WriteLine("f")

        Akty += 4.5
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine("[kN/m2]")
        kan.WriteLine("3,35.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine("[kN/m2]")

        kan.WriteLine("3,68.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine("[mm]")
        kan.WriteLine("3,98.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine("[mm]")

        Akty += 4.1

        ' When GBjest and Uw_cwl = 1 both hold, the table starts at row 2, so row 1 and its
        ' Msgtxt(36) marker are not printed.
        If GBjest And Uw_cwl = 1 Then
            yc = 2
        Else
            yc = 1
        End If

        For i = yc To Ile_qc
            kan.WriteLine("3,7.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Format(q1c(i), "###0.00"))
            kan.WriteLine("3,37.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Format(q2c(i), "###0.00"))

            kan.WriteLine("3,67.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            ' The positions are multiplied by 1000 to match the [mm] header, so 1.2 prints as
            ' 1200.
            kan.WriteLine(Format(x1q(i) * 1000, "####0"))
            kan.WriteLine("3,97.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Format(x2q(i) * 1000, "####0"))

            kan.WriteLine("3,127.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Format(Wspqc(i), "#0.00"))

            If i = 1 And Uw_cwl = 1 Then
                kan.WriteLine("3,140.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine(Msgtxt(36))
            End If

            ' Each load row moves the cursor down by 4.
            Akty += 4
        Next
    End Sub
End Class
