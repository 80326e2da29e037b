''' <summary>
''' The settings window: the Pohoda and SQL values of nastav.txt and the IČO and passwords of
''' nastav.ini. The other nastav.ini values are kept as read. Save writes both files and closes;
''' closing otherwise writes nothing. CloseForm is raised whenever the window closes.
''' </summary>
Public Class Nastaveni
    Inherits Form

    Public Event CloseForm()

    Private ReadOnly zpracNast As New ZpracNast
    ''' <summary>
    ''' Holds the whole array LoadIni returned. Save overwrites only items 0 to 2 and writes the
    ''' array back, which is how the other values survive.
    ''' </summary>
    Private poleIni As String()
    Private ReadOnly TBPathPohoda As New TextBox
    Private ReadOnly TBServerName As New TextBox
    Private ReadOnly TBDatabase As New TextBox
    Private ReadOnly TBNameAdmin As New TextBox
    Private ReadOnly TBPassAdmin As New TextBox With {.UseSystemPasswordChar = True}
    Private ReadOnly ChBNotMicrosoftPass As New CheckBox With {.Text = "Přihlášení do SQL jménem a heslem"}
    Private ReadOnly TBNameUziv As New TextBox
    Private ReadOnly TBPassUziv As New TextBox With {.UseSystemPasswordChar = True}
    Private ReadOnly TBIcZak As New TextBox
    Private ReadOnly ChBBezZalohy As New CheckBox With {.Text = "Bez zálohy"}
    Private WithEvents BUlozit As New Button With {.Text = "Uložit"}
    Private WithEvents BStorno As New Button With {.Text = "Zrušit"}
    ''' <summary>
    ''' Holds the label and field of each SQL row, so ShowIn can hide them together.
    ''' </summary>
    Private ReadOnly sqlPole As New List(Of Control)

    Public Sub New()
        ' Pridej moves y down 28 per row. Ten rows take y from 12 to 292, so the buttons sit at
        ' 300 and the client height is 337.
        Dim y As Integer = 12
        Pridej("Adresář SW Pohoda:", TBPathPohoda, y, False)
        Pridej("Databáze:", TBDatabase, y, False)
        Pridej("Uživatel Pohody:", TBNameUziv, y, False)
        Pridej("Heslo uživatele:", TBPassUziv, y, False)
        Pridej("IČO účetní jednotky:", TBIcZak, y, False)
        Pridej("SQL server:", TBServerName, y, True)
        Pridej("", ChBNotMicrosoftPass, y, True)
        Pridej("Jméno do SQL:", TBNameAdmin, y, True)
        Pridej("Heslo do SQL:", TBPassAdmin, y, True)
        Pridej("", ChBBezZalohy, y, False)
        BUlozit.SetBounds(216, y + 8, 75, 25)
        BStorno.SetBounds(297, y + 8, 75, 25)
        Controls.AddRange({BUlozit, BStorno})
        CancelButton = BStorno
        ClientSize = New Size(384, y + 45)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        Text = "Nastavení"
    End Sub

    Private Sub Pridej(popis As String, pole As Control, ByRef y As Integer, sql As Boolean)
        Dim L As New Label With {.Text = popis}
        ' The label sits 3 px lower than its field to line up with the text box's text. An empty
        ' popis gives a blank label beside a check box.
        L.SetBounds(12, y + 3, 130, 20)
        pole.SetBounds(146, y, 226, 20)
        Controls.AddRange({L, pole})
        If sql Then sqlPole.AddRange({L, pole})
        y += 28
    End Sub

    ''' <summary>
    ''' jenCteni shows the values without the Save button; modalni shows the window as a dialog.
    ''' </summary>
    Public Sub ShowIn(jenCteni As Boolean, modalni As Boolean)
        Dim poleNast As String() = zpracNast.LoadNast()
        poleIni = zpracNast.LoadIni(False)
        TBPathPohoda.Text = poleNast(0)
        TBServerName.Text = poleNast(1)
        TBDatabase.Text = poleNast(2)
        TBNameAdmin.Text = poleNast(3)
        TBNameUziv.Text = poleNast(4)
        ' The stored text is converted to Boolean, so it must read as one, like the "True" or
        ' "False" that Save writes. Text that is neither a boolean nor a number throws.
        ChBNotMicrosoftPass.Checked = poleNast(5)
        ChBBezZalohy.Checked = poleNast(6)
        TBIcZak.Text = poleIni(0)
        TBPassAdmin.Text = poleIni(1)
        TBPassUziv.Text = poleIni(2)
        For Each c As Control In sqlPole
            ' When poleIni(6) is true the SQL rows are hidden, but their values are still loaded
            ' and saved. The fixed layout leaves a gap where they were.
            c.Visible = Not CBool(poleIni(6))
        Next
        ' The button is disabled rather than hidden, and Zrušit and Esc still close the window.
        BUlozit.Enabled = Not jenCteni
        ' ShowDialog returns only after the window closes. Show returns at once, so a modeless
        ' caller learns of the close through CloseForm.
        If modalni Then ShowDialog() Else Show()
    End Sub

    Private Sub BUlozit_Click(sender As Object, e As EventArgs) Handles BUlozit.Click
        ' The order must match the indices 0 to 6 that ShowIn reads. The check boxes go as
        ' "True"/"False" so ShowIn can read them back.
        zpracNast.SaveNast({TBPathPohoda.Text, TBServerName.Text, TBDatabase.Text, TBNameAdmin.Text, TBNameUziv.Text,
                            ChBNotMicrosoftPass.Checked.ToString, ChBBezZalohy.Checked.ToString})
        poleIni(0) = TBIcZak.Text
        poleIni(1) = TBPassAdmin.Text
        poleIni(2) = TBPassUziv.Text
        zpracNast.SaveIni(poleIni)
        Close()
    End Sub

    Private Sub BStorno_Click(sender As Object, e As EventArgs) Handles BStorno.Click
        Close()
    End Sub

    Private Sub Nastaveni_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        RaiseEvent CloseForm()
    End Sub

End Class
