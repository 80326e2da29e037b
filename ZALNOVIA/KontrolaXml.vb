Imports <xmlns:rsp="http://www.stormware.cz/schema/version_2/response.xsd">

''' <summary>
''' Hands an XML pack of the folder xml to Pohoda's XML import and reads its answer from
''' xml/response.
''' </summary>
Public Class KontrolaXml

    Public Function NotEmptyOrDbNull(value As Object) As Boolean
        Return Not (IsNothing(value) OrElse IsDBNull(value) OrElse CStr(value) = "")
    End Function

    ''' <summary>
    ''' A file of the folder xml under the working folder.
    ''' </summary>
    Friend Shared Function Soubor(ParamArray casti As String()) As String
        Return Path.Combine({Directory.GetCurrentDirectory(), "xml"}.Concat(casti).ToArray)
    End Function

    ''' <summary>
    ''' Writes xml/kod.ini, the ini of Pohoda's XML import: the pack xml/kod.xml goes into the
    ''' database and the answer is written to xml/response/kod.xml.
    ''' </summary>
    Public Sub DejIni(kod As String, database As String)
        File.WriteAllLines(Soubor(kod & ".ini"), {"[XML]",
                           "input_xml=" & Soubor(kod & ".xml"),
                           "response_xml=" & Soubor("response", kod & ".xml"),
                           "database=" & database})
    End Sub

    ''' <summary>
    ''' Runs Pohoda.exe of the folder pathPohoda on xml/kod.ini and waits for it. Returns "" when
    ''' the pack and each of its items are ok, else the errors. The last argument is taken as the
    ''' one caller passes it (False) and not used.
    ''' </summary>
    Public Function VolejPohodu(kod As String, pathPohoda As String, user As String, password As String, x As Boolean) As String
        Dim program As String = Path.Combine(pathPohoda, "Pohoda.exe")
        If Not File.Exists(program) Then Return "Nenalezen program SW Pohoda: " & program
        Dim odpoved As String = Soubor("response", kod & ".xml")
        File.Delete(odpoved)
        Dim info As New ProcessStartInfo(program, String.Format("/XML ""{0}"" ""{1}"" ""{2}""", user, password, Soubor(kod & ".ini"))) With {.UseShellExecute = False}
        Using proc As Process = Process.Start(info)
            proc.WaitForExit()
        End Using
        If Not File.Exists(odpoved) Then Return "SW Pohoda nevrátila odpověď: " & odpoved
        Dim pack As XElement = XDocument.Load(odpoved).Root
        Dim chyby As List(Of String) = (From item In pack.<rsp:responsePackItem> Where item.@state <> "ok" Select item.@id & ": " & item.@note).ToList
        If pack.@state <> "ok" Then chyby.Insert(0, pack.@note)
        Return String.Join(vbNewLine, chyby)
    End Function

    ''' <summary>
    ''' Saves the pack as xml/kod.xml, writes its ini and sends it to Pohoda. Returns the error,
    ''' "" on success.
    ''' </summary>
    Friend Function Odesli(kod As String, pack As XElement, row As Konstanty.RowPohoda) As String
        pack.Save(Soubor(kod & ".xml"))
        DejIni(kod, row.database)
        Return VolejPohodu(kod, row.pathPohoda, row.user, row.password, False)
    End Function

End Class
