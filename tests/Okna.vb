Imports System.Reflection

''' <summary>
''' Test helper, shared by the test projects: answers the modal dialogs that a handler opens. A Windows Forms timer ticks inside
''' the modal loop of ShowDialog, so the answer runs while the handler under test waits.
''' </summary>
Module Okna
    Private ReadOnly Zegary As New List(Of Timer)

    ''' <summary>
    ''' Once a form of type T is shown, runs akcja on it a single time. The returned list holds the
    ''' form it answered, so an empty list means the dialog never opened.
    ''' </summary>
    Function Gdy(Of T As Form)(akcja As Action(Of T)) As List(Of T)
        Dim znalezione As New List(Of T)
        Dim zegar As New Timer With {.Interval = 100}
        AddHandler zegar.Tick,
            Sub()
                Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(o) o.Visible)
                If f IsNot Nothing Then
                    zegar.Stop()
                    znalezione.Add(f)
                    akcja(f)
                End If
            End Sub
        Zegary.Add(zegar)
        zegar.Start()
        Return znalezione
    End Function

    ''' <summary>Stops the answers that were never used, so they do not reach the next test.</summary>
    Sub Sprzatnij()
        For Each z In Zegary
            z.Stop()
            z.Dispose()
        Next
        Zegary.Clear()
    End Sub

    ''' <summary>A click on a control that has no PerformClick (pictures, labels).</summary>
    Sub Klik(c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>The user comes back to a window: Activated, which Mono under Xvfb never raises.</summary>
    Sub Aktywuj(f As Form)
        GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {EventArgs.Empty})
    End Sub

    ''' <summary>Runs a program (xdotool) to its end and returns what it printed.</summary>
    Function Uruchom(program As String, argumenty As String) As String
        Using p = Process.Start(New ProcessStartInfo(program, argumenty) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim wynik = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return wynik
        End Using
    End Function

    ''' <summary>A file beside the program.</summary>
    Function Plik(nazwa As String) As String
        Return Path.Combine(Application.StartupPath, nazwa)
    End Function

    ''' <summary>The text of a UTF-16 drawing script that the program wrote beside itself.</summary>
    Function Wydruk(nazwa As String) As String
        Return File.ReadAllText(Plik(nazwa))
    End Function
End Module
