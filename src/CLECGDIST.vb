''' <summary>
''' Entity of the collection/payment slips: loads the due items of a new slip or of a saved
''' registration, numbers slips and registrations, splits and restores rows, saves and deletes the
''' registration. The bank files are in CLECGDIST.Files.vb.
''' </summary>
Partial Public Class CLECGDIST

  ''' <summary>Messages to the form: "CALCOLATOT" when the selected rows or their amounts change.</summary>
  Public Event RemoteEvent(ByVal sender As Object, ByRef e As NTSEventArgs)

  Public oMenu As CLE__MENU
  Public strDitta As String
  Public oDb As CLDBO__DISTINTE

#Region " Options (read by the screen in Load) "
  Public bGestabp As Boolean
  Public bUsaDataValBon As Boolean
  Public bOldPrefixBonif As Boolean
  Public bRidCodCLieDeb As Boolean
  Public bGestMav As Boolean
  Public bGestMavExt As Boolean
  Public bGestRid As Boolean
  Public bOldPrefixRiba As Boolean
  Public bPrefissaFileAbiConDitta As Boolean
  Public bRaggruppaBonificiForn As Boolean
  Public bDataScadInDataValBenef As Boolean
  Public bRiferimFattureInCG As Boolean
  Public bRidCodClieDebTurnoDest As Boolean
  Public bStampaRiferimentiFatture As Boolean
  Public strPathFileAbi As String = ""
  ''' <summary>Instance ids of the analytic allocation's temporary tables (licensed module only).</summary>
  Public lIIttproesec As Integer
  Public lIItttasks As Integer
  ''' <summary>Second analytic allocation module: not licensed here.</summary>
  Public bCa2 As Boolean = False
#End Region

#Region " State of the slip "
  Public bNew As Boolean
  Public bOpen As Boolean
  Public bInApri As Boolean
  Public bHasChanged As Boolean
  Public bConfnumpro As Boolean
  Public strDatreg As String = ""
  Public lNumreg As Integer
  Public nEscompCorr As Integer
  Public strPnint As String = "N"
  Public nCausale As Integer
  Public dCambio As Decimal
  Public nValuta As Integer
  ''' <summary>Payment type of the slip, "1" Tratta .. "5" Accr.Bancario.</summary>
  Public strDistTipo As String = ""
  Public nDistAnno As Integer
  Public lDistNum As Integer
  ''' <summary>Side of the slip's due items: "A" collections, "D" payments.</summary>
  Public strTipoScadenze As String = ""
  Public nCodBanc As Integer
  Public strDatiniAcc As String = ""
  Public strDatfinAcc As String = ""
  ''' <summary>Value dates of the account and expense account lines (InputDate), "" for none.</summary>
  Public strDatvalConto As String = ""
  Public strDatvalSpese As String = ""
  Public dttAnaz As New DataTable
  Public dttContoSpese As New DataTable
  Public dttTabcauc As New DataTable
  ''' <summary>The slip on screen (tables SCADEN and PNNOTE) and its rows as loaded.</summary>
  Public dsDist As DataSet
  Private dttOriginali As DataTable
  Private lIdSpezza As Integer
  Private bRicalcola As Boolean
