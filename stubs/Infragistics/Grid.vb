' Stand-in for the Infragistics WinForms controls: the grid (Infragistics.Win.UltraWinGrid), built on DataGridView.
Imports System.Collections
Imports Infragistics.Win

Namespace Global.Infragistics.Win.UltraWinGrid

#Region "Event arguments"
    Public Class InitializeLayoutEventArgs
        Inherits EventArgs
        Public Sub New(layout As UltraGridLayout)
            Me.Layout = layout
        End Sub
        Public ReadOnly Property Layout As UltraGridLayout
    End Class

    Public Class InitializeRowEventArgs
        Inherits EventArgs
        Public Sub New(row As UltraGridRow, reInitialize As Boolean)
            Me.Row = row
            Me.ReInitialize = reInitialize
        End Sub
        Public ReadOnly Property Row As UltraGridRow
        Public ReadOnly Property ReInitialize As Boolean
    End Class

    Public Class CellEventArgs
        Inherits EventArgs
        Public Sub New(cell As UltraGridCell)
            Me.Cell = cell
        End Sub
        Public ReadOnly Property Cell As UltraGridCell
    End Class

    Public Class BeforeCellUpdateEventArgs
        Inherits CancelEventArgs
        Public Sub New(cell As UltraGridCell, newValue As Object)
            Me.Cell = cell
            Me.NewValue = newValue
        End Sub
        Public ReadOnly Property Cell As UltraGridCell
        Public ReadOnly Property NewValue As Object
    End Class

    Public Class RowEventArgs
        Inherits EventArgs
        Public Sub New(row As UltraGridRow)
            Me.Row = row
        End Sub
        Public ReadOnly Property Row As UltraGridRow
    End Class

    Public Class DoubleClickRowEventArgs
        Inherits RowEventArgs
        Public Sub New(row As UltraGridRow)
            MyBase.New(row)
        End Sub
    End Class

    Public Class AfterSelectChangeEventArgs
        Inherits EventArgs
    End Class
    Public Class BeforeExitEditModeEventArgs
        Inherits CancelEventArgs
    End Class
    Public Class AfterColPosChangedEventArgs
        Inherits EventArgs
    End Class
    Public Class RowScrollRegionEventArgs
        Inherits EventArgs
    End Class
    Public Class ColScrollRegionEventArgs
        Inherits EventArgs
    End Class
    Public Class BandEventArgs
        Inherits EventArgs
        Public Sub New(band As UltraGridBand)
            Me.Band = band
        End Sub
        Public ReadOnly Property Band As UltraGridBand
    End Class

    Public Class ErrorEventArgs
        Inherits CancelEventArgs
        Public Sub New(text As String)
            ErrorText = text
        End Sub
        Public Property ErrorText As String
    End Class

    Public Class CellDataErrorEventArgs
        Inherits EventArgs
        Public Property RaiseErrorEvent As Boolean = True
        Public Property RestoreOriginalValue As Boolean = True
    End Class
#End Region

