Public Class IXREREN_Pla_Tytul

  
    ''' <summary>
    ''' Preloads both boxes from the current module title lines so that editing starts from the
    ''' saved values.
    ''' </summary>
    Private Sub IXREREN_Pla_Tytul_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text1_0.Text = Glow_mod.Nagl4
        Text1_1.Text = Glow_mod.Nagl6
        cmdDalej_0.Text = Msgtxt(47)

    End Sub


    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click
        Text1_0.Text = ""
    End Sub

    Private Sub Command3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command3.Click
        Text1_1.Text = ""
    End Sub

    ''' <summary>
    ''' Only this button saves anything; the clear buttons change only the boxes. It stores both
    ''' lines for Glowka and copies them into the Kasety form before closing.
    ''' </summary>
    Private Sub cmdDalej_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDalej_0.Click
        Nagl4 = Text1_0.Text
        Nagl6 = Text1_1.Text
        Kasety.Text3_0.Text = Text1_0.Text
        Kasety.Text4.Text = Text1_1.Text
        Me.Close()
    End Sub
End Class