#End Region

  Public Sub New(ByVal Menu As CLE__MENU, ByVal Ditta As String)
    oMenu = Menu
    strDitta = Ditta
    oDb = New CLDBO__DISTINTE(Menu, Ditta)
  End Sub

  Private Sub Messaggio(ByVal strMsg As String)
    oMenu.App.MsgBoxErr(strMsg)
  End Sub

  Private Sub ThrowRemoteEvent(ByVal strEvento As String)
    RaiseEvent RemoteEvent(Me, New NTSEventArgs(strEvento))
  End Sub

  ''' <summary>Loads the company into dttAnaz; False when it does not exist.</summary>
  Public Function LeggiDatiDitta() As Boolean
    dttAnaz = oDb.LeggiDitta()
    Return dttAnaz.Rows.Count > 0
  End Function

  ''' <summary>True when the fiscal year exists; otherwise strErr says why (and the user is told).</summary>
  Public Function ValidaEsComp(ByVal nEscomp As Integer, ByRef strErr As String) As Boolean
    Dim dtt As DataTable = oDb.LeggiEsercizio(nEscomp)
    If dtt.Rows.Count = 0 Then
      strErr = "Esercizio " & nEscomp & " inesistente"
      Messaggio(strErr)
      Return False
    End If
    strDatiniAcc = NTSCStr(dtt.Rows(0)("tb_dtinesc"))
    strDatfinAcc = NTSCStr(dtt.Rows(0)("tb_dtfiesc"))
    Return True
  End Function

  Public Function GenNewNumDist(ByVal strTipo As String, ByVal nAnno As Integer) As Integer
    Return oDb.UltimoNumDist(NTSCInt(strTipo), nAnno) + 1
  End Function

  Public Function GetDatregNumregDaDist(ByVal strTipo As Object, ByVal nAnno As Integer, ByVal nNumero As Integer,
                                        ByRef strDatregDist As String, ByRef nNumregDist As Integer) As Boolean
    Dim dtt As DataTable = oDb.LeggiRegDaDist(NTSCInt(strTipo), nAnno, nNumero)
    If dtt.Rows.Count = 0 Then Return False
    strDatregDist = NTSCDate(dtt.Rows(0)("sc_dtsaldato")).ToShortDateString
    nNumregDist = NTSCInt(dtt.Rows(0)("sc_rgsaldato"))
    Return True
  End Function

  Public Function CercaCambioDiOggi(ByVal nValutaCerca As Integer, ByVal strData As String) As Decimal
    Return oDb.CercaCambio(nValutaCerca, NTSCDate(strData))
  End Function

  ''' <summary>Decimals of the currency (euro when 0 or unknown: 2).</summary>
  Public Function TrovaNdec(Optional ByVal nValutaNdec As Integer = 0) As Integer
    Dim dtt As DataTable = oDb.LeggiValuta(nValutaNdec)
    If nValutaNdec = 0 OrElse dtt.Rows.Count = 0 Then Return 2
    Return NTSCInt(dtt.Rows(0)("tb_ndec"))
  End Function

  ''' <summary>Currency amount in euro at the row's exchange rate (currency units for one euro).</summary>
  Public Function ConvImpValuta(ByVal dImpVal As Decimal, ByVal row As DataRow) As Decimal
    Dim dCambioRiga As Decimal = NTSCDec(row("sc_cambio"))
    If dCambioRiga = 0 Then Return 0
    Return ArrDbl(dImpVal / dCambioRiga, TrovaNdec())
  End Function

