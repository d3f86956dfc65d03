Imports Npgsql

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The application as the tests see it: messages are recorded, questions take the queued answers.</summary>
Public Class TestApp
  Inherits CLE__APP

  Public Messaggi As New List(Of String)
  ''' <summary>Answers to the next questions: a DialogResult for Yes/No, a String for InputBoxNew.</summary>
  Public Risposte As New Queue(Of Object)

  Public Overrides Sub MsgBoxInfo(ByVal strMsg As String)
    Messaggi.Add(strMsg)
  End Sub

  Public Overrides Sub MsgBoxErr(ByVal strMsg As String)
    Messaggi.Add(strMsg)
  End Sub

  Public Overrides Function MsgBoxInfoYesNo_DefNo(ByVal strMsg As String) As DialogResult
    Messaggi.Add(strMsg)
    Return If(Risposte.Count > 0, CType(Risposte.Dequeue, DialogResult), DialogResult.No)
  End Function

  Public Overrides Function MsgBoxInfoYesNo_DefYes(ByVal strMsg As String) As DialogResult
    Messaggi.Add(strMsg)
    Return If(Risposte.Count > 0, CType(Risposte.Dequeue, DialogResult), DialogResult.Yes)
  End Function

  Public Overrides Function InputBoxNew(ByVal strPrompt As String, ByVal strDefault As String) As String
    Messaggi.Add(strPrompt)
    Return If(Risposte.Count > 0, CStr(Risposte.Dequeue), "")
  End Function
End Class

''' <summary>
''' Each test gets a fresh database (schema.sql plus data.sql, through a template made once per run),
''' its own output folder and the program's application and menu.
''' </summary>
Public MustInherit Class ProvaBase
  Implements IDisposable

  Private Shared ReadOnly strServer As String = If(Environment.GetEnvironmentVariable("SYTAVAN_TEST_SERVER"),
                                                   "Host=localhost;Username=sytavan;Password=sytavan")
  Private Shared bTemplate As Boolean
  ''' <summary>Databases of this test run (one run does not disturb another).</summary>
  Private Shared ReadOnly strTpl As String = "sytavan_tpl_" & Process.GetCurrentProcess.Id
  Private Shared ReadOnly strTest As String = "sytavan_test_" & Process.GetCurrentProcess.Id
  Protected oApp As TestApp
  Protected oMenu As CLE__MENU
  Protected strAscDir As String

  Private Shared Sub Esegui(ByVal strDb As String, ByVal strSql As String)
    Using conn As New NpgsqlConnection(strServer & ";Database=" & strDb & ";Pooling=false")
      conn.Open()
      Using cmd As New NpgsqlCommand(strSql, conn)
        cmd.ExecuteNonQuery()
      End Using
    End Using
  End Sub

  Public Sub New()
    Dim strDir As String = AppDomain.CurrentDomain.BaseDirectory
    If Not bTemplate Then
      ' Databases left by earlier runs whose process is gone
      Using conn As New NpgsqlConnection(strServer & ";Database=postgres;Pooling=false")
        conn.Open()
        Dim dtt As New DataTable
        dtt.Load(New NpgsqlCommand("SELECT datname FROM pg_database WHERE datname ~ '^sytavan_(tpl|test)_[0-9]+$'", conn).ExecuteReader)
        For Each r As DataRow In dtt.Rows
          Dim nPid As Integer = CInt(r(0).ToString.Split("_"c)(2))
          If Not Process.GetProcesses.Any(Function(p) p.Id = nPid) Then Esegui("postgres", "DROP DATABASE IF EXISTS " & r(0).ToString & " WITH (FORCE)")
        Next
      End Using
      Esegui("postgres", "CREATE DATABASE " & strTpl)
      Esegui(strTpl, IO.File.ReadAllText(IO.Path.Combine(strDir, "schema.sql")) & IO.File.ReadAllText(IO.Path.Combine(strDir, "data.sql")))
      bTemplate = True
    End If
    NpgsqlConnection.ClearAllPools()
    Esegui("postgres", "DROP DATABASE IF EXISTS " & strTest & " WITH (FORCE)")
    Esegui("postgres", "CREATE DATABASE " & strTest & " TEMPLATE " & strTpl)
    strAscDir = IO.Path.Combine(IO.Path.GetTempPath, "sytavan_asc_" & Guid.NewGuid.ToString("N"))
    Environment.SetEnvironmentVariable("SYTAVAN_DATABASE", strServer & ";Database=" & strTest)
    Environment.SetEnvironmentVariable("SYTAVAN_DITTA", "DEMO")
    Environment.SetEnvironmentVariable("SYTAVAN_ASCDIR", strAscDir)
    oApp = New TestApp
    oMenu = New CLE__MENU(oApp)
  End Sub

  ''' <summary>Starts a program as the menu does, but not modal, and lets it load and activate.</summary>
  Protected Function Avvia(ByVal strForm As String) As Object
    Dim frm As Form = oMenu.RunChild("SytaVan", strForm, "", oApp.Ditta, "", "BN" & strForm.Substring(3), Nothing, "", False)
    Attendi()
    Return frm
  End Function

  Protected Shared Sub Attendi()
    For i As Integer = 1 To 5
      Application.DoEvents()
      Threading.Thread.Sleep(10)
    Next
  End Sub

  ''' <summary>Value of a query on the test database.</summary>
  Protected Function Valore(ByVal strSql As String, ByVal ParamArray pars() As Object) As Object
    Dim dtt As DataTable = oMenu.EseguiQuery(strSql, pars)
    Return If(dtt.Rows.Count = 0, Nothing, dtt.Rows(0)(0))
  End Function

  Public Sub Dispose() Implements IDisposable.Dispose
    For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList
      If TypeOf frm Is FRM__CHIL Then CType(frm, FRM__CHIL).oApp = Nothing
      frm.Dispose()
    Next
    Attendi()
    ' An error the program only logged fails the test too.
    If IO.File.Exists(oApp.ErrorLogFile) Then Throw New Exception("Errori registrati: " & IO.File.ReadAllText(oApp.ErrorLogFile))
  End Sub
End Class

''' <summary>Answers the dialogs a handler opens (modal or not) while the test waits for it.</summary>
Public Class Dialoghi

  ''' <summary>Runs azione once on the first visible form of type T (whose title contains strTitolo).</summary>
  Public Shared Sub Quando(Of T As Form)(ByVal azione As Action(Of T), Optional ByVal strTitolo As String = "")
    Dim tmr As New Timer With {.Interval = 20}
    AddHandler tmr.Tick, Sub()
                           For Each frm As Form In Application.OpenForms
                             If TypeOf frm Is T AndAlso frm.Visible AndAlso frm.Text.Contains(strTitolo) Then
                               tmr.Stop()
                               tmr.Dispose()
                               azione(CType(frm, T))
                               Return
                             End If
                           Next
                         End Sub
    tmr.Start()
  End Sub
End Class
