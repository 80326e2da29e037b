''' <summary>
''' Tests the settings window as opened from the main window. Odpovez queues actions that fill the
''' modal settings form and press BUlozit or BStorno, and the tests then check the main window's
''' properties and the files nastav.txt and nastav.ini. The first test starts in an empty folder and
''' goes through save, cancel and a reopened window. The second starts from a given nastav.ini. Each
''' answer must be queued before the click that opens the dialog, because that click blocks until
''' Pomoc's timer answers the modal window.
''' </summary>
Public Class NastaveniTest

    Private Shared Function Text(okno As Form, nazev As String) As TextBox
        Return Pole(Of TextBox)(okno, nazev)
    End Function

    <Fact>
    Public Sub NastaveniSeUloziZrusitNicNemeniARestartJeZachova()
        Dim cesta As String = Slozka()
        Dim hl As ImportSeznamuDokladu.Hlavni = Otevri()
        hl.BLoadFile.Enabled = True
        hl.BLoadFile.PerformClick()
        ' Zpravy holds every message box, so comparing it with a one-item array also proves no
        ' other message appeared.
        Assert.Equal({"Chyba nastavení: Není zadána cesta do adresáře SW Pohoda!"}, Zpravy)
        Dim videno As String = Nothing
        Odpovez(Sub(f)
                    videno = Text(f, "TBPathPohoda").Text & "|" & Text(f, "TBDatabase").Text & "|" & Text(f, "TBIcZak").Text
                    Text(f, "TBPathPohoda").Text = "/opt/pohoda"
                    Text(f, "TBServerName").Text = "server"
                    Text(f, "TBDatabase").Text = "ucetni"
                    Text(f, "TBNameUziv").Text = "Jana"
                    Text(f, "TBIcZak").Text = "12345678"
                    Text(f, "TBPassUziv").Text = "tajne"
                    Pole(Of Button)(f, "BUlozit").PerformClick()
                End Sub)
        hl.BNastav.PerformClick()
        ' "||" shows the three boxes were empty, since a new folder has no settings files.
        Assert.Equal("||", videno)
        Assert.Equal("/opt/pohoda", hl.PathPohoda)
        Assert.Equal("12345678", hl.IcZak)
        Assert.True(hl.Enabled)
        Odpovez(Sub(f)
                    videno = Text(f, "TBPathPohoda").Text & "|" & Text(f, "TBPassUziv").Text
                    Text(f, "TBPathPohoda").Text = "/jinam"
                    Pole(Of Button)(f, "BStorno").PerformClick()
                End Sub)
        hl.BNastav.PerformClick()
        Assert.Equal("/opt/pohoda|tajne", videno)
        Assert.Equal("/opt/pohoda", hl.PathPohoda)
        hl.BLoadFile.PerformClick()
        Assert.Equal("Chyba nastavení: Musí být vybraný soubor pro import!", Zpravy.Last)
        hl.Close()
        ' NameAdmin (index 3) was never set, so it stays "", and indexes 5 and 6 keep their
        ' default "False".
        Assert.Equal({"/opt/pohoda", "server", "ucetni", "", "Jana", "False", "False"}, File.ReadAllLines(Path.Combine(cesta, "nastav.txt")))
        hl = Otevri()
        Assert.Equal("ucetni", hl.Database)
        ' PassUziv comes from nastav.ini (index 2), so this proves the ini was written too.
        Assert.Equal("tajne", hl.PassUziv)
        hl.Close()
    End Sub

    <Fact>
    Public Sub SkrytSqlSkryjePoleOstatniHodnotyIniZustanou()
        ' SkrytSQL (index 6) is True, and indexes 8 and 9 carry values that must survive the save
        ' unchanged.
        Dim ini As String() = {"1", "", "", "False", "2027-12-31", "True", "True", "False", "x", "y", "False"}
        Dim cesta As String = Slozka("nastav.ini", ini)
        Dim hl As ImportSeznamuDokladu.Hlavni = Otevri()
        Assert.False(hl.GBSablona.Enabled)
        Dim viditelne As String = Nothing
        Odpovez(Sub(f)
                    viditelne = Text(f, "TBServerName").Visible & "|" & Text(f, "TBDatabase").Visible
                    Text(f, "TBIcZak").Text = "2"
                    Pole(Of Button)(f, "BUlozit").PerformClick()
                End Sub)
        hl.BNastav.PerformClick()
        Assert.Equal("False|True", viditelne)
        ini(0) = "2"
        Assert.Equal(ini, File.ReadAllLines(Path.Combine(cesta, "nastav.ini")))
        hl.Close()
    End Sub

End Class
