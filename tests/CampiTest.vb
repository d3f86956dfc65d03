Imports System.Reflection

''' <summary>Fields and buttons on both screens.</summary>
Public Class CampiTest
  Inherits ProvaBase

  ''' <summary>The user types strTesto into the field and leaves it.</summary>
  Private Shared Sub Digita(ByVal ed As NTSTextBox, ByVal strTesto As String)
    ' Focus comes first so the field is the active control when NTSValida runs its checks. The
    ' tests then read oApp.Messaggi and the field's Text to see whether the typed value was kept
    ' or put back.
    ed.Focus()
    ed.Text = strTesto
    ed.NTSValida()
  End Sub

  ''' <summary>
  ''' Simulates the Enter key on a control without a real keyboard or window focus. It runs the
  ''' control's KeyDown handling directly.
  ''' </summary>
  Private Shared Sub Invio(ByVal ed As Control)
    ' OnKeyDown is Protected on Control, so it is found with NonPublic Or Instance. Invoke on ed
    ' dispatches virtually, so an override in the derived control runs and raises KeyDown with
    ' Keys.Enter.
    GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ed, {New KeyEventArgs(Keys.Enter)})
  End Sub

  ''' <summary>
  ''' Each Theory runs once per screen, FRMCGDIST and FRMCGDIST_F, and expects the same behaviour
  ''' from both.
  ''' </summary>
  <Theory>
  <InlineData("FRMCGDIST")>
  <InlineData("FRMCGDIST_F")>
  Public Sub EsercizioDataENumeroRegistrazione(ByVal strForm As String)
    Dim frm = Avvia(strForm)
    ' Choosing "A" must show edEsaltro with 2026 already in it.
    frm.cbEscomp.SelectedValue = "A"
    Assert.True(frm.edEsaltro.Visible)
    Assert.Equal("2026", frm.edEsaltro.Text)
    ' Year 2030 does not exist, so one message is expected and the field must fall back to the
    ' previous 2026. The accepted 2025 that follows is what the save later writes to pn_escomp.
    Digita(frm.edEsaltro, "2030")
    Assert.Equal({"Esercizio 2030 inesistente"}, oApp.Messaggi)
    Assert.Equal("2026", frm.edEsaltro.Text)
    Digita(frm.edEsaltro, "2025")
    Assert.Equal("2025", frm.edEsaltro.Text)
    ' "P" hides the year field, but the 2025 typed above is kept: the save and the reopen both
    ' expect 2025.
    frm.cbEscomp.SelectedValue = "P"
    Assert.False(frm.edEsaltro.Visible)
    ' The number is set to 5 and then the date is changed. When focus returns to edNumreg, the
    ' number must be back to "0", so a date change resets the registration number.
    frm.edNumreg.Text = "5"
    frm.edDatreg.Focus()
    frm.edDatreg.Text = "01/12/2026"
    frm.edNumreg.Focus()
    Assert.Equal("0", frm.edNumreg.Text)
    ' The slip is built after the date and year are set. The asserts below show both survive into
    ' the saved prinot rows: exercise 2025 and date 01/12/2026.
    CicloDistintaTest.NuovaQuadrata(frm)
    frm.tlbSalva.PerformClick()
    Assert.Equal(2025, Valore("SELECT MAX(pn_escomp) FROM prinot"))
    Assert.Equal(New Date(2026, 12, 1), Valore("SELECT MAX(pn_datreg) FROM prinot"))
    frm.edNumreg.Text = "1"
    ' Enter on registration 1 reopens the saved slip. The grid shows again, and the exercise and
    ' combo come back as saved (2025, "P").
    Invio(frm.edNumreg)
    Assert.True(frm.grRighe.Visible)
    Assert.Equal(2025, frm.oCleDist.nEscompCorr)
    Assert.Equal("P", frm.cbEscomp.SelectedValue)
    ' A second Enter with the slip already open must leave the grid at 2 rows.
    Invio(frm.edNumreg)
    Assert.Equal(2, frm.grvRighe.RowCount)
    ' The Yes is queued before the click so the abandon confirmation from tlbRipristina is
    ' answered.
    oApp.Risposte.Enqueue(DialogResult.Yes)
    frm.tlbRipristina.PerformClick()
    frm.edNumreg.Text = "0"
    ' The handler is registered before the Enter that opens FRMCGSESC. It sets currency 1 and
    ' confirms, so number 0 starts a new slip (bNew) with edCausale shown.
    Dialoghi.Quando(Of FRMCGSESC)(Sub(f)
                                    f.edValuta.Text = "1"
                                    f.cmdOk.PerformClick()
                                  End Sub)
    Invio(frm.edNumreg)
    Assert.True(frm.grRighe.Visible)
    Assert.True(frm.oCleDist.bNew)
    Assert.True(frm.edCausale.Visible)
  End Sub

  ''' <summary>The notes dialog as the user sees it: its lines get strRighe ("" leaves a line as it is), strTasto is clicked; returns the lines it showed.</summary>
  Private Shared Function Note(ByVal d As FRMCGPNN1, ByVal strTasto As String, ByVal ParamArray strRighe() As String) As String
    ' Collects every line's text before it is overwritten, each followed by "|". Eight lines
    ' always give eight separators, for example "Nota uno||Nota tre||||||".
    Dim strLette As String = ""
    For i As Integer = 1 To 8
      ' Assert.Single fails unless exactly one control with that name exists anywhere in the
      ' dialog, because Find searches all children.
      Dim ed As Control = Assert.Single(d.Controls.Find("edDescr" & i, True))
      strLette &= ed.Text & "|"
      ' The length check lets callers pass fewer than eight values. An empty value keeps the line,
      ' so blanking a line needs a space, as NoteDellaRegistrazione does.
      If i <= strRighe.Length AndAlso strRighe(i - 1) <> "" Then ed.Text = strRighe(i - 1)
    Next
    ' The button is found by name the same way; clicking it closes the dialog with Ok or Annulla.
    CType(Assert.Single(d.Controls.Find(strTasto, True)), Button).PerformClick()
    Return strLette
  End Function

  <Theory>
  <InlineData("FRMCGDIST")>
  <InlineData("FRMCGDIST_F")>
  Public Sub NoteDellaRegistrazione(ByVal strForm As String)
    Dim frm = Avvia(strForm)
    CicloDistintaTest.NuovaQuadrata(frm)
    ' Cancelling must not add a PNNOTE row to the screen's dataset, even though a line was typed.
    Dialoghi.Quando(Of FRMCGPNN1)(Sub(d) Note(d, "cmdAnnulla", "Da non scrivere"))
    frm.cmdDescr.PerformClick()
    Assert.Equal(0, frm.dsDist.Tables("PNNOTE").Rows.Count)
    Dialoghi.Quando(Of FRMCGPNN1)(Sub(d) Note(d, "cmdOk", "Nota uno", "", "Nota tre"))
    frm.cmdDescr.PerformClick()
    frm.tlbSalva.PerformClick()
    ' Uses SQL || concatenation, so an empty second note shows as two adjacent pipes.
    Assert.Equal("Nota uno||Nota tre", Valore("SELECT py_note_1 || '|' || py_note_2 || '|' || py_note_3 FROM pnnote"))
    frm.tlbApri.PerformClick()
    Dim strLette As String = ""
    Dialoghi.Quando(Of FRMCGPNN1)(Sub(d) strLette = Note(d, "cmdOk", " ", "", " "))
    frm.cmdDescr.PerformClick()
    Assert.Equal("Nota uno||Nota tre||||||", strLette)
    frm.tlbSalva.PerformClick()
    ' With only blank notes left, the save must remove the pnnote row entirely rather than store
    ' empty lines.
    Assert.Equal(0L, Valore("SELECT COUNT(*) FROM pnnote"))
    Assert.Empty(oApp.Messaggi)
  End Sub

  <Theory>
  <InlineData("FRMCGDIST")>
  <InlineData("FRMCGDIST_F")>
  Public Sub SelezionaTuttiEDateValuta(ByVal strForm As String)
    Dim frm = Avvia(strForm)
    CicloDistintaTest.NuovaQuadrata(frm)
    ' Both items are unmarked first, so the 1500 total below can only come from cmdSelectAll
    ' marking them again.
    frm.grvRighe.SetRowCellValue(0, "sc_flsaldato", "N")
    frm.grvRighe.SetRowCellValue(1, "sc_flsaldato", "N")
    frm.cmdSelectAll.PerformClick()
    Assert.Equal(1500D, NTSCDec(frm.edTotale.Text))
    ' Risposte is consumed in order. The first date has month 13 and is refused, which produces
    ' the error and a second prompt; the second date is accepted. The expected messages show
    ' prompt, error, prompt.
    oApp.Risposte.Enqueue("31/13/2026")
    oApp.Risposte.Enqueue("20/12/2026")
    frm.cmdContoValuta.PerformClick()
    ' Values are set through NTSTextDB. The account 1490 and expenses 10 add up to the 1500 total,
    ' so the save can balance.
    frm.edContoSpese.NTSTextDB = "5100"
    frm.edTotConto.NTSTextDB = "1490"
    frm.edTotContoSpese.NTSTextDB = "10"
    oApp.Risposte.Enqueue("21/12/2026")
    frm.cmdContoSpeseValuta.PerformClick()
    frm.cmdCa.PerformClick()
    frm.tlbSalva.PerformClick()
    Assert.Equal({"Data valuta del conto:", "La data inserita non è corretta!", "Data valuta del conto:", "Data valuta del conto spese:"}, oApp.Messaggi)
    ' Only rows with a value date are listed, ordered by pn_riga. Type C carries the account date
    ' and type E carries the expenses date.
    Assert.Equal("C20/12/2026|E21/12/2026", String.Join("|", oMenu.EseguiQuery("SELECT pn_tiporiga || to_char(pn_datval, 'DD/MM/YYYY') FROM prinot WHERE pn_datval IS NOT NULL ORDER BY pn_riga").Rows.Cast(Of DataRow).Select(Function(r) r(0))))
    ' No FRMCXPRIA window may remain open after cmdCa and the save.
    Assert.False(Application.OpenForms.Cast(Of Form).Any(Function(f) TypeOf f Is FRMCXPRIA))
  End Sub

  <Theory>
  <InlineData("FRMCGDIST")>
  <InlineData("FRMCGDIST_F")>
  Public Sub EventiDellEntityEDeselezionaTutti(ByVal strForm As String)
    Dim frm = Avvia(strForm)
    CicloDistintaTest.NuovaQuadrata(frm)
    ' Unmarking the second item, 500, leaves a total of 1000. Against the 1500 already on the
    ' account, the difference becomes 1000 - 1500 = -500.
    frm.grvRighe.SetRowCellValue(1, "sc_flsaldato", "N")
    Assert.Equal({1000D, -500D}, {NTSCDec(frm.edTotale.Text), NTSCDec(frm.edDiffDa.Text)})
    ' The change above makes Ripristina ask for confirmation, and that question is the only
    ' message.
    frm.tlbRipristina.PerformClick()
    Assert.Equal({"Confermi l'abbandono?"}, oApp.Messaggi)
    ' The deselect check runs only for FRMCGDIST.
    If strForm <> "FRMCGDIST" Then Return
    frm.cmdDeselectAll.PerformClick()
    Assert.Equal(0D, NTSCDec(frm.edTotale.Text))
  End Sub

  <Theory>
  <InlineData("FRMCGDIST")>
  <InlineData("FRMCGDIST_F")>
  Public Sub CodiciNonValidiColoratiInGriglia(ByVal strForm As String)
    Dim frm = Avvia(strForm)
    CicloDistintaTest.Nuovo(frm)
    ' Row 0 gets an unknown ABI and row 1 an unknown CAB. The expected colours show banc1 follows
    ' the ABI check and banc2 follows the CAB check.
    frm.grvRighe.SetRowCellValue(0, "sc_abi", 5034)
    frm.grvRighe.SetRowCellValue(0, "sc_cab", 0)
    frm.grvRighe.SetRowCellValue(1, "sc_cab", 9999)
    ' Focus moves into the grid and out again, twice, before the colour columns are read. The
    ' assertions rely on them being set by then.
    frm.grRighe.DataGridView.Focus()
    frm.edDescr.Focus()
    frm.grRighe.DataGridView.Focus()
    frm.edDescr.Focus()
    ' An unmarked cell reads -1 because Color.White.ToArgb is 0xFFFFFFFF, which is -1 as an
    ' Integer.
    Dim salmon As Integer = Drawing.Color.Salmon.ToArgb
    Dim dtt As DataTable = frm.dsDist.Tables("SCADEN")
    Assert.Equal({salmon, -1, salmon, -1}, {dtt.Rows(0)("backcolor_sc_abi"), dtt.Rows(0)("backcolor_sc_cab"), dtt.Rows(0)("backcolor_sc_banc1"), dtt.Rows(0)("backcolor_sc_banc2")})
    Assert.Equal({-1, salmon, -1, salmon}, {dtt.Rows(1)("backcolor_sc_abi"), dtt.Rows(1)("backcolor_sc_cab"), dtt.Rows(1)("backcolor_sc_banc1"), dtt.Rows(1)("backcolor_sc_banc2")})
    Dim dgv As DataGridView = frm.grRighe.DataGridView
    ' GetCellDisplayRectangle returns an empty rectangle for columns scrolled out of view. The
    ' grid is widened and Attendi lets layout run so the checked columns are displayed.
    frm.grRighe.Width = 2500
    Attendi()
    Using bmp As New Drawing.Bitmap(dgv.Width, dgv.Height)
      ' Renders the grid and samples a pixel 3 points inside each cell. This shows the colour
      ' columns actually drive painting: salmon for row 0 ABI, white for row 0 CAB.
      dgv.DrawToBitmap(bmp, New Drawing.Rectangle(0, 0, dgv.Width, dgv.Height))
      For Each c In {New With {.Riga = 0, .Col = "sc_abi", .Colore = salmon}, New With {.Riga = 0, .Col = "sc_cab", .Colore = Drawing.Color.White.ToArgb}}
        Dim rect As Drawing.Rectangle = dgv.GetCellDisplayRectangle(dgv.Columns(c.Col).Index, c.Riga, False)
        Assert.Equal(c.Colore, bmp.GetPixel(rect.X + 3, rect.Y + 3).ToArgb)
      Next
    End Using
    Assert.Empty(oApp.Messaggi)
  End Sub

  <Theory>
  <InlineData("FRMCGDIST", "edBanca", "1", "lbBanca", "Banca Demo")>
  <InlineData("FRMCGDIST_F", "edBanca", "1", "lbBanca", "Banca Demo")>
  <InlineData("FRMCGDIST", "edCausale", "20", "lbCausale", "Distinta pagamenti")>
  <InlineData("FRMCGDIST", "edConto", "1000", "lbConto", "Rossi Mario S.p.A.")>
  <InlineData("FRMCGDIST_F", "edContoSpese", "5100", "lbContoSpese", "Spese bancarie")>
  <InlineData("FRMCGDIST", "edContoSpese", "5100", "lbContoSpese", "Spese bancarie")>
  Public Sub CodiceNotoEInesistente(ByVal strForm As String, ByVal strCampo As String, ByVal strCodice As String, ByVal strLabel As String, ByVal strDescr As String)
    Dim frm = Avvia(strForm)
    CicloDistintaTest.Nuovo(frm)
    ' CallByName reads the control property named by strCampo late-bound, so one Theory covers
    ' several field and label pairs.
    Dim ed As NTSTextBox = CallByName(frm, strCampo, CallType.Get)
    Digita(ed, strCodice)
    Assert.Equal(strDescr, CallByName(frm, strLabel, CallType.Get).Text)
    ' An unknown code must give one message and restore both the previous code and its
    ' description. cmdCa adds no message of its own.
    Digita(ed, "777")
    frm.cmdCa.PerformClick()
    Assert.Equal({"Codice 777 inesistente"}, oApp.Messaggi)
    Assert.Equal(strCodice, ed.Text)
    Assert.Equal(strDescr, CallByName(frm, strLabel, CallType.Get).Text)
    ' Code 0 is accepted as "none" and clears the description.
    Digita(ed, "0")
    Assert.Equal("", CallByName(frm, strLabel, CallType.Get).Text)
  End Sub

  <Theory>
  <InlineData("FRMCGDIST")>
  <InlineData("FRMCGDIST_F")>
  Public Sub CausaleContoSpeseCambioETotali(ByVal strForm As String)
    Dim frm = Avvia(strForm)
    ' A RIBA slip in currency 1 loads the exchange rate 1.15 and a currency total of 110.
    CicloDistintaTest.Nuovo(frm, 2, "A", 1)
    Assert.Equal({1.15D, 110D}, {NTSCDec(frm.edCambio.Text), NTSCDec(frm.edTotaleV.Text)})
    Assert.Equal("Dollaro USA", frm.lbValuta.Text)
    Digita(frm.edCausale, "20")
    Digita(frm.edContoSpese, "5100")
    Assert.Equal({20, 0}, {frm.oCleDist.nCausale, frm.oCleDist.dttTabcauc.Rows(0)("tb_codcacad")})
    Assert.Equal("S", frm.oCleDist.dttContoSpese.Rows(0)("an_flci"))
    ' The text uses a decimal comma, "1,2", and oCleDist must hold 1.2.
    Digita(frm.edCambio, "1,2")
    Assert.Equal(1.2D, frm.oCleDist.dCambio)
    Digita(frm.edTotConto, "60")
    Digita(frm.edTotContoV, "70")
    ' In currency, 110 - 70 leaves 40. The euro difference is also 40 after 60 on the account.
    ' Adding 40 of expenses on both sides brings both differences to 0.
    Assert.Equal({40D, 40D}, {NTSCDec(frm.edDiffDa.Text), NTSCDec(frm.edDiffDaV.Text)})
    Digita(frm.edTotContoSpese, "40")
    Digita(frm.edTotContoSpeseV, "40")
    Assert.Equal({0D, 0D}, {NTSCDec(frm.edDiffDa.Text), NTSCDec(frm.edDiffDaV.Text)})
  End Sub

  <Theory>
  <InlineData("FRMCGDIST")>
  <InlineData("FRMCGDIST_F")>
  Public Sub AnnoENumeroDistinta(ByVal strForm As String)
    Dim frm = Avvia(strForm)
    CicloDistintaTest.NuovaQuadrata(frm)
    ' Saves slip 1 of the current year, so number 1 is taken there.
    frm.tlbSalva.PerformClick()
    Dialoghi.Quando(Of FRMCGSESC)(Sub(f)
                                    f.edValuta.Text = "1"
                                    f.cmdOk.PerformClick()
                                  End Sub)
    frm.tlbNuovo.PerformClick()
    ' Number 1 is already used, so the field falls back to the next free number, 2.
    Digita(frm.edDistNum, "1")
    Assert.Equal({"Numero distinta 1 non valido o già utilizzato"}, oApp.Messaggi)
    Assert.Equal("2", frm.edDistNum.Text)
    ' Numbering is per year, so in 2025 number 1 is free and both year and number are accepted.
    Digita(frm.edDistAnno, "2025")
    Digita(frm.edDistNum, "1")
    Assert.Equal({2025, 1}, {frm.oCleDist.nDistAnno, frm.oCleDist.lDistNum})
    oApp.Messaggi.Clear()
    ' Moving the year back to the current one makes number 1 clash again. The year change is
    ' refused, and the field and oCleDist both stay at 2025.
    Digita(frm.edDistAnno, DateTime.Now.Year.ToString)
    Assert.Equal({"Numero distinta 1 non valido o già utilizzato"}, oApp.Messaggi)
    Assert.Equal({"2025", "2025"}, {frm.edDistAnno.Text, frm.oCleDist.nDistAnno.ToString})
  End Sub
End Class
