''' <summary>
''' Runs a plane frame analysis by the displacement method, with three degrees of freedom per node
''' (two translations and a rotation) stored at positions 3n-2, 3n-1 and 3n. BelkaR drives the pass.
''' For each element it calls S5790, which loads the element's end nodes, release code, stiffnesses,
''' length and direction cosines into shared module fields. It then builds the element matrix and
''' load vector, assembles them into the banded array A and the vector Q, imposes the restrained
''' DOFs listed in NS and solves with S5860, which leaves the displacements in Q. After that it
''' recovers end forces, samples shear and moment along loaded elements with S7300, integrates
''' curvature for deflections, sums support reactions and copies selected results into the public
''' result arrays. Nearly all state is module-level, including i, j and k, which S5790 and the loops
''' overwrite, so S5790 must run for the current IE before S7200, S7300 or any element formula.
''' </summary>
Module BelkaWzm
    '-----------Wsp_z - linia wplywu
    Public Ile_qc, i20 As Int32 '******* i20-liczba odcinkow, rozpietosc dzielona na 20 
    Public Lzn, Ile_q As Int32
    Public c1 As Double
    Public Wspqc(20), q1c(20), q2c(20), x1q(20), x2q(20) As Single
    Public q1chc(20), q2chc(20), X(80), Y(80) As Single
    Public qL(12), qP(12), qL_ch(12), qP_ch(12), aobc(12), bobc(12) As Single

    '---------------deklaracje dla belek-----------------------------------
    Public Jy(8), aa(8), Lzl(2, 6), Lzu(2, 6), aabwz(3) As Single
    Private Jybwz(3) As Single
    Private LZ1, LZ2, LZn1, LZn2 As Double
    Private krob, kkrob As Integer
    Private E, B1, B2, B3, F1, SI, EI, L, LX, LY, CO As Double
    Private EA, F2, F3, F4, F5, F6, CN, NU, MU1, MU2, QUM As Double
    Private QQ, QN, MI, MJ, QI, NID, DX, FA, DY As Double
    Public NF, NA As Integer
    Private q1, q2, t1, t2 As Double
    Private V, w, xp_d, Xp_l, Xp_p, XML, XMP, x1, x2, S As Double
    Private Z1, Z2, Z3, Z4, Z5, Z6, XB, RA, RB, XMO, XPP As Double
    Private dl, XMA, PSi As Double
    ''' <summary>
    ''' nk is the node count (3*nk equations) and NE the element count; Nsl and Lkk bound the F_MG
    ''' and V_KK result lists.
    ''' </summary>
    Public nk, NE, Nlp, Nsl, Lc, Lkk As Int32  '*****pudla os obrotu
    Public Nug, Lpd, Nza, Nzu, Ost, NPz1, NPz2 As Int32
    Public Uw_cwl_old As Int32
    Private LSt(7), gamma_St(10), gammaSt, C_wl, Ciezar(13), rea As Single
    ''' <summary>
    ''' i and j are reused: S5790 sets them to the current element's end nodes, and the result-copy
    ''' loops later reuse them as decoded element numbers.
    ''' </summary>
    Public i, MMX, NB, N3, IE, IM, j, G, IG, IZ, ISI As Int32
    Public k As Int32
    Private RLL, RPP, XMLL, XMPP As Double
    Public i3, i2, i1, i0 As Int32
    Private j3, j2, j1, j0, ii, jj, nr As Int32
    Private JZ, kk, Nz, k_old, ll, NNj, jv, ik, jk As Int32
    Private H, HA As Double
    Private k7, i7, ja, ig2, ig3 As Int32
    Private node, i_mx As Int32
    Private mm, mn, A3, t As Int32
    Public druk As Boolean
    ''' <summary>
    ''' MD holds one design moment per loaded element, indexed by IM in element order; RR receives a
    ''' copy of RV.
    ''' </summary>
    Private MS(11), MD(60), RR(11), MD_CH(10), VD(11), VG(10), MD1(11), MD2(10), MG1(10), MG2(10) As Double
    Public V_KK(20) As Double
    ''' <summary>
    ''' Result arrays read after BelkaR: P_Mg vertical reactions, Mp_MG span moments per Lug group,
    ''' Ms_MG, Mpdz_MG and Mpdp_MG selected end moments, V_Mg shears, F_MG axial forces.
    ''' </summary>
    Public P_Mg(9), Mp_MG(21), Ms_MG(15), Mpdz_MG(24), Mpdp_MG(11), V_Mg(24), F_MG(22) As Single
    Private DEFL_MA(2, 60) As Double
    ''' <summary>
    ''' DEFL_Mg(1, k) and DEFL_Mg(2, k) are the minimum and maximum deflection of result group k,
    ''' multiplied by 1000.
    ''' </summary>
    Public DEFL_Mg(2, 50), Npd(2, 10) As Single
    Public i_ana As Int32   ' =0-wizualizacja wynikow wytezen i przemieszczen
    ''' <summary>
    ''' Each list keeps its count in its first slot (LVMG in (1, 1)), followed by codes decoded as
    ''' element number times ten plus end index 1 or 2.
    ''' </summary>
    Public Lms(15), LMpdz(15), LMpdp(15), LNpdp(15), LVMG(2, 25), LFMG(16) As Int32
    Public Lug(22), Lun(22), Uzu(10), Lsl(20), Nkk(2, 20) As Int32
    ''' <summary>
    ''' Per-element tables indexed by IE: Ni and Nj end nodes, GT end-release code, P number of
    ''' sampling divisions (0 skips the element), NS restrained DOF numbers, AK support nodes.
    ''' </summary>
    Public NN(5, 51), P(150), Nj(150), Ni(150), NPr(150), NS(150), GT(150), AK(20) As Integer
    ''' <summary>
    ''' IB and AR are multiplied by E in S5790; PX and PY are uniform loads; RL and RP gather the
    ''' simple-beam end reactions of the trapezoidal loads.
    ''' </summary>
    Public IB(150), AR(150), PX(150), PY(150), RL(150), RP(150) As Double
    ''' <summary>
    ''' For each element and load slot: start and end positions TV and tw measured from end i, with
    ''' start and end intensities QV and QW.
    ''' </summary>
    Public TV(150, 10), tw(150, 10), QV(150, 10), QW(60, 10) As Double '******obciazenia trapezowe
    Public Blad As Boolean
    Private LDo, LPo As Int32
    Private St(6, 6), TR(6, 6), LV(6), UG(6), UL(6) As Double
    Private HL(80), VL(80) As Double
    ''' <summary>
    ''' End forces per element: index 1 is end i, index 2 is end j.
    ''' </summary>
    Private n(60, 2), m(60, 2), QU(60, 2) As Double
    Private MAXM(60), X0(60), N0(60) As Double '*****wynikowe sily w elementach
    Private RH(20), RV(20), RM(20) As Double '*****wyniki - reakcje!!!!
    Private QX(201), Mx(201), NX(201) As Double
    ''' <summary>
    ''' SLOPE and DEFL are filled by the integration; DEFL keeps one column per loaded element IM.
    ''' </summary>
    Private BMOM(201), SLOPE(101), DEFL(101, 60) As Double
    ''' <summary>
    ''' A stores only the upper band: A(r, c) is the coefficient at row r, column r + c - 1, so the
    ''' diagonal is column 1.
    ''' </summary>
    Private A(240, 60), Q(240) As Double '****globalna macierz sztywnosci

    Sub BelkaR()
        '============================================================
        druk = False
        ' Channel 92 is opened for output only when i_ana is 0; the matrix dump at 260 writes to
        ' it and closes it.
        If i_ana = 0 Then FileOpen(92, P1S & "\Fort.92", OpenMode.Output)
        i20 = 20
        ig2 = 2
        ig3 = 3
        BP_Wzmoc.Ram_Interf()
        If druk = True Then
            Print(92, "i_ana=" & Format(i_ana, "####0   "))
            Print(92, "c1=" & Format(c1, "####0.000000   ") & vbCrLf)
            Print(92, "  " & vbCrLf)
            For k = 1 To Ile_q
                Print(92, Format(k, "####0   ") & vbCrLf)
                Print(92, Format(aobc(k), "####0.00000   "))
                Print(92, Format(bobc(k), "####0.00000   "))
                Print(92, Format(qL(k), "####0.00000   "))
                Print(92, Format(qL_ch(k), "####0.00000   "))
                Print(92, Format(qP(k), "####0.00000   "))
                Print(92, Format(qP_ch(k), "####0.00000   ") & vbCrLf)
            Next
            Print(92, "  " & vbCrLf)
        End If
        Blad = False
        ' EI and EA in S5790 are this single modulus times each element's IB and AR, so IB, AR,
        ' coordinates and loads must share one unit system with it.
        E = 2.1 * 10 ^ 8
        '*******zerowanie tablicy RV
        For i = 1 To 20
            RV(i) = 0.0
        Next
        '*******Ustalenie szerokosci wstegi
        MMX = 0
        ' The band half-width comes from the largest node-number gap over all elements. Elements
        ' 1-2 and 2-4 give MMX = 2, so NB = (2+1)*3 = 9 stored columns per row, with N3 = 3*nk
        ' rows. Node numbering therefore drives both memory and work.
        For i = 1 To NE
            A3 = Math.Abs(Ni(i) - Nj(i))
            If A3 > MMX Then MMX = A3
        Next
        NB = (MMX + 1) * 3
        N3 = nk * 3
        '********zerowanie macierzy sztywnosci i obciazen
        For i = 1 To N3
            For j = 1 To NB
                A(i, j) = 0.0
            Next
            Q(i) = 0.0
        Next
        '------------------------------------------------------------
        '********Petla po elementach, tworzenie macierzy
        '--------------------------------------------------
        For IE = 1 To NE
            S5790()
            '******Lokalna macierz sztywnosci
            B1 = 12.0
            B2 = 6.0
            B3 = 4.0
            '*************Dla przegubu i :
            If (G = 1) Or (G = 2) Then
                B1 = 3.0
                B2 = 3.0
                B3 = 3.0
            End If
            If G = 3 Then
                B1 = 0.0
                B2 = 0.0
                B3 = 0.0
            End If
            ' F1..F6 are element stiffness terms already rotated to global axes with CO and SI, so
            ' no separate transformation is needed during assembly.
            F1 = B1 * SI * SI * EI / (L * L * L) + CO * CO * EA / L
            F2 = B1 * CO * SI * EI / (L * L * L) - CO * SI * EA / L
            F3 = B1 * CO * CO * EI / (L * L * L) + SI * SI * EA / L
            F4 = B2 * SI * EI / (L * L)
            F5 = B2 * CO * EI / (L * L)
            F6 = B3 * EI / L
            ' Only the lower triangle of the 6x6 matrix is filled here; the loop at 166 mirrors it
            ' into the upper triangle.
            St(1, 1) = F1
            St(2, 1) = -F2
            St(3, 1) = F4
            St(4, 1) = -F1
            St(5, 1) = F2
            St(6, 1) = F4
            St(2, 2) = F3
            St(3, 2) = -F5
            St(4, 2) = F2
            St(5, 2) = -F3
            St(6, 2) = -F5
            St(3, 3) = F6
            St(4, 3) = -F4
            St(5, 3) = F5
            St(6, 3) = 0.5 * F6
            St(4, 4) = F1
            St(5, 4) = -F2
            St(6, 4) = -F4
            St(5, 5) = F3
            St(6, 5) = F5
            St(6, 6) = F6
            '*****Uzupelnianie macierzy
            '********przeguby - zerowanie wiersza lub kolumny
            If G = 1 Then  ' gdy przegub i
                For IG = 1 To 6
                    St(IG, 3) = 0.0
                    St(3, IG) = 0.0
                Next
            End If
            If G = 2 Then
                For IG = 1 To 6
                    St(IG, 6) = 0.0
                    St(6, IG) = 0.0
                Next
            End If
            For IZ = 1 To 5
                For ISI = IZ + 1 To 6
                    St(IZ, ISI) = St(ISI, IZ)
                Next
            Next
            '******Wektor obciazen generowany przez obciazenia PX,PY
            Select Case G
                Case 0
                    LV(1) = 1.0 / 2.0
                    LV(2) = 1.0 / 2.0
                    LV(3) = -1.0 / 12.0
                    LV(4) = 1.0 / 2.0
                    LV(5) = 1.0 / 2.0
                    LV(6) = 1.0 / 12.0
                Case 1
                    LV(1) = 3.0 / 8.0
                    LV(2) = 3.0 / 8.0
                    LV(3) = 0.0
                    LV(4) = 5.0 / 8.0
                    LV(5) = 5.0 / 8.0
                    LV(6) = 1.0 / 8.0
                Case 2
                    LV(1) = 5.0 / 8.0
                    LV(2) = 5.0 / 8.0
                    LV(3) = -1.0 / 8.0
                    LV(4) = 3.0 / 8.0
                    LV(5) = 3.0 / 8.0
                    LV(6) = 0.0
                Case 3
                    LV(1) = 1.0 / 2.0
                    LV(2) = 1.0 / 2.0
                    LV(3) = 0.0
                    LV(4) = 1.0 / 2.0
                    LV(5) = 1.0 / 2.0
                    LV(6) = 0.0
            End Select
            ' PX acts per unit of the projection LY and PY per unit of LX. Example with G = 0, PX
            ' = 0, PY = 10, LX = 6: LV(2) = LV(5) = -30, LV(3) = -(-1/12)*360 = 30 and LV(6) =
            ' -(1/12)*360 = -30.
            LV(1) = LV(1) * PX(IE) * LY
            LV(2) = -LV(2) * PY(IE) * LX
            LV(3) = -LV(3) * (PX(IE) * LY * LY + PY(IE) * LX * LX)
            LV(4) = LV(4) * PX(IE) * LY
            LV(5) = -LV(5) * PY(IE) * LX
            LV(6) = -LV(6) * (PX(IE) * LY * LY + PY(IE) * LX * LX)

            ' S7200 adds the trapezoidal loads into LV(2), LV(3), LV(5) and LV(6), so it must run
            ' after the uniform part is scaled. It also adds to RL(IE) and RP(IE), which are used
            ' at 365.
            S7200()   '(******Obciazenia trapezowe)

            ' The fixed-end moments and axial load components are kept per element in m and n, so
            ' the end forces recovered after the solve can be corrected by them at 335 and 361.
            m(IE, 1) = LV(3)
            m(IE, 2) = LV(6)
            n(IE, 1) = LV(1) * CO + LV(2) * SI
            n(IE, 2) = -LV(4) * CO - LV(5) * SI
            '********dla wartosci prawej strony ukladu rownan,wektor
            i3 = 3 * i
            i2 = i3 - 1
            i1 = i3 - 2
            i0 = i3 - 3
            j3 = 3 * j
            j2 = j3 - 1
            j1 = j3 - 2
            j0 = j3 - 3
            Q(i1) = Q(i1) + LV(1)
            Q(i2) = Q(i2) + LV(2)
            Q(i3) = Q(i3) + LV(3)
            Q(j1) = Q(j1) + LV(4)
            Q(j2) = Q(j2) + LV(5)
            Q(j3) = Q(j3) + LV(6)
            '*********macierz globalna poczatek skladania St(Lokalna)
            For jj = 1 To 2
                If jj = 1 Then nr = i0
                If jj = 2 Then nr = j0
                For JZ = 1 To 3
                    nr = nr + 1
                    ii = (jj - 1) * 3 + JZ
                    For kk = 1 To 2
                        If kk = 1 Then Nz = i0
                        If kk = 2 Then Nz = j0
                        For k = 1 To 3
                            ll = (kk - 1) * 3 + k
                            NNj = Nz + k + 1 - nr
                            If NNj > 0 Then
                                A(nr, NNj) = A(nr, NNj) + St(ii, ll)
                            End If
                        Next
                    Next
                Next
            Next
        Next
        '--------------------------------------------------
        'globalna macierz sztywnosci Nk*3 X MMX*3
        'macierz obciazen Q(3*Nk+1)
        '-----------------------------------------------------
        If Blad = True Then
            If i_ana = 0 And druk = False Then FileClose(92)
            GoTo LN_Koniec
        End If
        '**********Uwtorzenie pliku z macierza sztywnosci globalnej
        If i_ana = 0 Then
            For i1 = 1 To N3
                Print(92, Format(i1, "####00   ") & vbCrLf)
                For j1 = 1 To NB
                    Print(92, Format(A(i1, j1), "####0.000000   "))
                Next
            Next
            FileClose(92)
        End If
        '**********Uwzglednianie brzegowych warunkow kinematycznych
        For i = 1 To NF
            jv = NS(i)
            A(jv, 1) = 1
            Q(jv) = 0.0
            For k = 2 To NB
                A(jv, k) = 0.0
            Next
            For k = 2 To NB
                kk = jv + 1 - k
                If kk > 0 Then ' to jest na dole wiersze
                    A(kk, k) = 0.0
                End If
            Next
        Next
        '*********Rozwiazywanie ukladu rownan(metoda Gaussa)
        S5860()
        If druk = True Then
            For i1 = 1 To nk
                Print(92, "Przemieszczenia i1=" & Format(i1, "####0   "))
                Print(92, Format(Q(3 * i1 - 2), "####0.00000   "))
                Print(92, Format(Q(3 * i1 - 1), "####0.00000   "))
                Print(92, Format(Q(3 * i1), "####0.00000   ") & vbCrLf)
            Next
            Print(92, "   " & vbCrLf)
        End If

        ' Second element pass: it gathers the element's six global displacements, rotates them
        ' into local axes with TR and turns them into end forces.
        For IE = 1 To NE
            S5790()
            '********Zamiana wektora przemieszczen na ttablice UG(6)
            i1 = 3 * i - 3
            j1 = 3 * j - 3
            For ii = 1 To 3
                mm = i1 + ii
                mn = j1 + ii
                UG(ii) = Q(mm)
                UG(ii + 3) = Q(mn)
            Next
            '********Przejscie do ukladu lokalnego (macierze TR, wektor UL)
            For ii = 1 To 6
                For jj = 1 To 6
                    TR(ii, jj) = 0.0
                Next
            Next
            ' TR rotates global translations into the element's axial and transverse directions
            ' and leaves the rotations (3 and 6) unchanged.
            TR(1, 1) = CO
            TR(2, 2) = CO
            TR(4, 4) = CO
            TR(5, 5) = CO
            TR(1, 2) = SI
            TR(4, 5) = SI
            TR(2, 1) = -SI
            TR(5, 4) = -SI
            TR(3, 3) = 1
            TR(6, 6) = 1
            For ii = 1 To 6
                UL(ii) = 0.0
                For jj = 1 To 6
                    UL(ii) = UL(ii) + TR(ii, jj) * UG(jj)
                Next
            Next
            '********Obliczenie sil lokalnych w belkach
            'N oblicza sie z przemieszczen wzdluznych Us, U(4)
            'M oblicza sie z przemieszczen poprzecznych, (UL(3), UL(6)) oraz czlonu sztywnosci kata
            'Q(:,2,3,5,6) oblicza sie z N oraz obciazen poprzecznych os LY=0  S(3,4,5,6)
            '************** obliczenie normalnej
            NU = EA * (UL(4) - UL(1)) / L
            n(IE, 1) = NU + n(IE, 1) '*****PKN
            n(IE, 2) = NU + n(IE, 2) '****PKN
            '***************************
            Select Case G
                Case 0
                    F1 = 6.0 / (L * L)
                    F2 = 4.0 / L
                    F3 = 2.0 / L
                    MU1 = UL(2) * F1 - UL(3) * F2 - UL(5) * F1 - UL(6) * F3
                    MU2 = -UL(2) * F1 + UL(3) * F3 + UL(5) * F1 + UL(6) * F2
                Case 1
                    F1 = 3.0 / (L * L)
                    F2 = 3.0 / L
                    MU2 = -UL(2) * F1 + UL(5) * F1 + UL(6) * F2
                    MU1 = 0.0
                Case 2
                    F1 = 3.0 / (L * L)
                    F2 = 3.0 / L
                    MU1 = UL(2) * F1 - UL(3) * F2 - UL(5) * F1
                    MU2 = 0.0
                Case 3
                    MU1 = 0.0
                    MU2 = 0.0
            End Select
            ' Rozwiazanie jest takie, jak przewidywalo rownanie zginania belki
            '***************reakcje poprzeczne
            m(IE, 1) = -MU1 * EI - m(IE, 1) '*******-dodane pkn PRZED ZMIANAMI BYLO -MU1*EI+M(ie,1)
            m(IE, 2) = -MU2 * EI + m(IE, 2) '******* PKN PRZED ZMIANAMI BYLO -MU2*EI+M(IE,2)
            ' QUM is the shear from the end moments alone. QU then adds or removes half the
            ' uniform transverse load QQ*L and subtracts the simple-beam reactions RL and RP of
            ' the trapezoidal loads.
            QUM = (-m(IE, 1) + m(IE, 2)) / L '*****PKN dodane minus = w m(ie,1,2)
            ' QQ is the transverse component of the uniform loads, PX*SI² + PY*CO²; for a
            ' horizontal element (CO = 1, SI = 0) it is just PY.
            QQ = PX(IE) * SI * SI + PY(IE) * CO * CO   '*******PKN grawitacyjny od ciezaru wlasnego
            QU(IE, 1) = QUM + QQ * L / 2.0 - RL(IE)   '******** przek¢j brzegowy +RL
            QU(IE, 2) = QUM - QQ * L / 2.0 + RP(IE)   '******* przek¢j brzegowy +RP
            If druk = True Then
                Print(92, Format(IE, "####0   "))
                Print(92, Format(i, "####0   "))
                Print(92, Format(n(IE, 1), "####0.00000   "))
                Print(92, Format(QU(IE, 1), "####0.00000   "))
                Print(92, Format(m(IE, 1), "####0.00000   "))
                Print(92, Format(QUM, "####0.00000   ") & vbCrLf) ' qua=7 liczba miejsc po przecinku
                Print(92, "    " & Format(j, "####0   "))
                Print(92, Format(n(IE, 2), "####0.00000   "))
                Print(92, Format(QU(IE, 2), "####0.00000   "))
                Print(92, Format(m(IE, 2), "####0.00000   ") & vbCrLf) ' qua=7 liczba miejsc po przecinku
                Print(92, "  " & vbCrLf)
            End If
            '******koniec obliczen sil wewnetrznych w warunkach brzegowych
        Next
        If druk = True Then Print(92, "  " & vbCrLf)
        IM = 0
        k_old = 0
        ' Third pass, only for elements with P(IE) > 0. P(IE) is the number of divisions t, and
        ' shear, moment and axial force are sampled at stations 1..t.
        For IE = 1 To NE
            If P(IE) = 0 Then Continue For
            S5790()
            i_mx = 0
            ' QN is the axial component of the uniform loads, so the axial force NX grows linearly
            ' along the element.
            QQ = PX(IE) * SI * SI + PY(IE) * CO * CO
            QN = (-PX(IE) + PY(IE)) * SI * CO
            MI = m(IE, 1)
            MJ = m(IE, 2)
            QI = QU(IE, 1)
            NID = n(IE, 1)
            QX(1) = QI
            Mx(1) = MI
            t = P(IE)
            ' XMA keeps the moment of largest magnitude along the element, starting from the end
            ' moments.
            XMA = MI
            If Math.Abs(MJ) > Math.Abs(XMA) Then XMA = MJ
            '************tworzenie tablic NS i GT
            If druk = True Then
                Print(92, "IE=" & Format(IE, "####0   "))
                Print(92, "P(IE)=" & Format(P(IE), "####0   ") & vbCrLf)
                Print(92, "  " & vbCrLf)
            End If
            ' BMOM holds the curvature M/EI at each station for the integration at 472. Station 21
            ' (i20 + 1) takes the end moment directly and stations 2..t come from the loop, so the
            ' grid is complete when t is 20.
            BMOM(1) = MI / EI
            BMOM(i20 + 1) = MJ / EI
            For k = 2 To t
                ' DX is the station position from end i. The moment is the straight line between
                ' the end moments plus the simple-beam moment XMO from S7300. With MI = -10, MJ =
                ' -6, L = 4 and DX = 1, the straight-line part is -10*0.75 - 6*0.25 = -9.
                DX = (k - 1) * L / t
                S7300()
                QX(k) = QI - XPP
                Mx(k) = MI * (L - DX) / L + MJ * DX / L + XMO
                NX(k) = NID + QN * DX
                BMOM(k) = Mx(k) / EI
                If druk = True Then
                    Print(92, "K= NX QX Mx " & Format(k, "####00   "))
                    Print(92, Format(NX(k), "####0.00000   "))
                    Print(92, Format(QX(k), "####0.00000   "))
                    Print(92, Format(Mx(k), "####0.00000   ") & vbCrLf)
                End If
                If Math.Abs(Mx(k)) > Math.Abs(XMA) Then XMA = Mx(k)
                ' A shear sign change between consecutive stations marks a moment extremum, and
                ' its position is interpolated linearly. With dl = 0.5, k = 4, QX(3) = 3 and QX(4)
                ' = -1, DX = 2*0.5 + 3/4*0.5 = 1.375. Only the first crossing per element is
                ' evaluated, because i_mx = 1 then skips the rest. The test starts at k = 3.
                If Not k = 2 Then  '**************sprawdzanie czy nie ma skoku sil poprzecznych
                    If QX(k - 1) * QX(k) <= 0 Then
                        If i_mx = 1 Then Continue For
                        dl = L / t
                        DX = (k - 2) * L / t + Math.Abs(QX(k - 1)) / (Math.Abs(QX(k - 1)) + Math.Abs(QX(k))) * dl
                        '*****Obliczenie Mmax dla DX
                        S7300()
                        MAXM(IE) = MI * (L - DX) / L + MJ * DX / L + XMO
                        X0(IE) = DX
                        If i_mx = 0 Then
                            IM = IM + 1
                            ' MD gets one value per loaded element: the moment at the first shear
                            ' zero if one is found, otherwise XMA via the jump at 445.
                            MD(IM) = MAXM(IE)
                        Else
                            If MAXM(IE) > MD(IM) Then MD(IM) = MAXM(IE)
                        End If
                        If druk = True Then
                            Print(92, "MAX DX=" & Format(DX, "####0.0000   "))
                            Print(92, Format(MAXM(IE), "####0.00000   ") & vbCrLf)
                        End If
                        i_mx = 1
                    End If
                End If
            Next
            If i_mx = 1 Then GoTo LN8845
            IM = IM + 1
            MD(IM) = XMA
