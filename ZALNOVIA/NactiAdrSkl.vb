Imports <xmlns:dat="http://www.stormware.cz/schema/version_2/data.xsd">
Imports <xmlns:lAdb="http://www.stormware.cz/schema/version_2/list_addBook.xsd">
Imports <xmlns:adb="http://www.stormware.cz/schema/version_2/addressbook.xsd">
Imports <xmlns:typ="http://www.stormware.cz/schema/version_2/type.xsd">

''' <summary>
''' Asks Pohoda for its address book off the UI thread and raises DejData on the UI thread with
''' the addresses as p2dAdr, a 2-D array (column, row): row 0 the headings, then one address a
''' row, column 0 the id, 1 the company, 2 the name, 3 the IČO. Only addresses are asked for, so
''' p2dSkl and p2dCle are Nothing. chyba is "" or the error.
''' </summary>
Public Class NactiAdrSkl

    Public Event DejData(p2dAdr As Object, p2dSkl As Object, p2dCle As Object, chyba As String)

    Private Const Kod As String = "adresy"
    Private WithEvents BGW As New ComponentModel.BackgroundWorker
    Private ReadOnly kontrXml As New KontrolaXml

    Public Sub NactiAdrSkl(row As Konstanty.RowPohoda, adresy As Boolean, sklady As Boolean, cleneni As Boolean, ctvrty As Boolean)
        BGW.RunWorkerAsync(row)
    End Sub

    Private Sub BGW_DoWork(sender As Object, e As ComponentModel.DoWorkEventArgs) Handles BGW.DoWork
        Dim row As Konstanty.RowPohoda = e.Argument
        e.Result = kontrXml.Odesli(Kod,
            <dat:dataPack id=<%= Kod %> ico=<%= row.ico %> application="ImportSeznamuDokladu" version="2.0" note="Načtení adres">
                <dat:dataPackItem id=<%= Kod %> version="2.0">
                    <lAdb:listAddressBookRequest version="2.0" addressBookVersion="2.0">
                        <lAdb:requestAddressBook/>
                    </lAdb:listAddressBookRequest>
                </dat:dataPackItem>
            </dat:dataPack>, row)
    End Sub

    Private Sub BGW_RunWorkerCompleted(sender As Object, e As ComponentModel.RunWorkerCompletedEventArgs) Handles BGW.RunWorkerCompleted
        Dim chyba As String = If(e.Error Is Nothing, CStr(e.Result), e.Error.Message)
        RaiseEvent DejData(If(chyba = "", NactiAdresy(""), Nothing), Nothing, Nothing, chyba)
    End Sub

    ''' <summary>
    ''' Reads the addresses of a list response; "" reads the one the last request wrote.
    ''' </summary>
    Public Function NactiAdresy(soubor As String) As Object
        If soubor = "" Then soubor = KontrolaXml.Soubor("response", Kod & ".xml")
        Dim adresy As List(Of XElement) = XDocument.Load(soubor)...<lAdb:addressbook>.ToList
        Dim p2d(3, adresy.Count) As Object
        p2d(0, 0) = "id"
        p2d(1, 0) = "firma"
        p2d(2, 0) = "jmeno"
        p2d(3, 0) = "ico"
        For i As Integer = 1 To adresy.Count
            p2d(0, i) = adresy(i - 1)...<adb:id>.Value
            p2d(1, i) = adresy(i - 1)...<typ:company>.Value
            p2d(2, i) = adresy(i - 1)...<typ:name>.Value
            p2d(3, i) = adresy(i - 1)...<typ:ico>.Value
        Next
        Return p2d
    End Function

End Class
