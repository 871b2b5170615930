''' <summary>
''' Windows form for choosing steel panels, with captions in three languages. It loads saved
''' settings and lets the user set steel grade, static scheme (one, two or three spans), panel type,
''' sheet thickness, deflection option and load values. Its option handlers keep the shared globals
''' (Schema, Liczba_przes, rowne_2, rowne_3, Nr_t, Ugie, TypWym, Nr_stali) in step with the buttons.
''' Czytaj_ekr copies and checks the text boxes into those globals and must run before any
''' calculation; it reports through Kontynuacja and the DL14 dialog. cmdSzukaj_t_2 then reads
''' capacity and deflection tables from data files for the two load cases, interpolates them at the
''' span and picks the thinnest sheet whose utilisations stay at or below 1.0. MetodaK and SprawdzDL
''' classify span layouts by their deviation from the mean span, and the exit button saves the
''' settings and ends the process.
''' </summary>
Public Class Kasety
    ''' <summary>
    ''' Class-level tables with span rows up to index 13; cmdSzukaj_t_2 declares local arrays with
    ''' the same names, so its reads and interpolations never touch these fields.
    ''' </summary>
    Dim TabW(13, 39)
    Dim Tabugie(3, 13, 39)

    Dim TabWR(13, 39)
    Dim TabugieR(3, 13, 39)

    ''' <summary>
    ''' Ile_L and Ile_t are set in Kasety_Load to 13 tabulated spans and 6 thicknesses; Nr_lk is the
    ''' index of the first tabulated span not shorter than the design span, found in cmdSzukaj_t_2.
    ''' </summary>
    Dim Ile_L, Ile_t, Ile_b, Nr_lk, Nr_bk

    Dim RowneL, BladStyL

    ' blokada sprawdzania obc użytkowego dla sąsiadujących przedzankli
    Dim Jmin(13), Jmax(13)
    Dim Spraw_B, Spraw_Bost As Boolean
    Dim Jminp(13), Jmaxp(13), Jminn(13), Jmaxn(13)
    Dim TabWpR(13, 39), TabWnR(13, 39)
    ''' <summary>
    ''' Nie_Koniec stays True while the form is in use; cmdKoniec_2_Click clears it so that
    ''' Czytaj_ekr neither opens dialogs nor returns early while settings are saved on exit.
    ''' </summary>
    Dim Wyjscie_Czytaj_ekr1, Nie_Koniec As Boolean

    'blokada przenoszenia obciążeń
    Dim TabWp(13, 39), TabWn(13, 39)
    Dim TabU1(3, 39), TabU2(3, 39), TabU3(3, 39), TabU4(3, 39)
    Dim T_PRap(13), T_PRan(13), T_MRp(13), T_MRn(13)
    Dim TabugieP(3, 13, 39), TabugieN(3, 13, 39), TabugieS(3, 13, 39)
    Dim Warunek(10)
    Dim TabU1p(13, 39), TabU1n(13, 39)
    Dim WykorzUg(5)
    'blokada momentów przedzankli pomocniczych
    Dim r_mg1, r_mg2, r_mg3, s_mg1, b_Mg, J_Mgp, J_Mgn, L_Mg
    Dim T_JMgp(13), T_JMgn(13)

    'blokada momentów przedzankli pomocniczych dla kasety z przerwą między minimum a maksimum
    Dim robL, rob1, rob2, m_map, m_man, Tm_map(13), Tm_man(13)

    'do kaskady
    Dim typ_sta, Kod_przes, Szukapom, Nazwa

    Private Sub TabPage3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SSTab1_3.Click

    End Sub
    
    Private Sub Kasety_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must be True before any Czytaj_ekr call made during normal use, otherwise its validation
        ' dialogs are suppressed.
        Nie_Koniec = True

        ' Hides every language picture and the second and third span inputs; the language switch
        ' below shows only the matching picture again.
        Picture3_0.Visible = False
        Picture3_1.Visible = False
        Picture3_2.Visible = False
        Label2_1.Visible = False
        Text1_1.Visible = False
        Label2_2.Visible = False
        Text1_2.Visible = False

        ' Clearing all scheme options first means the Checked = True set in Usta_Sche is always a
        ' change of state, so that option's CheckedChanged handler runs and sets Schema and
        ' Liczba_przes.
        optUklad_0.Checked = False
        optUklad_1.Checked = False
        optUklad_2.Checked = False


        Czytaj_cfg()
        Czytaj_MsgKas()

        ' Jezyk 0, 1 and 2 give Polish, English and Romanian captions; any other value keeps the
        ' designer captions and leaves every language picture hidden.
        Select Case Jezyk
            Case 0
                SSTab1_1.Text = "Dane ogólne"
                SSTab1_2.Text = "Model statyczny"
                SSTab1_3.Text = "Obciążenia"
                Picture3_0.Visible = True
                cmdSzukaj_L_2.Text = "Znajdź. optym. rozpiętość dla tej kasety"
                cmdSzukaj_t_2.Text = "Znajdź.  min. grubość blachy dla tej kasety"
                cmdWybrane_2.Text = "Sprawdź tę kasetę"
                cmdKoniec_2.Text = "Wyjdź z programu"
            Case 1
                SSTab1_1.Text = "General Data"
                SSTab1_2.Text = "Statical model"
                SSTab1_3.Text = "Loads"
                Picture3_1.Visible = True
                cmdSzukaj_L_2.Text = "Find optimal span lenght for this panel"
                cmdSzukaj_t_2.Text = "find min thickness for this panel"
                cmdWybrane_2.Text = "Check this panel"
                cmdKoniec_2.Text = "    Exit"
            Case 2
                SSTab1_1.Text = "Informaţii generale"
                SSTab1_2.Text = "Modelul static"
                SSTab1_3.Text = "Solicitări"
                Picture3_2.Visible = True
                cmdSzukaj_L_2.Text = "La datele t alegeţi întinderea optimă"
                cmdSzukaj_t_2.Text = "La datele L alegeţi grosimea"
                cmdWybrane_2.Text = "Verificţi portanţa casetei"
                cmdKoniec_2.Text = "  Leşire din program"
        End Select


        ' Four grade names are stored, but the option buttons in this form select only grades 2
        ' and 3.
        Stal(1) = "S250"
        Stal(2) = "S280"
        Stal(3) = "S320"
        Stal(4) = "S350"
        Label7.Text = Msgtxt(32)
        ' The Usta_ calls check option buttons, which raises the CheckedChanged handlers below, so
        ' besides the display they also set Liczba_przes, StalWyb and Wybr_tnr from the current
        ' Schema, Nr_stali and Nr_t.
        Usta_Stal(Nr_stali)

        Usta_Sche(Schema)

        Label6.Text = Msgtxt(8)
        Usta_Ugie(Ugie)

        Label3.Text = Msgtxt(23)
        Usta_Kase(TypWym)

        Label8.Text = Msgtxt(24)
        Usta_Grub(Nr_t)
        Label9_0.Text = Msgtxt(4)
        Label9_1.Text = Msgtxt(5)
        ' LSt(1) is shown in Text1_3, LSt(2) in Text1_1 and LSt(3) in Text1_2, and Czytaj_ekr
        ' reads them back in the same pairing; the format puts a literal space before the last
        ' three digits, so 4500 shows as "4 500".
        Text1_3.Text = Format(LSt(1), "### ##0")
        Text1_1.Text = Format(LSt(2), "### ##0")
        Text1_2.Text = Format(LSt(3), "### ##0")
        Text2_3.Text = Format(Obc_ob, "###0.00")
        Text3_3.Text = Format(Obc_ch, "###0.00")
        Text2_6.Text = Format(Ssa_ob, "###0.00")
        Text3_6.Text = Format(Ssa_ch, "###0.00")

        Label4_0.Text = Msgtxt(31) + " 1:"
        Label4_1.Text = Msgtxt(31) + " 2:"
        Text3_0.Text = Nagl4
        Text4.Text = Nagl6

        ' Every start assumes equal spans: both equal-span boxes are checked and rowne_2 and
        ' rowne_3 set, whatever scheme was loaded.
        chkRowneL_0.Checked = True
        rowne_2 = True
        chkRowneL_1.Checked = True
        rowne_3 = True

        ' The file gives a count Ile_blach and one further field, then one IleMat value and one
        ' extra field per sheet; every extra field goes into robstr and is discarded.
        FileOpen(1, Application.StartupPath & "\IXREREN_Kaskat.dan", OpenMode.Input)
        Input(1, Ile_blach)
        Input(1, robstr)
        For i As Integer = 1 To Ile_blach
            Input(1, IleMat(i))
            Input(1, robstr)
        Next
        FileClose(1)

        ' Tabulated spans run from 2500 in steps of 500, so Lk(13) = 2500 + 12 * 500 = 8500, the
        ' limit Czytaj_ekr clamps spans to; InterpoL relies on this 500 step.
        Lk(1) = 2500
        Krok = 500
        Ile_L = 13
        For i As Object = 2 To Ile_L
            Lk(i) = Lk(i - 1) + Krok
        Next i
        ' Six thicknesses in ascending order; tk index k matches the k-th thickness block in the
        ' data tables and option optGrub_(k-1).
        Ile_t = 6
        tk(1) = 0.75
        tk(2) = 0.88
        tk(3) = 1.0
        tk(4) = 1.1
        tk(5) = 1.2
        tk(6) = 1.25
        ' Id2 is indexed by TypWym + 1 when the panel name is built in cmdSzukaj_t_2.
        Id2(1) = "100"
        Id2(2) = "130"
        Id2(3) = "160"
        Id2(4) = "200"

    End Sub

    ''' <summary>
    ''' Only grades 2 and 3 have option buttons; for any other Nr_stali both stay cleared and
    ''' StalWyb is left unchanged. StalWyb(2) and StalWyb(3) are kept as a one-hot pair.
    ''' </summary>
    Private Sub Usta_Stal(ByVal Nr_stali)

        optStal_1.Checked = False
        optStal_2.Checked = False
        Select Case Nr_stali
            Case 2
                optStal_1.Checked = True
                StalWyb(2) = 1
                StalWyb(3) = 0

            Case 3
                optStal_2.Checked = True
                StalWyb(3) = 1
                StalWyb(2) = 0

        End Select
    End Sub
    ''' <summary>
    ''' Ugie 1 or 2 selects which of the two deflection tables cmdSzukaj_t_2 uses; other values
    ''' leave both options cleared.
    ''' </summary>
    Private Sub Usta_Ugie(ByVal Ugie)
        Ugiecieopt_0.Checked = False
        Ugiecieopt_1.Checked = False
        Select Case Ugie
            Case 1
                Ugiecieopt_0.Checked = True
            Case 2
                Ugiecieopt_1.Checked = True
        End Select
    End Sub
    ''' <summary>
    ''' Schema 0, 1 and 2 show one, two or three spans (the optUklad handlers set Liczba_przes =
    ''' Schema + 1); only the equal-span box that applies to that scheme is enabled.
    ''' </summary>
    Private Sub Usta_Sche(ByVal Schema)
        Picture1_1.Visible = False
        Picture1_2.Visible = False
        Picture1_3.Visible = False
        Select Case Schema
            Case 0
                optUklad_0.Checked = True
                chkRowneL_0.Enabled = False
                chkRowneL_1.Enabled = False
                Picture1_1.Visible = True
            Case 1
                optUklad_1.Checked = True
                chkRowneL_0.Enabled = True
                chkRowneL_1.Enabled = False
                Picture1_2.Visible = True
            Case 2
                optUklad_2.Checked = True
                chkRowneL_0.Enabled = False
                chkRowneL_1.Enabled = True
                Picture1_3.Visible = True
        End Select
    End Sub
    ''' <summary>
    ''' TypWym 0 to 3 maps to optTypWym_0 to optTypWym_3; the same value later picks the letter in
    ''' the data file name and the Id2 entry.
    ''' </summary>
    Private Sub Usta_Kase(ByVal TypWym)
        optTypWym_0.Checked = False
        optTypWym_1.Checked = False
        optTypWym_2.Checked = False
        optTypWym_3.Checked = False
        Select Case TypWym
            Case 0
                optTypWym_0.Checked = True
            Case 1
                optTypWym_1.Checked = True
            Case 2
                optTypWym_2.Checked = True
            Case 3
                optTypWym_3.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Nr_t is 0-based here (0 is the 0.75 sheet), one less than the tk index; out-of-range values
    ''' leave every thickness option cleared.
    ''' </summary>
    Private Sub Usta_Grub(ByVal Nr_t)
        optGrub_0.Checked = False
        optGrub_1.Checked = False
        optGrub_2.Checked = False
        optGrub_3.Checked = False
        optGrub_4.Checked = False
        optGrub_5.Checked = False
        Select Case Nr_t
            Case 0
                optGrub_0.Checked = True
            Case 1
                optGrub_1.Checked = True
            Case 2
                optGrub_2.Checked = True
            Case 3
                optGrub_3.Checked = True
            Case 4
                optGrub_4.Checked = True
            Case 5
                optGrub_5.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Uses b and the breakpoint table bk from outside the method; Nr_bk is the lower breakpoint
    ''' and bk(Nr_bk + 1) must differ from bk(Nr_bk). Example: bk = 100 and 130 with b = 115 gives
    ''' Wi = 0.5, so the result lies midway between Liczba1 and Liczba2.
    ''' </summary>
    Private Function InterpoB(ByVal Liczba1 As Single, ByVal Liczba2 As Single, ByVal Nr_bk As Integer) As Single
        'This function returns the interpolated value corresponding to the given
        '„x” value. Interpolation is based on two given points whose coordinates are given by
        '(„x1” ; „y1”) and („x”, „y2”).
        'Given values
        Dim Wi As Double
        Dim funcValue As Single
        Wi = (b - bk(Nr_bk)) / (bk(Nr_bk + 1) - bk(Nr_bk))
        funcValue = Liczba1 + Wi * (Liczba2 - Liczba1)
        InterpoB = funcValue
    End Function
    ''' <summary>
    ''' Liczba1 is the table value at the tabulated span LkataL and Liczba2 the value one row
    ''' shorter; the result moves linearly from Liczba1 at L = LkataL to Liczba2 at L = LkataL -
    ''' 500. With Nr_Lk = 1 (span up to 2500) there is no shorter row, so the value at 2500 is
    ''' returned unchanged.
    ''' </summary>
    Private Function InterpoL(ByVal Liczba1 As Single, ByVal Liczba2 As Single, ByVal LkataL As Integer, ByVal Nr_Lk As Integer) As Single
        'This function returns the interpolated value corresponding to the given
        '„x” value. Interpolation is based on two given points whose coordinates are given by
        '(„x1” ; „y1”) and („x”, „y2”).
        If Nr_Lk = 1 Then
            InterpoL = Liczba1
        Else
            ' Example: LkataL = 4000, L = 3700, Liczba1 = 2.0 and Liczba2 = 2.6 give 2.0 + 300 *
            ' 0.6 / 500 = 2.36.
            InterpoL = Liczba1 + (LkataL - L) * (Liczba2 - Liczba1) / 500
        End If
    End Function


    ''' <summary>
    ''' Sets MetodaKT to show whether the span layout counts as uniform: a single span or spans
    ''' marked equal qualify at once, unequal spans only if each lies within 3% of their truncated
    ''' mean. Szukapom ends as 1 unless that tolerance test passed, in which case it is 100 and L
    ''' holds the longest span.
    ''' </summary>
    Private Sub MetodaK()
        '--------------------------------------------------------
        ' Procedure: Metoda K
        ' Start Time: 22.04.2006, 9:03:04
        '--------------------------------------------------------
        Dim LysaLsr, Lak5procentL As Object

        MetodaKT = False
        Dim gdzie As Boolean = False 'jak gdzie=true to śruba mogla byc przesunieta w kozdym przedziale
        Szukapom = 1
        Select Case Liczba_przes
            Case 1
                MetodaKT = True
                Exit Sub
            Case 2
                If rowne_2 Then
                    MetodaKT = True
                    Exit Sub
                End If
                ' Example: spans 4000 and 4200 give mean 4100 and tolerance Int(123) = 123, band
                ' 3977 to 4223; 4000 is inside, so the layout passes and L becomes 4200. For two
                ' spans only LSt(1) is tested.
                LysaLsr = Int((LSt(1) + LSt(2)) / 2)
                Lak5procentL = Int(0.03 * LysaLsr)
                If LSt(1) > (LysaLsr - Lak5procentL) And LSt(1) < (LysaLsr + Lak5procentL) Then
                    gdzie = True
                    MetodaKT = True
                End If
            Case 3
                If rowne_3 Then
                    MetodaKT = True
                    Exit Sub
                End If
                ' Three spans: all three must fall within the band; any one outside clears gdzie.
                LysaLsr = Int((LSt(1) + LSt(2) + LSt(3)) / 3)
                Lak5procentL = Int(0.03 * LysaLsr)
                If LSt(1) > (LysaLsr - Lak5procentL) And LSt(1) < (LysaLsr + Lak5procentL) Then _
                    gdzie = True
                If gdzie Then
                    If LSt(2) < (LysaLsr - Lak5procentL) Or LSt(2) > (LysaLsr + Lak5procentL) Then _
                        gdzie = False
                End If
                If gdzie Then
                    If LSt(3) < (LysaLsr - Lak5procentL) Or LSt(3) > (LysaLsr + Lak5procentL) Then _
                        gdzie = False
                End If
                If gdzie Then
                    MetodaKT = True
                End If
        End Select

        ' Reaching here with gdzie False means unequal spans failed the band test or Liczba_przes
        ' was outside 1 to 3; MetodaKT is then False and Szukapom stays 1.
        If gdzie = False Then
            MetodaKT = False
        Else
            Select Case Liczba_przes
                Case 2
                    L = LSt(1)
                    If LSt(2) > L Then L = LSt(2)
                Case 3
                    L = LSt(1)
                    If LSt(2) > L Then L = LSt(2)
                    If LSt(3) > L Then L = LSt(3)
            End Select
            Szukapom = 100
            Exit Sub
        End If
    End Sub

    '-------------------------------------------------
    ' Procedure: Czytaj_ekr
    ' Start Time: 11.11.2004, 9:55:24
    '-------------------------------------------------
    Private Sub Czytaj_ekr()
        ' Copies the form inputs into the shared span, load and header variables and checks them;
        ' any runtime error jumps to Err_ekr. Kontynuacja is set True only at the normal end.
        On Error GoTo Err_ekr

        LSt(1) = CzytajSng(Text1_3.Text)
        LSt(2) = CzytajSng(Text1_1.Text)
        LSt(3) = CzytajSng(Text1_2.Text)
        ' Spans above 8500, the longest tabulated span, are cut to 8500. In normal use this also
        ' opens dialog style 5, sets Kontynuacja False and returns before the loads are read; on
        ' exit the clamped values are kept and reading continues.
        If LSt(1) > 8500 Or LSt(2) > 8500 Or LSt(3) > 8500 Then
            If LSt(1) > 8500 Then
                LSt(1) = 8500
            End If
            If LSt(2) > 8500 Then
                LSt(2) = 8500
            End If
            If LSt(3) > 8500 Then
                LSt(3) = 8500
            End If
            If Nie_Koniec Then
                Kontynuacja = False
                DL14StyL = 5
                IXREREN_DL14.ShowDialog()
                Exit Sub
            End If
        End If

        Obc_ob = CzytajSng(Text2_3.Text)
        Obc_ch = CzytajSng(Text3_3.Text)
        Ssa_ob = CzytajSng(Text2_6.Text)
        Ssa_ch = CzytajSng(Text3_6.Text)

        ' Each _ob value must be at least the matching _ch value; otherwise, in normal use, dialog
        ' style 6 is shown and the routine returns before headers and load positions are updated.
        If Obc_ob < Obc_ch Or Ssa_ob < Ssa_ch Then
            If Nie_Koniec Then
                DL14StyL = 6
                IXREREN_DL14.ShowDialog()
                Exit Sub
            End If
        End If

        Nagl4 = Text3_0.Text
        Nagl6 = Text4.Text

        If Schema > 0 Then
            If rowne_2 Or rowne_3 Then
                RowneL = True
            End If

        End If
        ' Each span gets a load running from position 0 to its full length: aobc holds the starts
        ' and bobc the ends, both indexed by span.
        aobc(1) = 0.0#
        aobc(2) = 0.0#
        aobc(3) = 0.0#
        bobc(1) = LSt(1)
        bobc(2) = LSt(2)
        bobc(3) = LSt(3)

        Kontynuacja = True
        Exit Sub

Err_ekr:
        Err(13)
        ' Error 13 is the Visual Basic type-mismatch error; it sets BladStyL = 1 for the caller
        ' without a message. When Nie_Koniec is False neither branch runs and Kontynuacja keeps
        ' its earlier value.
        If Nie_Koniec Then
            Select Case Information.Err.Number
                Case 13
                    BladStyL = 1
                    Kontynuacja = False
                    Exit Sub
                Case Else
                    MsgBox("Some error" & Format(Information.Err.Description, ""), MsgBoxStyle.Critical, "IXREREN")
                    Kontynuacja = False
                    Exit Sub
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Sets DL14StyL to 0 when nothing needs reporting, 1 when the total length of the scheme
    ''' exceeds Lark, and 4 when an unequal span differs from the mean by more than 25%; the second
    ''' test runs last, so 4 overrides 1.
    ''' </summary>
    Private Sub SprawdzDL(ByVal Lark)
        '-----------------------------------
        'Sprawdzam Lark, tzn. podana przez użytkownika rozpietosc
        'minimum, z która sa porównywane L-ki
        'Minimum to zazwyczaj maks 2 metry, ale w ubiegłym razie moze byc wiecej bo
        'LMr to 4500 mm !!!

        Dim Nr_Lysa As Integer

        DL14StyL = 0 ' czyli nie ma niczego do komentowania

        ' With equal spans only L is used, multiplied by the span count; otherwise the entered
        ' spans are summed.
        Select Case Schema
            Case 0
                If L > Lark Then DL14StyL = 1
            Case 1
                If rowne_2 Then
                    If 2 * L > Lark Then DL14StyL = 1
                Else
                    If LSt(1) + LSt(2) > Lark Then DL14StyL = 1
                End If
            Case 2
                If rowne_3 Then
                    If 3 * L > Lark Then DL14StyL = 1
                Else
                    If LSt(1) + LSt(2) + LSt(3) > Lark Then DL14StyL = 1
                End If
        End Select

        Select Case Schema
            Case 1
                If rowne_2 = False Then
                    ' Example: spans 2500 and 5000 give mean 3750, and 2500 is below 0.75 * 3750 =
                    ' 2812.5, so DL14StyL = 4. Spans 3000 and 5000 give mean 4000 and sit exactly
                    ' on both limits, which still passes.
                    Nr_Lysa = CInt((LSt(1) + LSt(2)) / 2)
                    For i As Integer = 1 To 2
                        If LSt(i) > 1.25 * Nr_Lysa Then DL14StyL = 4
                        If LSt(i) < 0.75 * Nr_Lysa Then DL14StyL = 4
                    Next i
                End If
            Case 2
                If rowne_3 = False Then
                    Nr_Lysa = CInt((LSt(1) + LSt(2) + LSt(3)) / 3)
                    For i As Integer = 1 To 3
                        If LSt(i) > 1.25 * Nr_Lysa Then DL14StyL = 4
                        If LSt(i) < 0.75 * Nr_Lysa Then DL14StyL = 4
                    Next i
                End If
        End Select

    End Sub
    ''' <summary>
    ''' With the box checked only the first span input is shown and the search buttons work;
    ''' clearing it shows the second span input and disables both searches, so they run only for
    ''' equal spans.
    ''' </summary>
    Private Sub chkRowneL_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRowneL_0.CheckedChanged
        If chkRowneL_0.Checked Then
            Label2_1.Visible = False
            Text1_1.Visible = False

            rowne_2 = True
            cmdSzukaj_L_2.Enabled = True
            cmdSzukaj_t_2.Enabled = True
        Else
            Label2_1.Visible = True
            Text1_1.Visible = True
            rowne_2 = False
            cmdSzukaj_L_2.Enabled = False
            cmdSzukaj_t_2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The same rule for three spans: both extra span inputs are hidden or shown together, and the
    ''' searches are disabled while spans are unequal.
    ''' </summary>
    Private Sub chkRowneL_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRowneL_1.CheckedChanged
        If chkRowneL_1.Checked Then
            Label2_1.Visible = False
            Text1_1.Visible = False
            Label2_2.Visible = False
            Text1_2.Visible = False

            rowne_3 = True
            cmdSzukaj_L_2.Enabled = True
            cmdSzukaj_t_2.Enabled = True

        Else
            Label2_1.Visible = True
            Text1_1.Visible = True
            Label2_2.Visible = True
            Text1_2.Visible = True

            rowne_3 = False
            cmdSzukaj_L_2.Enabled = False
            cmdSzukaj_t_2.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Handles CheckedChanged without testing Checked, so it also runs when this option is cleared;
    ''' Ugie holds the value of whichever of the two handlers ran last.
    ''' </summary>
    Private Sub Ugiecieopt_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ugiecieopt_0.CheckedChanged
        Ugie = 1
    End Sub

    Private Sub Ugiecieopt_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ugiecieopt_1.CheckedChanged
        Ugie = 2
    End Sub

    ''' <summary>
    ''' Nr_stali - 1 later becomes the steel digit in the data file name; like the other option
    ''' handlers, this runs on both checking and clearing.
    ''' </summary>
    Private Sub optStal_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStal_1.CheckedChanged
        Nr_stali = 2
        StalWyb(2) = 1
        StalWyb(3) = 0

    End Sub

    Private Sub optStal_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optStal_2.CheckedChanged
        Nr_stali = 3
        StalWyb(3) = 1
        StalWyb(2) = 0

    End Sub

    ''' <summary>
    ''' Single span: both extra span inputs are hidden and the searches enabled. Runs on every
    ''' CheckedChanged of optUklad_0, including when it is cleared, without testing Checked.
    ''' </summary>
    Private Sub optUklad_0_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUklad_0.CheckedChanged
        Schema = 0
        Liczba_przes = 1
        Label2_1.Visible = False
        Text1_1.Visible = False
        Label2_2.Visible = False
        Text1_2.Visible = False
        chkRowneL_0.Enabled = False
        chkRowneL_1.Enabled = False
        cmdSzukaj_L_2.Enabled = True
        cmdSzukaj_t_2.Enabled = True

        Picture1_1.Visible = True
        Picture1_2.Visible = False
        Picture1_3.Visible = False

    End Sub

    ''' <summary>
    ''' Two spans: the third span input is always hidden and the second is shown only when rowne_2
    ''' is False, in which case the searches stay disabled.
    ''' </summary>
    Private Sub optUklad_1_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUklad_1.CheckedChanged
        Schema = 1
        Liczba_przes = 2

        chkRowneL_0.Enabled = True
        chkRowneL_1.Enabled = False

        Picture1_1.Visible = False
        Picture1_2.Visible = True
        Picture1_3.Visible = False

        Label2_2.Visible = False
        Text1_2.Visible = False

        If rowne_2 Then
            Label2_1.Visible = False
            Text1_1.Visible = False
            cmdSzukaj_L_2.Enabled = True
            cmdSzukaj_t_2.Enabled = True
        Else
            Label2_1.Visible = True
            Text1_1.Visible = True
            cmdSzukaj_L_2.Enabled = False
            cmdSzukaj_t_2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Three spans: both extra span inputs and the search buttons follow rowne_3 in the same way.
    ''' </summary>
    Private Sub optUklad_2_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUklad_2.CheckedChanged
        Schema = 2
        Liczba_przes = 3
        chkRowneL_0.Enabled = False
        chkRowneL_1.Enabled = True

        Picture1_1.Visible = False
        Picture1_2.Visible = False
        Picture1_3.Visible = True
        If rowne_3 Then
            Label2_1.Visible = False
            Text1_1.Visible = False
            Label2_2.Visible = False
            Text1_2.Visible = False
            cmdSzukaj_L_2.Enabled = True
            cmdSzukaj_t_2.Enabled = True
        Else
            Label2_1.Visible = True
            Text1_1.Visible = True
            Label2_2.Visible = True
            Text1_2.Visible = True
            cmdSzukaj_L_2.Enabled = False
            cmdSzukaj_t_2.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' TypWym picks the letter after B2K in the data file name (0 gives A) and the Id2 width in the
    ''' result name.
    ''' </summary>
    Private Sub optTypWym_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTypWym_0.CheckedChanged
        TypWym = 0
    End Sub

    Private Sub optTypWym_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTypWym_1.CheckedChanged
        TypWym = 1
    End Sub

    Private Sub optTypWym_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTypWym_2.CheckedChanged
        TypWym = 2
    End Sub

    Private Sub optTypWym_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTypWym_3.CheckedChanged
        TypWym = 3
    End Sub


    ''' <summary>
    ''' Nr_t is the 0-based option index and Wybr_tnr the matching 1-based tk index; each of these
    ''' handlers keeps Wybr_tnr = Nr_t + 1.
    ''' </summary>
    Private Sub optGrub_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optGrub_0.CheckedChanged

        Nr_t = 0
        Wybr_tnr = 1
    End Sub

    Private Sub optGrub_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optGrub_1.CheckedChanged
        Nr_t = 1
        Wybr_tnr = 2
    End Sub

    Private Sub optGrub_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optGrub_2.CheckedChanged
        Nr_t = 2
        Wybr_tnr = 3
    End Sub
   
    Private Sub optGrub_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optGrub_3.CheckedChanged
        Nr_t = 3
        Wybr_tnr = 4
    End Sub

    Private Sub optGrub_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optGrub_4.CheckedChanged
        Nr_t = 4
        Wybr_tnr = 5
    End Sub
    Private Sub optGrub_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optGrub_5.CheckedChanged
        Nr_t = 5
        Wybr_tnr = 6
    End Sub


    ''' <summary>
    ''' Clears Nie_Koniec first so Czytaj_ekr copies the inputs without dialogs or early returns,
    ''' then saves the settings; End then stops the whole process.
    ''' </summary>
    Private Sub cmdKoniec_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKoniec_2.Click
        Nie_Koniec = False
        Czytaj_ekr()
        ZapiszK_cfg()
        Me.Close()
        End
    End Sub

    ''' <summary>
    ''' Finds the thinnest sheet for span LSt(1): for each of two load cases it reads the tables,
    ''' tries thicknesses from thinnest up and keeps the first whose capacity and deflection
    ''' utilisations are both at or below 1.0. The thicker of the two results is chosen and reported
    ''' through Wybr_t, Dobrynr, WykorzW, WykorzU, tOK(1) and NazOK(1).
    ''' </summary>
    Private Sub cmdSzukaj_t_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSzukaj_t_2.Click
        Dim Nr_tOK(2), Nr_bkOK(4), IleprzesOK(4)
        Dim LOK(4), LnOK(4)
        Dim Gr, Lrw, W, U As Object
        ' Local arrays shadow the class fields. TabW is indexed by load case, span row and
        ' thickness; Tabugie has the deflection option Ugie in front of those three.
        Dim TabW(2, 13, 6) As Single
        Dim Tabugie(2, 2, 13, 6) As Single

        Kontynuacja = True

        Nr_tOK(1) = 0
        Nr_tOK(2) = 0
        ' Czytaj_ekr must succeed before any table is read; on success LSt(1) is at most 8500, so
        ' the span loop below always finds a row.
        Czytaj_ekr()
        If Kontynuacja = False Then Exit Sub

        Szuka = 2
        ' Only the first span is used; the handlers enable this button only for a single span or
        ' equal spans.
        L = LSt(1)
        B2WybStaL = Nr_stali - 1
        ' Example: TypWym = 1 and Nr_stali = 3 give B2WybStaL = 2 and Nazwa = "B2KB2", so the
        ' files read are B2KB2np.dan and then B2KB2ps.dan.
        Nazwa = "B2K" + Chr(Asc("A") + TypWym) + Format(B2WybStaL, "")

        ' Nr_lk is the first tabulated span at or above LSt(1); spans up to 2500 give 1, and 3700
        ' gives 4 because Lk(4) = 4000.
        For i As Object = 1 To Ile_L
            If Lk(i) >= LSt(1) Then
                Nr_lk = i
                Exit For
            End If
        Next i
        Pozytyw = False
        ' Profil 1 reads the np file and checks Obc_ob and Obc_ch; Profil 2 reads the ps file and
        ' checks Ssa_ob and Ssa_ch. Pozytyw switches after the first pass.
        For Profil As Integer = 1 To 2
            If Pozytyw Then
                Gr = "ps"
            Else
                Gr = "np"
            End If
            FileOpen(1, Application.StartupPath & "\" & Nazwa & Gr & ".dan", OpenMode.Input)

            ' Each file starts with Ile_t Jmin values, then Ile_t Jmax values, one per thickness.
            For Nr_t As Object = 1 To Ile_t
                Input(1, Jmin(Nr_t))
            Next Nr_t
            For Nr_t As Object = 1 To Ile_t
                Input(1, Jmax(Nr_t))
            Next Nr_t

            ' The three schemes use the same table layout and search; they differ only in the
            ' count passed to Przewin before reading: 36 for three spans (3 * 6 + 3 * 6), 18 for
            ' two spans and no call for one span.
            Select Case Schema
                Case 2
                    Lrw = 3 * Ile_t
                    Lrw = Lrw + 3 * Ile_t
                    Przewin(Lrw)
                    ' For each thickness the file gives Ile_L capacities, then Ile_L values for
                    ' deflection option 1, then Ile_L values for option 2.
                    For Nr_t As Object = 1 To Ile_t
                        For Nr_L As Object = 1 To Ile_L
                            Input(1, TabW(Profil, Nr_L, Nr_t))
                        Next Nr_L
                        For Nr_L As Object = 1 To Ile_L
                            Input(1, Tabugie(1, Profil, Nr_L, Nr_t))
                        Next Nr_L
                        For Nr_L As Object = 1 To Ile_L
                            Input(1, Tabugie(2, Profil, Nr_L, Nr_t))
                        Next Nr_L
                    Next Nr_t
                    For Nr_t As Object = 1 To Ile_t
                        ' Thicknesses are tried from thinnest up; the first with WykorzW <= 1.0
                        ' and then WykorzU <= 1.0 goes into Nr_tOK and ends the search. If none
                        ' passes, Nr_tOK stays 0. When Nr_lk is 1, row 0 exists in the array but
                        ' InterpoL ignores it.
                        W = InterpoL(TabW(Profil, Nr_lk, Nr_t), TabW(Profil, Nr_lk - 1, Nr_t), Lk(Nr_lk), Nr_lk)
                        If Pozytyw = False Then
                            WykorzW(Profil) = Obc_ob / W
                        Else
                            WykorzW(Profil) = Ssa_ob / W
                        End If

                        If WykorzW(Profil) <= 1.0 Then
                            U = InterpoL(Tabugie(Ugie, Profil, Nr_lk, Nr_t), Tabugie(Ugie, Profil, Nr_lk - 1, Nr_t), Lk(Nr_lk), Nr_lk)
                            If Pozytyw = False Then
                                WykorzU(Profil) = Obc_ch / U
                            Else
                                WykorzU(Profil) = Ssa_ch / U
                            End If

                            If WykorzU(Profil) <= 1.0 Then
                                Nr_tOK(Profil) = Nr_t
                                Exit For
                            End If
                        End If
                    Next Nr_t
                Case 1
                    Lrw = 3 * Ile_t

                    Przewin(Lrw)
                    For Nr_t As Object = 1 To Ile_t
                        For Nr_L As Object = 1 To Ile_L
                            Input(1, TabW(Profil, Nr_L, Nr_t))
                        Next Nr_L

                        For Nr_L As Object = 1 To Ile_L
                            Input(1, Tabugie(1, Profil, Nr_L, Nr_t))
                        Next Nr_L

                        For Nr_L As Object = 1 To Ile_L
                            Input(1, Tabugie(2, Profil, Nr_L, Nr_t))
                        Next Nr_L

                    Next Nr_t
                    For Nr_t As Object = 1 To Ile_t
                        W = InterpoL(TabW(Profil, Nr_lk, Nr_t), TabW(Profil, Nr_lk - 1, Nr_t), Lk(Nr_lk), Nr_lk)
                        If Pozytyw = False Then
                            WykorzW(Profil) = Obc_ob / W
                        Else
                            WykorzW(Profil) = Ssa_ob / W
                        End If
                        If WykorzW(Profil) <= 1.0 Then
                            U = InterpoL(Tabugie(Ugie, Profil, Nr_lk, Nr_t), Tabugie(Ugie, Profil, Nr_lk - 1, Nr_t), Lk(Nr_lk), Nr_lk)
                            If Pozytyw = False Then
                                WykorzU(Profil) = Obc_ch / U
                            Else
                                WykorzU(Profil) = Ssa_ch / U
                            End If

                            If WykorzU(Profil) <= 1.0 Then
                                Nr_tOK(Profil) = Nr_t
                                Exit For
                            End If

                        End If
                    Next Nr_t

                Case 0
                    For Nr_t As Object = 1 To Ile_t

                        For Nr_L As Object = 1 To Ile_L
                            Input(1, TabW(Profil, Nr_L, Nr_t))
                        Next Nr_L

                        For Nr_L As Object = 1 To Ile_L
                            Input(1, Tabugie(1, Profil, Nr_L, Nr_t))
                        Next Nr_L

                        For Nr_L As Object = 1 To Ile_L
                            Input(1, Tabugie(2, Profil, Nr_L, Nr_t))
                        Next Nr_L

                    Next Nr_t
                    For Nr_t As Object = 1 To Ile_t
                        W = InterpoL(TabW(Profil, Nr_lk, Nr_t), TabW(Profil, Nr_lk - 1, Nr_t), Lk(Nr_lk), Nr_lk)
                        If Pozytyw = False Then
                            WykorzW(Profil) = Obc_ob / W
                        Else
                            WykorzW(Profil) = Ssa_ob / W
                        End If
                        If WykorzW(Profil) <= 1.0 Then
                            U = InterpoL(Tabugie(Ugie, Profil, Nr_lk, Nr_t), Tabugie(Ugie, Profil, Nr_lk - 1, Nr_t), Lk(Nr_lk), Nr_lk)
                            If Pozytyw = False Then
                                WykorzU(Profil) = Obc_ch / U
                            Else
                                WykorzU(Profil) = Ssa_ch / U
                            End If

                            If WykorzU(Profil) <= 1.0 Then
                                Nr_tOK(Profil) = Nr_t
                                Exit For
                            End If
                        End If
                    Next Nr_t
            End Select

            FileClose(1)
            Pozytyw = True
        Next Profil

        ' The larger 1-based index is the thicker sheet, which both cases need; subtracting 1
        ' gives the 0-based Nr_t used by the thickness options. If neither case found a sheet,
        ' Nr_t becomes -1.
        If Nr_tOK(1) > Nr_tOK(2) Then
            Nr_t = Nr_tOK(1) - 1
        Else
            Nr_t = Nr_tOK(2) - 1
        End If

        Wybr_t = tk(Nr_t + 1)

        ' Both cases are recomputed at the chosen thickness, because a case that passed at a
        ' thinner sheet still holds the utilisations for that sheet. Dobrynr stores the 1-based
        ' thickness index.
        If Nr_t >= 0 Then
            W = InterpoL(TabW(1, Nr_lk, Nr_t + 1), TabW(1, Nr_lk - 1, Nr_t + 1), Lk(Nr_lk), Nr_lk)
            WykorzW(1) = Obc_ob / W

            W = InterpoL(TabW(2, Nr_lk, Nr_t + 1), TabW(2, Nr_lk - 1, Nr_t + 1), Lk(Nr_lk), Nr_lk)
            WykorzW(2) = Ssa_ob / W

            U = InterpoL(Tabugie(Ugie, 1, Nr_lk, Nr_t + 1), Tabugie(Ugie, 1, Nr_lk - 1, Nr_t + 1), Lk(Nr_lk), Nr_lk)

            WykorzU(1) = Obc_ch / U

            U = InterpoL(Tabugie(Ugie, 2, Nr_lk, Nr_t + 1), Tabugie(Ugie, 2, Nr_lk - 1, Nr_t + 1), Lk(Nr_lk), Nr_lk)

            WykorzU(2) = Ssa_ch / U

            Dobrynr = Nr_t + 1
        End If
        ' A value above 1.0 is present whenever a case found no passing sheet: either its search
        ' values or the recomputation at the other case's thickness exceed 1.0. It also happens
        ' when the chosen sheet fails the other case. The result then falls back to the thickest
        ' sheet, index 6, and Dobrynr = 0 marks that no tabulated thickness satisfied both cases.
        If WykorzW(1) > 1.0 Or WykorzW(2) > 1.0 Or WykorzU(1) > 1.0 Or WykorzU(2) > 1.0 Then
            Nr_t = 5
            Wybr_t = tk(Nr_t + 1)

            W = InterpoL(TabW(1, Nr_lk, 6), TabW(1, Nr_lk - 1, 6), Lk(Nr_lk), Nr_lk)
            WykorzW(1) = Obc_ob / W

            W = InterpoL(TabW(2, Nr_lk, 6), TabW(2, Nr_lk - 1, 6), Lk(Nr_lk), Nr_lk)
            WykorzW(2) = Ssa_ob / W

            U = InterpoL(Tabugie(Ugie, 1, Nr_lk, 6), Tabugie(Ugie, 1, Nr_lk - 1, 6), Lk(Nr_lk), Nr_lk)

            WykorzU(1) = Obc_ch / U

            U = InterpoL(Tabugie(Ugie, 2, Nr_lk, 6), Tabugie(Ugie, 2, Nr_lk - 1, 6), Lk(Nr_lk), Nr_lk)

            WykorzU(2) = Ssa_ch / U

            Dobrynr = 0
        End If

        tOK(1) = Wybr_t

        ' Example: TypWym = 2 gives Ident = "600 x 160".
        Ident = "600 x " & Id2(TypWym + 1)
        NazOK(1) = Ident

    End Sub


End Class
