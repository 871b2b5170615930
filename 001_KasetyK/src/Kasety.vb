''' <summary>
''' Lets an engineer set span layout, deflection limit, steel, profile, sheet thickness, spans and
''' loads, then picks the thinnest sheet that meets both load-capacity and deflection for pressure
''' and suction. On load it restores saved settings through the module routines, fills captions from
''' the message table and builds the span grid Lk and thickness list tk. Option handlers write each
''' choice into shared module variables (Schema, Liczba_przes, Ugie, Nr_stali, TypWym, Nr_t) that
''' the search reads. cmdSzukaj_t_2 first calls Czytaj_ekr, which parses the fields and sets
''' Kontynuacja, then reads two table files, compares loads with interpolated capacities and opens
''' the results dialog. cmdKoniec_2 reads the screen once more, saves the settings and ends the
''' process.
''' </summary>
Public Class Kasety
    Dim TabW(13, 39) As Object
    Dim Tabugie(3, 13, 39) As Object
    '----- odczyt po lokalnych --------
    Dim TabWR(13, 39) As Object
    Dim TabugieR(3, 13, 39) As Object
    ''' <summary>
    ''' Number of points in the span grid Lk; set to 13 in Kasety_Load.
    ''' </summary>
    Dim Ile_L As Object
    ''' <summary>
    ''' Number of sheet thicknesses in tk and in each table file; set to 6 in Kasety_Load.
    ''' </summary>
    Dim Ile_t As Object
    Dim Ile_b As Object
    ''' <summary>
    ''' Index of the first grid length Lk not below LSt(1); set by the loop in cmdSzukaj_t_2 and
    ''' used as the upper point of every interpolation there.
    ''' </summary>
    Dim Nr_lk As Object
    Dim Nr_bk As Object
    ''' <summary>
    ''' Set True by Czytaj_ekr when a multi-span layout is chosen and either equal-spans flag is on.
    ''' </summary>
    Dim RowneL As Object
    ''' <summary>
    ''' Set to 1 by Czytaj_ekr when a span field cannot be converted to a number.
    ''' </summary>
    Dim BladStyL As Object
    ''' <summary>
    ''' Filled from the first Ile_t values of each table file; the suction file overwrites what the
    ''' pressure file wrote.
    ''' </summary>
    Dim Jmin(13) As Object
    Dim Jmax(13) As Object
    Dim Spraw_B As Boolean
    Dim Spraw_Bost As Boolean
    Dim Jminp(13) As Object
    Dim Jmaxp(13) As Object
    Dim Jminn(13) As Object
    Dim Jmaxn(13) As Object
    Dim TabWpR(13, 39) As Object
    Dim TabWnR(13, 39) As Object
    ''' <summary>
    ''' Set True only when Czytaj_ekr caps a span at 8500 while the form is still open.
    ''' </summary>
    Dim Wyjscie_Czytaj_ekr1 As Boolean
    ''' <summary>
    ''' True while the form is in use; cmdKoniec_2 clears it so that Czytaj_ekr and its error
    ''' handler show no dialogs during shutdown.
    ''' </summary>
    Dim Nie_Koniec As Boolean
    Dim TabWp(13, 39) As Object
    Dim TabWn(13, 39) As Object
    Dim TabU1(3, 39) As Object
    Dim TabU2(3, 39) As Object
    Dim TabU3(3, 39) As Object
    Dim TabU4(3, 39) As Object
    Dim T_PRap(13) As Object
    Dim T_PRan(13) As Object
    Dim T_MRp(13) As Object
    Dim T_MRn(13) As Object
    Dim TabugieP(3, 13, 39) As Object
    Dim TabugieN(3, 13, 39) As Object
    Dim TabugieS(3, 13, 39) As Object
    Dim Warunek(10) As Object
    Dim TabU1p(13, 39) As Object
    Dim TabU1n(13, 39) As Object
    Dim WykorzUg(5) As Object
    Dim r_mg1 As Object
    Dim r_mg2 As Object
    Dim r_mg3 As Object
    Dim s_mg1 As Object
    Dim b_Mg As Object
    Dim J_Mgp As Object
    Dim J_Mgn As Object
    Dim L_Mg As Object
    Dim T_JMgp(13) As Object
    Dim T_JMgn(13) As Object
    Dim robL As Object
    Dim rob1 As Object
    Dim rob2 As Object
    Dim m_map As Object
    Dim m_man As Object
    Dim Tm_map(13) As Object
    Dim Tm_man(13) As Object
    Dim typ_sta As Object
    Dim Kod_przes As Object
    Dim Szukapom As Object
    ''' <summary>
    ''' File stem of the capacity tables, built from the profile letter and the steel number in
    ''' cmdSzukaj_t_2.
    ''' </summary>
    Dim Nazwa As Object
    ''' <summary>
    ''' What Koniec.txt tells the start screen when this form closes: 1 show it again, 0 end it too
    ''' (set by the results' exit).
    ''' </summary>
    Friend Koniec_K As Integer = 1
    ' Tabmom(ww, j, t) holds capacity for side ww (1 np, 2 ps), grid length j and thickness t;
    ' Tabpr adds a first index for the deflection row chosen by Ugie.
    Dim Tabmom(2, 13, 6) As Single
    Dim Tabpr(2, 2, 13, 6) As Single

    Public Sub New()
        InitializeComponent()
        AddHandler cmdSzukaj_L_2.Click, AddressOf cmdSzukaj_L_2_Click
        AddHandler cmdWybrane_2.Click, AddressOf cmdWybrane_2_Click
    End Sub

    Private Sub TabPage3_Click(sender As Object, e As System.EventArgs) Handles SSTab1_3.Click

    End Sub

    ''' <summary>
    ''' Order matters: Czytaj_cfg and Czytaj_Msg must run before any Msgtxt caption is read and
    ''' before the Usta_* calls, which take their arguments from the loaded settings.
    ''' </summary>
    Private Sub Kasety_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim i, k As Object

        Nie_Koniec = True                       ' informacja dla Czytaj_Ekr i SprawdzDl o bieżącej kasecie

        ' All three Picture3 images sit at the same spot; only Picture3_0 is shown again below,
        ' and the Label2/Text1 span fields stay hidden until a layout with more spans needs them.
        Picture3_0.Visible = False                 ' rysunki i pola tekstowe
        Picture3_1.Visible = False
        Picture3_2.Visible = False
        Label2_1.Visible = False
        Text1_1.Visible = False
        Label2_2.Visible = False
        Text1_2.Visible = False

        ' Clearing all layout buttons first means Usta_Sche's Checked = True is always a change,
        ' so the optUklad handler fires and sets Schema, Liczba_przes and the span fields.
        optUklad_0.Checked = False              ' Klawisze wyboru dla układu statycznego
        optUklad_1.Checked = False
        optUklad_2.Checked = False


        IXREREN_Kas_Module.Czytaj_cfg()

        IXREREN_Kas_Module.Czytaj_Msg()

        SSTab1_1.Text = IXREREN_Kas_Module.Msgtxt(39)
        SSTab1_2.Text = IXREREN_Kas_Module.Msgtxt(40)
        SSTab1_3.Text = IXREREN_Kas_Module.Msgtxt(41)
        Picture3_0.Visible = True
        cmdSzukaj_L_2.Text = IXREREN_Kas_Module.Msgtxt(42)
        cmdSzukaj_t_2.Text = IXREREN_Kas_Module.Msgtxt(43)
        cmdWybrane_2.Text = IXREREN_Kas_Module.Msgtxt(44)
        cmdKoniec_2.Text = IXREREN_Kas_Module.Msgtxt(45)

        ' Index 1 to 4 of the steel name table; only numbers 2 and 3 can be chosen through
        ' optStal_1 and optStal_2.
        IXREREN_Kas_Module.Stal(1) = "S250"
        IXREREN_Kas_Module.Stal(2) = "S280"
        IXREREN_Kas_Module.Stal(3) = "S320"
        IXREREN_Kas_Module.Stal(4) = "S350"
        Label7.Text = IXREREN_Kas_Module.Msgtxt(32)

        '   odczytuje z pliku .cfg wartosci wprowadzane w programie oblicz.(w tym: nr stali, obc_ob, obc_ch,ugięcia, schamt )

        Usta_Stal(IXREREN_Kas_Module.Nr_stali)   'ustalenie nr stali

        ' Only Schema values 0, 1 and 2 select a layout; any other value leaves all three layout
        ' buttons cleared.
        Usta_Sche(IXREREN_Kas_Module.Schema)

        Label6.Text = IXREREN_Kas_Module.Msgtxt(8)

        Usta_Ugie(Ugie)

        Label3.Text = IXREREN_Kas_Module.Msgtxt(23)
        Usta_Kase(IXREREN_Kas_Module.TypWym)

        Label8.Text = IXREREN_Kas_Module.Msgtxt(24)

        Usta_Grub(IXREREN_Kas_Module.Nr_t)

        Label9_0.Text = IXREREN_Kas_Module.Msgtxt(4)
        Label9_1.Text = IXREREN_Kas_Module.Msgtxt(5)

        ' Span 1 goes to Text1_3, span 2 to Text1_1 and span 3 to Text1_2, matching the labels 1,
        ' 2, 3 beside them and the reverse mapping in Czytaj_ekr.
        Text1_3.Text = Format(IXREREN_Kas_Module.LSt(1), "### ##0")
        Text1_1.Text = Format(IXREREN_Kas_Module.LSt(2), "### ##0")
        Text1_2.Text = Format(IXREREN_Kas_Module.LSt(3), "### ##0")

        'Wysw_obciążenie
        Text2_3.Text = Format(Glow_mod.Obc_ob, "###0.00")
        Text3_3.Text = Format(Glow_mod.Obc_ch, "###0.00")

        Text2_6.Text = Format(IXREREN_Kas_Module.Ssa_ob, "###0.00")
        Text3_6.Text = Format(IXREREN_Kas_Module.Ssa_ch, "###0.00")

        Label4_0.Text = IXREREN_Kas_Module.Msgtxt(31) & " 1:"
        Label4_1.Text = IXREREN_Kas_Module.Msgtxt(31) & " 2:"
        Text3_0.Text = Nagl4
        Text4.Text = Nagl6

        ' The designer leaves this box unchecked, so setting it fires chkRowneL_0_CheckedChanged,
        ' which hides the second span field and sets rowne_2; every session therefore starts with
        ' equal spans whatever was saved.
        chkRowneL_0.Checked = True 'jakby na przyszlosc
        '' automatycznie reagować na zmianę typu
        '' oraz Schematu obliczen ???
        '' podobnie jak nie uzytkownik decyduje

        rowne_2 = True
        ' Fires chkRowneL_1_CheckedChanged in the same way, hiding spans 2 and 3 and setting
        ' rowne_3.
        chkRowneL_1.Checked = True
        '' patrz uwagi jak wyżej blok chkRowneL

        rowne_3 = True

        '---- informacje ile mamy blach oraz nr stali jakie w pliku danych
        FileOpen(1, System.Windows.Forms.Application.StartupPath & "\" & "IXREREN_Kaskat.dan", OpenMode.Input)
        ' The file starts with the sheet count and a text item, then one pair of IleMat value and
        ' text per sheet; file number 1 is closed again so the search can reuse it.
        Input(1, Ile_blach)                          ' liczba dostepnych blach
        Input(1, robstr)
        For i = 1 To Ile_blach
            Input(1, IleMat(i))
            Input(1, robstr)
        Next i
        FileClose(1)

        ' ----------Ustawienie dlugości ----------
        Lk(1) = 2500
        ' Grid lengths run 2500, 3000 and so on to 2500 + 12 × 500 = 8500; InterpoL's divisor of
        ' 500 and Czytaj_ekr's 8500 cap both rely on this grid.
        Krok = 500
        Ile_L = 13
        For k = 2 To Ile_L
            Lk(k) = Lk(k - 1) + Krok
        Next

        ' Must equal the six entries of tk and the six optGrub buttons, since the table files hold
        ' one block per thickness.
        Ile_t = 6

        tk(1) = 0.75
        tk(2) = 0.88
        tk(3) = 1.0
        tk(4) = 1.1
        tk(5) = 1.2
        tk(6) = 1.25


        ' Indexed by TypWym + 1, so TypWym 2 gives "160" and the label "600 x 160".
        Id2(1) = "100" : Id2(2) = "130" : Id2(3) = "160" : Id2(4) = "200"
        '-----koniec informacji ile mamy blach oraz nr stali jakie w pliku danych

    End Sub

    ''' <summary>
    ''' Nr_stali 2 checks the S280GD button and 3 the S320GD button; checking fires the optStal
    ''' handler, which repeats the same writes, and any other number leaves both cleared and StalWyb
    ''' unchanged.
    ''' </summary>
    Private Sub Usta_Stal(ByVal Nr_stali As Object)  ' ustalenie nr stali
        optStal_1.Checked = False
        optStal_2.Checked = False

        Select Case Nr_stali
            Case 2
                optStal_1.Checked = True : StalWyb(2) = 1 : StalWyb(3) = 0
            Case 3
                optStal_2.Checked = True : StalWyb(3) = 1 : StalWyb(2) = 0
        End Select

    End Sub


    ''' <summary>
    ''' Ugie 1 checks the L / 150 button and 2 the L / 200 button; the same number later selects the
    ''' first or second deflection row of each table.
    ''' </summary>
    Private Sub Usta_Ugie(ByVal Ugie As Object)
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
    ''' Only the equal-spans box that matches the span count is enabled: none for one span,
    ''' chkRowneL_0 for two and chkRowneL_1 for three.
    ''' </summary>
    Private Sub Usta_Sche(ByVal Schema As Object)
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
    ''' TypWym 0 to 3 maps to the 600x100 to 600x200 buttons, the same order used by Id2(TypWym + 1)
    ''' and by Chr(65 + TypWym) in table file names.
    ''' </summary>
    Private Sub Usta_Kase(ByVal TypWym As Object)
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

    Private Sub Usta_Grub(ByVal Nr_t As Object)
        '   usrawienie grubości z pliku .cfg
        '   Nr_t_odczyt (1 do 6) jest zapisywane w pliku

        optGrub_0.Checked = False
        optGrub_1.Checked = False
        optGrub_2.Checked = False
        optGrub_3.Checked = False
        optGrub_4.Checked = False
        optGrub_5.Checked = False


        ' Nr_t is zero-based here: 0 checks the 0.75 button and 5 the 1.25 button; values outside
        ' 0 to 5 leave all six cleared.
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
    ''' Linear interpolation in b between bk(Nr_bk) and bk(Nr_bk + 1): a is the fraction of that
    ''' interval b has covered, so with b halfway the result is the mean of Liczba1 and Liczba2.
    ''' </summary>
    Private Function InterpoB(ByVal Liczba1 As Single, _
ByVal Liczba2 As Single, ByVal Nr_bk As Integer) As Single
        Dim a As Double

        a = (b - bk(Nr_bk)) / (bk(Nr_bk + 1) - bk(Nr_bk))
        InterpoB = Liczba1 + a * (Liczba2 - Liczba1)
    End Function

    ''' <summary>
    ''' Liczba1 is the table value at grid length LkataL (not below L) and Liczba2 the value one
    ''' grid step, 500, lower. With L = 3200, LkataL = 3500, values 4.0 and 5.0, the result is 4.0 +
    ''' 300 × 1.0 / 500 = 4.6. At index 1 there is no lower point and Liczba1 is returned unchanged;
    ''' a span exactly on a grid length also returns Liczba1.
    ''' </summary>
    Private Function InterpoL(ByVal Liczba1 As Single, _
ByVal Liczba2 As Single, ByVal LkataL As Integer, ByVal Nr_Lk As Integer) As Single
        '------------ bieżemy L z kata
        If Nr_Lk = 1 Then
            InterpoL = Liczba1
        Else
            InterpoL = Liczba1 + (LkataL - L) * (Liczba2 - Liczba1) / 500
        End If
    End Function

    ''' <summary>
    ''' Reads and discards Ile_rek whole lines from file number 1, stepping over table blocks for
    ''' layouts other than the one selected.
    ''' </summary>
    Private Sub Przewin(ByVal Ile_rek As Object)
        Dim i, Wzm As Object

        For i = 1 To Ile_rek
            Wzm = LineInput(1)
        Next

    End Sub

    ''' <summary>
    ''' Sets MetodaKT and, for nearly equal unequal spans, replaces L with the longest span and sets
    ''' Szukapom to 100; in every other path L is not touched and Szukapom stays 1.
    ''' </summary>
    Private Sub MetodaK()
        '*************************************************************************
        '*************************************************************************
        '*                                                                       *
        '*      Procedura poszukuje ustawienia standardowych profili             *
        '*                                                                       *
        '*************************************************************************


        MetodaKT = False
        Dim r_mg1, T As Object
        Dim Sprawdzenie As Boolean = False
        Szukapom = 1

        Select Case Liczba_przes

                '------------ 1 rozpiętość -----------

            Case 1
                MetodaKT = True
                Exit Sub

                '------------ 2 rozpiętości-----------

            Case 2

                ' Equal spans need no check, so the method leaves before L is changed.
                If rowne_2 = True Then MetodaKT = True : Exit Sub
                T = Int((LSt(1) + LSt(2)) / 2)
                ' Tolerance band is 3% of the mean span, truncated: spans 4000 and 4200 give T =
                ' 4100 and r_mg1 = 123, and 4000 lies inside 3977 to 4223, so the spans count as
                ' equal.
                r_mg1 = Int(0.03 * T)
                If LSt(1) > (T - r_mg1) And LSt(1) < (T + r_mg1) Then
                    Sprawdzenie = True
                    MetodaKT = True
                End If

                '------------ 3 rozpiętości-----------

            Case 3
                If rowne_3 = True Then MetodaKT = True : Exit Sub
                T = Int((LSt(1) + LSt(2) + LSt(3)) / 3)
                r_mg1 = Int(0.03 * T)
                ' LSt(1) must lie strictly inside the band, while LSt(2) and LSt(3) fail only when
                ' strictly outside it, so they may sit exactly on a bound.
                If LSt(1) > (T - r_mg1) And LSt(1) < (T + r_mg1) Then Sprawdzenie = True
                If Sprawdzenie = True Then
                    If LSt(2) < (T - r_mg1) Or LSt(2) > (T + r_mg1) Then Sprawdzenie = False
                End If
                If Sprawdzenie = True Then
                    If LSt(3) < (T - r_mg1) Or LSt(3) > (T + r_mg1) Then Sprawdzenie = False
                End If
                If Sprawdzenie = True Then MetodaKT = True
        End Select
        '--Zamiana L1 na L2 lub L3 na L2 lub L3 w tym momęcie juz jest to możliwe
        If Sprawdzenie = False Then
            MetodaKT = False
            Exit Sub
        End If
        ' With the spans within tolerance the design length becomes the longest of them.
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
    End Sub

    Private Sub Czytaj_ekr()

        Dim W As Object

        '------- przesłanie wartośći rozpiętości z pola tekstowego --------

        'problem tych kropek żeby wstawiało przecinek
        ' tak samo kropa jest przecinkiem dlatego wywalaiu 2 x

        On Error GoTo Bledy_L_przed

        ' CSng raises error 13 on text that is not a number, which the handler below turns into
        ' BladStyL = 1 and Kontynuacja = False. The spaces that Kasety_Load's "### ##0" puts
        ' between the thousands are dropped first.
        LSt(1) = CSng(Text1_3.Text.Replace(" ", ""))
        LSt(2) = CSng(Text1_1.Text.Replace(" ", ""))
        LSt(3) = CSng(Text1_2.Text.Replace(" ", ""))

        '------- Informacja o spodziewanej wielkości rozpiętuość ------------

        If LSt(1) > 8500 Or LSt(2) > 8500 Or LSt(3) > 8500 Then
            ' Spans are capped at 8500, the last grid length; while the form is open a dialog is
            ' shown: Back returns with Kontynuacja False, Continue reads on with the capped spans.
            ' During shutdown the capped values are kept without a message.
            If LSt(1) > 8500 Then LSt(1) = 8500
            If LSt(2) > 8500 Then LSt(2) = 8500
            If LSt(3) > 8500 Then LSt(3) = 8500
            If Nie_Koniec = True Then
                Wyjscie_Czytaj_ekr1 = True
                Kontynuacja = False
                DL14StyL = 5
                IXREREN_DL14.ShowDialog()
                If Kontynuacja = False Then Exit Sub
            End If
        End If

        '------- przesłanie wartośći obciążeń z pola tekstowego --------

        Obc_ob = CzytajSng(Text2_3.Text)
        Obc_ch = CzytajSng(Text3_3.Text)
        Ssa_ob = CzytajSng(Text2_6.Text)
        Ssa_ch = CzytajSng(Text3_6.Text)


        ' The first value of each pair must be at least the second, e.g. 1.5 and 1.0 pass, 1.0 and
        ' 1.5 raise dialog style 6; the Obc pair is later checked against the np tables and the
        ' Ssa pair against the ps tables.
        If Obc_ob < Obc_ch Or Ssa_ob < Ssa_ch Then
            If Nie_Koniec = True Then
                DL14StyL = 6
                IXREREN_DL14.ShowDialog()
                Exit Sub
            End If
        End If

        '------- przesłanie wartośći nagłowków zadania do wydruku  --------
        Nagl4 = Text3_0.Text
        Nagl6 = Text4.Text

        '-------- czy jest podana informacja, że rozpiętości są równe -----

        If Schema > 0 Then
            If rowne_2 = True Or rowne_3 = True Then RowneL = True
        End If

        '------- wyzerowaniu wartości bioru zerowego ----------

        IXREREN_Kas_Rama.aobc(1) = 0.0
        IXREREN_Kas_Rama.aobc(2) = 0.0
        IXREREN_Kas_Rama.aobc(3) = 0.0

        '------- liczymy długość bioru zerowego ------------

        IXREREN_Kas_Rama.bobc(1) = LSt(1)
        IXREREN_Kas_Rama.bobc(2) = LSt(2)
        IXREREN_Kas_Rama.bobc(3) = LSt(3)


        ' Reached only when every check passed, so callers can test Kontynuacja to know all fields
        ' were read.
        Kontynuacja = True
        Exit Sub

Bledy_L_przed:
        W = Err.Number
        ' During shutdown errors are ignored and Kontynuacja is left as it was.
        If Nie_Koniec = True Then
            Select Case W
                Case 13 ' type mismatch
                    BladStyL = 1
                    Kontynuacja = False
                Case Else
                    MsgBox("Some error" & Format(W, ""), vbCritical, "IXREREN")

                    Kontynuacja = False
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Sets DL14StyL to 1 when the total length of all spans exceeds Lark, using n × L for equal
    ''' spans. Then, for unequal spans, each must lie within 75% to 125% of the mean: 3000 and 5000
    ''' give Lj = 4000 and pass, 5100 gives Lj = 4050 and 5100 &gt; 5062.5 sets 4. The second test
    ''' runs last, so style 4 replaces style 1.
    ''' </summary>
    Private Sub SprawdzDL(ByVal Lark As Object)
        Dim Lj, Lp As Integer
        DL14StyL = 0
        '--------   Spr. czy mogą być trzy bale ktore mają długość  LSt(1) to LSt(3)
        Select Case Schema
            Case 0
                If L > Lark Then DL14StyL = 1
            Case 1
                '------------------------- 1,2
                If rowne_2 = True Then
                    If 2 * L > Lark Then DL14StyL = 1
                Else
                    If LSt(1) + LSt(2) > Lark Then DL14StyL = 1
                End If
            Case 2
                If rowne_3 = True Then
                    '------------------------- 1,2,3
                    If 3 * L > Lark Then DL14StyL = 1
                Else
                    If LSt(1) + LSt(2) + LSt(3) > Lark Then DL14StyL = 1
                End If
        End Select
        If Schema = 1 Then
            If rowne_2 = False Then
                Lj = CInt((LSt(1) + LSt(2)) / 2)
                For Lp = 1 To 2
                    If LSt(Lp) > 1.25 * Lj Then DL14StyL = 4
                    If LSt(Lp) < 0.75 * Lj Then DL14StyL = 4
                Next Lp
            End If
        ElseIf Schema = 2 Then
            If rowne_3 = False Then
                Lj = CInt((LSt(1) + LSt(2) + LSt(3)) / 3)
                For Lp = 1 To 3
                    If LSt(Lp) > 1.25 * Lj Then DL14StyL = 4
                    If LSt(Lp) < 0.75 * Lj Then DL14StyL = 4
                Next Lp

            End If
        End If


    End Sub

    ''' <summary>
    ''' With unequal spans both search buttons are disabled, so a search runs only with equal spans
    ''' or a single span.
    ''' </summary>
    Private Sub chkRowneL_0_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkRowneL_0.CheckedChanged


        If chkRowneL_0.Checked = True Then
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
    ''' Same rule for three spans: hides or shows both extra span fields together and enables the
    ''' search buttons only when checked.
    ''' </summary>
    Private Sub chkRowneL_1_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkRowneL_1.CheckedChanged

        If chkRowneL_1.Checked = True Then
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
    ''' Fires on every change of Checked, including when the button is cleared, and writes the same
    ''' value either way; the other option handlers below behave alike.
    ''' </summary>
    Private Sub Ugiecieopt_0_CheckedChanged(sender As Object, e As EventArgs) Handles Ugiecieopt_0.CheckedChanged
        Ugie = 1
    End Sub

    Private Sub Ugiecieopt_1_CheckedChanged(sender As Object, e As EventArgs) Handles Ugiecieopt_1.CheckedChanged
        Ugie = 2
    End Sub

    Private Sub optStal_1_CheckedChanged(sender As Object, e As EventArgs) Handles optStal_1.CheckedChanged
        Nr_stali = 2
        StalWyb(2) = 1
        StalWyb(3) = 0

    End Sub

    Private Sub optStal_2_CheckedChanged(sender As Object, e As EventArgs) Handles optStal_2.CheckedChanged
        Nr_stali = 3
        StalWyb(3) = 1
        StalWyb(2) = 0

    End Sub

    ''' <summary>
    ''' Schema and Liczba_przes are kept in step (Liczba_przes = Schema + 1): Schema drives the
    ''' table skip and SprawdzDL, Liczba_przes drives MetodaK.
    ''' </summary>
    Private Sub optUklad_0_click(sender As Object, e As EventArgs) Handles optUklad_0.CheckedChanged
        Schema = 0          ' belka jednoprzesłowa
        Liczba_przes = 1          ' belka jednoprzesłowa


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
    ''' Span 3 is always hidden for two spans; span 2 and the search buttons follow rowne_2.
    ''' </summary>
    Private Sub optUklad_1_click(sender As Object, e As EventArgs) Handles optUklad_1.CheckedChanged
        Schema = 1           ' belka dwuprzesłowa
        Liczba_przes = 2

        chkRowneL_0.Enabled = True
        chkRowneL_1.Enabled = False

        Picture1_1.Visible = False
        Picture1_2.Visible = True
        Picture1_3.Visible = False

        Label2_2.Visible = False
        Text1_2.Visible = False


        If rowne_2 = True Then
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
    ''' Both extra span fields and the search buttons follow rowne_3.
    ''' </summary>
    Private Sub optUklad_2_click(sender As Object, e As EventArgs) Handles optUklad_2.CheckedChanged
        Schema = 2          ' belka trzyprzesłowa
        Liczba_przes = 3

        chkRowneL_0.Enabled = False
        chkRowneL_1.Enabled = True

        Picture1_1.Visible = False
        Picture1_2.Visible = False
        Picture1_3.Visible = True

        If rowne_3 = True Then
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

    Private Sub optTypWym_0_CheckedChanged(sender As Object, e As EventArgs) Handles optTypWym_0.CheckedChanged
        TypWym = 0
    End Sub

    Private Sub optTypWym_1_CheckedChanged(sender As Object, e As EventArgs) Handles optTypWym_1.CheckedChanged
        TypWym = 1
    End Sub

    Private Sub optTypWym_2_CheckedChanged(sender As Object, e As EventArgs) Handles optTypWym_2.CheckedChanged
        TypWym = 2
    End Sub
    Private Sub optTypWym_3_CheckedChanged(sender As Object, e As EventArgs) Handles optTypWym_3.CheckedChanged
        TypWym = 3
    End Sub
    ''' <summary>
    ''' Nr_t is the zero-based button index and Wybr_tnr the one-based index into tk, so this button
    ''' gives tk(1) = 0.75.
    ''' </summary>
    Private Sub optGrub_0_CheckedChanged(sender As Object, e As EventArgs) Handles optGrub_0.CheckedChanged
        Nr_t = 0
        Wybr_tnr = 1
    End Sub

    Private Sub optGrub_1_CheckedChanged(sender As Object, e As EventArgs) Handles optGrub_1.CheckedChanged
        Nr_t = 1
        Wybr_tnr = 2
    End Sub

    Private Sub optGrub_2_CheckedChanged(sender As Object, e As EventArgs) Handles optGrub_2.CheckedChanged
        Nr_t = 2
        Wybr_tnr = 3
    End Sub
    Private Sub optGrub_3_CheckedChanged(sender As Object, e As EventArgs) Handles optGrub_3.CheckedChanged
        Nr_t = 3
        Wybr_tnr = 4
    End Sub

    Private Sub optGrub_4_CheckedChanged(sender As Object, e As EventArgs) Handles optGrub_4.CheckedChanged
        Nr_t = 4
        Wybr_tnr = 5
    End Sub
    Private Sub optGrub_5_CheckedChanged(sender As Object, e As EventArgs) Handles optGrub_5.CheckedChanged
        Nr_t = 5
        Wybr_tnr = 6
    End Sub


    ''' <summary>
    ''' Nie_Koniec is cleared first so Czytaj_ekr shows no dialogs; it is also the form's
    ''' CancelButton, so Esc runs the same save-and-quit path, and End stops the whole process after
    ''' saving.
    ''' </summary>
    ''' <summary>
    ''' Every way out passes here: Koniec.txt tells the start screen, which waits for this program,
    ''' whether to come back. The message loop is ended too, since Mono keeps it running when the
    ''' form is closed from inside the results dialog.
    ''' </summary>
    Private Sub Kasety_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        FileOpen(1, System.Windows.Forms.Application.StartupPath & "\Koniec.txt", OpenMode.Output)
        Print(1, Format(Koniec_K, "0"), vbCrLf)
        FileClose(1)
        Application.Exit()
    End Sub

    Private Sub cmdKoniec_2_Click(sender As Object, e As EventArgs) Handles cmdKoniec_2.Click
        Nie_Koniec = False
        Czytaj_ekr()
        Zapisz_cfg()
        Me.Close()
        End
    End Sub

    ''' <summary>
    ''' Reads the tables of the chosen profile and steel for pressure (side 1, np file) and suction
    ''' (side 2, ps file): the Jmin and Jmax lines, then the block of the chosen layout into Tabmom
    ''' and Tabpr. Each thickness block is three rows of Ile_L values, so one layout takes 3 ×
    ''' Ile_t lines and the skip steps over the blocks of the layouts before it.
    ''' </summary>
    Private Sub Czytaj_tab()
        Dim ww, p, t, j As Integer
        B2WybStaL = Nr_stali - 1
        ' Profile letter plus steel number: TypWym 1 and Nr_stali 2 give "B2KB1", so the files
        ' read are B2KB1np.dan and B2KB1ps.dan.
        Nazwa = "B2K" & Chr(65 + TypWym) & Format(B2WybStaL, "")
        For ww = 1 To 2
            FileOpen(1, System.Windows.Forms.Application.StartupPath & "\" & Nazwa & IIf(ww = 1, "np", "ps") & ".dan", OpenMode.Input)
            For p = 1 To Ile_t
                Input(1, Jmin(p))
            Next
            For p = 1 To Ile_t
                Input(1, Jmax(p))
            Next p
            Przewin(3 * Ile_t * Schema)
            For t = 1 To Ile_t
                For j = 1 To Ile_L
                    Input(1, Tabmom(ww, j, t))
                Next
                For j = 1 To Ile_L
                    Input(1, Tabpr(1, ww, j, t))
                Next
                For j = 1 To Ile_L
                    Input(1, Tabpr(2, ww, j, t))
                Next
            Next
            FileClose(1)
        Next ww
    End Sub

    ''' <summary>
    ''' The four utilisations at span L, interpolated down from grid length Lk(Nr_lk), for
    ''' thickness number t: capacity (WykorzW) and deflection (WykorzU) for pressure (1) and
    ''' suction (2).
    ''' </summary>
    Private Sub Wykorz_t(ByVal t As Integer)
        Dim Nosn, a As Object
        '----- dla momentu przęsłowego
        Nosn = InterpoL(Tabmom(1, Nr_lk, t), _
                    Tabmom(1, Nr_lk - 1, t), Lk(Nr_lk), Nr_lk)

        WykorzW(1) = Obc_ob / Nosn

        Nosn = InterpoL(Tabmom(2, Nr_lk, t), _
                    Tabmom(2, Nr_lk - 1, t), Lk(Nr_lk), Nr_lk)
        WykorzW(2) = Ssa_ob / Nosn

        '-------- ugięcie ma być < L/l50
        '--------- dla strony obciażonej
        a = InterpoL(Tabpr(Ugie, 1, Nr_lk, t), _
                   Tabpr(Ugie, 1, Nr_lk - 1, t), Lk(Nr_lk), Nr_lk)
        WykorzU(1) = Obc_ch / a
        '--------- dla strony odwróconej
        a = InterpoL(Tabpr(Ugie, 2, Nr_lk, t), _
                   Tabpr(Ugie, 2, Nr_lk - 1, t), Lk(Nr_lk), Nr_lk)
        WykorzU(2) = Ssa_ch / a
    End Sub

    ''' <summary>
    ''' Szuka 1: the longest span up to 8500 at which the thickness chosen on screen passes all four
    ''' checks. The grid is tried from the longest length down; between the passing grid length and
    ''' the next one the span is narrowed in 10 mm steps with the same interpolation. Dobrynr is the
    ''' grid index found, 0 when even the shortest length fails.
    ''' </summary>
    Private Sub cmdSzukaj_L_2_Click(sender As Object, e As EventArgs)
        Dim k As Integer

        Kontynuacja = True
        Czytaj_ekr()
        If Kontynuacja = False Then Exit Sub
        Szuka = 1
        Czytaj_tab()
        Dobrynr = 0
        For k = Ile_L To 1 Step -1
            L = Lk(k)
            Nr_lk = k
            Wykorz_t(Wybr_tnr)
            If WykorzW(1) <= 1 And WykorzW(2) <= 1 And WykorzU(1) <= 1 And WykorzU(2) <= 1 Then Dobrynr = k : Exit For
        Next
        If Dobrynr > 0 And Dobrynr < Ile_L Then
            Nr_lk = Dobrynr + 1
            For L = Lk(Nr_lk) - 10 To Lk(Dobrynr) Step -10
                Wykorz_t(Wybr_tnr)
                If WykorzW(1) <= 1 And WykorzW(2) <= 1 And WykorzU(1) <= 1 And WykorzU(2) <= 1 Then Exit For
            Next
        End If
        LSt(1) = L
        Wybr_t = tk(Wybr_tnr)
        Pokaz_wyniki()
    End Sub

    ''' <summary>
    ''' Szuka 3: the four utilisations of the thickness chosen on screen at the spans on screen. Spans
    ''' within 3 % of each other are checked at the longest (MetodaK, and Szuka becomes 300 so that
    ''' the results list every span); spans further apart are refused with dialog style 4.
    ''' </summary>
    Private Sub cmdWybrane_2_Click(sender As Object, e As EventArgs)
        Dim k As Integer

        Kontynuacja = True
        Czytaj_ekr()
        If Kontynuacja = False Then Exit Sub
        L = LSt(1)
        MetodaK()
        If MetodaKT = False Then
            DL14StyL = 4
            IXREREN_DL14.ShowDialog()
            Exit Sub
        End If
        Szuka = 3 * Szukapom
        For k = 1 To Ile_L
            If Lk(k) >= L Then Nr_lk = k : Exit For
        Next
        Czytaj_tab()
        Wykorz_t(Wybr_tnr)
        Dobrynr = 0
        If WykorzW(1) <= 1 And WykorzW(2) <= 1 And WykorzU(1) <= 1 And WykorzU(2) <= 1 Then Dobrynr = Wybr_tnr
        Wybr_t = tk(Wybr_tnr)
        Pokaz_wyniki()
    End Sub

    ''' <summary>
    ''' Hands the chosen thickness Wybr_t and the tray's name to the results dialog and opens it.
    ''' </summary>
    Private Sub Pokaz_wyniki()
        tOK(1) = Wybr_t
        ' The label uses the same TypWym + 1 index as Id2 in Kasety_Load.
        Ident = "600 x " & Id2(TypWym + 1)
        NazOK(1) = Ident
        IXREREN_Kas_Wyniki.ShowDialog()
    End Sub

    Private Sub cmdSzukaj_t_2_Click(sender As Object, e As EventArgs) Handles cmdSzukaj_t_2.Click
        Dim Lryg(4) As Object
        Dim Lryd(4) As Object
        Dim tryg(4) As Object
        Dim trld(4) As Object
        ' Tabmom(ww, j, t) holds capacity for side ww (1 np, 2 ps), grid length j and thickness t;
        ' Tabpr adds a first index for the deflection row chosen by Ugie.
        Dim Tabmom(2, 13, 6) As Single
        Dim Tabpr(2, 2, 13, 6) As Single
        Dim k, Nosn, a, p, t, j As Object
        Dim ww As Integer
        Dim pp As Object
        ' Index of the first thickness that passes on each side; 0 means none passed.
        Dim NrrO(2) As Object

        Kontynuacja = True   'blokada dalszego liczenia

        NrrO(1) = 0
        NrrO(2) = 0
        '--------- Czytanie ekranu niezbędne zmiennie ta procedura --
        Czytaj_ekr()

        ' Stops when parsing failed or a span was capped.
        If Kontynuacja = False Then Exit Sub

        '---- poniżej zamiana położenia blach
        '------ jelement wyjściowy dla dodatniego momentu przęsłowego
        Szuka = 2

        ' The lookup uses only the first span.
        L = LSt(1)
        B2WybStaL = Nr_stali - 1
        ' Profile letter plus steel number: TypWym 1 and Nr_stali 2 give "B2KB1", so the files
        ' read are B2KB1np.dan and B2KB1ps.dan.
        Nazwa = "B2K" & Chr(65 + TypWym) & Format(B2WybStaL, "")
        ' Atlas dla blach
        For k = 1 To Ile_L
            If Lk(k) >= LSt(1) Then Nr_lk = k : Exit For
        Next

        '--------okładne szukanie bieżemy charakterystyczne wartości
        '------- jeżeli moment jest ujemny na l
        Pozytyw = False
        '-------odczyt lewy do obliczenia naporów
        For ww = 1 To 2
            If Pozytyw = True Then
                pp = "ps"
            Else
                pp = "np"
            End If
            FileOpen(1, System.Windows.Forms.Application.StartupPath & "\" & Nazwa & pp & ".dan", OpenMode.Input)

            For p = 1 To Ile_t
                Input(1, Jmin(p))
            Next
            For p = 1 To Ile_t
                Input(1, Jmax(p))
            Next p
            Select Case Schema
                Case 2
                    ' Each thickness block is three rows of Ile_L values, so one layout takes 3 ×
                    ' Ile_t = 18 lines; the skip steps over the one-span and two-span blocks that
                    ' precede the three-span block.
                    k = 3 * Ile_t + 3 * Ile_t
                    Przewin(k)
                    For t = 1 To Ile_t

                        For j = 1 To Ile_L
                            Input(1, Tabmom(ww, j, t))
                        Next
                        For j = 1 To Ile_L
                            Input(1, Tabpr(1, ww, j, t))
                        Next
                        For j = 1 To Ile_L
                            Input(1, Tabpr(2, ww, j, t))
                        Next

                    Next
                    ' Thicknesses are tried thinnest first; capacity is checked before deflection,
                    ' and the first one with both utilisations at most 1 is kept. Example: Obc_ob
                    ' 1.2 against capacity 1.0 fails, against 1.5 gives 0.8 and goes on to the
                    ' deflection check.
                    For t = 1 To Ile_t
                        ' interpolacja dla moment g=a(l)
                        Nosn = InterpoL(Tabmom(ww, Nr_lk, t), _
                                    Tabmom(ww, Nr_lk - 1, t), Lk(Nr_lk), Nr_lk)
                        If Pozytyw = False Then
                            WykorzW(ww) = Obc_ob / Nosn
                        Else
                            WykorzW(ww) = Ssa_ob / Nosn
                        End If
                        If WykorzW(ww) <= 1.0 Then
                            ' to samo dla ugięcia
                            a = InterpoL(Tabpr(Ugie, ww, Nr_lk, t), _
                                       Tabpr(Ugie, ww, Nr_lk - 1, t), Lk(Nr_lk), Nr_lk)

                            If Pozytyw = False Then
                                WykorzU(ww) = Obc_ch / a
                            Else
                                WykorzU(ww) = Ssa_ch / a

                            End If
                            If WykorzU(ww) <= 1.0 Then
                                NrrO(ww) = t
                                Exit For
                            End If
                        End If
                    Next
                ' Same search for two spans after skipping the one-span block.
                Case 1
                    k = 3 * Ile_t
                    Przewin(k)
                    For t = 1 To Ile_t
                        For j = 1 To Ile_L
                            Input(1, Tabmom(ww, j, t))
                        Next
                        For j = 1 To Ile_L
                            Input(1, Tabpr(1, ww, j, t))
                        Next

                        For j = 1 To Ile_L
                            Input(1, Tabpr(2, ww, j, t))
                        Next
                    Next

                    For t = 1 To Ile_t
                        '----- dla momentu przęsłowego
                        Nosn = InterpoL(Tabmom(ww, Nr_lk, t), _
                                    Tabmom(ww, Nr_lk - 1, t), Lk(Nr_lk), Nr_lk)

                        If Pozytyw = False Then
                            WykorzW(ww) = Obc_ob / Nosn
                        Else
                            WykorzW(ww) = Ssa_ob / Nosn
                        End If
                        If WykorzW(ww) <= 1.0 Then
                            '--------- dla momentu podporowego
                            a = InterpoL(Tabpr(Ugie, ww, Nr_lk, t), _
                                       Tabpr(Ugie, ww, Nr_lk - 1, t), Lk(Nr_lk), Nr_lk)

                            If Pozytyw = False Then
                                WykorzU(ww) = Obc_ch / a
                            Else
                                WykorzU(ww) = Ssa_ch / a

                            End If
                            If WykorzU(ww) <= 1.0 Then
                                NrrO(ww) = t
                                Exit For
                            End If

                        End If
                    Next

                ' The one-span block follows the header directly, so nothing is skipped.
                Case 0
                    For t = 1 To Ile_t
                        For j = 1 To Ile_L
                            Input(1, Tabmom(ww, j, t))
                        Next j
                        For j = 1 To Ile_L
                            Input(1, Tabpr(1, ww, j, t))
                        Next
                        For j = 1 To Ile_L
                            Input(1, Tabpr(2, ww, j, t))
                        Next

                    Next

                    For t = 1 To Ile_t
                        '----- dla momentu przęsłowego
                        Nosn = InterpoL(Tabmom(ww, Nr_lk, t), _
                                    Tabmom(ww, Nr_lk - 1, t), Lk(Nr_lk), Nr_lk)
                        If Pozytyw = False Then
                            WykorzW(ww) = Obc_ob / Nosn
                        Else
                            WykorzW(ww) = Ssa_ob / Nosn
                        End If

                        If WykorzW(ww) <= 1.0 Then
                            '--------- dla momentu podporowego
                            a = InterpoL(Tabpr(Ugie, ww, Nr_lk, t), _
                                       Tabpr(Ugie, ww, Nr_lk - 1, t), Lk(Nr_lk), Nr_lk)
                            If Pozytyw = False Then
                                WykorzU(ww) = Obc_ch / a
                            Else
                                WykorzU(ww) = Ssa_ch / a

                            End If

                            If WykorzU(ww) <= 1.0 Then
                                NrrO(ww) = t : Exit For
                            End If
                        End If
                    Next
            End Select

            FileClose(1)
            Pozytyw = True
        Next ww
        '------ dla momentu przęsłowego

        If NrrO(1) > NrrO(2) Then
            Nr_t = NrrO(1) - 1
        Else
            Nr_t = NrrO(2) - 1
        End If
        Wybr_t = tk(Nr_t + 1)

        ' Recomputes all four utilisations at the governing thickness, because each side's search
        ' stopped at its own thickness; Dobrynr records the one-based index.
        If Nr_t >= 0 Then
            '----- dla momentu przęsłowego
            Nosn = InterpoL(Tabmom(1, Nr_lk, Nr_t + 1), _
                        Tabmom(1, Nr_lk - 1, Nr_t + 1), Lk(Nr_lk), Nr_lk)

            WykorzW(1) = Obc_ob / Nosn

            Nosn = InterpoL(Tabmom(2, Nr_lk, Nr_t + 1), _
                        Tabmom(2, Nr_lk - 1, Nr_t + 1), Lk(Nr_lk), Nr_lk)
            WykorzW(2) = Ssa_ob / Nosn

            '-------- ugięcie ma być < L/l50
            '--------- dla strony obciażonej
            a = InterpoL(Tabpr(Ugie, 1, Nr_lk, Nr_t + 1), _
                       Tabpr(Ugie, 1, Nr_lk - 1, Nr_t + 1), Lk(Nr_lk), Nr_lk)
            WykorzU(1) = Obc_ch / a
            '--------- dla strony odwróconej
            a = InterpoL(Tabpr(Ugie, 2, Nr_lk, Nr_t + 1), _
                       Tabpr(Ugie, 2, Nr_lk - 1, Nr_t + 1), Lk(Nr_lk), Nr_lk)
            WykorzU(2) = Ssa_ch / a
            Dobrynr = Nr_t + 1

        End If

        ' If any check still fails, the thickest sheet (index 6, 1.25) is taken and its
        ' utilisations recomputed, so the results dialog may receive values above 1; Dobrynr = 0
        ' marks this case.
        If (WykorzW(1) > 1 Or WykorzW(2) > 1 Or WykorzU(1) > 1 Or WykorzU(2) > 1) Then
            Nr_t = 5  ' przepisanie nr grubości
            Wybr_t = tk(Nr_t + 1)

            Nosn = InterpoL(Tabmom(1, Nr_lk, 6), _
                        Tabmom(1, Nr_lk - 1, 6), Lk(Nr_lk), Nr_lk)

            WykorzW(1) = Obc_ob / Nosn

            Nosn = InterpoL(Tabmom(2, Nr_lk, 6), _
                        Tabmom(2, Nr_lk - 1, 6), Lk(Nr_lk), Nr_lk)
            WykorzW(2) = Ssa_ob / Nosn

            '-------- ugięcie ma być < L/l50
            '--------- dla strony obciażonej
            a = InterpoL(Tabpr(Ugie, 1, Nr_lk, 6), _
                       Tabpr(Ugie, 1, Nr_lk - 1, 6), Lk(Nr_lk), Nr_lk)
            WykorzU(1) = Obc_ch / a
            '--------- dla strony odwróconej
            a = InterpoL(Tabpr(Ugie, 2, Nr_lk, 6), _
                       Tabpr(Ugie, 2, Nr_lk - 1, 6), Lk(Nr_lk), Nr_lk)
            WykorzU(2) = Ssa_ch / a
            Dobrynr = 0
        End If
        tOK(1) = Wybr_t
        ' The label uses the same TypWym + 1 index as Id2 in Kasety_Load.
        Ident = "600 x " & Id2(TypWym + 1)
        NazOK(1) = Ident
        IXREREN_Kas_Wyniki.ShowDialog()
        Exit Sub

    End Sub
End Class
