' Stand-in for the suite's due-item selection program (FRMCGSESC/BNCGSESC), started by RunChild.
' The user picks the payment type (fixed when the caller passes one in dPar2), the side (A
' collections, D payments), the currency and a due-date range; Ok returns the filter in strPar1,
' e.g. "sc_tippaga = 2 AND sc_darave = 'A' AND sc_codvalu = 0 AND sc_datsca <= '2026-12-31'", and
' the currency in dPar1. Annulla leaves strPar1 "".
Public Class FRMCGSESC
  Inherits FRM__CHIL

  Public oCallParams As CLE__CLDP
  Public cbTipopag As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(110, 8), .Width = 150}
  Public cbDarave As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(110, 36), .Width = 150}
  Public edValuta As New TextBox With {.Location = New Point(110, 64), .Width = 60, .Text = "0"}
  Public edDaData As New TextBox With {.Location = New Point(110, 92), .Width = 90}
  Public edAData As New TextBox With {.Location = New Point(110, 120), .Width = 90}
  Public WithEvents cmdOk As New Button With {.Text = "&Ok", .Location = New Point(280, 6)}
  Public WithEvents cmdAnnulla As New Button With {.Text = "&Annulla", .Location = New Point(280, 36)}

  Public Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, Optional ByVal Ditta As String = "", Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean
    oMenu = Menu
    oApp = oMenu.App
    oCallParams = Param
    DittaCorrente = Ditta
    Text = "Selezione scadenze"
    ClientSize = New Size(370, 152)
    StartPosition = FormStartPosition.CenterParent
    cbTipopag.Items.AddRange(New Object() {"1 Tratta", "2 RIBA", "3 Rim.Diretta", "4 Contanti", "5 Accr.Bancario"})
    cbDarave.Items.AddRange(New Object() {"A Incassi", "D Pagamenti"})
    cbTipopag.SelectedIndex = If(NTSCInt(Param.dPar2) > 0, NTSCInt(Param.dPar2) - 1, 1)
    cbTipopag.Enabled = NTSCInt(Param.dPar2) = 0
    cbDarave.SelectedIndex = 0
    edValuta.Text = NTSCInt(Param.dPar1).ToString
    For Each s As String In {"Tipo pagamento", "Incassi/pagamenti", "Valuta", "Scadenza dal", "Scadenza al"}
      Controls.Add(New Label With {.Text = s, .Location = New Point(8, 11 + 28 * Controls.Count), .AutoSize = True})
    Next
    Controls.AddRange(New Control() {cbTipopag, cbDarave, edValuta, edDaData, edAData, cmdOk, cmdAnnulla})
    Return True
  End Function

  Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOk.Click
    For Each ed As TextBox In {edDaData, edAData}
      If ed.Text.Trim <> "" AndAlso Not IsDate(ed.Text) Then
        oApp.MsgBoxErr("Data non valida: " & ed.Text)
        Return
      End If
    Next
    Dim strFiltro As String = "sc_tippaga = " & (cbTipopag.SelectedIndex + 1) & " AND sc_darave = '" & cbDarave.Text.Substring(0, 1) &
                              "' AND sc_codvalu = " & NTSCInt(edValuta.Text)
    If IsDate(edDaData.Text) Then strFiltro &= " AND sc_datsca >= '" & CDate(edDaData.Text).ToString("yyyy-MM-dd") & "'"
    If IsDate(edAData.Text) Then strFiltro &= " AND sc_datsca <= '" & CDate(edAData.Text).ToString("yyyy-MM-dd") & "'"
    oCallParams.strPar1 = strFiltro
    oCallParams.dPar1 = NTSCInt(edValuta.Text)
    Close()
  End Sub

  Private Sub cmdAnnulla_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAnnulla.Click
    oCallParams.strPar1 = ""
    Close()
  End Sub

End Class
