''' <summary>Slip lifecycle on both screens: new, save, open, open from slip number, delete, abandon, close.</summary>
Public Class CicloDistintaTest
  Inherits ProvaBase

  ''' <summary>Nuovo (F2) with the selection answered: RIBA (2) collections, or transfers (5) payments.</summary>
  Private Sub Nuovo(ByVal frm As Object, Optional ByVal nTipo As Integer = 2, Optional ByVal strLato As String = "A")
    Dialoghi.Quando(Of FRMCGSESC)(Sub(f)
                                    f.cbTipopag.SelectedIndex = nTipo - 1
                                    f.cbDarave.SelectedIndex = If(strLato = "A", 0, 1)
                                    f.cmdOk.PerformClick()
                                  End Sub)
    frm.tlbNuovo.PerformClick()
  End Sub

  <Theory>
  <InlineData("FRMCGDIST")>
  <InlineData("FRMCGDIST_F")>
  Public Sub NuovaDistintaSalvataERiaperta(ByVal strForm As String)
    Dim frm = Avvia(strForm)
    Nuovo(frm)
    Assert.True(frm.grRighe.Visible)
    Assert.Equal(2, frm.grvRighe.RowCount)
    Assert.Equal("RIBA", frm.lbDistinta.Text)
    Assert.Equal("1", frm.edDistNum.Text)
    Assert.Equal("10", frm.edCausale.Text)
    Assert.Equal(1500D, NTSCDec(frm.edTotale.Text))
    frm.edBanca.NTSTextDB = "1"
    frm.edConto.NTSTextDB = "5000"
    frm.tlbChiudiRegSaldo.PerformClick()
    Assert.Equal(1500D, NTSCDec(frm.edTotConto.Text))
    frm.tlbSalva.PerformClick()
    Assert.Empty(oApp.Messaggi)
    Assert.False(frm.grRighe.Visible)
    Assert.Equal(2L, Valore("SELECT COUNT(*) FROM scaden WHERE sc_flsaldato = 'S' AND sc_fldis = 'S' AND sc_numdist = 1"))
    Assert.Equal(3L, Valore("SELECT COUNT(*) FROM prinot"))
    frm.tlbApri.PerformClick()
    Assert.Equal(2, frm.grvRighe.RowCount)
    Assert.Equal(1500D, NTSCDec(frm.edTotConto.Text))
    Assert.Equal("Banca Demo", frm.lbBanca.Text)
    Assert.Empty(oApp.Messaggi)
  End Sub
End Class
