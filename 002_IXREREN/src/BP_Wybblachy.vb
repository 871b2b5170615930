''' <summary>
''' Lets the user pick a sheet type and a thickness, then loads that sheet's tables and stores
''' computed ratios in shared variables. On load it chooses a names file from Produkt and KodPrzes
''' and sets the captions from Jezyk. It then fills icbBlachy with only the sheets whose StalBla
''' entry is positive, keeping their original numbers in Do_wyboru. Pokaz_t rebuilds the cmbGrubosci
''' list from the sheet's .dan file each time the sheet selection changes. cmdDalej_Click reads the
''' header of the same file and checks L and b against its ranges. It then reads the "p" or "n"
''' companion file, interpolates, and sets WykorzW(1), WykorzU(1), tOK(1) and Kontynuacja = True
''' before closing.
''' </summary>
Public Class BP_Wybblachy
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Skip count built up step by step and passed to Przewin, only in the KodPrzes = 2 branch.
    ''' </summary>
    Dim Ile_rek As Integer
    ''' <summary>
    ''' Interpolation results: the plain names come from the block for width Nr_bk, and the names
    ''' ending in R come from the next width's block, which is read only when Spraw_Bost is True.
    ''' </summary>
    Dim Wartpom, WartU, WartUpom, WartUR, WartW, WartWpom, WartWR As Single
    ''' <summary>
    ''' Maps a 1-based list position in icbBlachy to the original sheet number. It is filled from
    ''' index 1, so at most 33 sheets can be listed, and the Integer is stored as text and converted
    ''' back when read.
    ''' </summary>
    Dim Do_wyboru(33) As String
    ''' <summary>
    ''' Set in cmdDalej_Click only when the selected thickness index is above zero.
    ''' </summary>
    Dim GrubS As String
    '-----------------------------------------------------------------
    Private Sub BP_Wybblachy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-------------------------------------------------------------
        Dim Plik As String
        '-------------------------------------------------------------
        Dim OdczBla(33) As String
        ' Produkt 0 with KodPrzes below 3 reads Naz_Bla.txt, Produkt 0 with KodPrzes 3 or more
        ' reads Naz_BlaZ.txt, and any other Produkt reads Naz_BlaI.txt.
        If Produkt = 0 Then
            If KodPrzes < 3 Then
                Plik = Application.StartupPath & "\Naz_Bla.txt"
            Else
                Plik = Application.StartupPath & "\Naz_BlaZ.txt"
            End If
        Else
            Plik = Application.StartupPath & "\Naz_BlaI.txt"
        End If
        '-------------------------------------------------------------
        Dim blaNaz, CB As Integer
        Dim wej As System.IO.StreamReader
        wej = System.IO.File.OpenText(Plik)
        blaNaz = 0
        ' Lines are stored from index 1, so line n of the file is the name of sheet number n; a
        ' file longer than 33 lines would exceed OdczBla.
        Do While wej.EndOfStream <> True
            blaNaz = blaNaz + 1
            OdczBla(blaNaz) = wej.ReadLine
        Loop
        wej.Close()

        ' Starts as True; only the back button sets it to False before closing.
        Kontynuacja = True
        ' Jezyk values 0 to 6 pick one caption set; any other value leaves the captions set in the
        ' designer.
        Select Case Jezyk
            Case 0
                Me.Text = "IXREREN:  Wybór blachy"
                Picture1.Text = "Wskaż typ blachy i jej grubość"
                cmdDalej.Text = "Dalej  >>"
                btnWroc.Text = "<< Wróć"
            Case 1
                Me.Text = "IXREREN:  Profil selection"
                Picture1.Text = "Pick sheet type and its thickness:"
                cmdDalej.Text = "Next >>"
                btnWroc.Text = "<< Back"
            Case 2
                Me.Text = "IXREREN:  Alegere tablă"
                Picture1.Text = "Indicaţi profilul şi grosimea acestuia"
                cmdDalej.Text = "Mai departe >>"
                btnWroc.Text = "<< Ȋnapoi"
            Case 3
                Me.Text = "IXREREN:  Выбор листа"
                Picture1.Text = "Выбери тип листа и его толщину"
                cmdDalej.Text = "Дальше  >>"
                btnWroc.Text = "<< Вернись"
            Case 4
                Me.Text = "IXREREN:  Lemez választás"
                Picture1.Text = "Lemeztípus és lemezvastagság választása"
                cmdDalej.Text = "Tovább  >>"
                btnWroc.Text = "<< Vissza"
            Case 5
                Me.Text = "IXREREN:  Vybor plechu"
                Picture1.Text = "Uřci typ profilu a jeho tloust'ku"
                cmdDalej.Text = "Dále  >>"
                btnWroc.Text = "<< Zpět"
            Case 6
                Me.Text = "IXREREN:  Voľba plechu"
                Picture1.Text = "Uřci profil a jeho hrúbku"
                cmdDalej.Text = "Ďalej  >>"
                btnWroc.Text = "<< Späť "
        End Select
        '-------------------------------------------------------------
        CB = 0
        Dim Zap As Integer
        Zap = 0
        icbBlachy.Items.Clear()
        ' Only sheets with a positive StalBla entry are listed, and Zap counts them. Example:
        ' StalBla(1..4) = 0, 5, 0, 2 lists names 2 and 4, with Do_wyboru(1) = 2 and Do_wyboru(2) =
        ' 4.
        For CB = 1 To Ile_blach
            If StalBla(CB) > 0 Then
                Zap = Zap + 1
                Do_wyboru(Zap) = CB
                icbBlachy.Items.Add(OdczBla(CB))
            End If
        Next CB

        ' Clamps the remembered choice into 1..Zap. When no sheet qualifies, Zap is 0, Wybr_blacha
        ' ends as 1 and the list has no item at index 0.
        If Wybr_blacha > Zap Then
            Wybr_blacha = Zap
        End If
        If Wybr_blacha = 0 Then
            Wybr_blacha = 1
        End If

        ' After Items.Clear the index was -1, so this assignment raises SelectedIndexChanged,
        ' which already runs Pokaz_t before the explicit call below.
        icbBlachy.SelectedIndex = Wybr_blacha - 1
        icbBlachy.Text = icbBlachy.Items(icbBlachy.SelectedIndex).ToString()

        Call Pokaz_t()
    End Sub
    '-------------------------------------------------------------
    Private Sub Pokaz_t()
        '-------------------------------------------------------------
        Dim plikBla, lini As String
        Dim nr_b, CB As Integer
        Dim war, Tk_bl(13) As Single
        '-------------------------------------------------------------
        plikBla = " "
        cmbGrubosci.Items.Clear()
        ' Converts the list position back to the original sheet number, which names the data file.
        Nr_wybr_blachy = Do_wyboru(Wybr_blacha)
        '-------------------------------------------------------------
        Select Case KodPrzes
            Case 0 To 2
                Select Case Produkt
                    Case 0
                        ' File number is 9 plus the sheet number in two digits. Example: sheet 3
                        ' with KodPrzes 1 and Produkt 0 opens \Baza\B2B12.dan.
                        plikBla = "\Baza\B2B" & Format(9 + Nr_wybr_blachy, "00")
                    Case 1
                        plikBla = "\BazaI\B2I" & Format(9 + Nr_wybr_blachy, "00")
                End Select
            Case 3, 4
                plikBla = "\Zaklad\B2Z" & Format(9 + Nr_wybr_blachy, "00")
        End Select
        '-------------------------------------------------------------
        FileOpen(1, Application.StartupPath & plikBla & ".dan", OpenMode.Input)
        ' Skips the first line, then reads the count of value pairs that follow.
        lini = LineInput(1)
        Input(1, nr_b)
        '-------------------------------------------------------------
        For CB = 1 To 4
            lini = LineInput(1)
        Next
        '-------------------------------------------------------------
        For CB = 1 To nr_b
            ' Each pair's first value is shown with two decimals, and the second is read into war
            ' only to advance the file. Tk_bl has 13 slots above zero.
            Input(1, Tk_bl(CB))
            Input(1, war)

            cmbGrubosci.Items.Add(Format(Tk_bl(CB), "0.00"))
        Next
        '-------------------------------------------------------------
        FileClose(1)
        '-------------------------------------------------------------
        If Wybr_tnr > nr_b Then Wybr_tnr = nr_b
        cmbGrubosci.SelectedIndex = Wybr_tnr - 1
        '-------------------------------------------------------------
    End Sub
    '-------------------------------------------------------------
    Private Sub icbBlachy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles icbBlachy.Click
        ' Click and SelectedIndexChanged can both fire for one pick, so Pokaz_t may rebuild the
        ' same list twice.
        Wybr_blacha = icbBlachy.SelectedIndex + 1
        Call Pokaz_t()

    End Sub
    '-------------------------------------------------------------
    Private Sub icbBlachy_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles icbBlachy.SelectedIndexChanged
        ' The -1 case comes from Items.Clear. Pokaz_t still runs, using the Wybr_blacha kept from
        ' before.
        If icbBlachy.SelectedIndex >= 0 Then
            Wybr_blacha = icbBlachy.SelectedIndex + 1
        End If
        Call Pokaz_t()
    End Sub
    '--------------------------------------------------------------
    Private Sub cmdWroc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Kontynuacja = False
        Hide()
        Me.Close()
    End Sub
    '-------------------------------------------------------------
    Private Sub cmdDalej_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDalej.Click
        Dim ile_pask As Integer
        Dim Dl, lini As String
        ' Stores both list positions back into shared indices, so the form reopens with the same
        ' choices.
        Wybr_blacha = icbBlachy.SelectedIndex + 1
        Wybr_tnr = cmbGrubosci.SelectedIndex + 1
        If cmbGrubosci.SelectedIndex > 0 Then
            GrubS = cmbGrubosci.Items(cmbGrubosci.SelectedIndex).ToString()
        End If
        '------------------------------------------------------------
        Select Case KodPrzes
            Case Is <= 2
                Select Case Produkt
                    Case 0
                        Nazwa = "\Baza\B2B" & Format(9 + Nr_wybr_blachy, "00")
                    Case Else
                        Nazwa = "\BazaI\B2I" & Format(9 + Nr_wybr_blachy, "00")
                End Select
            Case Else
                Nazwa = "\Zaklad\B2Z" & Format(9 + Nr_wybr_blachy, "00")
        End Select
        FileOpen(1, P1S & Nazwa & ".dan", OpenMode.Input)
        '-------------------------------------------------------------
        Input(1, Ident)
        Input(1, Ile_t)
        Input(1, Ile_L)
        Input(1, Ile_b)
        Input(1, Lk(1))
        Input(1, Krok)

        ' The length grid is not stored in the file; it is generated from its first value and
        ' step. Example: Lk(1) = 3, Krok = 0.5, Ile_L = 4 gives 3, 3.5, 4, 4.5.
        For CB = 2 To Ile_L
            Lk(CB) = Lk(CB - 1) + Krok
        Next CB
        For CB = 1 To Ile_b
            Input(1, bk(CB))
        Next CB
        For CB = 1 To Ile_t
            Input(1, tk(CB))
            Input(1, gk(CB))
        Next

        FileClose(1)

        ' If L lies outside Lk(1)..Lk(Ile_L), DL14 is shown with style 2 (too long) or 3 (too
        ' short). The form stays open so the user can pick another sheet.
        If Lk(Ile_L) < L Then
            DL14StyL = 2
            IXREREN_DL14.ShowDialog()
        ElseIf Lk(1) > L Then
            DL14StyL = 3
            IXREREN_DL14.ShowDialog()
        Else

            ile_pask = 4 * Ile_t
            ' Companion file name appends "p" or "n" from Pozytyw, for example B2B12p.dan.
            If Pozytyw Then
                Dl = "p"
            Else
                Dl = "n"
            End If

            FileOpen(1, P1S & Nazwa & Dl & ".dan", OpenMode.Input)

            ' The companion file begins with Ile_t jmin values and then Ile_t jmax values; the
            ' skips below count from the position after them.
            For CB = 1 To Ile_t
                Input(1, jmin(CB))
            Next CB
            '-----------------------------------------------------------
            For CB = 1 To Ile_t
                Input(1, jmax(CB))
            Next CB
            '-----------------------------------------------------------
            For nr_lk = 1 To Ile_L
                If Lk(nr_lk) >= L Then
                    Exit For
                End If
            Next nr_lk

            '-----------------------------------------------------------
            Spraw_B = True
            ' For KodPrzes 0 and codes above 2 only the first width is used, whatever the file
            ' lists.
            If KodPrzes = 0 Or KodPrzes > 2 Then Ile_b = 1
            If Ile_b = 1 Then
                'Jezeli blacha ma jedno zagniecie
                Nr_bk = 1

                If (b = bk(1)) Then
                    'Jezeli szerokosc blachy jest rowna szerokosci rozwinietej
                    b_poza(Nr_wybr_blachy) = 0
                Else
                    'Jezeli szerokosc blachy rozna jest szerokosci rozwinietej
                    b_poza(Nr_wybr_blachy) = 1
                    bmax(Nr_wybr_blachy) = bk(1)
                End If
            Else

                ' Widths are classified against bk. Below bk(1) shows dialog 4, and above
                ' bk(Ile_b) shows dialog 5. Each of these exits closes file 1 first, because the
                ' FileClose below would be skipped.
                If b < bk(1) Then
                    'Jezeli szerokosc blachy mniejsza od szerokosci rozwinietej
                    DL14StyL = 4
                    FileClose(1)
                    IXREREN_DL14.ShowDialog()
                    Exit Sub
                ElseIf (b = bk(1)) Then
                    'Jezeli szerokosc blachy rowna szerokosc rozwinietej
                    Nr_bk = 1

                    If (b = bk(1)) Then
                        'Jezeli szerokosc blachy jest rowna szerokosci rozwinietej
                        b_poza(Nr_wybr_blachy) = 0
                    Else
                        'Jezeli szerokosc blachy rozna jest szerokosci rozwinietej
                        b_poza(Nr_wybr_blachy) = 1
                        bmax(Nr_wybr_blachy) = bk(1)
                    End If
                ElseIf (b = bk(Ile_b)) Then
                    'Jezeli szerokosc blachy rowna szerokosci maksymalnej po b_max
                    Nr_bk = Ile_b
                    b_poza(Nr_wybr_blachy) = 1
                    bmax(Nr_wybr_blachy) = bk(Ile_b)

                    ' This repeats the enclosing test, so b_poza ends as 0 here while bmax keeps
                    ' bk(Ile_b).
                    If (b = bk(Ile_b)) Then
                        'Jezeli szerokosc blachy jest rowna szerokosci rozwinietej
                        b_poza(Nr_wybr_blachy) = 0
                    Else
                        'Jezeli szerokosc blachy rozna jest szerokosci rozwinietej
                        b_poza(Nr_wybr_blachy) = 1
                    End If

                ElseIf b > bk(Ile_b) Then
                    'Jezeli szerokosc blachy wieksza od szerokosci maksymalnej po b_max
                    DL14StyL = 5
                    FileClose(1)
                    IXREREN_DL14.ShowDialog()
                    Exit Sub
                Else
                    'Jezeli szerokosc blachy mniejsza od szerokosci maksymalnej i wieksza od szerokosci rozwinietej
                    For CB = 1 To Ile_b
                        'Zapamietanie szerokosci i nr. k pod ktora jest podstawiana z tablicy wspol.
                        If bk(CB) <= b Then
                            Nr_bk = CB
                            b_poza(Nr_wybr_blachy) = 0
                            bmax(Nr_wybr_blachy) = bk(CB)
                        End If
                    Next CB

                End If

            End If
            '--------------------------------------------------
            If Ile_b = 1 Then
                Spraw_B = False
            End If
            If b < bk(1) Then
                Spraw_B = False
            End If
            If Nr_bk = Ile_b Then
                Spraw_B = False
            End If
            '---------------------------------------
            Select Case KodPrzes
                Case 2
                    ' Skips to the rows for the chosen thickness in width block Nr_bk. Example:
                    ' Ile_t = 5, Nr_bk = 2, Wybr_tnr = 3 gives 20 + 40 + 20 + 8 = 88.
                    Ile_rek = 4 * Ile_t
                    Ile_rek = Ile_rek + (8 * Ile_t) * (Nr_bk - 1)
                    Ile_rek = Ile_rek + 4 * Ile_t
                    Ile_rek = Ile_rek + 4 * (Wybr_tnr - 1)
                    Przewin(Ile_rek)
                    Spraw_Bost = Spraw_B
                    For k = 1 To Ile_L
                        'prostokreslny
                        Input(1, TabW(1, k))
                    Next k
                    '----------------------------------------------------
                    'ugięty na mniejszą
                    For k = 1 To Ile_L
                        Input(1, Tabugie(1, 1, k))
                    Next k
                    For k = 1 To Ile_L
                        Input(1, Tabugie(2, 1, k))
                    Next k
                    For k = 1 To Ile_L
                        Input(1, Tabugie(3, 1, k))
                    Next k
                    '----------------------------------------------------
                    'ugięty na większą
                    If Spraw_Bost = True Then
                        ' Moves past the rows of the remaining thicknesses, then 4 * Ile_t, then
                        ' the earlier thicknesses of the next block. Example: 4 * (5 - 3) + 20 + 8
                        ' = 36.
                        Ile_rek = 4 * (Ile_t - Wybr_tnr)
                        Ile_rek = Ile_rek + 4 * Ile_t
                        Ile_rek = Ile_rek + 4 * (Wybr_tnr - 1)
                        Przewin(Ile_rek)

                        For k = 1 To Ile_L
                            'prostokreslny
                            Input(1, TabWR(1, k))
                        Next k
                        '----------------------------------------------------
                        'ugięty na mniejszą
                        For k = 1 To Ile_L
                            Input(1, TabugieR(1, 1, k))
                        Next k
                        For k = 1 To Ile_L
                            Input(1, TabugieR(2, 1, k))
                        Next k
                        For k = 1 To Ile_L
                            Input(1, TabugieR(3, 1, k))
                        Next k
                    End If
                    '----------------------------------------------------
                    WartWpom = InterpoL(TabW(1, nr_lk), TabW(1, (nr_lk - 1)), Lk(nr_lk), nr_lk)
                    WartUpom = InterpoL(Tabugie(Ugie, 1, nr_lk), Tabugie(Ugie, 1, (nr_lk - 1)), Lk(nr_lk), nr_lk)

                    If Spraw_Bost = True Then
                        WartWR = InterpoL(TabWR(1, nr_lk), TabWR(1, (nr_lk - 1)), Lk(nr_lk), nr_lk)
                        WartW = InterpoB(WartWpom, WartWR, Nr_bk)
                        WartUR = InterpoL(TabugieR(Ugie, 1, nr_lk), TabugieR(Ugie, 1, (nr_lk - 1)), Lk(nr_lk), nr_lk)
                        WartU = InterpoB(WartUpom, WartUR, Nr_bk)
                    Else
                        WartW = WartWpom
                        WartU = WartUpom
                    End If
                    '-----------------------------------------
                    WykorzW(1) = (Obc_ob + (Dodaj_cwl * g_g * WspolCwla(KodPrzes) * gk(Wybr_tnr))) / WartW
                    WykorzU(1) = (Obc_ch + Dodaj_cwl * WspolCwla(KodPrzes) * gk(Wybr_tnr)) / WartU
                    '-------------------------------------------------------------------
                Case 1, 4

                    ' Unlike case 2, Przewin only reaches block Nr_bk, and the earlier thicknesses
                    ' are then skipped as four lines each. Example: Ile_t = 5, Nr_bk = 2 gives
                    ' Przewin(60), then 8 lines for Wybr_tnr = 3.
                    Ile_rek = 4 * Ile_t
                    Ile_rek = Ile_rek + (8 * Ile_t) * (Nr_bk - 1)
                    Przewin(Ile_rek)
                    Spraw_Bost = Spraw_B
                    For i = 1 To Wybr_tnr - 1
                        lini = LineInput(1) 'prosty  L
                        lini = LineInput(1) 'skos min  L
                        lini = LineInput(1) 'skos max L
                        lini = LineInput(1) 'bład L
                    Next

                    For k = 1 To Ile_L
                        'prostokreslny
                        Input(1, TabW(1, k))
                    Next k

                    For k = 1 To Ile_L
                        'ugięty na mniejszą
                        Input(1, Tabugie(1, 1, k))
                    Next k
                    For k = 1 To Ile_L
                        Input(1, Tabugie(2, 1, k))
                    Next k
                    For k = 1 To Ile_L
                        Input(1, Tabugie(3, 1, k))
                    Next k

                    'ugięty na większą
                    If Spraw_Bost = True Then
                        ' Reaches the next width's block and then skips its earlier thicknesses
                        ' line by line. Example: 20 + 4 * (5 - 3) = 28, then 8 lines.
                        Przewin(4 * Ile_t + 4 * (Ile_t - Wybr_tnr))
                        For i = 1 To Wybr_tnr - 1
                            lini = LineInput(1) 'prosty  R
                            lini = LineInput(1) 'skos min  R
                            lini = LineInput(1) 'skos max R
                            lini = LineInput(1) 'bład R
                        Next
                        For k = 1 To Ile_L
                            ' prostokreslny
                            Input(1, TabWR(1, k))
                        Next k

                        For k = 1 To Ile_L
                            'ugięty na mniejszą
                            Input(1, TabugieR(1, 1, k))
                        Next k
                        For k = 1 To Ile_L
                            Input(1, TabugieR(2, 1, k))
                        Next k
                        For k = 1 To Ile_L
                            Input(1, TabugieR(3, 1, k))
                        Next k
                    End If
                    FileClose(1)

                    WartWpom = InterpoL(TabW(1, nr_lk), TabW(1, (nr_lk - 1)), Lk(nr_lk), nr_lk)
                    WartUpom = InterpoL(Tabugie(Ugie, 1, nr_lk), Tabugie(Ugie, 1, (nr_lk - 1)), Lk(nr_lk), nr_lk)

                    If Spraw_Bost = True Then
                        WartWR = InterpoL(TabWR(1, nr_lk), TabWR(1, (nr_lk - 1)), Lk(nr_lk), nr_lk)
                        WartW = InterpoB(WartWpom, WartWR, Nr_bk)

                        WartUR = InterpoL(TabugieR(Ugie, 1, nr_lk), TabugieR(Ugie, 1, (nr_lk - 1)), Lk(nr_lk), nr_lk)
                        WartU = InterpoB(WartUpom, WartUR, Nr_bk)
                    Else
                        WartW = WartWpom
                        WartU = WartUpom
                    End If

                    WykorzW(1) = (Obc_ob + (Dodaj_cwl * g_g * WspolCwla(KodPrzes) * gk(Wybr_tnr))) / WartW
                    WykorzU(1) = (Obc_ch + ((Dodaj_cwl * WspolCwla(KodPrzes) * gk(Wybr_tnr)))) / WartU

                Case 0, 3
                    ' Ile_b was forced to 1 for these codes, so only one width block exists, and
                    ' the rows follow the jmin and jmax values with no Przewin.
                    Spraw_Bost = False
                    For i = 1 To Wybr_tnr - 1
                        lini = LineInput(1) 'prosty  L
                        lini = LineInput(1) 'skos min  L
                        lini = LineInput(1) 'skos max L
                        lini = LineInput(1) 'bład L
                    Next

                    For k = 1 To Ile_L
                        'prostokreslny
                        Input(1, TabW(1, k))
                    Next k

                    For k = 1 To Ile_L
                        'ugięty na mniejszą
                        Input(1, Tabugie(1, 1, k))
                    Next k
                    For k = 1 To Ile_L
                        Input(1, Tabugie(2, 1, k))
                    Next k
                    For k = 1 To Ile_L
                        Input(1, Tabugie(3, 1, k))
                    Next k

                    WartWpom = InterpoL(TabW(1, nr_lk), TabW(1, (nr_lk - 1)), Lk(nr_lk), nr_lk)
                    WartUpom = InterpoL(Tabugie(Ugie, 1, nr_lk), Tabugie(Ugie, 1, (nr_lk - 1)), Lk(nr_lk), nr_lk)

                    ' No width blend here; the ratios divide directly by the length-interpolated
                    ' values.
                    WykorzW(1) = (Obc_ob + (Dodaj_cwl * g_g * WspolCwla(KodPrzes) * gk(Wybr_tnr))) / WartWpom
                    WykorzU(1) = (Obc_ch + ((Dodaj_cwl * WspolCwla(KodPrzes) * gk(Wybr_tnr)))) / WartUpom

            End Select
            FileClose(1)

            ' Stores the chosen thickness table value for the caller. Kontynuacja = True then
            ' signals that the selection finished successfully.
            tOK(1) = tk(Wybr_tnr)


            Kontynuacja = True
            Me.Close()

        End If

    End Sub
    Private Sub btnWroc_Click(sender As System.Object, e As System.EventArgs) Handles btnWroc.Click
        ' False lets the caller tell going back apart from a completed selection.
        Kontynuacja = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Changing the thickness does nothing at once; cmdDalej_Click reads SelectedIndex when
    ''' pressed.
    ''' </summary>
    Private Sub cmbGrubosci_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbGrubosci.SelectedIndexChanged

    End Sub
End Class
