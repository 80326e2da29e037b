' Stand-in for MS Excel: the one automation path that LoadFile takes, CreateObject("Excel.Application"),
' Workbooks.Open, Worksheets(name).UsedRange.Value, Close and Quit. The workbook is read through
' ExcelDataReader; UsedRange.Value is a 1-based (row, column) array as Excel gives it.
Imports System.Runtime.InteropServices
Imports ExcelDataReader

<ProgId("Excel.Application")>
Public Class Application

    Public ReadOnly Property Workbooks As New Workbooks

    Public Sub Quit()
    End Sub

End Class

Public Class Workbooks

    Public Function Open(fileName As String) As Workbook
        Return New Workbook(fileName)
    End Function

End Class

Public Class Workbook

    Private ReadOnly listy As New Dictionary(Of String, Worksheet)

    Public Sub New(fileName As String)
        Using stream As FileStream = File.Open(fileName, FileMode.Open, FileAccess.Read)
            Using reader As IExcelDataReader = ExcelReaderFactory.CreateReader(stream)
                Do
                    Dim radky As New List(Of Object())
                    While reader.Read()
                        Dim radek(reader.FieldCount - 1) As Object
                        reader.GetValues(radek)
                        radky.Add(radek)
                    End While
                    listy(reader.Name) = New Worksheet(radky)
                Loop While reader.NextResult()
            End Using
        End Using
    End Sub

    Public ReadOnly Property Worksheets(name As String) As Worksheet
        Get
            ' Here a missing or differently cased sheet name throws ArgumentException. Excel
            ' matches sheet names case-insensitively and raises a COM error.
            If Not listy.ContainsKey(name) Then Throw New ArgumentException("List " & name & " v sešitu není.")
            Return listy(name)
        End Get
    End Property

    ''' <summary>
    ''' Close here ignores saveChanges and does nothing, and Quit is empty too.
    ''' </summary>
    Public Sub Close(saveChanges As Boolean)
    End Sub

End Class

Public Class Worksheet

    Public ReadOnly UsedRange As New Range

    Public Sub New(radky As List(Of Object()))
        Dim sloupcu As Integer = 0
        For Each radek As Object() In radky
            sloupcu = Math.Max(sloupcu, radek.Length)
        Next
        UsedRange.Value = Array.CreateInstance(GetType(Object), {radky.Count, sloupcu}, {1, 1})
        For r As Integer = 0 To radky.Count - 1
            For c As Integer = 0 To radky(r).Length - 1
                UsedRange.Value.SetValue(radky(r)(c), r + 1, c + 1)
            Next
        Next
    End Sub

End Class

Public Class Range

    Public Value As Array

End Class
