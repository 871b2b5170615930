' Edits a few shared settings on screen and, when the user moves forward, combines them with a
' sheet picked in BP_Wybblachy to compute values from table files. Load copies shared variables
' into the controls, and Czytaj_ekr copies the text boxes back and reports a parse failure through
' Wyjscie_Czytaj_ekr. cmdDalej_4_Click opens a header file named from Produkt and Nr_wybr_blachy,
' then files with p and n suffixes. In those files it skips to the block for the selected
' thickness with Przewin and reads one row of per-span values into TabW. From each row it derives
' PRS, PRW and MR values for the main support and, when GBjest, DWjest or D2jest is set, for
' further supports, with the DW and D2 results added onto the main ones. Every file goes through
' file number 1, so each one is closed before the next FileOpen.
Option Strict Off
Option Explicit On
Public Class BP_Danebc
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Index bounds set in cmdDalej_4_Click from Wyznacznik, using one table when Produkt is 0 and
    ''' another otherwise; Idol1 and Igor1 are reset to zero there.
    ''' </summary>
    Private Idol, Igor, Idol1, Igor1 As Integer
    Private Ile_t, Ile_l, Ile_b As Integer
    ''' <summary>
    ''' Lk holds up to 42 span lengths, built as an arithmetic series from the header file; Ile_rek
    ''' is the count of lines handed to Przewin.
    ''' </summary>
    Private Nr_lk, Nr_bk, Lk(42), Ile_rek As Integer
    ''' <summary>
    ''' Per-thickness values indexed 1..Ile_t, at most 31: tk comes from the header file, and Jmin
    ''' and Jmax come from the p/n file.
    ''' </summary>
    Private tk(31), Jmin(31), Jmax(31) As Single
    ''' <summary>
    ''' Thicknesses taken from tk at Wybr_tnr, Wybr_tnr2, Wybr_tnr3 and wybr_t2w, used in the PRW
    ''' square-root terms.
    ''' </summary>
    Private tt, tt2, tt3, tt4 As Single
    ''' <summary>
    ''' Only row 1 is written here, and each read overwrites it with Ile_l span values, so every
    ''' result must be computed before the next file is read.
    ''' </summary>
    Private TabW(31, 42) As Single
    Dim Nazwa As String
    ''' <summary>
    ''' This form only ever sets it to False: when Ile_b is 1, when b is below bk(1), or when Nr_bk
    ''' equals Ile_b.
    ''' </summary>
    Private Spraw_B As Boolean

    ''' <summary>
    ''' Norma is read from these radios only when cmdDalej_4 is clicked, so a change needs no
    ''' immediate action.
    ''' </summary>
    Private Sub rbt2010_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbt2010.CheckedChanged

    End Sub


    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbt2022.CheckedChanged

    End Sub


    Private Sub BP_Danebc_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Text = Msgtxt(0) + ": " + Msgtxt(101)
        Label3.Text = Msgtxt(105)
        Label1.Text = Msgtxt(9)
        chkCiezarwla.Text = "   " + Msgtxt(103)
        Ukladopt_1.Text = Msgtxt(106)
        Ukladopt_0.Text = Msgtxt(107)
        ' The text boxes are filled before the checkbox is set, because setting Checked can raise
        ' chkCiezarwla_CheckedChanged, which rereads GammaCwla from TextBox2.
        Text1_1.Text = Format(b)
        TextBox2.Text = Format(GammaCwla, "#0.00")
        ' Uw_cwl_old keeps the value on entry, before the checkbox handler can change Uw_cwl.
        Uw_cwl_old = Uw_cwl
        If Uw_cwl = 0 Then
            chkCiezarwla.Checked = False
            Label4.Enabled = False
            TextBox2.Enabled = False
        Else
            chkCiezarwla.Checked = True
            Label4.Enabled = True
            TextBox2.Enabled = True
        End If
        If Pozytyw Then
            Ukladopt_1.Checked = True
        Else
            Ukladopt_0.Checked = True
        End If
        ' Wyznacznik 0 and 1 both check rb250, and any other value checks none of the four radios.
        Select Case Wyznacznik
            Case 0, 1
                rb250.Checked = True
            Case 2
                rb280.Checked = True
            Case 4
                rb320.Checked = True
            Case 8
                rb350.Checked = True
        End Select
        ' With two supports, the frame is disabled when both end entries of Uzu are zero.
        If Lpd = 2 Then
            If Uzu(1) = 0 And Uzu(Lpd) = 0 Then Frame1.Enabled = False
        End If
        cmdDalej_4.Text = Msgtxt(74) & " >>"
        cmdWroc.Text = "<< " & Msgtxt(75)
        If Norma = 2010 Then
            rbt2010.Checked = True
        Else
            rbt2022.Checked = True
        End If
    End Sub
    Private Sub Czytaj_ekr()

        On Error GoTo Err_
        ' The flag is set True first and cleared only in the error handler, so callers test it
        ' straight after the call.
        Wyjscie_Czytaj_ekr = True
        b = CzytajSng(Text1_1.Text)

        GammaCwla = CzytajSng(TextBox2.Text)

        If chkCiezarwla.Checked Then
            Uw_cwl = 1
        Else
            Uw_cwl = 0
        End If

        Exit Sub
