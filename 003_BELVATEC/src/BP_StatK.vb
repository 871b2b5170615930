''' <summary>
''' Performs a linear static analysis of a straight horizontal beam by the stiffness method, with
''' three degrees of freedom per node: horizontal, vertical and rotation. Belka_Intrf must run
''' first, because it reads nodes, supports and element stiffness from configuration files into the
''' module arrays that BelkaRK reads. BelkaRK calls Belka_load to clip trapezoidal loads onto each
''' element. It then assembles a banded stiffness matrix using S5790 and S7200, solves it with
''' S5860, and samples shear, moment and deflection along each element with S7300. Nearly all state
''' is held in module fields, so the helpers pass data through values that S5790 sets for the
''' current IE, such as i, j, L_mg, CO and SI, and the calls must stay in that order.
''' </summary>
Module BP_StatK
    Private Const Ctrl As String = vbCrLf
    'ZMIENNE Z COMMON charakterystycznych bloki
    Private NE, NK, NF, NA, N_prz As Integer
    ''' <summary>
    ''' druk turns on the diagnostic output to file 92. Blad is raised by S5790 for a zero-length
    ''' element and makes BelkaRK return before the solve.
    ''' </summary>
    Private druk, Blad As Boolean
    Private i20, IE, IG, IZ, ISI, G, ii, jj, JZ, kk, ll, NNj, Nz, MMX, A3, NB, N3, jv, km As Integer
    Private i3, i2, i1, i0, j3, j2, j1, j0, ik, jk, mm, mn, IM, k_old, i_mx, t, i8, i9 As Integer
    Private E, B1, B2, B3, F1, F2, F3, F4, F5, F6, SI, CO, L_mg, LX, LY, EA, EI, CN As Double
    Private MU1, MU2, QUM, QQ, QN, MI, MJ, QI, QJ, NID, DX, DX_p, XPP, XMO, dl, H, HA As Double
    Private XML, XMP, RLL, RPP As Double
    Private t1, t2, V, W, x1, x2, Z1, Z2, S, XMLL, XMPP, Z3, Z4, Z5, Z6 As Double
    Private XB, RA, RB, FA, NU, XMA As Double
    ''' <summary>
    ''' Per element, NI and NJ are the end nodes, GT is the end-release type tested in the Select
    ''' Case blocks, and P is the number of sampling divisions.
    ''' </summary>
    Private NI(50), NJ(50), GT(50), NS(120), P(50), Lug(50), AK(50), T_prz(20) As Integer
    Private PX(50), PY(50) As Double
    ''' <summary>
    ''' These arrays are indexed by element and load. QV and QW are the load intensities at the
    ''' start and end of the part lying on that element. TV and TW are their distances from the
    ''' element's first node.
    ''' </summary>
    Private QV(50, 25), QW(50, 25), TV(50, 25), TW(50, 25) As Double
    Private IB(50), AR(50), X(40), Y(40), L_prz(20), L_poc(20), L_kon(20), J_prz(20) As Single
    Private Kody_w(40) As Integer
    ''' <summary>
    ''' Sample arrays along one element: shear, moment, axial force and curvature (moment divided by
    ''' EI).
    ''' </summary>
    Private QX(201), Mx(201), NX(201), BMOM(201) As Double
    Private SLOPE(121), DEFL(121, 50) As Double
    ''' <summary>
    ''' A holds the upper half of the symmetric stiffness matrix in band form: a row is an equation,
    ''' column 1 is the diagonal, and column c is the entry c-1 places to its right. Q is the load
    ''' vector, and after S5860 it holds the displacements.
    ''' </summary>
    Private A(120, 60), Q(120) As Double
    ''' <summary>
    ''' End forces per element, with index 1 for the start node and 2 for the end node: n is axial
    ''' force, m is moment and QU is shear. RL and RP collect the simple-span reactions from S7200.
    ''' RV, RH and RM hold the support reactions per AK entry.
    ''' </summary>
    Private n(50, 2), m(50, 2), MAXM(50), QU(50, 2), RL(50), RP(50), RM(50), RV(50), RH(50), X0(50), MD(50) As Double
    Private ST(6, 6), TR(6, 6), LV(6), UG(6), UL(6) As Double
    ''' <summary>
    ''' Lowest (row 1) and highest (row 2) deflection found on an element, indexed by IM.
    ''' </summary>
    Private defl_ma(2, 50) As Double
    Private Mp_MG(50) As Single

    Public Sub Belka_Intrf()
        Dim wezel, kod, i, iw, jw As Integer
        Dim T_pp(25) As Integer

        i8 = 8
        i9 = 9
        i20 = 20
        E = 0.21 * 1000000000
        FileOpen(1, Application.StartupPath + "\Configs\Dostat.cfg", OpenMode.Input)
        NE = 0
        NA = 0
        Dim x_w, ib_w As Single
        Dim zawieszony As Boolean = False
        Dim ekran As Boolean = True
        ' Each record holds a node number, x coordinate, support code and inertia. A record with
        ' inertia <= 0 ends the list, so that node is the last one and starts no element.
        Do
            Input(1, wezel)
            Input(1, x_w)
            Input(1, kod)
            Input(1, ib_w)
            X(wezel) = x_w
            Y(wezel) = 0.0
            Kody_w(wezel) = kod
            ' Codes 1, 2 and 4 count as supports and are listed in AK; codes 0 and 3 do not. Any
            ' code 2 sets zawieszony, which later blocks the extra horizontal restraint.
            If (kod > 0) And kod <> 3 Then
                NA = NA + 1
                AK(NA) = wezel
                If kod = 2 Then zawieszony = True
            End If
            If ib_w <= 0 Then Exit Do
            ' Each element joins node wezel to wezel + 1, so nodes must be numbered consecutively
            ' along x. The cross-section area is fixed at 15.6 and the release type at 0.
            NE = NE + 1
            Nug = NE
            Lug(NE) = NE
            NI(NE) = wezel
            NJ(NE) = wezel + 1
            IB(NE) = ib_w
            AR(NE) = 15.6
            GT(NE) = 0
        Loop
        NK = wezel
        FileClose(1)

        k = 0
        Dim txt As String

        ' Builds the list of restrained equations. Node i owns equations 3i-2 (horizontal), 3i-1
        ' (vertical) and 3i (rotation). Code 2 fixes all three, and codes 1 and 4 fix the vertical
        ' one.
        For i = 1 To NK
            Select Case Kody_w(i)
                Case 0
                    GoTo 125
                Case 3
                    GoTo 125
                Case 2
                    ekran = False
                    j = (i - 1) * 3 + 1
                    k = k + 1
                    NS(k) = j
                    k = k + 1
                    NS(k) = j + 1
                    k = k + 1
                    NS(k) = j + 2
                    GoTo 125
                Case 1
                    j = (i - 1) * 3 + 2
                    ' Only the first code 1 or 4 support also gets a horizontal restraint, and
                    ' only when the beam has no code 2 node; this stops the beam from sliding.
                    ' That node's code is negated to mark it, and ekran is cleared so no later
                    ' support repeats this.
                    If ekran = True And zawieszony = False Then
                        k = k + 1
                        NS(k) = j - 1
                        Kody_w(i) = -Kody_w(i)
                        ekran = False
                    End If
                    k = k + 1
                    NS(k) = j
                    GoTo 125
                Case 4
                    j = (i - 1) * 3 + 2
                    If ekran = True And zawieszony = False Then
                        k = k + 1
                        NS(k) = j - 1
                        Kody_w(i) = -Kody_w(i)
                        ekran = False
                    End If
                    k = k + 1
                    NS(k) = j
            End Select
