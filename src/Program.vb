''' <summary>
''' Start of the program: the application, the menu connected to the database, then the slip
''' screen (FRMCGDIST, or FRMCGDIST_F when its name is given).
''' </summary>
Public Module Program

  <STAThread()>
  Public Sub Main(ByVal args() As String)
    Application.EnableVisualStyles()
    Dim oApp As New CLE__APP
    Dim oMenu As New CLE__MENU(oApp)
    Try
      oMenu.EseguiQuery("SELECT 1")
    Catch ex As Exception
      oApp.MsgBoxErr("Impossibile collegarsi al database: " & ex.Message)
      Return
    End Try
    Dim strForm As String = If(args.Length > 0 AndAlso args(0).ToUpper = "FRMCGDIST_F", "FRMCGDIST_F", "FRMCGDIST")
    oMenu.RunChild("SytaVan", strForm, "", oApp.Ditta, "", "BNCGDIST", Nothing, "", True, True)
  End Sub

End Module
