''' <summary>
''' Asks where the second sheet layer ends relative to the current support and stores the answer as
''' a code for that support. Each radio button writes its code, 0, 1 or 2, into kon2w. Dalej copies
''' kon2w into Koniecnieb at index Lpd and sets Kontynuacja to True, while Wroc or any other way of
''' closing leaves Kontynuacja False.
''' </summary>
Public Class IXREREN_koniec2w
    ''' <summary>
    ''' It starts at 0, so pressing Dalej before any button is clicked stores the same code as rb1.
    ''' </summary>
    Dim kon2w As Integer = 0

    Private Sub IXREREN_koniec2w_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Select Case Jezyk
            Case 0      '       polski
                Label0.Text = "Określ koniec drugiej blachy"
                rb1.Text = "Nad tą podporą"
                rb2.Text = "Zakład nad tą podporą"
                rb3.Text = "Na następnej podporze"
            Case 1      '      angielski
                Label0.Text = "Define na end of the second layer"
                rb1.Text = "Over this support"
                rb2.Text = "Lap over this support"
                rb3.Text = "On the next support"
            Case 3                                                                    '   3 - rosyjski
                Label0.Text = "Определение конца второго профнастила:"
                rb1.Text = "на этой опоре"
                rb2.Text = "нахлестка над этой опорой"
                rb3.Text = "на следующей опоре"
            ' Language codes without their own case, Romanian (2) among them, fall through to the
            ' English texts.
            Case Else      '      angielski
                Label0.Text = "Define an end of the second layer"
                rb1.Text = "Over this support"
                rb2.Text = "Lap over this support"
                rb3.Text = "On the next support"
        End Select
        btnWroc.Text = "<< " & Msgtxt(75)
        btnDalej.Text = Msgtxt(74) & " >>"
        ' Only Dalej sets this to True, so closing the window any other way leaves it False.
        Kontynuacja = False
    End Sub

    Private Sub btnDalej_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDalej.Click
        ' Lpd is not set in this form, so it must already index the current support before the
        ' form opens.
        Koniecnieb(Lpd) = kon2w
        Kontynuacja = True

        Me.Close()
    End Sub

    Private Sub btnWroc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWroc.Click
        Kontynuacja = False
        Me.Close()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub


    ''' <summary>
    ''' CheckedChanged also fires when a button is unchecked, and these handlers write their code
    ''' without testing Checked.
    ''' </summary>
    Private Sub rb1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb1.CheckedChanged
        kon2w = 0
    End Sub

    Private Sub rb2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb2.CheckedChanged
        kon2w = 1
    End Sub

    Private Sub rb3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb3.CheckedChanged
        kon2w = 2
    End Sub
End Class
