''' <summary>
''' Holds the program's shared state as public module fields and provides the routines that read and
''' write configuration files, load language text files, convert numbers between text and Single
''' regardless of the decimal separator, and write one block of output to the shared writer kan.
''' Czytaj_cfg reads Jezyk and Produkt from B2Main.cfg, then reads the rest from BP.cfg or MI.cfg,
''' depending on Produkt. Zapisz_cfg writes BP.cfg in the same field order that the Produkt = 0
''' branch reads back. Czytaj_Msg needs Jezyk, and it and the other file routines need P1S, to be
''' set first. Nozka needs kan open and Msgtxt already loaded.
''' </summary>
Module BP_Module

    Public Const Plik As String = "\BP"
    Public Const PlikMG As String = "\BP_MG"
    Public Const Wersja As String = " 2.14"
    Public b As Single, Obc_ob As Single, Obc_ch As Single, Fire_lim As Single, GammaCwla As Single
    Public Wyjscie_Czytaj_ekr As Boolean

    ''' <summary>
    ''' Ctrl is passed as the last item of each Print call in Zapisz_cfg, so every setting ends with
    ''' CR+LF after its label.
    ''' </summary>
    Public Const mmS As String = " mm", rad As Double = 57.2957795130823, Ctrl As String = vbCrLf
    Public gammaP As Single, gammaP2 As Single, gammaP3 As Single
    ''' <summary>
    ''' WyjscieSng is the success flag that CzytajSng sets alongside its return value; callers must
    ''' check it to tell a parsed 0 from a failure.
    ''' </summary>
    Public Pozytyw As Boolean, Kontynuacja As Boolean, Kontynuacjabc As Boolean, WyjscieSng As Boolean
    Public Rob1 As Integer, Akty As Single, Ile_blachzw As Integer, Ile_blachzakl As Integer, Jezyk As Integer, JezykL As Integer, Liczba_przes As Integer, Kod_przes As Integer, Liczba_przesdok As Integer, L As Integer, Ugie As Integer, Fire_yes As Integer, Wybr_blacha As Integer, Wybr_tnr As Integer, Uw_cwl As Integer, Zadan As Integer, Perfo As Integer, Liczba_przesP As Integer, Kod_przesP As Integer, Produkt As Integer, Wybr_blachaP As Integer, Wybr_tnrP As Integer, Ile_blach As Integer, Szuka As Integer
    Public Lacztxt(4) As String, Nr_wybr_blachy As Integer, IdentS As String, StalBla(34) As Integer, Grub As String, Grub2 As String, Grub3 As String, Grub2w As Single, DL14Styl As Integer, WspolCwla(5) As Single, Ostatnio_zakl As Integer, Teraz_zwykle As Integer, Liczba_p As Integer, DrukBwz As Integer, Koniecnieb(12) As Integer, StalWP(4) As Integer, StalW(4) As Integer, VRRd As Single, Z1 As Single, Z2 As Single, TotalLbw As Single, Wspo_l As Single, Wspo_p As Single, Jxbelki As Single, Jxbelki2 As Single, Jxbelki3 As Single, Jxbelki4 As Single, PRS1 As Single, PRW1 As Single, MR1 As Single, PRS2 As Single, PRW2 As Single, MR2 As Single, Ws As Single, Wyznacznik As Integer = 0, bk(13) As Single, gk(33) As Single, Np As Integer, _
               Nl As Integer, A_ram As Integer, TypSt As Integer, Lbw(15) As Integer, Zakl As Integer, Podpar(30) As Integer, ListaPocZK(30) As Integer, DEFL_wz(2, 21) As Single, xx(50) As Single, yy(50) As Single, Nuc(2) As Single, NzaK(6) As Integer, Nazwa_profilu As String, kod2c(6) As Single, NazwaWkr As String, Robident As String, Grubot As Single, Nos_lacz As Single, Muc As Single, _
        Quc As Single, Ile_wkr As Integer, Ile_wkr2 As Integer, Nr_podp As Integer, Nrp_KK As Integer, ZdoL As Single, Ods As Single, Zdolu As Single, Odsu As Single, Z_a2 As Integer, Ile_zaK As Integer, Drukwar5 As Boolean, Ilewar5 As Integer, NR, Nr_prze_edy1 As Integer, Liczba_wezlowK, NLlok, NLK, NLPK As Integer, _
         GBt As Single, DBt As Single, D2t As Single, t_do_lacz As Single, PRS1GB As Single, PRW1GB As Single, MR1GB As Single, PRS2GB As Single, PRW2GB As Single, MR2GB As Single, VRRd2 As Single, PRS1DW As Single, PRW1DW As Single, MR1DW As Single, PRS2DW As Single, PRW2DW As Single, MR2DW As Single, VRRd3 As Single, PRS1D2 As Single, _
         PRW1D2 As Single, MR1D2 As Single, PRS2D2 As Single, PRW2D2 As Single, MR2D2 As Single, VRRd4 As Single, NrParam As Integer, Ile_trob As Integer, Dowar5S(20, 4) As Single, Dowar5I(20, 3) As Integer, Norma As Integer, PodparPr As Integer
    Public TypPodp(12) As Object, DeltaNLK(12) As Object, MG_SW(52, 6) As Single, MG_DS(52, 3) As Single, MG_MP(52) As Single, MG_RE(52, 3) As Single, MG_UG(52, 2) As Single, MG_UGP(52, 86, 2) As Single, MG_MPP(52, 54, 3) As Single, MG_RR(52) As Integer
    ''' <summary>
    ''' P1S is the folder for BP.cfg, BP_MG.cfg and the BP2ble text files. kan is the output writer
    ''' that Nozka writes to; it must already be open.
    ''' </summary>
    Public Wspol_W(23) As Single, GBtak(10) As Integer, DWtak(12) As Integer, D2tak(12) As Integer, D2Zakl(12) As Integer, DWjest As Boolean = False, GBjest As Boolean = False, D2jest As Boolean = False, P1S As String, P3S As String, P4S As String, kan As IO.StreamWriter, fs As IO.FileStream
    ''' <summary>
    ''' Rob is shared scratch text. NaszFor overwrites it, and Czytaj_cfg uses it to swallow the
    ''' label at the end of each settings line.
    ''' </summary>
    Public Nagl4 As String, Nagl6 As String, Nazwa As String, Nazwao As String, Rob As String, pom As String, Msgtxt() As String, Msgtxto() As String, MsgtxtUc() As String, MsgtxtBl() As String, KolorGb As Integer = 1
    Public El_prz(52) As Integer, Pr_prz(52) As Integer, Wybr_tnr2 As Integer = 0, Wybr_tnr3 As Integer = 0, Wybr_t2w As Integer = 0, Mprz627(8) As Single, Mpodp627(9) As Single, ML(80) As Double
    Public Categ As Integer, bz As Single, hw As Single, l_bl As Single, l_sb As Single, l_end As Single, t_supp As Single
    Public R_wRd2022 As Single

    ''' <summary>
    ''' Maps the profile code at the start of IdentS to a height in hbl and copies it into hw. hbl
    ''' is reset to 0 first, so an unknown code leaves it at 0, shows the "No solution" message and
    ''' leaves hw unchanged. For Produkt = 0, the prefix "T135" means the real code sits at
    ''' characters 6-9. For example, "T135 T80 ..." gives "T80 ", so hbl = hw = 81.0. Codes of three
    ''' characters match only with their trailing space, such as "T35 ".
    ''' </summary>
    Public Sub WyroznikKr(IdentS, ByRef hbl)
        Dim txtB As String, txt As String, tt As Object, e As Object
        hbl = 0.0
        If Produkt = 0 Then
            txtB = Mid(IdentS, 1, 4)
            If txtB = "T135" Then txtB = Mid(IdentS, 6, 4)
            Select Case txtB
                Case "T35 "
                    tt = 0.213 : e = 47.6 : hbl = 34.0
                Case "T35E"
                    tt = 0.27 : e = 53.0 : hbl = 33.5
                Case "T50 "
                    tt = 0.2637 : e = 45.6 : hbl = 47.0
                Case "T55 "
                    tt = 0.255 : e = 50.0 : hbl = 53.0
                Case "T60 "
                    tt = 0.25 : e = 52.0 : hbl = 60.0
                Case "T80 "
                    tt = 0.28 : e = 52.25 : hbl = 81.0
                Case "T130"
                    tt = 0.337 : e = 63.7 : hbl = 130.0
                Case "950 "
                    tt = 0.3167 : e = 70.21 : hbl = 133.3
                Case "930 "
                    tt = 0.31 : e = 72.0 : hbl = 135.0
                Case "T150"
                    tt = 0.26 : e = 72.0 : hbl = 153.0
                Case "T153"
                    tt = 0.245 : e = 71.5 : hbl = 155.0
                Case "T160"
                    tt = 0.223 : e = 76.2 : hbl = 161.5
            End Select
        Else
            ' For other products, "T135" is a code of its own here and gives 133.3 directly, with
            ' no second lookup.
            txtB = Mid(IdentS, 1, 4)
            Select Case txtB
                Case "T85R"
                    tt = 0.28 : e = 52.25 : hbl = 81.0
                Case "T135"
                    tt = 0.3167 : e = 70.21 : hbl = 133.3
                Case "T153"
                    tt = 0.245 : e = 71.5 : hbl = 155.0
                Case "T200"
                    tt = 0.42 : e = 77.5 : hbl = 200.0
            End Select
        End If

        ' Every table height is well above 0.1, so this test only catches the case where nothing
        ' matched.
        If hbl <= 0.1 Then
            txt = "Nie ma rozwiązania/No solution/"
            MsgBox(txt, , "Uwaga/Attention")
        Else
            hw = hbl
        End If
    End Sub

    ''' <summary>
    ''' Writes the settings to P1S\BP.cfg using file number 1. Each line holds its values, then a
    ''' text label that the reader discards. The line order must match the Produkt = 0 branch of
    ''' Czytaj_cfg field for field, including Wyznacznik written twice and Norma/PodparPr last.
    ''' Adding or moving a line here means changing the reader in the same way.
    ''' </summary>
    Sub Zapisz_cfg()

        FileOpen(1, P1S & "\BP.cfg", OpenMode.Output)

        Print(1, Ile_blachzw, Ile_blachzakl, "Ile_blachzw_zakl", Ctrl)

        Print(1, JezykL, "Jezyk_JezykL", Ctrl)
        Print(1, Liczba_przes, Kod_przes, Liczba_przesdok, "Liczba_przes", Ctrl)
        Print(1, Format(L, "####0"), "rozp_L", Ctrl)
        ' NaszFor always writes a period as the decimal separator, whatever the locale; CzytajSng
        ' accepts either separator.
        Print(1, NaszFor(b, "###0."), "b", Ctrl)
        Print(1, NaszFor(Obc_ob, "###.000"), "Obc_ob", Ctrl)
        Print(1, NaszFor(Obc_ch, "###.000"), "Obc_ch", Ctrl)
        Print(1, Ugie, "Ugiecie", Ctrl)
        If Pozytyw = True Then
            Print(1, "1    Pozytyw", Ctrl)
        Else
            Print(1, "0    Negatyw", Ctrl)
        End If
        ' The headers get lines of their own because the reader takes them back whole with
        ' LineInput and Trim, not with Input.
        Print(1, Nagl4, Ctrl)
        Print(1, Nagl6, Ctrl)
        Print(1, Fire_yes, NaszFor(Fire_lim, "0.00"), "Ppoz", Ctrl)
        Print(1, Wybr_blacha, Wybr_tnr, Wybr_tnr2, Wybr_tnr3, Wybr_t2w, "Wybr_blacha", Ctrl)
        Print(1, Wyznacznik, "Wybrane_stale", Ctrl)
        Print(1, Uw_cwl, NaszFor(GammaCwla, "0.00"), "Ciezar_wlasny", Ctrl)
        Print(1, Zadan, Perfo, "Zadanie_perfo", Ctrl)
        Print(1, Liczba_przesP, Kod_przesP, "Liczba_przes", Ctrl)
        Print(1, Wybr_blachaP, Wybr_tnrP, "Wybr_balchaP", Ctrl)
        Print(1, Wyznacznik, "Wybrane_staleP", Ctrl)
        Print(1, Norma, PodparPr, "Norma/pr Podparcie", Ctrl)
        FileClose(1)
    End Sub


    ''' <summary>
    ''' Formats liczba with pattern A, then turns every comma into a period. In a comma locale, 12.5
    ''' with "###.000" becomes "12,500" and then "12.500". A pattern with thousands grouping would
    ''' have its group commas turned into periods too. Also overwrites the shared Rob.
    ''' </summary>
    Public Function NaszFor(liczba As Object, A As String) As String
        Rob = Format(liczba, A)
        NaszFor = Replace(Rob, ",", ".")
    End Function


    ''' <summary>
    ''' First reads Jezyk and Produkt from B2Main.cfg in the startup folder; the two LineInput calls
    ''' skip what lies between them. Produkt = 0 selects BP.cfg, any other value selects MI.cfg.
    ''' Each value, or group of values, is followed by Input into Rob to drop its label, so the
    ''' fields stay aligned with what Zapisz_cfg wrote.
    ''' </summary>
    Sub Czytaj_cfg()

        FileOpen(1, Application.StartupPath & "\B2Main.cfg", OpenMode.Input)
        Input(1, Jezyk)
        Rob = LineInput(1)
        Rob = LineInput(1)
        Input(1, Produkt)
        FileClose(1)

        If Produkt = 0 Then

            FileOpen(1, Application.StartupPath & "\BP.cfg", OpenMode.Input)
            Input(1, Ile_blachzw)
            Input(1, Ile_blachzakl)
            Input(1, Rob)

            Input(1, JezykL)
            Input(1, Rob)

            Input(1, Liczba_przes)
            Input(1, Kod_przes)
            Input(1, Liczba_przesdok)
            Input(1, Rob)

            ' Case order matters: 2 falls in the first case, so the second one acts only for
            ' values above 2. A negative Kod_przes matches neither case and leaves Ile_blach and
            ' Ostatnio_zakl as they were.
            Select Case Kod_przes
                Case 0 To 2
                    Ile_blach = Ile_blachzw
                    Ostatnio_zakl = 0
                Case Is >= 2
                    Ile_blach = Ile_blachzakl
                    Ostatnio_zakl = 1
            End Select

            Input(1, L)
            Input(1, Rob)

            Input(1, b)
            Input(1, Rob)

            Input(1, Obc_ob)
            Input(1, Rob)

            Input(1, Obc_ch)
            Input(1, Rob)

            Input(1, Ugie)
            Input(1, Rob)

            Input(1, Rob1)
            Input(1, Rob)

            If Rob1 = 1 Then
                Pozytyw = True
            Else
                Pozytyw = False
            End If

            ' LineInput keeps the whole header line, with any commas or spaces in it, which Input
            ' would split into fields.
            Nagl4 = LineInput(1).Trim()
            Nagl6 = LineInput(1).Trim()

            Input(1, Fire_yes)
            Input(1, Fire_lim)
            Input(1, Rob)

            Input(1, Wybr_blacha)
            Input(1, Wybr_tnr)
            Input(1, Wybr_tnr2)
            Input(1, Wybr_tnr3)
            Input(1, Wybr_t2w)
            Input(1, Rob)

            Input(1, Wyznacznik)
            Input(1, Rob)

            Input(1, Uw_cwl)
            Input(1, GammaCwla)
            Input(1, Rob)

            Input(1, Zadan)
            Input(1, Perfo)
            Input(1, Rob)

            Input(1, Liczba_przesP)
            Input(1, Kod_przesP)
            Input(1, Rob)

            Input(1, Wybr_blachaP)
            Input(1, Wybr_tnrP)
            Input(1, Rob)

            Input(1, Wyznacznik)
            Input(1, Rob)
        Else
            ' The MI.cfg layout is shorter than BP.cfg: it has no plate count for the second kind
            ' (Ile_blachzakl is forced to 0), only three Wybr values with no Wybr_t2w, and only
            ' one Wyznacznik line.
            FileOpen(1, Application.StartupPath & "\MI.cfg", OpenMode.Input)
            Input(1, Ile_blachzw)
            Ile_blachzakl = 0
            Input(1, Rob)

            Input(1, JezykL)
            Input(1, Rob)

            Input(1, Liczba_przes)
            Input(1, Kod_przes)
            Input(1, Liczba_przesdok)
            Input(1, Rob)

            Ile_blach = Ile_blachzw
            Ostatnio_zakl = 0
            Input(1, L)
            Input(1, Rob)

            Input(1, b)
            Input(1, Rob)

            Input(1, Obc_ob)
            Input(1, Rob)

            Input(1, Obc_ch)
            Input(1, Rob)

            Input(1, Ugie)
            Input(1, Rob)
            Input(1, Rob1)
            Input(1, Rob)

            If Rob1 = 1 Then
                Pozytyw = True
            Else
                Pozytyw = False
            End If

            Nagl4 = LineInput(1).Trim()
            Nagl6 = LineInput(1).Trim()

            Input(1, Fire_yes)
            Input(1, Fire_lim)
            Input(1, Rob)

            Input(1, Wybr_blacha)
            Input(1, Wybr_tnr)
            Input(1, Wybr_tnr2)
            Input(1, Rob)

            Input(1, Wyznacznik)
            Input(1, Rob)

            Input(1, Uw_cwl)
            Input(1, GammaCwla)
            Input(1, Rob)

            Input(1, Zadan)
            Input(1, Perfo)
            Input(1, Rob)

            Input(1, Liczba_przesP)
            Input(1, Kod_przesP)
            Input(1, Rob)

            Input(1, Wybr_blachaP)
            Input(1, Wybr_tnrP)
            Input(1, Rob)
        End If
        ' Read from whichever file the branch opened, so both layouts must end with the Norma and
        ' PodparPr line.
        Input(1, Norma)
        Input(1, PodparPr)
        Input(1, Rob)

        FileClose(1)
    End Sub

    ''' <summary>
    ''' Reads the two pairs of values in P1S\BP_MG.cfg, each pair followed by a label line that goes
    ''' into Rob.
    ''' </summary>
    Sub Czytaj_cfg_MG()

        FileOpen(1, P1S & "\BP_MG.cfg", OpenMode.Input)
        Input(1, ZdoL)
        Input(1, Zdolu)
        Input(1, Rob)
        Input(1, Ods)
        Input(1, Odsu)
        Input(1, Rob)
        FileClose(1)
    End Sub


    ''' <summary>
    ''' Parses Txt into a Single whatever the system's decimal separator is. Formatting 1.2 with
    ''' "#.#" shows that separator: if the second character is ".", every comma in Txt becomes a
    ''' period, otherwise every period becomes a comma. The string is then converted implicitly
    ''' under the current culture. In a comma locale, "2.5" becomes "2,5" and gives 2.5. Txt is
    ''' passed by value, so the caller's string is not changed.
    ''' </summary>
    Function CzytajSng(Txt As String) As Single
        Dim Txts As String, Txt1 As String, Ktora_przecinek As Integer, kk As Integer, ile As Integer
        On Error GoTo L0
        Txts = Format(1.2, "#.#")
        If Mid(Txts, 2, 1) = "." Then
            Ktora_przecinek = 0
        Else

            Ktora_przecinek = 1
        End If

        ' An empty input returns 0 with WyjscieSng = False, not an error.
        If Txt = "" Or Txts = " " Then
            CzytajSng = 0
            WyjscieSng = False
        Else
            ile = Len(Txt)

            For kk = 1 To ile

                Select Case Ktora_przecinek
                    Case 0
                        If Mid(Txt, kk, 1) = "," Then Mid(Txt, kk, 1) = "."
                    Case 1
                        If Mid(Txt, kk, 1) = "." Then Mid(Txt, kk, 1) = ","
                End Select
            Next kk

            CzytajSng = Txt
            WyjscieSng = True
        End If

        Exit Function