#Region "Layout"
    ''' <summary>Settings that apply to all rows, cells and headers unless a column says otherwise.</summary>
    Public Class UltraGridOverride
        Private ReadOnly _grid As UltraGrid
        Friend Sub New(grid As UltraGrid)
            _grid = grid
        End Sub
        Private _allowUpdate As DefaultableBoolean, _allowAddNew As AllowAddNew, _allowDelete As DefaultableBoolean
        Private _selectTypeRow As SelectType, _cellClickAction As CellClickAction, _rowSelectors As DefaultableBoolean

        Public Property AllowUpdate As DefaultableBoolean
            Get
                Return _allowUpdate
            End Get
            Set(value As DefaultableBoolean)
                _allowUpdate = value : _grid.ApplyOverride()
            End Set
        End Property
        Public Property AllowAddNew As AllowAddNew
            Get
                Return _allowAddNew
            End Get
            Set(value As AllowAddNew)
                _allowAddNew = value : _grid.ApplyOverride()
            End Set
        End Property
        Public Property AllowDelete As DefaultableBoolean
            Get
                Return _allowDelete
            End Get
            Set(value As DefaultableBoolean)
                _allowDelete = value : _grid.ApplyOverride()
            End Set
        End Property
        Public Property SelectTypeRow As SelectType
            Get
                Return _selectTypeRow
            End Get
            Set(value As SelectType)
                _selectTypeRow = value : _grid.ApplyOverride()
            End Set
        End Property
        Public Property CellClickAction As CellClickAction
            Get
                Return _cellClickAction
            End Get
            Set(value As CellClickAction)
                _cellClickAction = value : _grid.ApplyOverride()
            End Set
        End Property
        Public Property RowSelectors As DefaultableBoolean
            Get
                Return _rowSelectors
            End Get
            Set(value As DefaultableBoolean)
                _rowSelectors = value : _grid.ApplyOverride()
            End Set
        End Property
        Public Property HeaderAppearance As Appearance = New Appearance()
        Public Property CellAppearance As Appearance = New Appearance()
        Public Property RowAppearance As Appearance = New Appearance()
        Public Property RowAlternateAppearance As Appearance = New Appearance()
        Public Property SelectedRowAppearance As Appearance = New Appearance()
        ''' <summary>
        ''' ActiveRowAppearance, RowSelectorAppearance, CardAreaAppearance and FixedHeaderAppearance
        ''' are only stored in this stub. ApplyOverride reads only the header, row, cell,
        ''' alternate-row and selected-row appearances, while Infragistics draws with all of them.
        ''' </summary>
        Public Property ActiveRowAppearance As Appearance = New Appearance()
        Public Property RowSelectorAppearance As Appearance = New Appearance()
        Public Property CardAreaAppearance As Appearance = New Appearance()
        Public Property FixedHeaderAppearance As Appearance = New Appearance()
        Public Property SelectTypeCell As SelectType
        Public Property SelectTypeCol As SelectType
        Public Property AllowColMoving As AllowColMoving
        Public Property AllowColSizing As AllowColSizing
        Public Property AllowColSwapping As AllowColSwapping
        ''' <summary>
        ''' AllowGroupBy and the column moving, sizing and swapping settings are only stored here.
        ''' This grid has no group-by box, and ApplyOverride derives nothing from these settings, so
        ''' users can, for example, still resize columns when AllowColSizing forbids it.
        ''' Infragistics enforces each of these settings.
        ''' </summary>
        Public Property AllowGroupBy As DefaultableBoolean
        Public Property AllowGroupMoving As AllowGroupMoving
        Public Property AllowGroupSwapping As AllowGroupSwapping
        Public Property BorderStyleCell As UIElementBorderStyle
        Public Property CellMultiLine As DefaultableBoolean
        ''' <summary>
        ''' CellPadding, RowSelectorWidth, RowSizing and ColumnAutoSizeMode take no effect in this
        ''' stub, whereas Infragistics uses them to pad cells, size the row selectors and let users
        ''' size rows and columns.
        ''' </summary>
        Public Property CellPadding As Integer
        Public Property ColumnAutoSizeMode As ColumnAutoSizeMode
        Public Property HeaderClickAction As HeaderClickAction
        Public Property RowSelectorWidth As Integer
        Public Property RowSizing As RowSizing
    End Class

    Public Class AddNewBox
        Public Property Prompt As String
    End Class

    Public Class RowScrollRegion
        Private ReadOnly _grid As UltraGrid
        Public Property Scrollbar As Scrollbar
        Friend Sub New(grid As UltraGrid)
            _grid = grid
        End Sub
        ''' <summary>The first row shown.</summary>
        Public Property FirstRow As UltraGridRow
            Get
                Dim i As Integer = _grid.FirstDisplayedScrollingRowIndex
                Return If(i >= 0, _grid.WrapRow(_grid.BaseRows(i)), Nothing)
            End Get
            Set(value As UltraGridRow)
                If value IsNot Nothing AndAlso value.Index >= 0 Then _grid.FirstDisplayedScrollingRowIndex = value.Index
            End Set
        End Property
        Public Sub ScrollRowIntoView(row As UltraGridRow)
            If row IsNot Nothing AndAlso row.Index >= 0 AndAlso row.Index < _grid.BaseRows.Count AndAlso _grid.BaseRows(row.Index).Visible Then
                If Not _grid.BaseRows(row.Index).Displayed Then _grid.FirstDisplayedScrollingRowIndex = row.Index
            End If
        End Sub
        ''' <summary>
        ''' Only Top, First, LineDown and LineUp move the first shown row here, and any other action
        ''' leaves it where it was. Infragistics also scrolls a page up or down, or to the bottom.
        ''' </summary>
        Public Sub Scroll(action As RowScrollAction)
            Dim i As Integer = _grid.FirstDisplayedScrollingRowIndex
            If i < 0 Then Return
            Select Case action
                Case RowScrollAction.Top, RowScrollAction.First : i = 0
                Case RowScrollAction.LineDown : i += 1
                Case RowScrollAction.LineUp : i -= 1
            End Select
            i = Math.Max(0, Math.Min(i, _grid.BaseRows.Count - 1))
            Try
                _grid.FirstDisplayedScrollingRowIndex = i
            Catch ex As InvalidOperationException
            End Try
        End Sub
    End Class

    ''' <summary>
    ''' An empty class in this stub, whereas the Infragistics column scroll region carries members
    ''' for scrolling columns into view and positioning the region.
    ''' </summary>
    Public Class ColScrollRegion
    End Class

    ''' <summary>
    ''' This stub always has exactly one row scroll region: Count is 1 and any index other than 0
    ''' throws. Infragistics can split the grid into several row scroll regions, up to
    ''' MaxRowScrollRegions.
    ''' </summary>
    Public Class RowScrollRegionsCollection
        Private ReadOnly _region As RowScrollRegion
        Friend Sub New(grid As UltraGrid)
            _region = New RowScrollRegion(grid)
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As RowScrollRegion
            Get
                If index <> 0 Then Throw New ArgumentOutOfRangeException(NameOf(index))
                Return _region
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return 1
            End Get
        End Property
    End Class

    ''' <summary>The grid's layout: its bands, overrides and look.</summary>
    Public Class UltraGridLayout
        Private ReadOnly _grid As UltraGrid
        Private ReadOnly _appearance As AppearanceSlot
        Friend Sub New(grid As UltraGrid)
            _grid = grid
            Override = New UltraGridOverride(grid)
            Bands = New BandsCollection(grid)
            RowScrollRegions = New RowScrollRegionsCollection(grid)
            _appearance = New AppearanceSlot(AddressOf ApplyAppearance)
        End Sub
        Private Sub ApplyAppearance()
            Appearance.ApplyTo(_grid)
            If Not Appearance.BackColor.IsEmpty Then _grid.BackgroundColor = Color.FromArgb(255, Appearance.BackColor)
        End Sub
        Public ReadOnly Property Override As UltraGridOverride
        Public ReadOnly Property Bands As BandsCollection
        ''' <summary>The designer adds its bands here.</summary>
        Public ReadOnly Property BandsSerializer As BandsCollection
            Get
                Return Bands
            End Get
        End Property
        Public ReadOnly Property RowScrollRegions As RowScrollRegionsCollection
        Public ReadOnly Property AddNewBox As New AddNewBox
        Public Property Appearance As Appearance
            Get
                Return _appearance.Value
            End Get
            Set(value As Appearance)
                _appearance.Value = value
            End Set
        End Property
        Public Property AutoFitStyle As AutoFitStyle
            Get
                Return If(_grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill, AutoFitStyle.ResizeAllColumns, AutoFitStyle.Default)
            End Get
            Set(value As AutoFitStyle)
                _grid.AutoSizeColumnsMode = If(value = AutoFitStyle.ResizeAllColumns, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
                ' Columns resized to the grid's width scroll only up and down (a horizontal bar that
                ' came with the vertical one, and went with it, repainted the grid without end).
                If value = AutoFitStyle.ResizeAllColumns Then _grid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
            End Set
        End Property
        Public Property Scrollbars As Scrollbars
            Get
                Select Case _grid.ScrollBars
                    Case System.Windows.Forms.ScrollBars.None : Return Scrollbars.None
                    Case System.Windows.Forms.ScrollBars.Vertical : Return Scrollbars.Vertical
                    Case System.Windows.Forms.ScrollBars.Horizontal : Return Scrollbars.Horizontal
                    Case Else : Return Scrollbars.Both
                End Select
            End Get
            Set(value As Scrollbars)
                Select Case value
                    Case Scrollbars.None : _grid.ScrollBars = System.Windows.Forms.ScrollBars.None
                    Case Scrollbars.Vertical : _grid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
                    Case Scrollbars.Horizontal : _grid.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
                    Case Else : _grid.ScrollBars = System.Windows.Forms.ScrollBars.Both
                End Select
            End Set
        End Property
        ''' <summary>
        ''' Reading this back gives only None or Solid, whatever style was set, whereas Infragistics
        ''' returns the border style it was given.
        ''' </summary>
        Public Property BorderStyle As UIElementBorderStyle
            Get
                Return If(_grid.BorderStyle = System.Windows.Forms.BorderStyle.None, UIElementBorderStyle.None, UIElementBorderStyle.Solid)
            End Get
            Set(value As UIElementBorderStyle)
                _grid.BorderStyle = ToStandard(value)
            End Set
        End Property
        Public Property LoadStyle As LoadStyle
        Public Property MaxRowScrollRegions As Integer
        Public Property RowConnectorStyle As RowConnectorStyle
        Public Property ScrollBarLook As New UltraWinScrollBar.ScrollBarLook
        Public Property ScrollBounds As ScrollBounds
        Public Property ScrollStyle As ScrollStyle
        Public Property TabNavigation As TabNavigation
        ''' <summary>
        ''' ViewStyle and LoadStyle are only stored here, so the grid always shows one flat band of
        ''' rows. Infragistics shows child bands under their parent rows in a multi-band view and
        ''' can load rows on demand.
        ''' </summary>
        Public Property ViewStyle As ViewStyle
        Public ReadOnly Property UIElement As GridUIElement
            Get
                Return New GridUIElement(_grid)
            End Get
        End Property
    End Class

    ''' <summary>The grid's main element; finds the element under a point.</summary>
    Public Class GridUIElement
        Inherits UIElement
        Private ReadOnly _grid As UltraGrid
        Friend Sub New(grid As UltraGrid)
            MyBase.New(grid, grid.ClientRectangle, Nothing)
            _grid = grid
        End Sub
        Public Function ElementFromPoint(pt As Point) As UIElement
            Return _grid.ElementAt(pt)
        End Function
    End Class

    Public Class HeaderUIElement
        Inherits UIElement
        Friend Sub New(grid As UltraGrid, rect As Rectangle, column As UltraGridColumn)
            MyBase.New(grid, rect, column)
        End Sub
    End Class

    Public Class CellUIElement
        Inherits UIElement
        Friend Sub New(grid As UltraGrid, rect As Rectangle, cell As UltraGridCell)
            MyBase.New(grid, rect, cell)
        End Sub
    End Class

    Public Class RowUIElement
        Inherits UIElement
        Friend Sub New(grid As UltraGrid, rect As Rectangle, row As UltraGridRow)
            MyBase.New(grid, rect, row)
        End Sub
    End Class

    Public Class BandsCollection
        Implements IEnumerable
        Private ReadOnly _grid As UltraGrid
        Private ReadOnly _bands As New List(Of UltraGridBand)
        Friend Sub New(grid As UltraGrid)
            _grid = grid
        End Sub
        Public Sub Add(band As UltraGridBand)
            band.Grid = _grid
            band.Index = _bands.Count
            _bands.Add(band)
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As UltraGridBand
            Get
                If index = 0 AndAlso _bands.Count = 0 Then Add(New UltraGridBand("Band 0", -1))
                Return _bands(index)
            End Get
        End Property
        Default Public ReadOnly Property Item(key As String) As UltraGridBand
            Get
                For Each b In _bands
                    If String.Equals(b.Key, key, StringComparison.OrdinalIgnoreCase) Then Return b
                Next
                Throw New ArgumentException("No band " & key)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return Math.Max(1, _bands.Count)
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            If _bands.Count = 0 Then Add(New UltraGridBand("Band 0", -1))
            Return _bands.GetEnumerator()
        End Function
    End Class
#End Region

#Region "Bands and columns"
    Public Class HeaderBase
        Private ReadOnly _owner As Object
        Private _caption As String
        Private _position As Integer = -1
        Friend Sub New(owner As Object)
            _owner = owner
        End Sub
        Public Property Caption As String
            Get
                If _caption Is Nothing AndAlso TypeOf _owner Is UltraGridColumn Then Return DirectCast(_owner, UltraGridColumn).Key
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                If TypeOf _owner Is UltraGridColumn Then DirectCast(_owner, UltraGridColumn).Apply()
            End Set
        End Property
        Public Property VisiblePosition As Integer
            Get
                Return _position
            End Get
            Set(value As Integer)
                _position = value
                If TypeOf _owner Is UltraGridColumn Then DirectCast(_owner, UltraGridColumn).Apply()
            End Set
        End Property
        ''' <summary>
        ''' A header's Appearance and Enabled are only stored in this stub, and the view's header
        ''' takes only the caption and position. Infragistics draws each header with its own
        ''' appearance.
        ''' </summary>
        Public Property Appearance As Appearance = New Appearance()
        Public Property Enabled As Boolean = True
        Public Property CheckBoxVisibility As HeaderCheckBoxVisibility
    End Class

    Public Class RowLayoutColumnInfo
        Public Property PreferredCellSize As Size
        Public Property PreferredLabelSize As Size
        Public Property LabelSpan As Integer
        Public Property AllowCellSizing As Integer
    End Class

    Public Class UltraGridGroup
        Public Sub New(key As String, id As Integer)
            Me.Key = key
            Me.ID = id
        End Sub
        Friend ID As Integer
        Public Property Key As String
        Public ReadOnly Property Header As New HeaderBase(Me)
        Public ReadOnly Property RowLayoutGroupInfo As New RowLayoutColumnInfo
        Friend Band As UltraGridBand
        ''' <summary>The band's columns (groups only head them).</summary>
        Public ReadOnly Property Columns As GroupColumnsCollection
            Get
                Return New GroupColumnsCollection(Me)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' In this stub a group's Columns lists every column of the group's band, not only the columns
    ''' placed in that group, whereas Infragistics lists just the group's own columns.
    ''' </summary>
    Public Class GroupColumnsCollection
        Implements IEnumerable
        Private ReadOnly _list As List(Of UltraGridColumn)
        Friend Sub New(group As UltraGridGroup)
            Dim all As List(Of UltraGridColumn) = If(group.Band Is Nothing, New List(Of UltraGridColumn), group.Band.Columns.Cast(Of UltraGridColumn)().ToList())
            _list = all
        End Sub
        Default Public ReadOnly Property Item(key As String) As UltraGridColumn
            Get
                Dim c As UltraGridColumn = _list.Find(Function(x) String.Equals(x.Key, key, StringComparison.OrdinalIgnoreCase))
                If c Is Nothing Then Throw New ArgumentException("Key not found: " & key, NameOf(key))
                Return c
            End Get
        End Property
        Default Public ReadOnly Property Item(index As Integer) As UltraGridColumn
            Get
                Return _list(index)
            End Get
        End Property
        Public ReadOnly Property All As Object()
            Get
                Return _list.ToArray()
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _list.GetEnumerator()
        End Function
    End Class

    Public Class GroupsCollection
        Implements IEnumerable
        Private ReadOnly _groups As New List(Of UltraGridGroup)
        Friend Band As UltraGridBand
        Public Function Add(group As UltraGridGroup) As UltraGridGroup
            group.Band = Band
            _groups.Add(group)
            Return group
        End Function
        Public Sub AddRange(groups As UltraGridGroup())
            For Each g In groups
                Add(g)
            Next
        End Sub
        Public ReadOnly Property All As Object()
            Get
                Return _groups.ToArray()
            End Get
        End Property
        Default Public ReadOnly Property Item(index As Integer) As UltraGridGroup
            Get
                Return _groups(index)
            End Get
        End Property
        Default Public ReadOnly Property Item(key As String) As UltraGridGroup
            Get
                Return _groups.Find(Function(g) String.Equals(g.Key, key, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return _groups.Count
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _groups.GetEnumerator()
        End Function
    End Class

    ''' <summary>A band: the columns of one level of the data.</summary>
    Public Class UltraGridBand
        Private _grid As UltraGrid
        ''' <summary>
        ''' parentIndex is ignored here: a band is linked to no parent, and only the first band is
        ''' ever shown. Infragistics makes the band a child of the band at parentIndex.
        ''' </summary>
        Public Sub New(key As String, parentIndex As Integer)
            Me.Key = key
            Columns = New ColumnsCollection(Me)
        End Sub
        Public Property Key As String
        Public Property Index As Integer
        Friend Property Grid As UltraGrid
            Get
                Return _grid
            End Get
            Set(value As UltraGrid)
                _grid = value
            End Set
        End Property
        Public ReadOnly Property Columns As ColumnsCollection
        Public ReadOnly Property Groups As New GroupsCollection With {.Band = Me}
        Public ReadOnly Property SortedColumns As New SortedColumnsCollection(Me)
        Public ReadOnly Property Header As New HeaderBase(Me)
        ''' <summary>
        ''' Of the band's override, only AllowUpdate is read (through UltraGrid.AllowUpdate), and
        ''' the band's other settings take no effect. Infragistics lets each setting made on a band
        ''' take precedence over the layout's.
        ''' </summary>
        Public Property Override As New UltraGridOverrideBand
        Public Property CardSettings As New CardSettings
        ''' <summary>
        ''' GroupHeadersVisible, ColHeaderLines, Expandable, HeaderVisible and CardSettings are only
        ''' stored in this stub. No group header row is drawn, and the header height follows the
        ''' line breaks in the captions (FitHeaderHeight), while Infragistics reserves
        ''' ColHeaderLines lines for the column headers and draws the group headers.
        ''' </summary>
        Public Property GroupHeadersVisible As Boolean = True
        Public Property ColHeaderLines As Integer = 1
        Public Property AddButtonCaption As String
        Public Property Expandable As Boolean = True
        Public Property HeaderVisible As Boolean
        Public Property ColHeadersVisible As Boolean
            Get
                Return _grid Is Nothing OrElse _grid.ColumnHeadersVisible
            End Get
            Set(value As Boolean)
                If _grid IsNot Nothing Then _grid.ColumnHeadersVisible = value
            End Set
        End Property
        Public Property LevelCount As Integer = 1
    End Class

    ''' <summary>Band-level overrides (same settings as the layout's override, kept per band).</summary>
    Public Class UltraGridOverrideBand
        Public Property AllowUpdate As DefaultableBoolean
        Public Property AllowAddNew As AllowAddNew
        Public Property AllowDelete As DefaultableBoolean
        Public Property CellClickAction As CellClickAction
        Public Property SelectTypeRow As SelectType
        Public Property SelectTypeCell As SelectType
        Public Property SelectTypeCol As SelectType
        Public Property SelectTypeGroupByRow As SelectType
        Public Property TipStyleHeader As TipStyle
        Public Property MinRowHeight As Integer
        Public Property ExpansionIndicator As ShowExpansionIndicator
        Public Property AllowColSizing As AllowColSizing
        Public Property AllowColMoving As AllowColMoving
    End Class

    ''' <summary>The columns the band's rows are sorted by, first to last.</summary>
    Public Class SortedColumnsCollection
        Private ReadOnly _band As UltraGridBand
        Private ReadOnly _cols As New List(Of UltraGridColumn)
        Friend Sub New(band As UltraGridBand)
            _band = band
        End Sub
        Public Sub Clear()
            _cols.Clear()
        End Sub
        ''' <summary>
        ''' Each Add re-sorts the view by this column alone, through SortIndicator and
        ''' UltraGrid.SortBy, so the column added last decides the order, and no column's
        ''' SortComparer is consulted. Infragistics sorts by all the sorted columns in turn, the
        ''' first as the main key, and uses a column's SortComparer when one is set.
        ''' </summary>
        Public Function Add(column As UltraGridColumn, descending As Boolean) As UltraGridColumn
            _cols.Remove(column)
            _cols.Add(column)
            column.SortIndicator = If(descending, SortIndicator.Descending, SortIndicator.Ascending)
            Return column
        End Function
        Public Function Add(key As String, descending As Boolean) As UltraGridColumn
            Return Add(_band.Columns(key), descending)
        End Function
        Default Public ReadOnly Property Item(index As Integer) As UltraGridColumn
            Get
                Return _cols(index)
            End Get
        End Property
    End Class

    Public Class CardSettings
        Public Property ShowCaption As Boolean
    End Class

    ''' <summary>The columns of a band, by index or key.</summary>
    Public Class ColumnsCollection
        Implements IEnumerable
        Private ReadOnly _band As UltraGridBand
        Private ReadOnly _cols As New List(Of UltraGridColumn)
        Friend Sub New(band As UltraGridBand)
            _band = band
        End Sub
        Public Sub AddRange(columns As Object())
            For Each c In columns
                Add(DirectCast(c, UltraGridColumn))
            Next
        End Sub
        Public Function Add(column As UltraGridColumn) As UltraGridColumn
            column.Band = _band
            _cols.Add(column)
            _band.Grid?.AddUnboundColumn(column)
            Return column
        End Function
        ''' <summary>Adds an unbound column.</summary>
        Friend Sub AddWithoutView(column As UltraGridColumn)
            _cols.Add(column)
        End Sub
        Friend Sub RemoveAll(match As Predicate(Of UltraGridColumn))
            _cols.RemoveAll(match)
        End Sub
        Public Function Exists(key As String) As Boolean
            Return Find(key) IsNot Nothing
        End Function
        Public Function Contains(key As String) As Boolean
            Return Exists(key)
        End Function
        Friend Function Find(key As String) As UltraGridColumn
            Return _cols.Find(Function(c) String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase))
        End Function
        Default Public ReadOnly Property Item(index As Integer) As UltraGridColumn
            Get
                Return _cols(index)
            End Get
        End Property
        Default Public ReadOnly Property Item(key As String) As UltraGridColumn
            Get
                Dim c As UltraGridColumn = Find(key)
                If c Is Nothing Then Throw New ArgumentException("Key not found: " & key, NameOf(key))
                Return c
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return _cols.Count
            End Get
        End Property
        Public ReadOnly Property All As Object()
            Get
                Return _cols.ToArray()
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _cols.ToList().GetEnumerator()
        End Function
    End Class

    ''' <summary>A column: its header, width, visibility, edit rules and format, applied to the grid's view.</summary>
    Public Class UltraGridColumn
        Private _hidden As Boolean, _width As Integer, _activation As Activation = Activation.AllowEdit
        Private _format As String, _style As ColumnStyle, _valueList As Object
        Private _sort As SortIndicator
        Private _nullText As String
        Private ReadOnly _cellAppearance As AppearanceSlot

        Public Sub New(key As String)
            Me.Key = key
            Header = New HeaderBase(Me)
            _cellAppearance = New AppearanceSlot(AddressOf Apply)
        End Sub
        Public Sub New(key As String, index As Integer, valueList As Object, id As Integer, sortIndicator As Object, autoSize As Object)
            Me.New(key)
            GroupID = id
        End Sub
        Public Sub New(key As String, index As Integer, valueList As Object, id As Integer, position As Integer, level As Integer)
            Me.New(key)
            GroupID = id
            GroupPosition = position
        End Sub
        Public Sub New(key As String, index As Integer)
            Me.New(key)
        End Sub
        Public Sub New(key As String, index As Integer, valueList As Object, id As Integer, position As Integer, a As Integer, b As Integer, sortIndicator As SortIndicator, flag As Boolean)
            Me.New(key)
            _sort = sortIndicator
            GroupID = id
            GroupPosition = position
        End Sub
        ''' <summary>The designer's group of the column (0 none): a band with groups shows only its groups' columns.</summary>
        Friend GroupID As Integer
        ''' <summary>The column's place in its group, as the designer gives it.</summary>
        Friend GroupPosition As Integer

        Public Property Key As String
        Public Property Band As UltraGridBand
        Public ReadOnly Property Header As HeaderBase
        Friend Property View As DataGridViewColumn
        Friend Property IsBound As Boolean
        ''' <summary>Added for a field of the data source, not by the designer or the code.</summary>
        Friend Property FromData As Boolean

        Public ReadOnly Property Index As Integer
            Get
                Return If(Band Is Nothing, -1, Array.IndexOf(Band.Columns.All, Me))
            End Get
        End Property
        Public Property Hidden As Boolean
            Get
                Return _hidden
            End Get
            Set(value As Boolean)
                _hidden = value : Apply()
            End Set
        End Property
        Public Property Width As Integer
            Get
                Return If(View IsNot Nothing, View.Width, _width)
            End Get
            Set(value As Integer)
                _width = value : Apply()
            End Set
        End Property
        Public Property CellActivation As Activation
            Get
                Return _activation
            End Get
            Set(value As Activation)
                _activation = value : Apply()
            End Set
        End Property
        Public Property Format As String
            Get
                Return _format
            End Get
            Set(value As String)
                _format = value : Apply()
            End Set
        End Property
        Public Property NullText As String
            Get
                Return _nullText
            End Get
            Set(value As String)
                _nullText = value : Apply()
            End Set
        End Property
        Public Property Style As ColumnStyle
            Get
                Return _style
            End Get
            Set(value As ColumnStyle)
                _style = value : Band?.Grid?.RebuildColumn(Me)
            End Set
        End Property
        ''' <summary>The ValueList whose items a drop-down cell lists.</summary>
        Public Property ValueList As Object
            Get
                Return _valueList
            End Get
            Set(value As Object)
                _valueList = value : Band?.Grid?.RebuildColumn(Me)
            End Set
        End Property
        Public Property SortIndicator As SortIndicator
            Get
                Return _sort
            End Get
            Set(value As SortIndicator)
                _sort = value
                Band?.Grid?.SortBy(Me, value)
            End Set
        End Property
        Public Property CellAppearance As Appearance
            Get
                Return _cellAppearance.Value
            End Get
            Set(value As Appearance)
                _cellAppearance.Value = value
            End Set
        End Property
        Public Property DataType As Type = GetType(String)
        ''' <summary>
        ''' MaxWidth, TabStop, MaskInput, MaxLength and DefaultCellValue are only stored here, since
        ''' Apply and the grid never read them. As a result, the width is not capped, Tab still
        ''' stops on the column, input is neither masked nor limited in length, and new rows get no
        ''' default value. Infragistics enforces each of these settings.
        ''' </summary>
        Public Property MaxWidth As Integer
        Public Property MinWidth As Integer
        Public Property TabStop As Boolean = True
        Public Property ProportionalResize As Boolean
        Public Property MaskInput As String
        Public Property PromptChar As Char
        Public Property CellMultiLine As DefaultableBoolean
        Public Property DefaultCellValue As Object
        Public Property MaxLength As Integer
        ''' <summary>
        ''' A column's CellClickAction, ButtonDisplayStyle and CellDisplayStyle take no effect here,
        ''' because ApplyOverride uses only the layout override's CellClickAction. In Infragistics
        ''' the column's own settings take precedence.
        ''' </summary>
        Public Property CellClickAction As CellClickAction
        Public Property ButtonDisplayStyle As ButtonDisplayStyle
        Public Property CellButtonAppearance As Appearance = New Appearance()
        Public Property CellDisplayStyle As CellDisplayStyle
        Public Property LockedWidth As Boolean
        Public ReadOnly Property RowLayoutColumnInfo As New RowLayoutColumnInfo
        Public Property ShowInkButton As ShowInkButton
        Public Property AutoCompleteMode As Infragistics.Win.AutoCompleteMode
        Public Property AutoSizeEdit As DefaultableBoolean
        Public Property AutoSizeMode As ColumnAutoSizeMode
        Public Property EditorComponent As Object
        Public Property MaskDataMode As Integer
        Public Property MinValue As Object
        Public Property Nullable As Nullable
        Public Property UseEditorMaskSettings As Boolean
        Public Property VertScrollBar As Boolean
        ''' <summary>Compares two cells of this column when the grid sorts by it.</summary>
        Public Property SortComparer As IComparer

        ''' <summary>Fits the width to the widest cell.</summary>

        ''' <summary>Fits the width to the widest cell.</summary>
        Public Sub PerformAutoResize()
            If View?.DataGridView IsNot Nothing Then View.DataGridView.AutoResizeColumn(View.Index)
        End Sub

        ''' <summary>Writes the column's settings onto its view column.</summary>
        Friend Sub Apply()
            Dim v As DataGridViewColumn = View
            If v Is Nothing Then Return
            v.HeaderText = Header.Caption
            v.Visible = Not _hidden AndAlso (Band Is Nothing OrElse Band.Groups.Count = 0 OrElse Band.Groups.All.Cast(Of UltraGridGroup).Any(Function(g) g.ID = GroupID))
            ' The view refuses a width under its minimum, which Infragistics takes.
            If MinWidth > 0 Then v.MinimumWidth = Math.Max(2, Math.Min(MinWidth, 65535))
            If _width > 0 OrElse v.Width < v.MinimumWidth Then v.Width = Math.Max(_width, v.MinimumWidth)
            Dim grid As UltraGrid = TryCast(v.DataGridView, UltraGrid)
            v.ReadOnly = (_activation <> Activation.AllowEdit) OrElse (grid IsNot Nothing AndAlso grid.AllowUpdate = DefaultableBoolean.False AndAlso _style <> ColumnStyle.Button)
            If _format IsNot Nothing Then v.DefaultCellStyle.Format = _format
            If _nullText IsNot Nothing Then v.DefaultCellStyle.NullValue = _nullText
            If _cellAppearance.IsSet Then
                Dim a As Appearance = CellAppearance
                If Not a.BackColor.IsEmpty Then v.DefaultCellStyle.BackColor = a.BackColor
                If Not a.ForeColor.IsEmpty Then v.DefaultCellStyle.ForeColor = a.ForeColor
                If a.TextHAlign <> HAlign.Default Then v.DefaultCellStyle.Alignment = CType(a.Alignment, DataGridViewContentAlignment)
            End If
            If _activation = Activation.Disabled Then v.DefaultCellStyle.ForeColor = SystemColors.GrayText
            If Band IsNot Nothing AndAlso Band.Groups.Count > 0 Then
                grid?.OrderGroupColumns(Band)
            ElseIf Header.VisiblePosition >= 0 AndAlso grid IsNot Nothing AndAlso grid.Columns.Count > 0 Then
                v.DisplayIndex = Math.Min(Header.VisiblePosition, grid.Columns.Count - 1)
            End If
            grid?.FitHeaderHeight()
        End Sub
    End Class
#End Region

#Region "Rows and cells"
    ''' <summary>A row of the grid, standing for one item of the bound list.</summary>
    Public Class UltraGridRow
        Private ReadOnly _grid As UltraGrid
        Friend ReadOnly View As DataGridViewRow
        Private _cells As CellsCollection
        Private ReadOnly _appearance As AppearanceSlot
        Private ReadOnly _cellAppearance As AppearanceSlot

        Friend Sub New(grid As UltraGrid, view As DataGridViewRow)
            _grid = grid
            Me.View = view
            _appearance = New AppearanceSlot(AddressOf ApplyLook)
            _cellAppearance = New AppearanceSlot(AddressOf ApplyLook)
        End Sub
        Public ReadOnly Property Cells As CellsCollection
            Get
                If _cells Is Nothing Then _cells = New CellsCollection(Me)
                Return _cells
            End Get
        End Property
        Friend ReadOnly Property Grid As UltraGrid
            Get
                Return _grid
            End Get
        End Property
        ''' <summary>
        ''' Every row in this stub reports the first band. Infragistics returns the row's own band,
        ''' which for a child row is a child band.
        ''' </summary>
        Public ReadOnly Property Band As UltraGridBand
            Get
                Return _grid.DisplayLayout.Bands(0)
            End Get
        End Property
        Public ReadOnly Property Index As Integer
            Get
                Return View.Index
            End Get
        End Property
        ''' <summary>The item of the bound list this row shows.</summary>
        Public ReadOnly Property ListObject As Object
            Get
                Return View.DataBoundItem
            End Get
        End Property
        Public Property Hidden As Boolean
            Get
                Return Not View.Visible
            End Get
            Set(value As Boolean)
                _grid.SetRowHidden(View, value)
            End Set
        End Property
        Public Property Selected As Boolean
            Get
                Return View.Selected
            End Get
            Set(value As Boolean)
                View.Selected = value
            End Set
        End Property
        Public Property Appearance As Appearance
            Get
                Return _appearance.Value
            End Get
            Set(value As Appearance)
                _appearance.Value = value
            End Set
        End Property
        Public Property CellAppearance As Appearance
            Get
                Return _cellAppearance.Value
            End Get
            Set(value As Appearance)
                _cellAppearance.Value = value
            End Set
        End Property
        Private Sub ApplyLook()
            Dim style As DataGridViewCellStyle = View.DefaultCellStyle
            For Each a In {Appearance, CellAppearance}
                If Not a.BackColor.IsEmpty Then style.BackColor = a.BackColor
                If Not a.ForeColor.IsEmpty Then style.ForeColor = a.ForeColor
                If a.FontData.Bold <> DefaultableBoolean.Default Then style.Font = a.FontData.Apply(If(style.Font, _grid.Font))
            Next
        End Sub

        Public Sub Activate()
            _grid.ActiveRow = Me
        End Sub
        ''' <summary>Removes the row's item from the bound list (asks first when confirm is given).</summary>
        Public Function Delete(Optional displayPrompt As Boolean = True) As Boolean
            If displayPrompt AndAlso MessageBox.Show("Delete the selected row?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Return False
            If View.IsNewRow Then Return False
            _grid.BaseRows.Remove(View)
            Return True
        End Function
        Public Sub Refresh(Optional action As RefreshRow = RefreshRow.RefreshDisplay)
            If action = RefreshRow.FireInitializeRow OrElse action = RefreshRow.ReloadData Then _grid.FireInitializeRow(Me, True)
            _grid.InvalidateRow(View.Index)
        End Sub
        Public Function GetCellValue(column As UltraGridColumn) As Object
            Return Cells(column.Key).Value
        End Function
        Public Function GetCellText(column As UltraGridColumn) As String
            Return Cells(column.Key).Text
        End Function
    End Class

    Public Class CellsCollection
        Implements IEnumerable
        Private ReadOnly _row As UltraGridRow
        Private ReadOnly _cells As New Dictionary(Of String, UltraGridCell)(StringComparer.OrdinalIgnoreCase)
        Friend Sub New(row As UltraGridRow)
            _row = row
        End Sub
        Default Public ReadOnly Property Item(key As String) As UltraGridCell
            Get
                Dim c As UltraGridCell = Nothing
                If Not _cells.TryGetValue(key, c) Then
                    Dim col As UltraGridColumn = _row.Grid.DisplayLayout.Bands(0).Columns(key)
                    c = New UltraGridCell(_row, col)
                    _cells(key) = c
                End If
                Return c
            End Get
        End Property
        Default Public ReadOnly Property Item(index As Integer) As UltraGridCell
            Get
                Return Item(_row.Grid.DisplayLayout.Bands(0).Columns(index).Key)
            End Get
        End Property
        Default Public ReadOnly Property Item(column As UltraGridColumn) As UltraGridCell
            Get
                Return Item(column.Key)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return _row.Grid.DisplayLayout.Bands(0).Columns.Count
            End Get
        End Property
        Public Function GetEnumerator() As CellEnumerator
            Dim list As New List(Of UltraGridCell)
            For i As Integer = 0 To Count - 1
                list.Add(Item(i))
            Next
            Return New CellEnumerator(list)
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class CellEnumerator
        Implements IEnumerator
        Private ReadOnly _list As List(Of UltraGridCell)
        Private _i As Integer = -1
        Friend Sub New(list As List(Of UltraGridCell))
            _list = list
        End Sub
        Public ReadOnly Property Current As UltraGridCell
            Get
                Return _list(_i)
            End Get
        End Property
        Private ReadOnly Property Current1 As Object Implements IEnumerator.Current
            Get
                Return Current
            End Get
        End Property
        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            _i += 1
            Return _i < _list.Count
        End Function
        Public Sub Reset() Implements IEnumerator.Reset
            _i = -1
        End Sub
    End Class

    ''' <summary>A cell: the value of one column in one row.</summary>
    Public Class UltraGridCell
        Private ReadOnly _row As UltraGridRow
        Private ReadOnly _column As UltraGridColumn
        Private ReadOnly _appearance As AppearanceSlot
        Private _hidden As Boolean
        Friend Property OriginalValueStore As Object

        Friend Sub New(row As UltraGridRow, column As UltraGridColumn)
            _row = row
            _column = column
            _appearance = New AppearanceSlot(AddressOf ApplyLook)
        End Sub
        Public ReadOnly Property Row As UltraGridRow
            Get
                Return _row
            End Get
        End Property
        Public ReadOnly Property Column As UltraGridColumn
            Get
                Return _column
            End Get
        End Property
        Friend ReadOnly Property View As DataGridViewCell
            Get
                If _column.View Is Nothing OrElse _column.View.DataGridView Is Nothing Then Return Nothing
                Return _row.View.Cells(_column.View.Index)
            End Get
        End Property
        ''' <summary>The cell's value; setting it writes to the bound item and raises the update events.</summary>
        Public Property Value As Object
            Get
                Dim v As DataGridViewCell = View
                If v Is Nothing Then Return OriginalValueStore
                If v.IsInEditMode AndAlso _row.Grid.IsCurrentCellDirty Then Return v.EditedFormattedValue
                Return v.Value
            End Get
            Set(value As Object)
                _row.Grid.SetCellValue(Me, value)
            End Set
        End Property
        Public ReadOnly Property OriginalValue As Object
            Get
                Dim v As DataGridViewCell = View
                If v Is Nothing Then Return OriginalValueStore
                Return v.Value
            End Get
        End Property
        ''' <summary>
        ''' storeInUndo is ignored here: the value is set as through Value, and no change is
        ''' recorded. Infragistics records the change so that a later undo can revert it.
        ''' </summary>
        Public Sub SetValue(value As Object, storeInUndo As Boolean)
            Me.Value = value
        End Sub
        ''' <summary>The text the cell shows.</summary>
        Public ReadOnly Property Text As String
            Get
                Dim v As DataGridViewCell = View
                If v Is Nothing Then Return If(OriginalValueStore?.ToString(), "")
                If v.IsInEditMode Then Return If(v.EditedFormattedValue?.ToString(), "")
                Return If(v.FormattedValue?.ToString(), "")
            End Get
        End Property
        ''' <summary>
        ''' Hiding a cell here only paints its text in the background colour, so the cell can still
        ''' be made current and edited. Infragistics does not show a hidden cell at all.
        ''' </summary>
        Public Property Hidden As Boolean
            Get
                Return _hidden
            End Get
            Set(value As Boolean)
                _hidden = value
                Dim v As DataGridViewCell = View
                If v IsNot Nothing Then v.Style.ForeColor = If(value, v.InheritedStyle.BackColor, Color.Empty)
            End Set
        End Property
        Public Property Appearance As Appearance
            Get
                Return _appearance.Value
            End Get
            Set(value As Appearance)
                _appearance.Value = value
            End Set
        End Property
        Public Property ValueList As Object
        Public ReadOnly Property ValueListResolved As Object
            Get
                Return If(ValueList, _column.ValueList)
            End Get
        End Property
        Public ReadOnly Property IsInEditMode As Boolean
            Get
                Dim v As DataGridViewCell = View
                Return v IsNot Nothing AndAlso v.IsInEditMode
            End Get
        End Property
        Public ReadOnly Property IsActiveCell As Boolean
            Get
                Dim v As DataGridViewCell = View
                Return v IsNot Nothing AndAlso v Is _row.Grid.CurrentCell
            End Get
        End Property
        Public Property SelStart As Integer
            Get
                Dim tb As TextBox = TryCast(_row.Grid.EditingControl, TextBox)
                Return If(tb Is Nothing, 0, tb.SelectionStart)
            End Get
            Set(value As Integer)
                Dim tb As TextBox = TryCast(_row.Grid.EditingControl, TextBox)
                If tb IsNot Nothing Then tb.SelectionStart = Math.Min(value, tb.TextLength)
            End Set
        End Property
        Public Property SelLength As Integer
            Get
                Dim tb As TextBox = TryCast(_row.Grid.EditingControl, TextBox)
                Return If(tb Is Nothing, 0, tb.SelectionLength)
            End Get
            Set(value As Integer)
                Dim tb As TextBox = TryCast(_row.Grid.EditingControl, TextBox)
                If tb IsNot Nothing Then tb.SelectionLength = Math.Max(0, Math.Min(value, tb.TextLength - tb.SelectionStart))
            End Set
        End Property
        Public Sub Activate()
            Dim v As DataGridViewCell = View
            If v IsNot Nothing AndAlso v.Visible Then _row.Grid.CurrentCell = v
        End Sub
        ''' <summary>Drops the pending edit and puts back the value the cell had.</summary>
        Public Sub CancelUpdate()
            _row.Grid.CancelEdit()
            _row.Grid.RefreshEdit()
        End Sub
        Public Function GetUIElement(Optional rowRegion As Object = Nothing, Optional colRegion As Object = Nothing) As CellUIElement
            Dim v As DataGridViewCell = View
            If v Is Nothing Then Return Nothing
            Return New CellUIElement(_row.Grid, _row.Grid.GetCellDisplayRectangle(v.ColumnIndex, v.RowIndex, True), Me)
        End Function
        Private Sub ApplyLook()
            Dim v As DataGridViewCell = View
            If v Is Nothing Then Return
            Dim a As Appearance = Appearance
            If Not a.BackColor.IsEmpty Then v.Style.BackColor = a.BackColor
            If Not a.ForeColor.IsEmpty Then v.Style.ForeColor = a.ForeColor
            If a.FontData.Bold <> DefaultableBoolean.Default Then v.Style.Font = a.FontData.Apply(v.InheritedStyle.Font)
        End Sub
    End Class

    ''' <summary>The rows of the grid, in the order shown.</summary>
    Public Class RowsCollection
        Implements IEnumerable
        Private ReadOnly _grid As UltraGrid
        Friend Sub New(grid As UltraGrid)
            _grid = grid
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As UltraGridRow
            Get
                If index < 0 OrElse index >= Count Then Throw New ArgumentOutOfRangeException(NameOf(index))
                Return _grid.WrapRow(_grid.BaseRows(index))
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Dim n As Integer = _grid.BaseRows.Count
                Return If(n > 0 AndAlso _grid.BaseRows(n - 1).IsNewRow, n - 1, n)
            End Get
        End Property
        Public ReadOnly Property VisibleRowCount As Integer
            Get
                Dim n As Integer = 0
                For i As Integer = 0 To Count - 1
                    If _grid.BaseRows(i).Visible Then n += 1
                Next
                Return n
            End Get
        End Property
        Public ReadOnly Property Band As UltraGridBand
            Get
                Return _grid.DisplayLayout.Bands(0)
            End Get
        End Property
        ''' <summary>Re-reads the bound list (ReloadData), and raises InitializeRow again for every row (both, as a row's Refresh does).</summary>
        Public Sub Refresh(action As RefreshRow)
            If action = RefreshRow.ReloadData Then _grid.ReloadData()
            If action = RefreshRow.ReloadData OrElse action = RefreshRow.FireInitializeRow Then
                For i As Integer = 0 To Count - 1
                    _grid.FireInitializeRow(Item(i), True)
                Next
            Else
                _grid.Invalidate()
            End If
        End Sub
        Public Function GetEnumerator() As RowEnumerator
            Dim list As New List(Of UltraGridRow)
            For i As Integer = 0 To Count - 1
                list.Add(Item(i))
            Next
            Return New RowEnumerator(list)
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class RowEnumerator
        Implements IEnumerator
        Private ReadOnly _list As List(Of UltraGridRow)
        Private _i As Integer = -1
        Friend Sub New(list As List(Of UltraGridRow))
            _list = list
        End Sub
        Public ReadOnly Property Current As UltraGridRow
            Get
                Return _list(_i)
            End Get
        End Property
        Private ReadOnly Property Current1 As Object Implements IEnumerator.Current
            Get
                Return Current
            End Get
        End Property
        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            _i += 1
            Return _i < _list.Count
        End Function
        Public Sub Reset() Implements IEnumerator.Reset
            _i = -1
        End Sub
    End Class

    ''' <summary>The selected rows, in grid order.</summary>
    Public Class SelectedRowsCollection
        Implements IEnumerable
        Private ReadOnly _grid As UltraGrid
        Friend Sub New(grid As UltraGrid)
            _grid = grid
        End Sub
        Private Function List() As List(Of UltraGridRow)
            Dim result As New List(Of UltraGridRow)
            For Each r As DataGridViewRow In _grid.SelectedRows
                If Not r.IsNewRow Then result.Add(_grid.WrapRow(r))
            Next
            result.Sort(Function(a, b) a.Index.CompareTo(b.Index))
            Return result
        End Function
        Public ReadOnly Property Count As Integer
            Get
                Return List().Count
            End Get
        End Property
        Default Public ReadOnly Property Item(index As Integer) As UltraGridRow
            Get
                Return List()(index)
            End Get
        End Property
        Public Sub Clear()
            _grid.ClearingSelection = True
            _grid.ClearSelection()
            _grid.ClearingSelection = False
        End Sub
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List().GetEnumerator()
        End Function
    End Class

    ''' <summary>
    ''' This stub holds only the selected rows, whereas the Infragistics Selected object also lists
    ''' the selected cells and columns.
    ''' </summary>
    Public Class Selected
        Friend Sub New(grid As UltraGrid)
            Rows = New SelectedRowsCollection(grid)
        End Sub
        Public ReadOnly Property Rows As SelectedRowsCollection
    End Class
#End Region

    ''' <summary>A data grid: binds a DataTable, DataView or list, shows its rows and raises the row and cell events.</summary>
    Public Class UltraGrid
        Inherits DataGridView
        Implements ISupportInitialize

        Private _source As Object, _member As String = ""
        Private _binding As Boolean
        Private _updating As Integer
        Private ReadOnly _rowWrappers As New Dictionary(Of DataGridViewRow, UltraGridRow)
        Private _lastRowIndex As Integer = -1
        Private _lastElement As UIElement
        Private _editStartValue As Object

        Public Event InitializeLayout As EventHandler(Of InitializeLayoutEventArgs)
        Public Event InitializeRow As EventHandler(Of InitializeRowEventArgs)
        Public Event AfterCellUpdate As EventHandler(Of CellEventArgs)
        Public Event BeforeCellUpdate As EventHandler(Of BeforeCellUpdateEventArgs)
        Public Event CellChange As EventHandler(Of CellEventArgs)
        Public Event CellListSelect As EventHandler(Of CellEventArgs)
        Public Event ClickCellButton As EventHandler(Of CellEventArgs)
        Public Event AfterSelectChange As EventHandler(Of AfterSelectChangeEventArgs)
        Public Event BeforeEnterEditMode As CancelEventHandler
        Public Event AfterEnterEditMode As EventHandler
        Public Event BeforeExitEditMode As EventHandler(Of BeforeExitEditModeEventArgs)
        Public Event AfterExitEditMode As EventHandler
        ''' <summary>
        ''' Declared but never raised in this stub. Infragistics raises it before the active cell
        ''' changes, and a handler can cancel the move.
        ''' </summary>
        Public Event BeforeCellDeactivate As CancelEventHandler
        Public Event AfterRowActivate As EventHandler
        Public Event DoubleClickRow As EventHandler(Of DoubleClickRowEventArgs)
        Public Event AfterSortChange As EventHandler(Of BandEventArgs)
        Public Event CellDataError As EventHandler(Of CellDataErrorEventArgs)
        Public Shadows Event [Error] As EventHandler(Of ErrorEventArgs)
        Public Event MouseEnterElement As UIElementEventHandler
        Public Event MouseLeaveElement As UIElementEventHandler
        Public Event AfterRowRegionScroll As EventHandler(Of RowScrollRegionEventArgs)
        Public Event AfterColRegionScroll As EventHandler(Of ColScrollRegionEventArgs)
        Public Event AfterRowRegionSize As EventHandler(Of RowScrollRegionEventArgs)
        Public Event AfterColRegionSize As EventHandler(Of ColScrollRegionEventArgs)
        Public Event AfterRowResize As EventHandler(Of RowEventArgs)
        Public Event AfterColPosChanged As EventHandler(Of AfterColPosChangedEventArgs)

        Public Sub New()
            DisplayLayout = New UltraGridLayout(Me)
            Rows = New RowsCollection(Me)
            Selected = New Selected(Me)
            ActiveRowScrollRegion = New RowScrollRegion(Me)
            ActiveColScrollRegion = New ColScrollRegion()
            AutoGenerateColumns = False
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            RowHeadersVisible = False
            SelectionMode = DataGridViewSelectionMode.FullRowSelect
            MultiSelect = False
            BackgroundColor = SystemColors.Window
        End Sub
        ''' <summary>A data source set while the designer initializes is bound at EndInit, once the designer's bands are in.</summary>
        Private _initializing As Boolean
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            ApplyOverride()
            RebindIfPending()
        End Sub

        Public ReadOnly Property DisplayLayout As UltraGridLayout
        Public Shadows ReadOnly Property Rows As RowsCollection
        Public ReadOnly Property Selected As Selected
        Public ReadOnly Property ActiveRowScrollRegion As RowScrollRegion
        Public ReadOnly Property ActiveColScrollRegion As ColScrollRegion
        Public Property UseOsThemes As DefaultableBoolean
        ''' <summary>
        ''' Only stored here, so edits reach the data source as the view commits them. Infragistics
        ''' uses UpdateMode to decide when changes are written to the data source.
        ''' </summary>
        Public Property UpdateMode As UpdateMode

        Friend ReadOnly Property BaseRows As DataGridViewRowCollection
            Get
                Return MyBase.Rows
            End Get
        End Property

        ''' <summary>The DataTable, DataView, DataSet, UltraDataSource or list the grid shows.</summary>
        Public Shadows Property DataSource As Object
            Get
                Return _source
            End Get
            Set(value As Object)
                _source = value
                _member = ""
                If _initializing Then
                    _rebindPending = True
                    Return
                End If
                DataBind()
            End Set
        End Property
        ''' <summary>
        ''' hideNewColumns is ignored, and every field of the source gets a column. With true,
        ''' Infragistics hides the columns the existing layout does not already have.
        ''' </summary>
        Public Sub SetDataBinding(dataSource As Object, dataMember As String, hideNewColumns As Boolean)
            _source = dataSource
            _member = If(dataMember, "")
            DataBind()
        End Sub

        ''' <summary>Binds the data source again: builds the columns, raises InitializeLayout, then InitializeRow for each row.</summary>
        Public Sub DataBind()
            _rebindPending = False
            _binding = True
            Try
                _rowWrappers.Clear()
                _pendingInit.Clear()
                If _boundList IsNot Nothing Then RemoveHandler _boundList.ListChanged, AddressOf BoundListChanged
                _boundList = Nothing
                MyBase.DataSource = Nothing
                Dim band As UltraGridBand = DisplayLayout.Bands(0)
                For Each col As UltraGridColumn In band.Columns
                    col.View = Nothing
                Next
                MyBase.Columns.Clear()
                If _source Is Nothing Then Return
                ' Columns: the designer's first (in its order), then those the data adds.
                Dim props As PropertyDescriptorCollection = ItemProperties(ResolveList(_source, _member))
                ' A new data source shows its own fields: those an earlier one added that it lacks go.
                band.Columns.RemoveAll(Function(c) c.FromData AndAlso props.Find(c.Key, True) Is Nothing)
                For Each p As PropertyDescriptor In props
                    If GetType(IList).IsAssignableFrom(p.PropertyType) AndAlso p.PropertyType IsNot GetType(Byte()) Then Continue For
                    Dim col As UltraGridColumn = band.Columns.Find(p.Name)
                    If col Is Nothing Then
                        col = New UltraGridColumn(p.Name) With {.FromData = True}
                        col.Band = band
                        band.Columns.AddWithoutView(col)
                    ElseIf col.FromData Then
                        ' A column an earlier source added stands in this source's fields' order.
                        band.Columns.RemoveAll(Function(c) c Is col)
                        band.Columns.AddWithoutView(col)
                    End If
                    col.DataType = If(System.Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType)
                    col.IsBound = True
                Next
                For Each col As UltraGridColumn In band.Columns
                    MyBase.Columns.Add(MakeViewColumn(col))
                Next
                Dim list As IList = ResolveList(_source, _member)
                If list Is Nothing Then
                    ' Not a list: nothing to show.
                ElseIf Not TypeOf list Is IBindingList Then
                    ' A plain list: shown through a view that can sort, as the grid sorts any source.
                    _boundList = New SortableListView(list)
                    MyBase.DataSource = _boundList
                Else
                    ' A data set without a member shows its first table, as the grid's first band. The
                    ' member is set after the source: Mono's view clears it when the source changes.
                    If _member = "" AndAlso TypeOf _source Is System.Data.DataSet Then _member = DirectCast(_source, System.Data.DataSet).Tables(0).TableName
                    MyBase.DataSource = _source
                    MyBase.DataMember = _member
                    _boundList = TryCast(list, IBindingList)
                End If
                If _boundList IsNot Nothing Then AddHandler _boundList.ListChanged, AddressOf BoundListChanged
            Finally
                _binding = False
            End Try
            RaiseEvent InitializeLayout(Me, New InitializeLayoutEventArgs(DisplayLayout))
            ApplyOverride()
            ' The view selects the row it makes current when it binds or sorts; Infragistics
            ' selects no row until one is clicked or set, and raises no AfterSelectChange for it.
            _binding = True
            Try
                For Each col As UltraGridColumn In DisplayLayout.Bands(0).Columns
                    If col.SortIndicator = SortIndicator.Ascending OrElse col.SortIndicator = SortIndicator.Descending Then SortBy(col, col.SortIndicator)
                Next
                ' Mono's view makes the first column by index current (and scrolls to it when the row changes); the grid starts on the first shown one.
                Dim first As DataGridViewColumn = ShownColumns().FirstOrDefault()
                If CurrentCell IsNot Nothing AndAlso first IsNot Nothing Then CurrentCell = MyBase.Rows(CurrentCell.RowIndex).Cells(first.Index)
                ClearSelection()
            Finally
                _binding = False
            End Try
            InitializeAllRows(False)
        End Sub

        Friend Sub ReloadData()
            If TypeOf _boundList Is SortableListView Then
                DirectCast(_boundList, SortableListView).Reload()
                Return
            End If
            Dim cm As CurrencyManager = TryCast(If(BindingContext IsNot Nothing AndAlso MyBase.DataSource IsNot Nothing, BindingContext(MyBase.DataSource, MyBase.DataMember), Nothing), CurrencyManager)
            If cm IsNot Nothing Then cm.Refresh() Else DataBind()
        End Sub

        Private Function MakeViewColumn(col As UltraGridColumn) As DataGridViewColumn
            Dim v As DataGridViewColumn
            Dim vl As ValueList = TryCast(col.ValueList, ValueList)
            If col.Style = ColumnStyle.Button Then
                v = New DataGridViewButtonColumn() With {.UseColumnTextForButtonValue = False}
            ElseIf col.Style = ColumnStyle.CheckBox OrElse col.DataType Is GetType(Boolean) Then
                v = New DataGridViewCheckBoxColumn()
            ElseIf vl IsNot Nothing Then
                Dim cb As New DataGridViewComboBoxColumn() With {.CellTemplate = New ValueListCell(), .DisplayMember = "DisplayText", .ValueMember = "DataValue", .DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing}
                For Each it As ValueListItem In vl.ValueListItems
                    cb.Items.Add(it)
                Next
                v = cb
            ElseIf col.DataType Is GetType(Byte()) OrElse GetType(Image).IsAssignableFrom(col.DataType) Then
                v = New DataGridViewImageColumn()
            Else
                v = New DataGridViewTextBoxColumn() With {.CellTemplate = New TextCell()}
            End If
            v.Name = col.Key
            If col.IsBound Then v.DataPropertyName = col.Key
            v.SortMode = DataGridViewColumnSortMode.Automatic
            col.View = v
            Return v
        End Function

        ''' <summary>A text cell left with its text unchanged keeps its value, as Infragistics commits no edit that changed nothing (Mono's view parses the shown text back, and a money format such as $0.00 is no Double).</summary>
        Private Class TextCell
            Inherits DataGridViewTextBoxCell
            Public Overrides Function ParseFormattedValue(formattedValue As Object, cellStyle As DataGridViewCellStyle, formattedValueTypeConverter As TypeConverter, valueTypeConverter As TypeConverter) As Object
                Dim editor As IDataGridViewEditingControl = TryCast(DataGridView?.EditingControl, IDataGridViewEditingControl)
                If IsInEditMode AndAlso editor IsNot Nothing AndAlso Not editor.EditingControlValueChanged Then Return Value
                Return MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter)
            End Function
        End Class

        ''' <summary>A value-list cell holds the DataValue of the item picked in its drop-down and shows the item's text (Mono's combo cell shows, selects and parses the text alone).</summary>
        Private Class ValueListCell
            Inherits DataGridViewComboBoxCell
            Public Overrides Function ParseFormattedValue(formattedValue As Object, cellStyle As DataGridViewCellStyle, formattedValueTypeConverter As TypeConverter, valueTypeConverter As TypeConverter) As Object
                Dim it As ValueListItem = Items.OfType(Of ValueListItem).FirstOrDefault(Function(i) Equals(i.DisplayText, formattedValue))
                ' The drop-down offers only the list's items: a text that is none (the list closed with no pick) leaves the value as it was.
                Return If(it Is Nothing, Value, it.DataValue)
            End Function
            Protected Overrides Function GetFormattedValue(value As Object, rowIndex As Integer, ByRef cellStyle As DataGridViewCellStyle, valueTypeConverter As TypeConverter, formattedValueTypeConverter As TypeConverter, context As DataGridViewDataErrorContexts) As Object
                Dim it As ValueListItem = Items.OfType(Of ValueListItem).FirstOrDefault(Function(i) ValueListItemsCollection.SameValue(i.DataValue, value))
                Return If(it Is Nothing, MyBase.GetFormattedValue(value, rowIndex, cellStyle, valueTypeConverter, formattedValueTypeConverter, context), it.DisplayText)
            End Function
            Public Overrides Sub InitializeEditingControl(rowIndex As Integer, initialFormattedValue As Object, dataGridViewCellStyle As DataGridViewCellStyle)
                MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
                Dim cb As ComboBox = DirectCast(DataGridView.EditingControl, ComboBox)
                cb.SelectedIndex = cb.FindStringExact(CStr(initialFormattedValue))
            End Sub
        End Class

        Friend Sub AddUnboundColumn(col As UltraGridColumn)
            If _binding OrElse MyBase.DataSource Is Nothing AndAlso MyBase.Columns.Count = 0 Then Return
            If col.View Is Nothing Then
                MyBase.Columns.Add(MakeViewColumn(col))
                col.Apply()
            End If
        End Sub
        ''' <summary>Replaces the view column when the column's style or value list changes its kind.</summary>
        Friend Sub RebuildColumn(col As UltraGridColumn)
            If col.View Is Nothing OrElse col.View.DataGridView IsNot Me Then Return
            Dim old As DataGridViewColumn = col.View
            Dim idx As Integer = old.Index
            Dim values As New List(Of Object)
            If Not col.IsBound Then
                For Each r As DataGridViewRow In MyBase.Rows
                    values.Add(r.Cells(idx).Value)
                Next
            End If
            Dim v As DataGridViewColumn = MakeViewColumn(col)
            _binding = True
            Try
                MyBase.Columns.RemoveAt(idx)
                MyBase.Columns.Insert(idx, v)
                For i As Integer = 0 To values.Count - 1
                    MyBase.Rows(i).Cells(idx).Value = values(i)
                Next
            Finally
                _binding = False
            End Try
            col.Apply()
        End Sub

        ''' <summary>The header row is as tall as the caption with the most lines (in the header's font), as Infragistics draws it; the view's own height holds one line.</summary>
        Friend Sub FitHeaderHeight()
            Dim lines As Integer = MyBase.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).Select(Function(c) If(c.HeaderText, "").Split({vbCrLf, vbLf}, StringSplitOptions.None).Length).DefaultIfEmpty(1).Max()
            Dim f As Font = If(ColumnHeadersDefaultCellStyle.Font, Font)
            ColumnHeadersHeight = If(lines > 1, lines * f.Height + 10, OneLineHeaderHeight)
        End Sub
        Private Const OneLineHeaderHeight As Integer = 23

        ''' <summary>A band with groups shows its groups' columns group by group, each column at its place in its group.</summary>
        Friend Sub OrderGroupColumns(band As UltraGridBand)
            Dim groups As List(Of UltraGridGroup) = band.Groups.All.Cast(Of UltraGridGroup)().ToList()
            ' The hidden columns go last: Mono's view counts their widths when it scrolls to a cell.
            Dim grouped As List(Of DataGridViewColumn) = band.Columns.Cast(Of UltraGridColumn)().Where(Function(c) c.View IsNot Nothing AndAlso c.View.DataGridView Is Me AndAlso c.View.Visible AndAlso groups.Any(Function(g) g.ID = c.GroupID)).OrderBy(Function(c) groups.FindIndex(Function(g) g.ID = c.GroupID)).ThenBy(Function(c) c.GroupPosition).Select(Function(c) c.View).ToList()
            Dim order As List(Of DataGridViewColumn) = grouped.Concat(MyBase.Columns.Cast(Of DataGridViewColumn)().Except(grouped).OrderBy(Function(v) v.DisplayIndex)).ToList()
            If Enumerable.Range(0, order.Count).All(Function(i) order(i).DisplayIndex = i) Then Return
            ' Mono's view sorts and renumbers all columns when one's display index is set (a tie falls either way): each column in turn is set past the last.
            For i As Integer = 0 To order.Count - 1
                order(i).DisplayIndex = order.Count + i
            Next
        End Sub

        Friend Sub SortBy(col As UltraGridColumn, indicator As SortIndicator)
            If col.View Is Nothing OrElse col.View.DataGridView IsNot Me Then Return
            If indicator = SortIndicator.Ascending OrElse indicator = SortIndicator.Descending Then
                Try
                    Sort(col.View, If(indicator = SortIndicator.Ascending, System.ComponentModel.ListSortDirection.Ascending, System.ComponentModel.ListSortDirection.Descending))
                Catch ex As InvalidOperationException
                    ' a plain list can't be sorted by the view
                End Try
            End If
        End Sub

        ''' <summary>The band's AllowUpdate where it sets one, else the layout's, as Infragistics takes them.</summary>
        Friend Function AllowUpdate() As DefaultableBoolean
            Return If(DisplayLayout.Bands(0).Override.AllowUpdate <> DefaultableBoolean.Default, DisplayLayout.Bands(0).Override.AllowUpdate, DisplayLayout.Override.AllowUpdate)
        End Function
        ''' <summary>Writes the layout's override onto the view.</summary>
        Friend Sub ApplyOverride()
            Dim o As UltraGridOverride = DisplayLayout.Override
            MyBase.ReadOnly = (AllowUpdate() = DefaultableBoolean.False)
            ' Only AllowAddNew.Yes turns on the view's new row here. The other add-new modes,
            ' which in Infragistics place a template add-row at the top or bottom, leave it off.
            AllowUserToAddRows = (o.AllowAddNew = AllowAddNew.Yes) AndAlso CanAddToSource()
            AllowUserToDeleteRows = (o.AllowDelete = DefaultableBoolean.True)
            ' Any row select type other than Extended gives single selection in this stub, so a
            ' user can still select one row when the setting is None. Infragistics allows no row
            ' selection in that case.
            MultiSelect = (o.SelectTypeRow = SelectType.Extended)
            If o.CellClickAction = CellClickAction.CellSelect OrElse o.CellClickAction = CellClickAction.Edit OrElse o.CellClickAction = CellClickAction.EditAndSelectText Then
                SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
                EditMode = DataGridViewEditMode.EditOnEnter
            Else
                SelectionMode = DataGridViewSelectionMode.FullRowSelect
                EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            End If
            RowHeadersVisible = (o.RowSelectors = DefaultableBoolean.True)
            Dim h As Appearance = o.HeaderAppearance
            If h IsNot Nothing AndAlso (Not h.BackColor.IsEmpty OrElse Not h.ForeColor.IsEmpty) Then
                EnableHeadersVisualStyles = False
                If h.BackColor.A > 0 Then ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(255, h.BackColor)
                If Not h.ForeColor.IsEmpty Then ColumnHeadersDefaultCellStyle.ForeColor = h.ForeColor
                ColumnHeadersDefaultCellStyle.Font = h.FontData.Apply(Font)
            End If
            Dim s As Appearance = o.SelectedRowAppearance
            If s IsNot Nothing AndAlso s.BackColor.A > 0 Then DefaultCellStyle.SelectionBackColor = Color.FromArgb(255, s.BackColor)
            If s IsNot Nothing AndAlso Not s.ForeColor.IsEmpty Then DefaultCellStyle.SelectionForeColor = s.ForeColor
            For Each a In {o.RowAppearance, o.CellAppearance}
                If a Is Nothing Then Continue For
                If a.BackColor.A > 0 Then DefaultCellStyle.BackColor = Color.FromArgb(255, a.BackColor)
                If Not a.ForeColor.IsEmpty Then DefaultCellStyle.ForeColor = a.ForeColor
            Next
            Dim alt As Appearance = o.RowAlternateAppearance
            If alt IsNot Nothing AndAlso alt.BackColor.A > 0 Then AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(255, alt.BackColor)
            For Each col As UltraGridColumn In DisplayLayout.Bands(0).Columns
                col.Apply()
            Next
        End Sub
        Private Function CanAddToSource() As Boolean
            Dim l As IList = ResolveList(_source, _member)
            Return l IsNot Nothing AndAlso Not l.IsFixedSize AndAlso Not l.IsReadOnly
        End Function

        ''' <summary>The list a data source stands for (a table's view, a data set's member table, the list itself).</summary>
        Friend Shared Function ResolveList(source As Object, member As String) As IList
            If TypeOf source Is System.Data.DataSet Then
                Dim ds As System.Data.DataSet = DirectCast(source, System.Data.DataSet)
                If String.IsNullOrEmpty(member) Then Return If(ds.Tables.Count > 0, ds.Tables(0).DefaultView, Nothing)
                Return ds.Tables(member.Split("."c)(0)).DefaultView
            End If
            If TypeOf source Is IListSource Then Return DirectCast(source, IListSource).GetList()
            Return TryCast(source, IList)
        End Function
        ''' <summary>The fields of the list's items.</summary>
        Friend Shared Function ItemProperties(list As IList) As PropertyDescriptorCollection
            If list Is Nothing Then Return PropertyDescriptorCollection.Empty
            If TypeOf list Is ITypedList Then Return DirectCast(list, ITypedList).GetItemProperties(Nothing)
            Dim t As Type = list.GetType()
            Dim itemType As Type = Nothing
            If t.IsArray Then itemType = t.GetElementType()
            For Each i As Type In t.GetInterfaces()
                If itemType Is Nothing AndAlso i.IsGenericType AndAlso i.GetGenericTypeDefinition() Is GetType(IList(Of )) Then itemType = i.GetGenericArguments()(0)
            Next
            If itemType Is Nothing OrElse itemType Is GetType(Object) Then
                Dim indexer As Reflection.PropertyInfo = t.GetProperty("Item", New Type() {GetType(Integer)})
                If indexer IsNot Nothing AndAlso indexer.PropertyType IsNot GetType(Object) Then itemType = indexer.PropertyType
            End If
            If (itemType Is Nothing OrElse itemType Is GetType(Object)) AndAlso list.Count > 0 AndAlso list(0) IsNot Nothing Then Return TypeDescriptor.GetProperties(list(0))
            If itemType Is Nothing Then Return PropertyDescriptorCollection.Empty
            Return TypeDescriptor.GetProperties(itemType)
        End Function

        Friend Function WrapRow(r As DataGridViewRow) As UltraGridRow
            Dim w As UltraGridRow = Nothing
            If Not _rowWrappers.TryGetValue(r, w) Then
                w = New UltraGridRow(Me, r)
                _rowWrappers(r) = w
            End If
            If _pendingInit.Remove(r) Then FireInitializeRow(w, False)
            Return w
        End Function
        ''' <summary>Rows bound between BeginUpdate and EndUpdate: as Infragistics, each gets InitializeRow once, when first read or at EndUpdate, so a bind repeated while updating raises it once.</summary>
        Private ReadOnly _pendingInit As New HashSet(Of DataGridViewRow)

        Friend Sub FireInitializeRow(row As UltraGridRow, reInitialize As Boolean)
            RaiseEvent InitializeRow(Me, New InitializeRowEventArgs(row, reInitialize))
        End Sub
        Private Sub InitializeAllRows(reInitialize As Boolean)
            For i As Integer = 0 To Rows.Count - 1
                If _updating > 0 AndAlso Not reInitialize Then _pendingInit.Add(MyBase.Rows(i)) Else FireInitializeRow(Rows(i), reInitialize)
            Next
        End Sub

        Protected Overrides Sub OnDataBindingComplete(e As DataGridViewBindingCompleteEventArgs)
            MyBase.OnDataBindingComplete(e)
            If _binding Then Return
            If e.ListChangedType = System.ComponentModel.ListChangedType.Reset Then
                Dim live As New HashSet(Of DataGridViewRow)(MyBase.Rows.Cast(Of DataGridViewRow)())
                For Each r In _rowWrappers.Keys.Where(Function(k) Not live.Contains(k)).ToList()
                    _rowWrappers.Remove(r)
                Next
                InitializeAllRows(True)
            End If
        End Sub
        ''' <summary>Rows added to or changed in the bound list get InitializeRow (once the view has them).</summary>
        Private Sub BoundListChanged(sender As Object, e As ListChangedEventArgs)
            If _binding Then Return
            Select Case e.ListChangedType
                Case ListChangedType.PropertyDescriptorAdded, ListChangedType.PropertyDescriptorDeleted, ListChangedType.PropertyDescriptorChanged
                    ' The source's columns changed (a data source filled after it was bound): bind again once.
                    If _rebindPending Then Return
                    _rebindPending = True
                    If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf RebindIfPending))
                Case ListChangedType.ItemAdded, ListChangedType.ItemChanged
                    If e.NewIndex >= 0 AndAlso e.NewIndex < MyBase.Rows.Count AndAlso Not MyBase.Rows(e.NewIndex).IsNewRow Then
                        FireInitializeRow(WrapRow(MyBase.Rows(e.NewIndex)), e.ListChangedType = ListChangedType.ItemChanged)
                    End If
            End Select
        End Sub
        Private _boundList As IBindingList
        Private _rebindPending As Boolean
        Private Sub RebindIfPending()
            If Not _rebindPending Then Return
            _rebindPending = False
            DataBind()
        End Sub
        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            RebindIfPending()
        End Sub

        ''' <summary>The view clears its selection as it is disposed: no AfterSelectChange for that.</summary>
        Protected Overrides Sub Dispose(disposing As Boolean)
            _binding = True
            MyBase.Dispose(disposing)
        End Sub

        Private _hidingCurrentRow As Boolean
        Public Overrides Property BindingContext As BindingContext
            Get
                If _hidingCurrentRow Then Return Nothing
                Return MyBase.BindingContext
            End Get
            Set(value As BindingContext)
                MyBase.BindingContext = value
            End Set
        End Property

        ''' <summary>Hides or shows a row; the current row is moved off first, as the view requires.</summary>
        Friend Sub SetRowHidden(r As DataGridViewRow, hidden As Boolean)
            If r.Visible = Not hidden Then Return
            If Not hidden Then
                r.Visible = True
                Return
            End If
            If CurrentCell IsNot Nothing AndAlso CurrentCell.RowIndex = r.Index Then CurrentCell = Nothing
            Dim cm As CurrencyManager = Nothing
            If MyBase.DataSource IsNot Nothing AndAlso BindingContext IsNot Nothing Then cm = TryCast(BindingContext(MyBase.DataSource, MyBase.DataMember), CurrencyManager)
            If cm IsNot Nothing AndAlso cm.Position = r.Index Then
                ' The bound position may not sit on a hidden row: move it to another shown row, or hold the binding while hiding.
                Dim other As Integer = -1
                For k As Integer = 0 To MyBase.Rows.Count - 1
                    If k <> r.Index AndAlso MyBase.Rows(k).Visible AndAlso Not MyBase.Rows(k).IsNewRow Then other = k : Exit For
                Next
                If other >= 0 Then
                    cm.Position = other
                    If CurrentCell IsNot Nothing AndAlso CurrentCell.RowIndex = r.Index Then CurrentCell = Nothing
                    r.Visible = False
                Else
                    ' No other row is shown: the view refuses to hide the row its binding's
                    ' position is on, and reads that position through BindingContext, which is
                    ' Nothing while the row is hidden.
                    _hidingCurrentRow = True
                    Try
                        r.Visible = False
                    Finally
                        _hidingCurrentRow = False
                    End Try
                End If
            Else
                r.Visible = False
            End If
        End Sub

        ''' <summary>Sets a cell's value, raising BeforeCellUpdate (which may cancel) and AfterCellUpdate.</summary>
        Friend Sub SetCellValue(cell As UltraGridCell, value As Object)
            Dim v As DataGridViewCell = cell.View
            If v Is Nothing Then
                cell.OriginalValueStore = value
                Return
            End If
            ' A value of another type (a number given as text, an enum member's name) is converted to the column's type, as the grid's editors do.
            Dim bound As PropertyDescriptor = If(v.OwningRow.DataBoundItem Is Nothing OrElse v.OwningColumn Is Nothing OrElse v.OwningColumn.DataPropertyName = "", Nothing, TypeDescriptor.GetProperties(v.OwningRow.DataBoundItem).Find(v.OwningColumn.DataPropertyName, True))
            Dim t As Type = If(bound IsNot Nothing, bound.PropertyType, v.ValueType)
            If t IsNot Nothing Then t = If(System.Nullable.GetUnderlyingType(t), t)
            If t IsNot Nothing AndAlso Not t.IsEnum AndAlso GetType(IConvertible).IsAssignableFrom(t) AndAlso TypeOf value Is IConvertible AndAlso Not TypeOf value Is DBNull AndAlso Not t.IsInstanceOfType(value) Then value = Convert.ChangeType(value, t)
            If t IsNot Nothing AndAlso t.IsEnum AndAlso TypeOf value Is String Then value = [Enum].Parse(t, CStr(value))
            Dim e As New BeforeCellUpdateEventArgs(cell, value)
            RaiseEvent BeforeCellUpdate(Me, e)
            If e.Cancel Then Return
            _settingValue = True
            Try
                If v.IsInEditMode Then CancelEdit() : EndEdit()
                ' Nothing given to a list object's property is passed as Nothing (a value type's default), to a table's field as DBNull.
                v.Value = If(value Is Nothing AndAlso (bound Is Nothing OrElse TypeOf v.OwningRow.DataBoundItem Is System.Data.DataRowView), DBNull.Value, value)
            Finally
                _settingValue = False
            End Try
            ' As the grid's events, AfterCellUpdate does not fire again from within its handler.
            If _inAfterCellUpdate Then Return
            _inAfterCellUpdate = True
            Try
                RaiseEvent AfterCellUpdate(Me, New CellEventArgs(cell))
            Finally
                _inAfterCellUpdate = False
            End Try
        End Sub
        Private _settingValue As Boolean, _inAfterCellUpdate As Boolean

        Friend Function CellAt(rowIndex As Integer, columnIndex As Integer) As UltraGridCell
            If rowIndex < 0 OrElse columnIndex < 0 OrElse rowIndex >= MyBase.Rows.Count Then Return Nothing
            Dim key As String = MyBase.Columns(columnIndex).Name
            Dim row As UltraGridRow = WrapRow(MyBase.Rows(rowIndex))
            If Not DisplayLayout.Bands(0).Columns.Exists(key) Then Return Nothing
            Return row.Cells(key)
        End Function

        ''' <summary>The row holding the current cell.</summary>
        Public Property ActiveRow As UltraGridRow
            Get
                If CurrentCell Is Nothing OrElse CurrentCell.RowIndex < 0 OrElse MyBase.Rows(CurrentCell.RowIndex).IsNewRow Then Return Nothing
                Return WrapRow(MyBase.Rows(CurrentCell.RowIndex))
            End Get
            Set(value As UltraGridRow)
                If value Is Nothing Then
                    CurrentCell = Nothing
                    Return
                End If
                For Each c As DataGridViewCell In value.View.Cells
                    If c.Visible Then
                        CurrentCell = c
                        If SelectionMode = DataGridViewSelectionMode.FullRowSelect Then value.View.Selected = True
                        Return
                    End If
                Next
            End Set
        End Property
        Public Property ActiveCell As UltraGridCell
            Get
                If CurrentCell Is Nothing Then Return Nothing
                Return CellAt(CurrentCell.RowIndex, CurrentCell.ColumnIndex)
            End Get
            Set(value As UltraGridCell)
                If value Is Nothing Then CurrentCell = Nothing Else value.Activate()
            End Set
        End Property
        Public Function GetRow(which As ChildRow) As UltraGridRow
            If Rows.Count = 0 Then Return Nothing
            Return If(which = ChildRow.Last, Rows(Rows.Count - 1), Rows(0))
        End Function

        Public Sub BeginUpdate()
            _updating += 1
            SuspendLayout()
        End Sub
        Public Sub EndUpdate()
            If _updating > 0 Then _updating -= 1
            ResumeLayout()
            If _updating > 0 Then Return
            Dim pending As List(Of DataGridViewRow) = MyBase.Rows.Cast(Of DataGridViewRow).Where(AddressOf _pendingInit.Contains).ToList
            _pendingInit.Clear()
            For Each r As DataGridViewRow In pending
                FireInitializeRow(WrapRow(r), False)
            Next
            Invalidate()
        End Sub
        Public ReadOnly Property IsUpdating As Boolean
            Get
                Return _updating > 0
            End Get
        End Property
        ''' <summary>Commits the pending edit to the bound item.</summary>
        Public Sub UpdateData()
            If IsCurrentCellDirty Then CommitEdit(DataGridViewDataErrorContexts.Commit)
            EndEdit()
            Dim cm As CurrencyManager = If(MyBase.DataSource IsNot Nothing AndAlso BindingContext IsNot Nothing, TryCast(BindingContext(MyBase.DataSource, MyBase.DataMember), CurrencyManager), Nothing)
            cm?.EndCurrentEdit()
        End Sub

        ''' <summary>Carries out a keyboard-style action on the active cell or row.</summary>
        Public Function PerformAction(action As UltraGridAction, shiftKeyDown As Boolean, ctlKeyDown As Boolean) As Boolean
            ' The shift and control flags are ignored here, so the action runs as if neither key
            ' were down. Infragistics acts as if those keys were held, for example extending the
            ' selection.
            Return PerformAction(action)
        End Function
        Public Function PerformAction(action As UltraGridAction) As Boolean
            Select Case action
                Case UltraGridAction.EnterEditMode
                    Return CurrentCell IsNot Nothing AndAlso BeginEdit(True)
                Case UltraGridAction.ExitEditMode
                    Return EndEdit()
                Case UltraGridAction.CommitRow
                    UpdateData()
                    Return True
                Case UltraGridAction.NextCellByTab, UltraGridAction.PrevCellByTab
                    Return MoveCell(If(action = UltraGridAction.NextCellByTab, 1, -1))
                Case UltraGridAction.AboveCell, UltraGridAction.BelowCell, UltraGridAction.PageUpCell, UltraGridAction.PageDownCell, UltraGridAction.NextRowPage, UltraGridAction.PrevRowPage
                    Dim stepRows As Integer = If(action = UltraGridAction.AboveCell, -1, If(action = UltraGridAction.BelowCell, 1, If(action = UltraGridAction.PageUpCell OrElse action = UltraGridAction.PrevRowPage, -Math.Max(1, DisplayedRowCount(False)), Math.Max(1, DisplayedRowCount(False)))))
                    Return MoveRow(stepRows)
                Case UltraGridAction.ToggleCellSel
                    If CurrentCell IsNot Nothing Then CurrentCell.Selected = Not CurrentCell.Selected
                    Return True
            End Select
            ' Any action not handled above does nothing in this stub and gives False, such as
            ' jumping to the first or last row or deleting rows. Infragistics carries these
            ' actions out.
            Return False
        End Function
        ''' <summary>The shown columns, in the order the grid shows them.</summary>
        Private Function ShownColumns() As List(Of DataGridViewColumn)
            Return MyBase.Columns.Cast(Of DataGridViewColumn)().Where(Function(x) x.Visible).OrderBy(Function(x) x.DisplayIndex).ToList()
        End Function
        Private Function MoveCell(direction As Integer) As Boolean
            If CurrentCell Is Nothing Then Return False
            Dim r As Integer = CurrentCell.RowIndex, c As Integer = CurrentCell.ColumnIndex
            Dim order As List(Of DataGridViewColumn) = ShownColumns()
            Dim pos As Integer = order.FindIndex(Function(x) x.Index = c)
            Do
                pos += direction
                If pos >= order.Count Then pos = 0 : r += 1
                If pos < 0 Then pos = order.Count - 1 : r -= 1
                If r < 0 OrElse r >= MyBase.Rows.Count Then Return False
            Loop Until MyBase.Rows(r).Visible
            ' An edit that can't be committed (its Data Error shown) keeps the cell, as Infragistics does.
            If Not EndEdit() Then Return True
            CurrentCell = MyBase.Rows(r).Cells(order(pos).Index)
            Return True
        End Function
        Private Function MoveRow(delta As Integer) As Boolean
            If CurrentCell Is Nothing Then Return False
            Dim r As Integer = CurrentCell.RowIndex, c As Integer = CurrentCell.ColumnIndex
            Dim target As Integer = r
            Dim stepOne As Integer = Math.Sign(delta), moved As Integer = 0
            Dim i As Integer = r
            While moved < Math.Abs(delta)
                i += stepOne
                If i < 0 OrElse i >= MyBase.Rows.Count Then Exit While
                If MyBase.Rows(i).Visible Then target = i : moved += 1
            End While
            If target = r Then Return False
            EndEdit()
            CurrentCell = MyBase.Rows(target).Cells(c)
            Return True
        End Function

        ''' <summary>The element (header, cell, row) under a point of the grid.</summary>
        Friend Function ElementAt(pt As Point) As UIElement
            Dim h As HitTestInfo = HitTest(pt.X, pt.Y)
            Select Case h.Type
                Case DataGridViewHitTestType.ColumnHeader
                    Dim col As UltraGridColumn = DisplayLayout.Bands(0).Columns.Find(MyBase.Columns(h.ColumnIndex).Name)
                    Return New HeaderUIElement(Me, GetCellDisplayRectangle(h.ColumnIndex, -1, True), col)
                Case DataGridViewHitTestType.Cell
                    Dim cell As UltraGridCell = CellAt(h.RowIndex, h.ColumnIndex)
                    Return New CellUIElement(Me, GetCellDisplayRectangle(h.ColumnIndex, h.RowIndex, True), cell)
                Case DataGridViewHitTestType.RowHeader
                    Return New RowUIElement(Me, GetRowDisplayRectangle(h.RowIndex, True), WrapRow(MyBase.Rows(h.RowIndex)))
                Case DataGridViewHitTestType.HorizontalScrollBar, DataGridViewHitTestType.VerticalScrollBar
                    Return New UltraWinScrollBar.ScrollBarUIElement(Me, ClientRectangle)
            End Select
            Return New UIElement(Me, ClientRectangle, Nothing)
        End Function

#Region "View events turned into grid events"
        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim el As UIElement = ElementAt(e.Location)
            If _lastElement Is Nothing OrElse _lastElement.GetType() IsNot el.GetType() OrElse _lastElement.RectInsideBorders <> el.RectInsideBorders Then
                If _lastElement IsNot Nothing Then RaiseEvent MouseLeaveElement(Me, New UIElementEventArgs(_lastElement))
                _lastElement = el
                RaiseEvent MouseEnterElement(Me, New UIElementEventArgs(el))
            End If
        End Sub
        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            If _lastElement IsNot Nothing Then
                RaiseEvent MouseLeaveElement(Me, New UIElementEventArgs(_lastElement))
                _lastElement = Nothing
            End If
        End Sub
        ''' <summary>A click gives the grid the focus when it lacks it, as Infragistics does (Mono's view takes it only while its form holds the focus, so after a message box a list cell clicked took no keys).</summary>
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            If Not ContainsFocus Then Focus()
            MyBase.OnMouseDown(e)
        End Sub
        Protected Overrides Sub OnCellBeginEdit(e As DataGridViewCellCancelEventArgs)
            Dim c As New CancelEventArgs()
            RaiseEvent BeforeEnterEditMode(Me, c)
            e.Cancel = c.Cancel
            If Not e.Cancel Then _editStartValue = MyBase.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            MyBase.OnCellBeginEdit(e)
        End Sub
        Protected Overrides Sub OnEditingControlShowing(e As DataGridViewEditingControlShowingEventArgs)
            MyBase.OnEditingControlShowing(e)
            RaiseEvent AfterEnterEditMode(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub OnCurrentCellDirtyStateChanged(e As EventArgs)
            MyBase.OnCurrentCellDirtyStateChanged(e)
            If CurrentCell Is Nothing OrElse Not IsCurrentCellDirty Then Return
            Dim cell As UltraGridCell = CellAt(CurrentCell.RowIndex, CurrentCell.ColumnIndex)
            If cell Is Nothing Then Return
            RaiseEvent CellChange(Me, New CellEventArgs(cell))
            If TypeOf CurrentCell Is DataGridViewComboBoxCell Then RaiseEvent CellListSelect(Me, New CellEventArgs(cell))
        End Sub
        Protected Overrides Sub OnCellValidating(e As DataGridViewCellValidatingEventArgs)
            MyBase.OnCellValidating(e)
            If e.Cancel OrElse Not IsCurrentCellInEditMode Then Return
            Dim x As New BeforeExitEditModeEventArgs()
            RaiseEvent BeforeExitEditMode(Me, x)
            If x.Cancel Then e.Cancel = True : Return
            ' Mono's view never marks the cell dirty: an edit whose text differs from the cell's is one.
            If Not IsCurrentCellDirty AndAlso Equals(CurrentCell.EditedFormattedValue, CurrentCell.FormattedValue) Then Return
            Dim cell As UltraGridCell = CellAt(e.RowIndex, e.ColumnIndex)
            If cell Is Nothing Then Return
            Dim b As New BeforeCellUpdateEventArgs(cell, e.FormattedValue)
            RaiseEvent BeforeCellUpdate(Me, b)
            If b.Cancel Then
                e.Cancel = True
                CancelEdit()
            End If
        End Sub
        Protected Overrides Sub OnCellEndEdit(e As DataGridViewCellEventArgs)
            MyBase.OnCellEndEdit(e)
            RaiseEvent AfterExitEditMode(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub OnCellValueChanged(e As DataGridViewCellEventArgs)
            MyBase.OnCellValueChanged(e)
            If _binding OrElse _settingValue OrElse e.RowIndex < 0 Then Return
            ' Mono's view sets the edited value again on each commit: one that leaves it as it was is no update.
            If IsCurrentCellInEditMode AndAlso CurrentCell.RowIndex = e.RowIndex AndAlso CurrentCell.ColumnIndex = e.ColumnIndex Then
                If Equals(CurrentCell.Value, _editStartValue) Then Return
                _editStartValue = CurrentCell.Value
            End If
            Dim cell As UltraGridCell = CellAt(e.RowIndex, e.ColumnIndex)
            If cell IsNot Nothing Then RaiseEvent AfterCellUpdate(Me, New CellEventArgs(cell))
        End Sub
        ''' <summary>A byte column whose value is no picture (a row version) shows an empty cell, and an enum value with no member its number, instead of failing the paint.</summary>
        Protected Overrides Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            If Not e.FormattingApplied AndAlso TypeOf e.Value Is Byte() AndAlso TypeOf MyBase.Columns(e.ColumnIndex) Is DataGridViewImageColumn Then
                Try
                    e.Value = Image.FromStream(New IO.MemoryStream(DirectCast(e.Value, Byte())))
                Catch ex As ArgumentException
                    e.Value = Nothing
                End Try
                e.FormattingApplied = True
            ElseIf Not e.FormattingApplied AndAlso e.Value IsNot Nothing AndAlso e.Value.GetType.IsEnum AndAlso Not [Enum].IsDefined(e.Value.GetType, e.Value) Then
                ' An enum value with no member of its own shows as its number instead of failing the paint.
                e.Value = e.Value.ToString
                e.FormattingApplied = True
            End If
        End Sub
        Protected Overrides Sub OnDataError(displayErrorDialogIfNoHandler As Boolean, e As DataGridViewDataErrorEventArgs)
            Dim focused As Boolean = ContainsFocus
            Dim d As New CellDataErrorEventArgs()
            RaiseEvent CellDataError(Me, d)
            e.ThrowException = False
            If d.RestoreOriginalValue Then CancelEdit()
            If d.RaiseErrorEvent Then
                Dim x As New ErrorEventArgs(e.Exception?.Message)
                RaiseEvent [Error](Me, x)
                If Not x.Cancel Then MessageBox.Show(x.ErrorText, "Data Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            ' The grid takes back the focus its closed editor had (Mono gives it to no control after the box), so the keys go on to it.
            If d.RestoreOriginalValue AndAlso focused Then Focus()
        End Sub
        Protected Overrides Sub OnCellContentClick(e As DataGridViewCellEventArgs)
            MyBase.OnCellContentClick(e)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            If TypeOf MyBase.Columns(e.ColumnIndex) Is DataGridViewButtonColumn Then
                Dim cell As UltraGridCell = CellAt(e.RowIndex, e.ColumnIndex)
                If cell IsNot Nothing Then RaiseEvent ClickCellButton(Me, New CellEventArgs(cell))
            ElseIf TypeOf MyBase.Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn AndAlso Not MyBase.Columns(e.ColumnIndex).ReadOnly Then
                ' Mono's view marks no cell dirty for a check box click, so its CellChange is raised here.
                Dim cell As UltraGridCell = If(IsCurrentCellDirty, Nothing, CellAt(e.RowIndex, e.ColumnIndex))
                If cell IsNot Nothing Then RaiseEvent CellChange(Me, New CellEventArgs(cell))
                CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        End Sub
        Protected Overrides Sub OnCellDoubleClick(e As DataGridViewCellEventArgs)
            MyBase.OnCellDoubleClick(e)
            If e.RowIndex >= 0 AndAlso e.RowIndex < MyBase.Rows.Count AndAlso Not MyBase.Rows(e.RowIndex).IsNewRow Then
                RaiseEvent DoubleClickRow(Me, New DoubleClickRowEventArgs(WrapRow(MyBase.Rows(e.RowIndex))))
            End If
        End Sub
        ''' <summary>True while the code clears the selection (Selected.Rows.Clear).</summary>
        Friend ClearingSelection As Boolean
        Protected Overrides Sub OnSelectionChanged(e As EventArgs)
            MyBase.OnSelectionChanged(e)
            ' The view empties the selection before it selects the row it makes current (a click,
            ' a key, ActiveRow); Infragistics raises AfterSelectChange once, for the new selection.
            If SelectionMode = DataGridViewSelectionMode.FullRowSelect AndAlso SelectedRows.Count = 0 AndAlso CurrentCell IsNot Nothing AndAlso Not ClearingSelection Then Return
            If Not _binding Then RaiseEvent AfterSelectChange(Me, New AfterSelectChangeEventArgs())
        End Sub
        Protected Overrides Sub OnCellValidated(e As DataGridViewCellEventArgs)
            MyBase.OnCellValidated(e)
        End Sub
        Protected Overrides Sub OnCellLeave(e As DataGridViewCellEventArgs)
            MyBase.OnCellLeave(e)
        End Sub
        Protected Overrides Sub OnRowValidating(e As DataGridViewCellCancelEventArgs)
            MyBase.OnRowValidating(e)
        End Sub
        Protected Overrides Sub OnCurrentCellChanged(e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            Dim r As Integer = If(CurrentCell Is Nothing, -1, CurrentCell.RowIndex)
            If r <> _lastRowIndex Then
                _lastRowIndex = r
                If r >= 0 AndAlso Not _binding Then RaiseEvent AfterRowActivate(Me, EventArgs.Empty)
            End If
        End Sub
        Protected Overrides Sub OnColumnHeaderMouseClick(e As DataGridViewCellMouseEventArgs)
            MyBase.OnColumnHeaderMouseClick(e)
            RaiseEvent AfterSortChange(Me, New BandEventArgs(DisplayLayout.Bands(0)))
        End Sub
        Protected Overrides Sub OnScroll(e As ScrollEventArgs)
            MyBase.OnScroll(e)
            If e.ScrollOrientation = ScrollOrientation.VerticalScroll Then
                RaiseEvent AfterRowRegionScroll(Me, New RowScrollRegionEventArgs())
            Else
                RaiseEvent AfterColRegionScroll(Me, New ColScrollRegionEventArgs())
            End If
        End Sub
        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            RaiseEvent AfterRowRegionSize(Me, New RowScrollRegionEventArgs())
            RaiseEvent AfterColRegionSize(Me, New ColScrollRegionEventArgs())
        End Sub
        Protected Overrides Sub OnRowHeightChanged(e As DataGridViewRowEventArgs)
            MyBase.OnRowHeightChanged(e)
            If Not e.Row.IsNewRow AndAlso e.Row.Index >= 0 Then RaiseEvent AfterRowResize(Me, New RowEventArgs(WrapRow(e.Row)))
        End Sub
        Protected Overrides Sub OnColumnDisplayIndexChanged(e As DataGridViewColumnEventArgs)
            MyBase.OnColumnDisplayIndexChanged(e)
            If Not _binding Then RaiseEvent AfterColPosChanged(Me, New AfterColPosChangedEventArgs())
        End Sub
        ''' <summary>The grid's KeyPress comes before the cell's editor takes the character, as Infragistics raises it (Mono's view hands it to the editor first).</summary>
        Protected Overrides Function ProcessKeyEventArgs(ByRef m As Message) As Boolean
            If m.Msg <> &H102 OrElse EditingControl Is Nothing Then Return MyBase.ProcessKeyEventArgs(m)
            Dim e As New KeyPressEventArgs(ChrW(m.WParam.ToInt32()))
            OnKeyPress(e)
            If e.Handled Then Return True
            _keyPressRaised = True
            Try
                Return MyBase.ProcessKeyEventArgs(m)
            Finally
                _keyPressRaised = False
            End Try
        End Function
        Private _keyPressRaised As Boolean
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If Not _keyPressRaised Then MyBase.OnKeyPress(e)
        End Sub
        ''' <summary>Drops the edit; the grid takes back the focus its closed editor had (Mono's view leaves it to no control), so the keys go on to it.</summary>
        Public Shadows Function CancelEdit() As Boolean
            Dim focused As Boolean = ContainsFocus
            MyBase.CancelEdit()
            If focused AndAlso Not ContainsFocus Then Focus()
            Return True
        End Function
        Protected Overrides Function ProcessDataGridViewKey(e As KeyEventArgs) As Boolean
            ' Escape drops the edit as the view's own key does, the grid keeping the focus.
            If e.KeyCode = Keys.Escape AndAlso IsCurrentCellInEditMode Then Return CancelEdit()
            ' Tab moves to the next shown cell in display order (Mono's view steps onto a hidden column and leaves no current cell).
            If e.KeyCode = Keys.Tab AndAlso Not e.Control AndAlso MoveCell(If(e.Shift, -1, 1)) Then Return True
            ' Let the form see the keys first, as the program's KeyDown handlers drive the navigation.
            Return MyBase.ProcessDataGridViewKey(e)
        End Function
#End Region
    End Class

    Public Enum ChildRow
        First
        Last
    End Enum

    ''' <summary>A property of a list's items as a cell reads it: a getter that throws gives no value.</summary>
    Friend NotInheritable Class ReadSafeProperty
        Inherits PropertyDescriptor
        Private ReadOnly _inner As PropertyDescriptor
        Public Sub New(inner As PropertyDescriptor)
            MyBase.New(inner)
            _inner = inner
        End Sub
        Public Overrides Function GetValue(component As Object) As Object
            Try
                Return _inner.GetValue(component)
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
        Public Overrides Sub SetValue(component As Object, value As Object)
            _inner.SetValue(component, value)
        End Sub
        Public Overrides Function CanResetValue(component As Object) As Boolean
            Return _inner.CanResetValue(component)
        End Function
        Public Overrides Sub ResetValue(component As Object)
            _inner.ResetValue(component)
        End Sub
        Public Overrides Function ShouldSerializeValue(component As Object) As Boolean
            Return _inner.ShouldSerializeValue(component)
        End Function
        Public Overrides ReadOnly Property ComponentType As Type
            Get
                Return _inner.ComponentType
            End Get
        End Property
        Public Overrides ReadOnly Property IsReadOnly As Boolean
            Get
                Return _inner.IsReadOnly
            End Get
        End Property
        Public Overrides ReadOnly Property PropertyType As Type
            Get
                Return _inner.PropertyType
            End Get
        End Property
    End Class

    ''' <summary>A sortable view over a plain list: the same items, in the order last sorted by.</summary>
    Friend NotInheritable Class SortableListView
        Implements IBindingList, ITypedList

        Private ReadOnly _source As IList
        Private _items As List(Of Object)
        Private _sortProperty As PropertyDescriptor
        Private _sortDirection As ListSortDirection

        Public Event ListChanged As ListChangedEventHandler Implements IBindingList.ListChanged

        Friend Sub New(source As IList)
            _source = source
            _items = source.Cast(Of Object)().ToList()
        End Sub

        ''' <summary>Reads the source again, keeping the sort.</summary>
        Friend Sub Reload()
            _items = _source.Cast(Of Object)().ToList()
            If _sortProperty IsNot Nothing Then SortItems()
            RaiseEvent ListChanged(Me, New ListChangedEventArgs(ListChangedType.Reset, -1))
        End Sub

        Private Sub SortItems()
            Dim p As PropertyDescriptor = _sortProperty
            Dim sign As Integer = If(_sortDirection = ListSortDirection.Descending, -1, 1)
            Dim keyed = _items.Select(Function(x, i) New With {.Item = x, .Key = p.GetValue(x), .Pos = i}).ToList()
            keyed.Sort(Function(a, b)
                           Dim c As Integer = CompareValues(a.Key, b.Key) * sign
                           Return If(c <> 0, c, a.Pos.CompareTo(b.Pos))
                       End Function)
            _items = keyed.Select(Function(k) k.Item).ToList()
        End Sub
        Private Shared Function CompareValues(a As Object, b As Object) As Integer
            Dim aNull As Boolean = a Is Nothing OrElse IsDBNull(a), bNull As Boolean = b Is Nothing OrElse IsDBNull(b)
            If aNull OrElse bNull Then Return If(aNull, If(bNull, 0, -1), 1)
            If TypeOf a Is IComparable AndAlso a.GetType() Is b.GetType() Then Return DirectCast(a, IComparable).CompareTo(b)
            Return String.Compare(a.ToString(), b.ToString(), StringComparison.CurrentCulture)
        End Function

        Public Sub ApplySort([property] As PropertyDescriptor, direction As ListSortDirection) Implements IBindingList.ApplySort
            _sortProperty = [property]
            _sortDirection = direction
            SortItems()
            RaiseEvent ListChanged(Me, New ListChangedEventArgs(ListChangedType.Reset, -1))
        End Sub
        Public Sub RemoveSort() Implements IBindingList.RemoveSort
            _sortProperty = Nothing
            Reload()
        End Sub
        Public ReadOnly Property IsSorted As Boolean Implements IBindingList.IsSorted
            Get
                Return _sortProperty IsNot Nothing
            End Get
        End Property
        Public ReadOnly Property SortProperty As PropertyDescriptor Implements IBindingList.SortProperty
            Get
                Return _sortProperty
            End Get
        End Property
        Public ReadOnly Property SortDirection As ListSortDirection Implements IBindingList.SortDirection
            Get
                Return _sortDirection
            End Get
        End Property
        Public ReadOnly Property SupportsSorting As Boolean Implements IBindingList.SupportsSorting
            Get
                Return True
            End Get
        End Property
        Public ReadOnly Property SupportsChangeNotification As Boolean Implements IBindingList.SupportsChangeNotification
            Get
                Return True
            End Get
        End Property
        Public ReadOnly Property SupportsSearching As Boolean Implements IBindingList.SupportsSearching
            Get
                Return False
            End Get
        End Property
        Public ReadOnly Property AllowNew As Boolean Implements IBindingList.AllowNew
            Get
                Return False
            End Get
        End Property
        Public ReadOnly Property AllowEdit As Boolean Implements IBindingList.AllowEdit
            Get
                Return Not _source.IsReadOnly
            End Get
        End Property
        Public ReadOnly Property AllowRemove As Boolean Implements IBindingList.AllowRemove
            Get
                Return Not _source.IsFixedSize AndAlso Not _source.IsReadOnly
            End Get
        End Property
        Public Function AddNew() As Object Implements IBindingList.AddNew
            Throw New NotSupportedException()
        End Function
        Public Sub AddIndex([property] As PropertyDescriptor) Implements IBindingList.AddIndex
        End Sub
        Public Sub RemoveIndex([property] As PropertyDescriptor) Implements IBindingList.RemoveIndex
        End Sub
        Public Function Find([property] As PropertyDescriptor, key As Object) As Integer Implements IBindingList.Find
            Throw New NotSupportedException()
        End Function

        Public Function GetItemProperties(listAccessors As PropertyDescriptor()) As PropertyDescriptorCollection Implements ITypedList.GetItemProperties
            ' An item's property that throws when read shows as an empty cell.
            Return New PropertyDescriptorCollection(UltraGrid.ItemProperties(_source).Cast(Of PropertyDescriptor).Select(Function(p) CType(New ReadSafeProperty(p), PropertyDescriptor)).ToArray())
        End Function
        Public Function GetListName(listAccessors As PropertyDescriptor()) As String Implements ITypedList.GetListName
            Return ""
        End Function

        Default Public Property Item(index As Integer) As Object Implements IList.Item
            Get
                Return _items(index)
            End Get
            Set(value As Object)
                _source(_source.IndexOf(_items(index))) = value
                _items(index) = value
                RaiseEvent ListChanged(Me, New ListChangedEventArgs(ListChangedType.ItemChanged, index))
            End Set
        End Property
        Public ReadOnly Property Count As Integer Implements ICollection.Count
            Get
                Return _items.Count
            End Get
        End Property
        Public Function Add(value As Object) As Integer Implements IList.Add
            _source.Add(value)
            _items.Add(value)
            RaiseEvent ListChanged(Me, New ListChangedEventArgs(ListChangedType.ItemAdded, _items.Count - 1))
            Return _items.Count - 1
        End Function
        Public Sub Remove(value As Object) Implements IList.Remove
            Dim i As Integer = _items.IndexOf(value)
            If i >= 0 Then RemoveAt(i)
        End Sub
        Public Sub RemoveAt(index As Integer) Implements IList.RemoveAt
            _source.Remove(_items(index))
            _items.RemoveAt(index)
            RaiseEvent ListChanged(Me, New ListChangedEventArgs(ListChangedType.ItemDeleted, index))
        End Sub
        Public Sub Insert(index As Integer, value As Object) Implements IList.Insert
            Throw New NotSupportedException()
        End Sub
        Public Sub Clear() Implements IList.Clear
            _source.Clear()
            Reload()
        End Sub
        Public Function Contains(value As Object) As Boolean Implements IList.Contains
            Return _items.Contains(value)
        End Function
        Public Function IndexOf(value As Object) As Integer Implements IList.IndexOf
            Return _items.IndexOf(value)
        End Function
        Public ReadOnly Property IsReadOnly As Boolean Implements IList.IsReadOnly
            Get
                Return _source.IsReadOnly
            End Get
        End Property
        Public ReadOnly Property IsFixedSize As Boolean Implements IList.IsFixedSize
            Get
                Return _source.IsFixedSize
            End Get
        End Property
        Public ReadOnly Property IsSynchronized As Boolean Implements ICollection.IsSynchronized
            Get
                Return False
            End Get
        End Property
        Public ReadOnly Property SyncRoot As Object Implements ICollection.SyncRoot
            Get
                Return Me
            End Get
        End Property
        Public Sub CopyTo(array As Array, index As Integer) Implements ICollection.CopyTo
            DirectCast(_items, ICollection).CopyTo(array, index)
        End Sub
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _items.GetEnumerator()
        End Function
    End Class
End Namespace
