' Runs the toolbar of the BP_WynikiBwz2 form. Three buttons rewrite W_KK.txt in P1S and run
' W98_prt.exe hidden on it. Each file starts with a code, then the paths of BP.wyd and BP1.wyd.
' ToolStripButton5 also shows a title dialog and calls ZapisBwz_dla_W98 first, then loads the
' $a2.emf that the helper writes into Picture2, which the scroll bar moves. Every write uses file
' number 1, so nothing else may hold that number open when a button runs.
Imports System.Drawing.Image, System.IO

Partial Public Class BP_WynikiBwz2
    Inherits System.Windows.Forms.Form


    Private Sub VScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll
        ' Moving Picture2 up by the scroll value shows the part below: a value of 120 puts its top
        ' at -120.
        Picture2.Top = -VScrollBar1.Value
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Dispose()
        End
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' FileClose without arguments closes every file opened through FileOpen, so no handle
        ' outlives the form before Belkawz_dane is shown again.
        FileClose()
        Belkawz_dane.Visible = True
        Me.Dispose()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Dim i As Integer
        ' OpenMode.Output recreates W_KK.txt on every click; the leading -1 is the only line that
        ' differs from ToolStripButton2 (1) and ToolStripButton3 (2).
        FileOpen(1, P1S & "\W_KK.txt", OpenMode.Output)
        Print(1, "-1, 0.85, 0.4, 0.9" & vbCrLf)
        Print(1, P1S & "\BP.wyd" & vbCrLf)
        Print(1, P1S & "\BP1.wyd" & vbCrLf)
        FileClose(1)
        Clipboard.Clear()
        ' With Wait set to True, Shell blocks for up to 10000 ms and returns 0 if the helper ended
        ' in that time, otherwise its process ID; the quotes keep spaces in P1S from splitting the
        ' arguments.
        i = Shell(Chr(34) & P1S & "\W98_prt.exe" & Chr(34) & " " & Chr(34) & P1S & "\W_KK.txt" & Chr(34), vbHide, True, 10000)
        Me.Show()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Dim i As Integer
        FileOpen(1, P1S & "\W_KK.txt", OpenMode.Output)
        ' Same sequence as ToolStripButton1, with the leading value 1.
        Print(1, "1, 0.85, 0.4, 0.9" & vbCrLf)
        Print(1, P1S & "\BP.wyd" & vbCrLf)
        Print(1, P1S & "\BP1.wyd" & vbCrLf)
        FileClose(1)
        Clipboard.Clear()
        i = Shell(Chr(34) & P1S & "\W98_prt.exe" & Chr(34) & " " & Chr(34) & P1S & "\W_KK.txt" & Chr(34), vbHide, True, 10000)
        Me.Show()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Dim i As Integer
        FileOpen(1, P1S & "\W_KK.txt", OpenMode.Output)
        ' Same sequence again, with the leading value 2.
        Print(1, "2, 0.85, 0.4, 0.9" & vbCrLf)
        Print(1, P1S & "\BP.wyd" & vbCrLf)
        Print(1, P1S & "\BP1.wyd" & vbCrLf)
        FileClose(1)
        Clipboard.Clear()
        ' Windows file names ignore case, so W98_PRT.exe is the same helper the other buttons run.
        i = Shell(Chr(34) & P1S & "\W98_PRT.exe" & Chr(34) & " " & Chr(34) & P1S & "\W_KK.txt" & Chr(34), vbHide, True, 10000)
        Me.Show()
    End Sub

    Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    Private Sub ToolStripButton7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Dim Str1, Str2 As String
        Str1 = "" : Str2 = ""
        ' Jezyk picks the message language; a value outside 0 to 6 leaves both strings empty, so
        ' the box would appear blank.
        Select Case Jezyk
            Case 0
                Str1 = "Program nie wykonuje obliczeń dla tego profilu." : Str2 = "Uwaga"
            Case 1
                Str1 = "Program does not perform calculations for this profil." : Str2 = "Remark"
            Case 2
                Str1 = "Programul nu efectuează calcule pentru acest profil." : Str2 = "Observații"
            Case 3
                Str1 = "Програм не делает вычислений для этого профнастила." : Str2 = "Внимание"
            Case 4
                Str1 = "A program nem végez számításokat ehhez a profilhoz." : Str2 = "Vigyáz"
            Case 5
                Str1 = "Program neprovádí výpočty pro tento profil." : Str2 = "Pozor"
            Case 6
                Str1 = "Program nerobí prepočet pre tento profil." : Str2 = "Pozor"
        End Select
        ' For example, Nr_wybr_blachy 3 gives 12 and BP2Par12.dan. Format "##" adds no leading
        ' zero, so 5 gives BP2Par5.dan. P3S is joined without a separator, so it must end with
        ' one.
        NrParam = 9 + Nr_wybr_blachy
        If File.Exists(P3S & "Param\BP2Par" & Format(NrParam, "##") & ".dan") = True Then
            BP7_F627.ShowDialog()

        Else
            MsgBox(Str1, vbOKOnly & vbExclamation, Str2)                   ' Display message.
        End If

    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Dim i As Integer
        ' The title dialog is modal and ZapisBwz_dla_W98 runs before W_KK.txt is written, so the
        ' helper starts only after both have finished.
        IXREREN_Pla_Tytul.ShowDialog()
        ZapisBwz_dla_W98()
        FileOpen(1, P1S & "\W_KK.txt", OpenMode.Output)
        Print(1, "-20, 0.85, 0.4, 0.9" & vbCrLf)
        Print(1, P1S & "\BP.wyd" & vbCrLf)
        Print(1, P1S & "\BP1.wyd" & vbCrLf)
        FileClose(1)
        Clipboard.Clear()
        If File.Exists(P1S & "\$a2.emf") Then
            File.Delete(P1S & "\$a2.emf")
        End If
        i = Shell(Chr(34) & P1S & "\W98_prt.exe" & Chr(34) & " " & Chr(34) & P1S & "\W_KK.txt" & Chr(34), vbHide, True, 10000)

        ' Loaded only if the helper ended within the wait and wrote $a2.emf, because any older
        ' copy was deleted first.
        If i = 0 AndAlso File.Exists(P1S & "\$a2.emf") Then
            ' The whole file is copied into a MemoryStream and fs is closed in Finally. This keeps
            ' $a2.emf unlocked, so the next run can delete it while the image keeps its own
            ' stream.
            fs = New FileStream(P1S & "\$a2.emf", FileMode.Open, FileAccess.Read)
            Dim stary As Image = Picture2.Image
            Try
                Picture2.Image = FromStream(New MemoryStream(New BinaryReader(fs).ReadBytes(CInt(fs.Length))))
            Finally
                fs.Close()
            End Try
            ' The old image is disposed only after the new one is assigned; if FromStream throws,
            ' Picture2 keeps the old image undisposed.
            If stary IsNot Nothing Then stary.Dispose()
        End If
        Me.Show()
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        BELVATEC_Styki.ShowDialog()
        ' A closed dialog is only hidden; disposing it makes the next opening start from its Load
        ' defaults, whose radio buttons set TypSt.
        BELVATEC_Styki.Dispose()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Picture2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Picture2.Click

    End Sub

    Private Sub Exit2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Exit2.Click
        ' All FileOpen files are closed and Kontynuacja is cleared before End stops the whole
        ' application at once.
        FileClose()
        Kontynuacja = False
        Me.Dispose()
        End
    End Sub

    Private Sub BP_WynikiBwz2_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed

    End Sub

    Private Sub BP_WynikiBwz2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus
    End Sub

    Private Sub ToolStripButton1_ForeColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.ForeColorChanged

    End Sub
End Class
