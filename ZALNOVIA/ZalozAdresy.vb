Imports <xmlns:dat="http://www.stormware.cz/schema/version_2/data.xsd">
Imports <xmlns:adb="http://www.stormware.cz/schema/version_2/addressbook.xsd">
Imports <xmlns:typ="http://www.stormware.cz/schema/version_2/type.xsd">

''' <summary>
''' Creates addresses in Pohoda's address book off the UI thread and raises EndZalozAdresy on the
''' UI thread with "" or the error.
''' </summary>
Public Class ZalozAdresy

    Public Event EndZalozAdresy(chyba As String)

    ''' <summary>
    ''' This is the stem of xml/adresyZal.xml, its ini and its response. It differs from the
    ''' "adresy" of NactiAdrSkl, so the two requests keep separate files.
    ''' </summary>
    Private Const Kod As String = "adresyZal"
    ''' <summary>
    ''' A BackgroundWorker runs one job at a time, so calling ZalozAdresy again before
    ''' EndZalozAdresy throws InvalidOperationException.
    ''' </summary>
    Private WithEvents BGW As New ComponentModel.BackgroundWorker
    Private ReadOnly kontrXml As New KontrolaXml

    ''' <summary>
    ''' One address to create. Empty values are left out of the pack.
    ''' </summary>
    Public Class RowListAdr
        Public firmaAdr, nameAdr, uliceAdr, mestoAdr, pscAdr, ucetAdr, bankaAdr, icAdr, dicAdr, phoneAdr, emailAdr, dalsiAdr As String

        Public Sub New(firmaAdr As String, nameAdr As String, uliceAdr As String, mestoAdr As String, pscAdr As String, ucetAdr As String,
                       bankaAdr As String, icAdr As String, dicAdr As String, phoneAdr As String, emailAdr As String, dalsiAdr As String)
            Me.firmaAdr = firmaAdr
            Me.nameAdr = nameAdr
            Me.uliceAdr = uliceAdr
            Me.mestoAdr = mestoAdr
            Me.pscAdr = pscAdr
            Me.ucetAdr = ucetAdr
            Me.bankaAdr = bankaAdr
            Me.icAdr = icAdr
            Me.dicAdr = dicAdr
            Me.phoneAdr = phoneAdr
            Me.emailAdr = emailAdr
            Me.dalsiAdr = dalsiAdr
        End Sub
    End Class

    ''' <summary>
    ''' The last argument is taken as the one caller passes it (False) and not used.
    ''' </summary>
    Public Sub ZalozAdresy(row As Konstanty.RowPohoda, list As List(Of RowListAdr), x As Boolean)
        ' The list is read later on the worker thread, so the caller should leave it unchanged
        ' until EndZalozAdresy.
        BGW.RunWorkerAsync({row, list})
    End Sub

    Private Shared Function Prvek(nazev As XName, hodnota As String) As XElement
        ' The XML literal leaves out Nothing, so an empty value writes no element. In VB a Nothing
        ' string also equals "", so a missing value is left out too.
        Return If(hodnota = "", Nothing, New XElement(nazev, hodnota))
    End Function

    Private Sub BGW_DoWork(sender As Object, e As ComponentModel.DoWorkEventArgs) Handles BGW.DoWork
        Dim row As Konstanty.RowPohoda = e.Argument(0)
        Dim list As List(Of RowListAdr) = e.Argument(1)
        ' Each address becomes one dataPackItem whose id is Kod and its index, so the third is
        ' "adresyZal2". VolejPohodu reports failures as "id: note", so an error points back to its
        ' place in the list. An empty list sends a pack with no items. addressbookAccount and
        ' accountItem are written even when account and bank code are both empty.
        e.Result = kontrXml.Odesli(Kod,
            <dat:dataPack id=<%= Kod %> ico=<%= row.ico %> application="ImportSeznamuDokladu" version="2.0" note="Založení adres">
                <%= list.Select(Function(a, i) <dat:dataPackItem id=<%= Kod & i %> version="2.0">
                        <adb:addressbook version="2.0">
                            <adb:addressbookHeader>
                                <adb:identity>
                                    <typ:address>
                                        <%= Prvek(GetXmlNamespace(typ) + "company", a.firmaAdr) %>
                                        <%= Prvek(GetXmlNamespace(typ) + "name", a.nameAdr) %>
                                        <%= Prvek(GetXmlNamespace(typ) + "city", a.mestoAdr) %>
                                        <%= Prvek(GetXmlNamespace(typ) + "street", a.uliceAdr) %>
                                        <%= Prvek(GetXmlNamespace(typ) + "zip", a.pscAdr) %>
                                        <%= Prvek(GetXmlNamespace(typ) + "ico", a.icAdr) %>
                                        <%= Prvek(GetXmlNamespace(typ) + "dic", a.dicAdr) %>
                                    </typ:address>
                                </adb:identity>
                                <%= Prvek(GetXmlNamespace(adb) + "phone", a.phoneAdr) %>
                                <%= Prvek(GetXmlNamespace(adb) + "email", a.emailAdr) %>
                            </adb:addressbookHeader>
                            <adb:addressbookAccount>
                                <adb:accountItem>
                                    <%= Prvek(GetXmlNamespace(adb) + "accountNo", a.ucetAdr) %>
                                    <%= Prvek(GetXmlNamespace(adb) + "bankCode", a.bankaAdr) %>
                                </adb:accountItem>
                            </adb:addressbookAccount>
                        </adb:addressbook>
                    </dat:dataPackItem>) %>
            </dat:dataPack>, row)
    End Sub

    Private Sub BGW_RunWorkerCompleted(sender As Object, e As ComponentModel.RunWorkerCompletedEventArgs) Handles BGW.RunWorkerCompleted
        ' Error is checked first because reading Result of a failed job throws. A failure in the
        ' worker, such as a file or XML error, comes out as its message; otherwise the text from
        ' Odesli comes out, "" when Pohoda accepted everything.
        RaiseEvent EndZalozAdresy(If(e.Error Is Nothing, CStr(e.Result), e.Error.Message))
    End Sub

End Class
