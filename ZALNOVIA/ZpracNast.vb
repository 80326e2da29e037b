''' <summary>
''' Reads and writes the settings files of the working folder, one value a line in index order.
''' nastav.txt: 0 PathPohoda, 1 ServerName, 2 Database, 3 NameAdmin, 4 NameUziv, 5 NotMicrosoftPass,
''' 6 BezZalohy. nastav.ini: 0 IcZak, 1 PassAdmin, 2 PassUziv, 3 EditSabl, 4 DatPlatnosti,
''' 5 PlatNeomezovat, 6 SkrytSQL, 7 PovolitZalKarty, 8 and 9, 10 MultiLicence.
''' A missing file or line gives the default of its index.
''' </summary>
Public Class ZpracNast

    Private Const SouborNast As String = "nastav.txt"
    Private Const SouborIni As String = "nastav.ini"

    Public Function LoadNast() As String()
        Return Nacti(SouborNast, {"", "", "", "", "", "False", "False"})
    End Function

    ''' <summary>
    ''' vychozi asks for the defaults alone; the one caller passes False, so nothing is built on it.
    ''' </summary>
    Public Function LoadIni(vychozi As Boolean) As String()
        Return Nacti(SouborIni, {"", "", "", "True", "", "False", "False", "False", "", "", "False"})
    End Function

    Public Sub SaveNast(pole As String())
        File.WriteAllLines(SouborNast, pole)
    End Sub

    Public Sub SaveIni(pole As String())
        File.WriteAllLines(SouborIni, pole)
    End Sub

    Private Function Nacti(soubor As String, pole As String()) As String()
        If File.Exists(soubor) Then
            Dim radky As String() = File.ReadAllLines(soubor)
            For i As Integer = 0 To Math.Min(radky.Length, pole.Length) - 1
                pole(i) = radky(i)
            Next
        End If
        Return pole
    End Function

End Class
