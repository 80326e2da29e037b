''' <summary>
''' Modeless message with a counter of the rows processed so far.
''' </summary>
Public Class MessagePJ
    Inherits Form

    Private ReadOnly LText As New Label
    Private ReadOnly LPocet As New Label

    Public Sub New()
        LText.SetBounds(12, 12, 400, 20)
        LPocet.SetBounds(12, 40, 400, 20)
        Controls.Add(LText)
        Controls.Add(LPocet)
        ClientSize = New Size(424, 72)
        FormBorderStyle = FormBorderStyle.FixedDialog
        ' Without a control box the user cannot close it, so the code that shows it must close it.
        ControlBox = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    Public Sub MessagePJ(text As String, titulek As String)
        LText.Text = text
        Me.Text = titulek
        ' Refresh paints at once, so the text shows while the UI thread is busy and not pumping
        ' messages.
        Refresh()
    End Sub

    Public Sub Pocet(n As String)
        LPocet.Text = n
        LPocet.Refresh()
    End Sub

End Class
