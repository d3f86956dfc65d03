''' <summary>
''' The members that both versions of the slip screen (FRMCGDIST and FRMCGDIST_F) need and their
''' files do not hold. Each screen keeps thin members that call these with itself; the screens have
''' the same controls, reached here by name (late bound).
''' </summary>
Public Module CLNCGDIST

  ''' <summary>Slip fields: enabled with a slip on screen, cleared and locked without.</summary>
  Private ReadOnly strCampiDist() As String = {"edDistAnno", "edDistNum", "edBanca", "edOperat", "edDistData", "edNumdoc", "edCausale",
    "edDescr", "edCambio", "edConto", "edContoSpese", "edTotConto", "edTotContoV", "edTotContoSpese", "edTotContoSpeseV",
    "cmdDescr", "cmdCa", "cmdContoValuta", "cmdContoSpeseValuta", "cmdGenAbi", "cmdSelectAll", "cmdDeselectAll"}
  ''' <summary>The registration's key: enabled only without a slip on screen.</summary>
  Private ReadOnly strCampiChiave() As String = {"edDatreg", "edNumreg", "cbEscomp", "edEsaltro", "tlbNuovo", "tlbApri", "tlbApriDaDist"}
  ''' <summary>Toolbar and Strumenti items that need a slip on screen (tlbCancella needs a saved one).</summary>
  Private ReadOnly strVociDist() As String = {"tlbSalva", "tlbRipristina", "tlbRecordNuovo", "tlbRecordSalva", "tlbRecordRipristina",
    "tlbRecordDividi", "tlbStampa", "tlbStampaVideo", "tlbStampaVideoNoSave", "tlbStampaEffetti", "tlbGenBonif",
    "tlbGenMav", "tlbGenRid", "tlbChiudiRegSaldo"}
  Private ReadOnly strCampiCalcolati() As String = {"edTotale", "edTotaleV", "edDiffDa", "edDiffDaV", "edValuta"}

  ''' <summary>The screen's control of that name; Nothing when this version of the screen has none.</summary>
  Private Function Membro(ByVal frm As Object, ByVal strNome As String) As Object
    Dim p As Reflection.PropertyInfo = frm.GetType.GetProperty(strNome)
    If p IsNot Nothing Then Return p.GetValue(frm, Nothing)
    Dim f As Reflection.FieldInfo = frm.GetType.GetField(strNome)
    If f IsNot Nothing Then Return f.GetValue(frm)
    Return Nothing
  End Function

  Private Iterator Function Membri(ByVal frm As Object, ByVal strNomi() As String) As IEnumerable(Of Object)
    For Each strNome As String In strNomi
      Dim o As Object = Membro(frm, strNome)
      If o IsNot Nothing Then Yield o
    Next
  End Function

  Private Sub Errore(ByVal ex As Exception, ByVal frm As Object)
    GestError(ex, frm, "", frm.oApp.InfoError, frm.oApp.ErrorLogFile, True)
  End Sub

  Public Sub InitControls(ByVal frm As Object)
    frm.InitControlsBeginEndInit(frm, False)
    Try
      Dim oMenu As CLE__MENU = frm.oMenu
      frm.cbEscomp.NTSSetParam("C", "Corrente", "P", "Precedente", "A", "Altro")
      frm.edDatreg.NTSSetParam(oMenu, "Data registrazione", False)
      frm.edDistData.NTSSetParam(oMenu, "Data distinta", True)
      frm.edDescr.NTSSetParam(oMenu, "Descrizione", 60, True)
      frm.edOperat.NTSSetParam(oMenu, "Operatore", 20, True)
      For Each strCampo As String In {"edNumreg", "edEsaltro", "edCausale", "edValuta", "edCambio", "edDistAnno", "edDistNum", "edBanca",
                                      "edNumdoc", "edConto", "edContoSpese", "edTotConto", "edTotContoV", "edTotContoSpese",
                                      "edTotContoSpeseV", "edDiffDa", "edDiffDaV", "edTotale", "edTotaleV"}
        Membro(frm, strCampo).NTSSetParam(oMenu, strCampo.Substring(2), "0")
      Next
      frm.edEsaltro.NTSZoom = "ZOOMTABESCO"
      frm.edValuta.NTSZoom = "ZOOMTABVALU"
      frm.edBanca.NTSZoom = "ZOOMTABBANC"
      frm.NTSScriptExec("InitControls", frm, Nothing)
    Catch ex As Exception
      Errore(ex, frm)
    End Try
    frm.InitControlsBeginEndInit(frm, True)
  End Sub

  ''' <summary>0 no slip (fields cleared), 1 new slip, 2 open slip (EnumStato).</summary>
  Public Sub SetStato(ByVal frm As Object, ByVal nStato As Integer)
    Dim bDist As Boolean = nStato <> EnumStato.Vuoto
    If Not bDist Then
      frm.oCleDist.Ripristina()
      ' The grid lets go of the slip's rows, also of a table the save took out of the DataSet.
      frm.dcDist.DataSource = Nothing
      For Each ctl As Object In Membri(frm, strCampiDist).Concat(Membri(frm, strCampiCalcolati))
        If TypeOf ctl Is NTSTextBoxNum Then ctl.Text = "0" Else If TypeOf ctl Is NTSTextBox Then ctl.Text = ""
      Next
      For Each strLabel As String In {"lbBanca", "lbCausale", "lbConto", "lbContoSpese", "lbValuta", "lbDistinta"}
        Membro(frm, strLabel).Text = ""
      Next
      frm.tlbIntegr.Down = False
      frm.oCleDist.strPnint = "N"
    End If
    frm.grRighe.Visible = bDist
    For Each ctl As Object In Membri(frm, strCampiChiave)
      ctl.Enabled = Not bDist
    Next
    For Each ctl As Object In Membri(frm, strCampiDist)
      If bDist Then frm.GctlSetVisEnab(ctl, True) Else ctl.Enabled = False
    Next
    For Each ctl As Object In Membri(frm, strCampiCalcolati)
      ctl.Enabled = False
    Next
    For Each ctl As Object In Membri(frm, strVociDist)
      ctl.Enabled = bDist
    Next
    frm.tlbCancella.Enabled = nStato = EnumStato.Visual
    If bDist Then
      ' The slip's codes were written by Nuovo/Apri: their descriptions and records follow them.
      ValidaCodice(frm, "Banca", "TABBANC")
      Causale_Validated(frm)
      ValidaCodice(frm, "Conto", "ANAGRA")
      ValidaCodice(frm, "ContoSpese", "ANAGRA", frm.oCleDist.dttContoSpese)
    End If
  End Sub

  ''' <summary>
  ''' Totals of the selected rows; the difference is what Chiudi reg. saldo moves into the
  ''' counterpart totals (as it is for items on side "A", with the sign inverted otherwise).
  ''' </summary>
  Public Sub Calcolatotali(ByVal frm As Object)
    Dim dTot, dTotV As Decimal
    Dim ds As DataSet = frm.dsDist
    If ds IsNot Nothing AndAlso ds.Tables.Contains("SCADEN") Then
      For Each row As DataRow In ds.Tables("SCADEN").Select("sc_flsaldato = 'S'", "", DataViewRowState.CurrentRows)
        dTot += NTSCDec(row("sc_importoda"))
        dTotV += NTSCDec(row("sc_impvalda"))
      Next
    End If
    Dim nSegno As Integer = If(frm.oCleDist.strTipoScadenze = "A", 1, -1)
    frm.edTotale.Text = dTot.ToString
    frm.edTotaleV.Text = dTotV.ToString
    frm.edDiffDa.Text = (nSegno * (dTot - NTSCDec(frm.edTotConto.Text) - NTSCDec(frm.edTotContoSpese.Text))).ToString
    frm.edDiffDaV.Text = (nSegno * (dTotV - NTSCDec(frm.edTotContoV.Text) - NTSCDec(frm.edTotContoSpeseV.Text))).ToString
  End Sub

  Private Function Rifiuta(ByVal frm As Object, ByVal strMsg As String) As Boolean
    frm.oApp.MsgBoxErr(strMsg)
    Return False
  End Function

  ''' <summary>
  ''' Saves the slip on screen: True when there is none. Refused with a message without a bank, with
  ''' a difference, or with a reason or account that does not exist.
  ''' </summary>
  Public Function Salva(ByVal frm As Object) As Boolean
    Dim oCle As CLECGDIST = frm.oCleDist
    If Not (oCle.bNew Or oCle.bOpen) Then Return True
    frm.ValidaLastControl()
    frm.grvRighe.NTSSalvaCella()
    Calcolatotali(frm)
    Dim oMenu As CLE__MENU = frm.oMenu
    Dim strDitta As String = frm.DittaCorrente
    If NTSCInt(frm.edBanca.Text) = 0 Then Return Rifiuta(frm, "Indicare prima il codice Banca")
    If Not oMenu.ValCodiceDb(frm.edBanca.Text, strDitta, "TABBANC", "N") Then Return Rifiuta(frm, "Banca " & frm.edBanca.Text & " inesistente")
    If NTSCDec(frm.edDiffDa.Text) <> 0 Then Return Rifiuta(frm, "La registrazione non quadra: differenza " & frm.edDiffDa.Text)
    If NTSCInt(frm.edCausale.Text) <> 0 AndAlso Not oMenu.ValCodiceDb(frm.edCausale.Text, strDitta, "TABCAUC", "N") Then
      Return Rifiuta(frm, "Causale " & frm.edCausale.Text & " inesistente")
    End If
    For Each strConto As String In {"Conto", "ContoSpese"}
      Dim edConto As Object = Membro(frm, "ed" & strConto)
      If (NTSCDec(Membro(frm, "edTot" & strConto).Text) <> 0 OrElse NTSCDec(Membro(frm, "edTot" & strConto & "V").Text) <> 0) AndAlso
         Not oMenu.ValCodiceDb(edConto.Text, strDitta, "ANAGRA", "N") Then
        Return Rifiuta(frm, "Conto " & edConto.Text & " inesistente")
      End If
    Next
    oCle.nCausale = NTSCInt(frm.edCausale.Text)
    oCle.dCambio = NTSCDec(frm.edCambio.Text)
    oCle.nDistAnno = NTSCInt(frm.edDistAnno.Text)
    oCle.lDistNum = NTSCInt(frm.edDistNum.Text)
    If Not oCle.Salva(frm.edDescr.Text, frm.edDistData.Text, NTSCInt(frm.edNumdoc.Text), NTSCInt(frm.edConto.Text),
                      NTSCInt(frm.edContoSpese.Text), NTSCDec(frm.edTotConto.Text), NTSCDec(frm.edTotContoV.Text),
                      NTSCDec(frm.edTotContoSpese.Text), NTSCDec(frm.edTotContoSpeseV.Text), NTSCInt(frm.edBanca.Text),
                      frm.edOperat.Text) Then Return False
    frm.edNumreg.Text = oCle.lNumreg.ToString
    Return True
  End Function

  ''' <summary>Loads the company; False (and a message) when it does not exist.</summary>
  Public Function LeggiDatiDitta(ByVal frm As Object) As Boolean
    If frm.oCleDist.LeggiDatiDitta() Then Return True
    Return Rifiuta(frm, "Ditta " & frm.DittaCorrente & " inesistente")
  End Function

  ''' <summary>Deleting needs a slip that is open and saved.</summary>
  Public Function OperazioneConsentita(ByVal frm As Object) As Boolean
    If frm.oCleDist.bOpen AndAlso Not frm.oCleDist.bNew Then Return True
    Return Rifiuta(frm, "Operazione consentita solo su una distinta salvata")
  End Function

  ''' <summary>Prints the slip's bills (from the rows on screen): nDest 1 printer, 0 and 3 screen.</summary>
  Public Sub Stampa(ByVal frm As Object, ByVal nDest As Integer)
    Dim oMenu As CLE__MENU = frm.oMenu
    Dim nInstId As Integer = oMenu.GetTblInstId("TTSCADEN2")
    Try
      If Not frm.oCleDist.RiempiTTScaden2(nInstId) Then Return
      Dim vettReport As Object = oMenu.ReportPEInit(frm.DittaCorrente, frm, "BSCGDIST", "Reports9", " ", If(nDest = 1, 1, 0), 0,
                                                    "BSCGDIST.RPT", False, "Stampa Distinta")
      If vettReport Is Nothing Then Return
      For i As Integer = LBound(vettReport, 2) To UBound(vettReport, 2)
        Dim nJob As Integer = NTSCInt(vettReport(0, i))
        oMenu.PESetSelectionFormula(nJob, CrpeResolveFormula(frm, CStr(vettReport(2, i)), "{TTSCADEN2.codditt} = " &
                                    CStrSQL(frm.DittaCorrente) & " and {TTSCADEN2.instid} = " & nInstId))
        oMenu.PESetFormula(nJob, "DESBANC", ConvStrRpt(frm.lbBanca.Text))
        oMenu.PESetFormula(nJob, "TIPODIST", ConvStrRpt(frm.strDescrDist))
        oMenu.PESetFormula(nJob, "DATDIST", ConvStrRpt(frm.edDistData.Text))
        oMenu.ReportPEVai(nJob)
      Next
    Finally
      oMenu.ResetTblInstId("TTSCADEN2", False, nInstId)
    End Try
  End Sub

  ''' <summary>Asks the value date of the account line (1) or of the expense account line (2), kept for the save.</summary>
  Public Sub InputDate(ByVal frm As Object, ByVal nTipo As Integer)
    Dim oCle As CLECGDIST = frm.oCleDist
    Dim strData As String = If(nTipo = 1, oCle.strDatvalConto, oCle.strDatvalSpese)
    Do
      strData = frm.oApp.InputBoxNew(If(nTipo = 1, "Data valuta del conto:", "Data valuta del conto spese:"), strData)
      If strData <> "" AndAlso Not IsDate(strData) Then frm.oApp.MsgBoxErr("La data inserita non è corretta!")
    Loop Until strData = "" OrElse IsDate(strData)
    If nTipo = 1 Then oCle.strDatvalConto = strData Else oCle.strDatvalSpese = strData
  End Sub

