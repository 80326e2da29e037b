''' <summary>
''' Modal question for one line of text. textMess holds the answer, "" when cancelled.
''' </summary>
Public Class MessageText
    Inherits Form

    Public textMess As String = ""
    Private ReadOnly LText As New Label
    Private ReadOnly TBText As New TextBox
    Private WithEvents BOk As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
    Private ReadOnly BStorno As New Button With {.Text = "Zrušit", .DialogResult = DialogResult.Cancel}

    Public Sub New()
        LText.SetBounds(12, 12, 360, 20)
        TBText.SetBounds(12, 36, 360, 20)
        BOk.SetBounds(216, 68, 75, 25)
        BStorno.SetBounds(297, 68, 75, 25)
        Controls.AddRange({LText, TBText, BOk, BStorno})
        AcceptButton = BOk
        CancelButton = BStorno
        ClientSize = New Size(384, 104)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    Public Sub ShowIn(titulek As String, text As String)
        Me.Text = titulek
        LText.Text = text
        TBText.Text = ""
        textMess = ""
        ShowDialog()
    End Sub

    Private Sub BOk_Click(sender As Object, e As EventArgs) Handles BOk.Click
        textMess = TBText.Text
    End Sub

End Class
