Imports <xmlns:inv="http://www.stormware.cz/schema/version_2/invoice.xsd">

Public Class FirmyTest

    ''' <summary>
    ''' The settings pair writes nastav.ini with IcZak 12345678, PassUziv heslo and MultiLicence
    ''' True at index 10. The tests expect BFirmy to be shown under it, and the send test passes the
    ''' same pair to Priprav as extra files.
    ''' </summary>
    Private Shared ReadOnly MultiLicence As Object() = {"nastav.ini", New String() {"12345678", "", "heslo", "True", "", "False", "False", "False", "", "", "True"}}

    ''' <summary>
    ''' Joins the company names in CBFirma's items with commas, so an empty list gives an empty
    ''' string.
    ''' </summary>
    Private Shared Function Firmy(hl As ImportSeznamuDokladu.Hlavni) As String
        Return String.Join(",", hl.CBFirma.Items.Cast(Of String))
    End Function

    <Fact>
    Public Sub SeznamFiremSeUpraviAUlozi()
        Dim cesta As String = Slozka(MultiLicence)
        Dim hl As ImportSeznamuDokladu.Hlavni = Otevri()
        Assert.True(hl.BFirmy.Visible)
        ' Queued before the click, because the firm dialog is modal and the click returns only
        ' once an action has answered it. Each row holds a number, a name, an identification
        ' number and a database.
        Odpovez(Sub(f)
                    Dim grid As DataGridView = Pole(Of DataGridView)(f, "GVFirmy")
                    grid.Rows.Add("1", "Alfa", "11111111", "dbAlfa")
                    grid.Rows.Add("2", "Beta", "22222222", "dbBeta")
                    Pole(Of Button)(f, "BUlozit").PerformClick()
                End Sub)
        hl.BFirmy.PerformClick()
        Assert.Equal("Alfa,Beta", Firmy(hl))
        Assert.True(hl.Enabled)
        Odpovez(Sub(f)
                    Dim grid As DataGridView = Pole(Of DataGridView)(f, "GVFirmy")
                    grid.Rows(0).Cells(1).Value = "Alfa 2"
                    grid.Rows.RemoveAt(1)
                    Pole(Of Button)(f, "BUlozit").PerformClick()
                End Sub)
        hl.BFirmy.PerformClick()
        Assert.Equal("Alfa 2", Firmy(hl))
        ' A row without a name makes saving fail with one error box, and BZavrit then closes the
        ' dialog. Afterwards firmy.txt still holds only the row saved earlier, with its fields
        ' joined by semicolons.
        Odpovez(Sub(f)
                    Pole(Of DataGridView)(f, "GVFirmy").Rows.Add("3", "", "33333333", "dbGama")
                    Pole(Of Button)(f, "BUlozit").PerformClick()
                    Pole(Of Button)(f, "BZavrit").PerformClick()
                End Sub)
        hl.BFirmy.PerformClick()
        Assert.Equal({"Chyba: Firma musí mít název."}, Zpravy)
        Assert.Equal({"1;Alfa 2;11111111;dbAlfa"}, File.ReadAllLines(Path.Combine(cesta, "data", "firmy.txt")))
        hl.Close()
    End Sub

    <Fact>
    Public Sub OdeslaniSeZvolenouFirmouJdeDoJejiDatabaze()
        Dim db As String = "t" & Guid.NewGuid.ToString("N")
        ' The first Guid names the database in nastav.txt, while db names the firm's own database.
        ' The invoices land in db.xml of the Pohoda folder, and the pack's ico is the firm's
        ' 87654321 rather than IcZak.
        Dim hl As ImportSeznamuDokladu.Hlavni = OdeslaniTest.Priprav("t" & Guid.NewGuid.ToString("N"), OdeslaniTest.PohodaSlozka,
                                                                     MultiLicence(0), MultiLicence(1), Path.Combine("data", "firmy.txt"), New String() {"1;Alfa;87654321;" & db})
        Assert.Equal("Alfa", Firmy(hl))
        hl.CBFirma.Text = "Alfa"
        Dim pack As XElement = OdeslaniTest.Odesli(hl)
        Assert.Equal({"Info: Odeslání dokladů dokončeno."}, Zpravy)
        Assert.Equal("87654321", pack.@ico)
        Assert.Equal(3, XElement.Load(Path.Combine(OdeslaniTest.PohodaSlozka, db & ".xml")).<inv:invoice>.Count)
        hl.Close()
    End Sub

End Class
