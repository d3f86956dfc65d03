Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' Text field of the programs: previous value (NTSOldValue), text written by the program as if
''' typed (NTSTextDB), check of the content, Enter as Tab, standard zoom.
''' </summary>
Public Class NTSTextBox
  Inherits ButtonEdit

  Public NTSDbField As String = ""
  Public NTSForzaVisZoom As Boolean
  ''' <summary>Value of the field when it was last entered or validated.</summary>
  Public NTSOldValue As Object = ""
  ''' <summary>Name of the field's standard zoom (tlbZoom).</summary>
  Public NTSZoom As String = ""
  Protected oMenu As CLE__MENU
  Protected strCaption As String = ""
  Protected bAllowEmpty As Boolean = True
  Private bComeUtente As Boolean

  ''' <summary>Writes the text as if the user had typed it: the field is validated.</summary>
  Public WriteOnly Property NTSTextDB() As String
    Set(ByVal value As String)
      bComeUtente = True
      Text = value
      bComeUtente = False
      NTSValida()
    End Set
  End Property

  ''' <summary>Text written by the program (not focused, not through NTSTextDB) is the new old value.</summary>
  Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
    If Not Focused AndAlso Not bComeUtente Then NTSOldValue = Text
    MyBase.OnTextChanged(e)
  End Sub

  ''' <summary>Validates the field (Validating and, when accepted, Validated).</summary>
  Public Sub NTSValida()
    Dim e As New System.ComponentModel.CancelEventArgs
    OnValidating(e)
    If Not e.Cancel Then OnValidated(EventArgs.Empty)
  End Sub

  ''' <summary>Message when the text does not suit the field; "" when it does.</summary>
  Protected Overridable Function NTSErrore() As String
    If Not bAllowEmpty AndAlso Text.Trim = "" Then Return "Il campo '" & strCaption & "' non può essere vuoto"
    Return ""
  End Function

  Protected Overrides Sub OnEnter(ByVal e As EventArgs)
    NTSOldValue = Text
    MyBase.OnEnter(e)
  End Sub

  Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
    Dim strErr As String = If(oMenu Is Nothing, "", NTSErrore())
    If strErr <> "" Then
      oMenu.App.MsgBoxErr(strErr)
      Text = NTSCStr(NTSOldValue)
    End If
    MyBase.OnValidating(e)
  End Sub

  Protected Overrides Sub OnValidated(ByVal e As EventArgs)
    MyBase.OnValidated(e)
    NTSOldValue = Text
  End Sub

  Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
    MyBase.OnKeyDown(e)
    If e.KeyCode = Keys.Enter AndAlso Not e.Handled Then
      Dim frm As FRM__CHIL = TryCast(FindForm(), FRM__CHIL)
      If frm IsNot Nothing AndAlso frm.EmulaTab() Then
        e.Handled = True
        frm.SelectNextControl(Me, True, True, True, True)
      End If
    End If
  End Sub
End Class

Public Class NTSTextBoxNum
  Inherits NTSTextBox

  Public NTSFormat As String = "0"

  Public Property TextDec() As Decimal
    Get
      Return NTSCDec(Text)
    End Get
    Set(ByVal value As Decimal)
      Text = value.ToString
    End Set
  End Property

  Public Property TextInt() As Integer
    Get
      Return NTSCInt(Text)
    End Get
    Set(ByVal value As Integer)
      Text = value.ToString
    End Set
  End Property

  Public Sub NTSSetParam(ByVal Menu As CLE__MENU, ByVal strCaption As String, ByVal strFormat As String)
    oMenu = Menu
    Me.strCaption = strCaption
    NTSFormat = strFormat
    TextAlign = HorizontalAlignment.Right
  End Sub

  Protected Overrides Function NTSErrore() As String
    If Text.Trim = "" Then Text = "0"
    If Not IsNumeric(Text) Then Return "Il campo '" & strCaption & "' deve contenere un numero"
    Return ""
  End Function
End Class

Public Class NTSTextBoxStr
  Inherits NTSTextBox

  Public Property TextStr() As String
    Get
      Return Text
    End Get
    Set(ByVal value As String)
      Text = value
    End Set
  End Property

  Public Sub NTSSetParam(ByVal Menu As CLE__MENU, ByVal strCaption As String, ByVal nMaxLen As Integer, ByVal bAllowEmpty As Boolean)
    oMenu = Menu
    Me.strCaption = strCaption
    Me.bAllowEmpty = bAllowEmpty
    Properties.MaxLength = nMaxLen
  End Sub
End Class

Public Class NTSTextBoxData
  Inherits NTSTextBox

  Public Property TextData() As Date
    Get
      Return NTSCDate(Text)
    End Get
    Set(ByVal value As Date)
      Text = value.ToShortDateString
    End Set
  End Property

  Public Sub NTSSetParam(ByVal Menu As CLE__MENU, ByVal strCaption As String, ByVal bAllowEmpty As Boolean)
    oMenu = Menu
    Me.strCaption = strCaption
    Me.bAllowEmpty = bAllowEmpty
  End Sub

  Protected Overrides Function NTSErrore() As String
    If Text.Trim = "" Then Return MyBase.NTSErrore()
    If Not IsDate(Text) Then Return "Il campo '" & strCaption & "' deve contenere una data"
    Text = CDate(Text).ToShortDateString
    Return ""
  End Function
