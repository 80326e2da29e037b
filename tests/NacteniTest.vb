Imports System.Drawing
Imports System.Text

Public Class NacteniTest

    ''' <summary>
    ''' nastav.txt lines in index order: the Pohoda folder, server, database, an empty admin name,
    ''' the user Jana, and False for NotMicrosoftPass and BezZalohy. This is enough for the settings
    ''' check that runs before loading.
    ''' </summary>
    Friend Shared ReadOnly Nastaveni As Object() = {"nastav.txt", New String() {"/opt/pohoda", "server", "ucetni", "", "Jana", "False", "False"}}

    ''' <summary>
    ''' Chooses the file and clicks Načíst soubor, as a user does, and waits for the load to end.
    ''' </summary>
    Friend Shared Sub Nacti(hl As ImportSeznamuDokladu.Hlavni, soubor As String, format As RadioButton)
        format.Checked = True
        hl.TBVybSou.Text = soubor
        hl.LVybSou.Text = Path.GetFileName(soubor)
        ' The file dialog's handler enables the button once a file is chosen.
        hl.BLoadFile.Enabled = True
        hl.BLoadFile.PerformClick()
        ' The window is disabled while it loads and enabled when done, so waiting for Enabled
        ' waits out the load. A load that does not finish within 60 s fails the test and lists the
        ' messages noted so far.
        Cekej(Function() hl.Enabled)
    End Sub

    Private Shared Function Bunky(hl As ImportSeznamuDokladu.Hlavni, radek As Integer) As String
        ' Convert.ToString turns an empty cell into an empty string, so the joined row keeps one
        ' place per column.
        Return String.Join("|", hl.GVData.Rows(radek).Cells.Cast(Of DataGridViewCell).Select(Function(c) Convert.ToString(c.Value)))
    End Function

    Private Shared Function Nadpisy(hl As ImportSeznamuDokladu.Hlavni) As String
        ' Header texts carry the 1-based column number before the source heading, as in 1 Číslo.
        Return String.Join("|", hl.GVData.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText))
    End Function

    <Fact>
    Public Sub CsvUtf8SeNactePoRadcichAOrezBarvi()
        Dim cesta As String = Slozka(Nastaveni)
        File.WriteAllText(Path.Combine(cesta, "d.csv"), "Číslo;Firma;Částka" & vbLf & "F1;Žluťák;10" & vbLf & "F2;Beta;20" & vbLf & "F3;Gama;30" & vbLf, Encoding.UTF8)
        Dim hl As ImportSeznamuDokladu.Hlavni = Otevri()
        ' With one row cut and three data rows, all three are still shown and LPolozek counts 3.
        ' Only the last row, index 2, is coloured PeachPuff, while row 1 stays White.
        hl.NUDCutRow.Value = 1
        Nacti(hl, Path.Combine(cesta, "d.csv"), hl.RBCsv)
        Assert.Equal("1 Číslo|2 Firma|3 Částka", Nadpisy(hl))
        Assert.Equal("F1|Žluťák|10", Bunky(hl, 0))
        Assert.Equal("3", hl.LPolozek.Text)
        Assert.Equal(Color.White, hl.GVData.Rows(1).DefaultCellStyle.BackColor)
        Assert.Equal(Color.PeachPuff, hl.GVData.Rows(2).DefaultCellStyle.BackColor)
        Assert.True(hl.BSaveDokl.Enabled)
        ' A file with a heading line only still gives its columns, and the item count becomes 0.
        File.WriteAllText(Path.Combine(cesta, "nadpisy.csv"), "Číslo;Firma" & vbLf, Encoding.UTF8)
        Nacti(hl, Path.Combine(cesta, "nadpisy.csv"), hl.RBCsv)
        Assert.Equal("1 Číslo|2 Firma", Nadpisy(hl))
        Assert.Equal("0", hl.LPolozek.Text)
        hl.Close()
    End Sub

    <Fact>
    Public Sub CsvWindows1250OdDruhehoRadku()
        Dim cesta As String = Slozka(Nastaveni)
        ' The file is written in windows-1250 with a title line first. The separator and encoding
        ' are set before loading, and NUDOdRow 2 takes the headings from the second line, so F2
        ' with Třeboň is grid row 1 and two items are counted.
        File.WriteAllText(Path.Combine(cesta, "d.csv"), "Seznam dokladů" & vbCrLf & "Číslo,Město" & vbCrLf & "F1,Plzeň" & vbCrLf & "F2,Třeboň" & vbCrLf, Encoding.GetEncoding(1250))
        Dim hl As ImportSeznamuDokladu.Hlavni = Otevri()
        hl.TBOddel.Text = ","
        hl.CBKodovani.Text = "windows-1250"
        hl.NUDOdRow.Value = 2
        Nacti(hl, Path.Combine(cesta, "d.csv"), hl.RBCsv)
        Assert.Equal("1 Číslo|2 Město", Nadpisy(hl))
        Assert.Equal("F2|Třeboň", Bunky(hl, 1))
        Assert.Equal("2", hl.LPolozek.Text)
        hl.Close()
    End Sub

    <Fact>
    Public Sub XmlSeNacteZPrvniTabulky()
        Dim cesta As String = Slozka(Nastaveni)
        ' Each repeated doklad element becomes a row, and its child element names become the
        ' columns.
        File.WriteAllText(Path.Combine(cesta, "d.xml"), "<doklady><doklad><cislo>F1</cislo><castka>10</castka></doklad><doklad><cislo>F2</cislo><castka>20</castka></doklad></doklady>")
        Dim hl As ImportSeznamuDokladu.Hlavni = Otevri()
        Nacti(hl, Path.Combine(cesta, "d.xml"), hl.RBXml)
        Assert.Equal("1 cislo|2 castka", Nadpisy(hl))
        Assert.Equal("F2|20", Bunky(hl, 1))
        Assert.Equal("2", hl.LPolozek.Text)
        hl.Close()
    End Sub

    <Fact>
    Public Sub XlsPresMsOfficeListPodleJmena()
        Slozka(Nastaveni)
        Dim hl As ImportSeznamuDokladu.Hlavni = Otevri()
        ' The sheet Faktury is picked by name, with its headings on the sheet's second row, so the
        ' first grid row is the first invoice below them.
        hl.TBList.Text = "Faktury"
        hl.NUDOdRow.Value = 2
        Nacti(hl, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "doklady.xls"), hl.RBXls)
        Assert.Equal("1 Cislo|2 Firma|3 Castka", Nadpisy(hl))
        Assert.Equal("F1|Alfa s.r.o.|1250,5", Bunky(hl, 0))
        Assert.Equal("3", hl.LPolozek.Text)
        hl.Close()
    End Sub

    <Fact>
    Public Sub XlsAlternativneListPodlePoradi()
        Slozka(Nastaveni)
        Dim hl As ImportSeznamuDokladu.Hlavni = Otevri()
        ' The second sheet is picked by position instead of by name and gives the same headings.
        hl.NUDPorList.Value = 2
        hl.NUDOdRow.Value = 2
        Nacti(hl, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "doklady.xlsx"), hl.RBXlsAlter)
        Assert.Equal("1 Cislo|2 Firma|3 Castka", Nadpisy(hl))
        Assert.Equal("F3|Gama|42", Bunky(hl, 2))
        hl.Close()
    End Sub

    <Fact>
    Public Sub ChybySeOhlasiAOknoZustanePouzitelne()
        Dim cesta As String = Slozka(Nastaveni)
        File.WriteAllText(Path.Combine(cesta, "d.csv"), "a;b" & vbLf & "1;2" & vbLf)
        Dim hl As ImportSeznamuDokladu.Hlavni = Otevri()
        ' Five failing loads in a row: a sheet name that is not there, sheet position 3 past the
        ' last sheet, a CSV under the Excel choice, an unknown encoding, and a file that does not
        ' exist. Each gives exactly one message box, and the window stays enabled with no items.
        hl.TBList.Text = "Neni"
        hl.NUDPorList.Value = 3
        Nacti(hl, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "doklady.xlsx"), hl.RBXls)
        Nacti(hl, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "doklady.xlsx"), hl.RBXlsAlter)
        Nacti(hl, Path.Combine(cesta, "d.csv"), hl.RBXls)
        hl.CBKodovani.Text = "neznámé"
        Nacti(hl, Path.Combine(cesta, "d.csv"), hl.RBCsv)
        Nacti(hl, Path.Combine(cesta, "chybi.csv"), hl.RBCsv)
        Assert.Equal(5, Zpravy.Count)
        Assert.StartsWith("Chyba: Soubor doklady.xlsx nelze načíst: List Neni", Zpravy(0))
        Assert.Equal("Chyba: Soubor doklady.xlsx nelze načíst: Soubor nemá list s pořadím 3.", Zpravy(1))
        Assert.Equal(": Není vybrán .xls nebo .xlsx soubor", Zpravy(2))
        Assert.StartsWith("Chyba: Soubor d.csv nelze načíst:", Zpravy(3))
        Assert.StartsWith("Chyba: Soubor chybi.csv nelze načíst:", Zpravy(4))
        Assert.Equal("0", hl.LPolozek.Text)
        Assert.True(hl.Enabled)
        hl.Close()
    End Sub

End Class
