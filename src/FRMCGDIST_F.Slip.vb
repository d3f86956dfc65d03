' Event handlers for a form that builds, opens, saves, deletes and abandons a slip of maturities,
' all working through the shared object oCleDist and the dataset dsDist. Load copies option
' settings into oCleDist flags, and the first activation closes the form if LeggiDatiDitta fails.
' The new-slip handler gets a filter string from a child selection form and reads the payment type
' from it, then numbers the slip and lets oCleDist.Nuovo fill dsDist before binding the SCADEN
' table to the grid. Opening goes by registration date and number, either typed in or found from a
' slip's type, year and number. New and Open set bInApri only while they run, and the Finally
' blocks always clear it.
Imports SytaVan.CLN__STD
Imports SytaVan.CLE__APP
Imports DevExpress.XtraBars
Imports SytaVan.CLE__CLDP
Imports SytaVan.CLE__LIB
Imports SytaVan.CLE__EVNT


Partial Public Class FRMCGDIST_F
    Inherits FRM__CHIL

#Region "Codice Utente for class FRMCGDIST_F"

    ''' <summary>
    ''' Runs before the form is first shown: it prepares controls, puts the form in the empty state
    ''' and loads the oCleDist flags that later slip operations read. Any exception goes to
    ''' GestError and is not rethrown, so a failing setting leaves the flags read so far in place.
    ''' </summary>
    Public Overridable Sub FRMCGDIST_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            InitControls()

            ' The first entry of the financial-year choice is selected by default, and edEsaltro
            ' stays hidden until the "A" choice needs a typed year.
            cbEscomp.SelectedIndex = 0

            edEsaltro.Visible = False

            SetStato(EnumStato.Vuoto)

            GctlSetRoules()

            ' Each option is read with "0" as its default, so a missing setting leaves the feature
            ' off.
            oCleDist.bGestabp = oMenu.GetSettingBus("BSCGDIST", "OPZIONI", ".", "Gestabp", "0", " ", "0")

            ' Utilizzo data valuta del beneficiario invece della data di scadenza
            oCleDist.bUsaDataValBon = oMenu.GetSettingBus("BSCGDIST", "OPZIONI", ".", "UsaDataValBon", "0", " ", "0")

            oCleDist.bOldPrefixBonif = oMenu.GetSettingBus("BSCGDIST", "OPZIONI", ".", "OldPrefixBonif", "0", " ", "0")

            oCleDist.bRidCodCLieDeb = oMenu.GetSettingBus("BSCGDIST", "OPZIONI", ".", "RidCodClieDebContatto", "0", " ", "0")

            ' The MAV, RID and invoice-reference options are read from the "OPZIONI" section with
            ' no "BSCGDIST" program key, unlike the other options here.
            oCleDist.bGestMav = oMenu.GetSettingBus("OPZIONI", ".", ".", "GestMAV", "0", " ", "0")
            oCleDist.bGestMavExt = oMenu.GetSettingBus("OPZIONI", ".", ".", "GestMAVExt", "0", " ", "0")

            oCleDist.bGestRid = oMenu.GetSettingBus("OPZIONI", ".", ".", "GestRID", "0", " ", "0")

            oCleDist.bOldPrefixRiba = oMenu.GetSettingBus("BSCGDIST", "OPZIONI", ".", "OldPrefixRiba", "0", " ", "0")

            oCleDist.bPrefissaFileAbiConDitta = oMenu.GetSettingBus("BSCGDIST", "OPZIONI", ".", "PrefissaFileAbiConDitta", "0", " ", "0")

            oCleDist.bRaggruppaBonificiForn = oMenu.GetSettingBus("BSCGDIST", "OPZIONI", ".", "RaggruppaBonificiForn", "0", " ", "0")

            oCleDist.bDataScadInDataValBenef = oMenu.GetSettingBus("BSCGDIST", "OPZIONI", ".", "DataScadInDataValBenef", "0", " ", "0")
            oCleDist.bRiferimFattureInCG = oMenu.GetSettingBus("OPZIONI", ".", ".", "RiferimFattureInCG", "0", " ", "0")

            oCleDist.bRidCodClieDebTurnoDest = oMenu.GetSettingBus("BSCGDIST", "OPZIONI", ".", "RidCodClieDebTurnoDest", "0", " ", "0")

            ' This option defaults to "-1" where the others default to "0".
            oCleDist.bStampaRiferimentiFatture = oMenu.GetSettingBus("BSCGDIST", "OPZIONI", ".", "StampaRiferimentiFatture", "-1", " ", "-1")

            ' The file path falls back to oApp.AscDir, and AddDirSep then runs on the stored path
            ' in place, which comes before any file name is appended to it.
            oCleDist.strPathFileAbi = oMenu.GetSettingBus("BSCGDIST", "OPZIONI", ".", "PathFileAbi", oApp.AscDir, " ", oApp.AscDir)
            AddDirSep(oCleDist.strPathFileAbi)

            ' The instance ids are taken only when bit 128 is set in either module mask and bit
            ' 131072 is set in the main mask. FormClosing checks the same condition before it
            ' resets them.
            If ((oMenu.ModuliDittaDitt(DittaCorrente) And 128) <> 0 Or _
                (oMenu.ModuliSupDittaDitt(DittaCorrente) And 128) <> 0) And _
                (oMenu.ModuliDittaDitt(DittaCorrente) And 131072) <> 0 Then

                ' Both ids are fetched first and then reset right away. The values kept in
                ' oCleDist are the ones FormClosing passes to ResetTblInstId again.
                oCleDist.lIIttproesec = oMenu.GetTblInstId("TTPROESEC", False)
                oCleDist.lIItttasks = oMenu.GetTblInstId("TTTASKS", False)
                oMenu.ResetTblInstId("TTPROESEC", False, oCleDist.lIIttproesec)
                oMenu.ResetTblInstId("TTTASKS", False, oCleDist.lIItttasks)

            End If

            ' The currency can't be edited here, and the new-slip handler fills it from
            ' oCleDist.nValuta.
            edValuta.Enabled = False

            ' The registration date defaults to today. New uses it as the slip date, and Open uses
            ' it as the key.
            edDatreg.Text = DateTime.Now.ToShortDateString

            textBoxAddValidatingEvent(Me)

            tlbRecordDividi.Visible = False
        Catch ex As Exception
            Dim StrErrore As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Runs once, after Load. If the company data can't be read, the form closes before the user
    ''' can act.
    ''' </summary>
    Public Overridable Sub FRMCGDIST_ActivatedFirst(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ActivatedFirst
        Try
            If LeggiDatiDitta() = False Then
                Me.Close()
                Exit Sub
            End If
        Catch ex As Exception
            Dim StrErrore As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' This handler has no Try, so an exception in Salva or in the id resets propagates out of the
    ''' closing event.
    ''' </summary>
    Public Overridable Sub FRMCGDIST_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' A new or opened slip is saved on close, and a failed save keeps the form open.
        If oCleDist.bNew Or oCleDist.bOpen Then
            If Salva() = False Then
                e.Cancel = True
            End If
        End If

        ' This mirrors the condition in Load, so the ids are reset only when Load fetched them.
        If ((oMenu.ModuliDittaDitt(DittaCorrente) And 128) <> 0 Or _
            (oMenu.ModuliSupDittaDitt(DittaCorrente) And 128) <> 0) And _
            (oMenu.ModuliDittaDitt(DittaCorrente) And 131072) <> 0 Then

            oMenu.ResetTblInstId("TTPROESEC", False, oCleDist.lIIttproesec)
            oMenu.ResetTblInstId("TTTASKS", False, oCleDist.lIItttasks)

        End If

    End Sub

    ''' <summary>
    ''' Errors while disposing are swallowed so that closing always completes.
    ''' </summary>
    Public Overridable Sub FRMCGDIST_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            dcDist.Dispose()
            dsDist.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds a new slip. It runs the selection form, reads the payment type from the filter it
    ''' returns, numbers the slip, loads the maturities and then binds them. Cancelling the
    ''' selection leaves the form unchanged apart from edNumreg, which is set to "0".
    ''' </summary>
    Public Overridable Sub tlbNuovo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbNuovo.ItemClick
        Dim strDistTipo As String = ""
        Dim nPosTippaga As Integer = 0
        Dim nEscomp As Integer = 0
        Dim oParam As CLE__CLDP
        Dim dttTbTabPeCg As New DataTable
        Try
            ValidaLastControl()

            oCleDist.bInApri = True

            ' The number is reset first, so a cancelled or failed creation leaves 0 rather than
            ' the previous slip's number.
            edNumreg.Text = "0"

            oParam = New CLE__CLDP
            ' The currency code is passed to the selection form. strPar1 is cleared so that an
            ' empty value afterwards means the user selected nothing.
            oParam.dPar1 = NTSCInt(edValuta.Text)
            oParam.strPar1 = ""
            oParam.strPar2 = "BNCGDIST:SELSCAD"

            oMenu.RunChild("SytaVan", "FRMCGSESC", "", DittaCorrente, "", "BNCGSESC", oParam, "", True, True)

            If oParam.strPar1 = "" Then
                Exit Sub
            End If


            ' The type is the single character after "SC_TIPPAGA = ". For "... SC_TIPPAGA = 2 ..."
            ' found at position p, p+12 is the space and p+13 is "2", which gives the RIBA
            ' description.
            nPosTippaga = oParam.strPar1.ToUpper.IndexOf("SC_TIPPAGA =")

            strDistTipo = oParam.strPar1.Substring(nPosTippaga + 13, 1)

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

            ' The number comes from the slip type and the current calendar year, not the year of
            ' the registration date.
            oCleDist.lDistNum = oCleDist.GenNewNumDist(strDistTipo, Date.Now.Year)

            ' The financial year comes from the chosen mode: "C" uses tb_escomp and "P" uses
            ' tb_escompp from the first row of dttAnaz, while "A" uses the typed edEsaltro value.
            Select Case cbEscomp.SelectedValue.ToString
                Case "C"
                    nEscomp = NTSCInt(oCleDist.dttAnaz.Rows(0)("tb_escomp"))
                Case "P"
                    nEscomp = NTSCInt(oCleDist.dttAnaz.Rows(0)("tb_escompp"))
                Case "A"
                    nEscomp = NTSCInt(edEsaltro.Text)
            End Select

            Cursor = Cursors.WaitCursor

            ' If Nuovo fails, the handler exits after restoring the cursor, and the Finally block
            ' still clears bInApri and disposes the table.
            If oCleDist.Nuovo(oParam.strPar1, oParam.dPar1, strDistTipo, Date.Now.Year, oCleDist.lDistNum, _
                              edDatreg.Text, nEscomp, cbEscomp.SelectedValue, dsDist) = False Then

                Cursor = Cursors.Default

                Exit Sub
            End If

            edNumreg.Text = oCleDist.lNumreg.ToString

            ' The caption names the opposite side of the maturities: "D" when strTipoScadenze is
            ' "A", and "A" otherwise.
            fmControp.Text = oApp.Tr(Me, 128242296300687011, "Contropartita ") & IIf(oCleDist.strTipoScadenze = "A", "D", "A").ToString

            lbDistinta.Text = Me.strDescrDist

            edDistAnno.Text = Date.Now.Year.ToString

            edDistNum.Text = oCleDist.lDistNum.ToString

            edOperat.Text = oApp.User.Nome

            edDistData.Text = edDatreg.Text

            oCleDist.bConfnumpro = True

            ' The check looks for the type and the debit side as text in the filter string, and
            ' the exact spacing "SC_TIPPAGA = 1" is needed for a match. Open makes the same
            ' decision from the first loaded row instead.
            If (oParam.strPar1.ToUpper.IndexOf("SC_TIPPAGA = 1") > -1 Or _
                oParam.strPar1.ToUpper.IndexOf("SC_TIPPAGA = 2") > -1) And _
                oParam.strPar1.ToUpper.IndexOf("SC_DARAVE = 'D'") > -1 Then

                ' Sono tratte o riba per pagamenti
                Me.sc_conto.Visible = False
                Me.xx_conto.Visible = False
                GctlSetVisEnab(sc_controp, True)
                GctlSetVisEnab(xx_controp, True)

            Else
                GctlSetVisEnab(sc_conto, True)
                GctlSetVisEnab(xx_conto, True)

                ' Counterparty columns stay visible only when module bit 33554432 is licensed.
                If (oMenu.ModuliDittaDitt(DittaCorrente) And 33554432) = 0 Then
                    sc_controp.Visible = False
                    xx_controp.Visible = False
                End If
            End If

            edValuta.Text = oCleDist.nValuta.ToString

            ' Fills the currency description label from the currency code.
            oMenu.ValCodiceDb(edValuta.Text, DittaCorrente, "TABVALU", "N", lbValuta.Text, Nothing, "", "", "")

            ' An exchange rate for the registration date is looked up only for a non-zero currency
            ' code, so currency 0 keeps the box as it is.
            If Not oCleDist.nValuta = 0 Then
                edCambio.Text = oCleDist.CercaCambioDiOggi(NTSCInt(edValuta.Text), edDatreg.Text).ToString
            End If

            ' The default causal comes from record "1" of TABPECG, and only when that lookup
            ' succeeds.
            If oMenu.ValCodiceDb("1", DittaCorrente, "TABPECG", "N", "", dttTbTabPeCg, "", "", "") Then
                edCausale.Text = NTSCStr(dttTbTabPeCg.Rows(0)("tb_caupref"))
            End If

            ' Marks the loaded rows as unchanged, so that later grid edits are the only pending
            ' changes in dsDist.
            dsDist.AcceptChanges()

            dcDist.DataSource = dsDist.Tables("SCADEN")

            grRighe.DataSource = dcDist

            Calcolatotali()

            SetStato(EnumStato.Nuovo)

            ' Number, date and document number are written again after the defaults are applied,
            ' so these fields show the new slip's values.
            GctlApplicaDefaultValue(False)
            edNumreg.Text = CStr(oCleDist.lNumreg)
            edDistData.Text = edDatreg.Text
            edNumdoc.Text = "0"
            ColoraGriglia()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Dim StrErrore As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        Finally
            oCleDist.bInApri = False
            dttTbTabPeCg.Clear()
            dttTbTabPeCg.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Opens an existing slip by registration date and number. It fills the header boxes from
    ''' Apri's output parameters and from the first SCADEN row, which means Apri must leave at least
    ''' one row in that table.
    ''' </summary>
    Public Overridable Sub tlbApri_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbApri.ItemClick
        Dim strDescr As String = ""
        Dim strDatdoc As String = ""
        Dim nConto As Integer = 0
        Dim nContoSpese As Integer = 0
        Dim dTotEuro As Decimal = 0
        Dim dTotEuroSpese As Decimal = 0
        Dim dTotValu As Decimal = 0
        Dim dTotValuSpese As Decimal = 0
        Dim nNumdoc As Integer = 0
        Try
            ValidaLastControl()

            oCleDist.bInApri = True

            ' A number of 0, which includes empty or non-numeric text after NTSCInt, stops here
            ' before the cursor changes.
            If CLN__STD.NTSCInt(edNumreg.Text) = 0 Then

                oApp.MsgBoxInfo(oApp.Tr(Me, 127972779094687500, "Indicare la data ed il numero di registrazione da aprire"))

                Exit Sub
            End If

            Cursor = Cursors.WaitCursor

            oCleDist.strDatreg = edDatreg.Text
            oCleDist.lNumreg = CLN__STD.NTSCInt(edNumreg.Text)

            If oCleDist.Apri(cbEscomp.SelectedValue, strDescr, strDatdoc, nConto, nContoSpese, dTotEuro, dTotValu, dTotEuroSpese, dTotValuSpese, dsDist, nNumdoc) = False Then

                Cursor = Cursors.Default

                Exit Sub
            End If

            ' Maps the slip's stored financial year back to the mode: "C" or "P" when it matches
            ' the current or previous year in dttAnaz, and otherwise "A" with the year shown in
            ' edEsaltro.
            If oCleDist.nEscompCorr = CLN__STD.NTSCInt(oCleDist.dttAnaz.Rows(0)("tb_escomp")) Then

                cbEscomp.SelectedValue = "C"

            ElseIf oCleDist.nEscompCorr = CLN__STD.NTSCInt(oCleDist.dttAnaz.Rows(0)("tb_escompp")) Then

                cbEscomp.SelectedValue = "P"

            Else

                cbEscomp.SelectedValue = "A"
                Me.edEsaltro.Visible = True
                edEsaltro.Text = oCleDist.nEscompCorr.ToString()

            End If

            ' The integration toolbar button shows as pressed only when strPnint is "S".
            If oCleDist.strPnint = "S" Then
                tlbIntegr.Down = True
            Else
                tlbIntegr.Down = False
            End If

            edCausale.Text = oCleDist.nCausale.ToString

            edValuta.Text = dsDist.Tables("SCADEN").Rows(0)("sc_codvalu").ToString

            lbValuta.Text = dsDist.Tables("SCADEN").Rows(0)("xx_codvalu").ToString

            edCambio.Text = oCleDist.dCambio.ToString

            edDistData.Text = CLN__STD.NTSCStr(dsDist.Tables("SCADEN").Rows(0)("sc_dtdist")).Trim

            edDistAnno.Text = oCleDist.nDistAnno.ToString

            edDistNum.Text = oCleDist.lDistNum.ToString

            edOperat.Text = dsDist.Tables("SCADEN").Rows(0)("sc_opdist").ToString

            edBanca.Text = dsDist.Tables("SCADEN").Rows(0)("sc_codbanc").ToString

            edConto.Text = nConto.ToString
            edTotConto.Text = dTotEuro.ToString
            edTotContoV.Text = dTotValu.ToString

            edContoSpese.Text = nContoSpese.ToString
            edTotContoSpese.Text = dTotEuroSpese.ToString
            edTotContoSpeseV.Text = dTotValuSpese.ToString

            edDescr.Text = strDescr

            ' This overrides the date set from sc_dtdist above. It takes the registration date, or
            ' strDatdoc when that is not empty.
            edDistData.Text = edDatreg.Text
            If strDatdoc <> "" Then
                edDistData.Text = strDatdoc
            End If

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

            ' Makes the same column choice as New, but reads the type and the debit/credit side
            ' from the first loaded row.
            If (NTSCInt(dsDist.Tables("SCADEN").Rows(0)("sc_tippaga")) = 1 Or _
                NTSCInt(dsDist.Tables("SCADEN").Rows(0)("sc_tippaga")) = 2) And _
                dsDist.Tables("SCADEN").Rows(0)("sc_darave").ToString = "D" Then

                ' Sono tratte o riba per pagamenti
                Me.sc_conto.Visible = False
                Me.xx_conto.Visible = False
                GctlSetVisEnab(sc_controp, True)
                GctlSetVisEnab(xx_controp, True)
            Else
                GctlSetVisEnab(sc_conto, True)
                GctlSetVisEnab(xx_conto, True)
                If (oMenu.ModuliDittaDitt(DittaCorrente) And 33554432) = 0 Then
                    sc_controp.Visible = False
                    xx_controp.Visible = False
                End If
            End If

            dsDist.AcceptChanges()

            dcDist.DataSource = dsDist.Tables("SCADEN")

            grRighe.DataSource = dcDist

            edNumdoc.Text = nNumdoc.ToString

            Me.Calcolatotali()

            SetStato(EnumStato.Visual)

            Me.ColoraGriglia()

            Me.Cursor = Cursors.Default
            ' Cleared last, so that after a plain open, Ripristina closes the slip without asking
            ' for confirmation.
            oCleDist.bHasChanged = False
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Dim StrErrore As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        Finally
            oCleDist.bInApri = False
        End Try
    End Sub

    ''' <summary>
    ''' Finds a slip by payment type, year and number through a modal dialog that shares this form's
    ''' oCleDist. It then writes the matching registration date and number into the key boxes and
    ''' opens the slip through the normal open handler.
    ''' </summary>
    Public Overridable Sub tlbApriDaDist_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbApriDaDist.ItemClick
        Dim frmSed As FRMCGSED1 = Nothing
        Dim nNumreg As Integer
        Dim strDatreg As String = ""
        nNumreg = 0
        Try
            frmSed = NTSNewFormModal("FRMCGSED1")
            frmSed.Init(oMenu, Nothing, DittaCorrente, Nothing)
            frmSed.oCleDist = Me.oCleDist
            frmSed.bNew = False
            frmSed.ShowDialog()

            ' bOk is false when the dialog was not confirmed, and then nothing is looked up.
            If frmSed.bOk = False Then Exit Sub

            Me.Cursor = Cursors.WaitCursor

            If oCleDist.GetDatregNumregDaDist(frmSed.cbTipopag.SelectedValue, _
                                              NTSCInt(frmSed.edAnno.Text), _
                                              NTSCInt(frmSed.edNumero.Text), _
                                              strDatreg, _
                                              nNumreg) = False Then
                Me.Cursor = Cursors.Default
                oApp.MsgBoxInfo(oApp.Tr(Me, 128244022697371916, "Nessuna distinta trovata"))
                Exit Sub
            End If

            edDatreg.Text = strDatreg
            edNumreg.Text = CStr(nNumreg)

            ' This reuses the open handler with the date and number found for the slip.
            tlbApri_ItemClick(tlbApri, Nothing)

            ' The number is written again after the open handler runs, so the box keeps the number
            ' that was found.
            edNumreg.Text = CStr(nNumreg)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Dim StrErrore As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        Finally
            ' The dialog is disposed on every path, including an early exit.
            If Not frmSed Is Nothing Then frmSed.Dispose()
            frmSed = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' After a successful save, the tables are emptied and bNew and bOpen are cleared, so
    ''' FormClosing no longer tries to save this slip. A failed save leaves the slip loaded as it
    ''' was.
    ''' </summary>
    Public Overridable Sub tlbSalva_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbSalva.ItemClick
        Try
            If Salva() = False Then Exit Sub

            dsDist.Tables.Clear()

            oCleDist.bNew = False
            oCleDist.bOpen = False

            SetStato(EnumStato.Vuoto)
        Catch ex As Exception
            Dim StrErrore As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Deletion needs OperazioneConsentita and then a confirmation whose default answer is No. The
    ''' form returns to the empty state once Cancella has run.
    ''' </summary>
    Public Overridable Sub tlbCancella_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbCancella.ItemClick
        Try
            If OperazioneConsentita() = False Then
                Exit Sub
            End If
            If oApp.MsgBoxInfoYesNo_DefNo(oApp.Tr(Me, 128891139353209914, "Confermi la cancellazione?")) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor

            oCleDist.Cancella()

            Cursor = Cursors.Default

            SetStato(EnumStato.Vuoto)
        Catch ex As Exception
            Cursor = Cursors.Default
            Dim StrErrore As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Abandons the current slip. Confirmation is asked only when bHasChanged is set, and
    ''' Ripristina then runs before the form goes back to the empty state.
    ''' </summary>
    Public Overridable Sub tlbRipristina_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbRipristina.ItemClick
        Try
            If oCleDist.bHasChanged Then
                'C'è almeno un record non salvato, chiede conferma
                If oApp.MsgBoxInfoYesNo_DefNo(oApp.Tr(Me, 128237875065280467, "Confermi l'abbandono?")) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If

            oCleDist.Ripristina()

            SetStato(EnumStato.Vuoto)
        Catch ex As Exception
            Dim StrErrore As String = GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

#End Region

End Class