#Region " Slip on screen "

  ''' <summary>Side ("A"/"D") or payment type written in the selection filter, e.g. "sc_darave = 'A'".</summary>
  Private Shared Function ValoreFiltro(ByVal strFiltro As String, ByVal strCampo As String) As String
    Dim m As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(strFiltro, strCampo & "\s*=\s*'?(\w+)'?",
                                                                                 Text.RegularExpressions.RegexOptions.IgnoreCase)
    Return If(m.Success, m.Groups(1).Value.ToUpper, "")
  End Function

  ''' <summary>Builds the slip's DataSet: SCADEN (rows as given) and PNNOTE.</summary>
  Private Function NuovoDataSet(ByVal dttScaden As DataTable, ByVal dttPnnote As DataTable) As DataSet
    Dim ds As New DataSet
    dttScaden.TableName = "SCADEN"
    dttPnnote.TableName = "PNNOTE"
    ds.Tables.Add(dttScaden)
    ds.Tables.Add(dttPnnote)
    dttOriginali = dttScaden.Copy
    AddHandler dttScaden.ColumnChanged, AddressOf Scaden_ColumnChanged
    AddHandler dttScaden.RowChanged, AddressOf Scaden_RowChanged
    dsDist = ds
    Return ds
  End Function

  ''' <summary>A change of selection or amount is told to the form once the row holds it (RowChanged).</summary>
  Private Sub Scaden_ColumnChanged(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs)
    Select Case e.Column.ColumnName
      Case "sc_flsaldato", "sc_importoda", "sc_impvalda"
        bRicalcola = Not bInApri
    End Select
  End Sub

  Private Sub Scaden_RowChanged(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)
    If Not bRicalcola Then Return
    bRicalcola = False
    ThrowRemoteEvent("CALCOLATOT")
  End Sub

  ''' <summary>
  ''' New slip: the company's open due items matching the filter, all selected. Numbers the
  ''' registration in the year of strDatregNuovo. False (and a message) when no item matches.
  ''' </summary>
  Public Function Nuovo(ByVal strFiltro As String, ByVal dValuta As Decimal, ByVal strTipo As String, ByVal nAnno As Integer,
                        ByVal lNumDist As Integer, ByVal strDatregNuovo As String, ByVal nEscomp As Integer,
                        ByVal strTipoEscomp As Object, ByRef ds As DataSet) As Boolean
    Dim strErr As String = ""
    If NTSCStr(strTipoEscomp) = "A" AndAlso Not ValidaEsComp(nEscomp, strErr) Then Return False
    If Not IsDate(strDatregNuovo) Then
      Messaggio("Indicare una data di registrazione valida")
      Return False
    End If
    Dim dtt As DataTable = oDb.LeggiScadenAperte(strFiltro, New Integer() {})
    If dtt.Rows.Count = 0 Then
      Messaggio("Nessuna scadenza trovata con i criteri indicati")
      Return False
    End If
    For Each row As DataRow In dtt.Rows
      row("sc_flsaldato") = "S"
    Next
    ds = NuovoDataSet(dtt, oDb.LeggiPnnote(CDate(strDatregNuovo), 0))
    strDatreg = CDate(strDatregNuovo).ToShortDateString
    lNumreg = oDb.UltimoNumreg(CDate(strDatregNuovo).Year) + 1
    strTipoScadenze = ValoreFiltro(strFiltro, "sc_darave")
    strDistTipo = strTipo
    nValuta = NTSCInt(dtt.Rows(0)("sc_codvalu"))
    nEscompCorr = nEscomp
    nDistAnno = nAnno
    lDistNum = lNumDist
    nCodBanc = 0
    strDatvalConto = ""
    strDatvalSpese = ""
    bNew = True
    bOpen = False
    bHasChanged = False
    Return True
  End Function

  ''' <summary>Adds to the slip the open items matching the filter that it does not hold yet.</summary>
  Public Function RecordNuovo(ByVal strFiltro As String, ByVal dValuta As Decimal) As Boolean
    Dim dttScaden As DataTable = dsDist.Tables("SCADEN")
    Dim ids = From r As DataRow In dttScaden.Select("", "", DataViewRowState.CurrentRows) Select NTSCInt(r("sc_id"))
    Dim dtt As DataTable = oDb.LeggiScadenAperte(strFiltro, ids)
    If dtt.Rows.Count = 0 Then
      Messaggio("Nessuna scadenza trovata con i criteri indicati")
      Return False
    End If
    For Each row As DataRow In dtt.Rows
      row("sc_flsaldato") = "S"
      dttScaden.ImportRow(row)
      dttOriginali.ImportRow(row)
    Next
    bHasChanged = True
    Return True
  End Function

  ''' <summary>
  ''' Opens registration strDatreg/lNumreg: its due items, notes and lines. False (and a message) when
  ''' it does not exist or is not a slip.
  ''' </summary>
  Public Function Apri(ByVal strTipoEscomp As Object, ByRef strDescr As String, ByRef strDatdoc As String, ByRef lConto As Integer,
                       ByRef lContoSpese As Integer, ByRef dTotConto As Decimal, ByRef dTotContoV As Decimal,
                       ByRef dTotContoSpese As Decimal, ByRef dTotContoSpeseV As Decimal, ByRef ds As DataSet,
                       ByRef nNumdoc As Integer) As Boolean
    If Not IsDate(strDatreg) Then
      Messaggio("Indicare una data di registrazione valida")
      Return False
    End If
    Dim dtDatreg As Date = CDate(strDatreg)
    Dim dttPrinot As DataTable = oDb.LeggiPrinot(dtDatreg, lNumreg)
    Dim dttScaden As DataTable = oDb.LeggiScadenReg(dtDatreg, lNumreg)
    If dttPrinot.Rows.Count = 0 OrElse dttScaden.Rows.Count = 0 Then
      Messaggio("Registrazione " & lNumreg & " del " & strDatreg & " inesistente o non di una distinta")
      Return False
    End If
    With dttPrinot.Rows(0)
      nCausale = NTSCInt(.Item("pn_codcaus"))
      strDescr = NTSCStr(.Item("pn_descr"))
      nEscompCorr = NTSCInt(.Item("pn_escomp"))
      strPnint = NTSCStr(.Item("pn_flint"))
      dCambio = NTSCDec(.Item("pn_cambio"))
      nValuta = NTSCInt(.Item("pn_codvalu"))
      strDatdoc = If(IsDBNull(.Item("pn_datdoc")), "", CDate(.Item("pn_datdoc")).ToShortDateString)
      nNumdoc = NTSCInt(.Item("pn_numdoc"))
    End With
    With dttScaden.Rows(0)
      strDistTipo = NTSCStr(.Item("sc_tippaga"))
      nDistAnno = NTSCInt(.Item("sc_annodist"))
      lDistNum = NTSCInt(.Item("sc_numdist"))
      strTipoScadenze = NTSCStr(.Item("sc_darave"))
      nCodBanc = NTSCInt(.Item("sc_codbanc"))
    End With
    lConto = 0 : dTotConto = 0 : dTotContoV = 0 : strDatvalConto = ""
    lContoSpese = 0 : dTotContoSpese = 0 : dTotContoSpeseV = 0 : strDatvalSpese = ""
    For Each row As DataRow In dttPrinot.Rows
      ' Counterpart and expenses stand on the side opposite the due items; on the same side they were negative.
      Dim nSegno As Integer = If(NTSCStr(row("pn_darave")) = strTipoScadenze, -1, 1)
      Dim strDatval As String = If(IsDBNull(row("pn_datval")), "", CDate(row("pn_datval")).ToShortDateString)
      Select Case NTSCStr(row("pn_tiporiga"))
        Case "C"
          lConto = NTSCInt(row("pn_conto"))
          dTotConto = nSegno * NTSCDec(row("pn_importo"))
          dTotContoV = nSegno * NTSCDec(row("pn_impval"))
          strDatvalConto = strDatval
        Case "E"
          lContoSpese = NTSCInt(row("pn_conto"))
          dTotContoSpese = nSegno * NTSCDec(row("pn_importo"))
          dTotContoSpeseV = nSegno * NTSCDec(row("pn_impval"))
          strDatvalSpese = strDatval
      End Select
    Next
    ds = NuovoDataSet(dttScaden, oDb.LeggiPnnote(dtDatreg, lNumreg))
    bNew = False
    bOpen = True
    bHasChanged = False
    Return True
  End Function

  ''' <summary>
  ''' Saves the slip as a registration: a line per selected item on its side, the counterpart and
  ''' expense lines on the other side (a negative total goes on the same side), the selected items
  ''' settled and in the slip, the others released. The slip stays loaded, open.
  ''' </summary>
  Public Function Salva(ByVal strDescr As String, ByVal strDatdoc As String, ByVal nNumdoc As Integer, ByVal lConto As Integer,
                        ByVal lContoSpese As Integer, ByVal dTotConto As Decimal, ByVal dTotContoV As Decimal,
                        ByVal dTotContoSpese As Decimal, ByVal dTotContoSpeseV As Decimal, ByVal nBanca As Integer,
                        ByVal strOperat As String) As Boolean
    Dim dttScaden As DataTable = dsDist.Tables("SCADEN")
    Dim righe() As DataRow = dttScaden.Select("sc_flsaldato = 'S'", "", DataViewRowState.CurrentRows)
    If righe.Length = 0 Then
      Messaggio("Nessuna scadenza selezionata nella distinta")
      Return False
    End If
    Dim dtDatreg As Date = CDate(strDatreg)
    If bNew AndAlso oDb.LeggiPrinot(dtDatreg, lNumreg).Rows.Count > 0 Then lNumreg = oDb.UltimoNumreg(dtDatreg.Year) + 1
    Dim dtDist As Object = If(IsDate(strDatdoc), CType(CDate(strDatdoc), Object), DBNull.Value)
    For Each row As DataRow In dttScaden.Select("", "", DataViewRowState.CurrentRows)
      Dim bSel As Boolean = NTSCStr(row("sc_flsaldato")) = "S"
      row("sc_fldis") = If(bSel, "S", "N")
      row("sc_dtsaldato") = If(bSel, CType(dtDatreg, Object), DBNull.Value)
      row("sc_rgsaldato") = If(bSel, lNumreg, 0)
      row("sc_annodist") = If(bSel, nDistAnno, 0)
      row("sc_numdist") = If(bSel, lDistNum, 0)
      row("sc_dtdist") = If(bSel, dtDist, DBNull.Value)
      row("sc_opdist") = If(bSel, strOperat, "")
      row("sc_codbanc") = If(bSel, nBanca, 0)
    Next
    Dim dttPrinot As DataTable = oDb.LeggiPrinot(dtDatreg, -1)
    Dim strLatoControp As String = If(strTipoScadenze = "A", "D", "A")
    For Each row As DataRow In righe
      Dim lContoRiga As Integer = NTSCInt(row("sc_conto"))
      If strTipoScadenze = "D" AndAlso (strDistTipo = "1" OrElse strDistTipo = "2") AndAlso NTSCInt(row("sc_controp")) <> 0 Then lContoRiga = NTSCInt(row("sc_controp"))
      AggiungiRiga(dttPrinot, "S", lContoRiga, NTSCStr(row("sc_darave")), NTSCDec(row("sc_importoda")), NTSCDec(row("sc_impvalda")), "", strDescr, dtDist, nNumdoc)
    Next
    AggiungiRiga(dttPrinot, "C", lConto, strLatoControp, dTotConto, dTotContoV, strDatvalConto, strDescr, dtDist, nNumdoc)
    AggiungiRiga(dttPrinot, "E", lContoSpese, strLatoControp, dTotContoSpese, dTotContoSpeseV, strDatvalSpese, strDescr, dtDist, nNumdoc)
    For Each row As DataRow In dsDist.Tables("PNNOTE").Select("", "", DataViewRowState.CurrentRows)
      row("py_datreg") = dtDatreg
      row("py_numreg") = lNumreg
    Next
    oDb.SalvaRegistrazione(dtDatreg, lNumreg, dttScaden, dttPrinot, dsDist.Tables("PNNOTE"))
    For Each row As DataRow In dttScaden.Select("xx_spezza = 'S'")
      row("xx_spezza") = "N"
    Next
    dsDist.AcceptChanges()
    dttOriginali = dttScaden.Copy
    nCodBanc = nBanca
    bNew = False
    bOpen = True
    bHasChanged = False
    Return True
  End Function

  ''' <summary>A registration line; zero amounts give none, a negative amount goes on the other side.</summary>
  Private Sub AggiungiRiga(ByVal dtt As DataTable, ByVal strTipoRiga As String, ByVal lConto As Integer, ByVal strDarave As String,
                           ByVal dImporto As Decimal, ByVal dImpval As Decimal, ByVal strDatval As String, ByVal strDescr As String,
                           ByVal dtDoc As Object, ByVal nNumdoc As Integer)
    If dImporto = 0 AndAlso dImpval = 0 Then Return
    If dImporto < 0 OrElse (dImporto = 0 AndAlso dImpval < 0) Then
      strDarave = If(strDarave = "A", "D", "A")
      dImporto = -dImporto
      dImpval = -dImpval
    End If
    dtt.Rows.Add(strDitta, CDate(strDatreg), lNumreg, dtt.Rows.Count + 1, lConto, strDarave, dImporto, dImpval, nValuta, dCambio,
                 nCausale, strDescr, nEscompCorr, If(strPnint = "S", "S", "N"),
                 If(IsDate(strDatval), CType(CDate(strDatval), Object), DBNull.Value), dtDoc, nNumdoc, strTipoRiga)
  End Sub

  ''' <summary>Deletes the registration and releases its items.</summary>
  Public Function Cancella() As Boolean
    oDb.Cancella(CDate(strDatreg), lNumreg)
    Return Ripristina()
  End Function

  ''' <summary>Drops the slip on screen.</summary>
  Public Function Ripristina() As Boolean
    If dsDist IsNot Nothing Then dsDist.Clear()
    bNew = False
    bOpen = False
    bHasChanged = False
    Return True
  End Function

  ''' <summary>Checks the slip's rows after an edit: selection flag S/N, ABI and CAB not negative.</summary>
  Public Function RecordSalva() As Boolean
    For Each row As DataRow In dsDist.Tables("SCADEN").Select("", "", DataViewRowState.CurrentRows)
      If NTSCStr(row("sc_flsaldato")) <> "S" AndAlso NTSCStr(row("sc_flsaldato")) <> "N" Then
        Messaggio("Il campo selezione deve valere S o N")
        Return False
      End If
      If NTSCInt(row("sc_abi")) < 0 OrElse NTSCInt(row("sc_cab")) < 0 Then
        Messaggio("Codici ABI e CAB non validi")
        Return False
      End If
    Next
    bHasChanged = True
    ThrowRemoteEvent("CALCOLATOT")
    Return True
  End Function

  ''' <summary>
  ''' Puts the row at nPosition (among the rows that pass strFilter) back as it was loaded, undoing
  ''' its splits; a row made by a split is removed and its amounts go back to the row it came from.
  ''' </summary>
  Public Function RecordRipristina(ByVal nPosition As Integer, ByVal strFilter As String) As Boolean
    Dim dttScaden As DataTable = dsDist.Tables("SCADEN")
    Dim dv As New DataView(dttScaden, If(strFilter, ""), "", DataViewRowState.CurrentRows)
    If nPosition < 0 OrElse nPosition >= dv.Count Then Return False
    Dim row As DataRow = dv(nPosition).Row
    Dim lId As Integer = NTSCInt(row("sc_id"))
    bInApri = True
    Try
      If NTSCStr(row("xx_spezza")) = "S" Then
        For Each rowOrig As DataRow In dttScaden.Select("sc_id = " & NTSCInt(row("xx_idorig")))
          rowOrig("sc_importoda") = NTSCDec(rowOrig("sc_importoda")) + NTSCDec(row("sc_importoda"))
          rowOrig("sc_impvalda") = NTSCDec(rowOrig("sc_impvalda")) + NTSCDec(row("sc_impvalda"))
        Next
        row.Delete()
      Else
        For Each rowSpezza As DataRow In dttScaden.Select("xx_idorig = " & lId & " AND xx_spezza = 'S'")
          rowSpezza.Delete()
        Next
        For Each rowOrig As DataRow In dttOriginali.Select("sc_id = " & lId)
          For Each c As DataColumn In dttOriginali.Columns
            row(c.ColumnName) = rowOrig(c)
          Next
        Next
      End If
    Finally
      bInApri = False
    End Try
    ThrowRemoteEvent("CALCOLATOT")
    Return True
  End Function

  ''' <summary>
  ''' Splits a row: it keeps dResto/dRestoV, a new row (xx_spezza "S") takes dNewImp/dNewImpV. The
  ''' part split off must be smaller than the row's amount and of the same sign.
  ''' </summary>
  Public Function SpezzaRiga(ByVal dResto As Decimal, ByVal dRestoV As Decimal, ByVal dNewImp As Decimal, ByVal dNewImpV As Decimal,
                             ByVal strDarave As String, ByVal row As DataRow) As Boolean
    Dim dImporto As Decimal = NTSCDec(row("sc_importoda"))
    If Math.Abs(dNewImp) >= Math.Abs(dImporto) OrElse Math.Sign(dNewImp) <> Math.Sign(dImporto) Then
      Messaggio("L'importo da scorporare deve essere minore dell'importo della scadenza e dello stesso segno")
      Return False
    End If
    Dim rowNew As DataRow = row.Table.NewRow
    rowNew.ItemArray = row.ItemArray
    lIdSpezza -= 1
    rowNew("sc_id") = lIdSpezza
    rowNew("sc_importoda") = dNewImp
    rowNew("sc_impvalda") = dNewImpV
    rowNew("sc_darave") = strDarave
    rowNew("xx_spezza") = "S"
    rowNew("xx_idorig") = row("sc_id")
    bInApri = True
    row("sc_importoda") = dResto
    row("sc_impvalda") = dRestoV
    row.Table.Rows.InsertAt(rowNew, row.Table.Rows.IndexOf(row) + 1)
    bInApri = False
    bHasChanged = True
    ThrowRemoteEvent("CALCOLATOT")
    Return True
  End Function

  ''' <summary>Copies the slip's selected bills into ttscaden2 under the instance id.</summary>
  Public Function RiempiTTScaden2(ByVal nInstId As Integer) As Boolean
    Dim righe() As DataRow = dsDist.Tables("SCADEN").Select("sc_flsaldato = 'S'", "sc_datsca, sc_conto", DataViewRowState.CurrentRows)
    If righe.Length = 0 Then
      Messaggio("Nessuna scadenza selezionata nella distinta")
      Return False
    End If
    oDb.RiempiTTScaden2(nInstId, righe, bStampaRiferimentiFatture)
    Return True
  End Function

#End Region

End Class
