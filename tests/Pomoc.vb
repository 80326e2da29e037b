Imports System.Globalization
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the main window as the program does, in a working folder of its own, and answers the
''' modal windows it opens: a message box is noted in Zpravy and closed, any other modal window
''' gets the next action of Odpovez.
''' </summary>
Friend Module Pomoc

    Friend ReadOnly Zpravy As New List(Of String)
    Private ReadOnly Dialogy As New Queue(Of Action(Of Form))
    Private WithEvents Casovac As New Windows.Forms.Timer With {.Interval = 50}

    ''' <summary>
    ''' A new working folder with the files given as name, lines, name, lines, …
    ''' </summary>
    Friend Function Slozka(ParamArray soubory As Object()) As String
        Dim cesta As String = Path.Combine(Path.GetTempPath(), "isd-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Path.Combine(cesta, "data"))
        For i As Integer = 0 To soubory.Length - 1 Step 2
            File.WriteAllLines(Path.Combine(cesta, soubory(i)), soubory(i + 1))
        Next
        Directory.SetCurrentDirectory(cesta)
        Return cesta
    End Function

    ''' <summary>
    ''' Opens the main window, the program's own default instance, in the current folder, in the
    ''' Czech culture of its users (dates and numbers of the files follow it).
    ''' </summary>
    Friend Function Otevri() As ImportSeznamuDokladu.Hlavni
        CultureInfo.DefaultThreadCurrentCulture = New CultureInfo("cs-CZ")
        Thread.CurrentThread.CurrentCulture = CultureInfo.DefaultThreadCurrentCulture
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
        Zpravy.Clear()
        Dialogy.Clear()
        Casovac.Start()
        ' A window left open by a failed test is not taken over.
        Global.ImportSeznamuDokladu.My.MyProject.Forms.Hlavni = Nothing
        Dim hl As ImportSeznamuDokladu.Hlavni = Global.ImportSeznamuDokladu.My.MyProject.Forms.Hlavni
        hl.Show()
        Application.DoEvents()
        Return hl
    End Function

    Friend Sub Odpovez(ParamArray akce As Action(Of Form)())
        For Each a As Action(Of Form) In akce
            Dialogy.Enqueue(a)
        Next
    End Sub

    ''' <summary>
    ''' Lets the window work until podminka holds, at most 60 s.
    ''' </summary>
    Friend Sub Cekej(podminka As Func(Of Boolean))
        Dim konec As Date = Now.AddSeconds(60)
        While Not podminka() AndAlso Now < konec
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        Assert.True(podminka(), "Čekání vypršelo. Zprávy: " & String.Join(" | ", Zpravy))
    End Sub

    ''' <summary>
    ''' A private field of a window, read as the window holds it; a WithEvents field is a property.
    ''' </summary>
    Friend Function Pole(Of T)(okno As Object, nazev As String) As T
        Dim f As FieldInfo = okno.GetType.GetField(nazev, BindingFlags.NonPublic Or BindingFlags.Instance)
        If f Is Nothing Then Return okno.GetType.GetProperty(nazev, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(okno)
        Return f.GetValue(okno)
    End Function

    Private Sub Casovac_Tick(sender As Object, e As EventArgs) Handles Casovac.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If f.GetType.Name = "MessageBoxForm" Then
                Zpravy.Add(f.Text & ": " & Pole(Of String)(f, "msgbox_text"))
                f.Invoke(New MethodInvoker(AddressOf f.Close))
            ElseIf f.Modal AndAlso f.Visible AndAlso Dialogy.Count > 0 Then
                ' Run from the message queue, not in the tick, so a message box it opens is answered too.
                Dim akce As Action(Of Form) = Dialogy.Dequeue()
                f.BeginInvoke(New MethodInvoker(Sub()
                                                    Try
                                                        akce(f)
                                                    Catch ex As Exception
                                                        Zpravy.Add("Chyba testu: " & ex.Message)
                                                        f.Close()
                                                    End Try
                                                End Sub))
            End If
        Next
    End Sub

End Module