125:    Next i
        NF = k
        ' Sets the sampling divisions per element to one per 0.1 of length, rounded down to an
        ' even number and at least 20. For LX = 2.55, Int(25.5) = 25 is odd and becomes 24; LX =
        ' 1.0 gives 10, which is raised to 20. The count must be even because the deflection
        ' integration in BelkaRK works on pairs of steps.
        For i = 1 To NE
            iw = NI(i)
            jw = NJ(i)
            LX = X(jw) - X(iw)
            LY = Y(jw) - Y(iw)
            L_mg = Math.Sqrt(LX * LX + LY * LY)
            P(i) = Int(LX / 0.1)
            If Int(P(i) / 2) * 2 <> P(i) Then P(i) = P(i) - 1
            If P(i) < 20 Then P(i) = 20
        Next i

        ' Geo.cfg holds span data. Eight spans are read, their lengths are divided by 1000 and
        ' chained so that each L_kon becomes the next L_poc. Nine further pairs are then read into
        ' the local T_pp.
        FileOpen(1, Application.StartupPath + "\Configs\Geo.cfg", OpenMode.Input)

        Input(1, N_prz)
        Input(1, txt)
        'zdefiniowane typy charakterystyczyk
        L_poc(1) = 0.0
        For i = 1 To i8
            Input(1, L_prz(i))
            Input(1, T_prz(i))
            Input(1, J_prz(i))
            Input(1, txt)
            L_prz(i) = L_prz(i) / 1000.0
            L_kon(i) = L_poc(i) + L_prz(i)
            L_poc(i + 1) = L_kon(i)
        Next i
        For i = 1 To i9
            Input(1, T_pp(i))
            Input(1, txt)
        Next i
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Runs the analysis for case i_ana. Case 0 uses the ql_g/ql_k intensities and also integrates
    ''' deflections; a case above 0 uses x_p1/x_p2 and skips deflections. Results go out through the
    ''' ByRef arrays: node displacements, end forces, moment polylines, deflection lines, governing
    ''' moments and support reactions.
    ''' </summary>
    Sub BelkaRK(ByVal i_ana As Integer, ByRef NP As Integer, ByRef NL As Integer, ByRef NRE As Integer, ByRef MG_RR() As Integer, ByRef MG_SW(,) As Single, ByRef MG_DS(,) As Single, ByRef MG_MP() As Single, ByRef MG_RE(,) As Single, ByRef MG_UG(,) As Single, ByRef MG_UGP(,,) As Single, ByRef MG_MPP(,,) As Single)
        Dim ip As Integer

        Belka_load(i_ana)
        ' With druk forced off here, none of the Print(92, ...) blocks in this routine or its
        ' helpers run, and file 92 is not opened.
        druk = False
        BP_Module.NR = 0
        NL = 0
        NP = 0

        If druk = True Then
            If i_ana = 0 Then
                FileOpen(92, BP_Module.P1S + "\Fort.92", OpenMode.Output)
            End If
            If i_ana > 0 Then
                FileOpen(92, BP_Module.P1S + "\Fort.93", OpenMode.Output)
            End If
        End If

        i20 = 20
        Blad = False
        NP = NK
        NL = NE

        ' These reactions are cleared because the reaction loop later adds each element's
        ' contribution to them.
        For i = 1 To 20
            RV(i) = 0.0
            RM(i) = 0.0
            RH(i) = 0.0
        Next i

        ' MMX is the largest node-number gap across an element, and it sets the band width NB =
        ' 3*(MMX+1). With consecutive numbering, MMX = 1 and NB = 6.
        MMX = 0
        For i = 1 To NE
            A3 = Math.Abs(NI(i) - NJ(i))
            If A3 > MMX Then MMX = A3
            n(i, 1) = 0.0
            n(i, 2) = 0.0
            m(i, 1) = 0.0
            m(i, 2) = 0.0
            QU(i, 1) = 0.0
            QU(i, 2) = 0.0
            RL(i) = 0.0
            RP(i) = 0.0
        Next i

        NB = (MMX + 1) * 3
        N3 = NK * 3
        For i = 1 To N3
            For j = 1 To NB
                A(i, j) = 0.0
            Next j
            Q(i) = 0.0
        Next i

        'ZAMIANA CHARAKTERYSTYK TRAPEZOWYCH NA BLOKOWE - DLA KOLEJNYCH PRZEDZIALOW z schody.rfi line 5570

        For IE = 1 To NE
            ' S5790 loads this element's geometry and stiffness into shared fields. The 6x6 global
            ' frame stiffness is then built from the bending terms 12EI/L^3, 6EI/L^2, 4EI/L and
            ' 2EI/L and the axial term EA/L, rotated by CO and SI. Only the lower triangle is
            ' filled, and the loop below mirrors it.
            S5790()
            B1 = 12.0
            B2 = 6.0
            B3 = 4.0
            F1 = B1 * SI * SI * EI / (L_mg * L_mg * L_mg) + CO * CO * EA / L_mg
            F2 = B1 * CO * SI * EI / (L_mg * L_mg * L_mg) - CO * SI * EA / L_mg
            F3 = B1 * CO * CO * EI / (L_mg * L_mg * L_mg) + SI * SI * EA / L_mg
            F4 = B2 * SI * EI / (L_mg * L_mg)
            F5 = B2 * CO * EI / (L_mg * L_mg)
            F6 = B3 * EI / L_mg
            ST(1, 1) = F1
            ST(2, 1) = -F2
            ST(3, 1) = F4
            ST(4, 1) = -F1
            ST(5, 1) = F2
            ST(6, 1) = F4
            ST(2, 2) = F3
            ST(3, 2) = -F5
            ST(4, 2) = F2
            ST(5, 2) = -F3
            ST(6, 2) = -F5
            ST(3, 3) = F6
            ST(4, 3) = -F4
            ST(5, 3) = F5
            ST(6, 3) = F6 * 0.5
            ST(4, 4) = F1
            ST(5, 4) = -F2
            ST(6, 4) = -F4
            ST(5, 5) = F3
            ST(6, 5) = F5
            ST(6, 6) = F6
            For IZ = 1 To 5
                For ISI = IZ + 1 To 6
                    ST(IZ, ISI) = ST(ISI, IZ)
                Next ISI
            Next IZ
            'charakterystyki blokowe 6. str. war.79
            Select Case G
                Case 0
                    LV(1) = 0.5
                    LV(2) = 0.5
                    LV(3) = -1.0 / 12.0
                    LV(4) = 0.5
                    LV(5) = 0.5
                    LV(6) = 1.0 / 12.0
                Case 1
                    LV(1) = 0.375
                    LV(2) = 0.375
                    LV(3) = 0.0
                    LV(4) = 0.625
                    LV(5) = 0.625
                    LV(6) = 0.125
                Case 2
                    LV(1) = 0.625
                    LV(2) = 0.625
                    LV(3) = -0.125
                    LV(4) = 0.375
                    LV(5) = 0.375
                    LV(6) = 0.0
                Case 3
                    LV(1) = 0.5
                    LV(2) = 0.5
                    LV(3) = 0.0
                    LV(4) = 0.5
                    LV(5) = 0.5
                    LV(6) = 0.0
            End Select
            ' LV is zeroed so that after S7200 it holds only this element's fixed-end forces from
            ' trapezoidal loads. Its order is start x, y, moment, then end x, y, moment; S7200
            ' writes only slots 2, 3, 5 and 6.
            LV(1) = 0.0
            LV(2) = 0.0
            LV(3) = 0.0
            LV(4) = 0.0
            LV(5) = 0.0
            LV(6) = 0.0
            S7200()
            m(IE, 1) = LV(3)
            m(IE, 2) = LV(6)
            n(IE, 1) = LV(1) * CO + LV(2) * SI
            n(IE, 2) = -LV(4) * CO - LV(5) * SI
            ' i and j come from S5790. i1..i3 and j1..j3 are each end's three equation numbers,
            ' and i0, j0 are the offsets just before them.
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
            ' Adds the element matrix into band storage. Global row NR and column c go to band
            ' column c - NR + 1, and entries with NNj <= 0 lie below the diagonal and are omitted
            ' by symmetry. Example: for nodes 2 and 3, row NR = 4 and column 7 give NNj = 6 + 1 +
            ' 1 - 4 = 4.
            For jj = 1 To 2
                If jj = 1 Then BP_Module.NR = i0
                If jj = 2 Then BP_Module.NR = j0
                For JZ = 1 To 3
                    BP_Module.NR = BP_Module.NR + 1
                    ii = (jj - 1) * 3 + JZ
                    For kk = 1 To 2
                        If kk = 1 Then Nz = i0
                        If kk = 2 Then Nz = j0
                        For k = 1 To 3
                            ll = (kk - 1) * 3 + k
                            NNj = Nz + k + 1 - BP_Module.NR
                            If NNj > 0 Then A(BP_Module.NR, NNj) = A(BP_Module.NR, NNj) + ST(ii, ll)
                        Next k
                    Next kk
                Next JZ
            Next jj
        Next IE

        '       SUB GAUS
        If Blad = True Then Exit Sub

        If druk = True Then
            For i1 = 1 To NK
                Print(92, "sily wezlowe i1=" + Format(i1, "####0   "))
                Print(92, Format(Q(3 * i1 - 2), "####0.00000   "))
                Print(92, Format(Q(3 * i1 - 1), "####0.00000   "))
                Print(92, Format(Q(3 * i1), "####0.00000   ") + Ctrl)
            Next i1
            Print(92, "   " + Ctrl)
        End If

        ' Applies each restraint by turning equation jv into 1 * u = 0. Its band row gets a unit
        ' diagonal, zero coupling and zero load. The kk loop clears the same coupling in the rows
        ' above, where column jv is stored as A(kk, jv-kk+1), so symmetry is kept.
        For i = 1 To NF
            jv = NS(i)
            A(jv, 1) = 1.0
            Q(jv) = 0.0
            For k = 2 To NB
                A(jv, k) = 0.0
            Next k
            For k = 2 To NB
                kk = jv + 1 - k
                If kk > 0 Then
                    A(kk, k) = 0
                End If
            Next k
        Next i

        ' Solves in place: afterwards Q holds the displacements and A holds elimination
        ' multipliers, no longer the stiffness.
        Call S5860()

        For i1 = 1 To NK
            If druk Then
                Print(92, "Przemieszczenia i1=" + Format(i1, "####0   "))
                Print(92, Format(Q(3 * i1 - 2), "####0.00000   "))
                Print(92, Format(Q(3 * i1 - 1), "####0.00000   "))
                Print(92, Format(Q(3 * i1), "####0.00000   ") + Ctrl)
            End If
            MG_DS(i1, 1) = Q(3 * i1 - 2)
            MG_DS(i1, 2) = Q(3 * i1 - 1)
            MG_DS(i1, 3) = Q(3 * i1)
        Next i1
        If druk Then Print(92, "   " + Ctrl)

        ' Recovers the local end displacements. UG collects both nodes' global values, TR rotates
        ' them into the member axes, and UL = TR*UG gives axial, transverse and rotation values at
        ' each end.
        For IE = 1 To NE
            S5790()
            i1 = 3 * i - 3
            j1 = 3 * j - 3
            For ii = 1 To 3
                mm = i1 + ii
                mn = j1 + ii
                UG(ii) = Q(mm)
                UG(ii + 3) = Q(mn)
            Next ii
            For ii = 1 To 6
                For jj = 1 To 6
                    TR(ii, jj) = 0.0
                Next jj
            Next ii
            TR(1, 1) = CO
            TR(2, 2) = CO
            TR(4, 4) = CO
            TR(5, 5) = CO
            TR(1, 2) = SI
            TR(4, 5) = SI
            TR(2, 1) = -SI
            TR(5, 4) = -SI
            TR(3, 3) = 1.0
            TR(6, 6) = 1.0
            For ii = 1 To 6
                UL(ii) = 0.0
                For jj = 1 To 6
                    UL(ii) = UL(ii) + TR(ii, jj) * UG(jj)
                Next jj
            Next ii
            ' The axial force comes from the elongation between the ends and is added to the
            ' fixed-end axial terms.
            NU = EA * (UL(4) - UL(1)) / L_mg
            n(IE, 1) = NU + n(IE, 1)
            n(IE, 2) = NU + n(IE, 2)
            ' End moments follow from end displacements per release type G. Type 0 keeps both ends
            ' rigid, 1 releases the start (MU1 = 0), 2 releases the end (MU2 = 0) and 3 releases
            ' both. The coefficients are the slope-deflection factors divided by EI, which is
            ' multiplied back below.
            Select Case G
                Case 0
                    F1 = 6.0 / (L_mg * L_mg)
                    F2 = 4.0 / L_mg
                    F3 = 2.0 / L_mg
                    MU1 = UL(2) * F1 - UL(3) * F2 - UL(5) * F1 - UL(6) * F3
                    MU2 = -UL(2) * F1 + UL(3) * F3 + UL(5) * F1 + UL(6) * F2
                Case 1
                    F1 = 3.0 / (L_mg * L_mg)
                    F2 = 3.0 / L_mg
                    MU2 = -UL(2) * F1 + UL(5) * F1 + UL(6) * F2
                    MU1 = 0.0
                Case 2
                    F1 = 3.0 / (L_mg * L_mg)
                    F2 = 3.0 / L_mg
                    MU1 = UL(2) * F1 - UL(3) * F2 - UL(5) * F1
                    MU2 = 0.0
                Case 3
                    MU1 = 0.0
                    MU2 = 0.0
            End Select
            ' Final end moments combine the displacement moments with the fixed-end moments from
            ' S7200. QUM is the shear from moment equilibrium, QQ adds the projected uniform
            ' loads, and RL/RP add the simple-span reactions of the trapezoidal loads.
            m(IE, 1) = -MU1 * EI - m(IE, 1)
            m(IE, 2) = -MU2 * EI + m(IE, 2)
            QUM = (-m(IE, 1) + m(IE, 2)) / L_mg
            QQ = PX(IE) * SI * SI + PY(IE) * CO * CO
            QU(IE, 1) = QUM + QQ * L_mg / 2.0 - RL(IE)
            QU(IE, 2) = QUM - QQ * L_mg / 2.0 + RP(IE)
            If druk = True Then
                Print(92, Format(IE, "####0   "))
                Print(92, Format(i, "####0   "))
                Print(92, Format(n(IE, 1), "####0.00000   "))
                Print(92, Format(QU(IE, 1), "####0.00000   "))
                Print(92, Format(m(IE, 1), "####0.00000   "))
                Print(92, Format(QUM, "####0.00000   ") + Ctrl)
                Print(92, "    " + Format(j, "####0   "))
                Print(92, Format(n(IE, 2), "####0.00000   "))
                Print(92, Format(QU(IE, 2), "####0.00000   "))
                Print(92, Format(m(IE, 2), "####0.00000   ") + Ctrl)
                Print(92, "  " + Ctrl)
            End If
            ' Columns 1-6 are axial start/end, shear start/end and moment start/end.
            MG_SW(IE, 1) = n(IE, 1)
            MG_SW(IE, 2) = n(IE, 2)
            MG_SW(IE, 3) = QU(IE, 1)
            MG_SW(IE, 4) = QU(IE, 2)
            MG_SW(IE, 5) = m(IE, 1)
            MG_SW(IE, 6) = m(IE, 2)
        Next IE
        If druk Then Print(92, "  " + Ctrl)

        IM = 0
        k_old = 0


        ' Samples each element at t = P(IE) equal steps, filling QX, Mx, NX and curvature BMOM. It
        ' also writes a compact polyline into MG_MPP(IE, point, 1..3) as shear, moment and
        ' position.
        For IE = 1 To NE
            If P(IE) = 0 Then Continue For
            S5790()
            i_mx = 0
            QQ = PX(IE) * SI * SI + PY(IE) * CO * CO
            QN = (-PX(IE) + PY(IE)) * SI * CO
            MI = m(IE, 1)
            MJ = m(IE, 2)
            QI = QU(IE, 1)
            QJ = QU(IE, 2)
            NID = n(IE, 1)
            QX(1) = QI
            Mx(1) = MI
            km = 1
            MG_MPP(IE, km, 1) = QX(1)
            MG_MPP(IE, km, 2) = Mx(1)
            MG_MPP(IE, km, 3) = 0.0
            DX = 0.0
            t = P(IE)
            XMA = MI
            If Math.Abs(MJ) > Math.Abs(XMA) Then XMA = MJ
            If druk = True Then
                Print(92, "IE=" + Format(IE, "####0   "))
                Print(92, "P(IE)=" + Format(P(IE), "####0   ") + Ctrl)
                Print(92, "  " + Ctrl)
            End If
            BMOM(1) = MI / EI
            BMOM(i20 + 1) = MJ / EI
            For k = 2 To t
                DX_p = DX
                DX = (k - 1) * L_mg / t
                S7300()
                QX(k) = QI - XPP
                ' The moment comes from superposition: linear interpolation of the end moments
                ' plus the simple-span moment XMO from S7300. Example: MI = -4, MJ = -2, L = 4, DX
                ' = 1 and XMO = 3 give -3 - 0.5 + 3 = -0.5.
                Mx(k) = MI * (L_mg - DX) / L_mg + MJ * DX / L_mg + XMO
                NX(k) = NID + QN * DX
                BMOM(k) = Mx(k) / EI
                If druk = True Then
                    Print(92, "K= NX QX Mx " + Format(k, "####00   "))
                    Print(92, Format(NX(k), "####0.00000   "))
                    Print(92, Format(QX(k), "####0.00000   "))
                    Print(92, Format(Mx(k), "####0.00000   ") + Ctrl)
                End If
                If Math.Abs(Mx(k)) > Math.Abs(XMA) Then XMA = Mx(k)
                If k = 2 Then GoTo 181
                ' While the shear keeps its sign, only every third sample goes into MG_MPP. A
                ' product of zero or less means a zero crossing, which marks a moment extremum.
                If QX(k - 1) * QX(k) > 0.0 Then
                    If k - Int(k / 3) * 3 = 0 Then
                        km += 1
                        MG_MPP(IE, km, 1) = QX(k)
                        MG_MPP(IE, km, 2) = Mx(k)
                        MG_MPP(IE, km, 3) = DX
                    End If
                Else
                    ' Only the first zero crossing in an element is handled; later ones move
                    ' straight to the next sample.
                    If i_mx = 1 Then GoTo 181
                    If (k - 1) - Int((k - 1) / 3) * 3 <> 0 Then
                        km += 1
                        MG_MPP(IE, km, 1) = QX(k - 1)
                        MG_MPP(IE, km, 2) = Mx(k - 1)
                        MG_MPP(IE, km, 3) = DX_p
                    End If
                    ' Sample k is written two slots ahead so that slot km+1 can take the
                    ' zero-shear point.
                    MG_MPP(IE, km + 2, 1) = QX(k)
                    MG_MPP(IE, km + 2, 2) = Mx(k)
                    MG_MPP(IE, km + 2, 3) = DX
                    dl = L_mg / t
                    ' Finds the zero-shear position by linear interpolation between samples k-1
                    ' and k. With L = 2, t = 20 (dl = 0.1), k = 11, QX(10) = 3 and QX(11) = -1, DX
                    ' = 0.9 + 3/4 * 0.1 = 0.975. S7300 is called again so that XMO matches this
                    ' DX.
                    DX = (k - 2) * L_mg / t + Math.Abs(QX(k - 1)) / (Math.Abs(QX(k - 1)) + Math.Abs(QX(k))) * dl
                    Call S7300()
                    MAXM(IE) = MI * (L_mg - DX) / L_mg + MJ * DX / L_mg + XMO
                    X0(IE) = DX
                    ' If the interpolated point falls on sample k, the two slots collapse into
                    ' one.
                    If DX <> MG_MPP(IE, km + 2, 3) Then
                        MG_MPP(IE, km + 1, 1) = 0.0
                        MG_MPP(IE, km + 1, 2) = MAXM(IE)
                        MG_MPP(IE, km + 1, 3) = DX
                        km = km + 2
                    Else
                        MG_MPP(IE, km + 1, 1) = MG_MPP(IE, km + 2, 1)
                        MG_MPP(IE, km + 1, 2) = MG_MPP(IE, km + 2, 2)
                        MG_MPP(IE, km + 1, 3) = DX
                        km = km + 1
                    End If
                    If i_mx = 0 Then
                        IM = IM + 1
                        MD(IM) = MAXM(IE)
                    Else
                        If MAXM(IE) > MD(IM) Then MD(IM) = MAXM(IE)
                    End If
                    If druk = True Then
                        Print(92, "  MAX DX=" + Format(DX, "####0.0000   "))
                        Print(92, Format(MAXM(IE), "####0.00000   ") + Ctrl)
                    End If
                    i_mx = 1
                End If
