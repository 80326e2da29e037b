''' <summary>
''' Turns template settings on the main form into one semicolon-separated line of text and loads
''' such a line back into the same controls. The form's controls are shared state: DejRetezSablona
''' reads them, and RozdelRetezSablona and ClearSabl write them. Both DejRetezSablona and
''' RozdelRetezSablona depend on one fixed field order, where index 0 is the type code, index 1 the
''' template name and the rest the settings. DejTypSablony sets the form's type code from the
''' selected radio button, and ClearSabl always runs it before resetting controls. NaplnCBSabl fills
''' the template combo box from an array of names.
''' </summary>
Public Class ObsluhaSablona

    ''' <summary>
    ''' Converts text to an Integer, returning 0 for text that IsNumeric rejects. CInt rounds
    ''' fractions to the nearest even integer, so "2.5" gives 2 and "3.5" gives 4. Numeric text
    ''' beyond the Integer range throws, and the callers' Try handles that.
    ''' </summary>
    Public Function DejNum(txt As String) As Integer
        Dim c As Integer = 0

        If IsNumeric(txt) = True Then
            c = CInt(txt)
        Else
            c = 0
        End If

        Return c
    End Function

    ''' <summary>
    ''' Checks the buttons in order, so if several were checked the last one in the list wins. If
    ''' none is checked, TypSabl keeps its previous value.
    ''' </summary>
    Public Sub DejTypSablony()
        With Hlavni
            If .RBFakV.Checked = True Then .TypSabl = "fakV"
            If .RBFakP.Checked = True Then .TypSabl = "fakP"
            If .RBDobroV.Checked = True Then .TypSabl = "dobrV"
            If .RBVruboV.Checked = True Then .TypSabl = "vrubV"
            If .RBZalFV.Checked = True Then .TypSabl = "zalV"
            If .RBOstPohlV.Checked = True Then .TypSabl = "pohlV"
            If .RBProformaFV.Checked = True Then .TypSabl = "profV"
            If .RBOprDoklV.Checked = True Then .TypSabl = "oprDV"
            If .RBPenaleV.Checked = True Then .TypSabl = "penaleV"
            If .RBDobroP.Checked = True Then .TypSabl = "dobrP"
            If .RBVruboP.Checked = True Then .TypSabl = "vrubP"
            If .RBZalFP.Checked = True Then .TypSabl = "zalP"
            If .RBZavazekP.Checked = True Then .TypSabl = "zavP"
            If .RBProformaFP.Checked = True Then .TypSabl = "profP"
            If .RBOprDoklP.Checked = True Then .TypSabl = "oprDP"
        End With
    End Sub

    ''' <summary>
    ''' Builds the line with the given type code at index 0 and the combo text at index 1, followed
    ''' by 46 control values. A Boolean concatenates as "True" or "False", and a numeric value uses
    ''' the current culture's number format. A semicolon typed into any text box adds an extra field
    ''' when the line is split, which moves every later field to a higher index on reload.
    ''' </summary>
    Public Function DejRetezSablona(typ As String) As String
        With Hlavni

            Dim s As String = typ & ";" & .CBSablona.Text & ";" & .NUDCisFak.Value & ";" & .NUDDatVysPri.Value _
                    & ";" & .NUDDatSplat.Value & ";" & .NUDCastCelk.Value & ";" & .NUDText.Value & ";" & .NUDFirma.Value _
                    & ";" & .NUDVarSym.Value & ";" & .NUDMena.Value & ";" & .TBDomMena.Text & ";" & .ChBCenaSMenou.Checked _
                    & ";" & .NUDZakl0.Value & ";" & .NUDZak1Sniz.Value & ";" & .NUDZakPlneDPH.Value & ";" & .NUDIc.Value _
                    & ";" & .NUDDic.Value & ";" & .NUDDatDuzp.Value & ";" & .NUDZak.Value & ";" & .NUDStr.Value _
                    & ";" & .NUDCutRow.Value & ";" & .NUDZpuUhr.Value & ";" & .TBDatum.Text & ";" & .NUDUlice.Value _
                    & ";" & .NUDMesto.Value & ";" & .NUDPsc.Value & ";" & .NUDCastCizMena.Value & ";" & .NUDOdRow.Value _
                    & ";" & .NUDDokl.Value & ";" & .TBDokl.Text & ";" & .NUDZak2Sniz.Value & ";" & .NUDDph1Sniz.Value & ";" & .NUDDph2Sniz.Value _
                    & ";" & .NUDDphPlne.Value & ";" & .NUDZaokr.Value & ";" & .CBFirma.Text & ";" & .NUDFirma2.Value _
                    & ";" & .NUDPhone.Value & ";" & .NUDEmail.Value & ";" & .ChBZalAdr.Checked & ";" & .NUDAdresaFull.Value _
                    & ";" & .TBAdrOddel.Text & ";" & .NUDName.Value & ";" & .NUDName2.Value & ";" & .NUDUcet.Value _
                    & ";" & .NUDBanka.Value & ";" & .NUDUcetFull.Value & ";" & .TBUcetOddel.Text

            Return s
        End With
    End Function

    ''' <summary>
    ''' Restores controls from a line made by DejRetezSablona, skipping index 0 (the type) and index
    ''' 1 (the name). Any field missing from a shorter line is reset to its ClearSabl default. For
    ''' example, "fakV;X;5" sets NUDCisFak to 5 and resets every later control.
    ''' </summary>
    Public Sub RozdelRetezSablona(txt As String)
        With Hlavni

            If txt <> "" Then
                ' An exception stops restoring and is reported. Fields before the failing one keep
                ' their new values and fields after it keep what they had.
                Try
                    Dim l As String() = Split(txt, ";")

                    Dim delka As Integer = l.Length

                    ' The test delka > n means index n exists, since Split returns delka elements
                    ' numbered from 0.
                    If delka > 2 Then .NUDCisFak.Value = DejNum(l(2)) Else .NUDCisFak.Value = 0
                    If delka > 3 Then .NUDDatVysPri.Value = DejNum(l(3)) Else .NUDDatVysPri.Value = 0
                    If delka > 4 Then .NUDDatSplat.Value = DejNum(l(4)) Else .NUDDatSplat.Value = 0
                    If delka > 5 Then .NUDCastCelk.Value = DejNum(l(5)) Else .NUDCastCelk.Value = 0
                    If delka > 6 Then .NUDText.Value = DejNum(l(6)) Else .NUDText.Value = 0
                    If delka > 7 Then .NUDFirma.Value = DejNum(l(7)) Else .NUDFirma.Value = 0
                    If delka > 8 Then .NUDVarSym.Value = DejNum(l(8)) Else .NUDVarSym.Value = 0
                    If delka > 9 Then .NUDMena.Value = DejNum(l(9)) Else .NUDMena.Value = 0
                    If delka > 10 Then .TBDomMena.Text = l(10) Else .TBDomMena.Text = ""
                    ' Accepts the word "True" or any nonzero number, so both "True" and "1" check
                    ' the box.
                    If delka > 11 Then .ChBCenaSMenou.Checked = (CStr(l(11)) = "True" OrElse DejNum(l(11)) <> 0) Else .ChBCenaSMenou.Checked = False
                    If delka > 12 Then .NUDZakl0.Value = DejNum(l(12)) Else .NUDZakl0.Value = 0
                    If delka > 13 Then .NUDZak1Sniz.Value = DejNum(l(13)) Else .NUDZak1Sniz.Value = 0
                    If delka > 14 Then .NUDZakPlneDPH.Value = DejNum(l(14)) Else .NUDZakPlneDPH.Value = 0
                    If delka > 15 Then .NUDIc.Value = DejNum(l(15)) Else .NUDIc.Value = 0
                    If delka > 16 Then .NUDDic.Value = DejNum(l(16)) Else .NUDDic.Value = 0
                    If delka > 17 Then .NUDDatDuzp.Value = DejNum(l(17)) Else .NUDDatDuzp.Value = 0
                    If delka > 18 Then .NUDZak.Value = DejNum(l(18)) Else .NUDZak.Value = 0
                    If delka > 19 Then .NUDStr.Value = DejNum(l(19)) Else .NUDStr.Value = 0
                    If delka > 20 Then .NUDCutRow.Value = DejNum(l(20)) Else .NUDCutRow.Value = 0
                    If delka > 21 Then .NUDZpuUhr.Value = DejNum(l(21)) Else .NUDZpuUhr.Value = 0
                    If delka > 22 Then .TBDatum.Text = l(22) Else .TBDatum.Text = ""
                    If delka > 23 Then .NUDUlice.Value = DejNum(l(23)) Else .NUDUlice.Value = 0
                    If delka > 24 Then .NUDMesto.Value = DejNum(l(24)) Else .NUDMesto.Value = 0
                    If delka > 25 Then .NUDPsc.Value = DejNum(l(25)) Else .NUDPsc.Value = 0
                    If delka > 26 Then .NUDCastCizMena.Value = DejNum(l(26)) Else .NUDCastCizMena.Value = 0
                    ' Defaults to 1, not 0, which matches the reset value in ClearSabl.
                    If delka > 27 Then .NUDOdRow.Value = DejNum(l(27)) Else .NUDOdRow.Value = 1
                    If delka > 28 Then .NUDDokl.Value = DejNum(l(28)) Else .NUDDokl.Value = 0
                    If delka > 29 Then .TBDokl.Text = l(29) Else .TBDokl.Text = ""
                    ' From here on, strings are assigned directly and rely on Visual Basic's
                    ' implicit conversion. Non-numeric text therefore throws instead of becoming
                    ' 0, and the Catch stops the restore at that field.
                    If delka > 30 Then .NUDZak2Sniz.Value = l(30) Else .NUDZak2Sniz.Value = 0
                    If delka > 31 Then .NUDDph1Sniz.Value = l(31) Else .NUDDph1Sniz.Value = 0
                    If delka > 32 Then .NUDDph2Sniz.Value = l(32) Else .NUDDph2Sniz.Value = 0
                    If delka > 33 Then .NUDDphPlne.Value = l(33) Else .NUDDphPlne.Value = 0
                    If delka > 34 Then .NUDZaokr.Value = l(34) Else .NUDZaokr.Value = 0
                    If delka > 35 Then .CBFirma.Text = l(35) Else .CBFirma.Text = ""
                    If delka > 36 Then .NUDFirma2.Value = l(36) Else .NUDFirma2.Value = 0
                    If delka > 37 Then .NUDPhone.Value = l(37) Else .NUDPhone.Value = 0
                    If delka > 38 Then .NUDEmail.Value = l(38) Else .NUDEmail.Value = 0
                    ' Implicit string-to-Boolean conversion accepts "True" and "False" as written
                    ' by DejRetezSablona. Other non-numeric text throws.
                    If delka > 39 Then .ChBZalAdr.Checked = l(39) Else .ChBZalAdr.Checked = False
                    If delka > 40 Then .NUDAdresaFull.Value = l(40) Else .NUDAdresaFull.Value = 0
                    If delka > 41 Then .TBAdrOddel.Text = l(41) Else .TBAdrOddel.Text = ""
                    If delka > 42 Then .NUDName.Value = l(42) Else .NUDName.Value = 0
                    If delka > 43 Then .NUDName2.Value = l(43) Else .NUDName2.Value = 0
                    If delka > 44 Then .NUDUcet.Value = l(44) Else .NUDUcet.Value = 0
                    If delka > 45 Then .NUDBanka.Value = l(45) Else .NUDBanka.Value = 0
                    If delka > 46 Then .NUDUcetFull.Value = l(46) Else .NUDUcetFull.Value = 0
                    If delka > 47 Then .TBUcetOddel.Text = l(47) Else .TBUcetOddel.Text = ""

                Catch ex As Exception
                    MessageBox.Show("Šablonu nelze celou načíst: " & ex.Message, "Chyba", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Else
                ' An empty line resets the controls but keeps the combo text, because it passes
                ' False.
                ClearSabl(False)
            End If

        End With
    End Sub

    ''' <summary>
    ''' The cela argument decides whether the template name in CBSablona is cleared as well. Every
    ''' other control goes to 0, False or empty text, except NUDOdRow, which goes to 1.
    ''' </summary>
    Public Sub ClearSabl(cela As Boolean)
        ' Runs first, so TypSabl reflects the current radio selection even when nothing else
        ' changes.
        DejTypSablony()

        With Hlavni

            If cela = True Then .CBSablona.Text = ""
            .NUDCisFak.Value = 0
            .NUDDatVysPri.Value = 0
            .NUDDatSplat.Value = 0
            .NUDCastCelk.Value = 0
            .NUDText.Value = 0
            .NUDFirma.Value = 0
            .NUDVarSym.Value = 0
            .NUDMena.Value = 0
            .TBDomMena.Text = ""
            .ChBCenaSMenou.Checked = False
            .NUDZakl0.Value = 0
            .NUDZak1Sniz.Value = 0
            .NUDZakPlneDPH.Value = 0
            .NUDIc.Value = 0
            .NUDDic.Value = 0
            .NUDDatDuzp.Value = 0
            .NUDZak.Value = 0
            .NUDStr.Value = 0
            .NUDCutRow.Value = 0
            .NUDZpuUhr.Value = 0
            .TBDatum.Text = ""
            .NUDUlice.Value = 0
            .NUDMesto.Value = 0
            .NUDPsc.Value = 0
            .NUDCastCizMena.Value = 0
            .NUDOdRow.Value = 1
            .NUDDokl.Value = 0
            .TBDokl.Text = ""
            .NUDZak2Sniz.Value = 0
            .NUDDph1Sniz.Value = 0
            .NUDDph2Sniz.Value = 0
            .NUDDphPlne.Value = 0
            .NUDZaokr.Value = 0
            .CBFirma.Text = ""
            .NUDFirma2.Value = 0
            .NUDPhone.Value = 0
            .NUDEmail.Value = 0
            .ChBZalAdr.Checked = False
            .NUDAdresaFull.Value = 0
            .TBAdrOddel.Text = ""
            .NUDName.Value = 0
            .NUDName2.Value = 0
            .NUDUcet.Value = 0
            .NUDBanka.Value = 0
            .NUDUcetFull.Value = 0
            .TBUcetOddel.Text = ""

        End With
    End Sub
    ''' <summary>
    ''' The list is appended to, not cleared, so calling this twice adds duplicates.
    ''' </summary>
    Public Sub NaplnCBSabl(pole As String())
        If pole.Length > 0 Then
            For i As Integer = 0 To (pole.Length - 1)
                ' In Visual Basic, comparing a string with Nothing treats Nothing as an empty
                ' string. This check therefore skips both Nothing and "" entries.
                If pole(i) <> Nothing Then
                    Hlavni.CBSablona.Items.Add(pole(i))
                End If
            Next
        End If
    End Sub
End Class
