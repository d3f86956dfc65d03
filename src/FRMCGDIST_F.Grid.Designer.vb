Partial Public Class FRMCGDIST_F
	Inherits FRM__CHIL

#Region " Codice generato da Progettazione Windows Form "

	Private Sub InitializeGrid()
		'
		'edTotale
		'
		Me.edTotale.Properties.Appearance.Options.UseTextOptions = True
		Me.edTotale.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
		Me.edTotale.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
		Me.edTotale.Properties.AppearanceDisabled.Options.UseForeColor = True
		Me.edTotale.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
		Me.edTotale.Properties.MaxLength = 65536
		Me.edTotale.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.edTotale.Size = New System.Drawing.Size(99, 20)
		Me.edTotale.TabIndex = 25
		'
		'edTotaleV
		'
		Me.edTotaleV.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
		Me.edTotaleV.Cursor = System.Windows.Forms.Cursors.Default
		Me.edTotaleV.EditValue = "0"
		Me.edTotaleV.Enabled = False
		Me.edTotaleV.Location = New System.Drawing.Point(458, 73)
		Me.edTotaleV.Name = "edTotaleV"
		Me.edTotaleV.NTSDbField = ""
		Me.edTotaleV.NTSFormat = "0"
		Me.edTotaleV.NTSForzaVisZoom = False
		Me.edTotaleV.NTSOldValue = ""
		Me.edTotaleV.Properties.Appearance.BackColor = System.Drawing.Color.White
		Me.edTotaleV.Properties.Appearance.Options.UseBackColor = True
		Me.edTotaleV.Properties.Appearance.Options.UseTextOptions = True
		Me.edTotaleV.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
		Me.edTotaleV.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
		Me.edTotaleV.Properties.AppearanceDisabled.Options.UseForeColor = True
		Me.edTotaleV.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
		Me.edTotaleV.Properties.MaxLength = 65536
		Me.edTotaleV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.edTotaleV.Size = New System.Drawing.Size(99, 20)
		Me.edTotaleV.TabIndex = 24
		'
		'lbTotali
		'
		Me.lbTotali.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
		Me.lbTotali.AutoSize = True
		Me.lbTotali.BackColor = System.Drawing.Color.Transparent
		Me.lbTotali.Location = New System.Drawing.Point(571, 76)
		Me.lbTotali.Name = "lbTotali"
		Me.lbTotali.NTSDbField = ""
		Me.lbTotali.Size = New System.Drawing.Size(54, 13)
		Me.lbTotali.TabIndex = 2
		Me.lbTotali.Text = "Tot. righe"
		Me.lbTotali.Tooltip = ""
		Me.lbTotali.UseMnemonic = False
		'
		'cmdGenAbi
		'
		Me.cmdGenAbi.ImageText = ""
		Me.cmdGenAbi.Location = New System.Drawing.Point(106, 73)
		Me.cmdGenAbi.Name = "cmdGenAbi"
		Me.cmdGenAbi.Size = New System.Drawing.Size(94, 23)
		Me.cmdGenAbi.TabIndex = 1
		Me.cmdGenAbi.Text = "&Gen. file ABI"
		'
		'cmdSelectAll
		'
		Me.cmdSelectAll.ImageText = ""
		Me.cmdSelectAll.Location = New System.Drawing.Point(6, 73)
		Me.cmdSelectAll.Name = "cmdSelectAll"
		Me.cmdSelectAll.Size = New System.Drawing.Size(94, 23)
		Me.cmdSelectAll.TabIndex = 0
		Me.cmdSelectAll.Text = "S&elez. tutti"
		'
		'grRighe
		'
		Me.grRighe.EmbeddedNavigator.Name = ""
		Me.grRighe.Location = New System.Drawing.Point(0, 150)
		Me.grRighe.MainView = Me.grvRighe
		Me.grRighe.Name = "grRighe"
		Me.grRighe.Size = New System.Drawing.Size(748, 142)
		Me.grRighe.TabIndex = 43
		Me.grRighe.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvRighe})
		'
		'grvRighe
		'
		Me.grvRighe.ActiveFilterEnabled = False
		Me.grvRighe.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.sc_datsca, Me.sc_conto, Me.xx_conto, Me.sc_controp, Me.xx_controp, Me.sc_annpar, Me.sc_alfpar, Me.sc_numpar, Me.sc_flsaldato, Me.sc_fldis, Me.sc_impvalda, Me.sc_importoda, Me.sc_codpaga, Me.sc_abi, Me.sc_cab, Me.sc_banc1, Me.sc_banc2, Me.sc_numcc, Me.sc_cin, Me.xx_codpaga, Me.sc_tippaga, Me.sc_descr, Me.sc_dtsaldato, Me.sc_rgsaldato, Me.sc_insolu, Me.sc_darave, Me.sc_datreg, Me.sc_numreg, Me.sc_datdoc, Me.sc_alfdoc, Me.sc_numdoc, Me.sc_commeca, Me.xx_commeca, Me.sc_subcommeca, Me.sc_numrata, Me.sc_codvalu, Me.xx_codvalu, Me.sc_cambio, Me.sc_cauval, Me.sc_tipcvs, Me.sc_prefiban, Me.sc_iban, Me.sc_swift, Me.sc_tiporid, Me.sc_tiposeqrid, Me.sc_dtmandrid, Me.sc_idmandrid})
		Me.grvRighe.CustomizationFormBounds = New System.Drawing.Rectangle(680, 326, 208, 170)
		Me.grvRighe.Enabled = True
		Me.grvRighe.GridControl = Me.grRighe
		Me.grvRighe.GroupFooterShowMode = DevExpress.XtraGrid.Views.Grid.GroupFooterShowMode.Hidden
		Me.grvRighe.MinRowHeight = 14
		Me.grvRighe.Name = "grvRighe"
		Me.grvRighe.NTSAllowDelete = True
		Me.grvRighe.NTSAllowInsert = True
		Me.grvRighe.NTSAllowUpdate = True
		Me.grvRighe.NTSMenuContext = Nothing
		Me.grvRighe.OptionsCustomization.AllowRowSizing = True
		Me.grvRighe.OptionsFilter.AllowFilterEditor = False
		Me.grvRighe.OptionsNavigation.EnterMoveNextColumn = True
		Me.grvRighe.OptionsNavigation.UseTabKey = False
		Me.grvRighe.OptionsSelection.EnableAppearanceFocusedRow = False
		Me.grvRighe.OptionsView.ColumnAutoWidth = False
		Me.grvRighe.OptionsView.EnableAppearanceEvenRow = True
		Me.grvRighe.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
		Me.grvRighe.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
		Me.grvRighe.OptionsView.ShowGroupPanel = False
		Me.grvRighe.RowHeight = 16
		'
		'sc_datsca
		'
		Me.sc_datsca.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
		Me.sc_datsca.AppearanceCell.Options.UseBackColor = True
		Me.sc_datsca.AppearanceCell.Options.UseTextOptions = True
		Me.sc_datsca.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.sc_datsca.Caption = "Data scadenza"
		Me.sc_datsca.Enabled = False
		Me.sc_datsca.FieldName = "sc_datsca"
		Me.sc_datsca.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
		Me.sc_datsca.Name = "sc_datsca"
		Me.sc_datsca.NTSRepositoryComboBox = Nothing
		Me.sc_datsca.NTSRepositoryItemCheck = Nothing
		Me.sc_datsca.NTSRepositoryItemMemo = Nothing
		Me.sc_datsca.NTSRepositoryItemText = Nothing
		Me.sc_datsca.OptionsColumn.AllowEdit = False
		Me.sc_datsca.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
		Me.sc_datsca.OptionsColumn.ReadOnly = True
		Me.sc_datsca.OptionsFilter.AllowFilter = False
		Me.sc_datsca.Visible = True
		Me.sc_datsca.VisibleIndex = 0
		Me.sc_datsca.Width = 20
		'
		'sc_conto
		'
		Me.sc_conto.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
		Me.sc_conto.AppearanceCell.Options.UseBackColor = True
		Me.sc_conto.AppearanceCell.Options.UseTextOptions = True
		Me.sc_conto.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.sc_conto.Caption = "Conto"
		Me.sc_conto.Enabled = False
		Me.sc_conto.FieldName = "sc_conto"
		Me.sc_conto.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
		Me.sc_conto.Name = "sc_conto"
		Me.sc_conto.NTSRepositoryComboBox = Nothing
		Me.sc_conto.NTSRepositoryItemCheck = Nothing
		Me.sc_conto.NTSRepositoryItemMemo = Nothing
		Me.sc_conto.NTSRepositoryItemText = Nothing
		Me.sc_conto.OptionsColumn.AllowEdit = False
		Me.sc_conto.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
		Me.sc_conto.OptionsColumn.ReadOnly = True
		Me.sc_conto.OptionsFilter.AllowFilter = False
		Me.sc_conto.Visible = True
		Me.sc_conto.VisibleIndex = 1
		Me.sc_conto.Width = 20
		'
		'xx_conto
		'
		Me.xx_conto.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
		Me.xx_conto.AppearanceCell.Options.UseBackColor = True
		Me.xx_conto.AppearanceCell.Options.UseTextOptions = True
		Me.xx_conto.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.xx_conto.Caption = "Descr Conto"
		Me.xx_conto.Enabled = False
		Me.xx_conto.FieldName = "xx_conto"
		Me.xx_conto.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
		Me.xx_conto.Name = "xx_conto"
		Me.xx_conto.NTSRepositoryComboBox = Nothing
		Me.xx_conto.NTSRepositoryItemCheck = Nothing
		Me.xx_conto.NTSRepositoryItemMemo = Nothing
		Me.xx_conto.NTSRepositoryItemText = Nothing
		Me.xx_conto.OptionsColumn.AllowEdit = False
		Me.xx_conto.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
		Me.xx_conto.OptionsColumn.ReadOnly = True
		Me.xx_conto.OptionsFilter.AllowFilter = False
		Me.xx_conto.Visible = True
		Me.xx_conto.VisibleIndex = 2
		Me.xx_conto.Width = 20
		'
		'sc_controp
		'
		Me.sc_controp.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
		Me.sc_controp.AppearanceCell.Options.UseBackColor = True
		Me.sc_controp.AppearanceCell.Options.UseTextOptions = True
		Me.sc_controp.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.sc_controp.Caption = "Controp."
		Me.sc_controp.Enabled = False
		Me.sc_controp.FieldName = "sc_controp"
		Me.sc_controp.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
		Me.sc_controp.Name = "sc_controp"
		Me.sc_controp.NTSRepositoryComboBox = Nothing
		Me.sc_controp.NTSRepositoryItemCheck = Nothing
		Me.sc_controp.NTSRepositoryItemMemo = Nothing
		Me.sc_controp.NTSRepositoryItemText = Nothing
		Me.sc_controp.OptionsColumn.AllowEdit = False
		Me.sc_controp.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
		Me.sc_controp.OptionsColumn.ReadOnly = True
		Me.sc_controp.OptionsFilter.AllowFilter = False
		Me.sc_controp.Visible = True
		Me.sc_controp.VisibleIndex = 3
		Me.sc_controp.Width = 20
		'
		'xx_controp
		'
		Me.xx_controp.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
		Me.xx_controp.AppearanceCell.Options.UseBackColor = True
		Me.xx_controp.AppearanceCell.Options.UseTextOptions = True
		Me.xx_controp.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.xx_controp.Caption = "Descr. controp."
		Me.xx_controp.Enabled = False
		Me.xx_controp.FieldName = "xx_controp"
		Me.xx_controp.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
		Me.xx_controp.Name = "xx_controp"
		Me.xx_controp.NTSRepositoryComboBox = Nothing
		Me.xx_controp.NTSRepositoryItemCheck = Nothing
		Me.xx_controp.NTSRepositoryItemMemo = Nothing
		Me.xx_controp.NTSRepositoryItemText = Nothing
		Me.xx_controp.OptionsColumn.AllowEdit = False
		Me.xx_controp.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
		Me.xx_controp.OptionsColumn.ReadOnly = True
		Me.xx_controp.OptionsFilter.AllowFilter = False
		Me.xx_controp.Visible = True
		Me.xx_controp.VisibleIndex = 4
		Me.xx_controp.Width = 20
		'
		'sc_annpar
		'
		Me.sc_annpar.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
		Me.sc_annpar.AppearanceCell.Options.UseBackColor = True
		Me.sc_annpar.AppearanceCell.Options.UseTextOptions = True
		Me.sc_annpar.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.sc_annpar.Caption = "Anno partita"
		Me.sc_annpar.Enabled = False
		Me.sc_annpar.FieldName = "sc_annpar"
		Me.sc_annpar.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
		Me.sc_annpar.Name = "sc_annpar"
		Me.sc_annpar.NTSRepositoryComboBox = Nothing
		Me.sc_annpar.NTSRepositoryItemCheck = Nothing
		Me.sc_annpar.NTSRepositoryItemMemo = Nothing
		Me.sc_annpar.NTSRepositoryItemText = Nothing
		Me.sc_annpar.OptionsColumn.AllowEdit = False
		Me.sc_annpar.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
		Me.sc_annpar.OptionsColumn.ReadOnly = True
		Me.sc_annpar.OptionsFilter.AllowFilter = False
		Me.sc_annpar.Visible = True
		Me.sc_annpar.VisibleIndex = 5
		Me.sc_annpar.Width = 20
		'
		'sc_alfpar
		'
		Me.sc_alfpar.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
		Me.sc_alfpar.AppearanceCell.Options.UseBackColor = True
		Me.sc_alfpar.AppearanceCell.Options.UseTextOptions = True
		Me.sc_alfpar.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.sc_alfpar.Caption = "Serie partita"
		Me.sc_alfpar.Enabled = False
		Me.sc_alfpar.FieldName = "sc_alfpar"
		Me.sc_alfpar.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
		Me.sc_alfpar.Name = "sc_alfpar"
		Me.sc_alfpar.NTSRepositoryComboBox = Nothing
		Me.sc_alfpar.NTSRepositoryItemCheck = Nothing
		Me.sc_alfpar.NTSRepositoryItemMemo = Nothing
		Me.sc_alfpar.NTSRepositoryItemText = Nothing
		Me.sc_alfpar.OptionsColumn.AllowEdit = False
		Me.sc_alfpar.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
		Me.sc_alfpar.OptionsColumn.ReadOnly = True
		Me.sc_alfpar.OptionsFilter.AllowFilter = False
		Me.sc_alfpar.Visible = True
		Me.sc_alfpar.VisibleIndex = 6
		Me.sc_alfpar.Width = 20
		'
		'sc_numpar
		'
		Me.sc_numpar.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
		Me.sc_numpar.AppearanceCell.Options.UseBackColor = True
		Me.sc_numpar.AppearanceCell.Options.UseTextOptions = True
		Me.sc_numpar.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.sc_numpar.Caption = "Num. partita"
		Me.sc_numpar.Enabled = False
		Me.sc_numpar.FieldName = "sc_numpar"
		Me.sc_numpar.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
		Me.sc_numpar.Name = "sc_numpar"
		Me.sc_numpar.NTSRepositoryComboBox = Nothing
		Me.sc_numpar.NTSRepositoryItemCheck = Nothing
		Me.sc_numpar.NTSRepositoryItemMemo = Nothing
		Me.sc_numpar.NTSRepositoryItemText = Nothing
		Me.sc_numpar.OptionsColumn.AllowEdit = False
		Me.sc_numpar.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
		Me.sc_numpar.OptionsColumn.ReadOnly = True
		Me.sc_numpar.OptionsFilter.AllowFilter = False
		Me.sc_numpar.Visible = True
		Me.sc_numpar.VisibleIndex = 7
		Me.sc_numpar.Width = 20
		'
		'sc_flsaldato
		'
		Me.sc_flsaldato.AppearanceCell.Options.UseBackColor = True
		Me.sc_flsaldato.AppearanceCell.Options.UseTextOptions = True
		Me.sc_flsaldato.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.sc_flsaldato.Caption = "Saldato"
		Me.sc_flsaldato.Enabled = True
		Me.sc_flsaldato.FieldName = "sc_flsaldato"
		Me.sc_flsaldato.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
		Me.sc_flsaldato.Name = "sc_flsaldato"
		Me.sc_flsaldato.NTSRepositoryComboBox = Nothing
		Me.sc_flsaldato.NTSRepositoryItemCheck = Nothing
		Me.sc_flsaldato.NTSRepositoryItemMemo = Nothing
		Me.sc_flsaldato.NTSRepositoryItemText = Nothing
		Me.sc_flsaldato.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
		Me.sc_flsaldato.OptionsFilter.AllowFilter = False
		Me.sc_flsaldato.Visible = True
		Me.sc_flsaldato.VisibleIndex = 8
		'
		'sc_fldis
		'
		Me.sc_fldis.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
		Me.sc_fldis.AppearanceCell.Options.UseBackColor = True
		Me.sc_fldis.AppearanceCell.Options.UseTextOptions = True
		Me.sc_fldis.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.sc_fldis.Caption = "Aut."
		Me.sc_fldis.Enabled = False
		Me.sc_fldis.FieldName = "sc_fldis"
		Me.sc_fldis.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
		Me.sc_fldis.Name = "sc_fldis"
		Me.sc_fldis.NTSRepositoryComboBox = Nothing
		Me.sc_fldis.NTSRepositoryItemCheck = Nothing
		Me.sc_fldis.NTSRepositoryItemMemo = Nothing
		Me.sc_fldis.NTSRepositoryItemText = Nothing
		Me.sc_fldis.OptionsColumn.AllowEdit = False
		Me.sc_fldis.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
		Me.sc_fldis.OptionsColumn.ReadOnly = True
		Me.sc_fldis.OptionsFilter.AllowFilter = False
		Me.sc_fldis.Visible = True
		Me.sc_fldis.VisibleIndex = 9
		'
		'sc_impvalda
		'
		Me.sc_impvalda.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
		Me.sc_impvalda.AppearanceCell.Options.UseBackColor = True
		Me.sc_impvalda.AppearanceCell.Options.UseTextOptions = True
		Me.sc_impvalda.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.sc_impvalda.Caption = "Importo val."
		Me.sc_impvalda.Enabled = False
		Me.sc_impvalda.FieldName = "sc_impvalda"
		Me.sc_impvalda.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
		Me.sc_impvalda.Name = "sc_impvalda"
		Me.sc_impvalda.NTSRepositoryComboBox = Nothing
		Me.sc_impvalda.NTSRepositoryItemCheck = Nothing
		Me.sc_impvalda.NTSRepositoryItemMemo = Nothing
		Me.sc_impvalda.NTSRepositoryItemText = Nothing
		Me.sc_impvalda.OptionsColumn.AllowEdit = False
		Me.sc_impvalda.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
		Me.sc_impvalda.OptionsColumn.ReadOnly = True
		Me.sc_impvalda.OptionsFilter.AllowFilter = False
		Me.sc_impvalda.Visible = True
		Me.sc_impvalda.VisibleIndex = 10
		Me.sc_impvalda.Width = 20
		'
		'sc_importoda
		'
		Me.sc_importoda.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
		Me.sc_importoda.AppearanceCell.Options.UseBackColor = True
		Me.sc_importoda.AppearanceCell.Options.UseTextOptions = True
		Me.sc_importoda.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.sc_importoda.Caption = "Importo"
		Me.sc_importoda.Enabled = False
		Me.sc_importoda.FieldName = "sc_importoda"
		Me.sc_importoda.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
		Me.sc_importoda.Name = "sc_importoda"
		Me.sc_importoda.NTSRepositoryComboBox = Nothing
		Me.sc_importoda.NTSRepositoryItemCheck = Nothing
		Me.sc_importoda.NTSRepositoryItemMemo = Nothing
		Me.sc_importoda.NTSRepositoryItemText = Nothing
		Me.sc_importoda.OptionsColumn.AllowEdit = False
		Me.sc_importoda.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
		Me.sc_importoda.OptionsColumn.ReadOnly = True
		Me.sc_importoda.OptionsFilter.AllowFilter = False
		Me.sc_importoda.Visible = True
		Me.sc_importoda.VisibleIndex = 11
		Me.sc_importoda.Width = 20
		'
		'sc_codpaga
		'
		Me.sc_codpaga.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
		Me.sc_codpaga.AppearanceCell.Options.UseBackColor = True
		Me.sc_codpaga.AppearanceCell.Options.UseTextOptions = True
		Me.sc_codpaga.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.sc_codpaga.Caption = "Cod. pagamento"
		Me.sc_codpaga.Enabled = False
		Me.sc_codpaga.FieldName = "sc_codpaga"
		Me.sc_codpaga.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
		Me.sc_codpaga.Name = "sc_codpaga"
		Me.sc_codpaga.NTSRepositoryComboBox = Nothing
		Me.sc_codpaga.NTSRepositoryItemCheck = Nothing
		Me.sc_codpaga.NTSRepositoryItemMemo = Nothing
		Me.sc_codpaga.NTSRepositoryItemText = Nothing
		Me.sc_codpaga.OptionsColumn.AllowEdit = False
		Me.sc_codpaga.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
		Me.sc_codpaga.OptionsColumn.ReadOnly = True
		Me.sc_codpaga.OptionsFilter.AllowFilter = False
		Me.sc_codpaga.Visible = True
		Me.sc_codpaga.VisibleIndex = 12
		Me.sc_codpaga.Width = 20
		'
		'sc_abi
		'
		Me.sc_abi.AppearanceCell.Options.UseBackColor = True
		Me.sc_abi.AppearanceCell.Options.UseTextOptions = True
		Me.sc_abi.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.sc_abi.Caption = "ABI"
		Me.sc_abi.Enabled = True
		Me.sc_abi.FieldName = "sc_abi"
		Me.sc_abi.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
		Me.sc_abi.Name = "sc_abi"
		Me.sc_abi.NTSRepositoryComboBox = Nothing
		Me.sc_abi.NTSRepositoryItemCheck = Nothing
		Me.sc_abi.NTSRepositoryItemMemo = Nothing
		Me.sc_abi.NTSRepositoryItemText = Nothing
		Me.sc_abi.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
		Me.sc_abi.OptionsFilter.AllowFilter = False
		Me.sc_abi.Visible = True
		Me.sc_abi.VisibleIndex = 13
		Me.sc_abi.Width = 20
		'
		'sc_cab
		'
		Me.sc_cab.AppearanceCell.Options.UseBackColor = True
		Me.sc_cab.AppearanceCell.Options.UseTextOptions = True
		Me.sc_cab.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.sc_cab.Caption = "CAB"
		Me.sc_cab.Enabled = True
		Me.sc_cab.FieldName = "sc_cab"
		Me.sc_cab.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
		Me.sc_cab.Name = "sc_cab"
		Me.sc_cab.NTSRepositoryComboBox = Nothing
		Me.sc_cab.NTSRepositoryItemCheck = Nothing
		Me.sc_cab.NTSRepositoryItemMemo = Nothing
		Me.sc_cab.NTSRepositoryItemText = Nothing
		Me.sc_cab.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
		Me.sc_cab.OptionsFilter.AllowFilter = False
		Me.sc_cab.Visible = True
		Me.sc_cab.VisibleIndex = 14
		Me.sc_cab.Width = 20
		'
		'sc_banc1
		'
		Me.sc_banc1.AppearanceCell.Options.UseBackColor = True
		Me.sc_banc1.AppearanceCell.Options.UseTextOptions = True
		Me.sc_banc1.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.sc_banc1.Caption = "Banca"
		Me.sc_banc1.Enabled = True
		Me.sc_banc1.FieldName = "sc_banc1"
		Me.sc_banc1.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
		Me.sc_banc1.Name = "sc_banc1"
		Me.sc_banc1.NTSRepositoryComboBox = Nothing
		Me.sc_banc1.NTSRepositoryItemCheck = Nothing
		Me.sc_banc1.NTSRepositoryItemMemo = Nothing
		Me.sc_banc1.NTSRepositoryItemText = Nothing
		Me.sc_banc1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
		Me.sc_banc1.OptionsFilter.AllowFilter = False
		Me.sc_banc1.Visible = True
		Me.sc_banc1.VisibleIndex = 15
		Me.sc_banc1.Width = 20
		'
		'sc_banc2
		'
		Me.sc_banc2.AppearanceCell.Options.UseBackColor = True
		Me.sc_banc2.AppearanceCell.Options.UseTextOptions = True
		Me.sc_banc2.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.sc_banc2.Caption = "Filiale"
		Me.sc_banc2.Enabled = True
		Me.sc_banc2.FieldName = "sc_banc2"
		Me.sc_banc2.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
		Me.sc_banc2.Name = "sc_banc2"
		Me.sc_banc2.NTSRepositoryComboBox = Nothing
		Me.sc_banc2.NTSRepositoryItemCheck = Nothing
		Me.sc_banc2.NTSRepositoryItemMemo = Nothing
		Me.sc_banc2.NTSRepositoryItemText = Nothing
		Me.sc_banc2.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
		Me.sc_banc2.OptionsFilter.AllowFilter = False
		Me.sc_banc2.Visible = True
		Me.sc_banc2.VisibleIndex = 16
		Me.sc_banc2.Width = 20
		'
		'sc_numcc
		'
		Me.sc_numcc.AppearanceCell.Options.UseBackColor = True
		Me.sc_numcc.AppearanceCell.Options.UseTextOptions = True
		Me.sc_numcc.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.sc_numcc.Caption = "Num. C/C"
		Me.sc_numcc.Enabled = True
		Me.sc_numcc.FieldName = "sc_numcc"
		Me.sc_numcc.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
		Me.sc_numcc.Name = "sc_numcc"
		Me.sc_numcc.NTSRepositoryComboBox = Nothing
		Me.sc_numcc.NTSRepositoryItemCheck = Nothing
		Me.sc_numcc.NTSRepositoryItemMemo = Nothing
		Me.sc_numcc.NTSRepositoryItemText = Nothing
		Me.sc_numcc.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
		Me.sc_numcc.OptionsFilter.AllowFilter = False
		Me.sc_numcc.Visible = True
		Me.sc_numcc.VisibleIndex = 17
		Me.sc_numcc.Width = 26
		'
		'sc_cin
		'
		Me.sc_cin.AppearanceCell.Options.UseBackColor = True
		Me.sc_cin.AppearanceCell.Options.UseTextOptions = True
		Me.sc_cin.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.sc_cin.Caption = "CIN"
		Me.sc_cin.Enabled = True
		Me.sc_cin.FieldName = "sc_cin"
		Me.sc_cin.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
		Me.sc_cin.Name = "sc_cin"
		Me.sc_cin.NTSRepositoryComboBox = Nothing
		Me.sc_cin.NTSRepositoryItemCheck = Nothing
		Me.sc_cin.NTSRepositoryItemMemo = Nothing
		Me.sc_cin.NTSRepositoryItemText = Nothing
		Me.sc_cin.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
		Me.sc_cin.OptionsFilter.AllowFilter = False
		Me.sc_cin.Visible = True
		Me.sc_cin.VisibleIndex = 18
		'
		'xx_codpaga
		'
		Me.xx_codpaga.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
		Me.xx_codpaga.AppearanceCell.Options.UseBackColor = True
		Me.xx_codpaga.AppearanceCell.Options.UseTextOptions = True
		Me.xx_codpaga.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.xx_codpaga.Caption = "Descr. pagam."
		Me.xx_codpaga.Enabled = False
		Me.xx_codpaga.FieldName = "xx_codpaga"
		Me.xx_codpaga.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
		Me.xx_codpaga.Name = "xx_codpaga"
		Me.xx_codpaga.NTSRepositoryComboBox = Nothing
		Me.xx_codpaga.NTSRepositoryItemCheck = Nothing
		Me.xx_codpaga.NTSRepositoryItemMemo = Nothing
		Me.xx_codpaga.NTSRepositoryItemText = Nothing
		Me.xx_codpaga.OptionsColumn.AllowEdit = False
		Me.xx_codpaga.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
		Me.xx_codpaga.OptionsColumn.ReadOnly = True
		Me.xx_codpaga.OptionsFilter.AllowFilter = False
		Me.xx_codpaga.Visible = True
		Me.xx_codpaga.VisibleIndex = 19
		Me.xx_codpaga.Width = 20
		'
		'sc_tippaga
		'
		Me.sc_tippaga.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
		Me.sc_tippaga.AppearanceCell.Options.UseBackColor = True
		Me.sc_tippaga.AppearanceCell.Options.UseTextOptions = True
		Me.sc_tippaga.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.sc_tippaga.Caption = "Tipo pagam."
		Me.sc_tippaga.Enabled = False
		Me.sc_tippaga.FieldName = "sc_tippaga"
		Me.sc_tippaga.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
		Me.sc_tippaga.Name = "sc_tippaga"
		Me.sc_tippaga.NTSRepositoryComboBox = Nothing
		Me.sc_tippaga.NTSRepositoryItemCheck = Nothing
		Me.sc_tippaga.NTSRepositoryItemMemo = Nothing
		Me.sc_tippaga.NTSRepositoryItemText = Nothing
		Me.sc_tippaga.OptionsColumn.AllowEdit = False
		Me.sc_tippaga.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
		Me.sc_tippaga.OptionsColumn.ReadOnly = True
		Me.sc_tippaga.OptionsFilter.AllowFilter = False
		Me.sc_tippaga.Visible = True
		Me.sc_tippaga.VisibleIndex = 20
		Me.sc_tippaga.Width = 20
		'
		'sc_descr
		'
		Me.sc_descr.AppearanceCell.Options.UseBackColor = True
		Me.sc_descr.AppearanceCell.Options.UseTextOptions = True
		Me.sc_descr.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.sc_descr.Caption = "Descrizione"
		Me.sc_descr.Enabled = True
		Me.sc_descr.FieldName = "sc_descr"
		Me.sc_descr.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
		Me.sc_descr.Name = "sc_descr"
		Me.sc_descr.NTSRepositoryComboBox = Nothing
		Me.sc_descr.NTSRepositoryItemCheck = Nothing
		Me.sc_descr.NTSRepositoryItemMemo = Nothing
		Me.sc_descr.NTSRepositoryItemText = Nothing
		Me.sc_descr.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
		Me.sc_descr.OptionsFilter.AllowFilter = False
		Me.sc_descr.Visible = True
		Me.sc_descr.VisibleIndex = 21
		Me.sc_descr.Width = 20
		'
		'sc_dtsaldato
		'
		Me.sc_dtsaldato.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
		Me.sc_dtsaldato.AppearanceCell.Options.UseBackColor = True
		Me.sc_dtsaldato.AppearanceCell.Options.UseTextOptions = True
		Me.sc_dtsaldato.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.sc_dtsaldato.Caption = "Data Pagam."
		Me.sc_dtsaldato.Enabled = False
		Me.sc_dtsaldato.FieldName = "sc_dtsaldato"
		Me.sc_dtsaldato.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
		Me.sc_dtsaldato.Name = "sc_dtsaldato"
		Me.sc_dtsaldato.NTSRepositoryComboBox = Nothing
		Me.sc_dtsaldato.NTSRepositoryItemCheck = Nothing
		Me.sc_dtsaldato.NTSRepositoryItemMemo = Nothing
		Me.sc_dtsaldato.NTSRepositoryItemText = Nothing
		Me.sc_dtsaldato.OptionsColumn.AllowEdit = False
		Me.sc_dtsaldato.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
		Me.sc_dtsaldato.OptionsColumn.ReadOnly = True
		Me.sc_dtsaldato.OptionsFilter.AllowFilter = False
		Me.sc_dtsaldato.Visible = True
		Me.sc_dtsaldato.VisibleIndex = 22
		Me.sc_dtsaldato.Width = 20
		'
		'sc_rgsaldato
		'
		Me.sc_rgsaldato.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
		Me.sc_rgsaldato.AppearanceCell.Options.UseBackColor = True
		Me.sc_rgsaldato.AppearanceCell.Options.UseTextOptions = True
		Me.sc_rgsaldato.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.sc_rgsaldato.Caption = "Num.reg.Pagam."
		Me.sc_rgsaldato.Enabled = False
		Me.sc_rgsaldato.FieldName = "sc_rgsaldato"
		Me.sc_rgsaldato.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
		Me.sc_rgsaldato.Name = "sc_rgsaldato"
		Me.sc_rgsaldato.NTSRepositoryComboBox = Nothing
		Me.sc_rgsaldato.NTSRepositoryItemCheck = Nothing
		Me.sc_rgsaldato.NTSRepositoryItemMemo = Nothing
		Me.sc_rgsaldato.NTSRepositoryItemText = Nothing
		Me.sc_rgsaldato.OptionsColumn.AllowEdit = False
		Me.sc_rgsaldato.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
		Me.sc_rgsaldato.OptionsColumn.ReadOnly = True
		Me.sc_rgsaldato.OptionsFilter.AllowFilter = False
		Me.sc_rgsaldato.Visible = True
		Me.sc_rgsaldato.VisibleIndex = 23
		Me.sc_rgsaldato.Width = 20
		'
		'sc_insolu
		'
		Me.sc_insolu.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
		Me.sc_insolu.AppearanceCell.Options.UseBackColor = True
		Me.sc_insolu.AppearanceCell.Options.UseTextOptions = True
		Me.sc_insolu.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.sc_insolu.Caption = "Insoluto"
		Me.sc_insolu.Enabled = False
		Me.sc_insolu.FieldName = "sc_insolu"
		Me.sc_insolu.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
		Me.sc_insolu.Name = "sc_insolu"
		Me.sc_insolu.NTSRepositoryComboBox = Nothing
		Me.sc_insolu.NTSRepositoryItemCheck = Nothing
		Me.sc_insolu.NTSRepositoryItemMemo = Nothing
		Me.sc_insolu.NTSRepositoryItemText = Nothing
		Me.sc_insolu.OptionsColumn.AllowEdit = False
		Me.sc_insolu.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
		Me.sc_insolu.OptionsColumn.ReadOnly = True
		Me.sc_insolu.OptionsFilter.AllowFilter = False
		Me.sc_insolu.Visible = True
	End Sub

#End Region

End Class