181:        Next k
            ' With no zero crossing, the moment of largest magnitude, end moments included,
            ' becomes the element's governing value.
            If i_mx = 0 Then
                IM = IM + 1
                MD(IM) = XMA
            End If

            ' Appends the end point. A position of -1.0 in the next slot marks the end of the
            ' polyline.
            km = km + 1
            MG_MPP(IE, km, 1) = QJ
            MG_MPP(IE, km, 2) = MJ
            MG_MPP(IE, km, 3) = L_mg
            MG_MPP(IE, km + 1, 3) = -1.0

            ' k becomes the slot ll whose Lug equals IE. It groups elements in Mp_MG and DEFL_Mg.
            For ll = 1 To Nug
                If Lug(ll) = IE Then k = ll
            Next ll

            If i_ana > 0 Then GoTo 205

            ' Integrates curvature with Simpson's rule over pairs of steps of length H. The start
            ' values come from node i's solved rotation (sign flipped) and vertical displacement.
            dl = L_mg / t
            H = dl
            HA = H / 3.0
            i1 = 3 * i
            SLOPE(1) = -Q(i1)
            DEFL(1, IM) = Q(i1 - 1)
            ' j1 is saved before the loop because the loop reuses j as the output index, and the
            ' last point needs node j's equations.
            j1 = 3 * j
            MG_UGP(IE, 1, 1) = _
            -DEFL(1, IM) * 1000.0
            MG_UGP(IE, 1, 2) = 0.0
            If druk = True Then
                Print(92, "IE=" + Format(IE, "####0   "))
                Print(92, "i=" + Format(i, "####0   "))
                Print(92, "k=" + Format(k, "####0   "))
                Print(92, "i1=" + Format(i1, "####0   "))
                Print(92, "DEFL(1,IM)=" + Format(DEFL(1, IM), "####0.00000   "))
                Print(92, "SLOPE(1)=" + Format(SLOPE(1), "####0.00000   ") + Ctrl)
            End If
            ' The min/max trackers start at ±1e10 so that the first deflection replaces both.
            defl_ma(1, IM) = 1.0E+10
            defl_ma(2, IM) = -1.0E+10

            If (DEFL(1, IM) < defl_ma(1, IM)) Then defl_ma(1, IM) = DEFL(1, IM)
            If (DEFL(1, IM) > defl_ma(2, IM)) Then defl_ma(2, IM) = DEFL(1, IM)

            ' ii runs over 3, 5, ..., t+1, with output index j = (ii+1)/2. For example, t = 20
            ' gives points 1..11 spaced 2*dl apart. The last point is taken from node j's solution
            ' rather than integrated.
            For ii = 3 To i20 + 1 Step 2
                j = (ii + 1) / 2
                If ii = i20 + 1 Then
                    SLOPE(j) = -Q(j1)
                    DEFL(j, IM) = Q(j1 - 1)
                    MG_UGP(IE, j, 2) = L_mg
                Else
                    SLOPE(j) = SLOPE(j - 1) + HA * (BMOM(ii - 2) + 4.0 * BMOM(ii - 1) + BMOM(ii))
                    DEFL(j, IM) = DEFL(j - 1, IM) + SLOPE(j - 1) * 2.0 * H + HA * (BMOM(ii - 2) * 2.0 * H + 4.0 * BMOM(ii - 1) * H)
                    MG_UGP(IE, j, 2) = MG_UGP(IE, j - 1, 2) + 2.0 * dl
                End If
                If (DEFL(j, IM) < defl_ma(1, IM)) Then defl_ma(1, IM) = DEFL(j, IM)
                If (DEFL(j, IM) > defl_ma(2, IM)) Then defl_ma(2, IM) = DEFL(j, IM)
                ' Stores the deflection negated and multiplied by 1000, with its position in
                ' column 2. A position of -1 in the following slot ends the list.
                MG_UGP(IE, j, 1) = -DEFL(j, IM) * 1000.0
                MG_UGP(IE, j + 1, 2) = -1.0
                If druk = True Then
                    Print(92, " j defl  ")
                    Print(92, Format(j, "####0   "))
                    Print(92, Format(DEFL(j, IM), "####0.0000   "))
                    Print(92, Format(SLOPE(j), "####0.0000   ") + Ctrl)
                End If
            Next ii

