Imports System.Text
Imports <xmlns:dat="http://www.stormware.cz/schema/version_2/data.xsd">
Imports <xmlns:inv="http://www.stormware.cz/schema/version_2/invoice.xsd">
Imports <xmlns:typ="http://www.stormware.cz/schema/version_2/type.xsd">

Public Class OdeslaniTest

    ''' <summary>
    ''' The send looks for Pohoda.exe in the folder named on the first nastav.txt line. Pointing
    ''' that line at the test output folder runs the program built there, which keeps each database
    ''' as database.xml beside itself.
    ''' </summary>
    Friend Shared ReadOnly PohodaSlozka As String = AppDomain.CurrentDomain.BaseDirectory

    ''' <summary>
    ''' A working folder whose settings point at the Pohoda stand-in with a database of its own, the
    ''' main window with three invoices loaded from a CSV and the columns mapped as a template does.
    ''' </summary>
    Friend Shared Function Priprav(databaze As String, pohoda As String, ParamArray soubory As Object()) As ImportSeznamuDokladu.Hlavni
        Dim cesta As String = Slozka({"nastav.txt", New String() {pohoda, "server", databaze, "", "Jana", "False", "False"},
                                      "nastav.ini", New String() {"12345678", "", "heslo"},
                                      Path.Combine("data", "sablony.txt"), New String() {"fakV;F;1;2;0;3;4;5;0;10;CZK;False;0;0;0;6;0;0;0;0;0;0;dd.mm.rrrr;7;8;9"}}.Concat(soubory).ToArray)
        ' The amounts come in three shapes (with a space and Kč, plain, and with a decimal comma),
        ' and the third row is in EUR. This tests the number and currency conversion for Pohoda.
        File.WriteAllText(Path.Combine(cesta, "d.csv"), "Číslo;Datum;Částka;Text;Firma;IČO;Ulice;Město;PSČ;Měna" & vbLf &
                          "F1;15.01.2026;1 250,50 Kč;Služby;Alfa s.r.o.;11111111;Hlavní 1;Praha;11000;CZK" & vbLf &
                          "F2;16.01.2026;300;Zboží;Beta a.s.;22222222;Nová 2;Brno;60200;CZK" & vbLf &
                          "F3;17.01.2026;42,10;Oprava;Gama;33333333;Krátká 3;Plzeň;30100;EUR" & vbLf, Encoding.UTF8)
        Dim hl As ImportSeznamuDokladu.Hlavni = Otevri()
        NacteniTest.Nacti(hl, Path.Combine(cesta, "d.csv"), hl.RBCsv)
        hl.CBSablona.SelectedItem = "F"
        Return hl
    End Function

    Friend Shared Function Odesli(hl As ImportSeznamuDokladu.Hlavni) As XElement
        Zpravy.Clear()
        hl.BSaveDokl.PerformClick()
        ' The send reports through a message box and then enables the window again, so both are
        ' waited for.
        Cekej(Function() Zpravy.Count > 0 AndAlso hl.Enabled)
        ' The sent pack is read back from xml/fakV.xml in the working folder; the result is
        ' Nothing when the send stopped before writing it.
        Return If(File.Exists(Path.Combine("xml", "fakV.xml")), XElement.Load(Path.Combine("xml", "fakV.xml")), Nothing)
    End Function

    Private Shared Function Sklad(databaze As String) As XElement
        Return XElement.Load(Path.Combine(PohodaSlozka, databaze & ".xml"))
    End Function

    <Fact>
    Public Sub DokladySeOdesliDoPohody()
        Dim db As String = "t" & Guid.NewGuid.ToString("N")
        Dim hl As ImportSeznamuDokladu.Hlavni = Priprav(db, PohodaSlozka)
        Dim pack As XElement = Odesli(hl)
        Assert.Equal({"Info: Odeslání dokladů dokončeno."}, Zpravy)
        Assert.Equal("12345678", pack.@ico)
        Assert.Equal(3, pack.<dat:dataPackItem>.Count)
        ' Amounts become dot-decimal without spaces or currency, so 1 250,50 Kč gives 1250.50 and
        ' 300 stays 300. The EUR row appears only under foreignCurrency, as 42.10, and dd.mm.yyyy
        ' dates become ISO dates.
        Assert.Equal({"1250.50", "300"}, pack...<typ:priceHighSum>.Select(Function(p) p.Value))
        Assert.Equal("42.10", pack...<inv:foreignCurrency>.<typ:priceSum>.Value)
        Assert.Equal({"2026-01-15", "2026-01-16", "2026-01-17"}, pack...<inv:date>.Select(Function(p) p.Value))
        Assert.Equal({"Alfa s.r.o.", "Beta a.s.", "Gama"}, pack...<typ:company>.Select(Function(p) p.Value))
        Assert.Equal({"F1", "F2", "F3"}, Sklad(db).<inv:invoice>...<inv:originalDocument>.Select(Function(p) p.Value))
        hl.Close()
    End Sub

    <Fact>
    Public Sub AdresySeZalozniPredDokladyAOrezNeodesle()
        Dim db As String = "t" & Guid.NewGuid.ToString("N")
        Dim hl As ImportSeznamuDokladu.Hlavni = Priprav(db, PohodaSlozka)
        ' With addresses founded first, Pohoda stores all three and numbers them 1, 2, 3. Each
        ' sent invoice then names its partner by id instead of a company. The cut of one row
        ' leaves F3 unsent even though its address is stored.
        hl.ChBZalAdr.Checked = True
        hl.NUDCutRow.Value = 1
        Dim pack As XElement = Odesli(hl)
        Assert.Equal({"Info: Odeslání dokladů dokončeno."}, Zpravy)
        Assert.Equal({"Alfa s.r.o.", "Beta a.s.", "Gama"}, Sklad(db).<adresa>...<typ:company>.Select(Function(p) p.Value))
        Assert.Equal({"1", "2"}, pack...<inv:partnerIdentity>.<typ:id>.Select(Function(p) p.Value))
        Assert.Empty(pack...<typ:company>)
        Assert.Equal(2, Sklad(db).<inv:invoice>.Count)
        hl.Close()
    End Sub

    <Fact>
    Public Sub ChybnaSlozkaPohodyAChybnySloupecSeOhlasi()
        ' A Pohoda folder that does not exist stops the send with one error naming the expected
        ' Pohoda.exe, and the window is enabled again.
        Dim hl As ImportSeznamuDokladu.Hlavni = Priprav("t", Path.Combine(Path.GetTempPath(), "nikde"))
        Odesli(hl)
        Assert.Equal({"Chyba: Nenalezen program SW Pohoda: " & Path.Combine(Path.GetTempPath(), "nikde", "Pohoda.exe")}, Zpravy)
        Assert.True(hl.Enabled)
        ' Column 11 is past the ten CSV columns, so the send is refused at once. The timer closes
        ' that error box before PerformClick returns, so no wait is needed.
        hl.NUDPsc.Value = 11
        Zpravy.Clear()
        hl.BSaveDokl.PerformClick()
        Assert.Equal({"Chyba nastavení: U některé položky v šabloně je nastaven sloupec nad rozsah počtu sloupců načteného souboru!"}, Zpravy)
        hl.Close()
    End Sub

    <Fact>
    Public Sub CastkaProPohodu()
        ' In these cases spaces and currency text are dropped, and whichever of dot or comma
        ' separates thousands disappears. So 1.250,5 gives 1250.5 and 1,250.50 gives 1250.50,
        ' trailing zeros are kept, and the number 300 comes out as 300.
        Dim cis As New ZALNOVIA.Cisla
        Assert.Equal("1250.50", cis.DejCisloPohoda("1 250,50 Kč"))
        Assert.Equal("1250.5", cis.DejCisloPohoda("1.250,5"))
        Assert.Equal("1250.50", cis.DejCisloPohoda("1,250.50 EUR"))
        Assert.Equal("-42", cis.DejCisloPohoda("-42 Kč"))
        Assert.Equal("300", cis.DejCisloPohoda(300))
    End Sub

End Class
