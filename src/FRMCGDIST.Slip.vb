' Handles the load, close and toolbar commands of a form that creates, opens, saves, deletes and
' abandons a slip of due-date rows. Data work goes to oCleDist, and its SCADEN table is shown in
' grRighe through dcDist. Load copies many options into oCleDist and, when certain module bits are
' set, reads and resets instance ids for two task tables; FormClosing resets the same ids again.
' New asks a child form for a filter and builds the rows from it. Open loads a registration by
' date and number, and Open-from-slip finds that date and number from a slip, then reuses Open.
' The flags bNew, bOpen, bInApri and bHasChanged on oCleDist carry state between the handlers.
Imports SytaVan.CLN__STD
Imports SytaVan.NTSStringFormatProvider
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository

Partial Public Class FRMCGDIST
  Inherits FRM__CHIL

#Region " Inizializzazione form e variabili "

  ''' <summary>
  ''' The combo's first entry and the empty state are set before the options are read, so later
  ''' handlers find a valid combo value and a blank form.
  ''' </summary>
  Public Overridable Sub FRMCGDIST_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
                                                   Handles MyBase.Load
    Try
      InitControls()
      cbEscomp.SelectedIndex = 0
      edEsaltro.Visible = False
      SetStato(EnumStato.Vuoto)
      GctlSetRoules()
      ' Each option is read with GetSettingBus and converted by CBool. The default "0" gives
      ' False, so options stay off unless configured, while StampaRiferimentiFatture defaults to
      ' "-1", which CBool turns into True.
      oCleDist.bGestabp = CBool(oMenu.GetSettingBus("BSCGDIST", "OPZIONI", ".", "Gestabp", "0", " ", "0"))
      oCleDist.bUsaDataValBon = CBool(oMenu.GetSettingBus("BSCGDIST", "OPZIONI", ".", "UsaDataValBon", "0", " ", "0"))
      oCleDist.bOldPrefixBonif = CBool(oMenu.GetSettingBus("BSCGDIST", "OPZIONI", ".", "OldPrefixBonif", "0", " ", "0"))
      oCleDist.bRidCodCLieDeb = CBool(oMenu.GetSettingBus("BSCGDIST", "OPZIONI", ".", "RidCodClieDebContatto", "0", " ", "0"))
      oCleDist.bGestMav = CBool(oMenu.GetSettingBus("OPZIONI", ".", ".", "GestMAV", "0", " ", "0"))
      oCleDist.bGestMavExt = CBool(oMenu.GetSettingBus("OPZIONI", ".", ".", "GestMAVExt", "0", " ", "0"))
      oCleDist.bGestRid = CBool(oMenu.GetSettingBus("OPZIONI", ".", ".", "GestRID", "0", " ", "0"))
      oCleDist.bOldPrefixRiba = CBool(oMenu.GetSettingBus("BSCGDIST", "OPZIONI", ".", "OldPrefixRiba", "0", " ", "0"))
      oCleDist.bPrefissaFileAbiConDitta = CBool(oMenu.GetSettingBus("BSCGDIST", "OPZIONI", ".", "PrefissaFileAbiConDitta", "0", " ", "0"))
      oCleDist.bRaggruppaBonificiForn = CBool(oMenu.GetSettingBus("BSCGDIST", "OPZIONI", ".", "RaggruppaBonificiForn", "0", " ", "0"))
      oCleDist.bDataScadInDataValBenef = CBool(oMenu.GetSettingBus("BSCGDIST", "OPZIONI", ".", "DataScadInDataValBenef", "0", " ", "0"))
      oCleDist.bRiferimFattureInCG = CBool(oMenu.GetSettingBus("OPZIONI", ".", ".", "RiferimFattureInCG", "0", " ", "0"))
      oCleDist.bRidCodClieDebTurnoDest = CBool(oMenu.GetSettingBus("BSCGDIST", "OPZIONI", ".", "RidCodClieDebTurnoDest", "0", " ", "0"))
      oCleDist.bStampaRiferimentiFatture = CBool(oMenu.GetSettingBus("BSCGDIST", "OPZIONI", ".", "StampaRiferimentiFatture", "-1", " ", "-1"))
      oCleDist.strPathFileAbi = oMenu.GetSettingBus("BSCGDIST", "OPZIONI", ".", "PathFileAbi", oApp.AscDir, " ", oApp.AscDir)
      AddDirSep(oCleDist.strPathFileAbi)
      ' Runs only when bit 128 is set in either module mask and bit 131072 is set in the main
      ' mask. FormClosing repeats this exact test before resetting the same ids, so the two tests
      ' must be changed together.
      If (((oMenu.ModuliDittaDitt(DittaCorrente) And 128) <> 0) Or ((oMenu.ModuliSupDittaDitt(DittaCorrente) And 128) <> 0)) And ((oMenu.ModuliDittaDitt(DittaCorrente) And 131072) <> 0) Then
        oCleDist.lIIttproesec = oMenu.GetTblInstId("TTPROESEC", False)
        oCleDist.lIItttasks = oMenu.GetTblInstId("TTTASKS", False)
        oMenu.ResetTblInstId("TTPROESEC", False, oCleDist.lIIttproesec)
        oMenu.ResetTblInstId("TTTASKS", False, oCleDist.lIItttasks)
      End If
      edValuta.Enabled = False
      ' The registration date starts as today, in the short date format of the current culture.
      edDatreg.Text = DateTime.Now.ToShortDateString()
      textBoxAddValidatingEvent(Me)
    Catch ex As Exception
      Dim msg As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub FRMCGDIST_ActivatedFirst(ByVal sender As Object, ByVal e As System.EventArgs) _
                                                Handles Me.ActivatedFirst
    Try
      ' If LeggiDatiDitta returns False on the first activation, the form closes at once.
      If Not LeggiDatiDitta() Then Close()
    Catch ex As Exception
      Dim msg As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

