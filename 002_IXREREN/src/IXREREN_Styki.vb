''' <summary>
''' Lets the user choose the joint type, support number, lap length Z, spacing a and a connector for
''' the current profile, then works out how many connectors the joint needs. Load fixes the joint
''' type from KodPrzes and sets the texts for Jezyk. It then fills the combo from Laczni1.txt,
''' keeping only connectors whose thickness range and fyb limit fit, and stores their data in
''' parallel 1-based arrays. btnDalej checks the inputs, reads the chosen connector's capacities
''' from Laczni2.txt, picks the one for the sheet thickness and derives the support forces; it then
''' sets Ile_wkr (and Ile_wkr2 for lap joints) before showing BELVATEC_StyWyn, relying on the
''' arrays, fyb and t_do_lacz that Load filled.
''' </summary>
Public Class IXREREN_Styki

    ''' <summary>
    ''' 1-based position of the chosen combo item; the string "1" is converted to Integer on
    ''' initialisation.
    ''' </summary>
    Dim Wybr_Lacz As Integer = "1"
    Dim fyb As Integer
    Dim UwagaNr As Integer
    Dim t_do_lacz As Single
    Dim Sciezka As String
    ''' <summary>
    ''' Nazwaz through Uwag, t1 and t2 are parallel arrays: index i holds the i-th accepted
    ''' connector, which is combo item i-1, so at most 62 accepted entries fit.
    ''' </summary>
    Dim Nazwaz(62) As String
    ''' <summary>
    ''' Label texts for continuity (0) and lap (1), always indexed by TypSt.
    ''' </summary>
    Dim TextL6(1) As String
    Dim Ile_t_laczz(62) As Integer
    Dim Numer_zaakcept(62) As Integer
    Dim Uwag(62) As Integer
    ''' <summary>
    ''' File number taken when the form instance is created; btnDalej uses this field, while Load
    ''' opens its file with its own local Nr.
    ''' </summary>
    Dim Nr As Integer = FreeFile()
    Dim t1(62) As Single
    Dim t2(62) As Single


    Private Sub btnWroc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWroc.Click
        Me.Hide()
        Me.Close()
    End Sub

    Private Sub IXREREN_Styki_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim N_lączników As Integer
        Dim Numer_zaakceptowany As Integer = 2
        Dim IleN As Integer
        Dim Nazwa_profilu1 As String = ""
        Dim Nazwa_profilu2 As String = ""
        Dim Gt1, Gt2 As Single
        Dim infyb, itlaczwz, Gtlac As Integer
        Dim linia, linia2 As String
        Dim Zapros As String = ""
        Dim Nr As Integer = FreeFile()

        ' Takes the last five characters of Nazwa_profilu, e.g. "ABC 12 X1234" gives "X1234".
        Nazwa_profilu1 = Mid$(Nazwa_profilu, Len(Nazwa_profilu) - 4, Len(Nazwa_profilu))


        ' Nazwa_profilu2 becomes the text before the first space; if there is no space it stays
        ' empty.
        For K = 1 To Len(Nazwa_profilu) - 1
            If Mid(Nazwa_profilu, K, 1) = " " Then
                Nazwa_profilu2 = Mid$(Nazwa_profilu, 1, K - 1)
                Exit For
            End If
        Next

        Label1.Text = Nazwa_profilu2
        Label2.Text = "t = " & Format(Grubot, "#0.00") & " mm"
        Label3.Text = Nazwa_profilu1

        'Wartość fyb uzależniana od gatunku stali
        fyb = CzytajSng(Mid$(Nazwa_profilu1, 3))


        PictureBox1.SizeMode = PictureBoxSizeMode.AutoSize
        Dim MyImage As System.IO.FileStream
        Dim Nazwa_obrazka As String = ""


        ' Codes 1 and 2 fix a continuity joint (TypSt 0) and codes 3 and 4 a lap joint (TypSt 1);
        ' the other radio button is disabled so the type cannot be switched.
        Select Case KodPrzes
            Case 1
                'UŻYTKOWNIK
                Nazwa_obrazka = "\2b.bmp"
                rbtUciagl.Checked = True
                rbtZaklad.Enabled = False
                txbNrpodp.Text = "2"
                TypSt = 0

            Case 2
                'ŻMB 1,2,... SĄSIEDNIE PRZĘS KRAŃC
                Nazwa_obrazka = "\3b.bmp"
                rbtUciagl.Checked = True
                rbtZaklad.Enabled = False
                TypSt = 0

            Case 3
                'UŻYTKOWNIK SĄSIEDNI PRZĘS SRODKOWY
                Nazwa_obrazka = "\4b.bmp"
                rbtZaklad.Checked = True
                rbtUciagl.Enabled = False
                txbNrpodp.Text = "2"
                TypSt = 1

            Case 4
                'ŻMB 1,2,... SĄSIEDNIE PRZĘS ŚRODKOWY
                Nazwa_obrazka = "\5b.bmp"
                rbtZaklad.Checked = True
                rbtUciagl.Enabled = False
                TypSt = 1
 
        End Select

        ' The bitmap is copied into a MemoryStream so the file stream can be closed at once,
        ' because Image.FromStream needs its stream to stay open for the image's lifetime.
        MyImage = New System.IO.FileStream _
        (Application.StartupPath & Nazwa_obrazka, IO.FileMode.Open, IO.FileAccess.Read)
        PictureBox1.Image = System.Drawing.Image.FromStream(New System.IO.MemoryStream(New System.IO.BinaryReader(MyImage).ReadBytes(CInt(MyImage.Length))))
        MyImage.Close()

        PictureBox2.Image = ImageList1.Images(TypSt)


        'Obsługa językowa formularza

        Select Case Jezyk
            Case 0

                GroupBox1.Text = "Rodzaj styku"
                rbtZaklad.Text = "Zakład"
                rbtUciagl.Text = "Uciąglenie"
                TextL6(0) = "Styk uciąglający przy podporze:"
                TextL6(1) = "Połączenie zakładkowe nad podporą:"
                Label8.Text = "Długość zakładu Z ="
                Label9.Text = "Rozstaw łączników a ="
                btnWroc.Text = "<< Wróć"
                btnDalej.Text = "Dalej  >>"
                Zapros = "Łącznik użytkownika"

            Case 1

                GroupBox1.Text = "Joint type"
                rbtZaklad.Text = "Lap joint"
                rbtUciagl.Text = "Continuity join"
                TextL6(0) = "Rigid connection by support:"
                TextL6(1) = "Lap joint by support:"
                Label8.Text = "Lap length Z ="
                Label9.Text = "Connectors spacig a ="
                btnWroc.Text = "<< Back"
                btnDalej.Text = "Next  >>"
                Zapros = "User's connector"

            Case 2

                GroupBox1.Text = "Tip de joantă"
                rbtZaklad.Text = "Suprapunere"
                rbtUciagl.Text = "Continuizare"
                TextL6(0) = "Joantă de continuizare la suport:"
                TextL6(1) = "Îmbinare prin suprapunere deasupra suportului:"
                Label8.Text = "Lungimea suprapunerii Z ="
                Label9.Text = "Distanța între piese de legătură a ="
                btnWroc.Text = "<< Ȋnapoi"
                btnDalej.Text = "Mal departe >>"
                Zapros = "Piesă de legătură a utilizatorului"

            Case 3
                GroupBox1.Text = "Тип сопряжения"
                rbtZaklad.Text = "Нахлёстка"
                rbtUciagl.Text = "Жесткое сопряжениеn"
                TextL6(0) = "Жесткое сопряжение у опоры"
                TextL6(1) = "Нахлёстка над опорой:"
                Label8.Text = "Длина нахлёстки Z ="
                Label9.Text = "Расстояние a ="
                btnWroc.Text = "<< Вернись"
                btnDalej.Text = "Дальше  >>"
                Zapros = "Другой соединитель"

            Case 4
                GroupBox1.Text = "Csatlakozás fajtája"
                rbtZaklad.Text = "Feltétel"
                rbtUciagl.Text = "Folytatás"
                TextL6(0) = "Folytató csatlakozás a támasznál:"
                TextL6(1) = "Rátételes csatlakozás a támasz fölött:"
                Label8.Text = "Z rátétel hossza ="
                Label9.Text = "a csatlakozók távköze ="
                btnWroc.Text = "<< Vissza"
                btnDalej.Text = "Tovább  >>"
                Zapros = "Használati csatlakozó"

            Case 5
                GroupBox1.Text = "Druh spojou"
                rbtZaklad.Text = "Přeplátování"
                rbtUciagl.Text = "Přemostění"
                TextL6(0) = "Přemosťovací spoj u podpěry:"
                TextL6(1) = "Přeplátovací spoj nad podpěrou:"
                Label8.Text = "Délka přeplátování Z ="
                Label9.Text = "Vzdálenost spojek a ="
                btnWroc.Text = "<< Zpět"
                btnDalej.Text = "Dále  >>"
                Zapros = "Spojka uživatele"

            Case 6
                GroupBox1.Text = "Druh spojou"
                rbtZaklad.Text = "Prekrývanie"
                rbtUciagl.Text = "Premostenie"
                TextL6(0) = "Premosťovací spoj u podpery:"
                TextL6(1) = "Prekrývací spoj nad podperou:"
                Label8.Text = "Dĺžka prekrývania Z ="
                Label9.Text = "Vzdialenosť spojok a ="
                btnWroc.Text = "<< Späť "
                btnDalej.Text = "Ďalej  >>"
                Zapros = "Spojka užívateľa"
        End Select

        ' If Jezyk is outside 0 to 6, TextL6 and Zapros keep their initial values and the label
        ' and last combo item get no localized text.
        Label6.Text = TextL6(TypSt)
        ' Resets the support number to 2 for every code, after the per-code assignments above.
        txbNrpodp.Text = "2"
        ' Default Z is 10% and default a is 9% of L, truncated; for L = 6000 this gives Z = 600
        ' and a = 540, which pass the range checks in btnDalej.
        txbZ.Text = Int(0.1 * L)
        txbA.Text = Int(0.09 * L)


        Sciezka = Application.StartupPath & "\Baza"
        FileOpen(Nr, Sciezka & "\Laczni1.txt", OpenMode.Input)
        cmbLaczniki.Items.Clear()
        IleN = 0
        ' The sheet thickness is copied here so filtering and the later capacity lookup use the
        ' same value.
        t_do_lacz = Grubot

        Input(Nr, N_lączników)

        ' Each record gives its line number in Laczni2.txt, the name, the thickness range Gt1 to
        ' Gt2, the minimum fyb, the count of capacity values, a note number and a trailing text.
        For K = 1 To N_lączników
            'Numer zaakceptowany
            Dim zaak As Boolean = True

            Input(Nr, Numer_zaakceptowany)
            linia = LineInput(Nr)
            Input(Nr, Gt1)
            Input(Nr, Gt2)
            Input(Nr, infyb)
            Input(Nr, itlaczwz)
            Input(Nr, Gtlac)
            linia2 = LineInput(Nr)

            ' A connector is accepted only if fyb is at least infyb and t_do_lacz lies within Gt1
            ' to Gt2, bounds included.
            If fyb < infyb Then
                zaak = False
            End If
            If t_do_lacz < Gt1 Then
                zaak = False
            End If
            If t_do_lacz > Gt2 Then
                zaak = False
            End If

            If zaak Then
                Robident = linia & "    (" & linia2 & ")"
                cmbLaczniki.Items.Add(Robident)
                IleN = IleN + 1
                Numer_zaakcept(IleN) = Numer_zaakceptowany
                t1(IleN) = Gt1
                t2(IleN) = Gt2
                Ile_t_laczz(IleN) = itlaczwz
                Nazwaz(IleN) = Robident
                Uwag(IleN) = Gtlac
            End If

        Next K

        ' The user's-connector entry is always added last, so its position equals Items.Count and
        ' no array slot belongs to it.
        cmbLaczniki.Items.Add(Zapros)
        IleN = IleN + 1

        FileClose(Nr)
        ' Shows the first item; with no accepted connectors this is the user's-connector entry.
        cmbLaczniki.Text = cmbLaczniki.Items(0).ToString


    End Sub

    ''' <summary>
    ''' One handler covers both states of rbtZaklad, so the label, picture and TypSt follow
    ''' whichever joint type is active.
    ''' </summary>
    Private Sub rbtZaklad_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtZaklad.CheckedChanged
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

    End Sub

    Private Sub btnDalej_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDalej.Click

        Dim IleT, inic As Integer
        Dim numer As Integer

        ' Set first so that only the failed checks below clear it; a blank text box exits silently
        ' with it still True.
        Kontynuacja = True

        If txbNrpodp.Text = "" Then
            Exit Sub
        End If

        ' CInt raises an exception on non-numeric text; nothing here catches it.
        Nr_podp = CInt(txbNrpodp.Text)

        Select Case KodPrzes
            Case 1, 3

                ' Codes 1 and 3 allow only support 2; codes 2 and 4 allow supports 2 and 3.
                ' DL14StyL selects the message that IXREREN_DL64 shows.
                If Nr_podp <> 2 Then

                    DL14StyL = 8

                    IXREREN_DL64.ShowDialog()

                    Kontynuacja = False


                    Exit Sub

                End If

            Case 2, 4

                If Nr_podp < 2 Or Nr_podp > 3 Then

                    DL14StyL = 8

                    IXREREN_DL64.ShowDialog()
                    Kontynuacja = False

                    Exit Sub
                End If


        End Select


        ' Z must lie within 8% to 12% of L; for L = 6000 that is 480 to 720.
        If txbZ.Text = "" Then
            Exit Sub
        End If

        Zakl = CInt(txbZ.Text)

        'Sprawdzenie warunków Z
        If Zakl < 0.08 * L Or Zakl > 0.12 * L Then
            DL14StyL = 9

            IXREREN_DL64.ShowDialog()
            Kontynuacja = False

            Exit Sub
        End If


        If txbA.Text = "" Then
            Exit Sub
        End If


        A_ram = CInt(txbA.Text)

        ' a must stay below Z - 20; with Z = 600 the largest accepted a is 579.
        If A_ram >= Zakl - 20 Then
            DL14StyL = 10


            IXREREN_DL64.ShowDialog()
            Kontynuacja = False


            Exit Sub
        End If

        Dim tlac(15) As Single
        Dim ntlac(15) As Single
        Dim tlacznika1 As Single
        Dim tlacznika2 As Single
        Dim nosnosc As Single


        ' Thickness grid: the capacity values in Laczni2.txt line up with these 15 entries, and t1
        ' and t_do_lacz are matched against them.
        tlac(1) = 0.5
        tlac(2) = 0.55
        tlac(3) = 0.6
        tlac(4) = 0.63
        tlac(5) = 0.7
        tlac(6) = 0.75
        tlac(7) = 0.8
        tlac(8) = 0.88
        tlac(9) = 0.9
        tlac(10) = 1.0
        tlac(11) = 1.1
        tlac(12) = 1.13
        tlac(13) = 1.15
        tlac(14) = 1.25
        tlac(15) = 1.5


        Dim LaczLp As String
        ' nosnosc and the two tlacznika values come from the profile identifier; if no case
        ' matches, all three stay 0. tlacznika2 is not used further in this method.
        If Produkt = 0 Then
            LaczLp = Mid$(Ident, 1, 4)
            ' For identifiers beginning with "T135", the four characters from position 6 select
            ' the case instead.
            If LaczLp = "T135" Then LaczLp = Mid$(Ident, 6, 4)
            Select Case LaczLp
                Case "T35 "
                    nosnosc = 0.213
                    tlacznika1 = 47.6
                    tlacznika2 = 34
                Case "T35E"
                    nosnosc = 0.27
                    tlacznika1 = 53
                    tlacznika2 = 33.5
                Case "T50 "
                    nosnosc = 0.2637
                    tlacznika1 = 45.6
                    tlacznika2 = 47
                Case "T55 "
                    nosnosc = 0.255
                    tlacznika1 = 50
                    tlacznika2 = 53
                Case "T60 "
                    nosnosc = 0.25
                    tlacznika1 = 52
                    tlacznika2 = 60
                Case "T80 "
                    nosnosc = 0.28
                    tlacznika1 = 52.25
                    tlacznika2 = 81
                Case "T130"
                    nosnosc = 0.337
                    tlacznika1 = 63.7
                    tlacznika2 = 130
                Case "950 "
                    nosnosc = 0.3167
                    tlacznika1 = 70.21
                    tlacznika2 = 133.3
                Case "930 "
                    nosnosc = 0.31
                    tlacznika1 = 72
                    tlacznika2 = 135
                Case "T153"
                    nosnosc = 0.245
                    tlacznika1 = 71.5
                    tlacznika2 = 155
                Case "T160"
                    nosnosc = 0.223
                    tlacznika1 = 76.2
                    tlacznika2 = 161.5
            End Select
        Else

            LaczLp = Mid$(Ident, 1, 5)
            Select Case LaczLp
                Case "TR85 "
                    nosnosc = 0.28
                    tlacznika1 = 52.25
                    tlacznika2 = 81
                Case "TR135"
                    nosnosc = 0.3167
                    tlacznika1 = 70.21
                    tlacznika2 = 133.3
                Case "TR150"
                    nosnosc = 0.245
                    tlacznika1 = 71.5
                    tlacznika2 = 155
                Case "TR200"
                    nosnosc = 0.42
                    tlacznika1 = 77.5
                    tlacznika2 = 200
            End Select

        End If

        ' SelectedIndex -1 (nothing selected) becomes 0 and is forced to 1, the first combo item.
        Wybr_Lacz = cmbLaczniki.SelectedIndex + 1

        If Wybr_Lacz = 0 Then Wybr_Lacz = 1

        ' Only the last item, the user's connector, fails this test; e.g. 3 accepted connectors
        ' give Count 4, and choosing the fourth item gives Wybr_Lacz 4, which opens BELVATEC_Lacz.
        If Wybr_Lacz < cmbLaczniki.Items.Count Then

            ' Finds the grid position of the connector's lower thickness bound; if nothing
            ' matches, inic stays 0.
            For Ip = 1 To 15

                If Math.Abs(t1(Wybr_Lacz) - tlac(Ip)) < 0.001 Then

                    inic = Ip
                    Exit For

                End If

            Next Ip


            ' Last grid position with data: e.g. t1 = 0.63 gives inic 4, and with 5 values numer
            ' is 8, so ntlac(4) to ntlac(8) are filled for 0.63 to 0.88.
            numer = inic + Ile_t_laczz(Wybr_Lacz) - 1

            Sciezka = System.Windows.Forms.Application.StartupPath & "\Baza"
            FileOpen(Nr, Sciezka & "\Laczni2.txt", OpenMode.Input)
            ' Skips the earlier lines so the next read is the line whose number came from
            ' Laczni1.txt.
            For j = 1 To Numer_zaakcept(Wybr_Lacz) - 1
                robstr = LineInput(Nr)
            Next j

            For Ip = inic To numer
                Input(Nr, ntlac(Ip))
            Next Ip

            FileClose(Nr)

            ' Picks the grid thickness equal to t within 0.005, or else the one just below it: t =
            ' 0.95 is not within 0.005 of 1.0, so IleT becomes 9 (0.9).
            For [Is] = 1 To 15
                If Math.Abs(t_do_lacz - tlac([Is])) < 0.005 Then
                    IleT = [Is]
                    Exit For
                End If
                If t_do_lacz < tlac([Is]) Then
                    IleT = [Is] - 1
                    Exit For
                End If

            Next [Is]

            ' IleT is 0 when t is below 0.5 or above 1.5, and ntlac(0) is never filled.
            Nos_lacz = ntlac(IleT)
            NazwaWkr = Nazwaz(Wybr_Lacz)
            UwagaNr = Uwag(Wybr_Lacz)

            ' Note 1 adds 8.3% when fyb exceeds 319; note 2 adds 16.6% above 349 and 8.3% for 320
            ' to 349, e.g. fyb 350 multiplies by 1.166.
            Select Case UwagaNr
                Case 1
                    If fyb > 319 Then
                        Nos_lacz = Nos_lacz * 1.083
                    End If
                Case 2
                    If fyb > 319 Then
                        If fyb > 349 Then
                            Nos_lacz = Nos_lacz * 1.166
                        Else
                            If fyb > 319 Then
                                Nos_lacz = Nos_lacz * 1.083
                            End If
                        End If
                    End If
            End Select


        Else

            BELVATEC_Lacz.ShowDialog()

        End If

        ' The line load is Obc_ob plus Dodaj_cwl times gk times g_g, and L is converted from mm to
        ' m; e.g. L = 6000 and a load of 1 give Muc = -4.5 and Quc = 3.75 for code 1.
        Select Case KodPrzes
            Case 1
                Muc = -0.125 * (Obc_ob + Dodaj_cwl * IXREREN_Kas_Rama.gk(Wybr_tnr) * g_g) * ((L / 1000) ^ 2)
                Quc = 0.625 * (Obc_ob + Dodaj_cwl * IXREREN_Kas_Rama.gk(Wybr_tnr) * g_g) * (L / 1000)

            Case 2
                Muc = -0.1 * (Obc_ob + Dodaj_cwl * IXREREN_Kas_Rama.gk(Wybr_tnr) * g_g) * ((L / 1000) ^ 2)
                Quc = 0.6 * (Obc_ob + Dodaj_cwl * IXREREN_Kas_Rama.gk(Wybr_tnr) * g_g) * (L / 1000)

            ' Codes 3 and 4 fill Nuc instead of Muc and Quc, and here WspolCwla also scales the
            ' added part of the load; only the values for the current TypSt are used below.
            Case 3
                Nuc(1) = 0.7488 * L * (Obc_ob + Dodaj_cwl * IXREREN_Kas_Rama.gk(Wybr_tnr) * g_g * WspolCwla(KodPrzes)) / 1000.0
                Nuc(2) = 0.625 * L * (Obc_ob + Dodaj_cwl * IXREREN_Kas_Rama.gk(Wybr_tnr) * g_g * WspolCwla(KodPrzes)) / 1000.0

            Case 4
                Nuc(1) = 0.6011 * L * (Obc_ob + Dodaj_cwl * IXREREN_Kas_Rama.gk(Wybr_tnr) * g_g * WspolCwla(KodPrzes)) / 1000.0
                Nuc(2) = 0.55 * L * (Obc_ob + Dodaj_cwl * IXREREN_Kas_Rama.gk(Wybr_tnr) * g_g * WspolCwla(KodPrzes)) / 1000.0

        End Select

        ' tlacznika1 is treated as an angle in degrees; 57.2957795130823 is the number of degrees
        ' per radian.
        Dim sinx As Single = Math.Sin(tlacznika1 / 57.2957795130823)

        Select Case TypSt

            Case 0
                ' |Muc| divided by a in metres turns the moment into a force that is added to Quc;
                ' Int truncates, and a result of 0 is raised to 1.
                Ile_wkr = Int(0.99 * ((Math.Abs(Muc) / (0.001 * A_ram) + Quc) * nosnosc) / (Nos_lacz * 2 * sinx))
                If Ile_wkr = 0 Then Ile_wkr = 1

            Case 1
                Ile_wkr = Int(0.99 * (Math.Abs(Nuc(1)) * nosnosc) / (Nos_lacz * 2 * sinx))
                If Ile_wkr = 0 Then Ile_wkr = 1

                ' The second count uses Nuc(2) and a divisor of 4 instead of 2, otherwise matching
                ' the first.
                Ile_wkr2 = Int(0.99 * (Math.Abs(Nuc(2)) * nosnosc) / (Nos_lacz * 4 * sinx))
                If Ile_wkr2 = 0 Then Ile_wkr2 = 1

        End Select


        BELVATEC_StyWyn.ShowDialog()
        ' The failed checks above return before this point with the form still open, so only a
        ' False left after the dialogs closes it here.
        If Kontynuacja = False Then
            Me.Close()
        End If


    End Sub
End Class
