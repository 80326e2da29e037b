''' <summary>
''' The list of companies of a multi-licence, data/firmy.txt of the working folder, one company a
''' line "code;name;IČO;database". Rows are added, changed and deleted in the grid; Save writes
''' the file. Closing without saving changes nothing. CloseForm is raised when the window closes.
''' </summary>
Public Class CisFirmy
    Inherits Form

    Public Event CloseForm()

    ''' <summary>
    ''' Relative to the working folder, so it resolves against the current directory at each read
    ''' and write; CisFirmyFunkce reads the same path.
    ''' </summary>
    Private ReadOnly soubor As String = Path.Combine("data", "firmy.txt")
    Private ReadOnly GVFirmy As New DataGridView
    Private WithEvents BUlozit As New Button With {.Text = "Uložit"}
    Private WithEvents BZavrit As New Button With {.Text = "Zavřít"}

    Public Sub New()
        GVFirmy.Columns.Add("kod", "Kód")
        GVFirmy.Columns.Add("nazev", "Název")
        GVFirmy.Columns.Add("ico", "IČO")
        GVFirmy.Columns.Add("databaze", "Databáze")
        GVFirmy.SetBounds(12, 12, 460, 240)
        BUlozit.SetBounds(316, 264, 75, 25)
        BZavrit.SetBounds(397, 264, 75, 25)
        Controls.AddRange({GVFirmy, BUlozit, BZavrit})
        CancelButton = BZavrit
        ClientSize = New Size(484, 300)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        Text = "Firmy"
    End Sub

    Public Sub ShowIn()
        ' Cleared first so each opening shows the file as it is now, not rows left from an earlier
        ' opening.
        GVFirmy.Rows.Clear()
        If File.Exists(soubor) Then
            For Each radek As String In File.ReadAllLines(soubor)
                ' Blank lines are skipped and Take(4) drops fields past the fourth. A line with
                ' fewer fields fills only the leading cells, so "A;Firma" leaves IČO and database
                ' empty.
                If radek <> "" Then GVFirmy.Rows.Add(radek.Split(";"c).Take(4).ToArray)
            Next
        End If
        ShowDialog()
    End Sub

    Private Sub BUlozit_Click(sender As Object, e As EventArgs) Handles BUlozit.Click
        Dim radky As New List(Of String)
        For Each row As DataGridViewRow In GVFirmy.Rows
            If Not row.IsNewRow Then
                ' An empty cell gives Nothing, which Join writes as nothing, so a row with only a
                ' name saves as ";Firma;;".
                Dim pole As String() = row.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)).ToArray
                If String.IsNullOrEmpty(pole(1)) Then
                    MessageBox.Show("Firma musí mít název.", "Chyba", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' Returns before anything is written, so one nameless row stops the whole save
                    ' and the window stays open with the edits.
                    Return
                End If
                radky.Add(String.Join(";", pole))
            End If
        Next
        File.WriteAllLines(soubor, radky)
        Close()
    End Sub

    Private Sub BZavrit_Click(sender As Object, e As EventArgs) Handles BZavrit.Click
        Close()
    End Sub

    Private Sub CisFirmy_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Raised on every way out: Uložit, Zavřít, Esc through CancelButton and the title bar.
        RaiseEvent CloseForm()
    End Sub

End Class
