' Extends the C1 TrueDBGrid with keyboard and IME handling, per-column IME modes, focus colouring
' of the current cell, row-position helpers, size scaling, re-raised events and owner-draw
' helpers. Per-column IME modes are stored through CellImeMode and applied whenever the current
' cell changes or the grid adds an editing TextBox. Each On* override copies the C1 arguments into
' this class's nested argument types, raises the matching Shadows event, copies any Cancel back
' and then calls the base method. EditActivate raises BeforeColEdit itself, and KeyDown and
' KeyPress use it to test whether editing may start. EndRowNo is the base that RowCount, NewRowNo,
' IsEndRow and IsNewRow build on.
Option Strict Off
Option Explicit On 

Imports System.ComponentModel
Imports System.Runtime.InteropServices

Namespace UserControl
<LicenseProvider(GetType(LicenseProvider))> _
Public Class myC1TrueDBGrid
    Inherits C1.Win.C1TrueDBGrid.C1TrueDBGrid

#Region " Windows フォーム デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

#End Region

    ''' <summary>
    ''' These three values are passed as action and index arguments to ImmNotifyIME and
    ''' ImmGetCompositionString in Me_KeyDown.
    ''' </summary>
    Private ReadOnly NI_COMPOSITIONSTR As Integer = &H15
    Private ReadOnly CPS_CANCEL As Integer = &H4
    Private ReadOnly GCS_COMPSTR As Integer = &H8

    ''' <summary>
    ''' Per-column IME modes, indexed like Columns. It stays Nothing until a CellImeMode setter with
    ''' an index or name first runs, and while it is Nothing the getters fall back to the grid's own
    ''' ImeMode.
    ''' </summary>
    Private _ImeModes() As System.Windows.Forms.ImeMode

    ''' <summary>
    ''' Every context taken with ImmGetContext has to be returned with ImmReleaseContext, which
    ''' Me_KeyDown does on the same handle.
    ''' </summary>
    Private Declare Function ImmGetContext Lib "Imm32.dll" (ByVal hWnd As IntPtr) As IntPtr
    Private Declare Function ImmReleaseContext Lib "Imm32.dll" (ByVal hWnd As IntPtr, ByVal HIMC As IntPtr) As Boolean
    Private Declare Function ImmNotifyIME Lib "Imm32.dll" (ByVal HIMC As IntPtr, ByVal dwAction As Integer, ByVal dwIndex As Integer, ByVal dwValue As Integer) As Boolean
    Private Declare Function ImmGetCompositionString Lib "Imm32.dll" _
       (ByVal HIMC As IntPtr, ByVal dwIndex As Integer, ByVal lpBuf As String, ByVal dwBufLen As Integer) As Integer

    ''' <summary>
    ''' Runs in stages, and every key goes through all of them except Up. An Up press exits at once
    ''' unless the grid is on row 0 with no edit active and no dropdown list showing. In that case
    ''' it moves focus out of the grid and then carries on with the later stages.
    ''' </summary>
    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Select Case e.KeyCode
            Case Keys.Up
                If Me.Row = 0 Then
                    If Me.EditActive Then
                        Exit Sub
                    End If

                    ' DroppedDown ends up True when the column has no dropdown or its dropdown is
                    ' hidden, and only then does Up leave the grid. A visible dropdown keeps Up
                    ' for moving through the list.
                    Dim DroppedDown As Boolean
                    If Me.Columns(Col).DropDown IsNot Nothing Then
                        If Me.Columns(Col).DropDown.Visible Then
                            DroppedDown = False
                        Else
                            DroppedDown = True
                        End If
                    Else
                        DroppedDown = True
                    End If

                    If DroppedDown = True Then
                        Dim myParent As Control
                        Dim myForm As Form
                        myParent = Me.Parent
                        ' Walks up the Parent chain, so the grid must have a Form among its
                        ' ancestors.
                        Do Until TypeOf myParent Is System.Windows.Forms.Form
                            myParent = myParent.Parent
                        Loop
                        myForm = CType(myParent, System.Windows.Forms.Form)

                        ' Only Up gets here, so the forward argument is False and focus moves to
                        ' the previous tab stop, taking nested controls into account and not
                        ' wrapping round.
                        myForm.SelectNextControl(Me, Not (e.KeyCode = Keys.Up), True, True, False)
                        myForm = Nothing

                        e.Handled = True
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
        End Select

        Dim OrgImeMode As System.Windows.Forms.ImeMode
        OrgImeMode = Me.ImeMode
        ' Leaves the IME alone while the key is processed.
        Me.ImeMode = System.Windows.Forms.ImeMode.NoControl
        If (Not Me.EditActive) Then
            Select Case e.KeyCode
                ' For key code 229 outside edit mode, it first tries to start editing. If editing
                ' is refused or BeforeColEdit cancels it, any pending IME composition string is
                ' cancelled so the typed text does not stay in the IME.
                Case 229
                    If EditActivate() = False Then
                        Dim hWnd As IntPtr
                        Dim IMEAttitude As IntPtr

                        hWnd = Me.Handle
                        IMEAttitude = ImmGetContext(hWnd)
                        Dim LenStr As Integer
                        ' With a Nothing buffer and a length of 0, ImmGetCompositionString returns
                        ' the size the composition needs, so a value above 0 means a composition
                        ' is pending.
                        LenStr = ImmGetCompositionString(IMEAttitude, GCS_COMPSTR, Nothing, 0)
                        If LenStr > 0 Then
                            ImmNotifyIME(IMEAttitude, NI_COMPOSITIONSTR, CPS_CANCEL, 0)
                        End If
                        ImmReleaseContext(Me.Handle, IMEAttitude)
                    End If
            End Select
        End If

        ' RowCount here is this class's property, EndRowNo + 1, so nothing happens when there is
        ' no DataSource.
        If Me.RowCount > 0 Then
            Dim keyData As System.Windows.Forms.Keys
            keyData = e.KeyData
            Select Case keyData
                ' Key data 46 or Ctrl+D, outside edit mode and with no whole rows selected, clears
                ' a non-empty current cell. It does this by entering edit mode and blanking the
                ' column text, so the change goes through the normal edit path instead of deleting
                ' a row. An empty cell is left as it is.
                Case 46, Keys.Control Or Keys.D
                    If Not EditActive Then
                        If Me.SelectedRows.Count = 0 Then
                            If Me(Me.Row, Me.Col).ToString.Length <> 0 Then
                                If EditActivate() = True Then
                                    Me.Columns.Item(Me.Col).Text = ""
                                End If
                            End If
                        End If
                    End If
            End Select
        End If

        ' While editing an AutoDropDown column whose dropdown is hidden, a plain letter or digit
        ' key sends Alt+Down to open the list. The key code is turned into a character for the
        ' test: Keys.A (65) gives "A" and passes, while Keys.Space (32) gives " " and fails.
        Dim AutoDropDown As C1.Win.C1TrueDBGrid.C1DisplayColumn
        AutoDropDown = Me.Splits(SplitIndex).DisplayColumns(Col)
        If AutoDropDown.AutoDropDown Then
            If EditActive Then
                If Not IsNothing(AutoDropDown.DataColumn.DropDown) Then
                    If AutoDropDown.DataColumn.DropDown.Visible = False Then
                        If Not e.Alt Then
                            If Not e.Control Then
                                If Char.IsLetterOrDigit(ChrW(e.KeyCode)) Then
                                    Interop.NativeInput.GS_SendKey(Keys.Alt Or Keys.Down)
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        AutoDropDown = Nothing
    End Sub

    ''' <summary>
    ''' On focus the current cell gets the focus background colour, and the Leave handler below sets
    ''' it back to white. Each handler adds a fresh CurrentCell style and then repaints.
    ''' </summary>
    Private Sub myBase_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        With Me
            Dim st As New C1.Win.C1TrueDBGrid.Style
            With st
                .BackColor = Interop.GraphicsConstants.GC_BackColorFucus
                .ForeColor = Color.Black
            End With
            .AddCellStyle(C1.Win.C1TrueDBGrid.CellStyleFlag.CurrentCell, st)
        End With
        Me.Refresh()
    End Sub

    Private Sub myBase_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        With Me
            Dim st As New C1.Win.C1TrueDBGrid.Style
            With st
                .BackColor = Color.White
                .ForeColor = Color.Black
            End With
            .AddCellStyle(C1.Win.C1TrueDBGrid.CellStyleFlag.CurrentCell, st)
        End With
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' The getter needs colIndex inside the array, which can be shorter than Columns if columns
    ''' were added after the first set. The setter first sizes the array to Columns.Count and grows
    ''' it with ReDim Preserve when needed. With 3 columns, setting index 5 first gives length 3,
    ''' then grows it to 6, and slots 3 and 4 keep enum value 0. Setting a mode does not change the
    ''' current cell until the next row/column change or editor creation.
    ''' </summary>
    Public Property CellImeMode(ByVal colIndex As Integer) As System.Windows.Forms.ImeMode
        Get
            If _ImeModes Is Nothing Then Return Me.ImeMode
            Return _ImeModes(colIndex)
        End Get
        Set(ByVal Value As System.Windows.Forms.ImeMode)
            If _ImeModes Is Nothing Then
                ReDim _ImeModes(Columns.Count - 1)
            End If
            If _ImeModes.Length <= colIndex Then
                ReDim Preserve _ImeModes(colIndex)
            End If
            _ImeModes(colIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' Turns the name into an index through Columns.IndexOf and delegates to the index overload, so
    ''' the two share the same storage and rules.
    ''' </summary>
    Public Property CellImeMode(ByVal colName As String) As System.Windows.Forms.ImeMode
        Get
            Dim idx As Integer = Me.Columns.IndexOf(Me.Columns(colName))
            Return Me.CellImeMode(idx)
        End Get
        Set(ByVal Value As System.Windows.Forms.ImeMode)
            Dim idx As Integer = Me.Columns.IndexOf(Me.Columns(colName))
            Me.CellImeMode(idx) = Value
        End Set
    End Property

    ''' <summary>
    ''' Works on the current cell. The getter reads the stored mode for Col, and the setter applies
    ''' a mode right away without storing it. The grid itself gets Off in place of Disable, while
    ''' every child TextBox, such as the cell editor, gets the value exactly as passed.
    ''' </summary>
    Public Property CellImeMode() As System.Windows.Forms.ImeMode
        Get
            If _ImeModes Is Nothing Then
                Return Me.ImeMode
            Else
                Return _ImeModes(Me.Col)
            End If
        End Get
        Set(ByVal Value As System.Windows.Forms.ImeMode)
            Dim di As Control
            If Value = System.Windows.Forms.ImeMode.Disable Then
                Me.ImeMode = System.Windows.Forms.ImeMode.Off
            Else
                Me.ImeMode = Value
            End If
            Dim tx As TextBox
            For Each di In Me.Controls
                tx = TryCast(di, TextBox)
                If tx IsNot Nothing Then
                    di.ImeMode = Value
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' Applies the stored mode of the newly current column through the parameterless setter. It
    ''' silently does nothing when no modes are stored or the column lies beyond the array.
    ''' </summary>
    Private Sub Grid_RowColChange(ByVal sender As System.Object, ByVal e As C1.Win.C1TrueDBGrid.RowColChangeEventArgs) Handles MyBase.RowColChange
        Dim clm As C1.Win.C1TrueDBGrid.C1DataColumn = Me.Columns.Item(Me.Col)
        If clm Is Nothing Then Exit Sub
        If _ImeModes Is Nothing Then Exit Sub
        If _ImeModes.Length <= Me.Col Then Exit Sub
        Me.CellImeMode() = _ImeModes(Me.Col)

    End Sub

    ''' <summary>
    ''' When the grid adds a TextBox child, it gives it the stored mode of the current column
    ''' directly, so Disable reaches the editor unchanged. It has the same silent exits as the
    ''' row/column change handler.
    ''' </summary>
    Private Sub Me_ControlAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles MyBase.ControlAdded
        Dim di As TextBox = TryCast(e.Control, TextBox)
        If di IsNot Nothing Then
            Dim clm As C1.Win.C1TrueDBGrid.C1DataColumn = Me.Columns.Item(Me.Col)
            If clm Is Nothing Then Exit Sub
            If _ImeModes Is Nothing Then Exit Sub
            If _ImeModes.Length <= Me.Col Then Exit Sub
            e.Control.ImeMode = _ImeModes(Me.Col)
        End If
    End Sub

    ''' <summary>
    ''' Index of the last data row, or -1 without a DataSource. A DataTable source counts its
    ''' DefaultView, so filtered rows are left out. Other sources count the current split's rows,
    ''' minus one more when AllowAddNew includes the add-new row. For example, 6 split rows with
    ''' AllowAddNew gives 4.
    ''' </summary>
    Public ReadOnly Property EndRowNo() As Integer
        Get

            If IsNothing(Me.DataSource) Then
                Return -1
            End If
            If TypeOf Me.DataSource Is DataTable Then
                Return Me.SourceTable.DefaultView.Count - 1
            Else
                If Me.AllowAddNew Then
                    Return Me.Splits(Me.SplitIndex).Rows.Count - 2
                Else
                    Return Me.Splits(Me.SplitIndex).Rows.Count - 1
                End If
            End If
        End Get
    End Property

    ''' <summary>
    ''' Throws when AllowAddNew is off, so check it or use IsNewRow first.
    ''' </summary>
    Public ReadOnly Property NewRowNo() As Integer
        Get
            If AllowAddNew Then
                Return EndRowNo() + 1
            Else
                Throw New System.Exception(StringHelper.Transform(""))
            End If
        End Get
    End Property

    ''' <summary>
    ''' Hides the base RowCount for callers using this type, and gives 0 when there is no
    ''' DataSource.
    ''' </summary>
    Public ReadOnly Property RowCount() As Integer
        Get
            Return EndRowNo() + 1
        End Get
    End Property

    Public ReadOnly Property IsTopRow() As Boolean
        Get
            Return (Me.Row = 0)
        End Get
    End Property

    Public ReadOnly Property IsEndRow() As Boolean
        Get
            If IsNothing(Me.DataSource) Then
                Return False
            End If
            Return (Me.Row = Me.EndRowNo)
        End Get
    End Property

    ''' <summary>
    ''' Tests AllowAddNew before touching NewRowNo, so it never reaches the throwing branch.
    ''' </summary>
    Public ReadOnly Property IsNewRow() As Boolean
        Get
            If IsNothing(Me.DataSource) Then
                Return False
            ElseIf Not Me.AllowAddNew Then
                Return False
            Else
                Return (Me.Row = Me.NewRowNo)
            End If
        End Get
    End Property

    ''' <summary>
    ''' A DataTable or DataView gives its table; any other source type gives Nothing, and then
    ''' OnError shows none of its warnings.
    ''' </summary>
    Public ReadOnly Property SourceTable() As DataTable
        Get
            'DatasourceがNothingならNothingを返す
            If IsNothing(Me.DataSource) Then
                Return Nothing
            End If
            'DatasourceがDataTableならData.DataTableとして返す
            If TypeOf Me.DataSource Is DataTable Then
                Return CType(Me.DataSource, DataTable)
            End If
            'DatasourceがDataView
            If TypeOf Me.DataSource Is DataView Then
                Return CType(CType(Me.DataSource, DataView).Table, DataTable)
            End If
            Return Nothing

        End Get
    End Property

    ''' <summary>
    ''' Scales the caption, row, column caption and footer heights by scaley with ScaleY. Properties
    ''' passed ByRef in VB are copied in and written back, so each call changes the grid setting
    ''' itself. Visible column widths are scaled by scalex through ScaleX.
    ''' </summary>
    Public Sub ScaleRowCol(ByVal scalex As Single, ByVal scaley As Single)
        Dim sp As C1.Win.C1TrueDBGrid.Split
        Dim clm As C1.Win.C1TrueDBGrid.C1DisplayColumn

        Me.ScaleY(CaptionHeight, scaley)
        Me.ScaleY(RowHeight, scaley)

        For Each sp In Splits
            Me.ScaleY(sp.ColumnCaptionHeight, scaley)
            Me.ScaleY(sp.ColumnFooterHeight, scaley)

            Dim Left1 As Integer
            Dim Top1 As Integer

            ' Left1 and Top1 are running positions threaded ByRef through ScaleX, so each visible
            ' column's new width depends on all the columns before it in the split. Fixed borders
            ' move both starting points by 1 for FixedSingle or 2 for Fixed3D.
            Left1 = CInt(Math.Floor(Me.Left / scalex))
            Top1 = Me.Left

            Select Case Me.BorderStyle
                Case BorderStyle.FixedSingle
                    Left1 = Left1 + 1
                    Top1 = Top1 + 1
                Case BorderStyle.Fixed3D
                    Left1 = Left1 + 2
                    Top1 = Top1 + 2
            End Select
            For Each clm In sp.DisplayColumns
                If clm.Visible = False Then
                    Continue For
                End If
                ' clm.Width is passed ByRef, so the new width is written back to the column.
                Me.ScaleX(clm.Width, Left1, Top1, scalex)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Scales one column's right edge and keeps the rounding cumulative. The right edge is left +
    ''' width - 1, one less when Ratio is not 1 and record selectors are shown. The new width runs
    ''' from the scaled start nTopPos to ceiling(right * Ratio). Starting at 0 and 0, width 100 at
    ''' 1.5 gives right 99, ceiling 149 and width 150, then next left 100 and next top 150. A
    ''' following width of 80 gives right 179, ceiling 269 and width 120.
    ''' </summary>
    Private Sub ScaleX(ByRef wLength As Integer, ByRef nLeftPos As Integer, _
                        ByRef nTopPos As Integer, ByVal Ratio As Single)

        Dim nRightPos As Integer
        Dim nOldRight As Integer
        Dim nNewRight As Integer
        nRightPos = nLeftPos + wLength - 1
        With Me
            Select Case Ratio
                Case 1
                Case Else
                    If .RecordSelectors Then
                        nRightPos = nRightPos - 1
                    End If
            End Select
            nOldRight = CInt(Math.Ceiling(nRightPos * Ratio))
            nNewRight = nOldRight - nTopPos + 1
            wLength = nNewRight
            nLeftPos = nRightPos + 1
            nTopPos = nOldRight + 1
        End With

    End Sub

    ''' <summary>
    ''' Rounds up, so 17 at 1.25 gives 21.25 and then 22.
    ''' </summary>
    Private Sub ScaleY(ByRef lHeight As Integer, ByVal Ratio As Single)
        Dim OldBTM As Integer

        OldBTM = CInt(Math.Ceiling(lHeight * Ratio))
        lHeight = OldBTM
    End Sub

