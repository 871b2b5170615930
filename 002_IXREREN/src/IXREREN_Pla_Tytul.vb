''' <summary>
''' Lets the user edit two shared header strings, Nagl4 and Nagl6. Load copies them into the two
''' text boxes, and cmdDalej_0 writes the edited text back before closing, so closing the form any
''' other way leaves both values unchanged.
''' </summary>
Public Class IXREREN_Pla_Tytul

    Private Sub IXREREN_Pla_Tytul_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Text1_0.Text = Nagl4
        Text1_1.Text = Nagl6

        ' A Jezyk outside 0 to 6 matches no case and leaves the button's designer caption.
        Select Case Jezyk
            Case 0
                Me.cmdDalej_0.Text = "  Dalej  >>"
            Case 1
                Me.cmdDalej_0.Text = "  Next   >>"
            Case 2
                Me.cmdDalej_0.Text = "Mal departe >>"
            Case 3
                Me.cmdDalej_0.Text = "Дальше  >>"
            Case 4
                Me.cmdDalej_0.Text = "Tovább  >>"
            Case 5
                Me.cmdDalej_0.Text = "Dále  >>"
            Case 6
                Me.cmdDalej_0.Text = "Ďalej  >>"
        End Select

    End Sub

    ''' <summary>
    ''' Clears only the text box; Nagl4 becomes empty only if cmdDalej_0 is clicked afterwards.
    ''' </summary>
    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click
        Text1_0.Text = ""
    End Sub

    Private Sub Command3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command3.Click
        Text1_1.Text = ""
    End Sub

    Private Sub cmdDalej_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDalej_0.Click
        Nagl4 = Text1_0.Text
        Nagl6 = Text1_1.Text
        Me.Close()
    End Sub

End Class
