' Runs a Windows Forms screen that loads tabular data from an Excel, CSV or XML file into a
' read-only grid, then saves the loaded data as documents of the type chosen by a group of radio
' buttons. A load click checks the settings through KontrNastaveni, disables the form and hands
' the file to a fresh ZALNOVIA.LoadFile, which answers through its DejData event; LoadFile_dejData
' builds the grid, fits column widths, shades the last rows and enables saving. Named import
' templates are loaded, saved, renamed, copied and deleted per template type TypSabl, and
' DejTypSablony is called before TypSabl is used. Settings are read on Load and when the settings
' window closes, and are written on FormClosed.
Imports System.IO
Imports ZALNOVIA

Partial Public Class Hlavni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public properties hold configuration for other classes to read or fill; in this form only
    ''' TypSabl is read, as the key for the template lists.
    ''' </summary>
    Public Property IcZak As String = ""
    Public Property PassAdmin As String = ""
    Public Property PassUziv As String = ""
    Public Property EditSabl As Boolean = False
    Public Property DatPlatnosti As String = ""
    Public Property PlatNeomezovat As Boolean = False
    Public Property SkrytSQL As Boolean = False
    Public Property PovolitZalKarty As Boolean = False
    Public Property MultiLicence As Boolean = False
    Public Property BezZalohy As Boolean = False
    Public Property PathPohoda As String = ""
    Public Property ServerName As String = ""
    Public Property Database As String = ""
    Public Property NameAdmin As String = ""
    Public Property NameUziv As String = ""
    Public Property NotMicrosoftPass As Boolean = False
    Public Property TypSabl As String = ""
    Public Property PoleIni As Object
    Public Property PoleNast As Object
    ''' <summary>
    ''' One progress window, one template store and one template handler live as long as the form,
    ''' so every handler shares the same instances.
    ''' </summary>
    Dim progress As New ZALNOVIA.Progress
    Dim sablNast As New ZALNOVIA.SablNast
    Dim obslSablona As New ObsluhaSablona


    ''' <summary>
    ''' Declared WithEvents but created only in BLoadFile_Click, so DejData is handled only after
    ''' the first load and always for the newest LoadFile instance.
    ''' </summary>
    Private WithEvents LoadFile As ZALNOVIA.LoadFile
    Private WithEvents Nastaveni As New ZALNOVIA.Nastaveni
    Private WithEvents SablNastRen As New ZALNOVIA.SablRename
    Private WithEvents CisFirmy As New ZALNOVIA.CisFirmy

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Hlavni_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' načtení setings
        Dim load As New ObsluhaNastaveni
        ' Settings are read before the controls below are checked, so values restored here decide
        ' defaults such as the separator, the encoding and whether loading is enabled.
        load.NactiNast()
        load.LoadNastOstatni()

        ' kontorla adresářů
        If Directory.Exists("xml") = False Then
            ' Folders are relative to the current working directory and are created only when
            ' missing, so an existing folder and its files are left alone.
            Directory.CreateDirectory("xml")
        End If

        If Directory.Exists(Path.Combine("xml", "response")) = False Then
            Directory.CreateDirectory(Path.Combine("xml", "response"))
        End If

        If Directory.Exists("data") = False Then
            Directory.CreateDirectory("data")
        End If

        LVybSou.Text = ""
        LPolozek.Text = "0"

        ' An empty separator falls back to a semicolon, and an empty encoding falls back to UTF-8
        ' below.
        If TBOddel.Text = "" Then
            TBOddel.Text = ";"
        End If

        ' nastavení tlačítka načtení
        If TBVybSou.Text = "" Then
            BLoadFile.Enabled = False
        Else
            BLoadFile.Enabled = True
        End If

        ' nastavení výběru souboru
        If TBVybSou.Text <> "" Then
            OFD1.FileName = TBVybSou.Text
        End If

        ' kompinace výchozího kódování
        If CBKodovani.Text = "" Then
            CBKodovani.Text = "UTF-8"
        End If

        ' Saving stays disabled until a load succeeds in LoadFile_dejData.
        BSaveDokl.Enabled = False


        ' The grid is display-only, with whole-row selection of one row at a time.
        With GVData
            .RowHeadersWidth = 15
            .RowTemplate.Height = 19
            .CellBorderStyle = DataGridViewCellBorderStyle.SunkenHorizontal
            .ColumnHeadersHeight = 20
            .MultiSelect = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .BackgroundColor = Color.White
            .GridColor = Color.Black
            .ReadOnly = True
        End With


        Dim hlp As New Help
        hlp.Nastav()

        ' The file label is set only when the restored path still exists, so a stale path keeps
        ' the label blank while the load button stays enabled from the earlier check.
        If TBVybSou.Text <> "" Then
            If File.Exists(TBVybSou.Text) = True Then
                LVybSou.Text = Path.GetFileName(TBVybSou.Text)
                BLoadFile.Enabled = True
            End If
        End If


    End Sub

    Private Sub Hlavni_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Dim obslNast As New ObsluhaNastaveni
        ' Pairs with LoadNastOstatni in Hlavni_Load, so the remaining settings are written when
        ' the form closes.
        obslNast.SaveNastOstatni()
    End Sub

    ' po zavření nastavení
    Private Sub Konec_nastaveni() Handles Nastaveni.CloseForm
        Dim obslNast As New ObsluhaNastaveni
        ' Settings are read again after the settings window closes, so changes made there reach
        ' later load and save checks.
        obslNast.NactiNast()
    End Sub

    Private Sub BNastav_Click(sender As Object, e As EventArgs) Handles BNastav.Click
        ' The form is disabled while the settings window is shown and enabled again as soon as
        ' ShowIn returns.
        Enabled = False
        Nastaveni.ShowIn(False, True)
        Enabled = True
        Activate()
    End Sub

    Private Sub BOk_Click(sender As Object, e As EventArgs) Handles BOk.Click
        Close()
    End Sub

    Private Sub Logo_Click(sender As Object, e As EventArgs) Handles Logo.Click
        ' Opens the vendor web page through the shell with its default handler.
        System.Diagnostics.Process.Start("https://www.software-vendor.example/")
    End Sub

    Private Sub BVybSou_Click(sender As Object, e As EventArgs) Handles BVybSou.Click
        With OFD1
            If TBVybSou.Text <> "" Then
                ' The dialog starts in the folder of the current path when one is set.
                .InitialDirectory = Path.GetDirectoryName(TBVybSou.Text)
            End If
            If RBCsv.Checked = True Then ' CSV soubor
                .Filter = "CSV File|*.csv"
            ElseIf RBXml.Checked = True Then ' xml soubor
                .Filter = "XML File|*.xml"
            Else ' XLS soubory
                .Filter = "Excel Office|*.xls;*.xlsx"
            End If
            ' FileName is cleared before the dialog opens, so a cancelled dialog returns an empty
            ' name, which clears the path and disables loading below.
            .FileName = ""
            .ShowDialog()
            TBVybSou.Text = .FileName
            LVybSou.Text = .SafeFileName
        End With

        If TBVybSou.Text = "" Then
            BLoadFile.Enabled = False
        Else
            BLoadFile.Enabled = True
        End If
    End Sub

    ' označení typu exelu -- klasický
    Private Sub RBXls_CheckedChanged(sender As Object, e As EventArgs) Handles RBXls.CheckedChanged
        ' CheckedChanged also fires when a button is unchecked, so each of these handlers acts
        ' only when its own button becomes checked; classic Excel needs a sheet name, but no
        ' encoding or separator.
        If RBXls.Checked = True Then
            CBKodovani.Enabled = False
            TBOddel.Enabled = False
            TBList.Enabled = True
        End If

    End Sub

    ' označení typu exelu -- novější
    Private Sub RBXlsAlter_CheckedChanged(sender As Object, e As EventArgs) Handles RBXlsAlter.CheckedChanged
        If RBXlsAlter.Checked = True Then
            CBKodovani.Enabled = False
            TBOddel.Enabled = False
            TBList.Enabled = False
        End If
    End Sub

    ' označení typu souboru CSV
    Private Sub RBCsv_CheckedChanged(sender As Object, e As EventArgs) Handles RBCsv.CheckedChanged
        ' Only CSV uses the encoding and the separator.
        If RBCsv.Checked = True Then
            CBKodovani.Enabled = True
            TBOddel.Enabled = True
            TBList.Enabled = False
        End If
    End Sub

    ' označení typu souboru XML
    Private Sub RBXml_CheckedChanged(sender As Object, e As EventArgs) Handles RBXml.CheckedChanged
        If RBXml.Checked = True Then
            CBKodovani.Enabled = False
            TBOddel.Enabled = False
            TBList.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Estimates a column width at 7 pixels per character. Short text gets 70, a longer heading
    ''' wins, and any result above 300 becomes 200. Example: heading "Name" gives (4+3)*7 = 49, cell
    ''' "abc" gives 21, which is under 50 and becomes 70, larger than 49, so 70; a 45-character cell
    ''' gives 315, which becomes 200.
    ''' </summary>
    Private Function GetWidth(nazCol As String, txt As String) As Integer
        Dim width As Integer = 0
        Dim wNadpis As Integer = 0
        ' síla nadpisu
        If IsNothing(nazCol) = False Then
            wNadpis = (nazCol.Length + 3) * 7
        End If

        If IsNothing(txt) = False Then
            width = txt.ToString.Length * 7
        End If
        ' minimum :)
        If width < 50 Then
            width = 70
        End If
        ' větší nastavuji nadpis
        If width < wNadpis Then
            width = wNadpis
        End If
        ' maximum
        If width > 300 Then
            width = 200
        End If

        Return width
    End Function

    ' 21.7.2020 - pokud je kvůli ukončení práce formu 1 s načtením dat pokus o opakované zavolání metody 
    '             ohlášena chyba - nastala kvůli opětovnému zavolání už po uzavření formu
    '             musí se osetřit chyby -- 2 části.
    Private Sub LoadFile_dejData(p2d As Object, pocRow As Integer, pocCol As Integer, ok As Boolean, table As DataTable, head As List(Of String)) Handles LoadFile.DejData

        ' The progress window from BLoadFile_Click is hidden whether or not the load succeeded.
        progress.Hide()

        ' tohle je pro naplnění GridData - buď zleva pole, nebo celý table
        If IsNothing(GVData.DataSource) = False Then
            GVData.DataSource = Nothing
            GVData.Refresh()
        Else
            GVData.Rows.Clear()
            GVData.Columns.Clear()
        End If

        ' pokud načte OK, tak show zprávě
        If ok = True Then

            Dim mess As New ZALNOVIA.MessagePJ

            Me.Activate()
            mess.Show()
            mess.MessagePJ("Načteno " & pocRow & " řádků, " & pocCol & " sloupců. Zpracovávám ...", "Zpracování dat")

            ' problém s větším množstvím dat -v .xls. Většinou je to kvůli tomu Line(), dá se to prý
            ' řešit těmito kouzly, ale s tím nejde pracovat. Pokusil jsem se to vyřešit v LoadFile -- ok
            '  (https://www.excelfunctions.net/Limited-choice-of-line-styles-in-Excel-charts.html)
            '  (https://stackoverflow.com/questions/24571351/there-are-too-many-data-line-styles-in-this-chart)
            '  (https://social.msdn.microsoft.com/Forums/office/en-US/7db2b0b3-118e-4389-b2ae-1635311e9990/line-styles-disappear-in-an-excel-20-or-xy-scatter-chart-published-and-viewed-using?forum=exceldev)

            If IsNothing(table) = True Then
                ' vytvoření tabulky a naplnění daty
                Dim dt As New DataTable
                ' The late-bound length check goes on only when the 2-D array has elements. Index
                ' (col, 0) holds headings and (col, row) holds data, and both loops run to pocCol
                ' inclusive. Example: pocCol = 2 gives three columns named "1 …", "2 …" and "3 …"
                ' from the headings.
                If p2d.length Then
                    ' nejdříve přidám sloupce s názvy
                    For col As Integer = 0 To pocCol
                        dt.Columns.Add(CStr(col + 1) & " " & p2d(col, 0))
                    Next
                    For row As Integer = 1 To pocRow
                        dt.Rows.Add()
                        ' With more than 1000 rows the counter updates only every 100th row, to
                        ' limit redraws; smaller loads update on each row.
                        If pocRow > 1000 Then
                            If row Mod 100 = 0 Then
                                mess.Pocet(row.ToString)
                            End If
                        Else
                            mess.Pocet(row.ToString)
                        End If

                        For col As Integer = 0 To pocCol
                            dt.Rows(dt.Rows.Count - 1)(col) = p2d(col, row)
                        Next
                    Next
                    ' When the loader already supplied a DataTable, the array is skipped and that
                    ' table is bound directly.
                    table = dt
                End If
            End If
            GVData.DataSource = table
            ' The row count is taken again from the bound grid, and this is the number shown in
            ' LPolozek.
            pocRow = GVData.Rows.Count

            ' Widths are fitted only for fewer than 20 columns. They are sized from the heading
            ' and the first data row, or from the heading alone when there is no data row.
            If GVData.Columns.Count < 20 Then
                For i As Integer = 0 To GVData.Columns.Count - 1
                    GVData.Columns.Item(i).Width = GetWidth(GVData.Columns.Item(i).Name, If(pocRow > 0, Convert.ToString(GVData.Rows(0).Cells(i).Value), Nothing))
                Next
            End If


            ' The trailing rows are shaded after binding, because the row styles need the grid
            ' rows to exist.
            Nastav_orez()

            mess.Close()
            BSaveDokl.Enabled = True

            LPolozek.Text = pocRow
        End If
        ' The form is enabled again here even when ok is False, because BLoadFile_Click disabled
        ' it before starting the load.
        Me.Enabled = True
        Activate()


    End Sub

    '4.4.2020
    Private Sub BLoadFile_Click(sender As Object, e As EventArgs) Handles BLoadFile.Click

        Dim errors As String = ""
        Dim knastav = New KontrNastaveni
        ' A new loader is made for each click, built with the file label and the grid.
        LoadFile = New ZALNOVIA.LoadFile(LVybSou.Text, GVData)
        LPolozek.Text = "0"

        ' kontrola nastavení
        If knastav.KontrNastav(errors, 0) Then
            ' zjistit, jaký je zadaný Excel a podle toho načíst
            ' excel
            If RBXls.Checked = True Then
                ' jedná se o xls soubor
                If Path.GetExtension(TBVybSou.Text).ToLower = ".xls" Or Path.GetExtension(TBVybSou.Text).ToLower = ".xlsx" Then
                    ' načtení
                    Me.Enabled = False
                    progress.ShowIn(ProgressBarStyle.Marquee, "Načítání dat", "Načítám data ze zadaného souboru.", "", "")
                    ' The first argument tells the loader the file kind: 1 classic Excel, 2 the
                    ' other Excel reader, 3 CSV, 4 XML. Only kind 2 passes NUDPorList; the others
                    ' pass 0.
                    LoadFile.NactiFile(1, TBVybSou.Text, TBList.Text, NUDOdRow.Value, TBOddel.Text, CBKodovani.Text, 0, "")
                Else
                    MessageBox.Show("Není vybrán .xls nebo .xlsx soubor", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If

            If RBXlsAlter.Checked = True Then
                ' jedná se o xls soubor
                If Path.GetExtension(TBVybSou.Text).ToLower = ".xls" Or Path.GetExtension(TBVybSou.Text).ToLower = ".xlsx" Then
                    ' načtení
                    Me.Enabled = False
                    progress.ShowIn(ProgressBarStyle.Marquee, "Načítání dat", "Načítám data ze zadaného souboru.", "", "")
                    LoadFile.NactiFile(2, TBVybSou.Text, TBList.Text, NUDOdRow.Value, TBOddel.Text, CBKodovani.Text, NUDPorList.Value, "")
                Else
                    MessageBox.Show("Není vybrán .xls nebo .xlsx soubor", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If

            ' csv
            If RBCsv.Checked = True Then
                ' jedná se o csv soubor
                If Path.GetExtension(TBVybSou.Text).ToLower = ".csv" Then
                    ' načtení
                    Me.Enabled = False
                    progress.ShowIn(ProgressBarStyle.Marquee, "Načítání dat", "Načítám data ze zadaného souboru.", "", "")
                    LoadFile.NactiFile(3, TBVybSou.Text, TBList.Text, NUDOdRow.Value, TBOddel.Text, CBKodovani.Text, 0, "")
                Else
                    MessageBox.Show("Není vybrán .csv soubor", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If

            ' xml
            If RBXml.Checked = True Then
                ' jedná se o xml soubor
                If Path.GetExtension(TBVybSou.Text).ToLower = ".xml" Then
                    ' načtení
                    Me.Enabled = False
                    progress.ShowIn(ProgressBarStyle.Marquee, "Načítání dat", "Načítám data ze zadaného souboru.", "", "")
                    LoadFile.NactiFile(4, TBVybSou.Text, TBList.Text, NUDOdRow.Value, TBOddel.Text, CBKodovani.Text, 0, "")
                Else
                    MessageBox.Show("Není vybrán .xml soubor", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If

        Else
            MessageBox.Show(errors, "Chyba nastavení", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    Private Sub BSaveImp_Click(sender As Object, e As EventArgs) Handles BSaveImp.Click
        ' With no template name the user gets an error and is then asked for a name. Saving goes
        ' on only if a name was entered.
        If CBSablona.Text = "" Then
            MessageBox.Show("Není zadán název šablony - nelze uložit.", "Chyba", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Dim txtMess As New ZALNOVIA.MessageText
            txtMess.ShowIn("Zadání názvu šablony", "Zadejte název šablony pro uložení:")
            If txtMess.textMess <> "" Then
                CBSablona.Text = txtMess.textMess
            End If
        End If

        If CBSablona.Text <> "" Then
            ' The current template string is saved under the type and name, then the combo list is
            ' rebuilt from the store.
            obslSablona.DejTypSablony()
            sablNast.SaveSablona(TypSabl, CBSablona.Text, "", obslSablona.DejRetezSablona(TypSabl))
            CBSablona.Items.Clear()
            obslSablona.NaplnCBSabl(sablNast.DejSeznamSablon(TypSabl))
        End If

    End Sub

    Private Sub BSaveDokl_Click(sender As Object, e As EventArgs) Handles BSaveDokl.Click

        Dim knastav As New KontrNastaveni
        Dim Msave As New SaveFakt
        Dim errors As String = ""

        ' kontrola nastavení
        If knastav.KontrNastav(errors, 1) Then
            Msave.SaveDokl()
        Else
            MessageBox.Show(errors, "Chyba nastavení", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' A template is loaded both on selection and on leaving the combo, so a typed name is also
    ''' applied.
    ''' </summary>
    Private Sub CBSablona_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBSablona.SelectedIndexChanged
        obslSablona.DejTypSablony()
        obslSablona.RozdelRetezSablona(sablNast.LoadSablona(TypSabl, CBSablona.Text))
    End Sub

    Private Sub CBSablona_Leave(sender As Object, e As EventArgs) Handles CBSablona.Leave
        obslSablona.DejTypSablony()
        obslSablona.RozdelRetezSablona(sablNast.LoadSablona(TypSabl, CBSablona.Text))
    End Sub

    ''' <summary>
    ''' The rename/copy window disables this form before it opens; its CloseForm event enables the
    ''' form again.
    ''' </summary>
    Private Sub JenKonecRename() Handles SablNastRen.CloseForm
        Me.Enabled = True
    End Sub

    ''' <summary>
    ''' After a successful rename or copy, the new name is selected, its template is loaded and the
    ''' list is rebuilt for the same type.
    ''' </summary>
    Private Sub KonecRename(newName As String) Handles SablNastRen.CloseFormOk
        '  zjištění typu šablony
        CBSablona.Items.Clear()
        CBSablona.Text = newName
        obslSablona.DejTypSablony()
        obslSablona.RozdelRetezSablona(sablNast.LoadSablona(TypSabl, CBSablona.Text))
        obslSablona.NaplnCBSabl(sablNast.DejSeznamSablon(TypSabl))
    End Sub

    Private Sub BRenameSabl_Click(sender As Object, e As EventArgs) Handles BRenameSabl.Click
        ' The same window serves rename ("renam") and copy ("kopie"), told apart by the first
        ' argument.
        Me.Enabled = False
        ' zjištění typu šablony
        obslSablona.DejTypSablony()
        SablNastRen.ShowIn("renam", TypSabl, CBSablona.Text)
    End Sub

    Private Sub BDelSabl_Click(sender As Object, e As EventArgs) Handles BDelSabl.Click

        '  zjištění typu šablony
        obslSablona.DejTypSablony()
        ' After deletion the template fields are cleared and the list is refilled.
        sablNast.DelSabl(TypSabl, CBSablona.Text)
        CBSablona.Items.Clear()
        obslSablona.ClearSabl(True)
        obslSablona.NaplnCBSabl(sablNast.DejSeznamSablon(TypSabl))
    End Sub

    Private Sub BKopieSabl_Click(sender As Object, e As EventArgs) Handles BKopieSabl.Click
        Me.Enabled = False
        '  zjištění typu šablony
        obslSablona.DejTypSablony()
        SablNastRen.ShowIn("kopie", TypSabl, CBSablona.Text)
    End Sub

    ''' <summary>
    ''' Shared by all fifteen document-type buttons. Switching the type fires it twice, once for the
    ''' unchecked button and once for the checked one, and each pass clears the template fields and
    ''' reloads the list for TypSabl.
    ''' </summary>
    Private Sub RBFakV_CheckedChanged(sender As Object, e As EventArgs) Handles RBFakV.CheckedChanged, RBFakP.CheckedChanged, RBOprDoklP.CheckedChanged, _
                                                                                RBProformaFP.CheckedChanged, RBZavazekP.CheckedChanged, RBZalFP.CheckedChanged, RBVruboP.CheckedChanged, RBDobroP.CheckedChanged, _
                                                                                RBOprDoklV.CheckedChanged, RBOstPohlV.CheckedChanged, RBPenaleV.CheckedChanged, RBProformaFV.CheckedChanged, RBZalFV.CheckedChanged, RBVruboV.CheckedChanged, RBDobroV.CheckedChanged
        Nastav_enabled()
        CBSablona.Items.Clear()
        obslSablona.ClearSabl(True)
        obslSablona.NaplnCBSabl(sablNast.DejSeznamSablon(TypSabl))
    End Sub

    Private Sub Nastav_enabled()
        ' The email field is enabled only for the eight issued-document types listed here; every
        ' other type disables it.
        If RBFakV.Checked = True Or RBDobroV.Checked = True Or RBVruboV.Checked = True Or
                    RBZalFV.Checked = True Or RBOstPohlV.Checked = True Or RBProformaFV.Checked = True Or RBOprDoklV.Checked = True Or RBPenaleV.Checked = True Then
            NUDEmail.Enabled = True
        Else
            NUDEmail.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Centres the form on each resize, within the parent's screen area or else the working area of
    ''' its screen. Example: a 1920-wide area at left 0 and an 800-wide form give left = (1920 −
    ''' 800) \ 2 = 560.
    ''' </summary>
    Private Sub Hlavni_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        Dim rect As Rectangle
        If Parent IsNot Nothing Then
            rect = Parent.RectangleToScreen(Parent.ClientRectangle)
        Else
            rect = Screen.FromPoint(Location).WorkingArea
        End If
        Dim posLeft As Integer = rect.Left + (rect.Width - Width) \ 2
        Dim posTop As Integer = rect.Top + (rect.Height - Height) \ 2
        Location = New Point(posLeft, posTop)
    End Sub

    Private Sub TBVybSou_Leave(sender As Object, e As EventArgs) Handles TBVybSou.Leave
        ' The label follows a typed path, but the load button's enabled state is not changed here.
        If TBVybSou.Text <> "" Then
            LVybSou.Text = Path.GetFileName(TBVybSou.Text)
        End If
    End Sub

    ''' <summary>
    ''' Shades the last NUDCutRow rows, for example rows 7, 8 and 9 of 10 when the value is 3.
    ''' Nothing changes when the grid has no more rows than that value, so earlier colours stay.
    ''' </summary>
    Private Sub Nastav_orez()
        If GVData.Rows.Count > NUDCutRow.Value Then
            For i As Integer = 0 To GVData.Rows.Count - 1
                If i < GVData.Rows.Count - NUDCutRow.Value Then
                    GVData.Rows(i).DefaultCellStyle.BackColor = Color.White
                Else
                    GVData.Rows(i).DefaultCellStyle.BackColor = Color.PeachPuff
                End If
            Next
        End If
    End Sub

    Private Sub NUDCutRow_ValueChanged(sender As Object, e As EventArgs) Handles NUDCutRow.ValueChanged
        Nastav_orez()
    End Sub

    Private Sub BFirmy_Click(sender As Object, e As EventArgs) Handles BFirmy.Click
        ' The form stays disabled while the company list is shown and is enabled again when ShowIn
        ' returns.
        Me.Enabled = False
        CisFirmy.ShowIn()
        Me.Enabled = True
        Activate()
    End Sub

    Private Sub Konec_cisFirmy() Handles CisFirmy.CloseForm
        Dim fir As New ObsluhaFirmy

        ' Companies are read again after the company window closes.
        fir.nactiFirmy()
    End Sub

    Private Sub NUDAdresaFull_ValueChanged(sender As Object, e As EventArgs) Handles NUDAdresaFull.ValueChanged
        ' The address separator is used only when the full-address value is above zero.
        If NUDAdresaFull.Value > 0 Then
            TBAdrOddel.Enabled = True
        Else
            TBAdrOddel.Enabled = False
        End If
    End Sub

End Class
