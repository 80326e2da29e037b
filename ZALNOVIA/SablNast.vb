''' <summary>
''' Column-mapping templates, one a line "type;name;field;…" in data/sablony.txt of the working
''' folder. A template is found by its type and name, fields 0 and 1 of its line.
''' </summary>
Public Class SablNast

    Private ReadOnly soubor As String = Path.Combine("data", "sablony.txt")

    Private Function Radky() As List(Of String)
        If File.Exists(soubor) Then Return File.ReadAllLines(soubor).ToList
        Return New List(Of String)
    End Function

    Private Function JeSablona(radek As String, typ As String, nazev As String) As Boolean
        Dim pole As String() = radek.Split(";"c)
        Return pole.Length > 1 AndAlso pole(0) = typ AndAlso pole(1) = nazev
    End Function

    ''' <summary>
    ''' Stores the line under (typ, nazev), in place of the one already there. The third argument
    ''' is taken as the callers pass it ("") and not used.
    ''' </summary>
    Public Sub SaveSablona(typ As String, nazev As String, x As String, radek As String)
        Dim list As List(Of String) = Radky()
        Dim i As Integer = list.FindIndex(Function(r) JeSablona(r, typ, nazev))
        If i < 0 Then list.Add(radek) Else list(i) = radek
        File.WriteAllLines(soubor, list)
    End Sub

    Public Function LoadSablona(typ As String, nazev As String) As String
        Return If(Radky().Find(Function(r) JeSablona(r, typ, nazev)), "")
    End Function

    Public Function DejSeznamSablon(typ As String) As String()
        Return Radky().Select(Function(r) r.Split(";"c)).Where(Function(p) p.Length > 1 AndAlso p(0) = typ).Select(Function(p) p(1)).ToArray
    End Function

    Public Sub DelSabl(typ As String, nazev As String)
        Dim list As List(Of String) = Radky()
        list.RemoveAll(Function(r) JeSablona(r, typ, nazev))
        File.WriteAllLines(soubor, list)
    End Sub

End Class
