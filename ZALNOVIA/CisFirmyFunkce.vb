''' <summary>
''' Looks a company up in data/firmy.txt, the list kept by CisFirmy.
''' </summary>
Public Class CisFirmyFunkce

    ''' <summary>
    ''' "IČO;database" of the company of that name (field 1 of a line "code;name;IČO;database"),
    ''' "" when the name is empty or not listed.
    ''' </summary>
    Public Function dejFirmu(nazev As String) As String
        Dim soubor As String = Path.Combine("data", "firmy.txt")
        If nazev = "" OrElse Not File.Exists(soubor) Then Return ""
        For Each radek As String In File.ReadAllLines(soubor)
            Dim pole As String() = radek.Split(";"c)
            If pole.Length > 3 AndAlso pole(1) = nazev Then Return pole(2) & ";" & pole(3)
        Next
        Return ""
    End Function

End Class
