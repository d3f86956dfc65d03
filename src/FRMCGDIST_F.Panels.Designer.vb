Imports SytaVan.CLN__STD
Imports DevExpress.XtraEditors

Partial Public Class FRMCGDIST_F
    Inherits FRM__CHIL

#Region " Codice generato dalla finestra di progettazione di Windows Form "

    Private Sub InitializePanels()

        'Nota: la procedura che segue è richiesta da Progettazione Windows Form
        'Può essere modificata utilizzando Progettazione Windows Form.
        'Non modificarla nell'editor del codice.
        edEsaltro.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        edEsaltro.Properties.MaxLength = 65536
        edEsaltro.RightToLeft = System.Windows.Forms.RightToLeft.No
        edEsaltro.Size = New System.Drawing.Size(49, 20)
        edEsaltro.TabIndex = 76
        lbDatreg.AutoSize = True
        lbDatreg.BackColor = System.Drawing.Color.Transparent
        lbDatreg.Location = New System.Drawing.Point(191, 25)
        lbDatreg.Name = "lbDatreg"
        lbDatreg.NTSDbField = ""
        lbDatreg.Size = New System.Drawing.Size(68, 13)
        lbDatreg.TabIndex = 77
        lbDatreg.Text = "Data/n° reg."
        lbDatreg.Tooltip = ""
        lbDatreg.UseMnemonic = False
        fmDistinta.AllowDrop = True
        fmDistinta.Appearance.BackColor = System.Drawing.Color.Transparent
        fmDistinta.Appearance.Options.UseBackColor = True
        fmDistinta.Controls.Add(Me.lbNumdoc)
        fmDistinta.Controls.Add(Me.edNumdoc)
        fmDistinta.Controls.Add(Me.lbBanca)
        fmDistinta.Controls.Add(Me.edDistNum)
        fmDistinta.Controls.Add(Me.lbBancalabel)
        fmDistinta.Controls.Add(Me.edDistAnno)
        fmDistinta.Controls.Add(Me.edBanca)
        fmDistinta.Controls.Add(Me.edOperat)
        fmDistinta.Controls.Add(Me.lbOperat)
        fmDistinta.Controls.Add(Me.lbDistData)
        fmDistinta.Controls.Add(Me.edDistData)
        fmDistinta.Controls.Add(Me.lbAnnodist)
        fmDistinta.Controls.Add(Me.lbDistinta)
        fmDistinta.Cursor = System.Windows.Forms.Cursors.Default
        fmDistinta.Location = New System.Drawing.Point(437, 3)
        fmDistinta.Name = "fmDistinta"
        fmDistinta.Size = New System.Drawing.Size(311, 113)
        fmDistinta.TabIndex = 84
        fmDistinta.Text = "Distinta"
        lbNumdoc.AutoSize = True
        lbNumdoc.BackColor = System.Drawing.Color.Transparent
        lbNumdoc.Location = New System.Drawing.Point(11, 91)
        lbNumdoc.Name = "lbNumdoc"
        lbNumdoc.NTSDbField = ""
        lbNumdoc.Size = New System.Drawing.Size(100, 13)
        lbNumdoc.TabIndex = 87
        lbNumdoc.Text = "Numero documento"
        lbNumdoc.Tooltip = ""
        lbNumdoc.UseMnemonic = False
        edNumdoc.Cursor = System.Windows.Forms.Cursors.Default
        edNumdoc.EditValue = "0"
        edNumdoc.Location = New System.Drawing.Point(188, 88)
        edNumdoc.Name = "edNumdoc"
        edNumdoc.NTSDbField = ""
        edNumdoc.NTSFormat = "0"
        edNumdoc.NTSForzaVisZoom = False
        edNumdoc.NTSOldValue = ""
        edNumdoc.Properties.Appearance.BackColor = System.Drawing.Color.White
        edNumdoc.Properties.Appearance.Options.UseBackColor = True
        edNumdoc.Properties.Appearance.Options.UseTextOptions = True
        edNumdoc.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        edNumdoc.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        edNumdoc.Properties.AppearanceDisabled.Options.UseForeColor = True
        edNumdoc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        edNumdoc.Properties.MaxLength = 65536
        edNumdoc.RightToLeft = System.Windows.Forms.RightToLeft.No
        edNumdoc.Size = New System.Drawing.Size(114, 20)
        edNumdoc.TabIndex = 85
        lbBanca.BackColor = System.Drawing.Color.Transparent
        lbBanca.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lbBanca.Location = New System.Drawing.Point(106, 66)
        lbBanca.Name = "lbBanca"
        lbBanca.NTSDbField = ""
        lbBanca.Size = New System.Drawing.Size(196, 20)
        lbBanca.TabIndex = 71
        lbBanca.Tooltip = ""
        lbBanca.UseMnemonic = False
        edDistNum.Cursor = System.Windows.Forms.Cursors.Default
        edDistNum.EditValue = "0"
        edDistNum.Location = New System.Drawing.Point(248, 22)
        edDistNum.Name = "edDistNum"
        edDistNum.NTSDbField = ""
        edDistNum.NTSFormat = "0"
        edDistNum.NTSForzaVisZoom = False
        edDistNum.NTSOldValue = ""
        edDistNum.Properties.Appearance.BackColor = System.Drawing.Color.White
        edDistNum.Properties.Appearance.Options.UseBackColor = True
        edDistNum.Properties.Appearance.Options.UseTextOptions = True
        edDistNum.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        edDistNum.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        edDistNum.Properties.AppearanceDisabled.Options.UseForeColor = True
        edDistNum.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        edDistNum.Properties.MaxLength = 65536
        edDistNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        edDistNum.Size = New System.Drawing.Size(54, 20)
        edDistNum.TabIndex = 83
        lbBancalabel.AutoSize = True
        lbBancalabel.BackColor = System.Drawing.Color.Transparent
        lbBancalabel.Location = New System.Drawing.Point(9, 69)
        lbBancalabel.Name = "lbBancalabel"
        lbBancalabel.NTSDbField = ""
        lbBancalabel.Size = New System.Drawing.Size(36, 13)
        lbBancalabel.TabIndex = 5
        lbBancalabel.Text = "Banca"
        lbBancalabel.Tooltip = ""
        lbBancalabel.UseMnemonic = False
        edDistAnno.Cursor = System.Windows.Forms.Cursors.Default
        edDistAnno.EditValue = "1900"
        edDistAnno.Location = New System.Drawing.Point(188, 22)
        edDistAnno.Name = "edDistAnno"
        edDistAnno.NTSDbField = ""
        edDistAnno.NTSFormat = "0"
        edDistAnno.NTSForzaVisZoom = False
        edDistAnno.NTSOldValue = "1900"
        edDistAnno.Properties.Appearance.BackColor = System.Drawing.Color.White
        edDistAnno.Properties.Appearance.Options.UseBackColor = True
        edDistAnno.Properties.Appearance.Options.UseTextOptions = True
        edDistAnno.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        edDistAnno.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        edDistAnno.Properties.AppearanceDisabled.Options.UseForeColor = True
        edDistAnno.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        edDistAnno.RightToLeft = System.Windows.Forms.RightToLeft.No
        edDistAnno.Size = New System.Drawing.Size(54, 20)
        edDistAnno.TabIndex = 82
        edBanca.Cursor = System.Windows.Forms.Cursors.Default
        edBanca.EditValue = "0"
        edBanca.Location = New System.Drawing.Point(45, 66)
        edBanca.Name = "edBanca"
        edBanca.NTSDbField = ""
        edBanca.NTSFormat = "0"
        edBanca.NTSForzaVisZoom = False
        edBanca.NTSOldValue = ""
        edBanca.Properties.Appearance.BackColor = System.Drawing.Color.White
        edBanca.Properties.Appearance.Options.UseBackColor = True
        edBanca.Properties.Appearance.Options.UseTextOptions = True
        edBanca.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        edBanca.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        edBanca.Properties.AppearanceDisabled.Options.UseForeColor = True
        edBanca.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        edBanca.Properties.MaxLength = 65536
        edBanca.RightToLeft = System.Windows.Forms.RightToLeft.No
        edBanca.Size = New System.Drawing.Size(55, 20)
        edBanca.TabIndex = 25
        edOperat.Cursor = System.Windows.Forms.Cursors.Default
        edOperat.Location = New System.Drawing.Point(188, 44)
        edOperat.Name = "edOperat"
        edOperat.NTSDbField = ""
        edOperat.NTSForzaVisZoom = False
        edOperat.NTSOldValue = ""
        edOperat.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        edOperat.Properties.AppearanceDisabled.Options.UseForeColor = True
        edOperat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        edOperat.Properties.MaxLength = 65536
        edOperat.RightToLeft = System.Windows.Forms.RightToLeft.No
        edOperat.Size = New System.Drawing.Size(114, 20)
        edOperat.TabIndex = 4
        lbOperat.AutoSize = True
        lbOperat.BackColor = System.Drawing.Color.Transparent
        lbOperat.Location = New System.Drawing.Point(137, 47)
        lbOperat.Name = "lbOperat"
        lbOperat.NTSDbField = ""
        lbOperat.Size = New System.Drawing.Size(45, 13)
        lbOperat.TabIndex = 3
        lbOperat.Text = "Operat."
        lbOperat.Tooltip = ""
        lbOperat.UseMnemonic = False
        lbDistData.AutoSize = True
        lbDistData.BackColor = System.Drawing.Color.Transparent
        lbDistData.Location = New System.Drawing.Point(9, 47)
        lbDistData.Name = "lbDistData"
        lbDistData.NTSDbField = ""
        lbDistData.Size = New System.Drawing.Size(30, 13)
        lbDistData.TabIndex = 26
        lbDistData.Text = "Data"
        lbDistData.Tooltip = ""
        lbDistData.UseMnemonic = False
        edDistData.Cursor = System.Windows.Forms.Cursors.Default
        edDistData.EditValue = "14/05/2007"
        edDistData.Location = New System.Drawing.Point(45, 44)
        edDistData.Name = "edDistData"
        edDistData.NTSDbField = ""
        edDistData.NTSForzaVisZoom = False
        edDistData.NTSOldValue = ""
        edDistData.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        edDistData.Properties.AppearanceDisabled.Options.UseForeColor = True
        edDistData.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        edDistData.Properties.MaxLength = 65536
        edDistData.RightToLeft = System.Windows.Forms.RightToLeft.No
        edDistData.Size = New System.Drawing.Size(86, 20)
        edDistData.TabIndex = 27
        lbAnnodist.AutoSize = True
        lbAnnodist.BackColor = System.Drawing.Color.Transparent
        lbAnnodist.Location = New System.Drawing.Point(137, 25)
        lbAnnodist.Name = "lbAnnodist"
        lbAnnodist.NTSDbField = ""
        lbAnnodist.Size = New System.Drawing.Size(47, 13)
        lbAnnodist.TabIndex = 72
        lbAnnodist.Text = "Anno/n°"
        lbAnnodist.Tooltip = ""
        lbAnnodist.UseMnemonic = False
        lbDistinta.BackColor = System.Drawing.Color.Transparent
        lbDistinta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lbDistinta.Location = New System.Drawing.Point(12, 22)
        lbDistinta.Name = "lbDistinta"
        lbDistinta.NTSDbField = ""
        lbDistinta.Size = New System.Drawing.Size(119, 20)
        lbDistinta.TabIndex = 73
        lbDistinta.Tooltip = ""
        lbDistinta.UseMnemonic = False
        pnBottom.AllowDrop = True
        pnBottom.Appearance.BackColor = System.Drawing.Color.Transparent
        pnBottom.Appearance.Options.UseBackColor = True
        pnBottom.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        pnBottom.Controls.Add(Me.fmControp)
        pnBottom.Controls.Add(Me.edDiffDa)
        pnBottom.Controls.Add(Me.edDiffDaV)
        pnBottom.Controls.Add(Me.lbDiffDa)
        pnBottom.Controls.Add(Me.edTotale)
        pnBottom.Controls.Add(Me.edTotaleV)
        pnBottom.Controls.Add(Me.lbTotali)
        pnBottom.Controls.Add(Me.cmdGenAbi)
        pnBottom.Controls.Add(Me.cmdSelectAll)
        pnBottom.Cursor = System.Windows.Forms.Cursors.Default
        pnBottom.Location = New System.Drawing.Point(0, 294)
        pnBottom.Name = "pnBottom"
        pnBottom.NTSActiveTrasparency = True
        pnBottom.Size = New System.Drawing.Size(754, 100)
        pnBottom.TabIndex = 6
        pnBottom.Text = "NtsPanel1"
        fmControp.AllowDrop = True
        fmControp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        fmControp.Appearance.BackColor = System.Drawing.Color.Transparent
        fmControp.Appearance.Options.UseBackColor = True
        fmControp.Controls.Add(Me.cmdCa)
        fmControp.Controls.Add(Me.cmdContoSpeseValuta)
        fmControp.Controls.Add(Me.cmdContoValuta)
        fmControp.Controls.Add(Me.lbContoSpeseImp)
        fmControp.Controls.Add(Me.lbContoImp)
        fmControp.Controls.Add(Me.edTotContoSpese)
        fmControp.Controls.Add(Me.edTotContoV)
        fmControp.Controls.Add(Me.edTotContoSpeseV)
        fmControp.Controls.Add(Me.edTotConto)
        fmControp.Controls.Add(Me.lbContoSpese)
        fmControp.Controls.Add(Me.lbContoSpeselabel)
        fmControp.Controls.Add(Me.edContoSpese)
        fmControp.Controls.Add(Me.lbContolabel)
        fmControp.Controls.Add(Me.edConto)
        fmControp.Controls.Add(Me.lbConto)
        fmControp.Cursor = System.Windows.Forms.Cursors.Default
        fmControp.Location = New System.Drawing.Point(6, 2)
        fmControp.Name = "fmControp"
        fmControp.Size = New System.Drawing.Size(742, 68)
        fmControp.TabIndex = 29
        fmControp.Text = "Contropartita D"
        cmdCa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        cmdCa.ImageText = ""
        cmdCa.Location = New System.Drawing.Point(389, 44)
        cmdCa.Name = "cmdCa"
        cmdCa.Size = New System.Drawing.Size(36, 20)
        cmdCa.TabIndex = 96
        cmdCa.Text = "C.&A"
        cmdContoSpeseValuta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        cmdContoSpeseValuta.ImageText = ""
        cmdContoSpeseValuta.Location = New System.Drawing.Point(599, 44)
        cmdContoSpeseValuta.Name = "cmdContoSpeseValuta"
        cmdContoSpeseValuta.Size = New System.Drawing.Size(27, 20)
        cmdContoSpeseValuta.TabIndex = 95
        cmdContoSpeseValuta.Text = "D"
        cmdContoValuta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        cmdContoValuta.ImageText = ""
        cmdContoValuta.Location = New System.Drawing.Point(598, 22)
        cmdContoValuta.Name = "cmdContoValuta"
        cmdContoValuta.Size = New System.Drawing.Size(27, 20)
        cmdContoValuta.TabIndex = 94
        cmdContoValuta.Text = "D"
        lbContoSpeseImp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        lbContoSpeseImp.AutoSize = True
        lbContoSpeseImp.BackColor = System.Drawing.Color.Transparent
        lbContoSpeseImp.Location = New System.Drawing.Point(548, 47)
        lbContoSpeseImp.Name = "lbContoSpeseImp"
        lbContoSpeseImp.NTSDbField = ""
        lbContoSpeseImp.Size = New System.Drawing.Size(45, 13)
        lbContoSpeseImp.TabIndex = 93
        lbContoSpeseImp.Text = "Importo"
        lbContoSpeseImp.Tooltip = ""
        lbContoSpeseImp.UseMnemonic = False
        lbContoImp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        lbContoImp.AutoSize = True
        lbContoImp.BackColor = System.Drawing.Color.Transparent
        lbContoImp.Location = New System.Drawing.Point(548, 25)
        lbContoImp.Name = "lbContoImp"
        lbContoImp.NTSDbField = ""
        lbContoImp.Size = New System.Drawing.Size(45, 13)
        lbContoImp.TabIndex = 92
        lbContoImp.Text = "Importo"
        lbContoImp.Tooltip = ""
        lbContoImp.UseMnemonic = False
        edTotContoSpese.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        edTotContoSpese.Cursor = System.Windows.Forms.Cursors.Default
        edTotContoSpese.EditValue = "0"
        edTotContoSpese.Location = New System.Drawing.Point(634, 44)
        edTotContoSpese.Name = "edTotContoSpese"
        edTotContoSpese.NTSDbField = ""
        edTotContoSpese.NTSFormat = "0"
        edTotContoSpese.NTSForzaVisZoom = False
        edTotContoSpese.NTSOldValue = ""
        edTotContoSpese.Properties.Appearance.BackColor = System.Drawing.Color.White
        edTotContoSpese.Properties.Appearance.Options.UseBackColor = True
        edTotContoSpese.Properties.Appearance.Options.UseTextOptions = True
        edTotContoSpese.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        edTotContoSpese.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        edTotContoSpese.Properties.AppearanceDisabled.Options.UseForeColor = True
        edTotContoSpese.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        edTotContoSpese.Properties.MaxLength = 65536
        edTotContoSpese.RightToLeft = System.Windows.Forms.RightToLeft.No
        edTotContoSpese.Size = New System.Drawing.Size(99, 20)
        edTotContoSpese.TabIndex = 91
        edTotContoV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        edTotContoV.Cursor = System.Windows.Forms.Cursors.Default
        edTotContoV.EditValue = "0"
        edTotContoV.Location = New System.Drawing.Point(443, 22)
        edTotContoV.Name = "edTotContoV"
        edTotContoV.NTSDbField = ""
        edTotContoV.NTSFormat = "0"
        edTotContoV.NTSForzaVisZoom = False
        edTotContoV.NTSOldValue = ""
        edTotContoV.Properties.Appearance.BackColor = System.Drawing.Color.White
        edTotContoV.Properties.Appearance.Options.UseBackColor = True
        edTotContoV.Properties.Appearance.Options.UseTextOptions = True
        edTotContoV.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        edTotContoV.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        edTotContoV.Properties.AppearanceDisabled.Options.UseForeColor = True
        edTotContoV.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        edTotContoV.Properties.MaxLength = 65536
        edTotContoV.RightToLeft = System.Windows.Forms.RightToLeft.No
        edTotContoV.Size = New System.Drawing.Size(99, 20)
        edTotContoV.TabIndex = 90
        edTotContoSpeseV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        edTotContoSpeseV.Cursor = System.Windows.Forms.Cursors.Default
        edTotContoSpeseV.EditValue = "0"
        edTotContoSpeseV.Location = New System.Drawing.Point(443, 44)
        edTotContoSpeseV.Name = "edTotContoSpeseV"
        edTotContoSpeseV.NTSDbField = ""
        edTotContoSpeseV.NTSFormat = "0"
        edTotContoSpeseV.NTSForzaVisZoom = False
        edTotContoSpeseV.NTSOldValue = ""
        edTotContoSpeseV.Properties.Appearance.BackColor = System.Drawing.Color.White
        edTotContoSpeseV.Properties.Appearance.Options.UseBackColor = True
        edTotContoSpeseV.Properties.Appearance.Options.UseTextOptions = True
        edTotContoSpeseV.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        edTotContoSpeseV.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        edTotContoSpeseV.Properties.AppearanceDisabled.Options.UseForeColor = True
        edTotContoSpeseV.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        edTotContoSpeseV.Properties.MaxLength = 65536
        edTotContoSpeseV.RightToLeft = System.Windows.Forms.RightToLeft.No
        edTotContoSpeseV.Size = New System.Drawing.Size(99, 20)
        edTotContoSpeseV.TabIndex = 89
        edTotConto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        edTotConto.Cursor = System.Windows.Forms.Cursors.Default
        edTotConto.EditValue = "0"
        edTotConto.Location = New System.Drawing.Point(634, 22)
        edTotConto.Name = "edTotConto"
        edTotConto.NTSDbField = ""
        edTotConto.NTSFormat = "0"
        edTotConto.NTSForzaVisZoom = False
        edTotConto.NTSOldValue = ""
        edTotConto.Properties.Appearance.BackColor = System.Drawing.Color.White
        edTotConto.Properties.Appearance.Options.UseBackColor = True
        edTotConto.Properties.Appearance.Options.UseTextOptions = True
        edTotConto.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        edTotConto.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        edTotConto.Properties.AppearanceDisabled.Options.UseForeColor = True
        edTotConto.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        edTotConto.Properties.MaxLength = 65536
        edTotConto.RightToLeft = System.Windows.Forms.RightToLeft.No
        edTotConto.Size = New System.Drawing.Size(99, 20)
        edTotConto.TabIndex = 88
        lbContoSpese.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        lbContoSpese.BackColor = System.Drawing.Color.Transparent
        lbContoSpese.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lbContoSpese.Location = New System.Drawing.Point(202, 44)
        lbContoSpese.Name = "lbContoSpese"
        lbContoSpese.NTSDbField = ""
        lbContoSpese.Size = New System.Drawing.Size(181, 20)
        lbContoSpese.TabIndex = 87
        lbContoSpese.Tooltip = ""
        lbContoSpese.UseMnemonic = False
        lbContoSpeselabel.AutoSize = True
        lbContoSpeselabel.BackColor = System.Drawing.Color.Transparent
        lbContoSpeselabel.Location = New System.Drawing.Point(11, 47)
        lbContoSpeselabel.Name = "lbContoSpeselabel"
        lbContoSpeselabel.NTSDbField = ""
        lbContoSpeselabel.Size = New System.Drawing.Size(90, 13)
        lbContoSpeselabel.TabIndex = 86
        lbContoSpeselabel.Text = "Abbuono/access."
        lbContoSpeselabel.Tooltip = ""
        lbContoSpeselabel.UseMnemonic = False
        edContoSpese.Cursor = System.Windows.Forms.Cursors.Default
        edContoSpese.EditValue = "0"
        edContoSpese.Location = New System.Drawing.Point(102, 44)
        edContoSpese.Name = "edContoSpese"
        edContoSpese.NTSDbField = ""
        edContoSpese.NTSFormat = "0"
        edContoSpese.NTSForzaVisZoom = False
        edContoSpese.NTSOldValue = ""
        edContoSpese.Properties.Appearance.BackColor = System.Drawing.Color.White
        edContoSpese.Properties.Appearance.Options.UseBackColor = True
        edContoSpese.Properties.Appearance.Options.UseTextOptions = True
        edContoSpese.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        edContoSpese.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        edContoSpese.Properties.AppearanceDisabled.Options.UseForeColor = True
        edContoSpese.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        edContoSpese.Properties.MaxLength = 65536
        edContoSpese.RightToLeft = System.Windows.Forms.RightToLeft.No
        edContoSpese.Size = New System.Drawing.Size(94, 20)
        edContoSpese.TabIndex = 85
        lbContolabel.AutoSize = True
        lbContolabel.BackColor = System.Drawing.Color.Transparent
        lbContolabel.Location = New System.Drawing.Point(11, 25)
        lbContolabel.Name = "lbContolabel"
        lbContolabel.NTSDbField = ""
        lbContolabel.Size = New System.Drawing.Size(36, 13)
        lbContolabel.TabIndex = 84
        lbContolabel.Text = "Conto"
        lbContolabel.Tooltip = ""
        lbContolabel.UseMnemonic = False
        edConto.Cursor = System.Windows.Forms.Cursors.Default
        edConto.EditValue = "0"
        edConto.Location = New System.Drawing.Point(102, 22)
        edConto.Name = "edConto"
        edConto.NTSDbField = ""
        edConto.NTSFormat = "0"
        edConto.NTSForzaVisZoom = False
        edConto.NTSOldValue = ""
        edConto.Properties.Appearance.BackColor = System.Drawing.Color.White
        edConto.Properties.Appearance.Options.UseBackColor = True
        edConto.Properties.Appearance.Options.UseTextOptions = True
        edConto.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        edConto.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        edConto.Properties.AppearanceDisabled.Options.UseForeColor = True
        edConto.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        edConto.Properties.MaxLength = 65536
        edConto.RightToLeft = System.Windows.Forms.RightToLeft.No
        edConto.Size = New System.Drawing.Size(94, 20)
        edConto.TabIndex = 83
        lbConto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        lbConto.BackColor = System.Drawing.Color.Transparent
        lbConto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        lbConto.Location = New System.Drawing.Point(202, 22)
        lbConto.Name = "lbConto"
        lbConto.NTSDbField = ""
        lbConto.Size = New System.Drawing.Size(223, 20)
        lbConto.TabIndex = 82
        lbConto.Tooltip = ""
        lbConto.UseMnemonic = False
        edDiffDa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        edDiffDa.Cursor = System.Windows.Forms.Cursors.Default
        edDiffDa.EditValue = "0"
        edDiffDa.Enabled = False
        edDiffDa.Location = New System.Drawing.Point(361, 73)
        edDiffDa.Name = "edDiffDa"
        edDiffDa.NTSDbField = ""
        edDiffDa.NTSFormat = "0"
        edDiffDa.NTSForzaVisZoom = False
        edDiffDa.NTSOldValue = ""
        edDiffDa.Properties.Appearance.BackColor = System.Drawing.Color.White
        edDiffDa.Properties.Appearance.Options.UseBackColor = True
        edDiffDa.Properties.Appearance.Options.UseTextOptions = True
        edDiffDa.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        edDiffDa.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        edDiffDa.Properties.AppearanceDisabled.Options.UseForeColor = True
        edDiffDa.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        edDiffDa.Properties.MaxLength = 65536
        edDiffDa.RightToLeft = System.Windows.Forms.RightToLeft.No
        edDiffDa.Size = New System.Drawing.Size(91, 20)
        edDiffDa.TabIndex = 28
        edDiffDaV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        edDiffDaV.Cursor = System.Windows.Forms.Cursors.Hand
        edDiffDaV.EditValue = "0"
        edDiffDaV.Enabled = False
        edDiffDaV.Location = New System.Drawing.Point(208, 73)
        edDiffDaV.Name = "edDiffDaV"
        edDiffDaV.NTSDbField = ""
        edDiffDaV.NTSFormat = "0"
        edDiffDaV.NTSForzaVisZoom = False
        edDiffDaV.NTSOldValue = ""
        edDiffDaV.Properties.Appearance.BackColor = System.Drawing.Color.White
        edDiffDaV.Properties.Appearance.Options.UseBackColor = True
        edDiffDaV.Properties.Appearance.Options.UseTextOptions = True
        edDiffDaV.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        edDiffDaV.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        edDiffDaV.Properties.AppearanceDisabled.Options.UseForeColor = True
        edDiffDaV.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        edDiffDaV.Properties.MaxLength = 65536
        edDiffDaV.RightToLeft = System.Windows.Forms.RightToLeft.No
        edDiffDaV.Size = New System.Drawing.Size(94, 20)
        edDiffDaV.TabIndex = 27
        lbDiffDa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        lbDiffDa.AutoSize = True
        lbDiffDa.BackColor = System.Drawing.Color.Transparent
        lbDiffDa.Location = New System.Drawing.Point(308, 76)
        lbDiffDa.Name = "lbDiffDa"
        lbDiffDa.NTSDbField = ""
        lbDiffDa.Size = New System.Drawing.Size(49, 13)
        lbDiffDa.TabIndex = 26
        lbDiffDa.Text = "Diff. D/A"
        lbDiffDa.Tooltip = ""
        lbDiffDa.UseMnemonic = False
        edTotale.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        edTotale.Cursor = System.Windows.Forms.Cursors.Default
        edTotale.EditValue = "0"
        edTotale.Enabled = False
        edTotale.Location = New System.Drawing.Point(640, 73)
        edTotale.Name = "edTotale"
        edTotale.NTSDbField = ""
        edTotale.NTSFormat = "0"
        edTotale.NTSForzaVisZoom = False
        edTotale.NTSOldValue = ""
        edTotale.Properties.Appearance.BackColor = System.Drawing.Color.White
        edTotale.Properties.Appearance.Options.UseBackColor = True
    End Sub

#End Region

End Class
