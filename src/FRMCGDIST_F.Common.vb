Partial Public Class FRMCGDIST_F
  Inherits FRM__CHIL

  ''' <summary>
  ''' Creates the controls and the slip entity, whose events reach GestisciEventiEntity. Called by
  ''' RunChild before the screen is shown.
  ''' </summary>
  Public Overloads Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, Optional ByVal Ditta As String = "", Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean
    oMenu = Menu
    oApp = oMenu.App
    oCallParams = Param
    ' An empty Ditta falls back to the application's current company, and the slip entity below is
    ' built for that company.
    DittaCorrente = If(Ditta <> "", Ditta, oApp.Ditta)
    GctlTipoDoc = ""
    Me.InitializeComponent()
    ' The size is read after InitializeComponent, so the window can never shrink below its
    ' designed size.
    Me.MinimumSize = Me.Size
    ' The event handlers below use oCleDist without checking it for Nothing, so Init must run
    ' before any of them fires.
    oCleDist = New CLECGDIST(oMenu, DittaCorrente)
    AddHandler oCleDist.RemoteEvent, AddressOf ThrowRemoteEvent
    Return True
  End Function

  ''' <summary>On the entity's "CALCOLATOT" event the totals are recomputed and the slip is marked changed.</summary>
  Public Overrides Sub GestisciEventiEntity(ByVal sender As Object, ByRef e As NTSEventArgs)
    ' The base handling runs first. TipoEvento can hold several event names separated by "|", so
    ' "X|CALCOLATOT" still triggers a recompute.
    MyBase.GestisciEventiEntity(sender, e)
    If e.TipoEvento.Split("|"c).Any(Function(s) s.StartsWith("CALCOLATOT")) Then
      Calcolatotali()
      ' The recomputed totals count as unsaved edits, so the slip is offered for saving.
      oCleDist.bHasChanged = True
    End If
  End Sub

  Public Overloads Sub InitControls()
    CLNCGDIST.InitControls(Me)
  End Sub

  ''' <summary>
  ''' Each wrapper from here on passes the form itself to the matching CLNCGDIST routine. Because
  ''' they are Overridable, a derived form can replace one step and keep the others.
  ''' </summary>
  Public Overridable Sub SetStato(ByVal nStato As Integer)
    CLNCGDIST.SetStato(Me, nStato)
  End Sub

  Public Overridable Function Salva() As Boolean
    Return CLNCGDIST.Salva(Me)
  End Function

  Public Overridable Sub Calcolatotali()
    CLNCGDIST.Calcolatotali(Me)
  End Sub

  Public Overridable Function LeggiDatiDitta() As Boolean
    Return CLNCGDIST.LeggiDatiDitta(Me)
  End Function

  Public Overridable Function OperazioneConsentita() As Boolean
    Return CLNCGDIST.OperazioneConsentita(Me)
  End Function

  Public Overridable Sub Stampa(ByVal nDest As Integer)
    CLNCGDIST.Stampa(Me, nDest)
  End Sub

  Public Overridable Sub InputDate(ByVal nTipo As Integer)
    CLNCGDIST.InputDate(Me, nTipo)
  End Sub

  Public Overridable Sub edBanca_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles edBanca.Validated
    ' The field name is paired with the table it is checked against.
    CLNCGDIST.ValidaCodice(Me, "Banca", "TABBANC")
  End Sub

  Public Overridable Sub edCausale_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles edCausale.Validated
    CLNCGDIST.Causale_Validated(Me)
  End Sub

  Public Overridable Sub edConto_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles edConto.Validated
    CLNCGDIST.ValidaCodice(Me, "Conto", "ANAGRA")
  End Sub

  Public Overridable Sub edContoSpese_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles edContoSpese.Validated
    ' dttContoSpese is also passed here. cmdCa_Click later reads this table's first row.
    CLNCGDIST.ValidaCodice(Me, "ContoSpese", "ANAGRA", oCleDist.dttContoSpese)
  End Sub

  Public Overridable Sub edCambio_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles edCambio.Validated
    CLNCGDIST.Cambio_Validated(Me)
  End Sub

  Public Overridable Sub edTotali_Validated(ByVal sender As Object, ByVal e As EventArgs) _
      Handles edTotConto.Validated, edTotContoV.Validated, edTotContoSpese.Validated, edTotContoSpeseV.Validated
    ' All four total boxes, in both local and foreign currency, trigger the same recompute.
    Calcolatotali()
  End Sub

  Public Overridable Sub edDistAnno_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles edDistAnno.Validated
    CLNCGDIST.DistAnno_Validated(Me)
  End Sub

  Public Overridable Sub edDistNum_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles edDistNum.Enter
    ' The number is stored as it stood when the box gained focus, so it is still available after
    ' editing, when the box is validated.
    lMemnumpro = NTSCInt(edDistNum.Text)
  End Sub

  Public Overridable Sub edDistNum_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles edDistNum.Validated
    CLNCGDIST.DistNum_Validated(Me)
  End Sub

  Public Overridable Sub grRighe_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles grRighe.Leave
    CLNCGDIST.Righe_Leave(Me)
  End Sub

End Class
