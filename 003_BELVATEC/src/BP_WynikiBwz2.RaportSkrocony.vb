' Writes the torsion part of a short results report to the channel kan. Each printed piece is a
' control record starting "3," (or "5," for a picture) followed by one text line, and Akty carries
' the position forward, rising by 4.3 to 4.5 per block. WynSkroc reads shared results (MG_RE,
' MG_SW, MG_MP) and resistances (PRs1 or R_wRd2022 chosen by Norma, PRW1, VRRd, MR1, MR2), finds
' the worst case of each check with running-maximum scans, and prints the formula, the values and
' the ratio. Each ratio is handed to Zapiszrob3 through the shared rob3, and Drukwar5, set by the
' shear check, decides how a later check prints. The block guarded by Ile_zaK > 0 and the block
' guarded by Chyl run only when those hold, and the closing line prints 100 * rob3max as a
' percentage.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class BP_WynikiBwz2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Takes no parameters and returns nothing; all inputs are fields of the form, and the outputs
    ''' are the text written to kan plus the fields Akty, rob3, rob3max, wspor and Drukwar5.
    ''' </summary>
    Private Sub WynSkroc()
        'Skręcanie
        Dim MomZY, MomZY1, MaksskrPrz, MinskrPrz As Single
        Dim MaksskrLe, MinskrLe, MaksskrWe, MinskrWe, MaksskrNa, MinskrNa As Integer
        Dim XI1, XI2, XMIN, XMaks, XX, XXL, XXP, Wm, Max1, Max2, MiN1, MiN2, WW As Single
        Dim MY(8) As Single
        Dim ZTU, WY, WYT, XWY, PZ2, XPS, MstD, MstG, MaksPrS, MaksMstS As Single
        Dim MomsW(6), MomsR(6), PrS(6), MomsT(6) As Single
        Dim MaxMaxPrS, PZ3, Ekx As Single
        Dim YNapis, Napis, NapisZi, NapisVr As String
        Dim NapisZ(8), NapisL(8), NapisP(8), NapisG(8) As String
        Dim Pret, LPret, PPret, GPret As Integer
        Dim MomLokL(4), MomLokP(4) As Single
        Dim KatyL(4, 2) As Integer
        Dim NazwaLokM(4) As String
        Dim NapisPret As String
        ' krm serves both as loop variable and as group pointer, while je, MaksskrLe, MinskrLe and
        ' MinskrWe are reused by several sections with different meanings, so a section may see
        ' values left by an earlier one.
        Dim i, je, krm, kre As Integer
        Dim Mnap, xiMin, Max As Single
        Dim Chyl As Boolean
        ' Chyl decides whether the final Msgtxt(43) block is printed. With more than two supports
        ' it is set when Lpd - 2 exceeds Ile_zaK, e.g. Lpd = 5 and Ile_zaK = 2 give 1 > 0. With
        ' exactly two supports it is set when either end has Uzu = -1, and with fewer it stays
        ' False.
        Chyl = False
        If Lpd > 2 And (Lpd - 2 - Ile_zaK > 0) Then Chyl = True
        If Lpd = 2 And Uzu(1) = -1 Then Chyl = True
        If Lpd = 2 And Uzu(2) = -1 Then Chyl = True

        ' Akty is the running position; each block adds to it so the next control record that
        ' carries NaszFor(Akty) lands below the previous text.
        Akty = Akty + 4.6


        WW = 0

        ' rob3max is zeroed here and read again only by the closing line; this method assigns it
        ' nowhere else, so the final percentage is whatever the Zapiszrob3 calls in between leave
        ' in it.
        rob3max = 0

        ' Heading with the general condition R_Ed / R_Rd < 1; IndexL is called with the subscript
        ' text that follows each symbol, and the "3,,," records leave the position fields empty.
        kan.WriteLine("3,6.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine(Msgtxt(40) + "     R")
        IndexL("Ed")

        kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine(" / R")
        IndexL("Rd")

        kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine(" < 1")
        Akty = Akty + 4.3
        MaxMaxPrS = 0
        Ekx = 0
        NapisZi = ""
        ' Left end with Uzu = -2 and a positive Wspo_l: the reaction MG_RE(1, 2) is divided by
        ' PRs1 under Norma 2010 and by R_wRd2022 otherwise. A zero or negative reaction skips the
        ' block and MaxMaxPrS stays 0.
        If Uzu(1) = -2 And Wspo_l > 0 And MG_RE(1, 2) > 0 Then
            If Norma = 2010 Then
                PZ3 = PRs1
            Else
                PZ3 = R_wRd2022
            End If
            Ekx = MG_RE(1, 2)
            MaxMaxPrS = Ekx / PZ3
            ' The label is Msgtxt(68) with its last three characters cut off; wspor keeps Wspo_l
            ' for the c < 1.5 hw line printed below.
            NapisZi = Mid(Msgtxt(68), 1, Len(Msgtxt(68)) - 3)
            wspor = Wspo_l
        End If

        ' The right end replaces the left result only with a strictly larger ratio, e.g. left 120
        ' / 200 = 0.6 against right 150 / 200 = 0.75 makes Msgtxt(69) and Wspo_p the ones printed;
        ' a tie keeps the left end.
        If Uzu(Lpd) = -2 And Wspo_p > 0 Then
            If Norma = 2010 Then
                PZ3 = PRs1
            Else
                PZ3 = R_wRd2022
            End If

            If (MG_RE(Lpd, 2) / PZ3) > MaxMaxPrS Then
                MaxMaxPrS = MG_RE(Lpd, 2) / PZ3
                Ekx = MG_RE(Lpd, 2)
                NapisZi = Mid(Msgtxt(69), 1, Len(Msgtxt(69)) - 3)
                wspor = Wspo_p
            End If
        End If
        ' Printed only if one end gave a positive ratio; PZ3 is chosen again because the left-end
        ' block may not have run.
        If MaxMaxPrS > 0 Then
            kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            If Norma = 2010 Then
                PZ3 = PRs1
            Else
                PZ3 = R_wRd2022
            End If
            kan.WriteLine(NapisZi + "   " + VB.Format(Ekx, "## ###.##") + " / " + VB.Format(PZ3, "## ###.##") + " = ")
            ' Zapiszrob3 receives the value through the shared rob3 rather than an argument, so
            ' rob3 has to be set right before every call.
            rob3 = MaxMaxPrS
            Zapiszrob3()

            kan.WriteLine("3,@10.0,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            ' Prints c < 1.5 hw with wspor, b and hw as whole numbers, then places the picture
            ' c_m15h.bmp from folder P1S through a "5," record using Akty - 5 instead of Akty.
            kan.WriteLine(" c < 1.5 hw       (" + VB.Format(wspor, "0") + " - " + VB.Format(b, "0") + " / 2 < 1.5 * " + VB.Format(hw, "0") + " )")

            WW = Akty - 5
            kan.WriteLine("5,155," + NaszFor(WW, "###0.0") + ",23.3,20.0")
            kan.WriteLine(P1S + "\c_m15h.bmp")
            Akty = Akty + 4.3
        End If

        ' Second reaction check, for end supports that are not Uzu = -3 and have Wspo_l or Wspo_p
        ' below 1. A negative Npd(2, end) doubles the resistance: MG_RE(1, 2) = 90, PZ3 = 100 and
        ' Npd(2, 1) < 0 give 90 / (2 * 100) = 0.45.
        MaxMaxPrS = 0
        je = 0
        Ekx = 0
        If Uzu(1) <> -3 And Wspo_l < 1 Then

            If Npd(2, 1) < 0 Then
                GPret = 2
            Else
                GPret = 1
            End If
            If Norma = 2010 Then PZ3 = PRs1 Else PZ3 = R_wRd2022
            If MG_RE(1, 2) > 0 Then
                MaxMaxPrS = MG_RE(1, 2) / (GPret * PZ3)
                je = 1
                Ekx = MG_RE(1, 2)
            End If
        End If

        ' The right end wins only with a strictly larger ratio, and then GPret, je and Ekx all
        ' switch to it, so the printed divisor PZ3 * GPret and support number je match the chosen
        ' end.
        If Uzu(Lpd) <> -3 And Wspo_p < 1 Then
            If Npd(2, Lpd) < 0 Then
                Pret = 2
            Else
                Pret = 1
            End If
            If MG_RE(Lpd, 2) > 0 Then
                If Norma = 2010 Then PZ3 = PRs1 Else PZ3 = R_wRd2022
                If MaxMaxPrS < (MG_RE(Lpd, 2) / (Pret * PZ3)) Then
                    MaxMaxPrS = (MG_RE(Lpd, 2) / (Pret * PZ3))
                    GPret = Pret
                    je = Lpd
                    Ekx = MG_RE(Lpd, 2)
                End If
            End If
        End If
        If MaxMaxPrS > 0 Then
            kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            If Norma = 2010 Then PZ3 = PRs1 Else PZ3 = R_wRd2022

            ' je is 1 or Lpd here and is printed as the support number after Msgtxt(44).
            kan.WriteLine(Msgtxt(44) + " " + CStr(je) + "   " + VB.Format(Ekx, "## ##0.00") + " / " + VB.Format(PZ3 * GPret, "## ##0.00") + " = ")
            rob3 = MaxMaxPrS
            Zapiszrob3()

            Akty = Akty + 4.3
        Else
            ' Msgtxt(55) is written only when neither this check nor the cantilever check printed
            ' a result, since NapisZi stays empty exactly when the cantilever block was skipped.
            If NapisZi = "" Then
                kan.WriteLine(Msgtxt(55))
            End If

        End If

        ' Span torsion moments: Max1 and MiN1 start at 0, so only positive maxima and negative
        ' minima are kept. MaksskrLe (maximum) and je (minimum) hold a location code: -1 for the
        ' left cantilever, 10 for the right one, otherwise the span number.
        MiN1 = 0
        Max1 = 0
        krm = 1
        i = 0
        ' With a right cantilever the scan stops one node earlier, because that last piece is read
        ' from MG_SW(Nug, 5) below instead of MG_MP.
        If Wspo_p > 0 Then
            kre = Liczba_wezlowK - 2
        Else
            kre = Liczba_wezlowK - 1
        End If
        ' A left cantilever is read from MG_SW(2, 5), and the span scan then starts at node 2
        ' instead of 1.
        If Wspo_l > 0 Then
            If MiN1 > MG_SW(2, 5) Then
                MiN1 = MG_SW(2, 5)
                je = -1
            End If
            If Max1 < MG_SW(2, 5) Then
                Max1 = MG_SW(2, 5)
                MaksskrLe = -1
            End If
            krm = 2
        End If
        ' The start value krm is read once when the For begins. A node is counted as a span when
        ' Podpar equals at krm and krm + 1 or when ListaPocZK(krm) is 1; i numbers those spans, so
        ' the printed value is a span number, not a node index, and Podpar is read up to kre + 1.
        For krm = krm To kre
            If Podpar(krm) = Podpar(krm + 1) Then
                i = i + 1
                If MiN1 > MG_MP(krm) Then
                    MiN1 = MG_MP(krm)
                    je = i
                End If
                If Max1 < MG_MP(krm) Then
                    Max1 = MG_MP(krm)
                    MaksskrLe = i
                End If
            ElseIf ListaPocZK(krm) = 1 Then
                i = i + 1
                If MiN1 > MG_MP(krm) Then
                    MiN1 = MG_MP(krm)
                    je = i
                End If
                If Max1 < MG_MP(krm) Then
                    Max1 = MG_MP(krm)
                    MaksskrLe = i
                End If
            End If
        Next krm

        If Wspo_p > 0 Then

            If MiN1 > MG_SW(Nug, 5) Then
                MiN1 = MG_SW(Nug, 5)
                je = 10
            End If
            If Max1 < MG_SW(Nug, 5) Then
                Max1 = MG_SW(Nug, 5)
                MaksskrLe = 10
            End If
        End If

        Akty = Akty + 4.5
        kan.WriteLine("3,6.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine(Msgtxt(41) + ":     |M")
        IndexL("Ed")
        kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine("| / M")
        IndexL("Rd")

        kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine(" < 1")
        Akty = Akty + 4.5

        ' The positive extreme is divided by MR1; e.g. Max1 = 30 with MR1 = 60 prints 0.5.
        If Max1 > 0 Then
            Select Case MaksskrLe
                Case -1
                    Napis = VB.Mid(Msgtxt(68), 1, Len(Msgtxt(68)) - 3) + " - (max)"
                Case 10
                    Napis = VB.Mid(Msgtxt(69), 1, Len(Msgtxt(69)) - 3) + " - (max)"
                Case 1 To 8
                    Napis = Msgtxt(60) + VB.Format(MaksskrLe, "  0  ") + " - (max)"
            End Select
            kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Napis + "  " + VB.Format(Max1, "## ##0.00") + " / " + VB.Format(MR1, "## ##0.00") + " = ")
            rob3 = Max1 / MR1
            Zapiszrob3()
            Akty = Akty + 4.5
        End If

        ' The negative extreme is printed as a magnitude and divided by MR2, so positive and
        ' negative moments are checked against separate resistances.
        If MiN1 < 0 Then
            Select Case je
                Case -1
                    Napis = VB.Mid(Msgtxt(68), 1, Len(Msgtxt(68)) - 3) + " - (min)"
                Case 10
                    Napis = VB.Mid(Msgtxt(69), 1, Len(Msgtxt(69)) - 3) + " - (min)"
                Case 1 To 8
                    Napis = Msgtxt(60) + VB.Format(je, "  0  ") + " - (min)"
            End Select

            kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Napis + " |" + VB.Format(MiN1, "## ##0.00 ") + " | / " + VB.Format(MR2, "## ##0.00 ") + " = ")
            rob3 = System.Math.Abs(MiN1) / MR2
            Zapiszrob3()
            Akty = Akty + 4.5
        End If
        ' Block for Ile_zaK > 0; NzaK(1) to NzaK(Ile_zaK) are indices into MG_RE and are also what
        ' gets printed after Msgtxt(44).
        If Ile_zaK > 0 Then
            kan.WriteLine("3,6.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(42) + ":")
            Akty = Akty + 4.5

            kan.WriteLine("3,10.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(54) + " 1:   R")
            IndexL("Ed")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" / R")
            IndexL("w, Rd")

            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" < 1")
            Akty = Akty + 4.5
            XMaks = 0
            XMIN = 0
            ' Check 1 takes the largest reaction among the NzaK entries and divides it by 2 *
            ' PRW1; je keeps the position k in NzaK. If none is positive, Msgtxt(55) is written
            ' and Zapiszrob3 is not called.
            For krm = 1 To Ile_zaK
                If XMaks < MG_RE(NzaK(krm), 2) Then
                    XMaks = MG_RE(NzaK(krm), 2)
                    je = krm
                End If
            Next krm
            kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            If XMaks > 0 Then
                kan.WriteLine(Msgtxt(44) + " " + CStr(NzaK(je)) + "    " + VB.Format(XMaks, "## ##0.00") + " / " + VB.Format(2 * PRW1, "## ##0.00") + " = ")
                rob3 = XMaks / (2 * PRW1)
                Zapiszrob3()
            Else
                kan.WriteLine(Msgtxt(55))
            End If

            Akty = Akty + 4.5
            kan.WriteLine("3,10.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(54) + " 2:    V")
            IndexL("Ed")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" / V")
            IndexL("Rd")

            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" < 1")
            Akty = Akty + 4.5

            ' Check 2 walks the nodes; ListaPocZK(krm) = 2 marks the first of three nodes krm, krm
            ' + 1, krm + 2 forming one group, counted by i. Positions 1 and 3 use |MG_SW(., 3)| /
            ' VRRd, the middle uses the larger of MG_SW(krm, 4) and MG_SW(krm + 1, 3) against 2 *
            ' VRRd.
            ZTU = 0
            i = 0
            MaxMaxPrS = 0
            For krm = 2 To NLlok
                If ListaPocZK(krm) = 2 Then
                    i = i + 1
                    If System.Math.Abs(MG_SW(krm, 3)) / VRRd > MaxMaxPrS Then
                        MaxMaxPrS = System.Math.Abs(MG_SW(krm, 3)) / VRRd
                        je = i
                        MaksskrLe = 1
                        XMaks = MG_SW(krm, 3)
                    End If
                    ' Example: VRRd = 100, MG_SW(krm, 4) = -60 and MG_SW(krm + 1, 3) = 80 give ZTU
                    ' = 80 and a ratio of 80 / 200 = 0.4.
                    ZTU = System.Math.Max(System.Math.Abs(MG_SW(krm, 4)), System.Math.Abs(MG_SW(krm + 1, 3)))

                    If ZTU / (2 * VRRd) > MaxMaxPrS Then
                        MaxMaxPrS = ZTU / (2 * VRRd)
                        je = i
                        MaksskrLe = 2
                        XMaks = ZTU
                    End If

                    If System.Math.Abs(MG_SW(krm + 2, 3)) / VRRd > MaxMaxPrS Then
                        MaxMaxPrS = System.Math.Abs(MG_SW(krm + 2, 3)) / VRRd
                        je = i
                        MaksskrLe = 3
                        XMaks = MG_SW(krm + 2, 3)
                    End If
                    ' Adding 2 plus the For step of 1 moves krm past the whole group, so MG_SW
                    ' must have rows up to the last group start plus 2.
                    krm = krm + 2
                End If
            Next krm

            kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            ' MaksskrLe picks the label Msgtxt(47), (48) or (49) for positions 1, 2 and 3, and
            ' with it the divisor VRRd or 2 * VRRd.
            Select Case MaksskrLe
                Case 1
                    NapisZi = "    " + Msgtxt(47)
                    kan.WriteLine(Msgtxt(44) + " " + CStr(NzaK(je)) + "   |" + VB.Format(XMaks, "## ##0.00") + "| / " + VB.Format(VRRd, "## ##0.00") + " = ")
                Case 2
                    NapisZi = "    " + Msgtxt(48)
                    kan.WriteLine(Msgtxt(44) + " " + CStr(NzaK(je)) + "   |" + VB.Format(XMaks, "## ##0.00") + "| / " + VB.Format(2 * VRRd, "## ##0.00") + " = ")
                Case 3
                    NapisZi = "    " + Msgtxt(49)
                    kan.WriteLine(Msgtxt(44) + " " + CStr(NzaK(je)) + "   |" + VB.Format(XMaks, "## ##0.00") + "| / " + VB.Format(VRRd, "## ##0.00") + " = ")
            End Select
            rob3 = MaxMaxPrS
            Zapiszrob3()
            ' Drukwar5 is only ever set True in this method; check 5 below reads it to choose
            ' between the interaction formula and the V_Ed / V_Rd <= 0.5 note.
            If rob3 > 0.5 Then Drukwar5 = True
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(NapisZi)

            Akty = Akty + 4.3
            kan.WriteLine("3,10.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(54) + " 3:   |M")
            IndexL("Ed")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine("| / M")
            IndexL("Rd")

            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" < 1")
            Akty = Akty + 4.5

            ' Check 3 stores ratios, not moments, in Max1 and MiN1: positive values over MR1,
            ' negative values over MR2, the middle position using column 6 over twice the
            ' resistance. LPret and PPret keep the group start node, so position 3 is reprinted
            ' from row LPret + 2 or PPret + 2.
            i = 0
            Max1 = 0
            MiN1 = 0
            'Moment skręcający
            For krm = 2 To NLlok
                If ListaPocZK(krm) = 2 Then
                    i = i + 1
                    If MG_SW(krm, 5) / MR1 > Max1 Then
                        Max1 = MG_SW(krm, 5) / MR1
                        je = i
                        MaksskrLe = 1
                        LPret = krm
                    End If

                    If MG_SW(krm, 5) / MR2 < MiN1 Then
                        MiN1 = MG_SW(krm, 5) / MR2
                        MinskrLe = i
                        MinskrWe = 1
                        PPret = krm
                    End If

                    If MG_SW(krm, 6) / (2 * MR1) > Max1 Then
                        Max1 = MG_SW(krm, 6) / (2 * MR1)
                        je = i
                        MaksskrLe = 2
                        LPret = krm
                    End If

                    If MG_SW(krm, 6) / (2 * MR2) < MiN1 Then
                        MiN1 = MG_SW(krm, 6) / (2 * MR2)
                        MinskrLe = i
                        MinskrWe = 2
                        PPret = krm
                    End If

                    If MG_SW(krm + 2, 5) / MR1 > Max1 Then
                        Max1 = MG_SW(krm + 2, 5) / MR1
                        je = i
                        MaksskrLe = 3
                        LPret = krm
                    End If
                    If MG_SW(krm + 2, 5) / MR2 < MiN1 Then
                        MiN1 = MG_SW(krm + 2, 5) / MR2
                        MinskrLe = i
                        MinskrWe = 3
                        PPret = krm
                    End If

                    krm = krm + 2
                End If
            Next krm
            ' The side with the larger magnitude is reported, the positive side on a tie; rob3
            ' takes the stored ratio directly because it is already divided.
            If System.Math.Abs(MiN1) > System.Math.Abs(Max1) Then
                Select Case MinskrWe
                    Case 1
                        NapisZi = "    " + Msgtxt(47)
                        kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                        kan.WriteLine(Msgtxt(44) + " " + CStr(NzaK(MinskrLe)) + "   |" + VB.Format(MG_SW(PPret, 5), "## ##0.00") + "| / " + VB.Format(MR2, "## ##0.00") + " = ")
                        rob3 = System.Math.Abs(MiN1)
                    Case 2
                        NapisZi = "    " + Msgtxt(48)
                        kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                        kan.WriteLine(Msgtxt(44) + " " + CStr(NzaK(MinskrLe)) + "   |" + VB.Format(MG_SW(PPret, 6), "## ##0.00") + "| / " + VB.Format(2 * MR2, "## ##0.00") + " = ")
                        rob3 = System.Math.Abs(MiN1)
                    Case 3
                        NapisZi = "    " + Msgtxt(49)
                        kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                        kan.WriteLine(Msgtxt(44) + " " + CStr(NzaK(MinskrLe)) + "   |" + VB.Format(MG_SW(PPret + 2, 5), "## ##0.00") + "| / " + VB.Format(MR2, "## ##0.00") + " = ")
                        rob3 = System.Math.Abs(MiN1)
                End Select
            Else
                Select Case MaksskrLe
                    Case 1
                        NapisZi = "    " + Msgtxt(47)
                        kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                        kan.WriteLine(Msgtxt(44) + " " + CStr(NzaK(je)) + "    " + VB.Format(MG_SW(LPret, 5), "## ##0.00") + "  / " + VB.Format(MR1, "## ##0.00") + " = ")
                        rob3 = Max1
                    Case 2
                        NapisZi = "    " + Msgtxt(48)
                        kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                        kan.WriteLine(Msgtxt(44) + " " + CStr(NzaK(je)) + "    " + VB.Format(MG_SW(LPret, 6), "## ##0.00") + "  / " + VB.Format(2 * MR1, "## ##0.00") + " = ")
                        rob3 = Max1
                    Case 3
                        NapisZi = "    " + Msgtxt(49)
                        kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                        kan.WriteLine(Msgtxt(44) + " " + CStr(NzaK(je)) + "    " + VB.Format(MG_SW(LPret + 2, 5), "## ##0.00") + "  / " + VB.Format(MR1, "## ##0.00") + " = ")
                        rob3 = Max1
                End Select

            End If
            Zapiszrob3()

            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(NapisZi)

            Akty = Akty + 4.3
            kan.WriteLine("3,10.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(54) + " 4:   |M")
            IndexL("Ed")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine("| / M")
            IndexL("Rd")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" + R")
            IndexL("Ed")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" / R")
            IndexL("w,Rd")

            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" < 1.25")
            Akty = Akty + 4.5
            ' Check 4 adds the reaction and torsion ratios per group, skipping groups whose
            ' MG_RE(NzaK(i), 2) is not positive. Column 6 is taken against 2 * MR2 when negative
            ' and 2 * MR1 otherwise, and MomZY keeps that divisor for printing.
            i = 0
            MaxMaxPrS = 0
            For krm = 2 To NLlok
                If ListaPocZK(krm) = 2 Then
                    i = i + 1
                    If MG_RE(NzaK(i), 2) > 0 Then
                        If MG_SW(krm, 6) < 0 Then
                            PZ2 = 2 * MR2
                        Else
                            PZ2 = 2 * MR1
                        End If
                        ' Example: reaction 50 with PRW1 = 100 gives 0.25; MG_SW(krm, 6) = -30
                        ' with MR2 = 40 gives 30 / 80 = 0.375; the sum 0.625 over the 1.25 limit
                        ' prints 0.5.
                        If (MG_RE(NzaK(i), 2) / (2 * PRW1)) + System.Math.Abs((MG_SW(krm, 6) / PZ2)) > MaxMaxPrS Then
                            MaxMaxPrS = (MG_RE(NzaK(i), 2) / (2 * PRW1)) + System.Math.Abs((MG_SW(krm, 6) / PZ2))
                            je = i
                            MinskrLe = krm
                            MomZY = PZ2
                        End If
                    End If
                    krm = krm + 2
                End If
            Next krm

            kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")

            If MaxMaxPrS < 0.001 Then
                kan.WriteLine(Msgtxt(55))
            Else
                kan.WriteLine(Msgtxt(44) + " " + CStr(NzaK(je)) + "       (|" + VB.Format(MG_SW(MinskrLe, 6), "## ##0.00") + "| / " + VB.Format(MomZY, "## ##0.00") + " + " + VB.Format(MG_RE(NzaK(je), 2), "## ##0.00") + " / " + VB.Format(2 * PRW1, "## ##0.00") + ") / 1.25 = ")

            End If
            ' rob3 is passed on even when the total is below 0.001 and Msgtxt(55) was printed; it
            ' is then that small total divided by 1.25.
            rob3 = MaxMaxPrS / 1.25
            Zapiszrob3()
            Akty = Akty + 4.3
            kan.WriteLine("3,10.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(54) + " 5:   |M")
            IndexL("Ed")
            kan.WriteLine("3,," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine("| / M")
            IndexL("Rd")

            kan.WriteLine("3,," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" + (2 V")
            IndexL("Ed")

            kan.WriteLine("3,," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" / V")
            IndexL("Rd")

            kan.WriteLine("3,," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" - 1)")
            ' Wykladnik is given 2 as the exponent of the squared shear term in the printed
            ' formula.
            Wykladnik("2")
            kan.WriteLine("3,," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" < 1")
            Akty = Akty + 4.5
            XX = 0
            je = 0
            rob3 = 0
            i = 0
            MaxMaxPrS = 0
            ' Check 5 runs when check 2 reported a shear ratio above 0.5, or when Drukwar5 was
            ' already True on entry, since this method never resets it. Only positions 1 and 3
            ' whose own |V| / VRRd exceeds 0.5 take part.
            If Drukwar5 = True Then
                For krm = 2 To NLlok
                    If ListaPocZK(krm) = 2 Then
                        i = i + 1
                        If System.Math.Abs(MG_SW(krm, 3)) / VRRd > 0.5 Then
                            If MG_SW(krm, 5) < 0 Then
                                PZ2 = MR2
                            Else
                                PZ2 = MR1
                            End If

                            ' Example: MG_SW(krm, 3) = 80 and VRRd = 100 give (2 * 0.8 - 1)^2 =
                            ' 0.36; MG_SW(krm, 5) = 20 with MR1 = 50 adds 0.4, so 0.76 is compared
                            ' with the running maximum.
                            If (System.Math.Abs(MG_SW(krm, 5)) / PZ2) + (2 * System.Math.Abs(MG_SW(krm, 3)) / VRRd - 1) ^ 2 > MaxMaxPrS Then
                                MaxMaxPrS = (System.Math.Abs(MG_SW(krm, 5))) / PZ2 + (2 * System.Math.Abs(MG_SW(krm, 3)) / VRRd - 1) ^ 2
                                je = i
                                MinskrLe = krm
                                MaksskrLe = 1
                                XXP = PZ2
                            End If
                        End If
                        If System.Math.Abs(MG_SW(krm + 2, 3)) / VRRd > 0.5 Then
                            If MG_SW(krm + 2, 5) < 0 Then
                                PZ2 = MR2
                            Else
                                PZ2 = MR1
                            End If
                            If System.Math.Abs(MG_SW(krm + 2, 5)) / PZ2 + (2 * System.Math.Abs(MG_SW(krm + 2, 3)) / VRRd - 1) ^ 2 > MaxMaxPrS Then
                                MaxMaxPrS = System.Math.Abs(MG_SW(krm + 2, 5)) / PZ2 + (2 * System.Math.Abs(MG_SW(krm + 2, 3)) / VRRd - 1) ^ 2
                                je = i
                                MinskrLe = krm + 2
                                MaksskrLe = 3
                                XXP = PZ2
                            End If
                        End If
                        krm = krm + 2
                    End If
                Next krm
                kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine(Msgtxt(44) + " " + CStr(NzaK(je)))

                kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine("   |" + VB.Format(MG_SW(MinskrLe, 5), "##0.00| /") + VB.Format(XXP, "##0.00 + (2 x"))

                kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine(VB.Format(MG_SW(MinskrLe, 3), "##0.00| /") + VB.Format(VRRd, "##0.00") + " - 1)")
                Wykladnik("2")

                kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine(" = ")
                rob3 = MaxMaxPrS
                Zapiszrob3()
                kan.WriteLine("3,," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                ' MaksskrLe is 1 or 3 here, so the label is Msgtxt(47) or Msgtxt(49), the same
                ' labels checks 2 and 3 use for those positions.
                kan.WriteLine("    " + Msgtxt(46 + MaksskrLe))

            Else
                kan.WriteLine("3,10.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine(Msgtxt(83))

                IndexL("Ed")
                kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine(" / V")
                IndexL("Rd")

                kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine(" <= 0.5")
                Akty = Akty + 4.5
            End If
        End If
        ' Final block, printed only when Chyl was set at the start.
        If Chyl = True Then
            Akty = Akty + 4.3
            kan.WriteLine("3,6.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(43) + ":")
            Akty = Akty + 4.5
            kan.WriteLine("3,10.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(54) + " 1:   R")
            IndexL("Ed")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" / R")
            IndexL("w, Rd")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" < 1")
            Akty = Akty + 4.5
            Max = 0
            ' MGG and DoDr live only inside this block: MGG(., 1) holds a reaction, MGG(., 2) a
            ' moment that starts at 0 because new Single arrays are zero-filled, and DoDr marks
            ' the supports that enter check 3.
            Dim MGG(9, 2) As Single
            Dim DoDr(9) As Integer
            For krm = 1 To Lpd
                MGG(krm, 1) = CzytajSng(0.0)
                DoDr(krm) = 0
            Next krm

            ' Check 1 skips supports with TypPodp = 5 and those with Uzu 0 or -2. DoDr is set
            ' whenever a support raises the running maximum, so supports overtaken later stay
            ' flagged as well.
            For krm = 1 To Lpd
                If TypPodp(krm) <> 5 Then
                    If Uzu(krm) = 0 Or Uzu(krm) = -2 Then
                    Else
                        If MG_RE(krm, 2) > Max Then
                            Max = MG_RE(krm, 2)
                            je = krm
                            MGG(krm, 1) = MG_RE(krm, 2)
                            DoDr(krm) = 1
                        End If
                    End If
                End If
            Next krm
            ' Below 0.001 Msgtxt(52) is printed and Zapiszrob3 is not called.
            If Max < 0.001 Then
                kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine(Msgtxt(52))
            Else
                kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine(Msgtxt(44) + " " + CStr(je) + "    " + VB.Format(MG_RE(je, 2), "####0.00") + " / " + VB.Format(PRW1, "####0.00") + " = ")
                rob3 = MG_RE(je, 2) / PRW1
                Zapiszrob3()
            End If
            Akty = Akty + 4.5
            kan.WriteLine("3,10.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(54) + " 2:   |M")
            IndexL("Ed")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine("| / M")
            IndexL("Rd")

            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" < 1")
            Akty = Akty + 4.3
            Max1 = 0
            MiN1 = 0
            je = 0
            MinskrLe = 0
            MaksskrLe = 0
            MinskrWe = 0
            ' Check 2 looks for the largest positive and most negative support moment; in this
            ' block je and MinskrLe describe the maximum (node, support number) while MaksskrLe
            ' and MinskrWe describe the minimum.
            If Uzu(1) = -3 Then
                If MG_SW(1, 5) > Max1 Then
                    Max1 = MG_SW(1, 5)
                    je = 1
                    MinskrLe = 1
                End If
                If MG_SW(1, 5) < MiN1 Then
                    MiN1 = MG_SW(1, 5)
                    MaksskrLe = 1
                    MinskrWe = 1
                End If
            End If
            ' The support counter i starts at 0 with a left cantilever and at 1 otherwise, and
            ' DoDr(1) is reset to match, overwriting what check 1 set.
            If Wspo_l > 0 Then
                i = 0
            Else
                i = 1
            End If
            If Wspo_l > 0 Then
                DoDr(1) = 1
            Else
                DoDr(1) = 0
            End If
            For krm = 2 To NLlok

                ' Nodes with Podpar > 0 that do not start a ListaPocZK = 2 group are counted and
                ' tested; a group start with Podpar = 1 is counted but not tested. MGG(i, 2) and
                ' DoDr(i) are written only when the node sets a new extreme.
                If ListaPocZK(krm) <> 2 And Podpar(krm) > 0 Then

                    i = i + 1
                    If MG_SW(krm, 5) > Max1 Then
                        Max1 = MG_SW(krm, 5)
                        je = krm
                        MinskrLe = i
                        MGG(i, 2) = MG_SW(krm, 5)
                        DoDr(i) = 1
                    End If
                    If MG_SW(krm, 5) < MiN1 Then
                        MiN1 = MG_SW(krm, 5)
                        MaksskrLe = krm
                        MinskrWe = i
                        MGG(i, 2) = MG_SW(krm, 5)
                        DoDr(i) = 1
                    End If
                Else
                    If Podpar(krm) = 1 Then i = i + 1
                End If

            Next krm

            ' For Uzu(Lpd) = -3 the right end uses column 6 at node NLlok and stores it in
            ' MGG(NLlok, 2), indexed by node, whereas check 3 below loops over support numbers 1
            ' to Lpd.
            If Uzu(Lpd) = -3 Then
                If MG_SW(NLlok, 6) > Max1 Then
                    Max1 = MG_SW(NLlok, 6)
                    je = NLlok
                    MinskrLe = Lpd
                    MGG(NLlok, 2) = MG_SW(NLlok, 6)
                End If
                If MG_SW(NLlok, 6) < MiN1 Then
                    MiN1 = MG_SW(NLlok, 6)
                    MaksskrLe = NLlok
                    MinskrWe = Lpd
                    MGG(NLlok, 2) = MG_SW(NLlok, 6)
                End If
            End If
            kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            ' The larger magnitude wins, and MinskrWe or MinskrLe is printed as the support
            ' number.
            If System.Math.Abs(MiN1) > Max1 Then
                kan.WriteLine(Msgtxt(44) + " " + CStr(MinskrWe) + "   |" + VB.Format(MiN1, "## ##0.00") + "| / " + VB.Format(MR2, "## ##0.00") + " = ")
                rob3 = System.Math.Abs(MiN1 / MR2)
            Else
                kan.WriteLine(Msgtxt(44) + " " + CStr(MinskrLe) + "    " + VB.Format(Max1, "## ##0.00") + "  / " + VB.Format(MR1, "## ##0.00") + " = ")
                rob3 = System.Math.Abs(Max1 / MR1)
            End If
            Zapiszrob3()

            Akty = Akty + 4.5
            kan.WriteLine("3,10.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(54) + " 3:   |M")
            IndexL("Ed")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine("| / M")
            IndexL("Rd")

            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" + R")
            IndexL("Ed")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" / R")
            IndexL("w,Rd")

            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" < 1.25")
            Akty = Akty + 4.5
            ' Check 3 combines |M| over MR2 for a negative moment or MR1 otherwise with R / PRW1
            ' against 1.25. A support flagged only by check 1 still has MGG(krm, 2) = 0, so its
            ' sum is just the reaction term.
            MaxMaxPrS = 0
            If Uzu(1) = -3 Then
                If MG_RE(1, 2) > 0 Then
                    If MG_SW(1, 5) < 0 Then
                        PZ2 = MR2
                    Else
                        PZ2 = MR1
                    End If

                    If (System.Math.Abs(MG_SW(1, 5)) / PZ2) + (MG_RE(1, 2) / PRW1) > MaxMaxPrS Then
                        MaxMaxPrS = (System.Math.Abs(MG_SW(1, 5)) / PZ2) + (MG_RE(1, 2) / PRW1)
                        je = 1
                        MGG(je, 1) = MG_RE(1, 2)
                        XXL = PZ2
                    End If
                End If
            End If
            For krm = 1 To Lpd
                If DoDr(krm) <> 0 Then
                    If MG_RE(krm, 2) > 0 Then
                        If MGG(krm, 2) < 0 Then
                            PZ2 = MR2
                        Else
                            PZ2 = MR1
                        End If
                        ' Example: MGG(krm, 2) = -20 with MR2 = 40 gives 0.5, MG_RE(krm, 2) = 30
                        ' with PRW1 = 100 gives 0.3; the printed ratio is 0.8 / 1.25 = 0.64.
                        If (System.Math.Abs(MGG(krm, 2)) / PZ2) + (MG_RE(krm, 2) / PRW1) > MaxMaxPrS Then
                            MaxMaxPrS = (System.Math.Abs(MGG(krm, 2)) / PZ2) + (MG_RE(krm, 2) / PRW1)
                            je = krm
                            MGG(je, 1) = MG_RE(krm, 2)
                            XXL = PZ2
                        End If
                    End If
                End If
            Next krm

            If Uzu(Lpd) = -3 Then
                If MG_RE(Lpd, 2) > 0 Then
                    If MG_SW(NLlok, 6) < 0 Then
                        PZ2 = MR2
                    Else
                        PZ2 = MR1
                    End If
                    If (System.Math.Abs(MG_SW(NLlok, 6)) / PZ2) + (MG_RE(Lpd, 2) / PRW1) > MaxMaxPrS Then
                        MaxMaxPrS = (System.Math.Abs(MG_SW(NLlok, 6)) / PZ2) + (MG_RE(Lpd, 2) / PRW1)
                        je = NLlok
                        MGG(je, 1) = MG_RE(Lpd, 2)
                        XXL = PZ2
                    End If
                End If
            End If
            If MaxMaxPrS < 0.001 Then
                kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine(Msgtxt(55))
            Else
                kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                ' je is a support number, or NLlok for the right end, and serves both as the
                ' printed number and as the row for reading MGG back.
                kan.WriteLine(Msgtxt(44) + " " + CStr(je) + "   (|" + VB.Format(MGG(je, 2), "## ##0.00") + "| / " + VB.Format(XXL, "## ##0.00") + " + ")
                kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine(VB.Format(MGG(je, 1), "## ##0.00") + " / " + VB.Format(PRW1, "## ##0.00") + " ) / 1.25 = ")
                rob3 = MaxMaxPrS / 1.25
                Zapiszrob3()
            End If
        End If
        ' Closing summary: rob3max times 100 with one decimal and a percent sign, in a control
        ' record with larger values than the others.
        Akty = Akty + 4.3
        kan.WriteLine("3,50.," + NaszFor(Akty, "##0.0") + ",1,1.7,3.5,1.,0.,0,0,0,700,5")
        kan.WriteLine(Msgtxt(30) + VB.Format((100 * rob3max), "  ####0.0") + " %")

    End Sub

End Class
