''' <summary>
''' Shows a small dialog that asks for a span number in the language chosen by BP_Module.Jezyk,
''' checks it, and reports the result through shared module state. Load sets the captions, Shown
''' focuses the box and pre-fills "1", and the two buttons close the form. The back button closes
''' with BP_Module.Kontynuacja set to False. The forward button stores the entry in
''' BP_Module.Nr_prze_edy1 and closes with Kontynuacja set to True only when the entry is valid. The
''' code that opens the form reads these two values after it closes.
''' </summary>
Public Class BP7_Pytanie3
    Private Sub BP7_Pytanie3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Each value of Jezyk from 0 to 6 picks one language. There is no Case Else, so any other
        ' value leaves the captions set in the designer.
        Select Case BP_Module.Jezyk
            Case Is = 0
                Me.Text = "Wzór 6.27 "
                Label1.Text = "Nr przęsła"
            Case Is = 1 'Angielski
                Me.Text = "Clause 6.27"
                Label1.Text = "Span number"
            Case Is = 2 'Rumuński
                Me.Text = " Formula 6.27"
                Label1.Text = "Nr. deschiderii"
            Case Is = 3 'Rosyjski
                Me.Text = "Условие 6.27"
                Label1.Text = "Номер пролёта"
            Case Is = 4 'węgierski
                Me.Text = "6.27 minta"
                Label1.Text = "Alátámasztások száma"
            Case Is = 5 'a czech nyelv esetén
                Me.Text = "Vzorek 6.27"
                Label1.Text = "Číslo nosníka"
            Case Is = 6 'Slovakian language
                Me.Text = "Hodnota 6.27"
                Label1.Text = "Číslo nosník"
        End Select

        ' Both button captions come from entries 75 and 74 of BP_Module.Msgtxt, with arrows added
        ' to show back and forward.
        btnWroc.Text = "<< " & BP_Module.Msgtxt(75)
        btnDalej.Text = BP_Module.Msgtxt(74) & " >>"

    End Sub

    Private Sub btnWroc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWroc.Click
        ' Kontynuacja is cleared before closing, so the calling code can tell that the user backed
        ' out rather than confirmed a number.
        BP_Module.Kontynuacja = False
        Me.Close()
    End Sub

    Private Sub btnDalej_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDalej.Click
        Dim Answer As String = ""
        Dim Style As MsgBoxStyle = MsgBoxStyle.YesNo Or MsgBoxStyle.Question
        Dim Msgtext1, MsgAttention, Msgtext2 As String

        ' The message texts use the same language codes as Load, so the prompts match the dialog's
        ' captions.
        Select Case BP_Module.Jezyk
            Case Is = 0
                Msgtext1 = "Podaj numer przęsła!"
                Msgattention = "Uwaga:"
                Msgtext2 = "Zły numer przęsła"
            Case Is = 1 'Angielski
                Msgtext1 = "Enter span number!"
                Msgattention = "Attention:"
                Msgtext2 = "Incorrect span number"
            Case Is = 2 'Rumuński
                Msgtext1 = "Indicaţi nr. deschiderii !"
                Msgattention = "Atenţie:"
                Msgtext2 = "Nr. deschiderii incorect !"
            Case Is = 3 'Rosyjski
                Msgtext1 = "Введи номер пролёта!"
                Msgattention = "Внимание:"
                Msgtext2 = "Неправильный номер пролёта"
            Case Is = 4 'węgierski
                Msgtext1 = "Adja meg az alátámasztások számát!"
                Msgattention = "Vigyáz:"
                Msgtext2 = "Helytelen az alátámasztások száma!"
            Case Is = 5 ' a czech nyelv esetén
                Msgtext1 = "Uvedťe číslo nosníka!"
                Msgattention = "Pozor:"
                Msgtext2 = "Špatné číslo nosníka!"
            Case Is = 6 '  Slovakian
                Msgtext1 = "Zadajte číslo nosníka!"
                Msgattention = "Pozor:"
                Msgtext2 = "Zlé číslo nosníka"
        End Select

        ' A blank or non-numeric entry is rejected here so it never reaches the numeric assignment below.
        If txbNumer.Text = "" Or Not IsNumeric(txbNumer.Text) Then
            MessageBox.Show(Msgtext1, Msgattention, MessageBoxButtons.OK, MessageBoxIcon.Error)
            BP_Module.Kontynuacja = False
        Else
            ' The text is stored in Nr_prze_edy1 before the range check. A number that is out of
            ' range therefore stays stored, even though Kontynuacja is then set to False.
            BP_Module.Nr_prze_edy1 = txbNumer.Text
            ' Valid spans run from 1 to Lpd - 1. For example, with Lpd = 4 the values 1 to 3 pass,
            ' while 0 or 4 show the error. Only a passing value sets Kontynuacja to True and
            ' closes the form; on any error the dialog stays open for another try.
            If BP_Module.Nr_prze_edy1 < 1 Or BP_Module.Nr_prze_edy1 > BelkaWzm.Lpd - 1 Then
                MessageBox.Show(Msgtext2, Msgattention, MessageBoxButtons.OK, MessageBoxIcon.Error)
                BP_Module.Kontynuacja = False
            Else : BP_Module.Kontynuacja = True : Me.Close()
            End If
        End If
    End Sub

    Private Sub txbNumer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txbNumer.TextChanged

    End Sub

    ''' <summary>
    ''' Shown fires each time the dialog opens, so every opening starts from "1". A number typed
    ''' since then stays when the form regains focus.
    ''' </summary>
    Private Sub BP7_Pytanie3_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        txbNumer.Focus()
        txbNumer.Text = "1"
    End Sub


End Class
