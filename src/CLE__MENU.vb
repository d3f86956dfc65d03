Imports Npgsql

''' <summary>
''' Menu: starts the programs, gives access to the database (PostgreSQL), the settings, the code
''' tables, the company's licensed modules and the print engine.
''' </summary>
Public Class CLE__MENU

  ''' <summary>Accounting modules (bits of ModuliDittaDitt).</summary>
  Public Enum PCModuliCont
    PCGESCOSP = 128
  End Enum

  Public App As CLE__APP
  Public ConnectionString As String
  Private oReport As New PrintEngine(Me)

  ''' <summary>Code tables known to ValCodiceDb: code column and description column.</summary>
  Private Shared ReadOnly dicTabelle As New Dictionary(Of String, String()) From {
    {"TABVALU", {"tb_codvalu", "tb_desvalu"}}, {"TABPECG", {"tb_codpecg", ""}},
    {"TABESCO", {"tb_codesco", "tb_desesco"}}, {"TABBANC", {"tb_codbanc", "tb_desbanc"}},
    {"TABCAUC", {"tb_codcauc", "tb_descauc"}}, {"ANAGRA", {"an_conto", "an_descr1"}},
    {"ABI", {"abiabi", "abides"}}, {"CAB", {"abccab", "abcdes"}}}

  Public Sub New(ByVal oApp As CLE__APP)
    App = oApp
    NTSZOOM.oMenu = Me
    ConnectionString = CLE__APP.Impostazione("Database", "Host=localhost;Database=sytavan;Username=sytavan;Password=sytavan")
  End Sub

#Region " Database "

  Public Function ApriConnessione() As NpgsqlConnection
    Dim conn As New NpgsqlConnection(ConnectionString)
    conn.Open()
    Return conn
  End Function

  ''' <summary>Command whose parameters @p0, @p1, ... are taken in order from pars.</summary>
  Public Shared Function NuovoComando(ByVal conn As NpgsqlConnection, ByVal strSql As String, ByVal pars() As Object) As NpgsqlCommand
    Dim cmd As New NpgsqlCommand(strSql, conn)
    For i As Integer = 0 To pars.Length - 1
      cmd.Parameters.AddWithValue("p" & i, If(pars(i), DBNull.Value))
    Next
    Return cmd
  End Function

  Public Function EseguiQuery(ByVal strSql As String, ByVal ParamArray pars() As Object) As DataTable
    Dim dtt As New DataTable
    Using conn As NpgsqlConnection = ApriConnessione()
      Using da As New NpgsqlDataAdapter(NuovoComando(conn, strSql, pars))
        da.Fill(dtt)
      End Using
    End Using
    Return dtt
  End Function

  Public Function EseguiComando(ByVal strSql As String, ByVal ParamArray pars() As Object) As Integer
    Using conn As NpgsqlConnection = ApriConnessione()
      Return NuovoComando(conn, strSql, pars).ExecuteNonQuery()
    End Using
  End Function

#End Region

#Region " Impostazioni, moduli, tabelle temporanee "

  ''' <summary>An option of the program from the settings table; strDefault when not set.</summary>
  Public Function GetSettingBus(ByVal strProg As String, ByVal strSez As String, ByVal strSottoSez As String, _
                                ByVal strNome As String, ByVal strDefault As String, ByVal strDescr As String, _
                                ByVal strDefaultUtente As String) As String
    Dim dtt As DataTable = EseguiQuery("SELECT value FROM settings WHERE prog = @p0 AND sect = @p1 AND subsect = @p2 AND name = @p3", _
                                       strProg, strSez, strSottoSez, strNome)
    If dtt.Rows.Count = 0 Then Return strDefault
    Return NTSCStr(dtt.Rows(0)("value"))
  End Function

  ''' <summary>
  ''' Modules licensed to the company. There is no licence in this installation: no module, for any
  ''' company.
  ''' </summary>
  Public Function ModuliDittaDitt(ByVal strDitta As String) As Integer
    Return 0
  End Function

  Public Function ModuliSupDittaDitt(ByVal strDitta As String) As Integer
    Return 0
  End Function

  ''' <summary>New instance id for the rows of a temporary table.</summary>
  Public Function GetTblInstId(ByVal strTabella As String, Optional ByVal bPerDitta As Boolean = False) As Integer
    Return NTSCInt(EseguiQuery("SELECT nextval('tblinstid_seq') AS id").Rows(0)("id"))
  End Function

  ''' <summary>Deletes the rows of a temporary table with that instance id.</summary>
  Public Function ResetTblInstId(ByVal strTabella As String, ByVal bPerDitta As Boolean, ByVal nInstId As Integer) As Boolean
    If Not Text.RegularExpressions.Regex.IsMatch(strTabella, "^[A-Za-z0-9_]+$") Then Return False
    EseguiComando("DELETE FROM " & strTabella.ToLower & " WHERE instid = @p0", nInstId)
    Return True
  End Function

#End Region

