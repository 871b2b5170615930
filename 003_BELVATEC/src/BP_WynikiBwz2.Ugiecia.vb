' Writes the deflection section of a calculation printout to kan, along with small helpers that
' lay out formula rows. Each text row is a pair of lines: a record starting with "3," that gives
' an x position and the shared row height Akty, followed by the text itself. Wyniki_Ugie,
' Wyniki_UgieS and Wynug walk the left cantilever, the spans and the right cantilever, and report
' each element's maximum and minimum deflection. For each element they divide its length by its
' deflection and keep the smallest result as the governing L/n limit. Akty grows after every row,
' so output appears down the page in call order. The helpers draw a root sign, raise or lower
' small text, and append a percentage while Zapiszrob3 tracks the largest rob3 seen.
Partial Public Class BP_WynikiBwz2
    Inherits System.Windows.Forms.Form

    'szczegółowy wydruk obliczeń
    '*******************************************************************************************************
    ' *********************************       P    N    E    *********************************************
    '*******************************************************************************************************

    '----------------------------------- Ugięcia - jeżeli to wymagane
    Private Sub Wyniki_Ugie()
        Dim luka As Integer
        Dim udopa_x, udop_z As Single
        Dim udopx As Single
        Dim pocz, ktore As Integer
        luka = Liczba_p
        ' Both ratios start at 10000, so only a smaller ratio replaces them; with no positive
        ' maximum at all, the upward line prints L/10000.
        udopa_x = 10000
        udop_z = 10000
        Akty = Akty + 6
        ' Akty is advanced before and after the heading, so the heading sits 6 below the previous
        ' output and the first data row 5 below the heading.
        kan.WriteLine("3,5.," + NaszFor(Akty, "##0.0") + ",1," + "3.0,5.5,1.,0.,0,0,0,700,5")
        kan.WriteLine(Msgtxt(31))
        Akty = Akty + 5
        pocz = 1
        ' j is not declared here, so it is reset before use; it numbers spans consecutively and
        ' indexes Lbw, while i walks node numbers.
        j = 0
        If Wspo_l > 0 Then
            kan.WriteLine("3,5.," + NaszFor(Akty, "##0.0") + ",1," + "1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Mid(Msgtxt(68), 1, Len(Msgtxt(68)) - 6) + "   " + Msgtxt(82) + "  " + Format(MG_UG(1, 1), "####0.0") + " mm" + "                min:  " + Format(MG_UG(1, 2), "####0.0") + " mm")
            Akty = Akty + 4.5
            ' Only a positive maximum yields an upward ratio, e.g. Wspo_l = 1500 with 3.0 mm gives
            ' 500, later printed as L/500.
            If MG_UG(1, 1) > 0.00001 Then
                udopx = Wspo_l / MG_UG(1, 1)
                udopa_x = Math.Min(udopa_x, udopx)
            End If
            ' This test also admits zero; the absolute value turns a downward deflection into a
            ' positive ratio, and a zero deflection over a positive length divides to infinity,
            ' which Math.Min drops.
            If MG_UG(1, 2) < 0.00001 Then
                Dim udopz As Single
                udopz = Math.Abs(Wspo_l / MG_UG(1, 2))
                udop_z = Math.Min(udop_z, udopz)
            End If
            ' With a left cantilever, node 1 belongs to it, so span checks begin at node 2.
            pocz = 2
        End If
        ' A right cantilever occupies the last node pair, so the loop stops one node earlier; i +
        ' 1 reaches at most Liczba_wezlowK - 1 in that case.
        If Wspo_p > 0 Then
            ktore = Liczba_wezlowK - 2
        Else
            ktore = Liczba_wezlowK - 1
        End If
        For i = pocz To ktore
            ' A node pair counts as a span when both nodes share a Podpar value or ListaPocZK
            ' marks node i; other pairs are skipped without advancing j. Both branches print and
            ' compare identically.
            If Podpar(i) = Podpar(i + 1) Then
                j = j + 1
                kan.WriteLine("3,12.," + NaszFor(Akty, "##0.0") + ",1," + "1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine(Msgtxt(60) + " " + CStr(j) + "    max: " + Format(MG_UG(i, 1), "###0.0") + " mm")
                If MG_UG(i, 1) > 0.00001 Then
                    udopx = Lbw(j) / MG_UG(i, 1)
                    udopa_x = Math.Min(udopa_x, udopx)
                End If
                kan.WriteLine("3,60.," + NaszFor(Akty, "##0.0") + ",1," + "1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine("min: " + Format(MG_UG(i, 2), "###0.0") + " mm")
                If MG_UG(i, 2) < 0.00001 Then
                    Dim udopz As Single
                    udopz = Math.Abs(Lbw(j) / MG_UG(i, 2))
                    udop_z = Math.Min(udop_z, udopz)
                End If
                Akty = Akty + 4.5
            ElseIf ListaPocZK(i) = 1 Then
                j = j + 1
                kan.WriteLine("3,12.," + NaszFor(Akty, "##0.0") + ",1," + "1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine(Msgtxt(60) + " " + CStr(j) + "    max: " + Format(MG_UG(i, 1), "###0.0") + " mm")
                If MG_UG(i, 1) > 0.00001 Then
                    udopx = Lbw(j) / MG_UG(i, 1)
                    udopa_x = Math.Min(udopa_x, udopx)
                End If
                kan.WriteLine("3,60.," + NaszFor(Akty, "##0.0") + ",1," + "1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine("min: " + Format(MG_UG(i, 2), "###0.0") + " mm")
                If MG_UG(i, 2) < 0.00001 Then
                    Dim udopz As Single
                    udopz = Math.Abs(Lbw(j) / MG_UG(i, 2))
                    udop_z = Math.Min(udop_z, udopz)
                End If
                Akty = Akty + 4.5
            End If
        Next i
        If Wspo_p > 0 Then
            kan.WriteLine("3,5.," + NaszFor(Akty, "##0.0") + ",1," + "1.5,3.1,1.,0.,0,0,0,400,5")
            ' The right cantilever's extremes are read from row NLlok of MG_UG, not from a loop
            ' node.
            kan.WriteLine(Mid(Msgtxt(69), 1, Len(Msgtxt(69)) - 6) + "   " + Msgtxt(82) + "  " + Format(MG_UG(NLlok, 1), "####0.0") + " mm" + "                min:  " + Format(MG_UG(NLlok, 2), "####0.0") + " mm")
            Akty = Akty + 4.5
            If MG_UG(NLlok, 1) > 0.00001 Then
                udopx = Wspo_p / MG_UG(NLlok, 1)
                udopa_x = Math.Min(udopa_x, udopx)
            End If
            If MG_UG(NLlok, 2) < 0.00001 Then
                Dim udopz As Single
                udopz = Math.Abs(Wspo_p / MG_UG(NLlok, 2))
                udop_z = Math.Min(udop_z, udopz)
            End If
        End If
        Akty = Akty + 4.3
        kan.WriteLine("3,5.," + NaszFor(Akty, "##0.0") + ",1," + "1.5,3.1,1.,0.,0,0,0,400,5")
        ' Int truncates the ratio, so 533.9 prints as L/533.
        kan.WriteLine(Msgtxt(58) + "   L/" + CStr(Int(udopa_x)))

        Akty = Akty + 4.3
        ' The downward line is written only when some ratio fell below 9999.
        If udop_z < 9999 Then
            kan.WriteLine("3,5.," + NaszFor(Akty, "##0.0") + ",1," + "1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(59) + "   L/ -" + CStr(Math.Abs(Int(udop_z))))
            Akty = Akty + 4.3
        End If
    End Sub
    ''' <summary>
    ''' Computes the same ratios as Wyniki_Ugie but prints only the two governing limits, each
    ''' tagged with where it occurs: -1 left cantilever, -2 right cantilever, otherwise span number
    ''' j.
    ''' </summary>
    Private Sub Wyniki_UgieS()
        Dim luka As Integer
        Dim udopa_x, udopx, udop_zmax As Single
        Dim pkt_x, pkt_zmax As Integer
        Dim lit As String
        Dim pocz, ktore As Integer
        luka = Liczba_p
        udopa_x = 10000
        udop_zmax = 10000
        Akty = Akty + 6
        kan.WriteLine("3,5.," + NaszFor(Akty, "##0.0") + ",1," + "3.0,5.5,1.,0.,0,0,0,700,5")
        kan.WriteLine(Msgtxt(31))
        Akty = Akty + 5
        pocz = 1
        j = 0
        If Wspo_l > 0 Then
            If MG_UG(1, 1) > 0.00001 Then
                udopx = Wspo_l / MG_UG(1, 1)
                udopa_x = Math.Min(udopa_x, udopx)
                ' Being compared first, the left cantilever takes pkt_x directly.
                pkt_x = -1
            End If
            If MG_UG(1, 2) < 0.00001 Then
                Dim udopz As Single
                udopz = Math.Abs(Wspo_l / MG_UG(1, 2))
                udop_zmax = Math.Min(udop_zmax, udopz)
                If udop_zmax = udopz Then pkt_zmax = -1
            End If
            pocz = 2
        End If
        If Wspo_p > 0 Then
            ktore = Liczba_wezlowK - 2
        Else
            ktore = Liczba_wezlowK - 1
        End If
        For i = pocz To ktore
            If Podpar(i) = Podpar(i + 1) Then
                j = j + 1
                If MG_UG(i, 1) > 0.00001 Then
                    udopx = Lbw(j) / MG_UG(i, 1)
                    udopa_x = Math.Min(udopa_x, udopx)
                    ' The equality check after Math.Min also holds on a tie, so a later span with
                    ' the same ratio takes the label.
                    If udopa_x = udopx Then pkt_x = j
                End If
                If MG_UG(i, 2) < 0.00001 Then
                    Dim udopz As Single
                    udopz = Math.Abs(Lbw(j) / MG_UG(i, 2))
                    udop_zmax = Math.Min(udop_zmax, udopz)
                    If udop_zmax = udopz Then pkt_zmax = j
                End If
            ElseIf ListaPocZK(i) = 1 Then
                j = j + 1
                If MG_UG(i, 1) > 0.00001 Then
                    udopx = Lbw(j) / MG_UG(i, 1)
                    udopa_x = Math.Min(udopa_x, udopx)
                    If udopa_x = udopx Then pkt_x = j
                End If
                If MG_UG(i, 2) < 0.00001 Then
                    Dim udopz As Single
                    udopz = Math.Abs(Lbw(j) / MG_UG(i, 2))
                    udop_zmax = Math.Min(udop_zmax, udopz)
                    If udop_zmax = udopz Then pkt_zmax = j
                End If
            End If
        Next i
        If Wspo_p > 0 Then
            If MG_UG(NLlok, 1) > 0.00001 Then
                udopx = Wspo_p / MG_UG(NLlok, 1)
                udopa_x = Math.Min(udopa_x, udopx)
                If udopa_x = udopx Then pkt_x = -2
            End If
            If MG_UG(NLlok, 2) < 0.00001 Then
                Dim udopz As Single
                udopz = Math.Abs(Wspo_p / MG_UG(NLlok, 2))
                udop_zmax = Math.Min(udop_zmax, udopz)
                If udop_zmax = udopz Then pkt_zmax = -2
            End If
        End If

        ' The label names the element whose ratio udopa_x kept: pkt_x changes only when a ratio
        ' is the new minimum.
        Select Case pkt_x
            Case Is = -2
                lit = Mid(Msgtxt(69), 1, Len(Msgtxt(69)) - 3) + "   " + Msgtxt(82)
            Case Is = -1
                lit = Mid(Msgtxt(68), 1, Len(Msgtxt(68)) - 3) + "   " + Msgtxt(82)
            ' If no positive maximum was found, pkt_x keeps its initial 0 and this branch names
            ' span 0.
            Case Else
                lit = Msgtxt(60) + "   " + Format(pkt_x, "")
        End Select
        Akty = Akty + 4.3
        kan.WriteLine("3,5.," + NaszFor(Akty, "##0.0") + ",1," + "1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine(Msgtxt(58) + "   L/" + CStr(Int(udopa_x)) + "   " + lit)
        Akty = Akty + 4.3
        ' Here the threshold is the starting value 10000 itself, so any downward ratio found below
        ' it is printed.
        If udop_zmax < 10000 Then
            Select Case pkt_zmax
                Case Is = -2
                    ' The z labels cut three characters off the message ends and, unlike the x
                    ' labels, add no Msgtxt(82).
                    lit = Mid(Msgtxt(69), 1, Len(Msgtxt(69)) - 3)
                Case Is = -1
                    lit = Mid(Msgtxt(68), 1, Len(Msgtxt(68)) - 3)
                Case Else
                    lit = Msgtxt(60) + "   " + Format(pkt_zmax, "")
            End Select
            kan.WriteLine("3,5.," + NaszFor(Akty, "##0.0") + ",1," + "1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(59) + "   L/ -" + CStr(Math.Abs(Int(udop_zmax))) + "   " + lit)
            Akty = Akty + 4.3
        End If
    End Sub
    '----------------------------------- Ugięcia - jeżeli nie to wymagane
    Private Sub Wynug()
        ' DEFL_wz column j maps to element i as j = i - pocz + 1, where element 0 is the left
        ' cantilever, 1 to Liczba_p are spans and Liczba_p + 1 is the right cantilever.
        Dim i, j, MiejscMAx_x, MiejscMAx_z As Integer
        Dim pocz As Integer
        Dim ktore As Integer
        Dim MaxDefX, MaxDefz, Br As Single
        Akty = Akty + 6
        kan.WriteLine("3,3.," + NaszFor(Akty, "##0.0") + ",1," + "3.0,5.5,1.,0.,0,0,0,700,5")
        kan.WriteLine(Msgtxt(31) + ":")
        ' pocz and ktore widen the element range to the cantilevers present, e.g. both present
        ' with Liczba_p = 3 gives elements 0 to 4 and columns 1 to 5.
        If Wspo_l > 0 Then pocz = 0 Else pocz = 1
        If Wspo_p > 0 Then ktore = 1 Else ktore = 0
        ' The search is seeded with the first column; strict comparisons keep the earliest element
        ' on ties. Row 1 seeks the largest value, row 2 the smallest, most negative, one.
        MaxDefX = DEFL_wz(1, 1) : MiejscMAx_x = pocz
        MaxDefz = DEFL_wz(2, 1) : MiejscMAx_z = pocz
        j = 1
        For i = pocz + 1 To Liczba_p + ktore
            j = j + 1
            If MaxDefX < DEFL_wz(1, j) Then
                MaxDefX = DEFL_wz(1, j)
                MiejscMAx_x = i
            End If
            If MaxDefz > DEFL_wz(2, j) Then
                MaxDefz = DEFL_wz(2, j)
                MiejscMAx_z = i
            End If
        Next i
        Akty = Akty + 4.5
        ' DrukBwz = 1 prints only the two extremes with their element number; any other value
        ' lists one row of max and min per element.
        If DrukBwz = 1 Then
            kan.WriteLine("3,10.," + NaszFor(Akty, "##0.0") + ",1," + "1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(56) + " :")
            kan.WriteLine("3,60.," + NaszFor(Akty, "##0.0") + ",1," + "1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" " + Msgtxt(60) + " " + CStr(MiejscMAx_x))
            kan.WriteLine("3,80.," + NaszFor(Akty, "##0.0") + ",1," + "1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Format(MaxDefX, "####0.0") + " mm")
            Akty = Akty + 4.5
            kan.WriteLine("3,10.," + NaszFor(Akty, "##0.0") + ",1," + "1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(57) + ":")
            kan.WriteLine("3,60.," + NaszFor(Akty, "##0.0") + ",1," + "1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(" " + Msgtxt(60) + " " + CStr(MiejscMAx_z))
            kan.WriteLine("3,80.," + NaszFor(Akty, "##0.0") + ",1," + "1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Format(MaxDefz, "####0.0") + " mm")
            Akty = Akty + 4.5
        Else
            j = 0
            For i = pocz To Liczba_p + ktore
                j = j + 1
                kan.WriteLine("3,10.," + NaszFor(Akty, "##0.0") + ",1," + "1.5,3.1,1.,0.,0,0,0,400,5")
                If i = 0 Then
                    kan.WriteLine(Mid(Msgtxt(68), 1, Len(Msgtxt(68)) - 3) + "   " + Msgtxt(82) + "  " + Format(DEFL_wz(1, j), "####0.0") + " mm" + "    min:  " + Format(DEFL_wz(2, j), "####0.0") + " mm")
                ElseIf i = Liczba_p + 1 Then
                    kan.WriteLine(Mid(Msgtxt(69), 1, Len(Msgtxt(69)) - 3) + "   " + Msgtxt(82) + "  " + Format(DEFL_wz(1, j), "####0.0") + " mm" + "    min:  " + Format(DEFL_wz(2, j), "####0.0") + " mm")
                Else
                    kan.WriteLine(Msgtxt(60) + " " + CStr(i) + "   " + Msgtxt(82) + "  " + Format(DEFL_wz(1, j), "####0.0") + " mm" + "    min:  " + Format(DEFL_wz(2, j), "####0.0") + " mm")
                End If
                Akty = Akty + 4.5
            Next i
        End If
        ' The ratio search restarts with MaxDefX at 10000 and MaxDefz at 32000, so with no usable
        ' z deflection the z limit fails the print test below.
        MaxDefX = 10000 : MiejscMAx_x = pocz
        MaxDefz = 32000 : MiejscMAx_z = pocz
        j = 0
        For i = pocz To Liczba_p + ktore
            j = j + 1
            If i = 0 Then
                Br = Wspo_l
            ElseIf i = Liczba_p + 1 Then
                Br = Wspo_p
            Else
                ' Spans take their length from Lbw by element number i, not by a separate span
                ' counter as in Wyniki_Ugie.
                Br = Lbw(i)
            End If
            ' Deflections within 0.000001 of zero are skipped rather than divided by; only the z
            ' ratio is made absolute.
            If Math.Abs(DEFL_wz(1, j)) > 0.000001 Then
                If MaxDefX > (Br / DEFL_wz(1, j)) Then
                    MaxDefX = Br / DEFL_wz(1, j)
                    MiejscMAx_x = i
                End If
            End If
            If Math.Abs(DEFL_wz(2, j)) > 0.000001 Then
                If MaxDefz > (Math.Abs(Br / DEFL_wz(2, j))) Then
                    MaxDefz = Math.Abs(Br / DEFL_wz(2, j))
                    MiejscMAx_z = i
                End If
            End If
        Next i
        ' A limit prints only when its truncated ratio is under 10000, e.g. Br = 6000 over 12 mm
        ' gives 500, printed as L/ 500.
        If Int(Math.Abs(MaxDefX)) < 10000 Then
            kan.WriteLine("3,10.," + NaszFor(Akty, "##0.0") + ",1," + "1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(58) + ":")
            If MiejscMAx_x = 0 Then
                kan.WriteLine("3,60.," + NaszFor(Akty, "##0.0") + ",1," + "1.5,3.1,1.,0.,0,0,0,400,5")
                ' Cantilever labels for the x limit are fixed text, while the z labels below are
                ' cut from Msgtxt(68) and Msgtxt(69).
                kan.WriteLine(" Wspornik lewy   ")
            ElseIf MiejscMAx_x = Liczba_p + 1 Then
                kan.WriteLine("3,60.," + NaszFor(Akty, "##0.0") + ",1," + "1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine(" Wspornik prawy  ")
            Else
                kan.WriteLine("3,60.," + NaszFor(Akty, "##0.0") + ",1," + "1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine(" " + Msgtxt(60) + "   " + CStr(MiejscMAx_x))
            End If
            kan.WriteLine("3,82.," + NaszFor(Akty, "##0.0") + ",1," + "1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine("L/ " + Format(Int(MaxDefX), "####0"))
            Akty = Akty + 4.5
        End If
        If Int(Math.Abs(MaxDefz)) < 10000 Then
            kan.WriteLine("3,10.," + NaszFor(Akty, "##0.0") + ",1," + "1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(59) + ":")
            If MiejscMAx_z = 0 Then
                kan.WriteLine("3,60.," + NaszFor(Akty, "##0.0") + ",1," + "1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine(Mid(Msgtxt(68), 1, Len(Msgtxt(68)) - 3) + "   ")
            ElseIf MiejscMAx_z = Liczba_p + 1 Then
                kan.WriteLine("3,60.," + NaszFor(Akty, "##0.0") + ",1," + "1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine(Mid(Msgtxt(69), 1, Len(Msgtxt(69)) - 3) + "  ")
            Else
                kan.WriteLine("3,60.," + NaszFor(Akty, "##0.0") + ",1," + "1.5,3.1,1.,0.,0,0,0,400,5")
                kan.WriteLine(" " + Msgtxt(60) + "   " + CStr(MiejscMAx_z))
            End If
            kan.WriteLine("3,90.," + NaszFor(Akty, "##0.0") + ",1," + "1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine("L/ " + Format(Int(MaxDefz), "####0"))
            Akty = Akty + 4.5
        End If
    End Sub

    'indeks do tekstu
    Public Sub IndexL(ByVal Litera As String)
        ' Writes Litera between two records with opposite @ offsets (+1, then -1) and different
        ' size fields (1.37, then 0.5) before a blank; Wykladnik writes the same pair with the
        ' signs swapped.
        kan.WriteLine("3,,@1.,1,1.37,2.6,1.,0.,0,0,0,400,5")
        kan.WriteLine(Litera)
        kan.WriteLine("3,,@-1.,1,0.5,2.6,1.,0.,0,0,0,400,5")
        kan.WriteLine(" ")
    End Sub
    ' pierwiastek
    Private Sub Pierwiastek(ByVal Xpierw As Single, ByVal Dlug As Single)
        ' Emits five x,y points relative to Xpierw and the current row: from Akty - 3.1 up to
        ' Akty, down to Akty - 3.3, Dlug along at that height, then up to Akty at Xpierw + 4. The
        ' last field is 0 on the first and last points and 1 otherwise. With WydrukWar5's call
        ' (70, 43) the level stretch runs from x 72 to 115.
        kan.WriteLine("1," + NaszFor(Xpierw, "###0.0") + "," + NaszFor(Akty - 3.1, "###0.0") + ",0")
        kan.WriteLine("1," + NaszFor(Xpierw + 1, "###0.0") + "," + NaszFor(Akty, "###0.0") + ",1")
        kan.WriteLine("1," + NaszFor(Xpierw + 2, "###0.0") + "," + NaszFor(Akty - 3.3, "###0.0") + ",1")
        kan.WriteLine("1," + NaszFor(Xpierw + 2 + Dlug, "###0.0") + "," + NaszFor(Akty - 3.3, "###0.0") + ",1")
        kan.WriteLine("1," + NaszFor(Xpierw + 4, "###0.0") + "," + NaszFor(Akty, "###0.0") + ",0")
    End Sub
    ' wydruk jednego sczynnika ( zGB_5.11 3 )
    Private Sub WydrukWar4(ByVal aa As String, ByVal b As String, ByVal c As String)
        ' Three text columns at x 15, 45 and 70; only the first record carries Akty, the later
        ' ones leave y empty. Zapiszrob3 then appends the percentage before the row advances by
        ' 4.5.
        kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1," + "1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine(aa)
        kan.WriteLine("3,45.,,1," + "1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine(b)
        kan.WriteLine("3,70.,,1," + "1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine(c)
        Zapiszrob3()
        Akty = Akty + 4.5
    End Sub
    ' wydruk jednego sczynnika
    Private Sub WydrukWar5(ByVal aa As String, ByVal b As String, ByVal c As String, ByVal d As String)
        kan.WriteLine("3,15.," + NaszFor(Akty, "##0.0") + ",1," + "1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine(aa)
        kan.WriteLine("3,45.,,1," + "1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine(b)
        ' The root sign is drawn at x 70 on the current row, before c is written at 73 inside it.
        ' c and d each get a raised 2 from Wykladnik.
        Pierwiastek(70.0, 43.0)
        kan.WriteLine("3,73.,,1," + "1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine(c)
        Wykladnik("2")
        kan.WriteLine("3,,,1," + "1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine(d)
        Wykladnik("2")
        kan.WriteLine("3,,,1," + "1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine(" = ")
        Zapiszrob3()
        Akty = Akty + 4.5
    End Sub
    'wkaznik u góry
    Private Sub Wykladnik(ByVal Litery As String)
        kan.WriteLine("3,,@-1.,1,1.37,2.6,1.,0.,0,0,0,400,5")
        kan.WriteLine(Litery)
        kan.WriteLine("3,,@1.,1,0.5,2.6,1.,0.,0,0,0,400,5")
        kan.WriteLine(" ")
    End Sub

    Private Sub Zapiszrob3()
        ' rob3max is only ever raised here, so across calls it holds the largest rob3 printed.
        ' rob3 is written as a percentage, e.g. 0.853 prints as 85.3%.
        If rob3 > rob3max Then rob3max = rob3
        kan.WriteLine("3,,,1," + "1.5,3.1,1.,0.,0,0,0,400,5")
        kan.WriteLine(Format((100 * rob3), " ###0.0") + "%")
    End Sub
End Class
