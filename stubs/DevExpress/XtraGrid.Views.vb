' Stand-in for DevExpress.XtraGrid.Views (BaseView, GridView and their event args/options), written from
' how EasyRecruit calls them. A GridView draws through a virtual-mode WinForms DataGridView; a row handle
' is the index of a row in the view's own sorted and filtered list of DataRows, used the same by all members.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Namespace DevExpress.XtraGrid.Views.Base
    Public Enum ShowFilterPanelMode
        [Default]
        ShowAlways
        Never
    End Enum

    Public Class BaseView
        Inherits Component
        Implements ISupportInitialize
        Friend m_grid As GridControl
        Public Property Name As String = ""
        Public Property Tag As Object

        Public Property GridControl As GridControl
            Get
                Return m_grid
            End Get
            Set(value As GridControl)
                m_grid = value
            End Set
        End Property

        ' The control that shows this view inside its GridControl.
        Friend Overridable ReadOnly Property Host As Control
            Get
                Return Nothing
            End Get
        End Property
        Friend Overridable Function FocusView() As Boolean
            Return False
        End Function

        Public Overridable Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Overridable Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property PrevFocusedRowHandle As Integer
        Public ReadOnly Property FocusedRowHandle As Integer
        Public Sub New(prevHandle As Integer, focusedHandle As Integer)
            PrevFocusedRowHandle = prevHandle : FocusedRowHandle = focusedHandle
        End Sub
    End Class

    Public Class CellValueChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
        Public Sub New(rowHandle As Integer, column As GridColumn, value As Object)
            Me.RowHandle = rowHandle : Me.Column = column : Me.Value = value
        End Sub
    End Class

    Public Class RowCellCustomDrawEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property CellValue As Object
        Public Property DisplayText As String
        Public Property Handled As Boolean
        Public Sub New(rowHandle As Integer, column As GridColumn, appearance As AppearanceObject, cellValue As Object, displayText As String)
            Me.RowHandle = rowHandle : Me.Column = column : Me.Appearance = appearance : Me.CellValue = cellValue : Me.DisplayText = displayText
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid
    Public Enum DrawFocusRectStyle
        [Default]
        None
        CellFocus
        RowFocus
        RowFullFocus
    End Enum

    Public Class RowCellStyleEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property CellValue As Object
        Public ReadOnly Property Appearance As AppearanceObject
        Public Sub New(rowHandle As Integer, column As GridColumn, cellValue As Object, appearance As AppearanceObject)
            Me.RowHandle = rowHandle : Me.Column = column : Me.CellValue = cellValue : Me.Appearance = appearance
        End Sub
    End Class

    Public Class RowStyleEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Appearance As AppearanceObject
        Public Sub New(rowHandle As Integer, appearance As AppearanceObject)
            Me.RowHandle = rowHandle : Me.Appearance = appearance
        End Sub
    End Class

    Public Class GridViewAppearances
        Public ReadOnly Property ColumnFilterButton As New AppearanceObject
        Public ReadOnly Property ColumnFilterButtonActive As New AppearanceObject
        Public ReadOnly Property Empty As New AppearanceObject
        Public ReadOnly Property EvenRow As New AppearanceObject
        Public ReadOnly Property OddRow As New AppearanceObject
        Public ReadOnly Property FilterCloseButton As New AppearanceObject
        Public ReadOnly Property FilterPanel As New AppearanceObject
        Public ReadOnly Property FixedLine As New AppearanceObject
        Public ReadOnly Property FocusedCell As New AppearanceObject
        Public ReadOnly Property FocusedRow As New AppearanceObject
        Public ReadOnly Property FooterPanel As New AppearanceObject
        Public ReadOnly Property GroupButton As New AppearanceObject
        Public ReadOnly Property GroupFooter As New AppearanceObject
        Public ReadOnly Property GroupPanel As New AppearanceObject
        Public ReadOnly Property GroupRow As New AppearanceObject
        Public ReadOnly Property HeaderPanel As New AppearanceObject
        Public ReadOnly Property HideSelectionRow As New AppearanceObject
        Public ReadOnly Property HorzLine As New AppearanceObject
        Public ReadOnly Property Preview As New AppearanceObject
        Public ReadOnly Property Row As New AppearanceObject
        Public ReadOnly Property RowSeparator As New AppearanceObject
        Public ReadOnly Property SelectedRow As New AppearanceObject
        Public ReadOnly Property TopNewRow As New AppearanceObject
        Public ReadOnly Property VertLine As New AppearanceObject
        Friend Sub Hook(a As Action)
            For Each o In {Empty, FocusedRow, SelectedRow, HeaderPanel, HorzLine, VertLine}
                AddHandler o.Changed, Sub() a()
            Next
        End Sub
    End Class

    ' Options objects: settings that change the look call back into the view.
    Public Class ViewOptionsBase
        Friend View As GridView
        Protected Sub Changed()
            View?.ApplyOptions()
        End Sub
    End Class

    Public Class GridOptionsBehavior
        Inherits ViewOptionsBase
        Private ed As Boolean = True
        Public Property AllowPartialRedrawOnScrolling As Boolean = True
        Public Property Editable As Boolean
            Get
                Return ed
            End Get
            Set(value As Boolean)
                ed = value : Changed()
            End Set
        End Property
    End Class

    Public Class GridOptionsCustomization
        Inherits ViewOptionsBase
        Private mv As Boolean = True, rs As Boolean = True
        Public Property AllowFilter As Boolean = True
        Public Property AllowGroup As Boolean = True
        Public Property AllowSort As Boolean = True
        Public Property AllowColumnMoving As Boolean
            Get
                Return mv
            End Get
            Set(value As Boolean)
                mv = value : Changed()
            End Set
        End Property
        Public Property AllowColumnResizing As Boolean
            Get
                Return rs
            End Get
            Set(value As Boolean)
                rs = value : Changed()
            End Set
        End Property
    End Class

    Public Class GridOptionsDetail
        Public Property AllowZoomDetail As Boolean = True
        Public Property EnableMasterViewMode As Boolean = True
        Public Property ShowDetailTabs As Boolean = True
        Public Property SmartDetailExpand As Boolean = True
    End Class

    Public Class GridOptionsFilter
        Public Property AllowColumnMRUFilterList As Boolean = True
        Public Property AllowFilterEditor As Boolean = True
        Public Property AllowMRUFilterList As Boolean = True
    End Class

    Public Class GridOptionsMenu
        Public Property EnableColumnMenu As Boolean = True
        Public Property EnableFooterMenu As Boolean = True
        Public Property EnableGroupPanelMenu As Boolean = True
    End Class

    Public Class GridOptionsNavigation
        Public Property UseTabKey As Boolean = True
    End Class

    Public Class GridOptionsPrint
        Public Property PrintVertLines As Boolean = True
    End Class

    Public Class GridOptionsSelection
        Inherits ViewOptionsBase
        Private ms As Boolean
        Public Property EnableAppearanceFocusedCell As Boolean = True
        Public Property EnableAppearanceFocusedRow As Boolean = True
        Public Property MultiSelect As Boolean
            Get
                Return ms
            End Get
            Set(value As Boolean)
                ms = value : Changed()
            End Set
        End Property
    End Class

    Public Class GridOptionsView
        Inherits ViewOptionsBase
        Private autoW As Boolean = True, filt As Boolean, hdr As Boolean = True, ind As Boolean = True, prev As Boolean
        Public Property AutoCalcPreviewLineCount As Boolean
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property EnableAppearanceOddRow As Boolean
        Public Property ShowChildrenInGroupPanel As Boolean
        Public Property ShowDetailButtons As Boolean = True
        Public Property ShowFilterPanelMode As Base.ShowFilterPanelMode
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowFooter As Boolean
        Public Property ColumnAutoWidth As Boolean
            Get
                Return autoW
            End Get
            Set(value As Boolean)
                autoW = value : Changed()
            End Set
        End Property
        Public Property ShowAutoFilterRow As Boolean
            Get
                Return filt
            End Get
            Set(value As Boolean)
                filt = value : Changed()
            End Set
        End Property
        Public Property ShowColumnHeaders As Boolean
            Get
                Return hdr
            End Get
            Set(value As Boolean)
                hdr = value : Changed()
            End Set
        End Property
        Public Property ShowIndicator As Boolean
            Get
                Return ind
            End Get
            Set(value As Boolean)
                ind = value : Changed()
            End Set
        End Property
        Public Property ShowPreview As Boolean
            Get
                Return prev
            End Get
            Set(value As Boolean)
                prev = value : Changed()
            End Set
        End Property
    End Class

    Friend Class GridDgv
        Inherits DataGridView
        Public Sub New()
            DoubleBuffered = True
        End Sub
        ' Mono's DataGridView scrolls to the focused cell as columns are hidden and keeps drawing from
        ' that column after they are shown again: back to the first column, as after a resize.
        Friend Sub ScrollToFirstColumn()
            For Each sb In Controls.OfType(Of HScrollBar)() : sb.Value = 0 : Next
            OnResize(EventArgs.Empty)
        End Sub
    End Class

    ' The table view. Rows come from a DataView (main view) or from a master row's child rows (detail level).
    Public Class GridView
        Inherits Base.BaseView

        Private Const FilterHandle As Integer = DevExpress.XtraGrid.GridControl.AutoFilterRowHandle
        Private Const NewItemHandle As Integer = DevExpress.XtraGrid.GridControl.NewItemRowHandle
        Private Const Invalid As Integer = DevExpress.XtraGrid.GridControl.InvalidRowHandle

        Private ReadOnly dgv As New GridDgv
        Private ReadOnly hostPanel As New Panel
        Private ReadOnly filterBar As New Panel With {.Dock = DockStyle.Top, .Height = 21, .Visible = False, .TabIndex = 1}
        Private ReadOnly boxes As New Dictionary(Of GridColumn, TextBox)
        Private srcView, notifyView As DataView
        Private masterRow As DataRow, relation As DataRelation
        Private rows As New List(Of DataRow)
        Private dirty, needReset, resetFocus, inSync, pushing, settingFilter, filterFocused, suppressUp As Boolean
        Private focusIdx As Integer = -1, lastHandle As Integer = Invalid
        Private lastRow, pinned As DataRow
        Private focusCol, sortCol As GridColumn
        Private defaultCheck As RepositoryItemCheckEdit
        Private previewH As Integer = -1
        Private pendingFilterFocus, painting As Boolean
        Private linkFont As Font

        Public ReadOnly Property Columns As New GridColumnCollection
        Public ReadOnly Property SortInfo As New GridColumnSortInfoCollection
        Public ReadOnly Property Appearance As New GridViewAppearances
        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior
        Public ReadOnly Property OptionsCustomization As New GridOptionsCustomization
        Public ReadOnly Property OptionsDetail As New GridOptionsDetail
        Public ReadOnly Property OptionsFilter As New GridOptionsFilter
        Public ReadOnly Property OptionsMenu As New GridOptionsMenu
        Public ReadOnly Property OptionsNavigation As New GridOptionsNavigation
        Public ReadOnly Property OptionsPrint As New GridOptionsPrint
        Public ReadOnly Property OptionsSelection As New GridOptionsSelection
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public Property FocusRectStyle As DrawFocusRectStyle
        Public Property PreviewIndent As Integer
        ' ImageList or ImageCollection for column header images (GridColumn.ImageIndex).
        Public Property Images As Object
        Private m_preview As String = ""

        Public Event FocusedRowChanged As EventHandler(Of Base.FocusedRowChangedEventArgs)
        Public Event RowCellStyle As EventHandler(Of RowCellStyleEventArgs)
        Public Event RowStyle As EventHandler(Of RowStyleEventArgs)
        Public Event CustomDrawCell As EventHandler(Of Base.RowCellCustomDrawEventArgs)
        Public Event CellValueChanged As EventHandler(Of Base.CellValueChangedEventArgs)
        Public Event CellValueChanging As EventHandler(Of Base.CellValueChangedEventArgs)
        Public Event ColumnFilterChanged As EventHandler
        Public Event RowCountChanged As EventHandler
        Public Event Click As EventHandler
        Public Event DoubleClick As EventHandler
        Public Event KeyDown As KeyEventHandler
        Public Event KeyUp As KeyEventHandler
        Public Event KeyPress As KeyPressEventHandler
        Public Event MouseDown As MouseEventHandler
        Public Event MouseUp As MouseEventHandler
        Public Event MouseMove As MouseEventHandler

        Public Sub New()
            Columns.View = Me
            For Each o In New ViewOptionsBase() {OptionsBehavior, OptionsCustomization, OptionsSelection, OptionsView}
                o.View = Me
            Next
            Appearance.Hook(AddressOf ApplyOptions)
            With dgv
                .Dock = DockStyle.Fill
                .VirtualMode = True
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToResizeRows = False
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
                .BorderStyle = BorderStyle.None
                .BackgroundColor = SystemColors.Window
                .EnableHeadersVisualStyles = False
                .RowHeadersWidth = 24
                .ShowCellToolTips = False
            End With
            hostPanel.Controls.Add(dgv)
            hostPanel.Controls.Add(filterBar)
            AddHandler dgv.CellValueNeeded, AddressOf CellValueNeeded
            AddHandler dgv.CellValuePushed, AddressOf CellValuePushed
            AddHandler dgv.CellFormatting, AddressOf CellFormatting
            AddHandler dgv.CellPainting, AddressOf CellPainting
            AddHandler dgv.RowPostPaint, AddressOf RowPostPaint
            AddHandler dgv.CurrentCellChanged, AddressOf DgvCurrentCellChanged
            AddHandler dgv.ColumnHeaderMouseClick, AddressOf HeaderClick
            AddHandler dgv.MouseDown, AddressOf DgvMouseDown
            ' As in the original, MouseUp comes before Click (handlers set state in MouseUp that Click reads).
            AddHandler dgv.MouseUp, Sub(s, e)
                                        If Not suppressUp Then
                                            RaiseEvent MouseUp(Me, ToGrid(e))
                                            RaiseEvent Click(Me, EventArgs.Empty)
                                            m_grid?.RaiseViewClick(EventArgs.Empty)
                                        End If
                                        suppressUp = False
                                    End Sub
            AddHandler dgv.MouseMove, Sub(s, e) RaiseEvent MouseMove(Me, ToGrid(e))
            AddHandler dgv.DoubleClick, Sub(s, e)
                                            RaiseEvent DoubleClick(Me, e)
                                            m_grid?.RaiseViewDoubleClick(e)
                                        End Sub
            AddHandler dgv.KeyDown, Sub(s, e) RaiseEvent KeyDown(Me, e)
            AddHandler dgv.KeyUp, Sub(s, e) RaiseEvent KeyUp(Me, e)
            AddHandler dgv.KeyPress, Sub(s, e) RaiseEvent KeyPress(Me, e)
            AddHandler dgv.Enter, Sub()
                                      If filterFocused Then filterFocused = False : CheckFocusChange()
                                  End Sub
            AddHandler dgv.HandleCreated, Sub() dgv.BeginInvoke(New MethodInvoker(AddressOf AfterHandle))
            AddHandler dgv.ColumnWidthChanged, Sub() LayoutFilterBar()
            AddHandler dgv.ColumnDisplayIndexChanged, Sub() LayoutFilterBar()
            AddHandler dgv.ClientSizeChanged, Sub()
                                                  FitColumns() : LayoutFilterBar()
                                              End Sub
            AddHandler dgv.Scroll, Sub(s, e) If e.ScrollOrientation = ScrollOrientation.HorizontalScroll Then LayoutFilterBar()
            For Each sb In dgv.Controls.OfType(Of VScrollBar)()
                AddHandler sb.VisibleChanged, Sub() FitColumns()
            Next
            ApplyOptions()
        End Sub

        Friend Overrides ReadOnly Property Host As Control
            Get
                Return hostPanel
            End Get
        End Property
        Friend Overrides Function FocusView() As Boolean
            Return dgv.Focus()
        End Function
        Public Function Focus() As Boolean
            Return dgv.Focus()
        End Function

        Private Sub AfterHandle()
            EnsureRows()
            PushFocus()
            LayoutFilterBar()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                If notifyView IsNot Nothing Then RemoveHandler notifyView.ListChanged, AddressOf SourceChanged
                hostPanel.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

        Public Property PreviewFieldName As String
            Get
                Return m_preview
            End Get
            Set(value As String)
                m_preview = If(value, "") : ApplyOptions()
            End Set
        End Property

