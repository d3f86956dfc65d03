Partial Public Class FRMCGDIST
    Inherits FRM__CHIL

    Public WithEvents xx_commeca As NTSGridColumn
    Public WithEvents sc_subcommeca As NTSGridColumn
    Public WithEvents sc_numrata As NTSGridColumn
    Public WithEvents sc_fldis As NTSGridColumn
    Public WithEvents sc_flsaldato As NTSGridColumn
    Public WithEvents sc_codvalu As NTSGridColumn
    Public WithEvents xx_codvalu As NTSGridColumn
    Public WithEvents sc_cambio As NTSGridColumn
    Public WithEvents sc_cauval As NTSGridColumn
    Public WithEvents sc_tipcvs As NTSGridColumn

    Public WithEvents edDatreg As NTSTextBoxData
    Public WithEvents edNumreg As NTSTextBoxNum
    Public WithEvents lbDatreg As NTSLabel
    Public WithEvents edEsaltro As NTSTextBoxNum
    Public WithEvents lbEscomplabel As NTSLabel
    Public WithEvents cbEscomp As NTSComboBox
    Public WithEvents edCambio As NTSTextBoxNum
    Public WithEvents lbCambio As NTSLabel

    Public WithEvents fmDistinta As NTSGroupBox
    Public WithEvents edDistNum As NTSTextBoxNum
    Public WithEvents edDistAnno As NTSTextBoxNum

    Public WithEvents fmRegistraz As NTSGroupBox
    Public WithEvents lbCausale As NTSLabel
    Public WithEvents edCausale As NTSTextBoxNum
    Public WithEvents lbCausalelabel As NTSLabel
    Public WithEvents cmdDescr As NTSButton

    Public WithEvents edDescr As NTSTextBoxStr
    Public WithEvents lbDescrlabel As NTSLabel
    Public WithEvents edDiffDa As NTSTextBoxNum
    Public WithEvents edDiffDaV As NTSTextBoxNum
    Public WithEvents lbDiffDa As NTSLabel

    Public WithEvents fmControp As NTSGroupBox
    Public WithEvents lbConto As NTSLabel
    Public WithEvents edTotContoSpese As NTSTextBoxNum
    Public WithEvents edTotContoV As NTSTextBoxNum
    Public WithEvents edTotContoSpeseV As NTSTextBoxNum
    Public WithEvents edTotConto As NTSTextBoxNum
    Public WithEvents lbContoSpese As NTSLabel
    Public WithEvents lbContoSpeselabel As NTSLabel
    Public WithEvents edContoSpese As NTSTextBoxNum
    Public WithEvents lbContolabel As NTSLabel
    Public WithEvents edConto As NTSTextBoxNum
    Public WithEvents cmdCa As NTSButton
    Public WithEvents cmdContoSpeseValuta As NTSButton
    Public WithEvents cmdContoValuta As NTSButton
    Public WithEvents lbContoSpeseImp As NTSLabel
    Public WithEvents lbContoImp As NTSLabel

    Public WithEvents tlbApriDaDist As NTSBarMenuItem
    Public WithEvents tlbChiudiRegSaldo As NTSBarMenuItem

    Public WithEvents sc_cin As NTSGridColumn
    Public WithEvents sc_prefiban As NTSGridColumn
    Public WithEvents sc_iban As NTSGridColumn

    Public WithEvents lbNumdoc As NTSLabel
    Public WithEvents edNumdoc As NTSTextBoxNum

    Public WithEvents tlbStampaVideoNoSave As NTSBarMenuItem
    Public WithEvents sc_dtmandrid As NTSGridColumn
    Public WithEvents sc_swift As NTSGridColumn
    Public WithEvents sc_tiporid As NTSGridColumn
    Public WithEvents sc_tiposeqrid As NTSGridColumn
    Public WithEvents sc_idmandrid As NTSGridColumn
    Public WithEvents sc_cup As NTSGridColumn
    Public WithEvents sc_cig As NTSGridColumn
End Class
