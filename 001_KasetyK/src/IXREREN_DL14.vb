Public Class IXREREN_DL14

    ''' <summary>
    ''' Every optional element is hidden first, then the value of DL14StyL picks which message line
    ''' and picture reappear. A value outside 1 to 8 leaves only the two buttons visible. The Msgtxt
    ''' indices are line numbers of the language file, counted from 0, so Czytaj_Msg must have run
    ''' before this dialog opens.
    ''' </summary>
    Private Sub IXREREN_Pla_Tytul_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        cmdDalej_0.Text = Msgtxt(47)
        cmdDalej_0.Visible = True
        Picture1.Visible = False
        Label1.Visible = False
        Picture2_1.Visible = False
        Picture2_2.Visible = False
        Select Case DL14StyL
            Case 1 'B'
                Label1.Text = Msgtxt(28)
                Label1.Visible = True
                Picture2_2.Visible = True
            Case 2 'H'
                Label1.Text = Msgtxt(28)
                Label1.Visible = True
                Picture2_2.Visible = True
            Case 3 'g -1000zb
                Label1.Text = Msgtxt(48)
                Label1.Visible = True
                Picture2_1.Visible = True
                ' In cases 3, 4, 6 and 8 the continue button is hidden, so the user can only go
                ' back and Kontynuacja ends up False.
                cmdDalej_0.Visible = False
            Case 4 'Hg -pld
                Label1.Text = Msgtxt(25)
                Label1.Visible = True
                Picture2_1.Visible = True
                cmdDalej_0.Visible = False
            Case 5 ' dla drewnianych
                Label1.Text = Msgtxt(22)
                Label1.Visible = True
                Picture2_2.Visible = True
            Case 6
                Label1.Text = Msgtxt(2)
                Label1.Visible = True
                Picture2_1.Visible = True
                cmdDalej_0.Visible = False
            ' Case 7 shows no message text, only the two pictures.
            Case 7 ' Hp i teowniki typoszreg niegietych ok
                Picture1.Visible = True
                Picture2_2.Visible = True
            Case 8
                Picture2_1.Visible = True
                cmdDalej_0.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Kontynuacja is the shared result the caller reads after the dialog closes. False means the
    ''' user chose to go back.
    ''' </summary>
    Private Sub cmdPowrot_Click(sender As System.Object, e As System.EventArgs) Handles cmdPowrot.Click
        Kontynuacja = False
        Me.Hide()
        Close()
    End Sub

    ''' <summary>
    ''' True tells the caller to proceed with the current case.
    ''' </summary>
    Private Sub cmdDalej_0_Click(sender As System.Object, e As System.EventArgs) Handles cmdDalej_0.Click
        Kontynuacja = True
        Me.Hide()
        Close()
    End Sub
End Class
