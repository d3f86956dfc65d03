''' <summary>
''' Base form of the programs: menu, application and company, the ActivatedFirst event, control rules
''' (Gctl), zooms, creation of other forms, entity events.
''' </summary>
Public Class FRM__CHIL
  Inherits System.Windows.Forms.Form

  Public oMenu As CLE__MENU
  Public oApp As CLE__APP
  Public DittaCorrente As String = ""
  Public GctlTipoDoc As String = ""
  ''' <summary>Look of the popup and automatic windows the form opens.</summary>
  Public frmPopup As New DevExpress.XtraEditors.Repository.RepositoryItem
  Public frmAuto As New DevExpress.XtraEditors.Repository.RepositoryItem
  Public dttSmartArt As New DataTable

  ''' <summary>First activation of the form, after Load.</summary>
  Public Event ActivatedFirst(ByVal sender As Object, ByVal e As EventArgs)

  Private bActivatedFirst As Boolean
  Private ctlLastFocussed As Control
  Private bNotEmulateTab As Boolean
  Private bInRemoteEvent As Boolean
  ''' <summary>Control rules read from the settings: "control.Visible|Enabled|Default" -> value.</summary>
  Private dicRegole As Dictionary(Of String, String)

  Public Property NTSLastControlFocussed() As Control
    Get
      If ActiveControl IsNot Nothing Then ctlLastFocussed = ActiveControl
      Return ctlLastFocussed
    End Get
    Set(ByVal value As Control)
      ctlLastFocussed = value
    End Set
  End Property

  Protected Overrides Sub OnActivated(ByVal e As EventArgs)
    MyBase.OnActivated(e)
    LanciaActivatedFirst()
  End Sub

  Protected Overrides Sub OnShown(ByVal e As EventArgs)
    MyBase.OnShown(e)
    LanciaActivatedFirst()
  End Sub

  Private Sub LanciaActivatedFirst()
    If bActivatedFirst Then Return
    bActivatedFirst = True
    RaiseEvent ActivatedFirst(Me, EventArgs.Empty)
  End Sub

  ''' <summary>F1: the program's help.</summary>
  Protected Overrides Sub OnHelpRequested(ByVal hevent As HelpEventArgs)
    hevent.Handled = True
    NTSHelp.Mostra(Me)
  End Sub

  Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
    If keyData = Keys.F1 Then
      NTSHelp.Mostra(Me)
      Return True
    End If
    Return MyBase.ProcessCmdKey(msg, keyData)
  End Function