LN8845:
            ' k becomes the last position ll in Lug that holds this element, which links the
            ' element to result group k.
            For ll = 1 To Nug   '(powstawaja pytaniem kt¢re Mg(k)>max wymiarowania)
                If Lug(ll) = IE Then k = ll
            Next
            ' Deflections are computed only when i_ana is 0; otherwise only the moment envelope at
            ' 9905 is updated.
            If i_ana > 0 Then GoTo 9905
            '*****calkowanie w celu wyznaczenia ugiec, katow obr. blach nadspawanych
            dl = L / t
            H = dl
            HA = H / 3.0
            i1 = 3 * i
            SLOPE(1) = -Q(i1)
            DEFL(1, IM) = Q(i1 - 1)
            If druk = True Then
                Print(92, "IE=" & Format(IE, "####0   "))
                Print(92, "i=" & Format(i, "####0   "))
                Print(92, "k=" & Format(k, "####0   "))
                Print(92, "i1=" & Format(i1, "####0   "))
                Print(92, "SLOPE(1)=" & Format(SLOPE(1), "####0.00000   "))
                Print(92, "DEFL(1,IM)=" & Format(DEFL(1, IM), "####0.00000   ") & vbCrLf)
            End If
            ' Sentinels of ±10^10 make the first deflection set both the minimum and the maximum.
            DEFL_MA(1, IM) = 10 ^ 10
            DEFL_MA(2, IM) = -10 ^ 10
            If DEFL(1, IM) < DEFL_MA(1, IM) Then DEFL_MA(1, IM) = DEFL(1, IM)
            If DEFL(1, IM) > DEFL_MA(2, IM) Then DEFL_MA(2, IM) = DEFL(1, IM)
            ' Each step covers two intervals of width H. The slope gains the Simpson integral
            ' H/3*(f0 + 4f1 + f2) of the curvature. The deflection adds the previous slope times
            ' 2H plus the integral of the slope's growth. ii = 3, 5, ..., 21 gives j = 2..11, so
            ' 21 curvature stations yield 11 deflection points.
            For ii = 3 To i20 + 1 Step 2
                j = (ii + 1) / 2
                SLOPE(j) = SLOPE(j - 1) + HA * (BMOM(ii - 2) + 4 * BMOM(ii - 1) + BMOM(ii))
                DEFL(j, IM) = DEFL(j - 1, IM) + SLOPE(j - 1) * 2 * H + HA * (BMOM(ii - 2) * 2 * H + 4 * BMOM(ii - 1) * H)
                If DEFL(j, IM) < DEFL_MA(1, IM) Then DEFL_MA(1, IM) = DEFL(j, IM)
                If DEFL(j, IM) > DEFL_MA(2, IM) Then DEFL_MA(2, IM) = DEFL(j, IM)
                If druk = True Then
                    Print(92, " j defl  ")  ' dla rysowania momentow
                    Print(92, Format(j, "####0   "))
                    Print(92, Format(DEFL(j, IM), "####0.0000   "))
                    Print(92, Format(SLOPE(j), "####0.0000   ") & vbCrLf)
                End If
            Next
