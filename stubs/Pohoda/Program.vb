' Stand-in for SW Pohoda, the accounting program, as its XML import runs it:
' Pohoda.exe /XML "user" "password" "ini file". The ini names the input pack, the response file
' and the database. Each item of the pack gets a response item with the same id, state ok or
' error with a note: an invoice of a known invoiceType whose partner typ:id (if any) names a stored
' address is recorded, an address-book item is stored under a new id, a list request answers every
' stored address. The store is a file per database beside this program.
Imports <xmlns:dat="http://www.stormware.cz/schema/version_2/data.xsd">
Imports <xmlns:rsp="http://www.stormware.cz/schema/version_2/response.xsd">
Imports <xmlns:rdc="http://www.stormware.cz/schema/version_2/documentresponse.xsd">
Imports <xmlns:inv="http://www.stormware.cz/schema/version_2/invoice.xsd">
Imports <xmlns:adb="http://www.stormware.cz/schema/version_2/addressbook.xsd">
Imports <xmlns:lAdb="http://www.stormware.cz/schema/version_2/list_addBook.xsd">
Imports <xmlns:typ="http://www.stormware.cz/schema/version_2/type.xsd">

Module Program

    Private ReadOnly TypyFaktur As String() = {"issuedInvoice", "receivedInvoice", "issuedCreditNotice", "issuedDebitNote",
        "issuedAdvanceInvoice", "receivable", "issuedProformaInvoice", "issuedCorrectiveTax", "penalty", "receivedCreditNotice",
        "receivedDebitNote", "receivedAdvanceInvoice", "commitment", "receivedProformaInvoice", "receivedCorrectiveTax"}

    Sub Main(args As String())
        Dim ini As Dictionary(Of String, String) = File.ReadAllLines(args(3)).Where(Function(l) l.Contains("=")).
            ToDictionary(Function(l) l.Substring(0, l.IndexOf("=")), Function(l) l.Substring(l.IndexOf("=") + 1))
        Dim odpoved As XElement = <rsp:responsePack version="2.0" state="ok"/>
        If args(1) = "" Then
            Chyba(odpoved, "Uživatel není zadán.")
        ElseIf Not File.Exists(ini("input_xml")) Then
            Chyba(odpoved, "Soubor " & ini("input_xml") & " neexistuje.")
        Else
            Dim soubor As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ini("database") & ".xml")
            Dim sklad As XElement = If(File.Exists(soubor), XElement.Load(soubor), <sklad/>)
            Dim pack As XElement = XElement.Load(ini("input_xml"))
            odpoved.@id = pack.@id
            For Each item As XElement In pack.<dat:dataPackItem>
                odpoved.Add(Zpracuj(item, sklad))
            Next
            sklad.Save(soubor)
        End If
        odpoved.Save(ini("response_xml"))
    End Sub

    Private Sub Chyba(prvek As XElement, note As String)
        prvek.@state = "error"
        prvek.@note = note
    End Sub

    Private Function Zpracuj(item As XElement, sklad As XElement) As XElement
        Dim odp As XElement = <rsp:responsePackItem version="2.0" id=<%= item.@id %> state="ok"/>
        Dim faktura As XElement = item.<inv:invoice>.FirstOrDefault
        If faktura IsNot Nothing Then
            Dim typ As String = faktura...<inv:invoiceType>.Value
            Dim partner As String = faktura...<inv:partnerIdentity>.<typ:id>.Value
            If Not TypyFaktur.Contains(typ) Then
                Chyba(odp, "Neznámý typ dokladu " & typ & ".")
            ElseIf partner IsNot Nothing AndAlso Not sklad.<adresa>.Any(Function(a) a.@id = partner) Then
                Chyba(odp, "Adresa " & partner & " neexistuje.")
            Else
                sklad.Add(faktura)
            End If
        ElseIf item.<adb:addressbook>.Any Then
            Dim id As Integer = sklad.<adresa>.Count + 1
            sklad.Add(<adresa id=<%= id %>><%= item...<typ:address> %></adresa>)
            odp.Add(<rdc:producedDetails><rdc:id><%= id %></rdc:id></rdc:producedDetails>)
        ElseIf item.<lAdb:listAddressBookRequest>.Any Then
            odp.Add(<lAdb:listAddressBook version="2.0" state="ok">
                        <%= From a In sklad.<adresa> Select
                            <lAdb:addressbook version="2.0">
                                <adb:addressbookHeader>
                                    <adb:id><%= a.@id %></adb:id>
                                    <adb:identity><%= a.Elements %></adb:identity>
                                </adb:addressbookHeader>
                            </lAdb:addressbook> %>
                    </lAdb:listAddressBook>)
        Else
            Chyba(odp, "Neznámá položka.")
        End If
        Return odp
    End Function

End Module
