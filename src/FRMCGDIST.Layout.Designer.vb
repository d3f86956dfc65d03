Imports SytaVan.CLN__STD
Imports System.Data.SqlClient

Partial Class FRMCGDIST
    Inherits SytaVan.FRM__CHIL

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form. 
    'Non modificarla nell'editor del codice.
    Private Sub InitializeLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRMCGDIST))
        Me.sc_tiposeqrid.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.sc_tiposeqrid.Name = "sc_tiposeqrid"
        Me.sc_tiposeqrid.NTSRepositoryComboBox = Nothing
        Me.sc_tiposeqrid.NTSRepositoryItemCheck = Nothing
        Me.sc_tiposeqrid.NTSRepositoryItemMemo = Nothing
        Me.sc_tiposeqrid.NTSRepositoryItemText = Nothing
        Me.sc_tiposeqrid.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.sc_tiposeqrid.OptionsFilter.AllowFilter = False
        Me.sc_dtmandrid.AppearanceCell.Options.UseBackColor = True
        Me.sc_dtmandrid.AppearanceCell.Options.UseTextOptions = True
        Me.sc_dtmandrid.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.sc_dtmandrid.Caption = "Rid dt iniz. mandato"
        Me.sc_dtmandrid.Enabled = True
        Me.sc_dtmandrid.FieldName = "sc_dtmandrid"
        Me.sc_dtmandrid.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.sc_dtmandrid.Name = "sc_dtmandrid"
        Me.sc_dtmandrid.NTSRepositoryComboBox = Nothing
        Me.sc_dtmandrid.NTSRepositoryItemCheck = Nothing
        Me.sc_dtmandrid.NTSRepositoryItemMemo = Nothing
        Me.sc_dtmandrid.NTSRepositoryItemText = Nothing
        Me.sc_dtmandrid.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.sc_dtmandrid.OptionsFilter.AllowFilter = False
        Me.sc_idmandrid.AppearanceCell.Options.UseBackColor = True
        Me.sc_idmandrid.AppearanceCell.Options.UseTextOptions = True
        Me.sc_idmandrid.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.sc_idmandrid.Caption = "Rid ID mandato"
        Me.sc_idmandrid.Enabled = True
        Me.sc_idmandrid.FieldName = "sc_idmandrid"
        Me.sc_idmandrid.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.sc_idmandrid.Name = "sc_idmandrid"
        Me.sc_idmandrid.NTSRepositoryComboBox = Nothing
        Me.sc_idmandrid.NTSRepositoryItemCheck = Nothing
        Me.sc_idmandrid.NTSRepositoryItemMemo = Nothing
        Me.sc_idmandrid.NTSRepositoryItemText = Nothing
        Me.sc_idmandrid.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.sc_idmandrid.OptionsFilter.AllowFilter = False
        Me.sc_cup.AppearanceCell.Options.UseBackColor = True
        Me.sc_cup.AppearanceCell.Options.UseTextOptions = True
        Me.sc_cup.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.sc_cup.Caption = "Cup"
        Me.sc_cup.Enabled = True
        Me.sc_cup.FieldName = "sc_cup"
        Me.sc_cup.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.sc_cup.Name = "sc_cup"
        Me.sc_cup.NTSRepositoryComboBox = Nothing
        Me.sc_cup.NTSRepositoryItemCheck = Nothing
        Me.sc_cup.NTSRepositoryItemMemo = Nothing
        Me.sc_cup.NTSRepositoryItemText = Nothing
        Me.sc_cup.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.sc_cup.OptionsFilter.AllowFilter = False
        Me.sc_cig.AppearanceCell.Options.UseBackColor = True
        Me.sc_cig.AppearanceCell.Options.UseTextOptions = True
        Me.sc_cig.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.sc_cig.Caption = "Cig"
        Me.sc_cig.Enabled = True
        Me.sc_cig.FieldName = "sc_cig"
        Me.sc_cig.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.sc_cig.Name = "sc_cig"
        Me.sc_cig.NTSRepositoryComboBox = Nothing
        Me.sc_cig.NTSRepositoryItemCheck = Nothing
        Me.sc_cig.NTSRepositoryItemMemo = Nothing
        Me.sc_cig.NTSRepositoryItemText = Nothing
        Me.sc_cig.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.sc_cig.OptionsFilter.AllowFilter = False
        Me.sc_riferimpa.AppearanceCell.Options.UseBackColor = True
        Me.sc_riferimpa.AppearanceCell.Options.UseTextOptions = True
        Me.sc_riferimpa.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.sc_riferimpa.Caption = "Riferim. ordine pubblica amm."
        Me.sc_riferimpa.Enabled = True
        Me.sc_riferimpa.FieldName = "sc_riferimpa"
        Me.sc_riferimpa.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.sc_riferimpa.Name = "sc_riferimpa"
        Me.sc_riferimpa.NTSRepositoryComboBox = Nothing
        Me.sc_riferimpa.NTSRepositoryItemCheck = Nothing
        Me.sc_riferimpa.NTSRepositoryItemMemo = Nothing
        Me.sc_riferimpa.NTSRepositoryItemText = Nothing
        Me.sc_riferimpa.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        Me.sc_riferimpa.OptionsFilter.AllowFilter = False
        Me.cmdDeselectAll.Image = CType(resources.GetObject("cmdDeselectAll.Image"), System.Drawing.Image)
        Me.cmdDeselectAll.ImageText = ""
        Me.cmdDeselectAll.Location = New System.Drawing.Point(44, 87)
        Me.cmdDeselectAll.Name = "cmdDeselectAll"
        Me.cmdDeselectAll.NTSContextMenu = Nothing
        Me.cmdDeselectAll.Size = New System.Drawing.Size(26, 20)
        Me.cmdDeselectAll.TabIndex = 30
        Me.cmdDeselectAll.ToolTip = "Deseleziona tutte le righe"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(760, 507)
        Me.Controls.Add(Me.grRighe)
        Me.Controls.Add(Me.pnBottom)
        Me.Controls.Add(Me.pnTop)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.HelpButton = True
        Me.Name = "FRMCGDIST"
        Me.NTSLastControlFocussed = Me.grRighe
        Me.Text = "GESTIONE DISTINTA INCASSI/PAGAMENTI"
        CType(Me.dttSmartArt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NtsBarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnTop.ResumeLayout(False)
        CType(Me.fmRegistraz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmRegistraz.ResumeLayout(False)
        Me.fmRegistraz.PerformLayout()
        CType(Me.edDescr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edCausale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edCambio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edValuta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edDatreg.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbEscomp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edNumreg.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edEsaltro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmDistinta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmDistinta.ResumeLayout(False)
        Me.fmDistinta.PerformLayout()
        CType(Me.edNumdoc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edDistNum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edDistAnno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edBanca.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edOperat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edDistData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnBottom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnBottom.ResumeLayout(False)
        Me.pnBottom.PerformLayout()
        CType(Me.fmControp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmControp.ResumeLayout(False)
        Me.fmControp.PerformLayout()
        CType(Me.edTotContoSpese.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edTotContoV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edTotContoSpeseV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edTotConto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edContoSpese.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edConto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edDiffDa.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edDiffDaV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edTotale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edTotaleV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grRighe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvRighe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