#Region "Data source and row list"
        ' The table the rows belong to.
        Friend ReadOnly Property SourceTable As DataTable
            Get
                If relation IsNot Nothing Then Return relation.ChildTable
                Return srcView?.Table
            End Get
        End Property

        ' Main view: rows of dv. Detail view: child rows of master through rel.
        Friend Sub SetSource(dv As DataView, master As DataRow, rel As DataRelation)
            Dim nv As DataView = If(rel Is Nothing, dv, If(rel Is relation, notifyView, New DataView(rel.ChildTable)))
            If nv IsNot notifyView Then
                If notifyView IsNot Nothing Then RemoveHandler notifyView.ListChanged, AddressOf SourceChanged
                notifyView = nv
                If nv IsNot Nothing Then AddHandler nv.ListChanged, AddressOf SourceChanged
            End If
            srcView = dv : masterRow = master : relation = rel : pinned = Nothing
            Dim t = SourceTable
            If t IsNot Nothing AndAlso Columns.Count = 0 Then PopulateColumns(t)
            needReset = True : resetFocus = True : dirty = True
            EnsureRows()
        End Sub

        Private Sub SourceChanged(sender As Object, e As ListChangedEventArgs)
            Select Case e.ListChangedType
                Case ListChangedType.ItemChanged, ListChangedType.PropertyDescriptorChanged
                    dgv.Invalidate()
                Case ListChangedType.Reset
                    needReset = True : MarkDirty()
                Case Else
                    MarkDirty()
            End Select
        End Sub

        Private Sub MarkDirty()
            If dirty Then Return
            dirty = True
            If dgv.IsHandleCreated Then dgv.BeginInvoke(New MethodInvoker(AddressOf EnsureRows))
        End Sub

        Private Iterator Function BaseRows() As IEnumerable(Of DataRow)
            If relation IsNot Nothing Then
                If masterRow Is Nothing OrElse masterRow.RowState = DataRowState.Deleted OrElse masterRow.RowState = DataRowState.Detached Then Return
                For Each r In masterRow.GetChildRows(relation)
                    If r.RowState <> DataRowState.Deleted Then Yield r
                Next
            ElseIf srcView IsNot Nothing Then
                For Each drv As DataRowView In srcView
                    Yield drv.Row
                Next
            End If
        End Function

        Private Shared Function Alive(r As DataRow) As Boolean
            Return r IsNot Nothing AndAlso r.RowState <> DataRowState.Deleted AndAlso r.RowState <> DataRowState.Detached
        End Function

        ' Brings the row list up to date with the source: after a reset it is rebuilt (filtered and sorted);
        ' otherwise rows keep their places, vanished rows drop out and new rows go to the end.
        Friend Sub EnsureRows()
            If Not dirty OrElse inSync OrElse painting Then Return
            inSync = True : dirty = False
            Dim oldCount = rows.Count
            Try
                Dim focusedRow = If(focusIdx >= 0 AndAlso focusIdx < rows.Count, rows(focusIdx), Nothing)
                Dim cur As New List(Of DataRow)
                For Each r In BaseRows()
                    If PassesFilter(r) OrElse r Is pinned Then cur.Add(r)
                Next
                If needReset Then
                    rows = Sorted(cur)
                Else
                    Dim curSet As New HashSet(Of DataRow)(cur)
                    Dim kept = rows.Where(Function(r) curSet.Contains(r)).ToList()
                    Dim keptSet As New HashSet(Of DataRow)(kept)
                    For Each r In cur
                        If Not keptSet.Contains(r) Then kept.Add(r)
                    Next
                    rows = kept
                End If
                Dim idx = If(focusedRow Is Nothing OrElse resetFocus, -1, rows.IndexOf(focusedRow))
                If idx < 0 Then idx = If(resetFocus OrElse needReset, 0, Math.Min(focusIdx, rows.Count - 1))
                focusIdx = If(rows.Count = 0, -1, Math.Max(0, idx))
                needReset = False : resetFocus = False
                PushToGrid()
            Finally
                inSync = False
            End Try
            If rows.Count <> oldCount Then RaiseEvent RowCountChanged(Me, EventArgs.Empty)
            CheckFocusChange()
        End Sub

        Private Function Sorted(list As List(Of DataRow)) As List(Of DataRow)
            If sortCol Is Nothing OrElse sortCol.View IsNot Me Then Return list
            Dim f = sortCol.FieldName
            Dim cmp = Comparer(Of Object).Create(AddressOf CompareValues)
            If sortCol.sortOrd = DevExpress.Data.ColumnSortOrder.Descending Then
                Return list.OrderByDescending(Function(r) RowValue(r, f), cmp).ToList()
            End If
            Return list.OrderBy(Function(r) RowValue(r, f), cmp).ToList()
        End Function

        Private Shared Function CompareValues(a As Object, b As Object) As Integer
            Dim na = a Is Nothing OrElse IsDBNull(a), nb = b Is Nothing OrElse IsDBNull(b)
            If na OrElse nb Then Return If(na, If(nb, 0, -1), 1)
            If a.GetType() Is b.GetType() AndAlso TypeOf a Is IComparable Then Return CType(a, IComparable).CompareTo(b)
            If IsNumeric(a) AndAlso IsNumeric(b) Then Return Decimal.Compare(CDec(a), CDec(b))
            Return String.Compare(a.ToString(), b.ToString(), StringComparison.CurrentCultureIgnoreCase)
        End Function

        Private Function PassesFilter(r As DataRow) As Boolean
            If Not OptionsView.ShowAutoFilterRow Then Return True
            For Each c In Columns
                If c.FilterText <> "" AndAlso Not GetDisplayText(r, c).StartsWith(c.FilterText, StringComparison.CurrentCultureIgnoreCase) Then Return False
            Next
            Return True
        End Function

        Private Sub PushToGrid()
            Dim was = pushing
            pushing = True
            Try
                If dgv.IsCurrentCellInEditMode Then dgv.CancelEdit() : dgv.EndEdit()
                Dim n = If(dgv.ColumnCount = 0, 0, rows.Count)
                If dgv.RowCount <> n Then dgv.RowCount = n : FitColumns()
                dgv.Invalidate()
                PushFocus()
            Catch ex As InvalidOperationException
            Finally
                pushing = was
            End Try
        End Sub

        ' Moves the DataGridView's current cell to the focused row.
        Private Sub PushFocus()
            If focusIdx < 0 OrElse focusIdx >= dgv.RowCount Then Return
            Dim dc = FocusDgvColumn()
            If dc Is Nothing Then Return
            Dim cur = dgv.CurrentCell
            If cur IsNot Nothing AndAlso cur.RowIndex = focusIdx AndAlso cur.ColumnIndex = dc.Index Then Return
            Dim was = pushing
            pushing = True
            Try
                dgv.CurrentCell = dgv(dc.Index, focusIdx)
            Catch ex As Exception
            Finally
                pushing = was
            End Try
        End Sub

        Private Function FocusDgvColumn() As DataGridViewColumn
            Dim dc = DcOf(focusCol)
            If dc IsNot Nothing AndAlso dc.Visible Then Return dc
            Return dgv.Columns.Cast(Of DataGridViewColumn)().Where(Function(x) x.Visible).OrderBy(Function(x) x.DisplayIndex).FirstOrDefault()
        End Function

        Private Function DcOf(c As GridColumn) As DataGridViewColumn
            If c Is Nothing OrElse dgv.ColumnCount <> Columns.Count Then Return Nothing
            Dim i = Columns.IndexOf(c)
            Return If(i < 0, Nothing, dgv.Columns(i))
        End Function

        Private Sub DgvCurrentCellChanged(sender As Object, e As EventArgs)
            If pushing OrElse inSync Then Return
            Dim c = dgv.CurrentCell
            If c Is Nothing Then Return
            If c.RowIndex >= 0 AndAlso c.RowIndex < rows.Count Then focusIdx = c.RowIndex
            If c.ColumnIndex < Columns.Count Then focusCol = Columns(c.ColumnIndex)
            filterFocused = False
            CheckFocusChange()
        End Sub

        Private Sub CheckFocusChange()
            Dim h = If(filterFocused, FilterHandle, If(focusIdx >= 0 AndAlso focusIdx < rows.Count, focusIdx, Invalid))
            Dim r = If(h >= 0, rows(h), Nothing)
            If h = lastHandle AndAlso r Is lastRow Then Return
            Dim prev = lastHandle
            lastHandle = h : lastRow = r
            RaiseEvent FocusedRowChanged(Me, New Base.FocusedRowChangedEventArgs(prev, h))
            If m_grid IsNot Nothing AndAlso m_grid.MainView Is Me Then m_grid.UpdateDetail()
        End Sub
