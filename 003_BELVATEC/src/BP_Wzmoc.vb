''' <summary>
''' Formularz startowy: schemat belki ciągłej - przęsła, wsporniki, zakłady nad podporami,
''' wzmocnienia przęseł (GB grubsza blacha, DW dolna warstwa, D2 druga warstwa) i warunki na
''' końcach. Dalej buduje listę węzłów i elementów, którą czytają Belkawz_dane, BelkaWzm i raport,
''' i otwiera BP_Danebc.
''' </summary>
Public Class BP_Wzmoc
    Dim TBL(8), TZl(8), TZp(8) As TextBox
    Dim CGB(8), CDW(8), CD2(8), CZ(8) As CheckBox
    ' Położenia węzłów od lewego końca belki [mm].
    Dim Xw(40) As Single
    Dim Laduje As Boolean

    Private Sub BP_Wzmoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        Laduje = True
        P1S = Application.StartupPath
        Call Czytaj_cfg()
        ' Czytaj_Msg czyta też teksty błędów (Czytaj_MsgBl).
        Call Czytaj_Msg()
        AddHandler AppDomain.CurrentDomain.ProcessExit, AddressOf Zapisz_KontMod2

        TBL(1) = txtL_1 : TBL(2) = txtL_2 : TBL(3) = txtL_3 : TBL(4) = txtL_4
        TBL(5) = txtL_5 : TBL(6) = txtL_6 : TBL(7) = txtL_7 : TBL(8) = txtL_8
        CGB(1) = chkGB_1 : CGB(2) = chkGB_2 : CGB(3) = chkGB_3 : CGB(4) = chkGB_4
        CGB(5) = chkGB_5 : CGB(6) = chkGB_6 : CGB(7) = chkGB_7 : CGB(8) = chkGB_8
        CDW(1) = chkDW_1 : CDW(2) = chkDW_2 : CDW(3) = chkDW_3 : CDW(4) = chkDW_4
        CDW(5) = chkDW_5 : CDW(6) = chkDW_6 : CDW(7) = chkDW_7 : CDW(8) = chkDW_8
        CD2(1) = chkD2_1 : CD2(2) = chkD2_2 : CD2(3) = chkD2_3 : CD2(4) = chkD2_4
        CD2(5) = chkD2_5 : CD2(6) = chkD2_6 : CD2(7) = chkD2_7 : CD2(8) = chkD2_8
        CZ(2) = chkZ_2 : CZ(3) = chkZ_3 : CZ(4) = chkZ_4 : CZ(5) = chkZ_5 : CZ(6) = chkZ_6 : CZ(7) = chkZ_7 : CZ(8) = chkZ_8
        TZl(2) = txtZl_2 : TZl(3) = txtZl_3 : TZl(4) = txtZl_4 : TZl(5) = txtZl_5 : TZl(6) = txtZl_6 : TZl(7) = txtZl_7 : TZl(8) = txtZl_8
        TZp(2) = txtZp_2 : TZp(3) = txtZp_3 : TZp(4) = txtZp_4 : TZp(5) = txtZp_5 : TZp(6) = txtZp_6 : TZp(7) = txtZp_7 : TZp(8) = txtZp_8

        Text = Msgtxt(0) & ": " & Msgtxt(61)
        lblLiczbaP.Text = Msgtxt(62)
        lblWspL.Text = Msgtxt(63)
        lblWspP.Text = Msgtxt(64)
        lblHPrz.Text = Msgtxt(65)
        lblHPod.Text = Msgtxt(66)
        lblHZ.Text = Msgtxt(67)
        lblKonL.Text = Msgtxt(70)
        lblKonP.Text = Msgtxt(71)
        cmdDalej.Text = Msgtxt(74) & " >>"
        cmdKoniec.Text = Msgtxt(79)

        cmbKonL.Items.Clear()
        cmbKonP.Items.Clear()
        cmbKonL.Items.Add(Msgtxt(72)) : cmbKonL.Items.Add(Msgtxt(73))
        cmbKonP.Items.Add(Msgtxt(72)) : cmbKonP.Items.Add(Msgtxt(73))
        cmbKonL.SelectedIndex = 0
        cmbKonP.SelectedIndex = 0

        ' Liczba przęseł i rozpiętość z BP.cfg są wartościami początkowymi schematu.
        cmbLiczbaP.Items.Clear()
        For i = 1 To 8
            cmbLiczbaP.Items.Add(Format(i, "0"))
            TBL(i).Text = Format(L, "0")
        Next i
        For i = 2 To 8
            TZl(i).Text = Format(Int(0.1 * L), "0")
            TZp(i).Text = Format(Int(0.1 * L), "0")
        Next i
        If Liczba_przes < 1 Or Liczba_przes > 8 Then Liczba_przes = 2
        cmbLiczbaP.SelectedIndex = Liczba_przes - 1
        Laduje = False
        Pokaz_wiersze()
    End Sub

    ''' <summary>
    ''' IXREREN_KontMod2.cfg mówi programowi startowemu (Glowne), co zrobić po zakończeniu tego
    ''' programu: 1 pokazuje znów ekran startowy. Zapis przy wyjściu z procesu obejmuje też End.
    ''' </summary>
    Private Sub Zapisz_KontMod2(ByVal sender As Object, ByVal e As EventArgs)
        Dim nr As Integer
        nr = FreeFile()
        FileOpen(nr, P1S & "\IXREREN_KontMod2.cfg", OpenMode.Output)
        PrintLine(nr, "1")
        FileClose(nr)
    End Sub

    ''' <summary>
    ''' Pokazuje tyle wierszy przęseł, ile ich wybrano, i wiersze podpór pośrednich 2..Liczba_p.
    ''' </summary>
    Private Sub Pokaz_wiersze()
        Dim i, n As Integer
        n = cmbLiczbaP.SelectedIndex + 1
        For i = 1 To 8
            TBL(i).Enabled = (i <= n)
            CGB(i).Enabled = (i <= n)
            CDW(i).Enabled = (i <= n)
            CD2(i).Enabled = (i <= n)
        Next i
        For i = 2 To 8
            CZ(i).Enabled = (i <= n)
            TZl(i).Enabled = (i <= n) And CZ(i).Checked
            TZp(i).Enabled = (i <= n) And CZ(i).Checked
        Next i
        picSchemat.Invalidate()
    End Sub

    Private Sub cmbLiczbaP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLiczbaP.SelectedIndexChanged
        If Laduje Then Exit Sub
        Pokaz_wiersze()
    End Sub

    Private Sub chkZ_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkZ_2.CheckedChanged, chkZ_3.CheckedChanged, chkZ_4.CheckedChanged, chkZ_5.CheckedChanged, chkZ_6.CheckedChanged, chkZ_7.CheckedChanged, chkZ_8.CheckedChanged
        If Laduje Then Exit Sub
        Pokaz_wiersze()
    End Sub

    ''' <summary>
    ''' Druga warstwa w przęśle i: IXREREN_koniec2w zapisuje w Koniecnieb(Lpd) koniec tej warstwy
    ''' przy podporze Lpd = i + 1, na końcu przęsła. Wroc w tym oknie odznacza przęsło.
    ''' </summary>
    Private Sub chkD2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkD2_1.CheckedChanged, chkD2_2.CheckedChanged, chkD2_3.CheckedChanged, chkD2_4.CheckedChanged, chkD2_5.CheckedChanged, chkD2_6.CheckedChanged, chkD2_7.CheckedChanged, chkD2_8.CheckedChanged
        Dim i As Integer
        If Laduje Then Exit Sub
        For i = 1 To 8
            If sender Is CD2(i) Then Exit For
        Next i
        If CD2(i).Checked Then
            Lpd = i + 1
            IXREREN_koniec2w.ShowDialog()
            If Kontynuacja = False Then CD2(i).Checked = False
        Else
            Koniecnieb(i + 1) = 0
        End If
        picSchemat.Invalidate()
    End Sub

    Private Sub txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWspL.TextChanged, txtWspP.TextChanged, txtL_1.TextChanged, txtL_2.TextChanged, txtL_3.TextChanged, txtL_4.TextChanged, txtL_5.TextChanged, txtL_6.TextChanged, txtL_7.TextChanged, txtL_8.TextChanged
        picSchemat.Invalidate()
    End Sub

    ''' <summary>
    ''' Czyta schemat z ekranu. Zwraca False (po pokazaniu BP_DL14 z kodem 23), gdy któreś pole nie
    ''' jest liczbą.
    ''' </summary>
    Private Function Czytaj_schemat() As Boolean
        Dim i As Integer

        Czytaj_schemat = False
        Liczba_p = cmbLiczbaP.SelectedIndex + 1
        Lpd = Liczba_p + 1
        Wspo_l = CzytajSng(txtWspL.Text)
        If txtWspL.Text <> "" And WyjscieSng = False Then GoTo Zle
        Wspo_p = CzytajSng(txtWspP.Text)
        If txtWspP.Text <> "" And WyjscieSng = False Then GoTo Zle
        For i = 1 To Liczba_p
            Lbw(i) = CzytajSng(TBL(i).Text)
            If WyjscieSng = False Then GoTo Zle
        Next i
        For i = 1 To 10
            GBtak(i) = 0 : DWtak(i) = 0 : D2tak(i) = 0
        Next i
        For i = 1 To Liczba_p
            If CGB(i).Checked Then GBtak(i) = 1
            If CDW(i).Checked Then DWtak(i) = 1
            If CD2(i).Checked Then D2tak(i) = 1
        Next i
        Ile_zaK = 0
        For i = 2 To Liczba_p
            If CZ(i).Checked Then
                Ile_zaK = Ile_zaK + 1
                NzaK(Ile_zaK) = i
                Lzl(1, Ile_zaK) = CzytajSng(TZl(i).Text)
                If WyjscieSng = False Then GoTo Zle
                Lzl(2, Ile_zaK) = CzytajSng(TZp(i).Text)
                If WyjscieSng = False Then GoTo Zle
            End If
        Next i
        Czytaj_schemat = True
        Exit Function
Zle:
        DL14Styl = 23
        BP_DL14.Show()
    End Function

    ''' <summary>
    ''' Buduje węzły i elementy belki. Węzeł podporowy ma Podpar = 1. ListaPocZK = 2 oznacza trzy
    ''' węzły zakładu (początek zakładu, podpora, koniec zakładu; raport czyta je od pierwszego),
    ''' a ListaPocZK = 1 węzeł, od którego zaczyna się element przęsłowy. Pr_prz(e) to numer
    ''' podpory na początku elementu e, El_prz(e) numer przęsła elementu e.
    ''' </summary>
    Private Sub Zbuduj_model()
        Dim s, n, k, e As Integer
        Dim xs As Single
        Dim zak As Boolean

        n = 0
        k = 0
        TotalLbw = Wspo_l + Wspo_p
        For s = 1 To Liczba_p
            TotalLbw = TotalLbw + Lbw(s)
        Next s
        If Wspo_l > 0 Then
            n = n + 1
            Xw(n) = 0 : Podpar(n) = 0 : ListaPocZK(n) = 0
        End If
        xs = Wspo_l
        For s = 1 To Lpd
            If s > 1 Then xs = xs + Lbw(s - 1)
            zak = False
            If s > 1 And s < Lpd Then zak = CZ(s).Checked
            Npd(2, s) = 1
            TypPodp(s) = 1
            If zak Then
                k = k + 1
                Uzu(s) = 2
                n = n + 1
                Xw(n) = xs - Lzl(1, k) : Podpar(n) = 0 : ListaPocZK(n) = 2
                n = n + 1
                Xw(n) = xs : Podpar(n) = 1 : ListaPocZK(n) = 2
                Npd(1, s) = n
                n = n + 1
                Xw(n) = xs + Lzl(2, k) : Podpar(n) = 0 : ListaPocZK(n) = 1
            Else
                n = n + 1
                Xw(n) = xs : Podpar(n) = 1 : ListaPocZK(n) = 1
                Npd(1, s) = n
                Uzu(s) = 1
            End If
        Next s
        ' Końce: -1 wspornik (raport zmienia na -2 dla krótkiego), 0 podpora przegubowa, -3
        ' utwierdzenie.
        If Wspo_l > 0 Then
            Uzu(1) = -1
        ElseIf cmbKonL.SelectedIndex = 1 Then
            Uzu(1) = -3
        Else
            Uzu(1) = 0
        End If
        If Wspo_p > 0 Then
            Uzu(Lpd) = -1
            n = n + 1
            Xw(n) = TotalLbw : Podpar(n) = 0 : ListaPocZK(n) = 0
        ElseIf cmbKonP.SelectedIndex = 1 Then
            Uzu(Lpd) = -3
        Else
            Uzu(Lpd) = 0
        End If
        Liczba_wezlowK = n
        NLlok = n - 1
        Nug = NLlok
        Nrp_KK = Lpd
        For k = 0 To n - 1
            Wspol_W(k) = Xw(k + 1) / 1000
        Next k
        ' Numery podpór na początkach elementów i numery przęseł elementów.
        s = 0
        For e = 1 To NLlok
            If Podpar(e) = 1 Then
                s = s + 1
                Pr_prz(e) = s
            Else
                Pr_prz(e) = 0
            End If
            El_prz(e) = s
            If El_prz(e) < 1 Then El_prz(e) = 1
            If El_prz(e) > Liczba_p Then El_prz(e) = Liczba_p
        Next e
    End Sub

    ''' <summary>
    ''' Moment bezwładności elementu e [cm4/m]: blacha przęsła (GB grubsza, DW i D2 dodana warstwa),
    ''' podwójny w strefie zakładu.
    ''' </summary>
    Public Function J_el(ByVal e As Integer) As Single
        Dim sp As Integer
        sp = El_prz(e)
        J_el = Jxbelki
        If GBtak(sp) = 1 Then J_el = Jxbelki2
        If DWtak(sp) = 1 Then J_el = Jxbelki + Jxbelki3
        If D2tak(sp) = 1 Then J_el = Jxbelki + Jxbelki4
        If ListaPocZK(e) = 2 Then J_el = 2 * J_el
    End Function

    ''' <summary>
    ''' Wypełnia model BelkaWzm (BelkaR) ze schematu i obciążeń obliczeniowych q1chc, q2chc.
    ''' Współrzędne w m, sztywność w m4 i m2, obciążenia w kN/m na pas 1 m.
    ''' </summary>
    Public Sub Ram_Interf()
        Dim e, ii, kq, s As Integer
        Dim x3, x4, qa, qb, xa, xb As Single

        nk = Liczba_wezlowK
        NE = NLlok
        For ii = 1 To nk
            X(ii) = Wspol_W(ii - 1)
            Y(ii) = 0
        Next ii
        Nug = NE
        For e = 1 To NE
            Ni(e) = e
            Nj(e) = e + 1
            GT(e) = 0
            IB(e) = J_el(e) * 10 ^ -8
            AR(e) = aa(1) * 10 ^ -4
            If AR(e) <= 0 Then AR(e) = 0.001
            PX(e) = 0
            PY(e) = 0
            P(e) = i20
            RL(e) = 0
            RP(e) = 0
            Lug(e) = e
        Next e
        ' Podpory: przesuw pionowy każdej, poziomy pierwszej, obrót końca utwierdzonego.
        NA = 0
        NF = 0
        For ii = 1 To nk
            If Podpar(ii) = 1 Then
                NA = NA + 1
                AK(NA) = ii
                If NA = 1 Then
                    NF = NF + 1
                    NS(NF) = 3 * ii - 2
                End If
                NF = NF + 1
                NS(NF) = 3 * ii - 1
                If (NA = 1 And Uzu(1) = -3) Or (NA = Lpd And Uzu(Lpd) = -3) Then
                    NF = NF + 1
                    NS(NF) = 3 * ii
                End If
            End If
        Next ii
        ' Obciążenia trapezowe na elementach, w układzie elementu.
        Ile_q = Ile_qc
        For kq = 1 To Ile_q
            For e = 1 To NE
                QV(e, kq) = 0 : QW(e, kq) = 0 : TV(e, kq) = 0 : tw(e, kq) = 0
                x3 = X(e) - X(1)
                x4 = X(e + 1) - X(1)
                If x2q(kq) <= x3 Or x1q(kq) >= x4 Then Continue For
                xa = Math.Max(x1q(kq), x3)
                xb = Math.Min(x2q(kq), x4)
                qa = q1chc(kq) + (q2chc(kq) - q1chc(kq)) * (xa - x1q(kq)) / (x2q(kq) - x1q(kq))
                qb = q1chc(kq) + (q2chc(kq) - q1chc(kq)) * (xb - x1q(kq)) / (x2q(kq) - x1q(kq))
                QV(e, kq) = qa : QW(e, kq) = qb
                TV(e, kq) = xa - x3 : tw(e, kq) = xb - x3
            Next e
        Next kq
        ' Kody element*10+koniec: momenty i tnące nad podporami pośrednimi.
        Lms(1) = 0
        LMpdz(1) = 0
        LMpdp(1) = 0
        LVMG(1, 1) = 0
        For s = 2 To Lpd - 1
            ii = Npd(1, s)
            LVMG(1, 1) = LVMG(1, 1) + 1
            LVMG(1, LVMG(1, 1) + 1) = (ii - 1) * 10 + 2
            LVMG(2, LVMG(1, 1) + 1) = ii * 10 + 1
            If Uzu(s) = 2 Then
                LMpdz(1) = LMpdz(1) + 1
                LMpdz(LMpdz(1) + 1) = (ii - 1) * 10 + 2
            Else
                LMpdp(1) = LMpdp(1) + 1
                LMpdp(LMpdp(1) + 1) = (ii - 1) * 10 + 2
            End If
        Next s
        Lkk = 0
        Nsl = 0
    End Sub

    Private Sub cmdDalej_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDalej.Click
        If Czytaj_schemat() = False Then Exit Sub
        Zbuduj_model()
        ' Sprawdzenie geometrii: BelkaR zgłasza element o zerowej długości (BP_DL14, kod IE*100+24).
        i_ana = 1
        Ile_qc = 0
        BelkaR()
        If Blad Then Exit Sub
        Liczba_przes = Liczba_p
        ' Kod_przes jak w BP.cfg: 0 jedno przęsło, 1 dwa, 2 trzy i więcej (3 i więcej to zakłady).
        Kod_przes = Math.Min(Liczba_p - 1, 2)
        L = Lbw(1)
        Me.Visible = False
        BP_Danebc.Show()
    End Sub

    Private Sub cmdKoniec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKoniec.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rysuje schemat: belka, podpory (trójkąty, utwierdzenie kreskami), zakłady (podwójna linia),
    ''' przęsła ze wzmocnieniem (gruba linia) i numery przęseł.
    ''' </summary>
    Private Sub picSchemat_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picSchemat.Paint
        Dim g As Graphics = e.Graphics
        Dim n, i As Integer
        Dim wl, wp, suma, skala, x, xp, y As Single
        Dim dl(8) As Single
        Dim czcionka As New Font("Arial", 9)

        If TBL(1) Is Nothing Or cmbLiczbaP.SelectedIndex < 0 Then Exit Sub
        n = cmbLiczbaP.SelectedIndex + 1
        wl = Math.Max(CzytajSng(txtWspL.Text), 0)
        wp = Math.Max(CzytajSng(txtWspP.Text), 0)
        suma = wl + wp
        For i = 1 To n
            dl(i) = Math.Max(CzytajSng(TBL(i).Text), 0)
            suma = suma + dl(i)
        Next i
        If suma <= 0 Then Exit Sub
        skala = (picSchemat.Width - 40) / suma
        y = 70
        x = 20
        g.DrawLine(Pens.Black, x, y, x + suma * skala, y)
        x = 20 + wl * skala
        For i = 1 To n + 1
            g.DrawPolygon(Pens.Black, New PointF() {New PointF(x, y), New PointF(x - 7, y + 12), New PointF(x + 7, y + 12)})
            If (i = 1 And wl <= 0 And cmbKonL.SelectedIndex = 1) Or (i = n + 1 And wp <= 0 And cmbKonP.SelectedIndex = 1) Then
                g.DrawLine(Pens.Black, x, y - 15, x, y + 15)
            End If
            If i > 1 And i <= n Then
                If CZ(i).Checked Then
                    g.DrawLine(Pens.Blue, CSng(x - 0.1 * dl(i - 1) * skala), y - 4, CSng(x + 0.1 * dl(i) * skala), y - 4)
                End If
            End If
            g.DrawString(Format(i, "0"), czcionka, Brushes.Black, x - 4, y + 14)
            If i <= n Then
                xp = x + dl(i) * skala
                If CGB(i).Checked Or CDW(i).Checked Or CD2(i).Checked Then
                    g.DrawLine(New Pen(Color.Brown, 3), x, y + 3, xp, y + 3)
                End If
                g.DrawString("L" & Format(i, "0") & " = " & Format(dl(i), "0"), czcionka, Brushes.Black, (x + xp) / 2 - 30, y - 30)
                x = xp
            End If
        Next i
    End Sub
End Class