9905:       If k = k_old Then
                If Mp_MG(k) < MD(IM) Then Mp_MG(k) = MD(IM)
                If i_ana = 0 Then
                    If DEFL_MA(1, IM) * 1000 < DEFL_Mg(1, k) Then DEFL_Mg(1, k) = DEFL_MA(1, IM) * 1000
                    If DEFL_MA(2, IM) * 1000 > DEFL_Mg(2, k) Then DEFL_Mg(2, k) = DEFL_MA(2, IM) * 1000
                End If
            Else
                Mp_MG(k) = MD(IM)
                If i_ana = 0 Then
                    DEFL_Mg(1, k) = DEFL_MA(1, IM) * 1000
                    DEFL_Mg(2, k) = DEFL_MA(2, IM) * 1000
                End If
            End If
            k_old = k
            If druk = True Then
                Print(92, "IM=" & Format(IM, "####0   "))
                Print(92, "k=" & Format(k, "####0   "))
                If i_ana = 0 Then
                    Print(92, "MD(IM)=" & Format(MD(IM), "####0.00000   "))
                    Print(92, "DEFL_Mg(1, k)=" & Format(DEFL_Mg(1, k), "####0.00000   "))
                    Print(92, "DEFL_Mg(2, k)=" & Format(DEFL_Mg(2, k), "####0.00000   ") & vbCrLf)
                Else
                    Print(92, "MD(IM)=" & Format(MD(IM), "####0.00000   ") & vbCrLf)
                End If
                Print(92, "  " & vbCrLf)
            End If
        Next
        '----------------------------------------------
        '*****************Reakcje i sily wezlowe
        '-------------------------------------------------------
        For IE = 1 To NE
            S5790()
            '  *************** Zbieranie sumowanie reakcji na brzeg obszaru
            For ja = 1 To NA
                If Not (i = AK(ja)) And Not (j = AK(ja)) Then Continue For
                FA = 1
                ii = 1
                If j = AK(ja) Then
                    FA = -1
                    ii = 2
                End If
                RM(ja) = RM(ja) + m(IE, ii) * FA
                RV(ja) = RV(ja) + (QU(IE, ii) * CO - n(IE, ii) * SI) * FA
                RH(ja) = RH(ja) - (QU(IE, ii) * SI + n(IE, ii) * CO) * FA
            Next
        Next

        ' The vertical reactions are copied to RR and to the public P_Mg.
        For ja = 1 To NA   '********duza wymiarowaniascianek
            RR(ja) = RV(ja)
            P_Mg(ja) = RV(ja)
        Next
        ' Each code after the count is split into element j and end index k, and the end moment
        ' m(j, k) is copied; LMpdz and LMpdp work the same way. Code 32 gives element 3, end 2.
        For i = 1 To Lms(1)
            j = Lms(i + 1) / 10
            k = Lms(i + 1) - j * 10
            Ms_MG(i) = m(j, k)
        Next
        For i = 1 To LMpdz(1)
            j = LMpdz(i + 1) / 10
            k = LMpdz(i + 1) - j * 10
            Mpdz_MG(i) = m(j, k)
        Next
        For i = 1 To LMpdp(1)
            j = LMpdp(i + 1) / 10
            k = LMpdp(i + 1) - j * 10
            Mpdp_MG(i) = m(j, k)
        Next
        ' V_Mg(i) first takes the shear at the code in LVMG(1, ·); the shear at the code in
        ' LVMG(2, ·) replaces it if its magnitude is larger.
        For i = 1 To LVMG(1, 1)
            j = LVMG(1, i + 1) / 10
            k = LVMG(1, i + 1) - j * 10
            V_Mg(i) = QU(j, k)
            j = LVMG(2, i + 1) / 10
            k = LVMG(2, i + 1) - j * 10
            If druk = True Then Print(92, "  LVMG i=" & Format(i, "####0   ") & Format(LVMG(1, i + 1), "####0   ") & Format(LVMG(2, i + 1), "####0   ") & vbCrLf)
            If Math.Abs(QU(j, k)) > Math.Abs(V_Mg(i)) Then V_Mg(i) = QU(j, k)
        Next

        ' V_KK(i) starts as the absolute shear at the first code. A positive second code keeps the
        ' larger magnitude, a negative second code adds that shear with its sign, and zero leaves
        ' the first value alone.
        For i = 1 To Lkk
            j = Math.Abs(Nkk(1, i)) / 10
            k = Math.Abs(Nkk(1, i)) - j * 10
            V_KK(i) = Math.Abs(QU(j, k))
            If Nkk(2, i) > 0 Then
                j = Nkk(2, i) / 10
                k = Nkk(2, i) - j * 10
                If Math.Abs(QU(j, k)) > V_KK(i) Then V_KK(i) = Math.Abs(QU(j, k))
            ElseIf Nkk(2, i) < 0 Then
                j = Math.Abs(Nkk(2, i)) / 10
                k = Math.Abs(Nkk(2, i)) - j * 10
                V_KK(i) = V_KK(i) + QU(j, k)
            End If
            If druk = True Then Print(92, "  nkk i=" & Format(i, "####0   ") & Format(Nkk(1, i), "####0   ") & Format(Nkk(2, i), "####0   ") & vbCrLf)
        Next

        For i = 1 To Nsl
            ' Code = j*100 + element number. The element number is the last two digits, split off
            ' by integer division.
            j = Lsl(i) \ 100
            k = Lsl(i) - j * 100
            ' F_MG stores the axial force at end i with its sign reversed.
            F_MG(i) = -n(k, 1)
        Next
        ' Printed summary of the result arrays on channel 92; nothing in this block changes the
        ' results.
        If druk = True Then    '******wydruk wynikowych reakcji i sil przekrojowych
            For ja = 1 To NA
                Print(92, Format(ja, "####0   "))
                Print(92, "  P_Mg=" & Format(P_Mg(ja), "####0.00000   ") & vbCrLf)
            Next
            Print(92, "   " & vbCrLf)
            For k = 1 To Lms(1)
                Print(92, Format(k, "####0   "))
                Print(92, " Pret " & Format(Lms(k + 1), "####0   "))
                Print(92, " MS_MG=" & Format(Ms_MG(k), "####0.00000   ") & vbCrLf)
            Next
            Print(92, "   " & vbCrLf)
            For k = 1 To LMpdz(1)
                Print(92, Format(k, "####0   "))
                Print(92, " pret=" & Format(LMpdz(k + 1), "####0   "))
                Print(92, " MPdz_MG=" & Format(Mpdz_MG(k), "####0.00000   ") & vbCrLf)
            Next
            Print(92, "   " & vbCrLf)
            For k = 1 To LMpdp(1)
                Print(92, Format(k, "####0   "))
                Print(92, " pret=" & Format(LMpdp(k + 1), "####0   "))
                Print(92, " MPdp_MG=" & Format(Mpdp_MG(k), "####0.00000   ") & vbCrLf)
            Next
            Print(92, "   " & vbCrLf)
            For k = 1 To LVMG(1, 1)
                Print(92, Format(k, "####0   "))
                Print(92, "  V_MG=" & Format(V_Mg(k), "####0.00000   ") & vbCrLf)
            Next
            Print(92, "   " & vbCrLf)
            For k = 1 To Lkk
                Print(92, Format(k, "####0   "))
                Print(92, "  V_kk=" & Format(V_KK(k), "####0.00000   ") & vbCrLf)
            Next
            Print(92, "   " & vbCrLf)
            For k = 1 To NE
                If P(k) > 0 Then
                    For ll = 1 To Nug
                        If Lug(ll) = k Then kk = ll
                    Next
                    Print(92, "k=" & Format(k, "####0   "))
                    Print(92, " kk=" & Format(kk, "####0   "))
                    Print(92, "NPr(k)=" & Format(NPr(k), "####0   "))
                    If i_ana = 0 Then
                        Print(92, "Mp_MG=" & Format(Mp_MG(kk), "####0.00000   "))
                        Print(92, "  DEFL_Mg(1, k)=" & Format(DEFL_Mg(1, kk), "####0.00000   "))
                        Print(92, "  DEFL_Mg(2, k)=" & Format(DEFL_Mg(2, kk), "####0.00000   ") & vbCrLf)
                    Else
                        Print(92, "Mp_MG=" & Format(Mp_MG(kk), "####0.00000   ") & vbCrLf)
                    End If
                End If
            Next
            Print(92, "   " & vbCrLf)
            For k = 1 To Nsl
                Print(92, "F_MG(" & Format(k, "0") & ")=" & Format(F_MG(k), "####0.00000   ") & vbCrLf)
            Next
            Print(92, "  " & vbCrLf)  'wydruk RIJ
            For k = 1 To NA
                Print(92, " reakcje wezel k=" & Format(k, "####0   "))
                Print(92, Format(RH(k), "####0.00000   "))
                Print(92, Format(RV(k), "####0.00000   "))
                Print(92, Format(RM(k), "####0.00000   ") & vbCrLf)
            Next ' qua=7 liczba miejsc po przecinku
            Print(92, "   " & vbCrLf)
        End If
