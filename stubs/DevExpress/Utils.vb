' Stand-in for DevExpress (Utils, Data, LookAndFeel, Skins, UserSkins), written for GalroNex from its
' callers; this is not DevExpress code. Appearance objects keep their settings and hand fonts and
' colours on to the WinForms controls, which do the drawing.

Namespace DevExpress.Utils

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Enum VertAlignment
        [Default]
        Center
    End Enum

    Public Enum FormatType
        None
        Numeric
        DateTime
    End Enum

    Public Enum EditorShowMode
        [Default]
        MouseDown
        Click
    End Enum

    Public Class AppearanceOptions
        Friend Owner As AppearanceObject
        Private _font, _fore, _back, _border As Boolean

        Public Property UseFont As Boolean
            Get
                Return _font
            End Get
            Set(value As Boolean)
                _font = value : Owner.OnChanged()
            End Set
        End Property

        Public Property UseForeColor As Boolean
            Get
                Return _fore
            End Get
            Set(value As Boolean)
                _fore = value : Owner.OnChanged()
            End Set
        End Property

        Public Property UseBackColor As Boolean
            Get
                Return _back
            End Get
            Set(value As Boolean)
                _back = value : Owner.OnChanged()
            End Set
        End Property

        Public Property UseBorderColor As Boolean
            Get
                Return _border
            End Get
            Set(value As Boolean)
                _border = value : Owner.OnChanged()
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Only controls that read these, such as LabelControl, align text by them; elsewhere they
    ''' change nothing, whereas DevExpress aligns the text of any element that uses them.
    ''' </summary>
    Public Class TextOptions
        Friend Owner As AppearanceObject
        Private _h As HorzAlignment
        Private _v As VertAlignment

        Public Property HAlignment As HorzAlignment
            Get
                Return _h
            End Get
            Set(value As HorzAlignment)
                _h = value : Owner.OnChanged()
            End Set
        End Property

        Public Property VAlignment As VertAlignment
            Get
                Return _v
            End Get
            Set(value As VertAlignment)
                _v = value : Owner.OnChanged()
            End Set
        End Property
    End Class

    ''' <summary>Font and colours of one visual element. Setting a value also switches its Use flag on.</summary>
    Public Class AppearanceObject
        Private _font As Font
        Private _fore, _back, _border As Color
        Private ReadOnly _options As New AppearanceOptions With {.Owner = Me}
        Private ReadOnly _text As New TextOptions With {.Owner = Me}
        Friend Event Changed As EventHandler

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value : _options.UseFont = value IsNot Nothing
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _fore
            End Get
            Set(value As Color)
                _fore = value : _options.UseForeColor = Not value.IsEmpty
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _back
            End Get
            Set(value As Color)
                _back = value : _options.UseBackColor = Not value.IsEmpty
            End Set
        End Property

        ''' <summary>
        ''' The border colour is kept and sets UseBorderColor, but ApplyTo never passes it on, so
        ''' unlike DevExpress it changes no drawn border.
        ''' </summary>
        Public Property BorderColor As Color
            Get
                Return _border
            End Get
            Set(value As Color)
                _border = value : _options.UseBorderColor = Not value.IsEmpty
            End Set
        End Property

        Public ReadOnly Property Options As AppearanceOptions
            Get
                Return _options
            End Get
        End Property

        Public ReadOnly Property TextOptions As TextOptions
            Get
                Return _text
            End Get
        End Property

        Friend Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Friend Function UsedFont() As Font
            Return If(_options.UseFont, _font, Nothing)
        End Function

        Friend Function UsedFore() As Color
            Return If(_options.UseForeColor, _fore, Color.Empty)
        End Function

        Friend Function UsedBack() As Color
            Return If(_options.UseBackColor, _back, Color.Empty)
        End Function

        ''' <summary>Gives the used font and colours to a WinForms control.</summary>
        Friend Sub ApplyTo(c As Control)
            ' A font or colour is only ever given here, never taken back. Switching a Use flag off
            ' later leaves what the control already has, whereas DevExpress then draws the element
            ' with its default look.
            If UsedFont() IsNot Nothing Then c.Font = _font
            If Not UsedFore().IsEmpty Then c.ForeColor = _fore
            If Not UsedBack().IsEmpty Then c.BackColor = _back
        End Sub

        ''' <summary>Gives the used font and colours to a grid cell style.</summary>
        Friend Sub ApplyTo(s As DataGridViewCellStyle)
            If UsedFont() IsNot Nothing Then s.Font = _font
            If Not UsedFore().IsEmpty Then s.ForeColor = _fore
            If Not UsedBack().IsEmpty Then s.BackColor = _back
        End Sub

        Friend Shared Function Align(h As HorzAlignment, v As VertAlignment) As ContentAlignment
            Dim col As Integer = If(h = HorzAlignment.Center, 1, If(h = HorzAlignment.Far, 2, 0))
            Dim row As Integer = If(v = VertAlignment.Center, 1, 0)
            Return CType(1 << (row * 4 + col), ContentAlignment)
        End Function
    End Class

    ''' <summary>A display format: a .NET format string applied to numbers or dates.</summary>
    Public Class FormatInfo
        Public Property FormatString As String = ""
        Public Property FormatType As FormatType

        ''' <summary>The format string WinForms can use, or "" when nothing is set.</summary>
        Friend Function PlainFormat() As String
            If FormatType = FormatType.None OrElse String.IsNullOrEmpty(FormatString) Then Return ""
            Return FormatString
        End Function
    End Class

End Namespace

Namespace DevExpress.Data

    Public Enum SummaryItemType
        Sum
        Min
        Count
    End Enum

    Public Enum ColumnSortOrder
        None
        Ascending
        Descending
    End Enum

    Public Enum UnboundColumnType
        Bound
        [Object]
    End Enum

End Namespace

Namespace DevExpress.LookAndFeel

    ''' <summary>The application's look-and-feel: only the chosen skin name is kept.</summary>
    Public Class UserLookAndFeel
        Private Shared ReadOnly _default As New UserLookAndFeel
        Public Property SkinName As String = ""

        Public Shared ReadOnly Property [Default] As UserLookAndFeel
            Get
                Return _default
            End Get
        End Property

        Public Sub SetSkinStyle(skinName As String)
            Me.SkinName = skinName
        End Sub
    End Class

    Public Class DefaultLookAndFeel
        Inherits Component

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property LookAndFeel As UserLookAndFeel
            Get
                Return UserLookAndFeel.Default
            End Get
        End Property
    End Class

End Namespace

Namespace DevExpress.Skins

    Public NotInheritable Class SkinManager
        Private Shared _formSkins As Boolean

        ''' <summary>Records that forms may be skinned; WinForms keeps drawing the frames.</summary>
        Public Shared Sub EnableFormSkins()
            _formSkins = True
        End Sub
    End Class

End Namespace

Namespace DevExpress.UserSkins

    Public NotInheritable Class BonusSkins
        Private Shared _registered As Boolean

        ''' <summary>Records that the extra skins are registered; no skin is drawn.</summary>
        Public Shared Sub Register()
            _registered = True
        End Sub
    End Class

End Namespace