#Region " Eventi delle entity "

  ''' <summary>Handles the events thrown by the form's entity; derived forms extend it.</summary>
  Public Overridable Sub GestisciEventiEntity(ByVal sender As Object, ByRef e As NTSEventArgs)
  End Sub

  ''' <summary>True while the form handles an event thrown by its own entity.</summary>
  Public Function IsMyThrowRemoteEvent() As Boolean
    Return bInRemoteEvent
  End Function

  ''' <summary>Receives the events of the form's entity (joined in Init).</summary>
  Public Sub ThrowRemoteEvent(ByVal sender As Object, ByRef e As NTSEventArgs)
    bInRemoteEvent = True
    Try
      GestisciEventiEntity(sender, e)
    Finally
      bInRemoteEvent = False
    End Try
  End Sub

#End Region

#Region " Regole dei controlli "

  Private Function Regole() As Dictionary(Of String, String)
    If dicRegole Is Nothing Then
      dicRegole = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
      For Each r As DataRow In oMenu.EseguiQuery("SELECT name, value FROM settings WHERE prog = @p0 AND sect = 'GCTL'", Name).Rows
        dicRegole(NTSCStr(r("name"))) = NTSCStr(r("value"))
      Next
    End If
    Return dicRegole
  End Function

  Private Function Regola(ByVal strCtl As String, ByVal strProp As String) As String
    Dim strVal As String = Nothing
    If Regole().TryGetValue(strCtl & "." & strProp, strVal) Then Return strVal
    Return Nothing
  End Function

  Private Iterator Function TuttiIControlli(ByVal ctlStart As Control) As IEnumerable(Of Control)
    For Each ctl As Control In ctlStart.Controls
      Yield ctl
      For Each ctlFiglio As Control In TuttiIControlli(ctl)
        Yield ctlFiglio
      Next
    Next
  End Function

  ''' <summary>Applies the visibility and enabling rules set for the form's controls.</summary>
  Public Sub GctlSetRoules()
    For Each ctl As Control In TuttiIControlli(Me)
      If Regola(ctl.Name, "Visible") IsNot Nothing Then ctl.Visible = CBool(Regola(ctl.Name, "Visible"))
      If Regola(ctl.Name, "Enabled") IsNot Nothing Then ctl.Enabled = CBool(Regola(ctl.Name, "Enabled"))
    Next
  End Sub

  ''' <summary>Writes the configured default values into the controls (only empty or 0 ones when bSoloVuoti).</summary>
  Public Sub GctlApplicaDefaultValue(ByVal bSoloVuoti As Boolean)
    For Each ctl As Control In TuttiIControlli(Me)
      Dim strDef As String = Regola(ctl.Name, "Default")
      If strDef Is Nothing Then Continue For
      If Not bSoloVuoti OrElse ctl.Text = "" OrElse ctl.Text = "0" Then ctl.Text = strDef
    Next
  End Sub

  ''' <summary>
  ''' Shows and enables (b True) or hides and disables (b False) a control or a grid column; a rule
  ''' that hides or locks it stays in force.
  ''' </summary>
  Public Sub GctlSetVisEnab(ByVal ctl As Object, ByVal b As Boolean)
    Dim strNome As String = ctl.Name
    ctl.Visible = b AndAlso Regola(strNome, "Visible") <> "0"
    ctl.Enabled = b AndAlso Regola(strNome, "Enabled") <> "0"
  End Sub

  ''' <summary>Suspends (bEnd False) or resumes (bEnd True) the layout while the controls are set up.</summary>
  Public Sub InitControlsBeginEndInit(ByVal ctl As Control, ByVal bEnd As Boolean)
    If bEnd Then ctl.ResumeLayout(True) Else ctl.SuspendLayout()
  End Sub

  ''' <summary>
  ''' Runs the dictionary's scripts tied to the event: this installation has no script engine
  ''' and no scripts configured.
  ''' </summary>
  Public Sub NTSScriptExec(ByVal strEvento As String, ByVal frm As Object, ByVal oPar As Object)
  End Sub

#End Region

#Region " Controlli e zoom "

  ''' <summary>Validates the last active control, which may not have lost the focus yet.</summary>
  Public Sub ValidaLastControl()
    Dim ctl As Control = NTSLastControlFocussed
    If TypeOf ctl Is NTSTextBox Then CType(ctl, NTSTextBox).NTSValida()
  End Sub

  ''' <summary>The control to zoom on: the active one; Nothing when there is none.</summary>
  Public Function NTSFindControlForZoom() As Control
    Return NTSLastControlFocussed
  End Function

  ''' <summary>When the text is not a code, the zoom searches the descriptions.</summary>
  Public Sub SetFastZoom(ByVal strText As String, ByVal oPar As CLE__PATB)
    If strText.Trim <> "" AndAlso Not IsNumeric(strText) Then oPar.strDescr = strText.Trim
  End Sub

  ''' <summary>Standard zoom of the active control (the table set in the control's NTSZoom).</summary>
  Public Sub NTSCallStandardZoom()
    Dim ctl As NTSTextBox = TryCast(NTSFindControlForZoom(), NTSTextBox)
    If ctl Is Nothing OrElse ctl.NTSZoom = "" OrElse Not ctl.Enabled Then Return
    Dim oPar As New CLE__PATB
    SetFastZoom(ctl.Text, oPar)
    NTSZOOM.strIn = ctl.Text
    NTSZOOM.ZoomStrIn(ctl.NTSZoom, DittaCorrente, oPar)
    If NTSZOOM.strIn <> ctl.Text Then ctl.NTSTextDB = NTSZOOM.strIn
  End Sub

  ''' <summary>Enter on a field moves to the next control, unless asked not to for this key.</summary>
  Public Sub NTSKeyDownEnterNotEmulateTabNow()
    bNotEmulateTab = True
  End Sub

  Friend Function EmulaTab() As Boolean
    Dim b As Boolean = Not bNotEmulateTab
    bNotEmulateTab = False
    Return b
  End Function

  ''' <summary>Creates (without Init or showing it) the form of the program named strForm.</summary>
  Public Function NTSNewFormModal(ByVal strForm As String) As Form
    Return oMenu.NuovaForm("SytaVan", strForm)
  End Function

#End Region

End Class