#End Region

#Region "Columns"
        Public Sub PopulateColumns()
            PopulateColumns(SourceTable)
        End Sub
        Public Sub PopulateColumns(table As DataTable)
            If table IsNot Nothing Then PopulateColumns(table.Columns)
        End Sub
        Public Sub PopulateColumns(cols As DataColumnCollection)
            Dim list As New List(Of GridColumn)
            For Each dcol As DataColumn In cols
                list.Add(New GridColumn With {.FieldName = dcol.ColumnName, .Caption = dcol.ColumnName, .visIdx = list.Count})
            Next
            Dim filtered = Columns.Any(Function(c) c.FilterText <> "")
            sortCol = Nothing : focusCol = Nothing
            Columns.ReplaceAll(list)
            needReset = True : dirty = True
            EnsureRows()
            ' The old columns' filter went with them: the view says so, as for any filter change.
            If filtered Then RaiseEvent ColumnFilterChanged(Me, EventArgs.Empty)
        End Sub

        ' Called after columns were added or removed: renumbers visible columns and rebuilds the grid's columns.
        Friend Sub ColumnsChanged()
            Dim vis = Columns.Where(Function(c) c.visIdx >= 0).OrderBy(Function(c) c.visIdx).ToList()
            For i As Integer = 0 To vis.Count - 1 : vis(i).visIdx = i : Next
            If sortCol Is Nothing OrElse sortCol.View IsNot Me Then sortCol = Columns.FirstOrDefault(Function(c) c.sortOrd <> DevExpress.Data.ColumnSortOrder.None)
            RebuildGridColumns()
        End Sub

        Friend Sub ColumnChanged(c As GridColumn, structural As Boolean)
            If structural Then
                RebuildGridColumns()
            Else
                Dim dc = DcOf(c)
                If dc IsNot Nothing Then ApplyColumn(c, dc)
                FitColumns()
                LayoutFilterBar()
            End If
        End Sub

        Friend Sub SetVisibleIndex(col As GridColumn, v As Integer)
            Dim vis = Columns.Where(Function(c) c IsNot col AndAlso c.visIdx >= 0).OrderBy(Function(c) c.visIdx).ToList()
            If v >= 0 Then vis.Insert(Math.Min(v, vis.Count), col) Else col.visIdx = -1
            For i As Integer = 0 To vis.Count - 1 : vis(i).visIdx = i : Next
            ApplyColumnLayout()
            dgv.ScrollToFirstColumn()
        End Sub

        Private Sub RebuildGridColumns()
            Dim was = pushing
            pushing = True
            Try
                If dgv.IsCurrentCellInEditMode Then dgv.CancelEdit()
                dgv.RowCount = 0
                dgv.Columns.Clear()
                For Each c In Columns
                    Dim dc As DataGridViewColumn = If(IsCheck(c), CType(New DataGridViewCheckBoxColumn With {.ThreeState = True}, DataGridViewColumn), New DataGridViewTextBoxColumn)
                    dc.SortMode = DataGridViewColumnSortMode.Programmatic
                    dgv.Columns.Add(dc)
                Next
                ApplyColumnLayout()
            Catch ex As InvalidOperationException
            Finally
                pushing = was
            End Try
            PushToGrid()
        End Sub

        Private Sub ApplyColumnLayout()
            If dgv.ColumnCount <> Columns.Count Then Return
            Dim was = pushing
            pushing = True
            Try
                For i As Integer = 0 To Columns.Count - 1 : ApplyColumn(Columns(i), dgv.Columns(i)) : Next
                Dim order = Columns.OrderBy(Function(c) If(c.visIdx < 0, Integer.MaxValue, c.visIdx)).ToList()
                For i As Integer = 0 To order.Count - 1 : dgv.Columns(Columns.IndexOf(order(i))).DisplayIndex = i : Next
                PushFocus()
            Catch ex As InvalidOperationException
            Finally
                pushing = was
            End Try
            FitColumns()
            LayoutFilterBar()
        End Sub

        ' ColumnAutoWidth: visible columns share the grid's width in proportion to their Width.
        Private Sub FitColumns()
            If Not OptionsView.ColumnAutoWidth OrElse dgv.ColumnCount <> Columns.Count Then Return
            Dim vis = Columns.Where(Function(c) c.visIdx >= 0).OrderBy(Function(c) c.visIdx).ToList()
            Dim avail = dgv.ClientSize.Width - If(dgv.RowHeadersVisible, dgv.RowHeadersWidth, 0) - 2
            If dgv.Controls.OfType(Of VScrollBar)().Any(Function(b) b.Visible) Then avail -= SystemInformation.VerticalScrollBarWidth
            If vis.Count = 0 OrElse avail < vis.Count * 12 Then Return
            Dim total = vis.Sum(Function(c) CDbl(c.Width)), used = 0
            For i As Integer = 0 To vis.Count - 1
                Dim dc = dgv.Columns(Columns.IndexOf(vis(i)))
                Dim w = If(i = vis.Count - 1, avail - used, CInt(avail * vis(i).Width / total))
                w = Math.Max(w, dc.MinimumWidth)
                If dc.Width <> w Then dc.Width = w
                used += w
            Next
        End Sub

        Private Sub ApplyColumn(c As GridColumn, dc As DataGridViewColumn)
            dc.HeaderText = c.Caption
            dc.MinimumWidth = Math.Max(2, c.MinWidth)
            If Not OptionsView.ColumnAutoWidth Then dc.Width = Math.Max(c.Width, dc.MinimumWidth)
            dc.ReadOnly = IsCheck(c) OrElse Not CanEdit(c)
            dc.Resizable = If(OptionsCustomization.AllowColumnResizing, DataGridViewTriState.True, DataGridViewTriState.False)
            dc.Visible = c.visIdx >= 0
            dc.HeaderCell.SortGlyphDirection = If(c Is sortCol, If(c.sortOrd = DevExpress.Data.ColumnSortOrder.Descending, SortOrder.Descending, SortOrder.Ascending), SortOrder.None)
        End Sub

        Private Function FieldType(c As GridColumn) As Type
            Dim t = SourceTable
            Return If(t IsNot Nothing AndAlso t.Columns.Contains(c.FieldName), t.Columns(c.FieldName).DataType, GetType(Object))
        End Function
        Private Function IsCheck(c As GridColumn) As Boolean
            Return TypeOf c.ColumnEdit Is RepositoryItemCheckEdit OrElse (c.ColumnEdit Is Nothing AndAlso FieldType(c) Is GetType(Boolean))
        End Function
        Private Function CheckRepo(c As GridColumn) As RepositoryItemCheckEdit
            Dim r = TryCast(c.ColumnEdit, RepositoryItemCheckEdit)
            If r IsNot Nothing Then Return r
            If defaultCheck Is Nothing Then defaultCheck = New RepositoryItemCheckEdit
            Return defaultCheck
        End Function
        Private Function CanEdit(c As GridColumn) As Boolean
            Return OptionsBehavior.Editable AndAlso c.OptionsColumn.AllowEdit AndAlso Not c.OptionsColumn.ReadOnly AndAlso (c.ColumnEdit Is Nothing OrElse Not c.ColumnEdit.ReadOnly)
        End Function

        Public Sub BestFitColumns()
            EnsureRows()
            For Each c In Columns
                If c.visIdx < 0 Then Continue For
                Dim w = TextRenderer.MeasureText(c.Caption, If(dgv.ColumnHeadersDefaultCellStyle.Font, dgv.Font)).Width + 24
                For i As Integer = 0 To Math.Min(rows.Count, 200) - 1
                    w = Math.Max(w, TextRenderer.MeasureText(GetDisplayText(rows(i), c), dgv.Font).Width + 10)
                Next
                c.Width = w
            Next
        End Sub

        Public Property FocusedColumn As GridColumn
            Get
                If focusCol IsNot Nothing AndAlso focusCol.View Is Me Then Return focusCol
                Return Columns.Where(Function(c) c.visIdx >= 0).OrderBy(Function(c) c.visIdx).FirstOrDefault()
            End Get
            Set(value As GridColumn)
                focusCol = value
                If filterFocused Then FocusFilterBox() Else PushFocus()
            End Set
        End Property
