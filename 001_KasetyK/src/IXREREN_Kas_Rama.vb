''' <summary>
''' Computes a continuous beam on supports fixed against deflection by the displacement method, then
''' turns the results into utilisation ratios. BelkaSt builds each span's stiffness and fixed-end
''' loads and solves for the node rotations. It then writes end moments, support reactions and each
''' span's peak moment into the shared arrays MS, RR, MD and MD_CH. NosnBZp or NosnBZn must run
''' after BelkaSt and after the per-support values MD1, MD2, MG1, MG2, VD and VG are filled; they
''' fill Warunek and leave Liczba_war as the number of ratios. All state is module-level, so each
''' call overwrites the previous load case's results.
''' </summary>
Module IXREREN_Kas_Rama
    ''' <summary>
    ''' Running count of ratios written into Warunek; after NosnBZp or NosnBZn it equals 7 × spans −
    ''' 5, e.g. 2 for one span and 16 for three.
    ''' </summary>
    Public Liczba_war As Object 'liczba warunkow
    Public qLe(3) As Single 'obciazenia rownomiernie rozloz. przylozone w lewo i w prawo od osi
    Public qPe(3) As Single 'obciazenia rownomiernie rozloz. przylozone w lewo i w prawo od osi
    Public qLe_ch(3) As Single 'obciazenia charakterystyczne
    Public qPe_ch(3) As Single 'obciazenia charakterystyczne
    Public MS_CH1 As Double, MS_CH2 As Double
    Public LSte(3) As Integer
    Public Ile_L As Object, Ile_t As Object, Ile_b As Object, Nr_lk As Object, Nr_bk As Object
    ''' <summary>
    ''' Shear values paired with MD1 at interior support i; they enter the moment–shear interaction
    ''' ratios together with VR.
    ''' </summary>
    Public VD(11) As Double
    Public VG(10) As Double	'Rzedne wykresow Q_G i Q_D
    ''' <summary>
    ''' Indexed per interior support i, between spans i and i+1: MD2 and MG1 are checked alone and
    ''' combined with the reaction, while MD1 and MG2 are checked together with VD and VG.
    ''' </summary>
    Public MD1(11) As Double
    Public MD2(10) As Double
    Public MG1(10) As Double
    Public MG2(10) As Double
    Public gam_Mg As Single, gam_M As Single
    ''' <summary>
    ''' Indices run 0 to 3 and BelkaSt reads them for every span from 1, so it can handle at most
    ''' three spans; the loaded length of span k is bobc(k) − aobc(k), both scaled by 0.001 like the
    ''' span lengths.
    ''' </summary>
    Public aobc(3), bobc(3) 'odleglosc od osi podpory do krawedzi obciazenia
    Public wsp_uKK(3) As Double
    Public T_RowneL(4) As Object
    Public IleMatzw(21) As Integer
    Public IleMatzakL(21) As Object
    Public gk(13) As Single
    Public Jminp(13) As Object
    Public Jmaxp(13) As Object
    Public Jminn(13) As Object
    Public Jmaxn(13) As Object
    Public Jmin(13) As Object
    Public Jmax(13) As Object
    Private Wyjscie_Czytaj_ekr1 As Boolean
    Private r_mg1 As Object 'Zawartosc plikow textowych
    Private r_mg2 As Object
    Private r_mg3 As Object
    Private s_mg1 As Object
    Private b_Mg As Object
    Private J_Mgp As Object
    Private J_Mgn As Object
    Private L_Mg As Object
    Private robL As Object
    Private kroL As Object
    Private rob1 As Object
    Private rob2 As Object
    Private m_map As Object
    Private m_man As Object
    Private MR As Single
    Private TabWpR(13, 39) As Object
    Private TabWnR(13, 39) As Object
    Private TabWp(13, 39) As Object
    Private TabWn(13, 39) As Object
    Private TabU1(3, 39) As Object
    Private TabU2(3, 39) As Object
    Private TabU3(3, 39) As Object
    Private TabU4(3, 39) As Object
    Private T_PRap(13) As Object
    Private T_PRan(13) As Object
    Private T_MRp(13) As Object
    Private T_MRn(13) As Object
    Private TabugieP(3, 13, 39) As Object
    Private TabugieN(3, 13, 39) As Object
    Public TabugieR(3, 13, 39) As Object
    Private TabugieS(3, 13, 39) As Object
    ''' <summary>
    ''' Ratios are stored from index 1, and slots above Liczba_war stay 0; with 30 slots and 7n − 5
    ''' ratios, at most five spans fit.
    ''' </summary>
    Private Warunek(30) As Object
    Private TabU1p(13, 39) As Object
    Private TabU1n(13, 39) As Object
    Private WykorzUg(5) As Object
    Private T_JMgp(13) As Object
    Private T_JMgn(13) As Object
    Private Tm_map(13) As Object
    Private Tm_man(13) As Object
    Private StalW(4) As Integer
    ' Przewinwanie pliku do pewnego poziomu w textowym
    Private Sub PrzewinSt(ByVal Ile_rek As Integer)
        Dim rekord As Object
        Dim i As Integer
        ' Discards Ile_rek lines from text file number 1 and then the same number from file number
        ' 2, so both must already be open for input; reading past the end raises an error.
        For i = 1 To Ile_rek
            rekord = LineInput(1)
        Next
        For i = 1 To Ile_rek
            rekord = LineInput(2)
        Next
    End Sub
    Private NM As Single
    ' Konwersja na liczbe Double
    Private Function Fix_MG(ByVal liczba As Object) As Double
        ' Uses the standard VB conversion, so Nothing gives 0 and a value that cannot be converted
        ' raises InvalidCastException.
        Return CType(liczba, Double)
    End Function
    ' Wyznacza momenty, sily poprzeczne i reakcje belki ciaglej metoda przemieszczen
    Public Sub BelkaSt(ByVal kk As Integer)
        Dim qg As Double
        Dim Ssa As Double
        Dim dx As Double
        Dim sz6 As Double, sz4 As Double, sz2 As Double, sz12 As Double
        Dim k As Object, j1 As Object, j2 As Object, j3 As Object, j4 As Object
        Dim p As Object, q As Object, r As Object, s As Object, t As Object, u As Object, v As Object
        Dim w As Double, w2 As Double, w3 As Double
        Dim ab As Double, ba As Double, bc As Double 'Momenty na koncach przesla
        Dim RA As Double, dA1 As Double, RB As Double, dA2 As Double
        Dim V1 As Double, dV1 As Double, V2 As Double, dV2 As Double, Gw As Double
        Dim pa(4, 4) As Double
        Dim MSC(22, 22) As Double 'Macierz sztywnosci ukladu
        Dim Suma As Double, ql As Double, qp As Double
        Dim Wek_X(22) As Double 'Przemieszczenia wezlow
        Dim RRC(22) As Double 'Wektor obciazen wezlowych
        Dim T1(22, 22) As Double
        Dim T2(22, 22) As Double
        Dim u1 As Double, u2 As Double, u3 As Double, u4 As Double, xa As Double
        Dim V_L(10) As Double
        Dim V_P(10) As Double
        Dim M_L(10) As Double
        Dim M_P(10) As Double
        Dim MC1(10) As Double 'Reakcje lewe belki swobodnie podpartej
        Dim MC2(10) As Double 'Reakcje prawe belki swobodnie podpartej
        Dim xb As Double, x As Double, c As Double, mod_tlum As Double, Gv As Double
        Dim MD_pom(10) As Double 'Polozenie max momentu w przesle
        Dim T_L(10) As Double
        Dim T_P(10) As Double
        Dim MSC_pom(51, 10) As Double 'Momenty w punktach przesla
        Dim RR_pom(51, 10) As Double 'Sily poprzeczne w punktach przesla
        ' Each node has two unknowns, transverse displacement at odd index 2k−1 and rotation at
        ' even index 2k, so m = 2 × nodes; MSC(22,22) therefore allows at most 10 spans.
        Dim Liczba_wez As Object = Liczba_przes + 1
        Dim m As Object = Liczba_wez * 2
        Dim m1 As Object
        Dim Ghw As Double, dM1 As Double, Mx As Double, Ghv As Double, dM2 As Double, Vx As Double
        Dim C1 As Double, Ew As Double, C3 As Double, a As Double, a3 As Double, a4 As Double
        ' The load vector, stiffness matrix and reactions are cleared because they are accumulated
        ' span by span below.
        For k = 1 To m
            RRC(k) = 0
            For q = 1 To m
                MSC(k, q) = 0
            Next q
        Next k
        For k = 1 To Liczba_wez
            RR(k) = 0
        Next k
        For k = 1 To Liczba_przes
            'Zapis do Kwadratowej macierzy sztywnosci
            w = LSt(k) * 0.001
            w2 = w * w
            w3 = w2 * w
            pa(1, 1) = 12 / w3
            pa(1, 2) = -6 / w2
            pa(1, 3) = -12 / w3
            pa(1, 4) = -6 / w2
            pa(2, 2) = 4 / w
            pa(2, 3) = 6 / w2
            pa(2, 4) = 2 / w
            pa(3, 3) = 12 / w3
            pa(3, 4) = 6 / w2
            pa(4, 4) = 4 / w
            pa(2, 1) = pa(1, 2)
            pa(3, 1) = pa(1, 3)
            pa(3, 2) = pa(2, 3)
            pa(4, 1) = pa(1, 4)
            pa(4, 2) = pa(2, 4)
            pa(4, 3) = pa(3, 4)
            ' kk selects the load (1 uses Ssa_*, 2 uses Obc_*) and i_ana selects characteristic
            ' values when 0; any other kk keeps ql from the previous span, which is 0 on the
            ' first.
            Select Case kk
                Case 1
                    If i_ana = 0 Then
                        ql = Ssa_ch
                    Else
                        ql = Ssa_ob
                    End If
                Case 2
                    If i_ana = 0 Then
                        ql = Obc_ch
                    Else
                        ql = Obc_ob
                    End If
            End Select
            ' qp = ql makes the trapezoid uniform over the loaded stretch, so a3 = qp − ql below
            ' is always 0.
            qp = ql
            xa = 0.001 * aobc(k)
            xb = 0.001 * bobc(k)
            c = xb - xa
            mod_tlum = c / w
            C1 = xa + c * 0.5
            Ew = w - xb + c * 0.5
            ' Gw is the simple-span moment under the resultant ql × c placed at the load centre,
            ' C1 from the left end and Ew from the right; Ghw and Ghv are the fixed-end moments of
            ' that partial uniform load.
            Gw = ql * C1 * Ew * mod_tlum
            Ghw = -Gw * (Ew / w - c * c * (2 / C1 - 1 / Ew) / w / 12)
            Ghv = Gw * (C1 / w - c * c * (2 / Ew - 1 / C1) / w / 12)
            V1 = ql * mod_tlum * Ew
            V2 = ql * c
            ' C3 = 0 zeroes the triangular part, so Gw below becomes 0 and Ghw and Ghv keep their
            ' uniform-load values; V1 still receives the end-moment correction −(Ghw + Ghv)/w.
            C3 = 0
            a = mod_tlum / 3
            C1 = xa / w + a + a
            Ew = (w - xb) / w + a
            a3 = a * a * a * 0.2 / C1 / Ew
            a4 = a * a * 0.5 / C1 / Ew
            Gw = C3 * mod_tlum * C1 * Ew * 0.5 * w * w
            Ghw = Ghw - Gw * (Ew - (3 * Ew - 1) * a4 - a3)
            Ghv = Ghv + Gw * (C1 - (3 * C1 - 1) * a4 + a3)
            V1 = V1 + C3 * c * Ew * 0.5 - (Ghw + Ghv) / w
            ' The left and right fixed-end shears always add up to the total load ql × c.
            V2 = (ql + C3 * 0.5) * c - V1
            V_L(k) = V1 + dV1
            V_P(k) = V2 + dV2
            ' The fixed-end moments are stored with reversed sign, added into RRC, and used again
            ' when ab and ba are recovered.
            M_L(k) = -Ghw - dM1
            M_P(k) = -Ghv - dM2
            'Reakcje belki swobodnie podpartej od obciazenia trapezowego
            Gv = 0
            ' For ql = qp, C1 = Ew = c/2; e.g. w = 6, xa = 1, xb = 4 and ql = 2 give c = 3, RA = 1
            ' × (6 − 4 + 1.5) = 3.5 and RB = 1 × (1 + 1.5) = 2.5, which sum to ql × c = 6.
            Gv = (xb - xa) / (2 * ql) / 3
            C1 = (ql + 2 * qp) * Gv
            Ew = (ql * 2 + qp) * Gv
            C3 = (ql + qp) * (xb - xa) * 0.5 / w
            RA = C3 * (w - xb + Ew)
            MC1(k) = RA
            RB = C3 * (xa + C1)
            MC2(k) = RB
            a3 = qp - ql
            a4 = xb - xa
            ' Fifty equal steps sample x = w/50 up to w; MSC_pom gets the simply supported moment
            ' and RR_pom the load accumulated from the left end up to x, and both are completed in
            ' the second span loop.
            dx = w / 50
            For q = 1 To 50
                x = dx * q
                Vx = x * qg
                Mx = dA1 * x - x * x * qg * 0.5
                If ql + qp = 0 Then
                Else
                    If x <= xa Then
                        Mx = Mx + RA * x
                    ElseIf x >= xb Then
                        Mx = Mx + RB * (w - x)
                        Vx = Vx + RA + RB
                    Else
                        ' a is the load intensity at x, equal to ql here; the term Ew²(2ql + a)/6
                        ' then reduces to ql × Ew²/2 for the loaded part left of x.
                        a = ql + (x - xa) * a3 / a4
                        Ew = x - xa
                        Vx = Vx + (ql + a) * 0.5 * Ew
                        Mx = Mx + RA * x - Ew * Ew * (2 * ql + a) / 6
                    End If
                End If
                MSC_pom(q, k) = Mx 'Tablica Momentow na przeslach
                RR_pom(q, k) = Vx
            Next q
            'Globalizacja
            For q = 1 To 4
                ' Span k joins nodes k and k+1, so local DOFs 1–4 map to global 2k−1 to 2k+2, and
                ' an interior node receives stiffness and load from both neighbouring spans.
                s = q + 2 * (k - 1)
                Select Case q
                    Case 1
                        RRC(s) = RRC(s) + V_L(k)
                    Case 2
                        RRC(s) = RRC(s) + M_L(k)
                    Case 3
                        RRC(s) = RRC(s) + V_P(k)
                    Case 4
                        RRC(s) = RRC(s) + M_P(k)
                End Select
                For t = 1 To 4
                    v = t + 2 * (k - 1)
                    MSC(s, v) = MSC(s, v) + pa(q, t)
                Next t
            Next q
        Next k

        'Warunki brzegowe na podporach
        For k = 1 To Liczba_wez
            ' Each support's displacement row and column are cleared, with a unit diagonal and
            ' zero load, which forces Wek_X(p) = 0 and leaves the rotations as the only real
            ' unknowns.
            p = (k - 1) * 2 + 1
            For q = 1 To m
                MSC(p, q) = 0
                MSC(q, p) = 0
            Next q
            MSC(p, p) = 1
            RRC(p) = 0
        Next k

        'Odwracanie macierzy sztywnosci
        m1 = m - 1
        For k = 1 To m
            Ssa = MSC(k, 1)
            For q = 1 To m1
                r = q + 1
                MSC(k, q) = MSC(k, r) / Ssa
            Next q
            MSC(k, m) = 1 / Ssa
            For q = 1 To m
                If q = k Then GoTo line340
                Ssa = MSC(q, 1)
                For t = 1 To m1
                    u = t + 1
                    MSC(q, t) = MSC(q, u) - MSC(k, t) * Ssa
                Next t
                MSC(q, m) = -MSC(k, m) * Ssa
