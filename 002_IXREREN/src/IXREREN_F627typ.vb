''' <summary>
''' Form that runs the combined compression-and-bending check labelled (6.27) for the selected sheet
''' thickness: once for the positive moment and, when KodPrzes is not 0, once for the negative
''' support moment. On load it sets localized captions, reads critical forces Ncr from a parameter
''' file, derives moment resistances through MomentyRd, computes design moments from q627 and span
''' L, and then calls Oblicz. Oblicz recomputes both ratios from whatever the boxes and labels
''' currently show, and it runs again when an input box loses focus or the refresh button is
''' clicked. The print buttons write a control file, emit the report through Drukowanie and start an
''' external printing program.
''' </summary>
Public Class IXREREN_F627typ
    ''' <summary>
    ''' After Load these hold the design moments shown in TextBox1 and TextBox3; Oblicz later
    ''' overwrites them with the resistances read back from Label2 and Label5, which is what
    ''' Drukowanie prints.
    ''' </summary>
    Private M627, M627B As Single
    Private N627, N627B As Single
    Private q627, Mprz, Mpodp, Mprz2, Mpodp2 As Single

    ''' <summary>
    ''' Filled from index 1 up to Ile_t with one value per thickness, then indexed by Wybr_tnr.
    ''' </summary>
    Private Ncr(13) As Single
    Private NEd, NEdB, N627A, NcrB As Single
    Private MEd, MEdB As Single

    Private War627, War627B As Single
    ''' <summary>
    ''' Localized heading word, set in Load and printed by Drukowanie in front of "(6.27)".
    ''' </summary>
    Private War As String = ""
    Private t627S As String
    ''' <summary>
    ''' Print-header copy of the span caption; stays empty when KodPrzes is 0, because the span
    ''' label is hidden in that case.
    ''' </summary>
    Private przeslo627S As String

    Private Sub lblM2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblM2.Click

    End Sub

    Private Sub lblPrzes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPrzes.Click


    End Sub

    Private Sub lblM1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblM1.Click

    End Sub

    Private Sub lblIdent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblIdent.Click

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnOdswiez_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOdswiez.Click
        Call Oblicz()

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub IXREREN_F627typ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim NrP As Integer
        Dim Linia, N, N1 As String
        Dim Przeslo As String = ""

        Dim Dlw_przesla As Single = 0.0

        lblIdent.Text = Glow_mod.Ident
        ' Jezyk selects the caption language for the values 0 to 6; any other value leaves Przeslo
        ' and War empty.
        Select Case Jezyk
            Case 0
                Me.Text = "Zginanie ze ściskaniem (6.27)"
                Przeslo = "Przęsło "
                War = "Warunek"
            Case 1
                Me.Text = "Bending with compression (6.27)"
                Przeslo = "Span "
                War = "Clause"
            Case 2
                Me.Text = "Bending with compression (6.27)"
                Przeslo = "Span "
                War = "Condiţia"
            Case 3
                Me.Text = "Изгибание со сжиманием (6.27)"
                Przeslo = "Пролёт "
                War = "Условие"
            Case 4
                Me.Text = "Hajlítás nyomással (6.27)"
                Przeslo = "Támaszköz "
                War = "Clause"
                N = "Program does not perform calculations for this profil."
                N1 = "Vigdyaz"
            Case 5
                Me.Text = "Ohyb tlakem  (6.27)"
                Przeslo = "Pole "
                War = "Podmínka"
            Case 6
                Me.Text = "Bending with compression (6.27)"
                Przeslo = "Span "
                War = "Podmienka"
        End Select

        Przeslo = Przeslo & Nr_prze_edy1
        lblPrzes.Text = Przeslo

        If Pozytyw Then
            lblPN.Text = Msgtxt(6)
        Else
            lblPN.Text = Msgtxt(7)
        End If

        lblM1.Text = Msgtxt(20) & " M > 0"
        lblM2.Text = Msgtxt(20) & " M < 0"

        NrP = FreeFile()

        ' The parameter file number is 9 plus the sheet index, and for Produkt 0 with KodPrzes
        ' above 2 it is replaced by Naz_Tab. Format "##" adds no leading zero here, so 5 gives
        ' "BP2Par5.dan", whereas MomentyRd pads the same number to "05".
        NrParam = 9 + Nr_wybr_blachy
        If Produkt = 0 Then
            If KodPrzes > 2 Then
                NrParam = Naz_Tab(Nr_wybr_blachy)
            End If
            FileOpen(NrP, P1S & "\Baza\Param\" & "BP2Par" & Format(NrParam, "##") & ".dan", OpenMode.Input)
        Else
            FileOpen(NrP, P1S & "\BazaI\Param\" & "BPIPar" & Format(NrParam, "##") & ".dan", OpenMode.Input)
        End If
        ' Each record holds one Ncr value followed by the rest of its line, which LineInput
        ' discards.
        For i = 1 To Ile_t
            Input(NrP, Ncr(i))
            Linia = LineInput(NrP)
        Next i
        FileClose(NrP)

        lblPrzes.Visible = False
        lblGrub.Text = "t = " & Format(Grubot, "#0.00") & " mm"

        ' Load q627 feeds every moment formula in the Select below, so it must be set before that
        ' block.
        q627 = Obc_ob + Dodaj_cwl * g_g * WspolCwla(KodPrzes) * gk(Wybr_tnr)
        Panel2.Visible = True
        Me.Height = 426
        Label1.Text = Format$(Ncr(Wybr_tnr), "####0.0")
        Label6.Text = Format$(Ncr(Wybr_tnr), "####0.0")
        Call MomentyRd(NrParam, Wybr_tnr, Mprz, Mpodp)

        ' The two resistances from MomentyRd are placed into Label2 (used for M > 0) and Label5
        ' (used for M < 0) in swapped order, depending on Pozytyw.
        If Pozytyw Then
            Label2.Text = Format$(Mprz, "#0.00")
            Label5.Text = Format$(Mpodp, "#0.00")
        Else
            Label5.Text = Format$(Mprz, "#0.00")
            Label2.Text = Format$(Mpodp, "#0.00")
        End If


        lblPrzes.Visible = False
        lblGrub.Text = "t = " & Format(Grubot, "#0.00") & " mm"

        q627 = Obc_ob + Dodaj_cwl * g_g * WspolCwla(KodPrzes) * gk(Wybr_tnr)
        Panel2.Visible = True
        Me.Height = 426
        Label1.Text = Format$(Ncr(Wybr_tnr), "####0.0")
        Label6.Text = Format$(Ncr(Wybr_tnr), "####0.0")
        Call MomentyRd(NrParam, Wybr_tnr, Mprz, Mpodp)

        If Pozytyw Then
            Label2.Text = Format$(Mprz, "#0.00")
            Label5.Text = Format$(Mpodp, "#0.00")
        Else
            Label5.Text = Format$(Mprz, "#0.00")
            Label2.Text = Format$(Mpodp, "#0.00")
        End If

        ' L is in millimetres, so dividing by 1000 gives metres. For example, q627 = 2 and L =
        ' 4000 with KodPrzes 0 give M627 = 2·16/8 = 4.00. Cases 3 and 4 halve the support moment.
        ' Case 0 has no support check, so it hides Panel2, shrinks the form and sets M627B to 1.
        Select Case KodPrzes
            Case 0
                M627 = q627 * (L / 1000) ^ 2 / 8
                M627B = 1
                Panel2.Visible = False
                Me.Height = 294
            Case 1
                M627 = 0.07 * q627 * (L / 1000) ^ 2
                M627B = -0.125 * q627 * (L / 1000) ^ 2
                lblPrzes.Visible = True
            Case 2
                M627 = 0.08 * q627 * (L / 1000) ^ 2
                M627B = -0.1 * q627 * (L / 1000) ^ 2
                lblPrzes.Visible = True
            Case 3
                M627 = 0.064 * q627 * (L / 1000) ^ 2
                M627B = 0.5 * (-0.14 * q627 * (L / 1000) ^ 2)
                lblPrzes.Visible = True
            Case 4
                M627 = 0.076 * q627 * (L / 1000) ^ 2
                M627B = 0.5 * (-0.11 * q627 * (L / 1000) ^ 2)
                lblPrzes.Visible = True
        End Select
        TextBox1.Text = Format$(M627, "###0.00")
        TextBox3.Text = Format$(M627B, "###0.00")
        ' Must run after the Select, because KodPrzes decides whether lblPrzes is visible.
        przeslo627S = If(lblPrzes.Visible, Przeslo, "")
        Call Oblicz()

    End Sub

    ''' <summary>
    ''' Returns two moment resistances through the untyped ByRef arguments: MB from the "n" table
    ''' and MAB from the "p" table when Pozytyw is true, and the other way round otherwise. Every
    ''' file here uses channel 1, which Przewin also reads from.
    ''' </summary>
    Private Sub MomentyRd(ByVal NrParam, ByVal Wybr_t_nr, ByRef MAB, ByRef MB)
        Dim i, Ile, rek As Integer
        Dim x(41) As Integer
        Dim R As Single
        Dim g As Single
        Dim Przesty(41) As Single
        Dim N As String = ""
        Dim T, Ent_S As String

        Dim Nr_S As String = Format(NrParam, "00")


        If Produkt = 0 Then
            T = System.Windows.Forms.Application.StartupPath & "\Baza\"
            Ent_S = "B2B"
        Else
            T = System.Windows.Forms.Application.StartupPath & "\BazaI\"
            Ent_S = "B2I"
        End If
        Ent_S = Ent_S & Nr_S & ".dan"
        ' The header file is read as: two skipped lines, the count Ile, the rest of that line,
        ' then the first span x(1) and the step R. Arrays sized 41 allow at most 41 spans.
        FileOpen(1, T + Ent_S, OpenMode.Input)
        N = LineInput(1)
        N = LineInput(1)
        Input(1, Ile)
        N = LineInput(1)
        Input(1, x(1))
        Input(1, R)
        FileClose(1)
        ' Spans form an even grid. With x(1) = 1000 and R = 250 they are 1000, 1250, 1500 and so
        ' on; x is Integer, so a fractional R is rounded at each step.
        For i = 2 To Ile
            x(i) = x(i - 1) + R
        Next i


        If Pozytyw Then
            N = "n"
        Else
            N = "p"
        End If

        If Produkt = 0 Then
            Ent_S = "B2B" & Nr_S & N & ".dan"
        Else
            Ent_S = "B2I" & Nr_S & N & ".dan"
        End If

        FileOpen(1, T & Ent_S, OpenMode.Input)

        ' Two header lines come first and each thickness then takes four lines, so Wybr_t_nr = 3
        ' skips 2 + 8 = 10 lines before reading the Ile load values.
        rek = 2 + (4 * (Wybr_t_nr - 1))
        Call Przewin(rek)
        For i = 1 To Ile
            Input(1, Przesty(i))
        Next i
        FileClose(1)
        ' The threshold is 97% of the first load times its span. The loop stops at the first span
        ' whose load times span falls below it. For example, Przesty(1) = 4.0 and x(1) = 1000 give
        ' g = 3880. At x(2) = 1250 the bound is 3.104, so a load of 3.0 qualifies, giving MB =
        ' 3.0·1.25²/8 ≈ 0.586.
        g = 0.97 * Przesty(1) * x(1)

        For i = 2 To Ile
            If Przesty(i) < g / x(i) Then
                MB = Przesty(i) * (x(i) / 1000) ^ 2 / 8
                Exit For
            End If
        Next i
        ' If no span qualified, i ends at Ile + 1, and the moment is taken from the last table
        ' entry. Exiting at i = Ile gives the same value.
        If i >= Ile Then MB = Przesty(Ile) * (x(Ile) / 1000) ^ 2 / 8

        If Pozytyw Then
            N = "p"
        Else
            N = "n"
        End If
        If Produkt = 0 Then
            Ent_S = "B2B" & Nr_S & N & ".dan"
        Else
            Ent_S = "B2I" & Nr_S & N & ".dan"
        End If

        FileOpen(1, T & Ent_S, OpenMode.Input)

        rek = 2 + (4 * (Wybr_t_nr - 1))
        Call Przewin(rek)
        For i = 1 To Ile
            Input(1, Przesty(i))
        Next i
        FileClose(1)

        g = 0.97 * Przesty(1) * x(1)

        For i = 2 To Ile
            If Przesty(i) < g / x(i) Then
                MAB = Przesty(i) * (x(i) / 1000) ^ 2 / 8
                Exit For
            End If
        Next i
        If i >= Ile Then MAB = Przesty(Ile) * (x(Ile) / 1000) ^ 2 / 8
    End Sub

    ''' <summary>
    ''' Computes the interaction ratio NEd/NRd + MEd/MRd, where a value up to 1 passes. For example,
    ''' 10/50 + 2/4 = 0.70. Because it reads only form text, values typed by the user override the
    ''' computed ones.
    ''' </summary>
    Private Sub Oblicz()


        NEd = CzytajSng(txbN.Text)
        MEd = CzytajSng(TextBox1.Text)
        N627 = CzytajSng(Label1.Text)
        M627 = CzytajSng(Label2.Text)
        ' A zero resistance makes this Single division give Infinity or NaN rather than raising an
        ' exception.
        War627 = NEd / N627 + MEd / M627
        Label3.Text = Format$(War627, "#0.00")

        If KodPrzes <> 0 Then
            NEdB = CzytajSng(txbNB.Text)
            MEdB = CzytajSng(TextBox3.Text)
            N627B = CzytajSng(Label6.Text)
            M627B = CzytajSng(Label5.Text)
            ' The support moment is negative, so its absolute value is used to keep that term
            ' positive.
            War627B = NEdB / N627B + Math.Abs(MEdB) / M627B
            Label4.Text = Format$(War627B, "#0.00")
        Else
            NEdB = CzytajSng(txbNB.Text)
            MEdB = CzytajSng(TextBox3.Text)
            N627B = CzytajSng(Label6.Text)
            M627B = CzytajSng(Label5.Text)
            War627B = NEdB / N627B + Math.Abs(MEdB) / M627B
            Label4.Text = Format$(War627B, "#0.00")
        End If

    End Sub

    ''' <summary>
    ''' Each of these LostFocus handlers recomputes the ratios after its box is edited.
    ''' </summary>
    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        Call Oblicz()
    End Sub

    Private Sub txbN_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txbN.LostFocus
        Call Oblicz()
    End Sub

    Private Sub TextBox3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.LostFocus
        Call Oblicz()
    End Sub

    Private Sub txbNB_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txbNB.LostFocus
        Call Oblicz()
    End Sub

    ''' <summary>
    ''' Closing channel 1 first frees it in case it is still open. The control file W_KK.txt lists a
    ''' leading flag line and the two output paths, and it is then passed to W98_prt.exe.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click


        FileClose(1)

        FileOpen(1, System.Windows.Forms.Application.StartupPath & "\W_KK.txt", OpenMode.Output)

        Print(1, "-1, 0.85, 0.4, 0.9" & vbNewLine)
        Print(1, System.Windows.Forms.Application.StartupPath & "\BP.wyd" & vbNewLine)
        Print(1, System.Windows.Forms.Application.StartupPath & "\BP1.wyd" & vbNewLine)

        FileClose(1)

        Call Drukowanie()
        ' Shell waits for the printing program for up to 10000 ms before returning.
        Dim taskId As Integer = Shell(Chr(34) & System.Windows.Forms.Application.StartupPath & "\W98_prt.exe" & Chr(34) & "  " & Chr(34) & System.Windows.Forms.Application.StartupPath & "\W_KK.txt" & Chr(34), vbNormal, True, 10000)

    End Sub
    Private Sub btnPrintw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintw.Click

        FileClose(1)
        FileOpen(1, System.Windows.Forms.Application.StartupPath & "\W_KK.txt", OpenMode.Output)

        ' Differs from btnPrint_Click only in the first value of the control line, 1 instead of
        ' -1.
        Print(1, "1, 0.85, 0.4, 0.9" & vbNewLine)
        Print(1, System.Windows.Forms.Application.StartupPath & "\BP.wyd" & vbNewLine)
        Print(1, System.Windows.Forms.Application.StartupPath & "\BP1.wyd" & vbNewLine)

        FileClose(1)

        Call Drukowanie()
        Dim taskId As Integer = Shell(Chr(34) & System.Windows.Forms.Application.StartupPath & "\W98_prt.exe" & Chr(34) & "  " & Chr(34) & System.Windows.Forms.Application.StartupPath & "\W_KK.txt" & Chr(34), vbNormal, True, 10000)
    End Sub

    ''' <summary>
    ''' Writes the report to kan between Glowka_WL and Nozka_WL. Each text line is preceded by a
    ''' record carrying the current Akty value, which starts at 25 and grows by 6.5, then 6.0, then
    ''' 5.5 per row. Pieces of one formula share a row.
    ''' </summary>
    Private Sub Drukowanie()
        Dim N1 As String

        Glowka_WL()
        t627S = "   t = " & Format(Grubot, "#0.00") & " mm"

        If Pozytyw Then
            N1 = Msgtxt(6)
        Else
            N1 = Msgtxt(7)
        End If
        Akty = 25.0!
        ' Only Jezyk 2 gets an extra leading "8,1" record.
        If Jezyk = 2 Then kan.WriteLine("8,1")
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,2.8,5.0,1.,0.,0,0,0,700,5")

        kan.WriteLine(War & " (6.27)")
        Akty = Akty + 6.5#
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,2.3,4.5,1.,0.,0,0,0,400,5")
        kan.WriteLine(Ident & t627S & "    " & N1 & "      " & przeslo627S)
        Akty = Akty + 6.0#
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        kan.WriteLine(Msgtxt(20) & " M > 0")
        Akty = Akty + 5.5#

        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        kan.WriteLine("N")
        IndexL_WL("Ed")
        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        kan.WriteLine(" / N")
        IndexL_WL("Rd")

        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        kan.WriteLine(" + M")
        IndexL_WL("Ed")
        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        kan.WriteLine(" / M")
        IndexL_WL("Rd")

        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        ' These are the field values as last set by Oblicz, so Oblicz must have run before
        ' printing.
        kan.WriteLine(" = " & Format$(NEd, "##0.0") & " / " & Format$(N627, "##0.0") & " + ")
        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        kan.WriteLine(Format$(MEd, "##0.00") & " / " & Format$(M627, "###0.00") & " = " & Format$(War627, "#0.00"))
        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")

        ' Only values strictly above 1.0 are flagged; exactly 1.0 prints as "< 1.0".
        If War627 > 1.0 Then
            N1 = " > 1.00 !!"
        Else
            N1 = " < 1.0"
        End If
        kan.WriteLine(N1)


        Akty = Akty + 5.5#

        ' Matches Load, which hides the support panel for KodPrzes 0.
        If KodPrzes > 0 Then
            kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(20) & " M < 0")
            Akty = Akty + 5.5#

            kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
            kan.WriteLine("N")
            IndexL_WL("Ed")
            kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
            kan.WriteLine(" / N")
            IndexL_WL("Rd")

            kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
            kan.WriteLine(" + |M")
            IndexL_WL("Ed")
            kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
            kan.WriteLine("| / M")
            IndexL_WL("Rd")
            kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
            kan.WriteLine(" = " & Format$(NEdB, "##0.0") & " / " & Format$(N627B, "##0.0") & " + |")
            kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
            kan.WriteLine(Format$(MEdB, "###0.00") & "| / " & Format$(M627B, "###0.00") & " = " & Format$(War627B, "#0.00"))
            kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")

            If War627B > 1.0 Then
                N1 = " > 1.00 !!"
            Else
                N1 = " < 1.0"
            End If
            kan.WriteLine(N1)
            Akty = Akty + 5.5#
        End If

        Nozka_WL()
        kan.Close()
    End Sub

    ''' <summary>
    ''' Skips Ile_rek lines of channel 1, so the caller must already have a file open on that
    ''' channel.
    ''' </summary>
    Private Sub Przewin(ByVal Ile_rek)
        Dim R As String
        Dim i As Integer

        For i = 1 To Ile_rek
            R = LineInput(1)
        Next i
    End Sub


End Class
