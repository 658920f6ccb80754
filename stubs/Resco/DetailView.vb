' Stand-in for the Resco DetailView control (Resco.Controls.DetailView), written for GalroNex.
' It has only the members that frm_Cari_Kart uses. The view shows one labelled editor per item,
' bound by DataMember to the current row of its DataSource; each edit is written to that row at
' once, and leaving an editor raises the item's Validating event.
Namespace Resco.Controls.DetailView

    Public Enum ItemBorder
        None = 0
    End Enum

    Public Enum RescoItemStyle
        HorizontalLine = 1
    End Enum

    Public Enum RescoPageStyle
        DotsNoButtons = 1
    End Enum

    Public Enum RescoComboBoxStyle
        DropDownList = 1
    End Enum

    Public Class ValidatingEventArgs
        Inherits System.ComponentModel.CancelEventArgs

        ''' <summary>The value the editor holds, about to be kept in the row.</summary>
        Public ReadOnly Property TextToValue As Object

        Public Sub New(ByVal value As Object)
            TextToValue = value
        End Sub
    End Class

    Public Class DetailView
        Inherits Panel

        Private _dataSource As Object
        Private _built As Boolean

        Public ReadOnly Property Items As New List(Of Item)()
        Public Property LabelWidth As Integer = 80
        Public Property KeyNavigation As Boolean
        ''' <summary>
        ''' PagingStyle is only stored here. This stub lays every item out on one scrolling panel
        ''' and draws an ItemPageBreak as a plain bar. Resco's DetailView instead splits the items
        ''' into pages at each page break and shows the chosen page indicator.
        ''' </summary>
        Public Property PagingStyle As RescoPageStyle
        Public Property SeparatorWidth As Integer
        Public Property TouchScrolling As Boolean
        Public Property UseClickVisualize As Boolean

        Public Sub New()
            AutoScroll = True
        End Sub

        ''' <summary>A DataTable; the items show and edit its current row.</summary>
        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(ByVal value As Object)
                _dataSource = value
                Build()
                ShowRow()
            End Set
        End Property

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            Build()
            ShowRow()
        End Sub

        Friend Function CurrentRow() As DataRow
            Dim table As DataTable = TryCast(_dataSource, DataTable)
            If table Is Nothing OrElse table.Rows.Count = 0 Then Return Nothing
            If BindingContext IsNot Nothing Then
                Dim view As DataRowView = TryCast(BindingContext(table).Current, DataRowView)
                If view IsNot Nothing Then Return view.Row
            End If
            Return table.Rows(0)
        End Function

        Private Sub Build()
            If _built Then Return
            _built = True
            SuspendLayout()
            Dim y As Integer = 0
            For Each it As Item In Items
                it.Owner = Me
                y += it.Place(Me, y)
            Next
            ResumeLayout()
        End Sub

        Private Sub ShowRow()
            Dim row As DataRow = CurrentRow()
            For Each it As Item In Items
                it.Show(it.RowValue(row))
            Next
        End Sub
    End Class

    ''' <summary>
    ''' A plain item is a header or separator line; the subclasses add an editor beside the label.
    ''' </summary>
    Public Class Item
        Private _enabled As Boolean = True
        Private _showing As Boolean
        Private _valueOnEnter As Object

        Friend Owner As DetailView
        Friend Editor As Control

        Public Property Name As String
        Public Property Label As String
        Public Property LabelFont As Font
        Public Property LabelAlignment As HorizontalAlignment
        Public Property LabelBackColor As Color
        Public Property LabelHeight As Integer
        Public Property Height As Integer
        Public Property ItemBorder As ItemBorder
        Public Property Style As RescoItemStyle
        Public Property TextAlign As HorizontalAlignment
        Public Property TextBackColor As Color
        ''' <summary>The column of the row that the editor shows and edits.</summary>
        Public Property DataMember As String

        ''' <summary>Raised when the editor is left. Cancel puts the previous value back.</summary>
        Public Event Validating As EventHandler(Of ValidatingEventArgs)

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(ByVal value As Boolean)
                _enabled = value
                If Editor IsNot Nothing Then Editor.Enabled = value
            End Set
        End Property

        Protected Overridable Function CreateEditor() As Control
            Return Nothing
        End Function

        Protected Overridable Sub ShowValue(ByVal value As Object)
        End Sub

        Protected Overridable Function EditorValue() As Object
            Return Nothing
        End Function

        ''' <summary>Adds the label and editor at y and returns the height used.</summary>
        Friend Function Place(ByVal view As DetailView, ByVal y As Integer) As Integer
            Dim width As Integer = view.ClientSize.Width
            Dim caption As New System.Windows.Forms.Label() With {.Text = Label, .AutoSize = False, .Location = New Point(0, y)}
            If LabelFont IsNot Nothing Then caption.Font = LabelFont
            If Not LabelBackColor.IsEmpty Then caption.BackColor = LabelBackColor
            caption.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
            view.Controls.Add(caption)

            Editor = CreateEditor()
            If Editor Is Nothing Then
                Dim lineHeight As Integer = Math.Max(LabelHeight, If(String.IsNullOrEmpty(Label), 3, caption.Font.Height + 6))
                If LabelBackColor.IsEmpty AndAlso Not TextBackColor.IsEmpty Then caption.BackColor = TextBackColor
                caption.Size = New Size(width, lineHeight)
                caption.TextAlign = If(LabelAlignment = HorizontalAlignment.Center, ContentAlignment.MiddleCenter,
                                       If(LabelAlignment = HorizontalAlignment.Right, ContentAlignment.MiddleRight, ContentAlignment.MiddleLeft))
                Return lineHeight
            End If

            If Not TextBackColor.IsEmpty Then Editor.BackColor = TextBackColor
            Editor.Enabled = _enabled
            Dim rowHeight As Integer = If(Height > 0, Height, Math.Max(Editor.Height, caption.Font.Height) + 4)
            caption.Size = New Size(view.LabelWidth, rowHeight)
            caption.TextAlign = ContentAlignment.MiddleLeft
            caption.Anchor = AnchorStyles.Left Or AnchorStyles.Top
            Editor.Location = New Point(view.LabelWidth, y + (rowHeight - Editor.Height) \ 2)
            Editor.Width = Math.Max(20, width - view.LabelWidth - 2)
            Editor.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
            AddHandler Editor.Enter, AddressOf OnEditorEnter
            AddHandler Editor.Validating, AddressOf OnEditorValidating
            view.Controls.Add(Editor)
            Return rowHeight
        End Function

        Friend Function RowValue(ByVal row As DataRow) As Object
            If row Is Nothing OrElse String.IsNullOrEmpty(DataMember) OrElse Not row.Table.Columns.Contains(DataMember) Then Return Nothing
            Dim value As Object = row(DataMember)
            If IsDBNull(value) Then Return Nothing
            Return value
        End Function

        Friend Sub Show(ByVal value As Object)
            If Editor Is Nothing Then Return
            _showing = True
            Try
                ShowValue(value)
            Finally
                _showing = False
            End Try
        End Sub

        ''' <summary>The current row, if it has the DataMember column.</summary>
        Private Function BoundRow() As DataRow
            If Owner Is Nothing OrElse String.IsNullOrEmpty(DataMember) Then Return Nothing
            Dim row As DataRow = Owner.CurrentRow()
            If row Is Nothing OrElse Not row.Table.Columns.Contains(DataMember) Then Return Nothing
            Return row
        End Function

        ''' <summary>Writes the editor's value to the row; called on every change.</summary>
        Protected Sub Store()
            Dim row As DataRow = BoundRow()
            If _showing OrElse row Is Nothing Then Return
            Dim value As Object = EditorValue()
            If value Is Nothing OrElse (TypeOf value Is String AndAlso CStr(value) = "" AndAlso row.Table.Columns(DataMember).DataType IsNot GetType(String)) Then
                value = DBNull.Value
            End If
            Try
                row(DataMember) = value
            Catch ex As Exception When TypeOf ex Is ArgumentException OrElse TypeOf ex Is FormatException OrElse TypeOf ex Is DataException
                ' Text that is not (yet) a value of the column's type is not stored.
            End Try
        End Sub

        Private Sub OnEditorEnter(ByVal sender As Object, ByVal e As EventArgs)
            _valueOnEnter = RowValue(BoundRow())
        End Sub

        Private Sub OnEditorValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
            Dim args As New ValidatingEventArgs(EditorValue())
            RaiseEvent Validating(Me, args)
            Dim row As DataRow = BoundRow()
            If row Is Nothing Then Return
            If args.Cancel Then
                Show(_valueOnEnter)
                Store()
            End If
            ' The editor shows what the row holds, e.g. the last number when the text was none.
            Show(RowValue(row))
        End Sub
    End Class

    Public Class ItemTextBox
        Inherits Item

        Protected Overrides Function CreateEditor() As Control
            Dim box As New TextBox()
            AddHandler box.TextChanged, Sub() Store()
            Return box
        End Function

        Protected Overrides Sub ShowValue(ByVal value As Object)
            Editor.Text = If(value Is Nothing, "", value.ToString())
        End Sub

        Protected Overrides Function EditorValue() As Object
            Return Editor.Text
        End Function
    End Class

    ''' <summary>A text box for numbers; text that is not a number is not stored.</summary>
    Public Class ItemNumeric
        Inherits ItemTextBox

        Protected Overrides Function CreateEditor() As Control
            Dim box As TextBox = CType(MyBase.CreateEditor(), TextBox)
            box.TextAlign = HorizontalAlignment.Right
            Return box
        End Function
    End Class

    Public Class ItemCheckBox
        Inherits Item

        Protected Overrides Function CreateEditor() As Control
            Dim box As New CheckBox()
            AddHandler box.CheckedChanged, Sub() Store()
            Return box
        End Function

        Protected Overrides Sub ShowValue(ByVal value As Object)
            CType(Editor, CheckBox).Checked = value IsNot Nothing AndAlso CBool(value)
        End Sub

        Protected Overrides Function EditorValue() As Object
            Return CType(Editor, CheckBox).Checked
        End Function
    End Class

    ''' <summary>A pick list filled from DataSource; the row gets the ValueMember of the choice.</summary>
    Public Class ItemComboBox
        Inherits Item

        Private _dataSource As Object

        Public Property DataSourceName As String
        Public Property DisplayMember As String
        Public Property ValueMember As String
        Public Property DropDownStyle As RescoComboBoxStyle

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(ByVal value As Object)
                _dataSource = value
                If Editor IsNot Nothing AndAlso Owner IsNot Nothing Then Show(RowValue(Owner.CurrentRow()))
            End Set
        End Property

        Protected Overrides Function CreateEditor() As Control
            Dim box As New ComboBox()
            box.DropDownStyle = If(DropDownStyle = RescoComboBoxStyle.DropDownList, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            AddHandler box.SelectedIndexChanged, Sub() Store()
            Return box
        End Function

        Protected Overrides Sub ShowValue(ByVal value As Object)
            Dim box As ComboBox = CType(Editor, ComboBox)
            If box.DataSource IsNot _dataSource Then
                box.DataSource = Nothing
                box.DisplayMember = DisplayMember
                box.ValueMember = ValueMember
                box.DataSource = _dataSource
            End If
            box.SelectedIndex = -1
            If value Is Nothing Then Return
            If String.IsNullOrEmpty(ValueMember) Then
                box.SelectedIndex = box.FindStringExact(value.ToString())
            Else
                box.SelectedValue = value
            End If
        End Sub

        Protected Overrides Function EditorValue() As Object
            Dim box As ComboBox = CType(Editor, ComboBox)
            If box.SelectedIndex < 0 Then Return Nothing
            If String.IsNullOrEmpty(ValueMember) Then Return box.Text
            Return box.SelectedValue
        End Function
    End Class

    Public Class ItemTouchDateTime
        Inherits Item

        ''' <summary>The date shown while the row has none.</summary>
        Public Property DateTime As Date = Date.Today
        Public Property Format As String
        Public Property TodayText As String

        Protected Overrides Function CreateEditor() As Control
            Dim picker As New DateTimePicker()
            If Not String.IsNullOrEmpty(Format) Then
                picker.Format = DateTimePickerFormat.Custom
                picker.CustomFormat = Format
            End If
            AddHandler picker.ValueChanged, Sub() Store()
            Return picker
        End Function

        Protected Overrides Sub ShowValue(ByVal value As Object)
            CType(Editor, DateTimePicker).Value = If(value Is Nothing, DateTime, CDate(value))
        End Sub

        Protected Overrides Function EditorValue() As Object
            Return CType(Editor, DateTimePicker).Value
        End Function
    End Class

    ''' <summary>Starts a new page; shown as a dividing bar in TextBackColor.</summary>
    Public Class ItemPageBreak
        Inherits Item

        Public Property TabPageColor As Color

        Public Sub New()
            LabelHeight = 8
        End Sub
    End Class
End Namespace
