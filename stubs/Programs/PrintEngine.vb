' Stand-in for the report print engine (a renderer this machine does not have). It takes the
' selection formula "{TABLE.column} = value and ...", reads the matching rows of that table and
' writes them, with the values of the report's formulas, as a plain text report: on screen in a
' preview window, on the "printer" as a text file in the output folder (oApp.AscDir).
Imports System.Text.RegularExpressions

Public Class PrintEngine

  Private Class Lavoro
    Public strDitta, strReport, strTitolo, strSelezione As String
    Public nDest As Integer
    Public dicFormule As New Dictionary(Of String, String)
  End Class

  Private oMenu As CLE__MENU
  Private dicLavori As New Dictionary(Of Integer, Lavoro)
  Private nUltimoLavoro As Integer

  Public Sub New(ByVal Menu As CLE__MENU)
    oMenu = Menu
  End Sub

  ''' <summary>One job per report: (0, 0) its handle, (1, 0) the report, (2, 0) its own selection formula (none).</summary>
  Public Function Init(ByVal strDitta As String, ByVal frm As Form, ByVal strReport As String, ByVal strTitolo As String, ByVal nDest As Integer) As Object
    nUltimoLavoro += 1
    dicLavori(nUltimoLavoro) = New Lavoro With {.strDitta = strDitta, .strReport = strReport, .strTitolo = strTitolo, .nDest = nDest, .strSelezione = ""}
    Dim vett(2, 0) As Object
    vett(0, 0) = nUltimoLavoro
    vett(1, 0) = strReport
    vett(2, 0) = ""
    Return vett
  End Function

  Public Function SetSelectionFormula(ByVal nJob As Integer, ByVal strFormula As String) As Integer
    dicLavori(nJob).strSelezione = strFormula
    Return 0
  End Function

  Public Function SetFormula(ByVal nJob As Integer, ByVal strNome As String, ByVal strValore As String) As Integer
    dicLavori(nJob).dicFormule(strNome) = Costante(strValore).ToString
    Return 0
  End Function

  Private Shared Function Costante(ByVal strVal As String) As Object
    If strVal.StartsWith("'") AndAlso strVal.EndsWith("'") AndAlso strVal.Length >= 2 Then Return strVal.Substring(1, strVal.Length - 2).Replace("''", "'")
    Return Decimal.Parse(strVal, Globalization.CultureInfo.InvariantCulture)
  End Function

  ''' <summary>Produces the report of the job. 0 when done.</summary>
  Public Function Vai(ByVal nJob As Integer) As Integer
    Dim oLav As Lavoro = dicLavori(nJob)
    Dim strTabella As String = ""
    Dim lstCond As New List(Of String)
    Dim lstPar As New List(Of Object)
    For Each m As Match In Regex.Matches(oLav.strSelezione, "\{(\w+)\.(\w+)\}\s*=\s*('(?:[^']|'')*'|-?[\d.]+)")
      strTabella = m.Groups(1).Value.ToLower
      lstCond.Add(m.Groups(2).Value.ToLower & " = @p" & lstPar.Count)
      lstPar.Add(Costante(m.Groups(3).Value))
    Next
    Dim sb As New Text.StringBuilder
    sb.AppendLine(oLav.strTitolo & " (" & oLav.strReport & ")")
    For Each kv As KeyValuePair(Of String, String) In oLav.dicFormule
      sb.AppendLine(kv.Key & ": " & kv.Value)
    Next
    If strTabella <> "" Then
      Dim dtt As DataTable = oMenu.EseguiQuery("SELECT * FROM " & strTabella & " WHERE " & String.Join(" AND ", lstCond), lstPar.ToArray)
      Dim cols = (From c As DataColumn In dtt.Columns Where c.ColumnName <> "codditt" AndAlso c.ColumnName <> "instid" Select c.ColumnName).ToList
      sb.AppendLine(String.Join(" | ", cols))
      For Each r As DataRow In dtt.Rows
        sb.AppendLine(String.Join(" | ", cols.Select(Function(c) If(TypeOf r(c) Is Date, CDate(r(c)).ToShortDateString, NTSCStr(r(c))))))
      Next
      sb.AppendLine("Righe: " & dtt.Rows.Count)
    End If
    If oLav.nDest = 1 Then
      IO.File.WriteAllText(oMenu.App.AscDir & IO.Path.GetFileNameWithoutExtension(oLav.strReport) & "_" & nJob & ".txt", sb.ToString)
    Else
      Dim frm As New Form With {.Text = "Anteprima - " & oLav.strTitolo, .Size = New Size(700, 500), .Name = "frmAnteprima"}
      frm.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill,
                                         .Font = New Font(FontFamily.GenericMonospace, 9), .Text = sb.ToString, .WordWrap = False})
      frm.Show()
    End If
    Return 0
  End Function

  ''' <summary>Printer setup: the "printer" is a folder of text files.</summary>
  Public Sub ImpostaStampante(ByVal frm As Form)
    oMenu.App.MsgBoxInfo("Le stampe su stampante vengono scritte come file di testo nella cartella " & oMenu.App.AscDir)
  End Sub

End Class
