Imports Npgsql

''' <summary>
''' Data access of the slips: due items, registrations, notes, company and code tables. Every value
''' goes in as a parameter; the only SQL text taken from outside is the due-item filter built by the
''' selection program (FRMCGSESC).
''' </summary>
Public Class CLDBO__DISTINTE

  Private oMenu As CLE__MENU
  Private strDitta As String

  ''' <summary>Due items with the descriptions the grid shows; xx_spezza/xx_idorig mark rows made by a split.</summary>
  Private Const SQL_SCADEN As String =
    "SELECT s.*, COALESCE(a.an_descr1, '') AS xx_conto, COALESCE(c.an_descr1, '') AS xx_controp, " &
    "CAST('' AS varchar) AS xx_codpaga, CAST('' AS varchar) AS xx_commeca, COALESCE(v.tb_desvalu, '') AS xx_codvalu, " &
    "CAST('N' AS varchar) AS xx_spezza, 0 AS xx_idorig FROM scaden s " &
    "LEFT JOIN anagra a ON a.codditt = s.codditt AND a.an_conto = s.sc_conto " &
    "LEFT JOIN anagra c ON c.codditt = s.codditt AND c.an_conto = s.sc_controp " &
    "LEFT JOIN tabvalu v ON v.codditt = s.codditt AND v.tb_codvalu = s.sc_codvalu WHERE s.codditt = @p0 AND "

  ''' <summary>Columns a saved slip writes back into its due items (the editable ones and the amounts).</summary>
  Private Shared ReadOnly colAggiornabili() As String = {"sc_importoda", "sc_impvalda", "sc_abi", "sc_cab", "sc_banc1", "sc_banc2",
    "sc_numcc", "sc_cin", "sc_descr", "sc_cauval", "sc_tipcvs", "sc_prefiban", "sc_iban", "sc_swift", "sc_tiporid",
    "sc_tiposeqrid", "sc_dtmandrid", "sc_idmandrid", "sc_cup", "sc_cig", "sc_riferimpa", "sc_flsaldato", "sc_fldis",
    "sc_dtsaldato", "sc_rgsaldato", "sc_annodist", "sc_numdist", "sc_dtdist", "sc_opdist", "sc_codbanc"}

  Public Sub New(ByVal Menu As CLE__MENU, ByVal Ditta As String)
    oMenu = Menu
    strDitta = Ditta
  End Sub

  Public Function LeggiDitta() As DataTable
    Return oMenu.EseguiQuery("SELECT * FROM tabanaz WHERE codditt = @p0", strDitta)
  End Function

  Public Function LeggiEsercizio(ByVal nEscomp As Integer) As DataTable
    Return oMenu.EseguiQuery("SELECT * FROM tabesco WHERE codditt = @p0 AND tb_codesco = @p1", strDitta, nEscomp)
  End Function

  ''' <summary>Last slip number of that payment type and year.</summary>
  Public Function UltimoNumDist(ByVal nTipo As Integer, ByVal nAnno As Integer) As Integer
    Return NTSCInt(oMenu.EseguiQuery("SELECT MAX(sc_numdist) AS n FROM scaden WHERE codditt = @p0 AND sc_fldis = 'S' " &
                                     "AND sc_tippaga = @p1 AND sc_annodist = @p2", strDitta, nTipo, nAnno).Rows(0)("n"))
  End Function

  ''' <summary>Last registration number of that year.</summary>
  Public Function UltimoNumreg(ByVal nAnno As Integer) As Integer
    Return NTSCInt(oMenu.EseguiQuery("SELECT MAX(pn_numreg) AS n FROM prinot WHERE codditt = @p0 " &
                                     "AND EXTRACT(YEAR FROM pn_datreg) = @p1", strDitta, nAnno).Rows(0)("n"))
  End Function

  ''' <summary>Open due items (not settled, not in a slip) matching the selection filter, less those already listed.</summary>
  Public Function LeggiScadenAperte(ByVal strFiltro As String, ByVal idEsclusi As IEnumerable(Of Integer)) As DataTable
    Return oMenu.EseguiQuery(SQL_SCADEN & "s.sc_flsaldato <> 'S' AND s.sc_fldis <> 'S' AND NOT (s.sc_id = ANY(@p1)) AND (" &
                             strFiltro & ") ORDER BY s.sc_datsca, s.sc_conto, s.sc_id", strDitta, idEsclusi.ToArray())
  End Function

  Public Function LeggiScadenReg(ByVal dtDatreg As Date, ByVal lNumreg As Integer) As DataTable
    Return oMenu.EseguiQuery(SQL_SCADEN & "s.sc_dtsaldato = @p1 AND s.sc_rgsaldato = @p2 AND s.sc_fldis = 'S' " &
                             "ORDER BY s.sc_datsca, s.sc_conto, s.sc_id", strDitta, dtDatreg, lNumreg)
  End Function

  Public Function LeggiPrinot(ByVal dtDatreg As Date, ByVal lNumreg As Integer) As DataTable
    Return oMenu.EseguiQuery("SELECT * FROM prinot WHERE codditt = @p0 AND pn_datreg = @p1 AND pn_numreg = @p2 ORDER BY pn_riga",
                             strDitta, dtDatreg, lNumreg)
  End Function

  Public Function LeggiPnnote(ByVal dtDatreg As Date, ByVal lNumreg As Integer) As DataTable
    Return oMenu.EseguiQuery("SELECT * FROM pnnote WHERE codditt = @p0 AND py_datreg = @p1 AND py_numreg = @p2",
                             strDitta, dtDatreg, lNumreg)
  End Function

  ''' <summary>Registration (date, number) of the slip of that payment type, year and number; no rows if none.</summary>
  Public Function LeggiRegDaDist(ByVal nTipo As Integer, ByVal nAnno As Integer, ByVal nNumero As Integer) As DataTable
    Return oMenu.EseguiQuery("SELECT sc_dtsaldato, sc_rgsaldato FROM scaden WHERE codditt = @p0 AND sc_fldis = 'S' " &
                             "AND sc_tippaga = @p1 AND sc_annodist = @p2 AND sc_numdist = @p3 LIMIT 1", strDitta, nTipo, nAnno, nNumero)
  End Function

  ''' <summary>Last exchange rate of the currency on or before the date; 0 if there is none.</summary>
  Public Function CercaCambio(ByVal nValuta As Integer, ByVal dtData As Date) As Decimal
    Dim dtt As DataTable = oMenu.EseguiQuery("SELECT tb_cambio FROM tabcamb WHERE codditt = @p0 AND tb_codvalu = @p1 " &
                                             "AND tb_datcamb <= @p2 ORDER BY tb_datcamb DESC LIMIT 1", strDitta, nValuta, dtData)
    If dtt.Rows.Count = 0 Then Return 0
    Return NTSCDec(dtt.Rows(0)("tb_cambio"))
  End Function

  Public Function LeggiValuta(ByVal nValuta As Integer) As DataTable
    Return oMenu.EseguiQuery("SELECT * FROM tabvalu WHERE codditt = @p0 AND tb_codvalu = @p1", strDitta, nValuta)
  End Function

  Public Function LeggiBanca(ByVal nBanca As Integer) As DataTable
    Return oMenu.EseguiQuery("SELECT * FROM tabbanc WHERE codditt = @p0 AND tb_codbanc = @p1", strDitta, nBanca)
  End Function

  Public Function LeggiConto(ByVal lConto As Integer) As DataTable
    Return oMenu.EseguiQuery("SELECT * FROM anagra WHERE codditt = @p0 AND an_conto = @p1", strDitta, lConto)
  End Function

  ''' <summary>
  ''' Writes a slip's registration in one transaction: the registration's lines and notes are
  ''' replaced, the due items it held are released, then its rows are written back (inserted when made
  ''' by a split, getting their new sc_id).
  ''' </summary>
  Public Sub SalvaRegistrazione(ByVal dtDatreg As Date, ByVal lNumreg As Integer, ByVal dttScaden As DataTable,
                                ByVal dttPrinot As DataTable, ByVal dttPnnote As DataTable)
    Using conn As NpgsqlConnection = oMenu.ApriConnessione()
      Using tr As NpgsqlTransaction = conn.BeginTransaction()
        CancellaRegistrazione(conn, dtDatreg, lNumreg)
        For Each row As DataRow In dttScaden.Select("", "", DataViewRowState.CurrentRows)
          If NTSCInt(row("sc_id")) > 0 Then
            Dim strSet As String = String.Join(", ", colAggiornabili.Select(Function(c, i) c & " = @p" & (i + 2)))
            Dim pars As New List(Of Object) From {strDitta, row("sc_id")}
            pars.AddRange(colAggiornabili.Select(Function(c) row(c)))
            CLE__MENU.NuovoComando(conn, "UPDATE scaden SET " & strSet & " WHERE codditt = @p0 AND sc_id = @p1", pars.ToArray).ExecuteNonQuery()
          Else
            Dim cols As List(Of String) = (From c As DataColumn In dttScaden.Columns Where c.ColumnName.StartsWith("sc_") AndAlso c.ColumnName <> "sc_id" Select c.ColumnName).ToList
            Dim pars As New List(Of Object) From {strDitta}
            pars.AddRange(cols.Select(Function(c) row(c)))
            row("sc_id") = CLE__MENU.NuovoComando(conn, "INSERT INTO scaden (codditt, " & String.Join(", ", cols) & ") VALUES (@p0, " &
                                                  String.Join(", ", cols.Select(Function(c, i) "@p" & (i + 1))) & ") RETURNING sc_id", pars.ToArray).ExecuteScalar()
          End If
        Next
        InserisciRighe(conn, "prinot", dttPrinot)
        InserisciRighe(conn, "pnnote", dttPnnote)
        tr.Commit()
      End Using
    End Using
  End Sub

  ''' <summary>Removes a registration (lines and notes) and releases the due items it held, in one transaction.</summary>
  Public Sub Cancella(ByVal dtDatreg As Date, ByVal lNumreg As Integer)
    Using conn As NpgsqlConnection = oMenu.ApriConnessione()
      Using tr As NpgsqlTransaction = conn.BeginTransaction()
        CancellaRegistrazione(conn, dtDatreg, lNumreg)
        tr.Commit()
      End Using
    End Using
  End Sub

  Private Sub CancellaRegistrazione(ByVal conn As NpgsqlConnection, ByVal dtDatreg As Date, ByVal lNumreg As Integer)
    Dim pars() As Object = {strDitta, dtDatreg, lNumreg}
    CLE__MENU.NuovoComando(conn, "DELETE FROM prinot WHERE codditt = @p0 AND pn_datreg = @p1 AND pn_numreg = @p2", pars).ExecuteNonQuery()
    CLE__MENU.NuovoComando(conn, "DELETE FROM pnnote WHERE codditt = @p0 AND py_datreg = @p1 AND py_numreg = @p2", pars).ExecuteNonQuery()
    CLE__MENU.NuovoComando(conn, "UPDATE scaden SET sc_flsaldato = 'N', sc_fldis = 'N', sc_dtsaldato = NULL, sc_rgsaldato = 0, " &
                           "sc_annodist = 0, sc_numdist = 0, sc_dtdist = NULL, sc_opdist = '', sc_codbanc = 0 " &
                           "WHERE codditt = @p0 AND sc_dtsaldato = @p1 AND sc_rgsaldato = @p2", pars).ExecuteNonQuery()
  End Sub

  ''' <summary>Inserts the current rows of a table whose columns are those of the database table.</summary>
  Public Sub InserisciRighe(ByVal conn As NpgsqlConnection, ByVal strTabella As String, ByVal dtt As DataTable)
    Dim cols As List(Of String) = (From c As DataColumn In dtt.Columns Select c.ColumnName).ToList
    Dim strSql As String = "INSERT INTO " & strTabella & " (" & String.Join(", ", cols) & ") VALUES (" &
                           String.Join(", ", cols.Select(Function(c, i) "@p" & i)) & ")"
    For Each row As DataRow In dtt.Select("", "", DataViewRowState.CurrentRows)
      CLE__MENU.NuovoComando(conn, strSql, cols.Select(Function(c) row(c)).ToArray).ExecuteNonQuery()
    Next
  End Sub

  ''' <summary>Copies the slip's bills into ttscaden2 under the instance id; without bRiferimentiFatture no invoice date and number.</summary>
  Public Sub RiempiTTScaden2(ByVal nInstId As Integer, ByVal rows As IEnumerable(Of DataRow), ByVal bRiferimentiFatture As Boolean)
    Dim dtt As DataTable = oMenu.EseguiQuery("SELECT * FROM ttscaden2 WHERE false")
    For Each row As DataRow In rows
      Dim r As DataRow = dtt.NewRow
      For Each c As DataColumn In dtt.Columns
        If row.Table.Columns.Contains(c.ColumnName) Then r(c) = row(c.ColumnName)
      Next
      If Not bRiferimentiFatture Then r("sc_datdoc") = DBNull.Value : r("sc_numdoc") = DBNull.Value
      r("codditt") = strDitta
      r("instid") = nInstId
      dtt.Rows.Add(r)
    Next
    Using conn As NpgsqlConnection = oMenu.ApriConnessione()
      InserisciRighe(conn, "ttscaden2", dtt)
    End Using
  End Sub

End Class
