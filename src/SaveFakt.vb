' Turns the rows of the main form's data grid into an XML data pack of invoice-type documents and
' hands it on for import through kontrXml. SaveDokl starts a chain of events: optional address
' creation through ZalozAdr, then address loading through NactiAdrSkl, whose DejData handler packs
' the form settings into a positional argument array with GetParam and starts BGW1. BGW1_DoWork
' writes xml\<type code>.xml row by row, writing either a reference to an existing address matched
' by ico or a full address, and then calls kontrXml. The Hlavni form supplies every setting and
' stays disabled until the chain ends. GetParam and BGW1_DoWork must agree on all 47 argument
' positions.
Imports System.Xml
Imports System.IO
Public Class SaveFakt
    ''' <summary>
    ''' Its DoWork and RunWorkerCompleted handlers are bound by Handles clauses, and
    ''' NactiAdrSkl_DejData starts it. Only one run can be active at a time, because RunWorkerAsync
    ''' throws while the worker is still busy.
    ''' </summary>
    Private WithEvents BGW1 As New System.ComponentModel.BackgroundWorker 'příprava na výpis do xml (BackgroundWorker se později nastavuje)
    ''' <summary>
    ''' Raises EndZalozAdresy when address creation finishes. EndZalAdr handles it and either stops
    ''' the chain on an error or goes on to load addresses.
    ''' </summary>
    Private WithEvents ZalozAdr As New PJK.ZalozAdresy 'knihovna pro zakládání adresy
    ''' <summary>
    ''' Raises DejData, which NactiAdrSkl_DejData handles. GetParam also calls its NactiAdresy
    ''' directly when no address array was delivered.
    ''' </summary>
    Private WithEvents NactiAdrSkl As New PJK.NactiAdrSkl 'knihovna pro načítání adres
    ''' <summary>
    ''' Shared by every step of the chain: it is shown while addresses load or documents are sent,
    ''' hidden in DejData and closed in RunWorkerCompleted.
    ''' </summary>
    Private Progress As New PJK.Progress 'zobrazení v progressbar
    ''' <summary>
    ''' Supplies the NotEmptyOrDbNull test that guards almost every cell read, plus DejIni and
    ''' VolejPohodu, which run only after the XML file is written.
    ''' </summary>
    Private kontrXml As New PJK.KontrolaXml 'kontrola a volání Pohody
    ''' <summary>
    ''' Used only through DejCisloPohoda, which every amount passes through before it is written.
    ''' </summary>
    Private cis As New PJK.Cisla

    ''' <summary>
    ''' Returns the date as year-month-day with a two-digit month and day. Any exception inside the
    ''' Try leaves the empty string set on the first line. With a format, day, month and year are
    ''' cut from the value at the spans between the first and last d, m and r of the lowercased
    ''' format, then rejoined as day.month.year for CDate.
    ''' </summary>
    Private Function DejDatum(datum As String, format As String) As String
        DejDatum = "" 'vrací čas ve správném formátu jinak prázdný řetězec
        Try
            If Not format = "" Then 'pokud je formát zadán, vyseká se datum podle něj
                'najdou se pozice jednotlivých hodnot
                Dim rP = format.ToLower.IndexOf("r")
                Dim rK = format.ToLower.LastIndexOf("r")

                Dim dP = format.ToLower.IndexOf("d")
                Dim dK = format.ToLower.LastIndexOf("d")

                Dim mP = format.ToLower.IndexOf("m")
                Dim mK = format.ToLower.LastIndexOf("m")
                'a vyseká se datum ve standardním formátu
                datum = datum.Substring(dP, dK - dP + 1) & "." & datum.Substring(mP, mK - mP + 1) & "." & datum.Substring(rP, rK - rP + 1)
            End If

            ' CDate parses the rebuilt day.month.year text by the rules of the current culture.
            ' With an empty format the cell text is parsed exactly as it stands.
            Dim den = CDate(datum)

            ' Only month and day are padded by D2, so month 3 becomes 03 while the year is written
            ' as is.
            DejDatum = den.Year.ToString & "-" & den.Month.ToString("D2") & "-" & den.Day.ToString("D2")
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Keeps every character of num that is not a digit, space, dot or comma. A price cell of 1
    ''' 250,50 EUR yields EUR, and -100 EUR yields -EUR. num is untyped, so length and substring are
    ''' late-bound calls on whatever the cell holds. Used only to find a currency written inside the
    ''' total price.
    ''' </summary>
    Private Function DejMenu(num) As String
        DejMenu = ""
        ' Walks the text one character at a time; empty text returns an empty string.
        For i = 0 To num.length - 1
            If Not IsNumeric(num.substring(i, 1)) And num.substring(i, 1) <> " " And num.substring(i, 1) <> "." And num.substring(i, 1) <> "," Then
                DejMenu &= num.substring(i, 1)
            End If
        Next
    End Function
    ''' <summary>
    ''' Maps a document type code from GetTypDokl to the note written on the root dataPack element.
    ''' An unknown or empty code gives an empty string. The same fifteen codes appear in GetIdDokl,
    ''' GetTypeDokl and GetTypDokl, so a new type needs an entry in all four.
    ''' </summary>
    Private Function GetNoteDokl(typ As String) As String
        If typ = "fakV" Then
            GetNoteDokl = "Import faktur vydaných"
        ElseIf typ = "fakP" Then
            GetNoteDokl = "Import faktur přijatých"
        ElseIf typ = "dobrV" Then
            GetNoteDokl = "Import dobropisů vydaných"
        ElseIf typ = "vrubV" Then
            GetNoteDokl = "Import vrubopisů vydaných"
        ElseIf typ = "zalV" Then
            GetNoteDokl = "Import zálohových faktur vydaných"
        ElseIf typ = "pohlV" Then
            GetNoteDokl = "Import pohledávek"
        ElseIf typ = "profV" Then
            GetNoteDokl = "Import proforma faktur vydaných"
        ElseIf typ = "oprDV" Then
            GetNoteDokl = "Import opravných dokladů vydaných"
        ElseIf typ = "penaleV" Then
            GetNoteDokl = "Import penále"
        ElseIf typ = "dobrP" Then
            GetNoteDokl = "Import dobropisů přijatých"
        ElseIf typ = "vrubP" Then
            GetNoteDokl = "Import vrubopisů přijatých"
        ElseIf typ = "zalP" Then
            GetNoteDokl = "Import zálohových faktur přijatých"
        ElseIf typ = "zavP" Then
            GetNoteDokl = "Import závazků"
        ElseIf typ = "profP" Then
            GetNoteDokl = "Import proforma faktur přijatých"
        ElseIf typ = "oprDP" Then
            GetNoteDokl = "Import opravných dokladů přijatých"
        Else
            GetNoteDokl = String.Empty
        End If
    End Function
    ''' <summary>
    ''' Gives the identifier used as the root id attribute and, with the row index appended, as each
    ''' dataPackItem id. Row 3 of an fakV file, for example, becomes Imp_fak_vyd3. Unknown codes
    ''' give an empty string.
    ''' </summary>
    Private Function GetIdDokl(typ As String) As String
        If typ = "fakV" Then
            GetIdDokl = "Imp_fak_vyd"
        ElseIf typ = "fakP" Then
            GetIdDokl = "Imp_fak_prij"
        ElseIf typ = "dobrV" Then
            GetIdDokl = "Imp_dobr_vyd"
        ElseIf typ = "vrubV" Then
            GetIdDokl = "Imp_vrub_vyd"
        ElseIf typ = "zalV" Then
            GetIdDokl = "Imp_zal_vyd"
        ElseIf typ = "pohlV" Then
            GetIdDokl = "Imp_pohl"
        ElseIf typ = "profV" Then
            GetIdDokl = "Imp_prof_vyd"
        ElseIf typ = "oprDV" Then
            GetIdDokl = "Imp_opr_dokl_vyd"
        ElseIf typ = "penaleV" Then
            GetIdDokl = "Imp_penale"
        ElseIf typ = "dobrP" Then
            GetIdDokl = "Imp_dobr_pri"
        ElseIf typ = "vrubP" Then
            GetIdDokl = "Imp_vrub_pri"
        ElseIf typ = "zalP" Then
            GetIdDokl = "Imp_zal_pri"
        ElseIf typ = "zavP" Then
            GetIdDokl = "Imp_zavazku"
        ElseIf typ = "profP" Then
            GetIdDokl = "Imp_prof_pri"
        ElseIf typ = "oprDP" Then
            GetIdDokl = "Imp_opr_dokl_pri"
        Else
            GetIdDokl = String.Empty
        End If
    End Function
    ''' <summary>
    ''' Gives the text written into inv:invoiceType in every item header. An unknown code gives an
    ''' empty string, and that empty value is written as the type.
    ''' </summary>
    Private Function GetTypeDokl(typ As String) As String
        If typ = "fakV" Then
            GetTypeDokl = "issuedInvoice"
        ElseIf typ = "fakP" Then
            GetTypeDokl = "receivedInvoice"
        ElseIf typ = "dobrV" Then
            GetTypeDokl = "issuedCreditNotice"
        ElseIf typ = "vrubV" Then
            GetTypeDokl = "issuedDebitNote"
        ElseIf typ = "zalV" Then
            GetTypeDokl = "issuedAdvanceInvoice"
        ElseIf typ = "pohlV" Then
            GetTypeDokl = "receivable"
        ElseIf typ = "profV" Then
            GetTypeDokl = "issuedProformaInvoice"
        ElseIf typ = "oprDV" Then
            GetTypeDokl = "issuedCorrectiveTax"
        ElseIf typ = "penaleV" Then
            GetTypeDokl = "penalty"
        ElseIf typ = "dobrP" Then
            GetTypeDokl = "receivedCreditNotice"
        ElseIf typ = "vrubP" Then
            GetTypeDokl = "receivedDebitNote"
        ElseIf typ = "zalP" Then
            GetTypeDokl = "receivedAdvanceInvoice"
        ElseIf typ = "zavP" Then
            GetTypeDokl = "commitment"
        ElseIf typ = "profP" Then
            GetTypeDokl = "receivedProformaInvoice"
        ElseIf typ = "oprDP" Then
            GetTypeDokl = "receivedCorrectiveTax"
        Else
            GetTypeDokl = String.Empty
        End If
    End Function
    ''' <summary>
    ''' Splits a one-column address by adrOddel into street, city and zip, in that order, each
    ''' trimmed: A; B; C gives ulice A, mesto B, psc C. Missing parts stay empty and parts after the
    ''' third are ignored. Any exception returns all three empty, so callers fall back to the
    ''' separate address columns part by part.
    ''' </summary>
    Private Function GetAdrFull(adrFull As String, adrOddel As String) As RowFullAdr
        Dim rowAdr As New RowFullAdr("", "", "")
        Try
            Dim str As String() = adrFull.Split(adrOddel)
            If str.Length > 0 Then
                rowAdr.ulice = str(0).Trim
            End If
            If str.Length > 1 Then
                rowAdr.mesto = str(1).Trim
            End If
            If str.Length > 2 Then
                rowAdr.psc = str(2).Trim
            End If
        Catch ex As Exception
        End Try
        Return rowAdr
    End Function
    ''' <summary>
    ''' Splits a one-column account by ucetOddel into account and bank, each trimmed: A / B with
    ''' separator / gives ucet A and banka B. Missing parts, or a failed split, leave the fields
    ''' empty, so GetListAdr falls back to the separate account and bank columns.
    ''' </summary>
    Private Function GetUcetFull(ucetFull As String, ucetOddel As String) As RowUcetBanka
        Dim rowUcet As New RowUcetBanka("", "")
        Try
            Dim str As String() = ucetFull.Split(ucetOddel)
            If str.Length > 0 Then
                rowUcet.ucet = str(0).Trim
            End If
            If str.Length > 1 Then
                rowUcet.banka = str(1).Trim
            End If
        Catch ex As Exception
        End Try
        Return rowUcet
    End Function
    ''' <summary>
    ''' Looks up a partner ico in the list built by GetAdrId and returns the idAdr of the first
    ''' matching entry it reaches. The match uses String.Equals, so the text must be identical,
    ''' spacing included. An empty result makes BGW1_DoWork write the full address instead of a
    ''' reference.
    ''' </summary>
    Private Function GetIdAdr(listAdrId As List(Of RowIdIcoAdr), ico As String) As String
        For i As Integer = 1 To listAdrId.Count - 1
            If ico.Equals(listAdrId(i).icoAdr) Then
                Return listAdrId(i).idAdr
            End If
        Next
        Return String.Empty
    End Function

    ' Tato metoda je použita jako vlastní obsluha události DoWork BackgroundWorker.
    Private Sub BGW1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BGW1.DoWork
        ' One Try wraps everything, so any failure ends with Result False and a message rather
        ' than an unhandled worker exception. That includes a missing xml folder, a bad argument
        ' conversion or an unreadable cell.
        Try
            ' Indentation only affects how the file reads, not its content.
            Dim settingsXml = New XmlWriterSettings With {.Indent = True}

            ' e.Argument is the array built by GetParam and is read strictly by position.
            ' Inserting or removing an entry there shifts every later index here. Each value is
            ' converted late-bound to the declared type, which turns the Decimal column numbers
            ' from the form into Integers.
            Dim dataTab As DataTable = e.Argument(0)
            Dim pathPohoda As String = e.Argument(1)
            Dim icoZak As String = e.Argument(2)
            Dim database As String = e.Argument(3)
            Dim nameUziv As String = e.Argument(4)
            Dim passUziv As String = e.Argument(5)

            ' Highest row index to visit, taken from the grid row count minus one; the loop below
            ' includes it.
            Dim maxRow As Integer = e.Argument(6)

            'kód typu dokladu
            Dim kodDokl As String = e.Argument(7)

            ' Column positions are zero-based, and -1 means the column is unused, so every read
            ' below checks for a value greater than -1. A form value of 1 selects the first
            ' column; 0 disables it.
            Dim pozPuvodDokl As Integer = e.Argument(8)
            Dim pozDatVyst As Integer = e.Argument(9)
            Dim pozDatSpla As Integer = e.Argument(10)

            Dim pozCastCelk As Integer = e.Argument(11)
            Dim pozText As Integer = e.Argument(12)

            Dim pozFirma As Integer = e.Argument(13)
            Dim pozVarSym As Integer = e.Argument(14)

            Dim pozMena As Integer = e.Argument(15)
            Dim domMena As String = e.Argument(16)
            ' When set, the total price cell may carry the currency as text; DejMenu extracts it
            ' further down.
            Dim cenaSMenou As Boolean = e.Argument(17)

            Dim pozZakl0 As Integer = e.Argument(18)
            Dim pozZak1 As Integer = e.Argument(19)
            Dim pozZakPlne As Integer = e.Argument(20)
            Dim pozIcoAdr As Integer = e.Argument(21)
            Dim pozDicAdr As Integer = e.Argument(22)
            Dim pozDatDuzp As Integer = e.Argument(23)
            Dim pozZak As Integer = e.Argument(24)
            Dim pozStr As Integer = e.Argument(25)

            ' Number of trailing rows to skip. It is a count, not a column, so GetParam does not
            ' subtract one from it.
            Dim pozCutRow As Integer = e.Argument(26)
            Dim pozZpuUhr As Integer = e.Argument(27)
            Dim formatDate As String = e.Argument(28)

            Dim pozUlice As Integer = e.Argument(29)
            Dim pozMesto As Integer = e.Argument(30)
            Dim pozPsc As Integer = e.Argument(31)
            Dim pozCastCizMena As Integer = e.Argument(32)
            ' Operation column; together with txtOper it decides which rows are exported.
            Dim pozOper As Integer = e.Argument(33)
            Dim txtOper As String = e.Argument(34)

            Dim pozZak2 As Integer = e.Argument(35)
            Dim pozDph1 As Integer = e.Argument(36)
            Dim pozDph2 As Integer = e.Argument(37)
            Dim pozDphPlne As Integer = e.Argument(38)
            Dim pozZaokr As Integer = e.Argument(39)

            ' Argument 40 is the company combo text. dejFirmu turns it into an ico;database pair
            ' or an empty string.
            Dim kodFirmy = New PJK.CisFirmyFunkce().dejFirmu(e.Argument(40))

            If Not kodFirmy.Equals("") Then 'zadán kód firmy ve formátu ičo;databáze

                ' Each non-empty part replaces the form value: X;Y sets ico X and database Y, ;Y
                ' changes only the database, and X alone changes only the ico.
                Dim str As String() = kodFirmy.Split(";")
                If str.Length > 0 AndAlso Not str(0).Equals("") Then
                    icoZak = str(0) 'mění se ičo z textfieldu
                End If
                If str.Length > 1 AndAlso Not str(1).Equals("") Then
                    database = str(1) 'mění se database z textfieldu
                End If

            End If

            Dim pozFirma2 As Integer = e.Argument(41)
            Dim pozTel As Integer = e.Argument(42)
            Dim pozEmail As Integer = e.Argument(43)
            Dim pozAdrFull As Integer = e.Argument(44)
            Dim adrOddel As String = e.Argument(45)

            ' Address ids keyed by ico, built by GetAdrId, used to reference existing addresses
            ' instead of repeating them.
            Dim listIdAdr As List(Of RowIdIcoAdr) = e.Argument(46)
            ' True for the eight issued-side codes, and only for these is the partner email
            ' written. Or evaluates every comparison, which makes no difference here.
            Dim typSpolecnost = kodDokl = "fakV" Or kodDokl = "dobrV" Or kodDokl = "vrubV" Or
                                kodDokl = "zalV" Or kodDokl = "pohlV" Or kodDokl = "profV" Or kodDokl = "oprDV" Or kodDokl = "penaleV"

            ' Writes to the xml subfolder of the current directory, in a file named after the type
            ' code, replacing any earlier file of that name. If the folder does not exist, Create
            ' throws and the run ends with Result False.
            Using writeXml As XmlWriter = System.Xml.XmlWriter.Create(Path.Combine(Directory.GetCurrentDirectory, "xml", kodDokl & ".xml"), settingsXml)
                writeXml.WriteStartDocument()
                ' The root declares the dat namespace itself and binds the typ and inv prefixes
                ' through xmlns attributes. Later elements pass Nothing as namespace and rely on
                ' these prefixes being in scope.
                writeXml.WriteStartElement("dat", "dataPack", "http://www.stormware.cz/schema/version_2/data.xsd")
                writeXml.WriteAttributeString("xmlns", "typ", Nothing, "http://www.stormware.cz/schema/version_2/type.xsd")
                writeXml.WriteAttributeString("xmlns", "inv", Nothing, "http://www.stormware.cz/schema/version_2/invoice.xsd")

                ' note and id come from the type code, application from this program's product
                ' name, and ico from the form or the company code above.
                writeXml.WriteAttributeString("note", GetNoteDokl(kodDokl))
                writeXml.WriteAttributeString("id", GetIdDokl(kodDokl))
                writeXml.WriteAttributeString("version", "2.0")
                writeXml.WriteAttributeString("application", Application.ProductName)

                writeXml.WriteAttributeString("ico", icoZak)

                If pozCutRow > 0 Then 'odříznout řádky
                    ' Example: 11 grid rows give maxRow 10; cutting 2 leaves 8, so rows 0 to 8 are
                    ' written and the last two are dropped.
                    maxRow = maxRow - pozCutRow
                End If

                'Cyklus procházející řádky dokladů
                For v = 0 To maxRow
                    ' A row is dropped only when the operation column is set, its cell is filled
                    ' and the cell differs from txtOper. Rows with an empty operation cell are
                    ' always exported.
                    Dim ok As Boolean = True
                    If pozOper > -1 Then
                        If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozOper)) Then
                            If txtOper <> dataTab.Rows(v).Item(pozOper) Then
                                ok = False
                            End If
                        End If
                    End If

                    If ok Then 'pokud je správná operace
                        ' Each exported row becomes one dataPackItem holding one invoice. Filtered
                        ' rows produce no item and leave a gap in the id numbering.
                        writeXml.WriteStartElement("dat", "dataPackItem", Nothing) 'dataPackItem
                        ' The row index is appended, not a running count, so ids stay unique
                        ' within the file.
                        writeXml.WriteAttributeString("id", GetIdDokl(kodDokl) & v)
                        writeXml.WriteAttributeString("version", "2.0")

                        writeXml.WriteStartElement("inv", "invoice", Nothing)
                        writeXml.WriteAttributeString("version", "2.0")

                        ' Header children are written in a fixed order. Each optional one appears
                        ' only when its column is set and its cell passes NotEmptyOrDbNull.
                        writeXml.WriteStartElement("inv", "invoiceHeader", Nothing)

                        writeXml.WriteStartElement("inv", "invoiceType", Nothing)
                        writeXml.WriteValue(GetTypeDokl(kodDokl))
                        writeXml.WriteEndElement()

                        If pozPuvodDokl > -1 Then
                            If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozPuvodDokl)) Then
                                writeXml.WriteStartElement("inv", "originalDocument", Nothing)
                                writeXml.WriteValue(dataTab.Rows(v).Item(pozPuvodDokl))
                                writeXml.WriteEndElement()
                            End If
                        End If

                        If pozText > -1 Then
                            If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozText)) Then
                                writeXml.WriteStartElement("inv", "text", Nothing)
                                writeXml.WriteValue(dataTab.Rows(v).Item(pozText))
                                writeXml.WriteEndElement()
                            End If
                        End If
                        ' Payment type, like contract and centre below, is written as a typ:ids
                        ' reference inside its element rather than as plain text.
                        If pozZpuUhr > -1 Then
                            If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozZpuUhr)) Then
                                writeXml.WriteStartElement("inv", "paymentType", Nothing)
                                writeXml.WriteStartElement("typ", "ids", Nothing)
                                writeXml.WriteValue(dataTab.Rows(v).Item(pozZpuUhr))
                                writeXml.WriteEndElement()
                                writeXml.WriteEndElement()
                            End If
                        End If

                        ' The same fixed internal note is written on every item, whatever the row
                        ' holds.
                        writeXml.WriteStartElement("inv", "intNote", Nothing)
                        writeXml.WriteValue("dordaLia import ze souboru")
                        writeXml.WriteEndElement()

                        If pozVarSym > -1 Then
                            If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozVarSym)) Then
                                writeXml.WriteStartElement("inv", "symVar", Nothing)
                                writeXml.WriteValue(dataTab.Rows(v).Item(pozVarSym))
                                writeXml.WriteEndElement()
                            End If
                        End If

                        If pozDatVyst > -1 Then
                            If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozDatVyst)) Then
                                writeXml.WriteStartElement("inv", "date", Nothing)
                                ' An unparsable date makes DejDatum return an empty string, and
                                ' the element is then written empty rather than left out. The same
                                ' holds for the due and tax dates.
                                writeXml.WriteValue(DejDatum(dataTab.Rows(v).Item(pozDatVyst), formatDate))
                                writeXml.WriteEndElement()
                            End If
                        End If

                        If pozDatSpla > -1 Then
                            If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozDatSpla)) Then
                                writeXml.WriteStartElement("inv", "dateDue", Nothing)
                                writeXml.WriteValue(DejDatum(dataTab.Rows(v).Item(pozDatSpla), formatDate))
                                writeXml.WriteEndElement()
                            End If
                        End If

                        If pozDatDuzp > -1 Then
                            If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozDatDuzp)) Then
                                writeXml.WriteStartElement("inv", "dateTax", Nothing)
                                writeXml.WriteValue(DejDatum(dataTab.Rows(v).Item(pozDatDuzp), formatDate))
                                writeXml.WriteEndElement()
                            End If
                        End If

                        If pozZak > -1 Then
                            If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozZak)) Then
                                writeXml.WriteStartElement("inv", "contract", Nothing)
                                writeXml.WriteStartElement("typ", "ids", Nothing)
                                writeXml.WriteValue(dataTab.Rows(v).Item(pozZak))
                                writeXml.WriteEndElement()
                                writeXml.WriteEndElement()
                            End If
                        End If

                        If pozStr > -1 Then
                            If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozStr)) Then
                                writeXml.WriteStartElement("inv", "centre", Nothing)
                                writeXml.WriteStartElement("typ", "ids", Nothing)
                                writeXml.WriteValue(dataTab.Rows(v).Item(pozStr))
                                writeXml.WriteEndElement()
                                writeXml.WriteEndElement()
                            End If
                        End If

                        If pozFirma > -1 Then 'je adresa
                            ' The partner block depends only on the company column being set. With
                            ' it set, an id reference or an address element is written even when
                            ' the company cell itself is empty.
                            writeXml.WriteStartElement("inv", "partnerIdentity", Nothing)

                            Dim idAdr As String = String.Empty
                            ' An existing address is looked up only when the ico column is set and
                            ' its cell is filled.
                            If pozIcoAdr > -1 AndAlso kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozIcoAdr)) Then
                                idAdr = GetIdAdr(listIdAdr, dataTab.Rows(v).Item(pozIcoAdr))

                            End If

                            ' With no match, the full address is built from the row; a match
                            ' writes only typ:id with the stored id.
                            If idAdr.Equals(String.Empty) Then
                                writeXml.WriteStartElement("typ", "address", Nothing) 'firma
                                Dim company As String = ""
                                If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozFirma)) Then 'firma
                                    company = dataTab.Rows(v).Item(pozFirma)
                                End If
                                ' When the second company column is set, it is always appended
                                ' after a space, even if its cell is empty. Cells A and B give A
                                ' B; an empty first cell gives just B.
                                If pozFirma2 > -1 Then 'pokud existuje 2. sloupeček
                                    If Not company.Equals(String.Empty) Then
                                        company = company & " "
                                    End If
                                    company = company & dataTab.Rows(v).Item(pozFirma2)
                                End If

                                Dim fullAdr As New RowFullAdr("", "", "") 'adresa (lze zadat v jednom sloupečku s odělovačem nebo ve dvou zvlášť)
                                ' The one-column address is used only when both its column and a
                                ' separator are given; otherwise fullAdr stays empty and each part
                                ' comes from its own column.
                                If pozAdrFull > -1 And Not adrOddel.Equals(String.Empty) Then
                                    If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozAdrFull)) Then
                                        fullAdr = GetAdrFull(dataTab.Rows(v).Item(pozAdrFull), adrOddel)
                                    End If
                                End If

                                If Not company.Equals(String.Empty) Then
                                    writeXml.WriteStartElement("typ", "company", Nothing) 'firma
                                    writeXml.WriteValue(company)
                                    writeXml.WriteEndElement()
                                End If

                                ' Each part is chosen on its own: a non-empty part of the
                                ' one-column address wins, otherwise its own column is used. For
                                ' A;B with separator ; the street is A, the city B, and the zip
                                ' comes from the zip column.
                                If Not fullAdr.ulice.Equals(String.Empty) Then
                                    writeXml.WriteStartElement("typ", "street", Nothing) 'ulice
                                    writeXml.WriteValue(fullAdr.ulice)
                                    writeXml.WriteEndElement()
                                Else
                                    If pozUlice > -1 AndAlso kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozUlice)) Then
                                        writeXml.WriteStartElement("typ", "street", Nothing) 'ulice
                                        writeXml.WriteValue(dataTab.Rows(v).Item(pozUlice))
                                        writeXml.WriteEndElement()
                                    End If
                                End If

                                If Not fullAdr.mesto.Equals(String.Empty) Then
                                    writeXml.WriteStartElement("typ", "city", Nothing) 'město
                                    writeXml.WriteValue(fullAdr.mesto)
                                    writeXml.WriteEndElement()
                                Else
                                    If pozMesto > -1 AndAlso kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozMesto)) Then
                                        writeXml.WriteStartElement("typ", "city", Nothing) 'město
                                        writeXml.WriteValue(dataTab.Rows(v).Item(pozMesto))
                                        writeXml.WriteEndElement()
                                    End If
                                End If

                                If Not fullAdr.psc.Equals(String.Empty) Then
                                    writeXml.WriteStartElement("typ", "zip", Nothing) 'psc
                                    writeXml.WriteValue(fullAdr.psc)
                                    writeXml.WriteEndElement()
                                Else
                                    If pozPsc > -1 AndAlso kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozPsc)) Then
                                        writeXml.WriteStartElement("typ", "zip", Nothing) 'psc
                                        writeXml.WriteValue(dataTab.Rows(v).Item(pozPsc))
                                        writeXml.WriteEndElement()
                                    End If
                                End If

                                If pozIcoAdr > -1 AndAlso kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozIcoAdr)) Then
                                    writeXml.WriteStartElement("typ", "ico", Nothing) 'ico
                                    writeXml.WriteValue(dataTab.Rows(v).Item(pozIcoAdr))
                                    writeXml.WriteEndElement()
                                End If

                                If pozDicAdr > -1 AndAlso kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozDicAdr)) Then
                                    writeXml.WriteStartElement("typ", "dic", Nothing) 'dic
                                    writeXml.WriteValue(dataTab.Rows(v).Item(pozDicAdr))
                                    writeXml.WriteEndElement()
                                End If

                                If pozTel > -1 AndAlso kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozTel)) Then
                                    writeXml.WriteStartElement("typ", "phone", Nothing) 'telefon
                                    writeXml.WriteValue(dataTab.Rows(v).Item(pozTel))
                                    writeXml.WriteEndElement()
                                End If

                                ' Email is added only for issued-side types, see typSpolecnost.
                                ' The other contact fields are written for all types.
                                If pozEmail > -1 And typSpolecnost Then
                                    If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozEmail)) Then
                                        writeXml.WriteStartElement("typ", "email", Nothing) 'email
                                        writeXml.WriteValue(dataTab.Rows(v).Item(pozEmail))
                                        writeXml.WriteEndElement()
                                    End If
                                End If
                                writeXml.WriteEndElement() 'firma
                            Else
                                writeXml.WriteStartElement("typ", "id", Nothing)
                                writeXml.WriteValue(idAdr)
                                writeXml.WriteEndElement()
                            End If

                            ' Closes partnerIdentity, which was opened for both the address case
                            ' and the id case.
                            writeXml.WriteEndElement()
                        End If

                        writeXml.WriteEndElement() 'invoiceHeader

                        ' The summary holds either a foreignCurrency or a homeCurrency block,
                        ' never both.
                        writeXml.WriteStartElement("inv", "invoiceSummary", Nothing)

                        ' Currency of the row; it is compared with the home currency to choose the
                        ' block.
                        Dim mena As String = ""

                        If pozCastCelk > -1 AndAlso pozMena > -1 Then 'pokud je měna uvedena u ceny
                            If cenaSMenou Then
                                ' With the price-with-currency option on, the non-numeric text of
                                ' the total is taken as the currency. A filled currency cell below
                                ' still overrides it.
                                mena = DejMenu(dataTab.Rows(v).Item(pozCastCelk))
                            End If
                        End If

                        If pozMena > -1 Then 'pokud se oddělí standardní měna od cizí
                            If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozMena)) Then
                                mena = dataTab.Rows(v).Item(pozMena)
                            End If
                            ' Any mismatch selects foreignCurrency, including an empty mena
                            ' against a non-empty home currency. Example: home CZK with cell EUR
                            ' goes foreign, while cell CZK goes home.
                            If Not domMena = mena Then
                                writeXml.WriteStartElement("inv", "foreignCurrency", Nothing)

                                ' The currency element is written only from the currency cell. A
                                ' currency found only inside the price affects the choice above
                                ' but is never written.
                                If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozMena)) Then
                                    writeXml.WriteStartElement("typ", "currency", Nothing) 'mena
                                    writeXml.WriteStartElement("typ", "ids", Nothing)
                                    writeXml.WriteValue(dataTab.Rows(v).Item(pozMena))
                                    writeXml.WriteEndElement()
                                    writeXml.WriteEndElement()
                                End If

                                ' fPrice keeps the block to a single priceSum. The foreign-amount
                                ' column wins, and the total column is used only when that one is
                                ' unset or empty.
                                Dim fPrice As Boolean = True
                                If pozCastCizMena > -1 Then
                                    If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozCastCizMena)) Then
                                        writeXml.WriteStartElement("typ", "priceSum", Nothing) 'cena v cizí měně
                                        writeXml.WriteValue(cis.DejCisloPohoda(dataTab.Rows(v).Item(pozCastCizMena)))
                                        writeXml.WriteEndElement()
                                        fPrice = False
                                    End If
                                End If
                                If pozCastCelk > -1 Then
                                    If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozCastCelk)) And fPrice Then
                                        writeXml.WriteStartElement("typ", "priceSum", Nothing) 'cena v cizí měně
                                        writeXml.WriteValue(cis.DejCisloPohoda(dataTab.Rows(v).Item(pozCastCelk)))
                                        writeXml.WriteEndElement()
                                    End If
                                End If
                                writeXml.WriteEndElement()
                            Else 'domácí měna
                                ' This home-currency block repeats the one in the outer Else, so
                                ' any change to one must be made to both.
                                writeXml.WriteStartElement("inv", "homeCurrency", Nothing)
                                If pozCastCelk > -1 Then 'celkem
                                    If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozCastCelk)) Then
                                        ' The total goes to priceHighSum. The bases and VAT for
                                        ' the zero, two reduced and full rates follow, each
                                        ' optional.
                                        writeXml.WriteStartElement("typ", "priceHighSum", Nothing)
                                        writeXml.WriteValue(cis.DejCisloPohoda(dataTab.Rows(v).Item(pozCastCelk)))
                                        writeXml.WriteEndElement()
                                    End If
                                End If

                                If pozZakl0 > -1 Then
                                    If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozZakl0)) Then
                                        writeXml.WriteStartElement("typ", "priceNone", Nothing)
                                        writeXml.WriteValue(cis.DejCisloPohoda(dataTab.Rows(v).Item(pozZakl0)))
                                        writeXml.WriteEndElement()
                                    End If
                                End If

                                If pozZak1 > -1 Then
                                    If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozZak1)) Then
                                        writeXml.WriteStartElement("typ", "priceLow", Nothing)
                                        writeXml.WriteValue(cis.DejCisloPohoda(dataTab.Rows(v).Item(pozZak1)))
                                        writeXml.WriteEndElement()
                                    End If
                                End If

                                If pozDph1 > -1 Then
                                    If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozDph1)) Then
                                        writeXml.WriteStartElement("typ", "priceLowVAT", Nothing)
                                        writeXml.WriteValue(cis.DejCisloPohoda(dataTab.Rows(v).Item(pozDph1)))
                                        writeXml.WriteEndElement()
                                    End If
                                End If

                                If pozZak2 > -1 Then
                                    If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozZak2)) Then
                                        writeXml.WriteStartElement("typ", "price3", Nothing)
                                        writeXml.WriteValue(cis.DejCisloPohoda(dataTab.Rows(v).Item(pozZak2)))
                                        writeXml.WriteEndElement()
                                    End If
                                End If

                                If pozDph2 > -1 Then
                                    If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozDph2)) Then
                                        writeXml.WriteStartElement("typ", "price3VAT", Nothing)
                                        writeXml.WriteValue(cis.DejCisloPohoda(dataTab.Rows(v).Item(pozDph2)))
                                        writeXml.WriteEndElement()
                                    End If
                                End If

                                If pozZakPlne > -1 Then
                                    If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozZakPlne)) Then
                                        writeXml.WriteStartElement("typ", "priceHigh", Nothing)
                                        writeXml.WriteValue(cis.DejCisloPohoda(dataTab.Rows(v).Item(pozZakPlne)))
                                        writeXml.WriteEndElement()
                                    End If
                                End If

                                If pozDphPlne > -1 Then
                                    If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozDphPlne)) Then
                                        writeXml.WriteStartElement("typ", "priceHighVAT", Nothing)
                                        writeXml.WriteValue(cis.DejCisloPohoda(dataTab.Rows(v).Item(pozDphPlne)))
                                        writeXml.WriteEndElement()
                                    End If
                                End If

                                If pozZaokr > -1 Then 'Zaokrouhlení
                                    If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozZaokr)) Then
                                        ' Rounding is nested as round containing priceRound.
                                        writeXml.WriteStartElement("typ", "round", Nothing)
                                        writeXml.WriteStartElement("typ", "priceRound", Nothing)
                                        writeXml.WriteValue(cis.DejCisloPohoda(dataTab.Rows(v).Item(pozZaokr)))
                                        writeXml.WriteEndElement()
                                        writeXml.WriteEndElement()
                                    End If
                                End If

                                writeXml.WriteEndElement()
                            End If
                        Else 'domácí měna
                            ' Reached when no currency column is configured at all, so every row
                            ' is treated as home currency.
                            writeXml.WriteStartElement("inv", "homeCurrency", Nothing)
                            If pozCastCelk > -1 Then 'celkem
                                If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozCastCelk)) Then
                                    writeXml.WriteStartElement("typ", "priceHighSum", Nothing)
                                    writeXml.WriteValue(cis.DejCisloPohoda(dataTab.Rows(v).Item(pozCastCelk)))
                                    writeXml.WriteEndElement()
                                End If
                            End If

                            If pozZakl0 > -1 Then
                                If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozZakl0)) Then
                                    writeXml.WriteStartElement("typ", "priceNone", Nothing)
                                    writeXml.WriteValue(cis.DejCisloPohoda(dataTab.Rows(v).Item(pozZakl0)))
                                    writeXml.WriteEndElement()
                                End If
                            End If

                            If pozZak1 > -1 Then
                                If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozZak1)) Then
                                    writeXml.WriteStartElement("typ", "priceLow", Nothing)
                                    writeXml.WriteValue(cis.DejCisloPohoda(dataTab.Rows(v).Item(pozZak1)))
                                    writeXml.WriteEndElement()
                                End If
                            End If


                            If pozDph1 > -1 Then
                                If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozDph1)) Then
                                    writeXml.WriteStartElement("typ", "priceLowVAT", Nothing)
                                    writeXml.WriteValue(cis.DejCisloPohoda(dataTab.Rows(v).Item(pozDph1)))
                                    writeXml.WriteEndElement()
                                End If
                            End If


                            If pozZak2 > -1 Then
                                If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozZak2)) Then
                                    writeXml.WriteStartElement("typ", "price3", Nothing)
                                    writeXml.WriteValue(cis.DejCisloPohoda(dataTab.Rows(v).Item(pozZak2)))
                                    writeXml.WriteEndElement()
                                End If
                            End If

                            If pozDph2 > -1 Then
                                If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozDph2)) Then
                                    writeXml.WriteStartElement("typ", "price3VAT", Nothing)
                                    writeXml.WriteValue(cis.DejCisloPohoda(dataTab.Rows(v).Item(pozDph2)))
                                    writeXml.WriteEndElement()
                                End If
                            End If

                            If pozZakPlne > -1 Then
                                If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozZakPlne)) Then
                                    writeXml.WriteStartElement("typ", "priceHigh", Nothing)
                                    writeXml.WriteValue(cis.DejCisloPohoda(dataTab.Rows(v).Item(pozZakPlne)))
                                    writeXml.WriteEndElement()
                                End If
                            End If


                            If pozDphPlne > -1 Then
                                If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozDphPlne)) Then
                                    writeXml.WriteStartElement("typ", "priceHighVAT", Nothing)
                                    writeXml.WriteValue(cis.DejCisloPohoda(dataTab.Rows(v).Item(pozDphPlne)))
                                    writeXml.WriteEndElement()
                                End If
                            End If

                            If pozZaokr > -1 Then 'zaokrouhleni
                                If kontrXml.NotEmptyOrDbNull(dataTab.Rows(v).Item(pozZaokr)) Then
                                    writeXml.WriteStartElement("typ", "round", Nothing)
                                    writeXml.WriteStartElement("typ", "priceRound", Nothing)
                                    writeXml.WriteValue(cis.DejCisloPohoda(dataTab.Rows(v).Item(pozZaokr)))
                                    writeXml.WriteEndElement()
                                    writeXml.WriteEndElement()
                                End If
                            End If
                            writeXml.WriteEndElement()
                        End If

                        writeXml.WriteEndElement() 'invoiceSummary

                        writeXml.WriteEndElement() 'invoice
                        writeXml.WriteEndElement() 'dataPackItem

                    End If
                Next

                ' WriteEndDocument closes any element still open, ending the root dataPack. Flush
                ' then pushes the rest to the file before the Using block disposes the writer.
                writeXml.WriteEndDocument()
                writeXml.Flush()
            End Using

            'načtutí hodnot z ini
            kontrXml.DejIni(kodDokl, database)

            ' zavolá se Pohoda
            Dim chyba As String = kontrXml.VolejPohodu(kodDokl, pathPohoda, nameUziv, passUziv, False) ' vraci chybu
            ' These calls run after End Using, so the file is complete and closed before DejIni
            ' and VolejPohodu receive the type code that named it. An empty return counts as
            ' success; any other text is shown and ends the run with Result False.
            If Not chyba = "" Then
                MessageBox.Show("Import neproběhl: " & vbNewLine & chyba,
                                    "Chyba", MessageBoxButtons.OK, MessageBoxIcon.Error)
                'chybová hláška a předání false - chyba při načítání
                e.Result = False
            Else
                e.Result = True
            End If
        Catch ex As Exception
            ' Any exception from reading arguments, writing the file or the import calls lands
            ' here. The user then sees this message and a second one from RunWorkerCompleted.
            e.Result = False
            MessageBox.Show("Nahlášena chyba: " & ex.Message,
                           "Chyba", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    'Po dokončení import
    Private Sub BGW1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BGW1.RunWorkerCompleted
        ' Runs after DoWork on success or failure and undoes the disabling done in SaveDokl.
        ' e.Result holds the Boolean set in DoWork.
        Progress.Close() 'zavře se progressbar
        Hlavni.Enabled = True 'zpřístupní se hlavní okno
        Hlavni.Activate() 'aktivuje se hlavní okno

        If e.Result Then
            MessageBox.Show("Odeslání dokladů dokončeno.", "Info",
                                  MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("Odeslání dokladů neproběhlo správně",
                           "Chyba", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
    ''' <summary>
    ''' Returns the code of the first checked document radio button, tested in this order. With none
    ''' checked it returns an empty string, which leads to an empty note, id and type and a file
    ''' named .xml.
    ''' </summary>
    Private Function GetTypDokl() As String ' Kontrola o jaký typ dokladu jde
        With Hlavni
            If .RBFakV.Checked Then
                GetTypDokl = "fakV"
            ElseIf .RBFakP.Checked Then
                GetTypDokl = "fakP"
            ElseIf .RBDobroV.Checked Then
                GetTypDokl = "dobrV"
            ElseIf .RBVruboV.Checked Then
                GetTypDokl = "vrubV"
            ElseIf .RBZalFV.Checked Then
                GetTypDokl = "zalV"
            ElseIf .RBOstPohlV.Checked Then
                GetTypDokl = "pohlV"
            ElseIf .RBProformaFV.Checked Then
                GetTypDokl = "profV"
            ElseIf .RBOprDoklV.Checked Then
                GetTypDokl = "oprDV"
            ElseIf .RBPenaleV.Checked Then
                GetTypDokl = "penaleV"
            ElseIf .RBDobroP.Checked Then
                GetTypDokl = "dobrP"
            ElseIf .RBVruboP.Checked Then
                GetTypDokl = "vrubP"
            ElseIf .RBZalFP.Checked Then
                GetTypDokl = "zalP"
            ElseIf .RBZavazekP.Checked Then
                GetTypDokl = "zavP"
            ElseIf .RBProformaFP.Checked Then
                GetTypDokl = "profP"
            ElseIf .RBOprDoklP.Checked Then
                GetTypDokl = "oprDP"
            Else
                GetTypDokl = String.Empty
            End If
        End With
    End Function
    ''' <summary>
    ''' Builds the ico-to-id list from the address array that NactiAdrSkl delivers. p2d is
    ''' late-bound and indexed as two-dimensional: its second dimension runs over the addresses,
    ''' element 0 gives the id and element 3 the ico. Addresses lacking either value are skipped.
    ''' </summary>
    Private Function GetAdrId(p2d As Object) As List(Of RowIdIcoAdr)
        Dim listAdrId As New List(Of RowIdIcoAdr)
        For i = 0 To p2d.getlength(1) - 1
            If Not IsNothing(p2d(0, i)) And Not IsNothing(p2d(3, i)) Then
                Dim row As New RowIdIcoAdr(p2d(0, i), p2d(3, i))
                listAdrId.Add(row)
            End If
        Next
        Return listAdrId
    End Function
    ''' <summary>
    ''' Packs every setting BGW1_DoWork needs into a list whose positions form the contract with
    ''' e.Argument there, so the order of the Add calls cannot change without changing DoWork too.
    ''' Reading the form here, before the worker starts, keeps control access out of DoWork. When no
    ''' address array arrives, addresses are loaded here directly with an empty argument.
    ''' </summary>
    Private Function GetParam(p2dAdr As Object) As List(Of Object)
        If IsNothing(p2dAdr) Then
            p2dAdr = NactiAdrSkl.NactiAdresy("")
        End If
        Dim listAdrId As List(Of RowIdIcoAdr) = GetAdrId(p2dAdr)

        Dim listParam As New List(Of Object)
        With Hlavni
            ' The grid data source must be a DataTable, because DoWork reads its cells by row and
            ' column index.
            Dim dataTab As DataTable = .GVData.DataSource
            listParam.Add(dataTab)
            listParam.Add(.PathPohoda) 'umístění Pohody
            listParam.Add(.IcZak) 'ičo zákazníka
            listParam.Add(.Database) 'databezy
            listParam.Add(.NameUziv) 'uživatel
            listParam.Add(.PassUziv) 'heslo

            ' Highest row index rather than a row count; DoWork may lower it by the row cut.
            listParam.Add(.GVData.Rows.Count - 1) 'maximální počet řádků
            listParam.Add(GetTypDokl) 'typ dokladu

            'pozice sloupců s daným typem hodnot v datatable
            listParam.Add(.NUDCisFak.Value - 1)
            ' Each form number is a one-based column number. Subtracting one gives the zero-based
            ' index and turns 0, meaning unused, into -1. The values stay Decimal until DoWork
            ' converts them to Integer.
            listParam.Add(.NUDDatVysPri.Value - 1)
            listParam.Add(.NUDDatSplat.Value - 1)
            listParam.Add(.NUDCastCelk.Value - 1)
            listParam.Add(.NUDText.Value - 1)
            listParam.Add(.NUDFirma.Value - 1)
            listParam.Add(.NUDVarSym.Value - 1)
            listParam.Add(.NUDMena.Value - 1)
            listParam.Add(.TBDomMena.Text)
            listParam.Add(.ChBCenaSMenou.Checked)
            listParam.Add(.NUDZakl0.Value - 1)
            listParam.Add(.NUDZak1Sniz.Value - 1)
            listParam.Add(.NUDZakPlneDPH.Value - 1)
            listParam.Add(.NUDIc.Value - 1)
            listParam.Add(.NUDDic.Value - 1)
            listParam.Add(.NUDDatDuzp.Value - 1)
            listParam.Add(.NUDZak.Value - 1)
            listParam.Add(.NUDStr.Value - 1)
            ' The row cut is passed as a plain count, without the minus one.
            listParam.Add(.NUDCutRow.Value)
            listParam.Add(.NUDZpuUhr.Value - 1)
            listParam.Add(.TBDatum.Text) 'formát data
            listParam.Add(.NUDUlice.Value - 1)
            listParam.Add(.NUDMesto.Value - 1)
            listParam.Add(.NUDPsc.Value - 1)
            listParam.Add(.NUDCastCizMena.Value - 1)
            listParam.Add(.NUDDokl.Value - 1)
            listParam.Add(.TBDokl.Text)
            listParam.Add(.NUDZak2Sniz.Value - 1)
            listParam.Add(.NUDDph1Sniz.Value - 1)
            listParam.Add(.NUDDph2Sniz.Value - 1)
            listParam.Add(.NUDDphPlne.Value - 1)
            listParam.Add(.NUDZaokr.Value - 1)
            ' Company code text, which dejFirmu in DoWork resolves into ico and database
            ' overrides.
            listParam.Add(.CBFirma.Text)
            listParam.Add(.NUDFirma2.Value - 1)
            listParam.Add(.NUDPhone.Value - 1)
            listParam.Add(.NUDEmail.Value - 1)

            listParam.Add(.NUDAdresaFull.Value - 1)
            listParam.Add(.TBAdrOddel.Text)
            ' Last entry, read in DoWork as index 46.
            listParam.Add(listAdrId)
        End With
        Return listParam
    End Function
    ''' <summary>
    ''' Joins two cells with a space for names split across columns: A and B give A B, and an empty
    ''' first cell gives just B. The second cell is appended only when the first column is set, and
    ''' then whenever its own column is set, with no filled-cell check. An unset first column
    ''' returns an empty string.
    ''' </summary>
    Private Function SpojValue(table As DataTable, row As Integer, poz1 As Integer, poz2 As Integer) As String
        SpojValue = String.Empty
        If poz1 > -1 Then
            If kontrXml.NotEmptyOrDbNull(table.Rows(row).Item(poz1)) Then
                SpojValue = table.Rows(row).Item(poz1)
            End If
            If poz2 > -1 Then
                If Not SpojValue.Equals(String.Empty) Then
                    SpojValue = SpojValue & " "
                End If
                SpojValue = SpojValue & table.Rows(row).Item(poz2)
            End If
        End If
    End Function
    ''' <summary>
    ''' Returns the cell as text when the column is set and the cell passes NotEmptyOrDbNull;
    ''' otherwise it returns an empty string, so unset columns give empty fields.
    ''' </summary>
    Private Function GetValue(table As DataTable, row As Integer, item As Integer) As String
        If item > -1 AndAlso kontrXml.NotEmptyOrDbNull(table.Rows(row).Item(item)) Then
            GetValue = table.Rows(row).Item(item)
        Else
            GetValue = ""
        End If
    End Function
    ''' <summary>
    ''' Builds one address record per table row for ZalozAdr. It covers every row of the data table,
    ''' without the row cut or operation filter that DoWork applies. A row is kept only when it has
    ''' a company or a person name.
    ''' </summary>
    Private Function GetListAdr() As List(Of PJK.ZalozAdresy.RowListAdr)
        Dim listAd As New List(Of PJK.ZalozAdresy.RowListAdr)
        With Hlavni
            Dim tableDat As DataTable = .GVData.DataSource
            For i As Integer = 0 To tableDat.Rows.Count - 1
                Dim rowAd As New PJK.ZalozAdresy.RowListAdr("", "", "", "", "", "", "", "", "", "", "", "")
                Dim adrOk As Boolean = False
                Dim pos As Integer

                Dim nazev As String = SpojValue(tableDat, i, .NUDFirma.Value - 1, .NUDFirma2.Value - 1)
                If Not nazev.Equals(String.Empty) Then
                    rowAd.firmaAdr = nazev
                    adrOk = True
                End If

                Dim name As String = SpojValue(tableDat, i, .NUDName.Value - 1, .NUDName2.Value - 1)
                If Not name.Equals(String.Empty) Then
                    ' Names longer than 64 characters are cut to their first 64, so a 70-character
                    ' name becomes 64. The company text from its own columns is not shortened.
                    If name.Length > 64 Then
                        name = name.Substring(0, 64)
                    End If
                    rowAd.nameAdr = name
                    adrOk = True
                End If

                ' A row with only a person name therefore uses that name as the company too.
                If rowAd.firmaAdr.Equals(String.Empty) Then
                    rowAd.firmaAdr = rowAd.nameAdr
                End If

                Dim fullAdr As New RowFullAdr("", "", "") 'adresa (lze zadat v jednom sloupečku s odělovačem nebo ve dvou zvlášť)
                pos = .NUDAdresaFull.Value - 1
                ' Same precedence as in DoWork: a non-empty part of the one-column address wins,
                ' otherwise the separate column is read.
                If pos > -1 And Not .TBAdrOddel.Text.Equals(String.Empty) Then
                    If kontrXml.NotEmptyOrDbNull(tableDat.Rows(i).Item(pos)) Then
                        fullAdr = GetAdrFull(tableDat.Rows(i).Item(pos), .TBAdrOddel.Text)
                    End If
                End If
                If Not fullAdr.ulice.Equals(String.Empty) Then
                    rowAd.uliceAdr = fullAdr.ulice
                Else
                    rowAd.uliceAdr = GetValue(tableDat, i, .NUDUlice.Value - 1)
                End If

                If Not fullAdr.mesto.Equals(String.Empty) Then
                    rowAd.mestoAdr = fullAdr.mesto
                Else
                    rowAd.mestoAdr = GetValue(tableDat, i, .NUDMesto.Value - 1)
                End If

                If Not fullAdr.psc.Equals(String.Empty) Then
                    rowAd.pscAdr = fullAdr.psc
                Else
                    rowAd.pscAdr = GetValue(tableDat, i, .NUDPsc.Value - 1)
                End If

                Dim ucetFull As New RowUcetBanka("", "") 'účet (lze zadat v jednom sloupečku s odělovačem nebo ve dvou zvlášť)
                pos = .NUDUcetFull.Value - 1
                ' Account and bank follow the same rule, with their own column and separator.
                If pos > -1 And Not .TBUcetOddel.Text.Equals(String.Empty) Then
                    If kontrXml.NotEmptyOrDbNull(tableDat.Rows(i).Item(pos)) Then
                        ucetFull = GetUcetFull(tableDat.Rows(i).Item(pos), .TBUcetOddel.Text)
                    End If
                End If
                If Not ucetFull.ucet.Equals(String.Empty) Then
                    rowAd.ucetAdr = ucetFull.ucet
                Else
                    rowAd.ucetAdr = GetValue(tableDat, i, .NUDUcet.Value - 1)
                End If

                If Not ucetFull.banka.Equals(String.Empty) Then
                    rowAd.bankaAdr = ucetFull.banka
                Else
                    rowAd.bankaAdr = GetValue(tableDat, i, .NUDBanka.Value - 1)
                End If

                rowAd.icAdr = GetValue(tableDat, i, .NUDIc.Value - 1)
                rowAd.dicAdr = GetValue(tableDat, i, .NUDDic.Value - 1)
                rowAd.phoneAdr = GetValue(tableDat, i, .NUDPhone.Value - 1)
                rowAd.emailAdr = GetValue(tableDat, i, .NUDEmail.Value - 1)

                ' adrOk is set only by a company or a name, so rows with just an ico or an address
                ' are left out.
                If adrOk Then
                    listAd.Add(rowAd)
                End If
            Next
        End With
        Return listAd
    End Function
    ''' <summary>
    ''' Handles the end of address creation. An error message stops the chain and re-enables the
    ''' form. Otherwise addresses are loaded with the same call SaveDokl makes, so both paths
    ''' continue in NactiAdrSkl_DejData.
    ''' </summary>
    Private Sub EndZalAdr(chyba As String) Handles ZalozAdr.EndZalozAdresy
        With Hlavni 'načtení adres
            If Not chyba.Equals(String.Empty) Then
                Hlavni.Activate()
                MessageBox.Show(chyba, "Chyba",
                      MessageBoxButtons.OK, MessageBoxIcon.Error)
                Hlavni.Enabled = True
            Else
                Progress.ShowIn(ProgressBarStyle.Marquee, "Načítání upravených adres", "Načítám adresy z " & .Database, "", "") ' v progessbaru
                NactiAdrSkl.NactiAdrSkl(New PJK.Konstanty.RowPohoda(.PathPohoda, .IcZak, .Database, .NameUziv, .PassUziv), True, False, False, False)
            End If

        End With
    End Sub
    ''' <summary>
    ''' Receives the loaded address array and an error text; the other two arrays are not used here.
    ''' On success it changes the progress text, builds the argument array on this thread and starts
    ''' BGW1. On error it shows the message and re-enables the form, ending the chain.
    ''' </summary>
    Private Sub NactiAdrSkl_DejData(ByVal p2dAdr As Object, ByVal p2dSkl As Object, ByVal p2dCle As Object, chyba As String) Handles NactiAdrSkl.DejData
        Progress.Hide()
        If chyba = "" Then

            Progress.ShowIn(ProgressBarStyle.Marquee, "Odesílám data", "Odeslání dat dokladů.", "", "") ' v progessbaru

            'nastavení argumentů pro podřízený proces a spuštění procesu
            Dim p2d As Object() = GetParam(p2dAdr).ToArray()
            ' The form stays disabled from SaveDokl onward, so the user cannot start a second run
            ' while the worker is busy.
            BGW1.RunWorkerAsync(p2d)
        Else
            MessageBox.Show(chyba, "Chyba",
                       MessageBoxButtons.OK, MessageBoxIcon.Error)
            Hlavni.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Entry point of the import. The main form stays disabled until RunWorkerCompleted, an
    ''' address-creation error or an address-loading error enables it again.
    ''' </summary>
    Public Sub SaveDokl()
        Hlavni.Enabled = False
        With Hlavni
            ' With address creation checked, the addresses built by GetListAdr are created first
            ' and loading follows in EndZalAdr; otherwise loading starts at once.
            If .ChBZalAdr.Checked Then
                ZalozAdr.ZalozAdresy(New PJK.Konstanty.RowPohoda(.PathPohoda, .IcZak, .Database, .NameUziv, .PassUziv), GetListAdr, False)
            Else
                Progress.ShowIn(ProgressBarStyle.Marquee, "Načítání upravených adres", "Načítám adresy z " & .Database, "", "") ' v progessbaru
                NactiAdrSkl.NactiAdrSkl(New PJK.Konstanty.RowPohoda(.PathPohoda, .IcZak, .Database, .NameUziv, .PassUziv), True, False, False, False)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Street, city and zip parsed by GetAdrFull from a one-column address; an empty string marks a
    ''' missing part.
    ''' </summary>
    Public Class RowFullAdr
        Public ulice As String
        Public mesto As String
        Public psc As String

        Public Sub New(ulice As String, mesto As String, psc As String)
            Me.ulice = ulice
            Me.mesto = mesto
            Me.psc = psc
        End Sub
    End Class
    ''' <summary>
    ''' Pairs an address id with its ico, used by GetIdAdr.
    ''' </summary>
    Public Class RowIdIcoAdr
        Public idAdr As String
        Public icoAdr As String
        Public Sub New(idAdr As String, icoAdr As String)
            Me.idAdr = idAdr
            Me.icoAdr = icoAdr
        End Sub
    End Class
    ''' <summary>
    ''' Account and bank parsed by GetUcetFull; an empty string marks a missing part.
    ''' </summary>
    Public Class RowUcetBanka
        Public ucet As String
        Public banka As String
        Public Sub New(ucet As String, banka As String)
            Me.ucet = ucet
            Me.banka = banka
        End Sub
    End Class
End Class