#Region " Programmi "

  ''' <summary>Creates the form named strNs.strForm, found in the program or in the dll strDll.</summary>
  Public Function NuovaForm(ByVal strNs As String, ByVal strForm As String, Optional ByVal strDll As String = "") As Form
    Dim t As Type = Reflection.Assembly.GetExecutingAssembly().GetType(strNs & "." & strForm, False, True)
    If t Is Nothing AndAlso strDll <> "" Then
      Dim strFile As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, strDll & ".dll")
      If IO.File.Exists(strFile) Then t = Reflection.Assembly.LoadFrom(strFile).GetType(strNs & "." & strForm, False, True)
    End If
    If t Is Nothing Then Throw New ApplicationException("Programma " & strForm & " non trovato")
    Return CType(Activator.CreateInstance(t), Form)
  End Function

  ''' <summary>
  ''' Starts the program strForm: creates it, calls its Init with the menu, the parameters and the
  ''' company, and shows it (modal unless bModale is False). The child writes its answers into oPar.
  ''' Returns the form (Nothing when Init fails).
  ''' </summary>
  Public Function RunChild(ByVal strNs As String, ByVal strForm As String, ByVal strPar3 As String, ByVal strDitta As String, _
                           ByVal strPar5 As String, ByVal strDll As String, Optional ByVal oPar As CLE__CLDP = Nothing, _
                           Optional ByVal strPar8 As String = "", Optional ByVal bModale As Boolean = True, _
                           Optional ByVal bMostra As Boolean = True) As Form
    Dim frm As Object = NuovaForm(strNs, strForm, strDll)
    If Not frm.Init(Me, oPar, strDitta, Nothing) Then
      frm.Dispose()
      Return Nothing
    End If
    If bMostra Then
      If bModale Then
        frm.ShowDialog()
        frm.Dispose()
      Else
        frm.Show()
      End If
    End If
    Return CType(frm, Form)
  End Function

#End Region

#Region " Tabelle di codifica "

  ''' <summary>
  ''' Looks the code up in the company's code table. When found returns True, the description in
  ''' strDescr and the record in dtt. strTipo "N" for numeric codes, "S" for text codes; for the
  ''' CAB table strPar1 is the ABI code.
  ''' </summary>
  Public Function ValCodiceDb(ByVal strCod As String, ByVal strDitta As String, ByVal strTabella As String, ByVal strTipo As String, _
                              Optional ByRef strDescr As String = "", Optional ByVal dtt As DataTable = Nothing, _
                              Optional ByVal strPar1 As String = "", Optional ByVal strPar2 As String = "", _
                              Optional ByVal strPar3 As String = "") As Boolean
    Dim campi() As String = dicTabelle(strTabella.ToUpper)
    Dim oCod As Object = strCod
    If strTipo = "N" Then
      If Not IsNumeric(strCod) Then strDescr = "" : Return False
      oCod = NTSCInt(strCod)
    End If
    Dim strSql As String = "SELECT * FROM " & strTabella.ToLower & " WHERE codditt = @p0 AND " & campi(0) & " = @p1"
    If strTabella.ToUpper = "CAB" Then strSql &= " AND abcabi = @p2"
    Dim dttRis As DataTable = EseguiQuery(strSql, strDitta, oCod, NTSCInt(strPar1))
    If dtt IsNot Nothing Then
      dtt.Clear()
      dtt.Merge(dttRis, False, MissingSchemaAction.Add)
    End If
    If dttRis.Rows.Count = 0 Then
      strDescr = ""
      Return False
    End If
    strDescr = If(campi(1) = "", "", NTSCStr(dttRis.Rows(0)(campi(1))))
    Return True
  End Function

#End Region

#Region " Stampe (motore di stampa) "

  Public Sub ReportImposta(ByVal frm As Form)
    oReport.ImpostaStampante(frm)
  End Sub

  ''' <summary>
  ''' Prepares the prints of the report strReport. Returns a matrix with a column per print: (0, i)
  ''' the job's handle, (2, i) its selection formula; Nothing when it can't print.
  ''' nDest: 0 screen, 1 printer.
  ''' </summary>
  Public Function ReportPEInit(ByVal strDitta As String, ByVal frm As Form, ByVal strProg As String, ByVal strSez As String, _
                               ByVal strPar5 As String, ByVal nDest As Integer, ByVal nPar7 As Integer, ByVal strReport As String, _
                               ByVal bPar9 As Boolean, ByVal strTitolo As String, Optional ByVal bPar11 As Boolean = False) As Object
    Return oReport.Init(strDitta, frm, strReport, strTitolo, nDest)
  End Function

  Public Function PESetSelectionFormula(ByVal nJob As Integer, ByVal strFormula As String) As Integer
    Return oReport.SetSelectionFormula(nJob, strFormula)
  End Function

  Public Function PESetFormula(ByVal nJob As Integer, ByVal strNome As String, ByVal strValore As String) As Integer
    Return oReport.SetFormula(nJob, strNome, strValore)
  End Function

  Public Function ReportPEVai(ByVal nJob As Integer) As Integer
    Return oReport.Vai(nJob)
  End Function

#End Region

End Class
