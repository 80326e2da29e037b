' Refills the CBFirma list on the main form from data\firmy.txt under the current working
' directory, adding the second semicolon-separated field of each line.
Imports System.IO

Public Class ObsluhaFirmy

    Sub nactiFirmy()
        Dim s As String = IO.Path.Combine(IO.Directory.GetCurrentDirectory(), "data", "firmy.txt")
        Hlavni.CBFirma.Items.Clear()
        Try
            If File.Exists(s) Then
                Using sr As StreamReader = New StreamReader(s)
                    While Not sr.EndOfStream
                        Dim str As String = sr.ReadLine()
                        If str.Length > 0 Then
                            Dim cast() As String = str.Split(";"c)
                            ' Lines without a semicolon are skipped; "1;Alfa;x" adds "Alfa".
                            If cast.Length > 1 Then
                                Hlavni.CBFirma.Items.Add(cast(1))
                            End If
                        End If
                    End While
                End Using
            End If
        Catch ex As Exception
            ' Items read before an error stay in the list.
            MessageBox.Show("Nahlášena chyba: " & ex.Message, "Chyba", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
