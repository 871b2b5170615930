' Checks a trapezoidal sheet span against the combined compression and bending condition (6.27)
' and prints the result. On load the form picks the span, reads axial resistances from a parameter
' file and derives moment resistances through MomentyRd. It then fills the design moments from
' Mprz627 and Mpodp627 and runs Oblicz. Oblicz computes two utilisation ratios, one for positive
' and one for negative moment, and runs again whenever a moment or axial-force box loses focus.
' Both print buttons write a control file, build the printout in Drukowanie and wait for an
' external print program.
Partial Public Class BP7_F627
    Dim M627 As Single, M627B As Single, N627 As Single, N627B As Single, q627 As Single
    Dim Mprz As Single, Mpodp As Single, Mprz2 As Single, Mpodp2 As Single
    ''' <summary>
    ''' Filled from index 1 up to Ile_trob, so Ile_trob must not exceed 13 or the read fails with an
    ''' index error.
    ''' </summary>
    Dim Ncr(13) As Single
    Dim NEd As Single, NEdB As Single, N627A As Single, NcrB As Single, _
             MEd As Single, MEdB As Single, War627 As Single, War627B As Single
    Dim t627S As String, przeslo627S As String
    Private Sub lblPrzes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPrzes.Click

    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnOdswiez_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOdswiez.Click
        Oblicz()
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    ''' <summary>
    ''' The caption and the span prefix come from Jezyk, one case for each index from 0 to 6. With
    ''' two spans (Lpd = 2) the first span is taken directly; otherwise a dialog sets Nr_prze_edy1
    ''' and Kontynuacja.
    ''' </summary>
    Private Sub BP7_F627_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Litera_przes As String
        Dim EOLN As String
        Dim Mpodp627_min As Single = 0
        lblIdent.Text = IdentS
        Select Case Jezyk
            Case 0
                Me.Text = "Zginanie ze ściskaniem (6.27)"
                Litera_przes = "Przęsło "
            Case 1
                Me.Text = "Bending with compression (6.27)"
                Litera_przes = "Span "
            Case 2
                Me.Text = "Îndoire prin strângere (6.27)"
                Litera_przes = "Deschidere "
            Case 3
                Me.Text = "Изгибание со сжиманием (6.27)"
                Litera_przes = "Пролёт "
            Case 4
                Me.Text = "Hajlítás nyomással (6.27)"
                Litera_przes = "Támaszköz "
            Case 5
                Me.Text = "Ohybování s" & ChrW(160) & "tlačením (6.27)"
                Litera_przes = "Nosník "
            Case 6
                Me.Text = "Ohyb s tlakom  (6.27)"
                Litera_przes = "Nosník "
        End Select
        If Lpd = 2 Then
            Nr_prze_edy1 = 1
        Else
            BP7_Pytanie3.ShowDialog()
        End If
        If Kontynuacja = False Then
            Me.Close() 'koniec weryfikacji Belki
        End If

        lblPrzes.Text = Litera_przes & Format(Nr_prze_edy1, " #0")

        If Pozytyw Then
            lblPN.Text = Msgtxt(106)
        Else
            lblPN.Text = Msgtxt(107)
        End If
        lblM1.Text = Msgtxt(20) + " M > 0"
        lblM2.Text = Msgtxt(20) + " M < 0"

        Dim NrPlikucrb As Integer
        ' The parameter file number is 9 plus the chosen sheet index, so sheet 1 reads
        ' BP2Par10.dan.
        NrPlikucrb = FreeFile()
        NrParam = 9 + Nr_wybr_blachy

        FileOpen(NrPlikucrb, P3S + "Param\BP2Par" & Format(NrParam, "##") & ".dan", OpenMode.Input)

        ' Each line holds one axial resistance first; LineInput then discards the rest of that
        ' line so the next Input starts on a fresh line.
        For i = 1 To Ile_trob
            Input(NrPlikucrb, Ncr(i))
            EOLN = LineInput(NrPlikucrb)

        Next i
        FileClose(NrPlikucrb)

        ' Both design-moment boxes start at zero, so whichever box the moments below don't fill
        ' takes part in Oblicz as zero.
        TextBox1.Text = "0"
        TextBox3.Text = "0"
        lblPrzes.Visible = True

        ' The key is 0 for the base thickness, 1 when GBtak is set and 10 when DWtak is set. For
        ' key 10 two sheets act together, so their axial and moment resistances are added. Any
        ' other sum, such as 11, matches no case and leaves these labels as they are.
        Select Case GBtak(Nr_prze_edy1) + 10 * DWtak(Nr_prze_edy1)
            Case 0 '-----------------------------------------------------------------------------------------

                lblGrub.Text = "t = " + Grub + " mm"
                Label1.Text = Format(Ncr(Wybr_tnr), "####0.0")
                Label6.Text = Format(Ncr(Wybr_tnr), "####0.0")
                MomentyRd(NrParam, Wybr_tnr, Mprz, Mpodp)
                ' MomentyRd returns resistances named by file side, so Pozytyw decides which one
                ' is shown for M > 0 (Label2) and which for M < 0 (Label5).
                If Pozytyw Then
                    Label2.Text = Format(Mprz, "#0.00")
                    Label5.Text = Format(Mpodp, "#0.00")
                Else
                    Label5.Text = Format(Mprz, "#0.00")
                    Label2.Text = Format(Mpodp, "#0.00")
                End If

            Case 1 '--------------------------------------------------------------------------------------
                lblGrub.Text = "t = " + Grub2 + " mm"
                Label1.Text = Format(Ncr(Wybr_tnr2), "####0.0")
                Label6.Text = Format(Ncr(Wybr_tnr2), "####0.0")

                MomentyRd(NrParam, Wybr_tnr2, Mprz, Mpodp)
                If Pozytyw Then
                    Label2.Text = Format(Mprz, "#0.00")
                    Label5.Text = Format(Mpodp, "#0.00")
                Else
                    Label5.Text = Format(Mprz, "#0.00")
                    Label2.Text = Format(Mpodp, "#0.00")
                End If

            Case 10 '------------------------------------------------------------------------------------------
                lblGrub.Text = "t = " + Grub + " + " + Grub3 + " mm"
                Label1.Text = Format((Ncr(Wybr_tnr) + Ncr(Wybr_tnr3)), "####0.0")
                Label6.Text = Format((Ncr(Wybr_tnr) + Ncr(Wybr_tnr3)), "####0.0")
                MomentyRd(NrParam, Wybr_tnr, Mprz, Mpodp)
                MomentyRd(NrParam, Wybr_tnr3, Mprz2, Mpodp2)
                Mprz = Mprz + Mprz2
                Mpodp = Mpodp + Mpodp2
                If Pozytyw Then
                    Label2.Text = Format(Mprz, "#0.00")
                    Label5.Text = Format(Mpodp, "#0.00")
                Else
                    Label5.Text = Format(Mprz, "#0.00")
                    Label2.Text = Format(Mpodp, "#0.00")
                End If
        End Select
        'Podstawienie momentu ze statycznych (usredniony)
        If Mprz627(Nr_prze_edy1) > 0 Then
            TextBox1.Text = Format(Mprz627(Nr_prze_edy1), "##0.00")
        Else
            TextBox3.Text = Format(Mprz627(Nr_prze_edy1), "##0.00")
        End If
        ' The smaller of the two moments at the span's ends is used, so array Mpodp627 must have
        ' an entry at Nr_prze_edy1 + 1. If it is negative it lands in the M < 0 box and may
        ' overwrite the span value placed there.
        Mpodp627_min = Math.Min(Mpodp627(Nr_prze_edy1), Mpodp627(Nr_prze_edy1 + 1))
        If Mpodp627_min < 0 Then
            TextBox3.Text = Format(Mpodp627_min, "##0.00")
        Else
            TextBox1.Text = Format(Mpodp627_min, "##0.00")
        End If
        Oblicz()


    End Sub
    ''' <summary>
    ''' Finds moment resistances for thickness number Wybr_t_nr. The span table comes from
    ''' B2B##.dan, and the capacities come from the "n" and "p" files for that parameter number.
    ''' File number 1 is used throughout, and Przewin reads from it, so this routine must not
    ''' overlap another use of file 1.
    ''' </summary>
    Private Sub MomentyRd(ByVal NrParam, ByVal Wybr_t_nr, ByRef MAB, ByRef MB)
        Dim Ile_nosn, Nr_rek As Integer
        ' The local Integer array hides the Single field of the same name.
        Dim q627(41) As Integer
        Dim Odl627 As Single, Wart1 As Single
        Dim Nosnosc(41) As Single, Nazwa As String = "", Nazwa1 As String = "B2B"
        Dim NrParamS As String = Format(NrParam, "00")
        Nazwa1 = Nazwa1 + NrParamS + ".dan"
        FileOpen(1, P3S + Nazwa1, OpenMode.Input)
        Nazwa = LineInput(1)
        Nazwa = LineInput(1)
        Input(1, Ile_nosn)
        Nazwa = LineInput(1)

        Input(1, q627(1))

        Input(1, Odl627)
        FileClose(1)
        ' Spans grow in equal steps, e.g. first span 1000 and step 250 give 1000, 1250, 1500. Each
        ' sum is stored back into an Integer element, so a fractional step is rounded at every
        ' addition.
        For i = 2 To Ile_nosn
            q627(i) = q627(i - 1) + Odl627
        Next i

        If Pozytyw Then
            Nazwa = "n"
        Else
            Nazwa = "p"
        End If
        Nazwa1 = "B2B" + NrParamS + Nazwa + ".dan"
        FileOpen(1, P3S + Nazwa1, OpenMode.Input)
        ' Each thickness occupies four lines after two header lines, so thickness 1 skips 2 lines
        ' and thickness 3 skips 10.
        Nr_rek = 2 + 4 * (Wybr_t_nr - 1)
        Przewin(Nr_rek)
        For i = 1 To Ile_nosn
            Input(1, Nosnosc(i))
        Next i
        FileClose(1)

        ' The search stops at the first span where capacity times span falls below 97% of the
        ' first entry's capacity times span. With N1 = 2.0 and q1 = 1000, Wart1 = 1940; at span
        ' 1500 the limit is about 1.293. A capacity of 1.2 qualifies and gives MB = 1.2 × 1.5² / 8
        ' = 0.3375, using the w·L²/8 form with the span divided by 1000.
        Wart1 = 0.97 * Nosnosc(1) * q627(1)
        i = 2
        Do While i <= Ile_nosn
            If Nosnosc(i) < Wart1 / q627(i) Then
                MB = Nosnosc(i) * ((q627(i)) / 1000) ^ 2 / 8
                Exit Do
            End If
            i = i + 1
        Loop
        ' Reached both when no span qualifies (i ends at Ile_nosn + 1) and when the last span
        ' qualifies, and in both cases the last entry is used. With a single entry the loop never
        ' runs and the first entry is used.
        If i >= Ile_nosn Then
            MB = Nosnosc(Ile_nosn) * ((q627(Ile_nosn)) / 1000) ^ 2 / 8
        End If
        ' The opposite file to the one used for MB, so with Pozytyw set MB comes from "n" and MAB
        ' from "p".
        If Pozytyw Then
            Nazwa = "p"
        Else
            Nazwa = "n"
        End If
        Nazwa1 = "B2B" + NrParamS + Nazwa + ".dan"
        FileOpen(1, P3S + Nazwa1, OpenMode.Input)
        Nr_rek = 2 + 4 * (Wybr_t_nr - 1)
        Przewin(Nr_rek)
        For i = 1 To Ile_nosn
            Input(1, Nosnosc(i))
        Next i

        FileClose(1)
        Wart1 = 0.97 * Nosnosc(1) * q627(1)
        i = 2
        Do While i <= Ile_nosn
            If Nosnosc(i) < Wart1 / q627(i) Then
                MAB = Nosnosc(i) * ((q627(i)) / 1000) ^ 2 / 8
                Exit Do
            End If
            i = i + 1
        Loop


        If i >= Ile_nosn Then
            MAB = Nosnosc(Ile_nosn) * ((q627(Ile_nosn)) / 1000) ^ 2 / 8

        End If


    End Sub
    ''' <summary>
    ''' Operands are parsed back from label text, so resistances enter rounded to their displayed
    ''' precision (one decimal for N, two for M). These are Single divisions, so a zero resistance
    ''' gives Infinity or NaN instead of an exception.
    ''' </summary>
    Private Sub Oblicz()
        '6.27
        NEd = CzytajSng(txbN.Text)
        MEd = CzytajSng(TextBox1.Text)
        N627 = CzytajSng(Label1.Text)
        M627 = CzytajSng(Label2.Text)
        War627 = NEd / N627 + MEd / M627
        Label3.Text = Format(War627, "#0.00")
        If Zadan = 0 And Kod_przes <> 0 Then
            NEdB = CzytajSng(txbNB.Text)
            MEdB = CzytajSng(TextBox3.Text)
            N627B = CzytajSng(Label6.Text)
            M627B = CzytajSng(Label5.Text)
            ' The negative-moment ratio uses the absolute moment, so a negative MEdB adds to the
            ' utilisation.
            War627B = NEdB / N627B + Math.Abs(MEdB) / M627B
            Label4.Text = Format(War627B, "#0.00")
        Else
            NEdB = CzytajSng(txbNB.Text)
            MEdB = CzytajSng(TextBox3.Text)
            N627B = CzytajSng(Label6.Text)
            M627B = CzytajSng(Label5.Text)
            War627B = NEdB / N627B + Math.Abs(MEdB) / M627B
            Label4.Text = Format(War627B, "#0.00")
        End If

    End Sub
    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        Oblicz()
    End Sub
    Private Sub TextBox3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.LostFocus
        Oblicz()
    End Sub

    Private Sub txbN_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txbN.LostFocus
        Oblicz()
    End Sub

    Private Sub txbNB_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txbNB.LostFocus
        Oblicz()
    End Sub

    ''' <summary>
    ''' The two print buttons differ only in the leading value of the control file's first line.
    ''' Shell runs the print program hidden and waits up to 10 seconds for it.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim RetValue As Integer
        'drukowanie wyników

        'Drukowanie

        FileOpen(1, Application.StartupPath() + "\W_KK.txt", OpenMode.Output)
        Print(1, "-1, 0.85, 0.4, 0.9" & vbCrLf)

        Print(1, Application.StartupPath() + "\BP.wyd" & vbCrLf)
        Print(1, Application.StartupPath() + "\BP1.wyd" & vbCrLf)
        FileClose(1)
        Drukowanie()
        RetValue = Shell(Chr(34) & P1S & "\W98_prt.exe" & Chr(34) & " " & Chr(34) & P1S + "\W_KK.txt" & Chr(34), vbHide, True, 10000)
    End Sub

    Private Sub btnPrintw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintw.Click

        'Drukowanie

        FileOpen(1, Application.StartupPath() + "\W_KK.txt", OpenMode.Output)
        Print(1, "1, 0.85, 0.4, 0.9" & vbCrLf)

        Print(1, Application.StartupPath() + "\BP.wyd" & vbCrLf)
        Print(1, Application.StartupPath() + "\BP1.wyd" & vbCrLf)
        FileClose(1)
        Drukowanie()

        Dim RetValue As Integer = Shell("""" & P1S & "\W98_prt.exe"" """ & P1S + "\W_KK.txt""", vbHide, True, 10000)
    End Sub
    ''' <summary>
    ''' Writes the printout to kan as pairs of lines: a placement line with the vertical position
    ''' Akty, then the text. Akty advances after each printed row. The thickness text repeats the
    ''' key selection used on load. The file is closed here after Nozka.
    ''' </summary>
    Private Sub Drukowanie()

        t627S = "t= "

        Select Case GBtak(Nr_prze_edy1) + 10 * DWtak(Nr_prze_edy1)
            Case 0
                t627S = t627S + Grub
            Case 1
                t627S = t627S + Grub2
            Case 10
                t627S = t627S + Grub + " + " + Grub3
        End Select
        t627S = t627S + " mm"
        przeslo627S = ""

        BP_WynikiBwz2.Glowka2()

        Dim przeslo2 As String
        If Pozytyw Then
            przeslo2 = Msgtxt(106)

        Else
            przeslo2 = Msgtxt(107)

        End If


        Akty = 25

        If Jezyk = 2 Then kan.WriteLine("8,1")
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,2.8,5.0,1.,0.,0,0,0,700,5")
        kan.WriteLine(Msgtxt(54) + " (6.27)")
        Akty = Akty + 6.5
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,2.3,4.5,1.,0.,0,0,0,400,5")
        kan.WriteLine(IdentS & "   " & t627S & "    " & przeslo2 + "      " + przeslo627S)
        Akty = Akty + 6
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")

        kan.WriteLine(Msgtxt(20) + " M > 0")
        Akty = Akty + 5.5
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")

        kan.WriteLine("N")
        ' The formula is assembled piece by piece, with IndexL calls between the text pieces on
        ' the same row.
        BP_WynikiBwz2.IndexL("Ed")
        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        kan.WriteLine(" / N")
        BP_WynikiBwz2.IndexL("Rd")
        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        kan.WriteLine(" + M")
        BP_WynikiBwz2.IndexL("Ed")
        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        kan.WriteLine(" / M")
        BP_WynikiBwz2.IndexL("Rd")
        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        kan.WriteLine(" = " + Format(NEd, "##0.0") + " / " + Format(N627, "##0.0") + " + ")
        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        kan.WriteLine(Format(MEd, "##0.00") + " / " + _
        Format(M627, "###0.00") + " = " + Format(War627, "#0.00"))
        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        ' Any ratio up to and including 1 prints as " < 1.0"; only values above 1 are flagged.
        If War627 > 1 Then
            przeslo2 = " > 1.00 !!"
        Else
            przeslo2 = " < 1.0"
        End If
        kan.WriteLine(przeslo2)
        Akty = Akty + 5.5
        ' The M < 0 check is printed only when Kod_przes is positive, even though Oblicz always
        ' computes it.
        If Kod_przes > 0 Then
            kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(20) + " M < 0")
            Akty = Akty + 5.5
            kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")

            kan.WriteLine("N")
            BP_WynikiBwz2.IndexL("Ed")
            kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
            kan.WriteLine(" / N")
            BP_WynikiBwz2.IndexL("Rd")
            kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
            kan.WriteLine(" + |M")
            BP_WynikiBwz2.IndexL("Ed")
            kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
            kan.WriteLine("| / M")
            BP_WynikiBwz2.IndexL("Rd")
            kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
            kan.WriteLine(" = " + Format(NEdB, "##0.0") + " / " + Format(N627B, "##0.0") + " + |")
            kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
            kan.WriteLine(Format(MEdB, "###0.00") + "| / " + _
           Format(M627B, "###0.00") + " = " + Format(War627B, "#0.00"))
            kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
            If War627B > 1 Then
                przeslo2 = " > 1.00 !!"
            Else
                przeslo2 = " < 1.0"
            End If
            kan.WriteLine(przeslo2)
            Akty = Akty + 5.5
        End If

        Nozka()
        kan.Close()


    End Sub
    ''' <summary>
    ''' Skips Ile_rek whole lines of file 1 so the next Input reads the wanted record; file 1 must
    ''' already be open.
    ''' </summary>
    Private Sub Przewin(ByVal Ile_rek)
        Dim Nr_wiersza As String
        Dim Nr_rek As Integer 'pozycja w pliku (przewijanie)
        '**************************************** Number of lines upto record "Ile_rek"
        For Nr_rek = 1 To Ile_rek
            Nr_wiersza = LineInput(1)
        Next Nr_rek                                 'record pointer
    End Sub

End Class
