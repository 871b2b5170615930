''' <summary>
''' Draws a chart in memory on a 945×320 bitmap, saves it beside the executable as Wykres.bmp and
''' Wykres.png, and closes the form, all inside the Load handler. SkalaU first turns the largest
''' values in the module-level result arrays into pixel scales. Load then draws, for each segment,
''' polylines from MG_UGP (brown) and MG_MPP (red and blue), shifting each segment's positions by
''' Wspol_W. The shared Graphics field Wykres points at the bitmap while drawing and at the form
''' surface during Paint. FormClosed frees the pens, font and bitmaps created in Load.
''' </summary>
Public Class BP72_Wykres
    Dim Wykres, Wezly As System.Drawing.Graphics        ' Wykres z podziałką
    Dim WykresVirt As Bitmap                            ' Wykres bez podziałki (widok wstępny)
    Dim WezlyVirt As Bitmap                             ' Pomocniczy obrazek z numeracją węzłów
    Dim Pisak1 As Pen, Pisak2 As Pen, Pisak3 As Pen, Pisak4 As Pen
    ''' <summary>
    ''' Pixels per data unit, set by SkalaU; SkalQ is always half of SkalM.
    ''' </summary>
    Dim SkalM, SkalQ, SkalU, SkalX As Single            ' Parametry skalowania
    Dim Cyfry As Font

    Public Sub New()
        ' Ta wywołana przez Projektanta metoda jest niezbędna dla programu Windows Form Designer
        ' Po wywołaniu funkcji InitializeComponent można dodawać wszelkie konieczne instrukcje dotyczące inicjowania o.
        InitializeComponent()
    End Sub
    '==========================================================================================
    '
    ' Procedura tworzy wykres dla bieżącego stanu wewnętrznego modułu BP63 i zapisuje go do plików
    '
    '==========================================================================================
    Private Sub BP72_Wykres_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim I, L4 As Integer
        Dim X1, X1D, Y2, Y2D, Y3, Y3D, Y3DD As Single

        ' Drawing happens only on this bitmap; Paint copies it to the form at offset (10,65).
        WykresVirt = New Bitmap(945, 320, System.Drawing.Imaging.PixelFormat.Format24bppRgb)
        WezlyVirt = New Bitmap(945, 19, System.Drawing.Imaging.PixelFormat.Format24bppRgb)

        Pisak1 = New Pen(Color.Black, 1)                                                          ' Narysowanie podziałki węzłów

        Pisak2 = New Pen(Color.Brown, 3)                                                          ' Właściwe pisaki
        Pisak3 = New Pen(Color.Red, 2)
        Pisak4 = New Pen(Color.Blue, 1)

        Cyfry = New Font("Arial", 10, FontStyle.Regular)

        ' Old output files are removed before the Save calls below write new ones.
        If FileIO.FileSystem.FileExists(Application.StartupPath & "\" & "Wykres.bmp") Then Kill(Application.StartupPath & "\" & "Wykres.bmp")
        If FileIO.FileSystem.FileExists(Application.StartupPath & "\" & "Wykres.png") Then Kill(Application.StartupPath & "\" & "Wykres.png")

        InicjujObszar()
        ' The Graphics from InicjujObszar is dropped and a new one is opened on the same bitmap,
        ' which is cleared to white again.
        Wykres.Dispose()
        Wykres = Graphics.FromImage(WykresVirt)
        Wykres.Clear(Color.White)
        ' Zero axis at y=160, running from x=20 to 930, which is the 910 pixels that SkalX is
        ' computed for.
        Wykres.DrawLine(Pisak1, 20, 160, 930, 160)          ' 930=960-30 !!!
        ' SkalaU must run before any curve is drawn, because every coordinate below uses its
        ' scales.
        SkalaU()

        For I = 1 To NLlok
            For J = 1 To 85
                ' A negative position in column 2 of the next point ends segment I's data, so at
                ' most 86 points are joined per segment.
                If MG_UGP(I, J + 1, 2) < 0 Then Exit For
                ' Values are added to 160, and image y grows downward, so positive values fall
                ' below the axis; with SkalU=50, a value of 0.4 gives y=180.
                Y2 = 160.0F + MG_UGP(I, J, 1) * SkalU
                Y2D = 160.0F + MG_UGP(I, J + 1, 1) * SkalU
                ' The position inside the segment plus the segment offset Wspol_W(I-1); with
                ' SkalX=455, position 0.2 and offset 1.0 give x=20+1.2*455=566.
                X1 = 20.0F + (MG_UGP(I, J, 2) + Wspol_W(I - 1)) * SkalX
                X1D = 20.0F + (MG_UGP(I, J + 1, 2) + Wspol_W(I - 1)) * SkalX
                Wykres.DrawLine(Pisak2, X1, Y2, X1D, Y2D)
            Next
        Next

        For I = 1 To NLlok
            For J = 1 To 53
                ' Same end marker, with the position in column 3; column 2 feeds the red curve and
                ' column 1 the blue one.
                If MG_MPP(I, J + 1, 3) < 0.0! Then Exit For
                X1 = 20.0F + (MG_MPP(I, J, 3) + Wspol_W(I - 1)) * SkalX
                X1D = 20.0F + (MG_MPP(I, J + 1, 3) + Wspol_W(I - 1)) * SkalX
                Y3 = 160.0F + MG_MPP(I, J, 2) * SkalM
                Y3D = 160.0F + (MG_MPP(I, J + 1, 2)) * SkalM
                Wykres.DrawLine(Pisak3, X1, Y3, X1D, Y3D)
            Next
            '
            ' 2.5.2016
            For J = 1 To 53
                If MG_MPP(I, J + 1, 3) < 0.0! Then
                    ' L4 keeps the last valid point index; after the outer loop it refers to
                    ' segment NLlok and sets the right-hand closing line.
                    L4 = J                                                                          ' Dla linii poziomej
                    Exit For
                End If
                X1 = 20.0F + (MG_MPP(I, J, 3) + Wspol_W(I - 1)) * SkalX
                X1D = 20.0F + (MG_MPP(I, J + 1, 3) + Wspol_W(I - 1)) * SkalX
                Y2 = 160.0F + MG_MPP(I, J, 1) * SkalQ
                Y2D = 160.0F + (MG_MPP(I, J + 1, 1)) * SkalQ
                Wykres.DrawLine(Pisak4, X1, Y2, X1D, Y2D)
            Next
            ' Links this segment's last blue point vertically to the next segment's first blue
            ' value, which draws a step at the boundary.
            If I < NLlok Then                                                                       ' Rysowanie linii pionowej
                Y3 = Y2D
                Y3DD = 160.0F + MG_MPP(I + 1, 1, 1) * SkalQ
                Wykres.DrawLine(Pisak4, X1D, Y3, X1D, Y3DD)
            End If
        Next

        ' These two lines join the blue curve to the axis at both ends of the chart.
        Wykres.DrawLine(Pisak4, 20, 160, 20, 160.0F + MG_MPP(1, 1, 1) * SkalQ)                          ' Od lewego końca stopy do osi
        Wykres.DrawLine(Pisak4, 930, 160, 930, 160.0F + MG_MPP(NLlok, L4, 1) * SkalQ)                   ' 930=960-30 !!!
        Wykres.Dispose()                                                                                ' Nie będzie dalej rysowanie
        Me.Invalidate()
        WykresVirt.Save(IO.Path.Combine(Application.StartupPath, "Wykres.bmp"), System.Drawing.Imaging.ImageFormat.Bmp)
        WykresVirt.Save(IO.Path.Combine(Application.StartupPath, "Wykres.png"), System.Drawing.Imaging.ImageFormat.Png)
        ' Closing from Load ends the form right after saving, and FormClosed then releases the
        ' drawing resources.
        Me.Close()
    End Sub

    '------------------------------------------------------------------------------------------
    '   Procedura inicjuje cały obszar początkiem jego układu
    '------------------------------------------------------------------------------------------
    Private Sub InicjujObszar()
        Wykres = Graphics.FromImage(WykresVirt)
        Wykres.Clear(Color.White)
    End Sub

    ''' <summary>
    ''' Each scale maps the largest magnitude over segments 1..Nl to a fixed pixel distance from the
    ''' axis: 100 for SkalU and 112 for SkalM. SkalX spreads TotalLbw/1000 over 910 pixels, so
    ''' TotalLbw=2000 gives SkalX=455.
    ''' </summary>
    Private Sub SkalaU()
        Dim U1X, U1Y, M1, Q1 As Single

        U1X = Math.Abs(MG_UG(1, 1))
        U1Y = Math.Abs(MG_UG(1, 2))
        M1 = Math.Abs(MG_MP(1))
        Q1 = Math.Abs(MG_SW(1, 0))
        ' Both column 0 and column 6 of MG_SW count toward Q1.
        If Math.Abs(MG_SW(1, 6)) > Q1 Then Q1 = Math.Abs(MG_SW(1, 6))

        For I = 2 To Nl
            If Math.Abs(MG_UG(I, 1)) > U1X Then U1X = Math.Abs(MG_UG(I, 1))
            If Math.Abs(MG_UG(I, 2)) > U1Y Then U1Y = Math.Abs(MG_UG(I, 2))
            If Math.Abs(MG_MP(I)) > M1 Then M1 = Math.Abs(MG_MP(I))

            If Math.Abs(MG_SW(I, 0)) > Q1 Then Q1 = Math.Abs(MG_SW(I, 0))
            If Math.Abs(MG_SW(I, 6)) > Q1 Then Q1 = Math.Abs(MG_SW(I, 6))  '29.10.2015 Dodatkowo
        Next

        If U1X >= Math.Abs(U1Y) Then                        ' Skalowanie przemieszczeń
            ' The larger MG_UG maximum sets the scale; maxima of 0.5 and 2 give SkalU=100/2=50.
            SkalU = 100 / (U1X)
        Else
            SkalU = 100 / Math.Abs(U1Y)                     ' Skalowanie przemieszczeń
        End If
        '
        ' Nowa podziałka osi poziomej (užywaná jest "Grubość odrzutni")
        '
        SkalX = 910 / (TotalLbw / 1000)                     ' Długość stopy [m]
        '
        ' Skalowanie sił wewenętrznych
        '
        If M1 >= Math.Abs(Q1) Then                      ' Skalowanie sił wewnętrznych
            ' M1 and Q1 share one scale taken from the larger of them; M1=56 and Q1=28 give
            ' SkalM=2.
            SkalM = 112 / M1
        Else
            SkalM = 112 / Math.Abs(Q1)                  ' Skalowanie sił wewnętrznych
        End If
        ' With SkalM=2, SkalQ=1, so Q1=28 lies 28 pixels from the axis; the MG_SW maximum never
        ' reaches more than 56 pixels.
        SkalQ = 0.5 * SkalM                                 ' 29.10.2015
    End Sub

    Private Sub BP72_Wykres_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Wykres = e.Graphics
        ' This points the shared Wykres field at the form's Graphics.
        Wykres.DrawImage(WykresVirt, 10, 65, WykresVirt.Width, WykresVirt.Height)
    End Sub

    Private Sub BP72_Wykres_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Pisak1.Dispose()
        Pisak2.Dispose()
        Pisak3.Dispose()
        Pisak4.Dispose()
        Cyfry.Dispose()
        WykresVirt.Dispose()
        WezlyVirt.Dispose()
    End Sub
End Class
