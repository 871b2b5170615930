Module Glow_mod

    Public Jezyk, Zad, Produkt As Integer
    Public StalW(4) As Single
    Public L, b, Obc_ob, Obc_ch, g_g, Fire_lim As Single
    Public KodPrzes, Ugie, Dodaj_cwl, Fire_yes, Szuka, Wybr_bl, Wybr_tnr As Integer
    Public Pozytyw, WyjscieSng As Boolean
    ''' <summary>
    ''' Hold the two title lines that Glowka writes to the plot file and that the title dialog
    ''' edits.
    ''' </summary>
    Public Nagl4, Nagl6, Ident As String


    ''' <summary>
    ''' Converts typed text to a Single by swapping each comma or point to match the decimal
    ''' separator of the current culture. On a comma culture, "2.5" becomes "2,5" and returns 2.5.
    ''' Empty text, or text CSng rejects (error 13), returns 0 and sets WyjscieSng to False. Any
    ''' other error shows a message and also returns 0.
    ''' </summary>
    Function CzytajSng(ByVal Txt As String) As Single
        'funkcja sprawdza i domyślnie wczytuje liczbę
        On Error GoTo errors
        Dim i As Integer
        Dim amerykanski As Integer
        Dim decimal_sep As String
        ' Formatting 1.2 gives "1.2" or "1,2", so the second character is the culture's separator.
        decimal_sep = Format(1.2, "#.#")
        If Mid(decimal_sep, 2, 1) = "." Then
            amerykanski = 0
        Else
            amerykanski = 1
        End If

        If Txt = "" Or decimal_sep = " " Then
            CzytajSng = 0
            WyjscieSng = False
            Exit Function
        End If
        For i = 1 To Len(Txt)
            Select Case amerykanski
                Case 0
                    If Mid(Txt, i, 1) = "," Then Mid(Txt, i, 1) = "."
                Case 1
                    If Mid(Txt, i, 1) = "." Then Mid(Txt, i, 1) = ","
            End Select
        Next
        ' Return leaves before the errors label, so a successful conversion never reaches the
        ' handler.
        Return CSng(Txt)
errors:
        Select Case Err.Number
            Case 13
                CzytajSng = 0
                WyjscieSng = False
            Case Else
                MsgBox(decimal_sep & " " & Format(Err), MsgBoxStyle.Exclamation, "KASETY")
        End Select
        Exit Function
    End Function

    Public Sub Glowka()

        ' The kan writer must already be open. Each record starts with a code and comma-separated
        ' values, and every record starting with 3 is followed by its text line.
        kan.WriteLine("14,178.,0.,0,1")
        kan.WriteLine("14,178.,0.,1,1")
        kan.WriteLine("14,178.,$0.,0,1")
        kan.WriteLine("14,178.,$-0.1,0")
        kan.WriteLine("14, 0.,0.,0")
        kan.WriteLine("14,177.,0.,1")
        kan.WriteLine("14,177.,17.,1")
        kan.WriteLine("14,0.,17.,1")
        kan.WriteLine("14,0.,0.,1")
        kan.WriteLine("14,143.,17.,0")
        kan.WriteLine("14,143.,0.,1")
        kan.WriteLine("5,2.,2.5,35.0,10.0")
        ' The logo is read from logo.bmp next to the executable and follows the code 5 record.
        kan.WriteLine(System.Windows.Forms.Application.StartupPath & "\logo.bmp")
        kan.WriteLine("3,38.,6.0,1,2.5,4.5,1.,0.0,0,0,0,700,5")
        kan.WriteLine(Nagl4)

        kan.WriteLine("3,38.,12.,1,1.8,4.0,1.,0.0,0,0,0,700,5")
        kan.WriteLine(Nagl6)

        kan.WriteLine("3,144.5,7.5,1,1.6,3.5,1.,0.,0,0,0,400,5")
        Dim ST As String
        ' Drops the seconds from TimeString, so "14:05:37" becomes "14:05".
        ST = Mid(TimeString, 1, Len(TimeString) - 3)
        kan.WriteLine(Format(Now, "dd/MM/yy") & "   " & ST)
        kan.WriteLine("3,145.,12.,1,1.5,3.2,1.,0.,0,0,0,400,5")
        kan.WriteLine("ver. 2.5.0")
    End Sub

    Public Sub Nozka()
        ' Akty is advanced by 4 and stays advanced, and every footer position depends on it. With
        ' Akty 100, the text goes at 104, the closed rectangle from x 2 to 168 spans 100 to 106,
        ' and the last text goes at 116.
        Akty = Akty + 4
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.2,1.,0.,0,0,0,400,5")
        kan.WriteLine(Msgtxt(21))
        kan.WriteLine("1,2.," & NaszFor(Akty - 4, "###0.0") & ",0,1")
        kan.WriteLine("1,168.," & NaszFor(Akty - 4, "###0.0") & ",1,1")
        kan.WriteLine("1,168.," & NaszFor(Akty + 2, "###0.0") & ",1,1")
        kan.WriteLine("1,2.," & NaszFor(Akty + 2, "###0.0") & ",1,1")
        kan.WriteLine("1,2.," & NaszFor(Akty - 4, "###0.0") & ",1,1")
        kan.WriteLine("3,10.," & NaszFor(Akty + 12, "##0.0") & ",1,1.5,3.5,1.,0.,0,0,0,400,5")
        kan.WriteLine(" ")
    End Sub

    Sub Zapisz_Jezyk()
        ' Overwrites B2Main.cfg in the startup folder through file number 1, which must not
        ' already be open. The file holds the language, the task and the product, one per line,
        ' each with a label, the three records that Glowne_Load reads back.
        FileOpen(1, Application.StartupPath & "\B2Main.cfg", OpenMode.Output)
        Print(1, Format(Jezyk, "#0") & "   Jezyk" & vbCrLf)
        Print(1, Format(Zad, "#0") & "     Zadanie" & vbCrLf)
        Print(1, Format(Produkt, "#0") & "   Produkt" & vbCrLf)
        FileClose(1)
    End Sub


End Module