' Reached on normal completion, or early when Blad is set.
LN_Koniec:
        If druk = True Then FileClose(92)
    End Sub
    ''' <summary>
    ''' Loads the shared fields for element IE: end nodes i and j, release code G, EI, EA, the
    ''' projections LX and LY, the length L and the cosines CO and SI. Each element pass calls it
    ''' before any element formula.
    ''' </summary>
    Private Sub S5790()
        ' Dummy dla zmiennych
        i = Ni(IE)
        j = Nj(IE)
        G = GT(IE)
        EI = E * IB(IE)
        EA = E * AR(IE)
        LX = X(j) - X(i)
        LY = Y(j) - Y(i)
        L = Math.Sqrt(LX * LX + LY * LY)
        '***************Sprawdzenie dlugosci
        If L <= 0 Then
            DL14Styl = IE * 100 + 24
            BP_DL14.Show()
            Blad = True
        Else
            CO = LX / L
            SI = LY / L
        End If

    End Sub
    ''' <summary>
    ''' Gaussian elimination on the symmetric band in A, without pivoting. Each row's multipliers CN
    ''' replace its off-diagonal entries and update the rows below it, and Q is reduced alongside.
    ''' Back substitution then leaves the solution in Q.
    ''' </summary>
    Private Sub S5860()
        Dim Iw, Ic, Id As Int32
        '*******************dzielenie
        For Iw = 1 To N3
            ik = Iw
            For Ic = 2 To NB
                ik = ik + 1
                ' A zero diagonal is replaced by 1 before the division.
                If A(Iw, 1) = 0 Then A(Iw, 1) = 1
                CN = A(Iw, Ic) / A(Iw, 1)
                jk = 0
                ' The last row has no rows below it to update, so only its multiplier and load
                ' steps run.
                If Iw = N3 Then GoTo LN5990
                For Id = Ic To NB
                    jk = jk + 1
                    A(ik, jk) = A(ik, jk) - CN * A(Iw, Id)
                Next
