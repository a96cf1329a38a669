' Stands in for the ComponentOne TrueDBGrid control (C1.Win.C1TrueDBGrid), which can't be had here.
' This file: the editable grid. Besides what BaseGrid does, it edits cells: an edit (started by the
' code through EditActive, or by a person in the hosted view) raises BeforeColEdit when a person
' starts it, and on its end BeforeColUpdate (which can refuse the new value), writes the value to
' the bound row, then raises AfterColUpdate and AfterColEdit. A text that does not convert to the
' field's type raises Error. Writing the row (UpdateData, moving to another row) raises AfterUpdate.
' It can add a record through its add-new row (BeforeInsert) and delete the current one; Alt+Down
' opens the current column's drop-down.
Option Strict Off
Option Explicit On

Namespace C1.Win.C1TrueDBGrid

    Partial Public Class C1TrueDBGrid
        Inherits BaseGrid

        Private _rowDirty As Boolean
        Private _viewEditChanged As Boolean

        Public Event BeforeColEdit(ByVal sender As Object, ByVal e As BeforeColEditEventArgs)
        Public Event AfterColEdit(ByVal sender As Object, ByVal e As ColEventArgs)
        Public Event BeforeColUpdate(ByVal sender As Object, ByVal e As BeforeColUpdateEventArgs)
        Public Event AfterColUpdate(ByVal sender As Object, ByVal e As ColEventArgs)
        Public Event AfterUpdate(ByVal sender As Object, ByVal e As EventArgs)
        Public Event BeforeInsert(ByVal sender As Object, ByVal e As CancelEventArgs)
        Public Event BeforeDelete(ByVal sender As Object, ByVal e As CancelEventArgs)
        Public Event AfterDelete(ByVal sender As Object, ByVal e As EventArgs)
        Public Event ColResize(ByVal sender As Object, ByVal e As ColResizeEventArgs)
        Public Event [Error](ByVal sender As Object, ByVal e As ErrorEventArgs)
        Public Event OwnerDrawCell(ByVal sender As Object, ByVal e As OwnerDrawCellEventArgs)

        Public Sub New()
            MyBase.New()
        End Sub

        Public Property SplitIndex As Integer
        Public Property Caption As String = ""
        Public ReadOnly Property CaptionStyle As New Style
        Public Property WrapCellPointer As Boolean
        Public Property TabAction As TabActionEnum
        Public Property TabAcrossSplits As Boolean
        Public Property FlatStyle As FlatModeEnum
        Public Property AllowVerticalSplit As Boolean = True
        Public Property AllowHorizontalSplit As Boolean = True
        Public ReadOnly Property VScrollBar As New GridScrollBar
        Public ReadOnly Property HScrollBar As New GridScrollBar

        Public Property ColumnHeaders As Boolean
            Get
                Return View.ColumnHeadersVisible
            End Get
            Set(ByVal value As Boolean)
                View.ColumnHeadersVisible = value
            End Set
        End Property

        ''' <summary>Inserts a split (with its own display columns of the same fields) at the index.</summary>
        Public Sub InsertHorizontalSplit(ByVal index As Integer)
            Dim sp As New Split(Me)
            Splits.Insert(index, sp)
            sp.MakeDisplayColumns(Columns)
        End Sub

        ''' <summary>Whether the record selectors (the row headers) are shown.</summary>
        Public Property RecordSelectors As Boolean
            Get
                Return View.RowHeadersVisible
            End Get
            Set(ByVal value As Boolean)
                View.RowHeadersVisible = value
            End Set
        End Property

        Private _allowAddNew As Boolean
        Public Property AllowAddNew As Boolean
            Get
                Return _allowAddNew
            End Get
            Set(ByVal value As Boolean)
                _allowAddNew = value
                View.AllowUserToAddRows = value
            End Set
        End Property

        Public Property AllowDelete As Boolean
            Get
                Return View.AllowUserToDeleteRows
            End Get
            Set(ByVal value As Boolean)
                View.AllowUserToDeleteRows = value
            End Set
        End Property

        Private _allowUpdate As Boolean = True
        Public Property AllowUpdate As Boolean
            Get
                Return _allowUpdate
            End Get
            Set(ByVal value As Boolean)
                _allowUpdate = value
                View.ReadOnly = Not value
            End Set
        End Property

        Friend Overrides ReadOnly Property AddNewRowShown As Boolean
            Get
                Return _allowAddNew
            End Get
        End Property

        ''' <summary>The current cell's style per state (only the current cell's is kept).</summary>
        Public Sub AddCellStyle(ByVal condition As CellStyleFlag, ByVal style As Style)
            ' Only the CurrentCell condition has any effect here, and only the style's back and
            ' fore colours are used. TrueDBGrid instead applies the whole style to every cell
            ' whose state matches the given condition.
            If condition = CellStyleFlag.CurrentCell Then
                View.DefaultCellStyle.SelectionBackColor = style.BackColor
                View.DefaultCellStyle.SelectionForeColor = style.ForeColor
            End If
        End Sub

        ''' <summary>The columns of the cells a person selected.</summary>
        Public ReadOnly Property SelectedCols As List(Of C1DataColumn)
            Get
                ' A column counts as selected here whenever any one of its cells is selected. In
                ' TrueDBGrid, SelectedCols holds only the columns a person selected by their
                ' headers.
                Dim cols As New List(Of C1DataColumn)
                For Each c As C1DataColumn In Columns
                    For Each cell As DataGridViewCell In View.SelectedCells
                        If cell.ColumnIndex = Columns.IndexOf(c) Then
                            cols.Add(c)
                            Exit For
                        End If
                    Next
                Next
                Return cols
            End Get
        End Property

        ''' <summary>The rows a person selected through the record selectors.</summary>
        Public ReadOnly Property SelectedRows As List(Of Integer)
            Get
                Dim rows As New List(Of Integer)
                For Each r As DataGridViewRow In View.SelectedRows
                    rows.Add(r.Index)
                Next
                rows.Sort()
                Return rows
            End Get
        End Property

#Region " editing "
        ''' <summary>
        ''' Setting True opens the current cell for editing with its text; setting False ends the edit
        ''' and writes the edited text (BeforeColUpdate, AfterColUpdate, AfterColEdit).
        ''' </summary>
        Public Property EditActive As Boolean
            Get
                Return Editing OrElse View.IsCurrentCellInEditMode
            End Get
            Set(ByVal value As Boolean)
                If value Then
                    If Editing OrElse Not _allowUpdate OrElse Col < 0 OrElse Col >= Columns.Count Then Exit Property
                    If Row < 0 OrElse Row >= ListCount + If(_allowAddNew, 1, 0) OrElse CellLocked(Row, Col) Then Exit Property
                    EditText = Columns(Col).CellText(Row)
                    Editing = True
                Else
                    LeaveCell()
                End If
            End Set
        End Property

        Friend Overrides Sub LeaveCell()
            If Not Editing Then Exit Sub
            Editing = False
            Dim c As C1DataColumn = Columns(Col)
            If EditText <> c.CellText(Row) Then
                Dim v As Object = Nothing
                Dim parsed As Boolean = True
                Try
                    v = c.ParseText(EditText)
                Catch ex As Exception
                    parsed = False
                    OnError(New ErrorEventArgs(ex))
                End Try
                If parsed Then UpdateCell(c, v)
            End If
            RaiseEvent AfterColEdit(Me, New ColEventArgs(Col, c.DisplayColumn))
        End Sub

        ''' <summary>Writes an edited value into the current cell: BeforeColUpdate can refuse it, AfterColUpdate follows.</summary>
        Friend Sub UpdateCell(ByVal c As C1DataColumn, ByVal v As Object)
            Dim bu As New BeforeColUpdateEventArgs(Col, c.DisplayColumn, c.CellValue(Row))
            RaiseEvent BeforeColUpdate(Me, bu)
            If bu.Cancel Then Exit Sub
            SetCellValue(Row, c, v)
            OnAfterColUpdate(New ColEventArgs(Col, c.DisplayColumn))
        End Sub

        ''' <summary>Whether the current row holds changes not yet written (UpdateData).</summary>
        Public Property DataChanged As Boolean
            Get
                Return _rowDirty
            End Get
            Set(ByVal value As Boolean)
                _rowDirty = value
            End Set
        End Property

        Friend Overrides Sub SetCellValue(ByVal row As Integer, ByVal col As C1DataColumn, ByVal value As Object)
            MyBase.SetCellValue(row, col, value)
            _rowDirty = True
        End Sub

        Friend Overrides Function BeginInsert() As Boolean
            Dim e As New CancelEventArgs()
            RaiseEvent BeforeInsert(Me, e)
            Return Not e.Cancel
        End Function

        ''' <summary>Ends the edit and writes the current row to the data source (AfterUpdate).</summary>
        Public Sub UpdateData()
            LeaveCell()
            EndCurrentEdit()
            If _rowDirty Then
                _rowDirty = False
                RaiseEvent AfterUpdate(Me, EventArgs.Empty)
            End If
        End Sub

        Protected Overrides Sub OnRowColChange(ByVal e As RowColChangeEventArgs)
            If e.LastRow <> Row Then UpdateData()
            MyBase.OnRowColChange(e)
        End Sub

        Protected Overridable Sub OnBeforeColEdit(ByVal e As BeforeColEditEventArgs)
            RaiseEvent BeforeColEdit(Me, e)
        End Sub

        Protected Overridable Sub OnAfterColUpdate(ByVal e As ColEventArgs)
            RaiseEvent AfterColUpdate(Me, e)
        End Sub

        Protected Overridable Sub OnError(ByVal e As ErrorEventArgs)
            RaiseEvent [Error](Me, e)
        End Sub
