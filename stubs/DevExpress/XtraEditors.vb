' Stand-in for the DevExpress WinForms suite, written for this project (SytaVan) from what its code uses; not DevExpress code.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Glyph
        Ellipsis
        Combo
        DropDown
        Close
        Right
        Left
        Up
        Down
        OK
        Plus
        Minus
        Redo
        Undo
        Delete
        Search
        Clear
    End Enum

    Public Enum BorderStyles
        [Default]
        NoBorder
        Simple
        Flat
        HotFlat
        UltraFlat
        Style3D
        Office2003
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
        HideTextEditor
    End Enum

    Public Class EditorButton
        Public Sub New()
            Me.New(ButtonPredefines.Ellipsis)
        End Sub

        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub

        Public Property Kind As ButtonPredefines
    End Class

    Public Class EditorButtonCollection
        Inherits System.Collections.ObjectModel.Collection(Of EditorButton)

        Public Sub AddRange(buttons() As EditorButton)
            If buttons Is Nothing Then Return
            For Each b In buttons
                Add(b)
            Next
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    Public Class RepositoryItem
        Implements ISupportInitialize

        Public Event PropertiesChanged As EventHandler

        Public Sub New()
            Appearance = New AppearanceObject()
            AppearanceDisabled = New AppearanceObject()
            AddHandler Appearance.Changed, Sub(s, e) OnPropertiesChanged()
            AddHandler AppearanceDisabled.Changed, Sub(s, e) OnPropertiesChanged()
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property AppearanceDisabled As AppearanceObject
        Public Property AutoHeight As Boolean = True

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            OnPropertiesChanged()
        End Sub

        Protected Sub OnPropertiesChanged()
            RaiseEvent PropertiesChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Private _maxLength As Integer

        ''' <summary>0 = no limit.</summary>
        Public Property MaxLength As Integer
            Get
                Return _maxLength
            End Get
            Set(value As Integer)
                _maxLength = value
                OnPropertiesChanged()
            End Set
        End Property
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit

        Public ReadOnly Property Buttons As New EditorButtonCollection()
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit

        Private _dropDownRows As Integer = 7
        Private _textEditStyle As TextEditStyles = TextEditStyles.Standard

        Public Property DropDownRows As Integer
            Get
                Return _dropDownRows
            End Get
            Set(value As Integer)
                _dropDownRows = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property TextEditStyle As TextEditStyles
            Get
                Return _textEditStyle
            End Get
            Set(value As TextEditStyles)
                _textEditStyle = value
                OnPropertiesChanged()
            End Set
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    ''' <summary>
    ''' TextEdit here is a plain WinForms TextBox, so it has the TextBox's look, events and members
    ''' instead of those of DevExpress's skinned BaseEdit, from which the real TextEdit derives.
    ''' </summary>
    Public Class TextEdit
        Inherits TextBox

        Private ReadOnly _properties As RepositoryItemTextEdit
        Private _oldEditValue As Object = ""
        Private _backColorApplied As Boolean

        Public Sub New()
            MyBase.New()
            _properties = CreateProperties()
            AddHandler _properties.PropertiesChanged, AddressOf OnPropertiesChangedInternal
        End Sub

        Protected Overridable Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemTextEdit()
        End Function

        Public Overridable ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return _properties
            End Get
        End Property

        Private Sub OnPropertiesChangedInternal(sender As Object, e As EventArgs)
            Dim max = _properties.MaxLength
            MyBase.MaxLength = If(max <= 0 OrElse max > 32767, 32767, max)
            ApplyBackColor(Me, _properties.Appearance, _backColorApplied)
        End Sub

        ''' <summary>
        ''' EditValue is only the Text here, so it always reads back as a string: setting 5 gives
        ''' "5" and Nothing gives "". In DevExpress, EditValue keeps the assigned object and its
        ''' type.
        ''' </summary>
        Public Property EditValue As Object
            Get
                Return Text
            End Get
            Set(value As Object)
                Text = If(value Is Nothing, "", value.ToString())
            End Set
        End Property

        ''' <summary>The value before the current editing session.</summary>
        Public ReadOnly Property OldEditValue As Object
            Get
                Return _oldEditValue
            End Get
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            If Not Focused Then _oldEditValue = Text
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnEnter(e As EventArgs)
            _oldEditValue = Text
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnValidated(e As EventArgs)
            MyBase.OnValidated(e)
            _oldEditValue = Text
        End Sub
    End Class

    ''' <summary>
    ''' The Buttons of this ButtonEdit are only stored. None is drawn, no ButtonClick event is
    ''' raised, and a new ButtonEdit starts with an empty collection. DevExpress draws the buttons
    ''' beside the text and starts a new ButtonEdit with one ellipsis button.
    ''' </summary>
    Public Class ButtonEdit
        Inherits TextEdit

        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemButtonEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemButtonEdit)
            End Get
        End Property
    End Class

    Public Class ComboBoxEdit
        Inherits ComboBox

        Private _backColorApplied As Boolean

        Public Sub New()
            MyBase.New()
            Properties = New RepositoryItemComboBox()
            AddHandler Properties.PropertiesChanged, AddressOf OnPropertiesChangedInternal
            ApplyProperties()
        End Sub

        Public ReadOnly Property Properties As RepositoryItemComboBox

        Private Sub OnPropertiesChangedInternal(sender As Object, e As EventArgs)
            ApplyProperties()
        End Sub

        Private Sub ApplyProperties()
            Dim style = If(Properties.TextEditStyle = TextEditStyles.Standard, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
            If DropDownStyle <> style Then DropDownStyle = style
            MaxDropDownItems = Math.Min(100, Math.Max(1, Properties.DropDownRows))
            ApplyBackColor(Me, Properties.Appearance, _backColorApplied)
        End Sub
    End Class

    Public Class SimpleButton
        Inherits Button

        Private _toolTipText As String = ""
        Private _toolTip As System.Windows.Forms.ToolTip

        Public Sub New()
            MyBase.New()
            ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
            TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        End Sub

        Public Property ToolTip As String
            Get
                Return _toolTipText
            End Get
            Set(value As String)
                _toolTipText = If(value, "")
                If _toolTipText.Length > 0 AndAlso _toolTip Is Nothing Then _toolTip = New System.Windows.Forms.ToolTip()
                If _toolTip IsNot Nothing Then _toolTip.SetToolTip(Me, _toolTipText)
            End Set
        End Property

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _toolTip IsNot Nothing Then
                _toolTip.Dispose()
                _toolTip = Nothing
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Private _borderStyle As BorderStyles = BorderStyles.Default
        Private _backColorApplied As Boolean

        Public Sub New()
            MyBase.New()
            Appearance = New AppearanceObject()
            MyBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            AddHandler Appearance.Changed, Sub(s, e) ApplyBackColor(Me, Appearance, _backColorApplied)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject

        ''' <summary>
        ''' Every value except NoBorder gives the same single-line border here, so Flat, HotFlat,
        ''' Style3D and the rest look alike. DevExpress draws each of these styles in its own way.
        ''' </summary>
        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyles)
                _borderStyle = value
                MyBase.BorderStyle = If(value = BorderStyles.NoBorder, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ApplyBackColor(Me, Appearance, _backColorApplied)
        End Sub
    End Class

    Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize

        Private _backColorApplied As Boolean

        Public Sub New()
            MyBase.New()
            Appearance = New AppearanceObject()
            AddHandler Appearance.Changed, Sub(s, e) ApplyBackColor(Me, Appearance, _backColorApplied)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ApplyBackColor(Me, Appearance, _backColorApplied)
        End Sub
    End Class

End Namespace
