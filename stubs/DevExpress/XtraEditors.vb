' Stand-in for DevExpress XtraEditors, written for GalroNex from its callers; this is not DevExpress
' code. Each editor is the nearest WinForms control; its Properties object keeps the settings and
' passes those WinForms understands on to the control.
Imports System.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    Public Enum LabelAutoSizeMode
        [Default]
        None
    End Enum

    Friend Module EditorHelper
        ''' <summary>Enter moves the focus on, as the EnterMoveNextControl setting asks.</summary>
        Friend Function MoveOnEnter(c As Control, enabled As Boolean, e As KeyEventArgs) As Boolean
            If Not enabled OrElse e.KeyCode <> Keys.Enter OrElse e.Handled Then Return False
            Dim f As Control = c.FindForm()
            If f IsNot Nothing Then f.SelectNextControl(c, True, True, True, True)
            e.Handled = True
            Return True
        End Function
    End Module

    Public Class XtraForm
        Inherits Form
        Private ReadOnly _appearance As New AppearanceObject

        Public Sub New()
            AddHandler _appearance.Changed, Sub() _appearance.ApplyTo(Me)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property
    End Class

    Public Class LabelControl
        Inherits Label
        Private ReadOnly _appearance As New AppearanceObject
        Private _sizeMode As LabelAutoSizeMode

        Public Sub New()
            AutoSize = True
            AddHandler _appearance.Changed, Sub()
                                                _appearance.ApplyTo(Me)
                                                TextAlign = AppearanceObject.Align(_appearance.TextOptions.HAlignment, _appearance.TextOptions.VAlignment)
                                            End Sub
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        Public Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return _sizeMode
            End Get
            Set(value As LabelAutoSizeMode)
                _sizeMode = value
                AutoSize = value <> LabelAutoSizeMode.None
            End Set
        End Property
    End Class

    Public Class SimpleButton
        Inherits Button
        Private ReadOnly _appearance As New AppearanceObject
        Private _allowFocus As Boolean = True

        Public Sub New()
            AddHandler _appearance.Changed, Sub() _appearance.ApplyTo(Me)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        ''' <summary>When False a click leaves the focus where it was (used by on-screen keypads).</summary>
        Public Property AllowFocus As Boolean
            Get
                Return _allowFocus
            End Get
            Set(value As Boolean)
                _allowFocus = value
                SetStyle(ControlStyles.Selectable, value)
                TabStop = value
            End Set
        End Property

        ' The button draws itself (as the original does), so that short buttons keep their caption.
        Private _pressed As Boolean

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            _pressed = e.Button = MouseButtons.Left : Invalidate()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            _pressed = False : Invalidate()
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            ControlPaint.DrawButton(e.Graphics, ClientRectangle, If(_pressed, ButtonState.Pushed, If(Enabled, ButtonState.Normal, ButtonState.Inactive)))
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, If(Enabled, ForeColor, SystemColors.GrayText),
                                  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak Or TextFormatFlags.NoClipping)
            If Focused AndAlso ShowFocusCues Then ControlPaint.DrawFocusRectangle(e.Graphics, Rectangle.Inflate(ClientRectangle, -3, -3))
        End Sub
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Public Sub New()
            BorderStyle = BorderStyle.FixedSingle
        End Sub

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class TextEdit
        Inherits TextBox
        Private ReadOnly _props As RepositoryItemTextEdit

        Public Sub New()
            _props = New RepositoryItemTextEdit With {.Owner = Me}
        End Sub

        Public ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return _props
            End Get
        End Property

        Public Property EnterMoveNextControl As Boolean

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            MoveOnEnter(Me, EnterMoveNextControl, e)
        End Sub
    End Class

    ''' <summary>A combo box whose list is Properties.Items; with DisableTextEditor only the list can be used.</summary>
    Public Class ComboBoxEdit
        Inherits ComboBox
        Private ReadOnly _props As RepositoryItemComboBox

        Public Sub New()
            _props = New RepositoryItemComboBox With {.Owner = Me}
        End Sub

        Public ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return _props
            End Get
        End Property

        Public Property EnterMoveNextControl As Boolean

        ''' <summary>The edit value's place in the list, also where the value was set before the list was filled.</summary>
        Public Shadows Property SelectedIndex As Integer
            Get
                Return If(MyBase.SelectedIndex >= 0, MyBase.SelectedIndex, Items.IndexOf(Text))
            End Get
            Set(value As Integer)
                MyBase.SelectedIndex = value
            End Set
        End Property

        Public Property EditValue As Object
            Get
                If MyBase.SelectedIndex >= 0 Then Return SelectedItem
                Return If(Text = "", Nothing, Text)
            End Get
            Set(value As Object)
                Text = If(value Is Nothing OrElse IsDBNull(value), "", value.ToString())
            End Set
        End Property

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            MoveOnEnter(Me, EnterMoveNextControl, e)
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If _props.TextEditStyle = TextEditStyles.DisableTextEditor AndAlso Not Char.IsControl(e.KeyChar) Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If _props.TextEditStyle = TextEditStyles.DisableTextEditor AndAlso Not DroppedDown Then DroppedDown = True
        End Sub
    End Class

    ''' <summary>A drop-down list over Properties.DataSource: the text is the DisplayMember, EditValue the ValueMember.</summary>
    Public Class LookUpEdit
        Inherits ComboBox
        Private ReadOnly _props As RepositoryItemLookUpEdit
        Private ReadOnly _values As New List(Of Object)
        Private _value As Object
        Private _filling As Boolean

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            _props = New RepositoryItemLookUpEdit With {.Owner = Me}
        End Sub

        Public ReadOnly Property Properties As RepositoryItemLookUpEdit
            Get
                Return _props
            End Get
        End Property

        Public Property EnterMoveNextControl As Boolean
        Public Property MenuManager As DevExpress.XtraBars.BarManager

        Public Property EditValue As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                _value = value
                ShowValue()
            End Set
        End Property

        ''' <summary>Reloads the list from the data source after DataSource, DisplayMember or ValueMember change.</summary>
        Friend Sub FillList()
            _filling = True
            Try
                Items.Clear()
                _values.Clear()
                Dim view As DataView = Nothing
                If TypeOf _props.DataSource Is DataTable Then view = CType(_props.DataSource, DataTable).DefaultView
                If TypeOf _props.DataSource Is DataView Then view = CType(_props.DataSource, DataView)
                If view IsNot Nothing Then
                    Dim t As DataTable = view.Table
                    Dim disp As String = If(t.Columns.Contains(_props.DisplayMember), _props.DisplayMember, _props.ValueMember)
                    For Each rv As DataRowView In view
                        _values.Add(If(t.Columns.Contains(_props.ValueMember), rv(_props.ValueMember), rv.Row))
                        Items.Add(If(t.Columns.Contains(disp), rv(disp).ToString(), rv.Row.ToString()))
                    Next
                End If
            Finally
                _filling = False
            End Try
            ShowValue()
        End Sub

        Private Sub ShowValue()
            _filling = True
            Try
                Dim found As Integer = -1
                For i As Integer = 0 To _values.Count - 1
                    If Object.Equals(_values(i), _value) OrElse (_value IsNot Nothing AndAlso _values(i) IsNot Nothing AndAlso _values(i).ToString() = _value.ToString()) Then found = i : Exit For
                Next
                SelectedIndex = found
            Finally
                _filling = False
            End Try
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            If Not _filling AndAlso SelectedIndex >= 0 Then _value = _values(SelectedIndex)
            MyBase.OnSelectedIndexChanged(e)
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            MoveOnEnter(Me, EnterMoveNextControl, e)
        End Sub
    End Class

    ''' <summary>A date picker; EditValue is Nothing until a date is set or picked.</summary>
    Public Class DateEdit
        Inherits DateTimePicker
        Private ReadOnly _props As RepositoryItemDateEdit
        Private _empty As Boolean = True
        Private _setting As Boolean

        Public Sub New()
            _props = New RepositoryItemDateEdit With {.Owner = Me}
            ShowEmpty()
        End Sub

        Public ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return _props
            End Get
        End Property

        Public Property EditValue As Object
            Get
                Return If(_empty, Nothing, CObj(Value))
            End Get
            Set(v As Object)
                If v Is Nothing OrElse IsDBNull(v) Then
                    ShowEmpty()
                Else
                    DateTime = CDate(v)
                End If
            End Set
        End Property

        Public Property DateTime As Date
            Get
                Return If(_empty, Date.MinValue, Value)
            End Get
            Set(v As Date)
                _setting = True
                Try
                    _empty = False
                    Format = DateTimePickerFormat.Short
                    Value = v
                Finally
                    _setting = False
                End Try
            End Set
        End Property

        Private Sub ShowEmpty()
            _empty = True
            Format = DateTimePickerFormat.Custom
            CustomFormat = " "
        End Sub

        Protected Overrides Sub OnValueChanged(e As EventArgs)
            If Not _setting AndAlso _empty Then
                _empty = False
                Format = DateTimePickerFormat.Short
            End If
            MyBase.OnValueChanged(e)
        End Sub
    End Class

    Public Class CheckEdit
        Inherits CheckBox
        Private ReadOnly _props As RepositoryItemCheckEdit

        Public Sub New()
            _props = New RepositoryItemCheckEdit With {.Owner = Me}
        End Sub

        Public ReadOnly Property Properties As RepositoryItemCheckEdit
            Get
                Return _props
            End Get
        End Property
    End Class

    Public Class PictureEdit
        Inherits PictureBox
        Private ReadOnly _props As RepositoryItemPictureEdit

        Public Sub New()
            _props = New RepositoryItemPictureEdit With {.Owner = Me}
        End Sub

        Public ReadOnly Property Properties As RepositoryItemPictureEdit
            Get
                Return _props
            End Get
        End Property

        Public Property EditValue As Object
            Get
                Return Image
            End Get
            Set(value As Object)
                Image = TryCast(value, Image)
            End Set
        End Property
    End Class

    Public Class MarqueeProgressBarControl
        Inherits ProgressBar
        Private ReadOnly _props As New RepositoryItemMarqueeProgressBar

        Public Sub New()
            Style = ProgressBarStyle.Marquee
            _props.Owner = Me
        End Sub

        Public ReadOnly Property Properties As RepositoryItemMarqueeProgressBar
            Get
                Return _props
            End Get
        End Property

        Public Property EditValue As Object
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Enum BestFitMode
        None
        BestFit
    End Enum

    Public Enum BorderStyles
        [Default]
        NoBorder
    End Enum

    Public Enum ButtonPredefines
        Ellipsis
        Combo
        DropDown
    End Enum

    Public Enum PictureSizeMode
        Clip
        Zoom
    End Enum

    Public Enum ResizeMode
        [Default]
        FrameResize
        LiveResize
    End Enum

    Public Enum ShowDropDown
        SingleClick
        DoubleClick
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
    End Enum

    ''' <summary>A button of a button editor; the kind only chooses how it is drawn.</summary>
    Public Class EditorButton
        Friend ReadOnly Kind As ButtonPredefines

        Public Sub New()
            Me.New(ButtonPredefines.Ellipsis)
        End Sub

        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
    End Class

    ''' <summary>A column of a lookup's drop-down list.</summary>
    Public Class LookUpColumnInfo
        Friend ReadOnly FieldName, Caption As String
        Friend ReadOnly Width As Integer

        Public Sub New(fieldName As String, width As Integer, caption As String)
            Me.FieldName = fieldName : Me.Width = width : Me.Caption = caption
        End Sub
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>Settings of an editor; when it belongs to an editor control it passes them on to it.</summary>
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize
        Private ReadOnly _appearance As New AppearanceObject
        Private _owner As Control

        Public Sub New()
            AddHandler _appearance.Changed, Sub() If _owner IsNot Nothing Then _appearance.ApplyTo(_owner)
        End Sub

        Public Property Name As String

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        Friend Property Owner As Control
            Get
                Return _owner
            End Get
            Set(value As Control)
                _owner = value
            End Set
        End Property

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        Private _maxLength As Integer
        Private _password As Char
        Private _readOnly As Boolean

        Private ReadOnly Property Box As TextBox
            Get
                Return TryCast(Owner, TextBox)
            End Get
        End Property

        Public Property MaxLength As Integer
            Get
                Return _maxLength
            End Get
            Set(value As Integer)
                _maxLength = value
                ' In DevExpress a MaxLength of 0 means no limit. Here 0 or a negative value
                ' becomes the TextBox default of 32767 characters.
                If Box IsNot Nothing Then Box.MaxLength = If(value > 0, value, 32767)
            End Set
        End Property

        Public Property PasswordChar As Char
            Get
                Return _password
            End Get
            Set(value As Char)
                _password = value
                If Box IsNot Nothing Then Box.PasswordChar = value
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value
                If Box IsNot Nothing Then Box.ReadOnly = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        Private ReadOnly _buttons As New List(Of EditorButton)

        Public Property AutoHeight As Boolean = True
        Public Property TextEditStyle As TextEditStyles

        ''' <summary>
        ''' The buttons are only kept in this list: no editor here draws them, and none calls
        ''' OnButtonClick, so ButtonClick is never raised by a click as it is in DevExpress.
        ''' </summary>
        Public ReadOnly Property Buttons As List(Of EditorButton)
            Get
                Return _buttons
            End Get
        End Property

        Public Event ButtonClick As EventHandler(Of ButtonPressedEventArgs)

        Friend Sub OnButtonClick()
            RaiseEvent ButtonClick(Me, New ButtonPressedEventArgs)
        End Sub
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit
        Private ReadOnly _dropDown As New AppearanceObject

        ''' <summary>
        ''' Only stored; unlike DevExpress, the drop-down list is drawn with the combo box's normal
        ''' look.
        ''' </summary>
        Public ReadOnly Property AppearanceDropDown As AppearanceObject
            Get
                Return _dropDown
            End Get
        End Property

        Public ReadOnly Property Items As ComboBox.ObjectCollection
            Get
                ' Reads the owner combo box's own list. A repository item with no owner combo
                ' throws here, unlike DevExpress, where the repository item holds its own item
                ' collection.
                Return CType(Owner, ComboBox).Items
            End Get
        End Property
    End Class

    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItemButtonEdit
        Private ReadOnly _dropDown As New AppearanceObject
        Private ReadOnly _columns As New List(Of LookUpColumnInfo)
        Private _source As Object
        Private _display As String = ""
        Private _valueMember As String = ""

        ''' <summary>
        ''' Only stored; the drop-down keeps the ComboBox's normal look, unlike DevExpress.
        ''' </summary>
        Public ReadOnly Property AppearanceDropDown As AppearanceObject
            Get
                Return _dropDown
            End Get
        End Property

        ''' <summary>
        ''' These columns are only stored. The list shows one text per row (DisplayMember, or
        ''' ValueMember if that column is absent), not the multi-column grid DevExpress builds from
        ''' them.
        ''' </summary>
        Public ReadOnly Property Columns As List(Of LookUpColumnInfo)
            Get
                Return _columns
            End Get
        End Property

        Public Property BestFitMode As BestFitMode
        ''' <summary>
        ''' NullText and the popup settings below are only stored. Where DevExpress shows NullText
        ''' in an editor whose value is null or not found, here the list just shows no selection.
        ''' </summary>
        Public Property NullText As String = ""
        Public Property PopupResizeMode As ResizeMode
        Public Property PopupSizeable As Boolean = True
        Public Property PopupWidth As Integer
        Public Property ShowFooter As Boolean = True
        Public Property ShowHeader As Boolean = True
        Public Property ShowLines As Boolean = True
        Public Property ShowPopupShadow As Boolean = True

        Public Property DataSource As Object
            Get
                Return _source
            End Get
            Set(value As Object)
                _source = value : Refill()
            End Set
        End Property

        Public Property DisplayMember As String
            Get
                Return _display
            End Get
            Set(value As String)
                _display = If(value, "") : Refill()
            End Set
        End Property

        Public Property ValueMember As String
            Get
                Return _valueMember
            End Get
            Set(value As String)
                _valueMember = If(value, "") : Refill()
            End Set
        End Property

        Private Sub Refill()
            Dim l As LookUpEdit = TryCast(Owner, LookUpEdit)
            If l IsNot Nothing Then l.FillList()
        End Sub
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemButtonEdit
        Private ReadOnly _time As New RepositoryItemButtonEdit

        Public ReadOnly Property VistaTimeProperties As RepositoryItemButtonEdit
            Get
                Return _time
            End Get
        End Property
    End Class

    ''' <summary>A numeric editor; in a grid column its display format is used when the column has none.</summary>
    Public Class RepositoryItemCalcEdit
        Inherits RepositoryItemButtonEdit
        Private ReadOnly _display As New FormatInfo
        Private ReadOnly _edit As New FormatInfo

        Public ReadOnly Property DisplayFormat As FormatInfo
            Get
                Return _display
            End Get
        End Property

        Public ReadOnly Property EditFormat As FormatInfo
            Get
                Return _edit
            End Get
        End Property

        Public Property ShowDropDown As ShowDropDown
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Public Property Caption As String
            Get
                ' Without an owner control the caption is dropped and reads back as "", whereas
                ' DevExpress keeps it in the repository item.
                Return If(Owner Is Nothing, "", Owner.Text)
            End Get
            Set(value As String)
                If Owner IsNot Nothing Then Owner.Text = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem
        Private _border As BorderStyles
        Private _size As PictureSizeMode

        ''' <summary>
        ''' Both are only stored: the picture can still take the focus in the usual PictureBox way,
        ''' and no context menu for copying or loading images appears as in DevExpress.
        ''' </summary>
        Public Property AllowFocused As Boolean = True
        Public Property ShowMenu As Boolean = True

        Public Property BorderStyle As BorderStyles
            Get
                Return _border
            End Get
            Set(value As BorderStyles)
                _border = value
                ' Needs an owner PictureBox and throws without one, unlike DevExpress. Default
                ' maps to a 3-D border, and only NoBorder removes it.
                CType(Owner, PictureBox).BorderStyle = If(value = BorderStyles.NoBorder, Windows.Forms.BorderStyle.None, Windows.Forms.BorderStyle.Fixed3D)
            End Set
        End Property

        Public Property SizeMode As PictureSizeMode
            Get
                Return _size
            End Get
            Set(value As PictureSizeMode)
                _size = value
                ' Any mode other than Zoom, including Clip, shows the image at its own size from
                ' the top-left corner.
                CType(Owner, PictureBox).SizeMode = If(value = PictureSizeMode.Zoom, PictureBoxSizeMode.Zoom, PictureBoxSizeMode.Normal)
            End Set
        End Property
    End Class

    Public Class RepositoryItemMarqueeProgressBar
        Inherits RepositoryItem
    End Class

    Public Class RepositoryItemProgressBar
        Inherits RepositoryItem
    End Class

End Namespace
