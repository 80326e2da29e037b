''' <summary>
''' Short help texts shown as tooltips over the controls of the main window.
''' </summary>
Public Class Help

    ''' <summary>
    ''' One ToolTip instance carries the text for every control listed here, so a control left out
    ''' of this list simply shows no tip.
    ''' </summary>
    Public Sub Nastav()
        With Hlavni
            Dim tip As New ToolTip
            tip.SetToolTip(.BVybSou, "Vyberte soubor se seznamem dokladů (xls, xlsx, csv nebo xml).")
            tip.SetToolTip(.TBVybSou, "Cesta k souboru, ze kterého se doklady načtou.")
            tip.SetToolTip(.BLoadFile, "Načte vybraný soubor do tabulky.")
            ' The two Excel choices differ in how the sheet is picked: by the name in TBList for
            ' RBXls, and by the position in NUDPorList for RBXlsAlter.
            tip.SetToolTip(.RBXls, "Excel načtený přes MS Office, list se vybírá podle jména.")
            tip.SetToolTip(.RBXlsAlter, "Excel načtený bez MS Office, list se vybírá podle pořadí.")
            tip.SetToolTip(.RBCsv, "Textový soubor CSV s oddělovačem a kódováním.")
            tip.SetToolTip(.RBXml, "Soubor XML, načte se jeho první tabulka.")
            tip.SetToolTip(.NUDOdRow, "Řádek souboru, na kterém jsou nadpisy sloupců.")
            ' Rows are counted from the end. With a value of 1 and three data rows, all three rows
            ' are shown, but only the first two are sent.
            tip.SetToolTip(.NUDCutRow, "Počet řádků, které se na konci souboru neodešlou.")
            tip.SetToolTip(.CBSablona, "Šablona s čísly sloupců pro zvolený typ dokladu.")
            tip.SetToolTip(.BSaveImp, "Uloží čísla sloupců jako šablonu pod zadaným názvem.")
            tip.SetToolTip(.BSaveDokl, "Odešle načtené doklady do SW Pohoda.")
            tip.SetToolTip(.ChBZalAdr, "Před odesláním dokladů založí adresy partnerů.")
        End With
    End Sub

End Class
