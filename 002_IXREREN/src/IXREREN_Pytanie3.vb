''' <summary>
''' Asks for a span number for clause 6.27 and reports the outcome through the shared variables
''' Kontynuacja and Nr_prze_edy1. Back sets Kontynuacja to False and closes. Next validates the
''' typed text and closes only when it is a number from 1 to 3, setting Kontynuacja to True. On any
''' rejected input, Next shows a message, sets Kontynuacja to False and keeps the dialog open so the
''' user can retry. Each time the dialog is shown, the box is preset to 1.
''' </summary>
Public Class IXREREN_Pytanie3

    Private Sub IXREREN_Pytanie3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Jezyk values 0 to 6 each pick a full caption set; any other value keeps the designer
        ' texts.
        Select Case Jezyk
            Case 0
                Me.Text = "Wzór 6.27 "
                Label1.Text = "Nr przęsła"
                btnWroc.Text = "<< Wróć"
                btnDalej.Text = "Dalej  >>"
            Case 1
                Me.Text = "Clause 6.27"
                Label1.Text = "Span number"
                btnWroc.Text = "<< Back"
                btnDalej.Text = "Next >>"
            Case 2
                Me.Text = "Clause 6.27"
                Label1.Text = "Span number"
                btnWroc.Text = "<< Ȋnapoi"
                btnDalej.Text = "Mai departe >>"
            Case 3
                Me.Text = "Условие 6.27"
                Label1.Text = "Номер пролёта"
                btnWroc.Text = "<< Вернись"
                btnDalej.Text = "Дальше  >>"
            Case 4
                Me.Text = "6.27 minta"
                Label1.Text = "Támasz száma"
                btnWroc.Text = "<< Vissza"
                btnDalej.Text = "Tovább  >>"
            Case 5
                Me.Text = "Hodnota 6.27"
                Label1.Text = "Číslo rozpětí"
                btnWroc.Text = "<< Zpět"
                btnDalej.Text = "Dále  >>"
            Case 6
                Me.Text = "Clause 6.27"
                Label1.Text = "Span number"
                btnWroc.Text = "<< Späť "
                btnDalej.Text = "Ďalej  >>"
        End Select

    End Sub

    ''' <summary>
    ''' Nr_prze_edy1 is not touched here, so Kontynuacja = False is the only sign that the choice
    ''' was abandoned.
    ''' </summary>
    Private Sub btnWroc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWroc.Click
        Kontynuacja = False
        Me.Close()
    End Sub

    Private Sub btnDalej_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDalej.Click
        Dim odp As String = ""
        Dim Styl As MsgBoxStyle = MsgBoxStyle.YesNo Or MsgBoxStyle.Question
        Dim Str_uwaga1 As String = ""
        Dim Str_uwaga2 As String = ""
        Dim Str_uwaga3 As String = ""

        ' Messages are chosen per call so the validation below can use them in whichever language
        ' is active.
        Select Case Jezyk
            Case 0
                Str_uwaga1 = "Podaj numer przęsła!"
                Str_uwaga2 = "Uwaga:"
                Str_uwaga3 = "Zły numer przęsła"
            Case 1
                Str_uwaga1 = "Enter span number!"
                Str_uwaga2 = "Attention:"
                Str_uwaga3 = "Incorrect span number"
            Case 2
                Str_uwaga1 = "Enter span number!"
                Str_uwaga2 = "Attention:"
                Str_uwaga3 = "Incorrect span number"
            Case 3
                Str_uwaga1 = "Введи номер пролёта!"
                Str_uwaga2 = "Внимание:"
                Str_uwaga3 = "Неправильны номер пролёта"
            Case 4
                Str_uwaga1 = "Add meg a támasz számát"
                Str_uwaga2 = "Vigyáz:"
                Str_uwaga3 = "Rossz a támasz száma"
            Case 5
                Str_uwaga1 = "Zadej číslo rozpětí!"
                Str_uwaga2 = "Pozor:"
                Str_uwaga3 = "Neplatné číslo rozpětí"
            Case 6
                Str_uwaga1 = "Enter span number!"
                Str_uwaga2 = "Attention:"
                Str_uwaga3 = "Incorrect span number"
        End Select

        ' Checks run in order: empty text, then non-numeric text, then the 1 to 3 range. Only the
        ' last check stores anything in Nr_prze_edy1.
        If txbNumer.Text = "" Then
            MessageBox.Show(Str_uwaga1, Str_uwaga2, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Kontynuacja = False
        ElseIf Not IsNumeric(txbNumer.Text) Then
            MessageBox.Show(Str_uwaga3, Str_uwaga2, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Kontynuacja = False
        Else
            ' IsNumeric has already passed, so this implicit conversion from text does not fail on
            ' letters. Text such as "4" still gets through to the range test.
            Nr_prze_edy1 = txbNumer.Text

            ' Only spans 1, 2 and 3 pass. For example, "0" or "4" shows the incorrect-span
            ' message. Nr_prze_edy1 keeps the rejected number, so callers must check Kontynuacja
            ' rather than the stored value.
            If Nr_prze_edy1 < 1 Or Nr_prze_edy1 > 3 Then
                MessageBox.Show(Str_uwaga3, Str_uwaga2, MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Kontynuacja = False
                Exit Sub
            Else
                ' Success is the only path that sets Kontynuacja to True.
                Kontynuacja = True
                Me.Close()
            End If
        End If
    End Sub

    Private Sub txbNumer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txbNumer.TextChanged

    End Sub

    ''' <summary>
    ''' Shown fires each time the dialog opens, so every opening starts from span 1. A number typed
    ''' since then stays when the form regains focus.
    ''' </summary>
    Private Sub IXREREN_Pytanie3_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        txbNumer.Focus()
        txbNumer.Text = "1"
    End Sub
End Class
