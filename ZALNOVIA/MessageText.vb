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
        Rozloz(Me, LText, TBText, BOk, BStorno)
    End Sub

    ''' <summary>
    ''' Lays out a window that asks for one line of text: the prompt, the text box, OK and Cancel.
    ''' </summary>
    Friend Shared Sub Rozloz(okno As Form, popis As Label, pole As TextBox, ok As Button, storno As Button)
        popis.SetBounds(12, 12, 360, 20)
        pole.SetBounds(12, 36, 360, 20)
        ok.SetBounds(216, 68, 75, 25)
        storno.SetBounds(297, 68, 75, 25)
        okno.Controls.AddRange({popis, pole, ok, storno})
        okno.AcceptButton = ok
        okno.CancelButton = storno
        okno.ClientSize = New Size(384, 104)
        okno.FormBorderStyle = FormBorderStyle.FixedDialog
        okno.MaximizeBox = False
        okno.MinimizeBox = False
        okno.StartPosition = FormStartPosition.CenterScreen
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