#Region " Field handlers "

  ''' <summary>
  ''' Looks the code up in its table: the description goes to the label (and the record to dtt);
  ''' 0 clears them; an unknown code gives a message and the field gets its old value back, with
  ''' the old value's description and record.
  ''' </summary>
  Public Function ValidaCodice(ByVal frm As Object, ByVal strCampo As String, ByVal strTabella As String,
                               Optional ByVal dtt As DataTable = Nothing) As Boolean
    Dim ed As NTSTextBox = Membro(frm, "ed" & strCampo)
    Dim lb As NTSLabel = Membro(frm, "lb" & strCampo)
    Dim strDescr As String = ""
    Try
      Dim bValido As Boolean = NTSCInt(ed.Text) = 0 OrElse frm.oMenu.ValCodiceDb(ed.Text, frm.DittaCorrente, strTabella, "N", strDescr, dtt)
      If Not bValido Then
        frm.oApp.MsgBoxErr("Codice " & ed.Text & " inesistente")
        ed.Text = NTSCStr(ed.NTSOldValue)
        frm.oMenu.ValCodiceDb(ed.Text, frm.DittaCorrente, strTabella, "N", strDescr, dtt)
      End If
      If NTSCInt(ed.Text) = 0 AndAlso dtt IsNot Nothing Then dtt.Clear()
      lb.Text = strDescr
      Return bValido
    Catch ex As Exception
      Errore(ex, frm)
    End Try
    Return False
  End Function

  Public Sub Causale_Validated(ByVal frm As Object)
    If ValidaCodice(frm, "Causale", "TABCAUC", frm.oCleDist.dttTabcauc) Then frm.oCleDist.nCausale = NTSCInt(frm.edCausale.Text)
  End Sub

  Public Sub Cambio_Validated(ByVal frm As Object)
    frm.oCleDist.dCambio = NTSCDec(frm.edCambio.Text)
    Calcolatotali(frm)
  End Sub

  ''' <summary>
  ''' A slip number must be above 0 and not used by another slip of the same type and year: False
  ''' with a message otherwise.
  ''' </summary>
  Private Function DistintaLibera(ByVal frm As Object, ByVal nAnno As Integer, ByVal lNum As Integer) As Boolean
    Dim oCle As CLECGDIST = frm.oCleDist
    Dim strDatregDist As String = ""
    Dim nNumregDist As Integer
    If lNum <= 0 OrElse (oCle.GetDatregNumregDaDist(oCle.strDistTipo, nAnno, lNum, strDatregDist, nNumregDist) AndAlso
                         Not (nNumregDist = oCle.lNumreg AndAlso strDatregDist = oCle.strDatreg)) Then
      Return Rifiuta(frm, "Numero distinta " & lNum & " non valido o già utilizzato")
    End If
    Return True
  End Function

  ''' <summary>A new slip year keeps the number's rule; refused, the old year comes back.</summary>
  Public Sub DistAnno_Validated(ByVal frm As Object)
    Try
      Dim oCle As CLECGDIST = frm.oCleDist
      Dim nAnno As Integer = NTSCInt(frm.edDistAnno.Text)
      If nAnno = oCle.nDistAnno Then Return
      If DistintaLibera(frm, nAnno, NTSCInt(frm.edDistNum.Text)) Then
        oCle.nDistAnno = nAnno
      Else
        frm.edDistAnno.Text = oCle.nDistAnno.ToString
      End If
    Catch ex As Exception
      Errore(ex, frm)
    End Try
  End Sub

  Public Sub DistNum_Validated(ByVal frm As Object)
    Try
      Dim oCle As CLECGDIST = frm.oCleDist
      Dim lNum As Integer = NTSCInt(frm.edDistNum.Text)
      If lNum = frm.lMemnumpro Then Return
      If Not DistintaLibera(frm, NTSCInt(frm.edDistAnno.Text), lNum) Then
        frm.edDistNum.Text = frm.lMemnumpro.ToString
        Return
      End If
      oCle.lDistNum = lNum
      frm.lMemnumpro = lNum
    Catch ex As Exception
      Errore(ex, frm)
    End Try
  End Sub

  ''' <summary>Leaving the grid keeps the edited cell, then totals and colours follow it.</summary>
  Public Sub Righe_Leave(ByVal frm As Object)
    Try
      frm.grvRighe.NTSSalvaCella()
      Calcolatotali(frm)
      frm.ColoraGriglia()
    Catch ex As Exception
      Errore(ex, frm)
    End Try
  End Sub

#End Region

End Module
