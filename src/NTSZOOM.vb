''' <summary>
''' Zoom: a search window on the codes of a company table. It gets the starting code in strIn and
''' the filters in CLE__PATB; the choice goes back in strIn (for ZOOMPARTITARI in lNumreg and strDatreg).
''' </summary>
Public Class NTSZOOM
  Inherits Form

  Public Shared strIn As String = ""
  Public Shared oMenu As CLE__MENU

  ''' <summary>Query of each zoom: code, description (and date for ZOOMPARTITARI); @p0 is the company.</summary>
  Private Shared ReadOnly dicZoom As New Dictionary(Of String, String) From {
    {"ZOOMTABCAUC", "SELECT tb_codcauc AS codice, tb_descauc AS descrizione FROM tabcauc WHERE codditt = @p0 ORDER BY 1"},
    {"ZOOMANAGRA", "SELECT an_conto AS codice, an_descr1 AS descrizione FROM anagra WHERE codditt = @p0 ORDER BY 1"},
    {"ZOOMTABBANC", "SELECT tb_codbanc AS codice, tb_desbanc AS descrizione FROM tabbanc WHERE codditt = @p0 ORDER BY 1"},
    {"ZOOMTABVALU", "SELECT tb_codvalu AS codice, tb_desvalu AS descrizione FROM tabvalu WHERE codditt = @p0 ORDER BY 1"},
    {"ZOOMTABESCO", "SELECT tb_codesco AS codice, tb_desesco AS descrizione FROM tabesco WHERE codditt = @p0 ORDER BY 1"},
    {"ZOOMABICAB", "SELECT abccab AS codice, abcdes AS descrizione FROM cab WHERE codditt = @p0 AND abcabi = @p1 ORDER BY 1"},
    {"ZOOMPARTITARI", "SELECT pn_numreg AS codice, MAX(pn_descr) AS descrizione, pn_datreg AS data FROM prinot " &
                      "WHERE codditt = @p0 AND pn_conto = @p2 AND pn_escomp = @p3 AND pn_flint = @p4 GROUP BY pn_datreg, pn_numreg ORDER BY 3, 1"}}

  Public edFiltro As New TextBox
  Public grLista As New DataGridView
  Public cmdOk As New Button
  Public cmdAnnulla As New Button
  Private dvLista As DataView

  ''' <summary>
  ''' Runs the zoom named strZoom and writes the chosen row back: for ZOOMPARTITARI into
  ''' oPar.lNumreg and oPar.strDatreg, and for every other zoom into the shared strIn. oMenu must be
  ''' set first, and a name missing from dicZoom throws before any query runs.
  ''' </summary>
  Public Shared Sub ZoomStrIn(ByVal strZoom As String, ByVal strDitta As String, ByVal oPar As CLE__PATB)
    ' Every query gets the same five values, in the order of its @p0 to @p4 placeholders. Each SQL
    ' text uses only the ones it names, so strDescr is read as a number only by ZOOMABICAB.
    Dim dtt As DataTable = oMenu.EseguiQuery(dicZoom(strZoom), strDitta, NTSCInt(oPar.strDescr), _
                                             oPar.lContoCF, oPar.nEscomp, If(oPar.strIntegr = "S", "S", "N"))
    Using frm As New NTSZOOM(strZoom, dtt)
      ' For ZOOMABICAB, strDescr has already filtered the query, so it is not reused as a
      ' description filter. For the other zooms, this text fires the filter handler set in New.
      If strZoom <> "ZOOMABICAB" Then frm.edFiltro.Text = oPar.strDescr
      ' Cancel, or OK with no current row, leaves strIn and oPar as they were.
      If frm.ShowDialog() <> DialogResult.OK OrElse frm.grLista.CurrentRow Is Nothing Then Return
      Dim row As DataRowView = CType(frm.grLista.CurrentRow.DataBoundItem, DataRowView)
      If strZoom = "ZOOMPARTITARI" Then
        oPar.lNumreg = NTSCInt(row("codice"))
        oPar.strDatreg = CDate(row("data")).ToShortDateString
      Else
        strIn = NTSCStr(row("codice"))
      End If
    End Using
  End Sub

  Public Sub New(ByVal strZoom As String, ByVal dtt As DataTable)
    Text = "Zoom " & strZoom
    Size = New Size(520, 420)
    StartPosition = FormStartPosition.CenterParent
    dvLista = dtt.DefaultView
    edFiltro.Dock = DockStyle.Top
    grLista.Dock = DockStyle.Fill
    grLista.ReadOnly = True
    grLista.AllowUserToAddRows = False
    grLista.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    grLista.DataSource = dvLista
    Dim pnTasti As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 34, .FlowDirection = FlowDirection.RightToLeft}
    cmdAnnulla.Text = "&Annulla"
    cmdAnnulla.DialogResult = DialogResult.Cancel
    cmdOk.Text = "&Ok"
    cmdOk.DialogResult = DialogResult.OK
    pnTasti.Controls.AddRange(New Control() {cmdAnnulla, cmdOk})
    ' The grid is added first because docking is laid out from the last control to the first. The
    ' filter box and the buttons take the top and bottom edges, and the filled grid gets what is
    ' left.
    Controls.AddRange(New Control() {grLista, edFiltro, pnTasti})
    AcceptButton = cmdOk
    CancelButton = cmdAnnulla
    ' Quote, bracket, percent and asterisk are escaped so the typed text matches literally
    ' anywhere in the description; typing 50% gives descrizione LIKE '%50[%]%'.
    AddHandler edFiltro.TextChanged, Sub() dvLista.RowFilter = "descrizione LIKE '%" & edFiltro.Text.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("*", "[*]") & "%'"
    AddHandler grLista.CellDoubleClick, Sub() DialogResult = DialogResult.OK
  End Sub

End Class
