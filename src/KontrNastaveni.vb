''' <summary>
''' Checks the main form's settings before work that depends on them, stopping at the first rule
''' that fails: it puts a Czech message into hlaska and returns False, otherwise it returns True and
''' leaves hlaska untouched. The odkud argument picks which rule groups run: the connection rules
''' always run, 1 adds range checks of the template columns and the row cut against the loaded grid,
''' and every value except 2 adds the import file rules.
''' </summary>
Public Class KontrNastaveni

    Public Function KontrNastav(ByRef hlaska As String, ByVal odkud As Integer) As Boolean
        ' Reads the default instance of the Hlavni form, so the checks see whatever that open form
        ' currently holds.
        Dim frmHlavni As Hlavni = Hlavni
        If frmHlavni.PathPohoda = "" Then
            hlaska = "Není zadána cesta do adresáře SW Pohoda!"
            Return False
        End If
        If frmHlavni.Database = "" Then
            hlaska = "Není zadáno jméno databáze v SW Pohoda!"
            Return False
        End If
        If frmHlavni.NameUziv = "" Then
            hlaska = "Není zadáno jméno uživatele pro přihlášení do SW Pohoda!"
            Return False
        End If
        ' The server name is required only when the SQL section is not hidden, and the database
        ' login name and password are required only when NotMicrosoftPass is also set.
        If frmHlavni.SkrytSQL = False Then
            If frmHlavni.ServerName = "" Then
                hlaska = "Není zadáno jméno SQL serveru!"
                Return False
            End If
            If frmHlavni.NotMicrosoftPass = True Then
                If frmHlavni.NameAdmin = "" Then
                    hlaska = "Není nastaveno jmého pro přihlášení do databáze!"
                    Return False
                End If
                If frmHlavni.PassAdmin = "" Then
                    hlaska = "Není nastaveno heslo pro přihlášení do databáze!"
                    Return False
                End If
            End If
        End If
        ' A template column passes when it is at most the grid's column count, so with 5 loaded
        ' columns a value of 5 passes and 6 fails; a value of 0 is never rejected here.
        If odkud = 1 Then
            Dim pocSlup As Integer = frmHlavni.GVData.Columns.Count
            ' Or evaluates every operand, and any single column over the limit gives the same
            ' message, so the message does not say which item failed.
            If frmHlavni.NUDCisFak.Value > pocSlup Or
                frmHlavni.NUDDatVysPri.Value > pocSlup Or
                frmHlavni.NUDDatSplat.Value > pocSlup Or
                frmHlavni.NUDDatDuzp.Value > pocSlup Or
                frmHlavni.NUDText.Value > pocSlup Or
                frmHlavni.NUDVarSym.Value > pocSlup Or
                frmHlavni.NUDZakl0.Value > pocSlup Or
                frmHlavni.NUDZak1Sniz.Value > pocSlup Or
                frmHlavni.NUDZak2Sniz.Value > pocSlup Or
                frmHlavni.NUDDph1Sniz.Value > pocSlup Or
                frmHlavni.NUDDph2Sniz.Value > pocSlup Or
                frmHlavni.NUDDphPlne.Value > pocSlup Or
                frmHlavni.NUDZakPlneDPH.Value > pocSlup Or
                frmHlavni.NUDCastCelk.Value > pocSlup Or
                frmHlavni.NUDCastCizMena.Value > pocSlup Or
                frmHlavni.NUDMena.Value > pocSlup Or
                frmHlavni.NUDZaokr.Value > pocSlup Or
                frmHlavni.NUDFirma.Value > pocSlup Or
                frmHlavni.NUDUlice.Value > pocSlup Or
                frmHlavni.NUDMesto.Value > pocSlup Or
                frmHlavni.NUDPsc.Value > pocSlup Or
                frmHlavni.NUDIc.Value > pocSlup Or
                frmHlavni.NUDIc.Value > pocSlup Or
                frmHlavni.NUDZak.Value > pocSlup Or
                frmHlavni.NUDStr.Value > pocSlup Or
                frmHlavni.NUDZpuUhr.Value > pocSlup Or
                frmHlavni.NUDUlice.Value > pocSlup Or
                frmHlavni.NUDMesto.Value > pocSlup Or
                frmHlavni.NUDPsc.Value > pocSlup Or
                frmHlavni.NUDCastCizMena.Value > pocSlup Or
                frmHlavni.NUDDokl.Value > pocSlup Or
                frmHlavni.NUDZak2Sniz.Value > pocSlup Or
                frmHlavni.NUDDph1Sniz.Value > pocSlup Or
                frmHlavni.NUDDph2Sniz.Value > pocSlup Or
                frmHlavni.NUDDphPlne.Value > pocSlup Or
                frmHlavni.NUDZaokr.Value > pocSlup Or
                frmHlavni.NUDFirma2.Value > pocSlup Or
                frmHlavni.NUDPhone.Value > pocSlup Or
                frmHlavni.NUDEmail.Value > pocSlup Or
                frmHlavni.NUDAdresaFull.Value > pocSlup Or
                frmHlavni.NUDName.Value > pocSlup Or
                frmHlavni.NUDName2.Value > pocSlup Or
                frmHlavni.NUDUcet.Value > pocSlup Or
                frmHlavni.NUDBanka.Value > pocSlup Or
                frmHlavni.NUDUcetFull.Value > pocSlup Then
                hlaska = "U některé položky v šabloně je nastaven sloupec nad rozsah počtu sloupců načteného souboru!"
                Return False
            End If
            Dim pocRadku As Integer = frmHlavni.GVData.Rows.Count
            ' The cut must leave at least one row: with 10 loaded rows a cut of 9 passes and a cut
            ' of 10 fails.
            If frmHlavni.NUDCutRow.Value >= pocRadku Then
                hlaska = "Je nastaven větší nebo stejný ořez, jako je počet načtených řádků!"
                Return False
            End If
        End If
        ' Only odkud equal to 2 skips these import rules; 1 and any other value run them after the
        ' checks above.
        If odkud <> 2 Then
            If frmHlavni.TBVybSou.Text = "" Then
                hlaska = "Musí být vybraný soubor pro import!"
                Return False
            End If
            If frmHlavni.NUDOdRow.Value = 0 Then
                hlaska = "Pořadí sloupce Obj. kód musí být zadáno!"
                Return False
            End If
            ' The sheet name matters only for the Excel option and the separator only for the CSV
            ' option; with neither button checked, both rules pass.
            If frmHlavni.RBXls.Checked And frmHlavni.TBList.Text = "" Then
                hlaska = "Jméno listu při importu s MS Office musí být zadáno!"
                Return False
            End If
            If frmHlavni.RBCsv.Checked And frmHlavni.TBOddel.Text = "" Then
                hlaska = "Není vyplněn oddělovač pro *.csv soubor!"
                Return False
            End If
        End If
        Return True
    End Function
End Class
