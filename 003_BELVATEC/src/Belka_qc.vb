' Edits one distributed load on a beam: two load values, a load factor and start and end
' positions, all kept in shared arrays at the index Ile_qc. Each load value times the factor is
' shown in Label5_0 and Label5_1. These are recomputed when the form opens and whenever either
' load value or the factor is edited. OK checks the inputs in order and stops at the first
' failure, setting a code in DL14Styl and showing BP_DL14. When every check passes it stores the
' load, updates Belkawz_dane unless Zadan is 1, and closes.
Imports System.Math

Public Class Belka_qc
    ''' <summary>
    ''' These are used only by the Load handler; the TextChanged handlers declare their own local
    ''' qchrob.
    ''' </summary>
    Dim Wsprob, qchrob As Single

    Private Sub Belkaw_qc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = Msgtxt(0) + ": " + Msgtxt(88)
        cmdOK.Text = Msgtxt(74) & " >>"
        Label20.Text = Msgtxt(89)
        Label30.Text = Msgtxt(90)
        Label40.Text = Msgtxt(91)
        Label60.Text = Msgtxt(92)
        Label52.Text = Msgtxt(93)
        Label53.Text = Msgtxt(93)
        Ile_obc.Text = Format$(Ile_qc, "###")
        Wsprob = CzytajSng(Text3.Text)
        ' For example, a factor of 1.35 and a first value of 10 display as 13.50.
        qchrob = Wsprob * CzytajSng(Text1_0.Text)
        Label5_0.Text = Format$(qchrob, "###0.00")
        qchrob = Wsprob * CzytajSng(Text1_1.Text)
        Label5_1.Text = Format$(qchrob, "###0.00")
        ' The end position defaults to TotalLbw. OK divides it by 1000, so 6000 becomes 6.0, which
        ' equals the upper bound when Zadan is not 1.
        Text2_1.Text = Format$(TotalLbw, "#####0")
    End Sub

    Private Sub Text1_0_TextChanged(sender As Object, e As EventArgs) Handles Text1_0.TextChanged
        Dim qchrob As Single
        qchrob = CzytajSng(Text1_0.Text) * CzytajSng(Text3.Text)
        Label5_0.Text = Format$(qchrob, "###0.00")
    End Sub

    Private Sub Text1_1_TextChanged(sender As Object, e As EventArgs) Handles Text1_1.TextChanged
        Dim qchrob As Single
        qchrob = CzytajSng(Text1_1.Text) * CzytajSng(Text3.Text)
        Label5_1.Text = Format$(qchrob, "###0.00")
    End Sub

    Private Sub Text3_TextChanged(sender As Object, e As EventArgs) Handles Text3.TextChanged
        Dim qchrob As Single
        qchrob = CzytajSng(Text1_0.Text) * CzytajSng(Text3.Text)
        Label5_0.Text = Format$(qchrob, "###0.00")
        qchrob = CzytajSng(Text1_1.Text) * CzytajSng(Text3.Text)
        Label5_1.Text = Format$(qchrob, "###0.00")
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        ' wartość ile obciążeń Ile>1 tylko w Belka_qc.vb - nie zmieniać !!!
        Ile_qc -= 1
        Me.Close()
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        ' odświeżyć dane
        q1c(Ile_qc) = CzytajSng(Text1_0.Text)
        q2c(Ile_qc) = CzytajSng(Text1_1.Text)
        Wspqc(Ile_qc) = CzytajSng(Text3.Text)
        q1chc(Ile_qc) = q1c(Ile_qc) * Wspqc(Ile_qc)
        q2chc(Ile_qc) = q2c(Ile_qc) * Wspqc(Ile_qc)
        Label5_0.Text = Format$(q1chc(Ile_qc), "###0.00")
        Label5_1.Text = Format$(q2chc(Ile_qc), "###0.00")
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        ' uaktualnić wartości
        Dim min As Single
        If Zadan = 1 Then
            min = kod2c(6)
        Else
            min = TotalLbw / 1000
        End If
        x1q(Ile_qc) = CzytajSng(Text2_0.Text) / 1000
        ' Each rejection leaves the form open. Values stored before the failing check stay in the
        ' arrays.
        If x1q(Ile_qc) < 0 Or x1q(Ile_qc) > min Then
            DL14Styl = 4
            BP_DL14.Show()
        Else
            x2q(Ile_qc) = CzytajSng(Text2_1.Text) / 1000
            If x2q(Ile_qc) < 0 Or x2q(Ile_qc) > min Then
                DL14Styl = 5
                BP_DL14.Show()
            Else
                ' The start must be strictly below the end, so equal positions give code 7.
                If x1q(Ile_qc) >= x2q(Ile_qc) Then
                    DL14Styl = 7
                    BP_DL14.Show()
                Else
                    Wspqc(Ile_qc) = CzytajSng(Text3.Text)
                    ' Accepted factors run from 0.8 to 2 inclusive. An out-of-range factor is
                    ' already stored in Wspqc when code 6 is shown.
                    If Wspqc(Ile_qc) < 0.8 Or Wspqc(Ile_qc) > 2 Then
                        DL14Styl = 6
                        BP_DL14.Show()
                    Else
                        q1c(Ile_qc) = CzytajSng(Text1_0.Text)
                        q2c(Ile_qc) = CzytajSng(Text1_1.Text)

                        ' The signs are compared only when both values are non-zero. For example,
                        ' 5 and -3 give code 8, but 0 and -3 pass.
                        If q1c(Ile_qc) <> 0 And q2c(Ile_qc) <> 0 Then
                            If Math.Sign(q1c(Ile_qc)) <> Math.Sign(q2c(Ile_qc)) Then
                                DL14Styl = 8
                                BP_DL14.Show()
                                Exit Sub
                            End If
                        End If
                        q1chc(Ile_qc) = q1c(Ile_qc) * Wspqc(Ile_qc)
                        q2chc(Ile_qc) = q2c(Ile_qc) * Wspqc(Ile_qc)
                        Label5_0.Text = Format$(q1chc(Ile_qc), "###0.00")
                        Label5_1.Text = Format$(q2chc(Ile_qc), "###0.00")
                        ' When Zadan is 1, nothing beyond the stored values is updated before
                        ' closing.
                        If Zadan = 1 Then
                        Else
                            Belkawz_dane.cmdEdytq.Enabled = True
                            Belkawz_dane.cmdOdNowa.Enabled = True
                            Belkawz_dane.Rys_Bel(Ile_qc)
                        End If
                        Me.Hide()
                        Me.Close()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub Label60_Click(sender As Object, e As EventArgs) Handles Label60.Click
    End Sub

    Private Sub Label52_Click(sender As Object, e As EventArgs) Handles Label52.Click
    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub
End Class