205:        If k = k_old Then
                ' When k matches the previous element's k, results are merged: the larger MD and
                ' the lower and higher deflection extremes are kept. Otherwise the slot is
                ' overwritten, and for i_ana = 0 MG_UG receives the negated, scaled extremes.
                If Mp_MG(k) < MD(IM) Then Mp_MG(k) = MD(IM)
                If i_ana = 0 Then
                    If defl_ma(1, IM) * 1000.0 < DEFL_Mg(1, k) Then DEFL_Mg(1, k) = defl_ma(1, IM) * 1000.0
                    If defl_ma(2, IM) * 1000.0 > DEFL_Mg(2, k) Then DEFL_Mg(2, k) = defl_ma(2, IM) * 1000.0
                End If
            Else
                Mp_MG(k) = MD(IM)
                If i_ana = 0 Then
                    DEFL_Mg(1, k) = defl_ma(1, IM) * 1000.0
                    DEFL_Mg(2, k) = defl_ma(2, IM) * 1000.0
                    MG_UG(IE, 1) = -DEFL_Mg(1, k)
                    MG_UG(IE, 2) = -DEFL_Mg(2, k)
                End If
            End If

            ' k_old remembers this element's group for the next element.
            k_old = k

            If druk = True Then
                Print(92, "IM=" + Format(IM, "####0   "))
                Print(92, "k=" + Format(k, "####0   "))
                If i_ana = 0 Then
                    Print(92, "MD(IM)=" + Format(MD(IM), "####0.00000   "))
                    Print(92, "DEFL_Mg(1, k)=" + Format(DEFL_Mg(1, k), "####0.00000   "))
                    Print(92, "DEFL_Mg(2, k)=" + Format(DEFL_Mg(2, k), "####0.00000   ") + Ctrl)
                Else
                    Print(92, "MD(IM)=" + Format(MD(IM), "####0.00000   ") + Ctrl)
                End If
                Print(92, "  " + Ctrl)
            End If
