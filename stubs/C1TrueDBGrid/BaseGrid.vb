' Stands in for the ComponentOne TrueDBGrid control (C1.Win.C1TrueDBGrid), which can't be had here.
' This file: what C1TrueDBGrid and C1TrueDBDropdown share. The control binds its DataSource through
' the BindingContext it sits in (the form's), makes one column per bound field, keeps the current
' Row and Col (moving the binding's Position with Row) and raises RowColChange when they change.
' It hosts a DataGridView on the same binding so that a person sees the rows; that view's own
' operations (moving, editing, sorting, resizing, drawing a cell) come back as the grid's events.
Option Strict Off
Option Explicit On


Namespace C1.Win.C1TrueDBGrid

    Partial Public MustInherit Class BaseGrid
        Inherits Control
        Implements ISupportInitialize

        Friend WithEvents View As DataGridView
        Private _cm As CurrencyManager
        Private _dataSource As Object
        Private _row As Integer
        Private _col As Integer

        Public Event RowColChange(ByVal sender As Object, ByVal e As RowColChangeEventArgs)
        Public Event FetchCellStyle(ByVal sender As Object, ByVal e As FetchCellStyleEventArgs)
        Public Event FormatText(ByVal sender As Object, ByVal e As FormatTextEventArgs)
        Public Event Filter(ByVal sender As Object, ByVal e As FilterEventArgs)
        Public Event AfterSort(ByVal sender As Object, ByVal e As FilterEventArgs)

        Protected Sub New()
            Splits.Add(New Split(Me))
            View = New DataGridView()
            View.Dock = DockStyle.Fill
            View.AutoGenerateColumns = False
            View.AllowUserToAddRows = False
            View.AllowUserToDeleteRows = False
            View.MultiSelect = True
            View.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
            Controls.Add(View)
        End Sub

