''' <summary>
''' Lets the user edit their own connector. On load it reads a name and a capacity from
''' IXREREN_Lacz.cfg in the application folder into the shared NazwaWkr and Nos_lacz, labels the
''' form in the language chosen by Jezyk, and shows both values for editing. Dalej copies the edited
''' values back into the same shared variables and rewrites the file in the two-line layout the
''' loader reads, so the next opening starts from them. Both handlers use file number 1 and close it
''' before returning.
''' </summary>
Public Class BELVATEC_Lacz


    Private Sub IXREREN_Lacz_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The file must already exist: the open sits outside the Try, so a missing file raises
        ' before any value or label is set.
        FileOpen(1, Application.StartupPath & "\IXREREN_Lacz.cfg", OpenMode.Input)
        ' The name is the whole first line, commas included; the capacity is read as a number.
        Try
            NazwaWkr = LineInput(1)
            Input(1, Nos_lacz)
        Finally
            FileClose(1)
        End Try


        ' A Jezyk value outside 0 to 6 matches no case and leaves the labels with their designer
        ' text.
        Select Case Jezyk
            Case 0      '      polski 
                Label1.Text = "Łącznik użytkownika"
                Label2.Text = "Oznaczenie (typ) łącznika"
                Label3.Text = "Nosnośc łacznika"
                cmdDalej.Text = "Dalej  >>"
            Case 1      '      angielski
                Label1.Text = "User's connector"
                Label2.Text = "Connector type (brand)"
                Label3.Text = "Connector strength"
                cmdDalej.Text = "Next >>"
            Case 2      '      rumunski
                Label1.Text = "Piesă de legătură a utilizatorului"
                Label2.Text = "Piese de legătură"
                Label3.Text = "Capacitatea piesei de legătură"
                cmdDalej.Text = "Mal departe >>"
            Case 3      '      rosyjski
                Label1.Text = "Другой соединитель"
                Label2.Text = "Тип (название) соединителя"
                Label3.Text = "Сопротивление соединителя"
                cmdDalej.Text = "Дальше  >>"
            Case 4      '      węgierski
                Label1.Text = "Használati csatlakozó"
                Label2.Text = "Oznaczenie (typ) łącznika"
                Label3.Text = "Csatlakozó teherbírása"
                cmdDalej.Text = "Tovább  >>"
            Case 5      '      czeski
                Label1.Text = "Spojka uživatele"
                Label2.Text = "Spojky"
                Label3.Text = "Nosnost spojky"
                cmdDalej.Text = "Dále  >>"
            Case 6      '      słowacki
                Label1.Text = "Spojka užívateľa"
                Label2.Text = "Spojky"
                Label3.Text = "Nosnosť spojky"
                cmdDalej.Text = "Ďalej >>"
        End Select
        txbNazwa.Text = NazwaWkr

        ' The value is shown with two decimals in the current culture's format, so 2.5 appears as
        ' 2.50, or as 2,50 where the comma is the decimal separator.
        txbNosnosc.Text = Format(Nos_lacz, "##0.00")

    End Sub


    Private Sub cmdDalej_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDalej.Click

        NazwaWkr = txbNazwa.Text
        Nos_lacz = CzytajSng(txbNosnosc.Text)

        ' OpenMode.Output empties the file first, so each click rewrites both lines from the
        ' current values.
        FileOpen(1, Application.StartupPath & "\IXREREN_Lacz.cfg", OpenMode.Output)
        Print(1, NazwaWkr & vbCrLf)
        ' Only the saved copy is rounded: 3.456 stays in Nos_lacz but is written as 3.46, with a
        ' decimal point in any locale.
        Print(1, Replace(Format(Nos_lacz, "##0.00"), ",", ".") & vbCrLf)
        FileClose(1)


        Me.Hide()
        Me.Close()
    End Sub






End Class
