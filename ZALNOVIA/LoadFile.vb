Imports ExcelDataReader

''' <summary>
''' Reads the import file off the UI thread and raises DejData on the UI thread. The row startRow
''' (1-based) of the file holds the headings; rows above it are skipped. kind 1 (xls through MS
''' Office) gives p2d, a 2-D array (column, row) with the headings in row 0; kinds 2 (xls
''' alternative), 3 (CSV) and 4 (XML) give a DataTable whose columns are named
''' "position heading". On failure the reason is shown and DejData raised with ok False.
''' </summary>
Public Class LoadFile

    Public Event DejData(p2d As Object, pocRow As Integer, pocCol As Integer, ok As Boolean, table As DataTable, head As List(Of String))

    Private ReadOnly nazev As String
    Private WithEvents BGW As New ComponentModel.BackgroundWorker

    Public Sub New(nazev As String, grid As DataGridView)
        Me.nazev = nazev
    End Sub

    ''' <summary>
    ''' The last argument is taken as the callers pass it ("") and not used.
    ''' </summary>
    Public Sub NactiFile(kind As Integer, file As String, sheetName As String, startRow As Integer, separator As String, encoding As String, sheetOrder As Integer, x As String)
        BGW.RunWorkerAsync({kind, file, sheetName, startRow, separator, encoding, sheetOrder})
    End Sub

    Private Sub BGW_DoWork(sender As Object, e As ComponentModel.DoWorkEventArgs) Handles BGW.DoWork
        Dim a As Object() = e.Argument
        Dim radky As List(Of Object())
        Select Case a(0)
            Case 1
                radky = NactiExcel(a(1), a(2))
            Case 2
                radky = NactiXls(a(1), a(6))
            Case 3
                radky = (From radek In File.ReadAllLines(a(1), Text.Encoding.GetEncoding(CStr(a(5))))
                         Where radek <> "" Select CType(radek.Split({CStr(a(4))}, StringSplitOptions.None), Object())).ToList
            Case Else
                Dim ds As New DataSet
                ds.ReadXml(CStr(a(1)))
                Dim tab As DataTable = ds.Tables(0)
                radky = {tab.Columns.Cast(Of DataColumn).Select(Function(c) CObj(c.ColumnName)).ToArray}.Concat(tab.Rows.Cast(Of DataRow).Select(Function(r) r.ItemArray)).ToList
        End Select
        radky = radky.Skip(a(3) - 1).ToList
        If radky.Count = 0 Then Throw New Exception("Soubor nemá data od řádku " & a(3) & ".")
        Dim pocRow As Integer = radky.Count - 1
        Dim pocCol As Integer = radky.Max(Function(r) r.Length) - 1
        Dim head As List(Of String) = radky(0).Select(Function(h) Convert.ToString(h)).ToList
        If a(0) = 1 Then
            Dim p2d(pocCol, pocRow) As Object
            For row As Integer = 0 To pocRow
                For col As Integer = 0 To radky(row).Length - 1
                    p2d(col, row) = radky(row)(col)
                Next
            Next
            e.Result = {p2d, pocRow, pocCol, Nothing, head}
        Else
            Dim table As New DataTable
            For col As Integer = 0 To pocCol
                table.Columns.Add(CStr(col + 1) & " " & If(col < head.Count, head(col), ""))
            Next
            For Each radek As Object() In radky.Skip(1)
                table.Rows.Add(radek)
            Next
            e.Result = {Nothing, pocRow, pocCol, table, head}
        End If
    End Sub

    Private Sub BGW_RunWorkerCompleted(sender As Object, e As ComponentModel.RunWorkerCompletedEventArgs) Handles BGW.RunWorkerCompleted
        If e.Error Is Nothing Then
            Dim r As Object() = e.Result
            RaiseEvent DejData(r(0), r(1), r(2), True, r(3), r(4))
        Else
            MessageBox.Show("Soubor " & nazev & " nelze načíst: " & e.Error.Message, "Chyba", MessageBoxButtons.OK, MessageBoxIcon.Error)
            RaiseEvent DejData(Nothing, 0, 0, False, Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' The named sheet through MS Office automation; its UsedRange.Value is a 1-based (row,
    ''' column) array.
    ''' </summary>
    Private Function NactiExcel(soubor As String, list As String) As List(Of Object())
        Dim excel As Object = CreateObject("Excel.Application")
        Try
            Dim kniha As Object = excel.Workbooks.Open(soubor)
            Try
                Dim hodnoty As Object(,) = kniha.Worksheets(list).UsedRange.Value
                Dim radky As New List(Of Object())
                For r As Integer = hodnoty.GetLowerBound(0) To hodnoty.GetUpperBound(0)
                    Dim radek(hodnoty.GetLength(1) - 1) As Object
                    For c As Integer = 0 To radek.Length - 1
                        radek(c) = hodnoty(r, hodnoty.GetLowerBound(1) + c)
                    Next
                    radky.Add(radek)
                Next
                Return radky
            Finally
                kniha.Close(False)
            End Try
        Finally
            excel.Quit()
        End Try
    End Function

    ''' <summary>
    ''' The rows of the sheet of an xls or xlsx workbook at the 1-based order poradi.
    ''' </summary>
    Private Function NactiXls(soubor As String, poradi As Integer) As List(Of Object())
        Using stream As FileStream = File.Open(soubor, FileMode.Open, FileAccess.Read)
            Using reader As IExcelDataReader = ExcelReaderFactory.CreateReader(stream)
                For i As Integer = 2 To poradi
                    If Not reader.NextResult() Then Throw New Exception("Soubor nemá list s pořadím " & poradi & ".")
                Next
                Dim radky As New List(Of Object())
                While reader.Read()
                    Dim radek(reader.FieldCount - 1) As Object
                    reader.GetValues(radek)
                    radky.Add(radek)
                End While
                Return radky
            End Using
        End Using
    End Function

End Class