#Region " designer properties "
        Public Property PropBag As String = ""
        Public ReadOnly Property Images As New List(Of Image)
        Public ReadOnly Property PreviewInfo As New PrintInfo
        Public ReadOnly Property RowDivider As New GridLines
        Public Property RowSubDividerColor As Color = Color.DarkGray
        Public Property MarqueeStyle As MarqueeEnum
        Public Property RecordSelectorWidth As Integer = 17
        Public Property GroupByCaption As String = ""
        Public Property ExpandColor As Color = Color.Black
        Public Property CollapseColor As Color = Color.Black
        Public Property AllowRowSizing As RowSizingEnum
        Public Property AllowColSelect As Boolean = True
        Public Property AllowColMove As Boolean = True
        ''' <summary>
        ''' AllowSort is never passed to the hosted view, whose text columns sort on a header click
        ''' by default. So a header click still sorts when AllowSort is False, unlike the real grid.
        ''' </summary>
        Public Property AllowSort As Boolean = True
        ''' <summary>
        ''' AlternatingRows, FetchRowStyles, MarqueeStyle and RecordSelectorWidth are only stored in
        ''' this stub: the hosted view shows no alternating colours, raises no row-style event and
        ''' keeps its own marquee and row-header width. The real grid applies each of them.
        ''' </summary>
        Public Property AlternatingRows As Boolean
        Public Property FetchRowStyles As Boolean
        Public Property ScrollTips As Boolean
        Public Property LayoutURL As String = ""
        Public Property LayoutName As String = ""
        Public Property LayoutFileName As String = ""
        Public Property ColumnFooters As Boolean
        Public Property CaptionHeight As Integer = 17
        Public Property BorderStyle As BorderStyle = BorderStyle.Fixed3D
        Public ReadOnly Property Style As New Style

        Private _rowHeight As Integer = 15
        Public Property RowHeight As Integer
            Get
                Return _rowHeight
            End Get
            Set(ByVal value As Integer)
                _rowHeight = value
                View.RowTemplate.Height = Math.Max(value, 1)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>
        ''' The layout the designer writes into PropBag is kept but never read, and EndInit does
        ''' nothing. The real grid applies that stored layout (columns, captions, widths, styles)
        ''' when initialisation ends.
        ''' </summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
#End Region

#Region " binding and columns "
        Public ReadOnly Property Columns As New C1DataColumnCollection
        Public ReadOnly Property Splits As New SplitCollection

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(ByVal value As Object)
                SetDataBinding(value, "")
            End Set
        End Property

        ''' <summary>
        ''' Binds the grid to a list through the BindingContext it sits in and makes one column per
        ''' field; a column that was already there for a field keeps its settings.
        ''' </summary>
        Public Sub SetDataBinding(ByVal dataSource As Object, ByVal dataMember As String)
            LeaveCell()
            If _cm IsNot Nothing Then RemoveHandler _cm.PositionChanged, AddressOf OnPositionChanged
            _dataSource = dataSource
            _cm = Nothing
            If dataSource IsNot Nothing Then
                If BindingContext Is Nothing Then BindingContext = New BindingContext()
                _cm = CType(BindingContext(dataSource, dataMember), CurrencyManager)
                AddHandler _cm.PositionChanged, AddressOf OnPositionChanged
            End If

            Dim old As New List(Of C1DataColumn)(Columns)
            Columns.Clear()
            If _cm IsNot Nothing Then
                For Each pd As PropertyDescriptor In _cm.GetItemProperties()
                    If GetType(IBindingList).IsAssignableFrom(pd.PropertyType) Then Continue For
                    Dim c As C1DataColumn = old.Find(Function(x) x.DataField = pd.Name)
                    If c Is Nothing Then c = New C1DataColumn(pd.Name)
                    c.Owner = Me
                    Columns.Add(c)
                Next
            End If
            For Each sp As Split In Splits
                sp.MakeDisplayColumns(Columns)
            Next

            View.DataSource = Nothing
            View.Columns.Clear()
            For Each c As C1DataColumn In Columns
                View.Columns.Add(New DataGridViewTextBoxColumn() With {.DataPropertyName = c.DataField, .Name = c.DataField})
                SyncViewColumn(c)
            Next
            View.DataMember = dataMember
            View.DataSource = dataSource
            _row = If(_cm Is Nothing, 0, Math.Max(_cm.Position, 0))
            _col = 0
        End Sub

        Friend ReadOnly Property ListCount As Integer
            Get
                Return If(_cm Is Nothing, 0, _cm.Count)
            End Get
        End Property

        ''' <summary>Whether the empty row for adding a record follows the bound rows.</summary>
        Friend Overridable ReadOnly Property AddNewRowShown As Boolean
            Get
                Return False
            End Get
        End Property

        Friend Function GetCellValue(ByVal row As Integer, ByVal col As C1DataColumn) As Object
            If _cm Is Nothing OrElse row < 0 OrElse row >= _cm.Count Then Return DBNull.Value
            Dim pd As PropertyDescriptor = _cm.GetItemProperties().Find(col.DataField, True)
            If pd Is Nothing Then Return DBNull.Value
            Return pd.GetValue(_cm.List(row))
        End Function

        ''' <summary>The resultField value of the first row whose field holds the value (Nothing when none).</summary>
        Friend Function Lookup(ByVal field As String, ByVal value As Object, ByVal resultField As String) As Object
            Dim fc As C1DataColumn = Columns.Find(field)
            Dim rc As C1DataColumn = Columns.Find(resultField)
            If fc Is Nothing OrElse rc Is Nothing Then Return Nothing
            For i As Integer = 0 To ListCount - 1
                Dim v As Object = GetCellValue(i, fc)
                If Object.Equals(v, value) OrElse v.ToString() = value.ToString() Then Return GetCellValue(i, rc)
            Next
            Return Nothing
        End Function

        ''' <summary>Writes a cell; writing to the add-new row first adds a record (BeforeInsert can refuse).</summary>
        Friend Overridable Sub SetCellValue(ByVal row As Integer, ByVal col As C1DataColumn, ByVal value As Object)
            If _cm Is Nothing OrElse row < 0 Then Exit Sub
            If row >= _cm.Count Then
                If Not BeginInsert() Then Exit Sub
                _moving = True
                Try
                    _cm.AddNew()
                Finally
                    _moving = False
                End Try
                row = _cm.Count - 1
                _row = row
            End If
            Dim pd As PropertyDescriptor = _cm.GetItemProperties().Find(col.DataField, True)
            pd.SetValue(_cm.List(row), If(value Is Nothing, DBNull.Value, value))
        End Sub

        Friend Overridable Function BeginInsert() As Boolean
            Return True
        End Function

        ''' <summary>The type of a column's field (what an edited text is converted to).</summary>
        Friend Function FieldType(ByVal col As C1DataColumn) As Type
            Dim pd As PropertyDescriptor = If(_cm Is Nothing, Nothing, _cm.GetItemProperties().Find(col.DataField, True))
            Return If(pd Is Nothing, GetType(String), pd.PropertyType)
        End Function

        Friend Sub EndCurrentEdit()
            If _cm IsNot Nothing Then _cm.EndCurrentEdit()
        End Sub

        Friend Sub RemoveCurrent()
            If _cm IsNot Nothing AndAlso _row >= 0 AndAlso _row < _cm.Count Then _cm.RemoveAt(_row)
        End Sub

        Default Public Property Item(ByVal row As Integer, ByVal col As Integer) As Object
            Get
                Return Columns(col).CellValue(row)
            End Get
            Set(ByVal value As Object)
                SetCellValue(row, Columns(col), value)
            End Set
        End Property

        Default Public Property Item(ByVal row As Integer, ByVal col As String) As Object
            Get
                Return Columns(col).CellValue(row)
            End Get
            Set(ByVal value As Object)
                SetCellValue(row, Columns(col), value)
            End Set
        End Property
#End Region

#Region " current cell "
        Public Property Row As Integer
            Get
                Return _row
            End Get
            Set(ByVal value As Integer)
                MoveTo(value, _col)
            End Set
        End Property

        Public Property Col As Integer
            Get
                Return _col
            End Get
            Set(ByVal value As Integer)
                MoveTo(_row, value)
            End Set
        End Property

        ''' <summary>Moves the current cell (and the binding's Position and the view's current cell), then raises RowColChange.</summary>
        Friend Sub MoveTo(ByVal row As Integer, ByVal col As Integer)
            If row = _row AndAlso col = _col Then Exit Sub
            LeaveCell()
            Dim lastRow As Integer = _row
            Dim lastCol As Integer = _col
            _row = row
            _col = col
            _moving = True
            Try
                If _cm IsNot Nothing AndAlso row >= 0 AndAlso row < _cm.Count AndAlso _cm.Position <> row Then
                    _cm.Position = row
                End If
                ' The add-new row stays the grid's own until a value is written to it.
                If row >= 0 AndAlso row < ListCount AndAlso col >= 0 AndAlso col < View.Columns.Count AndAlso View.Columns(col).Visible Then
                    If View.CurrentCell Is Nothing OrElse View.CurrentCell.RowIndex <> row OrElse View.CurrentCell.ColumnIndex <> col Then
                        View.CurrentCell = View(col, row)
                    End If
                End If
            Finally
                _moving = False
            End Try
            OnRowColChange(New RowColChangeEventArgs(lastRow, lastCol))
        End Sub

        Private _moving As Boolean

        ''' <summary>Whether the current cell is open for editing, and its edited text.</summary>
        Friend Editing As Boolean
        Friend EditText As String = ""

        Friend Function IsEditing(ByVal c As C1DataColumn) As Boolean
            Return Editing AndAlso _col >= 0 AndAlso _col < Columns.Count AndAlso Columns(_col) Is c
        End Function

        ''' <summary>Ends what is pending in the current cell before the grid moves or rebinds.</summary>
        Friend Overridable Sub LeaveCell()
        End Sub

        ' A position the hosted view moves to comes back through its CurrentCellChanged.
        Private Sub OnPositionChanged(ByVal sender As Object, ByVal e As EventArgs)
            If _moving OrElse _cm.Position < 0 OrElse _cm.Position = _row Then Exit Sub
            If View.CurrentCell IsNot Nothing AndAlso View.CurrentCell.RowIndex = _cm.Position Then Exit Sub
            MoveTo(_cm.Position, _col)
        End Sub

        Private Sub View_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles View.CurrentCellChanged
            If Not _moving AndAlso View.CurrentCell IsNot Nothing Then MoveTo(View.CurrentCell.RowIndex, View.CurrentCell.ColumnIndex)
        End Sub

        Protected Overridable Sub OnRowColChange(ByVal e As RowColChangeEventArgs)
            RaiseEvent RowColChange(Me, e)
        End Sub