206:        MG_MP(IE) = MD(IM)
        Next IE

        '    Reakcje podporowe

        For IE = 1 To NE
            ' Reactions sum the end forces of every element meeting a support. The start end
            ' (index 1, FA = +1) is used when the support is node i, and the end (index 2, FA =
            ' -1) when it is node j. Local shear and axial force are rotated with CO and SI into
            ' vertical RV and horizontal RH.
            Call S5790()
            For ip = 1 To NA
                If (i <> AK(ip) And j <> AK(ip)) Then Continue For
                FA = 1.0
                ii = 1
                If j = AK(ip) Then
                    FA = -1.0
                    ii = 2
                End If
                RM(ip) = RM(ip) + m(IE, ii) * FA
                RV(ip) = RV(ip) + (QU(IE, ii) * CO - n(IE, ii) * SI) * FA
                RH(ip) = RH(ip) - (QU(IE, ii) * SI + n(IE, ii) * CO) * FA
            Next ip
        Next IE

        ' Support j is returned as its node number, with horizontal, vertical and moment reactions
        ' in columns 1-3.
        NRE = NA
        For j = 1 To NA
            MG_RR(j) = AK(j)
            MG_RE(j, 1) = RH(j)
            MG_RE(j, 2) = RV(j)
            MG_RE(j, 3) = RM(j)
        Next j

        If druk Then FileClose(92)

    End Sub

    ''' <summary>
    ''' Reads LoadsK.cfg into local tables of trapezoidal loads. Each load has two intensity pairs
    ''' (ql_g/ql_k and x_p1/x_p2) and start/end positions x_p11/x_p22, which are divided by 1000. It
    ''' then splits every load over the elements.
    ''' </summary>
    Private Sub Belka_load(ByVal i_ana As Integer)
        Dim jq, k, n, m As Integer
        Dim q_g1, q_g2, q_p1, q_p2 As Single
        Dim ql_g(25), ql_k(25), x_p1(25), x_p2(25), x_p11(25), x_p22(25) As Single
        Dim x_0, x3, x4, qv_k, qv_w As Single
        Dim Uw_cwl_l As Integer
        Dim q_g21, q_p21 As Single

        Uw_cwl_l = 0
        FileOpen(1, Application.StartupPath + "\Configs\LoadsK.cfg", OpenMode.Input)
        Input(1, q_g21)
        Input(1, q_p21)
        Input(1, BP_Module.Uw_cwl)
        Input(1, ql_g(1))
        Input(1, ql_k(1))
        Input(1, x_p1(1))
        Input(1, x_p2(1))
        Input(1, x_p11(1))
        Input(1, x_p22(1))
        x_p11(1) = x_p11(1) / 1000
        x_p22(1) = x_p22(1) / 1000

        ' Uw_cwl_l extra records fill slots 2 onward, directly after the first record.
        Input(1, Uw_cwl_l)
        If Uw_cwl_l > 0 Then
            For i = 2 To Uw_cwl_l + 1
                Input(1, ql_g(i))
                Input(1, ql_k(i))
                Input(1, x_p1(i))
                Input(1, x_p2(i))
                Input(1, x_p11(i))
                Input(1, x_p22(i))
                x_p11(i) = x_p11(i) / 1000
                x_p22(i) = x_p22(i) / 1000
            Next i
        End If

        ' Ile_q more records follow. With Uw_cwl = 1 they go after slot 1 and the extra slots.
        ' Example: Uw_cwl = 1, Uw_cwl_l = 2 and Ile_q = 3 fill slots 1, 2-3 and 4-6, and the total
        ' below becomes 3 + 2 + 1 = 6.
        Input(1, Ile_q)
        If Ile_q > 0 Then
            For i = 1 To Ile_q
                If (BP_Module.Uw_cwl = 0) Then
                    j = i + Uw_cwl_l
                Else
                    j = i + 1 + Uw_cwl_l
                End If
                Input(1, ql_g(j))
                Input(1, ql_k(j))
                Input(1, x_p1(j))
                Input(1, x_p2(j))
                Input(1, x_p11(j))
                Input(1, x_p22(j))
                x_p11(j) = x_p11(j) / 1000
                x_p22(j) = x_p22(j) / 1000
            Next i
        End If
        Ile_q = Ile_q + Uw_cwl_l + 1 * BP_Module.Uw_cwl
        ' Gives each element the part of each load between its ends x3 and x4, measured from
        ' element 1's first node. The part has start intensity QV at local offset TV and end
        ' intensity QW at TW, found by linear interpolation. QV and QW are reset first so that
        ' elements the load misses stay zero and are skipped by S7200 and S7300.
        For jq = 1 To Ile_q
            If i_ana = 0 Then
                q_g1 = ql_g(jq) : q_g2 = ql_k(jq)
            Else
                q_g1 = x_p1(jq) : q_g2 = x_p2(jq)
            End If
            q_p1 = x_p11(jq) : q_p2 = x_p22(jq)
            k = 1
            n = NE
            x_0 = X(NI(k))
            For j = k To n
                m = j
                QV(m, jq) = 0.0
                QW(m, jq) = 0.0
                x3 = X(NI(m)) - x_0
                x4 = X(NJ(m)) - x_0
                ' Example: a load from 1.0 to 3.0 with intensity 2 to 6, on an element from 2.0 to
                ' 4.0. The load starts before x3, so QV = 2 + 4 * 1/2 = 4 at TV = 0; it ends
                ' inside, so QW = 6 at TW = 1.0.
                If q_p1 < x3 Then
                    If q_p2 <= x3 Then Continue For
                    qv_k = q_g1 + (q_g2 - q_g1) * (x3 - q_p1) / (q_p2 - q_p1)
                    TV(m, jq) = 0.0
                    QV(m, jq) = qv_k
                ElseIf q_p1 = x3 Then
                    If q_p2 <= x3 Then Continue For
                    qv_k = q_g1
                    TV(m, jq) = 0.0
                    QV(m, jq) = qv_k
                ElseIf q_p1 > x3 Then
                    If q_p1 >= x4 Then Continue For
                    qv_k = q_g1
                    QV(m, jq) = qv_k
                    TV(m, jq) = q_p1 - x3
                End If
                If q_p2 <= x4 Then
                    qv_w = q_g2
                    QW(m, jq) = qv_w
                    TW(m, jq) = q_p2 - x3
                End If
                If q_p2 > x4 Then
                    qv_w = q_g1 + (q_g2 - q_g1) * (x4 - q_p1) / (q_p2 - q_p1)
                    QW(m, jq) = qv_w
                    TW(m, jq) = x4 - x3
                End If
            Next j
        Next jq
        FileClose(1)
    End Sub
    ''' <summary>
    ''' Sets, for element IE, the end nodes i and j, release type G, and stiffness EI and EA (E
    ''' times IB or AR with fixed power-of-ten factors). It also sets the division count in i20, the
    ''' length L_mg and the direction cosines CO and SI. Every per-element step in BelkaRK reads
    ''' these fields, so this must run first for each IE.
    ''' </summary>
    Private Sub S5790()
        i = NI(IE)
        j = NJ(IE)
        G = GT(IE)
        EI = E * IB(IE) * 10 ^ -8
        EA = E * AR(IE) * 10 ^ -4
        i20 = P(IE)
        LX = X(j) - X(i)
        LY = Y(j) - Y(i)
        L_mg = Math.Sqrt(LX * LX + LY * LY)
        ' A zero length raises Blad, and CO and SI keep the previous element's values.
        If L_mg <= 0.0 Then
            Blad = True
        Else
            CO = LX / L_mg
            SI = LY / L_mg
        End If
        If druk = True Then
            Print(92, "IE=" + Format(IE, "####0   "))
            Print(92, "  i=" + Format(i, "####0   "))
            Print(92, "  P(IE)=" + Format(P(IE), "####0   "))
            Print(92, "  IB(IE)=" + Format(IB(IE), "####0.00000   "))
            Print(92, "  L_mg=" + Format(L_mg, "####0.00   "))
            Print(92, "  co=" + Format(CO, "####0.00   "))
            Print(92, "  si=" + Format(SI, "####0.00   ") + Ctrl)
        End If
    End Sub
    ''' <summary>
    ''' Solves A u = Q by banded Gaussian elimination without pivoting. For each pivot row j, rows
    ''' IK = j+1..j+NB-1 are reduced, the multipliers CN are stored back in row j, and Q is reduced
    ''' in step. Back substitution then runs from the last equation upward.
    ''' </summary>
    Private Sub S5860()
        Dim i, j, k As Integer
        For j = 1 To N3
            IK = j
            For i = 2 To NB
                IK = IK + 1
                ' A zero pivot is replaced by 1 so the division cannot fail; this also keeps any
                ' restrained equation at zero.
                If A(j, 1) = 0.0 Then A(j, 1) = 1.0
                CN = A(j, i) / A(j, 1)
                JK = 0
                ' The last row has no rows below it to update in A.
                If j = N3 Then GoTo 19
                For k = i To NB
                    JK = JK + 1
                    A(IK, JK) = A(IK, JK) - CN * A(j, k)
                Next k
