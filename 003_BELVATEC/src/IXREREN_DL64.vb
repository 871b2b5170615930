''' <summary>
''' Load shows a localized error notice chosen by DL14Styl: a bad support number (8), a Z range
''' worked out from the two spans next to support Nr_podp (9), or dimension a too large (10). Jezyk
''' selects among seven languages for both the button captions and the message. Load leaves the Next
''' button hidden. Either button click stores the user's choice in the shared Kontynuacja flag and
''' then closes the form.
''' </summary>
Public Class IXREREN_DL64
    Private Sub IXREREN_DL64_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Slots 0–6 hold one message per language and are read by Jezyk. If Jezyk is outside 0–6,
        ' the buttons keep their designer captions.
        Dim label(7) As String
        Select Case Jezyk
            Case 0
                cmdDalej_0.Text = "  Dalej  >>"
                btnWroc.Text = "<< Wróć"
            Case 1
                cmdDalej_0.Text = "  Next   >>"
                btnWroc.Text = "<< Back"
            Case 2
                cmdDalej_0.Text = "Mal departe >>"
                btnWroc.Text = "<< Ȋnapoi"
            Case 3
                cmdDalej_0.Text = "Дальше  >>"
                btnWroc.Text = "<< Вернись"
            Case 4
                cmdDalej_0.Text = "Tovább  >>"
                btnWroc.Text = "<< Vissza"
            Case 5
                cmdDalej_0.Text = "Dále  >>"
                btnWroc.Text = "<< Zpět"
            Case 6
                cmdDalej_0.Text = "Ďalej  >>"
                btnWroc.Text = "<< Späť "
        End Select
        ' Everything starts hidden, so a DL14Styl outside 8–10 shows only the two buttons.
        ' Picture2_2 is never made visible here.
        Label1.Visible = False
        Picture2_1.Visible = False
        Picture2_2.Visible = False
        cmdDalej_0.Visible = False
        Select Case DL14Styl
            Case 8
                label(0) = "Zły numer podpory"
                label(1) = "Wrong supprt number!"
                label(2) = "Numărul greșit de suport!"
                label(3) = "Плохой номер опоры !"
                label(4) = "Rossz számú támasz !"
                label(5) = "Špatné číslo podpěry !"
                label(6) = "Zlé číslo podpery !"
                Label1.Text = label(Jezyk)
                Label1.Visible = True
                Picture2_1.Visible = True
                cmdDalej_0.Visible = False
            Case 9
                Dim d2_Min As Integer
                Dim d2_Max As Integer
                ' The spans on both sides of support Nr_podp are used, so Nr_podp must be at least
                ' 1. Example: spans of 500 and 400 give Int(0.08·500)=40 here, d1=Int(0.12·500)=60
                ' and d2=Int(0.4·400)=160.
                d2_Max = Int(0.08 * Math.Max(Lbw(Nr_podp - 1), Lbw(Nr_podp)))
                Dim d1 As Integer = Int(0.12 * Math.Max(Lbw(Nr_podp - 1), Lbw(Nr_podp)))
                Dim d2 As Integer = Int(0.4 * Math.Min(Lbw(Nr_podp - 1), Lbw(Nr_podp)))
                ' With the spans above, the smaller of 60 and 160 is 60. The message then reads
                ' "40...60".
                d2_Min = Math.Min(d1, d2)
                label(0) = "Wymiar Z musi być z zakresu"
                label(1) = "Dimension Z should be in a range"
                label(2) = "Dimensiunea Z trebuie să fie inclusă în interval"
                label(3) = "Длина Z должна быть вне интервала"
                label(4) = "A Z méret legyen a megadott keretek között"
                label(5) = "Dimenze Z musí být z rozsahu !"
                label(6) = "Dimenzia Z musí byť z rozsahu"
                Label1.Text = label(Jezyk) & " " & d2_Max & "..." & d2_Min & " !"
                Label1.Visible = True
                Picture2_1.Visible = True
                cmdDalej_0.Visible = False
            Case 10
                label(0) = "Za duży wymiar a !"
                label(1) = "Dimension a is too large !"
                label(2) = "Dimensiunea a prea mare !"
                label(3) = "Размер а слишком большой !"
                label(4) = "Az a méret túl nagy !"
                label(5) = "Příliš velká dimenze a !"
                label(6) = "Príliš veľká dimenzia a !"
                Label1.Text = label(Jezyk)
                Label1.Visible = True
                Picture2_1.Visible = True
                cmdDalej_0.Visible = False
        End Select
    End Sub

    Private Sub cmdDalej_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDalej_0.Click
        ' True tells the caller to carry on; the Back handler stores False instead.
        Kontynuacja = True
        Me.Hide()
        Me.Close()
    End Sub

    Private Sub btnWroc_Click(sender As Object, e As EventArgs) Handles btnWroc.Click
        Kontynuacja = False
        Me.Hide()
        Me.Close()
    End Sub
End Class
