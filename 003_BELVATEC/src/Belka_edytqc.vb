''' <summary>
''' Lets the user edit up to eleven rows held in the shared arrays q1c, q2c, x1q, x2q and Wspqc,
''' with their products q1chc and q2chc; each row has five text boxes and two result labels. Load
''' copies the first Ile_qc rows into the controls. The TextChanged handlers check each edited cell
''' at once and put back the stored value when an entry is rejected, and a toolbar button recomputes
''' all the products. OK rereads every row through Edi_Obc, writes back only rows whose two values
''' are not both zero, packs them together, and redraws through Belkawz_dane.Rys_Bel.
''' </summary>
Public Class Belka_edytqc
    ''' <summary>
    ''' Working copies of each row's two positions and coefficient, indexed from 1 like the shared
    ''' arrays; index 0 is not used here.
    ''' </summary>
    Dim x1rob(11), x2rob(11), Wsprob(11) As Single
    ''' <summary>
    ''' q1test and q2test are shared scratch values that Edi_Obc and the handlers overwrite, so
    ''' callers read them right after each call; Llok is the upper bound for both positions.
    ''' </summary>
    Dim q1test, q2test, Llok As Single
    ''' <summary>
    ''' Stays True while Load fills the boxes, so the TextChanged handlers exit instead of checking
    ''' and recolouring those programmatic changes.
    ''' </summary>
    Dim nie As Boolean
    ''' <summary>
    ''' Row arrays indexed from 0, so row k shows shared entry k+1; element 11 is never assigned.
    ''' </summary>
    Dim TB1(11) As TextBox
    Dim TB2(11) As TextBox
    Dim TB3(11) As TextBox
    Dim TB4(11) As TextBox
    Dim TB5(11) As TextBox
    Dim LB2(11) As Label
    Dim LB6(11) As Label
    Dim LB7(11) As Label

    Private Sub Belka_edytqc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        nie = True

        ' Llok comes from kod2c(6) when Zadan is 1, otherwise TotalLbw scaled down by 1000, the
        ' same scaling used for positions.
        If (Zadan = 1) Then
            Llok = kod2c(6)
        Else
            Llok = TotalLbw / 1000.0!
        End If

        ' Putting the designer controls into arrays lets every loop and handler address a row by
        ' index.
        TB1(0) = Text1_0
        TB2(0) = Text2_0
        TB3(0) = Text3_0
        TB4(0) = Text4_0
        TB5(0) = Text5_0
        TB1(1) = Text1_1
        TB2(1) = Text2_1
        TB3(1) = Text3_1
        TB4(1) = Text4_1
        TB5(1) = Text5_1
        TB1(2) = Text1_2
        TB2(2) = Text2_2
        TB3(2) = Text3_2
        TB4(2) = Text4_2
        TB5(2) = Text5_2
        TB1(3) = Text1_3
        TB2(3) = Text2_3
        TB3(3) = Text3_3
        TB4(3) = Text4_3
        TB5(3) = Text5_3
        TB1(4) = Text1_4
        TB2(4) = Text2_4
        TB3(4) = Text3_4
        TB4(4) = Text4_4
        TB5(4) = Text5_4
        TB1(5) = Text1_5
        TB2(5) = Text2_5
        TB3(5) = Text3_5
        TB4(5) = Text4_5
        TB5(5) = Text5_5
        TB1(6) = Text1_6
        TB2(6) = Text2_6
        TB3(6) = Text3_6
        TB4(6) = Text4_6
        TB5(6) = Text5_6
        TB1(7) = Text1_7
        TB2(7) = Text2_7
        TB3(7) = Text3_7
        TB4(7) = Text4_7
        TB5(7) = Text5_7
        TB1(8) = Text1_8
        TB2(8) = Text2_8
        TB3(8) = Text3_8
        TB4(8) = Text4_8
        TB5(8) = Text5_8
        TB1(9) = Text1_9
        TB2(9) = Text2_9
        TB3(9) = Text3_9
        TB4(9) = Text4_9
        TB5(9) = Text5_9
        TB1(10) = Text1_10
        TB2(10) = Text2_10
        TB3(10) = Text3_10
        TB4(10) = Text4_10
        TB5(10) = Text5_10

        LB6(0) = Label6_0
        LB7(0) = Label7_0
        LB2(0) = Label2_0
        LB6(1) = Label6_1
        LB7(1) = Label7_1
        LB2(1) = Label2_1
        LB6(2) = Label6_2
        LB7(2) = Label7_2
        LB2(2) = Label2_2
        LB6(3) = Label6_3
        LB7(3) = Label7_3
        LB2(3) = Label2_3
        LB6(4) = Label6_4
        LB7(4) = Label7_4
        LB2(4) = Label2_4
        LB6(5) = Label6_5
        LB7(5) = Label7_5
        LB2(5) = Label2_5
        LB6(6) = Label6_6
        LB7(6) = Label7_6
        LB2(6) = Label2_6
        LB6(7) = Label6_7
        LB7(7) = Label7_7
        LB2(7) = Label2_7
        LB6(8) = Label6_8
        LB7(8) = Label7_8
        LB2(8) = Label2_8
        LB6(9) = Label6_9
        LB7(9) = Label7_9
        LB2(9) = Label2_9
        LB6(10) = Label6_10
        LB7(10) = Label7_10
        LB2(10) = Label2_10

        Text = Msgtxt(0) + ": " + Msgtxt(86)
        Picture1.Text = Msgtxt(87)

        ' The form grows by 26 pixels for each row past the first; with Ile_qc = 3 the height is
        ' 268 and OK moves to 190.
        Me.Height = 216 + (Ile_qc - 1) * 26
        cmdOK.Top = 138 + (Ile_qc - 1) * 26

        For i = 0 To 10
            If (i + 1) <= Ile_qc Then
                TB1(i).Visible = True
                TB1(i).Text = Format(q1c(i + 1), "####0.0#")
                TB2(i).Visible = True
                ' Positions are stored divided by 1000 and shown multiplied by 1000 as whole
                ' numbers, so 2.5 appears as 2500.
                TB2(i).Text = Format(1000.0# * x1q(i + 1), "####0")
                TB3(i).Visible = True
                TB3(i).Text = Format(q2c(i + 1), "####0.0#")
                TB4(i).Visible = True
                TB4(i).Text = Format(1000.0# * x2q(i + 1), "####0")
                TB5(i).Visible = True
                TB5(i).Text = Format(Wspqc(i + 1), "####0.000")
                LB2(i).Visible = True
                LB6(i).Visible = True
                LB6(i).Text = Format(q1chc(i + 1), "####0.00#")
                LB7(i).Visible = True
                LB7(i).Text = Format(q2chc(i + 1), "####0.00#")
            Else
                TB1(i).Visible = False
                TB2(i).Visible = False
                TB3(i).Visible = False
                TB4(i).Visible = False
                TB5(i).Visible = False
                LB2(i).Visible = False
                LB6(i).Visible = False
                LB7(i).Visible = False
            End If
        Next i

        ' When Uw_cwl is 1, the first row is shown but cannot be edited.
        If (Uw_cwl = 1) Then
            Text1_0.ReadOnly = True
            Text2_0.ReadOnly = True
            Text3_0.ReadOnly = True
            Text4_0.ReadOnly = True
            Text5_0.ReadOnly = True
        Else
            Text1_0.ReadOnly = False
            Text2_0.ReadOnly = False
            Text3_0.ReadOnly = False
            Text4_0.ReadOnly = False
            Text5_0.ReadOnly = False
        End If

        ' Once this is cleared, every edit runs the checks below.
        nie = False
    End Sub
    ''' <summary>
    ''' Reads row i (1-based) from control row i-1 into the working arrays and q1test/q2test. It
    ''' reports only the first failed check through DL14Styl and BP_DL14, and does not stop the
    ''' caller.
    ''' </summary>
    Private Sub Edi_Obc(ByVal i As Integer)
        Dim j As Integer

        j = i - 1
        x1rob(i) = CzytajSng(TB2(j).Text) / 1000.0!
        x2rob(i) = CzytajSng(TB4(j).Text) / 1000.0!
        Wsprob(i) = CzytajSng(TB5(j).Text)
        q1test = CzytajSng(TB1(j).Text)
        q2test = CzytajSng(TB3(j).Text)

        ' Checks run in this order: x1 within 0..Llok, x2 within 0..Llok, x1 before x2,
        ' coefficient within 0.8..2.0, then matching signs.
        If (x1rob(i) < 0.0! Or x1rob(i) > Llok) Then
            DL14Styl = 4
            BP_DL14.Show()
        ElseIf (x2rob(i) < 0.0! Or x2rob(i) > Llok) Then
            DL14Styl = 5
            BP_DL14.Show()
        ElseIf (x1rob(i) >= x2rob(i)) Then
            DL14Styl = 7
            BP_DL14.Show()
        ElseIf (Wsprob(i) < 0.8 Or Wsprob(i) > 2.0!) Then
            DL14Styl = 6
            BP_DL14.Show()
        ElseIf (q1test <> 0.0! And q2test <> 0.0!) Then
            ' Nonzero values with opposite signs are both zeroed, so cmdOK drops the row and the
            ' product labels show zero.
            If (System.Math.Sign(q1test) <> System.Math.Sign(q2test)) Then
                DL14Styl = 8
                BP_DL14.Show()
                q1test = 0.0!
                q2test = 0.0!
            End If
        End If
    End Sub
    ''' <summary>
    ''' Packs the kept rows toward the front of the shared arrays. For example, with three rows
    ''' where row 2 has both values zero, rows 1 and 3 are stored at 1 and 2 and Ile_qc becomes 2.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim i As Integer
        Dim ip As Integer
        Dim warun As Boolean

        ip = 0

        For i = 1 To Ile_qc
            Call Edi_Obc(i)

            ' A row counts as empty only when both values are zero; that includes rows that
            ' Edi_Obc zeroed for a sign mismatch.
            If (q1test = 0.0! And q2test = 0.0!) Then
                warun = True
            Else
                warun = False
            End If

            If (warun = False) Then
                ip = ip + 1
                q1c(ip) = q1test
                q2c(ip) = q2test
                x1q(ip) = x1rob(i)
                x2q(ip) = x2rob(i)
                Wspqc(ip) = Wsprob(i)
                ' Stored products are recomputed from the kept values, e.g. 5.0 with coefficient
                ' 1.35 gives 6.75.
                q1chc(ip) = q1c(ip) * Wspqc(ip)
                q2chc(ip) = q2c(ip) * Wspqc(ip)
            End If
        Next i

        ' Stale entries past the new count remain in the arrays; only Ile_qc limits what is used.
        Ile_qc = ip

        Belkawz_dane.Rys_Bel(Ile_qc)
        Me.Hide()
        Me.Close()
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Hide()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Refreshes Llok and recomputes both product labels for every row from the current text,
    ''' without saving anything to the shared arrays.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Dim i, j As Integer

        If (Zadan = 1) Then
            Llok = kod2c(6)
        Else
            Llok = TotalLbw / 1000.0!
        End If

        For i = 1 To Ile_qc
            j = i - 1
            Call Edi_Obc(i)
            LB6(j).Text = Format(q1test * Wsprob(i), "####0.00#")
            LB7(j).Text = Format(q2test * Wsprob(i), "####0.00#")
        Next i
    End Sub
    ''' <summary>
    ''' The row index comes from the sender's TabIndex, so each box's TabIndex must equal its row
    ''' number, or the wrong row is read.
    ''' </summary>
    Private Sub Control_TB1(ByVal Sender As Object, ByVal e As System.EventArgs) _
            Handles Text1_0.TextChanged, Text1_1.TextChanged, Text1_2.TextChanged, _
            Text1_3.TextChanged, Text1_4.TextChanged, Text1_5.TextChanged, Text1_6.TextChanged, Text1_7.TextChanged, Text1_8.TextChanged, Text1_9.TextChanged, Text1_10.TextChanged
        Dim potka As Control
        Dim k As Integer

        potka = Sender
        If (nie) Then
            Exit Sub
        End If

        potka.BackColor = Color.Yellow
        k = potka.TabIndex
        Wsprob(k + 1) = CzytajSng(TB5(k).Text)
        q1test = CzytajSng(TB1(k).Text)
        q2test = CzytajSng(TB3(k).Text)

        If (q1test <> 0.0! And q2test <> 0.0!) Then
            If (System.Math.Sign(q1test) <> System.Math.Sign(q2test)) Then
                DL14Styl = 8
                BP_DL14.Show()
                ' Putting back the stored value raises TextChanged again for this box. That nested
                ' run reloads q1test, so the label below uses the restored value.
                TB1(k).Text = Format(q1c(k + 1), "####0.0#")
            End If
        End If

        ' The label shows the value times the row coefficient, yellow to mark it as edited.
        LB6(k).Text = Format(q1test * Wsprob(k + 1), "####0.00#")
        LB6(k).BackColor = Color.Yellow
    End Sub
    Private Sub Control_TB3(ByVal Sender As Object, ByVal e As System.EventArgs) _
            Handles Text3_0.TextChanged, Text3_1.TextChanged, Text3_2.TextChanged, _
            Text3_3.TextChanged, Text3_4.TextChanged, Text3_5.TextChanged, Text3_6.TextChanged, Text3_7.TextChanged, Text3_8.TextChanged, Text3_9.TextChanged, Text3_10.TextChanged
        Dim potka As Control
        Dim k As Integer

        potka = Sender
        If (nie) Then
            Exit Sub
        End If

        potka.BackColor = Color.YellowGreen
        k = potka.TabIndex
        Wsprob(k + 1) = CzytajSng(TB5(k).Text)
        ' Mirrors Control_TB1 for the second value, with YellowGreen marking.
        q2test = CzytajSng(TB3(k).Text)
        q1test = CzytajSng(TB1(k).Text)

        If (q1test <> 0.0! And q2test <> 0.0!) Then
            If (System.Math.Sign(q1test) <> System.Math.Sign(q2test)) Then
                DL14Styl = 8
                BP_DL14.Show()
                TB3(k).Text = Format(q2c(k + 1), "####0.0#")
            End If
        End If

        LB7(k).Text = Format(q2test * Wsprob(k + 1), "####0.00#")
        LB7(k).BackColor = Color.YellowGreen
    End Sub
    ''' <summary>
    ''' Checks the first position against 0..Llok and against the second position. Both checks can
    ''' fire for one edit, and each restores the stored x1q value.
    ''' </summary>
    Private Sub Control_TB2(ByVal Sender As Object, ByVal e As System.EventArgs) _
            Handles Text2_0.TextChanged, Text2_1.TextChanged, Text2_2.TextChanged, _
            Text2_3.TextChanged, Text2_4.TextChanged, Text2_5.TextChanged, Text2_6.TextChanged, Text2_7.TextChanged, Text2_8.TextChanged, Text2_9.TextChanged, Text2_10.TextChanged
        Dim potka As Control
        Dim k As Integer
        Dim x1r, x2r As Single

        potka = Sender
        If (nie) Then
            Exit Sub
        End If

        k = potka.TabIndex
        x1r = CzytajSng(TB2(k).Text) / 1000.0!
        x2r = CzytajSng(TB4(k).Text) / 1000.0!

        If (x1r < 0.0! Or x1r > Llok) Then
            DL14Styl = 4
            BP_DL14.Show()
            TB2(k).Text = Format(1000.0# * x1q(k + 1), "####0")
        End If

        ' An equal or larger start than end is rejected, so a row always spans a positive length.
        If (x1r >= x2r) Then
            DL14Styl = 7
            BP_DL14.Show()
            TB2(k).Text = Format(1000.0# * x1q(k + 1), "####0")
        End If
    End Sub
    ''' <summary>
    ''' Mirrors Control_TB2 for the second position, restoring from x2q.
    ''' </summary>
    Private Sub Control_TB4(ByVal Sender As Object, ByVal e As System.EventArgs) _
            Handles Text4_0.TextChanged, Text4_1.TextChanged, Text4_2.TextChanged, _
            Text4_3.TextChanged, Text4_4.TextChanged, Text4_5.TextChanged, Text4_6.TextChanged, Text4_7.TextChanged, Text4_8.TextChanged, Text4_9.TextChanged, Text4_10.TextChanged
        Dim potka As Control
        Dim k As Integer
        Dim x1r, x2r As Single

        potka = Sender
        If (nie) Then
            Exit Sub
        End If

        k = potka.TabIndex
        x1r = CzytajSng(TB2(k).Text) / 1000.0!
        x2r = CzytajSng(TB4(k).Text) / 1000.0!

        If (x2r < 0.0! Or x2r > Llok) Then
            DL14Styl = 5
            BP_DL14.Show()
            TB4(k).Text = Format(1000.0# * x2q(k + 1), "####0")
        End If

        If (x1r >= x2r) Then
            DL14Styl = 7
            BP_DL14.Show()
            TB4(k).Text = Format(1000.0# * x2q(k + 1), "####0")
        End If
    End Sub
    ''' <summary>
    ''' Accepts a coefficient only within 0.8..2.0. A value outside that range is replaced by the
    ''' stored Wspqc; otherwise both product labels are recomputed and marked.
    ''' </summary>
    Private Sub Control_TB5(ByVal Sender As Object, ByVal e As System.EventArgs) _
            Handles Text5_0.TextChanged, Text5_1.TextChanged, Text5_2.TextChanged, _
            Text5_3.TextChanged, Text5_4.TextChanged, Text5_5.TextChanged, Text5_6.TextChanged, Text5_7.TextChanged, Text5_8.TextChanged, Text5_9.TextChanged, Text5_10.TextChanged
        Dim potka As Control
        Dim k, ik As Integer

        potka = Sender    ' control i jego odpowiednik w numeracji tablicowej
        If (nie) Then      ' czy w trybie obliczeń
            Exit Sub
        End If

        potka.BackColor = Color.Thistle
        k = potka.TabIndex
        Wsprob(k + 1) = CzytajSng(TB5(k).Text)

        If (Wsprob(k + 1) < 0.8 Or Wsprob(k + 1) > 2.0!) Then
            DL14Styl = 6
            BP_DL14.Show()
            TB5(k).Text = Format(Wspqc(k + 1), "####0.000")
        Else
            q2test = CzytajSng(TB3(k).Text)
            q1test = CzytajSng(TB1(k).Text)
            LB6(k).Text = Format(q1test * Wsprob(k + 1), "####0.00#")
            LB6(k).BackColor = Color.Thistle
            LB7(k).Text = Format(q2test * Wsprob(k + 1), "####0.00#")
            LB7(k).BackColor = Color.Thistle
        End If
    End Sub
End Class
