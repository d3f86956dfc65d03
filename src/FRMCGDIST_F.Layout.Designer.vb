Imports SytaVan.CLN__STD
Partial Class FRMCGDIST_F
    Inherits SytaVan.FRM__CHIL

    Private Sub InitializeLayout()
        sc_insolu.VisibleIndex = 24
        sc_insolu.Width = 100
        sc_darave.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(235, 235, 235)
        sc_darave.AppearanceCell.Options.UseBackColor = True
        sc_darave.AppearanceCell.Options.UseTextOptions = True
        sc_darave.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        sc_darave.Caption = "Dare/Avere"
        sc_darave.Enabled = False
        sc_darave.FieldName = "sc_darave"
        sc_darave.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        sc_darave.Name = "sc_darave"
        sc_darave.NTSRepositoryComboBox = Nothing
        sc_darave.NTSRepositoryItemCheck = Nothing
        sc_darave.NTSRepositoryItemMemo = Nothing
        sc_darave.NTSRepositoryItemText = Nothing
        sc_darave.OptionsColumn.AllowEdit = False
        sc_darave.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        sc_darave.OptionsColumn.ReadOnly = True
        sc_darave.OptionsFilter.AllowFilter = False
        sc_darave.Visible = True
        sc_darave.VisibleIndex = 25
        sc_darave.Width = 100
        sc_datreg.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        sc_datreg.AppearanceCell.Options.UseBackColor = True
        sc_datreg.AppearanceCell.Options.UseTextOptions = True
        sc_datreg.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        sc_datreg.Caption = "Data reg."
        sc_datreg.Enabled = False
        sc_datreg.FieldName = "sc_datreg"
        sc_datreg.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        sc_datreg.Name = "sc_datreg"
        sc_datreg.NTSRepositoryComboBox = Nothing
        sc_datreg.NTSRepositoryItemCheck = Nothing
        sc_datreg.NTSRepositoryItemMemo = Nothing
        sc_datreg.NTSRepositoryItemText = Nothing
        sc_datreg.OptionsColumn.AllowEdit = False
        sc_datreg.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        sc_datreg.OptionsColumn.ReadOnly = True
        sc_datreg.OptionsFilter.AllowFilter = False
        sc_datreg.Visible = True
        sc_datreg.VisibleIndex = 26
        sc_datreg.Width = 100
        sc_numreg.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        sc_numreg.AppearanceCell.Options.UseBackColor = True
        sc_numreg.AppearanceCell.Options.UseTextOptions = True
        sc_numreg.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        sc_numreg.Caption = "Num. reg."
        sc_numreg.Enabled = False
        sc_numreg.FieldName = "sc_numreg"
        sc_numreg.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        sc_numreg.Name = "sc_numreg"
        sc_numreg.NTSRepositoryComboBox = Nothing
        sc_numreg.NTSRepositoryItemCheck = Nothing
        sc_numreg.NTSRepositoryItemMemo = Nothing
        sc_numreg.NTSRepositoryItemText = Nothing
        sc_numreg.OptionsColumn.AllowEdit = False
        sc_numreg.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        sc_numreg.OptionsColumn.ReadOnly = True
        sc_numreg.OptionsFilter.AllowFilter = False
        sc_numreg.Visible = True
        sc_numreg.VisibleIndex = 27
        sc_numreg.Width = 100
        sc_datdoc.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        sc_datdoc.AppearanceCell.Options.UseBackColor = True
        sc_datdoc.AppearanceCell.Options.UseTextOptions = True
        sc_datdoc.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        sc_datdoc.Caption = "Data docum."
        sc_datdoc.Enabled = False
        sc_datdoc.FieldName = "sc_datdoc"
        sc_datdoc.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        sc_datdoc.Name = "sc_datdoc"
        sc_datdoc.NTSRepositoryComboBox = Nothing
        sc_datdoc.NTSRepositoryItemCheck = Nothing
        sc_datdoc.NTSRepositoryItemMemo = Nothing
        sc_datdoc.NTSRepositoryItemText = Nothing
        sc_datdoc.OptionsColumn.AllowEdit = False
        sc_datdoc.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        sc_datdoc.OptionsColumn.ReadOnly = True
        sc_datdoc.OptionsFilter.AllowFilter = False
        sc_datdoc.Visible = True
        sc_datdoc.VisibleIndex = 28
        sc_datdoc.Width = 100
        sc_alfdoc.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        sc_alfdoc.AppearanceCell.Options.UseBackColor = True
        sc_alfdoc.AppearanceCell.Options.UseTextOptions = True
        sc_alfdoc.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        sc_alfdoc.Caption = "Serie docum."
        sc_alfdoc.Enabled = False
        sc_alfdoc.FieldName = "sc_alfdoc"
        sc_alfdoc.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        sc_alfdoc.Name = "sc_alfdoc"
        sc_alfdoc.NTSRepositoryComboBox = Nothing
        sc_alfdoc.NTSRepositoryItemCheck = Nothing
        sc_alfdoc.NTSRepositoryItemMemo = Nothing
        sc_alfdoc.NTSRepositoryItemText = Nothing
        sc_alfdoc.OptionsColumn.AllowEdit = False
        sc_alfdoc.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        sc_alfdoc.OptionsColumn.ReadOnly = True
        sc_alfdoc.OptionsFilter.AllowFilter = False
        sc_alfdoc.Visible = True
        sc_alfdoc.VisibleIndex = 29
        sc_alfdoc.Width = 100
        sc_numdoc.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        sc_numdoc.AppearanceCell.Options.UseBackColor = True
        sc_numdoc.AppearanceCell.Options.UseTextOptions = True
        sc_numdoc.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        sc_numdoc.Caption = "Num. docum."
        sc_numdoc.Enabled = False
        sc_numdoc.FieldName = "sc_numdoc"
        sc_numdoc.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        sc_numdoc.Name = "sc_numdoc"
        sc_numdoc.NTSRepositoryComboBox = Nothing
        sc_numdoc.NTSRepositoryItemCheck = Nothing
        sc_numdoc.NTSRepositoryItemMemo = Nothing
        sc_numdoc.NTSRepositoryItemText = Nothing
        sc_numdoc.OptionsColumn.AllowEdit = False
        sc_numdoc.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        sc_numdoc.OptionsColumn.ReadOnly = True
        sc_numdoc.OptionsFilter.AllowFilter = False
        sc_numdoc.Visible = True
        sc_numdoc.VisibleIndex = 30
        sc_numdoc.Width = 100
        sc_commeca.AppearanceCell.Options.UseBackColor = True
        sc_commeca.AppearanceCell.Options.UseTextOptions = True
        sc_commeca.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        sc_commeca.Caption = "Commessa"
        sc_commeca.Enabled = False
        sc_commeca.FieldName = "sc_commeca"
        sc_commeca.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        sc_commeca.Name = "sc_commeca"
        sc_commeca.NTSRepositoryComboBox = Nothing
        sc_commeca.NTSRepositoryItemCheck = Nothing
        sc_commeca.NTSRepositoryItemMemo = Nothing
        sc_commeca.NTSRepositoryItemText = Nothing
        sc_commeca.OptionsColumn.AllowEdit = False
        sc_commeca.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        sc_commeca.OptionsColumn.ReadOnly = True
        sc_commeca.OptionsFilter.AllowFilter = False
        sc_commeca.Visible = True
        sc_commeca.VisibleIndex = 31
        sc_commeca.Width = 20
        xx_commeca.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        xx_commeca.AppearanceCell.Options.UseBackColor = True
        xx_commeca.AppearanceCell.Options.UseTextOptions = True
        xx_commeca.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        xx_commeca.Caption = "Descr. Commessa"
        xx_commeca.Enabled = False
        xx_commeca.FieldName = "xx_commeca"
        xx_commeca.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        xx_commeca.Name = "xx_commeca"
        xx_commeca.NTSRepositoryComboBox = Nothing
        xx_commeca.NTSRepositoryItemCheck = Nothing
        xx_commeca.NTSRepositoryItemMemo = Nothing
        xx_commeca.NTSRepositoryItemText = Nothing
        xx_commeca.OptionsColumn.AllowEdit = False
        xx_commeca.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        xx_commeca.OptionsColumn.ReadOnly = True
        xx_commeca.OptionsFilter.AllowFilter = False
        xx_commeca.Visible = True
        xx_commeca.VisibleIndex = 32
        xx_commeca.Width = 20
        sc_subcommeca.AppearanceCell.Options.UseBackColor = True
        sc_subcommeca.AppearanceCell.Options.UseTextOptions = True
        sc_subcommeca.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        sc_subcommeca.Caption = "Sub Comm."
        sc_subcommeca.Enabled = False
        sc_subcommeca.FieldName = "sc_subcommeca"
        sc_subcommeca.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        sc_subcommeca.Name = "sc_subcommeca"
        sc_subcommeca.NTSRepositoryComboBox = Nothing
        sc_subcommeca.NTSRepositoryItemCheck = Nothing
        sc_subcommeca.NTSRepositoryItemMemo = Nothing
        sc_subcommeca.NTSRepositoryItemText = Nothing
        sc_subcommeca.OptionsColumn.AllowEdit = False
        sc_subcommeca.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        sc_subcommeca.OptionsColumn.ReadOnly = True
        sc_subcommeca.OptionsFilter.AllowFilter = False
        sc_subcommeca.Visible = True
        sc_subcommeca.VisibleIndex = 33
        sc_subcommeca.Width = 100
        sc_numrata.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        sc_numrata.AppearanceCell.Options.UseBackColor = True
        sc_numrata.AppearanceCell.Options.UseTextOptions = True
        sc_numrata.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        sc_numrata.Caption = "Num. rata"
        sc_numrata.Enabled = False
        sc_numrata.FieldName = "sc_numrata"
        sc_numrata.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        sc_numrata.Name = "sc_numrata"
        sc_numrata.NTSRepositoryComboBox = Nothing
        sc_numrata.NTSRepositoryItemCheck = Nothing
        sc_numrata.NTSRepositoryItemMemo = Nothing
        sc_numrata.NTSRepositoryItemText = Nothing
        sc_numrata.OptionsColumn.AllowEdit = False
        sc_numrata.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        sc_numrata.OptionsColumn.ReadOnly = True
        sc_numrata.OptionsFilter.AllowFilter = False
        sc_numrata.Visible = True
        sc_numrata.VisibleIndex = 34
        sc_numrata.Width = 20
        sc_codvalu.AppearanceCell.Options.UseBackColor = True
        sc_codvalu.AppearanceCell.Options.UseTextOptions = True
        sc_codvalu.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        sc_codvalu.Caption = "Valuta"
        sc_codvalu.Enabled = False
        sc_codvalu.FieldName = "sc_codvalu"
        sc_codvalu.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        sc_codvalu.Name = "sc_codvalu"
        sc_codvalu.NTSRepositoryComboBox = Nothing
        sc_codvalu.NTSRepositoryItemCheck = Nothing
        sc_codvalu.NTSRepositoryItemMemo = Nothing
        sc_codvalu.NTSRepositoryItemText = Nothing
        sc_codvalu.OptionsColumn.AllowEdit = False
        sc_codvalu.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        sc_codvalu.OptionsColumn.ReadOnly = True
        sc_codvalu.OptionsFilter.AllowFilter = False
        sc_codvalu.Visible = True
        sc_codvalu.VisibleIndex = 35
        xx_codvalu.AppearanceCell.Options.UseBackColor = True
        xx_codvalu.AppearanceCell.Options.UseTextOptions = True
        xx_codvalu.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        xx_codvalu.Caption = "Descr. valuta"
        xx_codvalu.Enabled = False
        xx_codvalu.FieldName = "xx_codvalu"
        xx_codvalu.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        xx_codvalu.Name = "xx_codvalu"
        xx_codvalu.NTSRepositoryComboBox = Nothing
        xx_codvalu.NTSRepositoryItemCheck = Nothing
        xx_codvalu.NTSRepositoryItemMemo = Nothing
        xx_codvalu.NTSRepositoryItemText = Nothing
        xx_codvalu.OptionsColumn.AllowEdit = False
        xx_codvalu.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        xx_codvalu.OptionsColumn.ReadOnly = True
        xx_codvalu.OptionsFilter.AllowFilter = False
        xx_codvalu.Visible = True
        xx_codvalu.VisibleIndex = 36
        sc_cambio.AppearanceCell.Options.UseBackColor = True
        sc_cambio.AppearanceCell.Options.UseTextOptions = True
        sc_cambio.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        sc_cambio.Caption = "Cambio"
        sc_cambio.Enabled = False
        sc_cambio.FieldName = "sc_cambio"
        sc_cambio.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        sc_cambio.Name = "sc_cambio"
        sc_cambio.NTSRepositoryComboBox = Nothing
        sc_cambio.NTSRepositoryItemCheck = Nothing
        sc_cambio.NTSRepositoryItemMemo = Nothing
        sc_cambio.NTSRepositoryItemText = Nothing
        sc_cambio.OptionsColumn.AllowEdit = False
        sc_cambio.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        sc_cambio.OptionsColumn.ReadOnly = True
        sc_cambio.OptionsFilter.AllowFilter = False
        sc_cambio.Visible = True
        sc_cambio.VisibleIndex = 37
        sc_cauval.AppearanceCell.Options.UseBackColor = True
        sc_cauval.AppearanceCell.Options.UseTextOptions = True
        sc_cauval.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        sc_cauval.Caption = "Causale valut."
        sc_cauval.Enabled = True
        sc_cauval.FieldName = "sc_cauval"
        sc_cauval.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        sc_cauval.Name = "sc_cauval"
        sc_cauval.NTSRepositoryComboBox = Nothing
        sc_cauval.NTSRepositoryItemCheck = Nothing
        sc_cauval.NTSRepositoryItemMemo = Nothing
        sc_cauval.NTSRepositoryItemText = Nothing
        sc_cauval.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        sc_cauval.OptionsFilter.AllowFilter = False
        sc_cauval.Visible = True
        sc_cauval.VisibleIndex = 38
        sc_tipcvs.AppearanceCell.Options.UseBackColor = True
        sc_tipcvs.AppearanceCell.Options.UseTextOptions = True
        sc_tipcvs.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        sc_tipcvs.Caption = "Tipo CVS"
        sc_tipcvs.Enabled = True
        sc_tipcvs.FieldName = "sc_tipcvs"
        sc_tipcvs.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        sc_tipcvs.Name = "sc_tipcvs"
        sc_tipcvs.NTSRepositoryComboBox = Nothing
        sc_tipcvs.NTSRepositoryItemCheck = Nothing
        sc_tipcvs.NTSRepositoryItemMemo = Nothing
        sc_tipcvs.NTSRepositoryItemText = Nothing
        sc_tipcvs.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        sc_tipcvs.OptionsFilter.AllowFilter = False
        sc_tipcvs.Visible = True
        sc_tipcvs.VisibleIndex = 39
        sc_prefiban.AppearanceCell.Options.UseBackColor = True
        sc_prefiban.AppearanceCell.Options.UseTextOptions = True
        sc_prefiban.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        sc_prefiban.Caption = "Pref. IBAN italia"
        sc_prefiban.Enabled = True
        sc_prefiban.FieldName = "sc_prefiban"
        sc_prefiban.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        sc_prefiban.Name = "sc_prefiban"
        sc_prefiban.NTSRepositoryComboBox = Nothing
        sc_prefiban.NTSRepositoryItemCheck = Nothing
        sc_prefiban.NTSRepositoryItemMemo = Nothing
        sc_prefiban.NTSRepositoryItemText = Nothing
        sc_prefiban.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        sc_prefiban.OptionsFilter.AllowFilter = False
        sc_prefiban.Visible = True
        sc_prefiban.VisibleIndex = 40
        sc_iban.AppearanceCell.Options.UseBackColor = True
        sc_iban.AppearanceCell.Options.UseTextOptions = True
        sc_iban.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        sc_iban.Caption = "IBAN estero"
        sc_iban.Enabled = True
        sc_iban.FieldName = "sc_iban"
        sc_iban.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        sc_iban.Name = "sc_iban"
        sc_iban.NTSRepositoryComboBox = Nothing
        sc_iban.NTSRepositoryItemCheck = Nothing
        sc_iban.NTSRepositoryItemMemo = Nothing
        sc_iban.NTSRepositoryItemText = Nothing
        sc_iban.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        sc_iban.OptionsFilter.AllowFilter = False
        sc_iban.Visible = True
        sc_iban.VisibleIndex = 41
        sc_swift.AppearanceCell.Options.UseBackColor = True
        sc_swift.AppearanceCell.Options.UseTextOptions = True
        sc_swift.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        sc_swift.Caption = "Cod. BIC/SWIFT"
        sc_swift.Enabled = True
        sc_swift.FieldName = "sc_swift"
        sc_swift.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        sc_swift.Name = "sc_swift"
        sc_swift.NTSRepositoryComboBox = Nothing
        sc_swift.NTSRepositoryItemCheck = Nothing
        sc_swift.NTSRepositoryItemMemo = Nothing
        sc_swift.NTSRepositoryItemText = Nothing
        sc_swift.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        sc_swift.OptionsFilter.AllowFilter = False
        sc_tiporid.AppearanceCell.Options.UseBackColor = True
        sc_tiporid.AppearanceCell.Options.UseTextOptions = True
        sc_tiporid.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        sc_tiporid.Caption = "Tipo RID"
        sc_tiporid.Enabled = True
        sc_tiporid.FieldName = "sc_tiporid"
        sc_tiporid.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        sc_tiporid.Name = "sc_tiporid"
        sc_tiporid.NTSRepositoryComboBox = Nothing
        sc_tiporid.NTSRepositoryItemCheck = Nothing
        sc_tiporid.NTSRepositoryItemMemo = Nothing
        sc_tiporid.NTSRepositoryItemText = Nothing
        sc_tiporid.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        sc_tiporid.OptionsFilter.AllowFilter = False
        sc_tiposeqrid.AppearanceCell.Options.UseBackColor = True
        sc_tiposeqrid.AppearanceCell.Options.UseTextOptions = True
        sc_tiposeqrid.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        sc_tiposeqrid.Caption = "Tipo scad. RID"
        sc_tiposeqrid.Enabled = True
        sc_tiposeqrid.FieldName = "sc_tiposeqrid"
        sc_tiposeqrid.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        sc_tiposeqrid.Name = "sc_tiposeqrid"
        sc_tiposeqrid.NTSRepositoryComboBox = Nothing
        sc_tiposeqrid.NTSRepositoryItemCheck = Nothing
        sc_tiposeqrid.NTSRepositoryItemMemo = Nothing
        sc_tiposeqrid.NTSRepositoryItemText = Nothing
        sc_tiposeqrid.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        sc_tiposeqrid.OptionsFilter.AllowFilter = False
        sc_dtmandrid.AppearanceCell.Options.UseBackColor = True
        sc_dtmandrid.AppearanceCell.Options.UseTextOptions = True
        sc_dtmandrid.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        sc_dtmandrid.Caption = "Rid dt iniz. mandato"
        sc_dtmandrid.Enabled = True
        sc_dtmandrid.FieldName = "sc_dtmandrid"
        sc_dtmandrid.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        sc_dtmandrid.Name = "sc_dtmandrid"
        sc_dtmandrid.NTSRepositoryComboBox = Nothing
        sc_dtmandrid.NTSRepositoryItemCheck = Nothing
        sc_dtmandrid.NTSRepositoryItemMemo = Nothing
        sc_dtmandrid.NTSRepositoryItemText = Nothing
        sc_dtmandrid.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        sc_dtmandrid.OptionsFilter.AllowFilter = False
        sc_idmandrid.AppearanceCell.Options.UseBackColor = True
        sc_idmandrid.AppearanceCell.Options.UseTextOptions = True
        sc_idmandrid.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        sc_idmandrid.Caption = "Rid ID mandato"
        sc_idmandrid.Enabled = True
        sc_idmandrid.FieldName = "sc_idmandrid"
        sc_idmandrid.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        sc_idmandrid.Name = "sc_idmandrid"
        sc_idmandrid.NTSRepositoryComboBox = Nothing
        sc_idmandrid.NTSRepositoryItemCheck = Nothing
        sc_idmandrid.NTSRepositoryItemMemo = Nothing
        sc_idmandrid.NTSRepositoryItemText = Nothing
        sc_idmandrid.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        sc_idmandrid.OptionsFilter.AllowFilter = False
        AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        ClientSize = New System.Drawing.Size(754, 396)
        Controls.Add(grRighe)
        Controls.Add(pnBottom)
        Controls.Add(pnTop)
        Controls.Add(barDockControlLeft)
        Controls.Add(barDockControlRight)
        Controls.Add(barDockControlBottom)
        Controls.Add(barDockControlTop)
        HelpButton = True
        Name = "FRMCGDIST_F"
        NTSLastControlFocussed = grRighe
        Text = "GESTIONE DISTINTA INCASSI/PAGAMENTI"
        CType(NtsBarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(pnTop, System.ComponentModel.ISupportInitialize).EndInit()
        pnTop.ResumeLayout(False)
        CType(fmRegistraz, System.ComponentModel.ISupportInitialize).EndInit()
        fmRegistraz.ResumeLayout(False)
        fmRegistraz.PerformLayout()
        CType(edDescr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(edCausale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(edCambio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(edValuta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(edDatreg.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(cbEscomp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(edNumreg.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(edEsaltro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(fmDistinta, System.ComponentModel.ISupportInitialize).EndInit()
        fmDistinta.ResumeLayout(False)
        fmDistinta.PerformLayout()
        CType(edNumdoc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(edDistNum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(edDistAnno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(edBanca.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(edOperat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(edDistData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(pnBottom, System.ComponentModel.ISupportInitialize).EndInit()
        pnBottom.ResumeLayout(False)
        pnBottom.PerformLayout()
        CType(fmControp, System.ComponentModel.ISupportInitialize).EndInit()
        fmControp.ResumeLayout(False)
        fmControp.PerformLayout()
        CType(edTotContoSpese.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(edTotContoV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(edTotContoSpeseV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(edTotConto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(edContoSpese.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(edConto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(edDiffDa.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(edDiffDaV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(edTotale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(edTotaleV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grRighe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grvRighe, System.ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

End Class