line340:    Next q
        Next k
        ' The node displacements and rotations are the inverse stiffness times the load vector.
        For k = 1 To m
            Suma = 0
            For q = 1 To m
                Suma = Suma + MSC(k, q) * RRC(q)
            Next q
            Wek_X(k) = Suma
        Next k
        'Wyznaczenie momentow w przeslach
        'Poczatek petli dla poszczegolnych przesel liczac od lewej podpory
        For k = 1 To Liczba_przes
            xa = 0.001 * aobc(k)
            xb = 0.001 * bobc(k)
            j1 = 2 * k - 1
            j2 = j1 + 1
            j3 = j1 + 2
            j4 = j1 + 3
            u1 = Wek_X(j1)
            u2 = Wek_X(j2)
            u3 = Wek_X(j3)
            u4 = Wek_X(j4)
            w = LSt(k) * 0.001
            w2 = w * w
            w3 = w2 * w
            xa = 0.001 * aobc(k)
            xb = 0.001 * bobc(k)
            sz6 = 6 / w2
            sz4 = 4 / w
            sz2 = 2 / w
            sz12 = 12 / w3
            ' End moments combine the slope-deflection terms with the fixed-end values; u1 and u3
            ' are 0 from the support conditions, so only the rotations u2 and u4 contribute.
            ab = u1 * sz6 + u2 * sz4 - u3 * sz6 + u4 * sz2 - M_L(k)
            ba = -(u1 * sz6 + u2 * sz2 + u3 * sz6 + u4 * sz4) + M_P(k)
            ' The next span overwrites MS(k+1) with its own left-end moment, so an interior
            ' support keeps the value from the span to its right.
            MS(k) = ab
            MS(k + 1) = ba
            ' Both end shears share the rotation part and differ only in the fixed-end shear added
            ' or subtracted; an interior support's RR collects −T_P of the left span and T_L of
            ' the right span.
            T_L(k) = u1 * sz12 - u2 * sz6 - u3 * sz12 - u4 * sz6 + V_L(k)
            T_P(k) = u1 * sz12 - u2 * sz6 - u3 * sz12 - u4 * sz6 - V_P(k)
            RR(k) = RR(k) + T_L(k)
            RR(k + 1) = RR(k + 1) - T_P(k)
            dx = w / 50
            Vx = T_L(k)
            ' Index 0 holds the left-end shear so that the sign test at q = 1 has a previous value
            ' to compare with.
            RR_pom(0, k) = Vx
            MSC_pom(0, k) = ab
            RR_pom(51, k) = T_P(k)
            MSC_pom(51, k) = bc
            'zapamietanie max wartosci
            MD(k) = -10000000000.0
            For q = 1 To 50
                x = dx * q
                ' Total moment is the straight line from ab to ba plus the simply supported moment
                ' stored in the first loop.
                MSC_pom(q, k) = ab * (w - x) / w + ba * x / w + MSC_pom(q, k)
                If MSC_pom(q, k) > MD(k) Then
                    MD(k) = MSC_pom(q, k)
                    MD_pom(k) = x
                End If
                ' Shear at x is the left-end shear minus the load accumulated up to x.
                RR_pom(q, k) = Vx - RR_pom(q, k)
                ' A sign change in shear marks a moment extremum; its position is interpolated,
                ' e.g. shears 3 and −1 give C1 = 0.75 and c = dx × (q − 0.25), and the moment is
                ' recomputed there so a peak between samples is not missed.
                If RR_pom(q, k) * RR_pom(q - 1, k) <= 0 Then
                    C1 = Math.Abs(RR_pom(q - 1, k)) / (Math.Abs(RR_pom(q, k)) + _
                                Math.Abs(RR_pom(q - 1, k)))
                    c = dx * (q - 1 + C1)
                    ' ql is chosen exactly as in the first loop, so the recomputed moment uses the
                    ' same load.
                    Select Case kk
                        Case 1
                            If i_ana = 0 Then
                                ql = Ssa_ch
                            Else
                                ql = Ssa_ob
                            End If
                        Case 2
                            If i_ana = 0 Then
                                ql = Obc_ch
                            Else
                                ql = Obc_ob
                            End If
                    End Select
                    qp = ql
                    RA = MC1(k)
                    RB = MC2(k)
                    a3 = qp - ql
                    a4 = xb - xa
                    If c <= xa Then
                        Mx = (RA + dA1) * c - 0.5 * qg * c * c
                    ElseIf c >= xb Then
                        Mx = (RB + dA2) * (w - c) - 0.5 * qg * (w - c) * (w - c)
                    Else
                        a = ql + (c - xa) * a3 / a4
                        Ew = c - xa
                        Mx = (RA + dA1) * c - Ew * Ew * (2 * ql + a) / 6 - qg * xa * (c - 0.5 * xa)
                    End If
                    Ew = ab * (w - c) / w + ba * c / w + Mx
                    If Ew > MD(k) Then
                        MD(k) = Ew
                        MD_pom(k) = c
                    End If
                End If
            Next q
            'Zapamietanie wartosci max od obc. charakterystycznego
            If i_ana = 0 Then
                ' Adds the magnitude of the end-moment line at the peak; e.g. MS(k) = −4, MS(k+1)
                ' = −6, w = 5 and MD_pom = 2 give −4.8, so MD = 3 becomes 7.8, the simply
                ' supported moment there.
                c = MD(k) + Math.Abs((MS(k + 1) - MS(k)) / w * MD_pom(k) + MS(k))
                MD_CH(k) = c
            End If
        Next k
        'Koniec pętli dla poszczególnych przęseł
    End Sub
    ' Warunki nosnosci belki - momenty dodatnie odniesione do MRp
    Public Sub NosnBZp(ByVal tw As Single, ByVal b As Single, ByVal PRsp As Single, ByVal MRp As Single, ByVal MRn As Single, ByVal VR As Single)
        Dim i As Object
        Dim PDM As Double
        ' All 30 slots are reset, so ratios beyond the current count read 0.
        For i = 1 To 30
            Warunek(i) = 0.0
        Next i
        Liczba_war = 1
        ' Only the end reaction with the larger magnitude is checked against PRsp, keeping its
        ' sign; on a tie the right end is used.
        If Math.Abs(RR(1)) > Math.Abs(RR(Liczba_przes + 1)) Then
            'The highest reaction is on left support side
            Warunek(1) = RR(1) / PRsp
        Else
            Warunek(1) = RR(Liczba_przes + 1) / PRsp
        End If
        For i = 1 To Liczba_przes
            Liczba_war = Liczba_war + 1
            ' A positive span maximum is divided by MRp, and a negative one by magnitude by MRn.
            If MD(i) > 0 Then
                Warunek(Liczba_war) = MD(i) / MRp
            Else
                Warunek(Liczba_war) = Math.Abs(MD(i)) / MRn
            End If
        Next i
        ' PDM scales PRsp by a ratio that depends on b and tw; each interior reaction is divided
        ' by 2 × PDM.
        PDM = (PRsp * (0.15 * (0.5 + Math.Sqrt(0.02 * b / tw))) / (0.07 * (0.5 + Math.Sqrt(0.2 / tw))))
        ' Each interior support i adds six ratios: the MD2 and MG1 moments, the reaction, two
        ' moment–reaction interactions and two moment–shear combinations.
        For i = 1 To Liczba_przes - 1
            Liczba_war = Liczba_war + 1
            If MD2(i) > 0 Then
                Warunek(Liczba_war) = MD2(i) / MRp
            Else
                Warunek(Liczba_war) = Math.Abs(MD2(i)) / MRn
            End If
            Liczba_war = Liczba_war + 1
            If MG1(i) > 0 Then
                Warunek(Liczba_war) = MG1(i) / MRp
            Else
                Warunek(Liczba_war) = Math.Abs(MG1(i)) / MRn
            End If
            Liczba_war = Liczba_war + 1
            Warunek(Liczba_war) = RR(i + 1) / (2 * PDM)
            Dim C1 As Double, C2 As Double, C4 As Double
            Liczba_war = Liczba_war + 1
            If MD2(i) > 0 Then
                C1 = MD2(i) / MRp
            Else
                C1 = Math.Abs(MD2(i)) / MRn
            End If
            C2 = RR(i + 1) / (2 * PDM)
            ' Keeps the largest of C1, C2 and C4 that exceeds 1, and falls back to C4 when none
            ' does; e.g. C1 = 0.9 and C2 = 0.5 store 1.12, while C1 = 0.5 and C2 = 0.3 store 0.64.
            If C1 > 1 Then
                Warunek(Liczba_war) = C1
            End If
            If C2 > 1 And C2 > Warunek(Liczba_war) Then
                Warunek(Liczba_war) = C2
            End If
            C4 = 0.8 * (C1 + RR(i + 1) / (2 * PDM))
            If C4 > 1 And C4 > Warunek(Liczba_war) Then
                Warunek(Liczba_war) = C4
            End If
            If Warunek(Liczba_war) = 0.0 Then
                Warunek(Liczba_war) = C4
            End If
            Liczba_war = Liczba_war + 1
            ' Applies the same selection to MG1 with the same reaction ratio.
            If MG1(i) > 0 Then
                C1 = MG1(i) / MRp
            Else
                C1 = Math.Abs(MG1(i)) / MRn
            End If
            C2 = RR(i + 1) / (2 * PDM)
            If C1 > 1 Then
                Warunek(Liczba_war) = C1
            End If
            If C2 > 1 And C2 > Warunek(Liczba_war) Then
                Warunek(Liczba_war) = C2
            End If
            C4 = 0.8 * (C1 + RR(i + 1) / (2 * PDM))
            If C4 > 1 And C4 > Warunek(Liczba_war) Then
                Warunek(Liczba_war) = C4
            End If
            If Warunek(Liczba_war) = 0.0 Then
                Warunek(Liczba_war) = C4
            End If
            Liczba_war = Liczba_war + 1
            ' Moment–shear interaction is the square root of the summed squared ratios, with the
            ' moment taken against MRn.
            Warunek(Liczba_war) = Math.Sqrt(MD1(i) * MD1(i) / (MRn * MRn) + VD(i) * VD(i) / (VR * VR))
            Liczba_war = Liczba_war + 1
            Warunek(Liczba_war) = Math.Sqrt(MG2(i) * MG2(i) / (MRn * MRn) + VG(i) * VG(i) / (VR * VR))
        Next i
    End Sub
    ' Warunki nosnosci belki - momenty dodatnie odniesione do MRn
    Public Sub NosnBZn(ByVal t As Single, ByVal b As Single, ByVal PRsn As Single, ByVal MRp As Single, ByVal MRn As Single, ByVal VR As Single)
        ' Mirrors NosnBZp, but positive moments go against MRn, negative ones against MRp, and the
        ' end reaction against PRsn.
        Dim i As Object
        Dim PDM As Double
        Dim C2 As Double
        For i = 1 To 30
            Warunek(i) = 0.0
        Next i
        Liczba_war = 1
        If Math.Abs(RR(1)) > Math.Abs(RR(Liczba_przes + 1)) Then
            'The highest reaction is on left support side
            Warunek(1) = RR(1) / PRsn
        Else
            Warunek(1) = RR(Liczba_przes + 1) / PRsn
        End If
        For i = 1 To Liczba_przes
            Liczba_war = Liczba_war + 1
            If MD(i) > 0 Then
                Warunek(Liczba_war) = MD(i) / MRn
            Else
                Warunek(Liczba_war) = Math.Abs(MD(i)) / MRp
            End If
        Next i
        ' PDM is scaled as in NosnBZp, using PRsn and t.
        PDM = (PRsn * (0.15 * (0.5 + Math.Sqrt(0.02 * b / t))) / (0.07 * (0.5 + Math.Sqrt(0.2 / t))))
        For i = 1 To Liczba_przes - 1
            Liczba_war = Liczba_war + 1
            If MD2(i) > 0 Then
                Warunek(Liczba_war) = MD2(i) / MRn
            Else
                Warunek(Liczba_war) = Math.Abs(MD2(i)) / MRp
            End If
            Liczba_war = Liczba_war + 1
            If MG1(i) > 0 Then
                Warunek(Liczba_war) = MG1(i) / MRn
            Else
                Warunek(Liczba_war) = Math.Abs(MG1(i)) / MRp
            End If
            Liczba_war = Liczba_war + 1
            Warunek(Liczba_war) = RR(i + 1) / (2 * PDM)
            Liczba_war = Liczba_war + 1
            If MD2(i) > 0 Then
                C2 = MD2(i) / MRn
            Else
                C2 = Math.Abs(MD2(i)) / MRp
            End If
            ' Here the interaction is always 0.8 × (moment ratio + reaction ratio), with no
            ' comparison against 1.
            Warunek(Liczba_war) = 0.8 * (C2 + RR(i + 1) / (2 * PDM))
            Liczba_war = Liczba_war + 1
            If MG1(i) > 0 Then
                C2 = MG1(i) / MRn
            Else
                C2 = Math.Abs(MG1(i)) / MRp
            End If
            Warunek(Liczba_war) = 0.8 * (C2 + RR(i + 1) / (2 * PDM))
            Liczba_war = Liczba_war + 1
            ' These two ratios are sums of squared ratios without a square root, with the moment
            ' taken against MRp.
            Warunek(Liczba_war) = MD1(i) * MD1(i) / (MRp * MRp) + VD(i) * VD(i) / (VR * VR)
            Liczba_war = Liczba_war + 1
            Warunek(Liczba_war) = MG2(i) * MG2(i) / (MRp * MRp) + VG(i) * VG(i) / (VR * VR)
        Next i
    End Sub
End Module
