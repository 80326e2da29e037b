''' <summary>
''' Numbers as Pohoda's XML takes them.
''' </summary>
Public Class Cisla

    ''' <summary>
    ''' Keeps the digits and a leading minus sign; the last comma or dot is the decimal separator and
    ''' becomes a dot, other separators, spaces and currency text are dropped.
    ''' "1 250,50 Kč" gives "1250.50".
    ''' </summary>
    Public Function DejCisloPohoda(value As Object) As String
        Dim text As String = CStr(value)
        Dim des As Integer = text.LastIndexOfAny({","c, "."c})
        Dim cislo As String = ""
        For i As Integer = 0 To text.Length - 1
            If Char.IsDigit(text(i)) OrElse (text(i) = "-"c AndAlso cislo = "") Then
                cislo &= text(i)
            ElseIf i = des Then
                cislo &= "."
            End If
        Next
        Return cislo
    End Function

End Class
