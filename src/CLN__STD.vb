''' <summary>
''' Conversions and service functions shared by all the programs.
''' </summary>
Public Module CLN__STD

  ''' <summary>Integer from any value: Nothing, DBNull and non-numeric text give 0.</summary>
  Public Function NTSCInt(ByVal o As Object) As Integer
    If o Is Nothing OrElse IsDBNull(o) OrElse Not IsNumeric(o) Then Return 0
    Return CInt(Fix(CDec(o)))
  End Function

  Public Function NTSCStr(ByVal o As Object) As String
    If o Is Nothing OrElse IsDBNull(o) Then Return ""
    Return o.ToString
  End Function

  Public Function NTSCDec(ByVal o As Object) As Decimal
    If o Is Nothing OrElse IsDBNull(o) OrElse Not IsNumeric(o) Then Return 0
    Return CDec(o)
  End Function

  ''' <summary>Date from any value: what is not a date gives 01/01/1900.</summary>
  Public Function NTSCDate(ByVal o As Object) As Date
    If o Is Nothing OrElse IsDBNull(o) OrElse Not IsDate(o) Then Return New Date(1900, 1, 1)
    Return CDate(o)
  End Function

  ''' <summary>
  ''' Writes the error to the log file and, when asked, shows it to the user through the form's
  ''' application. Returns the error's text.
  ''' </summary>
  Public Function GestError(ByVal ex As Exception, ByVal frm As Object, Optional ByVal strMsg As String = "", _
                            Optional ByVal strInfoError As String = "", Optional ByVal strLogFile As String = "", _
                            Optional ByVal bShow As Boolean = False) As String
    Dim strErr As String = If(strMsg <> "", strMsg & vbCrLf, "") & ex.Message
    Try
      If strLogFile <> "" Then
        System.IO.File.AppendAllText(strLogFile, DateTime.Now.ToString & " " & strInfoError & " " & _
                                     TypeName(frm) & vbCrLf & ex.ToString & vbCrLf)
      End If
    Catch
    End Try
    If bShow Then
      If TypeOf frm Is FRM__CHIL AndAlso CType(frm, FRM__CHIL).oApp IsNot Nothing Then
        CType(frm, FRM__CHIL).oApp.MsgBoxErr(strErr)
      Else
        MessageBox.Show(strErr, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
      End If
    End If
    Return strErr
  End Function

  ''' <summary>Adds the folder separator at the end of the path when it is missing.</summary>
  Public Sub AddDirSep(ByRef strPath As String)
    If Not strPath.EndsWith(IO.Path.DirectorySeparatorChar) Then strPath &= IO.Path.DirectorySeparatorChar
  End Sub

  ''' <summary>Rounds to the given decimals (half away from zero).</summary>
  Public Function ArrDbl(ByVal dValue As Decimal, ByVal nDec As Integer) As Decimal
    Return Math.Round(dValue, nDec, MidpointRounding.AwayFromZero)
  End Function

  ''' <summary>Numeric text in the user's format, for the defaults of InputBoxNew.</summary>
  Public Function IntSetNum(ByVal strNum As String) As String
    Return NTSCDec(strNum).ToString("0.00")
  End Function

  ''' <summary>SQL string constant (quotes doubled), for the reports' selection formulas.</summary>
  Public Function CStrSQL(ByVal o As Object) As String
    Return "'" & NTSCStr(o).Replace("'", "''") & "'"
  End Function

  ''' <summary>String constant for the reports' formulas.</summary>
  Public Function ConvStrRpt(ByVal strText As String) As String
    Return "'" & strText.Replace("'", "''") & "'"
  End Function

  ''' <summary>Joins the report's own selection formula with the program's.</summary>
  Public Function CrpeResolveFormula(ByVal frm As Object, ByVal strReportSel As String, ByVal strFormula As String) As String
    If strReportSel.Trim = "" Then Return strFormula
    Return "(" & strReportSel & ") and (" & strFormula & ")"
  End Function

  ''' <summary>True only on the remote-desktop host; this program runs locally.</summary>
  Public Function IsBis() As Boolean
    Return False
  End Function

  ''' <summary>Shows a file on the remote-desktop client: reached only when IsBis is True.</summary>
  Public Sub IS_ShowFileOnSbc(ByVal strFile As String, ByVal bApri As Boolean)
    If bApri Then Process.Start(strFile)
  End Sub

End Module
