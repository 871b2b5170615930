''' <summary>
''' State and helpers of task 0 (trapezoidal sheets I). The first block holds the names that 003's
''' BP_Module also declares, with the same types; the rest are the names the forms of this part
''' share. P1S is the program folder, the root of the sheet tables.
''' </summary>
Module IXREREN_Bla_Module
    ' Nazwy jak w BP_Module (część 003)
    Public Wersja As String
    Public Wybr_blacha As Integer, Nr_wybr_blachy As Integer, StalBla(34) As Integer, WspolCwla(5) As Single
    Public P1S As String = Application.StartupPath, P4S As String, Nazwa As String
    Public TypSt As Integer, Zakl As Integer, A_ram As Integer, Nuc(2) As Single, Muc As Single, Quc As Single
    Public Nos_lacz As Single, Grubot As Single, Ile_wkr As Integer, Ile_wkr2 As Integer, Nr_podp As Integer
    Public Nr_prze_edy1 As Integer, NrParam As Integer, Nazwa_profilu As String, NazwaWkr As String, Robident As String

    ' Nazwy części 002
    ''' <summary>
    ''' Set by the data and results forms when they close: 0 ends the program, 1 shows the calling
    ''' form again.
    ''' </summary>
    Public KoniecG As Integer
    Public Firma As String, Gwyb As Single, Znalez As Integer
    Public WykorzWW As Single, WykorzUU As Single, MsgtxtBle(10) As String, bmax(50) As Single
    ''' <summary>
    ''' One block of a sheet table: TabW(thickness, span) holds the resistance, Tabugie(Ugie,
    ''' thickness, span) the loads giving L/150, L/200 and L/300. TabWR (with IXREREN_Kas_Rama's
    ''' TabugieR) holds the block of the next support width.
    ''' </summary>
    Public TabW(13, 39) As Single, Tabugie(3, 13, 39) As Single, TabWR(13, 39) As Single
    Public Spraw_B As Boolean, Spraw_Bost As Boolean
    ''' <summary>
    ''' The length of span i, as 003's BP_Module holds it for IXREREN_DL64's joint limits: every
    ''' span of task 0 is L long.
    ''' </summary>
    Public ReadOnly Property Lbw(ByVal i As Integer) As Integer
        Get
            Return L
        End Get
    End Property

    ''' <summary>
    ''' Longest sheet that is delivered, and the accepted support widths, in mm.
    ''' </summary>
    Private Const Dlug_max As Single = 12000, bmin_pod As Single = 40, bmax_pod As Single = 400

    ' Przewinięcie pliku nr 1 o Ile_rek wierszy
    Sub Przewin(ByVal Ile_rek As Integer)
        Dim i As Integer
        Dim Wzm As String

        For i = 1 To Ile_rek
            Wzm = LineInput(1)
        Next i
    End Sub

    ''' <summary>
    ''' Interpolates between the table spans Lk(Nr_Lk) = LkataL (value Liczba1) and the shorter one
    ''' before it (value Liczba2), at the span L. The tables step by Krok, read from their header.
    ''' Example: 2.0 at 3000 mm and 2.6 at 2500 mm with Krok 500 and L = 2800 give 2.24.
    ''' </summary>
    Function InterpoL(ByVal Liczba1 As Single, ByVal Liczba2 As Single, ByVal LkataL As Integer, ByVal Nr_Lk As Integer) As Single
        If Nr_Lk = 1 Then
            InterpoL = Liczba1
        Else
            InterpoL = Liczba1 + (LkataL - L) * (Liczba2 - Liczba1) / Krok
        End If
    End Function

    ''' <summary>
    ''' Interpolates between the values at the support widths bk(Nr_bk) (Liczba1) and
    ''' bk(Nr_bk + 1) (Liczba2) at the width b.
    ''' </summary>
    Function InterpoB(ByVal Liczba1 As Single, ByVal Liczba2 As Single, ByVal Nr_bk As Integer) As Single
        Dim Wi As Double

        Wi = (b - bk(Nr_bk)) / (bk(Nr_bk + 1) - bk(Nr_bk))
        InterpoB = Liczba1 + Wi * (Liczba2 - Liczba1)
    End Function

    ''' <summary>
    ''' Clears Kontynuacja when a sheet of the chosen scheme would be longer than Dlug_max (one span
    ''' for schemes 0, 3 and 4, two or three spans for schemes 1 and 2), or when the support width
    ''' of schemes 1 and 2 lies outside bmin_pod..bmax_pod. It leaves Kontynuacja as it is otherwise.
    ''' </summary>
    Sub Sprawdz_dlug()
        Dim Dlug As Single

        Select Case KodPrzes
            Case 1
                Dlug = 2 * L
            Case 2
                Dlug = 3 * L
            Case Else
                Dlug = L
        End Select
        If Dlug > Dlug_max Then Kontynuacja = False

        If KodPrzes = 1 Or KodPrzes = 2 Then
            If b < bmin_pod Or b > bmax_pod Then Kontynuacja = False
        End If
    End Sub

    ''' <summary>
    ''' Number of the table (9 + sheet number in Naz_Bla.txt) of the lap-catalogue sheet Nr_zakl,
    ''' found by its name in Naz_BlaZ.txt; 0 when Naz_Bla.txt has no such name.
    ''' </summary>
    Function Naz_Tab(ByVal Nr_zakl As Integer) As Integer
        Dim NazwyZ(), Nazwy() As String

        NazwyZ = System.IO.File.ReadAllLines(Application.StartupPath & "\Naz_BlaZ.txt")
        Nazwy = System.IO.File.ReadAllLines(Application.StartupPath & "\Naz_Bla.txt")
        Naz_Tab = 0
        For i = 1 To Nazwy.Length
            If Trim(Nazwy(i - 1)) = Trim(NazwyZ(Nr_zakl - 1)) Then
                Naz_Tab = 9 + i
                Exit For
            End If
        Next i
    End Function

    ''' <summary>
    ''' Writes the report header into BP1.wyd (closed afterwards) and into BP.wyd, which stays open
    ''' on kan for the body; the caller ends it with Nozka_WL and closes kan.
    ''' </summary>
    Sub Glowka_WL()
        Dim vv As Integer

        For vv = 1 To 2
            If vv = 1 Then
                kan = New IO.StreamWriter(P1S & "\BP1.wyd", False, System.Text.Encoding.Unicode)
            Else
                kan = New IO.StreamWriter(P1S & "\BP.wyd", False, System.Text.Encoding.Unicode)
            End If
            Glowka()
            If vv = 1 Then kan.Close()
        Next vv
    End Sub

    ''' <summary>
    ''' Writes Litery as a subscript after the last text on kan and returns to the line.
    ''' </summary>
    Sub IndexL_WL(ByVal Litery As String)
        kan.WriteLine("3,,@1.,1,1.37,2.6,1.,0.,0,0,0,400,5")
        kan.WriteLine(Litery)
        kan.WriteLine("3,,@-1.,1,0.5,2.6,1.,0.,0,0,0,400,5")
        kan.WriteLine(" ")
    End Sub

    ''' <summary>
    ''' Writes the footer below Akty on kan; kan stays open.
    ''' </summary>
    Sub Nozka_WL()
        Nozka()
    End Sub
End Module
