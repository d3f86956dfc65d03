''' <summary>Slip lifecycle on both screens: new, save, open, open from slip number, delete, abandon, close.</summary>
Public Class CicloDistintaTest
  Inherits ProvaBase

  ''' <summary>Nuovo (F2) with the selection answered: RIBA (2) collections, or transfers (5) payments.</summary>
  Public Shared Sub Nuovo(ByVal frm As Object, Optional ByVal nTipo As Integer = 2, Optional ByVal strLato As String = "A",
                          Optional ByVal nValuta As Integer = 0)
    ' The handler must be registered before tlbNuovo opens FRMCGSESC. nTipo is the 1-based
    ' position in cbTipopag (2 gives index 1, 5 gives index 4). "A" picks the first side and any
    ' other value the second.
    Dialoghi.Quando(Of FRMCGSESC)(Sub(f)
                                    f.cbTipopag.SelectedIndex = nTipo - 1
                                    f.cbDarave.SelectedIndex = If(strLato = "A", 0, 1)
                                    f.edValuta.Text = nValuta.ToString
                                    f.cmdOk.PerformClick()
                                  End Sub)
    frm.tlbNuovo.PerformClick()
  End Sub

  ''' <summary>A new slip with bank 1 and its counterpart 5000 closing the balance.</summary>
  Public Shared Sub NuovaQuadrata(ByVal frm As Object, Optional ByVal nTipo As Integer = 2, Optional ByVal strLato As String = "A",
                                  Optional ByVal nValuta As Integer = 0)
    ' Bank 1 and account 5000 are set, then tlbChiudiRegSaldo puts the remaining difference on the
    ' account: 1500 with the default items.
    Nuovo(frm, nTipo, strLato, nValuta)
    frm.edBanca.NTSTextDB = "1"
    frm.edConto.NTSTextDB = "5000"
    frm.tlbChiudiRegSaldo.PerformClick()
  End Sub

  <Theory>
  <InlineData("FRMCGDIST")>
  <InlineData("FRMCGDIST_F")>
  Public Sub NuovaDistintaSalvataERiaperta(ByVal strForm As String)
    Dim frm = Avvia(strForm)
    Nuovo(frm)
    Assert.True(frm.grRighe.Visible)
    Assert.Equal(2, frm.grvRighe.RowCount)
    ' The defaults, type 2 and side "A", give a RIBA slip numbered 1 with causale 10, in euro.
    Assert.Equal({"RIBA", "1", "10", "Distinta incassi", "Euro"}, {frm.lbDistinta.Text, frm.edDistNum.Text, frm.edCausale.Text, frm.lbCausale.Text, frm.lbValuta.Text})
    Assert.Equal(1500D, NTSCDec(frm.edTotale.Text))
    frm.edBanca.NTSTextDB = "1"
    frm.edConto.NTSTextDB = "5000"
    frm.tlbChiudiRegSaldo.PerformClick()
    Assert.Equal(1500D, NTSCDec(frm.edTotConto.Text))
    ' After the save the grid hides. Both items must be marked saldato and in a slip (number 1,
    ' bank 1).
    frm.tlbSalva.PerformClick()
    Assert.Empty(oApp.Messaggi)
    Assert.False(frm.grRighe.Visible)
    Assert.Equal(2L, Valore("SELECT COUNT(*) FROM scaden WHERE sc_flsaldato = 'S' AND sc_fldis = 'S' AND sc_numdist = 1 AND sc_codbanc = 1"))
    ' The saved entry has one credit line per customer (A1000, A1001) and the debit counterpart
    ' D5000, in pn_riga order.
    Assert.Equal("A1000|A1001|D5000", String.Join("|", oMenu.EseguiQuery("SELECT pn_darave || pn_conto AS r FROM prinot ORDER BY pn_riga").Rows.Cast(Of DataRow).Select(Function(r) r(0))))
    frm.tlbApri.PerformClick()
    Assert.Equal(2, frm.grvRighe.RowCount)
    ' Reopened amounts come back formatted with a decimal comma, such as "1500,00".
    Assert.Equal({"1500,00", "5000", "Banca Demo c/c", "Banca Demo"}, {frm.edTotConto.Text, frm.edConto.Text, frm.lbConto.Text, frm.lbBanca.Text})
    Assert.Equal(0D, NTSCDec(frm.edDiffDa.Text))
    ' Delete is enabled for a saved slip once reopened; a new unsaved slip has it disabled.
    Assert.True(frm.tlbCancella.Enabled)
    Assert.Empty(oApp.Messaggi)
  End Sub

  <Theory>
  <InlineData("FRMCGDIST")>
  <InlineData("FRMCGDIST_F")>
  Public Sub ApriDaNumeroDistinta(ByVal strForm As String)
    Dim frm = Avvia(strForm)
    NuovaQuadrata(frm)
    frm.tlbSalva.PerformClick()
    ' The number is kept and then cleared, so the reopening can only come from the slip number.
    Dim strNumreg As String = frm.edNumreg.Text
    frm.edNumreg.Text = "0"
    ' Each call registers an answer for FRMCGSED1 (type 2, the given number) before clicking
    ' tlbApriDaDist.
    Dim fnApri = Sub(nNumero As Integer)
                   Dialoghi.Quando(Of FRMCGSED1)(Sub(f)
                                                   f.cbTipopag.SelectedValue = "2"
                                                   f.edNumero.Text = nNumero.ToString
                                                   f.cmdOk.PerformClick()
                                                 End Sub)
                   frm.tlbApriDaDist.PerformClick()
                 End Sub
    ' Slip 7 does not exist, so the only effect is the message.
    fnApri(7)
    Assert.Equal({"Nessuna distinta trovata"}, oApp.Messaggi)
    fnApri(1)
    Assert.Equal(strNumreg, frm.edNumreg.Text)
    Assert.Equal(2, frm.grvRighe.RowCount)
    Assert.Equal(1500D, NTSCDec(frm.edTotConto.Text))
  End Sub

  <Theory>
  <InlineData("FRMCGDIST")>
  <InlineData("FRMCGDIST_F")>
  Public Sub ApriSenzaNumeroOInesistente(ByVal strForm As String)
    Dim frm = Avvia(strForm)
    ' The first click has no number and only asks for one. Number 99 then fails with a message
    ' carrying the date field's value, today's date.
    frm.tlbApri.PerformClick()
    frm.edNumreg.Text = "99"
    frm.tlbApri.PerformClick()
    Assert.Equal({"Indicare la data ed il numero di registrazione da aprire", "Registrazione 99 del " & Today.ToShortDateString & " inesistente o non di una distinta"}, oApp.Messaggi)
    Assert.False(frm.grRighe.Visible)
  End Sub

  <Theory>
  <InlineData("FRMCGDIST")>
  <InlineData("FRMCGDIST_F")>
  Public Sub CancellaLiberaLeScadenze(ByVal strForm As String)
    Dim frm = Avvia(strForm)
    NuovaQuadrata(frm)
    Assert.False(frm.tlbCancella.Enabled)
    frm.tlbSalva.PerformClick()
    frm.tlbApri.PerformClick()
    ' With No the deletion is dropped and the slip stays open.
    oApp.Risposte.Enqueue(DialogResult.No)
    frm.tlbCancella.PerformClick()
    Assert.True(frm.grRighe.Visible)
    oApp.Risposte.Enqueue(DialogResult.Yes)
    frm.tlbCancella.PerformClick()
    Assert.False(frm.grRighe.Visible)
    ' With Yes, the entry lines are removed and the items lose both flags.
    Assert.Equal(0L, Valore("SELECT COUNT(*) FROM prinot"))
    Assert.Equal(0L, Valore("SELECT COUNT(*) FROM scaden WHERE sc_fldis = 'S' OR sc_flsaldato = 'S'"))
    ' A new slip finds the same two items again, so the deletion released them.
    Nuovo(frm)
    Assert.Equal(2, frm.grvRighe.RowCount)
  End Sub

  <Theory>
  <InlineData("FRMCGDIST")>
  <InlineData("FRMCGDIST_F")>
  Public Sub RipristinaChiedeSoloDopoUnaModifica(ByVal strForm As String)
    Dim frm = Avvia(strForm)
    Nuovo(frm)
    ' An untouched new slip is abandoned without any question.
    frm.tlbRipristina.PerformClick()
    Assert.Empty(oApp.Messaggi)
    Assert.False(frm.grRighe.Visible)
    Nuovo(frm)
    ' After a change, Ripristina asks. No keeps the slip; Yes clears the screen and writes
    ' nothing.
    frm.edDescr.NTSTextDB = "Distinta di prova"
    oApp.Risposte.Enqueue(DialogResult.No)
    frm.tlbRipristina.PerformClick()
    Assert.True(frm.grRighe.Visible)
    oApp.Risposte.Enqueue(DialogResult.Yes)
    frm.tlbRipristina.PerformClick()
    Assert.Equal({"Confermi l'abbandono?", "Confermi l'abbandono?"}, oApp.Messaggi)
    Assert.False(frm.grRighe.Visible)
    Assert.Equal("", frm.edDescr.Text)
    Assert.Equal(0L, Valore("SELECT COUNT(*) FROM prinot"))
  End Sub

  <Theory>
  <InlineData("FRMCGDIST")>
  <InlineData("FRMCGDIST_F")>
  Public Sub ChiusuraSalvaLaDistintaOResta(ByVal strForm As String)
    Dim frm As Form = Avvia(strForm)
    Nuovo(frm)
    ' Closing with no bank refuses the save, shows the message and keeps the form open.
    frm.Close()
    Assert.Equal({"Indicare prima il codice Banca"}, oApp.Messaggi)
    Assert.True(frm.Visible)
    CType(frm, Object).edBanca.NTSTextDB = "1"
    CType(frm, Object).edConto.NTSTextDB = "5000"
    CType(frm, Object).tlbChiudiRegSaldo.PerformClick()
    ' Once balanced, closing saves the slip, so both items end up with sc_fldis = 'S'. The form
    ' may be disposed or just hidden.
    frm.Close()
    Assert.True(frm.IsDisposed OrElse Not frm.Visible)
    Assert.Equal(2L, Valore("SELECT COUNT(*) FROM scaden WHERE sc_fldis = 'S'"))
  End Sub

  <Theory>
  <InlineData("FRMCGDIST")>
  <InlineData("FRMCGDIST_F")>
  Public Sub NuovaDopoIlSalvataggioConLaRigaCorrenteOltreLeRighe(ByVal strForm As String)
    Dim frm = Avvia(strForm)
    NuovaQuadrata(frm, 5, "D")
    ' The second row is focused before the save. The next slip has only one row, so an old focused
    ' handle of 1 would lie beyond its rows. The test expects no message and item 103 in row 0.
    frm.grvRighe.FocusedRowHandle = 1
    frm.tlbSalva.PerformClick()
    Nuovo(frm, 2, "A", 1)
    Assert.Equal(1, frm.grvRighe.RowCount)
    Assert.Equal(103, CInt(frm.grvRighe.GetRowCellValue(0, "sc_numpar")))
    Assert.Empty(oApp.Messaggi)
  End Sub

  ''' <summary>Rules of the save: numbering per type and year, refusals, released items.</summary>
  <Fact>
  Public Sub NumerazionePerTipoEAnno()
    Dim frm = Avvia("FRMCGDIST")
    NuovaQuadrata(frm)
    frm.tlbSalva.PerformClick()
    ' Payment slips (type 5) have their own numbering, so this one is also 1.
    NuovaQuadrata(frm, 5, "D")
    Assert.Equal("1", frm.edDistNum.Text)
    oApp.Risposte.Enqueue(DialogResult.Yes)
    frm.tlbRipristina.PerformClick()
    ' After abandoning with Yes, a RIBA slip in currency 1 is numbered 2, after the saved RIBA 1,
    ' in the current year.
    NuovaQuadrata(frm, 2, "A", 1)
    Assert.Equal({"2", Today.Year.ToString, "1"}, {frm.edDistNum.Text, frm.edDistAnno.Text, frm.grvRighe.RowCount.ToString})
    Assert.Equal({"Confermi l'abbandono?"}, oApp.Messaggi)
  End Sub

  <Fact>
  Public Sub SalvataggioRifiutatoSenzaQuadraturaOConContoInesistente()
    Dim frm = Avvia("FRMCGDIST")
    Nuovo(frm)
    frm.edBanca.NTSTextDB = "1"
    ' With the bank but no account total, the save reports the 1500,00 difference. With 1500 set,
    ' it then stops on account 0.
    frm.tlbSalva.PerformClick()
    frm.edTotConto.NTSTextDB = "1500"
    frm.tlbSalva.PerformClick()
    ' Unknown bank 9 is refused and the field keeps 1. Nothing reaches prinot.
    frm.edBanca.NTSTextDB = "9"
    Assert.Equal({"La registrazione non quadra: differenza 1500,00", "Conto 0 inesistente", "Codice 9 inesistente"}, oApp.Messaggi)
    Assert.Equal("1", frm.edBanca.Text)
    Assert.True(frm.grRighe.Visible)
    Assert.Equal(0L, Valore("SELECT COUNT(*) FROM prinot"))
  End Sub

  <Fact>
  Public Sub LeScadenzeDeselezionateRestanoAperte()
    Dim frm = Avvia("FRMCGDIST")
    Nuovo(frm)
    frm.grvRighe.SetRowCellValue(1, "sc_flsaldato", "N")
    frm.edBanca.NTSTextDB = "1"
    frm.edConto.NTSTextDB = "5000"
    frm.tlbChiudiRegSaldo.PerformClick()
    frm.tlbSalva.PerformClick()
    Assert.Empty(oApp.Messaggi)
    ' The unmarked item of customer 1001 stays outside the slip ('N'). The query keeps to type 2
    ' items in currency 0.
    Assert.Equal("1000-S|1001-N", String.Join("|", oMenu.EseguiQuery("SELECT sc_conto || '-' || sc_fldis FROM scaden WHERE sc_tippaga = 2 AND sc_codvalu = 0 ORDER BY sc_conto").Rows.Cast(Of DataRow).Select(Function(r) r(0))))
  End Sub
End Class