#End Region

#Region " the hosted view "
        ''' <summary>Shows a column's caption, width and visibility in the hosted view.</summary>
        Friend Sub SyncViewColumn(ByVal c As C1DataColumn)
            Dim i As Integer = Columns.IndexOf(c)
            If i < 0 OrElse i >= View.Columns.Count Then Exit Sub
            View.Columns(i).HeaderText = c.Caption
            If c.DisplayColumn IsNot Nothing Then
                View.Columns(i).Width = Math.Max(c.DisplayColumn.Width, 2)
                View.Columns(i).Visible = c.DisplayColumn.Visible
            End If
        End Sub

        Friend Function CellBounds(ByVal row As Integer, ByVal col As Integer) As Rectangle
            Return View.GetCellDisplayRectangle(col, row, False)
        End Function

        Public Function RowContaining(ByVal y As Integer) As Integer
            Return View.HitTest(View.RowHeadersWidth + 1, y).RowIndex
        End Function

        Public Function ColContaining(ByVal x As Integer) As Integer
            Return View.HitTest(x, View.ColumnHeadersHeight + 1).ColumnIndex
        End Function

        Public Function PointAt(ByVal x As Integer, ByVal y As Integer) As PointAtEnum
            ' Only data cells and column headers are told apart here. A record selector, caption
            ' or footer gives NotInGrid, whereas the real grid returns its own PointAtEnum value
            ' for each, such as AtRowSelect.
            Select Case View.HitTest(x, y).Type
                Case DataGridViewHitTestType.Cell
                    Return PointAtEnum.AtDataArea
                Case DataGridViewHitTestType.ColumnHeader
                    Return PointAtEnum.AtColumnHeader
            End Select
            Return PointAtEnum.NotInGrid
        End Function

        Public Function CellContaining(ByVal x As Integer, ByVal y As Integer, ByRef rowAt As Integer, ByRef colAt As Integer) As Boolean
            Dim ht As DataGridView.HitTestInfo = View.HitTest(x, y)
            rowAt = ht.RowIndex
            colAt = ht.ColumnIndex
            Return ht.Type = DataGridViewHitTestType.Cell
        End Function

        ''' <summary>A cell's text, colours and alignment come from NumberFormat, FormatText, its style and FetchCellStyle.</summary>
        Private Sub View_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles View.CellFormatting
            If e.ColumnIndex < 0 OrElse e.ColumnIndex >= Columns.Count OrElse e.RowIndex < 0 Then Exit Sub
            Dim c As C1DataColumn = Columns(e.ColumnIndex)
            Dim ft As New FormatTextEventArgs(e.RowIndex, e.ColumnIndex, c, c.FormatValue(e.Value))
            ' This stub raises FormatText for every cell of every column. The real grid raises it
            ' only for columns whose NumberFormat is set to "FormatText Event".
            RaiseEvent FormatText(Me, ft)
            e.Value = ft.Value
            e.FormattingApplied = True
            Dim st As Style = CellStyle(e.RowIndex, e.ColumnIndex)
            ' A display column's own back colour, fore colour and font reach the cell only when
            ' FetchStyle is set. The real grid shows a column's Style whether or not
            ' FetchCellStyle is used.
            If c.DisplayColumn.FetchStyle Then
                e.CellStyle.BackColor = st.BackColor
                e.CellStyle.ForeColor = st.ForeColor
                If st.Font IsNot Nothing Then e.CellStyle.Font = st.Font
            End If
            ' With General the hosted view keeps its default alignment, which puts every value on
            ' the left. The real grid's General puts text on the left and numbers on the right.
            If st.HorizontalAlignment <> AlignHorzEnum.General Then
                Dim h As Integer = If(st.HorizontalAlignment = AlignHorzEnum.Near, 1, If(st.HorizontalAlignment = AlignHorzEnum.Center, 2, 4))
                Dim v As Integer = If(st.VerticalAlignment = AlignVertEnum.Top, 1, If(st.VerticalAlignment = AlignVertEnum.Center, 16, 256))
                e.CellStyle.Alignment = CType(h * v, DataGridViewContentAlignment)
            End If
        End Sub

        ''' <summary>A cell's style: its display column's, changed by FetchCellStyle when the column asks for it.</summary>
        Friend Function CellStyle(ByVal row As Integer, ByVal col As Integer) As Style
            Dim dc As C1DisplayColumn = Columns(col).DisplayColumn
            Dim fs As New FetchCellStyleEventArgs(row, col, dc, dc.Style.Copy())
            If dc.FetchStyle Then RaiseEvent FetchCellStyle(Me, fs)
            Return fs.CellStyle
        End Function

        ''' <summary>
        ''' A sort by a column header raises Filter with the sort ("Field" or "Field DESC"), then
        ''' AfterSort with the field.
        ''' </summary>
        Private Sub View_Sorted(ByVal sender As Object, ByVal e As EventArgs) Handles View.Sorted
            Dim field As String = View.SortedColumn.DataPropertyName
            ' Here Filter is raised by a header sort, with the sort text as its condition. In the
            ' real grid Filter comes from the filter bar and carries the conditions typed there,
            ' not a sort.
            RaiseEvent Filter(Me, New FilterEventArgs(If(View.SortOrder = SortOrder.Descending, field & " DESC", field)))
            OnAfterSort(New FilterEventArgs(field))
        End Sub

        Protected Overridable Sub OnAfterSort(ByVal e As FilterEventArgs)
            RaiseEvent AfterSort(Me, e)
        End Sub

        ' The focus, the keys and the mouse go to the hosted view; the grid passes them on as its own.
        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            View.Focus()
        End Sub

        Private Sub View_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles View.KeyDown
            OnKeyDown(e)
        End Sub

        Private Sub View_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles View.EditingControlShowing
            RemoveHandler e.Control.KeyDown, AddressOf View_KeyDown
            AddHandler e.Control.KeyDown, AddressOf View_KeyDown
        End Sub

        Private Sub View_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles View.KeyPress
            OnKeyPress(e)
        End Sub

        Private Sub View_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles View.MouseDown
            OnMouseDown(e)
        End Sub

        Private Sub View_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles View.MouseUp
            OnMouseUp(e)
        End Sub

        Private Sub View_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles View.DoubleClick
            OnDoubleClick(e)
        End Sub
#End Region

    End Class

End Namespace