Err_:
        ' Error 13 shows no message, other codes show a message that the text is not a number, and
        ' the 0 branch also opens BP_DL14 with style 23; every path ends by clearing the flag.
        Select Case Err.Number
            Case 13

            Case 0
                MsgBox("Podany ciąg znaków nie tworzy liczby", MsgBoxStyle.Critical, "UWAGA")
                DL14Styl = 23
                BP_DL14.Show()
            Case Else
                MsgBox("Given string of characters does not make a number", MsgBoxStyle.Critical, "Attention")
        End Select
        Wyjscie_Czytaj_ekr = False
    End Sub
    ''' <summary>
    ''' Skips Ile_rek whole lines of file 1 from its current position, and a count of zero skips
    ''' nothing; the parameter hides the field of the same name.
    ''' </summary>
    Private Sub Przewin(ByVal Ile_rek As Integer)
        Dim i, X As Object

        For i = 1 To Ile_rek
            X = LineInput(1)
        Next i
    End Sub

    Private Sub chkCiezarwla_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCiezarwla.CheckedChanged
        If chkCiezarwla.Checked Then
            Uw_cwl = 1
            Label4.Enabled = True
            TextBox2.Enabled = True
        Else
            Uw_cwl = 0
            Label4.Enabled = False
            TextBox2.Enabled = False
        End If
        ' GammaCwla is reread from the text box on every toggle, whether or not the box is now
        ' enabled.
        GammaCwla = CzytajSng(TextBox2.Text)
    End Sub

    Private Sub Ukladopt_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ukladopt_1.CheckedChanged
        ' Pozytyw decides which of the p and n files cmdDalej_4 reads for the first set of values.
        Pozytyw = True
    End Sub
    Private Sub Ukladopt_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ukladopt_0.CheckedChanged
        Pozytyw = False
    End Sub
    Private Sub cmdDalej_4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDalej_4.Click
        Dim i, j, DL As Integer
        Dim Cs As String
        Dim Sigmin As Single
        ' Kontynuacja is tested after BP_Wybblachy closes; if it is False, this form is shown
        ' again and the handler stops.
        Kontynuacja = True
        Call Zapisz_cfg()

        For i = 1 To 4
            Lacztxt(i) = ""
        Next i
        For i = 1 To 26
            StalBla(i) = 0
        Next i
        ' The radios map to 1, 2, 4 and 8. If none is checked, Wyznacznik keeps its earlier value,
        ' and only 0 stops here.
        If rb250.Checked Then
            Wyznacznik = 1
        End If
        If rb280.Checked Then
            Wyznacznik = 2
        End If
        If rb320.Checked Then
            Wyznacznik = 4
        End If
        If rb350.Checked Then
            Wyznacznik = 8
        End If
        If Wyznacznik = 0 Then Exit Sub
        Idol1 = 0 : Igor1 = 0
        ' Produkt 0 gives ranges 1-5, 6-14, 15-26 and 27-32, otherwise 0-0, 1-3, 4-7 and 8-8. Case
        ' 3 sets nothing, so Idol and Igor keep their earlier values.
        If Produkt = 0 Then
            Select Case Wyznacznik
                Case 1
                    Idol = 1 : Igor = 5
                Case 2
                    Idol = 6 : Igor = 14
                Case 4
                    Idol = 15 : Igor = 26
                Case 8
                    Idol = 27 : Igor = 32
                Case 3
            End Select
        Else
            Select Case Wyznacznik
                Case 1
                    Idol = 0 : Igor = 0
                Case 2
                    Idol = 1 : Igor = 3
                Case 4
                    Idol = 4 : Igor = 7
                Case 8
                    Idol = 8 : Igor = 8
                Case 3
            End Select
        End If

        If rbt2010.Checked Then
            Norma = 2010
        Else
            Norma = 2022
        End If

        Me.Visible = False
        BP_Wybblachy.ShowDialog()
        If Kontynuacja = False Then
            Me.Visible = True
            Exit Sub
        End If

        ' The screen is read only after the dialog, and a parse failure shows the form again
        ' before any file is opened.
        Call Czytaj_ekr()
        If Wyjscie_Czytaj_ekr = False Then Me.Visible = True : Exit Sub

        If Produkt = 0 Then
            ' The name is a prefix plus 9 + Nr_wybr_blachy in two digits, for example
            ' Nr_wybr_blachy = 3 gives B2B12, or B2I12 when Produkt is nonzero.
            Nazwa = "B2B" & Format(9 + Nr_wybr_blachy, "00")
        Else
            Nazwa = "B2I" & Format(9 + Nr_wybr_blachy, "00")
        End If
        FileOpen(1, P3S + Nazwa + ".dan", OpenMode.Input)
        'System przemnaża przez 1000 w pliku P3S.dan
        Input(1, IdentS)
        ' Header order is identifier, counts of thicknesses, spans and widths, then first span and
        ' step; Lk(1) = 3000 and DL = 250 give Lk(2) = 3250 and Lk(3) = 3500.
        Input(1, Ile_t) : Input(1, Ile_l) : Input(1, Ile_b)
        Input(1, Lk(1)) : Input(1, DL)
        For j = 2 To Ile_l
            Lk(j) = Lk(j - 1) + DL
        Next j
        'System NIE przemnaża przez 1000 w pliku Nazwapx.dan
        'zgodnie z opisem w PAS3-PARAMETRY-A.doc
        For j = 1 To Ile_b
            Input(1, bk(j))
        Next j
        ' tk and gk alternate per thickness, and the selected indices below must fall within
        ' 1..Ile_t.
        For i = 1 To Ile_t
            Input(1, tk(i))
            Input(1, gk(i))
        Next i
        tt = tk(Wybr_tnr)
        If GBjest Then tt2 = tk(Wybr_tnr2)
        If DWjest Then tt3 = tk(Wybr_tnr3)
        If D2jest Then tt4 = tk(wybr_t2w)

        FileClose(1)

        If Pozytyw Then
            Cs = "p"
        Else
            Cs = "n"
        End If
        ' The file matching Pozytyw starts with Ile_t Jmin values, then Ile_t Jmax values, then
        ' per-thickness blocks that the skips below step over four lines at a time.
        FileOpen(1, P3S + Nazwa + Cs + ".dan", OpenMode.Input)
        '----------------- Jmin
        For i = 1 To Ile_t
            Input(1, Jmin(i))
        Next i
        If Perfo = 0 Then
            ' With Perfo nonzero, only Jxbelki is set, from Wybr_tnrP, and the other Jxbelki
            ' values are left as they were.
            Jxbelki = Jmin(Wybr_tnr)
            If GBjest Then Jxbelki2 = Jmin(Wybr_tnr2)
            If DWjest Then Jxbelki3 = Jmin(Wybr_tnr3)
            If D2jest Then Jxbelki4 = Jmin(wybr_t2w)
        Else
            Jxbelki = Jmin(Wybr_tnrP)
        End If
        '----------------- Jmax
        For i = 1 To Ile_t
            Input(1, Jmax(i))
        Next i
        '--------------- b, bk(1), bk(2)
        If Ile_b = 1 Then Spraw_B = False
        If b < bk(1) Then
            Spraw_B = False
        End If
        If Nr_bk = Ile_b Then
            Spraw_B = False
        End If
        If Perfo = 0 Then
            ' The skip jumps to the block of the selected thickness, for example Wybr_tnr = 3
            ' skips 8 lines after the Jmax values.
            Ile_rek = 4 * (Wybr_tnr - 1)
        Else
            Ile_rek = 4 * (Wybr_tnrP - 1)
        End If
        Przewin(Ile_rek)
        '------------- cY Sd
        For j = 1 To Ile_l
            Input(1, TabW(1, j))
        Next j
        FileClose(1)


        If Norma = 2010 Then
            PRS1 = TabW(1, 1) * Lk(1) / 2000
        Else : PRS1 = TabW(1, 1) * Lk(1) / 2000
            Select Case Categ
                Case 1
                    Dim lamb As Single
                    lamb = 0.18 * (((l_end + 10) / (1.5 * hw)) ^ 0.5)
                    ' Capping lamb at 0.15 keeps R_wRd2022 at most 0.15 / 0.075 = 2 times PRS1.
                    If lamb >= 0.15 Then lamb = 0.15
                    R_wRd2022 = PRS1 * lamb / 0.075
                Case 2
                    R_wRd2022 = PRS1 * 2 * (0.5 + ((0.02 * l_bl / tk(Wybr_tnr)) ^ 0.5)) / (0.5 + ((0.2 / tk(Wybr_tnr)) ^ 0.5))
            End Select
        End If
        ' The square-root ratio is 1 when b = 10, giving PRW1 = 2 * gammaP * PRS1, and a larger b
        ' raises it; tt must be positive.
        PRW1 = gammaP * PRS1 * 2 * (0.5 + Math.Sqrt(0.02 * b / tt)) / (0.5 + Math.Sqrt(0.2 / tt))

        ' Sigmin is 97% of the first span's TabW·Lk product, for example 0.97 * 2.0 * 3000 = 5820;
        ' the loop looks for the first later span whose product falls below it.
        Sigmin = 0.97 * TabW(1, 1) * Lk(1)              'tablice.bas
        '------------- cY M -----------------------

        For i = 2 To Ile_l
            If TabW(1, i) < Sigmin / Lk(i) Then
                ' Lk^2 / 8000000 equals (Lk/1000)^2 / 8. With TabW = 1.7 and Lk = 3250 (1.7 * 3250
                ' = 5525 < 5820), MR1 ≈ 1.025 * 1.7 * 10.5625 / 8 ≈ 2.30.
                MR1 = 1.025 * TabW(1, i) * Lk(i) ^ 2 / 8000000.0
                Exit For
            Else
                ' If no span falls below Sigmin, the last span is used without the 1.025 factor.
                ' When Ile_l is below 2 the loop does not run, and MR1 keeps its earlier value.
                If i = Ile_l Then
                    MR1 = TabW(1, Ile_l) * (Lk(Ile_l) / 1000.0) ^ 2 / 8.0
                End If
            End If
        Next i

        'BP3, BP4
        '------------- Spr. napreżeń ---------------------------
        If Pozytyw Then
            Cs = "n"
        Else
            Cs = "p"
        End If
        ' The file with the opposite suffix supplies the second set of values, PRS2, PRW2 and MR2.
        FileOpen(1, P3S + Nazwa + Cs + ".dan", OpenMode.Input)

        If Perfo = 0 Then
            ' Nothing is read from this file before the skip, so the extra 2 passes the two
            ' leading lines ahead of the four-line blocks.
            Ile_rek = 2 + 4 * (Wybr_tnr - 1)
        Else
            Ile_rek = 2 + 4 * (Wybr_tnrP - 1)
        End If
        Przewin(Ile_rek)
        '------------- cY Sd
        For j = 1 To Ile_l
            Input(1, TabW(1, j))
        Next j

        FileClose(1)

        PRS2 = TabW(1, 1) * Lk(1) / 2000
        PRW2 = gammaP * PRS2 * 2 * (0.5 + Math.Sqrt(0.02 * b / tt)) / (0.5 + Math.Sqrt(0.2 / tt))
        Sigmin = 0.97 * TabW(1, 1) * Lk(1)              'tablice.bas
        '--------------- cY M ----------------------------

        For i = 2 To Ile_l
            If TabW(1, i) < Sigmin / Lk(i) Then
                MR2 = 1.025 * TabW(1, i) * (Lk(i) / 1000.0) ^ 2 / 8.0
                Exit For
            End If
        Next i
        ' A loop that ends without Exit For leaves i at Ile_l + 1, so this takes the last span;
        ' when Ile_l = 1 the loop never runs and i = 2 also lands here.
        If i > Ile_l Then
            MR2 = TabW(1, Ile_l) * (Lk(Ile_l) / 1000.0) ^ 2 / 8.0
        End If

        'BP3, BP4
        '--- Czytanie z plików ponizej
        '--------------- Siły wewnętrzne
        If GBjest Then
            If Pozytyw Then
                Cs = "p"
            Else
                Cs = "n"
            End If
            FileOpen(1, P3S + Nazwa + Cs + ".dan", OpenMode.Input)
            ' The two LineInput calls pass the Jmin and Jmax lines, and Cs is reused as a scratch
            ' line, which is why it is set again before the next FileOpen.
            Cs = LineInput(1)
            Cs = LineInput(1)

            'Podpora najdalsza (II)2
            '----------  napreżeń
            Ile_rek = 4 * (Wybr_tnr2 - 1)
            Przewin(Ile_rek)
            '----------  Sd
            For j = 1 To Ile_l
                Input(1, TabW(1, j))
            Next j

            FileClose(1)
            ' The GB results use Wybr_tnr2, tt2 and gammaP2 and stand on their own, unlike the DW
            ' and D2 results, which are added to the main support's values.
            PRS1GB = TabW(1, 1) * Lk(1) / 2000
            PRW1GB = gammaP2 * PRS1GB * 2 * (0.5 + Math.Sqrt(0.02 * b / tt2)) / (0.5 + Math.Sqrt(0.2 / tt2))
            '-------------------- sily wewnetrzne
            Sigmin = 0.97 * TabW(1, 1) * Lk(1)
            '----------------  M -----------
            For i = 2 To Ile_l
                If TabW(1, i) < Sigmin / Lk(i) Then
                    MR1GB = 1.025 * TabW(1, i) * (Lk(i) ^ 2) / 8000000
                    Exit For
                Else
                    If i = Ile_l Then MR1GB = TabW(1, Ile_l) * (Lk(Ile_l) / 1000.0) ^ 2 / 8.0
                End If
            Next i
            '---------------- Podpora najdalsza (I)2
            If Pozytyw Then
                Cs = "n"
            Else
                Cs = "p"
            End If
            FileOpen(1, P3S + Nazwa + Cs + ".dan", OpenMode.Input)
            Ile_rek = 2 + 4 * (Wybr_tnr2 - 1)
            Przewin(Ile_rek)
            '------------   Sd
            For j = 1 To Ile_l
                Input(1, TabW(1, j))
            Next j
            FileClose(1)
            '-------------stan strunowy sily wewnetrzne 
            PRS2GB = TabW(1, 1) * Lk(1) / 2000
            PRW2GB = gammaP2 * PRS2GB * 2 * (0.5 + Math.Sqrt(0.02 * b / tt2)) / (0.5 + Math.Sqrt(0.2 / tt2))
            '-------------------- sily wewnetrzne m
            Sigmin = 0.97 * TabW(1, 1) * Lk(1)                  'tablice.bas
            '-------------------  M  ---------------------------------
            For i = 2 To Ile_l
                If TabW(1, i) < Sigmin / Lk(i) Then
                    MR2GB = 1.025 * TabW(1, i) * (Lk(i) / 1000.0) ^ 2 / 8.0
                    Exit For
                End If
            Next i
            If i > Ile_l Then
                MR2GB = TabW(1, Ile_l) * (Lk(Ile_l) / 1000.0) ^ 2 / 8.0
            End If

            'BP5
            '----------------------------------------
        End If

        'Podpora II(Skrajna) w dachu wielospadowym, likarni, weii
        '---------- napreżenia 'tablice.bas

        If DWjest Then
            If Pozytyw Then
                Cs = "p"
            Else
                Cs = "n"
            End If
            FileOpen(1, P3S + Nazwa + Cs + ".dan", OpenMode.Input)
            Cs = LineInput(1)
            Cs = LineInput(1)
            '------  sigma
            Ile_rek = 4 * (Wybr_tnr3 - 1)
            Przewin(Ile_rek)
            '------  Sd
            For j = 1 To Ile_l
                Input(1, TabW(1, j))
            Next j

            FileClose(1)

            ' PRS1DW adds this file's value to PRS1, and PRW1DW applies gammaP3 and tt3 only to
            ' that added part, so PRS1 and PRW1 must already be set.
            PRS1DW = PRS1 + TabW(1, 1) * Lk(1) / 2000
            PRW1DW = PRW1 + gammaP3 * (PRS1DW - PRS1) * 2 * (0.5 + Math.Sqrt(0.02 * b / tt3)) / (0.5 + Math.Sqrt(0.2 / tt3))

            Sigmin = 0.97 * TabW(1, 1) * Lk(1)                  'tablice.bas
            '------------------- M

            For i = 2 To Ile_l
                If TabW(1, i) < Sigmin / Lk(i) Then
                    ' MR1DW is MR1 plus this support's moment; if the loop does not run, MR1DW
                    ' keeps its earlier value.
                    MR1DW = MR1 + 1.025 * TabW(1, i) * (Lk(i) ^ 2) / 8000000
                    Exit For
                Else
                    If i = Ile_l Then MR1DW = MR1 + TabW(1, Ile_l) * (Lk(Ile_l) / 1000.0) ^ 2 / 8.0
                End If
            Next i

            '-------------- stan strunowy sig

            If Pozytyw Then
                Cs = "n"
            Else
                Cs = "p"
            End If
            FileOpen(1, P3S + Nazwa + Cs + ".dan", OpenMode.Input)

            Ile_rek = 2 + 4 * (Wybr_tnr3 - 1)
            Przewin(Ile_rek)

            '------------ Sd
            For j = 1 To Ile_l
                Input(1, TabW(1, j))
            Next j

            FileClose(1)
            ' The second-set sums build on PRS2, PRW2 and MR2 in the same way.
            PRS2DW = PRS2 + TabW(1, 1) * Lk(1) / 2000
            PRW2DW = PRW2 + gammaP3 * (PRS2DW - PRS2) * 2 * (0.5 + Math.Sqrt(0.02 * b / tt3)) / (0.5 + Math.Sqrt(0.2 / tt3))
            '-------------------- M
            Sigmin = 0.97 * TabW(1, 1) * Lk(1)
            For i = 2 To Ile_l
                If TabW(1, i) < Sigmin / Lk(i) Then
                    MR2DW = MR2 + (1.025 * TabW(1, i) * (Lk(i) ^ 2) / 8000000)
                    Exit For
                Else
                    If i = Ile_l Then MR2DW = MR2 + TabW(1, Ile_l) * (Lk(Ile_l) / 1000.0) ^ 2 / 8.0
                End If
            Next i
        End If

        ' Podpora trzecia (II)2
        '----------------------
        If D2jest Then
            If Pozytyw Then
                Cs = "p"
            Else
                Cs = "n"
            End If
            FileOpen(1, P3S + Nazwa + Cs + ".dan", OpenMode.Input)
            Cs = LineInput(1)
            Cs = LineInput(1)
            'Naprężenia
            Ile_rek = 4 * (Wybr_t2w - 1)
            Przewin(Ile_rek)
            '----------  Sd
            For j = 1 To Ile_l
                Input(1, TabW(1, j))
            Next j

            FileClose(1)

            ' D2 repeats the DW sums with thickness tt4 from wybr_t2w, still using gammaP3.
            PRS1D2 = PRS1 + TabW(1, 1) * Lk(1) / 2000
            PRW1D2 = PRW1 + gammaP3 * (PRS1D2 - PRS1) * 2 * (0.5 + Math.Sqrt(0.02 * b / tt4)) / (0.5 + Math.Sqrt(0.2 / tt4))
            'M 
            Sigmin = 0.97 * TabW(1, 1) * Lk(1)
            For i = 2 To Ile_l
                If TabW(1, i) < Sigmin / Lk(i) Then
                    MR1D2 = MR1 + 1.025 * TabW(1, i) * (Lk(i) ^ 2) / 8000000
                    Exit For
                Else
                    If i = Ile_l Then MR1D2 = MR1 + TabW(1, Ile_l) * (Lk(Ile_l) / 1000.0) ^ 2 / 8.0
                End If
            Next i


            '-------------------- sigma prawostronne------

            If Pozytyw Then
                Cs = "n"
            Else
                Cs = "p"
            End If
            FileOpen(1, P3S + Nazwa + Cs + ".dan", OpenMode.Input)
            Ile_rek = 2 + 4 * (Wybr_t2w - 1)
            Przewin(Ile_rek)
            '--------------- Sd ----------------------------------
            For j = 1 To Ile_l
                Input(1, TabW(1, j))
            Next j
            FileClose(1)

            '-------------------- sigma 
            PRS2D2 = PRS2 + TabW(1, 1) * Lk(1) / 2000
            PRW2D2 = PRW2 + gammaP3 * (PRS2D2 - PRS2) * 2 * (0.5 + Math.Sqrt(0.02 * b / tt4)) / (0.5 + Math.Sqrt(0.2 / tt4))

            Sigmin = 0.97 * TabW(1, 1) * Lk(1)
            For i = 2 To Ile_l
                If TabW(1, i) < Sigmin / Lk(i) Then
                    MR2D2 = MR2 + 1.025 * TabW(1, i) * (Lk(i) ^ 2) / 8000000
                    Exit For
                Else
                    If i = Ile_l Then MR2D2 = MR2 + TabW(1, Ile_l) * (Lk(Ile_l) / 1000.0) ^ 2 / 8.0
                End If
            Next i

        End If

        ' All results stay in shared variables, and the next form is shown before this one closes.
        Belkawz_dane.Show()
        Me.Close()
        Exit Sub

    End Sub

    Private Sub cmdWroc_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdWroc.Click
        ' Going back reads the screen first and saves the configuration only if parsing succeeded,
        ' then shows BP_Wzmoc again.
        Call Czytaj_ekr()
        If Wyjscie_Czytaj_ekr = False Then Exit Sub

        Call Zapisz_cfg()
        BP_Wzmoc.Visible = True
        Me.Close()

    End Sub
End Class