#Region " イベントの追加 "

    ''' <summary>
    ''' These events hide the base events of the same names, so handlers attached through this type
    ''' get this class's argument types. The overrides below still call the base On* methods after
    ''' raising them.
    ''' </summary>
    Public Shadows Event ColResize(ByVal sender As Object, ByVal e As ColResizeEventArgs)
    Public Shadows Event AfterColUpdate(ByVal sender As Object, ByVal e As ColEventArgs)
    Public Shadows Event RowColChange(ByVal sender As Object, ByVal e As RowColChangeEventArgs)
    Public Shadows Event BeforeDelete(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
    Public Shadows Event AfterDelete(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Shadows Event BeforeColEdit(ByVal sender As Object, ByVal e As BeforeColEditEventArgs)

    ''' <summary>
    ''' Raises this class's BeforeDelete first and copies its Cancel into the C1 arguments, when
    ''' they are present, before base processing.
    ''' </summary>
    Protected Overrides Sub OnBeforeDelete(ByVal e As C1.Win.C1TrueDBGrid.CancelEventArgs)
        Dim ce As New System.ComponentModel.CancelEventArgs()
        RaiseEvent BeforeDelete(Me, ce)
        If IsNothing(e) Then
        Else
            e.Cancel = ce.Cancel
        End If
        MyBase.OnBeforeDelete(e)
    End Sub

    Protected Overrides Sub OnAfterDelete(ByVal e As System.EventArgs)
        RaiseEvent AfterDelete(Me, e)
        MyBase.OnAfterDelete(e)
    End Sub

    ''' <summary>
    ''' For deletes started from code, it raises BeforeDelete and AfterDelete around Delete. It
    ''' returns False without deleting when a handler cancels.
    ''' </summary>
    Public Function DeleteWithEvent() As Boolean
        Dim ce As New System.ComponentModel.CancelEventArgs()
        RaiseEvent BeforeDelete(Me, ce)
        If ce.Cancel Then
            Return False
        End If
        Me.Delete()
        RaiseEvent AfterDelete(Me, New System.EventArgs)
        Return True
    End Function


    ''' <summary>
    ''' Same pattern as OnBeforeDelete: the index and column are copied into the new arguments and
    ''' Cancel is copied back before base processing.
    ''' </summary>
    Protected Overrides Sub OnColResize(ByVal e As C1.Win.C1TrueDBGrid.ColResizeEventArgs)
        Dim ce As New ColResizeEventArgs(e.ColIndex, e.Column)
        RaiseEvent ColResize(Me, ce)
        If IsNothing(e) Then
        Else
            e.Cancel = ce.Cancel
        End If
        MyBase.OnColResize(e)
    End Sub
    ''' <summary>
    ''' Cancel starts False, and OnColResize and OnDoubleClick read it after raising ColResize.
    ''' </summary>
    Public Class ColResizeEventArgs
        Inherits System.EventArgs
        '位置
        Private _Cancel As Boolean = False
        Private _ColIndex As Integer
        Private _Column As C1.Win.C1TrueDBGrid.C1DisplayColumn
        Public Sub New(ByVal ColIndex As Integer, ByVal Column As C1.Win.C1TrueDBGrid.C1DisplayColumn)
            _ColIndex = ColIndex
            _Column = Column
        End Sub


        Public Property Cancel() As Boolean
            Get
                Return _Cancel
            End Get
            Set(ByVal Value As Boolean)
                _Cancel = Value
            End Set
        End Property

        Public ReadOnly Property ColIndex() As Integer
            Get
                Return _ColIndex
            End Get
        End Property
        ReadOnly Property Column() As C1.Win.C1TrueDBGrid.C1DisplayColumn
            Get
                Return _Column
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Detects width changes made by the base double-click handling. Before the base runs, it
    ''' records the width of every display column in every split in a table keyed by the (split,
    ''' column) pair. Afterwards it raises ColResize for the first column whose width differs and
    ''' stops there either way. If the handler cancels, that column's recorded width is put back.
    ''' </summary>
    Protected Overrides Sub OnDoubleClick(ByVal e As System.EventArgs)
        Dim dt As New System.Data.DataTable()
        dt.Columns.Add(StringHelper.Transform(""), GetType(Integer))
        dt.Columns.Add(StringHelper.Transform(""), GetType(Integer))
        dt.Columns.Add(StringHelper.Transform(""), GetType(Integer))
        With dt
            Dim dr As System.Data.DataRow
            Dim sp As Integer
            Dim cl As Integer
            ' A two-column primary key lets Rows.Find below look up a row by the {split, column}
            ' pair.
            .PrimaryKey = New DataColumn() {dt.Columns.Item(StringHelper.Transform("")), dt.Columns.Item(StringHelper.Transform(""))}
            For sp = 0 To Me.Splits.Count - 1
                With Me.Splits.Item(sp).DisplayColumns
                    For cl = 0 To .Count - 1
                        dr = dt.NewRow
                        dr.Item(StringHelper.Transform("")) = sp
                        dr.Item(StringHelper.Transform("")) = cl
                        dr.Item(StringHelper.Transform("")) = .Item(cl).Width
                        dt.Rows.Add(dr)
                    Next
                End With
            Next
        End With

        MyBase.OnDoubleClick(e)

        Dim splitNo As Integer
        Dim colNo As Integer
        For splitNo = 0 To Me.Splits.Count - 1
            With Me.Splits.Item(splitNo).DisplayColumns
                For colNo = 0 To .Count - 1
                    Dim dr As System.Data.DataRow
                    dr = dt.Rows.Find(New Object() {splitNo, colNo})
                    If CInt(dr.Item(StringHelper.Transform(""))) = .Item(colNo).Width Then
                        Continue For
                    End If
                    Dim _ColIndex As Integer = colNo
                    Dim e1 As New ColResizeEventArgs(_ColIndex, .Item(_ColIndex))
                    RaiseEvent ColResize(Me, e1)
                    If e1.Cancel Then
                        .Item(_ColIndex).Width = CInt(dr.Item(StringHelper.Transform("")))
                        Exit Sub
                    Else
                        Exit Sub
                    End If
                Next
            End With
        Next
        Exit Sub
    End Sub
    ''' <summary>
    ''' Carries the row and column that were current before the change.
    ''' </summary>
    Public Class RowColChangeEventArgs
        Inherits System.EventArgs
        Private _LastRow As Integer
        Private _LastCol As Integer
        Public Sub New(ByVal LastRow As Integer, ByVal LastCol As Integer)
            _LastRow = LastRow
            _LastCol = LastCol
        End Sub


        Public ReadOnly Property LastRow() As Integer
            Get
                Return _LastRow
            End Get
        End Property

        Public ReadOnly Property LastCol() As Integer
            Get
                Return _LastCol
            End Get
        End Property
    End Class
    Protected Overrides Sub OnRowColChange(ByVal e As C1.Win.C1TrueDBGrid.RowColChangeEventArgs)
        Dim re As New RowColChangeEventArgs(e.LastRow, e.LastCol)
        RaiseEvent RowColChange(Me, re)
        MyBase.OnRowColChange(e)
    End Sub

    ''' <summary>
    ''' Raises only this class's RowColChange, with the current Row and Col as the last values. The
    ''' base event and the IME handler do not run.
    ''' </summary>
    Public Sub RaiseRowColChange()
        Dim re As New RowColChangeEventArgs(Me.Row, Me.Col)
        RaiseEvent RowColChange(Me, re)
    End Sub

    ''' <summary>
    ''' Same copy, raise, copy-Cancel and call-base pattern as OnBeforeDelete, and the KeyChar that
    ''' started the edit is passed through.
    ''' </summary>
    Protected Overrides Sub OnBeforeColEdit(ByVal e As C1.Win.C1TrueDBGrid.BeforeColEditEventArgs)
        Dim be As New BeforeColEditEventArgs(e.ColIndex, e.Column, e.KeyChar)
        RaiseEvent BeforeColEdit(Me, be)
        If IsNothing(e) Then
        Else
            e.Cancel = be.Cancel
        End If
        MyBase.OnBeforeColEdit(e)
    End Sub

    ''' <summary>
    ''' Returns True if already editing. Otherwise it sets EditActive and checks that the grid
    ''' accepted it. It then raises BeforeColEdit itself, with KeyChar Nothing, which for a Char is
    ''' ChrW(0). A cancel turns editing back off and returns False. EditActive is read again
    ''' afterwards because a handler may have ended the edit.
    ''' </summary>
    Public Function EditActivate() As Boolean
        If Me.EditActive Then
            Return True
        Else
            Me.EditActive = True
            If Me.EditActive Then
                Dim _ColIndex As Integer = Me.Col
                Dim _Column As C1.Win.C1TrueDBGrid.C1DisplayColumn
                _Column = Me.Splits(Me.SplitIndex).DisplayColumns(Me.Col)
                Dim e As New BeforeColEditEventArgs(_ColIndex, _Column, Nothing)
                RaiseEvent BeforeColEdit(Me, e)
                If e.Cancel Then
                    Me.EditActive = False
                    Return False
                End If
                If Me.EditActive Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' After this class's AfterColUpdate and the base processing, it calls UpdateData, so every
    ''' completed column edit is followed by it.
    ''' </summary>
    Protected Overrides Sub OnAfterColUpdate(ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs)
        Dim ce As New ColEventArgs(Me, e.ColIndex)
        RaiseEvent AfterColUpdate(Me, ce)
        MyBase.OnAfterColUpdate(e)
        Me.UpdateData()
    End Sub

    ''' <summary>
    ''' Raises only this class's event for the current Col, and does not call UpdateData.
    ''' </summary>
    Public Sub RaiseAfterColUpdate()
        Dim ce As New ColEventArgs(Me, Me.Col)
        RaiseEvent AfterColUpdate(Me, ce)
    End Sub

    ''' <summary>
    ''' Character code 22 outside edit mode, with text on the clipboard, checks whether editing may
    ''' start. If EditActivate succeeds, editing is switched straight back off and the key goes on
    ''' to the base. If it fails, the key is marked handled. With no clipboard data or no text, the
    ''' key passes through unchanged.
    ''' </summary>
    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Me.EditActive = False Then
            Select Case e.KeyChar
                Case ChrW(22)
                    Dim httx As IDataObject = Clipboard.GetDataObject()
                    If IsNothing(httx) Then
                    ElseIf Not httx.GetDataPresent(DataFormats.Text) Then
                    ElseIf EditActivate() Then
                        Me.EditActive = False
                    Else
                        e.Handled = True
                    End If

            End Select
        End If

        MyBase.OnKeyPress(e)
    End Sub


    ''' <summary>
    ''' For a FormatException with a DataTable or DataView source, it looks up the type of the
    ''' current column's DataField in the source table, so that field must name a column there.
    ''' DateTime, Decimal and Integer columns show a warning and mark the error handled. Other types
    ''' go to the base unhandled, and the base is called in every case.
    ''' </summary>
    Protected Overrides Sub OnError(ByVal e As C1.Win.C1TrueDBGrid.ErrorEventArgs)
        Dim tErr As FormatException = TryCast(e.Exception, FormatException)
        If tErr IsNot Nothing Then
            Dim myTable As DataTable = Me.SourceTable
            If Not IsNothing(myTable) Then
                Dim Typ As Type
                Dim clm As String = Me.Columns(Me.Col).DataField
                Typ = myTable.Columns(clm).DataType
                If Typ Is GetType(DateTime) Then
                    System.Windows.Forms.MessageBox.Show(StringHelper.Transform(""), StringHelper.Transform("兠原㊫㏫㓽"), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                    e.Handled = True
                ElseIf Typ Is GetType(Decimal) Then
                    System.Windows.Forms.MessageBox.Show(StringHelper.Transform(""), StringHelper.Transform(""), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                    e.Handled = True
                ElseIf Typ Is GetType(Integer) Then
                    System.Windows.Forms.MessageBox.Show(StringHelper.Transform(""), StringHelper.Transform(""), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
                    e.Handled = True

                End If
            End If

        End If

        MyBase.OnError(e)

    End Sub

#End Region

#Region " 描画処理 "
#Region " 背景描画 "
    ''' <summary>
    ''' Fills the whole cell rectangle, so it has to be called before DrawCellText or the line
    ''' helpers in an owner-draw handler.
    ''' </summary>
    Public Sub DrawCellBackground(ByVal e As C1.Win.C1TrueDBGrid.OwnerDrawCellEventArgs)
        Dim di As New SolidBrush(e.Style.BackColor)
        e.Graphics.FillRectangle(di, e.CellRect)
        di.Dispose()
    End Sub
#End Region

#Region " 文字列描画 "
    ''' <summary>
    ''' Maps the C1 style alignments onto a StringFormat. Any alignment not listed keeps the
    ''' StringFormat default of Near.
    ''' </summary>
    Public Sub DrawCellText(ByVal e As C1.Win.C1TrueDBGrid.OwnerDrawCellEventArgs)
        Dim rect As New RectangleF(e.CellRect.X, e.CellRect.Y, e.CellRect.Width, e.CellRect.Height)
        Dim sf As New StringFormat()
        Dim br As New SolidBrush(e.Style.ForeColor)
        With e
            Select Case .Style.HorizontalAlignment
                Case C1.Win.C1TrueDBGrid.AlignHorzEnum.Near
                    sf.Alignment = StringAlignment.Near
                Case C1.Win.C1TrueDBGrid.AlignHorzEnum.Center
                    sf.Alignment = StringAlignment.Center
                Case C1.Win.C1TrueDBGrid.AlignHorzEnum.Far
                    sf.Alignment = StringAlignment.Far
                Case Else
            End Select
            Select Case .Style.VerticalAlignment
                Case C1.Win.C1TrueDBGrid.AlignVertEnum.Top
                    sf.LineAlignment = StringAlignment.Near
                Case C1.Win.C1TrueDBGrid.AlignVertEnum.Center
                    sf.LineAlignment = StringAlignment.Center
                Case C1.Win.C1TrueDBGrid.AlignVertEnum.Bottom
                    sf.LineAlignment = StringAlignment.Far
            End Select
            .Graphics.DrawString(.Text, .Style.Font, br, rect, sf)
            br.Dispose()
        End With
    End Sub
#End Region

#Region " 斜線描画 "
    ''' <summary>
    ''' Right draws from top-left to bottom-right and Bottom from top-right to bottom-left, so both
    ''' together draw an X. The lines use a one-pixel pen in the border colour and end at Bottom - 1
    ''' so they stay inside the cell.
    ''' </summary>
    Public Sub DrawCellDiag(ByVal e As C1.Win.C1TrueDBGrid.OwnerDrawCellEventArgs, ByVal Width As Single, ByVal Right As Boolean, ByVal Bottom As Boolean)
        Dim myPen As New Pen(e.Style.Borders.Color)
        Dim pt1 As Point
        Dim pt2 As Point
        If Right Then
            pt1 = New Point(e.CellRect.Left, e.CellRect.Top)
            pt2 = New Point(e.CellRect.Right, e.CellRect.Bottom - 1)
            e.Graphics.DrawLine(myPen, pt1, pt2)
        End If
        If Bottom Then
            pt1 = New Point(e.CellRect.Right, e.CellRect.Top)
            pt2 = New Point(e.CellRect.Left, e.CellRect.Bottom - 1)
            e.Graphics.DrawLine(myPen, pt1, pt2)
        End If
        myPen.Dispose()
    End Sub
#End Region

#Region " 枠の描画 "
    ''' <summary>
    ''' Draws each border side whose width is not zero, using a pen as wide as that side's value.
    ''' The vertical sides stop at Bottom - 1, and the bottom line is drawn at Bottom - 1.
    ''' </summary>
    Public Sub DrawCellBound(ByVal e As C1.Win.C1TrueDBGrid.OwnerDrawCellEventArgs)
        If e.Style.Borders.Left <> 0 Then
            Dim p As New Pen(e.Style.Borders.Color, e.Style.Borders.Left)
            Dim pt1 As Point = New Point(e.CellRect.Left, e.CellRect.Top)
            Dim pt2 As Point = New Point(e.CellRect.Left, e.CellRect.Bottom - 1)
            e.Graphics.DrawLine(p, pt1, pt2)
            p.Dispose()
        End If
        If e.Style.Borders.Right <> 0 Then
            Dim p As New Pen(e.Style.Borders.Color, e.Style.Borders.Right)
            Dim pt1 As Point = New Point(e.CellRect.Right, e.CellRect.Top)
            Dim pt2 As Point = New Point(e.CellRect.Right, e.CellRect.Bottom - 1)
            e.Graphics.DrawLine(p, pt1, pt2)
            p.Dispose()
        End If
        If e.Style.Borders.Top <> 0 Then
            Dim p As New Pen(e.Style.Borders.Color, e.Style.Borders.Top)
            Dim pt1 As Point = New Point(e.CellRect.Left, e.CellRect.Top)
            Dim pt2 As Point = New Point(e.CellRect.Right, e.CellRect.Top)
            e.Graphics.DrawLine(p, pt1, pt2)
            p.Dispose()
        End If
        If e.Style.Borders.Bottom <> 0 Then
            Dim wid As Single = e.Style.Borders.Bottom
            Dim p As New Pen(e.Style.Borders.Color, wid)
            Dim pt1 As Point = New Point(e.CellRect.Left, e.CellRect.Bottom - 1)
            Dim pt2 As Point = New Point(e.CellRect.Right, e.CellRect.Bottom - 1)
            e.Graphics.DrawLine(p, pt1, pt2)
            p.Dispose()
        End If
    End Sub
#End Region
#End Region

#Region " イベント引数の定義 "

#Region " 行列があった "
    ''' <summary>
    ''' When raised from EditActivate, KeyChar is ChrW(0) because no key started the edit.
    ''' </summary>
    Public Class BeforeColEditEventArgs
        Inherits System.EventArgs
        Private _Cancel As Boolean = False
        Private _ColIndex As Integer
        Private _Column As C1.Win.C1TrueDBGrid.C1DisplayColumn
        Private _KeyChar As Char
        Public Sub New(ByVal ColIndex As Integer, ByVal Column As C1.Win.C1TrueDBGrid.C1DisplayColumn, ByVal KeyChar As Char)
            _ColIndex = ColIndex
            _Column = Column
            _KeyChar = KeyChar
        End Sub


        Public Property Cancel() As Boolean
            Get
                Return _Cancel
            End Get
            Set(ByVal Value As Boolean)
                _Cancel = Value
            End Set
        End Property

        Public ReadOnly Property ColIndex() As Integer
            Get
                Return Me._ColIndex
            End Get
        End Property
        ReadOnly Property Column() As C1.Win.C1TrueDBGrid.C1DisplayColumn
            Get
                Return Me._Column
            End Get
        End Property
        ReadOnly Property KeyChar() As Char
            Get
                Return Me._KeyChar
            End Get
        End Property
    End Class
#End Region

#End Region

#Region " インデクサの追加 "

#Region " 行列指定で列情報を返す "
    ''' <summary>
    ''' All four constructors resolve against the current split's DisplayColumns, by index, by
    ''' column object (using IndexOf), by name, or by the current Col. For example, New(grd) is the
    ''' same as New(grd, grd.Col).
    ''' </summary>
    Public Class ColEventArgs
        Inherits System.EventArgs
        Private _ClmIndex As Integer
        Private _Column As C1.Win.C1TrueDBGrid.C1DisplayColumn
        Public Sub New(ByVal grd As myC1TrueDBGrid, ByVal ColIndex As Integer)
            _ClmIndex = ColIndex
            _Column = grd.Splits(grd.SplitIndex).DisplayColumns(ColIndex)
        End Sub
        Public Sub New(ByVal grd As myC1TrueDBGrid, ByVal Column As C1.Win.C1TrueDBGrid.C1DisplayColumn)
            _Column = Column
            _ClmIndex = grd.Splits(grd.SplitIndex).DisplayColumns.IndexOf(Column)
        End Sub
        Public Sub New(ByVal grd As myC1TrueDBGrid, ByVal ColName As String)
            Me.New(grd, grd.Splits(grd.SplitIndex).DisplayColumns(ColName))
        End Sub
        Public Sub New(ByVal grd As myC1TrueDBGrid)
            Me.New(grd, grd.Col)
        End Sub

        Public ReadOnly Property ColIndex() As Integer
            Get
                Return _ClmIndex
            End Get
        End Property
        ReadOnly Property Column() As C1.Win.C1TrueDBGrid.C1DisplayColumn
            Get
                Return _Column
            End Get
        End Property
    End Class

#End Region

#End Region

End Class
End Namespace
