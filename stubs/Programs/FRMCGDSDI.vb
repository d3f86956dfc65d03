' Stand-in for the suite's company data program (FRMCGDSDI/BNCGDSDI): shows the company record.
Public Class FRMCGDSDI
  Inherits FRM__CHIL

  Public grDati As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}

  Public Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, Optional ByVal Ditta As String = "", Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean
    oMenu = Menu
    oApp = oMenu.App
    DittaCorrente = Ditta
    Text = "Dati ditta " & Ditta
    Size = New Size(500, 420)
    Dim dttDitta As DataTable = oMenu.EseguiQuery("SELECT * FROM tabanaz WHERE codditt = @p0", Ditta)
    Dim dttDati As New DataTable
    dttDati.Columns.Add("Campo")
    dttDati.Columns.Add("Valore")
    For Each c As DataColumn In dttDitta.Columns
      dttDati.Rows.Add(c.ColumnName, If(dttDitta.Rows.Count > 0, NTSCStr(dttDitta.Rows(0)(c)), ""))
    Next
    grDati.DataSource = dttDati
    Controls.Add(grDati)
    Return True
  End Function

End Class