#End Region

#Region " Tasti funzione "

  Public Overridable Sub FRMCGDIST_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
                                                   Handles Me.FormClosing
    ' A slip that is still new or open is saved on close; if Salva returns False, the close is
    ' cancelled and the form stays open with its data.
    If oCleDist.bNew Or oCleDist.bOpen Then
      If Not Salva() Then
        e.Cancel = True
      End If
    End If
    ' Uses the same module bit test as Load, so the ids are reset only when Load read them.
    If ((oMenu.ModuliDittaDitt(DittaCorrente) And 128) <> 0 Or (oMenu.ModuliSupDittaDitt(DittaCorrente) And 128) <> 0) And (oMenu.ModuliDittaDitt(DittaCorrente) And 131072) <> 0 Then
      oMenu.ResetTblInstId("TTPROESEC", False, oCleDist.lIIttproesec)
      oMenu.ResetTblInstId("TTTASKS", False, oCleDist.lIItttasks)
    End If
  End Sub

  Public Overridable Sub FRMCGDIST_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) _
                                                   Handles Me.FormClosed
    Try
      ' Disposal errors are swallowed so that closing always completes.
      dcDist.Dispose()
      dsDist.Dispose()
    Catch
    End Try
  End Sub

  Public Overridable Sub tlbNuovo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) _
                                                Handles tlbNuovo.ItemClick
    Dim strDistTipo As String = ""
    Dim nPosTippaga As Integer = 0
    Dim iEscomp As Integer = 0
    Dim oParam As CLE__CLDP
    Dim dttAz As New DataTable
    Try
      ' Validazione ultimo controllo attivo (che potrebbe non aver perso il focus)
      ValidaLastControl()
      ' bInApri stays True for the whole command; the Finally block clears it on every path,
      ' including each Exit Sub.
      oCleDist.bInApri = True
      edNumreg.Text = "0"

      ' The current currency code goes out in dPar1 and a caller tag in strPar2. The child
      ' selection form returns the filter text in strPar1, and both dPar1 and strPar1 are then
      ' passed to Nuovo.
      oParam = New CLE__CLDP
      oParam.dPar1 = NTSCInt(edValuta.Text)
      oParam.strPar1 = ""
      oParam.strPar2 = "BNCGDIST:SELSCAD"
      oMenu.RunChild("SytaVan", "FRMCGSESC", "", DittaCorrente, "", "BNCGSESC", oParam, "", True, True)
      'Standard di navigazione, Se CLE__CLDP restituisce blank esco
      If oParam.strPar1 = "" Then Exit Sub
      ' The type is the single character 13 positions after the start of "SC_TIPPAGA =", which is
      ' 12 characters long, so the space after the equals sign is skipped; for "sc_tippaga = 2 and
      ' ..." the type is "2".
      nPosTippaga = oParam.strPar1.ToUpper.IndexOf("SC_TIPPAGA =")
      ' Se oParam non torna vuoto, testo la = 1 oppure = 2 per paga tratte o riba
      strDistTipo = oParam.strPar1.Substring(nPosTippaga + 13, 1)
      ' Codes 1 to 5 select a translated label; any other code leaves strDescrDist at its previous
      ' value.
      Select Case strDistTipo
        Case "1"
          strDescrDist = oApp.Tr(Me, 128891139146159914, "Tratta")
        Case "2"
          strDescrDist = oApp.Tr(Me, 128891139161603914, "RIBA")
        Case "3"
          strDescrDist = oApp.Tr(Me, 128891139189683914, "Rim.Diretta")
        Case "4"
          strDescrDist = oApp.Tr(Me, 128891139205751914, "Contanti")
        Case "5"
          strDescrDist = oApp.Tr(Me, 128891139215735914, "Accr.Bancario")
      End Select
      ' The slip number is generated from the type and the current year before Nuovo runs, and
      ' that same number is passed to Nuovo and shown in edDistNum.
      oCleDist.lDistNum = oCleDist.GenNewNumDist(strDistTipo, DateTime.Now.Year)
      ' "C" and "P" read two different columns of the first dttAnaz row; "A" takes the number
      ' typed in edEsaltro.
      Select Case cbEscomp.SelectedValue.ToString
        Case "C"
          iEscomp = NTSCInt(oCleDist.dttAnaz.Rows(0).Item("tb_escomp"))
        Case "P"
          iEscomp = NTSCInt(oCleDist.dttAnaz.Rows(0).Item("tb_escompp"))
        Case "A"
          iEscomp = NTSCInt(edEsaltro.Text)
      End Select
      Cursor = Cursors.WaitCursor
      ' Nuovo fills dsDist from the filter; if it returns False, only the cursor is restored and
      ' the form keeps its previous state.
      If Not oCleDist.Nuovo(oParam.strPar1, oParam.dPar1, strDistTipo, DateTime.Now.Year, oCleDist.lDistNum, _
                            edDatreg.Text, iEscomp, cbEscomp.SelectedValue, dsDist) Then
        Cursor = Cursors.Default
        Exit Sub
      End If
      edNumreg.Text = oCleDist.lNumreg.ToString
      'Setta informazioni varie
      fmControp.Text = oApp.Tr(Me, 128242296300687011, "Contropartita ") & _
                       IIf(oCleDist.strTipoScadenze = "A", "D", "A").ToString
      lbDistinta.Text = strDescrDist
      edDistAnno.Text = DateTime.Now.Year.ToString
      edDistNum.Text = oCleDist.lDistNum.ToString
      edOperat.Text = oApp.User.Nome
      edDistData.Text = edDatreg.Text
      oCleDist.bConfnumpro = True

      ' This matches the exact spaced text "SC_TIPPAGA = 1", "SC_TIPPAGA = 2" and "SC_DARAVE =
      ' 'D'" in the filter. Those cases show the counter-account columns instead of the account
      ' ones; in all other cases the counter-account columns stay visible only when module bit
      ' 33554432 is set.
      If (oParam.strPar1.ToUpper.IndexOf("SC_TIPPAGA = 1") > -1 Or _
          oParam.strPar1.ToUpper.IndexOf("SC_TIPPAGA = 2") > -1) And _
          oParam.strPar1.ToUpper.IndexOf("SC_DARAVE = 'D'") > -1 Then
        'Riba passive e tratte passive
        sc_conto.Visible = False
        xx_conto.Visible = False
        GctlSetVisEnab(sc_controp, True)
        GctlSetVisEnab(xx_controp, True)
      Else
        GctlSetVisEnab(sc_conto, True)
        GctlSetVisEnab(xx_conto, True)
        If Not (oMenu.ModuliDittaDitt(DittaCorrente) And 33554432) <> 0 Then
          sc_controp.Visible = False
          xx_controp.Visible = False
        End If
      End If
      ' The description label is filled from TABVALU. The exchange rate is looked up only for a
      ' non-zero currency, so currency 0 keeps whatever edCambio already held.
      edValuta.Text = oCleDist.nValuta.ToString
      oMenu.ValCodiceDb(edValuta.Text, DittaCorrente, "TABVALU", _
                        "N", lbValuta.Text, Nothing, "", "", "")
      If Not oCleDist.nValuta = 0 Then
        edCambio.Text = oCleDist.CercaCambioDiOggi(NTSCInt(edValuta.Text), edDatreg.Text).ToString()
      End If
      ' The default causal code comes from tb_caupref of TABPECG code 1, and only when that lookup
      ' succeeds.
      If oMenu.ValCodiceDb("1", DittaCorrente, "TABPECG", "N", "", _
                        dttAz, "", "", "") Then
        edCausale.Text = NTSCStr((dttAz.Rows(0)("tb_caupref")))
      End If
      ' AcceptChanges marks the loaded rows as unchanged before binding, so only later edits show
      ' up as modified rows.
      dsDist.AcceptChanges()
      dcDist.DataSource = dsDist.Tables("SCADEN")
      grRighe.DataSource = dcDist
      Calcolatotali()
      ' SetStato and GctlApplicaDefaultValue run before the number and date are written again, so
      ' the values from Nuovo are what stay displayed.
      SetStato(EnumStato.Nuovo)
      GctlApplicaDefaultValue(False)
      edNumreg.Text = oCleDist.lNumreg.ToString
      edDistData.Text = edDatreg.Text
      edNumdoc.Text = "0"
      ColoraGriglia()
      Cursor = Cursors.Default
    Catch ex As Exception
      Cursor = Cursors.Default
      Dim msg As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    Finally
      ' Runs on every path: it clears the loading flag and releases the temporary lookup table.
      oCleDist.bInApri = False
      dttAz.Clear()
      dttAz.Dispose()
    End Try
  End Sub

  Public Overridable Sub tlbApri_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) _
                                                Handles tlbApri.ItemClick
    Dim lConto As Integer = 0
    Dim dTotConto As Decimal = 0
    Dim dTotContoV As Decimal = 0
    Dim lContoSpese As Integer = 0
    Dim dTotContoSpese As Decimal = 0
    Dim dTotContoSpeseV As Decimal = 0
    Dim strDescr As String = ""
    Dim strDatdoc As String = ""
    Dim nNumdoc As Integer = 0
    Try
      ' Validazione ultimo controllo attivo (che potrebbe non aver perso il focus)
      ValidaLastControl()
      oCleDist.bInApri = True
      ' With a registration number of 0 there is nothing to open, so the user is told to enter the
      ' date and number.
      If NTSCInt(edNumreg.Text) = 0 Then
        oApp.MsgBoxInfo(oApp.Tr(Me, 127972779094687500, _
          "Indicare la data ed il numero di registrazione da aprire"))
        Exit Sub
      End If
      Cursor = Cursors.WaitCursor
      oCleDist.strDatreg = edDatreg.Text
      oCleDist.lNumreg = NTSCInt(edNumreg.Text)
      ' Apri fills dsDist and returns the description, document date, accounts, totals and
      ' document number through its ByRef arguments; on False the form is left unchanged.
      If Not oCleDist.Apri(cbEscomp.SelectedValue, strDescr, strDatdoc, lConto, _
                      lContoSpese, dTotConto, dTotContoV, dTotContoSpese, dTotContoSpeseV, dsDist, nNumdoc) Then
        Cursor = Cursors.Default
        Exit Sub
      End If
      ' The combo is chosen by comparing nEscompCorr with the two dttAnaz columns. For example, if
      ' both columns hold 2021 and 2020 and the slip has 2019, "A" is chosen and edEsaltro shows
      ' 2019.
      If oCleDist.nEscompCorr = NTSCInt(oCleDist.dttAnaz.Rows(0).Item("tb_escomp")) Then
        cbEscomp.SelectedValue = "C"
      ElseIf oCleDist.nEscompCorr = NTSCInt(oCleDist.dttAnaz.Rows(0).Item("tb_escompp")) Then
        cbEscomp.SelectedValue = "P"
      Else
        cbEscomp.SelectedValue = "A"
        edEsaltro.Visible = True
        edEsaltro.Text = oCleDist.nEscompCorr.ToString
      End If
      ' The integration toggle is pressed only when strPnint is "S".
      If oCleDist.strPnint = "S" Then
        tlbIntegr.Down = True
      Else
        tlbIntegr.Down = False
      End If
      'Dati completamento distinta dalla prima riga di scadenza.
      edCausale.Text = oCleDist.nCausale.ToString
      ' The header fields come from the first SCADEN row, so the table needs at least one row;
      ' with none, Rows(0) throws and the catch block reports it.
      edValuta.Text = dsDist.Tables("SCADEN").Rows(0).Item("sc_codvalu").ToString
      lbValuta.Text = dsDist.Tables("SCADEN").Rows(0).Item("xx_codvalu").ToString
      edCambio.Text = oCleDist.dCambio.ToString
      edDistData.Text = NTSCStr(dsDist.Tables("SCADEN").Rows(0).Item("sc_dtdist")).Trim
      edDistAnno.Text = oCleDist.nDistAnno.ToString
      edDistNum.Text = oCleDist.lDistNum.ToString
      edOperat.Text = dsDist.Tables("SCADEN").Rows(0).Item("sc_opdist").ToString
      edBanca.Text = dsDist.Tables("SCADEN").Rows(0).Item("sc_codbanc").ToString
      edConto.Text = lConto.ToString
      edTotConto.Text = dTotConto.ToString
      edTotContoV.Text = dTotContoV.ToString
      edContoSpese.Text = lContoSpese.ToString
      edTotContoSpese.Text = dTotContoSpese.ToString
      edTotContoSpeseV.Text = dTotContoSpeseV.ToString
      edDescr.Text = strDescr
      ' The slip date ends up as the document date from Apri when it is not empty, and otherwise
      ' the registration date; the sc_dtdist value set above does not survive.
      edDistData.Text = edDatreg.Text
      If strDatdoc <> "" Then edDistData.Text = strDatdoc
      ' Configura i titoli della distinta testando il tipo della prima riga di scadenza.
      Select Case oCleDist.strDistTipo
        Case "1"
          strDescrDist = oApp.Tr(Me, 128891139226811914, "Tratta")
        Case "2"
          strDescrDist = oApp.Tr(Me, 128891139236639914, "RIBA")
        Case "3"
          strDescrDist = oApp.Tr(Me, 128891139245063914, "Rim.Diretta")
        Case "4"
          strDescrDist = oApp.Tr(Me, 128891139253643914, "Contanti")
        Case "5"
          strDescrDist = oApp.Tr(Me, 128891139261599914, "Accr.Bancario")
      End Select
      lbDistinta.Text = strDescrDist
      ' Applies the same column rule as New, but reads the numeric type and the debit/credit flag
      ' from the first row instead of the filter text.
      If (NTSCInt(dsDist.Tables("SCADEN").Rows(0).Item("sc_tippaga")) = 1 Or _
          NTSCInt(dsDist.Tables("SCADEN").Rows(0).Item("sc_tippaga")) = 2) And _
         dsDist.Tables("SCADEN").Rows(0).Item("sc_darave").ToString = "D" Then
        sc_conto.Visible = False
        xx_conto.Visible = False
        GctlSetVisEnab(sc_controp, True)
        GctlSetVisEnab(xx_controp, True)
      Else
        GctlSetVisEnab(sc_conto, True)
        GctlSetVisEnab(xx_conto, True)
        If Not (oMenu.ModuliDittaDitt(DittaCorrente) And 33554432) <> 0 Then
          sc_controp.Visible = False
          xx_controp.Visible = False
        End If
      End If
      dsDist.AcceptChanges()
      dcDist.DataSource = dsDist.Tables("SCADEN")
      grRighe.DataSource = dcDist
      edNumdoc.Text = nNumdoc.ToString
      Calcolatotali()
      SetStato(EnumStato.Visual)
      ColoraGriglia()
      Cursor = Cursors.Default
      ' Cleared after binding, so abandoning right after opening asks for no confirmation.
      oCleDist.bHasChanged = False
    Catch ex As Exception
      Cursor = Cursors.Default
      Dim msg As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    Finally
      oCleDist.bInApri = False
    End Try
  End Sub

  Public Overridable Sub tlbApriDaDist_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) _
                                                Handles tlbApriDaDist.ItemClick
    Dim frmSed As FRMCGSED1 = Nothing
    Dim strDatreg As String = ""
    Dim nNumreg As Integer = 0
    Try
      ' The modal form shares this form's oCleDist, and the search stops if the user does not
      ' confirm it.
      frmSed = CType(NTSNewFormModal("FRMCGSED1"), FRMCGSED1)
      frmSed.Init(oMenu, Nothing, DittaCorrente, Nothing)
      frmSed.oCleDist = oCleDist
      frmSed.bNew = False
      frmSed.ShowDialog()
      If Not frmSed.bOk Then Exit Sub
      Cursor = Cursors.WaitCursor
      ' Turns the payment type, year and number typed in the dialog into the registration date and
      ' number; if nothing is found, the user is told and the form stays unchanged.
      If Not oCleDist.GetDatregNumregDaDist(frmSed.cbTipopag.SelectedValue, _
                                       NTSCInt(frmSed.edAnno.Text), _
                                       NTSCInt(frmSed.edNumero.Text), strDatreg, nNumreg) Then
        Cursor = Cursors.Default
        oApp.MsgBoxInfo(oApp.Tr(Me, 128244022697371916, "Nessuna distinta trovata"))
        Exit Sub
      End If
      edDatreg.Text = strDatreg
      edNumreg.Text = nNumreg.ToString
      ' Calls the Open handler directly with no event data, and then writes the found number back
      ' into the field.
      tlbApri_ItemClick(tlbApri, Nothing)
      edNumreg.Text = nNumreg.ToString
    Catch ex As Exception
      Cursor = Cursors.Default
      Dim msg As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    Finally
      ' The dialog is disposed on every path, including a cancelled search.
      If frmSed IsNot Nothing Then frmSed.Dispose()
      frmSed = Nothing
    End Try

  End Sub

  Public Overridable Sub tlbSalva_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) _
                                                Handles tlbSalva.ItemClick
    Try
      ' Clearing bNew and bOpen only after a successful save matters, because FormClosing saves
      ' again whenever either flag is still set.
      If Not Salva() Then Exit Sub
      dsDist.Tables.Clear()
      oCleDist.bNew = False
      oCleDist.bOpen = False
      SetStato(EnumStato.Vuoto)
    Catch ex As Exception
      Dim msg As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub tlbCancella_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) _
                                                Handles tlbCancella.ItemClick
    Try
      ' Deleting requires OperazioneConsentita and a confirmation whose default answer is No; the
      ' form is emptied afterwards.
      If Not OperazioneConsentita() Then Exit Sub
      If oApp.MsgBoxInfoYesNo_DefNo(oApp.Tr(Me, 128891139353209914, "Confermi la cancellazione?")) = Windows.Forms.DialogResult.No Then Exit Sub
      Cursor = Cursors.WaitCursor
      oCleDist.Cancella()
      Cursor = Cursors.Default
      SetStato(EnumStato.Vuoto)
    Catch ex As Exception
      Cursor = Cursors.Default
      Dim msg As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub tlbRipristina_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) _
                                                    Handles tlbRipristina.ItemClick
    Try
      ' Confirmation is asked only when bHasChanged is set, and then Ripristina discards the slip
      ' and the form returns to the empty state.
      If oCleDist.bHasChanged Then
        If oApp.MsgBoxInfoYesNo_DefNo(oApp.Tr(Me, 128237875065280467, "Confermi l'abbandono?")) = Windows.Forms.DialogResult.No Then Exit Sub
      End If
      oCleDist.Ripristina()
      SetStato(EnumStato.Vuoto)
    Catch ex As Exception
      Dim msg As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

#End Region

End Class
