' Stand-in for the DevExpress WinForms suite, written for this project (SytaVan) from what its code uses; not DevExpress code.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid

    Public Enum ColumnFilterMode
        Value
        DisplayText
    End Enum

    Public Class GridEmbeddedNavigator
        Public Property Name As String = ""
    End Class

    Public Class BaseViewCollection
        Inherits Collection(Of BaseView)

        Public Sub AddRange(views() As BaseView)
            If views Is Nothing Then Return
            For Each v In views
                Add(v)
            Next
        End Sub
    End Class

    ''' <summary>A UserControl holding one DataGridView; the MainView (a GridView) says which columns it shows.</summary>
    Public Class GridControl
        Inherits UserControl
        Implements ISupportInitialize

        Public Const InvalidRowHandle As Integer = Integer.MinValue

        Private ReadOnly _grid As DataGridView
        Private _mainView As BaseView
        Private _dataSource As Object
        Private _initCount As Integer
        Private _built As Boolean
        Private _rebuilding As Boolean
        Private _lastFocusedRow As Integer = InvalidRowHandle

        Public Sub New()
            MyBase.New()
            ViewCollection = New BaseViewCollection()
            EmbeddedNavigator = New GridEmbeddedNavigator()
            ' Sorting and the new-item row are never offered by this DataGridView. Every column is
            ' made NotSortable and AllowUserToAddRows is False, whatever AllowSort or
            ' NewItemRowPosition say. DevExpress's grid sorts on a header click by default.
            _grid = New DataGridView() With {
                .Dock = DockStyle.Fill,
                .AutoGenerateColumns = False,
                .AllowUserToAddRows = False,
                .AllowUserToDeleteRows = False,
                .RowHeadersVisible = True,
                .RowHeadersWidth = 20,
                .SelectionMode = DataGridViewSelectionMode.CellSelect,
                .MultiSelect = False,
                .EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2}
            AddHandler _grid.DataError, AddressOf OnGridDataError
            AddHandler _grid.CellFormatting, AddressOf OnGridCellFormatting
            AddHandler _grid.CellValueChanged, AddressOf OnGridCellValueChanged
            AddHandler _grid.CurrentCellChanged, AddressOf OnGridCurrentCellChanged
            Controls.Add(_grid)
        End Sub

        Public ReadOnly Property DataGridView As DataGridView
            Get
                Return _grid
            End Get
        End Property

        Public ReadOnly Property ViewCollection As BaseViewCollection
        Public ReadOnly Property EmbeddedNavigator As GridEmbeddedNavigator

        Public Property MainView As BaseView
            Get
                Return _mainView
            End Get
            Set(value As BaseView)
                If _mainView Is value Then Return
                _mainView = value
                If value IsNot Nothing Then value.GridControl = Me
                If _built Then RebuildColumns()
            End Set
        End Property

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                _grid.DataSource = value
                If _initCount = 0 Then RebuildColumns()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initCount += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If _initCount > 0 Then _initCount -= 1
            If _initCount = 0 Then RebuildColumns()
        End Sub

        Friend ReadOnly Property IsBuilt As Boolean
            Get
                Return _built
            End Get
        End Property

        ''' <summary>Recreates the DataGridView columns from the visible GridColumns of the MainView, keeping the current row.</summary>
        Friend Sub RebuildColumns()
            If _initCount > 0 Then Return
            _built = True
            Dim oldRow = -1
            Dim oldColumn As String = Nothing
            If _grid.CurrentCell IsNot Nothing Then
                oldRow = _grid.CurrentCell.RowIndex
                oldColumn = _grid.Columns(_grid.CurrentCell.ColumnIndex).Name
            End If
            _rebuilding = True
            Try
                _grid.Columns.Clear()
                Dim view = TryCast(_mainView, GridView)
                If view IsNot Nothing Then
                    ' Here a column is shown whenever Visible is True, even with VisibleIndex -1,
                    ' and such columns are placed after the indexed ones. In DevExpress the two
                    ' properties are tied, and a VisibleIndex of -1 hides the column.
                    Dim shown = view.Columns.Where(Function(c) c IsNot Nothing AndAlso c.Visible).
                        OrderBy(Function(c) If(c.VisibleIndex < 0, 1, 0)).ThenBy(Function(c) c.VisibleIndex).ToList()
                    For Each c In shown
                        _grid.Columns.Add(CreateGridViewColumn(c))
                    Next
                End If
                If oldRow >= 0 AndAlso oldRow < _grid.Rows.Count AndAlso _grid.Columns.Count > 0 Then
                    Dim colIndex = 0
                    If oldColumn IsNot Nothing AndAlso _grid.Columns.Contains(oldColumn) Then colIndex = _grid.Columns(oldColumn).Index
                    Try
                        _grid.CurrentCell = _grid(colIndex, oldRow)
                    Catch ex As InvalidOperationException
                    End Try
                End If
            Finally
                _rebuilding = False
            End Try
            CheckFocusedRowChanged()
        End Sub

        Private Shared Function CreateGridViewColumn(c As GridColumn) As DataGridViewColumn
            Dim col As New DataGridViewTextBoxColumn() With {
                .Name = GridColumn.KeyOf(c),
                .DataPropertyName = If(c.FieldName, ""),
                .HeaderText = If(c.Caption, ""),
                .Width = Math.Max(20, c.Width),
                .ReadOnly = (Not c.OptionsColumn.AllowEdit) OrElse c.OptionsColumn.ReadOnly,
                .SortMode = DataGridViewColumnSortMode.NotSortable}
            Select Case c.AppearanceCell.TextOptions.WordWrap
                Case WordWrap.Wrap
                    col.DefaultCellStyle.WrapMode = DataGridViewTriState.True
                Case WordWrap.NoWrap
                    col.DefaultCellStyle.WrapMode = DataGridViewTriState.False
            End Select
            ' Only WrapMode and a non-empty BackColor are taken from AppearanceCell here. Other
            ' appearance settings such as fore color and font are not passed to the DataGridView
            ' column, unlike DevExpress, which applies the whole cell appearance.
            If c.AppearanceCell.Options.UseBackColor AndAlso Not c.AppearanceCell.BackColor.IsEmpty Then
                col.DefaultCellStyle.BackColor = c.AppearanceCell.BackColor
            End If
            Return col
        End Function

        ''' <summary>The GridColumn of the MainView shown by the DataGridView column at that index.</summary>
        Friend Function GridColumnAt(columnIndex As Integer) As GridColumn
            Dim view = TryCast(_mainView, GridView)
            If view Is Nothing OrElse columnIndex < 0 OrElse columnIndex >= _grid.Columns.Count Then Return Nothing
            Dim key = _grid.Columns(columnIndex).Name
            Return view.Columns.FirstOrDefault(Function(c) c IsNot Nothing AndAlso String.Equals(GridColumn.KeyOf(c), key, StringComparison.Ordinal))
        End Function

        Private Sub OnGridDataError(sender As Object, e As DataGridViewDataErrorEventArgs)
            e.Cancel = False
            e.ThrowException = False
        End Sub

        Private Sub OnGridCellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim view = TryCast(_mainView, GridView)
            ' RowCellStyle is raised only when a handler is attached. Of the handler's
            ' e.Appearance, only a non-empty BackColor reaches the cell, and RowHandle is the
            ' DataGridView row index. DevExpress applies the whole appearance the handler sets,
            ' fore color and font included.
            If view Is Nothing OrElse Not view.HasRowCellStyleHandlers Then Return
            Dim column = GridColumnAt(e.ColumnIndex)
            Dim appearance As New AppearanceObject()
            If column IsNot Nothing AndAlso column.AppearanceCell.Options.UseBackColor Then
                appearance.BackColor = column.AppearanceCell.BackColor
            End If
            Dim args As New RowCellStyleEventArgs(e.RowIndex, column, appearance)
            view.RaiseRowCellStyle(args)
            If Not args.Appearance.BackColor.IsEmpty Then e.CellStyle.BackColor = args.Appearance.BackColor
        End Sub

        Private Sub OnGridCellValueChanged(sender As Object, e As DataGridViewCellEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim view = TryCast(_mainView, GridView)
            If view Is Nothing OrElse view.SettingValue Then Return
            view.RaiseCellValueChanged(New CellValueChangedEventArgs(e.RowIndex, GridColumnAt(e.ColumnIndex), _grid(e.ColumnIndex, e.RowIndex).Value))
        End Sub

        Private Sub OnGridCurrentCellChanged(sender As Object, e As EventArgs)
            If _rebuilding Then Return
            CheckFocusedRowChanged()
        End Sub

        Private Sub CheckFocusedRowChanged()
            Dim view = TryCast(_mainView, GridView)
            Dim row = If(view IsNot Nothing, view.FocusedRowHandle, InvalidRowHandle)
            If row = _lastFocusedRow Then Return
            _lastFocusedRow = row
            view?.RaiseFocusedRowChanged()
        End Sub

        ''' <summary>The CurrencyManager the DataGridView is bound through (Nothing when unbound).</summary>
        Friend Function GetCurrencyManager() As CurrencyManager
            If _grid.DataSource Is Nothing OrElse _grid.BindingContext Is Nothing Then Return Nothing
            Return TryCast(_grid.BindingContext(_grid.DataSource, _grid.DataMember), CurrencyManager)
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

    Public Class OptionsColumn
        Public Property AllowEdit As Boolean = True
        Public Property AllowSort As DefaultBoolean = DefaultBoolean.Default
        Public Property [ReadOnly] As Boolean
    End Class

    ''' <summary>
    ''' AllowFilter, like the column's FilterMode, is only stored, because this grid has no
    ''' filtering. DevExpress shows a filter button in each column header by default.
    ''' </summary>
    Public Class OptionsColumnFilter
        Public Property AllowFilter As Boolean = True
    End Class

    Public Class GridColumn
        Inherits Component

        Private _caption As String = ""
        Private _visible As Boolean
        Private _visibleIndex As Integer = -1
        Private _width As Integer = 75

        Public Sub New()
            AppearanceCell = New AppearanceObject()
            OptionsColumn = New OptionsColumn()
            OptionsFilter = New OptionsColumnFilter()
        End Sub

        Public ReadOnly Property AppearanceCell As AppearanceObject
        Public ReadOnly Property OptionsColumn As OptionsColumn
        Public ReadOnly Property OptionsFilter As OptionsColumnFilter
        Public Property FieldName As String = ""
        Public Property Name As String = ""
        Public Property FilterMode As ColumnFilterMode = ColumnFilterMode.Value

        Public ReadOnly Property View As GridView
            Get
                Return _view
            End Get
        End Property
        Private _view As GridView

        Friend Sub SetView(view As GridView)
            _view = view
        End Sub

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                OnLayoutChanged()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                OnLayoutChanged()
            End Set
        End Property

        Public Property VisibleIndex As Integer
            Get
                Return _visibleIndex
            End Get
            Set(value As Integer)
                _visibleIndex = value
                OnLayoutChanged()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = value
                OnLayoutChanged()
            End Set
        End Property

        Private Sub OnLayoutChanged()
            _view?.OnColumnLayoutChanged()
        End Sub

        ''' <summary>The name of the DataGridView column showing c: its Name, or its FieldName when it has no Name.</summary>
        Friend Shared Function KeyOf(c As GridColumn) As String
            Return If(String.IsNullOrEmpty(c.Name), If(c.FieldName, ""), c.Name)
        End Function
    End Class

    Public Class GridColumnCollection
        Inherits Collection(Of GridColumn)

        Private ReadOnly _view As GridView

        Friend Sub New(view As GridView)
            _view = view
        End Sub

        Public Sub AddRange(columns() As GridColumn)
            If columns Is Nothing Then Return
            For Each c In columns
                Add(c)
            Next
        End Sub

        ''' <summary>The column with that FieldName or Name (case-insensitive); Nothing when missing.</summary>
        Default Public Overloads ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                If fieldName Is Nothing Then Return Nothing
                For Each c In Me
                    If c IsNot Nothing AndAlso String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase) Then Return c
                Next
                For Each c In Me
                    If c IsNot Nothing AndAlso String.Equals(c.Name, fieldName, StringComparison.OrdinalIgnoreCase) Then Return c
                Next
                Return Nothing
            End Get
        End Property

        Public Function ColumnByFieldName(fieldName As String) As GridColumn
            Return Item(fieldName)
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As GridColumn)
            MyBase.InsertItem(index, item)
            If item IsNot Nothing Then item.SetView(_view)
            _view.OnColumnLayoutChanged()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As GridColumn)
            Me(index)?.SetView(Nothing)
            MyBase.SetItem(index, item)
            If item IsNot Nothing Then item.SetView(_view)
            _view.OnColumnLayoutChanged()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index)?.SetView(Nothing)
            MyBase.RemoveItem(index)
            _view.OnColumnLayoutChanged()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each c In Me
                c?.SetView(Nothing)
            Next
            MyBase.ClearItems()
            _view.OnColumnLayoutChanged()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

    Public Enum ShowFilterPanelMode
        [Default]
        ShowAlways
        Never
    End Enum

    Public Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Private _gridControl As GridControl

        Public Property Name As String = ""

        ''' <summary>Setting it also makes this view the control's MainView when it has none.</summary>
        Public Property GridControl As GridControl
            Get
                Return _gridControl
            End Get
            Set(value As GridControl)
                If _gridControl Is value Then Return
                _gridControl = value
                If value IsNot Nothing AndAlso value.MainView Is Nothing Then value.MainView = Me
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If _gridControl IsNot Nothing AndAlso _gridControl.MainView Is Me Then _gridControl.RebuildColumns()
        End Sub
    End Class

    Public Class CellValueChangedEventArgs
        Inherits EventArgs

        Public Sub New(rowHandle As Integer, column As GridColumn, value As Object)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.Value = value
        End Sub

        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
    End Class

    Public Delegate Sub CellValueChangedEventHandler(sender As Object, e As CellValueChangedEventArgs)

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Public Enum GroupFooterShowMode
        Hidden
        VisibleIfExpanded
        VisibleAlways
    End Enum

    Public Enum NewItemRowPosition
        None
        Top
        Bottom
    End Enum

    Public Class GridOptionsCustomization
        Public Property AllowRowSizing As Boolean
    End Class

    Public Class GridOptionsFilter
        Public Property AllowFilterEditor As Boolean = True
    End Class

    Public Class GridOptionsNavigation
        Public Property EnterMoveNextColumn As Boolean
        Public Property UseTabKey As Boolean = True
    End Class

    Public Class GridOptionsSelection
        Public Property EnableAppearanceFocusedRow As Boolean = True
    End Class

    ''' <summary>
    ''' These settings are only stored, as are those of the other Options classes and RowHeight,
    ''' MinRowHeight and GroupFooterShowMode. Nothing here reads them, so the grid looks the same
    ''' whatever they hold. In DevExpress they control column auto width, even-row shading, the
    ''' new-item row, the filter panel and the group panel shown by default.
    ''' </summary>
    Public Class GridOptionsView
        Public Property ColumnAutoWidth As Boolean = True
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property NewItemRowPosition As NewItemRowPosition = NewItemRowPosition.None
        Public Property ShowFilterPanelMode As ShowFilterPanelMode = ShowFilterPanelMode.Default
        Public Property ShowGroupPanel As Boolean = True
    End Class

    Public Class RowCellStyleEventArgs
        Inherits EventArgs

        Public Sub New(rowHandle As Integer, column As GridColumn, appearance As AppearanceObject)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.Appearance = appearance
        End Sub

        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Appearance As AppearanceObject
    End Class

    Public Delegate Sub RowCellStyleEventHandler(sender As Object, e As RowCellStyleEventArgs)

    ''' <summary>Works through the GridControl's DataGridView; a row handle is a DataGridView row index.</summary>
    Public Class GridView
        Inherits BaseView

        Private _settingValue As Boolean

        Public Event RowCellStyle As RowCellStyleEventHandler
        Public Event CellValueChanged As CellValueChangedEventHandler
        Public Event FocusedRowChanged As EventHandler

        Public Sub New()
            Columns = New GridColumnCollection(Me)
            OptionsCustomization = New GridOptionsCustomization()
            OptionsFilter = New GridOptionsFilter()
            OptionsNavigation = New GridOptionsNavigation()
            OptionsSelection = New GridOptionsSelection()
            OptionsView = New GridOptionsView()
        End Sub

        ' ---- designer properties ----
        Public Property ActiveFilterEnabled As Boolean = True
        Public ReadOnly Property Columns As GridColumnCollection
        Public Property CustomizationFormBounds As Rectangle
        Public Property GroupFooterShowMode As GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
        Public Property MinRowHeight As Integer
        Public Property RowHeight As Integer
        Public ReadOnly Property OptionsCustomization As GridOptionsCustomization
        Public ReadOnly Property OptionsFilter As GridOptionsFilter
        Public ReadOnly Property OptionsNavigation As GridOptionsNavigation
        Public ReadOnly Property OptionsSelection As GridOptionsSelection
        Public ReadOnly Property OptionsView As GridOptionsView

        ' ---- plumbing with the GridControl ----

        Private ReadOnly Property Grid As DataGridView
            Get
                Return If(GridControl IsNot Nothing, GridControl.DataGridView, Nothing)
            End Get
        End Property

        Friend ReadOnly Property SettingValue As Boolean
            Get
                Return _settingValue
            End Get
        End Property

        Friend ReadOnly Property HasRowCellStyleHandlers As Boolean
            Get
                Return RowCellStyleEvent IsNot Nothing
            End Get
        End Property

        Friend Sub RaiseRowCellStyle(e As RowCellStyleEventArgs)
            RaiseEvent RowCellStyle(Me, e)
        End Sub

        Friend Sub RaiseCellValueChanged(e As CellValueChangedEventArgs)
            RaiseEvent CellValueChanged(Me, e)
        End Sub

        Friend Sub RaiseFocusedRowChanged()
            RaiseEvent FocusedRowChanged(Me, EventArgs.Empty)
        End Sub

        Friend Sub OnColumnLayoutChanged()
            If GridControl IsNot Nothing AndAlso GridControl.MainView Is Me AndAlso GridControl.IsBuilt Then GridControl.RebuildColumns()
        End Sub

        Private Function IsDataRow(rowHandle As Integer) As Boolean
            Dim g = Grid
            Return g IsNot Nothing AndAlso rowHandle >= 0 AndAlso rowHandle < g.Rows.Count AndAlso Not g.Rows(rowHandle).IsNewRow
        End Function

        Private Function RowItem(rowHandle As Integer) As Object
            If Not IsDataRow(rowHandle) Then Return Nothing
            Return Grid.Rows(rowHandle).DataBoundItem
        End Function

        ' ---- rows and focus ----

        ''' <summary>Number of data rows shown (the DataGridView's new-row is not counted).</summary>
        Public ReadOnly Property RowCount As Integer
            Get
                Dim g = Grid
                If g Is Nothing Then Return 0
                Dim n = g.Rows.Count
                If g.AllowUserToAddRows AndAlso n > 0 AndAlso g.Rows(n - 1).IsNewRow Then n -= 1
                Return n
            End Get
        End Property

        ''' <summary>The current cell's row index; GridControl.InvalidRowHandle when there is no current cell, -1 on the new-row.</summary>
        Public Property FocusedRowHandle As Integer
            Get
                Dim g = Grid
                If g Is Nothing OrElse g.CurrentCell Is Nothing Then Return GridControl.InvalidRowHandle
                Dim r = g.CurrentCell.RowIndex
                If r < 0 Then Return GridControl.InvalidRowHandle
                If g.Rows(r).IsNewRow Then Return -1
                Return r
            End Get
            Set(value As Integer)
                If Not IsDataRow(value) OrElse Grid.Columns.Count = 0 Then Return
                Dim g = Grid
                Dim col = If(g.CurrentCell IsNot Nothing, g.CurrentCell.ColumnIndex, FirstVisibleColumnIndex(g))
                If col < 0 Then Return
                g.CurrentCell = g(col, value)
            End Set
        End Property

        Private Shared Function FirstVisibleColumnIndex(g As DataGridView) As Integer
            Dim c = g.Columns.GetFirstColumn(DataGridViewElementStates.Visible)
            Return If(c Is Nothing, -1, c.Index)
        End Function

        ''' <summary>The GridColumn shown in the current DataGridView column.</summary>
        Public Property FocusedColumn As GridColumn
            Get
                Dim g = Grid
                If g Is Nothing OrElse g.CurrentCell Is Nothing Then Return Nothing
                Return GridControl.GridColumnAt(g.CurrentCell.ColumnIndex)
            End Get
            Set(value As GridColumn)
                Dim g = Grid
                If g Is Nothing OrElse value Is Nothing Then Return
                Dim key = GridColumn.KeyOf(value)
                If Not g.Columns.Contains(key) Then Return
                Dim row = If(g.CurrentCell IsNot Nothing, g.CurrentCell.RowIndex, If(RowCount > 0, 0, -1))
                If row < 0 Then Return
                g.CurrentCell = g(g.Columns(key).Index, row)
            End Set
        End Property

        ''' <summary>While a cell is edited, the editor's current text; otherwise the focused cell's value.</summary>
        Public ReadOnly Property EditingValue As Object
            Get
                Dim g = Grid
                If g Is Nothing OrElse g.CurrentCell Is Nothing Then Return Nothing
                If g.IsCurrentCellInEditMode AndAlso g.EditingControl IsNot Nothing Then Return g.EditingControl.Text
                Return g.CurrentCell.Value
            End Get
        End Property

        ' ---- values ----

        Public Function GetRowCellValue(rowHandle As Integer, column As GridColumn) As Object
            If column Is Nothing Then Return Nothing
            Return GetRowCellValue(rowHandle, column.FieldName)
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, fieldName As String) As Object
            Dim item = RowItem(rowHandle)
            If item Is Nothing OrElse String.IsNullOrEmpty(fieldName) Then Return Nothing
            Dim drv = TryCast(item, DataRowView)
            If drv IsNot Nothing Then
                If Not drv.Row.Table.Columns.Contains(fieldName) Then Return Nothing
                Return drv(fieldName)
            End If
            Dim pd = TypeDescriptor.GetProperties(item).Find(fieldName, True)
            Return If(pd Is Nothing, Nothing, pd.GetValue(item))
        End Function

        Public Sub SetRowCellValue(rowHandle As Integer, column As GridColumn, value As Object)
            If column Is Nothing Then Return
            SetValue(rowHandle, column.FieldName, column, value)
        End Sub

        Public Sub SetRowCellValue(rowHandle As Integer, fieldName As String, value As Object)
            SetValue(rowHandle, fieldName, Columns.ColumnByFieldName(fieldName), value)
        End Sub

        Private Sub SetValue(rowHandle As Integer, fieldName As String, column As GridColumn, value As Object)
            Dim drv = TryCast(RowItem(rowHandle), DataRowView)
            ' Only rows bound as DataRowView items, as from a DataTable or DataView, are written
            ' here. For any other item type, such as a list of objects, or for a field the table
            ' lacks, the call silently does nothing. DevExpress sets the property on any bound
            ' object.
            If drv Is Nothing OrElse String.IsNullOrEmpty(fieldName) OrElse Not drv.Row.Table.Columns.Contains(fieldName) Then Return
            _settingValue = True
            Try
                drv(fieldName) = If(value, DBNull.Value)
                drv.EndEdit()
                Grid.InvalidateRow(rowHandle)
            Finally
                _settingValue = False
            End Try
            RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(rowHandle, column, value))
        End Sub

        ''' <summary>SetRowCellValue on the focused row and column, after ending any edit.</summary>
        Public Sub SetFocusedValue(value As Object)
            Dim g = Grid
            If g Is Nothing OrElse g.CurrentCell Is Nothing Then Return
            If g.IsCurrentCellInEditMode AndAlso Not g.EndEdit() Then g.CancelEdit()
            Dim column = FocusedColumn
            If column Is Nothing Then Return
            SetRowCellValue(FocusedRowHandle, column, value)
        End Sub

        Public Function GetDataRow(rowHandle As Integer) As DataRow
            Dim drv = TryCast(RowItem(rowHandle), DataRowView)
            Return If(drv Is Nothing, Nothing, drv.Row)
        End Function

        Public Function GetFocusedDataRow() As DataRow
            Return GetDataRow(FocusedRowHandle)
        End Function

        ' ---- editing ----

        ''' <summary>Commits the edited cell value to the data source.</summary>
        Public Sub PostEditor()
            Dim g = Grid
            If g Is Nothing Then Return
            g.EndEdit()
            GridControl.GetCurrencyManager()?.EndCurrentEdit()
        End Sub

        ''' <summary>PostEditor, then leaves edit mode.</summary>
        Public Sub CloseEditor()
            PostEditor()
            Dim g = Grid
            If g IsNot Nothing AndAlso g.IsCurrentCellInEditMode Then g.CancelEdit()
        End Sub

        ''' <summary>Ends the current row's edit.</summary>
        Public Sub UpdateCurrentRow()
            Dim g = Grid
            If g Is Nothing Then Return
            g.EndEdit()
            GridControl.GetCurrencyManager()?.EndCurrentEdit()
        End Sub
    End Class

End Namespace
