''' <summary>
''' Collects the edge-support settings, works out the support category Categ and the two bearing
''' lengths l_sb and l_bl, and keeps them in shared module-level variables. On load the form reads
''' the last session's values from Configs\Pdpskr.cfg, shows the controls that match the stored code
''' PodparPr and checks the matching radio button. Each radio button handler then changes PodparPr
''' and the visible inputs. btnDalej_Click reads only the inputs shown for the current code, derives
''' the results, closes the form and writes the values back to the same file, while btnWroc_Click
''' closes without saving and clears Kontynuacja.
''' </summary>
Public Class BP7_PodpSkPr
    ''' <summary>
    ''' Of these, hbl and hw feed the category test in btnDalej_Click, where hw is derived from hbl;
    ''' EY is assigned in the Load handler.
    ''' </summary>
    Dim t, fi, hbl, hw, po, EY As Single

    Private Sub BP7_PodpSkPr_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Kontynuacja stays True unless the back button is used, which sets it False before
        ' closing.
        Kontynuacja = True
        ' Jezyk 0 gives the Polish captions; any other value falls through to the English ones.
        Select Case Jezyk
            Case 0
                Me.Text = "Podpora skrajna wg prEN 1993-1-3"
                GroupBox1.Text = "Element podpierający"
                Label1.Text = "Długość swobodnego końca"
                Label2.Text = "Długość sztywnego podparcia"
                Label7.Text = "Grubość blachy podpory"
                Label8.Text = "Szerokość półki"
                rbt3.Text = "Rura okrągła"
                rbt4.Text = "Podparcie sztywne"
            Case Else
                Me.Text = "Edge support by prEN 1993-1-3"
                GroupBox1.Text = "Supportig element"
                Label1.Text = "Length of the free end"
                Label2.Text = "Length of the stiff bearing"
                Label7.Text = "Thickness of the support"
                Label8.Text = "Width of the flange"
                rbt3.Text = "Round pipe"
                rbt4.Text = "Rigid supprt"
        End Select

        EY = 210
        ' Must run before the Select below, because it loads PodparPr from the file and also sets
        ' the control layout for that code.
        Call Czytaj_Pdskrcfg()
        ' Checking a button raises its CheckedChanged handler, which assigns the same PodparPr and
        ' layout again; a code not listed here checks nothing.
        Select Case PodparPr
            Case 3
                rbt3.Checked = True
            Case 4
                rbt4.Checked = True
            Case 11
                rbt11.Checked = True
            Case 12
                rbt12.Checked = True
            Case 13
                rbt13.Checked = True
            Case 14
                rbt14.Checked = True
        End Select
        btnDalej.Text = Msgtxt(74) & " >>"
        btnWroc.Text = "<< " & Msgtxt(75)
    End Sub

    Private Sub btnDalej_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDalej.Click
        Dim tmpMin As Object

        ' Each code reads only the boxes its layout shows: txbLend always, TextBox1 only for 4,
        ' TextBox2 for 12 and 13, and TextBox3 for 12, 13 and 14. Variables not read keep the
        ' values loaded from the file.
        Select Case PodparPr
            Case 3
                l_End = CzytajSng(txbLend.Text)
                ' Fixed 10 for code 3; the second pass below sets both lengths again anyway.
                l_sb = 10.0!
                l_bl = l_sb

            Case 4
                l_End = CzytajSng(txbLend.Text)
                l_sb = CzytajSng(TextBox1.Text)
                l_bl = l_sb

            Case 11
                l_End = CzytajSng(txbLend.Text)
                ' No l_bl is set here for code 11; the second pass assigns it.
                l_sb = 10.0!

            Case 12
                t_supp = CzytajSng(TextBox2.Text)
                l_End = CzytajSng(txbLend.Text)
                l_sb = 10.0!
                bz = CzytajSng(TextBox3.Text)

            Case 13
                t_supp = CzytajSng(TextBox2.Text)
                l_End = CzytajSng(txbLend.Text)
                bz = CzytajSng(TextBox3.Text)
                l_sb = 10.0!

            Case 14
                l_End = CzytajSng(txbLend.Text)
                bz = CzytajSng(TextBox3.Text)
                l_sb = 10.0!
        End Select

        ' hw is whatever hbl holds after the WyroznikKr call, less the value parsed from Grub, and
        ' sets the threshold for the category test.
        WyroznikKr(IdentS, hbl)
        hw = hbl - CzytajSng(Grub)

        ' Example: hw = 60 gives a threshold of 90, so l_End = 80 yields Categ 1 and l_End = 120
        ' yields Categ 2.
        If l_End <= 1.5 * hw Then
            Categ = 1
        Else
            Categ = 2
        End If

        ' Overrides the test above: l_End = 35 with hw = 10 exceeds the threshold of 15 but still
        ' ends as category 1.
        If l_End < 40 Then Categ = 1

        ' Codes 3 and 11 are always category 1, so their lengths below never depend on l_End.
        If PodparPr = 3 Or PodparPr = 11 Then Categ = 1

        ' Second pass sets the final l_sb and l_bl from Categ, overwriting several first-pass
        ' values.
        Select Case PodparPr
            Case 3
                l_sb = 10.0!
                l_bl = 10.0!

            Case 4
                ' In category 1 only l_bl drops to 10; l_sb keeps the value typed in TextBox1.
                If Categ = 1 Then
                    l_bl = 10.0!
                Else
                    l_bl = l_sb
                End If

            Case 11
                l_sb = 10.0!
                l_bl = l_sb

            Case 12
                l_sb = 10.0!
                If Categ = 1 Then l_bl = 10.0!
                If Categ = 2 Then
                    l_sb = bz
                    ' Example: t_supp = 2 gives 17.5*2-6 = 29, under the 50 limit, so bz = 40
                    ' makes both lengths 29. With t_supp = 4 the term is 64 and the limit 50
                    ' applies.
                    tmpMin = Math.Min(17.5 * t_supp - 6, 50.0)
                    l_sb = Math.Min(tmpMin, l_sb)
                    l_bl = l_sb
                End If

            Case 13
                If Categ = 1 Then
                    l_sb = 10.0!
                Else
                    l_sb = bz
                    ' Same limit as code 12 but doubled and compared with 2*bz: t_supp = 2 and bz
                    ' = 40 give min(58, 80) = 58 for both lengths.
                    tmpMin = 2 * Math.Min(17.5 * t_supp - 6, 50.0)
                    l_sb = Math.Min(tmpMin, 2 * bz)
                End If
                l_bl = l_sb

            Case 14
                If Categ = 1 Then
                    l_bl = 10.0!
                    l_sb = l_bl
                Else
                    ' Category 2 takes bz directly with no thickness limit; only the 200 cap below
                    ' applies.
                    l_sb = bz
                    l_bl = l_sb
                End If
        End Select

        ' Cap for every code: TextBox1 = 250 under code 4 in category 2 stores 200 in both
        ' lengths.
        If l_sb > 200.0 Then l_sb = 200.0
        If l_bl > 200.0 Then l_bl = 200.0
        ' Zapisz_Pdskrcfg reads only module-level variables, not controls, so writing after Close
        ' still saves the computed values.
        Me.Close()
        Call Zapisz_Pdskrcfg()

    End Sub

    Private Sub Czytaj_Pdskrcfg()
        Dim NazwaPl As String
        'Wczytanie danych z poprzedniej sesji
        FileOpen(1, System.Windows.Forms.Application.StartupPath & "\Configs\Pdpskr.cfg", OpenMode.Input)
        ' Each of the five lines holds a value followed by a label; the label is read into NazwaPl
        ' and discarded. The read order must match the write order in Zapisz_Pdskrcfg, and the
        ' file must exist.
        Input(1, PodparPr) : Input(1, NazwaPl)
        Input(1, l_End) : Input(1, NazwaPl)
        Input(1, l_sb) : Input(1, NazwaPl)
        Input(1, t_supp) : Input(1, NazwaPl)
        Input(1, bz) : Input(1, NazwaPl)
        FileClose(1)
        'Wpisanie odpowiednich danych
        TextBox2.Text = Format(t_supp, "0.00")
        ' Only these five values round-trip through the file; l_bl and Categ are recomputed each
        ' time btnDalej is pressed.
        TextBox1.Text = Format(l_sb, "###0.0")
        txbLend.Text = Format(l_End, "###0.0")
        TextBox3.Text = Format(bz, "##0.0")


        ' The layout for each code must match the radio button handlers below and the inputs
        ' btnDalej_Click reads for the same code.
        Select Case PodparPr
            Case 11
                Label2.Visible = False
                PictureBox7.Visible = False
                TextBox1.Visible = False
                Label4.Visible = False
                Label1.Visible = True
                PictureBox6.Visible = True
                txbLend.Visible = True
                Label6.Visible = True
                Label7.Visible = False
                PictureBox8.Visible = False
                TextBox2.Visible = False
                Label10.Visible = False
                Label8.Visible = False
                Label9.Visible = False
                TextBox3.Visible = False
                Label5.Visible = False

            Case 12
                Label2.Visible = False
                PictureBox7.Visible = False
                TextBox1.Visible = False
                Label4.Visible = False
                Label1.Visible = True
                PictureBox6.Visible = True
                txbLend.Visible = True
                Label6.Visible = True
                Label7.Visible = True
                PictureBox8.Visible = True
                TextBox2.Visible = True
                Label10.Visible = True
                Label8.Visible = True
                Label9.Visible = True
                TextBox3.Visible = True
                Label5.Visible = True
            Case 13
                Label2.Visible = False
                PictureBox7.Visible = False
                TextBox1.Visible = False
                Label4.Visible = False
                Label1.Visible = True
                PictureBox6.Visible = True
                txbLend.Visible = True
                Label6.Visible = True
                Label7.Visible = True
                PictureBox8.Visible = True
                TextBox2.Visible = True
                Label10.Visible = True
                Label8.Visible = True
                Label9.Visible = True
                TextBox3.Visible = True
                Label5.Visible = True
            Case 14
                Label2.Visible = False
                PictureBox7.Visible = False
                TextBox1.Visible = False
                Label4.Visible = False
                Label1.Visible = True
                PictureBox6.Visible = True
                txbLend.Visible = True
                Label6.Visible = True
                Label7.Visible = False
                PictureBox8.Visible = False
                TextBox2.Visible = False
                Label10.Visible = False
                Label8.Visible = True
                Label9.Visible = True
                TextBox3.Visible = True
                Label5.Visible = True
            Case 3
                Label2.Visible = False
                PictureBox7.Visible = False
                TextBox1.Visible = False
                Label4.Visible = False
                Label1.Visible = True
                PictureBox6.Visible = True
                txbLend.Visible = True
                Label6.Visible = True
                Label7.Visible = False
                PictureBox8.Visible = False
                TextBox2.Visible = False
                Label10.Visible = False
                Label8.Visible = False
                Label9.Visible = False
                TextBox3.Visible = False
                Label5.Visible = False
            Case 4
                Label2.Visible = True
                PictureBox7.Visible = True
                TextBox1.Visible = True
                Label4.Visible = True
                Label1.Visible = True
                PictureBox6.Visible = True
                txbLend.Visible = True
                Label6.Visible = True
                Label7.Visible = False
                PictureBox8.Visible = False
                TextBox2.Visible = False
                Label10.Visible = False
                Label8.Visible = False
                Label9.Visible = False
                TextBox3.Visible = False
                Label5.Visible = False
        End Select
    End Sub

    Private Sub Zapisz_Pdskrcfg()
        'Zapisanie danych do pliku
        FileOpen(1, System.Windows.Forms.Application.StartupPath & "\Configs\Pdpskr.cfg", OpenMode.Output)
        ' One value, a comma and a label per line, so Czytaj_Pdskrcfg can read each pair with two
        ' Input calls. l_sb is written after capping, so a typed 250 comes back as 200 next
        ' session.
        Print(1, NaszFor(PodparPr, "0") & ", Podpar" & vbNewLine)
        Print(1, NaszFor(l_End, "###0.0") & ", l_End" & vbNewLine)
        Print(1, NaszFor(l_sb, "###0.0") & ", l_sb" & vbNewLine)
        Print(1, NaszFor(t_supp, "0.00") & ", t_supp" & vbNewLine)
        Print(1, NaszFor(bz, "##0.0") & ",  bz" & vbNewLine)
        FileClose(1)
    End Sub


    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
    End Sub

    Private Sub rbt11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbt11.CheckedChanged
        ' Only the newly checked button acts; the event raised on the button being unchecked falls
        ' through the If.
        If rbt11.Checked = True Then
            PodparPr = 11
            Label2.Visible = False
            PictureBox7.Visible = False
            TextBox1.Visible = False
            Label4.Visible = False
            Label1.Visible = True
            PictureBox6.Visible = True
            txbLend.Visible = True
            Label6.Visible = True
            Label7.Visible = False
            PictureBox8.Visible = False
            TextBox2.Visible = False
            Label10.Visible = False
            Label8.Visible = False
            Label9.Visible = False
            TextBox3.Visible = False
            Label5.Visible = False
        End If
    End Sub

    Private Sub rbt12_CheckedChanged(ByVal sender As System.Object, ByVal E As System.EventArgs) Handles rbt12.CheckedChanged
        ' Codes 12 and 13 share a layout with TextBox2 and TextBox3 shown, since btnDalej_Click
        ' reads t_supp and bz for both.
        If rbt12.Checked = True Then
            PodparPr = 12

            Label2.Visible = False
            PictureBox7.Visible = False
            TextBox1.Visible = False
            Label4.Visible = False
            Label1.Visible = True
            PictureBox6.Visible = True
            txbLend.Visible = True
            Label6.Visible = True
            Label7.Visible = True
            PictureBox8.Visible = True
            TextBox2.Visible = True
            Label10.Visible = True
            Label8.Visible = True
            Label9.Visible = True
            TextBox3.Visible = True
            Label5.Visible = True
        End If
    End Sub

    Private Sub rbt13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbt13.CheckedChanged
        If rbt13.Checked = True Then
            PodparPr = 13
            Label2.Visible = False
            PictureBox7.Visible = False
            TextBox1.Visible = False
            Label4.Visible = False
            Label1.Visible = True
            PictureBox6.Visible = True
            txbLend.Visible = True
            Label6.Visible = True
            Label7.Visible = True
            PictureBox8.Visible = True
            TextBox2.Visible = True
            Label10.Visible = True
            Label8.Visible = True
            Label9.Visible = True
            TextBox3.Visible = True
            Label5.Visible = True
        End If
    End Sub

    Private Sub rbt14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbt14.CheckedChanged
        ' Code 14 shows TextBox3 but not TextBox2, as btnDalej_Click reads bz but not t_supp for
        ' it.
        If rbt14.Checked = True Then
            PodparPr = 14
            Label2.Visible = False
            PictureBox7.Visible = False
            TextBox1.Visible = False
            Label4.Visible = False
            Label1.Visible = True
            PictureBox6.Visible = True
            txbLend.Visible = True
            Label6.Visible = True
            Label7.Visible = False
            PictureBox8.Visible = False
            TextBox2.Visible = False
            Label10.Visible = False
            Label8.Visible = True
            Label9.Visible = True
            TextBox3.Visible = True
            Label5.Visible = True
        End If
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click

    End Sub

    Private Sub txbLend_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txbLend.TextChanged

    End Sub

    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click

    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click

    End Sub

    Private Sub PictureBox5_Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub rbt3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbt3.CheckedChanged
        ' Code 3 shows the same inputs as code 11: only txbLend among the text boxes.
        If rbt3.Checked = True Then
            PodparPr = 3

            Label2.Visible = False
            PictureBox7.Visible = False
            TextBox1.Visible = False
            Label4.Visible = False
            Label1.Visible = True
            PictureBox6.Visible = True
            txbLend.Visible = True
            Label6.Visible = True
            Label7.Visible = False
            PictureBox8.Visible = False
            TextBox2.Visible = False
            Label10.Visible = False
            Label8.Visible = False
            Label9.Visible = False
            TextBox3.Visible = False
            Label5.Visible = False
        End If
    End Sub

    Private Sub rbt4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbt4.CheckedChanged
        ' Code 4 is the only one that shows TextBox1, the box read into l_sb for that code.
        If rbt4.Checked = True Then
            PodparPr = 4

            Label2.Visible = True
            PictureBox7.Visible = True
            TextBox1.Visible = True
            Label4.Visible = True
            Label1.Visible = True
            PictureBox6.Visible = True
            txbLend.Visible = True
            Label6.Visible = True
            Label7.Visible = False
            PictureBox8.Visible = False
            TextBox2.Visible = False
            Label10.Visible = False
            Label8.Visible = False
            Label9.Visible = False
            TextBox3.Visible = False
            Label5.Visible = False
        End If
    End Sub

    Private Sub btnWroc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWroc.Click
        ' Closes without computing or saving, so the config file keeps its previous contents.
        Kontynuacja = False : Me.Close()
    End Sub

End Class
