#Region "Imports"

Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Grid

#End Region
Partial Public Class FRMCGDIST
    Inherits FRM__CHIL

#Region " Windows Form Designer generated code "

    Private Sub InitializeGridColumns()
        ' 
        ' xx_codpaga
        ' 
        Me.xx_codpaga.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_codpaga.OptionsColumn.ReadOnly = True
        Me.xx_codpaga.OptionsFilter.AllowFilter = False
        Me.xx_codpaga.Visible = True
        Me.xx_codpaga.VisibleIndex = 19
        Me.xx_codpaga.Width = 20
        ' 
        ' sc_tippaga
        ' 
        Me.sc_tippaga.AppearanceCell.BackColor = System.Drawing.Color.FromArgb((CType((235), System.Byte)), (CType((235), System.Byte)), (CType((235), System.Byte)))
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
        Me.sc_tippaga.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.sc_tippaga.OptionsColumn.ReadOnly = True
        Me.sc_tippaga.OptionsFilter.AllowFilter = False
        Me.sc_tippaga.Visible = True
        Me.sc_tippaga.VisibleIndex = 20
        Me.sc_tippaga.Width = 20
        ' 
        ' sc_descr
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
        Me.sc_descr.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.sc_descr.OptionsFilter.AllowFilter = False
        Me.sc_descr.Visible = True
        Me.sc_descr.VisibleIndex = 21
        Me.sc_descr.Width = 20
        ' 
        ' sc_dtsaldato
        ' 
        Me.sc_dtsaldato.AppearanceCell.BackColor = System.Drawing.Color.FromArgb((CType((235), System.Byte)), (CType((235), System.Byte)), (CType((235), System.Byte)))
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
        Me.sc_dtsaldato.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.sc_dtsaldato.OptionsColumn.ReadOnly = True
        Me.sc_dtsaldato.OptionsFilter.AllowFilter = False
        Me.sc_dtsaldato.Visible = True
        Me.sc_dtsaldato.VisibleIndex = 22
        Me.sc_dtsaldato.Width = 20
        ' 
        ' sc_rgsaldato
        ' 
        Me.sc_rgsaldato.AppearanceCell.BackColor = System.Drawing.Color.FromArgb((CType((235), System.Byte)), (CType((235), System.Byte)), (CType((235), System.Byte)))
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
        Me.sc_rgsaldato.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.sc_rgsaldato.OptionsColumn.ReadOnly = True
        Me.sc_rgsaldato.OptionsFilter.AllowFilter = False
        Me.sc_rgsaldato.Visible = True
        Me.sc_rgsaldato.VisibleIndex = 23
        Me.sc_rgsaldato.Width = 20
        ' 
        ' sc_insolu
        ' 
        Me.sc_insolu.AppearanceCell.BackColor = System.Drawing.Color.FromArgb((CType((235), System.Byte)), (CType((235), System.Byte)), (CType((235), System.Byte)))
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
        Me.sc_insolu.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.sc_insolu.OptionsColumn.ReadOnly = True
        Me.sc_insolu.OptionsFilter.AllowFilter = False
        Me.sc_insolu.Visible = True
        Me.sc_insolu.VisibleIndex = 24
        Me.sc_insolu.Width = 100
        ' 
        ' sc_darave
        ' 
        Me.sc_darave.AppearanceCell.BackColor = System.Drawing.Color.FromArgb((CType((235), System.Byte)), (CType((235), System.Byte)), (CType((235), System.Byte)))
        Me.sc_darave.AppearanceCell.Options.UseBackColor = True
        Me.sc_darave.AppearanceCell.Options.UseTextOptions = True
        Me.sc_darave.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.sc_darave.Caption = "Dare/Avere"
        Me.sc_darave.Enabled = False
        Me.sc_darave.FieldName = "sc_darave"
        Me.sc_darave.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.sc_darave.Name = "sc_darave"
        Me.sc_darave.NTSRepositoryComboBox = Nothing
        Me.sc_darave.NTSRepositoryItemCheck = Nothing
        Me.sc_darave.NTSRepositoryItemMemo = Nothing
        Me.sc_darave.NTSRepositoryItemText = Nothing
        Me.sc_darave.OptionsColumn.AllowEdit = False
        Me.sc_darave.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.sc_darave.OptionsColumn.ReadOnly = True
        Me.sc_darave.OptionsFilter.AllowFilter = False
        Me.sc_darave.Visible = True
        Me.sc_darave.VisibleIndex = 25
        Me.sc_darave.Width = 100
        ' 
        ' sc_datreg
        ' 
        Me.sc_datreg.AppearanceCell.BackColor = System.Drawing.Color.FromArgb((CType((224), System.Byte)), (CType((224), System.Byte)), (CType((224), System.Byte)))
        Me.sc_datreg.AppearanceCell.Options.UseBackColor = True
        Me.sc_datreg.AppearanceCell.Options.UseTextOptions = True
        Me.sc_datreg.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.sc_datreg.Caption = "Data reg."
        Me.sc_datreg.Enabled = False
        Me.sc_datreg.FieldName = "sc_datreg"
        Me.sc_datreg.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.sc_datreg.Name = "sc_datreg"
        Me.sc_datreg.NTSRepositoryComboBox = Nothing
        Me.sc_datreg.NTSRepositoryItemCheck = Nothing
        Me.sc_datreg.NTSRepositoryItemMemo = Nothing
        Me.sc_datreg.NTSRepositoryItemText = Nothing
        Me.sc_datreg.OptionsColumn.AllowEdit = False
        Me.sc_datreg.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.sc_datreg.OptionsColumn.ReadOnly = True
        Me.sc_datreg.OptionsFilter.AllowFilter = False
        Me.sc_datreg.Visible = True
        Me.sc_datreg.VisibleIndex = 26
        Me.sc_datreg.Width = 100
        ' 
        ' sc_numreg
        ' 
        Me.sc_numreg.AppearanceCell.BackColor = System.Drawing.Color.FromArgb((CType((224), System.Byte)), (CType((224), System.Byte)), (CType((224), System.Byte)))
        Me.sc_numreg.AppearanceCell.Options.UseBackColor = True
        Me.sc_numreg.AppearanceCell.Options.UseTextOptions = True
        Me.sc_numreg.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.sc_numreg.Caption = "Num. reg."
        Me.sc_numreg.Enabled = False
        Me.sc_numreg.FieldName = "sc_numreg"
        Me.sc_numreg.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.sc_numreg.Name = "sc_numreg"
        Me.sc_numreg.NTSRepositoryComboBox = Nothing
        Me.sc_numreg.NTSRepositoryItemCheck = Nothing
        Me.sc_numreg.NTSRepositoryItemMemo = Nothing
        Me.sc_numreg.NTSRepositoryItemText = Nothing
        Me.sc_numreg.OptionsColumn.AllowEdit = False
        Me.sc_numreg.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.sc_numreg.OptionsColumn.ReadOnly = True
        Me.sc_numreg.OptionsFilter.AllowFilter = False
        Me.sc_numreg.Visible = True
        Me.sc_numreg.VisibleIndex = 27
        Me.sc_numreg.Width = 100
        ' 
        ' sc_datdoc
        ' 
        Me.sc_datdoc.AppearanceCell.BackColor = System.Drawing.Color.FromArgb((CType((224), System.Byte)), (CType((224), System.Byte)), (CType((224), System.Byte)))
        Me.sc_datdoc.AppearanceCell.Options.UseBackColor = True
        Me.sc_datdoc.AppearanceCell.Options.UseTextOptions = True
        Me.sc_datdoc.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.sc_datdoc.Caption = "Data docum."
        Me.sc_datdoc.Enabled = False
        Me.sc_datdoc.FieldName = "sc_datdoc"
        Me.sc_datdoc.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.sc_datdoc.Name = "sc_datdoc"
        Me.sc_datdoc.NTSRepositoryComboBox = Nothing
        Me.sc_datdoc.NTSRepositoryItemCheck = Nothing
        Me.sc_datdoc.NTSRepositoryItemMemo = Nothing
        Me.sc_datdoc.NTSRepositoryItemText = Nothing
        Me.sc_datdoc.OptionsColumn.AllowEdit = False
        Me.sc_datdoc.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.sc_datdoc.OptionsColumn.ReadOnly = True
        Me.sc_datdoc.OptionsFilter.AllowFilter = False
        Me.sc_datdoc.Visible = True
        Me.sc_datdoc.VisibleIndex = 28
        Me.sc_datdoc.Width = 100
        ' 
        ' sc_alfdoc
        ' 
        Me.sc_alfdoc.AppearanceCell.BackColor = System.Drawing.Color.FromArgb((CType((224), System.Byte)), (CType((224), System.Byte)), (CType((224), System.Byte)))
        Me.sc_alfdoc.AppearanceCell.Options.UseBackColor = True
        Me.sc_alfdoc.AppearanceCell.Options.UseTextOptions = True
        Me.sc_alfdoc.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.sc_alfdoc.Caption = "Serie docum."
        Me.sc_alfdoc.Enabled = False
        Me.sc_alfdoc.FieldName = "sc_alfdoc"
        Me.sc_alfdoc.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.sc_alfdoc.Name = "sc_alfdoc"
        Me.sc_alfdoc.NTSRepositoryComboBox = Nothing
        Me.sc_alfdoc.NTSRepositoryItemCheck = Nothing
        Me.sc_alfdoc.NTSRepositoryItemMemo = Nothing
        Me.sc_alfdoc.NTSRepositoryItemText = Nothing
        Me.sc_alfdoc.OptionsColumn.AllowEdit = False
        Me.sc_alfdoc.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.sc_alfdoc.OptionsColumn.ReadOnly = True
        Me.sc_alfdoc.OptionsFilter.AllowFilter = False
        Me.sc_alfdoc.Visible = True
        Me.sc_alfdoc.VisibleIndex = 29
        Me.sc_alfdoc.Width = 100
        ' 
        ' sc_numdoc
        ' 
        Me.sc_numdoc.AppearanceCell.BackColor = System.Drawing.Color.FromArgb((CType((224), System.Byte)), (CType((224), System.Byte)), (CType((224), System.Byte)))
        Me.sc_numdoc.AppearanceCell.Options.UseBackColor = True
        Me.sc_numdoc.AppearanceCell.Options.UseTextOptions = True
        Me.sc_numdoc.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.sc_numdoc.Caption = "Num. docum."
        Me.sc_numdoc.Enabled = False
        Me.sc_numdoc.FieldName = "sc_numdoc"
        Me.sc_numdoc.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.sc_numdoc.Name = "sc_numdoc"
        Me.sc_numdoc.NTSRepositoryComboBox = Nothing
        Me.sc_numdoc.NTSRepositoryItemCheck = Nothing
        Me.sc_numdoc.NTSRepositoryItemMemo = Nothing
        Me.sc_numdoc.NTSRepositoryItemText = Nothing
        Me.sc_numdoc.OptionsColumn.AllowEdit = False
        Me.sc_numdoc.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.sc_numdoc.OptionsColumn.ReadOnly = True
        Me.sc_numdoc.OptionsFilter.AllowFilter = False
        Me.sc_numdoc.Visible = True
        Me.sc_numdoc.VisibleIndex = 30
        Me.sc_numdoc.Width = 100
        ' 
        ' sc_commeca
        ' 
        Me.sc_commeca.AppearanceCell.Options.UseBackColor = True
        Me.sc_commeca.AppearanceCell.Options.UseTextOptions = True
        Me.sc_commeca.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.sc_commeca.Caption = "Commessa"
        Me.sc_commeca.Enabled = False
        Me.sc_commeca.FieldName = "sc_commeca"
        Me.sc_commeca.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.sc_commeca.Name = "sc_commeca"
        Me.sc_commeca.NTSRepositoryComboBox = Nothing
        Me.sc_commeca.NTSRepositoryItemCheck = Nothing
        Me.sc_commeca.NTSRepositoryItemMemo = Nothing
        Me.sc_commeca.NTSRepositoryItemText = Nothing
        Me.sc_commeca.OptionsColumn.AllowEdit = False
        Me.sc_commeca.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.sc_commeca.OptionsColumn.ReadOnly = True
        Me.sc_commeca.OptionsFilter.AllowFilter = False
        Me.sc_commeca.Visible = True
        Me.sc_commeca.VisibleIndex = 31
        Me.sc_commeca.Width = 20
        ' 
        ' xx_commeca
        ' 
        Me.xx_commeca.AppearanceCell.BackColor = System.Drawing.Color.FromArgb((CType((224), System.Byte)), (CType((224), System.Byte)), (CType((224), System.Byte)))
        Me.xx_commeca.AppearanceCell.Options.UseBackColor = True
        Me.xx_commeca.AppearanceCell.Options.UseTextOptions = True
        Me.xx_commeca.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_commeca.Caption = "Descr. Commessa"
        Me.xx_commeca.Enabled = False
        Me.xx_commeca.FieldName = "xx_commeca"
        Me.xx_commeca.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_commeca.Name = "xx_commeca"
        Me.xx_commeca.NTSRepositoryComboBox = Nothing
        Me.xx_commeca.NTSRepositoryItemCheck = Nothing
        Me.xx_commeca.NTSRepositoryItemMemo = Nothing
        Me.xx_commeca.NTSRepositoryItemText = Nothing
        Me.xx_commeca.OptionsColumn.AllowEdit = False
        Me.xx_commeca.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_commeca.OptionsColumn.ReadOnly = True
        Me.xx_commeca.OptionsFilter.AllowFilter = False
        Me.xx_commeca.Visible = True
        Me.xx_commeca.VisibleIndex = 32
        Me.xx_commeca.Width = 20
        ' 
        ' sc_subcommeca
        ' 
        Me.sc_subcommeca.AppearanceCell.Options.UseBackColor = True
        Me.sc_subcommeca.AppearanceCell.Options.UseTextOptions = True
        Me.sc_subcommeca.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.sc_subcommeca.Caption = "Sub Comm."
        Me.sc_subcommeca.Enabled = False
        Me.sc_subcommeca.FieldName = "sc_subcommeca"
        Me.sc_subcommeca.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.sc_subcommeca.Name = "sc_subcommeca"
        Me.sc_subcommeca.NTSRepositoryComboBox = Nothing
        Me.sc_subcommeca.NTSRepositoryItemCheck = Nothing
        Me.sc_subcommeca.NTSRepositoryItemMemo = Nothing
        Me.sc_subcommeca.NTSRepositoryItemText = Nothing
        Me.sc_subcommeca.OptionsColumn.AllowEdit = False
        Me.sc_subcommeca.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.sc_subcommeca.OptionsColumn.ReadOnly = True
        Me.sc_subcommeca.OptionsFilter.AllowFilter = False
        Me.sc_subcommeca.Visible = True
        Me.sc_subcommeca.VisibleIndex = 33
        Me.sc_subcommeca.Width = 100
        ' 
        ' sc_numrata
        ' 
        Me.sc_numrata.AppearanceCell.BackColor = System.Drawing.Color.FromArgb((CType((224), System.Byte)), (CType((224), System.Byte)), (CType((224), System.Byte)))
        Me.sc_numrata.AppearanceCell.Options.UseBackColor = True
        Me.sc_numrata.AppearanceCell.Options.UseTextOptions = True
        Me.sc_numrata.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.sc_numrata.Caption = "Num. rata"
        Me.sc_numrata.Enabled = False
        Me.sc_numrata.FieldName = "sc_numrata"
        Me.sc_numrata.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.sc_numrata.Name = "sc_numrata"
        Me.sc_numrata.NTSRepositoryComboBox = Nothing
        Me.sc_numrata.NTSRepositoryItemCheck = Nothing
        Me.sc_numrata.NTSRepositoryItemMemo = Nothing
        Me.sc_numrata.NTSRepositoryItemText = Nothing
        Me.sc_numrata.OptionsColumn.AllowEdit = False
        Me.sc_numrata.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.sc_numrata.OptionsColumn.ReadOnly = True
        Me.sc_numrata.OptionsFilter.AllowFilter = False
        Me.sc_numrata.Visible = True
        Me.sc_numrata.VisibleIndex = 34
        Me.sc_numrata.Width = 20
        ' 
        ' sc_codvalu
        ' 
        Me.sc_codvalu.AppearanceCell.Options.UseBackColor = True
        Me.sc_codvalu.AppearanceCell.Options.UseTextOptions = True
        Me.sc_codvalu.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.sc_codvalu.Caption = "Valuta"
        Me.sc_codvalu.Enabled = False
        Me.sc_codvalu.FieldName = "sc_codvalu"
        Me.sc_codvalu.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.sc_codvalu.Name = "sc_codvalu"
        Me.sc_codvalu.NTSRepositoryComboBox = Nothing
        Me.sc_codvalu.NTSRepositoryItemCheck = Nothing
        Me.sc_codvalu.NTSRepositoryItemMemo = Nothing
        Me.sc_codvalu.NTSRepositoryItemText = Nothing
        Me.sc_codvalu.OptionsColumn.AllowEdit = False
        Me.sc_codvalu.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.sc_codvalu.OptionsColumn.ReadOnly = True
        Me.sc_codvalu.OptionsFilter.AllowFilter = False
        Me.sc_codvalu.Visible = True
        Me.sc_codvalu.VisibleIndex = 35
        ' 
        ' xx_codvalu
        ' 
        Me.xx_codvalu.AppearanceCell.Options.UseBackColor = True
        Me.xx_codvalu.AppearanceCell.Options.UseTextOptions = True
        Me.xx_codvalu.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.xx_codvalu.Caption = "Descr. valuta"
        Me.xx_codvalu.Enabled = False
        Me.xx_codvalu.FieldName = "xx_codvalu"
        Me.xx_codvalu.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.xx_codvalu.Name = "xx_codvalu"
        Me.xx_codvalu.NTSRepositoryComboBox = Nothing
        Me.xx_codvalu.NTSRepositoryItemCheck = Nothing
        Me.xx_codvalu.NTSRepositoryItemMemo = Nothing
        Me.xx_codvalu.NTSRepositoryItemText = Nothing
        Me.xx_codvalu.OptionsColumn.AllowEdit = False
        Me.xx_codvalu.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.xx_codvalu.OptionsColumn.ReadOnly = True
        Me.xx_codvalu.OptionsFilter.AllowFilter = False
        Me.xx_codvalu.Visible = True
        Me.xx_codvalu.VisibleIndex = 36
        ' 
        ' sc_cambio
        ' 
        Me.sc_cambio.AppearanceCell.Options.UseBackColor = True
        Me.sc_cambio.AppearanceCell.Options.UseTextOptions = True
        Me.sc_cambio.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.sc_cambio.Caption = "Cambio"
        Me.sc_cambio.Enabled = False
        Me.sc_cambio.FieldName = "sc_cambio"
        Me.sc_cambio.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.sc_cambio.Name = "sc_cambio"
        Me.sc_cambio.NTSRepositoryComboBox = Nothing
        Me.sc_cambio.NTSRepositoryItemCheck = Nothing
        Me.sc_cambio.NTSRepositoryItemMemo = Nothing
        Me.sc_cambio.NTSRepositoryItemText = Nothing
        Me.sc_cambio.OptionsColumn.AllowEdit = False
        Me.sc_cambio.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.sc_cambio.OptionsColumn.ReadOnly = True
        Me.sc_cambio.OptionsFilter.AllowFilter = False
        Me.sc_cambio.Visible = True
        Me.sc_cambio.VisibleIndex = 37
        ' 
        ' sc_cauval
        ' 
        Me.sc_cauval.AppearanceCell.Options.UseBackColor = True
        Me.sc_cauval.AppearanceCell.Options.UseTextOptions = True
        Me.sc_cauval.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.sc_cauval.Caption = "Causale valut."
        Me.sc_cauval.Enabled = True
        Me.sc_cauval.FieldName = "sc_cauval"
        Me.sc_cauval.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.sc_cauval.Name = "sc_cauval"
        Me.sc_cauval.NTSRepositoryComboBox = Nothing
        Me.sc_cauval.NTSRepositoryItemCheck = Nothing
        Me.sc_cauval.NTSRepositoryItemMemo = Nothing
        Me.sc_cauval.NTSRepositoryItemText = Nothing
        Me.sc_cauval.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.sc_cauval.OptionsFilter.AllowFilter = False
        Me.sc_cauval.Visible = True
        Me.sc_cauval.VisibleIndex = 38
        ' 
        ' sc_tipcvs
        ' 
        Me.sc_tipcvs.AppearanceCell.Options.UseBackColor = True
        Me.sc_tipcvs.AppearanceCell.Options.UseTextOptions = True
        Me.sc_tipcvs.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.sc_tipcvs.Caption = "Tipo CVS"
        Me.sc_tipcvs.Enabled = True
        Me.sc_tipcvs.FieldName = "sc_tipcvs"
        Me.sc_tipcvs.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.sc_tipcvs.Name = "sc_tipcvs"
        Me.sc_tipcvs.NTSRepositoryComboBox = Nothing
        Me.sc_tipcvs.NTSRepositoryItemCheck = Nothing
        Me.sc_tipcvs.NTSRepositoryItemMemo = Nothing
        Me.sc_tipcvs.NTSRepositoryItemText = Nothing
        Me.sc_tipcvs.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.sc_tipcvs.OptionsFilter.AllowFilter = False
        Me.sc_tipcvs.Visible = True
        Me.sc_tipcvs.VisibleIndex = 39
        ' 
        ' sc_prefiban
        ' 
        Me.sc_prefiban.AppearanceCell.Options.UseBackColor = True
        Me.sc_prefiban.AppearanceCell.Options.UseTextOptions = True
        Me.sc_prefiban.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.sc_prefiban.Caption = "Pref. IBAN italia"
        Me.sc_prefiban.Enabled = True
        Me.sc_prefiban.FieldName = "sc_prefiban"
        Me.sc_prefiban.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.sc_prefiban.Name = "sc_prefiban"
        Me.sc_prefiban.NTSRepositoryComboBox = Nothing
        Me.sc_prefiban.NTSRepositoryItemCheck = Nothing
        Me.sc_prefiban.NTSRepositoryItemMemo = Nothing
        Me.sc_prefiban.NTSRepositoryItemText = Nothing
        Me.sc_prefiban.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.sc_prefiban.OptionsFilter.AllowFilter = False
        Me.sc_prefiban.Visible = True
        Me.sc_prefiban.VisibleIndex = 40
        ' 
        ' sc_iban
        ' 
        Me.sc_iban.AppearanceCell.Options.UseBackColor = True
        Me.sc_iban.AppearanceCell.Options.UseTextOptions = True
        Me.sc_iban.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.sc_iban.Caption = "IBAN estero"
        Me.sc_iban.Enabled = True
        Me.sc_iban.FieldName = "sc_iban"
        Me.sc_iban.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.sc_iban.Name = "sc_iban"
        Me.sc_iban.NTSRepositoryComboBox = Nothing
        Me.sc_iban.NTSRepositoryItemCheck = Nothing
        Me.sc_iban.NTSRepositoryItemMemo = Nothing
        Me.sc_iban.NTSRepositoryItemText = Nothing
        Me.sc_iban.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.sc_iban.OptionsFilter.AllowFilter = False
        Me.sc_iban.Visible = True
        Me.sc_iban.VisibleIndex = 41
        ' 
        ' sc_swift
        ' 
        Me.sc_swift.AppearanceCell.Options.UseBackColor = True
        Me.sc_swift.AppearanceCell.Options.UseTextOptions = True
        Me.sc_swift.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.sc_swift.Caption = "Cod. BIC/SWIFT"
        Me.sc_swift.Enabled = True
        Me.sc_swift.FieldName = "sc_swift"
        Me.sc_swift.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.sc_swift.Name = "sc_swift"
        Me.sc_swift.NTSRepositoryComboBox = Nothing
        Me.sc_swift.NTSRepositoryItemCheck = Nothing
        Me.sc_swift.NTSRepositoryItemMemo = Nothing
        Me.sc_swift.NTSRepositoryItemText = Nothing
        Me.sc_swift.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.sc_swift.OptionsFilter.AllowFilter = False
        ' 
        ' sc_tiporid
        ' 
        Me.sc_tiporid.AppearanceCell.Options.UseBackColor = True
        Me.sc_tiporid.AppearanceCell.Options.UseTextOptions = True
        Me.sc_tiporid.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.sc_tiporid.Caption = "Tipo RID"
        Me.sc_tiporid.Enabled = True
        Me.sc_tiporid.FieldName = "sc_tiporid"
        Me.sc_tiporid.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.sc_tiporid.Name = "sc_tiporid"
        Me.sc_tiporid.NTSRepositoryComboBox = Nothing
        Me.sc_tiporid.NTSRepositoryItemCheck = Nothing
        Me.sc_tiporid.NTSRepositoryItemMemo = Nothing
        Me.sc_tiporid.NTSRepositoryItemText = Nothing
        Me.sc_tiporid.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.sc_tiporid.OptionsFilter.AllowFilter = False
        ' 
        ' sc_tiposeqrid
        ' 
        Me.sc_tiposeqrid.AppearanceCell.Options.UseBackColor = True
        Me.sc_tiposeqrid.AppearanceCell.Options.UseTextOptions = True
        Me.sc_tiposeqrid.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.sc_tiposeqrid.Caption = "Tipo scad. RID"
        Me.sc_tiposeqrid.Enabled = True
        Me.sc_tiposeqrid.FieldName = "sc_tiposeqrid"
    End Sub
#End Region
End Class
