' Stand-in for DevExpress XtraGrid, written for GalroNex from its callers; this is not DevExpress code.
' GridControl hosts a WinForms DataGridView bound to a DataView of its data source. The GridView's
' columns (matched to the data by FieldName, without regard to case) choose what the DataGridView
' shows; an auto-filter row of text boxes and a footer with the column summaries sit above and below.
Imports System.Data
Imports System.Globalization
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid

    ''' <summary>
    ''' GridControl turns a GridView's settings into a DataGridView: each set of DataSource,
    ''' DataMember or MainView, and each EndInit of the control or of the view, calls Bind, which
    ''' does nothing while either is still initializing or no view is set. Bind resolves the source
    ''' to a DataView, adds the view's unbound expression columns to the table and applies SortInfo.
    ''' It then builds one DataGridView column per visible GridColumn, ordered by VisibleIndex and
    ''' then by position in Columns, keeping the GridColumn in the column's Tag. The Binding flag
    ''' mutes several grid handlers during that rebuild. Focus moves through GridView.SetFocused,
    ''' which records the row index on the control (except for the filter row) and raises
    ''' FocusedRowChanged when the reported handle changes.
    ''' </summary>
    Public Enum FormatConditionEnum
        None
        Equal
        NotEqual
        Greater
        Less
    End Enum

    ''' <summary>A summary over the rows a view shows: Count, Sum or Min of a field, put through a format.</summary>
    Public Class GridSummaryItem
        Friend ReadOnly SummaryType As SummaryItemType
        Friend ReadOnly FieldName, DisplayFormat As String

        Friend Sub New(summaryType As SummaryItemType, fieldName As String, displayFormat As String)
            Me.SummaryType = summaryType : Me.FieldName = fieldName : Me.DisplayFormat = displayFormat
        End Sub

        Friend Function Compute(rows As DataView) As Object
            If SummaryType = SummaryItemType.Count Then Return rows.Count
            If Not rows.Table.Columns.Contains(FieldName) Then Return Nothing
            Dim result As Object = If(SummaryType = SummaryItemType.Sum, CObj(0D), Nothing)
            For Each rv As DataRowView In rows
                Dim v As Object = rv(FieldName)
                If v Is Nothing OrElse IsDBNull(v) Then Continue For
                If SummaryType = SummaryItemType.Sum Then
                    result = CDec(result) + Convert.ToDecimal(v, CultureInfo.InvariantCulture)
                ElseIf result Is Nothing OrElse Comparer.Default.Compare(v, result) < 0 Then
                    result = v
                End If
            Next
            Return result
        End Function

        Friend Function Text(rows As DataView) As String
            Dim v As Object = Compute(rows)
            If v Is Nothing Then Return ""
            Return String.Format(If(String.IsNullOrEmpty(DisplayFormat), "{0}", DisplayFormat), v)
        End Function
    End Class

    Public Class GridColumnSummaryItem
        Inherits GridSummaryItem

        Public Sub New(summaryType As SummaryItemType, fieldName As String, displayFormat As String)
            MyBase.New(summaryType, fieldName, displayFormat)
        End Sub
    End Class

    ''' <summary>A summary per group of rows. The views here are never grouped, so it is kept only.</summary>
    Public Class GridGroupSummaryItem
        Inherits GridSummaryItem
        Friend ReadOnly ShowInColumn As GridColumn

        Public Sub New(summaryType As SummaryItemType, fieldName As String, showInColumn As GridColumn, displayFormat As String)
            MyBase.New(summaryType, fieldName, displayFormat)
            Me.ShowInColumn = showInColumn
        End Sub
    End Class

    ''' <summary>Colours a cell, or its whole row, when the row's value in Column compares to Value1 as asked.</summary>
    Public Class StyleFormatCondition
        Private ReadOnly _appearance As New AppearanceObject

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        Public Property ApplyToRow As Boolean
        Public Property Column As GridColumn
        Public Property Condition As FormatConditionEnum
        Public Property Tag As Object
        Public Property Value1 As Object

        Friend Function Matches(row As DataRow) As Boolean
            If Column Is Nothing OrElse Value1 Is Nothing OrElse Not row.Table.Columns.Contains(Column.FieldName) Then Return False
            Dim v As Object = row(Column.FieldName)
            If IsDBNull(v) Then Return False
            Dim c As Integer
            Try
                c = Comparer.Default.Compare(v, Convert.ChangeType(Value1, v.GetType(), CultureInfo.InvariantCulture))
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is ArgumentException
                Return False
            End Try
            Select Case Condition
                Case FormatConditionEnum.Equal : Return c = 0
                Case FormatConditionEnum.NotEqual : Return c <> 0
                Case FormatConditionEnum.Greater : Return c > 0
                Case FormatConditionEnum.Less : Return c < 0
            End Select
            Return False
        End Function
    End Class

    ''' <summary>Shows its MainView over its DataSource (a DataTable, a DataView, or a DataSet with DataMember).</summary>
    Public Class GridControl
        Inherits UserControl
        Implements ISupportInitialize
        Friend ReadOnly Grid As New DataGridView
        Private ReadOnly _filterBar As New Panel With {.Dock = DockStyle.Top, .Visible = False}
        Private ReadOnly _footer As New Panel With {.Dock = DockStyle.Bottom, .Visible = False}
        Private ReadOnly _repository As New List(Of RepositoryItem)
        Private ReadOnly _views As New List(Of BaseView)
        Private ReadOnly _summaries As New Dictionary(Of DataGridViewColumn, String)
        Private _source As Object
        Private _member As String = ""
        Private _view As GridView
        Private _init As Integer
        Friend Data As DataView
        Friend Binding As Boolean
        Friend FilterFocused As Boolean
        Friend FocusedIndex As Integer = GridView.InvalidRowHandle
        Private Const ButtonWidth As Integer = 16

        Public Sub New()
            Grid.Dock = DockStyle.Fill
            Grid.AutoGenerateColumns = False
            Grid.AllowUserToAddRows = False
            Grid.AllowUserToDeleteRows = False
            Grid.AllowUserToResizeRows = False
            Grid.BackgroundColor = SystemColors.Window
            Controls.Add(Grid)
            Controls.Add(_filterBar)
            Controls.Add(_footer)
            AddHandler _footer.Paint, AddressOf PaintFooter
            AddHandler Grid.CurrentCellChanged, Sub() If Not Binding AndAlso Grid.CurrentCell IsNot Nothing Then _view?.SetFocused(Grid.CurrentCell.RowIndex, False)
            AddHandler Grid.Enter, Sub() If FilterFocused Then FilterFocused = False : _view?.SetFocused(FocusedIndex, False, True)
            AddHandler Grid.CellValueChanged, Sub(s, e) If Not Binding AndAlso e.RowIndex >= 0 Then _view?.OnCellValueChanged()
            AddHandler Grid.CurrentCellDirtyStateChanged, Sub() If TypeOf Grid.CurrentCell Is DataGridViewCheckBoxCell Then Grid.CommitEdit(DataGridViewDataErrorContexts.Commit)
            AddHandler Grid.DataError, Sub(s, e) e.ThrowException = False
            AddHandler Grid.Click, Sub() _view?.OnClick()
            AddHandler Grid.CellFormatting, AddressOf FormatCell
            AddHandler Grid.CellPainting, AddressOf PaintCell
            AddHandler Grid.CellMouseClick, AddressOf CellClicked
            AddHandler Grid.RowPostPaint, AddressOf PaintIndicator
            AddHandler Grid.ColumnWidthChanged, Sub() LayoutBars()
            AddHandler Grid.Scroll, Sub() LayoutBars()
            AddHandler Grid.SizeChanged, Sub() LayoutBars()
        End Sub

        Public Property DataSource As Object
            Get
                Return _source
            End Get
            Set(value As Object)
                _source = value : Bind()
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return _member
            End Get
            Set(value As String)
                _member = If(value, "") : Bind()
            End Set
        End Property

        Public Property MainView As GridView
            Get
                Return _view
            End Get
            Set(value As GridView)
                _view = value
                If value IsNot Nothing Then value.GridControl = Me
                Bind()
            End Set
        End Property

        Public ReadOnly Property RepositoryItems As List(Of RepositoryItem)
            Get
                Return _repository
            End Get
        End Property

        Public ReadOnly Property ViewCollection As List(Of BaseView)
            Get
                Return _views
            End Get
        End Property

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
            _init += 1
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
            _init -= 1 : Bind()
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Grid.Focus()
        End Sub

        Private Function ResolveData() As DataView
            ' A DataView source is used itself, so the auto-filter row writes its RowFilter and
            ' SortInfo its Sort; DevExpress filters and sorts inside the grid and leaves the
            ' source's own filter and sort alone.
            If TypeOf _source Is DataView Then Return CType(_source, DataView)
            Dim t As DataTable = TryCast(_source, DataTable)
            Dim ds As DataSet = TryCast(_source, DataSet)
            If ds IsNot Nothing AndAlso ds.Tables.Contains(_member) Then t = ds.Tables(_member)
            If ds IsNot Nothing AndAlso _member = "" AndAlso ds.Tables.Count > 0 Then t = ds.Tables(0)
            Return If(t Is Nothing, Nothing, New DataView(t))
        End Function

        ''' <summary>Rebuilds the DataGridView's columns from the view and binds it to the data.</summary>
        Friend Sub Bind()
            If _init > 0 OrElse _view Is Nothing OrElse _view.Initializing Then Return
            Dim v As GridView = _view
            If Data IsNot Nothing Then RemoveHandler Data.ListChanged, AddressOf DataChanged
            Data = ResolveData()
            Dim table As DataTable = If(Data Is Nothing, Nothing, Data.Table)
            Binding = True
            Try
                Grid.DataSource = Nothing
                Grid.Columns.Clear()
                If table IsNot Nothing Then PrepareTable(v, table) : Data.Sort = SortText(v, table, Data.Sort)
                Grid.ReadOnly = Not v.OptionsBehavior.Editable
                Grid.MultiSelect = v.OptionsSelection.MultiSelect
                Grid.SelectionMode = If(v.FocusRectStyle = DrawFocusRectStyle.RowFocus, DataGridViewSelectionMode.FullRowSelect, DataGridViewSelectionMode.CellSelect)
                Grid.EditMode = If(v.OptionsBehavior.EditorShowMode = EditorShowMode.Default, DataGridViewEditMode.EditOnKeystrokeOrF2, DataGridViewEditMode.EditOnEnter)
                Grid.RowHeadersVisible = v.OptionsView.ShowIndicator
                Grid.RowHeadersWidth = Math.Max(20, v.IndicatorWidth)
                Grid.AutoSizeColumnsMode = If(v.OptionsView.ColumnAutoWidth, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
                Grid.StandardTab = Not v.OptionsNavigation.UseTabKey
                v.Appearance.Row.ApplyTo(Grid.DefaultCellStyle)
                v.Appearance.HeaderPanel.ApplyTo(Grid.ColumnHeadersDefaultCellStyle)
                _footer.Font = If(v.Appearance.FooterPanel.UsedFont(), Font)
                _footer.Height = _footer.Font.Height + 6
                Dim shown As New List(Of GridColumn)(v.Columns.FindAll(Function(c) c.Visible))
                shown.Sort(Function(a, b) If(a.VisibleIndex <> b.VisibleIndex, a.VisibleIndex.CompareTo(b.VisibleIndex), v.Columns.IndexOf(a).CompareTo(v.Columns.IndexOf(b))))
                For Each gc In shown
                    Grid.Columns.Add(MakeColumn(v, gc, table))
                Next
                Grid.DataSource = Data
            Finally
                Binding = False
            End Try
            If Data IsNot Nothing Then AddHandler Data.ListChanged, AddressOf DataChanged
            BuildFilterBar(v)
            UpdateSummaries()
            FilterFocused = False
            v.SetFocused(If(Grid.CurrentCell IsNot Nothing, Grid.CurrentCell.RowIndex, 0), True)
        End Sub

        ''' <summary>Gives a view without columns one per data column, adds unbound expression columns, applies SortInfo.</summary>
        Private Shared Sub PrepareTable(v As GridView, table As DataTable)
            If v.Columns.Count = 0 Then
                For Each dc As DataColumn In table.Columns
                    v.Columns.Add(New GridColumn With {.FieldName = dc.ColumnName, .Caption = dc.ColumnName, .Name = "col" & dc.ColumnName, .VisibleIndex = dc.Ordinal})
                Next
            End If
            For Each gc In v.Columns
                If gc.UnboundExpression <> "" AndAlso gc.FieldName <> "" AndAlso Not table.Columns.Contains(gc.FieldName) Then
                    ' The expression column goes into the source table itself, typed Object
                    ' whatever UnboundType says and read as a DataColumn expression; DevExpress
                    ' leaves the table untouched, types the column by UnboundType and reads the
                    ' expression in its own criteria language.
                    table.Columns.Add(gc.FieldName, GetType(Object), gc.UnboundExpression)
                End If
            Next
        End Sub

        Private Shared Function SortText(v As GridView, table As DataTable, current As String) As String
            Dim keys As New List(Of String)
            For Each si In v.SortInfo
                If si.Column Is Nothing OrElse si.SortOrder = ColumnSortOrder.None OrElse Not table.Columns.Contains(si.Column.FieldName) Then Continue For
                keys.Add("[" & table.Columns(si.Column.FieldName).ColumnName & "]" & If(si.SortOrder = ColumnSortOrder.Descending, " DESC", ""))
            Next
            Return If(keys.Count > 0, String.Join(", ", keys), current)
        End Function

        Private Shared Function MakeColumn(v As GridView, gc As GridColumn, table As DataTable) As DataGridViewColumn
            Dim dc As DataColumn = If(table IsNot Nothing AndAlso table.Columns.Contains(gc.FieldName), table.Columns(gc.FieldName), Nothing)
            Dim col As DataGridViewColumn
            If dc IsNot Nothing AndAlso dc.DataType Is GetType(Boolean) Then col = New DataGridViewCheckBoxColumn Else col = New DataGridViewTextBoxColumn
            col.Tag = gc
            If dc IsNot Nothing Then col.DataPropertyName = dc.ColumnName
            col.HeaderText = If(String.IsNullOrEmpty(gc.Caption), gc.FieldName, gc.Caption)
            col.MinimumWidth = 5
            col.Width = Math.Max(5, gc.Width)
            col.FillWeight = Math.Max(1, gc.Width)
            col.SortMode = If(v.OptionsCustomization.AllowSort, DataGridViewColumnSortMode.Automatic, DataGridViewColumnSortMode.NotSortable)
            col.ReadOnly = Not v.OptionsBehavior.Editable OrElse Not gc.OptionsColumn.AllowEdit OrElse Not gc.OptionsColumn.AllowFocus OrElse
                dc Is Nothing OrElse dc.Expression <> "" OrElse IsButtonEdit(gc)
            Dim fmt As String = gc.DisplayFormat.PlainFormat()
            Dim calc As RepositoryItemCalcEdit = TryCast(gc.ColumnEdit, RepositoryItemCalcEdit)
            If fmt = "" AndAlso calc IsNot Nothing Then fmt = calc.DisplayFormat.PlainFormat()
            col.DefaultCellStyle.Format = fmt
            If dc IsNot Nothing AndAlso (dc.DataType.IsPrimitive OrElse dc.DataType Is GetType(Decimal)) AndAlso dc.DataType IsNot GetType(Boolean) Then
                col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End If
            gc.AppearanceCell.ApplyTo(col.DefaultCellStyle)
            Return col
        End Function

        Private Shared Function IsButtonEdit(gc As GridColumn) As Boolean
            ' Only an editor of exactly this type gets the drawn "..." button and the click
            ' handling; editors derived from it get neither, whereas in DevExpress derived button
            ' editors show their buttons too.
            Return gc.ColumnEdit IsNot Nothing AndAlso gc.ColumnEdit.GetType() Is GetType(RepositoryItemButtonEdit)
        End Function

        Private Shared Function ColumnOf(col As DataGridViewColumn) As GridColumn
            Return TryCast(col.Tag, GridColumn)
        End Function

        Private Sub DataChanged(sender As Object, e As ComponentModel.ListChangedEventArgs)
            If _view IsNot Nothing AndAlso _view.OptionsBehavior.AutoUpdateTotalSummary Then UpdateSummaries()
        End Sub

        ' ---- auto-filter row: one text box per shown column; a value keeps the rows whose text starts with it

        Private Sub BuildFilterBar(v As GridView)
            _filterBar.Controls.Clear()
            _filterBar.Visible = v.OptionsView.ShowAutoFilterRow
            If Not v.OptionsView.ShowAutoFilterRow Then Return
            For Each col As DataGridViewColumn In Grid.Columns
                Dim tb As New TextBox With {.Tag = col, .BorderStyle = BorderStyle.FixedSingle, .Font = If(Grid.DefaultCellStyle.Font, Font)}
                AddHandler tb.TextChanged, Sub() ApplyFilter()
                AddHandler tb.Enter, Sub()
                                         FilterFocused = True
                                         _view?.SetFocused(GridView.AutoFilterRowHandle, False, True)
                                     End Sub
                AddHandler tb.Click, Sub() _view?.OnClick()
                _filterBar.Controls.Add(tb)
                _filterBar.Height = tb.PreferredHeight
            Next
            LayoutBars()
        End Sub

        Private Sub ApplyFilter()
            If Data Is Nothing Then Return
            Dim parts As New List(Of String)
            For Each tb As TextBox In _filterBar.Controls
                Dim field As String = CType(tb.Tag, DataGridViewColumn).DataPropertyName
                If tb.Text = "" OrElse field = "" Then Continue For
                Dim pattern As New Text.StringBuilder
                For Each ch As Char In tb.Text
                    If "*%[]".IndexOf(ch) >= 0 Then pattern.Append("[" & ch & "]") Else pattern.Append(ch)
                Next
                parts.Add(String.Format("CONVERT([{0}], 'System.String') LIKE '{1}*'", field.Replace("]", "\]"), pattern.ToString().Replace("'", "''")))
            Next
            Data.RowFilter = String.Join(" AND ", parts)
        End Sub

        Private Sub LayoutBars()
            If Binding Then Return
            For Each tb As Control In _filterBar.Controls
                Dim r As Rectangle = Grid.GetColumnDisplayRectangle(CType(tb.Tag, DataGridViewColumn).Index, False)
                tb.Visible = r.Width > 0
                tb.SetBounds(r.X, 0, r.Width, _filterBar.Height)
            Next
            _footer.Invalidate()
        End Sub

        ' ---- footer: the column summaries, each under its column

        Private Sub UpdateSummaries()
            _summaries.Clear()
            _footer.Visible = _view IsNot Nothing AndAlso _view.OptionsView.ShowFooter
            If Data IsNot Nothing Then
                For Each col As DataGridViewColumn In Grid.Columns
                    Dim texts As New List(Of String)
                    For Each s In ColumnOf(col).Summary
                        texts.Add(s.Text(Data))
                    Next
                    If texts.Count > 0 Then _summaries(col) = String.Join(" ", texts)
                Next
            End If
            _footer.Invalidate()
        End Sub

        Private Sub PaintFooter(sender As Object, e As PaintEventArgs)
            e.Graphics.DrawLine(SystemPens.ControlDark, 0, 0, _footer.Width, 0)
            For Each kv In _summaries
                If kv.Key.DataGridView Is Nothing Then Continue For
                Dim r As Rectangle = Grid.GetColumnDisplayRectangle(kv.Key.Index, False)
                If r.Width <= 0 Then Continue For
                TextRenderer.DrawText(e.Graphics, kv.Value, _footer.Font, New Rectangle(r.X, 1, r.Width - 2, _footer.Height - 1), _footer.ForeColor,
                                      TextFormatFlags.Right Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            Next
        End Sub

        ' ---- cells: format conditions, button editors, row indicator

        Private Sub FormatCell(sender As Object, e As DataGridViewCellFormattingEventArgs)
            If Binding OrElse _view Is Nothing OrElse Data Is Nothing OrElse e.RowIndex < 0 OrElse e.RowIndex >= Data.Count Then Return
            Dim gc As GridColumn = ColumnOf(Grid.Columns(e.ColumnIndex))
            Dim row As DataRow = Data(e.RowIndex).Row
            For Each fc In _view.FormatConditions
                If (fc.ApplyToRow OrElse fc.Column Is gc) AndAlso fc.Matches(row) Then fc.Appearance.ApplyTo(e.CellStyle)
            Next
        End Sub

        Private Sub PaintCell(sender As Object, e As DataGridViewCellPaintingEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse Not IsButtonEdit(ColumnOf(Grid.Columns(e.ColumnIndex))) Then Return
            e.Paint(e.CellBounds, DataGridViewPaintParts.All)
            Dim b As New Rectangle(e.CellBounds.Right - ButtonWidth - 1, e.CellBounds.Top + 1, ButtonWidth, e.CellBounds.Height - 3)
            ControlPaint.DrawButton(e.Graphics, b, ButtonState.Normal)
            TextRenderer.DrawText(e.Graphics, "...", e.CellStyle.Font, b, SystemColors.ControlText, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            e.Handled = True
        End Sub

        Private Sub CellClicked(sender As Object, e As DataGridViewCellMouseEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim gc As GridColumn = ColumnOf(Grid.Columns(e.ColumnIndex))
            If IsButtonEdit(gc) AndAlso e.X >= Grid.Columns(e.ColumnIndex).Width - ButtonWidth - 1 Then
                CType(gc.ColumnEdit, RepositoryItemButtonEdit).OnButtonClick()
            End If
        End Sub

        Private Sub PaintIndicator(sender As Object, e As DataGridViewRowPostPaintEventArgs)
            If _view Is Nothing OrElse Not Grid.RowHeadersVisible Then Return
            Dim args As New RowIndicatorCustomDrawEventArgs(e.RowIndex)
            _view.OnCustomDrawRowIndicator(args)
            Dim r As New Rectangle(e.RowBounds.Left, e.RowBounds.Top, Grid.RowHeadersWidth, e.RowBounds.Height)
            TextRenderer.DrawText(e.Graphics, args.Info.DisplayText, Grid.DefaultCellStyle.Font, r, SystemColors.ControlText, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

    Public Class OptionsColumn
        Public Property AllowEdit As Boolean = True
        Public Property AllowFocus As Boolean = True
    End Class

    ''' <summary>A column of a GridView, bound to the data field FieldName.</summary>
    Public Class GridColumn
        Private ReadOnly _appearance As New AppearanceObject
        Private ReadOnly _format As New FormatInfo
        Private ReadOnly _options As New OptionsColumn
        Private ReadOnly _summary As New List(Of GridSummaryItem)
        Private _visibleIndex As Integer = -1

        Public Property Caption As String = ""
        Public Property ColumnEdit As RepositoryItem
        Public Property CustomizationCaption As String = ""
        Public Property FieldName As String = ""
        Public Property Name As String = ""
        Public Property UnboundExpression As String = ""
        Public Property UnboundType As UnboundColumnType
        Public Property Width As Integer = 75

        Public ReadOnly Property AppearanceCell As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        Public ReadOnly Property DisplayFormat As FormatInfo
            Get
                Return _format
            End Get
        End Property

        Public ReadOnly Property OptionsColumn As OptionsColumn
            Get
                Return _options
            End Get
        End Property

        Public ReadOnly Property Summary As List(Of GridSummaryItem)
            Get
                Return _summary
            End Get
        End Property

        ''' <summary>A shown column has a VisibleIndex of 0 or more; hiding it sets -1.</summary>
        Public Property Visible As Boolean
            Get
                Return _visibleIndex >= 0
            End Get
            Set(value As Boolean)
                If value AndAlso _visibleIndex < 0 Then _visibleIndex = Integer.MaxValue
                If Not value Then _visibleIndex = -1
            End Set
        End Property

        Public Property VisibleIndex As Integer
            Get
                ' After Visible is set True on a hidden column, VisibleIndex still reads -1 until
                ' an index is assigned, while in DevExpress the column then reports its real
                ' position.
                Return If(_visibleIndex = Integer.MaxValue, -1, _visibleIndex)
            End Get
            Set(value As Integer)
                ' Other columns are not renumbered, so two columns can share an index and the tie
                ' falls to their order in Columns; DevExpress renumbers the rest on each change.
                _visibleIndex = Math.Max(-1, value)
            End Set
        End Property
    End Class

    Public Class GridColumnSortInfo
        Friend ReadOnly Column As GridColumn
        Friend ReadOnly SortOrder As ColumnSortOrder

        Public Sub New(column As GridColumn, sortOrder As ColumnSortOrder)
            Me.Column = column : Me.SortOrder = sortOrder
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

    Public Enum ShowFilterPanelMode
        [Default]
        Never
    End Enum

    ''' <summary>
    ''' Carries no row, column or value, unlike DevExpress, whose arguments hold RowHandle, Column
    ''' and Value.
    ''' </summary>
    Public Class CellValueChangedEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' Empty as well, whereas DevExpress gives the previous and the new focused row handle.
    ''' </summary>
    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs
    End Class

    Public MustInherit Class BaseView
        Inherits Component
        Implements ISupportInitialize
        Private _init As Integer

        Friend ReadOnly Property Initializing As Boolean
            Get
                Return _init > 0
            End Get
        End Property

        Friend MustOverride Sub Rebind()

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
            _init += 1
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
            _init -= 1 : Rebind()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Public Enum DrawFocusRectStyle
        CellFocus
        RowFocus
    End Enum

    Public Class IndicatorObjectInfoArgs
        Public Property DisplayText As String = ""
    End Class

    Public Class RowIndicatorCustomDrawEventArgs
        Inherits EventArgs
        Private ReadOnly _handle As Integer
        Private ReadOnly _info As New IndicatorObjectInfoArgs

        Friend Sub New(rowHandle As Integer)
            _handle = rowHandle
        End Sub

        Public ReadOnly Property RowHandle As Integer
            Get
                Return _handle
            End Get
        End Property

        Public ReadOnly Property Info As IndicatorObjectInfoArgs
            Get
                Return _info
            End Get
        End Property
    End Class

    ''' <summary>
    ''' This grid applies the Row and HeaderPanel styles and the FooterPanel font only; Empty and
    ''' FocusedRow are never used, whereas DevExpress paints with each of them.
    ''' </summary>
    Public Class GridViewAppearances
        Public ReadOnly Property Empty As New AppearanceObject
        Public ReadOnly Property FocusedRow As New AppearanceObject
        Public ReadOnly Property FooterPanel As New AppearanceObject
        Public ReadOnly Property HeaderPanel As New AppearanceObject
        Public ReadOnly Property Row As New AppearanceObject
    End Class

    Public Class GridOptionsBehavior
        Public Property AutoUpdateTotalSummary As Boolean = True
        Public Property Editable As Boolean = True
        Public Property EditorShowMode As EditorShowMode
    End Class

    ''' <summary>
    ''' Only AllowSort is read by this grid; AllowFilter and AllowGroup change nothing here, though
    ''' DevExpress honours them.
    ''' </summary>
    Public Class GridOptionsCustomization
        Public Property AllowFilter As Boolean = True
        Public Property AllowGroup As Boolean = True
        Public Property AllowSort As Boolean = True
    End Class

    ''' <summary>
    ''' Neither this class nor GridOptionsFilter and GridOptionsPrint below is read by this grid;
    ''' their flags are stored only, where DevExpress acts on them.
    ''' </summary>
    Public Class GridOptionsDetail
        Public Property ShowDetailTabs As Boolean = True
    End Class

    Public Class GridOptionsFilter
        Public Property ShowAllTableValuesInFilterPopup As Boolean
        Public Property UseNewCustomFilterDialog As Boolean
    End Class

    ''' <summary>
    ''' Only UseTabKey is read here; the other three flags change nothing, unlike DevExpress.
    ''' </summary>
    Public Class GridOptionsNavigation
        Public Property AutoFocusNewRow As Boolean
        Public Property AutoMoveRowFocus As Boolean = True
        Public Property EnterMoveNextColumn As Boolean
        Public Property UseTabKey As Boolean = True
    End Class

    Public Class GridOptionsPrint
        Public Property ExpandAllGroups As Boolean = True
    End Class

    Public Class GridOptionsSelection
        Public Property MultiSelect As Boolean
    End Class

    ''' <summary>
    ''' Only ColumnAutoWidth, ShowAutoFilterRow, ShowFooter and ShowIndicator are read here; the
    ''' other flags change nothing, unlike DevExpress.
    ''' </summary>
    Public Class GridOptionsView
        Public Property ColumnAutoWidth As Boolean = True
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property EnableAppearanceOddRow As Boolean
        Public Property ShowAutoFilterRow As Boolean
        Public Property ShowFilterPanelMode As ShowFilterPanelMode
        Public Property ShowFooter As Boolean
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowIndicator As Boolean = True
    End Class

    ''' <summary>The rows of the grid's data, shown through Columns. A row handle is the row's index in the shown rows.</summary>
    Public Class GridView
        Inherits BaseView
        Friend Const InvalidRowHandle As Integer = Integer.MinValue
        Friend Const AutoFilterRowHandle As Integer = -999997
        Private _grid As GridControl
        Private _lastHandle As Integer = InvalidRowHandle
        Private _posting As Boolean

        Public Event CellValueChanged As EventHandler(Of CellValueChangedEventArgs)
        Public Event Click As EventHandler
        Public Event CustomDrawRowIndicator As EventHandler(Of RowIndicatorCustomDrawEventArgs)
        Public Event FocusedRowChanged As EventHandler(Of FocusedRowChangedEventArgs)

        Public ReadOnly Property Appearance As New GridViewAppearances
        Public ReadOnly Property Columns As New List(Of GridColumn)
        Public ReadOnly Property FormatConditions As New List(Of StyleFormatCondition)
        Public ReadOnly Property GroupSummary As New List(Of GridSummaryItem)
        Public ReadOnly Property SortInfo As New List(Of GridColumnSortInfo)
        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior
        Public ReadOnly Property OptionsCustomization As New GridOptionsCustomization
        Public ReadOnly Property OptionsDetail As New GridOptionsDetail
        Public ReadOnly Property OptionsFilter As New GridOptionsFilter
        Public ReadOnly Property OptionsNavigation As New GridOptionsNavigation
        Public ReadOnly Property OptionsPrint As New GridOptionsPrint
        Public ReadOnly Property OptionsSelection As New GridOptionsSelection
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public Property CustomizationFormBounds As Rectangle
        Public Property DetailHeight As Integer = 350
        Public Property FocusRectStyle As DrawFocusRectStyle
        Public Property GroupFormat As String = ""
        Public Property GroupPanelText As String = ""
        Public Property IndicatorWidth As Integer = -1
        Public Property Name As String = ""
        Public Property NewItemRowText As String = ""

        Public Property GridControl As GridControl
            Get
                Return _grid
            End Get
            Set(value As GridControl)
                _grid = value
            End Set
        End Property

        Friend Overrides Sub Rebind()
            If _grid IsNot Nothing Then _grid.Bind()
        End Sub

        Public ReadOnly Property RowCount As Integer
            Get
                Return If(_grid Is Nothing OrElse _grid.Data Is Nothing, 0, _grid.Data.Count)
            End Get
        End Property

        Public Property FocusedRowHandle As Integer
            Get
                If _grid Is Nothing Then Return InvalidRowHandle
                If _grid.FilterFocused Then Return AutoFilterRowHandle
                If RowCount = 0 Then Return InvalidRowHandle
                Return Math.Min(Math.Max(_grid.FocusedIndex, 0), RowCount - 1)
            End Get
            Set(value As Integer)
                ' Negative handles are ignored, so setting AutoFilterRowHandle does not focus the
                ' filter row as it does in DevExpress.
                If _grid Is Nothing OrElse value < 0 OrElse RowCount = 0 Then Return
                _grid.FilterFocused = False
                SetFocused(Math.Min(value, RowCount - 1), True)
            End Set
        End Property

        ''' <summary>
        ''' Read-only here, while DevExpress lets callers set the focused column.
        ''' </summary>
        Public ReadOnly Property FocusedColumn As GridColumn
            Get
                If _grid Is Nothing Then Return Nothing
                Dim g As DataGridView = _grid.Grid
                If g.CurrentCell IsNot Nothing Then Return TryCast(g.Columns(g.CurrentCell.ColumnIndex).Tag, GridColumn)
                If g.Columns.Count > 0 Then Return TryCast(g.Columns(0).Tag, GridColumn)
                Return Nothing
            End Get
        End Property

        ''' <summary>Moves the focus to a row (and, when asked, the DataGridView's current cell with it); raises FocusedRowChanged on a change.</summary>
        Friend Sub SetFocused(index As Integer, moveGrid As Boolean, Optional filterRow As Boolean = False)
            If Not filterRow Then _grid.FocusedIndex = index
            Dim g As DataGridView = _grid.Grid
            If moveGrid AndAlso index >= 0 AndAlso index < g.Rows.Count AndAlso g.Columns.Count > 0 Then
                Dim c As Integer = If(g.CurrentCell IsNot Nothing, g.CurrentCell.ColumnIndex, 0)
                Try
                    If g.CurrentCell Is Nothing OrElse g.CurrentCell.RowIndex <> index Then g.CurrentCell = g(c, index)
                Catch ex As InvalidOperationException
                End Try
            End If
            Dim h As Integer = FocusedRowHandle
            If h <> _lastHandle Then
                _lastHandle = h
                RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs)
            End If
        End Sub

        Public Function GetDataRow(rowHandle As Integer) As DataRow
            If rowHandle < 0 OrElse rowHandle >= RowCount Then Return Nothing
            Return _grid.Data(rowHandle).Row
        End Function

        Public Function IsFilterRow(rowHandle As Integer) As Boolean
            Return rowHandle = AutoFilterRowHandle
        End Function

        ''' <summary>Writes the value being edited into the data row.</summary>
        Public Sub PostEditor()
            ' A Sub here, whereas DevExpress's PostEditor returns a Boolean result.
            If _grid Is Nothing OrElse _posting OrElse Not _grid.Grid.IsCurrentCellInEditMode Then Return
            _posting = True
            Try
                _grid.Grid.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Finally
                _posting = False
            End Try
        End Sub

        Friend Sub OnCellValueChanged()
            RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs)
        End Sub

        Friend Sub OnClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub

        Friend Sub OnCustomDrawRowIndicator(e As RowIndicatorCustomDrawEventArgs)
            RaiseEvent CustomDrawRowIndicator(Me, e)
        End Sub
    End Class

End Namespace
