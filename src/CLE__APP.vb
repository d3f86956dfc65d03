Imports System.Configuration

''' <summary>
''' Application: user and company settings, translations, messages to the user.
''' </summary>
Public Class CLE__APP

  Public Class Utente
    Public Nome As String = ""
  End Class

  Public Ditta As String
  Public User As New Utente
  ''' <summary>Folder of the generated files (ending with the separator).</summary>
  Public AscDir As String
  Public ErrorLogFile As String
  Public InfoError As String

  Public Sub New()
    ' The program is Italian: numbers and dates in the Italian format.
    Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
    Ditta = Impostazione("Ditta", "")
    User.Nome = Impostazione("Utente", Environment.UserName)
    AscDir = Impostazione("AscDir", IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Asc"))
    IO.Directory.CreateDirectory(AscDir)
    AddDirSep(AscDir)
    ErrorLogFile = Impostazione("ErrorLogFile", AscDir & "errori.log")
    InfoError = "SytaVan - utente " & User.Nome
  End Sub

  ''' <summary>
  ''' A setting of the program: the environment variable SYTAVAN_&lt;NAME&gt; when set, else the
  ''' key of the .config file, else the default.
  ''' </summary>
  Public Shared Function Impostazione(ByVal strNome As String, ByVal strDefault As String) As String
    Dim strVal As String = Environment.GetEnvironmentVariable("SYTAVAN_" & strNome.ToUpper)
    If String.IsNullOrEmpty(strVal) Then strVal = ConfigurationManager.AppSettings(strNome)
    If String.IsNullOrEmpty(strVal) Then strVal = strDefault
    Return strVal
  End Function

  ''' <summary>Translation of a text: there is no dictionary, the text stays as given.</summary>
  Public Function Tr(ByVal frm As Object, ByVal lId As Long, ByVal strText As String) As String
    Return strText
  End Function

  Public Overridable Sub MsgBoxInfo(ByVal strMsg As String)
    MessageBox.Show(strMsg, "SytaVan", MessageBoxButtons.OK, MessageBoxIcon.Information)
  End Sub

  Public Overridable Sub MsgBoxErr(ByVal strMsg As String)
    MessageBox.Show(strMsg, "SytaVan", MessageBoxButtons.OK, MessageBoxIcon.Error)
  End Sub

  Public Overridable Function MsgBoxInfoYesNo_DefNo(ByVal strMsg As String) As DialogResult
    Return MessageBox.Show(strMsg, "SytaVan", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
  End Function

  Public Overridable Function MsgBoxInfoYesNo_DefYes(ByVal strMsg As String) As DialogResult
    Return MessageBox.Show(strMsg, "SytaVan", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
  End Function

  ''' <summary>Asks the user for a text; "" when cancelled.</summary>
  Public Overridable Function InputBoxNew(ByVal strPrompt As String, ByVal strDefault As String) As String
    Return InputBox(strPrompt, "SytaVan", strDefault)
  End Function

End Class
