' Stand-in for the DevExpress WinForms suite, written for this project (SytaVan) from what its code uses; not DevExpress code.
Imports System.Drawing
Imports System.Drawing.Drawing2D

Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Enum WordWrap
        [Default]
        Wrap
        NoWrap
    End Enum

    Public Class AppearanceOptions
        Private _useBackColor As Boolean
        Private _useForeColor As Boolean

        ' Lets the owning AppearanceObject re-apply when a colour is switched on or off.
        Friend Event Changed As EventHandler

        Public Property UseBackColor As Boolean
            Get
                Return _useBackColor
            End Get
            Set(value As Boolean)
                If _useBackColor = value Then Return
                _useBackColor = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property UseForeColor As Boolean
            Get
                Return _useForeColor
            End Get
            Set(value As Boolean)
                If _useForeColor = value Then Return
                _useForeColor = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property UseImage As Boolean
        Public Property UseTextOptions As Boolean
        Public Property UseFont As Boolean
    End Class

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment = HorzAlignment.Default
        Public Property WordWrap As Global.DevExpress.Utils.WordWrap = Global.DevExpress.Utils.WordWrap.Default
    End Class

    Public Class AppearanceObject
        Private _backColor As Color = Color.Empty
        Private _foreColor As Color = Color.Empty

        Public Event Changed As EventHandler

        Public Sub New()
            Options = New AppearanceOptions()
            TextOptions = New TextOptions()
            AddHandler Options.Changed, Sub(s, e) RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public ReadOnly Property Options As AppearanceOptions
        Public ReadOnly Property TextOptions As TextOptions
        Public Property GradientMode As LinearGradientMode = LinearGradientMode.Horizontal

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(value As Color)
                ' Assigning a colour here leaves Options.UseBackColor as it was, so ApplyBackColor
                ' ignores the colour until that option is set. This is unlike DevExpress, where
                ' setting BackColor switches UseBackColor on.
                _backColor = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _foreColor
            End Get
            Set(value As Color)
                _foreColor = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
    End Class

    ' Shared by the controls that copy an appearance's back colour onto themselves.
    Friend Module AppearanceApply
        ''' <summary>Sets ctrl.BackColor from the appearance when UseBackColor; resets it if it had been set before and no longer applies.</summary>
        Friend Sub ApplyBackColor(ctrl As System.Windows.Forms.Control, appearance As AppearanceObject, ByRef applied As Boolean)
            If appearance.Options.UseBackColor AndAlso Not appearance.BackColor.IsEmpty Then
                ctrl.BackColor = appearance.BackColor
                applied = True
            ElseIf applied Then
                ctrl.ResetBackColor()
                applied = False
            End If
        End Sub
    End Module

End Namespace