End Class

Public Class NTSComboBox
  Inherits ComboBoxEdit

  Public NTSDbField As String = ""

  ''' <summary>Loads the combo's values: pairs of value, description.</summary>
  Public Sub NTSSetParam(ByVal ParamArray valori() As String)
    Dim dtt As New DataTable
    dtt.Columns.Add("cod", GetType(String))
    dtt.Columns.Add("descr", GetType(String))
    For i As Integer = 0 To valori.Length - 2 Step 2
      dtt.Rows.Add(valori(i), valori(i + 1))
    Next
    DisplayMember = "descr"
    ValueMember = "cod"
    DataSource = dtt
  End Sub
End Class

Public Class NTSButton
  Inherits SimpleButton

  Public ImageText As String = ""
  Public NTSContextMenu As ContextMenuStrip
End Class

Public Class NTSLabel
  Inherits Label

  Public NTSDbField As String = ""
  Public Tooltip As String = ""
End Class

Public Class NTSPanel
  Inherits PanelControl

  Public NTSActiveTrasparency As Boolean
End Class

Public Class NTSGroupBox
  Inherits GroupControl
End Class

''' <summary>Grid whose columns fit their content once bound, with dates shown without the time.</summary>
Public Class NTSGrid
  Inherits GridControl

  Public Sub New()
    AddHandler DataGridView.ColumnAdded, Sub(sender As Object, e As DataGridViewColumnEventArgs) e.Column.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
    AddHandler DataGridView.CellFormatting, Sub(sender As Object, e As DataGridViewCellFormattingEventArgs)
                                              If TypeOf e.Value Is Date Then
                                                e.Value = CDate(e.Value).ToShortDateString
                                                e.FormattingApplied = True
                                              End If
                                            End Sub
  End Sub
End Class

''' <summary>
''' Grid view: paints the cells from the row's backcolor_&lt;field&gt; columns (ARGB colour, -1
''' none), keeps the edited cell, restores the current row.
''' </summary>
Public Class NTSGridView
  Inherits GridView

  Public Enabled As Boolean = True
  Public NTSAllowDelete As Boolean
  Public NTSAllowInsert As Boolean
  Public NTSAllowUpdate As Boolean
  Public NTSMenuContext As ContextMenuStrip

  Public Sub New()
    AddHandler RowCellStyle, AddressOf NTSRowCellStyle
  End Sub

  Private Sub NTSRowCellStyle(ByVal sender As Object, ByVal e As RowCellStyleEventArgs)
    Dim row As DataRow = GetDataRow(e.RowHandle)
    If row Is Nothing OrElse e.Column Is Nothing Then Return
    Dim strCol As String = "backcolor_" & e.Column.FieldName
    If row.Table.Columns.Contains(strCol) AndAlso NTSCInt(row(strCol)) <> -1 AndAlso Not IsDBNull(row(strCol)) Then
      e.Appearance.BackColor = Color.FromArgb(NTSCInt(row(strCol)))
    End If
  End Sub

  ''' <summary>Commits the value of the edited cell into the row.</summary>
  Public Sub NTSSalvaCella()
    CloseEditor()
    UpdateCurrentRow()
  End Sub

  Public Function NTSGetCurrentDataRow() As DataRow
    Return GetFocusedDataRow()
  End Function

  ''' <summary>
  ''' Before the current row is restored: cancels the edit in progress. False when there is no
  ''' current row. The second parameter does not change the restore.
  ''' </summary>
  Public Function NTSRipristinaRigaCorrenteBefore(ByVal bs As BindingSource, Optional ByVal bPar As Boolean = False) As Boolean
    If FocusedRowHandle < 0 OrElse bs.Current Is Nothing Then Return False
    GridControl.DataGridView.CancelEdit()
    bs.CancelEdit()
    Return True
  End Function

  ''' <summary>After the restore: repaints the grid with the restored values.</summary>
  Public Sub NTSRipristinaRigaCorrenteAfter()
    GridControl.DataGridView.Refresh()
  End Sub
End Class

Public Class NTSGridColumn
  Inherits DevExpress.XtraGrid.Columns.GridColumn

  ''' <summary>Column the user may edit (control rules, GctlSetVisEnab).</summary>
  Public Enabled As Boolean = True
  Public NTSRepositoryComboBox As Object
  Public NTSRepositoryItemCheck As Object
  Public NTSRepositoryItemMemo As Object
  Public NTSRepositoryItemText As Object
End Class

Public Class NTSBarManager
  Inherits BarManager
End Class

Public Class NTSBar
  Inherits Bar
End Class

Public Class NTSBarButtonItem
  Inherits BarButtonItem
End Class

Public Class NTSBarMenuItem
  Inherits BarButtonItem

  Public NTSIsCheckBox As Boolean
End Class

Public Class NTSBarSubItem
  Inherits BarSubItem
End Class
