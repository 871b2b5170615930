Imports System.IO
''' <summary>
''' Each time the window loads or a toolbar button is pressed, the results drawing is rebuilt from
''' shared calculation state. A handler writes the three-line control file W_KK.txt, Zapis_dla_98BBX
''' rewrites Pla.wyd and Pla1.wyd, and W98_PRT.exe is run hidden on the control file; the handler
''' then loads $a1.emf into PictureBox1. The control file and both layout files must be closed
''' before the helper starts. Akty carries the running vertical position from Zapis_dla_98BBX to the
''' picture height set on load, and VScrollBar1 moves PictureBox1 within the form.
''' </summary>
Public Class IXREREN_Kas_Wyniki
    ''' <summary>
    ''' Untyped format string for the utilisation percentages, reset from Szuka on every
    ''' Zapis_dla_98BBX call.
    ''' </summary>
    Dim forw
    Dim Time As String
    ''' <summary>
    ''' Opened by each handler only to read the helper's EMF output, then closed.
    ''' </summary>
    Dim fs As FileStream
    Private Sub BX_Wyniki_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim IdProcesu As Integer
        Time = Now
        Me.Text = "Blachprofil 2"
        ' The first value is -2 here and in tbrKoment_Click, -1 for print, 1 for print with device
        ' choice and 2 for EMF save; the two paths always follow in the order Pla1.wyd, Pla.wyd.
        FileOpen(1, Application.StartupPath & "\W_KK.txt", OpenMode.Output)
        Print(1, "-2, 1.0, 0.5, 0.9", vbCrLf)
        Print(1, (Application.StartupPath & "\Pla1.wyd"), vbCrLf)
        Print(1, (Application.StartupPath & "\Pla.wyd"), vbCrLf)
        FileClose(1)
        ' Must run before the sizing below, because it leaves the final drawing position in Akty.
        Zapis_dla_98BBX()
        ' Akty is scaled by 4.8, so an Akty of 131.6 gives a height of about 632 pixels.
        PictureBox1.Height = Akty * 4.8
        ' The form is widened to fit: 820 + 19 + 30 = 869 with the designer's scroll bar width,
        ' and the bar sits at x = 835.
        PictureBox1.Width = 700 + 120
        Me.Width = PictureBox1.Width + VScrollBar1.Width + 30
        ' A negative minimum lets the scroll handler place the picture top at the toolbar height,
        ' just below the toolbar, when the bar is at its start.
        VScrollBar1.Minimum = CInt(0 - ToolStrip1.Height)
        ' The maximum is the part of the picture taller than the space below its top, so the
        ' lowest scroll position shows its bottom edge.
        VScrollBar1.Maximum = CInt(PictureBox1.Height - (Me.Height - PictureBox1.Top))
        VScrollBar1.Left = PictureBox1.Width + 15
        Clipboard.Clear()
        ' Shell with Wait True blocks until the helper exits or 10000 ms pass, and the EMF is read
        ' after it returns only if the helper finished in time and the file exists.
        IdProcesu = Shell("""" & Application.StartupPath & "\W98_PRT.exe"" """ & Application.StartupPath & "\W_KK.txt""", AppWinStyle.Hide, True, 10000)
        If IdProcesu = 0 AndAlso File.Exists(Application.StartupPath & "\$a1.emf") Then
            fs = New FileStream(Application.StartupPath & "\$a1.emf", FileMode.Open, FileAccess.Read)
            Try
                PictureBox1.Image = System.Drawing.Image.FromStream(New MemoryStream(New BinaryReader(fs).ReadBytes(CInt(fs.Length))))
            Finally
                fs.Close()
            End Try
        End If
    End Sub
    Private Sub Zapis_dla_98BBX()
        Dim i
        Dim txt2 As String
        ' Starting position; both branches below reset it to 73.6 before the running layout
        ' begins.
        Akty = 25
        txt2 = " L/"
        ' Szuka 1 to 3 show percentages to one decimal, others as whole numbers: 0.8734 gives
        ' "87.3" or "87".
        Select Case Szuka
            Case 1, 2, 3
                forw = "###0.0"
            Case Else
                forw = "###0"
        End Select

        ' Ugie 1, 2, 3 append 150, 200, 300; any other value leaves the text as " L/".
        Select Case Ugie
            Case 1 : txt2 = txt2 & "150"
            Case 2 : txt2 = txt2 & "200"
            Case 3 : txt2 = txt2 & "300"
        End Select
        ' Both files get the Glowka header; Pla.wyd is closed after it, while Pla1.wyd stays open
        ' as kan and receives everything written below.
        For i = 1 To 2
            If i = 1 Then
                kan = New StreamWriter(Application.StartupPath & "\Pla.wyd", False, System.Text.Encoding.Unicode)
            Else
                kan = New StreamWriter(Application.StartupPath & "\Pla1.wyd", False, System.Text.Encoding.Unicode)
            End If
            Glowka()
            If i = 1 Then kan.Close()
        Next

        ' Text entries are written as pairs: a numeric line whose second coordinate is the
        ' vertical position, followed by the text to draw.
        kan.WriteLine("18,1")
        ' Schema picks the scheme picture and where it goes; any other value writes no picture
        ' entry.
        Select Case Schema
            Case 0
                kan.WriteLine("5,5.,18.0,38.5,12.9")
                kan.WriteLine(Application.StartupPath & "\1cmod.bmp")
            Case 1
                kan.WriteLine("5,5.,18.0,70.7,12.9")
                kan.WriteLine(Application.StartupPath & "\2b.bmp")
            Case 2
                kan.WriteLine("5,5.,18.0,103.2,12.9")
                kan.WriteLine(Application.StartupPath & "\3b.bmp")
        End Select
        ' Span labels over the scheme are written only for Szuka 1 to 3: two spans when
        ' Liczba_przes is 2 or 3, and a third label when it is exactly 3.
        Select Case Szuka
            Case 1, 2, 3
                If Liczba_przes > 1 Then
                    kan.WriteLine("3,130.,30.,4,3.,5.,1.,0.,0,0,0,700,5")
                    kan.WriteLine("L")
                    kan.WriteLine("3,,@1,4,2.5,4,1.,0.,0,0,0,700,5")
                    kan.WriteLine("1")
                    kan.WriteLine("3,,@-1,4,3.,5.,1.,0.,0,0,0,700,5")
                    kan.WriteLine(" = L")
                    kan.WriteLine("3,,@1,4,2.5,4,1.,0.,0,0,0,700,5")
                    kan.WriteLine("2")
                End If
                If Liczba_przes = 3 Then
                    kan.WriteLine("3,,@-1,4,3.,5.,1.,0.,0,0,0,700,5")
                    kan.WriteLine(" = L")
                    kan.WriteLine("3,,@1,4,2.5,4,1.,0.,0,0,0,700,5")
                    kan.WriteLine("3")
                End If
        End Select

        ' Below 10 a single length is shown; otherwise one length per span at x = 5, 50 and 95.
        ' The load lines are the same in both branches.
        If Szuka < 10 Then 'PLA
            kan.WriteLine("3,5.,41.0,1,3.0,5.5,1.,0.,0,0,0,700,5")
            ' LSt is divided by 1000 and printed with three decimals, so 4500 becomes "4.500 m".
            kan.WriteLine("L = " & Format(LSt(1) / 1000, "##0.000") & " m")
            kan.WriteLine("3,5.,45.8,1,1.7,3.2,1.,0.,0,1,0,400,5")
            kan.WriteLine(Msgtxt(34) & ":")
            kan.WriteLine("3,5.,49.6,1,1.7,3.2,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(4) & Format(Obc_ob, "##0.00") & " kN/m")
            kan.WriteLine("3,@0.3,@-1.1,1,1.6,2.5,1.,0.,0,0,0,400,5")
            kan.WriteLine("2")
            kan.WriteLine("3,5.,54.4,1,1.7,3.2,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(5) & Format(Obc_ch, "##0.00") & " kN/m")
            kan.WriteLine("3,@0.3,@-1.1,1,1.6,2.5,1.,0.,0,0,0,400,5")
            kan.WriteLine("2")
            kan.WriteLine("3,5.,59.2,1,1.7,3.2,1.,0.,0,1,0,400,5")
            kan.WriteLine(Msgtxt(35) & ":")
            kan.WriteLine("3,5.,64.,1,1.7,3.2,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(4) & Format(Ssa_ob, "##0.00") & " kN/m")
            kan.WriteLine("3,@0.3,@-1.1,1,1.6,2.5,1.,0.,0,0,0,400,5")
            kan.WriteLine("2")
            kan.WriteLine("3,5.,68.8,1,1.7,3.2,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(5) & Format(Ssa_ch, "##0.00") & " kN/m")
            kan.WriteLine("3,@0.3,@-1.1,1,1.6,2.5,1.,0.,0,0,0,400,5")
            kan.WriteLine("2")
            Akty = 73.6
        Else
            ' With Liczba_przes 1 the label is L; with more spans it becomes L1, followed by L2
            ' and L3.
            If Liczba_przes = 1 Then
                kan.WriteLine("3,5.,41.0,1,3.0,5.5,1.,0.,0,0,0,700,5")
                kan.WriteLine("L = " & Format(LSt(1) / 1000, "##0.000") & " m")
            Else
                kan.WriteLine("3,5.,41.0,1,3.0,5.5,1.,0.,0,0,0,700,5")
                kan.WriteLine("L1 = " & Format(LSt(1) / 1000, "##0.000") & " m")
            End If
            If Liczba_przes > 1 Then
                kan.WriteLine("3,50.,41.0,1,3.0,5.5,1.,0.,0,0,0,700,5")
                kan.WriteLine("L2 = " & Format(LSt(2) / 1000, "##0.000") & " m")
            End If
            If Liczba_przes > 2 Then
                kan.WriteLine("3,95.,41.0,1,3.0,5.5,1.,0.,0,0,0,700,5")
                kan.WriteLine("L3 = " & Format(LSt(3) / 1000, "##0.000") & " m")
            End If
            kan.WriteLine("3,5.,45.8,1,1.7,3.2,1.,0.,0,1,0,400,5")
            kan.WriteLine(Msgtxt(34) & ":")
            kan.WriteLine("3,5.,49.6,1,1.7,3.2,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(4) & Format(Obc_ob, "##0.00") & " kN/m")
            kan.WriteLine("3,@0.3,@-1.1,1,1.6,2.5,1.,0.,0,0,0,400,5")
            kan.WriteLine("2")
            kan.WriteLine("3,5.,54.4,1,1.7,3.2,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(5) & Format(Obc_ch, "##0.00") & " kN/m")
            kan.WriteLine("3,@0.3,@-1.1,1,1.6,2.5,1.,0.,0,0,0,400,5")
            kan.WriteLine("2")
            kan.WriteLine("3,5.,59.2,1,1.7,3.2,1.,0.,0,1,0,400,5")
            kan.WriteLine(Msgtxt(35) & ":")
            kan.WriteLine("3,5.,64.,1,1.7,3.2,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(4) & Format(Ssa_ob, "##0.00") & " kN/m")
            kan.WriteLine("3,@0.3,@-1.1,1,1.6,2.5,1.,0.,0,0,0,400,5")
            kan.WriteLine("2")
            kan.WriteLine("3,5.,68.8,1,1.7,3.2,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(5) & Format(Ssa_ch, "##0.00") & " kN/m")
            kan.WriteLine("3,@0.3,@-1.1,1,1.6,2.5,1.,0.,0,0,0,400,5")
            kan.WriteLine("2")
            Akty = 73.6
        End If

        ' From here every entry uses the running Akty and adds a 4.8 step, so optional lines push
        ' later lines down instead of overlapping them.
        kan.WriteLine("3,5.," & NaszFor(Akty, "###.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
        kan.WriteLine(Msgtxt(8) & txt2)
        Akty = Akty + 4.8

        ' The extra line appears only for Schema 1 and 2; Schema 0 skips it and its step.
        If Schema = 1 Or Schema = 2 Then
            kan.WriteLine("3,5.," & NaszFor(Akty, "###.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(9))
            Akty = Akty + 4.8
        End If
        kan.WriteLine("3,5.," & NaszFor(Akty, "###.0") & ",1,1.75,3.4,1.,0.,0,0,0,700,5")
        ' Stal is indexed one past B2WybStaL.
        kan.WriteLine(Msgtxt(23) & ":  " & Ident & "  t = " & Format(Wybr_t, "0.00") & " mm" & "  " & Msgtxt(32) & ": " & Stal(B2WybStaL + 1))
        Akty = Akty + 4.8

        ' Adding 5 on each side of the heading gives it extra space: from 88.0 the heading sits at
        ' 93.0 and the next line at 98.0.
        Akty = Akty + 5
        kan.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,3.,5.1,1.,0.,0,0,0,700,5")
        kan.WriteLine(Msgtxt(10))
        Akty = Akty + 5

        ' Utilisation lines are written only for Szuka 1, 2, 3, 30 or 300; they take five 4.8
        ' steps, moving 98.0 to 122.0.
        Select Case Szuka
            Case 1, 2, 3, 30, 300

                kan.WriteLine("3,5.," & NaszFor(Akty, "###0.0") & ",1,1.7,3.2,1.,0.,0,1,0,400,5")
                kan.WriteLine(Msgtxt(34) & ":")
                Akty = Akty + 4.8
                kan.WriteLine("3,10.," & NaszFor(Akty, "###0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
                kan.WriteLine(Msgtxt(17) & Msgtxt(18) & "   " & Format(100 * WykorzW(1), forw) & "%")
                Akty = Akty + 4.8
                kan.WriteLine("3,10.," & NaszFor(Akty, "###0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
                kan.WriteLine(Msgtxt(17) & Msgtxt(19) & "   " & Format(100 * WykorzU(1), forw) & "%")
                Akty = Akty + 4.8
                kan.WriteLine("3,5.," & NaszFor(Akty, "###0.0") & ",1,1.7,3.2,1.,0.,0,1,0,400,5")
                kan.WriteLine(Msgtxt(35) & ":")
                Akty = Akty + 4.8
                kan.WriteLine("3,10.," & NaszFor(Akty, "###0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
                kan.WriteLine(Msgtxt(17) & Msgtxt(18) & "   " & Format(100 * WykorzW(2), forw) & "%")
                Akty = Akty + 4.8
                kan.WriteLine("3,10.," & NaszFor(Akty, "###0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
                kan.WriteLine(Msgtxt(17) & Msgtxt(19) & "   " & Format(100 * WykorzU(2), forw) & "%")
        End Select
        ' This step is added whether or not the utilisation block was written.
        Akty = Akty + 4.8

        '===================='p'=
        If Szuka = 1 Then
            ' A non-positive Dobrynr adds one message line for Szuka 1 (Msgtxt(27)) or Szuka 2
            ' (Msgtxt(26)).
            If Dobrynr <= 0 Then
                kan.WriteLine("3,5.," & NaszFor(Akty, "###0.0") & ",1,1.7,3.2,1.,0.,0,0,0,700,5")
                kan.WriteLine(Msgtxt(27))
                Akty = Akty + 4.8
            End If
        End If
        If Szuka = 2 Then
            If Dobrynr <= 0 Then
                kan.WriteLine("3,5.," & NaszFor(Akty, "###0.0") & ",1,1.7,3.2,1.,0.,0,0,0,700,5")
                kan.WriteLine(Msgtxt(26))
                Akty = Akty + 4.8
            End If
        End If
        ' Pla1.wyd is closed only after Nozka, so the helper must not start before this sub
        ' returns.
        Nozka()
        kan.Close()
    End Sub

    ''' <summary>
    ''' Closing hides the dialog and returns from ShowDialog; disposing it here, inside its own
    ''' modal loop, left the main form disabled under Mono.
    ''' </summary>
    Private Sub tbrWroc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrWroc.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same sequence as on load, except the action value is -1 and the clipboard is not cleared.
    ''' </summary>
    Private Sub tbrDrukuj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrDrukuj.Click
        Dim IdProcesu As Integer
        FileOpen(1, Application.StartupPath & "\W_KK.txt", OpenMode.Output)
        Print(1, "-1, 1.0, 0.5, 0.9", vbCrLf)
        Print(1, (Application.StartupPath & "\Pla1.wyd"), vbCrLf)
        Print(1, (Application.StartupPath & "\Pla.wyd"), vbCrLf)
        FileClose(1)
        Zapis_dla_98BBX()
        IdProcesu = Shell("""" & Application.StartupPath & "\W98_prt.exe"" """ & Application.StartupPath & "\W_KK.txt""", AppWinStyle.Hide, True, 10000)
        If IdProcesu <> 0 Then Exit Sub
        fs = New FileStream(Application.StartupPath & "\$a1.emf", FileMode.Open, FileAccess.Read)
        Dim stary As System.Drawing.Image = PictureBox1.Image
        Try
            PictureBox1.Image = System.Drawing.Image.FromStream(New MemoryStream(New BinaryReader(fs).ReadBytes(CInt(fs.Length))))
        Finally
            fs.Close()
        End Try
        If stary IsNot Nothing Then stary.Dispose()
        '==================================
    End Sub

    Private Sub tbrExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrExit.Click
        Me.Close()
        Kasety.Koniec_K = 0
        Kasety.Close()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same sequence as printing, with action value 2.
    ''' </summary>
    Private Sub tbrZapiszEMF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrZapiszEMF.Click
        Dim IdProcesu As Integer
        FileOpen(1, Application.StartupPath & "\W_KK.txt", OpenMode.Output)
        Print(1, "2, 1.0, 0.5, 0.9", vbCrLf)
        Print(1, (Application.StartupPath & "\Pla1.wyd"), vbCrLf)
        Print(1, (Application.StartupPath & "\Pla.wyd"), vbCrLf)
        FileClose(1)
        Zapis_dla_98BBX()
        IdProcesu = Shell("""" & Application.StartupPath & "\W98_prt.exe"" """ & Application.StartupPath & "\W_KK.txt""", AppWinStyle.Hide, True, 10000)
        If IdProcesu <> 0 Then Exit Sub
        fs = New FileStream(Application.StartupPath & "\$a1.emf", FileMode.Open, FileAccess.Read)
        Dim stary As System.Drawing.Image = PictureBox1.Image
        Try
            PictureBox1.Image = System.Drawing.Image.FromStream(New MemoryStream(New BinaryReader(fs).ReadBytes(CInt(fs.Length))))
        Finally
            fs.Close()
        End Try
        If stary IsNot Nothing Then stary.Dispose()
    End Sub

    ''' <summary>
    ''' The title dialog is modal, so the configuration is saved and the drawing rebuilt only after
    ''' the user closes it.
    ''' </summary>
    Private Sub tbrKoment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrKoment.Click
        Dim IdProcesu As Integer
        IXREREN_Pla_Tytul.ShowDialog()
        Zapisz_cfg()
        FileOpen(1, Application.StartupPath & "\W_KK.txt", OpenMode.Output)
        Print(1, "-2, 1.0, 0.5, 0.9", vbCrLf)
        Print(1, (Application.StartupPath & "\Pla1.wyd"), vbCrLf)
        Print(1, (Application.StartupPath & "\Pla.wyd"), vbCrLf)
        FileClose(1)
        Zapis_dla_98BBX()
        Clipboard.Clear()
        IdProcesu = Shell("""" & Application.StartupPath & "\W98_PRT.exe"" """ & Application.StartupPath & "\W_KK.txt""", AppWinStyle.Hide, True, 10000)
        If IdProcesu <> 0 Then Exit Sub
        fs = New FileStream(Application.StartupPath & "\$a1.emf", FileMode.Open, FileAccess.Read)
        Dim stary As System.Drawing.Image = PictureBox1.Image
        Try
            PictureBox1.Image = System.Drawing.Image.FromStream(New MemoryStream(New BinaryReader(fs).ReadBytes(CInt(fs.Length))))
        Finally
            fs.Close()
        End Try
        If stary IsNot Nothing Then stary.Dispose()
    End Sub

    ''' <summary>
    ''' Same sequence as printing, with action value 1.
    ''' </summary>
    Private Sub tbrDrukujw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrDrukujw.Click
        Dim IdProcesu As Integer
        FileOpen(1, Application.StartupPath & "\W_KK.txt", OpenMode.Output)
        Print(1, "1, 1.0, 0.5, 0.9", vbCrLf)
        Print(1, (Application.StartupPath & "\Pla1.wyd"), vbCrLf)
        Print(1, (Application.StartupPath & "\Pla.wyd"), vbCrLf)
        FileClose(1)
        Zapis_dla_98BBX()
        IdProcesu = Shell("""" & Application.StartupPath & "\W98_prt.exe"" """ & Application.StartupPath & "\W_KK.txt""", AppWinStyle.Hide, True, 10000)
        If IdProcesu <> 0 Then Exit Sub
        fs = New FileStream(Application.StartupPath & "\$a1.emf", FileMode.Open, FileAccess.Read)
        Dim stary As System.Drawing.Image = PictureBox1.Image
        Try
            PictureBox1.Image = System.Drawing.Image.FromStream(New MemoryStream(New BinaryReader(fs).ReadBytes(CInt(fs.Length))))
        Finally
            fs.Close()
        End Try
        If stary IsNot Nothing Then stary.Dispose()
    End Sub

    Private Sub VScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll
        ' The picture top is the negative of the scroll value, so the value range set on load
        ' bounds how far the picture can move.
        PictureBox1.Top = 0 - VScrollBar1.Value
    End Sub

End Class
