Partial Class FRMCGDIST
    Inherits FRM__CHIL

#Region " Windows Form Designer generated code "
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMCGDIST))
        Me.NtsBarManager1 = New SytaVan.NTSBarManager
        Me.tlbMain = New SytaVan.NTSBar
        Me.tlbNuovo = New SytaVan.NTSBarButtonItem
        Me.tlbApri = New SytaVan.NTSBarButtonItem
        Me.tlbSalva = New SytaVan.NTSBarButtonItem
        Me.tlbRipristina = New SytaVan.NTSBarButtonItem
        Me.tlbCancella = New SytaVan.NTSBarButtonItem
        Me.tlbZoom = New SytaVan.NTSBarButtonItem
        Me.tlbRecordNuovo = New SytaVan.NTSBarButtonItem
        Me.tlbRecordSalva = New SytaVan.NTSBarButtonItem
        Me.tlbRecordRipristina = New SytaVan.NTSBarButtonItem
        Me.tlbRecordDividi = New SytaVan.NTSBarButtonItem
        Me.tlbStrumenti = New SytaVan.NTSBarSubItem
        Me.tlbCambioDitta = New SytaVan.NTSBarMenuItem
        Me.tlbDatiDitta = New SytaVan.NTSBarMenuItem
        Me.tlbApriDaDist = New SytaVan.NTSBarMenuItem
        Me.tlbChiudiRegSaldo = New SytaVan.NTSBarMenuItem
        Me.tlbStampaEffetti = New SytaVan.NTSBarMenuItem
        Me.tlbStampaVideoNoSave = New SytaVan.NTSBarMenuItem
        Me.tlbGenBonif = New SytaVan.NTSBarMenuItem
        Me.tlbGenMav = New SytaVan.NTSBarMenuItem
        Me.tlbGenRid = New SytaVan.NTSBarMenuItem
        Me.tlbImpostaStampante = New SytaVan.NTSBarButtonItem
        Me.tlbIntegr = New SytaVan.NTSBarButtonItem
        Me.tlbStampa = New SytaVan.NTSBarButtonItem
        Me.tlbStampaVideo = New SytaVan.NTSBarButtonItem
        Me.tlbGuida = New SytaVan.NTSBarButtonItem
        Me.tlbEsci = New SytaVan.NTSBarButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.pnTop = New SytaVan.NTSPanel
        Me.fmRegistraz = New SytaVan.NTSGroupBox
        Me.cmdDescr = New SytaVan.NTSButton
        Me.edDescr = New SytaVan.NTSTextBoxStr
        Me.lbDescrlabel = New SytaVan.NTSLabel
        Me.lbCausale = New SytaVan.NTSLabel
        Me.edCausale = New SytaVan.NTSTextBoxNum
        Me.lbCausalelabel = New SytaVan.NTSLabel
        Me.lbEscomplabel = New SytaVan.NTSLabel
        Me.lbValutalabel = New SytaVan.NTSLabel
        Me.edCambio = New SytaVan.NTSTextBoxNum
        Me.edValuta = New SytaVan.NTSTextBoxNum
        Me.lbCambio = New SytaVan.NTSLabel
        Me.lbValuta = New SytaVan.NTSLabel
        Me.edDatreg = New SytaVan.NTSTextBoxData
        Me.cbEscomp = New SytaVan.NTSComboBox
        Me.edNumreg = New SytaVan.NTSTextBoxNum
        Me.edEsaltro = New SytaVan.NTSTextBoxNum
        Me.lbDatreg = New SytaVan.NTSLabel
        Me.fmDistinta = New SytaVan.NTSGroupBox
        Me.lbNumdoc = New SytaVan.NTSLabel
        Me.edNumdoc = New SytaVan.NTSTextBoxNum
        Me.lbBanca = New SytaVan.NTSLabel
        Me.edDistNum = New SytaVan.NTSTextBoxNum
        Me.lbBancalabel = New SytaVan.NTSLabel
        Me.edDistAnno = New SytaVan.NTSTextBoxNum
        Me.edBanca = New SytaVan.NTSTextBoxNum
        Me.edOperat = New SytaVan.NTSTextBoxStr
        Me.lbOperat = New SytaVan.NTSLabel
        Me.lbDistData = New SytaVan.NTSLabel
        Me.edDistData = New SytaVan.NTSTextBoxData
        Me.lbAnnodist = New SytaVan.NTSLabel
        Me.lbDistinta = New SytaVan.NTSLabel
        Me.pnBottom = New SytaVan.NTSPanel
        Me.fmControp = New SytaVan.NTSGroupBox
        Me.cmdCa = New SytaVan.NTSButton
        Me.cmdContoSpeseValuta = New SytaVan.NTSButton
        Me.cmdContoValuta = New SytaVan.NTSButton
        Me.lbContoSpeseImp = New SytaVan.NTSLabel
        Me.lbContoImp = New SytaVan.NTSLabel
        Me.edTotContoSpese = New SytaVan.NTSTextBoxNum
        Me.edTotContoV = New SytaVan.NTSTextBoxNum
        Me.edTotContoSpeseV = New SytaVan.NTSTextBoxNum
        Me.edTotConto = New SytaVan.NTSTextBoxNum
        Me.lbContoSpese = New SytaVan.NTSLabel
        Me.lbContoSpeselabel = New SytaVan.NTSLabel
        Me.edContoSpese = New SytaVan.NTSTextBoxNum
        Me.lbContolabel = New SytaVan.NTSLabel
        Me.edConto = New SytaVan.NTSTextBoxNum
        Me.lbConto = New SytaVan.NTSLabel
        Me.edDiffDa = New SytaVan.NTSTextBoxNum
        Me.edDiffDaV = New SytaVan.NTSTextBoxNum
        Me.lbDiffDa = New SytaVan.NTSLabel
        Me.edTotale = New SytaVan.NTSTextBoxNum
        Me.edTotaleV = New SytaVan.NTSTextBoxNum
        Me.lbTotali = New SytaVan.NTSLabel
        Me.cmdGenAbi = New SytaVan.NTSButton
        Me.cmdSelectAll = New SytaVan.NTSButton
        Me.grRighe = New SytaVan.NTSGrid
        Me.grvRighe = New SytaVan.NTSGridView
        Me.sc_datsca = New SytaVan.NTSGridColumn
        Me.sc_conto = New SytaVan.NTSGridColumn
        Me.xx_conto = New SytaVan.NTSGridColumn
        Me.sc_controp = New SytaVan.NTSGridColumn
        Me.xx_controp = New SytaVan.NTSGridColumn
        Me.sc_annpar = New SytaVan.NTSGridColumn
        Me.sc_alfpar = New SytaVan.NTSGridColumn
        Me.sc_numpar = New SytaVan.NTSGridColumn
        Me.sc_flsaldato = New SytaVan.NTSGridColumn
        Me.sc_fldis = New SytaVan.NTSGridColumn
        Me.sc_impvalda = New SytaVan.NTSGridColumn
        Me.sc_importoda = New SytaVan.NTSGridColumn
        Me.sc_codpaga = New SytaVan.NTSGridColumn
        Me.sc_abi = New SytaVan.NTSGridColumn
        Me.sc_cab = New SytaVan.NTSGridColumn
        Me.sc_banc1 = New SytaVan.NTSGridColumn
        Me.sc_banc2 = New SytaVan.NTSGridColumn
        Me.sc_numcc = New SytaVan.NTSGridColumn
        Me.sc_cin = New SytaVan.NTSGridColumn
        Me.xx_codpaga = New SytaVan.NTSGridColumn
        Me.sc_tippaga = New SytaVan.NTSGridColumn
        Me.sc_descr = New SytaVan.NTSGridColumn
        Me.sc_dtsaldato = New SytaVan.NTSGridColumn
        Me.sc_rgsaldato = New SytaVan.NTSGridColumn
        Me.sc_insolu = New SytaVan.NTSGridColumn
        Me.sc_darave = New SytaVan.NTSGridColumn
        Me.sc_datreg = New SytaVan.NTSGridColumn
        Me.sc_numreg = New SytaVan.NTSGridColumn
        Me.sc_datdoc = New SytaVan.NTSGridColumn
        Me.sc_alfdoc = New SytaVan.NTSGridColumn
        Me.sc_numdoc = New SytaVan.NTSGridColumn
        Me.sc_commeca = New SytaVan.NTSGridColumn
        Me.xx_commeca = New SytaVan.NTSGridColumn
        Me.sc_subcommeca = New SytaVan.NTSGridColumn
        Me.sc_numrata = New SytaVan.NTSGridColumn
        Me.sc_codvalu = New SytaVan.NTSGridColumn
        Me.xx_codvalu = New SytaVan.NTSGridColumn
        Me.sc_cambio = New SytaVan.NTSGridColumn
        Me.sc_cauval = New SytaVan.NTSGridColumn
        Me.sc_tipcvs = New SytaVan.NTSGridColumn
        Me.sc_prefiban = New SytaVan.NTSGridColumn
        Me.sc_iban = New SytaVan.NTSGridColumn
        Me.sc_swift = New SytaVan.NTSGridColumn
        Me.sc_tiporid = New SytaVan.NTSGridColumn
        Me.sc_tiposeqrid = New SytaVan.NTSGridColumn
        Me.sc_dtmandrid = New SytaVan.NTSGridColumn
        Me.sc_idmandrid = New SytaVan.NTSGridColumn
        Me.sc_cup = New SytaVan.NTSGridColumn
        Me.sc_cig = New SytaVan.NTSGridColumn
        Me.sc_riferimpa = New SytaVan.NTSGridColumn
        Me.cmdDeselectAll = New SytaVan.NTSButton
        CType(Me.dttSmartArt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NtsBarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnTop.SuspendLayout()
        CType(Me.fmRegistraz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmRegistraz.SuspendLayout()
        CType(Me.edDescr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edCausale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edCambio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edValuta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edDatreg.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbEscomp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edNumreg.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edEsaltro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmDistinta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmDistinta.SuspendLayout()
        CType(Me.edNumdoc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edDistNum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edDistAnno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edBanca.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edOperat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edDistData.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnBottom.SuspendLayout()
        CType(Me.fmControp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmControp.SuspendLayout()
        CType(Me.edTotContoSpese.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edTotContoV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edTotContoSpeseV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edTotConto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edContoSpese.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edConto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edDiffDa.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edDiffDaV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edTotale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edTotaleV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grRighe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvRighe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frmPopup
        '
        Me.frmPopup.Appearance.BackColor = System.Drawing.Color.Red
        Me.frmPopup.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.frmPopup.Appearance.Options.UseBackColor = True
        Me.frmPopup.Appearance.Options.UseImage = True
        '
        'frmAuto
        '
        Me.frmAuto.Appearance.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.frmAuto.Appearance.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.frmAuto.Appearance.Options.UseBackColor = True
        Me.frmAuto.Appearance.Options.UseImage = True
        '
        'NtsBarManager1
        '
        Me.NtsBarManager1.AllowCustomization = False
        Me.NtsBarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.tlbMain})
        Me.NtsBarManager1.DockControls.Add(Me.barDockControlTop)
        Me.NtsBarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.NtsBarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.NtsBarManager1.DockControls.Add(Me.barDockControlRight)
        Me.NtsBarManager1.Form = Me
        Me.NtsBarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tlbNuovo, Me.tlbSalva, Me.tlbCancella, Me.tlbRipristina, Me.tlbStampa, Me.tlbStampaVideo, Me.tlbGuida, Me.tlbEsci, Me.tlbZoom, Me.tlbStrumenti, Me.tlbImpostaStampante, Me.tlbApri, Me.tlbRecordNuovo, Me.tlbRecordSalva, Me.tlbRecordRipristina, Me.tlbRecordDividi, Me.tlbIntegr, Me.tlbCambioDitta, Me.tlbDatiDitta, Me.tlbStampaEffetti, Me.tlbGenBonif, Me.tlbGenMav, Me.tlbGenRid, Me.tlbApriDaDist, Me.tlbChiudiRegSaldo, Me.tlbStampaVideoNoSave})
        Me.NtsBarManager1.MaxItemId = 33
        '
        'tlbMain
        '
        Me.tlbMain.BarName = "tlbMain"
        Me.tlbMain.DockCol = 0
        Me.tlbMain.DockRow = 0
        Me.tlbMain.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.tlbMain.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tlbNuovo), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbApri), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbSalva), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbRipristina), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbCancella), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbZoom), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbRecordNuovo, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbRecordSalva), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbRecordRipristina), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbRecordDividi), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbStrumenti, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbIntegr), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbStampa, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbStampaVideo), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbGuida, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbEsci)})
        Me.tlbMain.OptionsBar.AllowQuickCustomization = False
        Me.tlbMain.OptionsBar.DisableClose = True
        Me.tlbMain.OptionsBar.DrawDragBorder = False
        Me.tlbMain.OptionsBar.UseWholeRow = True
        Me.tlbMain.Text = "tlbMain"
        '
        'tlbNuovo
        '
        Me.tlbNuovo.Caption = "Nuovo"
        Me.tlbNuovo.Glyph = CType(resources.GetObject("tlbNuovo.Glyph"), System.Drawing.Image)
        Me.tlbNuovo.Id = 0
        Me.tlbNuovo.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F2)
        Me.tlbNuovo.Name = "tlbNuovo"
        Me.tlbNuovo.Visible = True
        '
        'tlbApri
        '
        Me.tlbApri.Caption = "Apri"
        Me.tlbApri.Glyph = CType(resources.GetObject("tlbApri.Glyph"), System.Drawing.Image)
        Me.tlbApri.Id = 17
        Me.tlbApri.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F3)
        Me.tlbApri.Name = "tlbApri"
        Me.tlbApri.Visible = True
        '
        'tlbSalva
        '
        Me.tlbSalva.Caption = "Salva"
        Me.tlbSalva.Glyph = CType(resources.GetObject("tlbSalva.Glyph"), System.Drawing.Image)
        Me.tlbSalva.Id = 1
        Me.tlbSalva.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F9)
        Me.tlbSalva.Name = "tlbSalva"
        Me.tlbSalva.Visible = True
        '
        'tlbRipristina
        '
        Me.tlbRipristina.Caption = "Ripristina"
        Me.tlbRipristina.Glyph = CType(resources.GetObject("tlbRipristina.Glyph"), System.Drawing.Image)
        Me.tlbRipristina.Id = 3
        Me.tlbRipristina.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F8)
        Me.tlbRipristina.Name = "tlbRipristina"
        Me.tlbRipristina.Visible = True
        '
        'tlbCancella
        '
        Me.tlbCancella.Caption = "Cancella"
        Me.tlbCancella.Glyph = CType(resources.GetObject("tlbCancella.Glyph"), System.Drawing.Image)
        Me.tlbCancella.Id = 2
        Me.tlbCancella.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F4)
        Me.tlbCancella.Name = "tlbCancella"
        Me.tlbCancella.Visible = True
        '
        'tlbZoom
        '
        Me.tlbZoom.Caption = "Zoom"
        Me.tlbZoom.Glyph = CType(resources.GetObject("tlbZoom.Glyph"), System.Drawing.Image)
        Me.tlbZoom.Id = 13
        Me.tlbZoom.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F5)
        Me.tlbZoom.Name = "tlbZoom"
        Me.tlbZoom.Visible = True
        '
        'tlbRecordNuovo
        '
        Me.tlbRecordNuovo.Caption = "Nuova riga"
        Me.tlbRecordNuovo.Glyph = CType(resources.GetObject("tlbRecordNuovo.Glyph"), System.Drawing.Image)
        Me.tlbRecordNuovo.Id = 18
        Me.tlbRecordNuovo.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys))
        Me.tlbRecordNuovo.Name = "tlbRecordNuovo"
        Me.tlbRecordNuovo.Visible = True
        '
        'tlbRecordSalva
        '
        Me.tlbRecordSalva.Caption = "Salva riga"
        Me.tlbRecordSalva.Glyph = CType(resources.GetObject("tlbRecordSalva.Glyph"), System.Drawing.Image)
        Me.tlbRecordSalva.Id = 19
        Me.tlbRecordSalva.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F9), System.Windows.Forms.Keys))
        Me.tlbRecordSalva.Name = "tlbRecordSalva"
        Me.tlbRecordSalva.Visible = True
        '
        'tlbRecordRipristina
        '
        Me.tlbRecordRipristina.Caption = "Ripristina riga"
        Me.tlbRecordRipristina.Glyph = CType(resources.GetObject("tlbRecordRipristina.Glyph"), System.Drawing.Image)
        Me.tlbRecordRipristina.Id = 21
        Me.tlbRecordRipristina.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys))
        Me.tlbRecordRipristina.Name = "tlbRecordRipristina"
        Me.tlbRecordRipristina.Visible = True
        '
        'tlbRecordDividi
        '
        Me.tlbRecordDividi.Caption = "Dividi"
        Me.tlbRecordDividi.Glyph = CType(resources.GetObject("tlbRecordDividi.Glyph"), System.Drawing.Image)
        Me.tlbRecordDividi.Id = 22
        Me.tlbRecordDividi.Name = "tlbRecordDividi"
        Me.tlbRecordDividi.Visible = True
        '
        'tlbStrumenti
        '
        Me.tlbStrumenti.Caption = "Strumenti"
        Me.tlbStrumenti.Glyph = CType(resources.GetObject("tlbStrumenti.Glyph"), System.Drawing.Image)
        Me.tlbStrumenti.Id = 15
        Me.tlbStrumenti.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.tlbCambioDitta), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbDatiDitta), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbApriDaDist, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbChiudiRegSaldo), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbStampaEffetti, True), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbStampaVideoNoSave), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbGenBonif), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbGenMav), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbGenRid), New DevExpress.XtraBars.LinkPersistInfo(Me.tlbImpostaStampante, True)})
        Me.tlbStrumenti.Name = "tlbStrumenti"
        Me.tlbStrumenti.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        Me.tlbStrumenti.Visible = True
        '
        'tlbCambioDitta
        '
        Me.tlbCambioDitta.Caption = "Cambio ditta"
        Me.tlbCambioDitta.Id = 24
        Me.tlbCambioDitta.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys))
        Me.tlbCambioDitta.Name = "tlbCambioDitta"
        Me.tlbCambioDitta.NTSIsCheckBox = False
        Me.tlbCambioDitta.Visible = True
        '
        'tlbDatiDitta
        '
        Me.tlbDatiDitta.Caption = "Dati sint. ditta"
        Me.tlbDatiDitta.Id = 25
        Me.tlbDatiDitta.Name = "tlbDatiDitta"
        Me.tlbDatiDitta.NTSIsCheckBox = False
        Me.tlbDatiDitta.Visible = True
        '
        'tlbApriDaDist
        '
        Me.tlbApriDaDist.Caption = "Apri da distinta"
        Me.tlbApriDaDist.Id = 30
        Me.tlbApriDaDist.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys))
        Me.tlbApriDaDist.Name = "tlbApriDaDist"
        Me.tlbApriDaDist.NTSIsCheckBox = False
        Me.tlbApriDaDist.Visible = True
        '
        'tlbChiudiRegSaldo
        '
        Me.tlbChiudiRegSaldo.Caption = "Chiudi reg. a saldo"
        Me.tlbChiudiRegSaldo.Id = 31
        Me.tlbChiudiRegSaldo.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F12), System.Windows.Forms.Keys))
        Me.tlbChiudiRegSaldo.Name = "tlbChiudiRegSaldo"
        Me.tlbChiudiRegSaldo.NTSIsCheckBox = False
        Me.tlbChiudiRegSaldo.Visible = True
        '
        'tlbStampaEffetti
        '
        Me.tlbStampaEffetti.Caption = "&Stampa effetti"
        Me.tlbStampaEffetti.Id = 26
        Me.tlbStampaEffetti.Name = "tlbStampaEffetti"
        Me.tlbStampaEffetti.NTSIsCheckBox = False
        Me.tlbStampaEffetti.Visible = True
        '
        'tlbStampaVideoNoSave
        '
        Me.tlbStampaVideoNoSave.Caption = "Stampa a video senza salvare"
        Me.tlbStampaVideoNoSave.Id = 32
        Me.tlbStampaVideoNoSave.Name = "tlbStampaVideoNoSave"
        Me.tlbStampaVideoNoSave.NTSIsCheckBox = False
        Me.tlbStampaVideoNoSave.Visible = True
        '
        'tlbGenBonif
        '
        Me.tlbGenBonif.Caption = "Gen. &Bonif. estero"
        Me.tlbGenBonif.Id = 27
        Me.tlbGenBonif.Name = "tlbGenBonif"
        Me.tlbGenBonif.NTSIsCheckBox = False
        Me.tlbGenBonif.Visible = True
        '
        'tlbGenMav
        '
        Me.tlbGenMav.Caption = "Gen. &File MAV"
        Me.tlbGenMav.Id = 28
        Me.tlbGenMav.Name = "tlbGenMav"
        Me.tlbGenMav.NTSIsCheckBox = False
        Me.tlbGenMav.Visible = True
        '
        'tlbGenRid
        '
        Me.tlbGenRid.Caption = "Gen. File RID"
        Me.tlbGenRid.Id = 29
        Me.tlbGenRid.Name = "tlbGenRid"
        Me.tlbGenRid.NTSIsCheckBox = False
        Me.tlbGenRid.Visible = True
        '
        'tlbImpostaStampante
        '
        Me.tlbImpostaStampante.Caption = "Imposta Stampante"
        Me.tlbImpostaStampante.Id = 16
        Me.tlbImpostaStampante.Name = "tlbImpostaStampante"
        Me.tlbImpostaStampante.Visible = True
        '
        'tlbIntegr
        '
        Me.tlbIntegr.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.Check
        Me.tlbIntegr.Caption = "Integrativa"
        Me.tlbIntegr.Glyph = CType(resources.GetObject("tlbIntegr.Glyph"), System.Drawing.Image)
        Me.tlbIntegr.Id = 23
        Me.tlbIntegr.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                        Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys))
        Me.tlbIntegr.Name = "tlbIntegr"
        Me.tlbIntegr.Visible = True
        '
        'tlbStampa
        '
        Me.tlbStampa.Caption = "Stampa"
        Me.tlbStampa.Glyph = CType(resources.GetObject("tlbStampa.Glyph"), System.Drawing.Image)
        Me.tlbStampa.Id = 4
        Me.tlbStampa.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F6)
        Me.tlbStampa.Name = "tlbStampa"
        Me.tlbStampa.Visible = True
        '
        'tlbStampaVideo
        '
        Me.tlbStampaVideo.Caption = "Stampa video"
        Me.tlbStampaVideo.Glyph = CType(resources.GetObject("tlbStampaVideo.Glyph"), System.Drawing.Image)
        Me.tlbStampaVideo.Id = 5
        Me.tlbStampaVideo.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F12)
        Me.tlbStampaVideo.Name = "tlbStampaVideo"
        Me.tlbStampaVideo.Visible = True
        '
        'tlbGuida
        '
        Me.tlbGuida.Caption = "Guida"
        Me.tlbGuida.Glyph = CType(resources.GetObject("tlbGuida.Glyph"), System.Drawing.Image)
        Me.tlbGuida.Id = 11
        Me.tlbGuida.Name = "tlbGuida"
        Me.tlbGuida.Visible = True
        '
        'tlbEsci
        '
        Me.tlbEsci.Caption = "Esci"
        Me.tlbEsci.Glyph = CType(resources.GetObject("tlbEsci.Glyph"), System.Drawing.Image)
        Me.tlbEsci.Id = 12
        Me.tlbEsci.Name = "tlbEsci"
        Me.tlbEsci.Visible = True
        '
        'pnTop
        '
        Me.pnTop.AllowDrop = True
        Me.pnTop.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnTop.Appearance.Options.UseBackColor = True
        Me.pnTop.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnTop.Controls.Add(Me.fmRegistraz)
        Me.pnTop.Controls.Add(Me.fmDistinta)
        Me.pnTop.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnTop.Location = New System.Drawing.Point(0, 30)
        Me.pnTop.Name = "pnTop"
        Me.pnTop.NTSActiveTrasparency = True
        Me.pnTop.Size = New System.Drawing.Size(760, 142)
        Me.pnTop.TabIndex = 4
        Me.pnTop.Text = "NtsPanel1"
        '
        'fmRegistraz
        '
        Me.fmRegistraz.AllowDrop = True
        Me.fmRegistraz.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmRegistraz.Appearance.Options.UseBackColor = True
        Me.fmRegistraz.Controls.Add(Me.cmdDescr)
        Me.fmRegistraz.Controls.Add(Me.edDescr)
        Me.fmRegistraz.Controls.Add(Me.lbDescrlabel)
        Me.fmRegistraz.Controls.Add(Me.lbCausale)
        Me.fmRegistraz.Controls.Add(Me.edCausale)
        Me.fmRegistraz.Controls.Add(Me.lbCausalelabel)
        Me.fmRegistraz.Controls.Add(Me.lbEscomplabel)
        Me.fmRegistraz.Controls.Add(Me.lbValutalabel)
        Me.fmRegistraz.Controls.Add(Me.edCambio)
        Me.fmRegistraz.Controls.Add(Me.edValuta)
        Me.fmRegistraz.Controls.Add(Me.lbCambio)
        Me.fmRegistraz.Controls.Add(Me.lbValuta)
        Me.fmRegistraz.Controls.Add(Me.edDatreg)
        Me.fmRegistraz.Controls.Add(Me.cbEscomp)
        Me.fmRegistraz.Controls.Add(Me.edNumreg)
        Me.fmRegistraz.Controls.Add(Me.edEsaltro)
        Me.fmRegistraz.Controls.Add(Me.lbDatreg)
        Me.fmRegistraz.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmRegistraz.Location = New System.Drawing.Point(10, 7)
        Me.fmRegistraz.Name = "fmRegistraz"
        Me.fmRegistraz.Size = New System.Drawing.Size(421, 128)
        Me.fmRegistraz.TabIndex = 85
        Me.fmRegistraz.Text = "Registrazione"
        '
        'cmdDescr
        '
        Me.cmdDescr.ImageText = ""
        Me.cmdDescr.Location = New System.Drawing.Point(357, 76)
        Me.cmdDescr.Name = "cmdDescr"
        Me.cmdDescr.NTSContextMenu = Nothing
        Me.cmdDescr.Size = New System.Drawing.Size(54, 20)
        Me.cmdDescr.TabIndex = 87
        Me.cmdDescr.TabStop = False
        Me.cmdDescr.Text = "&Ult. D."
        '
        'edDescr
        '
        Me.edDescr.Cursor = System.Windows.Forms.Cursors.Default
        Me.edDescr.Location = New System.Drawing.Point(59, 76)
        Me.edDescr.Name = "edDescr"
        Me.edDescr.NTSDbField = ""
        Me.edDescr.NTSForzaVisZoom = False
        Me.edDescr.NTSOldValue = ""
        Me.edDescr.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edDescr.Properties.Appearance.Options.UseBackColor = True
        Me.edDescr.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edDescr.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edDescr.Properties.AutoHeight = False
        Me.edDescr.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edDescr.Properties.MaxLength = 65536
        Me.edDescr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edDescr.Size = New System.Drawing.Size(292, 20)
        Me.edDescr.TabIndex = 86
        Me.edDescr.TextStr = ""
        '
        'lbDescrlabel
        '
        Me.lbDescrlabel.AutoSize = True
        Me.lbDescrlabel.BackColor = System.Drawing.Color.Transparent
        Me.lbDescrlabel.Location = New System.Drawing.Point(5, 79)
        Me.lbDescrlabel.Name = "lbDescrlabel"
        Me.lbDescrlabel.NTSDbField = ""
        Me.lbDescrlabel.Size = New System.Drawing.Size(54, 13)
        Me.lbDescrlabel.TabIndex = 85
        Me.lbDescrlabel.Text = "Des. agg."
        Me.lbDescrlabel.Tooltip = ""
        Me.lbDescrlabel.UseMnemonic = False
        '
        'lbCausale
        '
        Me.lbCausale.BackColor = System.Drawing.Color.Transparent
        Me.lbCausale.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbCausale.Location = New System.Drawing.Point(136, 53)
        Me.lbCausale.Name = "lbCausale"
        Me.lbCausale.NTSDbField = ""
        Me.lbCausale.Size = New System.Drawing.Size(274, 20)
        Me.lbCausale.TabIndex = 84
        Me.lbCausale.Text = "lbCausale"
        Me.lbCausale.Tooltip = ""
        Me.lbCausale.UseMnemonic = False
        '
        'edCausale
        '
        Me.edCausale.Cursor = System.Windows.Forms.Cursors.Default
        Me.edCausale.EditValue = "0"
        Me.edCausale.Location = New System.Drawing.Point(59, 53)
        Me.edCausale.Name = "edCausale"
        Me.edCausale.NTSDbField = ""
        Me.edCausale.NTSFormat = "0"
        Me.edCausale.NTSForzaVisZoom = False
        Me.edCausale.NTSOldValue = ""
        Me.edCausale.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edCausale.Properties.Appearance.Options.UseBackColor = True
        Me.edCausale.Properties.Appearance.Options.UseTextOptions = True
        Me.edCausale.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edCausale.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edCausale.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edCausale.Properties.AutoHeight = False
        Me.edCausale.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edCausale.Properties.MaxLength = 65536
        Me.edCausale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edCausale.Size = New System.Drawing.Size(72, 20)
        Me.edCausale.TabIndex = 83
        Me.edCausale.TextDec = New Decimal(New Integer() {0, 0, 0, 0})
        Me.edCausale.TextInt = 0
        '
        'lbCausalelabel
        '
        Me.lbCausalelabel.AutoSize = True
        Me.lbCausalelabel.BackColor = System.Drawing.Color.Transparent
        Me.lbCausalelabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCausalelabel.Location = New System.Drawing.Point(5, 56)
        Me.lbCausalelabel.Name = "lbCausalelabel"
        Me.lbCausalelabel.NTSDbField = ""
        Me.lbCausalelabel.Size = New System.Drawing.Size(45, 13)
        Me.lbCausalelabel.TabIndex = 82
        Me.lbCausalelabel.Text = "Causale"
        Me.lbCausalelabel.Tooltip = ""
        Me.lbCausalelabel.UseMnemonic = False
        '
        'lbEscomplabel
        '
        Me.lbEscomplabel.AutoSize = True
        Me.lbEscomplabel.BackColor = System.Drawing.Color.Transparent
        Me.lbEscomplabel.Location = New System.Drawing.Point(5, 30)
        Me.lbEscomplabel.Name = "lbEscomplabel"
        Me.lbEscomplabel.NTSDbField = ""
        Me.lbEscomplabel.Size = New System.Drawing.Size(48, 13)
        Me.lbEscomplabel.TabIndex = 75
        Me.lbEscomplabel.Text = "Esercizio"
        Me.lbEscomplabel.Tooltip = ""
        Me.lbEscomplabel.UseMnemonic = False
        '
        'lbValutalabel
        '
        Me.lbValutalabel.AutoSize = True
        Me.lbValutalabel.BackColor = System.Drawing.Color.Transparent
        Me.lbValutalabel.Location = New System.Drawing.Point(5, 104)
        Me.lbValutalabel.Name = "lbValutalabel"
        Me.lbValutalabel.NTSDbField = ""
        Me.lbValutalabel.Size = New System.Drawing.Size(37, 13)
        Me.lbValutalabel.TabIndex = 66
        Me.lbValutalabel.Text = "Valuta"
        Me.lbValutalabel.Tooltip = ""
        Me.lbValutalabel.UseMnemonic = False
        '
        'edCambio
        '
        Me.edCambio.Cursor = System.Windows.Forms.Cursors.Default
        Me.edCambio.EditValue = "0"
        Me.edCambio.Location = New System.Drawing.Point(268, 101)
        Me.edCambio.Name = "edCambio"
        Me.edCambio.NTSDbField = ""
        Me.edCambio.NTSFormat = "0"
        Me.edCambio.NTSForzaVisZoom = False
        Me.edCambio.NTSOldValue = ""
        Me.edCambio.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edCambio.Properties.Appearance.Options.UseBackColor = True
        Me.edCambio.Properties.Appearance.Options.UseTextOptions = True
        Me.edCambio.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edCambio.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edCambio.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edCambio.Properties.AutoHeight = False
        Me.edCambio.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edCambio.Properties.MaxLength = 65536
        Me.edCambio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edCambio.Size = New System.Drawing.Size(142, 20)
        Me.edCambio.TabIndex = 80
        Me.edCambio.TextDec = New Decimal(New Integer() {0, 0, 0, 0})
        Me.edCambio.TextInt = 0
        '
        'edValuta
        '
        Me.edValuta.Cursor = System.Windows.Forms.Cursors.Default
        Me.edValuta.EditValue = "0"
        Me.edValuta.Location = New System.Drawing.Point(59, 101)
        Me.edValuta.Name = "edValuta"
        Me.edValuta.NTSDbField = ""
        Me.edValuta.NTSFormat = "0"
        Me.edValuta.NTSForzaVisZoom = False
        Me.edValuta.NTSOldValue = ""
        Me.edValuta.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edValuta.Properties.Appearance.Options.UseBackColor = True
        Me.edValuta.Properties.Appearance.Options.UseTextOptions = True
        Me.edValuta.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edValuta.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edValuta.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edValuta.Properties.AutoHeight = False
        Me.edValuta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edValuta.Properties.MaxLength = 65536
        Me.edValuta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edValuta.Size = New System.Drawing.Size(48, 20)
        Me.edValuta.TabIndex = 67
        Me.edValuta.TextDec = New Decimal(New Integer() {0, 0, 0, 0})
        Me.edValuta.TextInt = 0
        '
        'lbCambio
        '
        Me.lbCambio.AutoSize = True
        Me.lbCambio.BackColor = System.Drawing.Color.Transparent
        Me.lbCambio.Location = New System.Drawing.Point(220, 104)
        Me.lbCambio.Name = "lbCambio"
        Me.lbCambio.NTSDbField = ""
        Me.lbCambio.Size = New System.Drawing.Size(42, 13)
        Me.lbCambio.TabIndex = 81
        Me.lbCambio.Text = "Cambio"
        Me.lbCambio.Tooltip = ""
        Me.lbCambio.UseMnemonic = False
        '
        'lbValuta
        '
        Me.lbValuta.BackColor = System.Drawing.Color.Transparent
        Me.lbValuta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbValuta.Location = New System.Drawing.Point(113, 100)
        Me.lbValuta.Name = "lbValuta"
        Me.lbValuta.NTSDbField = ""
        Me.lbValuta.Size = New System.Drawing.Size(101, 20)
        Me.lbValuta.TabIndex = 70
        Me.lbValuta.Tooltip = ""
        Me.lbValuta.UseMnemonic = False
        '
        'edDatreg
        '
        Me.edDatreg.Cursor = System.Windows.Forms.Cursors.Default
        Me.edDatreg.EditValue = "09/07/2006"
        Me.edDatreg.Location = New System.Drawing.Point(268, 27)
        Me.edDatreg.Name = "edDatreg"
        Me.edDatreg.NTSDbField = ""
        Me.edDatreg.NTSForzaVisZoom = False
        Me.edDatreg.NTSOldValue = "09/07/2006"
        Me.edDatreg.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edDatreg.Properties.Appearance.Options.UseBackColor = True
        Me.edDatreg.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edDatreg.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edDatreg.Properties.AutoHeight = False
        Me.edDatreg.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edDatreg.Properties.MaxLength = 65536
        Me.edDatreg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edDatreg.Size = New System.Drawing.Size(83, 20)
        Me.edDatreg.TabIndex = 78
        Me.edDatreg.TextData = New Date(2006, 7, 9, 0, 0, 0, 0)
        '
        'cbEscomp
        '
        Me.cbEscomp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbEscomp.DataSource = Nothing
        Me.cbEscomp.DisplayMember = ""
        Me.cbEscomp.Location = New System.Drawing.Point(59, 27)
        Me.cbEscomp.Name = "cbEscomp"
        Me.cbEscomp.NTSDbField = ""
        Me.cbEscomp.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.cbEscomp.Properties.Appearance.Options.UseBackColor = True
        Me.cbEscomp.Properties.AutoHeight = False
        Me.cbEscomp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbEscomp.Properties.DropDownRows = 30
        Me.cbEscomp.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cbEscomp.SelectedValue = ""
        Me.cbEscomp.Size = New System.Drawing.Size(72, 20)
        Me.cbEscomp.TabIndex = 74
        Me.cbEscomp.ValueMember = ""
        '
        'edNumreg
        '
        Me.edNumreg.Cursor = System.Windows.Forms.Cursors.Default
        Me.edNumreg.EditValue = "0"
        Me.edNumreg.Location = New System.Drawing.Point(357, 27)
        Me.edNumreg.Name = "edNumreg"
        Me.edNumreg.NTSDbField = ""
        Me.edNumreg.NTSFormat = "0"
        Me.edNumreg.NTSForzaVisZoom = False
        Me.edNumreg.NTSOldValue = ""
        Me.edNumreg.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edNumreg.Properties.Appearance.Options.UseBackColor = True
        Me.edNumreg.Properties.Appearance.Options.UseTextOptions = True
        Me.edNumreg.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edNumreg.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edNumreg.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edNumreg.Properties.AutoHeight = False
        InitializePanels()
        InitializeGrid()
        InitializeGridColumns()
        InitializeLayout()
    End Sub
#End Region
End Class
