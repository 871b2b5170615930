''' <summary>
''' Shows three buttons whose captions come from Msgtxt entries 76, 77 and 75, and closes on any
''' click, leaving the choice in the shared DrukBwz: 1 for cmdSkroc, 2 for cmdSzczeg, -1 for
''' cmdWroc.
''' </summary>
Public Class BP_WynPyt
    Dim cos As Single

    Private Sub BP_WynPyt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmdSkroc.Text = Msgtxt(76) & " >>"
        cmdSzczeg.Text = Msgtxt(77) & " >>"
        cmdWroc.Text = "<< " & Msgtxt(75)
    End Sub

    Private Sub cmdSkroc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSkroc.Click
        DrukBwz = 1
        Me.Close()
    End Sub

    Private Sub cmdSzczeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSzczeg.Click
        DrukBwz = 2
        Me.Close()
    End Sub

    Private Sub cmdWroc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWroc.Click
        DrukBwz = -1
        Me.Close()
    End Sub
End Class