#End Region

#Region "Options and appearance"
        Friend Sub ApplyOptions()
            Dim was = pushing
            pushing = True
            Try
                dgv.ReadOnly = False
                dgv.MultiSelect = OptionsSelection.MultiSelect
                dgv.RowHeadersVisible = OptionsView.ShowIndicator
                dgv.ColumnHeadersVisible = OptionsView.ShowColumnHeaders
                dgv.AllowUserToOrderColumns = OptionsCustomization.AllowColumnMoving
                dgv.AllowUserToResizeColumns = OptionsCustomization.AllowColumnResizing
                Dim a = Appearance
                dgv.BackgroundColor = If(a.Empty.BackColor.IsEmpty, SystemColors.Window, a.Empty.BackColor)
                Dim line = If(a.HorzLine.BackColor.IsEmpty, a.VertLine.BackColor, a.HorzLine.BackColor)
                If Not line.IsEmpty Then dgv.GridColor = line
                Dim hs = dgv.ColumnHeadersDefaultCellStyle
                If Not a.HeaderPanel.BackColor.IsEmpty Then hs.BackColor = a.HeaderPanel.BackColor
                If Not a.HeaderPanel.ForeColor.IsEmpty Then hs.ForeColor = a.HeaderPanel.ForeColor
                If a.HeaderPanel.HasFont Then hs.Font = a.HeaderPanel.Font
                Dim sel = If(a.FocusedRow.BackColor.IsEmpty, a.SelectedRow, a.FocusedRow)
                dgv.DefaultCellStyle.SelectionBackColor = If(sel.BackColor.IsEmpty, SystemColors.Highlight, sel.BackColor)
                dgv.DefaultCellStyle.SelectionForeColor = If(sel.ForeColor.IsEmpty, SystemColors.HighlightText, sel.ForeColor)
                Dim ph = If(OptionsView.ShowPreview AndAlso m_preview <> "", dgv.Font.Height + 4, 0)
                If ph <> previewH Then
                    previewH = ph
                    dgv.RowTemplate.Height = dgv.Font.Height + 9 + ph
                    dgv.DefaultCellStyle.Padding = New Padding(0, 0, 0, ph)
                    dgv.RowCount = 0
                End If
                filterBar.Visible = OptionsView.ShowAutoFilterRow
                ApplyColumnLayout()
            Catch ex As InvalidOperationException
            Finally
                pushing = was
            End Try
            If Not OptionsView.ShowAutoFilterRow AndAlso Columns.Any(Function(c) c.FilterText <> "") Then
                For Each c In Columns : c.FilterText = "" : Next
                needReset = True : dirty = True
                EnsureRows()
            Else
                PushToGrid()
            End If
        End Sub

        Private Sub CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
            If e.RowIndex < 0 OrElse e.RowIndex >= rows.Count OrElse e.ColumnIndex >= Columns.Count Then Return
            Dim c = Columns(e.ColumnIndex)
            Dim a As New AppearanceObject
            Dim baseA = If(OptionsView.EnableAppearanceEvenRow AndAlso e.RowIndex Mod 2 = 1, Appearance.EvenRow, Appearance.Row)
            a.Assign(baseA)
            Dim ca = c.AppearanceCell
            If Not ca.BackColor.IsEmpty Then a.BackColor = ca.BackColor
            If Not ca.ForeColor.IsEmpty Then a.ForeColor = ca.ForeColor
            If ca.HasFont Then a.Font = ca.Font
            If TypeOf c.ColumnEdit Is RepositoryItemHyperLinkEdit Then
                If linkFont Is Nothing Then linkFont = New Font(dgv.Font, FontStyle.Underline)
                a.ForeColor = Color.Blue : a.Font = linkFont
            End If
            Dim v = RowValue(rows(e.RowIndex), c.FieldName)
            painting = True
            Try
                RaiseEvent RowStyle(Me, New RowStyleEventArgs(e.RowIndex, a))
                RaiseEvent RowCellStyle(Me, New RowCellStyleEventArgs(e.RowIndex, c, v, a))
                RaiseEvent CustomDrawCell(Me, New Base.RowCellCustomDrawEventArgs(e.RowIndex, c, a, v, CStr(If(TypeOf e.Value Is String, e.Value, ""))))
            Catch ex As Exception
            Finally
                painting = False
            End Try
            If Not a.BackColor.IsEmpty Then e.CellStyle.BackColor = a.BackColor
            If Not a.ForeColor.IsEmpty Then e.CellStyle.ForeColor = a.ForeColor
            If a.HasFont Then e.CellStyle.Font = a.Font
            Dim h = ca.TextOptions.HAlignment
            If h <> HorzAlignment.Default Then e.CellStyle.Alignment = If(h = HorzAlignment.Far, DataGridViewContentAlignment.MiddleRight, If(h = HorzAlignment.Center, DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.MiddleLeft))
        End Sub

        ' Draws column header images and image-combo cell images next to the text.
        Private Sub CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs)
            If e.ColumnIndex < 0 OrElse e.ColumnIndex >= Columns.Count Then Return
            Dim c = Columns(e.ColumnIndex)
            Dim img As Image = Nothing
            If e.RowIndex = -1 Then
                If c.ImageIndex >= 0 Then img = ImageAt(Images, c.ImageIndex)
            ElseIf e.RowIndex < rows.Count Then
                Dim ic = TryCast(c.ColumnEdit, RepositoryItemImageComboBox)
                If ic IsNot Nothing Then img = ic.GetImage(RowValue(rows(e.RowIndex), c.FieldName))
            End If
            If img Is Nothing Then Return
            e.Paint(e.CellBounds, DataGridViewPaintParts.All And Not DataGridViewPaintParts.ContentForeground)
            Dim b = e.CellBounds
            Dim text = CStr(If(e.FormattedValue, ""))
            Dim x = If(text = "" AndAlso c.ImageAlignment = StringAlignment.Center, b.X + (b.Width - img.Width) \ 2, b.X + 2)
            e.Graphics.DrawImage(img, x, b.Y + (b.Height - img.Height) \ 2, img.Width, img.Height)
            If text <> "" Then TextRenderer.DrawText(e.Graphics, text, e.CellStyle.Font, New Rectangle(x + img.Width + 2, b.Y, b.Right - x - img.Width - 2, b.Height),
                                                    If((e.State And DataGridViewElementStates.Selected) <> 0, e.CellStyle.SelectionForeColor, e.CellStyle.ForeColor), TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            e.Handled = True
        End Sub

        Private Shared Function ImageAt(list As Object, i As Integer) As Image
            Dim il = TryCast(list, ImageList)
            If il IsNot Nothing Then Return If(i < il.Images.Count, il.Images(i), Nothing)
            Dim ic = TryCast(list, ImageCollection)
            Return If(ic IsNot Nothing AndAlso i < ic.Images.Count, ic.Images(i), Nothing)
        End Function

        ' The preview line (PreviewFieldName) under each row.
        Private Sub RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs)
            If previewH <= 0 OrElse e.RowIndex >= rows.Count Then Return
            Dim b = e.RowBounds
            Dim x = b.X + If(dgv.RowHeadersVisible, dgv.RowHeadersWidth, 0) + PreviewIndent
            Dim r As New Rectangle(x, b.Bottom - previewH - 1, Math.Max(0, b.Right - x), previewH)
            Dim p = Appearance.Preview
            If Not p.BackColor.IsEmpty Then Using br As New SolidBrush(p.BackColor) : e.Graphics.FillRectangle(br, r) : End Using
            Dim v = RowValue(rows(e.RowIndex), m_preview)
            TextRenderer.DrawText(e.Graphics, If(v Is Nothing OrElse IsDBNull(v), "", v.ToString()), dgv.Font, r,
                                  If((e.State And DataGridViewElementStates.Selected) <> 0, dgv.DefaultCellStyle.SelectionForeColor, If(p.ForeColor.IsEmpty, Color.DimGray, p.ForeColor)),
                                  TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
        End Sub
#End Region

#Region "Cell values"
        Private Shared Function RowValue(r As DataRow, field As String) As Object
            If r Is Nothing OrElse field Is Nothing OrElse r.RowState = DataRowState.Deleted OrElse Not r.Table.Columns.Contains(field) Then Return Nothing
            Return r(field)
        End Function

        Private Function GetDisplayText(r As DataRow, c As GridColumn) As String
            Dim v = RowValue(r, c.FieldName)
            Dim ed = c.ColumnEdit
            If TypeOf ed Is RepositoryItemImageComboBox OrElse TypeOf ed Is RepositoryItemCheckEdit Then Return ed.GetDisplayText(v)
            If v Is Nothing OrElse IsDBNull(v) OrElse TypeOf v Is Byte() Then Return ""
            If c.DisplayFormat.FormatType <> FormatType.None AndAlso c.DisplayFormat.FormatString <> "" Then
                If TypeOf v Is TimeSpan Then v = Date.MinValue.Add(CType(v, TimeSpan))
                Return c.DisplayFormat.GetDisplayText(v)
            End If
            If ed IsNot Nothing Then Return ed.GetDisplayText(v)
            If TypeOf v Is Date AndAlso CDate(v).TimeOfDay = TimeSpan.Zero Then Return CDate(v).ToShortDateString()
            Return v.ToString()
        End Function

        Private Sub CellValueNeeded(sender As Object, e As DataGridViewCellValueEventArgs)
            If e.RowIndex >= rows.Count OrElse e.ColumnIndex >= Columns.Count Then Return
            Dim c = Columns(e.ColumnIndex), r = rows(e.RowIndex)
            If IsCheck(c) Then
                e.Value = CheckRepo(c).CheckStateFromValue(RowValue(r, c.FieldName))
            Else
                e.Value = GetDisplayText(r, c)
            End If
        End Sub

        ' Text typed into a cell goes back to the row, converted to the field's type.
        Private Sub CellValuePushed(sender As Object, e As DataGridViewCellValueEventArgs)
            If e.RowIndex >= rows.Count OrElse e.ColumnIndex >= Columns.Count Then Return
            Dim c = Columns(e.ColumnIndex)
            Dim v As Object = e.Value
            If TypeOf v Is String AndAlso CStr(v) = GetDisplayText(rows(e.RowIndex), c) Then Return
            Dim t = FieldType(c)
            If TypeOf v Is String AndAlso t IsNot GetType(String) AndAlso t IsNot GetType(Object) Then
                Dim s = CStr(v).Trim()
                If s = "" Then
                    v = Nothing
                Else
                    Try
                        v = Convert.ChangeType(s, t, Globalization.CultureInfo.CurrentCulture)
                    Catch ex As Exception
                        Return
                    End Try
                End If
            End If
            RaiseEvent CellValueChanging(Me, New Base.CellValueChangedEventArgs(e.RowIndex, c, v))
            SetRowCellValue(e.RowIndex, c, v)
        End Sub

        Public Function GetRowCellValue(rowHandle As Integer, fieldName As String) As Object
            EnsureRows()
            If rowHandle = FilterHandle OrElse rowHandle = NewItemHandle Then
                Dim c = Columns(fieldName)
                Return If(c Is Nothing OrElse c.FilterText = "", Nothing, c.FilterText)
            End If
            Return RowValue(GetDataRow(rowHandle), fieldName)
        End Function
        Public Function GetRowCellValue(rowHandle As Integer, column As GridColumn) As Object
            Return If(column Is Nothing, Nothing, GetRowCellValue(rowHandle, column.FieldName))
        End Function
        Public Function GetFocusedRowCellValue(fieldName As String) As Object
            Return GetRowCellValue(FocusedRowHandle, fieldName)
        End Function
        Public Function GetFocusedRowCellValue(column As GridColumn) As Object
            Return GetRowCellValue(FocusedRowHandle, column)
        End Function
        Public Function GetRowCellDisplayText(rowHandle As Integer, column As GridColumn) As String
            Dim r = GetDataRow(rowHandle)
            Return If(r Is Nothing OrElse column Is Nothing, "", GetDisplayText(r, column))
        End Function
        Public Function GetRowCellDisplayText(rowHandle As Integer, fieldName As String) As String
            Return GetRowCellDisplayText(rowHandle, Columns(fieldName))
        End Function

        Public Sub SetRowCellValue(rowHandle As Integer, fieldName As String, value As Object)
            EnsureRows()
            If rowHandle = FilterHandle OrElse rowHandle = NewItemHandle Then
                Dim c = Columns(fieldName)
                If c IsNot Nothing Then c.FilterText = If(value Is Nothing OrElse IsDBNull(value), "", value.ToString()) : FilterChanged(c)
                Return
            End If
            Dim r = GetDataRow(rowHandle)
            If r Is Nothing OrElse fieldName Is Nothing OrElse Not r.Table.Columns.Contains(fieldName) Then Return
            Dim dcol = r.Table.Columns(fieldName)
            If value Is Nothing OrElse (TypeOf value Is String AndAlso CStr(value) = "" AndAlso dcol.DataType IsNot GetType(String)) Then value = DBNull.Value
            r(dcol) = value
            dgv.InvalidateRow(rowHandle)
            RaiseEvent CellValueChanged(Me, New Base.CellValueChangedEventArgs(rowHandle, Columns(fieldName), value))
        End Sub
        Public Sub SetRowCellValue(rowHandle As Integer, column As GridColumn, value As Object)
            If column IsNot Nothing Then SetRowCellValue(rowHandle, column.FieldName, value)
        End Sub
        Public Sub SetFocusedRowCellValue(fieldName As String, value As Object)
            SetRowCellValue(FocusedRowHandle, fieldName, value)
        End Sub

        Public Function GetDataRow(rowHandle As Integer) As DataRow
            EnsureRows()
            Return If(rowHandle >= 0 AndAlso rowHandle < rows.Count AndAlso Alive(rows(rowHandle)), rows(rowHandle), Nothing)
        End Function
        Public Function GetFocusedDataRow() As DataRow
            Return GetDataRow(FocusedRowHandle)
        End Function
        Public Function IsFilterRow(rowHandle As Integer) As Boolean
            Return rowHandle = FilterHandle
        End Function
        Public Function IsValidRowHandle(rowHandle As Integer) As Boolean
            Return GetDataRow(rowHandle) IsNot Nothing
        End Function
#End Region

#Region "Rows, focus and selection"
        Public ReadOnly Property RowCount As Integer
            Get
                EnsureRows()
                Return rows.Count
            End Get
        End Property

        Public Property FocusedRowHandle As Integer
            Get
                EnsureRows()
                Return If(filterFocused, FilterHandle, If(focusIdx >= 0 AndAlso focusIdx < rows.Count, focusIdx, Invalid))
            End Get
            Set(value As Integer)
                EnsureRows()
                If value = FilterHandle OrElse value = NewItemHandle Then
                    If OptionsView.ShowAutoFilterRow Then filterFocused = True : FocusFilterBox() : CheckFocusChange()
                    Return
                End If
                If value < 0 OrElse value >= rows.Count Then Return
                filterFocused = False
                focusIdx = value
                PushFocus()
                CheckFocusChange()
            End Set
        End Property

        Public Property TopRowIndex As Integer
            Get
                Return Math.Max(0, dgv.FirstDisplayedScrollingRowIndex)
            End Get
            Set(value As Integer)
                EnsureRows()
                Try
                    If value >= 0 AndAlso value < dgv.RowCount Then dgv.FirstDisplayedScrollingRowIndex = value
                Catch ex As Exception
                End Try
            End Set
        End Property

        Public Sub AddNewRow()
            EnsureRows()
            Dim t = SourceTable
            If t Is Nothing Then Return
            Dim r = t.NewRow()
            If relation IsNot Nothing AndAlso masterRow IsNot Nothing Then
                For k As Integer = 0 To relation.ChildColumns.Length - 1
                    r(relation.ChildColumns(k)) = masterRow(relation.ParentColumns(k))
                Next
            End If
            pinned = r
            t.Rows.Add(r)
            dirty = True
            EnsureRows()
            Dim i = rows.IndexOf(r)
            If i < 0 Then rows.Add(r) : i = rows.Count - 1 : PushToGrid() : RaiseEvent RowCountChanged(Me, EventArgs.Empty)
            FocusedRowHandle = i
        End Sub

        Public Sub DeleteRow(rowHandle As Integer)
            Dim r = GetDataRow(rowHandle)
            If r Is Nothing Then Return
            Dim selected = SelectedHandles().Where(Function(h) h <> rowHandle).Select(Function(h) If(h > rowHandle, h - 1, h)).ToList()
            rows.RemoveAt(rowHandle)
            If r Is pinned Then pinned = Nothing
            r.Delete()
            If focusIdx > rowHandle OrElse focusIdx >= rows.Count Then focusIdx -= 1
            If focusIdx < 0 AndAlso rows.Count > 0 Then focusIdx = 0
            dirty = True
            EnsureRows()
            If OptionsSelection.MultiSelect Then
                dgv.ClearSelection()
                For Each h In selected : SelectRow(h) : Next
            End If
            RaiseEvent RowCountChanged(Me, EventArgs.Empty)
        End Sub

        Public Sub DeleteSelectedRows()
            For Each h In SelectedHandles().OrderByDescending(Function(x) x) : DeleteRow(h) : Next
        End Sub

        ' Rebuilds the row list from the source (new filter/sort applied); the focused row keeps focus.
        Public Sub RefreshData()
            needReset = True : dirty = True
            EnsureRows()
            dgv.Invalidate()
        End Sub

        Private Function SelectedHandles() As List(Of Integer)
            EnsureRows()
            Dim res As New List(Of Integer)
            If OptionsSelection.MultiSelect Then
                For Each r As DataGridViewRow In dgv.SelectedRows
                    If r.Index < rows.Count Then res.Add(r.Index)
                Next
                res.Sort()
            Else
                Dim h = FocusedRowHandle
                If h >= 0 Then res.Add(h)
            End If
            Return res
        End Function
        Public Function GetSelectedRows() As Integer()
            Return SelectedHandles().ToArray()
        End Function
        Public ReadOnly Property SelectedRowsCount As Integer
            Get
                Return SelectedHandles().Count
            End Get
        End Property
        Public Sub SelectRow(rowHandle As Integer)
            EnsureRows()
            If rowHandle >= 0 AndAlso rowHandle < dgv.RowCount Then dgv.Rows(rowHandle).Selected = True
        End Sub
        Public Sub UnselectRow(rowHandle As Integer)
            EnsureRows()
            If rowHandle >= 0 AndAlso rowHandle < dgv.RowCount Then dgv.Rows(rowHandle).Selected = False
        End Sub
        Public Function IsRowSelected(rowHandle As Integer) As Boolean
            Return SelectedHandles().Contains(rowHandle)
        End Function
        Public Sub SelectAll()
            If OptionsSelection.MultiSelect Then dgv.SelectAll()
        End Sub
        Public Sub ClearSelection()
            dgv.ClearSelection()
        End Sub

        Public Sub CollapseAllDetails()
        End Sub
        Public Sub ExpandAllGroups()
        End Sub
#End Region

#Region "Sorting"
        Friend Sub SortBy(col As GridColumn, order As DevExpress.Data.ColumnSortOrder)
            For Each c In Columns
                If c IsNot col Then c.sortOrd = DevExpress.Data.ColumnSortOrder.None
            Next
            col.sortOrd = order
            sortCol = If(order = DevExpress.Data.ColumnSortOrder.None, Nothing, col)
            ApplyColumnLayout()
            RefreshData()
        End Sub

        Private Sub HeaderClick(sender As Object, e As DataGridViewCellMouseEventArgs)
            If e.Button <> MouseButtons.Left OrElse e.ColumnIndex >= Columns.Count OrElse Not OptionsCustomization.AllowSort Then Return
            Dim c = Columns(e.ColumnIndex)
            If c.OptionsColumn.AllowSort = DefaultBoolean.False Then Return
            SortBy(c, If(c Is sortCol AndAlso c.sortOrd = DevExpress.Data.ColumnSortOrder.Ascending, DevExpress.Data.ColumnSortOrder.Descending, DevExpress.Data.ColumnSortOrder.Ascending))
        End Sub
#End Region

#Region "Auto filter row"
        ' One text box per visible column above the grid; a row passes when its display text starts with the text.
        Private Sub LayoutFilterBar()
            If Not OptionsView.ShowAutoFilterRow Then Return
            For Each k In boxes.Keys.Where(Function(c) c.View IsNot Me).ToList()
                boxes(k).Dispose() : boxes.Remove(k)
            Next
            For Each c In Columns
                Dim tb As TextBox = Nothing
                If Not boxes.TryGetValue(c, tb) Then
                    tb = New TextBox With {.Tag = c, .BorderStyle = BorderStyle.FixedSingle, .TabStop = False}
                    AddHandler tb.TextChanged, AddressOf FilterBoxChanged
                    AddHandler tb.Enter, Sub(s, e)
                                             focusCol = CType(CType(s, TextBox).Tag, GridColumn)
                                             If Not filterFocused Then filterFocused = True : CheckFocusChange()
                                         End Sub
                    AddHandler tb.KeyDown, Sub(s, e)
                                               If e.KeyCode = Keys.Down AndAlso rows.Count > 0 Then e.Handled = True : dgv.Focus() : FocusedRowHandle = 0
                                           End Sub
                    boxes(c) = tb
                    filterBar.Controls.Add(tb)
                End If
                Dim dc = DcOf(c)
                Dim r = If(dc IsNot Nothing AndAlso dc.Visible AndAlso dgv.IsHandleCreated, dgv.GetColumnDisplayRectangle(dc.Index, False), Rectangle.Empty)
                tb.Visible = r.Width > 4 AndAlso c.OptionsFilter.AllowAutoFilter
                tb.SetBounds(r.X, 0, r.Width, filterBar.Height)
                If tb.Text <> c.FilterText Then settingFilter = True : tb.Text = c.FilterText : settingFilter = False
                Dim a As New AppearanceObject
                Try
                    RaiseEvent RowCellStyle(Me, New RowCellStyleEventArgs(FilterHandle, c, c.FilterText, a))
                    RaiseEvent CustomDrawCell(Me, New Base.RowCellCustomDrawEventArgs(FilterHandle, c, a, c.FilterText, c.FilterText))
                Catch ex As Exception
                End Try
                tb.BackColor = If(a.BackColor.IsEmpty, SystemColors.Window, a.BackColor)
                If Not a.ForeColor.IsEmpty Then tb.ForeColor = a.ForeColor
            Next
            If pendingFilterFocus AndAlso filterFocused Then FocusFilterBox()
        End Sub

        Private Sub FilterBoxChanged(sender As Object, e As EventArgs)
            If settingFilter Then Return
            Dim tb = CType(sender, TextBox)
            Dim c = CType(tb.Tag, GridColumn)
            c.FilterText = tb.Text
            FilterChanged(c)
        End Sub

        Friend Sub FilterChanged(c As GridColumn)
            Dim tb As TextBox = Nothing
            If boxes.TryGetValue(c, tb) AndAlso tb.Text <> c.FilterText Then settingFilter = True : tb.Text = c.FilterText : settingFilter = False
            needReset = True : dirty = True
            EnsureRows()
            RaiseEvent ColumnFilterChanged(Me, EventArgs.Empty)
        End Sub

        Public Sub ClearColumnsFilter()
            For Each c In Columns : c.FilterText = "" : Next
            For Each tb In boxes.Values
                settingFilter = True : tb.Text = "" : settingFilter = False
            Next
            needReset = True : dirty = True
            EnsureRows()
            RaiseEvent ColumnFilterChanged(Me, EventArgs.Empty)
        End Sub

        ' Focuses the focused column's filter box (or the first one); waits for the layout if not shown yet.
        Private Sub FocusFilterBox()
            Dim c = FocusedColumn
            Dim tb As TextBox = Nothing
            If c Is Nothing OrElse Not c.OptionsFilter.AllowAutoFilter OrElse Not boxes.TryGetValue(c, tb) Then
                tb = boxes.Where(Function(kv) kv.Key.visIdx >= 0 AndAlso kv.Key.OptionsFilter.AllowAutoFilter).OrderBy(Function(kv) kv.Key.visIdx).Select(Function(kv) kv.Value).FirstOrDefault()
            End If
            pendingFilterFocus = tb Is Nothing OrElse Not tb.Visible
            If tb Is Nothing Then Return
            tb.Select()
            tb.Focus()
        End Sub
#End Region

#Region "Mouse and hit testing"
        Private Function ToGrid(e As MouseEventArgs) As MouseEventArgs
            If m_grid Is Nothing OrElse Not dgv.IsHandleCreated Then Return e
            Dim p = m_grid.PointToClient(dgv.PointToScreen(e.Location))
            Return New MouseEventArgs(e.Button, e.Clicks, p.X, p.Y, e.Delta)
        End Function

        Private Sub DgvMouseDown(sender As Object, e As MouseEventArgs)
            suppressUp = False
            Dim h = dgv.HitTest(e.X, e.Y)
            If h.Type = DataGridViewHitTestType.Cell AndAlso h.RowIndex < rows.Count AndAlso h.ColumnIndex < Columns.Count Then
                Dim c = Columns(h.ColumnIndex)
                If e.Button = MouseButtons.Right Then FocusedRowHandle = h.RowIndex
                If e.Button = MouseButtons.Left AndAlso IsCheck(c) AndAlso CanEdit(c) Then
                    focusCol = c
                    FocusedRowHandle = h.RowIndex
                    ToggleCheck(h.RowIndex, c)
                    suppressUp = True
                End If
            End If
            RaiseEvent MouseDown(Me, ToGrid(e))
        End Sub

        ' A click on an editable check cell flips it; the new value comes from the column's check editor.
        Private Sub ToggleCheck(h As Integer, c As GridColumn)
            Dim repo = CheckRepo(c)
            Dim v = GetRowCellValue(h, c.FieldName)
            Dim ns = If(repo.CheckStateFromValue(v) = CheckState.Checked, CheckState.Unchecked, CheckState.Checked)
            Dim nv As Object
            Try
                Using ed = CType(repo.CreateEditor(), CheckEdit)
                    ed.EditValue = v
                    ed.CheckState = ns
                    nv = ed.EditValue
                End Using
            Catch ex As Exception
                nv = If(ns = CheckState.Checked, repo.ValueChecked, repo.ValueUnchecked)
            End Try
            RaiseEvent CellValueChanging(Me, New Base.CellValueChangedEventArgs(h, c, nv))
            SetRowCellValue(h, c, nv)
        End Sub

        ' Point in GridControl coordinates (as in the view's mouse events).
        Public Function CalcHitInfo(pt As Point) As GridHitInfo
            Dim hi As New GridHitInfo
            If Not dgv.IsHandleCreated Then Return hi
            Dim sp = If(m_grid IsNot Nothing, m_grid.PointToScreen(pt), hostPanel.PointToScreen(pt))
            If filterBar.Visible AndAlso filterBar.ClientRectangle.Contains(filterBar.PointToClient(sp)) Then
                Dim fp = filterBar.PointToClient(sp)
                hi.HitTest = GridHitTest.RowCell : hi.RowHandle = FilterHandle
                hi.Column = boxes.Where(Function(kv) kv.Value.Visible AndAlso kv.Value.Bounds.Contains(fp)).Select(Function(kv) kv.Key).FirstOrDefault()
                Return hi
            End If
            Dim p = dgv.PointToClient(sp)
            If Not dgv.ClientRectangle.Contains(p) Then Return hi
            Dim h = dgv.HitTest(p.X, p.Y)
            If h.ColumnIndex >= 0 AndAlso h.ColumnIndex < Columns.Count Then hi.Column = Columns(h.ColumnIndex)
            Select Case h.Type
                Case DataGridViewHitTestType.Cell
                    hi.HitTest = GridHitTest.RowCell : hi.RowHandle = h.RowIndex
                Case DataGridViewHitTestType.RowHeader
                    hi.HitTest = GridHitTest.RowIndicator : hi.RowHandle = h.RowIndex
                Case DataGridViewHitTestType.ColumnHeader
                    hi.HitTest = GridHitTest.Column
                Case DataGridViewHitTestType.TopLeftHeader
                    hi.HitTest = GridHitTest.ColumnButton
                Case DataGridViewHitTestType.VerticalScrollBar
                    hi.HitTest = GridHitTest.VScrollBar
                Case DataGridViewHitTestType.HorizontalScrollBar
                    hi.HitTest = GridHitTest.HScrollBar
                Case Else
                    hi.HitTest = GridHitTest.EmptyRow
            End Select
            Return hi
        End Function
#End Region
    End Class
End Namespace
