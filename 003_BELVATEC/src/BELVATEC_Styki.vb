' Validates an inner support, lap length Z and spacing a. It filters the fastener catalogue
' Laczni1.txt by sheet thickness and fyb, and reads the chosen fastener's capacity for that
' thickness from Laczni2.txt. Load fills defaults from the span lengths Lbw and enables only the
' joint types the shared support data allow. btnPotwierdz must run before btnDalej: Load disables
' btnDalej, only btnPotwierdz enables it, and btnDalej reads the per-fastener arrays btnPotwierdz
' fills. Inputs and results pass through shared variables such as TypSt, Nr_podp, Zakl, A_ram,
' Nos_lacz, Ile_wkr and Kontynuacja.
Imports System.IO

''' <summary>
''' Joint window. Confirm lists the fasteners that fit the chosen support and sheet thickness, and
''' Next counts them (Ile_wkr) and opens BELVATEC_StyWyn.
''' </summary>
Public Class BELVATEC_Styki
    ''' <summary>
    ''' 1-based position of the chosen combo entry; the string initializer is converted to the
    ''' Integer 1.
    ''' </summary>
    Dim Wybr_Lacz As Integer = "1"
    ''' <summary>
    ''' fyb is read from the profile name in Load and compared with each record's ls and with the
    ''' 319 and 349 thresholds; UwagaNr holds the note code of the chosen fastener.
    ''' </summary>
    Dim fyb, UwagaNr As Integer
    Dim Lacz_uzy, Sciezka As String
    ''' <summary>
    ''' Arrays declared as (62) take indexes 0 to 62, and btnPotwierdz fills from index 1, so at
    ''' most 62 accepted fasteners fit.
    ''' </summary>
    Dim Nazwaz(62), TextL6(1) As String
    Dim Ile_t_laczz(62), Numer_zaakcept(62), Uwag(62) As Integer
    ''' <summary>
    ''' The file number is taken once when the form is built, and both file reads use it; Load's
    ''' local Nr shadows this field.
    ''' </summary>
    Dim Nr As Integer = FreeFile()
    Dim Liczba_Ucgl_KK As Integer
    Dim t1(62), t2(62) As Single

    Private Sub btnWroc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWroc.Click
        Me.Hide()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills labels from IdentS, loads the drawing, decides which joint types the current girder
    ''' allows, translates texts and seeds support 2 with default Z and a.
    ''' </summary>
    Private Sub IXREREN_Styki_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ZamO As String = ""
        Dim ZamO0 As String = ""
        Dim ZamO1 As String = ""
        Dim Nr As Integer = FreeFile()
        Nr_podp = 2

        Nazwa_profilu = IdentS

        If Produkt = 0 Then
            ' Mid from Len - 4 to the end returns the last five characters; for a 12-character
            ' name it starts at position 8. Both branches are identical.
            ZamO = Mid(Nazwa_profilu, Len(Nazwa_profilu) - 4, Len(Nazwa_profilu))
        Else
            ZamO = Mid(Nazwa_profilu, Len(Nazwa_profilu) - 4, Len(Nazwa_profilu))
        End If

        ' ZamO1 becomes the text before the first space; with no space in the name it stays empty.
        For i = 1 To Len(Nazwa_profilu) - 1
            If Mid(Nazwa_profilu, i, 1) = " " Then
                ZamO1 = Mid(Nazwa_profilu, 1, i - 1)
                Exit For
            End If
        Next i

        Label1.Text = ZamO1
        Label2.Text = "t = " & Grub & " mm"
        Label3.Text = ZamO

        ' Takes ZamO from its third character on, passes it through CzytajSng and rounds it with
        ' CInt, so fyb is a whole number.
        fyb = CInt(CzytajSng(Mid(ZamO, 3)))

        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        fs = New FileStream(Application.StartupPath & "\ka1.emf", FileMode.Open, FileAccess.Read)
        ' Copying the whole file into a MemoryStream lets fs be closed on the next line while the
        ' image keeps reading from memory.
        PictureBox1.Image = Image.FromStream(New MemoryStream(New BinaryReader(fs).ReadBytes(CInt(fs.Length))))
        fs.Close()

        rbtUciagl.Enabled = False
        rbtZaklad.Enabled = False
        ' Lap joints are offered only when Ile_zaK lists at least one support. btnDalej later
        ' requires the typed support to be among NzaK(1..Ile_zaK).
        If Ile_zaK > 0 Then rbtZaklad.Enabled = True
        If LMpdp(1) > 0 Then
            Liczba_Ucgl_KK = 0
            ' Continuity is offered only if some inner support, 2 to Nrp_KK - 1, has Uzu = 1, the
            ' same test btnDalej applies for TypSt 0.
            For i = 2 To Nrp_KK - 1
                If Uzu(i) = 1 Then Liczba_Ucgl_KK = Liczba_Ucgl_KK + 1
            Next i
            If Liczba_Ucgl_KK > 0 Then rbtUciagl.Enabled = True
        End If

        If (rbtZaklad.Checked = False) And (rbtUciagl.Checked = False) Then
            PictureBox2.Visible = False
            TypSt = -1
        End If

        If (rbtZaklad.Enabled = True) And (rbtUciagl.Enabled = False) Then
            TypSt = 0
            ' Setting Checked raises rbtZaklad_CheckedChanged before the next line runs, and that
            ' handler writes TypSt, Label6 and PictureBox2 again.
            rbtZaklad.Checked = True
            PictureBox2.Image = ImageList1.Images(TypSt)
            PictureBox2.Visible = True
        End If
        If (rbtZaklad.Enabled = False) And (rbtUciagl.Enabled = True) Then
            TypSt = 1
            rbtUciagl.Checked = True
            PictureBox2.Image = ImageList1.Images(TypSt)
            PictureBox2.Visible = True
        End If

        If TypSt >= 0 Then PictureBox2.Image = ImageList1.Images(TypSt) Else PictureBox2.Visible = False

        ' Jezyk selects one of seven languages; any other value leaves the designer texts and
        ' TextL6 unset, so Label6 gets no text.
        Select Case Jezyk
            Case 0            '   PL
                Me.GroupBox1.Text = "Rodzaj styku"
                Me.rbtZaklad.Text = "Zakład"
                rbtUciagl.Text = "Uciąglenie"
                TextL6(0) = "Styk uciąglający przy podporze:"
                TextL6(1) = "Połączenie zakładkowe nad podporą:"
                Label8.Text = "Długość zakładu Z ="
                Label9.Text = "Rozstaw łączników a ="
                btnWroc.Text = "<< Wróc"
                btnDalej.Text = "Dalej >>"
                btnPotwierdz.Text = "Potwierdź"
                Lacz_uzy = "Łącznik użytkownika"

            Case 1            '   GB
                GroupBox1.Text = "Joint type"
                rbtZaklad.Text = "Lap joint"
                rbtUciagl.Text = "Continuity join"
                TextL6(0) = "Rigid connection by support:"
                TextL6(1) = "Lap joint by support:"
                Label8.Text = "Lap length Z ="
                Label9.Text = "Connectors spacig a ="
                btnWroc.Text = "<< Back"
                btnDalej.Text = "Next  >>"
                btnPotwierdz.Text = "Confirm"
                Lacz_uzy = "User's connector"

            Case 2            '   RO

                GroupBox1.Text = "Tip de joantă"
                rbtZaklad.Text = "Suprapunere"
                rbtUciagl.Text = "Continuizare"
                TextL6(0) = "Joantă de continuizare la suport:"
                TextL6(1) = "Îmbinare prin suprapunere deasupra suportului:"
                Label8.Text = "Lungimea suprapunerii Z ="
                Label9.Text = "Distanța între piese de legătură a ="
                btnWroc.Text = "<< Ȋnapoi"
                btnDalej.Text = "Mal departe >>"
                btnPotwierdz.Text = "Confirmați"
                Lacz_uzy = "Piesă de legătură a utilizatorului"

            Case 3             '   RU
                GroupBox1.Text = "Тип сопряжения"
                rbtZaklad.Text = "Нахлёстка"
                rbtUciagl.Text = "Жесткое сопряжение"
                TextL6(0) = "Жесткое сопряжение у опоры"
                TextL6(1) = "Нахлёстка над опорой:"
                Label8.Text = "Длина нахлёстки Z ="
                Label9.Text = "Расстояние a ="
                btnWroc.Text = "<< Вернись"
                btnDalej.Text = "Дальше  >>"
                btnPotwierdz.Text = "Подтверди"
                Lacz_uzy = "Другой соединитель"

            Case 4             '  HU
                GroupBox1.Text = "Csatlakozás fajtája"
                rbtZaklad.Text = "Feltétel"
                rbtUciagl.Text = "Folytatás"
                TextL6(0) = "Folytató csatlakozás a támasznál:"
                TextL6(1) = "Rátételes csatlakozás a támasz fölött:"
                Label8.Text = "Z rátétel hossza ="
                Label9.Text = "a csatlakozók távköze ="
                btnWroc.Text = "<< Vissza"
                btnDalej.Text = "Tovább  >>"
                btnPotwierdz.Text = "Erősítse meg"
                Lacz_uzy = "Használati csatlakozó"

            Case 5             '   CZ
                GroupBox1.Text = "Druh spojou"
                rbtZaklad.Text = "Přeplátování"
                rbtUciagl.Text = "Přemostění"
                TextL6(0) = "Přemosťovací spoj u podpěry:"
                TextL6(1) = "Přeplátovací spoj nad podpěrou:"
                Label8.Text = "Délka přeplátování Z ="
                Label9.Text = "Vzdálenost spojek a ="
                btnWroc.Text = "<< Zpět"
                btnDalej.Text = "Dále  >>"
                btnPotwierdz.Text = "Potvrdit"
                Lacz_uzy = "Spojka uživatele"
            Case 6             '   SK
                GroupBox1.Text = "Druh spojou"
                rbtZaklad.Text = "Prekrývanie"
                rbtUciagl.Text = "Premostenie"
                TextL6(0) = "Premosťovací spoj u podpery:"
                TextL6(1) = "Prekrývací spoj nad podperou:"
                Label8.Text = "Dĺžka prekrývania Z ="
                Label9.Text = "Connectors spacig a ="
                btnWroc.Text = "<< Späť "
                btnDalej.Text = "Ďalej  >>"
                btnPotwierdz.Text = "Potvrdiť"
                Lacz_uzy = "Spojka užívateľa"
        End Select

        If TypSt >= 0 Then Label6.Text = TextL6(TypSt) Else Label6.Text = ""

        txbNrpodp.Text = Format(Nr_podp, "")
        ' Defaults use the longer of the two spans meeting at support 2. With Lbw 6000 and 5000, Z
        ' = 600 and a = 540. These pass btnDalej's checks: 480 ≤ 600 ≤ 720, 600 ≤ 2000, and 540 <
        ' 580.
        txbZ.Text = CStr(Int(0.1 * Math.Max(Lbw(Nr_podp - 1), Lbw(Nr_podp))))
        txbA.Text = CStr(Int(0.09 * Math.Max(Lbw(Nr_podp - 1), Lbw(Nr_podp))))
        ' Both stay disabled until btnPotwierdz has built the fastener list for the current
        ' support and thickness.
        cmbLaczniki.Enabled = False
        btnDalej.Enabled = False

    End Sub

    ''' <summary>
    ''' Both handlers decide from rbtZaklad alone. Checked gives TypSt 1 with TextL6(1) and image
    ''' IXREREN_Zakl1; otherwise TypSt 0 with TextL6(0) and IXREREN_Ucgl0. btnDalej relies on this mapping.
    ''' </summary>
    Private Sub rbtZaklad_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtZaklad.CheckedChanged
        PictureBox2.Visible = True
        If rbtZaklad.Checked = True Then
            Label6.Text = TextL6(1)
            PictureBox2.Image = ImageList1.Images(1)
            TypSt = 1


        Else
            Label6.Text = TextL6(0)
            PictureBox2.Image = ImageList1.Images(0)
            TypSt = 0
        End If
    End Sub
    Private Sub rbtUciagl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtUciagl.CheckedChanged
        PictureBox2.Visible = True
        If rbtZaklad.Checked = True Then
            Label6.Text = TextL6(1)
            PictureBox2.Image = ImageList1.Images(1)
            TypSt = 1
        Else
            Label6.Text = TextL6(0)
            PictureBox2.Image = ImageList1.Images(0)
            TypSt = 0
        End If

    End Sub

    ''' <summary>
    ''' Validates input, looks up the fastener capacity Nos_lacz, computes Ile_wkr (and Ile_wkr2 for
    ''' TypSt 1) and shows BELVATEC_StyWyn. Every rejection shows IXREREN_DL64 and sets Kontynuacja
    ''' to False.
    ''' </summary>
    Private Sub btnDalej_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDalej.Click

        Dim j, Ilacz, Pocz_lacz, Kon_lacz, Znalez As Integer
        Dim Alfa, Z_l, Zmcm As Single
        Dim A(15), Zz(15) As Single

        Kontynuacja = True

        If (rbtUciagl.Checked = False) And (rbtZaklad.Checked = False) Then Exit Sub
        If txbNrpodp.Text = "" Then Exit Sub

        ' The text is converted implicitly; a non-numeric entry raises InvalidCastException here.
        Nr_podp = txbNrpodp.Text

        Dim Text1, Text2, Ident_s As String

        ' Only supports 2 to Nrp_KK - 1 pass, which keeps Nr_podp - 1 a valid index. DL14Styl is
        ' set before IXREREN_DL64 opens: 8 for the support, 9 for Z, 10 for a.
        If (Nr_podp = 1) Or (Nr_podp >= Nrp_KK) Then

            DL14Styl = 8
            IXREREN_DL64.ShowDialog()
            Kontynuacja = False
            Exit Sub

        End If

        Select Case TypSt
            Case 0
                If Uzu(Nr_podp) <> 1 Then
                    DL14Styl = 8
                    IXREREN_DL64.ShowDialog()
                    Kontynuacja = False
                    Exit Sub
                End If
            Case 1

                Znalez = 0
                For j = 1 To Ile_zaK
                    If Nr_podp = NzaK(j) Then
                        Znalez = 1
                        Exit For
                    End If
                Next j
                If Znalez = 0 Then

                    DL14Styl = 8
                    IXREREN_DL64.ShowDialog()
                    Kontynuacja = False
                    Exit Sub
                End If

                ' Rejects the lap joint when the GBtak flag of one span plus the DWtak flag of the
                ' other exceed 1 across the support.
                If (GBtak(Nr_podp - 1) + DWtak(Nr_podp) > 1) Or (GBtak(Nr_podp) + DWtak(Nr_podp - 1) > 1) Then

                    DL14Styl = 8
                    IXREREN_DL64.ShowDialog()
                    Kontynuacja = False
                    Exit Sub
                End If

        End Select

        ' The doubled thickness Grub2 is used only when both spans at the support have GBtak = 1;
        ' otherwise the single thickness Grub.
        If (GBtak(Nr_podp - 1) = 1) And (GBtak(Nr_podp) = 1) Then
            t_do_lacz = Grub2
            Grubot = Grub2
        Else
            t_do_lacz = Grub
            Grubot = Grub
        End If


        If txbZ.Text = "" Then Exit Sub
        Zakl = txbZ.Text
        If (Zakl < 0.08 * Math.Max(Lbw(Nr_podp - 1), Lbw(Nr_podp))) Or (Zakl > 0.12 * Math.Max(Lbw(Nr_podp - 1), Lbw(Nr_podp))) Then

            DL14Styl = 9
            IXREREN_DL64.ShowDialog()
            Kontynuacja = False
            Exit Sub
        End If

        If Zakl > 0.4 * Math.Min(Lbw(Nr_podp - 1), Lbw(Nr_podp)) Then
            DL14Styl = 9
            IXREREN_DL64.ShowDialog()
            Kontynuacja = False
            Exit Sub
        End If

        If txbA.Text = "" Then Exit Sub
        A_ram = txbA.Text

        ' Spacing a must be more than 20 below Z.
        If A_ram >= Zakl - 20 Then
            DL14Styl = 10
            IXREREN_DL64.ShowDialog()
            Kontynuacja = False
            Exit Sub
        End If

        ' Ascending grid of sheet thicknesses. Catalogue capacities in Laczni2.txt are read
        ' against these 15 steps, and t1 and t_do_lacz are located on it.
        A(1) = 0.5 : A(2) = 0.55 : A(3) = 0.6 : A(4) = 0.63 : A(5) = 0.7
        A(6) = 0.75 : A(7) = 0.8 : A(8) = 0.88 : A(9) = 0.9 : A(10) = 1
        A(11) = 1.1 : A(12) = 1.13 : A(13) = 1.15 : A(14) = 1.25 : A(15) = 1.5

        ' Alfa and Zmcm are chosen by the first four characters of IdentS; for Produkt 0 a T135
        ' name is looked up from its characters 6 to 9. An unlisted profile leaves all three at
        ' zero.
        If Produkt = 0 Then
            Ident_s = Mid(IdentS, 1, 4)
            If Ident_s = "T135" Then Ident_s = Mid(IdentS, 6, 4)
            Select Case Ident_s
                Case "T35 "
                    Alfa = 0.213 : Zmcm = 47.6 : Z_l = 34
                Case "T35E"
                    Alfa = 0.27 : Zmcm = 53 : Z_l = 33.5
                Case "T50 "
                    Alfa = 0.2637 : Zmcm = 45.6 : Z_l = 47
                Case "T55 "
                    Alfa = 0.255 : Zmcm = 50 : Z_l = 53
                Case "T60 "
                    Alfa = 0.25 : Zmcm = 52 : Z_l = 60
                Case "T80 "
                    Alfa = 0.28 : Zmcm = 52.25 : Z_l = 81
                Case "T130"
                    Alfa = 0.337 : Zmcm = 63.7 : Z_l = 130
                Case "950 "
                    Alfa = 0.3167 : Zmcm = 70.21 : Z_l = 133.3
                Case "930 "
                    Alfa = 0.31 : Zmcm = 72 : Z_l = 135
                Case "T153"
                    Alfa = 0.245 : Zmcm = 71.5 : Z_l = 1550
                Case "T160"
                    Alfa = 0.223 : Zmcm = 76.2 : Z_l = 161.5
            End Select
        Else
            Ident_s = Mid(IdentS, 1, 4)
            Select Case Ident_s
                Case "T85R"
                    Alfa = 0.28 : Zmcm = 52.25 : Z_l = 81
                Case "T135"
                    Alfa = 0.3167 : Zmcm = 70.21 : Z_l = 133.3
                Case "T153"
                    Alfa = 0.245 : Zmcm = 71.5 : Z_l = 155
                Case "T200"
                    Alfa = 0.42 : Zmcm = 77.5 : Z_l = 200
            End Select
        End If
        ' Combo items and the arrays filled in btnPotwierdz share one order, with item i matching
        ' entry i + 1. No selection (-1) is forced to entry 1. The user's connector is always the
        ' last item, gives Wybr_Lacz = Items.Count, and goes to BELVATEC_Lacz.
        Wybr_Lacz = cmbLaczniki.SelectedIndex + 1
        If Wybr_Lacz = 0 Then Wybr_Lacz = 1

        ' Catalogue fasteners only; the final user entry goes to BELVATEC_Lacz instead.
        If Wybr_Lacz < cmbLaczniki.Items.Count Then      ' gdy nie jest to łącznik wyposażenie

            For j = 1 To 15

                ' Pocz_lacz is the grid step equal to the fastener's lowest thickness t1. Kon_lacz
                ' then spans Ile_t_laczz steps; for t1 = 0.63 and 5 steps, Zz(4) to Zz(8) are
                ' read.
                If Math.Abs(t1(Wybr_Lacz) - A(j)) < 0.001 Then
                    Pocz_lacz = j
                    Exit For
                End If
            Next j

            Kon_lacz = Pocz_lacz + Ile_t_laczz(Wybr_Lacz) - 1

            ' LastIndexOfAny gives the 0-based index of the last separator, used as a 1-based
            ' length, so the startup folder's last segment is cut. For C:\App\bin the path becomes
            ' C:\App\Baza.
            Sciezka = Mid(Application.StartupPath, 1, System.Windows.Forms.Application.StartupPath.LastIndexOfAny({"\"c, "/"c})) & "\Baza"

            FileOpen(Nr, Sciezka & "\Laczni2.txt", OpenMode.Input)
            ' Numer_zaakcept holds the line number in Laczni2.txt taken from Laczni1.txt, so the
            ' lines before it are skipped and the capacities are read from that line.
            For j = 1 To Numer_zaakcept(Wybr_Lacz) - 1
                Text1 = LineInput(Nr)
            Next j

            For j = Pocz_lacz To Kon_lacz
                Input(Nr, Zz(j))
            Next j
            FileClose(Nr)


            ' An exact match within 0.005 takes that step; otherwise the step below the first
            ' larger grid value is used. For t = 0.65, A(5) = 0.7 is larger, so Ilacz = 4 and
            ' Nos_lacz = Zz(4).
            For j = 1 To 15
                If (Math.Abs(t_do_lacz - A(j)) < 0.005) Then
                    Ilacz = j : Exit For
                Else : If t_do_lacz < A(j) Then
                        Ilacz = j - 1 : Exit For
                    End If
                End If

            Next j

            Nos_lacz = Zz(Ilacz)
            NazwaWkr = Nazwaz(Wybr_Lacz)

            UwagaNr = Uwag(Wybr_Lacz)
            ' Note code 1 raises capacity by 8.3% when fyb exceeds 319. Code 2 gives 16.6% above
            ' 349 and 8.3% from 320 to 349. Other codes leave Zz unchanged.
            Select Case UwagaNr
                Case 1
                    If fyb > 319 Then Nos_lacz = Nos_lacz * 1.083
                Case 2
                    If fyb > 319 Then
                        If fyb > 349 Then
                            Nos_lacz = Nos_lacz * 1.166
                        Else
                            If fyb > 319 Then Nos_lacz = Nos_lacz * 1.083

                        End If
                    End If
            End Select


        Else
            BELVATEC_Lacz.ShowDialog()

        End If

        ' Z_l is replaced by the sine of Zmcm taken as degrees, using degrees per radian. For Zmcm
        ' = 52 it is about 0.788.
        Z_l = Math.Sin(Zmcm / 57.2957795130823)


        Select Case TypSt

            Case 0   ' zakładkowe-docisk podpory do dźwigara

                ' Picks the first local bar whose Pr_prz equals the support and reads its moment
                ' and shear from columns 5 and 3 of MG_SW.
                For j = 1 To NLlok
                    If Pr_prz(j) = Nr_podp Then
                        BelkaWzm.j = j
                        Exit For
                    End If
                Next j
                A_ram = Zakl - 60
                Muc = MG_SW(BelkaWzm.j, 5)   'b   oblicz. moment zginaj. w utw. nad podporą
                Quc = MG_SW(BelkaWzm.j, 3)   'b
                ' The force is moment over lever arm A_ram in metres plus shear, times Alfa over
                ' the capacity of two shear planes along Z_l. Adding 0.99 before Int rounds up, so
                ' 2.3 becomes Int(3.29) = 3.
                Ile_wkr = Int((0.99 + (Math.Abs(Muc) / (0.001 * A_ram) + Quc) * Alfa / (Nos_lacz * 2 * Z_l)))

                ' When more than one fastener is needed, the count is recomputed with the shorter
                ' arm Zakl - 100, which gives a count at least as large; the result is never below
                ' 2.
                If Ile_wkr > 1 Then
                    A_ram = Zakl - 100
                    Ile_wkr = Int((0.99 + (Math.Abs(Muc) / (0.001 * A_ram) + Quc) * Alfa / (Nos_lacz * 2 * Z_l)))

                End If
                If Ile_wkr < 2 Then Ile_wkr = 2

            Case 1   'uciąglenia = podparcie projektowanego dźwigara do sąsiedniego- śruby obciążę siłami przy narożach blach czołowych

                If (GBtak(Nr_podp - 1) = 1) And (GBtak(Nr_podp) = 1) Then
                    Grubot = Grub2
                Else
                    Grubot = Grub
                End If

                ' Starts at bar 2 and takes the bar before the matching one, so BelkaWzm.j and
                ' BelkaWzm.j + 1 are the spans on each side of the support.
                For j = 2 To NLlok
                    If Pr_prz(j) = Nr_podp Then
                        BelkaWzm.j = j - 1
                        Exit For
                    End If
                Next j

                A_ram = Zakl - 30

                Dim Muc, Vuc As Single
                Muc = MG_SW(BelkaWzm.j, 6)   'b   oblicz. moment zginaj. w utw. nad podporą
                Vuc = Math.Max(Math.Abs(MG_SW(BelkaWzm.j, 3)), Math.Abs(MG_SW(BelkaWzm.j + 1, 4)))
                ' Here the moment is divided by 0.002 * A_ram, half the arm factor used for the
                ' lap joint. Shear is the larger end shear of the two adjoining bars.
                Nuc(1) = (Math.Abs(Muc) / (0.002 * A_ram)) + Vuc
                Ile_wkr = Int((0.99 + Nuc(1) * Alfa / (Nos_lacz * 2 * Z_l)))

                If Ile_wkr > 1 Then
                    A_ram = Zakl - 50
                    Nuc(1) = (Math.Abs(Muc) / (0.002 * A_ram)) + Vuc
                    Ile_wkr = Int((0.99 + Nuc(1) * Alfa / (Nos_lacz * 2 * Z_l)))
                End If

                If Ile_wkr < 1 Then Ile_wkr = 1
                Nuc(2) = Math.Max(Math.Abs(MG_SW(BelkaWzm.j, 4)), Math.Abs(MG_SW(BelkaWzm.j + 1, 3)))
                ' Ile_wkr2 uses the same force Nuc(1) with a divisor of 4 instead of 2, so it
                ' comes to about half of Ile_wkr and is at least 1.
                Ile_wkr2 = Int((0.99 + Nuc(1) * Alfa / (Nos_lacz * 4 * Z_l)))
                If Ile_wkr2 = 0 Then Ile_wkr2 = 1

        End Select
        ' Catches any TypSt outside 0 and 1, which leaves Ile_wkr unset by this method.
        If Ile_wkr = 0 Then Ile_wkr = 1

        ' powyżej wyznaczanie łączników


        BELVATEC_StyWyn.ShowDialog()

        ' Kontynuacja is True here unless it was changed while BELVATEC_StyWyn was open; if False,
        ' this window closes as well.
        If Not Kontynuacja Then Me.Close()

    End Sub

    ''' <summary>
    ''' Repeats btnDalej's support checks, except the GBtak and DWtak test, then rebuilds
    ''' cmbLaczniki and the parallel arrays from Laczni1.txt for the current thickness.
    ''' </summary>
    Private Sub btnPotwierdz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPotwierdz.Click

        Dim Ilacz, Pocz_lacz, Kon_lacz, Znalez, ls, Ile_t_lacz, Uwaga As Integer
        Dim t3, t4 As Single

        Dim Text1, Text2 As String
        Dim Wyb1 As Boolean

        If txbNrpodp.Text = "" Then Exit Sub
        Nr_podp = txbNrpodp.Text

        If (Nr_podp = 1) Or (Nr_podp >= Nrp_KK) Then
            DL14Styl = 8
            IXREREN_DL64.ShowDialog()
            Kontynuacja = False
            Exit Sub
        End If

        Select Case TypSt
            Case 0
                If Uzu(Nr_podp) <> 1 Then
                    DL14Styl = 8
                    IXREREN_DL64.ShowDialog()
                    Kontynuacja = False
                    Exit Sub
                End If
            Case 1
                Znalez = 0
                For i = 1 To Ile_zaK
                    If Nr_podp = NzaK(i) Then Znalez = 1 : Exit For
                Next i
                If Znalez = 0 Then
                    DL14Styl = 8
                    IXREREN_DL64.ShowDialog()
                    Kontynuacja = False
                    Exit Sub
                End If

        End Select

        If (GBtak(Nr_podp - 1) = 1) And (GBtak(Nr_podp) = 1) Then
            t_do_lacz = Grub2
            Grubot = Grub2
        Else
            t_do_lacz = Grub
            Grubot = Grub
        End If

        cmbLaczniki.Items.Clear()

        Ilacz = 0
        Sciezka = Mid(Application.StartupPath, 1, System.Windows.Forms.Application.StartupPath.LastIndexOfAny({"\"c, "/"c})) & "\Baza"

        FileOpen(Nr, Sciezka & "\Laczni1.txt", OpenMode.Input)
        ' The file starts with the number of records, and each record is read as line number, name
        ' line, t3, t4, ls, step count, note code and a text line.
        Input(Nr, Pocz_lacz)     ' w pliku wszystkich łączników Pocz_lacz
        For i = 1 To Pocz_lacz

            Wyb1 = True
            Input(Nr, Kon_lacz)
            Text1 = LineInput(Nr)
            Input(Nr, t3)
            Input(Nr, t4)
            Input(Nr, ls)
            Input(Nr, Ile_t_lacz)
            Input(Nr, Uwaga)
            Text2 = LineInput(Nr)
            ' A fastener is kept only if fyb is at least ls and the joined thickness lies within
            ' t3 to t4 inclusive.
            If fyb < ls Then Wyb1 = False
            If t_do_lacz < t3 Then Wyb1 = False
            If t_do_lacz > t4 Then Wyb1 = False

            If Wyb1 Then
                Robident = Text1 & "    (" & Text2 & ")"
                cmbLaczniki.Items.Add(Robident)
                Ilacz = Ilacz + 1
                ' Accepted records are packed from index 1 in file order, matching combo item
                ' Ilacz - 1, which is the mapping btnDalej relies on.
                Numer_zaakcept(Ilacz) = Kon_lacz
                t1(Ilacz) = t3
                t2(Ilacz) = t4
                Ile_t_laczz(Ilacz) = Ile_t_lacz
                Nazwaz(Ilacz) = Robident
                Uwag(Ilacz) = Uwaga
            End If

        Next i

        ' The user entry is always appended last, so the list is never empty and Items(0) below
        ' always exists.
        cmbLaczniki.Items.Add(Lacz_uzy)
        Ilacz = Ilacz + 1

        FileClose(Nr)

        cmbLaczniki.Enabled = True
        cmbLaczniki.Text = cmbLaczniki.Items(0).ToString

        btnDalej.Enabled = True


    End Sub

End Class
