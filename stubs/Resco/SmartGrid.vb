' Stand-in for the Resco SmartGrid control (Resco.Controls.SmartGrid), written for GalroNex.
' It has only the members that frm_tbStokIade uses, built on the WinForms DataGridView: it shows
' the rows of its DataSource in the given columns, columns with a CellEdit can be edited in place,
' and SelectionChanged is raised whenever the active cell moves.
Namespace Resco.Controls.SmartGrid

    Public Enum CellEditType
        Custom = 1
    End Enum

    Public Class Column
        Inherits DataGridViewTextBoxColumn

        Private _cellEdit As CellEditType

        Public Sub New()
            SortMode = DataGridViewColumnSortMode.NotSortable
            [ReadOnly] = True
        End Sub

        ''' <summary>The column of the data source shown in this column.</summary>
        Public Property DataMember As String
            Get
                Return DataPropertyName
            End Get
            Set(ByVal value As String)
                DataPropertyName = value
            End Set
        End Property

        ''' <summary>Cells of a column with a CellEdit type can be edited; others are read-only.</summary>
        Public Property CellEdit As CellEditType
            Get
                Return _cellEdit
            End Get
            Set(ByVal value As CellEditType)
                _cellEdit = value
                [ReadOnly] = (value = 0)
            End Set
        End Property

        Public Shadows Property MinimumWidth As Integer
            Get
                Return MyBase.MinimumWidth
            End Get
            Set(ByVal value As Integer)
                ' The grid allows no narrower column than 2 pixels.
                MyBase.MinimumWidth = Math.Max(2, value)
            End Set
        End Property
    End Class

    Public Class SmartGrid
        Inherits DataGridView

        Public Property AutoFocusOnClick As Boolean

        Public Sub New()
            AutoGenerateColumns = False
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            RowHeadersVisible = False
            MultiSelect = False
        End Sub

        ''' <summary>Row of the active cell, the index of the row in the DataSource; -1 for none.</summary>
        Public Property ActiveRowIndex As Integer
            Get
                Return If(CurrentCell Is Nothing, -1, CurrentCell.RowIndex)
            End Get
            Set(ByVal value As Integer)
                If value = -1 AndAlso Rows.Count = 0 Then Return
                CurrentCell = Rows(value).Cells(Math.Max(0, ActiveColumnIndex))
            End Set
        End Property

        ''' <summary>Column of the active cell, in the order the columns were added; -1 for none.</summary>
        Public Property ActiveColumnIndex As Integer
            Get
                Return If(CurrentCell Is Nothing, -1, CurrentCell.ColumnIndex)
            End Get
            Set(ByVal value As Integer)
                If value = -1 AndAlso Rows.Count = 0 Then Return
                CurrentCell = Rows(Math.Max(0, ActiveRowIndex)).Cells(value)
            End Set
        End Property

        Protected Overrides Sub OnSelectionChanged(ByVal e As EventArgs)
            ' Raised from OnCurrentCellChanged instead, once for each move of the active cell.
        End Sub

        Protected Overrides Sub OnCurrentCellChanged(ByVal e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            If CurrentCell IsNot Nothing Then MyBase.OnSelectionChanged(e)
        End Sub
    End Class
End Namespace
