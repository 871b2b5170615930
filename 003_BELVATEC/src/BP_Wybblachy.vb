' Lists the sheets (blachy) for the current Produkt and Wyznacznik, then shows the thicknesses of
' the chosen sheet in up to four combo boxes. The sheet names come from a text file under P1S, and
' the thicknesses come from a .dan file under P3S. Pokaz_t runs at load and again on every sheet
' change; it fills tlok and sets GBjest, DWjest and D2jest from the GBtak, DWtak and D2tak arrays.
' cmdDalej writes the chosen indexes and formatted thicknesses into shared variables, reads the
' matching VRRd and gammaP values from further .dan files, and closes the form; Back only sets
' Kontynuacja to False.
Imports System.IO
Public Class BP_Wybblachy
    ''' <summary>
    ''' Maps a 1-based position in icbBlachy to the sheet's line number in the name file, stored as
    ''' text, with element 0 unused; e.g. Produkt 0 and Wyznacznik 2 give Do_wyboru(1) = "6" through
    ''' Do_wyboru(9) = "14".
    ''' </summary>
    Dim Do_wyboru(33) As String
    ''' <summary>
    ''' Thicknesses of the current sheet, filled 1-based by Pokaz_t, so at most 13 fit; every combo
    ''' box maps back into it by position.
    ''' </summary>
    Dim tlok(13) As Single

    Private Sub BP_Wybblachy_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sr As StreamReader
        ' Holds at most 35 name lines, 1-based, with Nm(0) left empty.
        Dim Nm(35) As String
        Dim TekstG As String
        Dim NazplikuS As String

        ' Produkt selects both this name file and, later, the B2B/Baza or B2I/BazaI data set.
        If Produkt = 0 Then
            NazplikuS = P1S & "\Naz_Bla.txt"
        Else
            NazplikuS = P1S & "\Naz_BlaI.txt"
        End If
        ' Open file for input. 
        sr = File.OpenText(NazplikuS)
        Dim i As Integer


        ' Read each line to end of file. 
        Do While sr.EndOfStream = False
            ' i starts at 0, so the increment before the store puts the first line in Nm(1).
            i = i + 1
            Nm(i) = sr.ReadLine
        Loop
        sr.Close()

        ' For a Jezyk outside 0 to 6, TekstG stays Nothing and LabelDW keeps its designer text.
        Select Case Jezyk

            Case 0
                TekstG = "Wybierz grubszą blachę"
                LabelDW.Text() = "Wskaż grubość drugiej warstwy"
            Case 1
                TekstG = "Pick greater thickness"
                LabelDW.Text() = "Pick second layer thickness"
            Case 2
                TekstG = "Alegeţi o tablă mai groasă"
                LabelDW.Text() = "Indicați grosimea celui de-al doilea strat"
            Case 3
                TekstG = "Выбери увеличенную толщину"
                LabelDW.Text() = "Укажи толщину второго слоя"
            Case 4
                TekstG = "Válasszon vastagabb lemezt"
                LabelDW.Text() = "Jelölje meg a második réteg vastagságát"
            Case 5
                TekstG = "Zvolte tlustší plech"
                LabelDW.Text() = "Uveďte tloušťku druhého plechu"
            Case 6
                TekstG = "Zvoľte hrubší plech"
                LabelDW.Text() = "Zobraziť hrúbku druhej vrstvy"
        End Select
        Label2w.Text() = LabelDW.Text

        Me.Text = Msgtxt(0) & ": " & Msgtxt(84)

        LabelGB.Text() = TekstG
        Label1.Text() = Msgtxt(85)
        cmdWroc.Text() = "<< " & Msgtxt(75)
        cmdDalej.Text() = Msgtxt(74) & " >>"

        Dim o_nr, ls_bl As Integer
        ls_bl = 0
        o_nr = 0
        ' A Wyznacznik of 0 is treated as 1, and this also changes the shared value.
        If Wyznacznik = 0 Then Wyznacznik = 1
        icbBlachy.Items.Clear()

        If Produkt = 0 Then
            Select Case Wyznacznik
                Case 1
                    ls_bl = 5
                    For i = 1 To 5
                        Do_wyboru(i) = CStr(i)
                        icbBlachy.Items.Add(Nm(i))
                    Next
                Case 2
                    ls_bl = 9
                    For i = 6 To 14
                        Do_wyboru(i - 5) = CStr(i)
                        icbBlachy.Items.Add(Nm(i))
                    Next
                Case 4
                    ls_bl = 12
                    For i = 15 To 26
                        Do_wyboru(i - 14) = CStr(i)
                        icbBlachy.Items.Add(Nm(i))
                    Next
                Case 8
                    ls_bl = 6
                    For i = 27 To 32
                        Do_wyboru(i - 26) = CStr(i)
                        icbBlachy.Items.Add(Nm(i))
                    Next

                ' Case 3, and any value not listed, adds no items and leaves ls_bl at 0.
                Case 3
            End Select
        Else

            Select Case Wyznacznik
                Case 0
                    ls_bl = 0
                Case 1
                    ls_bl = 3
                    For i = 1 To 3
                        Do_wyboru(i) = CStr(i)
                        icbBlachy.Items.Add(Nm(i))
                    Next
                Case 2
                    ls_bl = 3
                    For i = 4 To 6
                        Do_wyboru(i - 3) = CStr(i)
                        icbBlachy.Items.Add(Nm(i))
                    Next
                Case 4
                    ls_bl = 7
                    For i = 7 To 13
                        Do_wyboru(i - 6) = CStr(i)
                        icbBlachy.Items.Add(Nm(i))
                    Next
                Case 8
                    ls_bl = 4
                    For i = 14 To 17
                        Do_wyboru(i - 13) = CStr(i)
                        icbBlachy.Items.Add(Nm(i))
                    Next
            End Select
        End If

        ' Clamps the kept choice to 1..ls_bl, so a sheet picked on an earlier visit stays selected
        ' if it is still in the run.
        If Wybr_blacha > ls_bl Then Wybr_blacha = ls_bl
        If Wybr_blacha = 0 Then Wybr_blacha = 1
        icbBlachy.Text() = icbBlachy.Items.Item(Wybr_blacha - 1).ToString
        Pokaz_t()
    End Sub

    Private Sub Pokaz_t()
        Dim i As Integer
        Dim TW As Single
        Dim nazwa1 As String
        Dim nazwa2 As String
        nazwa2 = ""
        nazwa1 = ""
        i = 0
        cmbGrubosci.Items.Clear()
        Nr_wybr_blachy = CInt(Do_wyboru(Wybr_blacha))
        If Produkt = 0 Then
            nazwa2 = "B2B" & Format(9 + Nr_wybr_blachy, "00")
            NrParam = 9 + Nr_wybr_blachy
            ' P3S is the parent folder of P1S plus Baza; cmdDalej reuses the P3S set here.
            P3S = Mid(P1S, 1, P1S.LastIndexOfAny({"\"c, "/"c})) & "\Baza\"
        Else
            nazwa2 = "B2I" & Format(9 + Nr_wybr_blachy, "00")
            NrParam = 9 + Nr_wybr_blachy
            P3S = Mid(P1S, 1, P1S.LastIndexOfAny({"\"c, "/"c})) & "\BazaI\"
        End If

        ' After the count Ile_trob, four LineInput calls skip ahead; then come Ile_trob pairs of a
        ' thickness and a second value TW, which is discarded.
        FileOpen(1, P3S & nazwa2 & ".dan", OpenMode.Input)
        nazwa1 = LineInput(1)
        Input(1, Ile_trob)
        For i = 1 To 4
            nazwa1 = LineInput(1)
        Next
        For i = 1 To Ile_trob
            Input(1, tlok(i))
            Input(1, TW)
            cmbGrubosci.Items.Add(Format(tlok(i), "0.00"))
        Next
        FileClose(1)
        ' Clamps a thickness index kept from a sheet with more thicknesses. Setting SelectedIndex
        ' can raise cmbGrubosci_SelectedIndexChanged with the previous GBjest and DWjest, but the
        ' code below rebuilds those lists anyway.
        If Wybr_tnr > Ile_trob Then Wybr_tnr = Ile_trob
        cmbGrubosci.SelectedIndex() = Wybr_tnr - 1
        ' Jumps to Jest_GB at the first section up to Lpd-1 whose GBtak is 1; until then, each
        ' pass hides the control. If Lpd is 1 or less, the loop never runs and GBjest and the
        ' visibility keep their earlier values.
        For i = 1 To Lpd - 1      ' najpierw ustalam,  czy pierwsze dwa przekroje mają grubszą blachę
            If GBtak(i) = 1 Then GoTo Jest_GB
            cmbGrubosci2.Visible = False
            GBjest = False
            LabelGB.Visible = False
        Next
        GoTo Skok2
Jest_GB:
        cmbGrubosci2.Visible = True
        GBjest = True
        LabelGB.Visible = True
Skok2:

        If GBjest Then
            If Wybr_tnr > Ile_trob Then Wybr_tnr = Ile_trob
            If Wybr_tnr2 >= Ile_trob Then
                Wybr_tnr2 = Ile_trob
            End If
            cmbGrubosci2.Items.Clear()
            ' Lists only the thicknesses from the main one upward, so index k means tlok(Wybr_tnr
            ' + k); e.g. Wybr_tnr 3 and Wybr_tnr2 5 give index 2.
            For i = Wybr_tnr To Ile_trob
                cmbGrubosci2.Items.Add(Format(tlok(i), "0.00"))
            Next
            If Wybr_tnr2 = 0 Then
                ' With no earlier choice, picks the next thickness up, or the only entry if there
                ' is just one.
                cmbGrubosci2.SelectedIndex() = Math.Min(1, cmbGrubosci2.Items.Count - 1)
            Else
                cmbGrubosci2.SelectedIndex() = Wybr_tnr2 - Wybr_tnr
            End If
        End If
        ' Uses the same jump pattern for the lower layer, but this loop runs up to Lpd inclusive.
        For i = 1 To Lpd      ' najpierw ustalam,  czy pierwsze dwa przekroje mają grubszą blachę - dolna warstwa
            If DWtak(i) = 1 Then GoTo Jest_DW
            cmbGrubosci3.Visible = False
            DWjest = False
            LabelDW.Visible = False
        Next
        GoTo Skok3
Jest_DW:
        cmbGrubosci3.Visible = True
        DWjest = True
        LabelDW.Visible = True
Skok3:
        If DWjest Then
            ' Keeps Wybr_tnr3 only by lowering it to Wybr_tnr when it is larger; any value at or
            ' below Wybr_tnr becomes 0, which selects the first entry.
            If Wybr_tnr3 > Wybr_tnr Then
                Wybr_tnr3 = Wybr_tnr
            Else
                Wybr_tnr3 = 0
            End If
            cmbGrubosci3.Items.Clear()
            ' Lists thicknesses up to and including the main one, so index k means tlok(k+1).
            For i = 1 To Wybr_tnr
                cmbGrubosci3.Items.Add(Format(tlok(i), "0.00"))
            Next
            If Wybr_tnr3 = 0 Then
                cmbGrubosci3.SelectedIndex() = 0
            Else
                cmbGrubosci3.SelectedIndex() = Wybr_tnr3 - 1
            End If
        End If
        ' Uses the same jump pattern for the further layer, over sections 1 to Lpd-1.
        For i = 1 To Lpd - 1      ' najpierw ustalam,  czy w jakimkolwiek przekroju dalsza warstwa
            If D2tak(i) = 1 Then GoTo Jest_gr2w
            cmbGrubosci2w.Visible = False
            D2jest = False
            Label2w.Visible = False
        Next
        GoTo Skok4
Jest_gr2w:
        cmbGrubosci2w.Visible = True
        D2jest = True
        Label2w.Visible = True
Skok4:
        If D2jest Then
            cmbGrubosci2w.Items.Clear()
            For i = 1 To Ile_trob
                cmbGrubosci2w.Items.Add(Format(tlok(i), "0.00"))
            Next
            If Wybr_t2w = 0 Then
                cmbGrubosci2w.SelectedIndex() = 0
            Else
                cmbGrubosci2w.SelectedIndex() = Wybr_t2w - 1
            End If
        End If
    End Sub

    Private Sub icbBlachy_SelectedIndexChanged(sender As Object, e As EventArgs) Handles icbBlachy.SelectedIndexChanged
        ' Picking another sheet reloads its data file and rebuilds all the thickness lists.
        Wybr_blacha = icbBlachy.SelectedIndex + 1
        Pokaz_t()
    End Sub

    Private Sub cmdWroc_Click(sender As Object, e As EventArgs)
        Kontynuacja = False
        Me.Close()
    End Sub

    Private Sub cmdDalej_Click(sender As Object, e As EventArgs) Handles cmdDalej.Click
        Wybr_blacha = icbBlachy.SelectedIndex + 1
        Wybr_tnr = cmbGrubosci.SelectedIndex + 1
        ' Grub and the other Grub values take the formatted "0.00" text from the combo boxes.
        Grub = cmbGrubosci.Items(cmbGrubosci.SelectedIndex)
        If GBjest Then
            ' Converts the partial-list index back into a tlok position by adding Wybr_tnr.
            Wybr_tnr2 = Wybr_tnr + cmbGrubosci2.SelectedIndex
            If Wybr_tnr2 > Ile_trob Then Wybr_tnr2 = Ile_trob
            Grub2 = cmbGrubosci2.Items(cmbGrubosci2.SelectedIndex)
        End If
        If DWjest Then
            Wybr_tnr3 = cmbGrubosci3.SelectedIndex + 1
            ' An empty lower list, e.g. when the main thickness is the first one, leaves
            ' SelectedIndex at -1, so Wybr_tnr3 becomes 0 and Grub3 falls back to the thinnest
            ' thickness.
            If cmbGrubosci3.SelectedIndex < 0 Then
                Grub3 = Format(tlok(1), "0.00")
            Else
                Grub3 = cmbGrubosci3.Items(cmbGrubosci3.SelectedIndex)
            End If
        End If
        If D2jest Then
            Wybr_t2w = cmbGrubosci2w.SelectedIndex + 1
            Grub2w = cmbGrubosci2w.Items(cmbGrubosci2w.SelectedIndex)
        End If
        Teraz_zwykle = 0
        Ostatnio_zakl = 1
        If Produkt = 0 Then
            Nazwa = "B2B"
        Else
            Nazwa = "B2I"
        End If
        Nazwa = Nazwa & Format(9 + Nr_wybr_blachy, "00")
        ' Only the first item of the sheet's data file is read, into IdentS.
        FileOpen(1, P3S & Nazwa & ".dan", OpenMode.Input)
        Input(1, IdentS)
        FileClose(1)
        If Produkt = 0 Then
            Nazwa = "B2BVR" & Format(Nr_wybr_blachy + 9, "00")
        Else
            Nazwa = "B2IVR" & Format(Nr_wybr_blachy + 9, "00")
        End If
        ' The VR file holds one value per thickness in order, so reading Wybr_tnr items leaves the
        ' one at that position in VRRd; e.g. Wybr_tnr 3 reads three values and keeps the third.
        ' Each later pass reopens the file to start again from the top.
        FileOpen(1, P3S & Nazwa & ".dan", OpenMode.Input)

        'Pod-St-Pr pobranie
        For i = 1 To Wybr_tnr
            Input(1, VRRd)
        Next
        FileClose(1)

        If GBjest Then
            FileOpen(1, P3S & Nazwa & ".dan", OpenMode.Input)
            For i = 1 To Wybr_tnr2
                Input(1, VRRd2)
            Next
            FileClose(1)
        End If

        If DWjest Then
            FileOpen(1, P3S & Nazwa & ".dan", OpenMode.Input)
            For i = 1 To Wybr_tnr3
                Input(1, VRRd3)
            Next
            FileClose(1)
            ' The lower-layer value is stored as a sum with the main one.
            VRRd3 = VRRd + VRRd3
        End If

        If D2jest Then
            FileOpen(1, P3S & Nazwa & ".dan", OpenMode.Input)
            For i = 1 To Wybr_t2w
                ' The further layer also writes VRRd3 as a sum with VRRd, so when DWjest and
                ' D2jest both hold, this result replaces the lower-layer sum.
                Input(1, VRRd3)
            Next
            FileClose(1)
            VRRd3 = VRRd + VRRd3
        End If

        Dim NazwP As String
        NazwP = ""
        Dim szTemp As String
        szTemp = ""
        ' The gammaP file holds a pair per thickness, a factor followed by a text field read into
        ' szTemp, and uses the same read-up-to-position scheme.
        NazwP = P3S & "B2gammaP" & Format(9 + Nr_wybr_blachy, "00") & ".dan"
        If File.Exists(NazwP) Then
            FileOpen(1, NazwP, OpenMode.Input)
            For i = 1 To Wybr_tnr
                Input(1, gammaP)
                Input(1, szTemp)
            Next
            FileClose(1)
            If GBjest Then
                FileOpen(1, NazwP, OpenMode.Input)
                For i = 1 To Wybr_tnr2
                    Input(1, gammaP2)
                    Input(1, szTemp)
                Next
                FileClose(1)
            End If
            If DWjest Then
                FileOpen(1, NazwP, OpenMode.Input)
                For i = 1 To Wybr_tnr3
                    Input(1, gammaP3)
                    Input(1, szTemp)
                Next
                FileClose(1)
            End If
            If D2jest Then
                FileOpen(1, NazwP, OpenMode.Input)
                For i = 1 To Wybr_t2w
                    Input(1, gammaP3)
                    Input(1, szTemp)
                Next
                FileClose(1)
            End If
        Else
            gammaP = 1
            gammaP2 = 1
            gammaP3 = 1
        End If
        ' A further dialog opens only when Norma is 2022, and it runs before this form closes.
        If Norma = 2022 Then
            BP7_PodpSkPr.ShowDialog()
        End If
        ' The form is closed, as Wroc closes it, so that the forms behind it come back enabled.
        ' Only the Wroc button sets Kontynuacja to False.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Leaves the stored choices as they were and signals the caller through Kontynuacja.
    ''' </summary>
    Private Sub cmdWroc_Click_1(sender As Object, e As EventArgs) Handles cmdWroc.Click
        Kontynuacja = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds both dependent lists and picks the last entry of each, the thickest allowed. The
    ''' upper list starts at the main thickness itself, and the lower list stops one below it; e.g.
    ''' main index 2, which is tlok(3), gives the lower list tlok(1) and tlok(2).
    ''' </summary>
    Private Sub cmbGrubosci_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGrubosci.SelectedIndexChanged
        cmbGrubosci2.Items.Clear()
        Dim jaka As Integer
        If GBjest Then
            jaka = cmbGrubosci.SelectedIndex + 1
            For i = jaka To Ile_trob
                cmbGrubosci2.Items.Add(Format(tlok(i), "0.00"))
            Next
            cmbGrubosci2.SelectedIndex() = cmbGrubosci2.Items.Count - 1
        End If
        cmbGrubosci3.Items.Clear()
        If DWjest Then
            jaka = cmbGrubosci.SelectedIndex
            For i = 1 To jaka
                cmbGrubosci3.Items.Add(Format(tlok(i), "0.00"))
            Next
            cmbGrubosci3.SelectedIndex() = cmbGrubosci3.Items.Count - 1
        End If
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles LabelGB.Click

    End Sub

    Private Sub Label2w_Click(sender As Object, e As EventArgs) Handles Label2w.Click

    End Sub

    Private Sub cmbGrubosci2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGrubosci2.SelectedIndexChanged

    End Sub

    Private Sub cmbGrubosci3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGrubosci3.SelectedIndexChanged

    End Sub
End Class