' Error 13 is a type mismatch, meaning the text is not a number. It returns 0 and False without a
' message. Any other error shows a message, and the function still returns with WyjscieSng = False
' and the default value 0.
L0:
        Select Case Err.Number
            Case 13
                CzytajSng = 0
                WyjscieSng = False
                Exit Function
            Case Else
                MsgBox(Txt1 & " " & Format(Err(), ""), MsgBoxStyle.Exclamation, "TORTATO")
        End Select
        WyjscieSng = False
        Exit Function

    End Function   'czytaj

    ''' <summary>
    ''' Moves Akty down by 4 and writes one block of records to kan. The block has a text line from
    ''' Msgtxt(21), extended with the 2022 standard name when Norma = 2022. It also has a path of
    ''' five points whose first and last points are the same, closing a rectangle from x 2 to 168
    ''' and from Akty - 4 to Akty + 2. Akty is left 4 higher than on entry.
    ''' </summary>
    Public Sub Nozka()
        Akty += 4.0
        kan.WriteLine("3,5.," & NaszFor((Akty), "##0.0") & ",1,1.4,3.,1.,0.,0,0,0,400,5")
        Dim Txt As String
        Txt = Msgtxt(21)
        If Norma = 2022 Then Txt += " & prEN1993 - 1 - 3:2022"
        kan.WriteLine(Txt)
        kan.WriteLine("1,2.," & NaszFor((Akty - 4.0), "###0.0") & ",0,1")
        kan.WriteLine("1,168.," & NaszFor((Akty - 4.0), "###0.0") & ",1,1")
        kan.WriteLine("1,168.," & NaszFor((Akty + 2.0), "###0.0") & ",1,1")
        kan.WriteLine("1,2.," & NaszFor((Akty + 2.0), "###0.0") & ",1,1")
        kan.WriteLine("1,2.," & NaszFor((Akty - 4.0), "###0.0") & ",1,1")
        kan.WriteLine("3,10.," & NaszFor((Akty + 12.0), "##0.0") & ",1,1.5,3.5,1.,0.,0,0,0,400,5")
        kan.WriteLine(". ")
    End Sub


    ''' <summary>
    ''' Reads the whole BP2ble file for language Jezyk (0-6) from P1S into MsgtxtBl. Blank lines are
    ''' kept, unlike in Czytaj_Msg. A Jezyk outside 0-6 leaves Nazwa with its earlier value, and
    ''' that file is read instead.
    ''' </summary>
    Sub Czytaj_MsgBl()
        Dim Tekst12 As String

        Tekst12 = "BP2ble"
        Select Case Jezyk
            Case 0
                Nazwa = P1S & "\" & Tekst12 & "pl.txt"
            Case 1
                Nazwa = P1S & "\" & Tekst12 & "gb.txt"
            Case 2
                Nazwa = P1S & "\" & Tekst12 & "ro.txt"
            Case 3
                Nazwa = P1S & "\" & Tekst12 & "ru.txt"
            Case 4
                Nazwa = P1S & "\" & Tekst12 & "hu.txt"
            Case 5
                Nazwa = P1S & "\" & Tekst12 & "cz.txt"
            Case 6
                Nazwa = P1S & "\" & Tekst12 & "sk.txt"
        End Select

        Dim tableau() As String = System.IO.File.ReadAllLines(Nazwa)
        MsgtxtBl = tableau
    End Sub

    Sub Czytaj_MsgUc()
    End Sub

    ''' <summary>
    ''' Replaces the character at 1-based position nr with Chr(kodzn). For example, Zmien("abc", 2,
    ''' 88) gives "a" &amp; "X" &amp; "c" = "aXc". It relies on this module's Left and Right, so nr
    ''' must be between 1 and Len(Dozmiany), or Substring throws.
    ''' </summary>
    Function Zmien(Dozmiany As String, nr As Integer, kodzn As Integer) As String
        Zmien = Left(Dozmiany, nr - 1) & Chr(kodzn) & Right(Dozmiany, Len(Dozmiany) - nr)
    End Function
    ''' <summary>
    ''' Loads the BP text file for language Jezyk from the startup folder into Msgtxt, then loads
    ''' the BP2ble file through Czytaj_MsgBl, which reassigns Nazwa.
    ''' </summary>
    Sub Czytaj_Msg()
        Dim kk As Integer, Tekst12 As String
        Dim tableau() As String
        Dim j As Integer

        Tekst12 = "B2_Bla"
        ' Parent folder of P1S plus "\Frazy\". For example, "C:\A\B" gives "C:\A\Frazy\". The last
        ' separator may be '\' or '/'.
        P4S = Mid(P1S, 1, P1S.LastIndexOfAny({"\"c, "/"c})) & "\Frazy\"
        Select Case Jezyk
            Case 0
                Nazwa = Application.StartupPath & "\" & "\BPpl.txt"
                Nazwao = P4S & Tekst12 & "pl.txt"
            Case 1
                Nazwa = Application.StartupPath & "\" & "\BPgb.txt"
                Nazwao = P4S & Tekst12 & "gb.txt"
            Case 2
                Nazwa = Application.StartupPath & "\" & "\BPro.txt"
                Nazwao = P4S & Tekst12 & "ro.txt"
            Case 3
                Nazwa = Application.StartupPath & "\" & "\BPru.txt"
                Nazwao = P4S & Tekst12 & "ru.txt"
            Case 4
                Nazwa = Application.StartupPath & "\" & "\BPhu.txt"
                Nazwao = P4S & Tekst12 & "hu.txt"
            Case 5
                Nazwa = Application.StartupPath & "\" & "\BPcz.txt"
                Nazwao = P4S & Tekst12 & "cz.txt"
            Case 6
                Nazwa = Application.StartupPath & "\" & "\BPsk.txt"
                Nazwao = P4S & Tekst12 & "sk.txt"
        End Select

        ' Non-blank lines are moved to the front in order, so an index such as Msgtxt(21) in Nozka
        ' counts only the file's non-blank lines. The array keeps its full length.
        tableau = System.IO.File.ReadAllLines(Nazwa)
        j = 0
        For kk = 0 To tableau.Length - 1
            If Not tableau(kk).Trim.Length = 0 Then
                tableau(j) = tableau(kk)
                j = j + 1
            End If
        Next
        Msgtxt = tableau
        Czytaj_MsgUc()
        Czytaj_MsgBl()
    End Sub

    ''' <summary>
    ''' Returns the first p2 characters using a 0-based Substring. Inside this module the name takes
    ''' precedence over the runtime's Left. A p2 above the length, or negative, throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Function Left(Dozmiany As String, p2 As Integer) As String
        Left = Dozmiany.Substring(0, p2)
    End Function
    ''' <summary>
    ''' Returns the last p2 characters, starting at index Length - p2. p2 = 0 gives an empty string,
    ''' and a p2 above the length throws.
    ''' </summary>
    Function Right(Dozmiany As String, p2 As Integer) As String
        Right = Dozmiany.Substring(Dozmiany.Length - p2, p2)
    End Function
End Module
