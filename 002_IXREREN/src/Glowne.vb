''' <summary>
''' Start screen that reads stored language, task and product codes from B2Main.cfg, shows localized
''' captions for them, and hands control to the module the user picks. Adapta is the single painter:
''' every handler changes one of the shared codes Jezyk, Zad or Produkt and then calls it again, so
''' the screen always matches the current values. The Next button branches on Zad. Task 0 opens the
''' IXREREN_Dane dialog in-process. Tasks 1 and 2 write a small config file into a subfolder, run an
''' external program and wait for it, then read a result file that decides whether this form
''' reappears or closes.
''' </summary>
Public Class Glowne
    ''' <summary>
    ''' Each known language case assigns Label5 a fresh prefix rather than appending to it, so the
    ''' version suffix is added once however often Adapta runs.
    ''' </summary>
    Private Sub Adapta()
        Select Case Jezyk
            Case 0 '-- Polish
                Label5.Text = "Wer. "
            Case 1, 2, 5, 6 '-- English, Romanian, Czech, Slovakian
                Label5.Text = "Ver. "
            Case 3 '-- Russian
                Label5.Text = "Bep. "
            Case 4 '-- Hungarian
                Label5.Text = "Val. "
        End Select

        ' Wersja receives the full caption, e.g. Jezyk 1 gives "Ver. 2.14".
        Label5.Text = Label5.Text & "2.14"
        Wersja = Label5.Text

        ' The captions depend on both codes: language picks the texts and Zad picks the title. Zad
        ' 0 is trapezoidal sheets I, 1 is wall trays and 2 is trapezoidal sheets II, so Label3
        ' belongs to task 2 and Label4 to task 1.
        Select Case Jezyk
            Case 0 '-- Polish
                ' The CR LF pair splits the menu label into a name line and a bracketed subtitle
                ' line.
                Label2.Text = "Blachy  trapezowe I" & Chr(13) & Chr(10) & "( układy  podstawowe )"
                Label3.Text = "Blachy  trapezowe II" & Chr(13) & Chr(10) & "( układy  zaawansowane )"
                Label4.Text = "Kasety"
                btnDalej.Text = "Dalej  >>"
                btnExit.Text = "<< Wyjdź z programu"

                Select Case Zad
                    Case 0
                        Label1.Text = "NOŚNOŚĆ  BLACH  TRAPEZOWYCH I"
                    Case 1
                        Label1.Text = "NOŚNOŚĆ  KASET  ŚCIENNYCH"
                    Case 2
                        Label1.Text = "NOŚNOŚĆ  BLACH  TRAPEZOWYCH II"

                End Select
            Case 1 '-- English

                Label2.Text = "Trapezoidal  sheets I" & Chr(13) & Chr(10) & "( basic schemes )"
                Label3.Text = "Trapezoidal  sheets II" & Chr(13) & Chr(10) & "( advanced schemes )"
                Label4.Text = "Wall trays"
                btnDalej.Text = "Next  >>"
                btnExit.Text = "<<  Exit"

                Select Case Zad
                    Case 0
                        Label1.Text = "LOAD-BEARING  OF  TRAPEZOIDAL SHEETS I"
                    Case 1
                        Label1.Text = "LOAD-BEARING  OF  WALL  TRAYS"
                    Case 2
                        Label1.Text = "LOAD-BEARING  OF  TRAPEZOIDAL SHEETS II"

                End Select
            Case 2 '-- Romania

                Label2.Text = "Table trapezoidale I" & Chr(13) & Chr(10) & "( sisteme de bază )"
                Label3.Text = "Table trapezoidale II" & Chr(13) & Chr(10) & "( sisteme avansate )"
                Label4.Text = "Casete"
                btnDalej.Text = "Mai departe >>"
                btnExit.Text = "<< Leşire din program"

                Select Case Zad
                    Case 0
                        Label1.Text = "PORTANŢA TABLELOR TRAPEZOIDALE I"
                    Case 1
                        Label1.Text = "PORTANŢA CASETELOR DE PERETE"
                    Case 2
                        Label1.Text = "PORTANŢA TABLELOR TRAPEZOIDALE II"

                End Select

            Case 3 '-- Russian

                Label2.Text = "Профнастилы I" & Chr(13) & Chr(10) & "( основные схемы )"
                Label3.Text = "Профнастилы II" & Chr(13) & Chr(10) & "( расширенные  схемы )"
                Label4.Text = "Стеновые касеты"
                btnDalej.Text = "Дальше  >>"
                btnExit.Text = "<<  Выход"

                Select Case Zad
                    Case 0
                        Label1.Text = "НЕСУЩАЯ СПОСОБНОСТЬ ПРОФНАСТИЛОВ I"
                    Case 1
                        Label1.Text = "НЕСУЩАЯ СПОСОБНОСТЬ СТЕНОВЫХ КАСЕТ"
                    Case 2
                        Label1.Text = "НЕСУЩАЯ СПОСОБНОСТЬ ПРОФНАСТИЛОВ II"

                End Select
            Case 4 '-- Hungary
                Label2.Text = "Trapézlemezek I" & Chr(13) & Chr(10) & "( alaprendszerek )"
                Label3.Text = "Trapézlemezek II" & Chr(13) & Chr(10) & "( speciális rendszerek )"
                Label4.Text = "Kazetták"
                btnDalej.Text = "Tovább  >>"
                btnExit.Text = "<<  Kilépés"

                Select Case Zad
                    Case 0
                        Label1.Text = "TRAPÉZLEMEZEK TEHERBÍRÁSA I"
                    Case 1
                        Label1.Text = "FALI KAZETTÁK TEHERBÍRÁSA"
                    Case 2
                        Label1.Text = "TRAPÉZLEMEZEK TEHERBÍRÁSA II"

                End Select
            Case 5 '-- Czech Republic
                Label2.Text = "Trapézové plechy I" & Chr(13) & Chr(10) & "( základní uspořádání )"
                Label3.Text = "Trapézové plechy II" & Chr(13) & Chr(10) & "( pokročilá uspořádání )"
                Label4.Text = "Kazety"
                btnDalej.Text = "Dále  >>"
                btnExit.Text = "<<  Konec"

                Select Case Zad
                    Case 0
                        Label1.Text = "NOSNOST TRAPÉZOVÝCH PLECHŮ I"
                    Case 1
                        Label1.Text = "NOSNOST NÁSTĚNNÝCH KAZET"
                    Case 2
                        Label1.Text = "NOSNOST TRAPÉZOVÝCH PLECHŮ II"
                End Select
            Case 6 '-- Slovakian Republic
                Label2.Text = "Trapézové plechy I" & Chr(13) & Chr(10) & "( základné usporiadanie )"
                Label3.Text = "Trapézové plechy II" & Chr(13) & Chr(10) & "( pokročilé usporiadanie )"
                Label4.Text = "Kazety"
                btnDalej.Text = "Ďalej  >>"
                btnExit.Text = "<<  Koniec"

                Select Case Zad
                    Case 0
                        Label1.Text = "NOSNOSŤ TRAPÉZOVÝCH PLECHOV I"
                    Case 1
                        Label1.Text = "NOSNOSŤ NÁSTENNÝCH KAZIET"
                    Case 2
                        Label1.Text = "NOSNOSŤ TRAPÉZOVÝCH PLECHOV II"
                End Select
            ' A language code outside 0 to 6 lands here; btnDalej and btnExit are not assigned and
            ' keep the text they already had.
            Case Else

                Label2.Text = "Trapézlemezek I" & Chr(13) & Chr(10) & "( alaprendszerek )"
                Label3.Text = "Trapézlemezek II" & Chr(13) & Chr(10) & "( speciális rendszerek )"
                Label4.Text = "Wall trays"

                Select Case Zad
                    Case 0
                        Label1.Text = "LOAD-BEARING  OF  TRAPEZOIDAL SHEETS I"
                    Case 1
                        Label1.Text = "LOAD-BEARING  OF  WALL  TRAYS"
                    Case 2
                        Label1.Text = "LOAD-BEARING  OF  TRAPEZOIDAL SHEETS II"
                End Select
        End Select

        ' The title color marks the task in every language; a Zad outside 0 to 2 leaves both title
        ' text and color as they were.
        Select Case Zad
            Case 0
                Label1.ForeColor = Color.LightSkyBlue
            Case 1
                Label1.ForeColor = Color.AntiqueWhite
            Case 2
                Label1.ForeColor = Color.GreenYellow
        End Select

        ' Produkt is used directly as the index into imlLogo, so the list needs an image at every
        ' value Produkt can hold; an index beyond the list makes Item throw.
        PictureBoxL.Image = imlLogo.Images.Item(Produkt)

    End Sub

    ''' <summary>
    ''' The Input calls must follow the file's field order: language, task, product. Each number is
    ''' followed by a text read into k and discarded, matching the "number then name" lines this
    ''' form writes for tasks 1 and 2.
    ''' </summary>
    Private Sub Glowne_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim k As String = ""

        ' File number 1 is reused for every file this form touches, so each FileOpen is paired
        ' with a FileClose before the next one. A missing file raises an error here, during Load.
        FileOpen(1, Application.StartupPath & "\B2Main.cfg", OpenMode.Input)
        Input(1, Jezyk) '  1 - język wygl¹du
        Input(1, k)
        Input(1, Zad) '  0 - NoÂnoÂè blach na kilka przywi´zdoci.
        '    1 - NoÂnoÂè kaset êcIennych
        '    2 - NoÂnoÂè blach w uk³adzie zamkniêtym.
        Input(1, k)
        Input(1, Produkt)
        Input(1, k)

        FileClose(1)
        ' Adapta runs only after all three codes are read, so the first painting reflects the
        ' stored settings.
        Adapta()
    End Sub

    ''' <summary>
    ''' The flag pictures set language codes 0 to 6 in the same order as Adapta's cases. Each calls
    ''' Zapisz_Jezyk before repainting.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Jezyk = 0
        Zapisz_Jezyk()
        Adapta()
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Jezyk = 1
        Zapisz_Jezyk()
        Adapta()
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Jezyk = 2
        Zapisz_Jezyk()
        Adapta()
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Jezyk = 3
        Zapisz_Jezyk()
        Adapta()
    End Sub

    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        Jezyk = 4
        Zapisz_Jezyk()
        Adapta()
    End Sub

    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        Jezyk = 5
        Zapisz_Jezyk()
        Adapta()
    End Sub

    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        Jezyk = 6
        Zapisz_Jezyk()
        Adapta()
    End Sub

    ''' <summary>
    ''' Task labels change only Zad and repaint. Unlike the flags they do not call Zapisz_Jezyk, so
    ''' only the flag handlers and Exit invoke it.
    ''' </summary>
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        Zad = 0
        Adapta()
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        Zad = 2
        Adapta()
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        Zad = 1
        Adapta()
    End Sub

    ''' <summary>
    ''' Each branch hides this form before handing over control and then either closes it or shows
    ''' it again, depending on a value left behind by the other module.
    ''' </summary>
    Private Sub btnDalej_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDalej.Click

        Dim a As Integer

        Select Case Zad

            ' ShowDialog blocks until the data form closes, so KoniecG is read only after that
            ' form has set it. 0 ends the start screen; any other value brings it back.
            Case 0 ' Blachy trapezoidalne
                Me.Hide()

                IXREREN_Dane.ShowDialog()

                If KoniecG = 0 Then Me.Close() Else Me.Show()

            Case 1 ' Kasety œciêne

                ' The trays program receives only codes 0, 1 or 2. Any higher language is written
                ' as 1, e.g. Russian 3 becomes 1, while Polish, English and Romanian pass through
                ' unchanged.
                Dim J As Integer = Jezyk
                If J > 2 Then J = 1

                ' kasety œciêne s¹ w wersji DOS 
                FileOpen(1, Application.StartupPath & "\Kasety\B2Main.cfg", OpenMode.Output)

                ' Print adds no line ending, so CRLF is appended explicitly. "#0" gives at least
                ' one digit; for example, 1 gives "1" and 0 gives "0".
                Print(1, Format(J, "#0") & "   Jezyk" & (Chr(13)) & (Chr(10)))
                ' The task line is fixed at 1 and no product line is written, so Produkt does not
                ' reach the trays program.
                Print(1, "1" & "     Zadanie" & (Chr(13)) & (Chr(10)))

                FileClose(1)
                Me.Hide()

                ' Quotes keep a StartupPath with spaces intact. Wait = True blocks here until
                ' KasetyK exits, so Koniec.txt is read only after it has been written. Path.Combine
                ' gives the separator of the system: under Mono a path with '\' starts the program
                ' but leaves its folder unknown, so its own assemblies are not found.
                Dim Wynik As Integer = Shell(Chr(34) & IO.Path.Combine(Application.StartupPath, "Kasety", "KasetyK.exe") & Chr(34), AppWinStyle.NormalFocus, True)

                ' Only the first number in Koniec.txt is read. 0 closes the start screen and any
                ' other value shows it again.
                FileOpen(1, Application.StartupPath & "\Kasety\Koniec.txt", OpenMode.Input)
                Input(1, a)
                FileClose(1)

                If a = 0 Then Me.Close() Else Me.Show()
            ' Unlike task 1, the language code is passed unmapped, and a third line carries
            ' Produkt.
            Case 2

                FileOpen(1, Application.StartupPath & "\Modul2\B2Main.cfg", OpenMode.Output)
                Print(1, Format(Jezyk, "#0") & "   Jezyk" & (Chr(13)) & (Chr(10)))
                Print(1, "2" & "     Zadanie" & (Chr(13)) & (Chr(10)))
                Print(1, Format(Produkt, "#0") & "   Produkt" & (Chr(13)) & (Chr(10)))
                FileClose(1)
                Me.Hide()
                ' jest to program w wersji DOS 
                Dim Zmi As Integer = Shell(Chr(34) & IO.Path.Combine(Application.StartupPath, "Modul2", "BELVATEC4a.exe") & Chr(34), AppWinStyle.NormalFocus, True)

                ' The reply for this module comes from a different file than task 1 uses, and its
                ' value has the opposite sense: here 1 means return.
                FileOpen(1, Application.StartupPath & "\Modul2\IXREREN_KontMod2.cfg", OpenMode.Input)
                Input(1, a)
                FileClose(1)
                ' Only 1 brings the start screen back; anything else closes it, as in task 1.
                If a = 1 Then Me.Show() Else Me.Close()

        End Select
    End Sub

    ''' <summary>
    ''' Exit calls Zapisz_Jezyk before closing. The End statement that follows stops the whole
    ''' application, not just this form.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Zapisz_Jezyk()
        Me.Close()
        End
    End Sub
    ' wybór produkt
    Private Sub PictureBoxL_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxL.Click
        ' Any value other than 0 becomes 0, so a Produkt of 2 read from the file turns into 0 on
        ' the first click. After that, clicks alternate between 0 and 1.
        If Produkt = 0 Then Produkt = 1 Else Produkt = 0
        Adapta()
    End Sub
End Class
