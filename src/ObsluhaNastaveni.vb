''' <summary>
''' Loads program settings into the main form Hlavni and keeps the import form's choices between
''' runs. NactiNast takes two arrays from ZALNOVIA.ZpracNast, stores them in the form's PoleNast and
''' PoleIni, and copies fixed positions into form properties. When the multi-licence flag is set, it
''' also shows the company controls and loads the companies. LoadNastOstatni and SaveNastOstatni
''' both work on a single semicolon-separated line in nastav.csv in the working directory. Both must
''' use the same field positions, and loading always leaves one document-type radio button checked.
''' </summary>
Public Class ObsluhaNastaveni

    ''' <summary>
    ''' Any failure is caught and reported with one message box that suggests deleting the settings
    ''' files. This covers a short array, such as a PoleIni with fewer than 11 items, and a value
    ''' that will not convert to its property type. Assignments made before the failing one stay in
    ''' effect.
    ''' </summary>
    Public Sub NactiNast()
        Try
            Dim HL As Hlavni = Hlavni
            Dim zpracNast As New ZALNOVIA.ZpracNast

            HL.PoleNast = zpracNast.LoadNast()
            HL.PoleIni = zpracNast.LoadIni(False)
            HL.PathPohoda = HL.PoleNast(0)
            HL.ServerName = HL.PoleNast(1)
            HL.Database = HL.PoleNast(2)
            HL.NameAdmin = HL.PoleNast(3)
            HL.NameUziv = HL.PoleNast(4)
            HL.NotMicrosoftPass = HL.PoleNast(5)
            HL.BezZalohy = HL.PoleNast(6)

            HL.IcZak = HL.PoleIni(0)
            HL.PassAdmin = HL.PoleIni(1)
            HL.PassUziv = HL.PoleIni(2)
            HL.EditSabl = HL.PoleIni(3)
            ' The template group box can be used only when template editing is allowed by the
            ' loaded settings.
            HL.GBSablona.Enabled = HL.EditSabl

            HL.DatPlatnosti = HL.PoleIni(4)
            HL.PlatNeomezovat = HL.PoleIni(5)
            HL.SkrytSQL = HL.PoleIni(6)
            HL.PovolitZalKarty = HL.PoleIni(7)
            ' Positions 8 and 9 of PoleIni are not read here, so the multi-licence flag needs an
            ' array of at least 11 items.
            HL.MultiLicence = HL.PoleIni(10)
            HL.LFirma.Visible = HL.MultiLicence
            HL.BFirmy.Visible = HL.MultiLicence
            HL.CBFirma.Visible = HL.MultiLicence
            ' Companies are loaded only after the three company controls have been made visible,
            ' and only in multi-licence mode.
            If HL.MultiLicence Then
                Dim fir As New ObsluhaFirmy
                fir.nactiFirmy()
            End If
        Catch ex As Exception
            MessageBox.Show("Nepodařilo se načíst nastavení." & vbNewLine &
                        "Zkuste smazat soubor nastav.txt, nastav.ini a nastav.csv a zkuste to znovu.",
                        "Chyba",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Only the first line of the file is read. A missing file or an empty first line leaves the
    ''' controls as they are. There is no Try here, so a field that will not convert makes the
    ''' exception leave this method.
    ''' </summary>
    Public Sub LoadNastOstatni()
        Dim HL As Hlavni = Hlavni

        If IO.File.Exists("nastav.csv") Then
            Using sr As New IO.StreamReader("nastav.csv")
                Dim s As String = sr.ReadLine
                If s <> "" Then
                    ' The separator field is stored as a number, so splitting on ";" cannot be
                    ' disturbed by it.
                    Dim pom$() = s.Split(";")
                    Dim c As Integer = pom.Length
                    ''nacteny retezec
                    If c > 0 Then HL.TBVybSou.Text = pom(0)
                    If c > 1 Then HL.LVybSou.Text = pom(1)
                    ' Checked values come back from the text True or False that SaveNastOstatni
                    ' writes.
                    If c > 2 Then HL.RBXls.Checked = pom(2)
                    If c > 3 Then HL.RBXlsAlter.Checked = pom(3)
                    If c > 4 Then HL.RBCsv.Checked = pom(4)
                    If c > 5 Then HL.TBList.Text = pom(5)
                    ' The text is converted to Decimal, and a value outside the control's Minimum
                    ' and Maximum throws.
                    If c > 6 Then HL.NUDOdRow.Value = pom(6)
                    ' The stored character code is turned back into the separator, for example
                    ' "59" becomes ";".
                    If c > 7 Then HL.TBOddel.Text = Chr(pom(7))
                    If c > 8 Then HL.CBKodovani.Text = pom(8)
                    If c > 9 Then HL.CBSablona.Text = pom(9)
                    If c > 10 Then HL.RBFakV.Checked = pom(10)
                    If c > 11 Then HL.RBFakP.Checked = pom(11)
                    If c > 12 Then HL.NUDPorList.Value = pom(12)
                    If c > 13 Then HL.RBXml.Checked = pom(13)

                    If c > 14 Then HL.RBDobroV.Checked = pom(14)
                    If c > 15 Then HL.RBVruboV.Checked = pom(15)
                    If c > 16 Then HL.RBZalFV.Checked = pom(16)
                    If c > 17 Then HL.RBOstPohlV.Checked = pom(17)
                    If c > 18 Then HL.RBProformaFV.Checked = pom(18)
                    If c > 19 Then HL.RBOprDoklV.Checked = pom(19)
                    If c > 20 Then HL.RBPenaleV.Checked = pom(20)
                    If c > 21 Then HL.RBDobroP.Checked = pom(21)
                    If c > 22 Then HL.RBVruboP.Checked = pom(22)
                    If c > 23 Then HL.RBZalFP.Checked = pom(23)
                    If c > 24 Then HL.RBZavazekP.Checked = pom(24)
                    If c > 25 Then HL.RBProformaFP.Checked = pom(25)
                    If c > 26 Then HL.RBOprDoklP.Checked = pom(26)

                    ' If the saved line left every document-type button unchecked, issued invoices
                    ' become the default.
                    If HL.RBFakP.Checked = False And HL.RBFakV.Checked = False And HL.RBDobroV.Checked = False _
                        And HL.RBVruboV.Checked = False And HL.RBZalFV.Checked = False And HL.RBOstPohlV.Checked = False _
                        And HL.RBProformaFV.Checked = False And HL.RBOprDoklV.Checked = False And HL.RBPenaleV.Checked = False _
                        And HL.RBDobroP.Checked = False And HL.RBVruboP.Checked = False And HL.RBZalFP.Checked = False _
                        And HL.RBZavazekP.Checked = False And HL.RBProformaFP.Checked = False And HL.RBOprDoklP.Checked = False Then

                        HL.RBFakV.Checked = True
                    End If

                    ' The template text and RBXml are set again after the document-type buttons,
                    ' so their saved values are the last ones written.
                    If c > 9 Then HL.CBSablona.Text = pom(9)
                    If c > 13 Then HL.RBXml.Checked = pom(13)
                End If
            End Using
        End If

        ' The same check runs outside the file branch, so RBFakV also becomes the default when
        ' nastav.csv is missing or its first line is empty.
        If HL.RBFakP.Checked = False And HL.RBFakV.Checked = False And HL.RBDobroV.Checked = False _
                        And HL.RBVruboV.Checked = False And HL.RBZalFV.Checked = False And HL.RBOstPohlV.Checked = False _
                        And HL.RBProformaFV.Checked = False And HL.RBOprDoklV.Checked = False And HL.RBPenaleV.Checked = False _
                        And HL.RBDobroP.Checked = False And HL.RBVruboP.Checked = False And HL.RBZalFP.Checked = False _
                        And HL.RBZavazekP.Checked = False And HL.RBProformaFP.Checked = False And HL.RBOprDoklP.Checked = False Then

            HL.RBFakV.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Replaces nastav.csv with one line built from the current control values. Using closes the
    ''' writer even if building the line throws.
    ''' </summary>
    Public Sub SaveNastOstatni()
        Using sw As New IO.StreamWriter("nastav.csv")
            Dim t As String = ""
            Dim HL As Hlavni = Hlavni

            ' Field order here must match the indexes read in LoadNastOstatni. The separator is
            ' stored as its character code, so ";" becomes 59 and cannot split its own line. An empty
            ' separator is stored as ";", which the next start puts in the empty box anyway.
            t = HL.TBVybSou.Text & ";" & HL.LVybSou.Text & ";" & HL.RBXls.Checked & ";" & HL.RBXlsAlter.Checked & ";" & HL.RBCsv.Checked & ";" _
                & HL.TBList.Text & ";" & HL.NUDOdRow.Value & ";" & Asc(If(Hlavni.TBOddel.Text = "", ";", Hlavni.TBOddel.Text)) & ";" & HL.CBKodovani.Text & ";" & HL.CBSablona.Text & ";" _
                & HL.RBFakV.Checked & ";" & HL.RBFakP.Checked & ";" & HL.NUDPorList.Value & ";" & HL.RBXml.Checked & ";" _
                & HL.RBDobroV.Checked & ";" & HL.RBVruboV.Checked & ";" & HL.RBZalFV.Checked & ";" & HL.RBOstPohlV.Checked & ";" & HL.RBProformaFV.Checked _
                & ";" & HL.RBOprDoklV.Checked & ";" & HL.RBPenaleV.Checked & ";" & HL.RBDobroP.Checked & ";" & HL.RBVruboP.Checked & ";" & HL.RBZalFP.Checked _
                & ";" & HL.RBZavazekP.Checked & ";" & HL.RBProformaFP.Checked & ";" & HL.RBOprDoklP.Checked

            ' A single line is written because LoadNastOstatni reads nothing after the first line.
            sw.WriteLine(t)
            sw.Flush()
        End Using
    End Sub

End Class
