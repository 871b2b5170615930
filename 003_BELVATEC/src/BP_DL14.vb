''' <summary>
''' Okno błędu danych. Wywołujący ustawia DL14Styl i pokazuje je przez Show(). Tekst pochodzi z
''' linii pliku BP2ble (MsgtxtBl) o numerze kodu; kod IE*100+24 to element IE o zerowej długości.
''' </summary>
Public Class BP_DL14

    Private Sub BP_DL14_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Kod As Integer

        Text = Msgtxt(0)
        cmdOK.Text = "OK"
        Kod = DL14Styl
        If Kod > 100 Then
            ' Kod elementu: IE*100 + 24, np. 324 to element 3.
            Label1.Text = MsgtxtBl(Kod Mod 100) & " " & Format(Kod \ 100, "0")
        Else
            Label1.Text = MsgtxtBl(Kod)
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Hide()
        Me.Close()
    End Sub
End Class
