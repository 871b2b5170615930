' Builds a preview of a fixed-layout sheet and shows it as a picture in the form. Loading or
' either toolbar button writes W_KK.txt, which holds a settings line and two .wyd paths.
' Zapis_dla98BP2Sty then fills those .wyd files through GlowkaWL, IndexLWL and NozkaWL. The body
' mixes one of eleven language text lines with shared global values. W98_prt.exe is run hidden on
' W_KK.txt, and the $a2.emf it leaves is loaded into PictureBox1 only if the helper ends within
' the wait. Akty carries the running vertical position between the writing methods.
Imports System.IO
Public Class BELVATEC_StyWyn


    ''' <summary>
    ''' Opened on $a2.emf for each preview load and closed in a Finally block every time.
    ''' </summary>
    Dim fs As FileStream
    ''' <summary>
    ''' Shared by GlowkaWL, IndexLWL, NozkaWL and Zapis_dla98BP2Sty. GlowkaWL leaves it open on
    ''' B2_St.wyd, the others append to it, and Zapis_dla98BP2Sty closes it.
    ''' </summary>
    Public ka1 As StreamWriter
    ''' <summary>
    ''' Only indices 1 to 11 are filled, from the language file, so index 0 and index 12 stay unset.
    ''' </summary>
    Public MsgtxtSty(12) As Object
    Private Sub IXREREN_StyWyn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Plik_SOO As String
        Dim J As Integer
        Dim txtlines As String()

        Plik_SOO = ""
        Kontynuacja = True

        ' Rewritten before each helper run. It holds a settings line, then the two .wyd paths in
        ' this order, and the helper gets this file as its only argument.
        FileOpen(1, Application.StartupPath & "\W_KK.txt", OpenMode.Output) ' tablica właściwości 
        Print(1, "-20, 1.0, 0.5, 0.9", vbCrLf)    ' Wymiar okna i proporcje liter  
        Print(1, Application.StartupPath & "\B2_St.wyd", vbCrLf)
        Print(1, Application.StartupPath & "\B2_St1.wyd", vbCrLf)
        FileClose(1)

        ' Each Akty unit is 5 pixels, with 5 units of margin; for example, Akty = 100 gives a
        ' height of 525.
        PictureBox1.Height = (Akty + 5.0) * 5.0
        VScrollBar1.Top = ToolStrip1.Height
        VScrollBar1.Height = Me.Height - ToolStrip1.Height - 50
        VScrollBar1.Minimum = 0 - ToolStrip1.Height
        VScrollBar1.Maximum = PictureBox1.Height - 0.76 * Me.Height
        VScrollBar1.Left = PictureBox1.Width

        ' Only values 0 to 6 are mapped; any other value leaves the path empty, so ReadAllLines
        ' below throws.
        Select Case Jezyk
            Case 0
                Plik_SOO = Application.StartupPath & "\B2_StPL.txt"
            Case 1
                Plik_SOO = Application.StartupPath & "\B2_StGB.txt"
            Case 2
                Plik_SOO = Application.StartupPath & "\B2_StRO.txt"
            Case 3
                Plik_SOO = Application.StartupPath & "\B2_StRU.txt"
            Case 4
                Plik_SOO = Application.StartupPath & "\B2_StHU.txt"
            Case 5
                Plik_SOO = Application.StartupPath & "\B2_StCZ.txt"
            Case 6
                Plik_SOO = Application.StartupPath & "\B2_StSK.txt"
        End Select

        txtlines = System.IO.File.ReadAllLines(Plik_SOO)
        J = 0
        ' Moves every non-blank line to the front in its original order, so J ends as the count of
        ' non-blank lines.
        For i = 0 To txtlines.Length - 1
            If txtlines(i).Trim.Length > 0 Then txtlines(J) = txtlines(i) : J += 1
        Next
        ' MsgtxtSty(1..11) take the first eleven non-blank lines, provided the file has at least
        ' eleven.
        For i = 1 To 11
            MsgtxtSty(i) = txtlines(i - 1)
        Next
        ' The .wyd files must be complete before the helper is started, because it reads them
        ' through W_KK.txt.
        Zapis_dla98BP2Sty()
        Clipboard.Clear()
        ' Waits at most 10000 ms for the hidden helper; the picture is read only if it has ended.
        J = Shell(Chr(34) & Application.StartupPath & "\W98_prt.exe" & Chr(34) & " " & Chr(34) & Application.StartupPath & "\W_KK.txt" & Chr(34), AppWinStyle.Hide, True, 10000)
        ' With Wait set, Shell returns 0 only when the program has ended; otherwise it returns the
        ' process ID, and the old picture is kept.
        If J <> 0 Then Exit Sub
        fs = New FileStream(Application.StartupPath & "\$a2.emf", FileMode.Open, FileAccess.Read)
        Try
            ' The bytes are copied into a MemoryStream so the image keeps its own stream and fs
            ' can be closed straight away.
            PictureBox1.Image = Image.FromStream(New MemoryStream(New BinaryReader(fs).ReadBytes(CInt(fs.Length))))
        Finally
            fs.Close()
        End Try
    End Sub
    Public Sub GlowkaWL() ' Wstęp i lista załączników
        Dim Uzytkow As String, i As Integer

        ' Both passes write the same header. Only the first file (B2_St1.wyd) is closed, so ka1
        ' stays open on B2_St.wyd for the body that follows.
        For i = 1 To 2
            If i = 1 Then
                ka1 = New StreamWriter(Application.StartupPath & "\B2_St1.wyd", False, System.Text.Encoding.Unicode)
            Else
                ka1 = New StreamWriter(Application.StartupPath & "\B2_St.wyd", False, System.Text.Encoding.Unicode)
            End If
            ka1.WriteLine("14,178.,0.,0,1") : ka1.WriteLine("14,178.,0.,1,1")
            ka1.WriteLine("14,178.,$0.,0,1") : ka1.WriteLine("14,178.,$-0.1,0")
            ka1.WriteLine("14, 0.,0.,0")
            ka1.WriteLine("14,177.,0.,1") : ka1.WriteLine("14,177.,17.,1")
            ka1.WriteLine("14,0.,17.,1") : ka1.WriteLine("14,0.,0.,1")
            ka1.WriteLine("14,143.,17.,0") : ka1.WriteLine("14,143.,0.,1")
            ' A record starting with 5 is followed by a line holding a file path, here the bitmap
            ' next to P1S.
            ka1.WriteLine("5,1.0,2.0,53.0,12.0")
            ' LastIndexOfAny is zero based, so Mid returns the folder without its last separator
            ' ('\' or '/'), e.g. "C:\a\b.x" gives "C:\a".
            P4S = Mid(P1S, 1, P1S.LastIndexOfAny({"\"c, "/"c}))
            ka1.WriteLine(P4S & "\BP2logo.bmp")
            ka1.WriteLine("3,55.,6.0,1,2.5,4.5,1.,0.0,0,0,0,700,5") : ka1.WriteLine(Nagl4)
            ka1.WriteLine("3,55.,12.,1,1.8,4.0,1.,0.0,0,0,0,700,5") : ka1.WriteLine(Nagl6)
            ka1.WriteLine("3,144.5,7.5,1,1.6,3.5,1.,0.,0,0,0,400,5")
            ' Drops the seconds, so a TimeString of "14:05:33" gives "14:05".
            Uzytkow = Mid(TimeString, 1, Len(TimeString) - 3)
            ' In the custom format, "/" is replaced by the current culture's date separator.
            ka1.WriteLine(Format(Now, "dd/MM/yy") & "   " & Uzytkow)
            ' Only language 3 gets this extra record in the header.
            If Jezyk = 3 Then ka1.WriteLine("8,1")
            ka1.WriteLine("3,145.,12.,1,1.5,3.2,1.,0.,0,0,0,400,5") : ka1.WriteLine(" 2.14")
            If i = 1 Then ka1.Close()
        Next i
    End Sub
    Public Sub IndexLWL(ByVal kan, ByVal Litery)
        ' Writes Litery as its own text record between records whose y field is "@1." and "@-1.",
        ' then a blank line. kan is untyped, so any object with WriteLine is called late bound.
        kan.WriteLine("3,,@1.,1,1.37,2.6,1.,0.,0,0,0,400,5") : kan.WriteLine(Litery) : kan.WriteLine("3,,@-1.,1,0.5,2.6,1.,0.,0,0,0,400,5")
        kan.WriteLine(" ")
    End Sub
    Public Sub NozkaWL() ' Podpisy
        ' Moves 8 units below the last row; for example, Akty = 103.4 becomes 111.4.
        Akty = Akty + 8.0
        ka1.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.5,1.,0.,0,0,0,400,5") : ka1.WriteLine(Msgtxt(21))
        ' Five line records trace a closed rectangle from x 2 to 176 and y Akty−4 to Akty+2; the
        ' first record has 0 in its fourth field, the rest 1.
        ka1.WriteLine("1,2.," & NaszFor(Akty - 4.0, "###0.0") & ",0,1") : ka1.WriteLine("1,176.," & NaszFor(Akty - 4.0, "###0.0") & ",1,1")
        ka1.WriteLine("1,176.," & NaszFor(Akty + 2.0, "###0.0") & ",1,1") : ka1.WriteLine("1,2.," & NaszFor(Akty + 2.0, "###0.0") & ",1,1")
        ka1.WriteLine("1,2.," & NaszFor(Akty - 4.0, "###0.0") & ",1,1")
        ' A blank text record 12 units below the caption ends the page.
        ka1.WriteLine("3,10.," & NaszFor(Akty + 12.0, "##0.0") & ",1,1.5,3.5,1.,0.,0,0,0,400,5") : ka1.WriteLine(" ")
    End Sub
    Private Sub tbrWroc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrWroc.Click
        ' Tells the caller the user went back without leaving the process; tbrExit sets False
        ' instead.
        Kontynuacja = True
        Me.Close()
    End Sub
    Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub
    Private Sub Zapis_dla98BP2Sty()
        Dim ObrazekT01 As String = ""

        ' Must run first, because it opens ka1 on B2_St.wyd.
        GlowkaWL()
        ' Rows go down in steps of 4.8: title at 25.0, then 29.8, then +40 gives 69.8, 74.6, 79.4,
        ' 84.2, 89.0, and the load rows start at 93.8.
        Akty = 25
        ' Only TypSt 0 and 1 choose a title line; any other value leaves the title as " " plus
        ' Nr_podp.
        Select Case TypSt
            Case 0
                ObrazekT01 = MsgtxtSty(1)
            Case 1
                ObrazekT01 = MsgtxtSty(10)
        End Select
        ka1.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,2.7,5.5,1.,0.,0,0,0,700,5")
        ka1.WriteLine(ObrazekT01 & " " & Nr_podp)
        Akty += 4.8
        PictureBox1.SizeMode = PictureBoxSizeMode.Normal

        ObrazekT01 = "\ka1.emf"
        ' Fixed box for ka1.emf from the startup folder, independent of Akty.
        ka1.WriteLine("5,1.,29.,172.,35.") : ka1.WriteLine(Application.StartupPath & ObrazekT01)
        Akty += 40 : ka1.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
        ka1.WriteLine(Nazwa_profilu & "   t = " & Grubot & " mm")
        Akty += 4.8 : ka1.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
        ka1.WriteLine(MsgtxtSty(2) & "  " & NazwaWkr) ' B2_St2b 
        Akty += 4.8 : ka1.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
        ka1.WriteLine(MsgtxtSty(3) & "  " & Format(Nos_lacz, "##0.00") & " kN") ''B2_St3b 
        Akty += 4.8 : ka1.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
        ka1.WriteLine(MsgtxtSty(9) & "  " & Zakl & " mm") ''B2_St9b 
        Akty += 4.8 : ka1.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
        ka1.WriteLine(MsgtxtSty(4) & "  " & Format(A_ram, "###0") & " mm") ''B2_St4b 
        Akty += 4.8

        ' Case 0 adds rows at 93.8, 98.6 and 103.4, leaving Akty at 103.4. Case 1 adds the same
        ' three rows, then one more step, leaving 108.2.
        Select Case TypSt
            Case 0
                ka1.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
                ka1.WriteLine(MsgtxtSty(5) & " M") : IndexLWL(ka1, "Ed")
                ' The empty x field and the same Akty keep this record on the row begun above,
                ' after the IndexLWL text.
                ka1.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
                ka1.WriteLine(" = " & Format(Muc, "###0.00") & " kNm/m,  V") : IndexLWL(ka1, "Ed")
                ka1.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
                ka1.WriteLine(" = " & Format(Quc, "###0.00") & " kN/m")
                Akty += 4.8
                ka1.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
                ka1.WriteLine(MsgtxtSty(6) & "  " & Ile_wkr) ''B2_St6b 
                Akty += 4.8
                ka1.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
                ka1.WriteLine(MsgtxtSty(7) & "  " & Format(2 * Ile_wkr, "") & "  " & MsgtxtSty(8)) ''B2_St8b 
                ObrazekT01 = Application.StartupPath & "\IXREREN_Ucgl0.bmp"
            Case 1
                ka1.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
                ka1.WriteLine(MsgtxtSty(5) & " V") : IndexLWL(ka1, "I,Ed")
                ka1.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
                ka1.WriteLine(" = " & Format(Nuc(1), "###0.00") & " kN/m,  V") : IndexLWL(ka1, "II,Ed")
                ka1.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
                ka1.WriteLine(" = " & Format(Nuc(2), "###0.00") & " kN/m")
                Akty += 4.8
                ka1.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
                ka1.WriteLine(MsgtxtSty(11) & " I  " & Ile_wkr) ''B2_St6b 
                Akty += 4.8
                ka1.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
                ka1.WriteLine(MsgtxtSty(6) & " II  " & Ile_wkr2) ''B2_St6b 
                Akty += 4.8
                ObrazekT01 = Application.StartupPath & "\IXREREN_Zakl1.bmp"
        End Select

        ' Fixed box for the bitmap. For TypSt other than 0 or 1, ObrazekT01 still holds "\ka1.emf"
        ' from above, written without the startup folder.
        ka1.WriteLine("5,121.,68., 54.,28.") : ka1.WriteLine(ObrazekT01)
        ' NozkaWL adds 8 to Akty, giving 111.4 for case 0 and 116.2 for case 1, before ka1 is
        ' closed.
        NozkaWL() : ka1.Close()
    End Sub
    Private Sub tbrDrukuj_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbrDrukuj.Click
        Dim J As Integer
        FileOpen(1, Application.StartupPath & "\W_KK.txt", OpenMode.Output)
        ' Same sequence as the form's Load, except the settings line starts with -1 instead of
        ' -20.
        Print(1, "-1, 1.0, 0.5, 0.9", vbCrLf)    ' Wymiar okna i proporcje liter (0-ABC 1-USA)
        Print(1, Application.StartupPath & "\B2_St.wyd", vbCrLf) : Print(1, Application.StartupPath & "\B2_St1.wyd", vbCrLf)
        FileClose(1)
        Zapis_dla98BP2Sty()
        Clipboard.Clear()
        J = Shell(Chr(34) & Application.StartupPath & "\W98_prt.exe" & Chr(34) & " " & Chr(34) & Application.StartupPath & "\W_KK.txt" & Chr(34), AppWinStyle.Hide, True, 10000)
        If J <> 0 Then Exit Sub
        fs = New FileStream(Application.StartupPath & "\$a2.emf", FileMode.Open, FileAccess.Read)
        ' The old image is disposed only after the new one is in place, so PictureBox1 never shows
        ' a disposed image.
        Dim stary As Image = PictureBox1.Image
        Try
            PictureBox1.Image = Image.FromStream(New MemoryStream(New BinaryReader(fs).ReadBytes(CInt(fs.Length))))
        Finally
            fs.Close()
        End Try
        If stary IsNot Nothing Then stary.Dispose()
    End Sub
    Private Sub tbrDrukujw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrDrukujw.Click
        Dim J As Integer
        FileOpen(1, Application.StartupPath & "\W_KK.txt", OpenMode.Output)
        ' Same as tbrDrukuj, but the first settings field is 1.
        Print(1, "1, 1.0, 0.5, 0.9", vbCrLf)    ' Wymiar okna i proporcje liter (0-ABC 1-USA)
        Print(1, Application.StartupPath & "\B2_St.wyd", vbCrLf) : Print(1, Application.StartupPath & "\B2_St1.wyd", vbCrLf)
        FileClose(1)
        Zapis_dla98BP2Sty()
        Clipboard.Clear()
        J = Shell(Chr(34) & Application.StartupPath & "\W98_prt.exe" & Chr(34) & " " & Chr(34) & Application.StartupPath & "\W_KK.txt" & Chr(34), AppWinStyle.Hide, True, 10000)
        If J <> 0 Then Exit Sub
        fs = New FileStream(Application.StartupPath & "\$a2.emf", FileMode.Open, FileAccess.Read)
        Dim stary As Image = PictureBox1.Image
        Try
            PictureBox1.Image = Image.FromStream(New MemoryStream(New BinaryReader(fs).ReadBytes(CInt(fs.Length))))
        Finally
            fs.Close()
        End Try
        If stary IsNot Nothing Then stary.Dispose()
    End Sub
    Private Sub tbrExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrExit.Click
        ' False tells the caller the user left the process rather than going back, as tbrWroc
        ' does.
        Kontynuacja = False
        Me.Close()

    End Sub

End Class
