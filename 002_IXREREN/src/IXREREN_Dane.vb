' Collects the input for a search over tabulated sheet data, runs the search and hands the matches
' to the results form. On load the form reads the sheet count from a catalogue file and sets
' captions for the language Jezyk. Czytaj_cfg then restores the last inputs and Pokaz_cfg shows
' them. Each search button runs Czytaj_Ekran, which copies the controls into shared fields and
' marks the catalogue positions to examine in StalBla, and then runs Zapisz_cfg and Sprawdz_dlug.
' Two of the buttons then call Szukaj, which opens each marked sheet's files and lets Analsek read
' and test its tables, appending matches to the nrOK-indexed arrays. All file access uses file
' number 1, so Analsek only works while Szukaj holds the right file open and positioned.
Imports System.IO

Public Class IXREREN_Dane
    '__________________________________________
    Private Sub Czytaj_cfg()

        ' Fields are read in the order Zapisz_cfg writes them. Each value is followed by a label
        ' word, which is read into znak and dropped. The Nagl4 and Nagl6 lines have no label and
        ' are read whole, commas included.
        Dim znak As String = ""
        Dim PozytywCfg As Integer

        ' Both branches read the same field sequence and differ only in the file name chosen by
        ' Produkt. A field added to one branch must also be added to the other and to the matching
        ' branch of Zapisz_cfg.
        If Produkt = 0 Then

            FileOpen(1, Application.StartupPath & "\BP2B.cfg", OpenMode.Input)
            Input(1, KodPrzes)
            Input(1, znak)
            Input(1, L)
            Input(1, znak)
            Input(1, b)
            Input(1, znak)
            Input(1, Obc_ob)
            Input(1, znak)
            Input(1, Obc_ch)
            Input(1, znak)
            Input(1, Ugie)
            Input(1, znak)
            Input(1, PozytywCfg)  'czytam 0 lub nic (wtedy true) Pozytyw
            Input(1, znak)
            ' Zapisz_cfg writes 0 for positive and 1 for negative. Any nonzero number read here,
            ' not just 1, selects negative.
            If PozytywCfg = 0 Then
                Pozytyw = True
            Else
                Pozytyw = False
            End If
            Nagl4 = LineInput(1)
            Nagl6 = LineInput(1)
            Input(1, Dodaj_cwl)
            Input(1, znak)
            Input(1, g_g)
            Input(1, znak)

            Input(1, Fire_yes)
            Input(1, znak)
            Input(1, Fire_lim)
            Input(1, znak)
            ' The file keeps the limit as a percentage, so a stored 80.0 becomes 0.8. That is the
            ' divisor Analsek applies to the design load when Fire_yes is nonzero.
            Fire_lim = Fire_lim / 100

            Input(1, StalW(1))
            Input(1, znak)
            Input(1, StalW(2))
            Input(1, znak)
            Input(1, StalW(3))
            Input(1, znak)
            Input(1, StalW(4))
            Input(1, znak)
            Input(1, Wybr_blacha)
            Input(1, znak)
            ' A zero read from the file becomes position 1, so these selections start as 1-based
            ' positions.
            If Wybr_blacha = 0 Then Wybr_blacha = 1
            Input(1, Wybr_tnr)
            Input(1, znak)
            If Wybr_tnr = 0 Then Wybr_tnr = 1

        Else
            FileOpen(1, Application.StartupPath & "\MI2B.cfg", OpenMode.Input)
            Input(1, KodPrzes)
            Input(1, znak)
            Input(1, L)
            Input(1, znak)
            Input(1, b)
            Input(1, znak)
            Input(1, Obc_ob)
            Input(1, znak)
            Input(1, Obc_ch)
            Input(1, znak)
            Input(1, Ugie)
            Input(1, znak)
            Input(1, PozytywCfg)  'czytam 0 lub nic (wtedy true) Pozytyw
            Input(1, znak)
            If PozytywCfg = 0 Then
                Pozytyw = True
            Else
                Pozytyw = False
            End If
            Nagl4 = LineInput(1)
            Nagl6 = LineInput(1)
            Input(1, Dodaj_cwl)
            Input(1, znak)
            Input(1, g_g)
            Input(1, znak)

            Input(1, Fire_yes)
            Input(1, znak)
            Input(1, Fire_lim)
            Input(1, znak)
            Fire_lim = Fire_lim / 100

            Input(1, StalW(1))
            Input(1, znak)
            Input(1, StalW(2))
            Input(1, znak)
            Input(1, StalW(3))
            Input(1, znak)
            Input(1, StalW(4))
            Input(1, znak)
            Input(1, Wybr_blacha)
            Input(1, znak)
            If Wybr_blacha = 0 Then Wybr_blacha = 1
            Input(1, Wybr_tnr)
            Input(1, znak)
            If Wybr_tnr = 0 Then Wybr_tnr = 1
        End If
        FileClose(1)

    End Sub

    '__________________________________________
    Private Sub Czytaj_MsgBla()
        Dim i As Integer
        Dim Jezyk2 As String = " "

        Select Case Jezyk
            Case 0
                Jezyk2 = "pl.txt"
            Case 1
                Jezyk2 = "gb.txt"
            Case 2
                Jezyk2 = "ro.txt"
            Case 3
                Jezyk2 = "ru.txt"
            Case 4
                Jezyk2 = "hu.txt"
            Case 5
                Jezyk2 = "cz.txt"
            Case 6
                Jezyk2 = "sk.txt"
        End Select

        ' The language file is chosen by Jezyk 0 to 6. LineInput fails if the file has fewer than
        ' 48 lines; IXREREN_DL14 reads lines 47 and 48.
        FileOpen(1, Application.StartupPath & "\B2_Bla" & Jezyk2, OpenMode.Input)

        ' Line n of the file goes to Msgtxt(n), so the texts are addressed by their line position.
        ' Inserting a line in the file shifts every later message.
        For i = 1 To 48
            Msgtxt(i) = LineInput(1)
        Next i

        FileClose(1)

    End Sub

    '__________________________________________
    Private Sub Czytaj_MsgBle()
        Dim ip As String = " "

        Select Case Jezyk
            Case 0
                ip = "PL.txt"
            Case 1
                ip = "GB.txt"
            Case 2
                ip = "RO.txt"
            Case 3
                ip = "RU.txt"
            Case 4
                ip = "HU.txt"
            Case 5
                ip = "CZ.txt"
            Case 6
                ip = "SK.txt"
        End Select

        ' This file is resolved under P1S, not under Application.StartupPath as the Bla texts are,
        ' and its language suffix is upper case.
        ip = P1S & "\B2_BlaBle" & ip

        Dim lines() As String
        lines = File.ReadAllLines(ip)
        Dim tr As Integer = 0

        ' Compacts the non-blank lines to the front of the same array. tr is the next write slot
        ' and never passes t, so no unread line is overwritten. Lines from tr onward keep their
        ' old content; for example, A, blank, B becomes A, B, B.
        For t As Integer = 0 To lines.Length - 1
            If lines(t).Trim.Length > 0 Then
                lines(tr) = lines(t)
                tr += 1
            End If
        Next

        ' Only the first ten entries are kept, so blank lines anywhere in the file do not shift
        ' the messages. If fewer than ten lines are non-blank, the tail comes from the leftover
        ' original lines. A file shorter than ten lines makes lines(i - 1) go out of range.
        For i As Integer = 1 To 10
            MsgtxtBle(i) = lines(i - 1)
        Next

        FileClose(1)

    End Sub

    '__________________________________________
    Function NaszFor(ByVal liczba As Single, ByVal a As String) As String
        ' Formats with the given pattern, then turns every comma into a dot, so a culture that
        ' writes 2,50 still produces 2.50. Input treats a comma as a field separator, so a comma
        ' decimal in the cfg file would split one number into two fields.
        Dim wynik As String

        wynik = Format(liczba, a)
        Return Replace(wynik, ",", ".")
    End Function

    '__________________________________________
    Private Sub Analsek(ByVal i As Object, ByRef WykorzWW As Object, ByRef WykorzUU As Object)
        ' Reads one sheet's tables from file number 1, which Szukaj has opened and positioned. It
        ' sets ZnalW(i) to the lowest row index that passes both the design-load test and the
        ' deflection test for the chosen Ugie, or to 0 when none does. WykorzWW and WykorzUU
        ' receive the two utilisation ratios for that row. i is the sheet position and serves only
        ' as the ZnalW index.
        Dim a, bb, c As Single
        Dim j, i2 As Integer
        Dim Lll As Single
        Dim k, l, sp, WUa, WWa As Single
        Dim ru As Single

        ' Each row j holds four runs of Ile_L values: the capacities TabW, then the three
        ' deflection tables Tabugie(1..3), one per Ugie choice. Input reads value by value, so
        ' Ile_t and Ile_L from the sheet header must match the file exactly.
        For j = 1 To IXREREN_Kas_Rama.Ile_t
            For i2 = 1 To IXREREN_Kas_Rama.Ile_L
                Input(1, TabW(j, i2))
            Next i2
            For i2 = 1 To IXREREN_Kas_Rama.Ile_L
                Input(1, Tabugie(1, j, i2))
            Next i2
            For i2 = 1 To IXREREN_Kas_Rama.Ile_L
                Input(1, Tabugie(2, j, i2))
            Next i2
            For i2 = 1 To IXREREN_Kas_Rama.Ile_L
                Input(1, Tabugie(3, j, i2))
            Next i2

        Next j

        ' With width interpolation on, a block of the same shape (4 * Ile_t runs) is skipped and
        ' the next block is read into the R tables. Szukaj steps 8 * Ile_t per width index, so
        ' this read lands on the same scheme's table for width index Nr_bk + 1. InterpoB then
        ' blends it with the Nr_bk table.
        If Spraw_Bost Then
            Przewin(4 * IXREREN_Kas_Rama.Ile_t)
            For j = 1 To IXREREN_Kas_Rama.Ile_t
                For i2 = 1 To IXREREN_Kas_Rama.Ile_L
                    Input(1, TabWR(j, i2))
                Next i2

                For i2 = 1 To IXREREN_Kas_Rama.Ile_L
                    Input(1, TabugieR(1, j, i2))
                Next i2

                For i2 = 1 To IXREREN_Kas_Rama.Ile_L
                    Input(1, TabugieR(2, j, i2))
                Next i2

                For i2 = 1 To IXREREN_Kas_Rama.Ile_L
                    Input(1, TabugieR(3, j, i2))
                Next i2
            Next j
        End If
        ' First search: walk the rows in index order and stop at the first whose capacity reaches
        ' the required design load. The capacity is interpolated between length columns Nr_lk - 1
        ' and Nr_lk and, when Spraw_Bost is set, also between the two width tables.
        ZnalW(i) = 0
        For j = 1 To IXREREN_Kas_Rama.Ile_t
            k = InterpoL(TabW(j, IXREREN_Kas_Rama.Nr_lk), TabW(j, IXREREN_Kas_Rama.Nr_lk - 1), Lk(IXREREN_Kas_Rama.Nr_lk), IXREREN_Kas_Rama.Nr_lk)

            If Spraw_Bost Then
                l = InterpoL(TabWR(j, IXREREN_Kas_Rama.Nr_lk), TabWR(j, IXREREN_Kas_Rama.Nr_lk - 1), Lk(IXREREN_Kas_Rama.Nr_lk), IXREREN_Kas_Rama.Nr_lk)
                a = InterpoB(k, l, IXREREN_Kas_Rama.Nr_bk)
            Else
                a = k
            End If

            ' Fire_obl is 1 without a fire limit. With a limit, the requirement is divided by
            ' Fire_lim, so the row must have spare capacity; for example, Obc_ob 2.0 and Fire_lim
            ' 0.8 require a capacity of at least 2.5.
            If Fire_yes = 0 Then
                Fire_obl = 1
            Else
                Fire_obl = Fire_lim
            End If

            ' The self-weight term is zero unless Dodaj_cwl is 1. Otherwise it is g_g times the
            ' scheme factor WspolCwla times the row's gk. Example: g_g 1.35, KodPrzes 3 (factor
            ' 1.1) and gk 0.1 add 0.1485 to Obc_ob before the fire division.
            If a >= (Obc_ob + Dodaj_cwl * g_g * WspolCwla(KodPrzes) * IXREREN_Kas_Rama.gk(j)) / Fire_obl Then
                ZnalW(i) = j
                Exit For
            End If
        Next j
        ' The second search starts at the row found above, so its result Lll is never smaller than
        ' ZnalW(i). It compares the deflection table selected by Ugie with the characteristic load
        ' plus self weight, using neither g_g nor the fire divisor.
        If ZnalW(i) > 0 Then
            For j = ZnalW(i) To IXREREN_Kas_Rama.Ile_t
                c = InterpoL(Tabugie(Ugie, j, IXREREN_Kas_Rama.Nr_lk), Tabugie(Ugie, j, IXREREN_Kas_Rama.Nr_lk - 1), Lk(IXREREN_Kas_Rama.Nr_lk), IXREREN_Kas_Rama.Nr_lk)
                If Spraw_Bost Then
                    ru = InterpoL(TabugieR(Ugie, j, IXREREN_Kas_Rama.Nr_lk), TabugieR(Ugie, j, IXREREN_Kas_Rama.Nr_lk - 1), Lk(IXREREN_Kas_Rama.Nr_lk), IXREREN_Kas_Rama.Nr_lk)
                    bb = InterpoB(c, ru, IXREREN_Kas_Rama.Nr_bk)
                Else
                    bb = c
                End If
                If bb >= Obc_ch + Dodaj_cwl * WspolCwla(KodPrzes) * IXREREN_Kas_Rama.gk(j) Then
                    Lll = j
                    Exit For
                End If
            Next j
        End If
        ' Lll is a local that stays 0 when the first search failed or when no row met the
        ' deflection test; either way the sheet is rejected. Otherwise the result is the later of
        ' the two rows. Because the loop exited at j = Lll, the values j, bb and gk(j) below all
        ' refer to that row.
        If Lll = 0 Then
            ZnalW(i) = 0
        ElseIf ZnalW(i) <= Lll Then
            ZnalW(i) = Lll
            If Spraw_Bost Then
                WUa = InterpoL(TabW(ZnalW(i), IXREREN_Kas_Rama.Nr_lk), TabW(ZnalW(i), IXREREN_Kas_Rama.Nr_lk - 1), Lk(IXREREN_Kas_Rama.Nr_lk), IXREREN_Kas_Rama.Nr_lk)
                WWa = InterpoL(TabWR(ZnalW(i), IXREREN_Kas_Rama.Nr_lk), TabWR(ZnalW(i), IXREREN_Kas_Rama.Nr_lk - 1), Lk(IXREREN_Kas_Rama.Nr_lk), IXREREN_Kas_Rama.Nr_lk)
                sp = InterpoB(WUa, WWa, IXREREN_Kas_Rama.Nr_bk)  'interpolacja miedzy blachami
                ' Utilisation is the design load with self weight over the chosen row's
                ' interpolated capacity, without the fire divisor. sp repeats the first search's
                ' interpolation for that row.
                WykorzWW = (Obc_ob + Dodaj_cwl * g_g * WspolCwla(KodPrzes) * IXREREN_Kas_Rama.gk(j)) / sp
            Else
                WykorzWW = (Obc_ob + (Dodaj_cwl * g_g * WspolCwla(KodPrzes) * IXREREN_Kas_Rama.gk(j))) / InterpoL(TabW(ZnalW(i), IXREREN_Kas_Rama.Nr_lk), TabW(ZnalW(i), IXREREN_Kas_Rama.Nr_lk - 1), Lk(IXREREN_Kas_Rama.Nr_lk), IXREREN_Kas_Rama.Nr_lk)
            End If
            ' bb is the chosen row's deflection-table value from the second loop, so this ratio is
            ' the characteristic load with self weight over that value.
            WykorzUU = (Obc_ch + Dodaj_cwl * WspolCwla(KodPrzes) * IXREREN_Kas_Rama.gk(j)) / bb
        End If
    End Sub
    '_____________________________________________
    Private Sub Czytaj_Ekran()

        ' Copies the form into the shared fields and builds the StalBla mask that tells Szukaj
        ' which catalogue positions to open. When a load check fails, it shows the dialog, clears
        ' Kontynuacja and returns before the mask is rebuilt, and the callers then stop.
        L = CzytajSng(TextBox3.Text)

        ' b is only taken while the width box is enabled, that is for KodPrzes 1 and 2; otherwise
        ' the previous value stays.
        If TextBox4.Enabled = True Then b = CzytajSng(TextBox4.Text)

        Nagl4 = TextBox1.Text
        Nagl6 = TextBox2.Text

        Obc_ch = CzytajSng(TextBox5.Text)
        Obc_ob = CzytajSng(TextBox6.Text)  'obliczeniowe

        ' Both loads must be at least 0.001. Dialog style 6 reports this failure, and style 7
        ' below reports a design load smaller than the characteristic one.
        If Obc_ch < 0.001 Or Obc_ob < 0.001 Then
            DL14StyL = 6
            IXREREN_DL14.ShowDialog()
            Kontynuacja = False
            Exit Sub
        End If

        If Obc_ob < Obc_ch Then
            DL14StyL = 7
            IXREREN_DL14.ShowDialog()
            Kontynuacja = False
            Exit Sub
        End If

        ' Like b, g_g and Fire_lim are read only while their boxes are enabled, which follows
        ' chkDodaj_cwl and chkFire_yes. Fire_lim is entered in percent and kept as a fraction.
        If txbGammaCwl.Enabled = True Then g_g = CzytajSng(txbGammaCwl.Text)
        If txbFire_lim.Enabled = True Then
            Fire_lim = CzytajSng(txbFire_lim.Text) / 100
        End If

        ' The mask is cleared first, so positions marked in an earlier search are not searched
        ' again.
        For i = 1 To Ile_blach
            StalBla(i) = 0
        Next i

        If chkS250.Checked Then
            StalW(1) = 1
        Else
            StalW(1) = 0
        End If
        If chkS280.Checked Then
            StalW(2) = 1
        Else
            StalW(2) = 0
        End If
        If chkS320.Checked Then
            StalW(3) = 1
        Else
            StalW(3) = 0
        End If
        If chkS350.Checked Then
            StalW(4) = 1
        Else
            StalW(4) = 0
        End If

        Dim ile1 As Integer
        Dim indx1, indx2 As Integer
        Dim indx3, indx4 As Integer

        ' Packs the four grade checkboxes into a bit mask: chkS250 is 1, chkS280 is 2, chkS320 is
        ' 4 and chkS350 is 8. Ticking chkS250, chkS280 and chkS350 gives ile1 = 11.
        ile1 = StalW(1) + 2 * StalW(2) + 4 * StalW(3) + 8 * StalW(4)

        ' With ile1 = 0 the index pairs stay 0, and the fill loop below sets only StalBla(0).
        ' Szukaj's loop starts at 1 and never reads that entry, so no sheet is searched.
        If ile1 = 0 Then
            Wyjscie_Czytaj_ekr = False
        End If

        indx3 = 0
        indx4 = 0

        ' Each grade owns one contiguous run of catalogue positions, and the runs follow the bit
        ' order. Adjacent grades merge into one range indx1..indx2, while a gap needs the second
        ' range indx3..indx4. For Produkt 0 and KodPrzes up to 2 the runs are 1-5, 6-14, 15-26 and
        ' 27-32, so ile1 = 5 marks 1-5 and 15-26.
        If Produkt = 0 Then
            Select Case KodPrzes
                Case Is <= 2

                    Select Case ile1
                        Case 1
                            indx1 = 1
                            indx2 = 5
                        Case 2
                            indx1 = 6
                            indx2 = 14
                        Case 3
                            indx1 = 1
                            indx2 = 14
                        Case 4
                            indx1 = 15
                            indx2 = 26
                        Case 5
                            indx1 = 1
                            indx2 = 5
                            indx3 = 15
                            indx4 = 26
                        Case 6
                            indx1 = 6
                            indx2 = 26
                        Case 7
                            indx1 = 1
                            indx2 = 26
                        Case 8
                            indx1 = 27
                            indx2 = 32
                        Case 9
                            indx1 = 1
                            indx2 = 5
                            indx3 = 27
                            indx4 = 32
                        Case 10
                            indx1 = 6
                            indx2 = 14
                            indx3 = 27
                            indx4 = 32
                        Case 11
                            indx1 = 1
                            indx2 = 14
                            indx3 = 27
                            indx4 = 32
                        Case 12
                            indx1 = 15
                            indx2 = 32
                        Case 13
                            indx1 = 1
                            indx2 = 5
                            indx3 = 15
                            indx4 = 32
                        Case 14
                            indx1 = 6
                            indx2 = 32
                        Case 15
                            indx1 = 1
                            indx2 = 32
                    End Select

                ' For KodPrzes 3 and 4 the runs are 1-4, 5-10, 11-21 and 22-26.
                Case Else
                    Select Case ile1
                        Case 1
                            indx1 = 1
                            indx2 = 4
                        Case 2
                            indx1 = 5
                            indx2 = 10
                        Case 3
                            indx1 = 1
                            indx2 = 10
                        Case 4
                            indx1 = 11
                            indx2 = 21
                        Case 5
                            indx1 = 1
                            indx2 = 4
                            indx3 = 11
                            indx4 = 21
                        Case 6
                            indx1 = 5
                            indx2 = 21
                        Case 7
                            indx1 = 1
                            indx2 = 21
                        Case 8
                            indx1 = 22
                            indx2 = 26
                        Case 9
                            indx1 = 1
                            indx2 = 4
                            indx3 = 22
                            indx4 = 26
                        Case 10
                            indx1 = 5
                            indx2 = 10
                            indx3 = 22
                            indx4 = 26
                        Case 11
                            indx1 = 1
                            indx2 = 10
                            indx3 = 22
                            indx4 = 26
                        Case 12
                            indx1 = 11
                            indx2 = 26
                        Case 13
                            indx1 = 1
                            indx2 = 4
                            indx3 = 11
                            indx4 = 26
                        Case 14
                            indx1 = 5
                            indx2 = 26
                        Case 15
                            indx1 = 1
                            indx2 = 26

                    End Select
            End Select
        Else
            ' For the other product the runs are 1-3, 4-6, 7-13 and 14-17, whatever the KodPrzes.
            Select Case ile1
                Case 1
                    indx1 = 1
                    indx2 = 3
                Case 2
                    indx1 = 4
                    indx2 = 6
                Case 3
                    indx1 = 1
                    indx2 = 6
                Case 4
                    indx1 = 7
                    indx2 = 13
                Case 5
                    indx1 = 1
                    indx2 = 3
                    indx3 = 7
                    indx4 = 13
                Case 6
                    indx1 = 4
                    indx2 = 13
                Case 7
                    indx1 = 1
                    indx2 = 13
                Case 8
                    indx1 = 14
                    indx2 = 17
                Case 9
                    indx1 = 1
                    indx2 = 3
                    indx3 = 14
                    indx4 = 17
                Case 10
                    indx1 = 4
                    indx2 = 6
                    indx3 = 14
                    indx4 = 17
                Case 11
                    indx1 = 1
                    indx2 = 6
                    indx3 = 14
                    indx4 = 17
                Case 12
                    indx1 = 7
                    indx2 = 17
                Case 13
                    indx1 = 1
                    indx2 = 3
                    indx3 = 7
                    indx4 = 17
                Case 14
                    indx1 = 4
                    indx2 = 17
                Case 15
                    indx1 = 1
                    indx2 = 17
            End Select
        End If

        For j = indx1 To indx2
            StalBla(j) = 1
        Next j
        ' indx3 stays 0 unless the ticked grades leave a gap. The second fill therefore runs only
        ' for the non-adjacent combinations 5, 9, 10, 11 and 13.
        If indx3 > 0 Then
            For j = indx3 To indx4
                StalBla(j) = 1
            Next j
        End If

    End Sub
    '__________________________________________
    Private Sub Pokaz_cfg()

        ' Pushes the fields read by Czytaj_cfg onto the controls. Boxes 4 and 5 are made visible
        ' first so that the other product's branch can hide them again.
        PictureBox4.Visible = True
        PictureBox5.Visible = True

        PictureBox1.BorderStyle = BorderStyle.None
        PictureBox2.BorderStyle = BorderStyle.None
        PictureBox3.BorderStyle = BorderStyle.None
        PictureBox4.BorderStyle = BorderStyle.None
        PictureBox5.BorderStyle = BorderStyle.None

        ' The scheme picture matching KodPrzes gets the sunken border. All borders were cleared
        ' just above, so one picture is marked when KodPrzes is in range.
        If Produkt = 0 Then

            Select Case KodPrzes
                Case 0
                    PictureBox1.BorderStyle = BorderStyle.Fixed3D
                Case 1
                    PictureBox2.BorderStyle = BorderStyle.Fixed3D
                Case 2
                    PictureBox3.BorderStyle = BorderStyle.Fixed3D
                Case 3
                    PictureBox4.BorderStyle = BorderStyle.Fixed3D
                Case 4
                    PictureBox5.BorderStyle = BorderStyle.Fixed3D

            End Select
        Else
            ' The other product offers only three schemes, so a stored 3 or 4 is changed to 1 or 2
            ' in KodPrzes itself. That changed value is what Zapisz_cfg later writes.
            If KodPrzes > 2 Then KodPrzes = KodPrzes - 2
            Select Case KodPrzes
                Case 0
                    PictureBox1.BorderStyle = BorderStyle.Fixed3D
                Case 1
                    PictureBox2.BorderStyle = BorderStyle.Fixed3D
                Case 2
                    PictureBox3.BorderStyle = BorderStyle.Fixed3D
            End Select
            PictureBox4.Visible = False
            PictureBox5.Visible = False
        End If

        ' L and b are shown as whole numbers. Int drops the fraction, so 1250.7 is shown as 1250,
        ' and Czytaj_Ekran then reads 1250 back.
        TextBox3.Text = Format(Int(L), "#####0")
        TextBox4.Text = Format(Int(b), "#####0")

        ' Same rule as the picture click handlers: the width box is active only for schemes 1 and
        ' 2, and Czytaj_Ekran reads b only then.
        If KodPrzes = 1 Or KodPrzes = 2 Then
            TextBox4.Enabled = True
            Label9.Enabled = True
        Else
            TextBox4.Enabled = False
            Label9.Enabled = False
        End If

        TextBox5.Text = Format(Obc_ch, "###.000") 'charakterystyczne
        TextBox6.Text = Format(Obc_ob, "###.000") 'obliczeniowe

        ' Setting Checked raises the option handlers when the state changes. They write Ugie and
        ' Pozytyw back with the same values, so the controls and the fields stay in step.
        Select Case Ugie
            Case 1
                optUgie150.Checked = True
            Case 2
                optUgie200.Checked = True
            Case 3
                optUgie300.Checked = True

        End Select

        If Pozytyw Then
            optPozytyw.Checked = True
        Else
            optNegatyw.Checked = True
        End If

        TextBox1.Text = Nagl4
        TextBox2.Text = Nagl6

        txbGammaCwl.Text = Format(g_g, "#0.00")
        ' When the checked state changes, chkDodaj_cwl's handler also sets txbGammaCwl, Label20
        ' and Dodaj_cwl. The explicit Enabled lines cover the case where the state does not
        ' change.
        If Dodaj_cwl = 1 Then
            chkDodaj_cwl.Checked = True
            txbGammaCwl.Enabled = True
        Else
            chkDodaj_cwl.Checked = False
            txbGammaCwl.Enabled = False
        End If

        txbFire_lim.Text = Format(100 * Fire_lim, "##0.0")
        ' With Fire_yes set, btnSzukajwyb is disabled, so the single-sheet check is only offered
        ' without a fire limit.
        If Fire_yes = 0 Then
            chkFire_yes.Checked = False
            txbFire_lim.Enabled = False
            btnSzukajwyb.Enabled = True
        Else
            chkFire_yes.Checked = True
            txbFire_lim.Enabled = True
            btnSzukajwyb.Enabled = False
        End If

        ' StalW holds 1 or 0 per grade and is written by Czytaj_Ekran from these same boxes.
        If StalW(1) = 1 Then chkS250.Checked = True Else chkS250.Checked = False
        If StalW(2) = 1 Then chkS280.Checked = True Else chkS280.Checked = False
        If StalW(3) = 1 Then chkS320.Checked = True Else chkS320.Checked = False
        If StalW(4) = 1 Then chkS350.Checked = True Else chkS350.Checked = False

    End Sub
    '__________________________________________
    Private Sub Szukaj()

        ' Runs the catalogue search for every position marked in StalBla. For each one it reads
        ' the sheet header file, skips sheets whose lengths do not cover L, opens the p or n table
        ' file and finds the length column and width index. It then moves file 1 to the block for
        ' KodPrzes with Przewin and calls Analsek. Matches are appended at nrOK to NazOK, WykorzW,
        ' WykorzU, JminOK, JmaxOK, GOK, tOK, bmax1 and DrukdodL1.
        Dim i, Lj, z As Integer
        Dim CC As String = ""
        Dim znak As String

        If chkFire_yes.Checked Then
            Fire_yes = 1
        Else
            Fire_yes = 0
        End If

        ' Resets the result arrays so entries from an earlier run cannot be reported. A value of
        ' -99 in bmax1 marks a match without a width note.
        For i = 1 To Ile_blach
            bmax1(i) = -99
            bmax2(i) = -99
            bmax3(i) = -99
        Next i

        nrOK = 0
        nrOK2 = 0
        nrOK3 = 0

        For i = 0 To Ile_blach
            ZnalW(i) = 0
            ZnalW2(i) = 0
            ZnalW3(i) = 0
        Next i

        For i = 0 To Ile_blach
            NazOK(i) = ""
            NazOK2(i) = ""
            NazOK3(i) = ""
        Next i

        For i = 0 To Ile_blach
            b_poza(i) = False
        Next i

        For i = 1 To Ile_blach

            ' Positions not marked by Czytaj_Ekran are passed over.
            If StalBla(i) = 0 Then Continue For

            Lj = 0

            ' File names are built from the position plus 9, in two digits: position 1 gives 10
            ' and position 5 gives 14. Schemes 0 to 2 use the folder chosen by Produkt, while
            ' schemes 3 and 4 use the Zaklad folder.
            Select Case KodPrzes
                Case 0, 1, 2

                    If Produkt = 0 Then
                        CC = "\Baza\B2B" & Format(9 + i, "00")
                    Else
                        CC = "\BazaI\B2I" & Format(9 + i, "00")
                    End If

                Case 3, 4
                    CC = "\Zaklad\B2Z" & Format(9 + i, "00")
            End Select

            ' File 1 is closed first in case an earlier pass left it open.
            FileClose(1)
            FileOpen(1, P1S & CC & ".dan", OpenMode.Input)
            Ident = LineInput(1)
            Input(1, IXREREN_Kas_Rama.Ile_t)
            Input(1, IXREREN_Kas_Rama.Ile_L)
            Input(1, IXREREN_Kas_Rama.Ile_b)
            ' Lengths are equally spaced from Lk(1) by krok: Lk(1) 2000, krok 250 and Ile_L 5 give
            ' 2000, 2250, 2500, 2750 and 3000.
            Input(1, Lk(1))
            Input(1, krok)
            For j = 2 To IXREREN_Kas_Rama.Ile_L
                Lk(j) = Lk(j - 1) + krok
            Next j
            For j = 1 To IXREREN_Kas_Rama.Ile_b
                Input(1, bk(j))
            Next j

            ' Each row carries tk and gk. gk is used as the self weight in Analsek and as the
            ' weight compared in btnSzukaj1.
            For j = 1 To IXREREN_Kas_Rama.Ile_t
                Input(1, tk(j))
                Input(1, IXREREN_Kas_Rama.gk(j))
            Next j

            FileClose(1)
            b_poza(i) = False

            ' A sheet whose longest tabulated length is below L is never a match. A sheet whose
            ' shortest length is above L is skipped only in mode 2. In other modes it is kept, and
            ' InfoL records that shortest length for the report.
            If Lk(IXREREN_Kas_Rama.Ile_L) < L Then Continue For

            If Lk(1) > L Then
                If Szuka = 2 Then Continue For
            End If

            InfoL(i) = 0
            If Lk(1) > L Then
                InfoL(i) = Lk(1)
            End If
            z = 4 * IXREREN_Kas_Rama.Ile_t

            If Pozytyw Then
                znak = "p"
            Else
                znak = "n"
            End If

            ' The table file adds p or n to the same base name, depending on Pozytyw. Its first
            ' values are Jmin and Jmax per row, and they are read before Analsek's blocks.
            FileOpen(1, P1S & CC & znak & ".dan", OpenMode.Input)

            For j = 1 To IXREREN_Kas_Rama.Ile_t
                Input(1, IXREREN_Kas_Rama.Jmin(j))
            Next j
            For j = 1 To IXREREN_Kas_Rama.Ile_t
                Input(1, IXREREN_Kas_Rama.Jmax(j))
            Next j

            ' Nr_lk is the first column whose length reaches L. With the grid above and L 2100 it
            ' is 2, so Analsek interpolates between columns 1 and 2. The length check above
            ' ensures such a column exists.
            For j = 1 To IXREREN_Kas_Rama.Ile_L
                If Lk(j) >= L Then
                    IXREREN_Kas_Rama.Nr_lk = j
                    Exit For
                End If
            Next j
            ' Width interpolation starts on and is switched off below when the table cannot
            ' bracket b.
            Spraw_B = True

            ' Only schemes 1 and 2 use the width b. Nr_bk becomes the position of the largest
            ' tabulated width not above b, and b_poza and bmax note when b is off the table or not
            ' exactly on it. For the other schemes Nr_bk keeps its earlier value. Analsek reads it
            ' only when Spraw_Bost is set, and those schemes clear Spraw_Bost.
            If KodPrzes = 1 Or KodPrzes = 2 Then

                If IXREREN_Kas_Rama.Ile_b = 1 Then
                    IXREREN_Kas_Rama.Nr_bk = 1
                    If b = bk(1) Then
                        b_poza(i) = False
                    Else
                        b_poza(i) = True
                        bmax(i) = bk(1)
                    End If
                Else
                    Select Case b
                        Case Is <= bk(1)
                            IXREREN_Kas_Rama.Nr_bk = 1
                            If b = bk(1) Then
                                b_poza(i) = False
                            Else
                                b_poza(i) = True
                                bmax(i) = bk(1)
                            End If

                        Case Is >= bk(IXREREN_Kas_Rama.Ile_b)
                            IXREREN_Kas_Rama.Nr_bk = IXREREN_Kas_Rama.Ile_b
                            b_poza(i) = True
                            bmax(i) = bk(IXREREN_Kas_Rama.Ile_b)

                            If b = bk(IXREREN_Kas_Rama.Ile_b) Then
                                b_poza(i) = False
                            Else
                                b_poza(i) = True
                            End If

                        ' Between the end widths, the loop keeps the last ibb with bk(ibb) <= b.
                        ' With widths 60, 80 and 100 and b 90 that is 2, so the tables for 80 and
                        ' 100 are blended.
                        Case Else
                            IXREREN_Kas_Rama.Nr_bk = 1
                            For ibb = 2 To IXREREN_Kas_Rama.Ile_b
                                If (bk(ibb) <= b) Then
                                    IXREREN_Kas_Rama.Nr_bk = ibb
                                    b_poza(i) = False
                                    bmax(i) = bk(ibb)
                                End If
                            Next ibb

                    End Select

                End If
            End If

            ' Interpolation needs a width after Nr_bk. It is switched off for a single width, for
            ' b below the first width, and for b at or past the last width.
            If IXREREN_Kas_Rama.Ile_b = 1 Then Spraw_B = False
            If b < bk(1) Then Spraw_B = False
            If IXREREN_Kas_Rama.Nr_bk = IXREREN_Kas_Rama.Ile_b Then Spraw_B = False

            ' Przewin moves file 1 past the blocks that come before the one Analsek reads. Each
            ' width index takes 8 * Ile_t, after a leading 4 * Ile_t; scheme 1 reads the first
            ' half of its width's pair and scheme 2 the second half. With Ile_t 10 and Nr_bk 3,
            ' scheme 1 skips 200, scheme 2 skips 240 and scheme 4 skips 40.
            Select Case KodPrzes
                Case 0
                    Spraw_Bost = False
                    Analsek(i, WykorzWW, WykorzUU)
                Case 1
                    Lj = 4 * IXREREN_Kas_Rama.Ile_t
                    If IXREREN_Kas_Rama.Nr_bk > 1 Then
                        Lj = Lj + 8 * IXREREN_Kas_Rama.Ile_t * (IXREREN_Kas_Rama.Nr_bk - 1)
                    End If

                    Przewin(Lj)
                    Spraw_Bost = Spraw_B
                    Analsek(i, WykorzWW, WykorzUU)
                Case 2
                    Lj = 4 * IXREREN_Kas_Rama.Ile_t
                    Lj = Lj + 8 * IXREREN_Kas_Rama.Ile_t * (IXREREN_Kas_Rama.Nr_bk - 1)
                    Lj = Lj + 4 * IXREREN_Kas_Rama.Ile_t

                    Przewin(Lj)
                    Spraw_Bost = Spraw_B
                    Analsek(i, WykorzWW, WykorzUU)
                Case 3
                    Spraw_Bost = False
                    Analsek(i, WykorzWW, WykorzUU)
                Case 4
                    Lj = 4 * IXREREN_Kas_Rama.Ile_t
                    Przewin(Lj)
                    Spraw_Bost = False
                    Analsek(i, WykorzWW, WykorzUU)
            End Select

            FileClose(1)

            ' A match is appended at the next nrOK slot. Row data come from the row ZnalW(i) that
            ' Analsek chose, and the utilisation ratios come from its ByRef outputs.
            If ZnalW(i) > 0 Then

                nrOK += 1 'Kolejna blacha
                NazOK(nrOK) = Ident

                'kolejny przekroj na i-tej blasze
                Znalez = ZnalW(i)

                WykorzW(nrOK) = WykorzWW
                WykorzU(nrOK) = WykorzUU
                JminOK(nrOK) = IXREREN_Kas_Rama.Jmin(Znalez)
                JmaxOK(nrOK) = IXREREN_Kas_Rama.Jmax(Znalez)
                GOK(nrOK) = IXREREN_Kas_Rama.gk(Znalez)
                tOK(nrOK) = tk(Znalez)

                ' bmax1 keeps -99 unless b was off the width table. DrukdodL1 carries the shortest
                ' tabulated length when L was below it, and 0 otherwise.
                If b_poza(i) Then bmax1(nrOK) = bmax(i)
                If (InfoL(i) > 0) Then
                    DrukdodL1(nrOK) = InfoL(i)
                Else
                    DrukdodL1(nrOK) = 0
                End If
            End If
        Next i

        Beep()

    End Sub
    '____________________________________________
    Private Sub Zapisz_cfg()

        ' Writes the fields in the order Czytaj_cfg reads them, each followed by a label word that
        ' the reader discards. Singles go through NaszFor so that their decimal separator is a
        ' dot. Fire_lim is written back as a percentage to match the division by 100 on reading.
        If Produkt = 0 Then

            FileOpen(1, Application.StartupPath & "\BP2B.cfg", OpenMode.Output)
            Print(1, KodPrzes & "   KodPrzes" & vbCrLf)
            Print(1, L & "   Rozp_L" & vbCrLf)
            Print(1, b & "   szer_b" & vbCrLf)
            Print(1, NaszFor(Obc_ob, "#0.00") & "   Obc_ob" & vbCrLf)
            Print(1, NaszFor(Obc_ch, "#0.00") & "   Obc_ch" & vbCrLf)
            Print(1, Ugie & "   Ugiecie" & vbCrLf)

            ' Writes 0 for positive and 1 for negative, as Czytaj_cfg expects.
            If Pozytyw Then
                Print(1, "0  Pozytyw" & vbCrLf)
            Else
                Print(1, "1  Negatyw" & vbCrLf)
            End If

            ' The headings are written without a label because Czytaj_cfg reads them whole with
            ' LineInput.
            Print(1, Nagl4 & vbCrLf)
            Print(1, Nagl6 & vbCrLf)
            Print(1, Dodaj_cwl & "   Dodaj_cwl" & vbCrLf)
            Print(1, NaszFor(g_g, "#0.00") & "   g_g" & vbCrLf)

            Print(1, Fire_yes & "   Fire_yes" & vbCrLf)
            Print(1, NaszFor(100 * Fire_lim, "##0.0") & "   Fire_lim" & vbCrLf)

            Print(1, StalW(1) & "  S250" & vbCrLf)
            Print(1, StalW(2) & "  S280" & vbCrLf)
            Print(1, StalW(3) & "  S320" & vbCrLf)
            Print(1, StalW(4) & "  S350" & vbCrLf)
            Print(1, Wybr_blacha & "  Wybr_bl" & vbCrLf)
            Print(1, Wybr_tnr & "  Wybrtnr" & vbCrLf)

            FileClose(1)
        Else
            FileOpen(1, Application.StartupPath & "\MI2B.cfg", OpenMode.Output)
            Print(1, KodPrzes & "   KodPrzes" & vbCrLf)
            Print(1, L & "   Rozp_L" & vbCrLf)
            Print(1, b & "   szer_b" & vbCrLf)
            Print(1, NaszFor(Obc_ob, "#0.00") & "   Obc_ob" & vbCrLf)
            Print(1, NaszFor(Obc_ch, "#0.00") & "   Obc_ch" & vbCrLf)
            Print(1, Ugie & "   Ugiecie" & vbCrLf)

            If Pozytyw Then
                Print(1, "0  Pozytyw" & vbCrLf)
            Else
                Print(1, "1  Negatyw" & vbCrLf)
            End If

            Print(1, Nagl4 & vbCrLf)
            Print(1, Nagl6 & vbCrLf)
            Print(1, Dodaj_cwl & "   Dodaj_cwl" & vbCrLf)
            Print(1, NaszFor(g_g, "#0.00") & "   g_g" & vbCrLf)

            Print(1, Fire_yes & "   Fire_yes" & vbCrLf)
            Print(1, NaszFor(100 * Fire_lim, "##0.0") & "   Fire_lim" & vbCrLf)

            Print(1, StalW(1) & "  S250" & vbCrLf)
            Print(1, StalW(2) & "  S280" & vbCrLf)
            Print(1, StalW(3) & "  S320" & vbCrLf)
            Print(1, StalW(4) & "  S350" & vbCrLf)
            Print(1, Wybr_blacha & "  Wybr_bl" & vbCrLf)
            Print(1, Wybr_tnr & "  Wybrtnr" & vbCrLf)

            FileClose(1)
        End If

    End Sub
    '_____________________________________________________
    Private Sub btnWroc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWroc.Click
        ' Sets KoniecG to 1 before closing. The search buttons read KoniecG after the results form
        ' returns and close this form only when it is 0.
        KoniecG = 1
        Me.Close()
    End Sub
    '_____________________________________________________
    Private Sub IXREREN_Dane_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Produkt selects the display name Firma and the catalogue file. Only the first two values
        ' are read: Ile_blach, which bounds every per-sheet loop, and robstr.
        If Produkt = 0 Then
            Firma = "IXREREN"
            FileOpen(1, Application.StartupPath & "\IXREREN_Blakat.dan", OpenMode.Input)
        Else
            Firma = "PRIVETRA"
            FileOpen(1, Application.StartupPath & "\IMP_Blakat.dan", OpenMode.Input)
        End If

        Input(1, Ile_blach)
        Input(1, robstr)
        FileClose(1)
        ' Self-weight factor per scheme, indexed by KodPrzes 0 to 4 and applied in Analsek.
        ' Schemes 3 and 4 get 1.1 and 1.13, the others 1.
        WspolCwla(0) = 1
        WspolCwla(1) = 1
        WspolCwla(2) = 1
        WspolCwla(3) = 1.1
        WspolCwla(4) = 1.13

        ' Captions are set for Jezyk 0 to 6; any other value leaves the captions unchanged.
        Select Case Jezyk
            Case 0

                btnSzukaj1.Text = "Znajdź najlżejszą blachę"
                btnSzukajw.Text = "Sprawdź wszystkie blachy"
                btnSzukajwyb.Text = "Sprawdź wybraną blachę"
                btnWroc.Text = "<< Wróć"
                chkDodaj_cwl.Text = "Dodaj ciężar własny blachy"
                chkFire_yes.Text = "Ograniczenie wykorzystania nośności stali ze wzgl. ppoż."
                Label6.Text = "Rozpiętość przęseł"
                Label9.Text = "Szerokość podpory pośredniej"
                Label12.Text = "Obciążenie charakterystyczne"
                Label15.Text = "Obciążenie obliczeniowe"
                Label17.Text = "Ograniczenie ugięcia"
                Text = Firma & ": Dane - układy podstawowe"
                optPozytyw.Text = "POZYTYW"
                optNegatyw.Text = "NEGATYW"

            Case 1
                btnSzukaj1.Text = "Find the lightest sheet"
                btnSzukajw.Text = "Check all sheets"
                btnSzukajwyb.Text = "Check specific sheet"
                btnWroc.Text = "<< Back"
                chkDodaj_cwl.Text = "Add profile self load"
                chkFire_yes.Text = "Limit of steel resistance due to fire protection"
                Label6.Text = "Length of spans"
                Label9.Text = "Width of intermadiate support"
                Label12.Text = "Serviceability load"
                Label15.Text = "Design load"
                Label17.Text = "Maximum deflection"
                Text = Firma & ": Data - basic schemes"
                optPozytyw.Text = "POSITIVE"
                optNegatyw.Text = "NEGATIVE"


            Case 2
                btnSzukaj1.Text = "Caută  cea mai uşoară tablă"
                btnSzukajw.Text = "Verifică toate tablele"
                btnSzukajwyb.Text = "Verifică tabla aleasă"
                btnWroc.Text = "<< Ȋnapoi"
                chkDodaj_cwl.Text = "Adaugă greutatea proprie a tablei"
                chkFire_yes.Text = "Limitare de utilizare a rezistenţei oţelului din motive de siguranţă în caz de incendiu"
                Label6.Text = "Deschiderea cadrelor"
                Label9.Text = "Lăţimea suportului intermediar"
                Label12.Text = "Caracteristica de sarcinăd"
                Label15.Text = "Sarcina nominală"
                Label17.Text = "Maxima îndoire"
                Text = Firma & ": Date – scheme de bază"
                optPozytyw.Text = "POZITIV"
                optNegatyw.Text = "NEGATIV"

            Case 3
                btnSzukaj1.Text = "Найди самый лёгкй лист"
                btnSzukajw.Text = "Проверь все листы"
                btnSzukajwyb.Text = "Проверь определённый лист"
                btnWroc.Text = "<< Вернись"
                chkDodaj_cwl.Text = "Добави вес листа"
                chkFire_yes.Text = "Ограничение использования прочности по противпож. усл."
                Label6.Text = "Длина пролёта"
                Label9.Text = "Ширина промежуточной опоры"
                Label12.Text = "Эксплуатационная нагрузка"
                Label15.Text = "Предельная нагрузка"
                Label17.Text = "Условие прогиба"
                Text = Firma & ": Данные –основные системы"
                optPozytyw.Text = "ПОЗИТИВ"
                optNegatyw.Text = "НЕГАТИВ"

            Case 4

                btnSzukaj1.Text = "Legkönnyebb lemez kikeresése"
                btnSzukajw.Text = "Összes lemez megtekintése"
                btnSzukajwyb.Text = "Kiválasztott lemez megtekintése"
                btnWroc.Text = "<< Vissza"
                chkDodaj_cwl.Text = "Lemez önsúlyának hozzáadása"
                chkFire_yes.Text = "Acél teherbírás kihasználásának tűzvédelmi korlátozása"
                Label6.Text = "Támaszköz"
                Label9.Text = "Közbenső támasz szélessége"
                Label12.Text = "Jellemző terhelés"
                Label15.Text = "Számított terhelés"
                Label17.Text = "Maximális elhajlás"
                Text = Firma & ": Adatok – alaprendszerek"
                optPozytyw.Text = "POZITÍV"
                optNegatyw.Text = "NEGATÍV"

            Case 5
                btnSzukaj1.Text = "Najít nejlehčí plech"
                btnSzukajw.Text = "Zkontrolovat všechny plechy"
                btnSzukajwyb.Text = "Zkontrolovat zvolený plech"
                btnWroc.Text = "<< Zpět"
                chkDodaj_cwl.Text = "Přidat vlastní tíhu plechu"
                chkFire_yes.Text = "Omezení využití nosnosti oceli z hlediska požární ochrany"
                Label6.Text = "Rozpětí polí"
                Label9.Text = "Šířka prostřední vzpěry"
                Label12.Text = "Charakteristické zatížení"
                Label15.Text = "Výpočtové zatížení"
                Label17.Text = "Omezení průhybu"
                Text = Firma & ": Údaje - základní uspořádání"
                optPozytyw.Text = "POZITIV"
                optNegatyw.Text = "NEGATIV"

            Case 6
                btnSzukaj1.Text = "Nájdite najľahší plech"
                btnSzukajw.Text = "Skontrolujte všetky plechy"
                btnSzukajwyb.Text = "Skontrolujte vybraný plech"
                btnWroc.Text = "<< Späť "
                chkDodaj_cwl.Text = "Pridajte vlastnú tiaž plechu"
                chkFire_yes.Text = "Obmedzenie využitia nosnosti ocele z hľadiska protipož. bezpečn."
                Label6.Text = "Rozpätie polí"
                Label9.Text = "Šírka strednej podpery"
                Label12.Text = "Charakteristické zaťaženie"
                Label15.Text = "Výpočtové zaťaženie"
                Label17.Text = "Obmedzenie priehybu"
                Text = Firma & ": Údaje - základné usporiadanie"
                optPozytyw.Text = "POZITÍV"
                optNegatyw.Text = "NEGATÍV"

        End Select

        ' The order matters: Pokaz_cfg shows the fields that Czytaj_cfg has just read.
        Czytaj_cfg()
        Pokaz_cfg()

        Czytaj_MsgBla()
        Czytaj_MsgBle()

    End Sub

    '_____________________________________________________
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

        ' Each picture selects one scheme. Its handler clears the other borders, sinks its own,
        ' sets KodPrzes and enables the width input only for schemes 1 and 2.
        PictureBox2.BorderStyle = BorderStyle.None
        PictureBox3.BorderStyle = BorderStyle.None
        PictureBox4.BorderStyle = BorderStyle.None
        PictureBox5.BorderStyle = BorderStyle.None
        PictureBox1.BorderStyle = BorderStyle.Fixed3D
        KodPrzes = 0
        TextBox4.Enabled = False
        Label9.Enabled = False
    End Sub
    '_____________________________________________________
    Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        PictureBox1.BorderStyle = BorderStyle.None
        PictureBox3.BorderStyle = BorderStyle.None
        PictureBox4.BorderStyle = BorderStyle.None
        PictureBox5.BorderStyle = BorderStyle.None
        PictureBox2.BorderStyle = BorderStyle.Fixed3D
        KodPrzes = 1
        TextBox4.Enabled = True
        Label9.Enabled = True
    End Sub
    '_____________________________________________________
    Private Sub PictureBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click

        PictureBox1.BorderStyle = BorderStyle.None
        PictureBox2.BorderStyle = BorderStyle.None
        PictureBox4.BorderStyle = BorderStyle.None
        PictureBox5.BorderStyle = BorderStyle.None
        PictureBox3.BorderStyle = BorderStyle.Fixed3D
        KodPrzes = 2
        TextBox4.Enabled = True
        Label9.Enabled = True

    End Sub
    '_____________________________________________________
    Private Sub PictureBox4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click

        PictureBox1.BorderStyle = BorderStyle.None
        PictureBox2.BorderStyle = BorderStyle.None
        PictureBox3.BorderStyle = BorderStyle.None
        PictureBox5.BorderStyle = BorderStyle.None
        PictureBox4.BorderStyle = BorderStyle.Fixed3D
        KodPrzes = 3
        TextBox4.Enabled = False
        Label9.Enabled = False

    End Sub
    '_____________________________________________________
    Private Sub PictureBox5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click

        PictureBox1.BorderStyle = BorderStyle.None
        PictureBox2.BorderStyle = BorderStyle.None
        PictureBox3.BorderStyle = BorderStyle.None
        PictureBox4.BorderStyle = BorderStyle.None
        PictureBox5.BorderStyle = BorderStyle.Fixed3D
        KodPrzes = 4
        TextBox4.Enabled = False
        Label9.Enabled = False
    End Sub
    '_____________________________________________________
    Private Sub optPozytyw_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPozytyw.CheckedChanged
        ' Pozytyw follows the positive option. When both options share a container, checking the
        ' negative one unchecks this one and raises this event as well.
        Pozytyw = optPozytyw.Checked
    End Sub
    '_____________________________________________________
    Private Sub optUgie150_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUgie150.CheckedChanged
        ' Ugie 1 to 3 selects which of the three Tabugie tables Analsek tests.
        Ugie = 1
    End Sub
    '_____________________________________________________
    Private Sub optUgie200_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUgie200.CheckedChanged
        Ugie = 2
    End Sub
    '_____________________________________________________
    Private Sub optUgie300_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUgie300.CheckedChanged
        Ugie = 3
    End Sub
    '_____________________________________________________
    Private Sub chkDodaj_cwl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDodaj_cwl.CheckedChanged
        ' Keeps Dodaj_cwl in step with the box. Analsek multiplies the self-weight term by it, so
        ' 0 removes that term.
        txbGammaCwl.Enabled = chkDodaj_cwl.Checked
        Label20.Enabled = chkDodaj_cwl.Checked
        If chkDodaj_cwl.Checked Then
            Dodaj_cwl = 1
        Else
            Dodaj_cwl = 0
        End If
    End Sub
    '_____________________________________________________
    Private Sub chkFire_yes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Besides toggling the controls, this handler refreshes Fire_lim from txbFire_lim,
        ' converting the percentage to a fraction.
        txbFire_lim.Enabled = chkFire_yes.Checked
        If chkFire_yes.Checked Then
            Fire_yes = 1
        Else
            Fire_yes = 0
        End If
        If Fire_yes = 1 Then
            Fire_lim = CzytajSng(txbFire_lim.Text) / 100
            btnSzukajwyb.Enabled = False
        Else
            btnSzukajwyb.Enabled = True
        End If
    End Sub
    '_____________________________________________________

    Private Sub btnSzukaj1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSzukaj1.Click

        ' Kontynuacja is set before Czytaj_Ekran, which clears it on bad loads. The same flag is
        ' checked again after Sprawdz_dlug, and dialog style 1 is shown when it was cleared there.
        Kontynuacja = True
        Czytaj_Ekran()
        If Kontynuacja = False Then Exit Sub

        Zapisz_cfg()
        Sprawdz_dlug()

        If Kontynuacja = False Then
            DL14StyL = 1
            IXREREN_DL14.ShowDialog()
        End If

        If Kontynuacja = False Then Exit Sub

        ' Mode 1 keeps sheets whose shortest tabulated length exceeds L; Szukaj reads Szuka to
        ' make that choice.
        Szuka = 1
        Szukaj()

        ' Picks the match with the smallest GOK, and ties keep the earlier one. Example: GOK
        ' values 0.12, 0.09 and 0.09 give ilekka 2.
        Gwyb = GOK(1)
        ilekka = 1

        For k = 2 To nrOK
            If GOK(k) < Gwyb Then
                Gwyb = GOK(k)
                ilekka = k
            End If
        Next k

        Me.Hide()
        IXREREN_Wyniki.ShowDialog()

        ' After the results dialog, a KoniecG of 0 closes this form as well, and any other value
        ' brings it back.
        If KoniecG = 0 Then
            Me.Hide()
            Close()
        Else
            Show()
        End If

    End Sub
    '_____________________________________________________
    Private Sub btnSzukajw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSzukajw.Click

        Kontynuacja = True
        Czytaj_Ekran()
        If Kontynuacja = False Then Exit Sub

        Zapisz_cfg()
        Sprawdz_dlug()

        If Kontynuacja = False Then
            DL14StyL = 1
            IXREREN_DL14.ShowDialog()
        End If

        If Kontynuacja = False Then Exit Sub

        ' Mode 2 drops sheets whose shortest tabulated length exceeds L.
        Szuka = 2
        Szukaj()

        Me.Hide()
        IXREREN_Wyniki.ShowDialog()

        If KoniecG = 0 Then
            Me.Hide()
            Close()
        Else
            Show()
        End If
    End Sub
    '_____________________________________________________
    Private Sub btnSzukajwyb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSzukajwyb.Click

        Kontynuacja = True
        Czytaj_Ekran()
        If Kontynuacja = False Then Exit Sub

        Zapisz_cfg()
        Sprawdz_dlug()

        If Kontynuacja = False Then
            DL14StyL = 1
            IXREREN_DL14.ShowDialog()
        End If

        If Kontynuacja = False Then Exit Sub

        ' Mode 3 does not call Szukaj here; BP_Wybblachy is shown instead. The results form opens
        ' only if Kontynuacja is still True when that dialog closes. Otherwise this form comes
        ' back, and the flag is reset for the next click.
        Szuka = 3
        Me.Hide()
        BP_Wybblachy.ShowDialog()


        If Kontynuacja Then
            IXREREN_Wyniki.ShowDialog()
            If KoniecG = 0 Then
                Me.Hide()
                Close()
            Else
                Show()
            End If
        Else
            Show()
            Kontynuacja = True
        End If

    End Sub

    Private Sub txbGammaCwl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub chkS250_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkS250.CheckedChanged

    End Sub

    Private Sub chkFire_yes_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFire_yes.CheckedChanged
        ' Toggles the limit box and the single-sheet button. Fire_lim itself is read later by
        ' Czytaj_Ekran while the box is enabled.
        If chkFire_yes.Checked Then
            txbFire_lim.Enabled = True
            Fire_yes = 1
            btnSzukajwyb.Enabled = False
        Else
            txbFire_lim.Enabled = False

            Fire_yes = 0
            btnSzukajwyb.Enabled = True
        End If

    End Sub

    Private Sub chkS320_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkS320.CheckStateChanged

    End Sub

    Private Sub txbGammaCwl_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txbGammaCwl.TextChanged

    End Sub
End Class
