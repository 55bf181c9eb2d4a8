' Stands in for DevExpress: the XtraGrid (GridControl, GridView, GridColumn, summaries and the view
' events) that the forms use, built on a System.Windows.Forms DataGridView in virtual mode.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Globalization
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Drawing
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid
    ''' <summary>
    ''' Shows its MainView over DataSource: a caption, a DataGridView with the view's rows (the first
    ''' row is the auto-filter row when it is on) and a footer with the column summaries. Keys of
    ''' the table are raised as this control's KeyDown and then the view's; a double click on a data
    ''' cell as DoubleClick.
    ''' </summary>
    Public Class GridControl
        Inherits UserControl
        Implements ISupportInitialize

        Friend Const InvalidRowHandle As Integer = Integer.MinValue
        Friend Const AutoFilterRowHandle As Integer = -999997

        Friend ReadOnly Table As InnerGrid
        Friend ReadOnly CaptionLabel As New Label With {.Dock = DockStyle.Top, .TextAlign = ContentAlignment.MiddleCenter, .Visible = False}
        Friend ReadOnly Footer As FooterPanel
        Friend Initializing As Integer
        Private _mainView As BaseView
        Private _dataSource As Object

        Public Sub New()
            Table = New InnerGrid(Me)
            Footer = New FooterPanel(Me)
            Controls.Add(Table)
            Controls.Add(Footer)
            Controls.Add(CaptionLabel)
        End Sub

        Public ReadOnly Property ViewCollection As New List(Of BaseView)
        Public ReadOnly Property RepositoryItems As New List(Of RepositoryItem)

        Public Property MainView As BaseView
            Get
                Return _mainView
            End Get
            Set(value As BaseView)
                _mainView = value
                If value IsNot Nothing Then
                    value.GridControl = Me
                    value.OnDataSourceChanged()
                End If
            End Set
        End Property

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                If _mainView IsNot Nothing Then _mainView.OnDataSourceChanged()
            End Set
        End Property

        Friend ReadOnly Property View As GridView
            Get
                Return TryCast(_mainView, GridView)
            End Get
        End Property

        ''' <summary>KeyDown of the control, then (unless handled) KeyDown of the view.</summary>
        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If Not e.Handled AndAlso View IsNot Nothing Then View.RaiseKeyDown(e)
        End Sub

        Friend Sub KeyFromTable(ByVal e As KeyEventArgs)
            OnKeyDown(e)
        End Sub

        Friend Sub DoubleClickFromTable()
            OnDoubleClick(EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            If View IsNot Nothing Then View.ApplyLayout()
        End Sub

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
            Initializing += 1
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
            Initializing = Math.Max(0, Initializing - 1)
            If View IsNot Nothing Then View.ApplyLayout()
        End Sub
    End Class

    ''' <summary>The table of a GridControl: every cell's text, colour and click goes to the view.</summary>
    Friend Class InnerGrid
        Inherits DataGridView

        Private ReadOnly Owner As GridControl

        Public Sub New(ByVal owner As GridControl)
            Me.Owner = owner
            Dock = DockStyle.Fill
            VirtualMode = True
            [ReadOnly] = True
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            AllowUserToOrderColumns = False
            SelectionMode = DataGridViewSelectionMode.FullRowSelect
            MultiSelect = False
            EnableHeadersVisualStyles = False
            RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            BackgroundColor = SystemColors.Window
            BorderStyle = BorderStyle.None
        End Sub

        Private ReadOnly Property View As GridView
            Get
                Return Owner.View
            End Get
        End Property

        ''' <summary>Enter and Escape (which the table would use itself) become KeyDown of the grid.</summary>
        Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
            If keyData = Keys.Enter OrElse keyData = Keys.Escape Then
                KeyToOwner(New KeyEventArgs(keyData))
                Return True
            End If
            Return MyBase.ProcessDialogKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            KeyToOwner(e)
            If Not e.Handled AndAlso e.KeyData <> Keys.Enter AndAlso e.KeyData <> Keys.Escape Then MyBase.OnKeyDown(e)
        End Sub

        Private Sub KeyToOwner(ByVal e As KeyEventArgs)
            Owner.KeyFromTable(e)
            If e.Handled OrElse View Is Nothing Then Exit Sub
            If e.KeyData = Keys.Enter OrElse e.KeyData = Keys.F2 Then
                e.Handled = View.ShowEditorIfEditable(Nothing)
            End If
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If Not e.Handled AndAlso View IsNot Nothing AndAlso Not Char.IsControl(e.KeyChar) Then e.Handled = View.ShowEditorIfEditable(e.KeyChar.ToString())
        End Sub

        Protected Overrides Sub OnCellDoubleClick(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellDoubleClick(e)
            If e.RowIndex >= 0 AndAlso View IsNot Nothing AndAlso View.HandleOf(e.RowIndex) >= 0 Then Owner.DoubleClickFromTable()
        End Sub

        Protected Overrides Sub OnCellClick(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellClick(e)
            If View IsNot Nothing Then View.CellClicked(e.RowIndex, e.ColumnIndex)
        End Sub

        Protected Overrides Sub OnColumnHeaderMouseClick(ByVal e As DataGridViewCellMouseEventArgs)
            MyBase.OnColumnHeaderMouseClick(e)
            If View IsNot Nothing AndAlso e.Button = MouseButtons.Left Then View.HeaderClicked(e.ColumnIndex)
        End Sub

        Protected Overrides Sub OnCellValueNeeded(ByVal e As DataGridViewCellValueEventArgs)
            MyBase.OnCellValueNeeded(e)
            If View IsNot Nothing Then e.Value = View.CellValue(e.RowIndex, e.ColumnIndex)
        End Sub

        Protected Overrides Sub OnCellFormatting(ByVal e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            If View IsNot Nothing AndAlso e.RowIndex >= 0 Then View.CellStyle(e.RowIndex, e.ColumnIndex, e.CellStyle)
        End Sub

        Protected Overrides Sub OnCellPainting(ByVal e As DataGridViewCellPaintingEventArgs)
            MyBase.OnCellPainting(e)
            ' The selector cell of the filter row stays empty.
            If View IsNot Nothing AndAlso e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso View.HandleOf(e.RowIndex) = GridControl.AutoFilterRowHandle AndAlso Columns(e.ColumnIndex).Tag Is Nothing Then
                e.PaintBackground(e.CellBounds, False)
                e.Handled = True
            End If
        End Sub

        Protected Overrides Sub OnRowPostPaint(ByVal e As DataGridViewRowPostPaintEventArgs)
            MyBase.OnRowPostPaint(e)
            If View IsNot Nothing AndAlso RowHeadersVisible Then View.PaintIndicator(e.Graphics, e.RowIndex, New Rectangle(e.RowBounds.Left, e.RowBounds.Top, RowHeadersWidth, e.RowBounds.Height))
        End Sub

        Protected Overrides Sub OnCurrentCellChanged(ByVal e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            If View IsNot Nothing AndAlso Not Rebinding Then View.TableCurrentCellChanged()
        End Sub

        ' Mono's table rebinds when its handle is made and when its BindingContext changes, and
        ' puts its current cell on the first row then; the view's focus is put back afterwards.
        Private Rebinding As Boolean

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            Rebinding = True
            Try
                MyBase.OnHandleCreated(e)
            Finally
                Rebinding = False
            End Try
            If View IsNot Nothing Then View.SyncFocus()
        End Sub

        Protected Overrides Sub OnBindingContextChanged(ByVal e As EventArgs)
            Rebinding = True
            Try
                MyBase.OnBindingContextChanged(e)
            Finally
                Rebinding = False
            End Try
            If View IsNot Nothing Then View.SyncFocus()
        End Sub

        Protected Overrides Sub OnColumnWidthChanged(ByVal e As DataGridViewColumnEventArgs)
            MyBase.OnColumnWidthChanged(e)
            Dim Col = TryCast(e.Column.Tag, GridColumn)
            If Col IsNot Nothing Then Col.WidthFromTable(e.Column.Width)
            Owner.Footer.Invalidate()
        End Sub

        Protected Overrides Sub OnScroll(ByVal e As ScrollEventArgs)
            MyBase.OnScroll(e)
            If View IsNot Nothing Then View.CloseEditor()
            Owner.Footer.Invalidate()
        End Sub
    End Class

    ''' <summary>The footer row: each column's summaries under the column.</summary>
    Friend Class FooterPanel
        Inherits Panel

        Private ReadOnly Owner As GridControl

        Public Sub New(ByVal owner As GridControl)
            Me.Owner = owner
            Dock = DockStyle.Bottom
            Height = 22
            Visible = False
            BackColor = Color.FromArgb(240, 241, 244)
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim T = Owner.Table
            Dim View = Owner.View
            If View Is Nothing Then Exit Sub
            Dim X = If(T.RowHeadersVisible, T.RowHeadersWidth, 0)
            Dim Frozen = True
            For Each C In T.Columns.Cast(Of DataGridViewColumn)().Where(Function(k) k.Visible).OrderBy(Function(k) k.DisplayIndex)
                If Frozen AndAlso Not C.Frozen Then
                    X -= T.HorizontalScrollingOffset
                    Frozen = False
                End If
                Dim Col = TryCast(C.Tag, GridColumn)
                If Col IsNot Nothing AndAlso Col.Summary.Count > 0 Then
                    Dim R As New Rectangle(X + 2, 2, C.Width - 6, Height - 4)
                    TextRenderer.DrawText(e.Graphics, View.SummaryText(Col), Font, R, ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Right Or TextFormatFlags.EndEllipsis)
                End If
                X += C.Width
            Next
        End Sub
    End Class

    ''' <summary>A summary of a column's values (Sum, Count, ...), shown in the footer through DisplayFormat.</summary>
    Public Class GridSummaryItem
        Public Sub New(ByVal summaryType As SummaryItemType, ByVal fieldName As String, ByVal displayFormat As String)
            Me.SummaryType = summaryType
            Me.FieldName = If(fieldName, "")
            Me.DisplayFormat = If(displayFormat, "")
        End Sub

        Public ReadOnly Property SummaryType As SummaryItemType
        Public ReadOnly Property FieldName As String
        Public ReadOnly Property DisplayFormat As String
    End Class

    Public Class GridColumnSummaryItem
        Inherits GridSummaryItem

        Public Sub New(ByVal summaryType As SummaryItemType, ByVal fieldName As String, ByVal displayFormat As String)
            MyBase.New(summaryType, fieldName, displayFormat)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Drawing
    Public Class IndicatorObjectInfoArgs
        Public Property DisplayText As String
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Columns
    Public Class OptionsColumn
        Public Property AllowEdit As Boolean = True
    End Class

    ''' <summary>
    ''' A column of a view: the field it shows, its caption (the field name when empty), place and
    ''' width, format, editor and summaries. VisibleIndex moves the column among the visible ones.
    ''' </summary>
    Public Class GridColumn
        Inherits Component

        Friend View As GridView
        Private _caption As String = ""
        Private _fieldName As String = ""
        Private _width As Integer = 75
        Private _columnEdit As RepositoryItem
        ' Set raw while the view initializes (the designer's order), otherwise the place among the visible columns.
        Friend RawVisibleIndex As Integer = -1

        Public Property Name As String = ""
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public ReadOnly Property Summary As New List(Of GridSummaryItem)
        Public ReadOnly Property AppearanceCell As New AppearanceObject
        Public ReadOnly Property AppearanceHeader As New AppearanceObject

        Public Property Caption As String
            Get
                Return If(String.IsNullOrEmpty(_caption), _fieldName, _caption)
            End Get
            Set(value As String)
                _caption = If(value, "")
                Changed()
            End Set
        End Property

        Public Property FieldName As String
            Get
                Return _fieldName
            End Get
            Set(value As String)
                _fieldName = If(value, "")
                Changed()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = value
                Changed()
            End Set
        End Property

        Public Property ColumnEdit As RepositoryItem
            Get
                Return _columnEdit
            End Get
            Set(value As RepositoryItem)
                _columnEdit = value
                Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return RawVisibleIndex >= 0
            End Get
            Set(value As Boolean)
                If value = Visible Then Exit Property
                If Not value Then
                    VisibleIndex = -1
                ElseIf View Is Nothing OrElse View.Initializing > 0 Then
                    VisibleIndex = Integer.MaxValue \ 2
                Else
                    VisibleIndex = View.VisibleColumns.Count
                End If
            End Set
        End Property

        Public Property VisibleIndex As Integer
            Get
                Return RawVisibleIndex
            End Get
            Set(value As Integer)
                If View Is Nothing OrElse View.Initializing > 0 Then
                    RawVisibleIndex = Math.Max(-1, value)
                    Changed()
                Else
                    View.MoveColumn(Me, value)
                End If
            End Set
        End Property

        Friend Sub WidthFromTable(ByVal value As Integer)
            _width = value
        End Sub

        Private Sub Changed()
            If View IsNot Nothing Then View.LayoutChanged()
        End Sub
    End Class

    Public Class GridColumnCollection
        Inherits Collection(Of GridColumn)

        Private ReadOnly View As GridView

        Friend Sub New(ByVal view As GridView)
            Me.View = view
        End Sub

        Public Sub AddRange(ByVal columns() As GridColumn)
            For Each C In columns
                Add(C)
            Next
        End Sub

        ''' <summary>The column showing the field (or, failing that, the column of that name).</summary>
        Default Public Overloads ReadOnly Property Item(ByVal fieldName As String) As GridColumn
            Get
                Return If(Me.FirstOrDefault(Function(c) String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase)),
                          Me.FirstOrDefault(Function(c) String.Equals(c.Name, fieldName, StringComparison.OrdinalIgnoreCase)))
            End Get
        End Property

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As GridColumn)
            MyBase.InsertItem(index, item)
            item.View = View
            View.LayoutChanged()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            Me(index).View = Nothing
            MyBase.RemoveItem(index)
            View.LayoutChanged()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each C In Me
                C.View = Nothing
            Next
            MyBase.ClearItems()
            View.LayoutChanged()
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Base
    Public MustInherit Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Friend Initializing As Integer

        Public Property Name As String = ""
        Public Property GridControl As GridControl

        Friend Overridable Sub OnDataSourceChanged()
        End Sub

        Friend Overridable Sub ApplyLayout()
        End Sub

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
            Initializing += 1
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
            Initializing = Math.Max(0, Initializing - 1)
            If Initializing = 0 Then OnEndInit()
        End Sub

        Friend Overridable Sub OnEndInit()
        End Sub
    End Class

    Public Class CustomColumnDisplayTextEventArgs
        Inherits EventArgs

        Friend Sub New(ByVal column As GridColumn, ByVal value As Object, ByVal displayText As String)
            Me.Column = column
            Me.Value = value
            Me.DisplayText = displayText
        End Sub

        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
        Public Property DisplayText As String
    End Class

    Public Class CellValueChangedEventArgs
        Inherits EventArgs

        Friend Sub New(ByVal rowHandle As Integer, ByVal column As GridColumn, ByVal value As Object)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.Value = value
        End Sub

        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid
    Public Enum GridMultiSelectMode
        RowSelect
        CellSelect
        CheckBoxRowSelect
    End Enum

    Public Enum DrawFocusRectStyle
        None
        CellFocus
        RowFocus
        RowFullFocus
    End Enum

    Public Class GridOptionsView
        Public Property ColumnAutoWidth As Boolean = True
        Public Property ColumnHeaderAutoHeight As DefaultBoolean = DefaultBoolean.Default
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property RowAutoHeight As Boolean
        Public Property ShowAutoFilterRow As Boolean
        Public Property ShowFooter As Boolean
        ''' <summary>
        ''' ShowGroupPanel is only stored here, so no group panel is ever drawn and rows are never
        ''' grouped. DevExpress shows the group panel above the column headers while this is True,
        ''' which is its default.
        ''' </summary>
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowIndicator As Boolean = True
        Public Property ShowVerticalLines As DefaultBoolean = DefaultBoolean.Default
        Public Property ShowViewCaption As Boolean
    End Class

    Public Class GridOptionsBehavior
        Public Property Editable As Boolean = True
    End Class

    Public Class GridOptionsSelection
        Public Property CheckBoxSelectorColumnWidth As Integer
        ''' <summary>
        ''' EnableAppearanceFocusedCell is only stored, and the table highlights the whole focused
        ''' row the same way either way. DevExpress paints the focused cell with its own appearance
        ''' while this is True.
        ''' </summary>
        Public Property EnableAppearanceFocusedCell As Boolean = True
        Public Property MultiSelect As Boolean
        Public Property MultiSelectMode As GridMultiSelectMode
    End Class

    Public Class GridOptionsEditForm
        ''' <summary>
        ''' PopupEditFormWidth is only stored, since no edit form ever opens here. DevExpress uses
        ''' it as the width of the popup edit form.
        ''' </summary>
        Public Property PopupEditFormWidth As Integer
    End Class

    Public Class GridViewAppearances
        Public ReadOnly Property HeaderPanel As New AppearanceObject
        Public ReadOnly Property ViewCaption As New AppearanceObject
    End Class

    Public Class RowCellStyleEventArgs
        Inherits EventArgs

        Friend Sub New(ByVal rowHandle As Integer, ByVal column As GridColumn, ByVal cellValue As Object, ByVal appearance As AppearanceObject)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.CellValue = cellValue
            Me.Appearance = appearance
        End Sub

        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property CellValue As Object
        Public ReadOnly Property Appearance As AppearanceObject
    End Class

    Public Class RowIndicatorCustomDrawEventArgs
        Inherits EventArgs

        Friend Sub New(ByVal rowHandle As Integer, ByVal info As IndicatorObjectInfoArgs)
            Me.RowHandle = rowHandle
            Me.Info = info
        End Sub

        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Info As IndicatorObjectInfoArgs
    End Class

    ''' <summary>
    ''' The rows of its GridControl's DataSource as a table. A row handle is the row's place among
    ''' the rows that pass the auto filter (in the sort order), 0 to DataRowCount - 1; the filter row
    ''' has a negative handle. Values are read and written by field name on the source itself, so
    ''' everything works before (or without) the control being shown.
    ''' </summary>
    Public Class GridView
        Inherits BaseView

        Private Const InvalidHandle As Integer = XtraGrid.GridControl.InvalidRowHandle
        Friend Const FilterHandle As Integer = XtraGrid.GridControl.AutoFilterRowHandle
        Private Source As IList
        Private Bindable As IBindingList
        Private Rows As New List(Of Object)
        Private ReadOnly Selected As New HashSet(Of Object)
        Private ReadOnly Filters As New Dictionary(Of GridColumn, String)
        Private SortColumn As GridColumn
        Private SortDescending As Boolean
        Private _focused As Integer = InvalidHandle
        Private _focusedColumn As GridColumn
        Private _indicatorWidth As Integer = -1
        Private _editor As BaseEdit
        Private EditorHandle As Integer
        Private EditorColumn As GridColumn
        Private FilterBox As TextBox
        Private Syncing As Boolean
        Private LayoutPending As Boolean

        Public Sub New()
            Columns = New GridColumnCollection(Me)
        End Sub

        Public ReadOnly Property Columns As GridColumnCollection
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior
        Public ReadOnly Property OptionsSelection As New GridOptionsSelection
        Public ReadOnly Property OptionsEditForm As New GridOptionsEditForm
        Public ReadOnly Property Appearance As New GridViewAppearances
        ''' <summary>
        ''' FocusRectStyle is only stored, and the table always shows full-row selection. DevExpress
        ''' draws the focus rectangle around the cell or the row according to the chosen style.
        ''' </summary>
        Public Property FocusRectStyle As DrawFocusRectStyle = DrawFocusRectStyle.RowFocus
        Public Property RowHeight As Integer = -1
        Public Property ViewCaption As String = ""
        Public Property ViewCaptionHeight As Integer = -1
        Public Property ColumnPanelRowHeight As Integer = -1
        ''' <summary>
        ''' DetailHeight is only stored, because this view shows no master-detail rows. In
        ''' DevExpress it sets the height of an expanded detail view.
        ''' </summary>
        Public Property DetailHeight As Integer = 350

        Public Property IndicatorWidth As Integer
            Get
                Return _indicatorWidth
            End Get
            Set(value As Integer)
                _indicatorWidth = value
                LayoutChanged()
            End Set
        End Property

        Public Event CustomColumnDisplayText As EventHandler(Of CustomColumnDisplayTextEventArgs)
        Public Event RowCellStyle As EventHandler(Of RowCellStyleEventArgs)
        Public Event CellValueChanged As EventHandler(Of CellValueChangedEventArgs)
        Public Event CustomDrawRowIndicator As EventHandler(Of RowIndicatorCustomDrawEventArgs)
        Public Event KeyDown As KeyEventHandler

        Friend Sub RaiseKeyDown(ByVal e As KeyEventArgs)
            RaiseEvent KeyDown(Me, e)
        End Sub

        ' ---- data ----

        Private ReadOnly Property IsMain As Boolean
            Get
                Return GridControl IsNot Nothing AndAlso GridControl.MainView Is Me
            End Get
        End Property

        Friend Overrides Sub OnDataSourceChanged()
            If Bindable IsNot Nothing Then RemoveHandler Bindable.ListChanged, AddressOf Source_ListChanged
            Source = If(IsMain, ListHelper.ToList(GridControl.DataSource), Nothing)
            Bindable = TryCast(Source, IBindingList)
            If Bindable IsNot Nothing Then AddHandler Bindable.ListChanged, AddressOf Source_ListChanged
            CloseEditor()
            Selected.Clear()
            _focused = InvalidHandle
            Refilter()
            ApplyLayout()
        End Sub

        Private Sub Source_ListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs)
            If e.ListChangedType = ListChangedType.ItemChanged AndAlso Filters.Count = 0 AndAlso SortColumn Is Nothing Then
                Redraw()
            Else
                Refilter()
            End If
        End Sub

        ''' <summary>Rebuilds the visible rows: the source's items that pass the filter, in the sort order.</summary>
        Private Sub Refilter()
            Dim Items As New List(Of Object)
            If Source IsNot Nothing Then
                For Each Item In Source
                    If Matches(Item) Then Items.Add(Item)
                Next
            End If
            If SortColumn IsNot Nothing Then
                Dim Field = SortColumn.FieldName
                Dim Order = Comparer(Of Object).Create(Function(a, b) ListHelper.Compare(ListHelper.GetValue(a, Field), ListHelper.GetValue(b, Field)))
                Items = If(SortDescending, Items.OrderByDescending(Function(x) x, Order), Items.OrderBy(Function(x) x, Order)).ToList()
            End If
            Rows = Items
            If Rows.Count = 0 Then
                If _focused <> FilterHandle Then _focused = InvalidHandle
            ElseIf _focused = InvalidHandle Then
                _focused = 0
            ElseIf _focused >= Rows.Count Then
                _focused = Rows.Count - 1
            End If
            UpdateTable()
        End Sub

        Private Function Matches(ByVal item As Object) As Boolean
            For Each Pair In Filters
                If CultureInfo.CurrentCulture.CompareInfo.IndexOf(DisplayText(Pair.Key, item), Pair.Value, CompareOptions.IgnoreCase) < 0 Then Return False
            Next
            Return True
        End Function

        ''' <summary>The cell's text: the column's DisplayFormat (dates short), then CustomColumnDisplayText.</summary>
        Private Function DisplayText(ByVal column As GridColumn, ByVal item As Object) As String
            Dim Value = ListHelper.GetValue(item, column.FieldName)
            Dim Text As String
            If column.DisplayFormat.FormatType <> FormatType.None Then
                Text = column.DisplayFormat.GetDisplayText(Value)
            ElseIf column.ColumnEdit IsNot Nothing AndAlso column.ColumnEdit.DisplayFormat.FormatType <> FormatType.None Then
                Text = column.ColumnEdit.DisplayFormat.GetDisplayText(Value)
            ElseIf TypeOf Value Is Date Then
                Text = CDate(Value).ToString("d", CultureInfo.CurrentCulture)
            Else
                Text = New FormatInfo().GetDisplayText(Value)
            End If
            Dim E As New CustomColumnDisplayTextEventArgs(column, Value, Text)
            RaiseEvent CustomColumnDisplayText(Me, E)
            Return If(E.DisplayText, "")
        End Function

        Private Function ValidHandle(ByVal rowHandle As Integer) As Boolean
            Return rowHandle >= 0 AndAlso rowHandle < Rows.Count
        End Function

        Public ReadOnly Property DataRowCount As Integer
            Get
                Return Rows.Count
            End Get
        End Property

        Public Function GetDataRow(ByVal rowHandle As Integer) As DataRow
            Return If(ValidHandle(rowHandle), ListHelper.GetDataRow(Rows(rowHandle)), Nothing)
        End Function

        Public Function GetFocusedDataRow() As DataRow
            Return GetDataRow(_focused)
        End Function

        ''' <summary>The field's value in the row, also for fields that have no column; Nothing when there is no such field.</summary>
        Public Function GetRowCellValue(ByVal rowHandle As Integer, ByVal fieldName As String) As Object
            Return If(ValidHandle(rowHandle), ListHelper.GetValue(Rows(rowHandle), fieldName), Nothing)
        End Function

        Public Function GetFocusedRowCellValue(ByVal fieldName As String) As Object
            Return GetRowCellValue(_focused, fieldName)
        End Function

        Public Function GetRowCellDisplayText(ByVal rowHandle As Integer, ByVal column As GridColumn) As String
            Return If(ValidHandle(rowHandle) AndAlso column IsNot Nothing, DisplayText(column, Rows(rowHandle)), "")
        End Function

        ''' <summary>Writes the field of the row in the data source and raises CellValueChanged for its column.</summary>
        Public Sub SetRowCellValue(ByVal rowHandle As Integer, ByVal fieldName As String, ByVal value As Object)
            If Not ValidHandle(rowHandle) Then Exit Sub
            ListHelper.SetValue(Rows(rowHandle), fieldName, value)
            If _editor IsNot Nothing AndAlso EditorHandle = rowHandle AndAlso String.Equals(EditorColumn.FieldName, fieldName, StringComparison.OrdinalIgnoreCase) Then
                _editor.EditValue = value
                _editor.IsModified = False
            End If
            Dim Column = Columns(fieldName)
            If Column IsNot Nothing Then RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(rowHandle, Column, value))
            Redraw()
        End Sub

        Public Sub SetFocusedRowCellValue(ByVal fieldName As String, ByVal value As Object)
            SetRowCellValue(_focused, fieldName, value)
        End Sub

        Public Property FocusedRowHandle As Integer
            Get
                Return _focused
            End Get
            Set(value As Integer)
                If Not ValidHandle(value) AndAlso Not (value = FilterHandle AndAlso OptionsView.ShowAutoFilterRow) Then Exit Property
                If value <> _focused Then CloseEditor()
                _focused = value
                SyncFocus()
            End Set
        End Property

        Public Property FocusedColumn As GridColumn
            Get
                Return If(_focusedColumn, VisibleColumns.FirstOrDefault())
            End Get
            Set(value As GridColumn)
                If value IsNot _focusedColumn Then CloseEditor()
                _focusedColumn = value
                SyncFocus()
            End Set
        End Property

        ''' <summary>The visible columns, left to right.</summary>
        Public ReadOnly Property VisibleColumns As ReadOnlyCollection(Of GridColumn)
            Get
                Return Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.RawVisibleIndex).ToList().AsReadOnly()
            End Get
        End Property

        Friend Sub MoveColumn(ByVal column As GridColumn, ByVal index As Integer)
            Dim List = VisibleColumns.ToList()
            List.Remove(column)
            column.RawVisibleIndex = -1
            If index >= 0 Then List.Insert(Math.Min(index, List.Count), column)
            For i = 0 To List.Count - 1
                List(i).RawVisibleIndex = i
            Next
            LayoutChanged()
        End Sub

        Friend Overrides Sub OnEndInit()
            Dim Visible = VisibleColumns
            For i = 0 To Visible.Count - 1
                Visible(i).RawVisibleIndex = i
            Next
            ApplyLayout()
        End Sub

        ' ---- selection ----

        Private ReadOnly Property CheckBoxes As Boolean
            Get
                Return OptionsSelection.MultiSelect AndAlso OptionsSelection.MultiSelectMode = GridMultiSelectMode.CheckBoxRowSelect
            End Get
        End Property

        ''' <summary>With MultiSelect the checked (or selected) rows; otherwise the focused row.</summary>
        Public Function IsRowSelected(ByVal rowHandle As Integer) As Boolean
            If Not ValidHandle(rowHandle) Then Return False
            ' With MultiSelect in RowSelect mode, a click on a row only moves the focus here, and
            ' only SelectRow fills Selected. In DevExpress a click selects the row and Ctrl+click
            ' adds rows to the selection.
            If OptionsSelection.MultiSelect Then Return Selected.Contains(ListHelper.KeyOf(Rows(rowHandle)))
            Return rowHandle = _focused
        End Function

        Public ReadOnly Property SelectedRowsCount As Integer
            Get
                If OptionsSelection.MultiSelect Then Return Rows.Where(Function(r) Selected.Contains(ListHelper.KeyOf(r))).Count()
                Return If(ValidHandle(_focused), 1, 0)
            End Get
        End Property

        Public Sub SelectRow(ByVal rowHandle As Integer)
            If Not ValidHandle(rowHandle) Then Exit Sub
            If OptionsSelection.MultiSelect Then
                Selected.Add(ListHelper.KeyOf(Rows(rowHandle)))
                Redraw()
            Else
                FocusedRowHandle = rowHandle
            End If
        End Sub

        ' ---- the table ----

        Private ReadOnly Property Table As InnerGrid
            Get
                Return If(IsMain, GridControl.Table, Nothing)
            End Get
        End Property

        Private ReadOnly Property Offset As Integer
            Get
                Return If(OptionsView.ShowAutoFilterRow, 1, 0)
            End Get
        End Property

        Friend Function HandleOf(ByVal tableRow As Integer) As Integer
            If tableRow < Offset Then Return FilterHandle
            Return tableRow - Offset
        End Function

        Private Function TableRowOf(ByVal rowHandle As Integer) As Integer
            If rowHandle = FilterHandle Then Return If(OptionsView.ShowAutoFilterRow, 0, -1)
            Return If(ValidHandle(rowHandle), rowHandle + Offset, -1)
        End Function

        Private Function ColumnAt(ByVal tableColumn As Integer) As GridColumn
            Dim T = Table
            If T Is Nothing OrElse tableColumn < 0 OrElse tableColumn >= T.Columns.Count Then Return Nothing
            Return TryCast(T.Columns(tableColumn).Tag, GridColumn)
        End Function

        Private Function TableColumnOf(ByVal column As GridColumn) As Integer
            Dim T = Table
            If T Is Nothing OrElse column Is Nothing Then Return -1
            For i = 0 To T.Columns.Count - 1
                If T.Columns(i).Tag Is column Then Return i
            Next
            Return -1
        End Function

        ''' <summary>A layout change waits until the designer is done, then for the next idle moment once shown.</summary>
        Friend Sub LayoutChanged()
            If Initializing > 0 OrElse Table Is Nothing OrElse LayoutPending Then Exit Sub
            If Table.IsHandleCreated Then
                LayoutPending = True
                Table.BeginInvoke(New Action(AddressOf ApplyLayout))
            Else
                ApplyLayout()
            End If
        End Sub

        ''' <summary>Builds the table's columns from the view's columns and options, then its rows.</summary>
        Friend Overrides Sub ApplyLayout()
            LayoutPending = False
            Dim T = Table
            If T Is Nothing OrElse Initializing > 0 OrElse GridControl.Initializing > 0 Then Exit Sub
            CloseEditor()
            Syncing = True
            Try
                If T.Columns.Count > 0 Then T.RowCount = 0
                T.Columns.Clear()
                T.RowHeadersVisible = OptionsView.ShowIndicator
                T.RowHeadersWidth = Math.Max(4, If(_indicatorWidth > 0, _indicatorWidth, 20))
                T.ColumnHeadersDefaultCellStyle.Alignment = Alignment(Appearance.HeaderPanel.TextOptions.HAlignment, DataGridViewContentAlignment.MiddleLeft)
                If ColumnPanelRowHeight > 0 Then
                    T.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
                    T.ColumnHeadersHeight = ColumnPanelRowHeight
                ElseIf OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True Then
                    T.ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.True
                    T.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
                End If
                T.AutoSizeColumnsMode = If(OptionsView.ColumnAutoWidth, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
                T.AutoSizeRowsMode = If(OptionsView.RowAutoHeight, DataGridViewAutoSizeRowsMode.DisplayedCells, DataGridViewAutoSizeRowsMode.None)
                If RowHeight > 0 Then T.RowTemplate.Height = RowHeight
                T.CellBorderStyle = If(OptionsView.ShowVerticalLines = DefaultBoolean.False, DataGridViewCellBorderStyle.SingleHorizontal, DataGridViewCellBorderStyle.Single)
                If CheckBoxes Then
                    T.Columns.Add(New DataGridViewCheckBoxColumn With {.Width = If(OptionsSelection.CheckBoxSelectorColumnWidth > 0, OptionsSelection.CheckBoxSelectorColumnWidth, 30),
                                  .Frozen = True, .Resizable = DataGridViewTriState.False, .SortMode = DataGridViewColumnSortMode.NotSortable, .AutoSizeMode = DataGridViewAutoSizeColumnMode.None})
                End If
                For Each Col In VisibleColumns
                    Dim C As New DataGridViewTextBoxColumn With {.HeaderText = Col.Caption, .Tag = Col, .SortMode = DataGridViewColumnSortMode.Programmatic,
                                                                  .Width = Math.Max(5, Col.Width), .FillWeight = Math.Max(1, Col.Width)}
                    If Col.AppearanceCell.Font IsNot Nothing Then C.DefaultCellStyle.Font = Col.AppearanceCell.Font
                    If Not Col.AppearanceHeader.BackColor.IsEmpty Then C.HeaderCell.Style.BackColor = Col.AppearanceHeader.BackColor
                    If Col.AppearanceHeader.Font IsNot Nothing Then C.HeaderCell.Style.Font = Col.AppearanceHeader.Font
                    If TypeOf Col.ColumnEdit Is RepositoryItemMemoEdit Then C.DefaultCellStyle.WrapMode = DataGridViewTriState.True
                    If ListHelper.IsNumericType(ListHelper.FieldType(Source, Col.FieldName)) Then C.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    If Col Is SortColumn Then C.HeaderCell.SortGlyphDirection = If(SortDescending, SortOrder.Descending, SortOrder.Ascending)
                    T.Columns.Add(C)
                Next
                Dim Caption = GridControl.CaptionLabel
                Caption.Visible = OptionsView.ShowViewCaption
                Caption.Text = ViewCaption
                Caption.Height = If(ViewCaptionHeight > 0, ViewCaptionHeight, 26)
                If Appearance.ViewCaption.Font IsNot Nothing Then Caption.Font = Appearance.ViewCaption.Font
                If Not Appearance.ViewCaption.BackColor.IsEmpty Then Caption.BackColor = Appearance.ViewCaption.BackColor
                GridControl.Footer.Visible = OptionsView.ShowFooter
            Finally
                Syncing = False
            End Try
            UpdateTable()
        End Sub

        Private Shared Function Alignment(ByVal value As HorzAlignment, ByVal fallback As DataGridViewContentAlignment) As DataGridViewContentAlignment
            Select Case value
                Case HorzAlignment.Near : Return DataGridViewContentAlignment.MiddleLeft
                Case HorzAlignment.Center : Return DataGridViewContentAlignment.MiddleCenter
                Case HorzAlignment.Far : Return DataGridViewContentAlignment.MiddleRight
            End Select
            Return fallback
        End Function

        ''' <summary>Gives the table one row per visible row (plus the filter row) and puts its current cell on the focus.</summary>
        Private Sub UpdateTable()
            Dim T = Table
            If T Is Nothing OrElse Initializing > 0 OrElse GridControl.Initializing > 0 OrElse T.Columns.Count = 0 Then Exit Sub
            Syncing = True
            Try
                Dim Count = Rows.Count + Offset
                If T.RowCount <> Count Then T.RowCount = Count
                SyncFocus()
            Finally
                Syncing = False
            End Try
            Redraw()
        End Sub

        Friend Sub SyncFocus()
            Dim T = Table
            If T Is Nothing OrElse T.Columns.Count = 0 Then Exit Sub
            Dim Row = TableRowOf(_focused)
            If Row < 0 OrElse Row >= T.RowCount Then Exit Sub
            Dim Col = TableColumnOf(_focusedColumn)
            If Col < 0 Then Col = If(CheckBoxes AndAlso T.Columns.Count > 1, 1, 0)
            If T.CurrentCell IsNot Nothing AndAlso T.CurrentCell.RowIndex = Row AndAlso T.CurrentCell.ColumnIndex = Col Then Exit Sub
            Dim Was = Syncing
            Syncing = True
            Try
                T.CurrentCell = T(Col, Row)
            Catch ex As Exception
                ' A table that cannot move its current cell yet follows on the next layout.
            Finally
                Syncing = Was
            End Try
        End Sub

        Private Sub Redraw()
            Dim T = Table
            If T Is Nothing Then Exit Sub
            T.Invalidate()
            GridControl.Footer.Invalidate()
        End Sub

        Friend Sub TableCurrentCellChanged()
            Dim T = Table
            If Syncing OrElse T Is Nothing OrElse T.CurrentCell Is Nothing Then Exit Sub
            Dim Handle = HandleOf(T.CurrentCell.RowIndex)
            Dim Col = ColumnAt(T.CurrentCell.ColumnIndex)
            If Handle <> _focused OrElse (Col IsNot Nothing AndAlso Col IsNot _focusedColumn) Then CloseEditor()
            _focused = Handle
            If Col IsNot Nothing Then _focusedColumn = Col
        End Sub

        Friend Function CellValue(ByVal tableRow As Integer, ByVal tableColumn As Integer) As Object
            Dim Handle = HandleOf(tableRow)
            Dim Col = ColumnAt(tableColumn)
            If Handle = FilterHandle Then
                If Col Is Nothing Then Return False
                Dim Text As String = Nothing
                Filters.TryGetValue(Col, Text)
                Return Text
            End If
            If Not ValidHandle(Handle) Then Return Nothing
            If Col Is Nothing Then Return IsRowSelected(Handle)
            Return DisplayText(Col, Rows(Handle))
        End Function

        ''' <summary>Even rows, then the RowCellStyle handlers' appearance.</summary>
        Friend Sub CellStyle(ByVal tableRow As Integer, ByVal tableColumn As Integer, ByVal style As DataGridViewCellStyle)
            Dim Handle = HandleOf(tableRow)
            If Handle = FilterHandle Then
                style.BackColor = Color.FromArgb(250, 250, 236)
                Exit Sub
            End If
            Dim Col = ColumnAt(tableColumn)
            If Not ValidHandle(Handle) OrElse Col Is Nothing Then Exit Sub
            If OptionsView.EnableAppearanceEvenRow AndAlso Handle Mod 2 = 1 Then style.BackColor = Color.FromArgb(243, 246, 250)
            Dim Look As New AppearanceObject
            RaiseEvent RowCellStyle(Me, New RowCellStyleEventArgs(Handle, Col, ListHelper.GetValue(Rows(Handle), Col.FieldName), Look))
            If Not Look.BackColor.IsEmpty Then style.BackColor = Look.BackColor
            If Not Look.ForeColor.IsEmpty Then style.ForeColor = Look.ForeColor
            If Look.Font IsNot Nothing Then style.Font = Look.Font
        End Sub

        Friend Sub PaintIndicator(ByVal g As Graphics, ByVal tableRow As Integer, ByVal bounds As Rectangle)
            Dim E As New RowIndicatorCustomDrawEventArgs(HandleOf(tableRow), New IndicatorObjectInfoArgs())
            RaiseEvent CustomDrawRowIndicator(Me, E)
            If String.IsNullOrEmpty(E.Info.DisplayText) Then Exit Sub
            TextRenderer.DrawText(g, E.Info.DisplayText, Table.Font, bounds, SystemColors.ControlText, TextFormatFlags.VerticalCenter Or TextFormatFlags.Right)
        End Sub

        Friend Function SummaryText(ByVal column As GridColumn) As String
            Dim Texts As New List(Of String)
            For Each Item In column.Summary
                Dim Field = If(Item.FieldName <> "", Item.FieldName, column.FieldName)
                Dim Numbers = Function() Rows.Select(Function(r) ListHelper.GetValue(r, Field)).Where(Function(v) v IsNot Nothing AndAlso Not IsDBNull(v)).Select(Function(v) Convert.ToDecimal(v, CultureInfo.CurrentCulture)).ToList()
                Dim Value As Object
                Try
                    Select Case Item.SummaryType
                        Case SummaryItemType.Count : Value = Rows.Count
                        Case SummaryItemType.Sum : Value = Numbers().Sum()
                        ' Min and Max convert every value to Decimal, so a date or text field
                        ' makes Convert throw. The catch then skips that summary and leaves its
                        ' text out of the footer. DevExpress computes Min and Max for dates and
                        ' other comparable values too.
                        Case SummaryItemType.Min : Value = If(Numbers().Count = 0, Nothing, CObj(Numbers().Min()))
                        Case SummaryItemType.Max : Value = If(Numbers().Count = 0, Nothing, CObj(Numbers().Max()))
                        Case SummaryItemType.Average : Value = If(Numbers().Count = 0, Nothing, CObj(Numbers().Average()))
                        Case Else : Continue For
                    End Select
                    Texts.Add(String.Format(CultureInfo.CurrentCulture, If(Item.DisplayFormat <> "", Item.DisplayFormat, "{0}"), Value))
                Catch ex As Exception
                    ' A field that is not a number has no sum.
                End Try
            Next
            Return String.Join("  ", Texts)
        End Function

        ' ---- clicks ----

        Friend Sub CellClicked(ByVal tableRow As Integer, ByVal tableColumn As Integer)
            If tableRow < 0 Then Exit Sub
            Dim Handle = HandleOf(tableRow)
            Dim Col = ColumnAt(tableColumn)
            If Handle = FilterHandle Then
                If Col IsNot Nothing Then ShowFilterBox(Col, tableRow, tableColumn)
            ElseIf Col Is Nothing Then
                If CheckBoxes AndAlso ValidHandle(Handle) Then
                    Dim Key = ListHelper.KeyOf(Rows(Handle))
                    If Not Selected.Remove(Key) Then Selected.Add(Key)
                    Redraw()
                End If
            Else
                ShowEditorIfEditable(Nothing)
            End If
        End Sub

        ''' <summary>A click on a header sorts by that column (again: descending, then unsorted); on the selector, checks all or none.</summary>
        Friend Sub HeaderClicked(ByVal tableColumn As Integer)
            Dim Col = ColumnAt(tableColumn)
            If Col Is Nothing Then
                If Not CheckBoxes Then Exit Sub
                Dim All = Rows.All(Function(r) Selected.Contains(ListHelper.KeyOf(r)))
                For Each R In Rows
                    If All Then Selected.Remove(ListHelper.KeyOf(R)) Else Selected.Add(ListHelper.KeyOf(R))
                Next
                Redraw()
                Exit Sub
            End If
            ' A third click on the same header clears the sort here, cycling ascending,
            ' descending, unsorted. In DevExpress plain clicks only toggle between ascending and
            ' descending, and Ctrl+click clears the sort.
            If SortColumn IsNot Col Then
                SortColumn = Col
                SortDescending = False
            ElseIf Not SortDescending Then
                SortDescending = True
            Else
                SortColumn = Nothing
            End If
            For Each C As DataGridViewColumn In Table.Columns
                C.HeaderCell.SortGlyphDirection = If(C.Tag IsNot Nothing AndAlso C.Tag Is SortColumn, If(SortDescending, SortOrder.Descending, SortOrder.Ascending), SortOrder.None)
            Next
            Refilter()
        End Sub

        Private Sub ShowFilterBox(ByVal column As GridColumn, ByVal tableRow As Integer, ByVal tableColumn As Integer)
            Dim T = Table
            If T Is Nothing OrElse Not T.IsHandleCreated Then Exit Sub
            CloseEditor()
            Dim Text As String = Nothing
            Filters.TryGetValue(column, Text)
            Dim Box As New TextBox With {.Bounds = T.GetCellDisplayRectangle(tableColumn, tableRow, False), .Text = If(Text, ""), .BorderStyle = BorderStyle.FixedSingle}
            AddHandler Box.TextChanged, Sub(s, e)
                                            If Box.Text = "" Then Filters.Remove(column) Else Filters(column) = Box.Text
                                            Refilter()
                                        End Sub
            AddHandler Box.KeyDown, Sub(s, e)
                                        If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Escape Then
                                            e.Handled = True
                                            T.Focus()
                                        End If
                                    End Sub
            AddHandler Box.Leave, Sub(s, e) RemoveBox(Box)
            FilterBox = Box
            T.Controls.Add(Box)
            Box.Focus()
            Box.SelectAll()
        End Sub

        Private Sub RemoveBox(ByVal box As Control)
            If FilterBox Is box Then FilterBox = Nothing
            If box.Parent IsNot Nothing Then box.Parent.Controls.Remove(box)
            If Table IsNot Nothing AndAlso Table.IsHandleCreated Then Table.BeginInvoke(New Action(AddressOf box.Dispose)) Else box.Dispose()
        End Sub

        ' ---- in-place editing ----

        Private Function CanEdit(ByVal column As GridColumn) As Boolean
            Return column IsNot Nothing AndAlso OptionsBehavior.Editable AndAlso column.OptionsColumn.AllowEdit AndAlso ValidHandle(_focused)
        End Function

        Public ReadOnly Property ActiveEditor As BaseEdit
            Get
                Return _editor
            End Get
        End Property

        ''' <summary>
        ''' Opens the editor of the focused cell (the column's ColumnEdit, or a text editor) when the
        ''' view and the column allow editing. It writes its value back when it closes.
        ''' </summary>
        Public Sub ShowEditor()
            ShowEditorIfEditable(Nothing)
        End Sub

        Friend Function ShowEditorIfEditable(ByVal typed As String) As Boolean
            Dim Col = FocusedColumn
            If _editor IsNot Nothing OrElse Not CanEdit(Col) Then Return False
            Dim Item = If(Col.ColumnEdit, New RepositoryItemTextEdit())
            Dim Editor = Item.CreateEditor()
            If Editor Is Nothing Then Return False
            Dim Value = ListHelper.GetValue(Rows(_focused), Col.FieldName)
            Editor.EditValue = If(IsDBNull(Value), Nothing, Value)
            Editor.IsModified = False
            _editor = Editor
            EditorHandle = _focused
            EditorColumn = Col
            AddHandler Editor.KeyDown, AddressOf Editor_KeyDown
            AddHandler Editor.Leave, AddressOf Editor_Leave
            Dim T = Table
            If T IsNot Nothing Then
                Dim Bounds = Rectangle.Empty
                If T.IsHandleCreated Then Bounds = T.GetCellDisplayRectangle(TableColumnOf(Col), TableRowOf(_focused), False)
                Editor.Bounds = Bounds
                Editor.Visible = Not Bounds.IsEmpty
                T.Controls.Add(Editor)
                If Editor.Visible Then
                    Editor.Focus()
                    Dim Text = TryCast(Editor, TextEdit)
                    If Text IsNot Nothing AndAlso typed IsNot Nothing AndAlso Not Text.Box.ReadOnly Then
                        Text.Box.Text = typed
                        Text.Box.SelectionStart = Text.Box.TextLength
                    End If
                End If
            End If
            Return True
        End Function

        Private Sub Editor_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.KeyData = Keys.Enter OrElse e.KeyData = Keys.Escape Then
                e.Handled = True
                If e.KeyData = Keys.Enter Then CloseEditor() Else HideEditor()
                If Table IsNot Nothing Then Table.Focus()
            End If
        End Sub

        Private Sub Editor_Leave(ByVal sender As Object, ByVal e As EventArgs)
            If sender Is _editor Then CloseEditor()
        End Sub

        ''' <summary>Closes the editor, writing its value when the user changed it.</summary>
        Friend Sub CloseEditor()
            EndEdit(True)
        End Sub

        Private Sub HideEditor()
            EndEdit(False)
        End Sub

        Private Sub EndEdit(ByVal save As Boolean)
            Dim Editor = _editor
            If Editor Is Nothing Then Exit Sub
            _editor = Nothing
            RemoveHandler Editor.KeyDown, AddressOf Editor_KeyDown
            RemoveHandler Editor.Leave, AddressOf Editor_Leave
            If save AndAlso Editor.IsModified AndAlso ValidHandle(EditorHandle) Then
                Try
                    ' A value the field rejects is lost here, and the editor closes anyway. By
                    ' default DevExpress reports an invalid value and keeps the editor open so it
                    ' can be corrected.
                    SetRowCellValue(EditorHandle, EditorColumn.FieldName, Editor.EditValue)
                Catch ex As Exception
                    ' A value the field cannot hold is dropped, like a rejected edit.
                End Try
            End If
            RemoveBox(Editor)
        End Sub
    End Class
End Namespace
