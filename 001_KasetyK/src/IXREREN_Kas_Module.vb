Option Strict Off
Option Explicit On
''' <summary>
''' Holds the program-wide state that the forms share, the settings file writer and reader, and the
''' loader for the message texts.
''' </summary>
Module IXREREN_Kas_Module
    Public kan As System.IO.StreamWriter
    Private rob As String, MsgCS As String, MsgCS1 As String, WyjscieSng As Boolean
    Private Krpr As Integer
    Private Declare Function GetTempPath Lib "kernel32" Alias "GetTempPathA" (ByVal nBufferLength As Integer, ByVal lpBuffer As String) As Integer
    Public Declare Function GetVersion Lib "kernel32" () As Long
    Private Declare Function WaitForSingleObject Lib "kernel32" (ByVal hHandle As IntPtr, ByVal dwMilliseconds As Integer) As Integer
    Private Declare Function OpenProcess Lib "kernel32" (ByVal dwAccess As Integer, ByVal fInherit As Integer, ByVal hObject As Integer) As IntPtr
    Private Declare Function CloseHandle Lib "kernel32" (ByVal hObject As IntPtr) As Integer
    Private idProg As Long
    Private iExit As Long
    ''' <summary>
    ''' Msgtxt(n) is line n, counted from 0, of the language file loaded by Czytaj_Msg. Fields
    ''' declared without As are Object under Option Strict Off.
    ''' </summary>
    Public Msgtxt(50) As Object, b_poza(50) As Boolean, Typ(50) As Object, bk(50) As Object, ZnalW(50) As Object, WykorzW(50) As Object, WykorzU(50) As Object, JminOK(50) As Object, JmaxOK(50) As Object, GOK(50) As Object, tOK(50) As Object, NazOK(50) As Object, ZnalW2(50) As Object, ZnalW3(50) As Object, NazOK2(50) As Object, NazOK3(50) As Object, bmax1(50) As Object, bmax2(50) As Object, bmax3(50) As Object, GOK_W(50) As Object, Liczba_przes, Ssa_ob, Ssa_ch, InfoL(50) As Object, DrukdodL1(50) As Object, IleMat(20) As Object, MatOK(50) As Object, MatOK2(50) As Object, MatOK3(50) As Object, Stal(4) As Object, StalWyb(4) As Object, Lista_blach(50) As Object, LSt(3) As Object, Ile_blach, ilekka, ilekka2, ilekka3, nrOK, nrOK2, nrOK3, Gwyb_w As Object, Kontynuacja As Boolean, Wyjscie_Czytaj_ekr As Boolean
    Public Const mm = " mm", kNm2 = " kN/m2", kGm2 = " kG/m2", cm4m = " cm4/m", kNm = " kN/m"
    Public MS(11) As Double, MD(10) As Double, RR(11) As Double, MD_CH(10) As Double, Lk(13) As Object, tk(6) As Object, T_VR(20) As Single, Akty As Single, Id2(4) As Object
    Public Fire_obl, TypWym, Nr_t, Wybr_t, DL14StyL, BP_SzerStyL, Nr_stali, typ_sta, i_ana
    Public robstr As String, pom As String, Krok As Integer, rowne_2 As Boolean, rowne_3 As Boolean
    Public Schema As Object, MetodaKT As Boolean, Larkusza As Object, B2WybStaL As Object, Dobrynr As Object

    ''' <summary>
    ''' Opens the process with only the SYNCHRONIZE right, which is what WaitForSingleObject needs.
    ''' It returns True unless the wait returns -1. The default of -1 milliseconds waits without a
    ''' time limit. The handle is closed afterwards.
    ''' </summary>
    Public Function WaitForProcess(taskId As Long, _
                                   Optional milliseconds As Long = -1) As Boolean

        Const SYNCHRONIZE = &H100000
        Dim hProc As IntPtr
        hProc = OpenProcess(SYNCHRONIZE, True, CInt(taskId))
        WaitForProcess = (WaitForSingleObject(hProc, milliseconds) <> -1)
        CloseHandle(hProc)

    End Function
    Function TemporaryDirectory() As String
        Static buffer As String
        Static length As Integer
        Static err As Integer

        ' GetTempPath returns how many characters it wrote, and Left$ keeps just that many.
        buffer = Space(261)
        length = GetTempPath(Len(buffer), buffer)
        TemporaryDirectory = Left$(buffer, length)
    End Function

    ''' <summary>
    ''' Formats with the pattern, then turns comma decimal separators into dots. For example, 2.5
    ''' with "0.00" under a comma locale becomes "2,50" and then "2.50", so the saved file does not
    ''' depend on the locale.
    ''' </summary>
    Function NaszFor(liczba As Single, A As String) As String
        rob = Format(liczba, A)
        NaszFor = Replace(rob, ",", ".")
    End Function
    ''' <summary>
    ''' Writes one setting per line, each ending with a text label, in exactly the order that
    ''' Czytaj_cfg reads them back. Changing the order or the number of fields in one routine
    ''' requires the same change in the other.
    ''' </summary>
    Sub Zapisz_cfg()

        FileOpen(1, Application.StartupPath + "\BP2Kas.cfg", OpenMode.Output)

        Print(1, Jezyk, "Język", vbCrLf)
        Print(1, Schema, "Schema", vbCrLf)
        Print(1, Format(L, "####0"), "rozp_L", vbCrLf)
        Print(1, NaszFor(b, "###0."), "b", vbCrLf)
        Print(1, NaszFor(Obc_ob, "###.000"), NaszFor(Obc_ch, "###.000"), "Parcie", vbCrLf)
        Print(1, NaszFor(Ssa_ob, "###.000"), NaszFor(Ssa_ch, "###.000"), "Ssanie", vbCrLf)
        Print(1, Ugie, "Ugiecie", vbCrLf)
        Print(1, TypWym, "Typ_Wym", vbCrLf)
        Print(1, Nr_t, "Nr_t", vbCrLf)
        Print(1, Nagl4, vbCrLf)
        Print(1, Nagl6, vbCrLf)
        Print(1, Fire_yes, NaszFor(Fire_lim, "0.00"), "Ppoz", vbCrLf)
        ' Nr_stali is saved as 2 when StalWyb(2) equals 1, and as 3 otherwise.
        If StalWyb(2) = 1 Then Nr_stali = 2 Else Nr_stali = 3
        Print(1, Nr_stali, "Wybrane_stale", vbCrLf)
        ' Writes three span lines, LSt(1) to LSt(3), each followed by its label and index.
        For i = 1 To 3
            Print(1, Format(LSt(i), "####0"), "rozpietosc L", Format(i, "#0"), vbCrLf)
        Next
        FileClose(1)

    End Sub


    Sub Czytaj_cfg()

        ' The language always comes from B2Main.cfg, read before BP2Kas.cfg.
        FileOpen(1, Application.StartupPath + "\B2Main.cfg", OpenMode.Input)
        Input(1, Jezyk)
        FileClose(1)

        FileOpen(1, Application.StartupPath + "\BP2Kas.cfg", OpenMode.Input)
        Try
        ' Skips the language line written by Zapisz_cfg, because the language was already read
        ' from B2Main.cfg.
        rob = LineInput(1)
        Input(1, Schema)
        ' Each robstr read consumes the trailing label of a line and throws it away.
        Input(1, robstr)
        ' Worked values: Schema 0, 1 and 2 give 1, 2 and 3. Schema 3 gives 4 minus 2, which is 2,
        ' and Schema 4 gives 3.
        Liczba_przes = Schema + 1
        If Liczba_przes > 3 Then Liczba_przes = Liczba_przes - 2
        Input(1, L)
        Input(1, robstr)
        Input(1, b)
        Input(1, robstr)
        Input(1, Obc_ob)
        Input(1, Obc_ch)
        Input(1, robstr)
        Input(1, Ssa_ob)
        Input(1, Ssa_ch)
        Input(1, robstr)
        Input(1, Ugie)
        Input(1, robstr)
        Input(1, TypWym)
        Input(1, robstr)
        Input(1, Nr_t)
        Input(1, robstr)
        Nagl4 = LineInput(1).Trim()
        Nagl6 = LineInput(1).Trim()
        ' Fire_yes and Fire_lim share one line, as Zapisz_cfg writes them.
        Input(1, Fire_yes)
        Input(1, Fire_lim)
        Input(1, robstr)
        Input(1, Nr_stali)
        Input(1, robstr)
        For i = 1 To 3
            Input(1, LSt(i))
            Input(1, robstr)
        Next
        Finally
            FileClose(1)
        End Try
    End Sub
    ''' <summary>
    ''' A Jezyk above 2 falls back to 1. A negative value matches no case and leaves Msgtxt
    ''' unchanged. Each case reads its whole text file, one message per line.
    ''' </summary>
    Sub Czytaj_Msg()
        If Jezyk > 2 Then Jezyk = 1

        Dim tab0() As String, tab1() As String, tab2() As String

        Select Case Jezyk
            Case 0
                tab0 = System.IO.File.ReadAllLines(Application.StartupPath + "\B2_Kaspl.txt")
                Msgtxt = tab0

            Case 1
                tab1 = System.IO.File.ReadAllLines(Application.StartupPath + "\B2_Kasgb.txt")
                Msgtxt = tab1

            Case 2
                tab2 = System.IO.File.ReadAllLines(Application.StartupPath + "\B2_Kasro.txt")
                Msgtxt = tab2
        End Select
    End Sub
End Module
