''' <summary>
''' Search of a slip by payment type, year and number (Strumenti / Apri da distinta). Ok sets bOk
''' and closes; Annulla closes with bOk False.
''' </summary>
Public Class FRMCGSED1
  Inherits SytaVan.FRM__CHIL

  Public oCallParams As CLE__CLDP
  Public oCleDist As CLECGDIST
  Public bNew As Boolean
  Public bOk As Boolean

  Public WithEvents cbTipopag As NTSComboBox
  Public WithEvents edAnno As NTSTextBoxNum
  Public WithEvents edNumero As NTSTextBoxNum
  Public WithEvents cmdOk As NTSButton
  Public WithEvents cmdAnnulla As NTSButton

  Public Overloads Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, Optional ByVal Ditta As String = "", Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean
    oMenu = Menu
    oApp = oMenu.App
    oCallParams = Param
    ' An empty Ditta falls back to the application's current company, so callers can omit it.
    DittaCorrente = If(Ditta <> "", Ditta, oApp.Ditta)
    InitializeComponent()
    Return True
  End Function

  Private Sub InitializeComponent()
    cbTipopag = New NTSComboBox
    edAnno = New NTSTextBoxNum
    edNumero = New NTSTextBoxNum
    cmdOk = New NTSButton
    cmdAnnulla = New NTSButton
    Dim lbTipo As New NTSLabel With {.Text = "Tipo distinta", .Location = New Point(8, 11), .AutoSize = True}
    Dim lbAnno As New NTSLabel With {.Text = "Anno", .Location = New Point(8, 39), .AutoSize = True}
    Dim lbNumero As New NTSLabel With {.Text = "Numero", .Location = New Point(8, 67), .AutoSize = True}
    cbTipopag.Location = New Point(100, 8)
    cbTipopag.Size = New Size(160, 20)
    edAnno.Location = New Point(100, 36)
    edAnno.Size = New Size(70, 20)
    edNumero.Location = New Point(100, 64)
    edNumero.Size = New Size(70, 20)
    cmdOk.Text = "&Ok"
    cmdOk.Location = New Point(280, 6)
    cmdAnnulla.Text = "&Annulla"
    cmdAnnulla.Location = New Point(280, 36)
    Controls.AddRange(New Control() {lbTipo, lbAnno, lbNumero, cbTipopag, edAnno, edNumero, cmdOk, cmdAnnulla})
    ClientSize = New Size(370, 96)
    FormBorderStyle = FormBorderStyle.FixedDialog
    MaximizeBox = False
    MinimizeBox = False
    StartPosition = FormStartPosition.CenterParent
    Text = "Apri da distinta"
  End Sub

  Private Sub FRMCGSED1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
    cbTipopag.NTSSetParam("1", "Tratta", "2", "RIBA", "3", "Rim.Diretta", "4", "Contanti", "5", "Accr.Bancario")
    ' Index 1 preselects the second item of the list given above.
    cbTipopag.SelectedIndex = 1
    edAnno.NTSSetParam(oMenu, "Anno", "0")
    edNumero.NTSSetParam(oMenu, "Numero", "0")
    ' The year defaults to the current one and the number to 0.
    edAnno.Text = DateTime.Now.Year.ToString
    edNumero.Text = "0"
  End Sub

  Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOk.Click
    ' Closing the window another way leaves bOk unchanged (False on a new form), so callers should
    ' read it after Close.
    bOk = True
    Close()
  End Sub

  Private Sub cmdAnnulla_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAnnulla.Click
    bOk = False
    Close()
  End Sub

End Class