LN5990:
                A(Iw, Ic) = CN
                Q(ik) = Q(ik) - CN * Q(Iw)
            Next
            ' Dividing the load by the pivot, together with storing A(Iw, Ic) as the entry divided
            ' by the pivot, gives a unit diagonal, so back substitution is a plain subtraction.
            Q(Iw) = Q(Iw) / A(Iw, 1)
        Next
        '**********Podstawienie wsteczne
        For IZ = 2 To N3
            Iw = N3 - IZ + 1
            For Id = 2 To NB
                Ic = Iw + Id - 1
                Q(Iw) = Q(Iw) - A(Iw, Id) * Q(Ic)
            Next
        Next
    End Sub
    ''' <summary>
    ''' Adds each trapezoidal load slot of element IE to the fixed-end vector LV, and adds its
    ''' simple-beam reactions to RL(IE) and RP(IE). A slot runs from TV to tw, with intensity QV at
    ''' the start and QW at the end.
    ''' </summary>
    Private Sub S7200()
        'real-rzeczywsite
        '------------przekroj brzegowy

        XML = 0.0
        XMP = 0.0
        RLL = 0.0
        RPP = 0.0
        For i7 = 1 To Ile_q
            ' Slots with both intensities zero carry no load and are skipped.
            If QV(IE, i7) = 0 And QW(IE, i7) = 0 Then
                Continue For
            End If
            t1 = -QV(IE, i7) '**** Pkn-dodany minus, odwrocilem znaki tw1-QW(1), tw2-QV(1)
            t2 = -QW(IE, i7)
            V = TV(IE, i7)
            w = tw(IE, i7)
            x1 = w - V
            x2 = x1 / L
            ' The load is split into a uniform part of intensity t1 over x1 = w - V and a
            ' triangular part rising by t2 - t1. Z1 and Z2 are the distances from each end to the
            ' middle of the loaded length.
            Z1 = V + x1 * 0.5
            Z2 = L - w + x1 * 0.5
            S = t1 * Z1 * Z2 * x2
            XMLL = -S * (Z2 / L - x1 * x1 * (2.0 / Z1 - 1.0 / Z2) / L / 12.0)
            XMPP = S * (Z1 / L - x1 * x1 * (2.0 / Z2 - 1.0 / Z1) / L / 12.0)
            RLL = t1 * x2 * Z2
            RPP = t1 * x1
            Z3 = t2 - t1
            Z4 = x2 / 3.0
            Z1 = V / L + Z4 + Z4
            Z2 = (L - w) / L + Z4
            Z5 = Z4 * Z4 * Z4 * 0.2 / Z1 / Z2
            Z6 = Z4 * Z4 * 0.5 / Z1 / Z2
            S = Z3 * x2 * Z1 * Z2 * 0.5 * L * L
            XMLL = XMLL - S * (Z2 - (3.0 * Z2 - 1.0) * Z6 - Z5)
            XMPP = XMPP + S * (Z1 - (3.0 * Z1 - 1.0) * Z6 + Z5)
            ' RPP is the total load (t1 + Z3/2)*x1 minus RLL, so the two end shears balance the
            ' load.
            RLL = RLL + Z3 * x1 * Z2 * 0.5 - (XMLL + XMPP) / L
            RPP = (t1 + Z3 * 0.5) * x1 - RLL
            LV(2) = LV(2) + RLL
            LV(3) = LV(3) + XMLL
            LV(5) = LV(5) + RPP
            LV(6) = LV(6) + XMPP  '****zmiana z minusem na plus (sporo czasu pomyka)
            'rys. na stronie 216 -  XMPP dla nas to XMCD=-XMPP,RLL=RCB
            If (t1 + t2) <> 0 Then
                XB = (w - V) / (t1 + t2) / 3.0
            Else
                XB = 0.0
            End If
            Z1 = (t1 + 2 * t2) * XB
            Z2 = (t1 * 2 + t2) * XB
            Z3 = (t1 + t2) * (w - V) * 0.5 / L
            RA = Z3 * (L - w + Z2)
            RB = Z3 * (V + Z1)
            RL(IE) = RL(IE) + RA
            RP(IE) = RP(IE) + RB

        Next
        If druk = True Then
            Print(92, "Trapezowe - Reakcje IE=" & Format(IE, "####0    "))
            Print(92, Format(RL(IE), "####0.000   "))
            Print(92, Format(RP(IE), "####0.000   "))
            Print(92, Format(XMLL, "####0.000   "))
            Print(92, Format(XMPP, "####0.000   ") & vbCrLf)
        End If
    End Sub
    ''' <summary>
    ''' Gives the simple-beam shear reduction XPP and moment XMO at section DX from the element's
    ''' trapezoidal loads and the uniform transverse load QQ. BelkaR sets DX and QQ before each
    ''' call.
    ''' </summary>
    Private Sub S7300()
        'real Xpp,Xmo,RA,RB,x2,x1,Z1,Z2,Z3,Z4,Z5,Z6,V,w,t1,t2
        '*********przekroj dowolny
        XPP = 0.0
        XMO = 0.0
        For i7 = 1 To Ile_q
            If QV(IE, i7) = 0 And QW(IE, i7) = 0 Then
                Continue For
            End If
            t1 = QV(IE, i7)
            t2 = QW(IE, i7)
            V = TV(IE, i7)
            w = tw(IE, i7)
            ' Uses the same centroid and reactions as at 743, but takes the intensities with their
            ' stored signs, whereas S7200 negates them.
            If (t1 + t2) <> 0 Then
                XB = (w - V) / (t1 + t2) / 3.0
            Else
                XB = 0.0
            End If
            Z1 = (t1 + 2 * t2) * XB
            Z2 = (t1 * 2 + t2) * XB
            Z3 = (t1 + t2) * (w - V) * 0.5 / L
            RA = Z3 * (L - w + Z2)
            RB = Z3 * (V + Z1)
            Z5 = t2 - t1
            Z6 = w - V
            If (t1 + t2) = 0 Then
                GoTo LN8305
            End If
            ' Three cases by section position. Before the load, only RA acts. Past the load, the
            ' moment is taken from the RB side and the whole load enters the shear. Inside the
            ' load, the intensity is interpolated to Z4 and the partial trapezoid of length DX - V
            ' is used.
            If DX <= V Then
                XMO = XMO + RA * DX
            ElseIf DX >= w Then
                XMO = XMO + RB * (L - DX)
                XPP = XPP + RA + RB
            Else
                Z4 = t1 + (DX - V) * Z5 / Z6
                Z2 = DX - V
                XPP = XPP + (t1 + Z4) * 0.5 * Z2
                XMO = XMO + RA * DX - Z2 * Z2 * (2 * t1 + Z4) / 6.0
            End If
LN8305:
        Next
        ' The uniform load is added as a full-span load, using its transverse component QQ.
        RA = QQ * L * 0.5
        XPP = XPP + QQ * DX
        ' Example with QQ = 2, L = 4, DX = 2: RA = 4, XPP gains 4, and XMO gains 4*2 - 4*2*0.5 =
        ' 4, the mid-span value QQ*L²/8.
        XMO = XMO + RA * DX - DX * DX * QQ * 0.5
    End Sub
End Module
