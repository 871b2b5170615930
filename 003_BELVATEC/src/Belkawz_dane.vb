''' <summary>
''' Obciążenia belki (kN/m2, 1-based q1c, q2c, x1q, x2q, Wspqc, q1chc, q2chc; Ile_qc sztuk):
''' dodanie przez Belka_qc, tabela przez Belka_edytqc, od nowa. Ciężar własny jest obciążeniem 1,
''' gdy Uw_cwl = 1. Oblicz: statyka przez BP_StatK (Configs\Dostat.cfg, Geo.cfg, LoadsK.cfg,
''' Belka_Intrf, BelkaRK), wykresy BP72_Wykres, wybór BP_WynPyt i raport BP_WynikiBwz2.
''' </summary>
Public Class Belkawz_dane

    Private Sub Belkawz_dane_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text = Msgtxt(0) & ": " & Msgtxt(102)
        cmdWroc.Text = "<< " & Msgtxt(75)
        cmdDodaj.Text = Msgtxt(94)
        cmdEdytq.Text = Msgtxt(95)
        cmdOdNowa.Text = Msgtxt(96)
        cmdOblicz.Text = Msgtxt(97) & " >>"
        ' Pole przekroju blachy [cm2/m] z ciężaru gk [kN/m2] przy ciężarze stali 78.5 kN/m3.
        aa(1) = gk(Wybr_tnr) / 78.5 * 10000
        If GBjest Then aa(2) = gk(Wybr_tnr2) / 78.5 * 10000
        If DWjest Then aa(3) = gk(Wybr_tnr3) / 78.5 * 10000
        If D2jest Then aa(4) = gk(Wybr_t2w) / 78.5 * 10000
        Obc_od_nowa()
    End Sub

    ''' <summary>
    ''' Zostawia tylko ciężar własny (obciążenie 1 na całej długości, gdy Uw_cwl = 1).
    ''' </summary>
    Private Sub Obc_od_nowa()
        Ile_qc = 0
        If Uw_cwl = 1 Then
            Ile_qc = 1
            q1c(1) = gk(Wybr_tnr)
            q2c(1) = gk(Wybr_tnr)
            x1q(1) = 0
            x2q(1) = TotalLbw / 1000
            Wspqc(1) = GammaCwla
            q1chc(1) = q1c(1) * Wspqc(1)
            q2chc(1) = q2c(1) * Wspqc(1)
        End If
        cmdEdytq.Enabled = (Ile_qc > 0)
        cmdOdNowa.Enabled = (Ile_qc > 0)
        Rys_Bel(Ile_qc)
    End Sub

    ''' <summary>
    ''' Rysuje belkę z podporami i n obciążeniami, pokazuje ją w oknie i zapisuje jako $a1.emf
    ''' (rysunek belki w raporcie, pole 170 x (13.5 + 2.7 (n - 2)) mm) i ka1.emf (okno i raport
    ''' styków, pole 172 x 35 mm). Lista obciążeń idzie do lblObc.
    ''' </summary>
    Public Sub Rys_Bel(ByVal n As Integer)
        Dim i, graf As Integer
        Dim opis As String

        graf = n - 2 : If graf < 0 Then graf = 0
        Rysunek(1020, CInt(1020 * (13.5 + graf * 2.7) / 170), n).Save(IO.Path.Combine(P1S, "$a1.emf"), System.Drawing.Imaging.ImageFormat.Png)
        Rysunek(860, 175, n).Save(IO.Path.Combine(P1S, "ka1.emf"), System.Drawing.Imaging.ImageFormat.Png)
        picBelka.Image = Rysunek(picBelka.Width, picBelka.Height, n)
        opis = ""
        For i = 1 To n
            opis = opis & Format(i, "00") & "   q1 = " & Format(q1c(i), "0.00") & "   q2 = " & Format(q2c(i), "0.00") & " kN/m2   x1 = " & Format(x1q(i) * 1000, "0") & "   x2 = " & Format(x2q(i) * 1000, "0") & " mm   x " & Format(Wspqc(i), "0.00") & vbCrLf
        Next i
        lblObc.Text = opis
    End Sub

    ''' <summary>
    ''' Belka na dole rysunku (podpory trójkątami, węzły zakładów kreskami), nad nią n obciążeń,
    ''' każde we własnym pasie, jako trapez z numerem i wartościami q1 / q2.
    ''' </summary>
    Private Function Rysunek(ByVal szer As Integer, ByVal wys As Integer, ByVal n As Integer) As Bitmap
        Dim bm As New Bitmap(szer, wys)
        Dim g As Graphics = Graphics.FromImage(bm)
        Dim czcionka As New Font("Arial", 8)
        Dim pisak As New Pen(Color.Blue, 1)
        Dim skala, yb, x1, x2, h1, h2, qmax, yq, pas As Single
        Dim i As Integer

        g.Clear(Color.White)
        If TotalLbw <= 0 Then TotalLbw = 1000
        skala = (szer - 40) / (TotalLbw / 1000)
        yb = wys - 16
        g.DrawLine(New Pen(Color.Black, 2), 20, yb, 20 + TotalLbw / 1000 * skala, yb)
        For i = 1 To Liczba_wezlowK
            x1 = 20 + Wspol_W(i - 1) * skala
            If Podpar(i) = 1 Then
                g.DrawPolygon(Pens.Black, New PointF() {New PointF(x1, yb), New PointF(x1 - 7, yb + 12), New PointF(x1 + 7, yb + 12)})
            ElseIf ListaPocZK(i) = 2 Or ListaPocZK(i) = 1 Then
                g.DrawLine(Pens.Gray, x1, yb - 5, x1, yb + 5)
            End If
        Next i
        qmax = 0
        For i = 1 To n
            qmax = Math.Max(qmax, Math.Max(Math.Abs(q1c(i)), Math.Abs(q2c(i))))
        Next i
        If qmax <= 0 Then qmax = 1
        pas = (yb - 4) / Math.Max(n, 1)
        For i = 1 To n
            yq = yb - 3 - (i - 1) * pas
            x1 = 20 + x1q(i) * skala
            x2 = 20 + x2q(i) * skala
            h1 = 0.45 * pas * q1c(i) / qmax
            h2 = 0.45 * pas * q2c(i) / qmax
            g.DrawPolygon(pisak, New PointF() {New PointF(x1, yq), New PointF(x1, yq - h1), New PointF(x2, yq - h2), New PointF(x2, yq)})
            g.DrawString(Format(i, "0") & ": " & Format(q1c(i), "0.00") & " / " & Format(q2c(i), "0.00"), czcionka, Brushes.Black, x1 + 2, yq - Math.Max(h1, h2) - 12)
        Next i
        g.Dispose()
        Rysunek = bm
    End Function

    Private Sub cmdDodaj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDodaj.Click
        ' Belka_qc pracuje na obciążeniu Ile_qc; jego Wroc cofa ten licznik.
        Ile_qc = Ile_qc + 1
        Belka_qc.ShowDialog()
    End Sub

    Private Sub cmdEdytq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdytq.Click
        Belka_edytqc.ShowDialog()
    End Sub

    Private Sub cmdOdNowa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOdNowa.Click
        Obc_od_nowa()
    End Sub

    Private Sub cmdWroc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWroc.Click
        ' BP_Danebc zamknął się ukryty; pod Mono nie jest wtedy zwolniony, więc zwalnia się go tu i
        ' Show otwiera nowy, z wartościami sesji.
        BP_Danebc.Dispose()
        BP_Danebc.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Węzły belki: numer, x [m], kod (0 wolny, 1 podpora, 2 utwierdzenie), J elementu od węzła
    ''' [cm4/m]; ostatni węzeł ma J = 0 i kończy listę.
    ''' </summary>
    Private Sub Zapisz_Dostat()
        Dim i, kod As Integer
        Dim J As Single
        FileOpen(1, P1S & "\Configs\Dostat.cfg", OpenMode.Output)
        For i = 1 To Liczba_wezlowK
            kod = Podpar(i)
            If i = Npd(1, 1) And Uzu(1) = -3 Then kod = 2
            If i = Npd(1, Lpd) And Uzu(Lpd) = -3 Then kod = 2
            If i < Liczba_wezlowK Then J = BP_Wzmoc.J_el(i) Else J = 0
            PrintLine(1, Format(i, "0") & ", " & NaszFor(Wspol_W(i - 1), "0.0000") & ", " & Format(kod, "0") & ", " & NaszFor(J, "0.000"))
        Next i
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Przęsła: liczba, 8 rekordów (L [mm], typ, J [cm4/m]) i 9 typów podpór.
    ''' </summary>
    Private Sub Zapisz_Geo()
        Dim i As Integer
        FileOpen(1, P1S & "\Configs\Geo.cfg", OpenMode.Output)
        PrintLine(1, Format(Liczba_p, "0") & ", Liczba_przesel")
        For i = 1 To 8
            If i <= Liczba_p Then
                PrintLine(1, Format(Lbw(i), "0") & ", " & Format(GBtak(i) + 2 * DWtak(i) + 4 * D2tak(i), "0") & ", " & NaszFor(Jxbelki, "0.000") & ", Przeslo" & Format(i, "0"))
            Else
                PrintLine(1, "0, 0, 0, Przeslo" & Format(i, "0"))
            End If
        Next i
        For i = 1 To 9
            If i <= Lpd Then
                PrintLine(1, Format(Uzu(i), "0") & ", Podpora" & Format(i, "0"))
            Else
                PrintLine(1, "0, Podpora" & Format(i, "0"))
            End If
        Next i
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Obciążenia: dwie liczby pomijane, Uw_cwl, rekord ciężaru własnego, liczba rekordów
    ''' dodatkowych (0), liczba pozostałych obciążeń i ich rekordy. Rekord: q1, q2 obliczeniowe,
    ''' q1, q2 charakterystyczne [kN/m2], x1, x2 [mm].
    ''' </summary>
    Private Sub Zapisz_LoadsK()
        Dim i, pocz As Integer
        FileOpen(1, P1S & "\Configs\LoadsK.cfg", OpenMode.Output)
        PrintLine(1, "0, 0")
        PrintLine(1, Format(Uw_cwl, "0"))
        If Uw_cwl = 1 Then
            PrintLine(1, Rekord_obc(1))
            pocz = 2
        Else
            PrintLine(1, "0, 0, 0, 0, 0, 0")
            pocz = 1
        End If
        PrintLine(1, "0")
        PrintLine(1, Format(Ile_qc - pocz + 1, "0"))
        For i = pocz To Ile_qc
            PrintLine(1, Rekord_obc(i))
        Next i
        FileClose(1)
    End Sub

    Private Function Rekord_obc(ByVal i As Integer) As String
        Rekord_obc = NaszFor(q1chc(i), "0.0000") & ", " & NaszFor(q2chc(i), "0.0000") & ", " & NaszFor(q1c(i), "0.0000") & ", " & NaszFor(q2c(i), "0.0000") & ", " & NaszFor(x1q(i) * 1000, "0.0") & ", " & NaszFor(x2q(i) * 1000, "0.0")
    End Function

    Private Sub cmdOblicz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOblicz.Click
        Dim NRE As Integer

        Zapisz_Dostat()
        Zapisz_Geo()
        Zapisz_LoadsK()
        Belka_Intrf()
        BelkaRK(0, Np, Nl, NRE, MG_RR, MG_SW, MG_DS, MG_MP, MG_RE, MG_UG, MG_UGP, MG_MPP)
        BP72_Wykres.ShowDialog()
        DrukBwz = -1
        BP_WynPyt.ShowDialog()
        If DrukBwz = -1 Then Exit Sub
        Me.Visible = False
        BP_WynikiBwz2.Show()
    End Sub
End Class
