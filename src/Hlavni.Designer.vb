<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Hlavni
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Hlavni))
        Me.OFD1 = New System.Windows.Forms.OpenFileDialog()
        Me.GBImpSou = New System.Windows.Forms.GroupBox()
        Me.RBXml = New System.Windows.Forms.RadioButton()
        Me.NUDPorList = New System.Windows.Forms.NumericUpDown()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.BLoadFile = New System.Windows.Forms.Button()
        Me.TBOddel = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CBKodovani = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TBList = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RBCsv = New System.Windows.Forms.RadioButton()
        Me.RBXlsAlter = New System.Windows.Forms.RadioButton()
        Me.RBXls = New System.Windows.Forms.RadioButton()
        Me.LVybSou = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TBVybSou = New System.Windows.Forms.TextBox()
        Me.BVybSou = New System.Windows.Forms.Button()
        Me.NUDOdRow = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LPolozek = New System.Windows.Forms.Label()
        Me.GVData = New System.Windows.Forms.DataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RBOprDoklP = New System.Windows.Forms.RadioButton()
        Me.RBProformaFP = New System.Windows.Forms.RadioButton()
        Me.RBZavazekP = New System.Windows.Forms.RadioButton()
        Me.RBZalFP = New System.Windows.Forms.RadioButton()
        Me.RBVruboP = New System.Windows.Forms.RadioButton()
        Me.RBDobroP = New System.Windows.Forms.RadioButton()
        Me.RBOprDoklV = New System.Windows.Forms.RadioButton()
        Me.RBOstPohlV = New System.Windows.Forms.RadioButton()
        Me.RBPenaleV = New System.Windows.Forms.RadioButton()
        Me.RBProformaFV = New System.Windows.Forms.RadioButton()
        Me.RBZalFV = New System.Windows.Forms.RadioButton()
        Me.RBVruboV = New System.Windows.Forms.RadioButton()
        Me.RBDobroV = New System.Windows.Forms.RadioButton()
        Me.RBFakP = New System.Windows.Forms.RadioButton()
        Me.RBFakV = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GBSablona = New System.Windows.Forms.GroupBox()
        Me.ChBZalAdr = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.NUDUcetFull = New System.Windows.Forms.NumericUpDown()
        Me.TBUcetOddel = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.NUDUcet = New System.Windows.Forms.NumericUpDown()
        Me.NUDBanka = New System.Windows.Forms.NumericUpDown()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.NUDName2 = New System.Windows.Forms.NumericUpDown()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.NUDName = New System.Windows.Forms.NumericUpDown()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.NUDAdresaFull = New System.Windows.Forms.NumericUpDown()
        Me.TBAdrOddel = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.NUDFirma2 = New System.Windows.Forms.NumericUpDown()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.NUDPhone = New System.Windows.Forms.NumericUpDown()
        Me.NUDEmail = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.NUDFirma = New System.Windows.Forms.NumericUpDown()
        Me.NUDIc = New System.Windows.Forms.NumericUpDown()
        Me.NUDDic = New System.Windows.Forms.NumericUpDown()
        Me.NUDUlice = New System.Windows.Forms.NumericUpDown()
        Me.NUDMesto = New System.Windows.Forms.NumericUpDown()
        Me.NUDPsc = New System.Windows.Forms.NumericUpDown()
        Me.Ltxt6 = New System.Windows.Forms.Label()
        Me.Ltxt13 = New System.Windows.Forms.Label()
        Me.Ltxt14 = New System.Windows.Forms.Label()
        Me.Ltxt19 = New System.Windows.Forms.Label()
        Me.Ltxt20 = New System.Windows.Forms.Label()
        Me.Ltxt21 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.CBFirma = New System.Windows.Forms.ComboBox()
        Me.LFirma = New System.Windows.Forms.Label()
        Me.NUDZaokr = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.NUDDphPlne = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.NUDDph2Sniz = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.NUDDph1Sniz = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.NUDZak2Sniz = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.BKopieSabl = New System.Windows.Forms.Button()
        Me.BRenameSabl = New System.Windows.Forms.Button()
        Me.NUDDokl = New System.Windows.Forms.NumericUpDown()
        Me.BDelSabl = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.BSaveImp = New System.Windows.Forms.Button()
        Me.TBDokl = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.NUDCastCizMena = New System.Windows.Forms.NumericUpDown()
        Me.Ltxt22 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TBDatum = New System.Windows.Forms.TextBox()
        Me.NUDZpuUhr = New System.Windows.Forms.NumericUpDown()
        Me.Ltxt18 = New System.Windows.Forms.Label()
        Me.NUDCutRow = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.NUDStr = New System.Windows.Forms.NumericUpDown()
        Me.Ltxt17 = New System.Windows.Forms.Label()
        Me.NUDZak = New System.Windows.Forms.NumericUpDown()
        Me.Ltxt16 = New System.Windows.Forms.Label()
        Me.Ltxt15 = New System.Windows.Forms.Label()
        Me.NUDDatDuzp = New System.Windows.Forms.NumericUpDown()
        Me.NUDZakPlneDPH = New System.Windows.Forms.NumericUpDown()
        Me.Ltxt12 = New System.Windows.Forms.Label()
        Me.NUDZak1Sniz = New System.Windows.Forms.NumericUpDown()
        Me.Ltxt11 = New System.Windows.Forms.Label()
        Me.NUDZakl0 = New System.Windows.Forms.NumericUpDown()
        Me.Ltxt10 = New System.Windows.Forms.Label()
        Me.ChBCenaSMenou = New System.Windows.Forms.CheckBox()
        Me.Ltxt9 = New System.Windows.Forms.Label()
        Me.TBDomMena = New System.Windows.Forms.TextBox()
        Me.Ltxt1 = New System.Windows.Forms.Label()
        Me.NUDMena = New System.Windows.Forms.NumericUpDown()
        Me.Ltxt8 = New System.Windows.Forms.Label()
        Me.NUDVarSym = New System.Windows.Forms.NumericUpDown()
        Me.Ltxt7 = New System.Windows.Forms.Label()
        Me.NUDText = New System.Windows.Forms.NumericUpDown()
        Me.Ltxt5 = New System.Windows.Forms.Label()
        Me.NUDCisFak = New System.Windows.Forms.NumericUpDown()
        Me.Ltxt2 = New System.Windows.Forms.Label()
        Me.NUDCastCelk = New System.Windows.Forms.NumericUpDown()
        Me.Ltxt4 = New System.Windows.Forms.Label()
        Me.NUDDatVysPri = New System.Windows.Forms.NumericUpDown()
        Me.Ltxt3 = New System.Windows.Forms.Label()
        Me.NUDDatSplat = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CBSablona = New System.Windows.Forms.ComboBox()
        Me.BSaveDokl = New System.Windows.Forms.Button()
        Me.Logo = New System.Windows.Forms.PictureBox()
        Me.BOk = New System.Windows.Forms.Button()
        Me.BNastav = New System.Windows.Forms.Button()
        Me.BFirmy = New System.Windows.Forms.Button()
        Me.GBImpSou.SuspendLayout()
        CType(Me.NUDPorList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDOdRow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GVData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GBSablona.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NUDUcetFull, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDUcet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDBanka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDName2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDAdresaFull, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDFirma2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDFirma, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDIc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDDic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDUlice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDMesto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDPsc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDZaokr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDDphPlne, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDDph2Sniz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDDph1Sniz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDZak2Sniz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDDokl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDCastCizMena, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDZpuUhr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDCutRow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDStr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDZak, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDDatDuzp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDZakPlneDPH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDZak1Sniz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDZakl0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDMena, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDVarSym, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDCisFak, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDCastCelk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDDatVysPri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDDatSplat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OFD1
        '
        Me.OFD1.FileName = "OFD1"
        '
        'GBImpSou
        '
        Me.GBImpSou.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBImpSou.Controls.Add(Me.RBXml)
        Me.GBImpSou.Controls.Add(Me.NUDPorList)
        Me.GBImpSou.Controls.Add(Me.Label31)
        Me.GBImpSou.Controls.Add(Me.BLoadFile)
        Me.GBImpSou.Controls.Add(Me.TBOddel)
        Me.GBImpSou.Controls.Add(Me.Label5)
        Me.GBImpSou.Controls.Add(Me.CBKodovani)
        Me.GBImpSou.Controls.Add(Me.Label4)
        Me.GBImpSou.Controls.Add(Me.TBList)
        Me.GBImpSou.Controls.Add(Me.Label2)
        Me.GBImpSou.Controls.Add(Me.RBCsv)
        Me.GBImpSou.Controls.Add(Me.RBXlsAlter)
        Me.GBImpSou.Controls.Add(Me.RBXls)
        Me.GBImpSou.Controls.Add(Me.LVybSou)
        Me.GBImpSou.Controls.Add(Me.Label1)
        Me.GBImpSou.Controls.Add(Me.TBVybSou)
        Me.GBImpSou.Controls.Add(Me.BVybSou)
        Me.GBImpSou.Location = New System.Drawing.Point(5, 41)
        Me.GBImpSou.Name = "GBImpSou"
        Me.GBImpSou.Size = New System.Drawing.Size(1374, 112)
        Me.GBImpSou.TabIndex = 11
        Me.GBImpSou.TabStop = False
        Me.GBImpSou.Text = "Vyberte soubor pro import"
        '
        'RBXml
        '
        Me.RBXml.AutoSize = True
        Me.RBXml.Location = New System.Drawing.Point(690, 69)
        Me.RBXml.Name = "RBXml"
        Me.RBXml.Size = New System.Drawing.Size(84, 17)
        Me.RBXml.TabIndex = 31
        Me.RBXml.Text = "xml struktura"
        Me.RBXml.UseVisualStyleBackColor = True
        '
        'NUDPorList
        '
        Me.NUDPorList.Location = New System.Drawing.Point(320, 88)
        Me.NUDPorList.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDPorList.Name = "NUDPorList"
        Me.NUDPorList.Size = New System.Drawing.Size(37, 20)
        Me.NUDPorList.TabIndex = 30
        Me.NUDPorList.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(215, 90)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(99, 13)
        Me.Label31.TabIndex = 29
        Me.Label31.Text = "Zadejte pořadí listu"
        '
        'BLoadFile
        '
        Me.BLoadFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BLoadFile.BackColor = System.Drawing.Color.GreenYellow
        Me.BLoadFile.Enabled = False
        Me.BLoadFile.Location = New System.Drawing.Point(1266, 85)
        Me.BLoadFile.Name = "BLoadFile"
        Me.BLoadFile.Size = New System.Drawing.Size(95, 23)
        Me.BLoadFile.TabIndex = 15
        Me.BLoadFile.Text = "Načíst soubor"
        Me.BLoadFile.UseVisualStyleBackColor = False
        '
        'TBOddel
        '
        Me.TBOddel.Location = New System.Drawing.Point(498, 88)
        Me.TBOddel.Name = "TBOddel"
        Me.TBOddel.Size = New System.Drawing.Size(47, 20)
        Me.TBOddel.TabIndex = 14
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(435, 91)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "oddělovač"
        '
        'CBKodovani
        '
        Me.CBKodovani.FormattingEnabled = True
        Me.CBKodovani.Items.AddRange(New Object() {"UTF-8", "windows-1250"})
        Me.CBKodovani.Location = New System.Drawing.Point(554, 87)
        Me.CBKodovani.Name = "CBKodovani"
        Me.CBKodovani.Size = New System.Drawing.Size(121, 21)
        Me.CBKodovani.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(551, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Kódování"
        '
        'TBList
        '
        Me.TBList.Location = New System.Drawing.Point(34, 87)
        Me.TBList.Name = "TBList"
        Me.TBList.Size = New System.Drawing.Size(62, 20)
        Me.TBList.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "list"
        '
        'RBCsv
        '
        Me.RBCsv.AutoSize = True
        Me.RBCsv.Location = New System.Drawing.Point(428, 69)
        Me.RBCsv.Name = "RBCsv"
        Me.RBCsv.Size = New System.Drawing.Size(117, 17)
        Me.RBCsv.TabIndex = 6
        Me.RBCsv.Text = "csv s oddělovačem"
        Me.RBCsv.UseVisualStyleBackColor = True
        '
        'RBXlsAlter
        '
        Me.RBXlsAlter.AutoSize = True
        Me.RBXlsAlter.Location = New System.Drawing.Point(218, 69)
        Me.RBXlsAlter.Name = "RBXlsAlter"
        Me.RBXlsAlter.Size = New System.Drawing.Size(139, 17)
        Me.RBXlsAlter.TabIndex = 5
        Me.RBXlsAlter.Text = "xls - alternativní načtení"
        Me.RBXlsAlter.UseVisualStyleBackColor = True
        '
        'RBXls
        '
        Me.RBXls.AutoSize = True
        Me.RBXls.Checked = True
        Me.RBXls.Location = New System.Drawing.Point(9, 69)
        Me.RBXls.Name = "RBXls"
        Me.RBXls.Size = New System.Drawing.Size(93, 17)
        Me.RBXls.TabIndex = 4
        Me.RBXls.TabStop = True
        Me.RBXls.Text = "xls - MS Office"
        Me.RBXls.UseVisualStyleBackColor = True
        '
        'LVybSou
        '
        Me.LVybSou.AutoSize = True
        Me.LVybSou.Location = New System.Drawing.Point(87, 45)
        Me.LVybSou.Margin = New System.Windows.Forms.Padding(0)
        Me.LVybSou.Name = "LVybSou"
        Me.LVybSou.Size = New System.Drawing.Size(50, 13)
        Me.LVybSou.TabIndex = 3
        Me.LVybSou.Text = "LVybSou"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 45)
        Me.Label1.Margin = New System.Windows.Forms.Padding(0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Vybraný soubor:"
        '
        'TBVybSou
        '
        Me.TBVybSou.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TBVybSou.Location = New System.Drawing.Point(6, 22)
        Me.TBVybSou.Name = "TBVybSou"
        Me.TBVybSou.Size = New System.Drawing.Size(1254, 20)
        Me.TBVybSou.TabIndex = 1
        '
        'BVybSou
        '
        Me.BVybSou.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BVybSou.Location = New System.Drawing.Point(1266, 20)
        Me.BVybSou.Name = "BVybSou"
        Me.BVybSou.Size = New System.Drawing.Size(95, 23)
        Me.BVybSou.TabIndex = 0
        Me.BVybSou.Text = "Vybrat soubor"
        Me.BVybSou.UseVisualStyleBackColor = True
        '
        'NUDOdRow
        '
        Me.NUDOdRow.Location = New System.Drawing.Point(108, 19)
        Me.NUDOdRow.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NUDOdRow.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDOdRow.Name = "NUDOdRow"
        Me.NUDOdRow.Size = New System.Drawing.Size(49, 20)
        Me.NUDOdRow.TabIndex = 1
        Me.NUDOdRow.Tag = ""
        Me.NUDOdRow.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(23, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Začít od řádku"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(2, 700)
        Me.Label6.Margin = New System.Windows.Forms.Padding(0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Položek:"
        '
        'LPolozek
        '
        Me.LPolozek.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LPolozek.AutoSize = True
        Me.LPolozek.Location = New System.Drawing.Point(50, 700)
        Me.LPolozek.Margin = New System.Windows.Forms.Padding(0)
        Me.LPolozek.Name = "LPolozek"
        Me.LPolozek.Size = New System.Drawing.Size(51, 13)
        Me.LPolozek.TabIndex = 14
        Me.LPolozek.Text = "LPolozek"
        '
        'GVData
        '
        Me.GVData.AllowUserToAddRows = False
        Me.GVData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GVData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GVData.Location = New System.Drawing.Point(5, 546)
        Me.GVData.Name = "GVData"
        Me.GVData.Size = New System.Drawing.Size(1374, 151)
        Me.GVData.TabIndex = 15
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.RBOprDoklP)
        Me.GroupBox2.Controls.Add(Me.RBProformaFP)
        Me.GroupBox2.Controls.Add(Me.RBZavazekP)
        Me.GroupBox2.Controls.Add(Me.RBZalFP)
        Me.GroupBox2.Controls.Add(Me.RBVruboP)
        Me.GroupBox2.Controls.Add(Me.RBDobroP)
        Me.GroupBox2.Controls.Add(Me.RBOprDoklV)
        Me.GroupBox2.Controls.Add(Me.RBOstPohlV)
        Me.GroupBox2.Controls.Add(Me.RBPenaleV)
        Me.GroupBox2.Controls.Add(Me.RBProformaFV)
        Me.GroupBox2.Controls.Add(Me.RBZalFV)
        Me.GroupBox2.Controls.Add(Me.RBVruboV)
        Me.GroupBox2.Controls.Add(Me.RBDobroV)
        Me.GroupBox2.Controls.Add(Me.RBFakP)
        Me.GroupBox2.Controls.Add(Me.RBFakV)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 155)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1374, 70)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Zvolte doklad"
        '
        'RBOprDoklP
        '
        Me.RBOprDoklP.AutoSize = True
        Me.RBOprDoklP.Location = New System.Drawing.Point(639, 40)
        Me.RBOprDoklP.MinimumSize = New System.Drawing.Size(180, 0)
        Me.RBOprDoklP.Name = "RBOprDoklP"
        Me.RBOprDoklP.Size = New System.Drawing.Size(180, 17)
        Me.RBOprDoklP.TabIndex = 31
        Me.RBOprDoklP.TabStop = True
        Me.RBOprDoklP.Text = " Přijatý opravný daňový doklad"
        Me.RBOprDoklP.UseVisualStyleBackColor = True
        '
        'RBProformaFP
        '
        Me.RBProformaFP.AutoSize = True
        Me.RBProformaFP.Location = New System.Drawing.Point(493, 40)
        Me.RBProformaFP.MinimumSize = New System.Drawing.Size(140, 0)
        Me.RBProformaFP.Name = "RBProformaFP"
        Me.RBProformaFP.Size = New System.Drawing.Size(140, 17)
        Me.RBProformaFP.TabIndex = 30
        Me.RBProformaFP.TabStop = True
        Me.RBProformaFP.Text = "Přijatá proforma faktura"
        Me.RBProformaFP.UseVisualStyleBackColor = True
        '
        'RBZavazekP
        '
        Me.RBZavazekP.AutoSize = True
        Me.RBZavazekP.Location = New System.Drawing.Point(367, 40)
        Me.RBZavazekP.MinimumSize = New System.Drawing.Size(120, 0)
        Me.RBZavazekP.Name = "RBZavazekP"
        Me.RBZavazekP.Size = New System.Drawing.Size(120, 17)
        Me.RBZavazekP.TabIndex = 29
        Me.RBZavazekP.TabStop = True
        Me.RBZavazekP.Text = "Závazek"
        Me.RBZavazekP.UseVisualStyleBackColor = True
        '
        'RBZalFP
        '
        Me.RBZalFP.AutoSize = True
        Me.RBZalFP.Location = New System.Drawing.Point(221, 40)
        Me.RBZalFP.MinimumSize = New System.Drawing.Size(140, 0)
        Me.RBZalFP.Name = "RBZalFP"
        Me.RBZalFP.Size = New System.Drawing.Size(140, 17)
        Me.RBZalFP.TabIndex = 28
        Me.RBZalFP.TabStop = True
        Me.RBZalFP.Text = "Přijatá zálohová faktura"
        Me.RBZalFP.UseVisualStyleBackColor = True
        '
        'RBVruboP
        '
        Me.RBVruboP.AutoSize = True
        Me.RBVruboP.Location = New System.Drawing.Point(115, 40)
        Me.RBVruboP.MinimumSize = New System.Drawing.Size(100, 0)
        Me.RBVruboP.Name = "RBVruboP"
        Me.RBVruboP.Size = New System.Drawing.Size(100, 17)
        Me.RBVruboP.TabIndex = 27
        Me.RBVruboP.TabStop = True
        Me.RBVruboP.Text = "Přijatý vrubopis"
        Me.RBVruboP.UseVisualStyleBackColor = True
        '
        'RBDobroP
        '
        Me.RBDobroP.AutoSize = True
        Me.RBDobroP.Location = New System.Drawing.Point(930, 40)
        Me.RBDobroP.MinimumSize = New System.Drawing.Size(100, 0)
        Me.RBDobroP.Name = "RBDobroP"
        Me.RBDobroP.Size = New System.Drawing.Size(100, 17)
        Me.RBDobroP.TabIndex = 26
        Me.RBDobroP.TabStop = True
        Me.RBDobroP.Text = "Přijatý dobropis"
        Me.RBDobroP.UseVisualStyleBackColor = True
        Me.RBDobroP.Visible = False
        '
        'RBOprDoklV
        '
        Me.RBOprDoklV.AutoSize = True
        Me.RBOprDoklV.Location = New System.Drawing.Point(639, 17)
        Me.RBOprDoklV.MinimumSize = New System.Drawing.Size(180, 0)
        Me.RBOprDoklV.Name = "RBOprDoklV"
        Me.RBOprDoklV.Size = New System.Drawing.Size(180, 17)
        Me.RBOprDoklV.TabIndex = 25
        Me.RBOprDoklV.TabStop = True
        Me.RBOprDoklV.Text = " Vydaný opravný daňový doklad"
        Me.RBOprDoklV.UseVisualStyleBackColor = True
        '
        'RBOstPohlV
        '
        Me.RBOstPohlV.AutoSize = True
        Me.RBOstPohlV.Location = New System.Drawing.Point(367, 17)
        Me.RBOstPohlV.MinimumSize = New System.Drawing.Size(120, 0)
        Me.RBOstPohlV.Name = "RBOstPohlV"
        Me.RBOstPohlV.Size = New System.Drawing.Size(120, 17)
        Me.RBOstPohlV.TabIndex = 24
        Me.RBOstPohlV.TabStop = True
        Me.RBOstPohlV.Text = "Ostatní pohledávka"
        Me.RBOstPohlV.UseVisualStyleBackColor = True
        '
        'RBPenaleV
        '
        Me.RBPenaleV.AutoSize = True
        Me.RBPenaleV.Location = New System.Drawing.Point(825, 17)
        Me.RBPenaleV.MinimumSize = New System.Drawing.Size(100, 0)
        Me.RBPenaleV.Name = "RBPenaleV"
        Me.RBPenaleV.Size = New System.Drawing.Size(100, 17)
        Me.RBPenaleV.TabIndex = 23
        Me.RBPenaleV.TabStop = True
        Me.RBPenaleV.Text = "Penále"
        Me.RBPenaleV.UseVisualStyleBackColor = True
        '
        'RBProformaFV
        '
        Me.RBProformaFV.AutoSize = True
        Me.RBProformaFV.Location = New System.Drawing.Point(493, 17)
        Me.RBProformaFV.MinimumSize = New System.Drawing.Size(140, 0)
        Me.RBProformaFV.Name = "RBProformaFV"
        Me.RBProformaFV.Size = New System.Drawing.Size(140, 17)
        Me.RBProformaFV.TabIndex = 22
        Me.RBProformaFV.TabStop = True
        Me.RBProformaFV.Text = "Proforma faktura"
        Me.RBProformaFV.UseVisualStyleBackColor = True
        '
        'RBZalFV
        '
        Me.RBZalFV.AutoSize = True
        Me.RBZalFV.Location = New System.Drawing.Point(221, 17)
        Me.RBZalFV.MinimumSize = New System.Drawing.Size(140, 0)
        Me.RBZalFV.Name = "RBZalFV"
        Me.RBZalFV.Size = New System.Drawing.Size(140, 17)
        Me.RBZalFV.TabIndex = 21
        Me.RBZalFV.TabStop = True
        Me.RBZalFV.Text = "Zálohová faktura"
        Me.RBZalFV.UseVisualStyleBackColor = True
        '
        'RBVruboV
        '
        Me.RBVruboV.AutoSize = True
        Me.RBVruboV.Location = New System.Drawing.Point(115, 17)
        Me.RBVruboV.MinimumSize = New System.Drawing.Size(100, 0)
        Me.RBVruboV.Name = "RBVruboV"
        Me.RBVruboV.Size = New System.Drawing.Size(100, 17)
        Me.RBVruboV.TabIndex = 20
        Me.RBVruboV.TabStop = True
        Me.RBVruboV.Text = "Vrubopis"
        Me.RBVruboV.UseVisualStyleBackColor = True
        '
        'RBDobroV
        '
        Me.RBDobroV.AutoSize = True
        Me.RBDobroV.Location = New System.Drawing.Point(931, 17)
        Me.RBDobroV.MinimumSize = New System.Drawing.Size(100, 0)
        Me.RBDobroV.Name = "RBDobroV"
        Me.RBDobroV.Size = New System.Drawing.Size(100, 17)
        Me.RBDobroV.TabIndex = 19
        Me.RBDobroV.TabStop = True
        Me.RBDobroV.Text = "Dobropis"
        Me.RBDobroV.UseVisualStyleBackColor = True
        Me.RBDobroV.Visible = False
        '
        'RBFakP
        '
        Me.RBFakP.AutoSize = True
        Me.RBFakP.Location = New System.Drawing.Point(9, 40)
        Me.RBFakP.MinimumSize = New System.Drawing.Size(100, 0)
        Me.RBFakP.Name = "RBFakP"
        Me.RBFakP.Size = New System.Drawing.Size(100, 17)
        Me.RBFakP.TabIndex = 18
        Me.RBFakP.TabStop = True
        Me.RBFakP.Text = "Přijatá faktura"
        Me.RBFakP.UseVisualStyleBackColor = True
        '
        'RBFakV
        '
        Me.RBFakV.AutoSize = True
        Me.RBFakV.Location = New System.Drawing.Point(9, 17)
        Me.RBFakV.MinimumSize = New System.Drawing.Size(100, 0)
        Me.RBFakV.Name = "RBFakV"
        Me.RBFakV.Size = New System.Drawing.Size(100, 17)
        Me.RBFakV.TabIndex = 17
        Me.RBFakV.TabStop = True
        Me.RBFakV.Text = "Vydaná faktura "
        Me.RBFakV.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.GBSablona)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.CBSablona)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 231)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1374, 309)
        Me.GroupBox3.TabIndex = 16
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Nastavení importu"
        '
        'GBSablona
        '
        Me.GBSablona.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBSablona.Controls.Add(Me.ChBZalAdr)
        Me.GBSablona.Controls.Add(Me.GroupBox1)
        Me.GBSablona.Controls.Add(Me.Label23)
        Me.GBSablona.Controls.Add(Me.Label22)
        Me.GBSablona.Controls.Add(Me.Label21)
        Me.GBSablona.Controls.Add(Me.Label20)
        Me.GBSablona.Controls.Add(Me.Label19)
        Me.GBSablona.Controls.Add(Me.CBFirma)
        Me.GBSablona.Controls.Add(Me.LFirma)
        Me.GBSablona.Controls.Add(Me.NUDZaokr)
        Me.GBSablona.Controls.Add(Me.Label17)
        Me.GBSablona.Controls.Add(Me.NUDDphPlne)
        Me.GBSablona.Controls.Add(Me.Label16)
        Me.GBSablona.Controls.Add(Me.NUDDph2Sniz)
        Me.GBSablona.Controls.Add(Me.Label15)
        Me.GBSablona.Controls.Add(Me.NUDDph1Sniz)
        Me.GBSablona.Controls.Add(Me.Label14)
        Me.GBSablona.Controls.Add(Me.NUDZak2Sniz)
        Me.GBSablona.Controls.Add(Me.Label13)
        Me.GBSablona.Controls.Add(Me.BKopieSabl)
        Me.GBSablona.Controls.Add(Me.BRenameSabl)
        Me.GBSablona.Controls.Add(Me.NUDDokl)
        Me.GBSablona.Controls.Add(Me.BDelSabl)
        Me.GBSablona.Controls.Add(Me.Label12)
        Me.GBSablona.Controls.Add(Me.BSaveImp)
        Me.GBSablona.Controls.Add(Me.TBDokl)
        Me.GBSablona.Controls.Add(Me.Label11)
        Me.GBSablona.Controls.Add(Me.NUDCastCizMena)
        Me.GBSablona.Controls.Add(Me.Ltxt22)
        Me.GBSablona.Controls.Add(Me.NUDOdRow)
        Me.GBSablona.Controls.Add(Me.Label3)
        Me.GBSablona.Controls.Add(Me.Label10)
        Me.GBSablona.Controls.Add(Me.Label9)
        Me.GBSablona.Controls.Add(Me.TBDatum)
        Me.GBSablona.Controls.Add(Me.NUDZpuUhr)
        Me.GBSablona.Controls.Add(Me.Ltxt18)
        Me.GBSablona.Controls.Add(Me.NUDCutRow)
        Me.GBSablona.Controls.Add(Me.Label8)
        Me.GBSablona.Controls.Add(Me.NUDStr)
        Me.GBSablona.Controls.Add(Me.Ltxt17)
        Me.GBSablona.Controls.Add(Me.NUDZak)
        Me.GBSablona.Controls.Add(Me.Ltxt16)
        Me.GBSablona.Controls.Add(Me.Ltxt15)
        Me.GBSablona.Controls.Add(Me.NUDDatDuzp)
        Me.GBSablona.Controls.Add(Me.NUDZakPlneDPH)
        Me.GBSablona.Controls.Add(Me.Ltxt12)
        Me.GBSablona.Controls.Add(Me.NUDZak1Sniz)
        Me.GBSablona.Controls.Add(Me.Ltxt11)
        Me.GBSablona.Controls.Add(Me.NUDZakl0)
        Me.GBSablona.Controls.Add(Me.Ltxt10)
        Me.GBSablona.Controls.Add(Me.ChBCenaSMenou)
        Me.GBSablona.Controls.Add(Me.Ltxt9)
        Me.GBSablona.Controls.Add(Me.TBDomMena)
        Me.GBSablona.Controls.Add(Me.Ltxt1)
        Me.GBSablona.Controls.Add(Me.NUDMena)
        Me.GBSablona.Controls.Add(Me.Ltxt8)
        Me.GBSablona.Controls.Add(Me.NUDVarSym)
        Me.GBSablona.Controls.Add(Me.Ltxt7)
        Me.GBSablona.Controls.Add(Me.NUDText)
        Me.GBSablona.Controls.Add(Me.Ltxt5)
        Me.GBSablona.Controls.Add(Me.NUDCisFak)
        Me.GBSablona.Controls.Add(Me.Ltxt2)
        Me.GBSablona.Controls.Add(Me.NUDCastCelk)
        Me.GBSablona.Controls.Add(Me.Ltxt4)
        Me.GBSablona.Controls.Add(Me.NUDDatVysPri)
        Me.GBSablona.Controls.Add(Me.Ltxt3)
        Me.GBSablona.Controls.Add(Me.NUDDatSplat)
        Me.GBSablona.Location = New System.Drawing.Point(6, 40)
        Me.GBSablona.Name = "GBSablona"
        Me.GBSablona.Size = New System.Drawing.Size(1361, 263)
        Me.GBSablona.TabIndex = 2
        Me.GBSablona.TabStop = False
        Me.GBSablona.Text = "Šablona pro import do SW Pohoda"
        '
        'ChBZalAdr
        '
        Me.ChBZalAdr.AutoSize = True
        Me.ChBZalAdr.Location = New System.Drawing.Point(759, 20)
        Me.ChBZalAdr.Name = "ChBZalAdr"
        Me.ChBZalAdr.Size = New System.Drawing.Size(156, 17)
        Me.ChBZalAdr.TabIndex = 92
        Me.ChBZalAdr.Text = "Založit adresy v sw Pohoda"
        Me.ChBZalAdr.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.NUDUcetFull)
        Me.GroupBox1.Controls.Add(Me.TBUcetOddel)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.NUDUcet)
        Me.GroupBox1.Controls.Add(Me.NUDBanka)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.NUDName2)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.NUDName)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.NUDAdresaFull)
        Me.GroupBox1.Controls.Add(Me.TBAdrOddel)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.NUDFirma2)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.NUDPhone)
        Me.GroupBox1.Controls.Add(Me.NUDEmail)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.NUDFirma)
        Me.GroupBox1.Controls.Add(Me.NUDIc)
        Me.GroupBox1.Controls.Add(Me.NUDDic)
        Me.GroupBox1.Controls.Add(Me.NUDUlice)
        Me.GroupBox1.Controls.Add(Me.NUDMesto)
        Me.GroupBox1.Controls.Add(Me.NUDPsc)
        Me.GroupBox1.Controls.Add(Me.Ltxt6)
        Me.GroupBox1.Controls.Add(Me.Ltxt13)
        Me.GroupBox1.Controls.Add(Me.Ltxt14)
        Me.GroupBox1.Controls.Add(Me.Ltxt19)
        Me.GroupBox1.Controls.Add(Me.Ltxt20)
        Me.GroupBox1.Controls.Add(Me.Ltxt21)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(805, 52)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(438, 202)
        Me.GroupBox1.TabIndex = 91
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Adresa na dokladu"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label35.Location = New System.Drawing.Point(114, 156)
        Me.Label35.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(39, 13)
        Me.Label35.TabIndex = 109
        Me.Label35.Text = "Pozice"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label36.Location = New System.Drawing.Point(114, 176)
        Me.Label36.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(59, 13)
        Me.Label36.TabIndex = 105
        Me.Label36.Text = "Oddělovač"
        '
        'NUDUcetFull
        '
        Me.NUDUcetFull.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NUDUcetFull.Location = New System.Drawing.Point(232, 152)
        Me.NUDUcetFull.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDUcetFull.Name = "NUDUcetFull"
        Me.NUDUcetFull.Size = New System.Drawing.Size(36, 20)
        Me.NUDUcetFull.TabIndex = 108
        '
        'TBUcetOddel
        '
        Me.TBUcetOddel.Location = New System.Drawing.Point(232, 172)
        Me.TBUcetOddel.Name = "TBUcetOddel"
        Me.TBUcetOddel.Size = New System.Drawing.Size(36, 20)
        Me.TBUcetOddel.TabIndex = 106
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label37.Location = New System.Drawing.Point(112, 134)
        Me.Label37.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(138, 13)
        Me.Label37.TabIndex = 107
        Me.Label37.Text = "Celý účet (účet/banka)"
        '
        'NUDUcet
        '
        Me.NUDUcet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NUDUcet.Location = New System.Drawing.Point(68, 153)
        Me.NUDUcet.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDUcet.Name = "NUDUcet"
        Me.NUDUcet.Size = New System.Drawing.Size(36, 20)
        Me.NUDUcet.TabIndex = 103
        '
        'NUDBanka
        '
        Me.NUDBanka.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NUDBanka.Location = New System.Drawing.Point(68, 173)
        Me.NUDBanka.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDBanka.Name = "NUDBanka"
        Me.NUDBanka.Size = New System.Drawing.Size(36, 20)
        Me.NUDBanka.TabIndex = 104
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label33.Location = New System.Drawing.Point(29, 157)
        Me.Label33.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(30, 13)
        Me.Label33.TabIndex = 101
        Me.Label33.Text = "Účet"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label34.Location = New System.Drawing.Point(29, 177)
        Me.Label34.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(38, 13)
        Me.Label34.TabIndex = 102
        Me.Label34.Text = "Banka"
        '
        'NUDName2
        '
        Me.NUDName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NUDName2.Location = New System.Drawing.Point(232, 43)
        Me.NUDName2.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDName2.Name = "NUDName2"
        Me.NUDName2.Size = New System.Drawing.Size(36, 20)
        Me.NUDName2.TabIndex = 100
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label30.Location = New System.Drawing.Point(114, 45)
        Me.Label30.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(119, 13)
        Me.Label30.TabIndex = 99
        Me.Label30.Text = "Jméno 2 část (příjmení)"
        '
        'NUDName
        '
        Me.NUDName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NUDName.Location = New System.Drawing.Point(68, 41)
        Me.NUDName.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDName.Name = "NUDName"
        Me.NUDName.Size = New System.Drawing.Size(36, 20)
        Me.NUDName.TabIndex = 98
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label32.Location = New System.Drawing.Point(29, 45)
        Me.Label32.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(38, 13)
        Me.Label32.TabIndex = 97
        Me.Label32.Text = "Jméno"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label29.Location = New System.Drawing.Point(114, 92)
        Me.Label29.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(39, 13)
        Me.Label29.TabIndex = 96
        Me.Label29.Text = "Pozice"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label28.Location = New System.Drawing.Point(114, 112)
        Me.Label28.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(59, 13)
        Me.Label28.TabIndex = 93
        Me.Label28.Text = "Oddělovač"
        '
        'NUDAdresaFull
        '
        Me.NUDAdresaFull.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NUDAdresaFull.Location = New System.Drawing.Point(232, 88)
        Me.NUDAdresaFull.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDAdresaFull.Name = "NUDAdresaFull"
        Me.NUDAdresaFull.Size = New System.Drawing.Size(36, 20)
        Me.NUDAdresaFull.TabIndex = 95
        '
        'TBAdrOddel
        '
        Me.TBAdrOddel.Location = New System.Drawing.Point(232, 108)
        Me.TBAdrOddel.Name = "TBAdrOddel"
        Me.TBAdrOddel.Size = New System.Drawing.Size(36, 20)
        Me.TBAdrOddel.TabIndex = 94
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label27.Location = New System.Drawing.Point(112, 70)
        Me.Label27.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(181, 13)
        Me.Label27.TabIndex = 94
        Me.Label27.Text = "Celá adresa (Ulice,Město,PSČ)"
        '
        'NUDFirma2
        '
        Me.NUDFirma2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NUDFirma2.Location = New System.Drawing.Point(232, 23)
        Me.NUDFirma2.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDFirma2.Name = "NUDFirma2"
        Me.NUDFirma2.Size = New System.Drawing.Size(36, 20)
        Me.NUDFirma2.TabIndex = 93
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label26.Location = New System.Drawing.Point(114, 25)
        Me.Label26.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(113, 13)
        Me.Label26.TabIndex = 92
        Me.Label26.Text = "Firma 2 část (příjmení)"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label25.Location = New System.Drawing.Point(291, 92)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(97, 13)
        Me.Label25.TabIndex = 91
        Me.Label25.Text = "Vydané doklady"
        '
        'NUDPhone
        '
        Me.NUDPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NUDPhone.Location = New System.Drawing.Point(352, 66)
        Me.NUDPhone.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDPhone.Name = "NUDPhone"
        Me.NUDPhone.Size = New System.Drawing.Size(36, 20)
        Me.NUDPhone.TabIndex = 46
        '
        'NUDEmail
        '
        Me.NUDEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NUDEmail.Location = New System.Drawing.Point(352, 110)
        Me.NUDEmail.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDEmail.Name = "NUDEmail"
        Me.NUDEmail.Size = New System.Drawing.Size(36, 20)
        Me.NUDEmail.TabIndex = 47
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label18.Location = New System.Drawing.Point(306, 70)
        Me.Label18.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(43, 13)
        Me.Label18.TabIndex = 48
        Me.Label18.Text = "Telefon"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label24.Location = New System.Drawing.Point(306, 112)
        Me.Label24.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(32, 13)
        Me.Label24.TabIndex = 49
        Me.Label24.Text = "Email"
        '
        'NUDFirma
        '
        Me.NUDFirma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NUDFirma.Location = New System.Drawing.Point(68, 21)
        Me.NUDFirma.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDFirma.Name = "NUDFirma"
        Me.NUDFirma.Size = New System.Drawing.Size(36, 20)
        Me.NUDFirma.TabIndex = 24
        '
        'NUDIc
        '
        Me.NUDIc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NUDIc.Location = New System.Drawing.Point(352, 21)
        Me.NUDIc.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDIc.Name = "NUDIc"
        Me.NUDIc.Size = New System.Drawing.Size(36, 20)
        Me.NUDIc.TabIndex = 28
        '
        'NUDDic
        '
        Me.NUDDic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NUDDic.Location = New System.Drawing.Point(352, 41)
        Me.NUDDic.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDDic.Name = "NUDDic"
        Me.NUDDic.Size = New System.Drawing.Size(36, 20)
        Me.NUDDic.TabIndex = 29
        '
        'NUDUlice
        '
        Me.NUDUlice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NUDUlice.Location = New System.Drawing.Point(68, 68)
        Me.NUDUlice.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDUlice.Name = "NUDUlice"
        Me.NUDUlice.Size = New System.Drawing.Size(36, 20)
        Me.NUDUlice.TabIndex = 25
        '
        'NUDMesto
        '
        Me.NUDMesto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NUDMesto.Location = New System.Drawing.Point(68, 88)
        Me.NUDMesto.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDMesto.Name = "NUDMesto"
        Me.NUDMesto.Size = New System.Drawing.Size(36, 20)
        Me.NUDMesto.TabIndex = 26
        '
        'NUDPsc
        '
        Me.NUDPsc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.NUDPsc.Location = New System.Drawing.Point(68, 108)
        Me.NUDPsc.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDPsc.Name = "NUDPsc"
        Me.NUDPsc.Size = New System.Drawing.Size(36, 20)
        Me.NUDPsc.TabIndex = 27
        '
        'Ltxt6
        '
        Me.Ltxt6.AutoSize = True
        Me.Ltxt6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Ltxt6.Location = New System.Drawing.Point(29, 25)
        Me.Ltxt6.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Ltxt6.Name = "Ltxt6"
        Me.Ltxt6.Size = New System.Drawing.Size(32, 13)
        Me.Ltxt6.TabIndex = 0
        Me.Ltxt6.Text = "Firma"
        '
        'Ltxt13
        '
        Me.Ltxt13.AutoSize = True
        Me.Ltxt13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Ltxt13.Location = New System.Drawing.Point(306, 26)
        Me.Ltxt13.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Ltxt13.Name = "Ltxt13"
        Me.Ltxt13.Size = New System.Drawing.Size(17, 13)
        Me.Ltxt13.TabIndex = 25
        Me.Ltxt13.Text = "IČ"
        '
        'Ltxt14
        '
        Me.Ltxt14.AutoSize = True
        Me.Ltxt14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Ltxt14.Location = New System.Drawing.Point(306, 46)
        Me.Ltxt14.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Ltxt14.Name = "Ltxt14"
        Me.Ltxt14.Size = New System.Drawing.Size(25, 13)
        Me.Ltxt14.TabIndex = 27
        Me.Ltxt14.Text = "DIČ"
        '
        'Ltxt19
        '
        Me.Ltxt19.AutoSize = True
        Me.Ltxt19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Ltxt19.Location = New System.Drawing.Point(29, 72)
        Me.Ltxt19.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Ltxt19.Name = "Ltxt19"
        Me.Ltxt19.Size = New System.Drawing.Size(31, 13)
        Me.Ltxt19.TabIndex = 41
        Me.Ltxt19.Text = "Ulice"
        '
        'Ltxt20
        '
        Me.Ltxt20.AutoSize = True
        Me.Ltxt20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Ltxt20.Location = New System.Drawing.Point(29, 92)
        Me.Ltxt20.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Ltxt20.Name = "Ltxt20"
        Me.Ltxt20.Size = New System.Drawing.Size(36, 13)
        Me.Ltxt20.TabIndex = 43
        Me.Ltxt20.Text = "Město"
        '
        'Ltxt21
        '
        Me.Ltxt21.AutoSize = True
        Me.Ltxt21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Ltxt21.Location = New System.Drawing.Point(29, 112)
        Me.Ltxt21.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Ltxt21.Name = "Ltxt21"
        Me.Ltxt21.Size = New System.Drawing.Size(28, 13)
        Me.Ltxt21.TabIndex = 45
        Me.Ltxt21.Text = "PSČ"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label23.Location = New System.Drawing.Point(704, 75)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(49, 13)
        Me.Label23.TabIndex = 90
        Me.Label23.Text = "Ostatní"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label22.Location = New System.Drawing.Point(220, 181)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(83, 13)
        Me.Label22.TabIndex = 89
        Me.Label22.Text = "Zaokrouhlení"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label21.Location = New System.Drawing.Point(224, 75)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(79, 13)
        Me.Label21.TabIndex = 88
        Me.Label21.Text = "Suma základ"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label20.Location = New System.Drawing.Point(527, 75)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(82, 13)
        Me.Label20.TabIndex = 87
        Me.Label20.Text = "Suma celkem"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label19.Location = New System.Drawing.Point(374, 75)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(68, 13)
        Me.Label19.TabIndex = 86
        Me.Label19.Text = "Suma DPH"
        '
        'CBFirma
        '
        Me.CBFirma.FormattingEnabled = True
        Me.CBFirma.Items.AddRange(New Object() {"UTF-8", "windows-1250"})
        Me.CBFirma.Location = New System.Drawing.Point(108, 45)
        Me.CBFirma.Name = "CBFirma"
        Me.CBFirma.Size = New System.Drawing.Size(121, 21)
        Me.CBFirma.TabIndex = 85
        '
        'LFirma
        '
        Me.LFirma.AutoSize = True
        Me.LFirma.Location = New System.Drawing.Point(25, 48)
        Me.LFirma.Name = "LFirma"
        Me.LFirma.Size = New System.Drawing.Size(62, 13)
        Me.LFirma.TabIndex = 84
        Me.LFirma.Text = "Zvolte firmu"
        '
        'NUDZaokr
        '
        Me.NUDZaokr.Location = New System.Drawing.Point(267, 197)
        Me.NUDZaokr.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDZaokr.Name = "NUDZaokr"
        Me.NUDZaokr.Size = New System.Drawing.Size(36, 20)
        Me.NUDZaokr.TabIndex = 23
        Me.NUDZaokr.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(166, 201)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(71, 13)
        Me.Label17.TabIndex = 61
        Me.Label17.Text = "Zaokrouhlení"
        Me.Label17.Visible = False
        '
        'NUDDphPlne
        '
        Me.NUDDphPlne.Location = New System.Drawing.Point(406, 157)
        Me.NUDDphPlne.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDDphPlne.Name = "NUDDphPlne"
        Me.NUDDphPlne.Size = New System.Drawing.Size(36, 20)
        Me.NUDDphPlne.TabIndex = 17
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(309, 161)
        Me.Label16.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 13)
        Me.Label16.TabIndex = 59
        Me.Label16.Text = "DPH plné"
        '
        'NUDDph2Sniz
        '
        Me.NUDDph2Sniz.Location = New System.Drawing.Point(406, 137)
        Me.NUDDph2Sniz.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDDph2Sniz.Name = "NUDDph2Sniz"
        Me.NUDDph2Sniz.Size = New System.Drawing.Size(36, 20)
        Me.NUDDph2Sniz.TabIndex = 15
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(309, 141)
        Me.Label15.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 13)
        Me.Label15.TabIndex = 57
        Me.Label15.Text = "DPH 2 snížené"
        '
        'NUDDph1Sniz
        '
        Me.NUDDph1Sniz.Location = New System.Drawing.Point(406, 116)
        Me.NUDDph1Sniz.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDDph1Sniz.Name = "NUDDph1Sniz"
        Me.NUDDph1Sniz.Size = New System.Drawing.Size(36, 20)
        Me.NUDDph1Sniz.TabIndex = 13
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(309, 120)
        Me.Label14.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 13)
        Me.Label14.TabIndex = 55
        Me.Label14.Text = "DPH 1 snížené"
        '
        'NUDZak2Sniz
        '
        Me.NUDZak2Sniz.Location = New System.Drawing.Point(267, 137)
        Me.NUDZak2Sniz.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDZak2Sniz.Name = "NUDZak2Sniz"
        Me.NUDZak2Sniz.Size = New System.Drawing.Size(36, 20)
        Me.NUDZak2Sniz.TabIndex = 14
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(166, 141)
        Me.Label13.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(90, 13)
        Me.Label13.TabIndex = 53
        Me.Label13.Text = "Základ 2 snížené"
        '
        'BKopieSabl
        '
        Me.BKopieSabl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BKopieSabl.Location = New System.Drawing.Point(1260, 148)
        Me.BKopieSabl.Name = "BKopieSabl"
        Me.BKopieSabl.Size = New System.Drawing.Size(95, 23)
        Me.BKopieSabl.TabIndex = 34
        Me.BKopieSabl.Text = "Kopírovat"
        Me.BKopieSabl.UseVisualStyleBackColor = True
        '
        'BRenameSabl
        '
        Me.BRenameSabl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BRenameSabl.Location = New System.Drawing.Point(1260, 177)
        Me.BRenameSabl.Name = "BRenameSabl"
        Me.BRenameSabl.Size = New System.Drawing.Size(95, 23)
        Me.BRenameSabl.TabIndex = 35
        Me.BRenameSabl.Text = "Přejmenovat"
        Me.BRenameSabl.UseVisualStyleBackColor = True
        '
        'NUDDokl
        '
        Me.NUDDokl.Location = New System.Drawing.Point(536, 19)
        Me.NUDDokl.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDDokl.Name = "NUDDokl"
        Me.NUDDokl.Size = New System.Drawing.Size(36, 20)
        Me.NUDDokl.TabIndex = 3
        Me.NUDDokl.Tag = ""
        '
        'BDelSabl
        '
        Me.BDelSabl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BDelSabl.Location = New System.Drawing.Point(1260, 206)
        Me.BDelSabl.Name = "BDelSabl"
        Me.BDelSabl.Size = New System.Drawing.Size(95, 23)
        Me.BDelSabl.TabIndex = 36
        Me.BDelSabl.Text = "Smazat"
        Me.BDelSabl.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(389, 21)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(144, 13)
        Me.Label12.TabIndex = 51
        Me.Label12.Text = "Sloupec identifikace dokladu"
        '
        'BSaveImp
        '
        Me.BSaveImp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BSaveImp.Location = New System.Drawing.Point(1260, 235)
        Me.BSaveImp.Name = "BSaveImp"
        Me.BSaveImp.Size = New System.Drawing.Size(95, 23)
        Me.BSaveImp.TabIndex = 37
        Me.BSaveImp.Text = "Uložit šablonu"
        Me.BSaveImp.UseVisualStyleBackColor = True
        '
        'TBDokl
        '
        Me.TBDokl.Location = New System.Drawing.Point(684, 18)
        Me.TBDokl.Name = "TBDokl"
        Me.TBDokl.Size = New System.Drawing.Size(69, 20)
        Me.TBDokl.TabIndex = 4
        Me.TBDokl.Tag = ""
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(575, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(103, 13)
        Me.Label11.TabIndex = 49
        Me.Label11.Text = "Identifikace dokladu"
        '
        'NUDCastCizMena
        '
        Me.NUDCastCizMena.Location = New System.Drawing.Point(573, 116)
        Me.NUDCastCizMena.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDCastCizMena.Name = "NUDCastCizMena"
        Me.NUDCastCizMena.Size = New System.Drawing.Size(36, 20)
        Me.NUDCastCizMena.TabIndex = 19
        '
        'Ltxt22
        '
        Me.Ltxt22.AutoSize = True
        Me.Ltxt22.Location = New System.Drawing.Point(462, 120)
        Me.Ltxt22.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Ltxt22.Name = "Ltxt22"
        Me.Ltxt22.Size = New System.Drawing.Size(89, 13)
        Me.Ltxt22.TabIndex = 47
        Me.Ltxt22.Text = "Částka cizí měna"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(1246, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(109, 13)
        Me.Label10.TabIndex = 40
        Me.Label10.Text = "R-rok,M-měsíc,D-den"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(1130, 36)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(113, 13)
        Me.Label9.TabIndex = 39
        Me.Label9.Text = "Formát datum pro CSV"
        '
        'TBDatum
        '
        Me.TBDatum.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TBDatum.Location = New System.Drawing.Point(1249, 32)
        Me.TBDatum.Name = "TBDatum"
        Me.TBDatum.Size = New System.Drawing.Size(100, 20)
        Me.TBDatum.TabIndex = 33
        '
        'NUDZpuUhr
        '
        Me.NUDZpuUhr.Location = New System.Drawing.Point(717, 137)
        Me.NUDZpuUhr.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDZpuUhr.Name = "NUDZpuUhr"
        Me.NUDZpuUhr.Size = New System.Drawing.Size(36, 20)
        Me.NUDZpuUhr.TabIndex = 32
        '
        'Ltxt18
        '
        Me.Ltxt18.AutoSize = True
        Me.Ltxt18.Location = New System.Drawing.Point(620, 141)
        Me.Ltxt18.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Ltxt18.Name = "Ltxt18"
        Me.Ltxt18.Size = New System.Drawing.Size(78, 13)
        Me.Ltxt18.TabIndex = 37
        Me.Ltxt18.Text = "Způsob úhrady"
        '
        'NUDCutRow
        '
        Me.NUDCutRow.Location = New System.Drawing.Point(292, 19)
        Me.NUDCutRow.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NUDCutRow.Name = "NUDCutRow"
        Me.NUDCutRow.Size = New System.Drawing.Size(46, 20)
        Me.NUDCutRow.TabIndex = 2
        Me.NUDCutRow.Tag = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(163, 21)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(123, 13)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "Oříznout řádky na konci"
        '
        'NUDStr
        '
        Me.NUDStr.Location = New System.Drawing.Point(717, 116)
        Me.NUDStr.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDStr.Name = "NUDStr"
        Me.NUDStr.Size = New System.Drawing.Size(36, 20)
        Me.NUDStr.TabIndex = 31
        '
        'Ltxt17
        '
        Me.Ltxt17.AutoSize = True
        Me.Ltxt17.Location = New System.Drawing.Point(620, 120)
        Me.Ltxt17.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Ltxt17.Name = "Ltxt17"
        Me.Ltxt17.Size = New System.Drawing.Size(52, 13)
        Me.Ltxt17.TabIndex = 33
        Me.Ltxt17.Text = "Středisko"
        '
        'NUDZak
        '
        Me.NUDZak.Location = New System.Drawing.Point(717, 96)
        Me.NUDZak.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDZak.Name = "NUDZak"
        Me.NUDZak.Size = New System.Drawing.Size(36, 20)
        Me.NUDZak.TabIndex = 30
        '
        'Ltxt16
        '
        Me.Ltxt16.AutoSize = True
        Me.Ltxt16.Location = New System.Drawing.Point(620, 100)
        Me.Ltxt16.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Ltxt16.Name = "Ltxt16"
        Me.Ltxt16.Size = New System.Drawing.Size(49, 13)
        Me.Ltxt16.TabIndex = 31
        Me.Ltxt16.Text = "Zakázka"
        '
        'Ltxt15
        '
        Me.Ltxt15.AutoSize = True
        Me.Ltxt15.Location = New System.Drawing.Point(23, 161)
        Me.Ltxt15.Name = "Ltxt15"
        Me.Ltxt15.Size = New System.Drawing.Size(71, 13)
        Me.Ltxt15.TabIndex = 29
        Me.Ltxt15.Text = "Datum DUZP"
        '
        'NUDDatDuzp
        '
        Me.NUDDatDuzp.Location = New System.Drawing.Point(120, 157)
        Me.NUDDatDuzp.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDDatDuzp.Name = "NUDDatDuzp"
        Me.NUDDatDuzp.Size = New System.Drawing.Size(36, 20)
        Me.NUDDatDuzp.TabIndex = 8
        '
        'NUDZakPlneDPH
        '
        Me.NUDZakPlneDPH.Location = New System.Drawing.Point(267, 157)
        Me.NUDZakPlneDPH.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDZakPlneDPH.Name = "NUDZakPlneDPH"
        Me.NUDZakPlneDPH.Size = New System.Drawing.Size(36, 20)
        Me.NUDZakPlneDPH.TabIndex = 16
        '
        'Ltxt12
        '
        Me.Ltxt12.AutoSize = True
        Me.Ltxt12.Location = New System.Drawing.Point(166, 161)
        Me.Ltxt12.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Ltxt12.Name = "Ltxt12"
        Me.Ltxt12.Size = New System.Drawing.Size(89, 13)
        Me.Ltxt12.TabIndex = 23
        Me.Ltxt12.Text = "Základ plné DPH"
        '
        'NUDZak1Sniz
        '
        Me.NUDZak1Sniz.Location = New System.Drawing.Point(267, 116)
        Me.NUDZak1Sniz.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDZak1Sniz.Name = "NUDZak1Sniz"
        Me.NUDZak1Sniz.Size = New System.Drawing.Size(36, 20)
        Me.NUDZak1Sniz.TabIndex = 12
        '
        'Ltxt11
        '
        Me.Ltxt11.AutoSize = True
        Me.Ltxt11.Location = New System.Drawing.Point(166, 120)
        Me.Ltxt11.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Ltxt11.Name = "Ltxt11"
        Me.Ltxt11.Size = New System.Drawing.Size(90, 13)
        Me.Ltxt11.TabIndex = 21
        Me.Ltxt11.Text = "Základ 1 snížené"
        '
        'NUDZakl0
        '
        Me.NUDZakl0.Location = New System.Drawing.Point(267, 96)
        Me.NUDZakl0.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDZakl0.Name = "NUDZakl0"
        Me.NUDZakl0.Size = New System.Drawing.Size(36, 20)
        Me.NUDZakl0.TabIndex = 11
        '
        'Ltxt10
        '
        Me.Ltxt10.AutoSize = True
        Me.Ltxt10.Location = New System.Drawing.Point(166, 100)
        Me.Ltxt10.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Ltxt10.Name = "Ltxt10"
        Me.Ltxt10.Size = New System.Drawing.Size(75, 13)
        Me.Ltxt10.TabIndex = 19
        Me.Ltxt10.Text = "Základ 0 DPH"
        '
        'ChBCenaSMenou
        '
        Me.ChBCenaSMenou.AutoSize = True
        Me.ChBCenaSMenou.Location = New System.Drawing.Point(462, 179)
        Me.ChBCenaSMenou.Name = "ChBCenaSMenou"
        Me.ChBCenaSMenou.Size = New System.Drawing.Size(123, 17)
        Me.ChBCenaSMenou.TabIndex = 22
        Me.ChBCenaSMenou.Text = "Měna součástí ceny"
        Me.ChBCenaSMenou.UseVisualStyleBackColor = True
        Me.ChBCenaSMenou.Visible = False
        '
        'Ltxt9
        '
        Me.Ltxt9.AutoSize = True
        Me.Ltxt9.Location = New System.Drawing.Point(462, 201)
        Me.Ltxt9.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Ltxt9.Name = "Ltxt9"
        Me.Ltxt9.Size = New System.Drawing.Size(74, 13)
        Me.Ltxt9.TabIndex = 3
        Me.Ltxt9.Text = "Domácí měna"
        '
        'TBDomMena
        '
        Me.TBDomMena.Location = New System.Drawing.Point(562, 197)
        Me.TBDomMena.Name = "TBDomMena"
        Me.TBDomMena.Size = New System.Drawing.Size(47, 20)
        Me.TBDomMena.TabIndex = 21
        '
        'Ltxt1
        '
        Me.Ltxt1.AutoSize = True
        Me.Ltxt1.Location = New System.Drawing.Point(23, 100)
        Me.Ltxt1.Name = "Ltxt1"
        Me.Ltxt1.Size = New System.Drawing.Size(86, 13)
        Me.Ltxt1.TabIndex = 0
        Me.Ltxt1.Text = "Doklad (orig.cis.)"
        '
        'NUDMena
        '
        Me.NUDMena.Location = New System.Drawing.Point(573, 157)
        Me.NUDMena.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDMena.Name = "NUDMena"
        Me.NUDMena.Size = New System.Drawing.Size(36, 20)
        Me.NUDMena.TabIndex = 20
        '
        'Ltxt8
        '
        Me.Ltxt8.AutoSize = True
        Me.Ltxt8.Location = New System.Drawing.Point(462, 161)
        Me.Ltxt8.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Ltxt8.Name = "Ltxt8"
        Me.Ltxt8.Size = New System.Drawing.Size(34, 13)
        Me.Ltxt8.TabIndex = 0
        Me.Ltxt8.Text = "Měna"
        '
        'NUDVarSym
        '
        Me.NUDVarSym.Location = New System.Drawing.Point(120, 197)
        Me.NUDVarSym.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDVarSym.Name = "NUDVarSym"
        Me.NUDVarSym.Size = New System.Drawing.Size(36, 20)
        Me.NUDVarSym.TabIndex = 10
        '
        'Ltxt7
        '
        Me.Ltxt7.AutoSize = True
        Me.Ltxt7.Location = New System.Drawing.Point(23, 201)
        Me.Ltxt7.Name = "Ltxt7"
        Me.Ltxt7.Size = New System.Drawing.Size(86, 13)
        Me.Ltxt7.TabIndex = 0
        Me.Ltxt7.Text = "Variabilní symbol"
        '
        'NUDText
        '
        Me.NUDText.Location = New System.Drawing.Point(120, 177)
        Me.NUDText.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDText.Name = "NUDText"
        Me.NUDText.Size = New System.Drawing.Size(36, 20)
        Me.NUDText.TabIndex = 9
        '
        'Ltxt5
        '
        Me.Ltxt5.AutoSize = True
        Me.Ltxt5.Location = New System.Drawing.Point(23, 181)
        Me.Ltxt5.Name = "Ltxt5"
        Me.Ltxt5.Size = New System.Drawing.Size(28, 13)
        Me.Ltxt5.TabIndex = 0
        Me.Ltxt5.Text = "Text"
        '
        'NUDCisFak
        '
        Me.NUDCisFak.Location = New System.Drawing.Point(120, 96)
        Me.NUDCisFak.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDCisFak.Name = "NUDCisFak"
        Me.NUDCisFak.Size = New System.Drawing.Size(36, 20)
        Me.NUDCisFak.TabIndex = 5
        '
        'Ltxt2
        '
        Me.Ltxt2.AutoSize = True
        Me.Ltxt2.Location = New System.Drawing.Point(23, 120)
        Me.Ltxt2.Name = "Ltxt2"
        Me.Ltxt2.Size = New System.Drawing.Size(88, 13)
        Me.Ltxt2.TabIndex = 0
        Me.Ltxt2.Text = "Datum vystavení"
        '
        'NUDCastCelk
        '
        Me.NUDCastCelk.Location = New System.Drawing.Point(573, 96)
        Me.NUDCastCelk.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDCastCelk.Name = "NUDCastCelk"
        Me.NUDCastCelk.Size = New System.Drawing.Size(36, 20)
        Me.NUDCastCelk.TabIndex = 18
        '
        'Ltxt4
        '
        Me.Ltxt4.AutoSize = True
        Me.Ltxt4.Location = New System.Drawing.Point(462, 100)
        Me.Ltxt4.Margin = New System.Windows.Forms.Padding(10, 0, 3, 0)
        Me.Ltxt4.Name = "Ltxt4"
        Me.Ltxt4.Size = New System.Drawing.Size(77, 13)
        Me.Ltxt4.TabIndex = 0
        Me.Ltxt4.Text = "Částka celkem"
        '
        'NUDDatVysPri
        '
        Me.NUDDatVysPri.Location = New System.Drawing.Point(120, 116)
        Me.NUDDatVysPri.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDDatVysPri.Name = "NUDDatVysPri"
        Me.NUDDatVysPri.Size = New System.Drawing.Size(36, 20)
        Me.NUDDatVysPri.TabIndex = 6
        '
        'Ltxt3
        '
        Me.Ltxt3.AutoSize = True
        Me.Ltxt3.Location = New System.Drawing.Point(23, 141)
        Me.Ltxt3.Name = "Ltxt3"
        Me.Ltxt3.Size = New System.Drawing.Size(85, 13)
        Me.Ltxt3.TabIndex = 0
        Me.Ltxt3.Text = "Datum splatnosti"
        '
        'NUDDatSplat
        '
        Me.NUDDatSplat.Location = New System.Drawing.Point(120, 137)
        Me.NUDDatSplat.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDDatSplat.Name = "NUDDatSplat"
        Me.NUDDatSplat.Size = New System.Drawing.Size(36, 20)
        Me.NUDDatSplat.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(155, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Vyberte/zadejte mázev šablony"
        '
        'CBSablona
        '
        Me.CBSablona.FormattingEnabled = True
        Me.CBSablona.Location = New System.Drawing.Point(167, 13)
        Me.CBSablona.Name = "CBSablona"
        Me.CBSablona.Size = New System.Drawing.Size(327, 21)
        Me.CBSablona.TabIndex = 0
        '
        'BSaveDokl
        '
        Me.BSaveDokl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BSaveDokl.BackColor = System.Drawing.Color.GreenYellow
        Me.BSaveDokl.Location = New System.Drawing.Point(1170, 703)
        Me.BSaveDokl.Name = "BSaveDokl"
        Me.BSaveDokl.Size = New System.Drawing.Size(95, 23)
        Me.BSaveDokl.TabIndex = 17
        Me.BSaveDokl.Text = "Odeslat doklady"
        Me.BSaveDokl.UseVisualStyleBackColor = False
        '
        'Logo
        '
        Me.Logo.Image = My.Resources.Resources.logo_draralio_30x60pix
        Me.Logo.Location = New System.Drawing.Point(12, 5)
        Me.Logo.Name = "Logo"
        Me.Logo.Size = New System.Drawing.Size(60, 30)
        Me.Logo.TabIndex = 10
        Me.Logo.TabStop = False
        '
        'BOk
        '
        Me.BOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BOk.BackColor = System.Drawing.Color.PeachPuff
        Me.BOk.Image = My.Resources.Resources.konec02
        Me.BOk.Location = New System.Drawing.Point(1271, 703)
        Me.BOk.Name = "BOk"
        Me.BOk.Size = New System.Drawing.Size(95, 23)
        Me.BOk.TabIndex = 9
        Me.BOk.Text = "Konec"
        Me.BOk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BOk.UseVisualStyleBackColor = False
        '
        'BNastav
        '
        Me.BNastav.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BNastav.Image = CType(resources.GetObject("BNastav.Image"), System.Drawing.Image)
        Me.BNastav.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BNastav.Location = New System.Drawing.Point(1271, 12)
        Me.BNastav.Name = "BNastav"
        Me.BNastav.Size = New System.Drawing.Size(95, 23)
        Me.BNastav.TabIndex = 0
        Me.BNastav.Text = "Nastavení"
        Me.BNastav.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BNastav.UseVisualStyleBackColor = True
        '
        'BFirmy
        '
        Me.BFirmy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BFirmy.BackColor = System.Drawing.Color.LightCyan
        Me.BFirmy.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.BFirmy.Location = New System.Drawing.Point(1170, 11)
        Me.BFirmy.Name = "BFirmy"
        Me.BFirmy.Size = New System.Drawing.Size(95, 24)
        Me.BFirmy.TabIndex = 38
        Me.BFirmy.Text = "Více firem"
        Me.BFirmy.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BFirmy.UseVisualStyleBackColor = False
        '
        'Hlavni
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1384, 737)
        Me.Controls.Add(Me.BFirmy)
        Me.Controls.Add(Me.BSaveDokl)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GVData)
        Me.Controls.Add(Me.LPolozek)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GBImpSou)
        Me.Controls.Add(Me.Logo)
        Me.Controls.Add(Me.BOk)
        Me.Controls.Add(Me.BNastav)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Hlavni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import seznamu dokladů v2.0"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GBImpSou.ResumeLayout(False)
        Me.GBImpSou.PerformLayout()
        CType(Me.NUDPorList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDOdRow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GVData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GBSablona.ResumeLayout(False)
        Me.GBSablona.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NUDUcetFull, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDUcet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDBanka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDName2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDAdresaFull, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDFirma2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDFirma, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDIc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDDic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDUlice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDMesto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDPsc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDZaokr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDDphPlne, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDDph2Sniz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDDph1Sniz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDZak2Sniz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDDokl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDCastCizMena, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDZpuUhr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDCutRow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDStr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDZak, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDDatDuzp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDZakPlneDPH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDZak1Sniz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDZakl0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDMena, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDVarSym, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDCisFak, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDCastCelk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDDatVysPri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDDatSplat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BNastav As Button
    Friend WithEvents OFD1 As OpenFileDialog
    Friend WithEvents BOk As Button
    Friend WithEvents Logo As PictureBox
    Friend WithEvents GBImpSou As GroupBox
    Friend WithEvents TBVybSou As TextBox
    Friend WithEvents BVybSou As Button
    Friend WithEvents LVybSou As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents RBCsv As RadioButton
    Friend WithEvents RBXlsAlter As RadioButton
    Friend WithEvents RBXls As RadioButton
    Friend WithEvents TBList As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents CBKodovani As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents NUDOdRow As NumericUpDown
    Friend WithEvents Label3 As Label
    Friend WithEvents TBOddel As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents BLoadFile As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents LPolozek As Label
    Friend WithEvents GVData As DataGridView
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents RBFakV As RadioButton
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents NUDCisFak As NumericUpDown
    Friend WithEvents Ltxt1 As Label
    Friend WithEvents GBSablona As GroupBox
    Friend WithEvents NUDMena As NumericUpDown
    Friend WithEvents Ltxt8 As Label
    Friend WithEvents NUDVarSym As NumericUpDown
    Friend WithEvents Ltxt7 As Label
    Friend WithEvents NUDFirma As NumericUpDown
    Friend WithEvents Ltxt6 As Label
    Friend WithEvents NUDText As NumericUpDown
    Friend WithEvents Ltxt5 As Label
    Friend WithEvents Ltxt2 As Label
    Friend WithEvents NUDCastCelk As NumericUpDown
    Friend WithEvents Ltxt4 As Label
    Friend WithEvents NUDDatVysPri As NumericUpDown
    Friend WithEvents Ltxt3 As Label
    Friend WithEvents NUDDatSplat As NumericUpDown
    Friend WithEvents BSaveImp As Button
    Friend WithEvents BSaveDokl As Button
    Friend WithEvents Ltxt9 As Label
    Friend WithEvents TBDomMena As TextBox
    Friend WithEvents ChBCenaSMenou As CheckBox
    Friend WithEvents CBSablona As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents NUDZakl0 As NumericUpDown
    Friend WithEvents Ltxt10 As Label
    Friend WithEvents NUDZakPlneDPH As NumericUpDown
    Friend WithEvents Ltxt12 As Label
    Friend WithEvents NUDZak1Sniz As NumericUpDown
    Friend WithEvents Ltxt11 As Label
    Friend WithEvents NUDDic As NumericUpDown
    Friend WithEvents Ltxt14 As Label
    Friend WithEvents NUDIc As NumericUpDown
    Friend WithEvents Ltxt13 As Label
    Friend WithEvents NUDStr As NumericUpDown
    Friend WithEvents Ltxt17 As Label
    Friend WithEvents NUDZak As NumericUpDown
    Friend WithEvents Ltxt16 As Label
    Friend WithEvents Ltxt15 As Label
    Friend WithEvents NUDDatDuzp As NumericUpDown
    Friend WithEvents NUDCutRow As NumericUpDown
    Friend WithEvents Label8 As Label
    Friend WithEvents NUDZpuUhr As NumericUpDown
    Friend WithEvents Ltxt18 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents TBDatum As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents BRenameSabl As Button
    Friend WithEvents BDelSabl As Button
    Friend WithEvents BKopieSabl As Button
    Friend WithEvents NUDUlice As NumericUpDown
    Friend WithEvents Ltxt19 As Label
    Friend WithEvents NUDPsc As NumericUpDown
    Friend WithEvents Ltxt21 As Label
    Friend WithEvents NUDMesto As NumericUpDown
    Friend WithEvents Ltxt20 As Label
    Friend WithEvents RBFakP As RadioButton
    Friend WithEvents NUDCastCizMena As NumericUpDown
    Friend WithEvents Ltxt22 As Label
    Friend WithEvents TBDokl As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents NUDDokl As NumericUpDown
    Friend WithEvents Label12 As Label
    Friend WithEvents NUDDph1Sniz As NumericUpDown
    Friend WithEvents Label14 As Label
    Friend WithEvents NUDZak2Sniz As NumericUpDown
    Friend WithEvents Label13 As Label
    Friend WithEvents NUDDph2Sniz As NumericUpDown
    Friend WithEvents Label15 As Label
    Friend WithEvents NUDZaokr As NumericUpDown
    Friend WithEvents Label17 As Label
    Friend WithEvents NUDDphPlne As NumericUpDown
    Friend WithEvents Label16 As Label
    Friend WithEvents NUDPorList As NumericUpDown
    Friend WithEvents Label31 As Label
    Friend WithEvents BFirmy As Button
    Friend WithEvents CBFirma As ComboBox
    Friend WithEvents LFirma As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents NUDFirma2 As NumericUpDown
    Friend WithEvents Label26 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents NUDPhone As NumericUpDown
    Friend WithEvents NUDEmail As NumericUpDown
    Friend WithEvents Label18 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents RBXml As RadioButton
    Friend WithEvents RBOprDoklP As RadioButton
    Friend WithEvents RBProformaFP As RadioButton
    Friend WithEvents RBZavazekP As RadioButton
    Friend WithEvents RBZalFP As RadioButton
    Friend WithEvents RBVruboP As RadioButton
    Friend WithEvents RBDobroP As RadioButton
    Friend WithEvents RBOprDoklV As RadioButton
    Friend WithEvents RBOstPohlV As RadioButton
    Friend WithEvents RBPenaleV As RadioButton
    Friend WithEvents RBProformaFV As RadioButton
    Friend WithEvents RBZalFV As RadioButton
    Friend WithEvents RBVruboV As RadioButton
    Friend WithEvents RBDobroV As RadioButton
    Friend WithEvents ChBZalAdr As CheckBox
    Friend WithEvents Label29 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents NUDAdresaFull As NumericUpDown
    Friend WithEvents TBAdrOddel As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents NUDName2 As NumericUpDown
    Friend WithEvents Label30 As Label
    Friend WithEvents NUDName As NumericUpDown
    Friend WithEvents Label32 As Label
    Friend WithEvents NUDUcet As NumericUpDown
    Friend WithEvents NUDBanka As NumericUpDown
    Friend WithEvents Label33 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents NUDUcetFull As NumericUpDown
    Friend WithEvents TBUcetOddel As TextBox
    Friend WithEvents Label37 As Label

End Class
