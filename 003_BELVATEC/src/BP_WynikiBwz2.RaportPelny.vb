' Writes the full verification part of a beam report to kan as a stream of records. Each check row
' is a "3,..." record carrying the running value Akty, followed by a text line built from Msgtxt
' entries and formatted numbers, and each ratio is handed to Zapiszrob3 through the shared field
' rob3. WynDlug runs its sections in a fixed order: end-support reactions when an end has Uzu 0 or
' -2, then bending at supports and overhangs, then five lap-joint checks when Ile_zaK > 0, then
' three checks for the remaining supports when Ispw is set, and finally a line showing 100 ×
' rob3max. Resistances are picked per element from the GBtak, DWtak and D2tak flags and from the
' sign of the moment or reaction. Later sections read what earlier ones leave: Kp0 from the
' bending section, Dowar5I/Dowar5S filled by the shear check and completed by the moment check,
' and DoWar3S/DoWar3p filled before the combined check.
Partial Public Class BP_WynikiBwz2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Before this runs, kan must be open and MG_RE, MG_SW, MG_MP, the element flags and all
    ''' resistances must be filled. Besides kan, the routine writes Akty, rob3, rob3max, wspor,
    ''' Ilewar5, Mprz627, Mpodp627, Dowar5I/Dowar5S and DoWar3S/DoWar3p. It also uses the field
    ''' BelkaWzm.k as a loop variable, so its earlier value is not kept.
    ''' </summary>
    Private Sub WynDlug()
        Dim Tmin, Tmax, e1, e As Single
        Dim dodWs627L, k, Tel As Single
        Dim Kp, Kpoz, Kol1, Kp0, fkom As Integer
        Dim RzReg, RozMcRd, TSg As Single
        Dim Ispw As Boolean
        ' Ost is one less than Lpd, so the label Ost + 1 written for the right end is the same
        ' number as Lpd.
        BelkaWzm.Ost = BelkaWzm.Lpd - 1
        ' rob3max starts at zero here, and the closing line of the routine prints it multiplied by
        ' 100.
        Tmin = 0.0 : rob3max = 0.0
        'sprawdz czy jest podpora posrednia
        If BelkaWzm.Lpd > 2 And BelkaWzm.Lpd - 2 - Ile_zaK > 0 Then
            Ispw = True
        End If
        ' Uzu -1 at either end also switches on the Ispw section, which checks reactions and
        ' moments for supports the end block below does not cover.
        If BelkaWzm.Uzu(1) = -1 Or BelkaWzm.Uzu(BelkaWzm.Lpd) = -1 Then Ispw = True 'dla wezla uzutek bierny listwa
        ' The end-reaction block runs when either end has Uzu 0 or -2. The two sub-blocks below
        ' then test each end separately, so an end with any other Uzu value adds no row here.
        If BelkaWzm.Uzu(1) = 0 Or BelkaWzm.Uzu(BelkaWzm.Lpd) = 0 Or BelkaWzm.Uzu(1) = -2 Or BelkaWzm.Uzu(BelkaWzm.Lpd) = -2 Then 'w miejscu podpory na koncu
            ' Every row first writes a "3,..." record with the current Akty and then its text.
            ' Akty is raised by 4.5 before each new row so that consecutive rows never repeat a
            ' value.
            Akty = Akty + 4.5
            kan.WriteLine("3,6.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            ' The sign of Npd(2, 1) picks both the heading and the factor k that scales the
            ' default resistance. A negative value gives heading 110 and k = 2; otherwise heading
            ' 40 and k = 1. fkom remembers which heading was printed so the right end can avoid
            ' printing it twice.
            If BelkaWzm.Npd(2, 1) < 0 Then
                fkom = 110 : k = 2.0
                kan.WriteLine(Msgtxt(110) + "     R")
            Else
                fkom = 40 : k = 1.0
                kan.WriteLine(Msgtxt(40) + "     R")
            End If
            ' The formula heading is assembled piece by piece: a text fragment, an IndexL label, a
            ' continuation record with empty second and third fields, the next fragment, and
            ' finally the limit " < 1".
            Call IndexL("Ed")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" / R")
            Call IndexL("Rd")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" < 1")
            ' Left end: a positive reaction MG_RE(1, 2) is divided by a resistance chosen from the
            ' flags of element 1. A reaction of zero or less prints message 50 with the node
            ' number and no ratio.
            If BelkaWzm.Uzu(1) = 0 Or BelkaWzm.Uzu(1) = -2 Then ' obciazony wezel srodkowy podporowy lewy
                If MG_RE(1, 2) > 0.0 Then
                    Akty = Akty + 4.5
                    kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                    ' With none of the three flags set, Norma chooses the base resistance: 2010
                    ' selects PRS1 and any other value selects R_wRd2022, which is then multiplied
                    ' by k. For example, reaction 12.5 with RzReg 10 and k 2 gives 12.5 / 20 =
                    ' 0.625.
                    If GBtak(1) = 0 And DWtak(1) = 0 And D2tak(1) = 0 Then
                        If Norma = 2010 Then
                            RzReg = PRS1
                        Else
                            RzReg = R_wRd2022
                        End If
                        kan.WriteLine(Msgtxt(44) + " 1   " + Format(MG_RE(1, 2), "## ##0.00") + " / " + Format(RzReg * k, "## ##0.00") + " = ")
                        rob3 = MG_RE(1, 2) / (RzReg * k) 'R/Rd
                    Else
                        ' The three flag tests are independent, so each flag that equals 1 prints
                        ' its own row. When several are set, the last assignment stays in rob3 for
                        ' Zapiszrob3: D2tak wins over DWtak, and DWtak wins over GBtak.
                        If GBtak(1) = 1 Then 'jest gałka lampy
                            kan.WriteLine(Msgtxt(44) + " 1   " + Format(MG_RE(1, 2), "## ##0.00") + " / " + Format(PRS1GB, "## ##0.00") + " = ")
                            rob3 = MG_RE(1, 2) / PRS1GB 'R/Rd
                        End If
                        If DWtak(1) = 1 Then ' jest listwa w konstr wiazaru 
                            kan.WriteLine(Msgtxt(44) + " 1   " + Format(MG_RE(1, 2), "## ##0.00") + " / " + Format(PRS1DW, "## ##0.00") + " = ")
                            rob3 = MG_RE(1, 2) / PRS1DW 'R/Rd
                        End If
                        If D2tak(1) = 1 Then ' jest listwa d2 w konstr wiazaru 
                            kan.WriteLine(Msgtxt(44) + " 1   " + Format(MG_RE(1, 2), "## ##0.00") + " / " + Format(PRS1D2, "## ##0.00") + " = ")
                            rob3 = MG_RE(1, 2) / PRS1D2 'R/Rd
                        End If
                    End If
                    ' Zapiszrob3 gets its ratio through the shared field rob3, so rob3 must be
                    ' assigned before every call.
                    Zapiszrob3()
                Else
                    Akty = Akty + 4.5
                    kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine(Msgtxt(50) + " 1")
                End If
                ' Uzu -2 adds an inequality line built from wspor, b and hw, then a "5,..." record
                ' with Tmax and Tmin = Akty - 5, then a bitmap path under P1S. The left end uses
                ' Tmax 155 and the right end 135. For example, wspor 300, b 200 and hw 250 print
                ' "(300 - 200 / 2 < 1.5 * 250 )".
                If BelkaWzm.Uzu(1) = -2 Then
                    'naszkicuj wspornik w miejscu podp op 
                    wspor = Wspo_l
                    kan.WriteLine("3,@10.0,,1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine(" c < 1.5 hw       (" + Format(wspor, "0") + " - " + Format(b, "0") + " / 2 < 1.5 * " + Format(hw, "0") + " )")
                    Tmin = Akty - 5.0
                    Tmax = 155
                    kan.WriteLine("5," + NaszFor(Tmax, "###0.0") + "," + NaszFor(Tmin, "###0.0") + ",23.3,20.0")
                    kan.WriteLine(P1S + "\c_m15h.bmp")
                End If
            End If
            ' Right end: same pattern as the left, but the flags come from element Lpd - 1 and the
            ' label is Ost + 1, which equals Lpd.
            If BelkaWzm.Uzu(BelkaWzm.Lpd) = 0 Or BelkaWzm.Uzu(BelkaWzm.Lpd) = -2 Then 'obciazony i podparty wezel prawy
                If MG_RE(BelkaWzm.Lpd, 2) > 0 Then
                    ' The heading is printed again only when fkom shows the left end used the
                    ' other sign class. When the classes match, k keeps the left value, which is
                    ' the one this sign would give anyway. For example, a negative left end (fkom
                    ' 110, k 2) and a non-negative right end print heading 40 and set k = 1.
                    If BelkaWzm.Npd(2, BelkaWzm.Lpd) < 0 Then
                        If fkom = 110 Then
                        Else
                            k = 2 : Akty = Akty + 4.5
                            kan.WriteLine("3,6.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                            kan.WriteLine(Msgtxt(110) + "     R")
                            Call IndexL("Ed")
                            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
                            kan.WriteLine(" / R")
                            Call IndexL("Rd")
                            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
                            kan.WriteLine(" < 1")
                        End If
                    Else
                        If fkom = 40 Then
                        Else
                            k = 1 : Akty = Akty + 4.5
                            kan.WriteLine("3,6.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                            kan.WriteLine(Msgtxt(40) + "     R")
                            Call IndexL("Ed")
                            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
                            kan.WriteLine(" / R")
                            Call IndexL("Rd")
                            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
                            kan.WriteLine(" < 1")
                        End If
                    End If
                    Akty = Akty + 4.5
                    kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                    ' Same resistance choice as for the left end, but the flag tests here use ">
                    ' 0" where the left end used "= 1".
                    If GBtak(BelkaWzm.Lpd - 1) = 0 And DWtak(BelkaWzm.Lpd - 1) = 0 And D2tak(BelkaWzm.Lpd - 1) = 0 Then
                        If Norma = 2010 Then
                            RzReg = PRS1
                        Else
                            RzReg = R_wRd2022
                        End If
                        ' The row shows the reaction over the scaled resistance. The ratio is not
                        ' wrapped in Math.Abs because this branch only runs for a positive
                        ' reaction.
                        kan.WriteLine(Msgtxt(44) + " " + CStr(BelkaWzm.Ost + 1) + "   " + Format(MG_RE(BelkaWzm.Lpd, 2), "## ##0.00") + " / " + Format(RzReg * k, "## ##0.00") + " = ")
                        rob3 = MG_RE(BelkaWzm.Lpd, 2) / (RzReg * k) 'R/Rd
                    Else
                        If GBtak(BelkaWzm.Lpd - 1) > 0 Then 'jest gałka lampy w końcu
                            kan.WriteLine(Msgtxt(44) + " " + CStr(BelkaWzm.Ost + 1) + "   " + Format(MG_RE(BelkaWzm.Lpd, 2), "## ##0.00") + " / " + Format(PRS1GB, "## ##0.00") + " = ")
                            rob3 = MG_RE(BelkaWzm.Lpd, 2) / PRS1GB 'R/Rd
                        End If
                        If DWtak(BelkaWzm.Lpd - 1) > 0 Then 'jest listwa w konstr wiazaru 
                            kan.WriteLine(Msgtxt(44) + " " + CStr(BelkaWzm.Ost + 1) + "   " + Format(MG_RE(BelkaWzm.Lpd, 2), "## ##0.00") + " / " + Format(PRS1DW, "## ##0.00") + " = ")
                            rob3 = MG_RE(BelkaWzm.Lpd, 2) / PRS1DW 'R/Rd
                        End If
                        If D2tak(BelkaWzm.Lpd - 1) > 0 Then 'jest listwa d2 w konstr wiazaru 
                            kan.WriteLine(Msgtxt(44) + " " + CStr(BelkaWzm.Ost + 1) + "   " + Format(MG_RE(BelkaWzm.Lpd, 2), "## ##0.00") + " / " + Format(PRS1D2, "## ##0.00") + " = ")
                            rob3 = MG_RE(BelkaWzm.Lpd, 2) / PRS1D2 'R/Rd
                        End If
                    End If
                    Zapiszrob3()
                Else
                    Akty = Akty + 4.5
                    kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine(Msgtxt(50) + " " + CStr(BelkaWzm.Ost + 1))
                End If
                If BelkaWzm.Uzu(BelkaWzm.Lpd) = -2 Then
                    'naszkicuj wspornik w miejscu podp op 
                    wspor = Wspo_p
                    kan.WriteLine("3,@10.0,,1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine(" c < 1.5 hw    (" + Format(wspor, "0") + " - " + Format(b, "0") + " / 2 < 1.5 * " + Format(hw, "0") + " )")
                    Tmin = Akty - 5.0
                    Tmax = 135
                    kan.WriteLine("5," + NaszFor(Tmax, "###0.0") + "," + NaszFor(Tmin, "###0.0") + ",23.3,20.0")
                    kan.WriteLine(P1S + "\c_m15h.bmp")
                End If
            End If
        End If
        ' The bending section is always written. Each row divides |M| by a moment resistance
        ' picked from element flags and the moment's sign: left overhang first, then support
        ' points, then the right overhang.
        Akty = Akty + 4.5
        kan.WriteLine("3,6.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine(Msgtxt(41) + ":     |M") 'Sprawdzenie nos. mom. zgin. na podporze
        Call IndexL("Ed")
        kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine("| / M")
        Call IndexL("Rd")
        kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine(" < 1")
        Akty = Akty + 4.5
        'wykonywanie porównan dla obu podpór 
        Kol1 = 1 : Kpoz = 0
        ' A left overhang is checked at point 2 with MG_SW(2, 5), while the resistance's sign test
        ' reads MG_MP(1). Kol1 then becomes 2, so the loop below starts at point 2.
        If Wspo_l > 0.0 Then 'wspornik lewy - wezel o nr 1 i krancowy kończący belkę 
            If GBtak(1) = 0 And DWtak(1) = 0 And D2tak(1) = 0 Then
                ' A positive moment selects the MR1 value; zero or negative selects MR2. With
                ' flags set, the same independent-If pattern applies, so the last matching flag
                ' wins: D2tak over DWtak over GBtak.
                If MG_MP(1) > 0.0 Then
                    e1 = MR1
                Else
                    e1 = MR2
                End If
            Else
                If GBtak(1) > 0 Then
                    If MG_MP(1) > 0.0 Then
                        e1 = MR1GB
                    Else
                        e1 = MR2GB
                    End If
                End If
                If DWtak(1) > 0 Then
                    If MG_MP(1) > 0.0 Then
                        e1 = MR1DW
                    Else
                        e1 = MR2DW
                    End If
                End If
                If D2tak(1) > 0 Then
                    If MG_MP(1) > 0.0 Then
                        e1 = MR1D2
                    Else
                        e1 = MR2D2
                    End If
                End If
            End If
            kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(80) + "  |" + Format(MG_SW(2, 5), "## ##0.00") + "| / " + Format(e1, "## ##0.00") + " = ")
            ' Math.Abs keeps the ratio positive whatever the signs of e1 and the moment. For
            ' example, -6.4 / 8 gives 0.8.
            rob3 = Math.Abs(MG_SW(2, 5) / e1)
            Zapiszrob3()
            Akty = Akty + 4.5
            Kol1 = 2
        End If
        ' With a right overhang, Kp0 stops one point earlier because that point is checked after
        ' the loop. Kp0 is also the loop bound and the second argument of Numer_podp in the Ispw
        ' section, so it must be set before that section runs.
        If Wspo_p > 0.0 Then
            Kp0 = Liczba_wezlowK - 2
        Else
            Kp0 = Liczba_wezlowK - 1
        End If
        ' A point gets a row when it shares a support with the next point (equal Podpar) or when
        ' ListaPocZK marks it 1. Any other point prints nothing and does not advance Kpoz.
        For Kp = Kol1 To Kp0
            ' Each qualifying point raises Kpoz, so the n-th row uses the flags of element n and
            ' stores its signed moment in Mprz627(n).
            If Podpar(Kp) = Podpar(Kp + 1) Then ' w dwóch punktach obliczeniowych na jednej podporze
                Kpoz = Kpoz + 1
                If GBtak(Kpoz) = 0 And DWtak(Kpoz) = 0 And D2tak(Kpoz) = 0 Then
                    If MG_MP(Kp) > 0.0 Then
                        e1 = MR1
                    Else
                        e1 = MR2
                    End If
                Else
                    If GBtak(Kpoz) > 0 Then
                        If MG_MP(Kp) > 0.0 Then
                            e1 = MR1GB
                        Else
                            e1 = MR2GB
                        End If
                    End If
                    If DWtak(Kpoz) > 0 Then
                        If MG_MP(Kp) > 0.0 Then
                            e1 = MR1DW
                        Else
                            e1 = MR2DW
                        End If
                    End If
                    If D2tak(Kpoz) > 0 Then
                        If MG_MP(Kp) > 0.0 Then
                            e1 = MR1D2
                        Else
                            e1 = MR2D2
                        End If
                    End If
                End If
                kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine(Msgtxt(60) + " " + CStr(Kpoz) + "   |" + Format(MG_MP(Kp), "## ##0.00") + "| / " + Format(e1, "## ##0.00") + " = ")
                Mprz627(Kpoz) = MG_MP(Kp) : rob3 = Math.Abs(MG_MP(Kp)) / e1
                Zapiszrob3()
                Akty = Akty + 4.5
            Else
                ' This branch reads only GBtak and DWtak, so an element with only D2tak set falls
                ' into the first branch and uses MR1 or MR2.
                If ListaPocZK(Kp) = 1 Then ' punkt obliczeniowy zewnetrzny
                    Kpoz = Kpoz + 1
                    If GBtak(Kpoz) = 0 And DWtak(Kpoz) = 0 Then
                        If MG_MP(Kp) > 0.0 Then
                            e1 = MR1
                        Else
                            e1 = MR2
                        End If
                    Else
                        If GBtak(Kpoz) > 0 Then
                            If MG_MP(Kp) > 0.0 Then
                                e1 = MR1GB
                            Else
                                e1 = MR2GB
                            End If
                        End If
                        If DWtak(Kpoz) > 0 Then
                            If MG_MP(Kp) > 0.0 Then
                                e1 = MR1DW
                            Else
                                e1 = MR2DW
                            End If
                        End If
                    End If
                    ' Same row layout as the shared-support branch. The label is the row counter
                    ' Kpoz, not the point number Kp.
                    kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine(Msgtxt(60) + " " + CStr(Kpoz) + "   |" + Format(MG_MP(Kp), "## ##0.00") + "| / " + Format(e1, "## ##0.00") + " = ")
                    Mprz627(Kpoz) = MG_MP(Kp) : rob3 = Math.Abs(MG_MP(Kp)) / e1
                    Zapiszrob3()
                    Akty = Akty + 4.5
                End If
            End If
        Next Kp
        ' prawy wspornik
        If Wspo_p > 0 Then
            ' Right overhang: the point is BelkaWzm.Nug and the flags come from element Lpd - 1.
            ' MG_MP(Nug) decides the sign, while MG_SW(Nug, 5) is the value compared.
            If GBtak(BelkaWzm.Lpd - 1) = 0 And DWtak(BelkaWzm.Lpd - 1) = 0 And D2tak(BelkaWzm.Lpd - 1) = 0 Then
                If MG_MP(BelkaWzm.Nug) > 0.0 Then
                    e1 = MR1
                Else
                    e1 = MR2
                End If
            Else
                If GBtak(BelkaWzm.Lpd - 1) > 0 Then
                    If MG_MP(BelkaWzm.Nug) > 0.0 Then
                        e1 = MR1GB
                    Else
                        e1 = MR2GB
                    End If
                End If
                If DWtak(BelkaWzm.Lpd - 1) > 0 Then
                    If MG_MP(BelkaWzm.Nug) > 0.0 Then
                        e1 = MR1DW
                    Else
                        e1 = MR2DW
                    End If
                End If
                If D2tak(BelkaWzm.Lpd - 1) > 0 Then
                    If MG_MP(BelkaWzm.Nug) > 0.0 Then
                        e1 = MR1D2
                    Else
                        e1 = MR2D2
                    End If
                End If
            End If
            kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(80) + "  |" + Format(MG_SW(BelkaWzm.Nug, 5), "## ##0.00") + "| / " + Format(e1, "## ##0.00") + " = ")
            rob3 = Math.Abs(MG_SW(BelkaWzm.Nug, 5) / e1)
            Zapiszrob3()
            Akty = Akty + 4.5
        End If
        ' Lap-joint section, written only when Ile_zaK > 0. NzaK(Kp) is the node of the Kp-th lap,
        ' and each check below walks the laps in that order.
        If Ile_zaK > 0 Then
            kan.WriteLine("3,6.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(42) + ":")
            Akty = Akty + 4.5
            kan.WriteLine("3,10.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(54) + " 1:   R")
            Call IndexL("Ed")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" / R")
            Call IndexL("w, Rd")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" < 1")
            Akty = Akty + 4.5
            ' Reaction check at each lap node. The resistance is the sum for the two elements
            ' meeting there, NzaK - 1 and NzaK.
            For Kp = 1 To Ile_zaK 'wykonywanie porównan dla wszystkich punktow zakladek
                ' The key adds the two GBtak values plus ten times the two DWtak values, counting
                ' how many of the two elements carry each flag. For example, GBtak on the left
                ' element only gives 1 and PRW1 + PRW1GB, while DWtak on both gives 20 and 2 ×
                ' PRW1DW. Only the six listed keys assign RozMcRd; any other key keeps the
                ' previous value. D2tak does not enter the key.
                Select Case GBtak(NzaK(Kp) - 1) + GBtak(NzaK(Kp)) + 10 * (DWtak(NzaK(Kp) - 1) + DWtak(NzaK(Kp)))
                    Case 0
                        RozMcRd = 2.0 * PRW1
                    Case 1
                        RozMcRd = PRW1 + PRW1GB
                    Case 2
                        RozMcRd = 2.0 * PRW1GB
                    Case 10
                        RozMcRd = PRW1 + PRW1DW
                    Case 11
                        RozMcRd = PRW1GB + PRW1DW
                    Case 20
                        RozMcRd = 2.0 * PRW1DW
                End Select
                ' A positive reaction gets a ratio row labelled with the lap node. Otherwise
                ' message 50 is written, followed by the loop counter Kp.
                If MG_RE(NzaK(Kp), 2) > 0.0 Then
                    kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine(Msgtxt(44) + " " + CStr(NzaK(Kp)) + "    " + Format(MG_RE(NzaK(Kp), 2), "## ##0.00") + " / " + Format(RozMcRd, "## ##0.00") + " = ")
                    rob3 = Math.Abs(MG_RE(NzaK(Kp), 2) / RozMcRd) : Zapiszrob3()
                Else
                    kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine(Msgtxt(50) + CStr(Kp))
                End If
                Akty = Akty + 4.5
            Next Kp
            kan.WriteLine("3,10.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(54) + " 2:    V")
            Call IndexL("Ed")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" / V")
            Call IndexL("Rd")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" < 1")
            Akty = Akty + 4.5
            ' Shear check at each lap, walking the computation points. ListaPocZK = 2 marks the
            ' first of three consecutive points, Kp, Kp + 1 and Kp + 2, that belong to one lap.
            Tel = 0.0
            ' Column 1 of Dowar5I is cleared for NLlok rows and Ilewar5 is reset, so the list of
            ' rows kept for check 5 starts empty. The other columns are overwritten as entries are
            ' added.
            For Kp = 1 To NLlok
                Dowar5I(Kp, 1) = 0 'wartosci do analizy przy zakladkach
            Next
            Ilewar5 = 0 'licznik war 5
            Kpoz = 0
            For Kp = 2 To NLlok
                ' Kpoz counts the laps found along the points, so NzaK(Kpoz) is the matching node
                ' only when the laps appear along the points in the order NzaK lists them.
                If ListaPocZK(Kp) = 2 Then
                    Kpoz = Kpoz + 1
                    ' Left point of the lap: shear MG_SW(Kp, 3) is compared with the
                    ' single-element resistance of element NzaK - 1. That is VRRd without flags,
                    ' VRRd2 with GBtak and VRRd3 with DWtak; DWtak wins if both are set.
                    If GBtak(NzaK(Kpoz) - 1) = 0 And DWtak(NzaK(Kpoz) - 1) = 0 Then
                        TSg = VRRd
                    Else
                        If GBtak(NzaK(Kpoz) - 1) > 0 Then TSg = VRRd2
                        If DWtak(NzaK(Kpoz) - 1) > 0 Then TSg = VRRd3
                    End If
                    kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine(Msgtxt(44) + " " + CStr(NzaK(Kpoz)) + "   |" + Format(MG_SW(Kp, 3), "## ##0.00") + "| / " + Format(TSg, "## ##0.00") + " = ")
                    rob3 = Math.Abs(MG_SW(Kp, 3)) / TSg
                    Zapiszrob3()
                    ' Rows above 0.5 are kept for check 5. Dowar5I holds the node, the position 1
                    ' to 3 and a tag of 10 × lap + position; Dowar5S holds the shear, its
                    ' resistance and the companion moment. For example, the middle point of the
                    ' third lap gets tag 32. Column 4 of Dowar5S is filled later by check 3 for
                    ' the matching tag.
                    If rob3 > 0.5 Then 'zapamietaj war5
                        Ilewar5 = Ilewar5 + 1
                        Dowar5I(Ilewar5, 1) = NzaK(Kpoz)
                        Dowar5I(Ilewar5, 2) = 1
                        Dowar5I(Ilewar5, 3) = 10 * Kpoz + 1
                        Dowar5S(Ilewar5, 1) = Math.Abs(MG_SW(Kp, 3))
                        Dowar5S(Ilewar5, 2) = TSg
                        Dowar5S(Ilewar5, 3) = MG_SW(Kp, 5)
                    End If
                    kan.WriteLine("3,70.,,1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine("    " + Msgtxt(47))
                    Akty = Akty + 4.5
                    ' Middle of the lap: the larger of |MG_SW(Kp, 4)| and |MG_SW(Kp + 1, 3)| is
                    ' compared with the combined resistance of both elements. For example, 7.2 and
                    ' -9.0 give Tel = 9.0, and with VRRd 6 and no flags the ratio is 9.0 / 12 =
                    ' 0.75, which is kept for check 5.
                    Tel = Math.Max(Math.Abs(MG_SW(Kp, 4)), Math.Abs(MG_SW(Kp + 1, 3))) 'efekt extremalny
                    kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                    Select Case GBtak(NzaK(Kpoz) - 1) + GBtak(NzaK(Kpoz)) + 10 * (DWtak(NzaK(Kpoz) - 1) + DWtak(NzaK(Kpoz)))
                        Case 0
                            TSg = 2.0 * VRRd
                        Case 1
                            TSg = VRRd + VRRd2
                        Case 2
                            TSg = 2.0 * VRRd2
                        Case 10
                            TSg = VRRd + VRRd3
                        Case 11
                            TSg = VRRd2 + VRRd3
                        Case 20
                            TSg = 2.0 * VRRd3
                    End Select
                    kan.WriteLine(Msgtxt(44) + " " + CStr(NzaK(Kpoz)) + "   |" + Format(Tel, "## ##0.00") + "| / " + Format(TSg, "## ##0.00") + " = ")
                    ' Tel is already an absolute value, so no Math.Abs is needed. The key mirrors
                    ' the one in check 1, with VRRd values in place of PRW values.
                    rob3 = Tel / TSg
                    Zapiszrob3()
                    If rob3 > 0.5 Then 'zapamietaj war5
                        Ilewar5 = Ilewar5 + 1
                        Dowar5I(Ilewar5, 1) = NzaK(Kpoz)
                        Dowar5I(Ilewar5, 2) = 2
                        Dowar5I(Ilewar5, 3) = 10 * Kpoz + 2
                        Dowar5S(Ilewar5, 1) = Tel
                        Dowar5S(Ilewar5, 2) = TSg
                        ' The moment kept for the middle row is column 6 of point Kp, the same
                        ' value check 3 uses for that row.
                        Dowar5S(Ilewar5, 3) = MG_SW(Kp, 6)
                    End If
                    kan.WriteLine("3,70.,,1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine("    " + Msgtxt(48))
                    Akty = Akty + 4.5
                    kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                    ' Right point of the lap: shear MG_SW(Kp + 2, 3) is compared with the
                    ' resistance of element NzaK alone.
                    If GBtak(NzaK(Kpoz)) = 0 And DWtak(NzaK(Kpoz)) = 0 Then
                        TSg = VRRd
                    Else
                        If GBtak(NzaK(Kpoz)) > 0 Then TSg = VRRd2
                        If DWtak(NzaK(Kpoz)) > 0 Then TSg = VRRd3
                    End If
                    kan.WriteLine(Msgtxt(44) + " " + CStr(NzaK(Kpoz)) + "   |" + Format(MG_SW(Kp + 2, 3), "## ##0.00") + "| / " + Format(TSg, "## ##0.00") + " = ")
                    rob3 = Math.Abs(MG_SW(Kp + 2, 3)) / TSg
                    Zapiszrob3()
                    If rob3 > 0.5 Then 'zapamietaj war5
                        Ilewar5 = Ilewar5 + 1
                        Dowar5I(Ilewar5, 1) = NzaK(Kpoz)
                        Dowar5I(Ilewar5, 2) = 3
                        Dowar5I(Ilewar5, 3) = 10 * Kpoz + 3
                        Dowar5S(Ilewar5, 1) = Math.Abs(MG_SW(Kp + 2, 3))
                        Dowar5S(Ilewar5, 2) = TSg
                        Dowar5S(Ilewar5, 3) = MG_SW(Kp + 2, 5)
                    End If
                    kan.WriteLine("3,70.,,1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine("    " + Msgtxt(49))
                    Akty = Akty + 4.5
                    ' Visual Basic allows the loop variable to change inside a For. After Next
                    ' adds 1, the loop resumes at Kp + 3, just past the lap's three points.
                    Kp = Kp + 2 ' punkt w zakladce uwzglednia 2 pkty ob
                End If
            Next Kp
            kan.WriteLine("3,10.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(54) + " 3:   |M") 'Sprawdzanie naciskow na bokach otworu po śrubach na zakładkach
            Call IndexL("Ed")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine("| / M")
            Call IndexL("Rd")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" < 1")
            Akty = Akty + 4.5
            ' Moment check at the laps. It walks the points and laps exactly as check 2 did, so
            ' Kpoz here names the same lap as the tags recorded there.
            Kpoz = 0 ' licznik zakladek
            For Kp = 2 To NLlok
                If ListaPocZK(Kp) = 2 Then
                    Kpoz = Kpoz + 1
                    ' A negative moment selects the MR2 family; zero or positive selects MR1. The
                    ' bending section used the opposite tie rule and sent zero to MR2.
                    If GBtak(NzaK(Kpoz) - 1) = 0 And DWtak(NzaK(Kpoz) - 1) = 0 Then
                        If MG_SW(Kp, 5) < 0.0 Then
                            e = MR2
                        Else
                            e = MR1
                        End If
                    Else
                        If GBtak(NzaK(Kpoz) - 1) > 0 Then
                            If MG_SW(Kp, 5) < 0.0 Then
                                e = MR2GB
                            Else
                                e = MR1GB
                            End If
                        End If
                        If DWtak(NzaK(Kpoz) - 1) > 0 Then
                            If MG_SW(Kp, 5) < 0.0 Then
                                e = MR2DW
                            Else
                                e = MR1DW
                            End If
                        End If
                    End If
                    ' BelkaWzm.k is the loop variable here. The loop copies e into column 4 of the
                    ' kept entry tagged 10 × Kpoz + 1, supplying the moment resistance check 5
                    ' needs.
                    For BelkaWzm.k = 1 To Ilewar5 'wstawienie e tylko dla zakladki
                        If Dowar5I(BelkaWzm.k, 3) = 10 * Kpoz + 1 Then Dowar5S(BelkaWzm.k, 4) = e
                    Next
                    kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine(Msgtxt(44) + " " + CStr(NzaK(Kpoz)) + "   |" + Format(MG_SW(Kp, 5), "## ##0.00") + "| / " + Format(e, "## ##0.00") + " = ")
                    rob3 = Math.Abs(MG_SW(Kp, 5)) / e : Zapiszrob3()
                    kan.WriteLine("3,70.,,1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine("    " + Msgtxt(47))
                    Akty = Akty + 4.5
                    ' The key counts the same thing as in check 1, written in a different order:
                    ' ten per element with DWtak plus one per element with GBtak. The sign of
                    ' MG_SW(Kp, 6) then picks the MR2 or MR1 combination.
                    Select Case 10 * DWtak(NzaK(Kpoz) - 1) + 10 * DWtak(NzaK(Kpoz)) + GBtak(NzaK(Kpoz) - 1) + GBtak(NzaK(Kpoz))
                        Case 0
                            If MG_SW(Kp, 6) < 0.0 Then
                                e = 2.0 * MR2
                            Else
                                e = 2.0 * MR1
                            End If
                        Case 1
                            If MG_SW(Kp, 6) < 0.0 Then
                                e = MR2 + MR2GB
                            Else
                                e = MR1 + MR1GB
                            End If
                        Case 2
                            If MG_SW(Kp, 6) < 0.0 Then
                                e = 2.0 * MR2GB
                            Else
                                e = 2.0 * MR1GB
                            End If
                        Case 10
                            If MG_SW(Kp, 6) < 0.0 Then
                                e = MR2 + MR2DW
                            Else
                                e = MR1 + MR1DW
                            End If
                        Case 11
                            If MG_SW(Kp, 6) < 0.0 Then
                                e = MR2GB + MR2DW
                            Else
                                e = MR1GB + MR1DW
                            End If
                        Case 20
                            If MG_SW(Kp, 6) < 0.0 Then
                                e = 2.0 * MR2DW
                            Else
                                e = 2.0 * MR1DW
                            End If
                    End Select
                    For BelkaWzm.k = 1 To Ilewar5 'wstawienie e tylko dla zakladki
                        If Dowar5I(BelkaWzm.k, 3) = 10 * Kpoz + 2 Then Dowar5S(BelkaWzm.k, 4) = e
                    Next
                    kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine(Msgtxt(44) + " " + CStr(NzaK(Kpoz)) + "   |" + Format(MG_SW(Kp, 6), "## ##0.00") + "| / " + Format(e, "## ##0.00") + " = ")
                    rob3 = Math.Abs(MG_SW(Kp, 6)) / e
                    ' The signed middle-of-lap moment is also stored in Mpodp627 under the lap
                    ' node.
                    Mpodp627(NzaK(Kpoz)) = MG_SW(Kp, 6) : Zapiszrob3()
                    kan.WriteLine("3,70.,,1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine("    " + Msgtxt(48))
                    Akty = Akty + 4.5
                    If GBtak(NzaK(Kpoz)) = 0 And DWtak(NzaK(Kpoz)) = 0 Then
                        If MG_SW(Kp + 2, 5) < 0.0 Then
                            e = MR2
                        Else
                            e = MR1
                        End If
                    Else
                        If GBtak(NzaK(Kpoz)) > 0 Then
                            If MG_SW(Kp + 2, 5) < 0.0 Then
                                e = MR2GB
                            Else
                                e = MR1GB
                            End If
                        End If
                        If DWtak(NzaK(Kpoz)) > 0 Then
                            If MG_SW(Kp + 2, 5) < 0.0 Then
                                e = MR2DW
                            Else
                                e = MR1DW
                            End If
                        End If
                    End If
                    kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine(Msgtxt(44) + " " + CStr(NzaK(Kpoz)) + "   |" + Format(MG_SW(Kp + 2, 5), "## ##0.00") + "| / " + Format(e, "## ##0.00") + " = ")
                    ' The e copied into the tag 10 × Kpoz + 3 entry is the right-point value just
                    ' chosen from element NzaK.
                    rob3 = Math.Abs(MG_SW(Kp + 2, 5)) / e
                    For BelkaWzm.k = 1 To Ilewar5 'wstawienie e tylko dla zakladki
                        If Dowar5I(BelkaWzm.k, 3) = 10 * Kpoz + 3 Then Dowar5S(BelkaWzm.k, 4) = e
                    Next
                    Zapiszrob3()
                    kan.WriteLine("3,70.,,1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine("    " + Msgtxt(49))
                    Akty = Akty + 4.5
                    Kp = Kp + 2 ' punkt w zakladce uwzglednia 2 pkty ob
                End If
            Next Kp
            kan.WriteLine("3,10.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            ' Check 4 combines the moment and reaction at the middle of each lap and compares the
            ' sum with 1.25. A negative reaction prints message 55 instead of a ratio.
            kan.WriteLine(Msgtxt(54) + " 4:   |M") 'sprawdzenie odciagnięcia listwy przy obciazeniu nosnym
            Call IndexL("Ed")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine("| / M")
            Call IndexL("Rd")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" + R")
            Call IndexL("Ed")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" / R")
            Call IndexL("w, Rd")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" < 1.25")
            Akty = Akty + 4.5
            Kpoz = 0
            For Kp = 2 To NLlok
                If ListaPocZK(Kp) = 2 Then
                    Kpoz = Kpoz + 1 : kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                    If MG_RE(NzaK(Kpoz), 2) < 0 Then
                        kan.WriteLine(Msgtxt(55))
                        Akty = Akty + 4.5
                    Else
                        ' e and RozMcRd come from the same key, so both terms use the resistances
                        ' of the same two elements. For example, |M| 8 with e 10 and reaction 5
                        ' with RozMcRd 20 give (0.8 + 0.25) / 1.25 = 0.84.
                        Select Case GBtak(NzaK(Kpoz) - 1) + GBtak(NzaK(Kpoz)) + 10 * (DWtak(NzaK(Kpoz) - 1) + DWtak(NzaK(Kpoz)))
                            Case 0
                                If MG_SW(Kp, 6) < 0.0 Then
                                    e = 2.0 * MR2
                                Else
                                    e = 2.0 * MR1
                                End If
                                RozMcRd = 2.0 * PRW1
                            Case 1
                                If MG_SW(Kp, 6) < 0.0 Then
                                    e = MR2 + MR2GB
                                Else
                                    e = MR1 + MR1GB
                                End If
                                RozMcRd = PRW1 + PRW1GB
                            Case 2
                                If MG_SW(Kp, 6) < 0.0 Then
                                    e = 2.0 * MR2GB
                                Else
                                    e = 2.0 * MR1GB
                                End If
                                RozMcRd = 2.0 * PRW1GB
                            Case 10
                                If MG_SW(Kp, 6) < 0.0 Then
                                    e = MR2 + MR2DW
                                Else
                                    e = MR1 + MR1DW
                                End If
                                RozMcRd = PRW1 + PRW1DW
                            Case 11
                                If MG_SW(Kp, 6) < 0.0 Then
                                    e = MR2GB + MR2DW
                                Else
                                    e = MR1GB + MR1DW
                                End If
                                RozMcRd = PRW1GB + PRW1DW
                            Case 20
                                If MG_SW(Kp, 6) < 0.0 Then
                                    e = 2.0 * MR2DW
                                Else
                                    e = 2.0 * MR1DW
                                End If
                                RozMcRd = 2.0 * PRW1DW
                        End Select
                        kan.WriteLine(Msgtxt(44) + " " + CStr(NzaK(Kpoz)) + "       (|" +
                        Format(MG_SW(Kp, 6), "## ##0.00") + "| / " + Format(e, "## ##0.00") + " + " +
                        Format(MG_RE(NzaK(Kpoz), 2), "## ##0.00") + " / " + Format(RozMcRd, "## ##0.00") + ") / 1.25 = ")
                        rob3 = (Math.Abs(MG_SW(Kp, 6)) / e + (MG_RE(NzaK(Kpoz), 2) / RozMcRd)) / 1.25
                        Zapiszrob3()
                        Akty = Akty + 4.5
                        ' The jump past the lap happens only in this branch. After a negative
                        ' reaction the loop moves on one point at a time, and the lap's next
                        ' points are tested against ListaPocZK.
                        Kp = Kp + 2 '  kolejny punkt obliczeniowy to nastepny punkt na zakladce
                    End If
                End If
            Next Kp
            kan.WriteLine("3,10.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            ' Check 5 covers only the rows kept in check 2 with a ratio above 0.5. It computes |M|
            ' / e + (2 × |V| / VRd - 1)^2 and compares the result with 1.
            kan.WriteLine(Msgtxt(54) + " 5 :   |M") 'sprawdzenie odciagnięcia listwy w przęsle
            Call IndexL("Ed")
            kan.WriteLine("3,," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine("| / M")
            Call IndexL("Rd")
            kan.WriteLine("3,," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" + (2 x |V")
            Call IndexL("Ed")
            kan.WriteLine("3,," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine("| / V")
            Call IndexL("Rd")
            kan.WriteLine("3,," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" - 1)")
            ' Wykladnik is called with "2" after the closing bracket, in step with the squared
            ' term of the ratio computed below.
            Wykladnik("2")
            kan.WriteLine("3,," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" < 1") : Akty = Akty + 4.5
            ' When check 2 kept no row, the else branch writes a single note with the heading V Ed
            ' / V Rd <= 0.5 and no ratios.
            If Ilewar5 > 0 Then
                For Kp = 1 To Ilewar5
                    kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine(Msgtxt(44) + " " + CStr(Dowar5I(Kp, 1)) + "   |" + Format(Dowar5S(Kp, 3), "## ##0.00| / ") + Format(Dowar5S(Kp, 4), "## ##0.00"))
                    kan.WriteLine("3,," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine(" + (2 x |" + Format(Dowar5S(Kp, 1), "## ##0.00| / ") + Format(Dowar5S(Kp, 2), "## ##0.00") + " -1)")
                    Wykladnik("2")
                    ' For example, shear 6 over resistance 10 was kept at 0.6. With moment 5 and e
                    ' 10, the result is 5 / 10 + (2 × 0.6 - 1)^2 = 0.5 + 0.04 = 0.54. Message 46 +
                    ' position gives 47, 48 or 49, the same labels written after the check 2 rows.
                    rob3 = Math.Abs(Dowar5S(Kp, 3)) / Dowar5S(Kp, 4) + (2 * Math.Abs(Dowar5S(Kp, 1)) / Dowar5S(Kp, 2) - 1) ^ 2
                    kan.WriteLine("3,," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine(" = ")
                    Zapiszrob3()
                    kan.WriteLine("3,," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine("    " + Msgtxt(46 + Dowar5I(Kp, 2)))
                    Akty = Akty + 4.5
                Next Kp
            Else
                kan.WriteLine("3,10.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine(Msgtxt(83)) : Call IndexL("Ed")
                kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine(" / V")
                Call IndexL("Rd")
                kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine(" <= 0.5")
                Akty = Akty + 4.5
            End If
        End If
        ' Ispw section: three checks for supports not covered by the end block. Reaction
        ' resistances come from the PRW1 family instead of PRS1.
        If Ispw Then '----------------------------------------------------------------------------------
            kan.WriteLine("3,6.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(43) + ":")
            Akty = Akty + 4.5
            kan.WriteLine("3,10.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(54) + " 1:   R")
            Call IndexL("Ed")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" / R")
            Call IndexL("w, Rd")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" < 1")
            Akty = Akty + 4.5
            ' dodWs627L ends up holding the last positive reaction among supports whose TypPodp is
            ' not 5. If it is still zero afterwards, no such reaction exists and message 52
            ' replaces the inner reaction rows.
            dodWs627L = 0.0
            ' The left end, with Uzu -3 or an overhang, is checked here whether or not any inner
            ' support has a positive reaction.
            If BelkaWzm.Uzu(1) = -3 Or Wspo_l > 0.0 Then
                kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                If GBtak(1) = 0 And DWtak(1) = 0 And D2tak(1) = 0 Then
                    kan.WriteLine(Msgtxt(44) + " 1    " + Format(MG_RE(1, 2), "####0.00") + " / " + Format(PRW1, "####0.00") + " = ")
                    rob3 = MG_RE(1, 2) / PRW1
                Else
                    If GBtak(1) > 0 Then
                        kan.WriteLine(Msgtxt(44) + " 1    " + Format(MG_RE(1, 2), "####0.00") + " / " + Format(PRW1GB, "####0.00") + " = ")
                        rob3 = MG_RE(1, 2) / PRW1GB
                    End If
                    If DWtak(1) > 0 Then
                        kan.WriteLine(Msgtxt(44) + " 1    " + Format(MG_RE(1, 2), "####0.00") + " / " + Format(PRW1DW, "####0.00") + " = ")
                        rob3 = MG_RE(1, 2) / PRW1DW
                    End If
                    If D2tak(1) > 0 Then
                        kan.WriteLine(Msgtxt(44) + " 1    " + Format(MG_RE(1, 2), "####0.00") + " / " + Format(PRW1D2, "####0.00") + " = ")
                        rob3 = MG_RE(1, 2) / PRW1D2
                    End If
                End If
                Zapiszrob3()
                Akty = Akty + 4.5
            End If
            ' Clearing DoWar3S column 1 and DoWar3p for all Lpd supports means any support not set
            ' below holds 0. Column 2 of DoWar3S is written only where DoWar3p becomes 1.
            For Kp = 1 To BelkaWzm.Lpd
                DoWar3S(Kp, 1) = CzytajSng(CStr(0.0)) : DoWar3p(Kp) = 0
            Next Kp
            ' Column 1 keeps each positive reaction for check 3. Supports of type 5 and reactions
            ' that are not positive stay at 0.
            For Kp = 1 To BelkaWzm.Lpd
                If TypPodp(Kp) <> 5 Then
                    If MG_RE(Kp, 2) > 0.0 Then
                        dodWs627L = MG_RE(Kp, 2) : DoWar3S(Kp, 1) = MG_RE(Kp, 2)
                    End If
                End If
            Next Kp
            If dodWs627L = 0.0 Then   'nie ma nosności
                kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine(Msgtxt(52))
                Akty = Akty + 4.5
            Else
                ' Only inner supports are visited. Those of type 5, or with Uzu 0 or -2, print
                ' nothing here.
                For Kp = 2 To BelkaWzm.Lpd - 1
                    If TypPodp(Kp) <> 5 Then
                        If BelkaWzm.Uzu(Kp) = 0 Or BelkaWzm.Uzu(Kp) = -2 Then
                        Else
                            If Kp = BelkaWzm.Lpd Then
                                Kpoz = BelkaWzm.Lpd - 1
                            Else
                                Kpoz = Kp
                            End If
                            If MG_RE(Kp, 2) > 0.0 Then
                                kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                                ' Flags are read from element Kpoz, except D2tak, which comes from
                                ' element Kpoz - 1. With that D2tak set, a positive Koniecnieb of
                                ' the same element selects PRW1D2; otherwise PRW1 is used.
                                If GBtak(Kpoz) = 0 And DWtak(Kpoz) = 0 And D2tak(Kpoz - 1) = 0 Then
                                    kan.WriteLine(Msgtxt(44) + " " + CStr(Kp) + "    " + Format(MG_RE(Kp, 2), "####0.00") + " / " + Format(PRW1, "####0.00") + " = ")
                                    rob3 = MG_RE(Kp, 2) / PRW1
                                Else
                                    If GBtak(Kpoz) > 0 Then
                                        kan.WriteLine(Msgtxt(44) + " " + CStr(Kp) + "    " + Format(MG_RE(Kp, 2), "####0.00") + " / " + Format(PRW1GB, "####0.00") + " = ")
                                        rob3 = MG_RE(Kp, 2) / PRW1GB
                                    End If
                                    If DWtak(Kpoz) > 0 Then
                                        kan.WriteLine(Msgtxt(44) + " " + CStr(Kp) + "    " + Format(MG_RE(Kp, 2), "####0.00") + " / " + Format(PRW1DW, "####0.00") + " = ")
                                        rob3 = MG_RE(Kp, 2) / PRW1DW
                                    End If
                                    If D2tak(Kpoz - 1) > 0 Then
                                        If Koniecnieb(Kpoz - 1) > 0 Then
                                            kan.WriteLine(Msgtxt(44) + " " + CStr(Kp) + "    " + Format(MG_RE(Kp, 2), "####0.00") + " / " + Format(PRW1D2, "####0.00") + " = ")
                                            rob3 = MG_RE(Kp, 2) / PRW1D2
                                        Else
                                            kan.WriteLine(Msgtxt(44) + " " + CStr(Kp) + "    " + Format(MG_RE(Kp, 2), "####0.00") + " / " + Format(PRW1, "####0.00") + " = ")
                                            rob3 = MG_RE(Kp, 2) / PRW1
                                        End If
                                    End If
                                End If
                                Zapiszrob3()
                                Akty = Akty + 4.5
                            Else
                                kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                                kan.WriteLine(Msgtxt(50) + " " + CStr(Kp))
                                Akty = Akty + 4.5
                            End If
                        End If
                    End If
                Next Kp
                ' Right overhang with a positive reaction: PRW1 by default, replaced by PRW1GB or
                ' PRW1D2 according to the flags of element Kpoz. Kpoz still holds the last value
                ' the loop above set, or an earlier section's value if the loop set none.
                e1 = PRW1
                If Wspo_p > 0.0 And MG_RE(BelkaWzm.Lpd, 2) > 0.0 Then
                    kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                    If GBtak(Kpoz) = 1 Then 'jest gałka lampy
                        e1 = PRW1GB
                    End If
                    If D2tak(Kpoz) = 1 Then 'jest listwa d2 w konstr wiazaru 
                        e1 = PRW1D2
                    End If
                    kan.WriteLine(Msgtxt(44) + " " + CStr(BelkaWzm.Lpd) + "   " + Format(MG_RE(BelkaWzm.Lpd, 2), "####0.00") + " / " + Format(e1, "####0.00") + " = ")
                    rob3 = MG_RE(BelkaWzm.Lpd, 2) / e1
                    Zapiszrob3()
                    Akty = Akty + 4.5
                End If
            End If
            'sprawdzanie momentow w punktach obliczeniowych wsporników i podpór przegubowych
            kan.WriteLine("3,10.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            ' Check 2: moments at overhang points and hinged supports. It fills DoWar3S column 2
            ' and DoWar3p, which check 3 reads.
            kan.WriteLine(Msgtxt(54) + " 2:   |M")
            Call IndexL("Ed")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine("| / M")
            Call IndexL("Rd")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" < 1")
            Akty = Akty + 4.5
            ' Left end without flags: both the sign and the value come from point 2. GBtak and
            ' DWtak read the sign at point 1 and also use point 1's value. D2tak reads point 2 and
            ' sets BelkaWzm.k = 2. The signed moment goes to Mpodp627(1).
            If BelkaWzm.Uzu(1) = -3 Or Wspo_l > 0 Then
                If GBtak(1) = 0 And DWtak(1) = 0 And D2tak(1) = 0 Then
                    If MG_SW(2, 5) < 0.0 Then
                        e = MR2
                    Else
                        e = MR1
                    End If
                    BelkaWzm.k = 2
                    kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine(Msgtxt(44) + " 1   |" + Format(MG_SW(BelkaWzm.k, 5), "## ##0.00") + "| / " + Format(e, "## ##0.00") + " = ") : rob3 = Math.Abs(MG_SW(BelkaWzm.k, 5)) / e : Zapiszrob3() : Akty = Akty + 4.5
                Else
                    BelkaWzm.k = 1
                    If GBtak(1) > 0 Then
                        If MG_SW(1, 5) < 0.0 Then
                            e = MR2GB
                        Else
                            e = MR1GB
                        End If
                    End If
                    If DWtak(1) > 0 Then
                        If MG_SW(1, 5) < 0.0 Then
                            e = MR2DW
                        Else
                            e = MR1DW
                        End If
                    End If
                    If D2tak(1) > 0 Then
                        If MG_SW(2, 5) < 0.0 Then
                            e = MR2D2
                        Else
                            e = MR1D2
                        End If
                        BelkaWzm.k = 2
                    End If
                    rob3 = Math.Abs(MG_SW(BelkaWzm.k, 5)) / e : Mpodp627(1) = MG_SW(BelkaWzm.k, 5)
                    ' Printed for a clamped end, whose point 1 is the support. With an overhang point 1 is
                    ' its free end, and the D2 row is printed at point 2 in the loop below.
                    If Wspo_l = 0 Then
                        kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                        kan.WriteLine(Msgtxt(44) + " 1   |" + Format(MG_SW(BelkaWzm.k, 5), "## ##0.00") + "| / " + Format(e, "## ##0.00") + " = ")
                        Zapiszrob3() : Akty = Akty + 4.5
                    End If
                End If
            End If
            ' With a left overhang, Kpoz starts at 0 and point 2 raises it to 1; without one, it
            ' starts at 1 and point 2 raises it to 2. DoWar3p(1) is set to 1 only with a left
            ' overhang.
            If Wspo_l > 0 Then
                Kpoz = 0
            Else
                Kpoz = 1
            End If
            If Wspo_l > 0 Then
                DoWar3p(1) = 1
            Else
                DoWar3p(1) = 0
            End If
            ' Kp0 from the bending section bounds this loop. A point qualifies when it does not
            ' start a lap and Podpar is positive. Numer_podp(Kp, Kp0) gives the support number
            ' used as the row label and as the DoWar3 index.
            For Kp = 2 To Kp0
                If ListaPocZK(Kp) <> 2 And Podpar(Kp) > 0 Then
                    If Kp = 2 Then Kpoz = Kpoz + 1
                    ' This first choice of e lasts only for elements with GBtak or DWtak, because
                    ' the block further down replaces it for every other element. It also supplies
                    ' the D2tak row written here for point 2 with a left overhang.
                    If GBtak(Kpoz) = 0 And DWtak(Kpoz) = 0 And D2tak(Kpoz) = 0 Then
                        If Koniecnieb(Numer_podp(Kp, Kp0) - 1) > 0 Then
                            If MG_SW(Kp, 5) < 0.0 Then
                                e = MR2D2
                            Else
                                e = MR1D2
                            End If
                        Else
                            If MG_SW(Kp, 5) < 0.0 Then
                                e = MR2
                            Else
                                e = MR1
                            End If
                        End If
                    Else
                        If GBtak(Kpoz) > 0 Then
                            If MG_SW(Kp, 5) < 0.0 Then
                                e = MR2GB
                            Else
                                e = MR1GB
                            End If
                        End If
                        If DWtak(Kpoz) > 0 Then
                            If MG_SW(Kp, 5) < 0.0 Then
                                e = MR2DW
                            Else
                                e = MR1DW
                            End If
                        End If
                        If D2tak(Kpoz) > 0 Then
                            ' At point 2 with a left overhang, the row is labelled with Kpoz and
                            ' stored under DoWar3S(Kpoz, 2), and the generic row below is skipped.
                            ' Both outcomes of the Koniecnieb test choose the D2 resistances.
                            If Kp = 2 And Wspo_l > 0.0 Then
                                If Koniecnieb(Kp - 1) > 0 Then
                                    If MG_SW(Kp, 5) < 0.0 Then
                                        e = MR2D2
                                    Else
                                        e = MR1D2
                                    End If
                                Else
                                    If MG_SW(Kp, 5) < 0.0 Then
                                        e = MR2D2
                                    Else
                                        e = MR1D2
                                    End If
                                End If
                                kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                                kan.WriteLine(Msgtxt(44) + " " + CStr(Kpoz) + "   |" + Format(MG_SW(Kp, 5), "## ##0.00") + "| / " + Format(e, "## ##0.00") + " = ") : rob3 = Math.Abs(MG_SW(Kp, 5)) / e : Zapiszrob3() : Akty = Akty + 4.5
                                DoWar3S(Kpoz, 2) = MG_SW(Kp, 5) : DoWar3p(Kpoz) = 1
                            End If
                        End If
                    End If
                    ' Second choice, for elements without GBtak or DWtak: if Koniecnieb is set for
                    ' support Numer_podp - 1, or equals 1 for element Kpoz - 1, MR1D2/MR2D2 is
                    ' used; otherwise MR1/MR2. The sign of MG_SW(Kp, 5) picks between the pair.
                    If GBtak(Kpoz) > 0 Or DWtak(Kpoz) > 0 Then
                    ElseIf Koniecnieb(Numer_podp(Kp, Kp0) - 1) > 0 Then
                        If MG_SW(Kp, 5) < 0.0 Then
                            e = MR2D2
                        Else
                            e = MR1D2
                        End If
                    Else
                        If Koniecnieb(Kpoz - 1) = 1 Then
                            If MG_SW(Kp, 5) < 0.0 Then
                                e = MR2D2
                            Else
                                e = MR1D2
                            End If
                        Else
                            If MG_SW(Kp, 5) < 0.0 Then
                                e = MR2
                            Else
                                e = MR1
                            End If
                        End If
                    End If
                    ' Generic row: writes the ratio, stores Mpodp627(Kpoz), and saves the signed
                    ' moment under the support number with DoWar3p set, so check 3 picks it up.
                    If Not (Kp = 2 And Wspo_l > 0) Then
                        kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                        kan.WriteLine(Msgtxt(44) + " " + CStr(Numer_podp(Kp, Kp0)) + "   |" + Format(MG_SW(Kp, 5), "## ##0.00") + "| / " + Format(e, "## ##0.00") + " = ")
                        rob3 = Math.Abs(MG_SW(Kp, 5)) / e : Mpodp627(Kpoz) = MG_SW(Kp, 5) : Zapiszrob3()
                        DoWar3p(Numer_podp(Kp, Kp0)) = 1
                        DoWar3S(Numer_podp(Kp, Kp0), 2) = MG_SW(Kp, 5)
                        Akty = Akty + 4.5
                    End If
                    ' Kpoz advances after each point with Podpar 1, so the next element's flags
                    ' apply from the following point on.
                    If Podpar(Kp) = 1 Then Kpoz = Kpoz + 1
                End If
            Next Kp
            ' Right end, with an overhang or Uzu -3: the overhang uses column 5 of the last point
            ' NLlok, otherwise column 6 is used. The signed value is stored for check 3 under
            ' support Lpd.
            If Wspo_p > 0.0 Or BelkaWzm.Uzu(BelkaWzm.Lpd) = -3 Then
                If Wspo_p > 0.0 Then
                    Tel = MG_SW(NLlok, 5) 'wspornik prawy
                Else
                    Tel = MG_SW(NLlok, 6)
                End If
                If GBtak(BelkaWzm.Lpd - 1) = 0 And DWtak(BelkaWzm.Lpd - 1) = 0 And D2tak(BelkaWzm.Lpd - 1) = 0 Then
                    If Tel < 0.0 Then
                        e = MR2
                    Else
                        e = MR1
                    End If
                Else
                    If GBtak(BelkaWzm.Lpd - 1) > 0 Then
                        If Tel < 0.0 Then
                            e = MR2GB
                        Else
                            e = MR1GB
                        End If
                    End If
                    If DWtak(BelkaWzm.Lpd - 1) > 0 Then
                        If Tel < 0.0 Then
                            e = MR2DW
                        Else
                            e = MR1DW
                        End If
                    End If
                    If D2tak(BelkaWzm.Lpd - 1) > 0 Then
                        If Tel < 0.0 Then
                            e = MR2D2
                        Else
                            e = MR1D2
                        End If
                    End If
                End If
                kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine(Msgtxt(44) + " " + CStr(BelkaWzm.Lpd) + "   |" + Format(Tel, "## ##0.00") + "| / " + Format(e, "## ##0.00") + " = ")
                rob3 = Math.Abs(Tel / e) : Mpodp627(BelkaWzm.Lpd) = Tel : Zapiszrob3()
                Akty = Akty + 4.5
                DoWar3S(BelkaWzm.Lpd, 2) = Tel
                DoWar3p(BelkaWzm.Lpd) = 1
            End If
            ' Check 3: the moment ratio plus the reaction ratio, divided by 1.25, using the values
            ' checks 1 and 2 stored.
            kan.WriteLine("3,10.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(54) + " 3:   |M")
            Call IndexL("Ed")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine("| / M")
            Call IndexL("Rd")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" + R")
            Call IndexL("Ed")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" / R")
            Call IndexL("w, Rd")
            kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" < 1.25")
            Akty = Akty + 4.5
            ' rob3 first holds the reaction resistance so that it can be printed and used as the
            ' divisor; the next assignment replaces it with the ratio before Zapiszrob3 reads it.
            ' For example, |M| 6 with e 12 and reaction 3 with PRW1 12 give (0.5 + 0.25) / 1.25 =
            ' 0.6.
            If BelkaWzm.Uzu(1) = -3 Or Wspo_l > 0.0 Then
                If MG_RE(1, 2) > 0.0 Then
                    If GBtak(1) = 0 And DWtak(1) = 0 And D2tak(1) = 0 Then
                        If MG_SW(2, 5) < 0.0 Then
                            e = MR2
                        Else
                            e = MR1
                        End If
                        rob3 = PRW1
                        BelkaWzm.k = 2
                    Else
                        If GBtak(1) > 0 Then
                            If MG_SW(1, 5) < 0.0 Then
                                e = MR2GB
                            Else
                                e = MR1GB
                            End If
                            rob3 = PRW1GB
                        End If
                        If DWtak(1) > 0 Then
                            If MG_SW(1, 5) < 0.0 Then
                                e = MR2DW
                            Else
                                e = MR1DW
                            End If
                            rob3 = PRW1DW
                        End If
                        If D2tak(1) > 0 Then
                            If MG_SW(2, 5) < 0.0 Then
                                e = MR2D2
                            Else
                                e = MR1D2
                            End If
                            rob3 = PRW1D2
                        End If
                        BelkaWzm.k = 2
                    End If
                    kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine(Msgtxt(44) + " 1   (|" + Format(MG_SW(BelkaWzm.k, 5), "## ##0.00") + "| / " + Format(e, "## ##0.00") + " + ")
                    kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine(Format(MG_RE(1, 2), "## ##0.00") + " / " + Format(rob3, "####0.00") + ") / 1.25 = ")
                    rob3 = (Math.Abs(MG_SW(BelkaWzm.k, 5)) / e + MG_RE(1, 2) / rob3) / 1.25 : Zapiszrob3()
                Else 'nie ma nosnosci
                    kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine(Msgtxt(50) + " 1")
                End If
                Akty = Akty + 4.5
            End If
            ' Repeats message 52 in this check when no support had a positive reaction.
            If dodWs627L = 0.0 Then
                kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine(Msgtxt(52))
                Akty = Akty + 4.5
            End If
            ' Any negative Uzu at the right end stops the loop at Lpd - 1, leaving that support to
            ' the block after the loop.
            If BelkaWzm.Uzu(BelkaWzm.Lpd) < 0 Then
                Kp0 = BelkaWzm.Lpd - 1
            Else
                Kp0 = BelkaWzm.Lpd
            End If
            For Kp = 2 To Kp0
                ' Only supports marked in check 2 are handled, and here the flags are indexed by
                ' the support number Kp. A negative reaction prints message 50. A zero reaction
                ' gives a zero reaction term, because DoWar3S column 1 holds only positive
                ' reactions.
                If DoWar3p(Kp) <> 0 Then
                    If MG_RE(Kp, 2) < 0.0 Then
                        kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                        kan.WriteLine(Msgtxt(50) + " " + CStr(Kp))
                        Akty = Akty + 4.5
                    Else
                        ' As above, rob3 holds the reaction resistance until the formula replaces
                        ' it. Koniecnieb(Kp - 1) = 1 selects the D2 pair even when no flags are
                        ' set.
                        If GBtak(Kp) = 0 And DWtak(Kp) = 0 And D2tak(Kp) = 0 Then
                            If Koniecnieb(Kp - 1) = 1 Then 'podpora przegub a dalej belka obciazona
                                If DoWar3S(Kp, 2) < 0.0 Then
                                    e = MR2D2
                                Else
                                    e = MR1D2
                                End If
                                rob3 = PRW1D2
                            Else
                                If DoWar3S(Kp, 2) < 0.0 Then
                                    e = MR2
                                Else
                                    e = MR1
                                End If
                                rob3 = PRW1
                            End If
                        Else
                            If GBtak(Kp) > 0 Then
                                If DoWar3S(Kp, 2) < 0.0 Then
                                    e = MR2GB
                                Else
                                    e = MR1GB
                                End If
                                rob3 = PRW1GB
                            End If
                            If DWtak(Kp) > 0 Then
                                If DoWar3S(Kp, 2) < 0.0 Then
                                    e = MR2DW
                                Else
                                    e = MR1DW
                                End If
                                rob3 = PRW1DW
                            End If
                            If D2tak(Kp) > 0 Then
                                If Kp = 1 And Wspo_l > 0.0 Then
                                    If D2tak(Kp - 1) > 0 Then 'dla pkt w wsporniku
                                        If DoWar3S(Kp, 2) < 0.0 Then
                                            e = MR2
                                        Else
                                            e = MR1
                                        End If
                                        rob3 = PRW1
                                    End If
                                Else
                                    If D2tak(Kp - 1) > 0 Then
                                        If DoWar3S(Kp, 2) < 0.0 Then
                                            e = MR2D2
                                        Else
                                            e = MR1D2
                                        End If
                                        rob3 = PRW1D2
                                    Else
                                        If DoWar3S(Kp, 2) < 0.0 Then
                                            e = MR2
                                        Else
                                            e = MR1
                                        End If
                                        rob3 = PRW1
                                    End If
                                End If
                            End If
                        End If
                        kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                        kan.WriteLine(Msgtxt(44) + " " + CStr(Kp) + "   (|" + Format(DoWar3S(Kp, 2), "## ##0.00") + "| / " + Format(e, "## ##0.00"))
                        kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" + " + Format(DoWar3S(Kp, 1), "## ##0.00") + " / " + Format(rob3, "####0.00") + ") / 1.25 = ")
                        ' For example, moment -9 with MR2 12 and reaction 4 with PRW1 16 give
                        ' (0.75 + 0.25) / 1.25 = 0.8.
                        rob3 = (Math.Abs(DoWar3S(Kp, 2) / e) + Math.Abs(DoWar3S(Kp, 1) / rob3)) / 1.25
                        Zapiszrob3()
                        Akty = Akty + 4.5
                    End If
                End If
            Next Kp
            'porownania dla prawego wspornika
            If MG_RE(BelkaWzm.Lpd, 2) > 0 Then
                ' Right end: uses the moment stored at DoWar3S(Lpd, 2) in check 2 and the flags of
                ' element Lpd - 1. When the reaction is not positive, the outer Else writes
                ' message 50 for support Lpd, with or without an overhang.
                If Wspo_p > 0.0 Or BelkaWzm.Uzu(BelkaWzm.Lpd) = -3 Then
                    If GBtak(BelkaWzm.Lpd - 1) = 0 And DWtak(BelkaWzm.Lpd - 1) = 0 And D2tak(BelkaWzm.Lpd - 1) = 0 Then
                        If DoWar3S(BelkaWzm.Lpd, 2) < 0.0 Then
                            e = MR2
                        Else
                            e = MR1
                        End If
                        rob3 = PRW1
                    Else
                        If GBtak(BelkaWzm.Lpd - 1) > 0 Then
                            If DoWar3S(BelkaWzm.Lpd, 2) < 0.0 Then
                                e = MR2GB
                            Else
                                e = MR1GB
                            End If
                            rob3 = PRW1GB
                        End If
                        If DWtak(BelkaWzm.Lpd - 1) > 0 Then
                            If DoWar3S(BelkaWzm.Lpd, 2) < 0.0 Then
                                e = MR2DW
                            Else
                                e = MR1DW
                            End If
                            rob3 = PRW1DW
                        End If
                        If D2tak(BelkaWzm.Lpd - 1) > 0 Then
                            If DoWar3S(BelkaWzm.Lpd, 2) < 0.0 Then
                                e = MR2D2
                            Else
                                e = MR1D2
                            End If
                            rob3 = PRW1D2
                        End If
                    End If
                    kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine(Msgtxt(44) + " " + CStr(BelkaWzm.Lpd) + "   (|" + Format(DoWar3S(BelkaWzm.Lpd, 2), "## ##0.00") + "| / " + Format(e, "## ##0.00") + " + ")
                    kan.WriteLine("3,,,1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine(Format(MG_RE(BelkaWzm.Lpd, 2), "## ##0.00") + " / " + Format(rob3, "####0.00") + ") / 1.25 = ")
                    rob3 = (Math.Abs(DoWar3S(BelkaWzm.Lpd, 2)) / e + MG_RE(BelkaWzm.Lpd, 2) / rob3) / 1.25
                    Zapiszrob3()
                End If
            Else
                kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine(Msgtxt(50) + " " + CStr(BelkaWzm.Lpd))
            End If
        End If 'zakonczenie Ispw----------------------------------------------------------------
        ' The closing summary uses a step of 4.6 and its own record parameters. It prints 100 ×
        ' rob3max with format "  ####0.0", so 0.873 prints as "87.3 %" after the leading spaces.
        Akty = Akty + 4.6
        kan.WriteLine("3,50.," + NaszFor(Akty, "##0.0") + ",1,1.7,3.5,1.,0.,0,0,0,700,5")
        kan.WriteLine(Msgtxt(30) + Format(100.0 * rob3max, "  ####0.0") + " %")
    End Sub
End Class
