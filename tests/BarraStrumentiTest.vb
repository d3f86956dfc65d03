''' <summary>Toolbar and Strumenti on both screens.</summary>
Public Class BarraStrumentiTest
  Inherits ProvaBase

  ''' <summary>Answers the zoom dialog (title "Zoom strZoom") with the row whose code is strCodice.</summary>
  Public Shared Sub RispostaZoom(ByVal strZoom As String, ByVal strCodice As String, Optional ByVal dopo As Action = Nothing)
    ' Quando polls on a timer, so the answer must be armed before the click that opens the zoom.
    ' It acts once, on the first visible NTSZOOM whose title contains "Zoom " plus the zoom name.
    Dialoghi.Quando(Of NTSZOOM)(Sub(z)
                                  For Each r As DataGridViewRow In z.grLista.Rows
                                    ' If several rows match, the last one becomes current; if none
                                    ' matches, the current cell is left as the grid had it.
                                    If r.Cells(0).Value.ToString = strCodice Then z.grLista.CurrentCell = r.Cells(0)
                                  Next
                                  ' dopo runs before Ok, so a second dialog that the choice opens
                                  ' can be armed before this zoom closes.
                                  If dopo IsNot Nothing Then dopo()
                                  z.cmdOk.PerformClick()
                                End Sub, "Zoom " & strZoom)
  End Sub

  ''' <summary>Zoom (F5) on a field, answered with the row holding strCodice.</summary>
  Private Sub Zoom(ByVal frm As Object, ByVal ctl As Control, ByVal strZoom As String, ByVal strCodice As String)
    ' Focus decides which field tlbZoom acts on; the answer is armed first because a modal zoom
    ' would block PerformClick until it closes.
    ctl.Focus()
    RispostaZoom(strZoom, strCodice)
    frm.tlbZoom.PerformClick()
  End Sub

  ''' <summary>
  ''' Attendi first pumps messages so that a window shown by the previous step is created and
  ''' visible. The result is Nothing when no visible form has that Name, and
  ''' StampaEffettiSoloPerRibaAttive relies on that.
  ''' </summary>
  Private Shared Function Aperta(ByVal strNome As String) As Form
    Attendi()
    Return Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Name = strNome AndAlso f.Visible)
  End Function

  <Theory>
  <InlineData("FRMCGDIST")>
  <InlineData("FRMCGDIST_F")>
  Public Sub ZoomSuCampiEGriglia(ByVal strForm As String)
    Dim frm = Avvia(strForm)
    ' Field zooms are done on a new slip started by CicloDistintaTest.Nuovo.
    CicloDistintaTest.Nuovo(frm)
    Zoom(frm, frm.edCausale, "ZOOMTABCAUC", "20")
    Zoom(frm, frm.edConto, "ZOOMANAGRA", "5000")
    Zoom(frm, frm.edContoSpese, "ZOOMANAGRA", "5100")
    Zoom(frm, frm.edBanca, "ZOOMTABBANC", "1")
    ' Besides the codes the zooms chose, the description labels are expected to be filled from the
    ' test data for each code.
    Assert.Equal({"20", "Distinta pagamenti", "5000", "5100", "Spese bancarie", "Banca Demo"},
                 {frm.edCausale.Text, frm.lbCausale.Text, frm.edConto.Text, frm.edContoSpese.Text, frm.lbContoSpese.Text, frm.lbBanca.Text})
    Dim dgv As DataGridView = frm.grRighe.DataGridView
    dgv.Focus()
    ' With a grid cell current, tlbZoom uses that column's zoom (ZOOMABICAB for sc_cab) instead of
    ' a header field's. The chosen code is expected in row 0 of the SCADEN table of dsDist.
    dgv.CurrentCell = dgv.Rows(0).Cells("sc_cab")
    RispostaZoom("ZOOMABICAB", "1600")
    frm.tlbZoom.PerformClick()
    Assert.Equal(1600, CInt(frm.dsDist.Tables("SCADEN").Rows(0)("sc_cab")))
    Assert.Empty(oApp.Messaggi)
  End Sub

  <Theory>
  <InlineData("FRMCGDIST")>
  <InlineData("FRMCGDIST_F")>
  Public Sub F9DaUnaCellaInModificaSalva(ByVal strForm As String)
    Dim frm = Avvia(strForm)
    ' NuovaQuadrata starts a slip that can be saved at once, as the two flagged rows checked below
    ' show.
    CicloDistintaTest.NuovaQuadrata(frm)
    Dim dgv As DataGridView = frm.grRighe.DataGridView
    dgv.Focus()
    ' Opening the cell editor means the key reaches the editing control and not the grid, which is
    ' the path under test.
    dgv.CurrentCell = dgv.Rows(1).Cells("sc_flsaldato")
    dgv.BeginEdit(False)
    ' The message loop's first steps for a key pressed in the cell's editor
    Dim msgF9 As Message = Message.Create(dgv.EditingControl.Handle, &H100, New IntPtr(Keys.F9), IntPtr.Zero)
    ' Done as the message loop does it: registered message filters see the key-down first, and
    ' only if none takes it does the editor's PreProcessMessage run.
    If Not Application.FilterMessage(msgF9) Then dgv.EditingControl.PreProcessMessage(msgF9)
    Assert.False(frm.grRighe.Visible)
    ' COUNT(*) comes back from PostgreSQL as bigint, hence the Long 2L. The hidden grid and the
    ' two rows with sc_fldis 'S' show that F9 saved the slip.
    Assert.Equal(2L, Valore("SELECT COUNT(*) FROM scaden WHERE sc_fldis = 'S'"))
  End Sub

  <Theory>
  <InlineData("FRMCGDIST")>
  <InlineData("FRMCGDIST_F")>
  Public Sub ZoomSulNumeroApreLaRegistrazioneDelConto(ByVal strForm As String)
    Dim frm = Avvia(strForm)
    CicloDistintaTest.NuovaQuadrata(frm)
    frm.tlbSalva.PerformClick()
    ' The saved registration number is kept before edNumreg is reset to 0, so the second zoom can
    ' pick it.
    Dim strNumreg As String = frm.edNumreg.Text
    frm.edNumreg.Text = "0"
    frm.edNumreg.Focus()
    ' A zoom on a zero number first asks for an account (ZOOMANAGRA, code 1000). Through dopo, the
    ' registration zoom of that account (ZOOMPARTITARI) is answered with the saved number, and the
    ' slip is expected to reload with its two rows.
    RispostaZoom("ZOOMANAGRA", "1000", Sub() RispostaZoom("ZOOMPARTITARI", strNumreg))
    frm.tlbZoom.PerformClick()
    Assert.Equal(strNumreg, frm.edNumreg.Text)
    Assert.True(frm.grRighe.Visible)
    Assert.Equal(2, frm.grvRighe.RowCount)
  End Sub

  <Theory>
  <InlineData("FRMCGDIST")>
  <InlineData("FRMCGDIST_F")>
  Public Sub RigheNuovaSalvaRipristina(ByVal strForm As String)
    Dim frm = Avvia(strForm)
    CicloDistintaTest.Nuovo(frm)
    ' Armed before tlbRecordNuovo, which opens FRMCGSESC. The payment type is expected to be fixed
    ' by the caller, so the combo is disabled; currency 1 is typed before Ok.
    Dialoghi.Quando(Of FRMCGSESC)(Sub(f)
                                    Assert.False(f.cbTipopag.Enabled)
                                    f.edValuta.Text = "1"
                                    f.cmdOk.PerformClick()
                                  End Sub)
    frm.tlbRecordNuovo.PerformClick()
    ' The selection is expected to add a row to the new slip: 3 rows, total 1600.
    Assert.Equal(3, frm.grvRighe.RowCount)
    Assert.Equal(1600D, NTSCDec(frm.edTotale.Text))
    frm.grRighe.DataGridView.CurrentCell = frm.grRighe.DataGridView.Rows(0).Cells("sc_abi")
    ' 5034 is saved without a message and -1 is then refused with the single ABI/CAB message.
    ' After Ripristina riga the test expects 3069 in row 0.
    frm.grvRighe.SetFocusedValue(5034)
    frm.tlbRecordSalva.PerformClick()
    frm.grvRighe.SetFocusedValue(-1)
    frm.tlbRecordSalva.PerformClick()
    Assert.Equal({"Codici ABI e CAB non validi"}, oApp.Messaggi)
    frm.tlbRecordRipristina.PerformClick()
    Assert.Equal(3069, CInt(frm.grvRighe.GetRowCellValue(0, "sc_abi")))
  End Sub

  <Fact>
  Public Sub DividiRigaEPoiSalva()
    Dim frm = Avvia("FRMCGDIST")
    CicloDistintaTest.Nuovo(frm)
    Dim dgv As DataGridView = frm.grRighe.DataGridView
    dgv.CurrentCell = dgv.Rows(0).Cells("sc_importoda")
    ' Each Risposte entry answers one InputBoxNew in order. "1000" is refused because it is not
    ' less than the row's amount; "300" then splits row 0 into 700 and 300.
    oApp.Risposte.Enqueue("1000")
    frm.tlbRecordDividi.PerformClick()
    oApp.Risposte.Enqueue("300")
    frm.tlbRecordDividi.PerformClick()
    Assert.Equal({700D, 300D}, {CDec(frm.grvRighe.GetRowCellValue(0, "sc_importoda")), CDec(frm.grvRighe.GetRowCellValue(1, "sc_importoda"))})
    dgv.CurrentCell = dgv.Rows(1).Cells("sc_importoda")
    ' The third Dividi, on the split-off row, is refused before any prompt, so the list holds only
    ' two prompts.
    frm.tlbRecordDividi.PerformClick()
    Assert.Equal({"Digitare l'importo da scorporare", "L'importo da scorporare deve essere minore dell'importo della scadenza e dello stesso segno",
                  "Digitare l'importo da scorporare", "La riga che si vuole dividere è una nuova riga risultante da una divisione all'interno di questa registrazione. Operazione non possibile"},
                 oApp.Messaggi)
    ' Splitting moves part of an amount into a new row, so the two rows of Nuovo become 3 and the
    ' total stays 1500.
    Assert.Equal(3, frm.grvRighe.RowCount)
    Assert.Equal(1500D, NTSCDec(frm.edTotale.Text))
    ' The split-off row is marked not settled, so after saving it is expected with sc_fldis 'N'
    ' while the original keeps 'S'.
    frm.grvRighe.SetRowCellValue(1, "sc_flsaldato", "N")
    frm.edBanca.NTSTextDB = "1"
    frm.edConto.NTSTextDB = "5000"
    ' Bank and account must be set before a save, as EsciSalvaPrimaLaDistinta shows;
    ' ChiudiRegSaldo fills the totals before tlbSalva.
    frm.tlbChiudiRegSaldo.PerformClick()
    frm.tlbSalva.PerformClick()
    ' Ordered by sc_id so that the original row (700) comes before the split-off one (300), both
    ' on account 1000 of partita 101.
    Assert.Equal("1000-S-700.00|1000-N-300.00", String.Join("|", oMenu.EseguiQuery("SELECT sc_conto || '-' || sc_fldis || '-' || sc_importoda FROM scaden WHERE sc_numpar = 101 ORDER BY sc_id").Rows.Cast(Of DataRow).Select(Function(r) r(0))))
  End Sub

  <Fact>
  Public Sub RipristinaRigaDivisaLaRiunisce()
    Dim frm = Avvia("FRMCGDIST")
    CicloDistintaTest.Nuovo(frm)
    Dim dgv As DataGridView = frm.grRighe.DataGridView
    dgv.CurrentCell = dgv.Rows(0).Cells("sc_importoda")
    oApp.Risposte.Enqueue("400")
    ' 400 is split off row 0; Ripristina riga on the new row 1 is expected to remove it and give
    ' row 0 its 1000 back.
    frm.tlbRecordDividi.PerformClick()
    dgv.CurrentCell = dgv.Rows(1).Cells("sc_importoda")
    frm.tlbRecordRipristina.PerformClick()
    Assert.Equal(2, frm.grvRighe.RowCount)
    Assert.Equal(1000D, CDec(frm.grvRighe.GetRowCellValue(0, "sc_importoda")))
  End Sub

  <Fact>
  Public Sub DividiNascostoNelloSchermoF()
    Dim frm = Avvia("FRMCGDIST_F")
    ' Only the FRMCGDIST screen shows Dividi; the _F screen hides it.
    Assert.False(frm.tlbRecordDividi.Visible)
  End Sub

  <Theory>
  <InlineData("FRMCGDIST")>
  <InlineData("FRMCGDIST_F")>
  Public Sub IntegrativaSalvataEScelta(ByVal strForm As String)
    Dim frm = Avvia(strForm)
    CicloDistintaTest.NuovaQuadrata(frm)
    ' Integrativa pressed before saving is expected to flag all three prinot rows pn_flint 'S'. It
    ' is pressed again before the reload, and tlbIntegr.Down is then checked.
    frm.tlbIntegr.PerformClick()
    frm.tlbSalva.PerformClick()
    Assert.Equal(3L, Valore("SELECT COUNT(*) FROM prinot WHERE pn_flint = 'S'"))
    Dim strNumreg As String = frm.edNumreg.Text
    frm.edNumreg.Text = "0"
    frm.edNumreg.Focus()
    frm.tlbIntegr.PerformClick()
    RispostaZoom("ZOOMANAGRA", "1000", Sub() RispostaZoom("ZOOMPARTITARI", strNumreg))
    frm.tlbZoom.PerformClick()
    Assert.Equal(strNumreg, frm.edNumreg.Text)
    Assert.True(frm.grRighe.Visible)
    Assert.True(frm.tlbIntegr.Down)
  End Sub

  <Theory>
  <InlineData("FRMCGDIST")>
  <InlineData("FRMCGDIST_F")>
  Public Sub StampeSuFileEVideo(ByVal strForm As String)
    Dim frm = Avvia(strForm)
    CicloDistintaTest.Nuovo(frm)
    ' Without a bank, printing is refused with a message. Once the bank is set, the preview opens
    ' without saving, so prinot stays empty.
    frm.tlbStampaVideoNoSave.PerformClick()
    Assert.Equal({"Indicare prima il codice Banca"}, oApp.Messaggi)
    frm.edBanca.NTSTextDB = "1"
    frm.tlbStampaVideoNoSave.PerformClick()
    Dim frmAnteprima As Form = Aperta("frmAnteprima")
    ' The preview text comes from the print engine: report rows, formula values such as DESBANC
    ' and dates in the short date format.
    Assert.Contains("Rossi Mario S.p.A.", frmAnteprima.Controls(0).Text)
    Assert.Contains("DESBANC: Banca Demo", frmAnteprima.Controls(0).Text)
    Assert.Contains("01/10/2026", frmAnteprima.Controls(0).Text)
    Assert.Equal(0L, Valore("SELECT COUNT(*) FROM prinot"))
    frmAnteprima.Close()
    frm.edConto.NTSTextDB = "5000"
    frm.tlbChiudiRegSaldo.PerformClick()
    ' Printing saves first (3 prinot rows) and writes the report as a BSCGDIST_<job>.txt file in
    ' strAscDir; Single fails if more than one such file was written.
    frm.tlbStampa.PerformClick()
    Dim strFile As String = IO.Directory.GetFiles(strAscDir, "BSCGDIST_*.txt").Single
    Assert.Contains("Righe: 2", IO.File.ReadAllText(strFile))
    Assert.Equal(3L, Valore("SELECT COUNT(*) FROM prinot"))
    frm.tlbStampaVideo.PerformClick()
    Assert.NotNull(Aperta("frmAnteprima"))
    ' ttscaden2 is expected empty again after the prints.
    Assert.Equal(0L, Valore("SELECT COUNT(*) FROM ttscaden2"))
  End Sub

  <Theory>
  <InlineData("FRMCGDIST")>
  <InlineData("FRMCGDIST_F")>
  Public Sub StampaEffettiSoloPerRibaAttive(ByVal strForm As String)
    ' With StampaRiferimentiFatture set to 0, the effects report must not carry the rows'
    ' 01/10/2026 date.
    oMenu.EseguiComando("INSERT INTO settings VALUES ('BSCGDIST', 'OPZIONI', '.', 'StampaRiferimentiFatture', '0')")
    Dim frm = Avvia(strForm)
    ' A slip of payment type 5 on side D gets no effects report. The queued Yes answers the
    ' Ripristina question, and the default NuovaQuadrata slip then prints.
    CicloDistintaTest.NuovaQuadrata(frm, 5, "D")
    frm.tlbStampaEffetti.PerformClick()
    Assert.Null(Aperta("frmAnteprima"))
    oApp.Risposte.Enqueue(DialogResult.Yes)
    frm.tlbRipristina.PerformClick()
    CicloDistintaTest.NuovaQuadrata(frm)
    frm.tlbStampaEffetti.PerformClick()
    Dim strTesto As String = Aperta("frmAnteprima").Controls(0).Text
    Assert.Contains("Stampa Effetti (BSCGSTEF.RPT)", strTesto)
    Assert.Contains("TIPODIST: RIBA", strTesto)
    ' The slip's date is expected to be today, so the expectation is built at run time in the
    ' current culture's short format.
    Assert.Contains("DATDIST: " & Today.ToShortDateString, strTesto)
    Assert.Contains("Righe: 2", strTesto)
    Assert.DoesNotContain("01/10/2026", strTesto)
    Assert.Equal(0L, Valore("SELECT COUNT(*) FROM ttscaden2"))
    Assert.Equal(3L, Valore("SELECT COUNT(*) FROM prinot"))
  End Sub

  <Theory>
  <InlineData("FRMCGDIST", 2, "A", 1500)>
  <InlineData("FRMCGDIST_F", 5, "D", 500)>
  Public Sub ChiudiRegSaldoPerLato(ByVal strForm As String, ByVal nTipo As Integer, ByVal strLato As String, ByVal dTotale As Decimal)
    Dim frm = Avvia(strForm)
    CicloDistintaTest.Nuovo(frm, nTipo, strLato)
    ' Example for type 2, side A: edTotConto set to 1490 against a 1500 total leaves 10, which
    ' ChiudiRegSaldo is expected to put in edTotContoSpese. With both totals cleared, the whole
    ' 1500 goes to edTotConto.
    frm.edTotConto.NTSTextDB = (dTotale - 10).ToString
    frm.tlbChiudiRegSaldo.PerformClick()
    Assert.Equal(10D, NTSCDec(frm.edTotContoSpese.Text))
    frm.edTotConto.NTSTextDB = "0"
    frm.edTotContoSpese.NTSTextDB = "0"
    frm.tlbChiudiRegSaldo.PerformClick()
    Assert.Equal(dTotale, NTSCDec(frm.edTotConto.Text))
    frm.edBanca.NTSTextDB = "1"
    frm.edConto.NTSTextDB = "5000"
    frm.tlbSalva.PerformClick()
    Assert.Empty(oApp.Messaggi)
    ' The 'C' row of prinot is expected on the side opposite to the slip's side.
    Assert.Equal(If(strLato = "A", "D", "A"), Valore("SELECT pn_darave FROM prinot WHERE pn_tiporiga = 'C'"))
  End Sub

  <Theory>
  <InlineData("FRMCGDIST")>
  <InlineData("FRMCGDIST_F")>
  Public Sub DittaStampanteGuida(ByVal strForm As String)
    Dim frm As Form = Avvia(strForm)
    Dim strRagSoc As String = ""
    Dialoghi.Quando(Of FRMCGDSDI)(Sub(f)
                                    ' The company window lists one row per tabanaz column; the
                                    ' tb_azrags value is read and the window closed inside the
                                    ' handler.
                                    strRagSoc = f.grDati.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells(0).Value = "tb_azrags").Cells(1).Value
                                    f.Close()
                                  End Sub)
    ' frm is typed Form here, so the screen's members are reached late-bound through CType(frm,
    ' Object).
    CType(frm, Object).tlbDatiDitta.PerformClick()
    Assert.Equal("Demo S.r.l.", strRagSoc)
    CType(frm, Object).tlbImpostaStampante.PerformClick()
    ' oApp.AscDir is the folder that ProvaBase set through SYTAVAN_ASCDIR, so the message names
    ' strAscDir.
    Assert.Equal({"Le stampe su stampante vengono scritte come file di testo nella cartella " & oApp.AscDir}, oApp.Messaggi)
    Dim msgF1 As Message = Message.Create(CType(frm, Object).edDatreg.Handle, &H100, New IntPtr(Keys.F1), IntPtr.Zero)
    ' F1 is fed straight to the date field's PreProcessMessage and is expected to open the help
    ' window, named frmGuida.
    CType(frm, Object).edDatreg.PreProcessMessage(msgF1)
    Assert.NotNull(Aperta("frmGuida"))
    CType(frm, Object).tlbCambioDitta.PerformClick()
    Assert.True(frm.Visible)
    oMenu.EseguiComando("DELETE FROM tabanaz")
    ' With every tabanaz row deleted, changing company finds no DEMO company and is expected to
    ' close the screen.
    CType(frm, Object).tlbCambioDitta.PerformClick()
    Assert.Contains("Ditta DEMO inesistente", oApp.Messaggi)
    Assert.True(frm.IsDisposed OrElse Not frm.Visible)
  End Sub

  <Theory>
  <InlineData("FRMCGDIST")>
  <InlineData("FRMCGDIST_F")>
  Public Sub EsciSalvaPrimaLaDistinta(ByVal strForm As String)
    Dim frm As Form = Avvia(strForm)
    CicloDistintaTest.Nuovo(frm)
    ' Esci on an unsaved slip is expected to save it first. A missing bank stops both the save and
    ' the exit; once bank, account and totals are set, Esci saves 3 prinot rows and closes.
    CType(frm, Object).tlbEsci.PerformClick()
    Assert.True(frm.Visible)
    Assert.Equal({"Indicare prima il codice Banca"}, oApp.Messaggi)
    CType(frm, Object).edBanca.NTSTextDB = "1"
    CType(frm, Object).edConto.NTSTextDB = "5000"
    CType(frm, Object).tlbChiudiRegSaldo.PerformClick()
    CType(frm, Object).tlbEsci.PerformClick()
    Assert.True(frm.IsDisposed OrElse Not frm.Visible)
    Assert.Equal(3L, Valore("SELECT COUNT(*) FROM prinot"))
  End Sub
End Class
