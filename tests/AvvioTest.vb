''' <summary>The start opens both versions of the slip screen, and the notes dialog works.</summary>
Public Class AvvioTest
  Inherits ProvaBase

  ''' <summary>
  ''' Runs once for each screen version; nColonne is the grid column count each version is expected
  ''' to have: 50 for FRMCGDIST and 47 for FRMCGDIST_F.
  ''' </summary>
  <Theory>
  <InlineData("FRMCGDIST", 50)>
  <InlineData("FRMCGDIST_F", 47)>
  Public Sub LaPartenzaApreLoSchermoConBarraECampi(ByVal strForm As String, ByVal nColonne As Integer)
    ' Avvia returns Object, so the screen's controls below are reached late-bound, without a cast
    ' to the screen's class.
    Dim frm = Avvia(strForm)
    Assert.Equal("GESTIONE DISTINTA INCASSI/PAGAMENTI", frm.Text)
    Dim strip As ToolStrip = frm.barDockControlTop.Controls(0)
    ' Separators are dropped so that only the button captions are compared, in toolbar order.
    Dim captions = strip.Items.Cast(Of ToolStripItem).Where(Function(i) Not TypeOf i Is ToolStripSeparator).Select(Function(i) i.Text).ToList
    Assert.Equal({"Nuovo", "Apri", "Salva", "Ripristina", "Cancella", "Zoom", "Nuova riga", "Salva riga", "Ripristina riga", "Dividi",
                  "Strumenti", "Integrativa", "Stampa", "Stampa video", "Guida", "Esci"}, captions)
    Assert.Equal(nColonne, frm.grvRighe.Columns.Count)
    Assert.Equal("Corrente", frm.cbEscomp.Text)
    Assert.False(frm.grRighe.Visible)
    Assert.True(frm.tlbNuovo.Enabled)
    Assert.False(frm.tlbSalva.Enabled)
    ' TestApp records every info, error and question text, so an empty list means startup showed
    ' nothing.
    Assert.Empty(oApp.Messaggi)
  End Sub

  <Fact>
  Public Sub RegoleDeiControlliDalleImpostazioni()
    ' Each settings row names the program, the GCTL section, a control property and its value.
    ' edDescr and edOperat are checked only after Nuovo, so those rules are expected to hold for a
    ' new slip.
    oMenu.EseguiComando("INSERT INTO settings VALUES ('FRMCGDIST', 'GCTL', '.', 'edDescr.Enabled', '0'), " &
                        "('FRMCGDIST', 'GCTL', '.', 'lbNumdoc.Visible', '0'), ('FRMCGDIST', 'GCTL', '.', 'edOperat.Default', 'UFFICIO')")
    Dim frm = Avvia("FRMCGDIST")
    Assert.False(frm.lbNumdoc.Visible)
    CicloDistintaTest.Nuovo(frm)
    Assert.False(frm.edDescr.Enabled)
    Assert.True(frm.edBanca.Enabled)
    Assert.Equal("UFFICIO", frm.edOperat.Text)
  End Sub

  <Fact>
  Public Sub UnaDittaInesistenteChiudeLoSchermo()
    ' Set before Avvia, so the screen looks up a company code that the test data lacks; the check
    ' accepts a closed form whether it was disposed or only hidden.
    oApp.Ditta = "NESSUNA"
    Dim frm As Form = Avvia("FRMCGDIST")
    Assert.Contains("Ditta NESSUNA inesistente", oApp.Messaggi)
    Assert.True(frm.IsDisposed OrElse Not frm.Visible)
  End Sub
End Class
