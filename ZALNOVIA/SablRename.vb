''' <summary>
''' Modeless window asking for a template's new name. "renam" moves the template to the new name,
''' "kopie" copies it there. It hides rather than closes, and raises CloseForm however it ends.
''' </summary>
Public Class SablRename
    Inherits Form

    Public Event CloseForm()
    Public Event CloseFormOk(newName As String)

    Private ReadOnly sablNast As New SablNast
    Private akce As String = ""
    Private typ As String = ""
    Private nazev As String = ""
    Private ReadOnly LText As New Label With {.Text = "Nový název šablony:"}
    Private ReadOnly TBNazev As New TextBox
    Private WithEvents BOk As New Button With {.Text = "OK"}
    Private WithEvents BStorno As New Button With {.Text = "Zrušit"}

    Public Sub New()
        MessageText.Rozloz(Me, LText, TBNazev, BOk, BStorno)
    End Sub

    Public Sub ShowIn(akce As String, typ As String, nazev As String)
        Me.akce = akce
        Me.typ = typ
        Me.nazev = nazev
        Text = If(akce = "renam", "Přejmenování šablony", "Kopie šablony")
        TBNazev.Text = nazev
        Show()
    End Sub

    Private Sub BOk_Click(sender As Object, e As EventArgs) Handles BOk.Click
        Dim novy As String = TBNazev.Text
        If novy = "" Then
            MessageBox.Show("Není zadán název šablony.", "Chyba", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        Dim pole As String() = sablNast.LoadSablona(typ, nazev).Split(";"c)
        If pole.Length > 1 Then
            pole(1) = novy
            If akce = "renam" Then
                ' The template keeps its place in the list; another of the new name gives way.
                If novy <> nazev Then sablNast.DelSabl(typ, novy)
                sablNast.SaveSablona(typ, nazev, "", String.Join(";", pole))
            Else
                sablNast.SaveSablona(typ, novy, "", String.Join(";", pole))
            End If
        End If
        Hide()
        RaiseEvent CloseFormOk(novy)
        RaiseEvent CloseForm()
    End Sub

    Private Sub BStorno_Click(sender As Object, e As EventArgs) Handles BStorno.Click
        Close()
    End Sub

    Private Sub SablRename_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = True
        Hide()
        RaiseEvent CloseForm()
    End Sub

End Class