19:             A(j, i) = CN
                Q(IK) = Q(IK) - CN * Q(j)
            Next i
            Q(j) = Q(j) / A(j, 1)
        Next j
        For IZ = 2 To N3
            j = N3 - IZ + 1
            For i = 2 To NB
                k = j + i - 1
                Q(j) = Q(j) - A(j, i) * Q(k)
            Next i
        Next IZ
    End Sub
    ''' <summary>
    ''' Adds the fixed-end forces of all loads on element IE to LV. Each load is taken with reversed
    ''' sign and split into a uniform block t1 over [V, W] plus a triangle of height t2 - t1, each
    ''' giving end moments and end shears. Because Visual Basic names are case-insensitive, x1 and
    ''' X1, v and V, and w and W are the same fields.
    ''' </summary>
    Private Sub S7200() 'subprograma obliczeń dla charakterystyk trapezowych
        Dim k As Integer
        XML = 0.0
        XMP = 0.0
        RLL = 0.0
        RPP = 0.0
        For k = 1 To Ile_q
            If QV(IE, k) = 0.0 And QW(IE, k) = 0.0 Then Continue For
            t1 = -QV(IE, k)
            t2 = -QW(IE, k)
            V = TV(IE, k)
            W = TW(IE, k)
            x1 = W - V
            x2 = X1 / L_mg
            Z1 = V + X1 * 0.5
            Z2 = L_mg - W + X1 * 0.5
            ' This is the uniform block's contribution; x2 is its width as a fraction of L_mg.
            S = t1 * Z1 * Z2 * x2
            XMLL = -S * (Z2 / L_mg - x1 * x1 * (2.0 / Z1 - 1.0 / Z2) / L_mg / 12.0)
            XMPP = S * (Z1 / L_mg - x1 * x1 * (2.0 / Z2 - 1.0 / Z1) / L_mg / 12.0)
            RLL = t1 * x2 * Z2
            RPP = t1 * x1
            ' This adds the linear (triangular) part. The end shears are then corrected by
            ' (XMLL+XMPP)/L_mg so that the end moments stay in equilibrium.
            Z3 = t2 - t1
            Z4 = x2 / 3.0
            Z1 = V / L_mg + Z4 + Z4
            Z2 = (L_mg - W) / L_mg + Z4
            Z5 = Z4 * Z4 * Z4 * 0.2 / Z1 / Z2
            Z6 = Z4 * Z4 * 0.5 / Z1 / Z2
            S = Z3 * x2 * Z1 * Z2 * 0.5 * L_mg * L_mg
            XMLL = XMLL - S * (Z2 - (3.0 * Z2 - 1.0) * Z6 - Z5)
            XMPP = XMPP + S * (Z1 - (3.0 * Z1 - 1.0) * Z6 + Z5)
            RLL = RLL + Z3 * X1 * Z2 * 0.5 - (XMLL + XMPP) / L_mg
            RPP = (t1 + Z3 * 0.5) * X1 - RLL
            LV(2) = LV(2) + RLL
            LV(3) = LV(3) + XMLL
            LV(5) = LV(5) + RPP
            LV(6) = LV(6) + XMPP
            ' RA and RB are the simply supported reactions by the lever rule: XB*(t1+2*t2) is the
            ' trapezoid's centroid distance from V, and Z3 is the resultant divided by L. Example:
            ' uniform t1 = t2 = 2, V = 0, W = 2, L = 4 gives XB = 1/6, Z1 = Z2 = 1, Z3 = 1, RA = 3
            ' and RB = 1. Here t1 and t2 are negated, so both come out negative.
            If t1 + t2 <> 0.0 Then
                XB = (w - v) / (t1 + t2) / 3.0
            Else
                XB = 0.0
            End If
            Z1 = (t1 + 2.0 * t2) * XB
            Z2 = (t1 * 2.0 + t2) * XB
            Z3 = (t1 + t2) * (w - v) * 0.5 / L_mg
            RA = Z3 * (L_mg - w + Z2)
            RB = Z3 * (V + Z1)
            RL(IE) = RL(IE) + RA
            RP(IE) = RP(IE) + RB
