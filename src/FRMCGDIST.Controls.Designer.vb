Imports System.Runtime.CompilerServices
Imports System.ComponentModel.Design



Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils


Partial Public Class FRMCGDIST
    Inherits SytaVan.FRM__CHIL

	Public WithEvents tlbImpostaStampante As SytaVan.NTSBarButtonItem
	Public WithEvents tlbApri As SytaVan.NTSBarButtonItem
	Public WithEvents tlbRecordNuovo As SytaVan.NTSBarButtonItem
	Public WithEvents tlbRecordSalva As SytaVan.NTSBarButtonItem
	Public WithEvents tlbRecordRipristina As SytaVan.NTSBarButtonItem
	Public WithEvents tlbRecordDividi As SytaVan.NTSBarButtonItem
	Public WithEvents tlbIntegr As SytaVan.NTSBarButtonItem
    Public WithEvents tlbCambioDitta As SytaVan.NTSBarMenuItem
    Public WithEvents tlbDatiDitta As SytaVan.NTSBarMenuItem
	Public WithEvents pnBottom As SytaVan.NTSPanel
    Public WithEvents pnTop As SytaVan.NTSPanel
	Public WithEvents cmdSelectAll As SytaVan.NTSButton
	Public WithEvents tlbStampaEffetti As SytaVan.NTSBarMenuItem
    Public WithEvents tlbGenBonif As SytaVan.NTSBarMenuItem
    Public WithEvents tlbGenMav As SytaVan.NTSBarMenuItem
    Public WithEvents tlbGenRid As SytaVan.NTSBarMenuItem
	Public WithEvents cmdGenAbi As SytaVan.NTSButton
	Public WithEvents lbTotali As SytaVan.NTSLabel
	Public WithEvents edTotale As SytaVan.NTSTextBoxNum
	Public WithEvents edTotaleV As SytaVan.NTSTextBoxNum
	Public WithEvents lbDistData As SytaVan.NTSLabel
	Public WithEvents edBanca As SytaVan.NTSTextBoxNum
	Public WithEvents lbBancalabel As SytaVan.NTSLabel
	Public WithEvents edOperat As SytaVan.NTSTextBoxStr
	Public WithEvents lbOperat As SytaVan.NTSLabel
	Public WithEvents lbBanca As SytaVan.NTSLabel
	Public WithEvents lbValuta As SytaVan.NTSLabel
	Public WithEvents edValuta As SytaVan.NTSTextBoxNum
	Public WithEvents lbValutalabel As SytaVan.NTSLabel
	Public WithEvents edDistData As SytaVan.NTSTextBoxData
	Public WithEvents lbAnnodist As SytaVan.NTSLabel
	Public WithEvents lbDistinta As SytaVan.NTSLabel
	Public WithEvents grRighe As SytaVan.NTSGrid
	Public WithEvents grvRighe As SytaVan.NTSGridView
	Public WithEvents sc_conto As SytaVan.NTSGridColumn
	Public WithEvents xx_conto As SytaVan.NTSGridColumn
	Public WithEvents sc_annpar As SytaVan.NTSGridColumn
	Public WithEvents sc_alfpar As SytaVan.NTSGridColumn
	Public WithEvents sc_numpar As SytaVan.NTSGridColumn
	Public WithEvents sc_datsca As SytaVan.NTSGridColumn
	Public WithEvents sc_impvalda As SytaVan.NTSGridColumn
	Public WithEvents sc_importoda As SytaVan.NTSGridColumn
	Public WithEvents sc_codpaga As SytaVan.NTSGridColumn
	Public WithEvents xx_codpaga As SytaVan.NTSGridColumn
	Public WithEvents sc_tippaga As SytaVan.NTSGridColumn
	Public WithEvents sc_descr As SytaVan.NTSGridColumn
	Public WithEvents sc_dtsaldato As SytaVan.NTSGridColumn
	Public WithEvents sc_rgsaldato As SytaVan.NTSGridColumn
	Public WithEvents sc_insolu As SytaVan.NTSGridColumn
	Public WithEvents sc_abi As SytaVan.NTSGridColumn
	Public WithEvents sc_cab As SytaVan.NTSGridColumn
	Public WithEvents sc_banc1 As SytaVan.NTSGridColumn
	Public WithEvents sc_banc2 As SytaVan.NTSGridColumn
    Public WithEvents sc_numcc As SytaVan.NTSGridColumn
	Public WithEvents sc_controp As SytaVan.NTSGridColumn
	Public WithEvents xx_controp As SytaVan.NTSGridColumn
	Public WithEvents sc_darave As SytaVan.NTSGridColumn
	Public WithEvents sc_datreg As SytaVan.NTSGridColumn
	Public WithEvents sc_numreg As SytaVan.NTSGridColumn
	Public WithEvents sc_datdoc As SytaVan.NTSGridColumn
	Public WithEvents sc_alfdoc As SytaVan.NTSGridColumn
	Public WithEvents sc_numdoc As SytaVan.NTSGridColumn
	Public WithEvents sc_commeca As SytaVan.NTSGridColumn

End Class
