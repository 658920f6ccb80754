' Stand-in for DevExpress XtraBars, written for GalroNex from its callers; this is not DevExpress code.
' When the BarManager's initialisation ends, each bar is drawn as a WinForms ToolStrip inside the
' BarDockControl docked on the bar's side; each item link becomes a ToolStrip item.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraBars

    Public Enum BarDockStyle
        None
        Top
        Bottom
    End Enum

    <Flags>
    Public Enum BarCanDockStyle
        None = 0
        Top = 1
        Bottom = 2
    End Enum

    Public Enum BarItemLinkAlignment
        [Default]
        Right
    End Enum

    <Flags>
    Public Enum BarLinkUserDefines
        None = 0
        Caption = 1
        PaintStyle = 2
    End Enum

    ''' <summary>
    ''' Unlike DevExpress, whose arguments give the clicked Item and Link, these carry nothing. A
    ''' handler learns which item was clicked only from sender, which is the BarButtonItem.
    ''' </summary>
    Public Class ItemClickEventArgs
        Inherits EventArgs
    End Class

    Public Class BarItemAppearances
        Private ReadOnly _normal As New AppearanceObject

        Public ReadOnly Property Normal As AppearanceObject
            Get
                Return _normal
            End Get
        End Property
    End Class

    ''' <summary>A command of the bars; its links show it on ToolStrips.</summary>
    Public MustInherit Class BarItem
        Inherits Component
        Private _caption As String = ""
        Friend ReadOnly Shown As New List(Of KeyValuePair(Of ToolStripItem, LinkPersistInfo))

        Public Property Alignment As BarItemLinkAlignment
        Public Property Id As Integer
        Public Property Name As String

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = If(value, "")
                For Each s In Shown
                    s.Key.Text = s.Value.CaptionFor(Me)
                Next
            End Set
        End Property

        Friend MustOverride Function CreateStripItem() As ToolStripItem
    End Class

    Public Class BarButtonItem
        Inherits BarItem
        Private ReadOnly _appearance As New BarItemAppearances
        Private _enabled As Boolean = True
        Private _glyph As Image

        Public Event ItemClick As EventHandler(Of ItemClickEventArgs)

        Public ReadOnly Property ItemAppearance As BarItemAppearances
            Get
                Return _appearance
            End Get
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                For Each s In Shown
                    s.Key.Enabled = value
                Next
            End Set
        End Property

        Public Property Glyph As Image
            Get
                Return _glyph
            End Get
            Set(value As Image)
                _glyph = value
                For Each s In Shown
                    s.Key.Image = value
                Next
            End Set
        End Property

        Friend Overrides Function CreateStripItem() As ToolStripItem
            Dim b As New ToolStripButton With {.Enabled = _enabled, .Image = _glyph}
            b.DisplayStyle = If(_glyph Is Nothing, ToolStripItemDisplayStyle.Text, ToolStripItemDisplayStyle.ImageAndText)
            ' Only the Normal font reaches the button, and only when the strip is built. The
            ' appearance's colours are never applied and later changes are not shown, whereas
            ' DevExpress draws the item with its whole appearance at all times.
            Dim f As Font = _appearance.Normal.UsedFont()
            If f IsNot Nothing Then b.Font = f
            AddHandler b.Click, Sub() RaiseEvent ItemClick(Me, New ItemClickEventArgs)
            Return b
        End Function
    End Class

    ''' <summary>An editor on a bar; a progress-bar editor shows as a ToolStrip progress bar.</summary>
    Public Class BarEditItem
        Inherits BarItem

        Public Property Edit As RepositoryItem

        Friend Overrides Function CreateStripItem() As ToolStripItem
            If TypeOf Edit Is RepositoryItemProgressBar Then Return New ToolStripProgressBar
            ' Any other editor becomes a label showing the link's caption, where DevExpress shows
            ' the repository item's in-place editor on the bar.
            Return New ToolStripLabel
        End Function
    End Class

    ''' <summary>One link of a bar to an item, optionally starting a group or with its own caption.</summary>
    Public Class LinkPersistInfo
        Friend ReadOnly Item As BarItem
        Friend ReadOnly BeginGroup As Boolean
        Private ReadOnly _defines As BarLinkUserDefines
        Private ReadOnly _caption As String

        Public Sub New(item As BarItem)
            Me.New(BarLinkUserDefines.None, item, Nothing, False)
        End Sub

        Public Sub New(item As BarItem, beginGroup As Boolean)
            Me.New(BarLinkUserDefines.None, item, Nothing, beginGroup)
        End Sub

        Public Sub New(userDefines As BarLinkUserDefines, item As BarItem, caption As String)
            Me.New(userDefines, item, caption, False)
        End Sub

        Public Sub New(userDefines As BarLinkUserDefines, item As BarItem, caption As String, beginGroup As Boolean)
            Me.Item = item : Me.BeginGroup = beginGroup : _defines = userDefines : _caption = caption
        End Sub

        Friend Function CaptionFor(i As BarItem) As String
            Return If((_defines And BarLinkUserDefines.Caption) <> 0, _caption, i.Caption)
        End Function
    End Class

    ''' <summary>
    ''' These options are only stored, and CreateStrip reads none of them. Unlike DevExpress, no
    ''' quick-customisation button or drag border appears, renaming is not offered, and any bar
    ''' whose items overflow wraps to more rows, whatever MultiLine says.
    ''' </summary>
    Public Class OptionsBar
        Public Property AllowQuickCustomization As Boolean = True
        Public Property AllowRename As Boolean
        Public Property DrawDragBorder As Boolean = True
        Public Property MultiLine As Boolean
        Public Property UseWholeRow As Boolean
    End Class

    Public Class Bar
        Private ReadOnly _links As New List(Of LinkPersistInfo)
        Private ReadOnly _options As New OptionsBar

        Public Property BarName As String
        Public Property CanDockStyle As BarCanDockStyle
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle
        Public Property Text As String

        Public ReadOnly Property LinksPersistInfo As List(Of LinkPersistInfo)
            Get
                Return _links
            End Get
        End Property

        Public ReadOnly Property OptionsBar As OptionsBar
            Get
                Return _options
            End Get
        End Property

        ''' <summary>Builds the ToolStrip: right-aligned links are added last-first so they keep their order.</summary>
        Friend Function CreateStrip() As ToolStrip
            ' With the grip hidden and no drag handling, the user cannot move a bar, whatever
            ' CanDockStyle allows, unlike DevExpress.
            Dim ts As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = Windows.Forms.DockStyle.Top, .Text = Text, .Font = Control.DefaultFont}
            Dim right As New List(Of ToolStripItem)
            For Each link In _links
                If link.Item Is Nothing Then Continue For
                Dim atRight As Boolean = link.Item.Alignment = BarItemLinkAlignment.Right
                Dim target As IList = If(atRight, CType(right, IList), CType(ts.Items, IList))
                If link.BeginGroup AndAlso target.Count > 0 Then target.Add(New ToolStripSeparator)
                Dim si As ToolStripItem = link.Item.CreateStripItem()
                si.Text = link.CaptionFor(link.Item)
                link.Item.Shown.Add(New KeyValuePair(Of ToolStripItem, LinkPersistInfo)(si, link))
                target.Add(si)
            Next
            Dim inOrder As ToolStripItem() = ts.Items.Cast(Of ToolStripItem).Concat(right).ToArray()
            For i As Integer = right.Count - 1 To 0 Step -1
                right(i).Alignment = ToolStripItemAlignment.Right
                ts.Items.Add(right(i))
            Next
            ' Items that do not fit wrap to a further row instead of hiding in an overflow menu.
            AddHandler ts.LayoutCompleted, Sub()
                                               If ts.LayoutStyle = ToolStripLayoutStyle.Flow OrElse
                                                   Not ts.Items.Cast(Of ToolStripItem).Any(Function(it) it.Placement = ToolStripItemPlacement.Overflow) Then Return
                                               ts.LayoutStyle = ToolStripLayoutStyle.Flow
                                               ts.CanOverflow = False
                                               ts.Items.Clear()
                                               For Each it In inOrder
                                                   it.Alignment = ToolStripItemAlignment.Left
                                                   ts.Items.Add(it)
                                               Next
                                           End Sub
            Return ts
        End Function
    End Class

    ''' <summary>The strip of a form's edge that holds the bars docked there.</summary>
    Public Class BarDockControl
        Inherits Control

        ''' <summary>Takes the height of its bars; without bars it is hidden.</summary>
        Friend Sub FitToBars()
            Visible = Controls.Count > 0
            If Dock <> DockStyle.Top AndAlso Dock <> DockStyle.Bottom Then Return
            Dim h As Integer = 0
            For Each c As Control In Controls
                h += c.Height
            Next
            Height = h
        End Sub

        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            AddHandler e.Control.SizeChanged, Sub() FitToBars()
        End Sub
    End Class

    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize
        Private ReadOnly _bars As New List(Of Bar)
        Private ReadOnly _docks As New List(Of BarDockControl)
        Private ReadOnly _items As New List(Of BarItem)
        Private ReadOnly _repository As New List(Of RepositoryItem)

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property Form As Control
        Public Property MainMenu As Bar
        Public Property StatusBar As Bar
        Public Property MaxItemId As Integer

        Public ReadOnly Property Bars As List(Of Bar)
            Get
                Return _bars
            End Get
        End Property

        Public ReadOnly Property DockControls As List(Of BarDockControl)
            Get
                Return _docks
            End Get
        End Property

        Public ReadOnly Property Items As List(Of BarItem)
            Get
                Return _items
            End Get
        End Property

        Public ReadOnly Property RepositoryItems As List(Of RepositoryItem)
            Get
                Return _repository
            End Get
        End Property

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>Puts each bar, in DockRow order, into the dock control on its side.</summary>
        Private Sub EndInit() Implements ISupportInitialize.EndInit
            For Each i In _items
                i.Shown.Clear()
            Next
            For Each d In _docks
                d.Controls.Clear()
            Next
            Dim ordered As New List(Of Bar)(_bars)
            ordered.Sort(Function(a, b) If(a.DockRow <> b.DockRow, a.DockRow.CompareTo(b.DockRow), a.DockCol.CompareTo(b.DockCol)))
            For Each b In ordered
                Dim side As DockStyle = If(b.DockStyle = BarDockStyle.Bottom, DockStyle.Bottom, DockStyle.Top)
                Dim dock As BarDockControl = _docks.Find(Function(d) d.Dock = side)
                If dock Is Nothing OrElse b.DockStyle = BarDockStyle.None Then Continue For
                Dim ts As ToolStrip = b.CreateStrip()
                dock.Controls.Add(ts)
                ts.BringToFront()
            Next
            For Each d In _docks
                d.FitToBars()
            Next
        End Sub
    End Class

End Namespace
