' Stand-in for the DevExpress WinForms suite, written for this project (SytaVan) from what its code uses; not DevExpress code.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace DevExpress.XtraBars

    Public Enum BarButtonStyle
        [Default]
        Check
        DropDown
    End Enum

    Public Enum BarDockStyle
        None
        Left
        Top
        Right
        Bottom
        Standalone
    End Enum

    Public Enum BarItemPaintStyle
        Standard
        Caption
        CaptionInMenu
        CaptionGlyph
    End Enum

    Public Class BarShortcut
        Public Sub New(key As Keys)
            Me.Key = key
        End Sub

        Public ReadOnly Property Key As Keys
    End Class

    Public Class ItemClickEventArgs
        Inherits EventArgs

        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As BarItem
    End Class

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    Public Class BarItem
        Inherits Component

        Private _caption As String = ""
        Private _glyph As Image
        Private _shortcut As BarShortcut
        Private _visible As Boolean = True
        Private _enabled As Boolean = True

        Public Event ItemClick As ItemClickEventHandler

        ' Tells the BarManager that the tool-strip items showing this item must be refreshed.
        Friend Event Changed As EventHandler

        Protected Sub NotifyChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                NotifyChanged()
            End Set
        End Property

        Public Property Glyph As Image
            Get
                Return _glyph
            End Get
            Set(value As Image)
                _glyph = value
                NotifyChanged()
            End Set
        End Property

        Public Property ItemShortcut As BarShortcut
            Get
                Return _shortcut
            End Get
            Set(value As BarShortcut)
                _shortcut = value
                NotifyChanged()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                NotifyChanged()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                NotifyChanged()
            End Set
        End Property

        Public Property Id As Integer
        Public Property Name As String = ""
        Public Property Manager As BarManager

        ''' <summary>Raises ItemClick, unless the item is disabled or hidden.</summary>
        Public Overridable Sub PerformClick()
            If Not Enabled OrElse Not Visible Then Return
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
        End Sub
    End Class

    Public Class BarBaseButtonItem
        Inherits BarItem

        Private _down As Boolean

        Public Property ButtonStyle As BarButtonStyle = BarButtonStyle.Default

        Public Property Down As Boolean
            Get
                Return _down
            End Get
            Set(value As Boolean)
                _down = value
                NotifyChanged()
            End Set
        End Property

        ''' <summary>On a Check-style item toggles Down first, then raises ItemClick.</summary>
        Public Overrides Sub PerformClick()
            If Not Enabled OrElse Not Visible Then Return
            If ButtonStyle = BarButtonStyle.Check Then Down = Not Down
            MyBase.PerformClick()
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarBaseButtonItem
    End Class

    Public Class BarSubItem
        Inherits BarItem

        Public ReadOnly Property LinksPersistInfo As New LinksInfo()
        Public Property PaintStyle As BarItemPaintStyle = BarItemPaintStyle.Standard
    End Class

    Public Class LinkPersistInfo
        Public Sub New(item As BarItem)
            Me.New(item, False)
        End Sub

        Public Sub New(item As BarItem, beginGroup As Boolean)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub

        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property BeginGroup As Boolean
    End Class

    Public Class LinksInfo
        Inherits Collection(Of LinkPersistInfo)

        Public Sub AddRange(items() As LinkPersistInfo)
            If items Is Nothing Then Return
            For Each i In items
                Add(i)
            Next
        End Sub
    End Class

    Public Class BarOptions
        Public Property AllowQuickCustomization As Boolean = True
        Public Property DisableClose As Boolean
        Public Property DrawDragBorder As Boolean = True
        Public Property UseWholeRow As Boolean
    End Class

    Public Class Bar
        Public Property BarName As String = ""
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle = BarDockStyle.None
        Public ReadOnly Property LinksPersistInfo As New LinksInfo()
        Public ReadOnly Property OptionsBar As New BarOptions()
        Public Property Text As String = ""
    End Class

    ''' <summary>A plain container; the BarManager sets its Dock and puts the tool strips of top bars in the first one.</summary>
    Public Class BarDockControl
        Inherits Control
    End Class

    Public Class BarCollection
        Inherits Collection(Of Bar)

        Public Sub AddRange(bars() As Bar)
            If bars Is Nothing Then Return
            For Each b In bars
                Add(b)
            Next
        End Sub
    End Class

    Public Class BarDockControlCollection
        Inherits Collection(Of BarDockControl)
    End Class

    Public Class BarItemCollection
        Inherits Collection(Of BarItem)

        Private ReadOnly _owner As BarManager

        Friend Sub New(owner As BarManager)
            _owner = owner
        End Sub

        Public Sub AddRange(items() As BarItem)
            If items Is Nothing Then Return
            For Each i In items
                Add(i)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As BarItem)
            MyBase.InsertItem(index, item)
            If item IsNot Nothing Then item.Manager = _owner
        End Sub
    End Class

    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize, IMessageFilter

        Private ReadOnly _map As New Dictionary(Of BarItem, List(Of ToolStripItem))
        Private ReadOnly _strips As New List(Of ToolStrip)
        Private _hookedForm As System.Windows.Forms.Form
        Private _initCount As Integer

        Public Sub New()
            Bars = New BarCollection()
            DockControls = New BarDockControlCollection()
            Items = New BarItemCollection(Me)
        End Sub

        ''' <summary>
        ''' Stored only: no customization is offered in this stub, unlike DevExpress, where this
        ''' lets the user customize bars at run time.
        ''' </summary>
        Public Property AllowCustomization As Boolean = True
        Public ReadOnly Property Bars As BarCollection
        Public ReadOnly Property DockControls As BarDockControlCollection
        Public Property Form As Control
        Public ReadOnly Property Items As BarItemCollection
        Public Property MaxItemId As Integer

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initCount += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If _initCount > 0 Then _initCount -= 1
            If _initCount = 0 Then Build()
        End Sub

        ' ---- tool strips ----

        Private Sub Build()
            ClearBuilt()

            For i = 0 To DockControls.Count - 1
                Dim dc = DockControls(i)
                Select Case i
                    Case 0
                        dc.Dock = DockStyle.Top
                    Case 1
                        dc.Dock = DockStyle.Bottom
                        dc.Size = Size.Empty
                    Case 2
                        dc.Dock = DockStyle.Left
                        dc.Size = Size.Empty
                    Case 3
                        dc.Dock = DockStyle.Right
                        dc.Size = Size.Empty
                End Select
            Next

            If DockControls.Count > 0 Then
                ' Strips follow the order of Bars; DockRow and DockCol, which place a bar in
                ' DevExpress, are not read here.
                For Each b In Bars
                    ' Only bars docked to the top become tool strips, and the other dock controls
                    ' stay at zero size. DevExpress also shows bars docked bottom, left or right,
                    ' and floating bars.
                    If b.DockStyle <> BarDockStyle.Top Then Continue For
                    ' The grip is always hidden, so OptionsBar.DrawDragBorder has no effect,
                    ' unlike DevExpress, where it shows the bar's drag handle.
                    Dim strip As New ToolStrip() With {.Name = b.BarName, .Text = b.Text, .GripStyle = ToolStripGripStyle.Hidden, .Font = If(Form IsNot Nothing, Form.Font, Control.DefaultFont), .LayoutStyle = ToolStripLayoutStyle.Flow}
                    For Each link In b.LinksPersistInfo
                        If link Is Nothing OrElse link.Item Is Nothing Then Continue For
                        If link.BeginGroup Then strip.Items.Add(New ToolStripSeparator())
                        strip.Items.Add(CreateStripItem(link.Item))
                    Next
                    _strips.Add(strip)
                Next

                Dim top = DockControls(0)
                Dim height = 0
                ' Added last-first so that, docked to the top, the first bar ends up uppermost.
                For i = _strips.Count - 1 To 0 Step -1
                    Dim strip = _strips(i)
                    strip.Dock = DockStyle.Top
                    top.Controls.Add(strip)
                    height += strip.PreferredSize.Height
                Next
                top.Height = height
                ' Items that don't fit flow onto another row: the dock follows the strips' height, and the
                ' form grows by as much, moving down the controls placed below the bar.
                AddHandler top.Layout, Sub()
                                           Dim delta = _strips.Sum(Function(st) st.Height) - top.Height
                                           If delta = 0 Then Return
                                           top.Height += delta
                                           If Form Is Nothing Then Return
                                           Form.Height += delta
                                           For Each c As Control In Form.Controls
                                               If c.Dock <> DockStyle.None OrElse (c.Anchor And AnchorStyles.Top) = 0 Then Continue For
                                               ' A control anchored to the bottom too has grown with the form.
                                               Dim h = If((c.Anchor And AnchorStyles.Bottom) <> 0, c.Height - delta, c.Height)
                                               c.SetBounds(c.Left, c.Top + delta, c.Width, h)
                                           Next
                                       End Sub
            End If

            Dim f = TryCast(Form, System.Windows.Forms.Form)
            If f IsNot Nothing Then
                _hookedForm = f
                Application.AddMessageFilter(Me)
                AddHandler f.Disposed, AddressOf OnFormDisposed
            End If
        End Sub

        Private Sub ClearBuilt()
            For Each strip In _strips
                strip.Parent?.Controls.Remove(strip)
                strip.Dispose()
            Next
            _strips.Clear()
            For Each item In _map.Keys
                RemoveHandler item.Changed, AddressOf OnItemChanged
            Next
            _map.Clear()
            If _hookedForm IsNot Nothing Then
                Application.RemoveMessageFilter(Me)
                RemoveHandler _hookedForm.Disposed, AddressOf OnFormDisposed
                _hookedForm = Nothing
            End If
        End Sub

        Private Function CreateStripItem(item As BarItem) As ToolStripItem
            Dim tsi As ToolStripItem
            Dim subItem = TryCast(item, BarSubItem)
            If subItem IsNot Nothing Then
                Dim ddb As New ToolStripDropDownButton()
                FillDropDown(ddb.DropDownItems, subItem)
                tsi = ddb
            Else
                tsi = New ToolStripButton() With {.CheckOnClick = False}
            End If
            ' Image and caption are always both shown; PaintStyle, which DevExpress uses to choose
            ' between them, is not read.
            tsi.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            Register(item, tsi)
            Return tsi
        End Function

        Private Sub FillDropDown(target As ToolStripItemCollection, subItem As BarSubItem)
            For Each link In subItem.LinksPersistInfo
                If link Is Nothing OrElse link.Item Is Nothing OrElse link.Item Is subItem Then Continue For
                If link.BeginGroup Then target.Add(New ToolStripSeparator())
                Dim mi As New ToolStripMenuItem()
                Dim nested = TryCast(link.Item, BarSubItem)
                If nested IsNot Nothing Then FillDropDown(mi.DropDownItems, nested)
                Register(link.Item, mi)
                target.Add(mi)
            Next
        End Sub

        Private Sub Register(item As BarItem, tsi As ToolStripItem)
            tsi.Name = item.Name
            Dim list As List(Of ToolStripItem) = Nothing
            If Not _map.TryGetValue(item, list) Then
                list = New List(Of ToolStripItem)()
                _map.Add(item, list)
                AddHandler item.Changed, AddressOf OnItemChanged
            End If
            list.Add(tsi)
            AddHandler tsi.Click, Sub(s, e) item.PerformClick()
            ApplyItem(item, tsi)
        End Sub

        Private Sub OnItemChanged(sender As Object, e As EventArgs)
            Dim item = DirectCast(sender, BarItem)
            Dim list As List(Of ToolStripItem) = Nothing
            If Not _map.TryGetValue(item, list) Then Return
            For Each tsi In list
                ApplyItem(item, tsi)
            Next
        End Sub

        Private Shared Sub ApplyItem(item As BarItem, tsi As ToolStripItem)
            tsi.Text = item.Caption
            tsi.Image = item.Glyph
            tsi.ToolTipText = ToolTipFor(item)
            tsi.Enabled = item.Enabled
            tsi.Visible = item.Visible
            Dim b = TryCast(item, BarBaseButtonItem)
            If b IsNot Nothing Then
                Dim btn = TryCast(tsi, ToolStripButton)
                If btn IsNot Nothing Then btn.Checked = b.Down
                Dim mi = TryCast(tsi, ToolStripMenuItem)
                If mi IsNot Nothing Then mi.Checked = b.Down
            End If
        End Sub

        Private Shared Function ToolTipFor(item As BarItem) As String
            If item.ItemShortcut Is Nothing OrElse item.ItemShortcut.Key = Keys.None Then Return item.Caption
            Return item.Caption & " (" & KeyText(item.ItemShortcut.Key) & ")"
        End Function

        Private Shared Function KeyText(key As Keys) As String
            Dim parts As New List(Of String)
            If (key And Keys.Control) = Keys.Control Then parts.Add("Ctrl")
            If (key And Keys.Shift) = Keys.Shift Then parts.Add("Shift")
            If (key And Keys.Alt) = Keys.Alt Then parts.Add("Alt")
            parts.Add((key And Keys.KeyCode).ToString())
            Return String.Join("+", parts)
        End Function

        ' ---- shortcuts ----

        ''' <summary>
        ''' A key pressed in the form, whichever of its controls has the keyboard (a grid cell's editor
        ''' too), is an item's shortcut before the control gets it: Mono's controls don't all hand their
        ''' keys to the form's KeyPreview.
        ''' </summary>
        Private Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            Const WM_KEYDOWN = &H100, WM_SYSKEYDOWN = &H104
            If m.Msg <> WM_KEYDOWN AndAlso m.Msg <> WM_SYSKEYDOWN Then Return False
            Dim target = Control.FromChildHandle(m.HWnd)
            If target Is Nothing OrElse target.FindForm() IsNot _hookedForm Then Return False
            Dim key = CType(m.WParam.ToInt32(), Keys) Or Control.ModifierKeys
            For Each item In AllItems()
                Dim sc = item.ItemShortcut
                If sc Is Nothing OrElse sc.Key = Keys.None OrElse sc.Key <> key Then Continue For
                If Not item.Enabled OrElse Not item.Visible Then Continue For
                item.PerformClick()
                Return True
            Next
            Return False
        End Function

        Private Sub OnFormDisposed(sender As Object, e As EventArgs)
            ClearBuilt()
        End Sub

        ''' <summary>Items, then any item reachable only through bar or sub-item links.</summary>
        Private Function AllItems() As List(Of BarItem)
            Dim result As New List(Of BarItem)
            Dim seen As New HashSet(Of BarItem)
            For Each i In Items
                If i IsNot Nothing AndAlso seen.Add(i) Then result.Add(i)
            Next
            Dim k = 0
            For Each b In Bars
                For Each link In b.LinksPersistInfo
                    If link?.Item IsNot Nothing AndAlso seen.Add(link.Item) Then result.Add(link.Item)
                Next
            Next
            Do While k < result.Count
                Dim s = TryCast(result(k), BarSubItem)
                If s IsNot Nothing Then
                    For Each link In s.LinksPersistInfo
                        If link?.Item IsNot Nothing AndAlso seen.Add(link.Item) Then result.Add(link.Item)
                    Next
                End If
                k += 1
            Loop
            Return result
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then ClearBuilt()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
