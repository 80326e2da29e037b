''' <summary>
''' Checks how Hlavni starts and closes: that settings files prepared by Slozka populate its
''' properties and default control state, that working folders are created, and that import options
''' chosen by the user survive a close and reopen.
''' </summary>
Public Class StartTest

    <Fact>
    Public Sub StartNactiNastaveniAZalozSlozky()
        ' The asserts map the first and third lines of nastav.txt to PathPohoda and Database, and
        ' the first and third lines of nastav.ini to IcZak and PassUziv.
        Dim cesta As String = Slozka("nastav.txt", {"/opt/pohoda", "server", "ucetni", "sa", "Jana", "False", "False"},
                                      "nastav.ini", {"12345678", "", "tajne"})
        Dim hl As ImportSeznamuDokladu.Hlavni = Otevri()
        Assert.Equal("/opt/pohoda", hl.PathPohoda)
        Assert.Equal("ucetni", hl.Database)
        Assert.Equal("12345678", hl.IcZak)
        Assert.Equal("tajne", hl.PassUziv)
        Assert.True(hl.GBSablona.Enabled)
        Assert.False(hl.BFirmy.Visible)
        Assert.True(hl.RBFakV.Checked)
        Assert.True(Directory.Exists(Path.Combine(cesta, "xml", "response")))
        Assert.True(Directory.Exists(Path.Combine(cesta, "data")))
        hl.Close()
        ' A normal start and close records no messages.
        Assert.Empty(Zpravy)
    End Sub

    <Fact>
    Public Sub ZavreniUlozVolbyAZnovuOtevriJak()
        Slozka()
        Dim hl As ImportSeznamuDokladu.Hlavni = Otevri()
        hl.TBVybSou.Text = "/data/doklady.csv"
        hl.RBCsv.Checked = True
        hl.TBOddel.Text = ","
        hl.CBKodovani.Text = "windows-1250"
        hl.RBDobroP.Checked = True
        hl.Close()
        hl = Otevri()
        Assert.Equal("/data/doklady.csv", hl.TBVybSou.Text)
        Assert.True(hl.RBCsv.Checked)
        Assert.Equal(",", hl.TBOddel.Text)
        Assert.Equal("windows-1250", hl.CBKodovani.Text)
        Assert.True(hl.RBDobroP.Checked)
        Assert.False(hl.RBFakV.Checked)
        ' An empty separator does not persist as empty; after reopening, the field shows ";".
        hl.TBOddel.Text = ""
        hl.Close()
        hl = Otevri()
        Assert.Equal("/data/doklady.csv", hl.TBVybSou.Text)
        Assert.Equal(";", hl.TBOddel.Text)
        hl.Close()
    End Sub

End Class
