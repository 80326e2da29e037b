''' <summary>
''' Small modeless window with a progress bar that tells what runs while the main window waits.
''' </summary>
Public Class Progress
    Inherits Form

    Private ReadOnly LText As New Label
    Private ReadOnly PBar As New ProgressBar

    Public Sub New()
        LText.SetBounds(12, 12, 360, 20)
        PBar.SetBounds(12, 40, 360, 20)
        Controls.Add(LText)
        Controls.Add(PBar)
        ClientSize = New Size(384, 72)
        FormBorderStyle = FormBorderStyle.FixedDialog
        ControlBox = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    Public Sub ShowIn(styl As ProgressBarStyle, titulek As String, text As String, x As String, y As String)
        Me.Text = titulek
        LText.Text = text
        PBar.Style = styl
        Show()
        Refresh()
    End Sub

End Class
