' Handles the toolbar buttons of the slip form: lookups on the focused field, creating, saving,
' restoring and splitting rows, printing, closing with a balance, and generating the transfer
' file. The handlers pass the work to oCleDist and read from or write to the grvRighe grid and the
' dsDist dataset. Handlers that change data call grvRighe.NTSSalvaCella first, so a cell still
' being edited reaches its data row. Print and file handlers call Salva and switch to
' EnumStato.Visual before doing their work. Most handlers catch exceptions and pass them to
' GestError with the application's error log file.
Imports SytaVan.CLN__STD
Imports SytaVan.CLN__STR
Imports System.IO
Imports SytaVan.CLE__CLDP
Imports DevExpress.XtraBars
Imports SytaVan.CSETTINGS
Imports SytaVan.CLE__APP
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports SytaVan.CLE__AMBI

Partial Public Class FRMCGDIST_F
    Inherits FRM__CHIL

#Region " Codice generato dalla Classe "

#End Region

    ''' <summary>
    ''' Chooses a lookup by which control has focus. Most branches fill oPar, put the current text
    ''' in NTSZOOM.strIn, run ZoomStrIn, and write back only when the returned value differs, so a
    ''' cancelled or unchanged lookup leaves the field alone. Any other control falls back to
    ''' NTSCallStandardZoom.
    ''' </summary>
    Public Overridable Sub tlbZoom_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbZoom.ItemClick
        Try
            Dim ctlFocused As Control = NTSFindControlForZoom()
            ' NTSFindControlForZoom returning Nothing means nothing can take a lookup, so no zoom
            ' is opened.
            If ctlFocused Is Nothing Then Exit Sub
            Dim oPar As New CLE__PATB

            If edCausale.Focused = True Then
                SetFastZoom(edCausale.Text, oPar)
                oPar.bVisGriglia = True
                ' Reads the first row of oCleDist.dttAnaz, so that table must have at least one
                ' row by now.
                oPar.strCodPdc = oCleDist.dttAnaz.Rows(0).Item("tb_azcodpcon").ToString
                oPar.nEscomp = oCleDist.nEscompCorr
                NTSZOOM.strIn = edCausale.Text
                NTSZOOM.ZoomStrIn("ZOOMTABCAUC", DittaCorrente, oPar)
                If NTSZOOM.strIn <> edCausale.Text Then edCausale.NTSTextDB = NTSZOOM.strIn
            Else
                ' A two-step lookup. ZOOMANAGRA picks an account, and cancelling it (strIn empty)
                ' stops here. That account goes into lContoCF for ZOOMPARTITARI, which returns
                ' lNumreg and strDatreg through oPar.
                If edNumreg.Focused = True Then
                    NTSZOOM.strIn = ""
                    oPar.bVisGriglia = True
                    oPar.strTipo = "S"
                    oPar.bTipoProposto = True
                    NTSZOOM.ZoomStrIn("ZOOMANAGRA", DittaCorrente, oPar)
                    If NTSZOOM.strIn = "" Then Exit Sub
                    oPar.lContoCF = NTSCInt(NTSZOOM.strIn)
                    NTSZOOM.strIn = ""
                    ' lNumreg is reset so that a non-zero value after ZOOMPARTITARI can only come
                    ' from that lookup picking a record.
                    oPar.lNumreg = 0
                    ' "C" uses tb_escomp, "P" uses tb_escompp, and "A" uses the number typed in
                    ' edEsaltro. Any other value leaves nEscomp as oPar set it.
                    Select Case cbEscomp.SelectedValue
                        Case "C"
                            oPar.nEscomp = NTSCInt(oCleDist.dttAnaz.Rows(0).Item("tb_escomp"))
                        Case "P"
                            oPar.nEscomp = NTSCInt(oCleDist.dttAnaz.Rows(0).Item("tb_escompp"))
                        Case "A"
                            oPar.nEscomp = NTSCInt(edEsaltro.Text)
                    End Select
                    ' The lookup follows the strPnint flag that the tlbIntegr toggle sets.
                    oPar.strIntegr = oCleDist.strPnint
                    oPar.bStanziamenti = False
                    NTSZOOM.ZoomStrIn("ZOOMPARTITARI", DittaCorrente, oPar)
                    If oPar.lNumreg <> 0 Then
                        edDatreg.NTSTextDB = oPar.strDatreg
                        edNumreg.NTSTextDB = oPar.lNumreg.ToString
                        ' The chosen record opens at once only when the Open button is enabled.
                        ' Its handler is called directly with Nothing as event arguments.
                        If tlbApri.Enabled = True Then
                            tlbApri_ItemClick(tlbApri, Nothing)
                        End If
                    End If
                Else
                    If edConto.Focused = True Then
                        SetFastZoom(edConto.Text, oPar)
                        oPar.bVisGriglia = True
                        oPar.strTipo = "S"
                        oPar.bTipoProposto = True
                        NTSZOOM.strIn = edConto.Text
                        NTSZOOM.ZoomStrIn("ZOOMANAGRA", DittaCorrente, oPar)
                        If NTSZOOM.strIn <> edConto.Text Then edConto.NTSTextDB = NTSZOOM.strIn
                    Else
                        If edContoSpese.Focused = True Then
                            SetFastZoom(edContoSpese.Text, oPar)
                            oPar.bVisGriglia = True
                            oPar.strTipo = "S"
                            oPar.bTipoProposto = True
                            NTSZOOM.strIn = edContoSpese.Text
                            NTSZOOM.ZoomStrIn("ZOOMANAGRA", DittaCorrente, oPar)
                            If NTSZOOM.strIn <> edContoSpese.Text Then edContoSpese.NTSTextDB = NTSZOOM.strIn
                        Else
                            If grRighe.ContainsFocus = True Then
                                ' Only the sc_cab column has its own lookup here. The row's sc_abi
                                ' value goes into oPar.strDescr, and the result is written back
                                ' only when it is non-empty and different. Focus then returns to
                                ' the grid.
                                If grvRighe.FocusedColumn.Name.ToLower = "sc_cab" Then
                                    SetFastZoom(NTSCStr(grvRighe.EditingValue), oPar)
                                    NTSZOOM.strIn = NTSCStr(grvRighe.EditingValue)
                                    oPar.strDescr = NTSCStr(grvRighe.GetRowCellValue(grvRighe.FocusedRowHandle, sc_abi))
                                    NTSZOOM.ZoomStrIn("ZOOMABICAB", DittaCorrente, oPar)
                                    If NTSZOOM.strIn <> NTSCStr(grvRighe.EditingValue) And NTSZOOM.strIn <> "" Then
                                        grvRighe.SetFocusedValue(NTSZOOM.strIn)
                                    End If
                                    grRighe.Focus()
                                Else
                                    NTSCallStandardZoom()
                                End If
                            Else
                                NTSCallStandardZoom()
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Dim strMsg As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    ''' <summary>
    ''' Opens FRMCGSESC to pick the due items. dPar1 carries the currency from edValuta, strPar2
    ''' tags the caller, and dPar2 carries sc_tippaga from the first SCADEN row when there is one.
    ''' On return, an empty strPar1 means nothing was chosen.
    ''' </summary>
    Public Overridable Sub tlbRecordNuovo_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbRecordNuovo.ItemClick
        Dim strTippaga As String = ""
        Dim nPosTippaga As Integer = 0

        Try
            Dim oParam As New CLE__CLDP

            oParam.dPar1 = NTSCInt(edValuta.Text)
            oParam.strPar1 = ""
            oParam.strPar2 = "BNCGDIST:SELSCAD"
            If dsDist.Tables("SCADEN").Rows.Count > 0 Then
                oParam.dPar2 = NTSCInt(dsDist.Tables("SCADEN").Rows(0).Item("sc_tippaga"))
            End If
            oMenu.RunChild("SytaVan", "FRMCGSESC", "", DittaCorrente, "", "BNCGSESC", oParam)
            If oParam.strPar1 = "" Then Exit Sub
            ' Finds the 12-character marker "SC_TIPPAGA =" in any letter case, then takes the
            ' single character 13 places after its start. For "sc_tippaga = 2" the marker is at 0
            ' and index 13 is "2".
            nPosTippaga = oParam.strPar1.ToUpper.IndexOf("SC_TIPPAGA =")
            strTippaga = oParam.strPar1.Substring(nPosTippaga + 13, 1)

            Me.Cursor = Cursors.WaitCursor
            ' The selection string and dPar1 from the child form drive RecordNuovo. The cursor is
            ' reset on failure, on success and in the Catch, so the wait cursor cannot stay on.
            If oCleDist.RecordNuovo(oParam.strPar1, oParam.dPar1) = False Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            ' Totals are recalculated only after RecordNuovo returns True.
            Calcolatotali()
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Dim strMsg As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    Public Overridable Sub tlbRecordSalva_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbRecordSalva.ItemClick
        Try
            grvRighe.NTSSalvaCella()
            ' Runs after NTSSalvaCella so a value still being typed in a cell is included in the
            ' save.
            oCleDist.RecordSalva()
        Catch ex As Exception
            Dim strMsg As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    Public Overridable Sub tlbRecordRipristina_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbRecordRipristina.ItemClick
        Try
            ' NTSRipristinaRigaCorrenteBefore can cancel the restore by returning False. Otherwise
            ' RecordRipristina gets dcDist's current position and filter, and
            ' NTSRipristinaRigaCorrenteAfter completes the pair.
            If grvRighe.NTSRipristinaRigaCorrenteBefore(dcDist, True) = False Then Exit Sub
            oCleDist.RecordRipristina(dcDist.Position, dcDist.Filter)
            grvRighe.NTSRipristinaRigaCorrenteAfter()
        Catch ex As Exception
            Dim strMsg As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    ''' <summary>
    ''' Splits the focused row into a remaining part and a split-off part. Rows that came from an
    ''' earlier split in this registration (xx_spezza "S") are refused.
    ''' </summary>
    Public Overridable Sub tlbRecordDividi_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbRecordDividi.ItemClick
        Dim dResto As Decimal, dRestoV As Decimal
        Dim strRes As String = ""
        Dim dImpVal As Decimal = 0
        Dim dImporto As Decimal = 0

        Try
            ' A negative handle means no data row is focused, so there is nothing to split.
            If grvRighe.FocusedRowHandle < 0 Then Exit Sub

            grvRighe.NTSSalvaCella()
            If NTSCStr(grvRighe.NTSGetCurrentDataRow.Item("xx_spezza")) = "S" Then
                oApp.MsgBoxErr(oApp.Tr(Me, 130919020432736765, "La riga che si vuole dividere è una nuova riga risultante da una divisione all'interno di questa registrazione. Operazione non possibile"))
                Exit Sub
            End If

            ' For a row with a currency amount, the user first types the currency part, rounded to
            ' the decimals TrovaNdec gives for edValuta. ConvImpValuta turns it into a proposed
            ' domestic amount, which the user can still change. Any non-numeric answer cancels.
            If NTSCDec(grvRighe.NTSGetCurrentDataRow.Item("sc_impvalda")) <> 0 Then
                strRes = oApp.InputBoxNew(oApp.Tr(Me, 128267315318212000, "Digitare l'importo in valuta da scorporare"), IntSetNum("0,00"))
                If Not IsNumeric(strRes) Then Exit Sub
                dImpVal = ArrDbl(NTSCDec(strRes), oCleDist.TrovaNdec(NTSCInt(edValuta.Text)))
                dImporto = oCleDist.ConvImpValuta(dImpVal, grvRighe.NTSGetCurrentDataRow)
                strRes = oApp.InputBoxNew(oApp.Tr(Me, 128891139405781914, "Digitare l'importo da scorporare"), IntSetNum(dImporto.ToString))
                If Not IsNumeric(strRes) Then Exit Sub
                dImporto = ArrDbl(NTSCDec(strRes), oCleDist.TrovaNdec(0))
            Else
                ' A row without a currency amount asks only for the domestic amount and sets the
                ' currency part to zero.
                strRes = oApp.InputBoxNew(oApp.Tr(Me, 128267314987112000, "Digitare l'importo da scorporare"), IntSetNum("0,00"))
                If Not IsNumeric(strRes) Then Exit Sub
                dImporto = ArrDbl(NTSCDec(strRes), oCleDist.TrovaNdec(0))
                dImpVal = 0
            End If
            ' A zero amount, including a rounded one, means there is nothing to split.
            If dImporto = 0 Then Exit Sub
            ' These are the amounts left after taking out the split part. For example,
            ' sc_importoda 1000 with 300 split out gives dResto 700, and sc_impvalda 1200 with
            ' 250 split out gives dRestoV 950.
            dResto = NTSCDec(grvRighe.NTSGetCurrentDataRow.Item("sc_importoda")) - dImporto
            dRestoV = NTSCDec(grvRighe.NTSGetCurrentDataRow.Item("sc_impvalda")) - dImpVal
            ' The row's sc_darave value goes to SpezzaRiga together with both remainders and both
            ' split-off amounts.
            oCleDist.SpezzaRiga(dResto, dRestoV, dImporto, dImpVal, grvRighe.NTSGetCurrentDataRow.Item("sc_darave").ToString, grvRighe.NTSGetCurrentDataRow)
        Catch ex As Exception
            Dim strMsg As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    Public Overridable Sub tlbIntegr_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbIntegr.ItemClick
        Try
            ' Keeps strPnint at "S" or "N" to match whether the toggle button is down.
            If tlbIntegr.Down = True Then
                oCleDist.strPnint = "S"
            Else
                oCleDist.strPnint = "N"
            End If
        Catch ex As Exception
            Dim strMsg As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    Public Overridable Sub tlbStampa_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbStampa.ItemClick
        Try
            ' Printing needs a successful save. After it the form switches to Visual before
            ' Stampa(1) runs.
            If Salva() = False Then Exit Sub
            SetStato(EnumStato.Visual)
            Stampa(1)
        Catch ex As Exception
            Dim strMsg As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    Public Overridable Sub tlbStampaVideo_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbStampaVideo.ItemClick
        Try
            ' Same save-then-Visual order as tlbStampa, but calls Stampa(0).
            If Salva() = False Then Exit Sub
            SetStato(EnumStato.Visual)
            Stampa(0)
        Catch ex As Exception
            Dim strMsg As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    Public Overridable Sub tlbStampaVideoNoSave_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbStampaVideoNoSave.ItemClick
        Try
            ' Prints with Stampa(3) without saving. It first needs a bank code other than "0", and
            ' ValidaLastControl runs before printing.
            If edBanca.Text = "0" Then
                oApp.MsgBoxErr(oApp.Tr(Me, 129965862389317391, "Indicare prima il codice Banca"))
                Exit Sub
            End If
            ValidaLastControl()
            Stampa(3)
        Catch ex As Exception
            Dim strMsg As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    Public Overridable Sub tlbGuida_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbGuida.ItemClick
        ' Sends an F1 keystroke so help opens for the control with focus.
        SendKeys.Send("{F1}")
    End Sub

    Public Overridable Sub tlbEsci_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbEsci.ItemClick
        ' A new or open record has to be saved before closing. If Salva fails, the form stays
        ' open. On success, both flags are cleared and the dataset tables are emptied before
        ' Close.
        If oCleDist.bNew Or oCleDist.bOpen Then
            If Salva() = False Then Exit Sub
            oCleDist.bNew = False : oCleDist.bOpen = False
            dsDist.Tables.Clear()
        End If
        Me.Close()
    End Sub

    Public Overridable Sub tlbCambioDitta_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbCambioDitta.ItemClick
        Try
            ' If the company data cannot be read after a company change, the form is closed.
            If LeggiDatiDitta() = False Then Close()
        Catch ex As Exception
            Dim strMsg As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    Public Overridable Sub tlbDatiDitta_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbDatiDitta.ItemClick
        Try
            oMenu.RunChild("SytaVan", "FRMCGDSDI", "", DittaCorrente, "", "BNCGDSDI")
        Catch ex As Exception
            Dim strMsg As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    ''' <summary>
    ''' Balances the registration from the difference fields. The difference goes into the account
    ''' total if that total is zero, otherwise into the expense account total.
    ''' </summary>
    Public Overridable Sub tlbChiudiRegSaldo_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbChiudiRegSaldo.ItemClick
        Dim dSaldo As Decimal

        Try
            grvRighe.NTSSalvaCella()
            ' Totals are recalculated first so edDiffDa and edDiffDaV are current before they are
            ' copied.
            Calcolatotali()
            ' When strTipoScadenze is "A", the difference is copied as it is. Otherwise its sign
            ' is flipped: edDiffDa 150 becomes -150 in the target field.
            If oCleDist.strTipoScadenze = "A" Then
                If NTSCDec(edTotConto.Text) = 0 Then
                    edTotConto.Text = edDiffDa.Text
                    edTotContoV.Text = edDiffDaV.Text
                Else
                    edTotContoSpese.Text = edDiffDa.Text
                    edTotContoSpeseV.Text = edDiffDaV.Text
                End If
            Else
                If NTSCDec(edTotConto.Text) = 0 Then
                    dSaldo = NTSCDec(edDiffDa.Text) * (-1)
                    edTotConto.Text = dSaldo.ToString
                    dSaldo = NTSCDec(edDiffDaV.Text) * (-1)
                    edTotContoV.Text = dSaldo.ToString
                Else
                    dSaldo = NTSCDec(edDiffDa.Text) * (-1)
                    edTotContoSpese.Text = dSaldo.ToString
                    dSaldo = NTSCDec(edDiffDaV.Text) * (-1)
                    edTotContoSpeseV.Text = dSaldo.ToString
                End If
            End If
        Catch ex As Exception
            Dim strMsg As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    Public Overridable Sub tlbImpostaStampante_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbImpostaStampante.ItemClick
        oMenu.ReportImposta(Me)
    End Sub

    Public Overridable Sub tlbStampaEffetti_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbStampaEffetti.ItemClick
        Dim intInstid As Integer = 0 : Dim vettReport As Object : Dim nFunz As Integer = 0
        Dim strFilter As String = "" : Dim i As Integer = 0

        Try
            ' Bills are printed only for slip types "1" and "2" with due type "A". Any other
            ' combination exits without a message.
            If oCleDist.strDistTipo = "1" Or oCleDist.strDistTipo = "2" Then
                If oCleDist.strTipoScadenze <> "A" Then Exit Sub
            Else
                Exit Sub
            End If
            If Salva() = False Then Exit Sub
            SetStato(EnumStato.Visual)
            ' Gets an instance id for TTSCADEN2 and resets that table for the id, so filling
            ' starts empty. The same reset runs on every exit after this point, including the
            ' Catch.
            intInstid = oMenu.GetTblInstId("TTSCADEN2", False)
            oMenu.ResetTblInstId("TTSCADEN2", False, intInstid)
            If oCleDist.RiempiTTScaden2(intInstid) = False Then
                oMenu.ResetTblInstId("TTSCADEN2", False, intInstid)
                Exit Sub
            End If
            ' Filters the report by company and instance id, so it reads only the rows
            ' RiempiTTScaden2 just wrote.
            strFilter = "{TTSCADEN2.codditt} = " & CStrSQL(DittaCorrente) & " and {TTSCADEN2.instid} = " & intInstid
            vettReport = oMenu.ReportPEInit(DittaCorrente, Me, "BSCGDIST", "Reports9", " ", 0, 0, "BSCGSTEF.RPT", False, "Stampa Effetti")
            If vettReport Is Nothing Then
                oMenu.ResetTblInstId("TTSCADEN2", False, intInstid)
                Exit Sub
            End If

            ' vettReport is a two-dimensional array with one column per report job. Row 0 holds the
            ' job handle and row 2 its selection formula.
            For i = LBound(vettReport, 2) To UBound(vettReport, 2)
                ' For each job, sets the selection formula resolved with the filter and the
                ' DESBANC, TIPODIST and DATDIST formulas, then runs it. The two text values are
                ' wrapped in single quotes.
                nFunz = oMenu.PESetSelectionFormula(NTSCInt(vettReport(0, i)), CrpeResolveFormula(Me, CStr(vettReport(2, i)), strFilter))
                nFunz = oMenu.PESetFormula(NTSCInt(vettReport(0, i)), "DESBANC", ConvStrRpt(lbBanca.Text))
                nFunz = oMenu.PESetFormula(NTSCInt(vettReport(0, i)), "TIPODIST", "'" & strDescrDist & "'")
                nFunz = oMenu.PESetFormula(NTSCInt(vettReport(0, i)), "DATDIST", "'" & edDistData.Text & "'")
                nFunz = oMenu.ReportPEVai(NTSCInt(vettReport(0, i)))
            Next

            oMenu.ResetTblInstId("TTSCADEN2", False, intInstid)
        Catch ex As Exception
            oMenu.ResetTblInstId("TTSCADEN2", False, intInstid)
            Dim strMsg As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

    ''' <summary>
    ''' Saves, switches to Visual, then asks oCleDist to write the transfer file. A value date is
    ''' asked for only when bUsaDataValBon is set, and an empty answer is allowed.
    ''' </summary>
    Public Overridable Sub tlbGenBonif_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbGenBonif.ItemClick
        Dim strNomeFile As String = ""
        Dim strData As String = ""

        Try
            If Salva() = False Then Exit Sub
            SetStato(EnumStato.Visual)

            If oCleDist.bUsaDataValBon = True Then
                'Se devo chiedere la data allora devo rimanere nella InputBox finché non è stata inserita una data valida o la data è vuota
                Do
                    strData = oApp.InputBoxNew(oApp.Tr(Me, 128891139462877914, "Inserisci la data di valuta:"), strData)
                    If Not IsDate(strData) And strData <> "" Then
                        oApp.MsgBoxErr(oApp.Tr(Me, 128891139658415914, "La data inserita non è corretta!"))
                    End If
                Loop While Not (strData = "" Or IsDate(strData))
            Else
                strData = ""
            End If

            Me.Cursor = Cursors.WaitCursor
            ' The message after GenBonifEst reports the file name held in strNomeFile.
            If oCleDist.GenBonifEst(edOperat.Text, edDistData.Text, strData, strNomeFile) Then
                oApp.MsgBoxInfo(oApp.Tr(Me, 128891139722913914, "Elaborazione completata. Creato il file |" & strNomeFile & "|"))
                ' When IsBis is true and the file exists, it is also shown with IS_ShowFileOnSbc.
                If IsBis() Then
                    If File.Exists(GetNomeFile(strNomeFile)) Then
                        IS_ShowFileOnSbc(GetNomeFile(strNomeFile), True)
                    End If
                End If
            End If
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Dim strMsg As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
        End Try
    End Sub

End Class
