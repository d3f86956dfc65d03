' Toolbar handlers for a form that builds and edits a payment/collection slip (distinta) of
' scheduled entries shown in grvRighe, backed by dsDist and the oCleDist business object. Each
' button hands its work to oCleDist, the NTSZOOM lookups, child forms or the report engine. Most
' commands that print or export first call Salva and switch to EnumStato.Visual, so they always
' act on a saved slip. Some flags set here feed other handlers: tlbIntegr sets oCleDist.strPnint,
' which the entry-number zoom then passes as its strIntegr filter. Each handler catches its own
' exceptions and reports them through GestError, so a failed command leaves the form open.
Imports SytaVan.CLN__STD
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.Utils
Imports System.IO

Partial Public Class FRMCGDIST
    Inherits FRM__CHIL

   ''' <summary>
   ''' Opens a lookup chosen by which control has focus and writes the chosen code back into that
   ''' control.
   ''' </summary>
   Public Overridable Sub tlbZoom_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbZoom.ItemClick

      Try
         ' When no control qualifies for a lookup, nothing happens.
         Dim oControl As Control = NTSFindControlForZoom()
         If oControl Is Nothing Then Exit Sub
         'Sono sul codice di raggruppamento causale comp.    
         Dim oCleZoomPar As New CLE__PATB  'Parametri dello Zoom
         If edCausale.Focused Then
            ' SetFastZoom is given the current text before the zoom, and strIn is seeded with the
            ' same text so the result can be compared with it afterwards.
            SetFastZoom(edCausale.Text, oCleZoomPar)
            oCleZoomPar.bVisGriglia = True
            oCleZoomPar.strCodPdc = oCleDist.dttAnaz.Rows(0)("tb_azcodpcon").ToString
            oCleZoomPar.nEscomp = oCleDist.nEscompCorr
            NTSZOOM.strIn = edCausale.Text
            NTSZOOM.ZoomStrIn("ZOOMTABCAUC", DittaCorrente, oCleZoomPar)
            ' The field is written only when the lookup returned a different code, so cancelling
            ' or picking the same code leaves the field untouched.
            If NTSZOOM.strIn <> edCausale.Text Then edCausale.NTSTextDB = NTSZOOM.strIn
            'Sono sul codice numero reg.            
         ElseIf edNumreg.Focused Then

            'Ho bisogno della partita intera quindi comincio con una prima zoom per la scelta del conto    
            NTSZOOM.strIn = ""
            ' Picking an entry number is a two-step lookup: first an account is chosen from the
            ' ledger registry, then its open items are shown filtered by that account.
            oCleZoomPar.bVisGriglia = True
            oCleZoomPar.strTipo = "S"
            oCleZoomPar.bTipoProposto = True
            NTSZOOM.ZoomStrIn("ZOOMANAGRA", DittaCorrente, oCleZoomPar)
            ' An empty result means the account lookup was cancelled, so the item lookup is
            ' skipped.
            If NTSZOOM.strIn = "" Then Exit Sub
            oCleZoomPar.lContoCF = NTSCInt(NTSZOOM.strIn)
            NTSZOOM.strIn = ""
            ' lNumreg is reset to 0 so that a nonzero value after the second zoom shows that an
            ' item was actually picked.
            oCleZoomPar.lNumreg = 0
            'Ecco la zoom per la partita. Bisogna inserire 3 filtri:	
            '   1) Data semplicemente "DataReg" GE dal giorno 1.1 dell'anno precedente 
            '   2) Se conto tabellato Escomp EQ esercizio corrente e Pnint 
            '   3) Escomp 97 EQ Esercizio corrente e Pnint (prelevarlo da conto comune)
            Select Case cbEscomp.SelectedValue
               ' The fiscal year filter comes from the company data for "C" and "P", or from the
               ' free field edEsaltro for "A"; any other value leaves nEscomp untouched.
               Case "C" 'Con Dare/Avere sono chiusi
                  oCleZoomPar.nEscomp = NTSCInt(oCleDist.dttAnaz.Rows(0)("tb_escomp"))
               Case "P" 'Separare la P di passaggio. Sono SOLO aperti
                  oCleZoomPar.nEscomp = NTSCInt(oCleDist.dttAnaz.Rows(0)("tb_escompp"))
               Case "A"
                  oCleZoomPar.nEscomp = NTSCInt(edEsaltro.Text)
            End Select
         
            ' The integration flag set by the tlbIntegr toggle limits which items the zoom lists.
            oCleZoomPar.strIntegr = oCleDist.strPnint
            oCleZoomPar.bStanziamenti = False
            NTSZOOM.ZoomStrIn("ZOOMPARTITARI", DittaCorrente, oCleZoomPar)
            If Not oCleZoomPar.lNumreg = 0 Then
                  ' Date and number of the picked entry are copied together, because the open
                  ' command needs both.
                  edDatreg.NTSTextDB = oCleZoomPar.strDatreg
                  edNumreg.NTSTextDB = oCleZoomPar.lNumreg.ToString()               
               ' The entry is opened at once only when the open button is enabled; the handler is
               ' called directly with Nothing as its event arguments.
               If tlbApri.Enabled Then
                  tlbApri_ItemClick(tlbApri, Nothing)
               End If            
            End If
         ElseIf edConto.Focused Then
            SetFastZoom(edConto.Text, oCleZoomPar)
            oCleZoomPar.bVisGriglia = True
            oCleZoomPar.strTipo = "S"
            oCleZoomPar.bTipoProposto = True
            NTSZOOM.strIn = edConto.Text
            NTSZOOM.ZoomStrIn("ZOOMANAGRA", DittaCorrente, oCleZoomPar)
            If NTSZOOM.strIn <> edConto.Text Then edConto.NTSTextDB = NTSZOOM.strIn
            'Sono sul codice conto Spese			
         ElseIf edContoSpese.Focused Then
            SetFastZoom(edContoSpese.Text, oCleZoomPar)
            oCleZoomPar.bVisGriglia = True
            oCleZoomPar.strTipo = "S"
            oCleZoomPar.bTipoProposto = True
            NTSZOOM.strIn = edContoSpese.Text
            NTSZOOM.ZoomStrIn("ZOOMANAGRA", DittaCorrente, oCleZoomPar)
            If NTSZOOM.strIn <> edContoSpese.Text Then edContoSpese.NTSTextDB = NTSZOOM.strIn
            'GRIGLIA ABI - CAB
         ElseIf grRighe.ContainsFocus Then
            ' Inside the grid only the sc_cab column has its own lookup; the row's sc_abi value
            ' goes in as strDescr to narrow the branch list.
            If grvRighe.FocusedColumn.Name.ToLower = "sc_cab" Then
                  SetFastZoom(NTSCStr(grvRighe.EditingValue), oCleZoomPar)
               NTSZOOM.strIn = NTSCStr(grvRighe.EditingValue)
               oCleZoomPar.strDescr = NTSCStr(grvRighe.GetRowCellValue(grvRighe.FocusedRowHandle, sc_abi))
               NTSZOOM.ZoomStrIn("ZOOMABICAB", DittaCorrente, oCleZoomPar)
               ' An empty result or the unchanged value is ignored, and focus goes back to the
               ' grid in both cases.
               If NTSZOOM.strIn <> NTSCStr(grvRighe.EditingValue) And NTSZOOM.strIn <> "" Then
                  grvRighe.SetFocusedValue(NTSZOOM.strIn)
               End If
               grRighe.Focus()
            Else
               ' Controls with no special case fall back to the standard zoom.
               NTSCallStandardZoom()
            End If
         Else
            NTSCallStandardZoom()
         End If
      Catch ex As Exception
         Dim strErr As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
      End Try
   End Sub

   ''' <summary>
   ''' Adds scheduled entries to the slip by letting the user pick them in a selection child form.
   ''' </summary>
   Public Overridable Sub tlbRecordNuovo_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbRecordNuovo.ItemClick

      Dim strTippaga As String = ""
      Dim nPosTippaga As Integer = 0

      Try
         Dim oParam As New CLE__CLDP
         ' The currency code travels in dPar1, and strPar2 tells the child form which caller is
         ' asking.
         oParam.dPar1 = NTSCInt(edValuta.Text)
         oParam.strPar1 = ""
         oParam.strPar2 = "BNCGDIST:SELSCAD"
         If dsDist.Tables("SCADEN").Rows.Count > 0 Then
            ' When rows already exist, the payment type of the first row is passed on, so the new
            ' selection can match it.
            oParam.dPar2 = NTSCInt(dsDist.Tables("SCADEN").Rows(0).Item("sc_tippaga"))
         End If
         oMenu.RunChild("SytaVan", "FRMCGSESC", "", DittaCorrente, "", "BNCGSESC", oParam)
         ' The child form returns its filter in strPar1; still empty means the user cancelled.
         If oParam.strPar1 = "" Then Exit Sub
         nPosTippaga = oParam.strPar1.ToUpper.IndexOf("SC_TIPPAGA =")
         ' The marker "SC_TIPPAGA =" is 12 characters long, so nPosTippaga + 13 skips the marker and the
         ' character after it and reads one character. For example, a marker found at 40 reads the
         ' character at 53.
         strTippaga = oParam.strPar1.Substring(nPosTippaga + 13, 1)
         Me.Cursor = Cursors.WaitCursor
         ' RecordNuovo loads the selected entries; on failure the cursor is reset here because
         ' Calcolatotali is skipped.
         If oCleDist.RecordNuovo(oParam.strPar1, oParam.dPar1) = False Then
            Me.Cursor = Cursors.Default
            Exit Sub
         End If
         ' Totals are recalculated only after rows were added successfully.
         Calcolatotali()
         Me.Cursor = Cursors.Default
      Catch ex As Exception
         Me.Cursor = Cursors.Default
         Dim strErr As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
      End Try
   End Sub

   Public Overridable Sub tlbRecordSalva_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbRecordSalva.ItemClick

      Try
         ' The cell being edited is committed first, so its pending value is part of what
         ' RecordSalva stores.
         grvRighe.NTSSalvaCella()
         If Not oCleDist.RecordSalva() Then Exit Sub
      Catch ex As Exception
         Dim strErr As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
      End Try
   End Sub

   Public Overridable Sub tlbRecordRipristina_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbRecordRipristina.ItemClick
      Try
         ' The Before check may refuse the restore, in which case nothing is changed; otherwise
         ' the business object restores using the binding position and filter.
         If grvRighe.NTSRipristinaRigaCorrenteBefore(dcDist) = False Then
            Exit Sub
         Else
            oCleDist.RecordRipristina(dcDist.Position, dcDist.Filter)
         End If
         grvRighe.NTSRipristinaRigaCorrenteAfter()

      Catch ex As Exception
         Dim strErr As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
      End Try

   End Sub

   ''' <summary>
   ''' Splits the focused row into two, asking for the amount to take out.
   ''' </summary>
   Public Overridable Sub tlbRecordDividi_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbRecordDividi.ItemClick
      Dim dResto As Decimal
      Dim strRit As String = ""
      Dim dNewValore As Decimal = 0
      Dim strNewValore As String = ""
      Dim dNewImporto As Decimal = 0
      Dim dRestoV As Decimal = 0

      Try
         ' A negative handle means no data row is focused, such as a group row or an empty grid.
         If grvRighe.FocusedRowHandle < 0 Then Exit Sub

         grvRighe.NTSSalvaCella()
         'Prima cosa: non devo dividere una riga che sia stata generata dalle spese
         'In effetti fosse Xx_spezza = "S" è una riga generata da una spezzatura delle spese
         If NTSCStr(grvRighe.NTSGetCurrentDataRow("xx_spezza")) = "S" Then
            oApp.MsgBoxErr(oApp.Tr(Me, 130919020432736765, "La riga che si vuole dividere è una nuova riga risultante da una divisione all'interno di questa registrazione. Operazione non possibile"))
            Exit Sub
         End If
         'SE POSSIBILE CHIEDO IL VALORE DA SCORPORARE SE IN VALUTA DELL'IMPORTO SE IN LIRE
         If NTSCDec(grvRighe.NTSGetCurrentDataRow("sc_impvalda")) <> 0 Then
            strRit = oApp.InputBoxNew(oApp.Tr(Me, 128267315318212000, "Digitare l'importo in valuta da scorporare"), IntSetNum("0,00"))
            If Not IsNumeric(strRit) Then Exit Sub
            dNewValore = ArrDbl(NTSCDec(strRit), oCleDist.TrovaNdec(NTSCInt(edValuta.Text)))
            'Poi chiedo l'importo risultante e controllo che sia coerente il tutto
            dNewImporto = oCleDist.ConvImpValuta(dNewValore, grvRighe.NTSGetCurrentDataRow)
            strNewValore = oApp.InputBoxNew(oApp.Tr(Me, 128891139405781914, "Digitare l'importo da scorporare"), IntSetNum(dNewImporto.ToString))

            If Not IsNumeric(strNewValore) Then Exit Sub
            dNewImporto = ArrDbl(NTSCDec(strNewValore), oCleDist.TrovaNdec())
         Else
            ' Local-currency rows only ask for the local amount, and the currency part of the
            ' split stays 0.
            strNewValore = oApp.InputBoxNew(oApp.Tr(Me, 128267314987112000, "Digitare l'importo da scorporare"), IntSetNum("0,00"))
            If Not IsNumeric(strNewValore) Then Exit Sub
            dNewImporto = ArrDbl(NTSCDec(strNewValore), oCleDist.TrovaNdec())
            dNewValore = 0
         End If
         'Devo inserire una riga. 
         'Che verrà caratterizzata x Ndoc e NumRif
         'devo controllare anche che la riga non sia di Spese
         If dNewImporto = 0 Then Exit Sub
         ' The remainders stay on the original row; for example, sc_importoda 1000 with 300
         ' entered gives dResto 700 and a new row of 300.
         dResto = NTSCDec(grvRighe.NTSGetCurrentDataRow("sc_importoda")) - dNewImporto
         dRestoV = NTSCDec(grvRighe.NTSGetCurrentDataRow("sc_impvalda")) - dNewValore

         ' The debit/credit sign of the source row is passed so the new row keeps the same side.
         oCleDist.SpezzaRiga(dResto, dRestoV, dNewImporto, dNewValore, grvRighe.NTSGetCurrentDataRow("sc_darave").ToString, grvRighe.NTSGetCurrentDataRow())
      Catch ex As Exception
         Dim strErr As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
      End Try
   End Sub

   Public Overridable Sub tlbIntegr_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbIntegr.ItemClick
      Try
         ' The toggle state is mapped to "S"/"N" on oCleDist.strPnint, which the partita zoom
         ' later reads.
         If tlbIntegr.Down Then
            oCleDist.strPnint = "S"
         Else
            oCleDist.strPnint = "N"
         End If
      Catch ex As Exception
         Dim strErr As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
      End Try
   End Sub

   ''' <summary>
   ''' Saves, then prints with mode 1; the video variant below differs only by passing 0.
   ''' </summary>
   Public Overridable Sub tlbStampa_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbStampa.ItemClick
      Try
         If Not Salva() Then Exit Sub
         SetStato(EnumStato.Visual)
         Stampa(1)
      Catch ex As Exception
         Dim strErr As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
      End Try
   End Sub

   Public Overridable Sub tlbStampaVideo_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbStampaVideo.ItemClick
      Try
         If Not Salva() Then Exit Sub
         SetStato(EnumStato.Visual)
         Stampa(0)
      Catch ex As Exception
         Dim strErr As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
      End Try

   End Sub

   ''' <summary>
   ''' Prints without saving, so a bank code is required first; "0" is treated as not entered.
   ''' </summary>
   Public Overridable Sub tlbStampaVideoNoSave_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbStampaVideoNoSave.ItemClick
      Try
         If edBanca.Text = "0" Then
            oApp.MsgBoxErr(oApp.Tr(Me, 129965862389317391, "Indicare prima il codice Banca"))
            Exit Sub
         End If
         ' The last edited control is validated first so its value is part of the print.
         ValidaLastControl()
         Stampa(3)
      Catch ex As Exception
         Dim strErr As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
      End Try

   End Sub

   Public Overridable Sub tlbGuida_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbGuida.ItemClick
      ' Help is opened by sending F1 to the form.
      SendKeys.Send("{F1}")
   End Sub

   ''' <summary>
   ''' An entry still new or open is saved before closing; if saving fails the form stays open.
   ''' </summary>
   Public Overridable Sub tlbEsci_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbEsci.ItemClick

      If oCleDist.bNew Or oCleDist.bOpen Then
         If Not Salva() Then Exit Sub
         oCleDist.bNew = False
         oCleDist.bOpen = False
         ' Flags and dataset tables are cleared only after a successful save, so the closing form
         ' keeps no loaded slip.
         dsDist.Tables.Clear()
      End If
      Me.Close()
   End Sub

   Public Overridable Sub tlbCambioDitta_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbCambioDitta.ItemClick
      Try
         ' When the company data cannot be loaded after the change, the form is closed.
         If Not LeggiDatiDitta() Then
            Me.Close()
         End If
      Catch ex As Exception
         Dim strErr As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
      End Try
   End Sub

   Public Overridable Sub tlbDatiDitta_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbDatiDitta.ItemClick
      Try
         oMenu.RunChild("SytaVan", "FRMCGDSDI", "", DittaCorrente, "", "BNCGDSDI", Nothing)

      Catch ex As Exception
         Dim strErr As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
      End Try

   End Sub

   ''' <summary>
   ''' Fills the account or expense total with the current difference so the entry balances.
   ''' </summary>
   Public Overridable Sub tlbChiudiRegSaldo_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbChiudiRegSaldo.ItemClick
      Try
         'Prima cosa devo verificare se sono già passato, modificando la grid almeno una non può andare sotto
         'il quadro se no
         grvRighe.NTSSalvaCella()
         ' Totals are recalculated after committing the cell so edDiffDa reflects the latest edit.
         Calcolatotali()

         ' The difference goes into the account total while it is 0, otherwise into the expense
         ' total; for "A" it is copied as is, for other types with its sign flipped, e.g. a
         ' difference of 150 becomes -150.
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
               edTotConto.Text = (NTSCDec(edDiffDa.Text) * -1).ToString
               edTotContoV.Text = (NTSCDec(edDiffDaV.Text) * -1).ToString
            Else
               edTotContoSpese.Text = (NTSCDec(edDiffDa.Text) * -1).ToString
               edTotContoSpeseV.Text = (NTSCDec(edDiffDaV.Text) * -1).ToString
            End If
         End If
      Catch ex As Exception
         Dim strErr As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
      End Try

   End Sub

   Public Overridable Sub tlbImpostaStampante_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbImpostaStampante.ItemClick
      oMenu.ReportImposta(Me)
   End Sub

   ''' <summary>
   ''' Prints the bills only for slip types "1" or "2" with strTipoScadenze "A"; other combinations
   ''' do nothing.
   ''' </summary>
   Public Overridable Sub tlbStampaEffetti_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbStampaEffetti.ItemClick
      Dim i As Integer = 0
      Dim nInstId As Integer = 0
      Dim vettReport As Object
      Dim nFunz As Integer = 0
      Dim strFormula As String = ""

      Try
         If Not (("1" = oCleDist.strDistTipo Or "2" = oCleDist.strDistTipo) And oCleDist.strTipoScadenze = "A") Then Exit Sub
         If Not Salva() Then Exit Sub
         SetStato(EnumStato.Visual)

         ' The work table TTSCADEN2 is shared, so rows are tied to an instance id and cleared for
         ' that id before filling and on every exit, including errors.
         nInstId = oMenu.GetTblInstId("TTSCADEN2")
         oMenu.ResetTblInstId("TTSCADEN2", False, nInstId)

         'Innanzitutto riempio TTSCADEN2
         If Not oCleDist.RiempiTTScaden2(nInstId) Then
            oMenu.ResetTblInstId("TTSCADEN2", False, nInstId)
            Exit Sub
         End If

         'Definizione della formula per la prima stampa. Essa aiuta nel filtrale record
         'in pratica poò anche essere fatto il tutto con una singola locazione
         strFormula = "{TTSCADEN2.codditt} = " & CStrSQL(DittaCorrente) _
                     & " and {TTSCADEN2.instid} = " & nInstId

         ' A Nothing result means the report could not be set up, so the work rows are released
         ' and printing stops.
         vettReport = oMenu.ReportPEInit(DittaCorrente, Me, "BSCGDIST", "Reports9", " ", 0, 0, "BSCGSTEF.RPT", False, "Stampa Effetti", False)
         If vettReport Is Nothing Then
            oMenu.ResetTblInstId("TTSCADEN2", False, nInstId)
            Exit Sub
         End If
         ' vettReport holds one column per report; row 0 is the handle and row 2 the selection
         ' formula text that is resolved together with the company/instance filter.
         For i = LBound(vettReport, 2) To UBound(vettReport, 2)
            'Devo Passare alcune formule ai report che comunque non hanno i dati originali
            'Pertanto c'è bisogno di alcune formule che mi permettono la stampa
            nFunz = oMenu.PESetSelectionFormula(NTSCInt(vettReport(0, i)), CrpeResolveFormula(Me, CStr(vettReport(2, i)), strFormula))
            'le formule che mi permettono di chiudere il report a dovere.
            nFunz = oMenu.PESetFormula(NTSCInt(vettReport(0, i)), "DESBANC", ConvStrRpt(lbBanca.Text))
            nFunz = oMenu.PESetFormula(NTSCInt(vettReport(0, i)), "TIPODIST", "'" & strDescrDist & "'")
            nFunz = oMenu.PESetFormula(NTSCInt(vettReport(0, i)), "DATDIST", "'" & edDistData.Text & "'")
            nFunz = oMenu.ReportPEVai(NTSCInt(vettReport(0, i)))
         Next
         'Cancello la mia riga da TTSCADEN2
         oMenu.ResetTblInstId("TTSCADEN2", False, nInstId)

      Catch ex As Exception
         oMenu.ResetTblInstId("TTSCADEN2", False, nInstId)
         Dim strErr As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
      End Try

   End Sub

   ''' <summary>
   ''' Saves the slip and generates the bank transfer file through oCleDist.GenBonifEst.
   ''' </summary>
   Public Overridable Sub tlbGenBonif_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tlbGenBonif.ItemClick

      Dim strFileGen As String = ""
      Dim strData As String = ""
      Try
         If Not Salva() Then Exit Sub
         SetStato(EnumStato.Visual)
         'Prima di eseguire la chiusura del file devo verificare se serve la data di valuta.
         If oCleDist.bUsaDataValBon Then
            ' The value date is asked for again until it is a valid date or left blank; blank is
            ' allowed and passed on empty.
            Do
               strData = oApp.InputBoxNew(oApp.Tr(Me, 128891139462877914, "Inserisci la data di valuta:"), strData)
               If Not IsDate(strData) And strData <> "" Then
                  oApp.MsgBoxErr(oApp.Tr(Me, 128891139658415914, "La data inserita non è corretta!"))
               End If
            Loop Until strData = "" Or IsDate(strData)
         Else
            strData = ""
         End If
         Me.Cursor = Cursors.WaitCursor
         ' The completion message shows strFileGen after the call, which carries the name of the
         ' created file.
         If oCleDist.GenBonifEst(edOperat.Text, edDistData.Text, strData, strFileGen) Then
            oApp.MsgBoxInfo(oApp.Tr(Me, 128891139722913914, "Elaborazione completata. Creato il file |" & strFileGen & "|"))
            ' Under IsBis the generated file is also shown, but only when it exists under the name
            ' given by GetNomeFile.
            If IsBis() Then
               If System.IO.File.Exists(GetNomeFile(strFileGen)) Then
                  IS_ShowFileOnSbc(GetNomeFile(strFileGen), True)
               End If
            End If
         End If

         Me.Cursor = Cursors.Default
      Catch ex As Exception
         Me.Cursor = Cursors.Default
         Dim strErr As String = GestError(ex, Me, , oApp.InfoError, oApp.ErrorLogFile)
      End Try

   End Sub

End Class