#End Region

#Region " moving and deleting "
        Public Sub MoveLast()
            Row = ListCount - 1
        End Sub

        ''' <summary>Deletes the current row.</summary>
        Public Sub Delete()
            LeaveCell()
            RemoveCurrent()
        End Sub

        Protected Overridable Sub OnBeforeDelete(ByVal e As CancelEventArgs)
            RaiseEvent BeforeDelete(Me, e)
        End Sub

        Protected Overridable Sub OnAfterDelete(ByVal e As EventArgs)
            RaiseEvent AfterDelete(Me, e)
        End Sub

        Protected Overridable Sub OnColResize(ByVal e As ColResizeEventArgs)
            RaiseEvent ColResize(Me, e)
        End Sub
#End Region

#Region " a person's edits in the hosted view "
        ''' <summary>Alt+Down opens the current column's drop-down.</summary>
        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled OrElse e.KeyData <> (Keys.Alt Or Keys.Down) Then Exit Sub
            If Col < 0 OrElse Col >= Columns.Count OrElse Columns(Col).DropDown Is Nothing Then Exit Sub
            If View.IsCurrentCellInEditMode Then View.EndEdit()
            Columns(Col).DropDown.Open(Me, Columns(Col))
            e.Handled = True
        End Sub

        ''' <summary>A typed text goes back through the value items or the drop-down (else the view's own parsing, whose failure raises Error).</summary>
        Private Sub View_CellParsing(ByVal sender As Object, ByVal e As DataGridViewCellParsingEventArgs) Handles View.CellParsing
            Try
                e.Value = Columns(e.ColumnIndex).ParseText(CStr(e.Value))
                e.ParsingApplied = True
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>A cell is locked by its display column or by the style FetchCellStyle gives it.</summary>
        Private Function CellLocked(ByVal row As Integer, ByVal col As Integer) As Boolean
            Return Columns(col).DisplayColumn.Locked OrElse CellStyle(row, col).Locked
        End Function

        Private Sub View_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles View.CellBeginEdit
            If CellLocked(e.RowIndex, e.ColumnIndex) Then
                e.Cancel = True
                Exit Sub
            End If
            ' KeyChar is always the zero character in this stub, even when a typed key starts the
            ' edit. TrueDBGrid passes the key that began the edit.
            Dim be As New BeforeColEditEventArgs(e.ColumnIndex, Columns(e.ColumnIndex).DisplayColumn, Nothing)
            OnBeforeColEdit(be)
            e.Cancel = be.Cancel OrElse (View.Rows(e.RowIndex).IsNewRow AndAlso Not BeginInsert())
            _viewEditChanged = False
        End Sub

        Private Sub View_CellValidating(ByVal sender As Object, ByVal e As DataGridViewCellValidatingEventArgs) Handles View.CellValidating
            If Not View.IsCurrentCellInEditMode Then Exit Sub
            Dim c As C1DataColumn = Columns(e.ColumnIndex)
            If CStr(e.FormattedValue) = c.CellText(e.RowIndex) Then Exit Sub
            Dim bu As New BeforeColUpdateEventArgs(e.ColumnIndex, c.DisplayColumn, c.CellValue(e.RowIndex))
            RaiseEvent BeforeColUpdate(Me, bu)
            e.Cancel = bu.Cancel
            _viewEditChanged = Not bu.Cancel
        End Sub

        Private Sub View_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles View.CellEndEdit
            Dim c As C1DataColumn = Columns(e.ColumnIndex)
            If _viewEditChanged Then
                _viewEditChanged = False
                _rowDirty = True
                OnAfterColUpdate(New ColEventArgs(e.ColumnIndex, c.DisplayColumn))
            End If
            RaiseEvent AfterColEdit(Me, New ColEventArgs(e.ColumnIndex, c.DisplayColumn))
        End Sub

        Private Sub View_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles View.DataError
            Dim ee As New ErrorEventArgs(If(e.Exception.InnerException, e.Exception))
            OnError(ee)
            e.ThrowException = False
            _viewEditChanged = False
        End Sub

        Private Sub View_UserDeletingRow(ByVal sender As Object, ByVal e As DataGridViewRowCancelEventArgs) Handles View.UserDeletingRow
            Dim ce As New CancelEventArgs()
            OnBeforeDelete(ce)
            e.Cancel = ce.Cancel
        End Sub

        Private Sub View_UserDeletedRow(ByVal sender As Object, ByVal e As DataGridViewRowEventArgs) Handles View.UserDeletedRow
            OnAfterDelete(EventArgs.Empty)
        End Sub

        Private Sub View_ColumnWidthChanged(ByVal sender As Object, ByVal e As DataGridViewColumnEventArgs) Handles View.ColumnWidthChanged
            Dim i As Integer = e.Column.Index
            If i >= Columns.Count OrElse Columns(i).DisplayColumn.Width = e.Column.Width Then Exit Sub
            Dim dc As C1DisplayColumn = Columns(i).DisplayColumn
            Dim ce As New ColResizeEventArgs(i, dc)
            Dim oldWidth As Integer = dc.Width
            dc.Width = e.Column.Width
            OnColResize(ce)
            If ce.Cancel Then dc.Width = oldWidth
        End Sub

        Private Sub View_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs) Handles View.CellPainting
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse e.ColumnIndex >= Columns.Count Then Exit Sub
            Dim dc As C1DisplayColumn = Columns(e.ColumnIndex).DisplayColumn
            If Not dc.OwnerDraw Then Exit Sub
            Dim st As Style = dc.Style.Copy()
            st.BackColor = e.CellStyle.BackColor
            st.ForeColor = e.CellStyle.ForeColor
            st.Font = e.CellStyle.Font
            Dim od As New OwnerDrawCellEventArgs(e.RowIndex, e.ColumnIndex, e.Graphics, e.CellBounds, st, CStr(e.FormattedValue))
            RaiseEvent OwnerDrawCell(Me, od)
            e.Handled = od.Handled
        End Sub

        Private Sub View_RowValidated(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles View.RowValidated
            If _rowDirty Then
                _rowDirty = False
                RaiseEvent AfterUpdate(Me, EventArgs.Empty)
            End If
        End Sub
#End Region

    End Class

End Namespace