400:    Next k
        If druk = True Then
            Print(92, "Trapezowe - Reakcje IE=" + Format(IE, "####0    "))
            Print(92, Format(RL(IE), "####0.000   "))
            Print(92, Format(RP(IE), "####0.000   "))
            Print(92, Format(XMLL, "####0.000   "))
            Print(92, Format(XMPP, "####0.000   ") + Ctrl)
        End If
    End Sub

    ''' <summary>
    ''' At the current DX on element IE, returns XPP, the load resultant to the left of DX, and XMO,
    ''' the simple-span moment, from the trapezoidal loads plus the uniform PY. BelkaRK subtracts
    ''' XPP from the start shear and adds XMO to the interpolated end moments.
    ''' </summary>
    Private Sub S7300()
        Dim k As Integer
        XPP = 0.0
        XMO = 0.0
        For k = 1 To Ile_q
            If QV(IE, k) = 0.0 And QW(IE, k) = 0.0 Then Continue For
            t1 = QV(IE, k)
            t2 = QW(IE, k)
            V = TV(IE, k)
            W = TW(IE, k)
            If t1 + t2 <> 0.0 Then
                XB = (W - V) / (t1 + t2) / 3.0
            Else
                XB = 0.0
            End If
            Z1 = (t1 + 2.0 * t2) * XB
            Z2 = (t1 * 2 + t2) * XB
            Z3 = (t1 + t2) * (W - V) * 0.5 / L_mg
            RA = Z3 * (L_mg - W + Z2)
            RB = Z3 * (V + Z1)
            Z5 = t2 - t1
            Z6 = W - V
            If t1 + t2 = 0.0 Then Continue For
            ' There are three cases. Left of the load only RA acts. Right of it the whole load has
            ' passed and RB gives the moment. Inside it, part of the trapezoid has passed.
            If DX <= V Then
                XMO = XMO + RA * DX
                GoTo 700
            Else
                If DX >= W Then
                    XMO = XMO + RB * (L_mg - DX)
                    XPP = XPP + RA + RB
                    GoTo 700
                Else
                    ' Example: t1 = 2, t2 = 6 over V = 0 to W = 2, with DX = 1. Then Z4 = 2 +
                    ' 1*4/2 = 4, the passed load is (2 + 4)/2 * 1 = 3, and its moment about DX is
                    ' 1*(4 + 4)/6 = 4/3.
                    Z4 = t1 + (DX - V) * Z5 / Z6
                    Z2 = DX - V
                    XPP = XPP + (t1 + Z4) * 0.5 * Z2
                    XMO = XMO + RA * DX - Z2 * Z2 * (2 * t1 + Z4) / 6
                End If
            End If
700:    Next k
        ' A uniform PY over the whole span adds reaction PY*L/2, passed load PY*DX and the
        ' parabolic moment.
        RA = PY(IE) * L_mg * 0.5
        XPP = XPP + PY(IE) * DX
        XMO = XMO + RA * DX - DX * DX * PY(IE) * 0.5
    End Sub
End Module
