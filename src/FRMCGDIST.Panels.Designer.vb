Partial Public Class FRMCGDIST
    Inherits FRM__CHIL

    Private Sub InitializePanels()
        '
        'edNumreg
        '
        Me.edNumreg.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edNumreg.Properties.MaxLength = 65536
        Me.edNumreg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edNumreg.Size = New System.Drawing.Size(54, 20)
        Me.edNumreg.TabIndex = 79
        Me.edNumreg.TextDec = New Decimal(New Integer() {0, 0, 0, 0})
        Me.edNumreg.TextInt = 0
        '
        'edEsaltro
        '
        Me.edEsaltro.Cursor = System.Windows.Forms.Cursors.Default
        Me.edEsaltro.EditValue = "0"
        Me.edEsaltro.Location = New System.Drawing.Point(136, 27)
        Me.edEsaltro.Name = "edEsaltro"
        Me.edEsaltro.NTSDbField = ""
        Me.edEsaltro.NTSFormat = "0"
        Me.edEsaltro.NTSForzaVisZoom = False
        Me.edEsaltro.NTSOldValue = ""
        Me.edEsaltro.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edEsaltro.Properties.Appearance.Options.UseBackColor = True
        Me.edEsaltro.Properties.Appearance.Options.UseTextOptions = True
        Me.edEsaltro.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edEsaltro.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edEsaltro.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edEsaltro.Properties.AutoHeight = False
        Me.edEsaltro.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edEsaltro.Properties.MaxLength = 65536
        Me.edEsaltro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edEsaltro.Size = New System.Drawing.Size(49, 20)
        Me.edEsaltro.TabIndex = 76
        Me.edEsaltro.TextDec = New Decimal(New Integer() {0, 0, 0, 0})
        Me.edEsaltro.TextInt = 0
        '
        'lbDatreg
        '
        Me.lbDatreg.AutoSize = True
        Me.lbDatreg.BackColor = System.Drawing.Color.Transparent
        Me.lbDatreg.Location = New System.Drawing.Point(194, 30)
        Me.lbDatreg.Name = "lbDatreg"
        Me.lbDatreg.NTSDbField = ""
        Me.lbDatreg.Size = New System.Drawing.Size(77, 13)
        Me.lbDatreg.TabIndex = 77
        Me.lbDatreg.Text = "Data/num reg."
        Me.lbDatreg.Tooltip = ""
        Me.lbDatreg.UseMnemonic = False
        '
        'fmDistinta
        '
        Me.fmDistinta.AllowDrop = True
        Me.fmDistinta.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmDistinta.Appearance.Options.UseBackColor = True
        Me.fmDistinta.Controls.Add(Me.lbNumdoc)
        Me.fmDistinta.Controls.Add(Me.edNumdoc)
        Me.fmDistinta.Controls.Add(Me.lbBanca)
        Me.fmDistinta.Controls.Add(Me.edDistNum)
        Me.fmDistinta.Controls.Add(Me.lbBancalabel)
        Me.fmDistinta.Controls.Add(Me.edDistAnno)
        Me.fmDistinta.Controls.Add(Me.edBanca)
        Me.fmDistinta.Controls.Add(Me.edOperat)
        Me.fmDistinta.Controls.Add(Me.lbOperat)
        Me.fmDistinta.Controls.Add(Me.lbDistData)
        Me.fmDistinta.Controls.Add(Me.edDistData)
        Me.fmDistinta.Controls.Add(Me.lbAnnodist)
        Me.fmDistinta.Controls.Add(Me.lbDistinta)
        Me.fmDistinta.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmDistinta.Location = New System.Drawing.Point(437, 7)
        Me.fmDistinta.Name = "fmDistinta"
        Me.fmDistinta.Size = New System.Drawing.Size(311, 128)
        Me.fmDistinta.TabIndex = 84
        Me.fmDistinta.Text = "Distinta"
        '
        'lbNumdoc
        '
        Me.lbNumdoc.AutoSize = True
        Me.lbNumdoc.BackColor = System.Drawing.Color.Transparent
        Me.lbNumdoc.Location = New System.Drawing.Point(9, 106)
        Me.lbNumdoc.Name = "lbNumdoc"
        Me.lbNumdoc.NTSDbField = ""
        Me.lbNumdoc.Size = New System.Drawing.Size(100, 13)
        Me.lbNumdoc.TabIndex = 87
        Me.lbNumdoc.Text = "Numero documento"
        Me.lbNumdoc.Tooltip = ""
        Me.lbNumdoc.UseMnemonic = False
        '
        'edNumdoc
        '
        Me.edNumdoc.Cursor = System.Windows.Forms.Cursors.Default
        Me.edNumdoc.EditValue = "0"
        Me.edNumdoc.Location = New System.Drawing.Point(188, 103)
        Me.edNumdoc.Name = "edNumdoc"
        Me.edNumdoc.NTSDbField = ""
        Me.edNumdoc.NTSFormat = "0"
        Me.edNumdoc.NTSForzaVisZoom = False
        Me.edNumdoc.NTSOldValue = ""
        Me.edNumdoc.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edNumdoc.Properties.Appearance.Options.UseBackColor = True
        Me.edNumdoc.Properties.Appearance.Options.UseTextOptions = True
        Me.edNumdoc.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edNumdoc.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edNumdoc.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edNumdoc.Properties.AutoHeight = False
        Me.edNumdoc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edNumdoc.Properties.MaxLength = 65536
        Me.edNumdoc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edNumdoc.Size = New System.Drawing.Size(114, 20)
        Me.edNumdoc.TabIndex = 85
        Me.edNumdoc.TextDec = New Decimal(New Integer() {0, 0, 0, 0})
        Me.edNumdoc.TextInt = 0
        '
        'lbBanca
        '
        Me.lbBanca.BackColor = System.Drawing.Color.Transparent
        Me.lbBanca.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbBanca.Location = New System.Drawing.Point(106, 76)
        Me.lbBanca.Name = "lbBanca"
        Me.lbBanca.NTSDbField = ""
        Me.lbBanca.Size = New System.Drawing.Size(196, 20)
        Me.lbBanca.TabIndex = 71
        Me.lbBanca.Tooltip = ""
        Me.lbBanca.UseMnemonic = False
        '
        'edDistNum
        '
        Me.edDistNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.edDistNum.EditValue = "0"
        Me.edDistNum.Location = New System.Drawing.Point(248, 27)
        Me.edDistNum.Name = "edDistNum"
        Me.edDistNum.NTSDbField = ""
        Me.edDistNum.NTSFormat = "0"
        Me.edDistNum.NTSForzaVisZoom = False
        Me.edDistNum.NTSOldValue = ""
        Me.edDistNum.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edDistNum.Properties.Appearance.Options.UseBackColor = True
        Me.edDistNum.Properties.Appearance.Options.UseTextOptions = True
        Me.edDistNum.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edDistNum.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edDistNum.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edDistNum.Properties.AutoHeight = False
        Me.edDistNum.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edDistNum.Properties.MaxLength = 65536
        Me.edDistNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edDistNum.Size = New System.Drawing.Size(54, 20)
        Me.edDistNum.TabIndex = 83
        Me.edDistNum.TextDec = New Decimal(New Integer() {0, 0, 0, 0})
        Me.edDistNum.TextInt = 0
        '
        'lbBancalabel
        '
        Me.lbBancalabel.AutoSize = True
        Me.lbBancalabel.BackColor = System.Drawing.Color.Transparent
        Me.lbBancalabel.Location = New System.Drawing.Point(9, 79)
        Me.lbBancalabel.Name = "lbBancalabel"
        Me.lbBancalabel.NTSDbField = ""
        Me.lbBancalabel.Size = New System.Drawing.Size(36, 13)
        Me.lbBancalabel.TabIndex = 5
        Me.lbBancalabel.Text = "Banca"
        Me.lbBancalabel.Tooltip = ""
        Me.lbBancalabel.UseMnemonic = False
        '
        'edDistAnno
        '
        Me.edDistAnno.Cursor = System.Windows.Forms.Cursors.Default
        Me.edDistAnno.EditValue = "1900"
        Me.edDistAnno.Location = New System.Drawing.Point(188, 27)
        Me.edDistAnno.Name = "edDistAnno"
        Me.edDistAnno.NTSDbField = ""
        Me.edDistAnno.NTSFormat = "0"
        Me.edDistAnno.NTSForzaVisZoom = False
        Me.edDistAnno.NTSOldValue = "1900"
        Me.edDistAnno.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edDistAnno.Properties.Appearance.Options.UseBackColor = True
        Me.edDistAnno.Properties.Appearance.Options.UseTextOptions = True
        Me.edDistAnno.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edDistAnno.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edDistAnno.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edDistAnno.Properties.AutoHeight = False
        Me.edDistAnno.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edDistAnno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edDistAnno.Size = New System.Drawing.Size(54, 20)
        Me.edDistAnno.TabIndex = 82
        Me.edDistAnno.TextDec = New Decimal(New Integer() {1900, 0, 0, 0})
        Me.edDistAnno.TextInt = 1900
        '
        'edBanca
        '
        Me.edBanca.Cursor = System.Windows.Forms.Cursors.Default
        Me.edBanca.EditValue = "0"
        Me.edBanca.Location = New System.Drawing.Point(45, 76)
        Me.edBanca.Name = "edBanca"
        Me.edBanca.NTSDbField = ""
        Me.edBanca.NTSFormat = "0"
        Me.edBanca.NTSForzaVisZoom = False
        Me.edBanca.NTSOldValue = ""
        Me.edBanca.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edBanca.Properties.Appearance.Options.UseBackColor = True
        Me.edBanca.Properties.Appearance.Options.UseTextOptions = True
        Me.edBanca.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edBanca.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edBanca.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edBanca.Properties.AutoHeight = False
        Me.edBanca.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edBanca.Properties.MaxLength = 65536
        Me.edBanca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edBanca.Size = New System.Drawing.Size(55, 20)
        Me.edBanca.TabIndex = 25
        Me.edBanca.TextDec = New Decimal(New Integer() {0, 0, 0, 0})
        Me.edBanca.TextInt = 0
        '
        'edOperat
        '
        Me.edOperat.Cursor = System.Windows.Forms.Cursors.Default
        Me.edOperat.Location = New System.Drawing.Point(188, 53)
        Me.edOperat.Name = "edOperat"
        Me.edOperat.NTSDbField = ""
        Me.edOperat.NTSForzaVisZoom = False
        Me.edOperat.NTSOldValue = ""
        Me.edOperat.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edOperat.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edOperat.Properties.AutoHeight = False
        Me.edOperat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edOperat.Properties.MaxLength = 65536
        Me.edOperat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edOperat.Size = New System.Drawing.Size(114, 20)
        Me.edOperat.TabIndex = 4
        Me.edOperat.TextStr = ""
        '
        'lbOperat
        '
        Me.lbOperat.AutoSize = True
        Me.lbOperat.BackColor = System.Drawing.Color.Transparent
        Me.lbOperat.Location = New System.Drawing.Point(133, 56)
        Me.lbOperat.Name = "lbOperat"
        Me.lbOperat.NTSDbField = ""
        Me.lbOperat.Size = New System.Drawing.Size(45, 13)
        Me.lbOperat.TabIndex = 3
        Me.lbOperat.Text = "Operat."
        Me.lbOperat.Tooltip = ""
        Me.lbOperat.UseMnemonic = False
        '
        'lbDistData
        '
        Me.lbDistData.AutoSize = True
        Me.lbDistData.BackColor = System.Drawing.Color.Transparent
        Me.lbDistData.Location = New System.Drawing.Point(9, 56)
        Me.lbDistData.Name = "lbDistData"
        Me.lbDistData.NTSDbField = ""
        Me.lbDistData.Size = New System.Drawing.Size(30, 13)
        Me.lbDistData.TabIndex = 26
        Me.lbDistData.Text = "Data"
        Me.lbDistData.Tooltip = ""
        Me.lbDistData.UseMnemonic = False
        '
        'edDistData
        '
        Me.edDistData.Cursor = System.Windows.Forms.Cursors.Default
        Me.edDistData.EditValue = "14/05/2007"
        Me.edDistData.Location = New System.Drawing.Point(45, 51)
        Me.edDistData.Name = "edDistData"
        Me.edDistData.NTSDbField = ""
        Me.edDistData.NTSForzaVisZoom = False
        Me.edDistData.NTSOldValue = ""
        Me.edDistData.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edDistData.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edDistData.Properties.AutoHeight = False
        Me.edDistData.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edDistData.Properties.MaxLength = 65536
        Me.edDistData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edDistData.Size = New System.Drawing.Size(86, 20)
        Me.edDistData.TabIndex = 27
        Me.edDistData.TextData = New Date(2007, 5, 14, 0, 0, 0, 0)
        '
        'lbAnnodist
        '
        Me.lbAnnodist.AutoSize = True
        Me.lbAnnodist.BackColor = System.Drawing.Color.Transparent
        Me.lbAnnodist.Location = New System.Drawing.Point(133, 30)
        Me.lbAnnodist.Name = "lbAnnodist"
        Me.lbAnnodist.NTSDbField = ""
        Me.lbAnnodist.Size = New System.Drawing.Size(60, 13)
        Me.lbAnnodist.TabIndex = 72
        Me.lbAnnodist.Text = "Anno/num."
        Me.lbAnnodist.Tooltip = ""
        Me.lbAnnodist.UseMnemonic = False
        '
        'lbDistinta
        '
        Me.lbDistinta.BackColor = System.Drawing.Color.Transparent
        Me.lbDistinta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbDistinta.Location = New System.Drawing.Point(12, 26)
        Me.lbDistinta.Name = "lbDistinta"
        Me.lbDistinta.NTSDbField = ""
        Me.lbDistinta.Size = New System.Drawing.Size(119, 20)
        Me.lbDistinta.TabIndex = 73
        Me.lbDistinta.Tooltip = ""
        Me.lbDistinta.UseMnemonic = False
        '
        'pnBottom
        '
        Me.pnBottom.AllowDrop = True
        Me.pnBottom.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnBottom.Appearance.Options.UseBackColor = True
        Me.pnBottom.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnBottom.Controls.Add(Me.cmdDeselectAll)
        Me.pnBottom.Controls.Add(Me.fmControp)
        Me.pnBottom.Controls.Add(Me.edDiffDa)
        Me.pnBottom.Controls.Add(Me.edDiffDaV)
        Me.pnBottom.Controls.Add(Me.lbDiffDa)
        Me.pnBottom.Controls.Add(Me.edTotale)
        Me.pnBottom.Controls.Add(Me.edTotaleV)
        Me.pnBottom.Controls.Add(Me.lbTotali)
        Me.pnBottom.Controls.Add(Me.cmdGenAbi)
        Me.pnBottom.Controls.Add(Me.cmdSelectAll)
        Me.pnBottom.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnBottom.Location = New System.Drawing.Point(0, 391)
        Me.pnBottom.Name = "pnBottom"
        Me.pnBottom.NTSActiveTrasparency = True
        Me.pnBottom.Size = New System.Drawing.Size(760, 116)
        Me.pnBottom.TabIndex = 6
        Me.pnBottom.Text = "NtsPanel1"
        '
        'fmControp
        '
        Me.fmControp.AllowDrop = True
        Me.fmControp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fmControp.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.fmControp.Appearance.Options.UseBackColor = True
        Me.fmControp.Controls.Add(Me.cmdCa)
        Me.fmControp.Controls.Add(Me.cmdContoSpeseValuta)
        Me.fmControp.Controls.Add(Me.cmdContoValuta)
        Me.fmControp.Controls.Add(Me.lbContoSpeseImp)
        Me.fmControp.Controls.Add(Me.lbContoImp)
        Me.fmControp.Controls.Add(Me.edTotContoSpese)
        Me.fmControp.Controls.Add(Me.edTotContoV)
        Me.fmControp.Controls.Add(Me.edTotContoSpeseV)
        Me.fmControp.Controls.Add(Me.edTotConto)
        Me.fmControp.Controls.Add(Me.lbContoSpese)
        Me.fmControp.Controls.Add(Me.lbContoSpeselabel)
        Me.fmControp.Controls.Add(Me.edContoSpese)
        Me.fmControp.Controls.Add(Me.lbContolabel)
        Me.fmControp.Controls.Add(Me.edConto)
        Me.fmControp.Controls.Add(Me.lbConto)
        Me.fmControp.Cursor = System.Windows.Forms.Cursors.Default
        Me.fmControp.Location = New System.Drawing.Point(10, 3)
        Me.fmControp.Name = "fmControp"
        Me.fmControp.Size = New System.Drawing.Size(738, 78)
        Me.fmControp.TabIndex = 29
        Me.fmControp.Text = "Contropartita D"
        '
        'cmdCa
        '
        Me.cmdCa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCa.ImageText = ""
        Me.cmdCa.Location = New System.Drawing.Point(385, 53)
        Me.cmdCa.Name = "cmdCa"
        Me.cmdCa.NTSContextMenu = Nothing
        Me.cmdCa.Size = New System.Drawing.Size(36, 20)
        Me.cmdCa.TabIndex = 96
        Me.cmdCa.Text = "C.&A"
        '
        'cmdContoSpeseValuta
        '
        Me.cmdContoSpeseValuta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdContoSpeseValuta.ImageText = ""
        Me.cmdContoSpeseValuta.Location = New System.Drawing.Point(594, 53)
        Me.cmdContoSpeseValuta.Name = "cmdContoSpeseValuta"
        Me.cmdContoSpeseValuta.NTSContextMenu = Nothing
        Me.cmdContoSpeseValuta.Size = New System.Drawing.Size(27, 20)
        Me.cmdContoSpeseValuta.TabIndex = 95
        Me.cmdContoSpeseValuta.Text = "D"
        '
        'cmdContoValuta
        '
        Me.cmdContoValuta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdContoValuta.ImageText = ""
        Me.cmdContoValuta.Location = New System.Drawing.Point(593, 27)
        Me.cmdContoValuta.Name = "cmdContoValuta"
        Me.cmdContoValuta.NTSContextMenu = Nothing
        Me.cmdContoValuta.Size = New System.Drawing.Size(27, 20)
        Me.cmdContoValuta.TabIndex = 94
        Me.cmdContoValuta.Text = "D"
        '
        'lbContoSpeseImp
        '
        Me.lbContoSpeseImp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbContoSpeseImp.AutoSize = True
        Me.lbContoSpeseImp.BackColor = System.Drawing.Color.Transparent
        Me.lbContoSpeseImp.Location = New System.Drawing.Point(542, 56)
        Me.lbContoSpeseImp.Name = "lbContoSpeseImp"
        Me.lbContoSpeseImp.NTSDbField = ""
        Me.lbContoSpeseImp.Size = New System.Drawing.Size(45, 13)
        Me.lbContoSpeseImp.TabIndex = 93
        Me.lbContoSpeseImp.Text = "Importo"
        Me.lbContoSpeseImp.Tooltip = ""
        Me.lbContoSpeseImp.UseMnemonic = False
        '
        'lbContoImp
        '
        Me.lbContoImp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbContoImp.AutoSize = True
        Me.lbContoImp.BackColor = System.Drawing.Color.Transparent
        Me.lbContoImp.Location = New System.Drawing.Point(542, 30)
        Me.lbContoImp.Name = "lbContoImp"
        Me.lbContoImp.NTSDbField = ""
        Me.lbContoImp.Size = New System.Drawing.Size(45, 13)
        Me.lbContoImp.TabIndex = 92
        Me.lbContoImp.Text = "Importo"
        Me.lbContoImp.Tooltip = ""
        Me.lbContoImp.UseMnemonic = False
        '
        'edTotContoSpese
        '
        Me.edTotContoSpese.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edTotContoSpese.Cursor = System.Windows.Forms.Cursors.Default
        Me.edTotContoSpese.EditValue = "0"
        Me.edTotContoSpese.Location = New System.Drawing.Point(630, 53)
        Me.edTotContoSpese.Name = "edTotContoSpese"
        Me.edTotContoSpese.NTSDbField = ""
        Me.edTotContoSpese.NTSFormat = "0"
        Me.edTotContoSpese.NTSForzaVisZoom = False
        Me.edTotContoSpese.NTSOldValue = ""
        Me.edTotContoSpese.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edTotContoSpese.Properties.Appearance.Options.UseBackColor = True
        Me.edTotContoSpese.Properties.Appearance.Options.UseTextOptions = True
        Me.edTotContoSpese.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edTotContoSpese.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edTotContoSpese.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edTotContoSpese.Properties.AutoHeight = False
        Me.edTotContoSpese.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edTotContoSpese.Properties.MaxLength = 65536
        Me.edTotContoSpese.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edTotContoSpese.Size = New System.Drawing.Size(99, 20)
        Me.edTotContoSpese.TabIndex = 91
        Me.edTotContoSpese.TextDec = New Decimal(New Integer() {0, 0, 0, 0})
        Me.edTotContoSpese.TextInt = 0
        '
        'edTotContoV
        '
        Me.edTotContoV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edTotContoV.Cursor = System.Windows.Forms.Cursors.Default
        Me.edTotContoV.EditValue = "0"
        Me.edTotContoV.Location = New System.Drawing.Point(439, 27)
        Me.edTotContoV.Name = "edTotContoV"
        Me.edTotContoV.NTSDbField = ""
        Me.edTotContoV.NTSFormat = "0"
        Me.edTotContoV.NTSForzaVisZoom = False
        Me.edTotContoV.NTSOldValue = ""
        Me.edTotContoV.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edTotContoV.Properties.Appearance.Options.UseBackColor = True
        Me.edTotContoV.Properties.Appearance.Options.UseTextOptions = True
        Me.edTotContoV.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edTotContoV.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edTotContoV.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edTotContoV.Properties.AutoHeight = False
        Me.edTotContoV.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edTotContoV.Properties.MaxLength = 65536
        Me.edTotContoV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edTotContoV.Size = New System.Drawing.Size(99, 20)
        Me.edTotContoV.TabIndex = 90
        Me.edTotContoV.TextDec = New Decimal(New Integer() {0, 0, 0, 0})
        Me.edTotContoV.TextInt = 0
        '
        'edTotContoSpeseV
        '
        Me.edTotContoSpeseV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edTotContoSpeseV.Cursor = System.Windows.Forms.Cursors.Default
        Me.edTotContoSpeseV.EditValue = "0"
        Me.edTotContoSpeseV.Location = New System.Drawing.Point(439, 53)
        Me.edTotContoSpeseV.Name = "edTotContoSpeseV"
        Me.edTotContoSpeseV.NTSDbField = ""
        Me.edTotContoSpeseV.NTSFormat = "0"
        Me.edTotContoSpeseV.NTSForzaVisZoom = False
        Me.edTotContoSpeseV.NTSOldValue = ""
        Me.edTotContoSpeseV.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edTotContoSpeseV.Properties.Appearance.Options.UseBackColor = True
        Me.edTotContoSpeseV.Properties.Appearance.Options.UseTextOptions = True
        Me.edTotContoSpeseV.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edTotContoSpeseV.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edTotContoSpeseV.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edTotContoSpeseV.Properties.AutoHeight = False
        Me.edTotContoSpeseV.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edTotContoSpeseV.Properties.MaxLength = 65536
        Me.edTotContoSpeseV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edTotContoSpeseV.Size = New System.Drawing.Size(99, 20)
        Me.edTotContoSpeseV.TabIndex = 89
        Me.edTotContoSpeseV.TextDec = New Decimal(New Integer() {0, 0, 0, 0})
        Me.edTotContoSpeseV.TextInt = 0
        '
        'edTotConto
        '
        Me.edTotConto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edTotConto.Cursor = System.Windows.Forms.Cursors.Default
        Me.edTotConto.EditValue = "0"
        Me.edTotConto.Location = New System.Drawing.Point(630, 27)
        Me.edTotConto.Name = "edTotConto"
        Me.edTotConto.NTSDbField = ""
        Me.edTotConto.NTSFormat = "0"
        Me.edTotConto.NTSForzaVisZoom = False
        Me.edTotConto.NTSOldValue = ""
        Me.edTotConto.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edTotConto.Properties.Appearance.Options.UseBackColor = True
        Me.edTotConto.Properties.Appearance.Options.UseTextOptions = True
        Me.edTotConto.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edTotConto.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edTotConto.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edTotConto.Properties.AutoHeight = False
        Me.edTotConto.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edTotConto.Properties.MaxLength = 65536
        Me.edTotConto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edTotConto.Size = New System.Drawing.Size(99, 20)
        Me.edTotConto.TabIndex = 88
        Me.edTotConto.TextDec = New Decimal(New Integer() {0, 0, 0, 0})
        Me.edTotConto.TextInt = 0
        '
        'lbContoSpese
        '
        Me.lbContoSpese.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbContoSpese.BackColor = System.Drawing.Color.Transparent
        Me.lbContoSpese.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbContoSpese.Location = New System.Drawing.Point(202, 53)
        Me.lbContoSpese.Name = "lbContoSpese"
        Me.lbContoSpese.NTSDbField = ""
        Me.lbContoSpese.Size = New System.Drawing.Size(177, 20)
        Me.lbContoSpese.TabIndex = 87
        Me.lbContoSpese.Tooltip = ""
        Me.lbContoSpese.UseMnemonic = False
        '
        'lbContoSpeselabel
        '
        Me.lbContoSpeselabel.AutoSize = True
        Me.lbContoSpeselabel.BackColor = System.Drawing.Color.Transparent
        Me.lbContoSpeselabel.Location = New System.Drawing.Point(11, 53)
        Me.lbContoSpeselabel.Name = "lbContoSpeselabel"
        Me.lbContoSpeselabel.NTSDbField = ""
        Me.lbContoSpeselabel.Size = New System.Drawing.Size(90, 13)
        Me.lbContoSpeselabel.TabIndex = 86
        Me.lbContoSpeselabel.Text = "Abbuono/access."
        Me.lbContoSpeselabel.Tooltip = ""
        Me.lbContoSpeselabel.UseMnemonic = False
        '
        'edContoSpese
        '
        Me.edContoSpese.Cursor = System.Windows.Forms.Cursors.Default
        Me.edContoSpese.EditValue = "0"
        Me.edContoSpese.Location = New System.Drawing.Point(102, 53)
        Me.edContoSpese.Name = "edContoSpese"
        Me.edContoSpese.NTSDbField = ""
        Me.edContoSpese.NTSFormat = "0"
        Me.edContoSpese.NTSForzaVisZoom = False
        Me.edContoSpese.NTSOldValue = ""
        Me.edContoSpese.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edContoSpese.Properties.Appearance.Options.UseBackColor = True
        Me.edContoSpese.Properties.Appearance.Options.UseTextOptions = True
        Me.edContoSpese.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edContoSpese.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edContoSpese.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edContoSpese.Properties.AutoHeight = False
        Me.edContoSpese.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edContoSpese.Properties.MaxLength = 65536
        Me.edContoSpese.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edContoSpese.Size = New System.Drawing.Size(94, 20)
        Me.edContoSpese.TabIndex = 85
        Me.edContoSpese.TextDec = New Decimal(New Integer() {0, 0, 0, 0})
        Me.edContoSpese.TextInt = 0
        '
        'lbContolabel
        '
        Me.lbContolabel.AutoSize = True
        Me.lbContolabel.BackColor = System.Drawing.Color.Transparent
        Me.lbContolabel.Location = New System.Drawing.Point(11, 31)
        Me.lbContolabel.Name = "lbContolabel"
        Me.lbContolabel.NTSDbField = ""
        Me.lbContolabel.Size = New System.Drawing.Size(36, 13)
        Me.lbContolabel.TabIndex = 84
        Me.lbContolabel.Text = "Conto"
        Me.lbContolabel.Tooltip = ""
        Me.lbContolabel.UseMnemonic = False
        '
        'edConto
        '
        Me.edConto.Cursor = System.Windows.Forms.Cursors.Default
        Me.edConto.EditValue = "0"
        Me.edConto.Location = New System.Drawing.Point(102, 27)
        Me.edConto.Name = "edConto"
        Me.edConto.NTSDbField = ""
        Me.edConto.NTSFormat = "0"
        Me.edConto.NTSForzaVisZoom = False
        Me.edConto.NTSOldValue = ""
        Me.edConto.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edConto.Properties.Appearance.Options.UseBackColor = True
        Me.edConto.Properties.Appearance.Options.UseTextOptions = True
        Me.edConto.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.edConto.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.edConto.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.edConto.Properties.AutoHeight = False
        Me.edConto.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edConto.Properties.MaxLength = 65536
        Me.edConto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edConto.Size = New System.Drawing.Size(94, 20)
        Me.edConto.TabIndex = 83
        Me.edConto.TextDec = New Decimal(New Integer() {0, 0, 0, 0})
        Me.edConto.TextInt = 0
        '
        'lbConto
        '
        Me.lbConto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbConto.BackColor = System.Drawing.Color.Transparent
    End Sub
End Class
