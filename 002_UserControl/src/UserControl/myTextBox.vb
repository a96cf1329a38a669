' Extends the Windows Forms TextBox with four behaviours: typed values shown in a numeric or date
' display format, grid-style focus movement driven by arrow and Enter keys, a per-focus undo/redo
' history, and background colours and a border colour that follow focus. The raw value lives in
' currentValue; getTypeValue converts it to Decimal or DateTime according to whichever of FormatN
' or FormatD is non-empty, and reviseText writes the formatted result into the box through
' EditText. On entry the text is switched to an editable form and the history is reset; on
' validation the typed text is converted back, and the control refuses to lose focus if conversion
' fails. Key handling runs as a chain of handlers that each stop once an earlier one has set
' e.Handled.
Option Strict On
Option Explicit On

Imports System
Imports System.Windows.Forms
Imports System.ComponentModel

Namespace UserControl
''' -----------------------------------------------------------------------------
''' <summary>
''' 汎用的なTextBoxコントロール
''' </summary>
''' -----------------------------------------------------------------------------
Public Class myTextBox

#Region " デフォルトコンストラクタ "

    Public Sub New()
        MyBase.New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

#End Region

#Region " IntValue, DatValue プロパティ ※封印 "

    ''' <summary>
    ''' Reads the displayed text, not currentValue, so it reflects whatever is on screen; text that
    ''' IsNumeric rejects, including an empty box, yields zero.
    ''' </summary>
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property intValue() As Decimal
        Get
            ' IsNumeric and CDec follow the current culture, so a formatted text such as "1,234"
            ' parses back to 1234 where the comma is the group separator.
            If IsNumeric(MyBase.Text) Then
                Return CDec(MyBase.Text)
            End If
            Return Decimal.Zero
        End Get
        Set(ByVal Value As Decimal)
            ' Routes through Value so the number is stored as the raw value and redisplayed with
            ' the current format.
            Me.Value = Value
        End Set
    End Property

    ''' <summary>
    ''' Like intValue, this parses the displayed text; text that IsDate rejects returns New
    ''' DateTime, which equals DateTime.MinValue.
    ''' </summary>
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property datValue() As DateTime
        Get
            If IsDate(MyBase.Text) Then
                Return CDate(MyBase.Text)
            End If
            Return New DateTime
        End Get
        Set(ByVal Value As DateTime)
            Me.Value = Value
        End Set
    End Property

#End Region

#Region " FormatN, FormatD プロパティ ※封印 "

    ''' <summary>
    ''' At most one of formatNString and formatDString is non-empty after either setter runs, and
    ''' getTypeValue and reviseText pick the numeric branch first.
    ''' </summary>
    Private formatNString As String = String.Empty
    Private formatDString As String = String.Empty
    ''' <summary>
    ''' Raw value as last assigned or validated; it may be a String, Decimal, DateTime or DBNull,
    ''' and conversion to the format's type happens on every read of Value.
    ''' </summary>
    Private currentValue As Object = String.Empty

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' 数値(Decimal型)の表示書式を取得または設定します。
    ''' </summary>
    ''' <value>,0 や ,0.00 といった書式。</value>
    ''' -----------------------------------------------------------------------------
    <Description("数値(Decimal型)の表示書式を取得または設定します。"), Category("表示")> _
    Public Property FormatN() As String
        Get
            Return Me.formatNString
        End Get
        Set(ByVal Value As String)
            Me.formatNString = Value
            ' Clears the date format through its property, which also refreshes the text once
            ' before the numeric refresh below.
            If Value.Length <> 0 Then Me.FormatD = String.Empty

            ' Me.Value converts currentValue with the new format, so changing the format
            ' re-renders the same stored value.
            Me.reviseText(Me.Value)
        End Set
    End Property

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' 日付(Date型)の表示書式を取得または設定します。
    ''' </summary>
    ''' <value>yyyy/MM/dd や yyyy/MMといった書式。</value>
    ''' -----------------------------------------------------------------------------
    <Category("表示"), Description("日付(Date型)の表示書式を取得または設定します。")> _
    Public Property FormatD() As String
        Get
            Return Me.formatDString
        End Get
        Set(ByVal Value As String)
            Me.formatDString = Value
            ' Clears the numeric format through the field, not the property, so only one refresh
            ' happens here.
            If Value.Length <> 0 Then Me.formatNString = String.Empty

            Me.reviseText(Me.Value)
        End Set
    End Property

#End Region

#Region " Value プロパティ "

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' 表示書式を指定した型の値を取得するか、または設定します。
    ''' </summary>
    ''' <value>表示書式を考慮した型の値。</value>
    ''' -----------------------------------------------------------------------------
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), _
    Description("表示書式を指定した型の値を取得または設定します。"), Browsable(False)> _
    Public Property Value() As Object
        Get
            ' The stored value is converted on each read, so the returned type depends on the
            ' format at the time of reading; empty or missing values come back as DBNull.Value.
            Return Me.getTypeValue(Me.currentValue)
        End Get
        Set(ByVal Value As Object)
            ' Stores the raw value before converting, so a later format change can reinterpret it.
            Me.currentValue = Value
            Me.reviseText(Me.Value)
        End Set
    End Property

#End Region

#Region " Text プロパティ "

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' 表示するテキストを取得するか、または設定します。
    ''' </summary>
    ''' <value>String型の値。但し、表示書式は無視されます。</value>
    ''' -----------------------------------------------------------------------------
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), _
        Browsable(False)> _
    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal Value As String)
            ' Assigning Text goes through Value, so the string is stored as the raw value and
            ' displayed in the current format instead of verbatim.
            Me.Value = Value
        End Set
    End Property

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' 表示するテキストを設定します。
    ''' OnEnter系の処理でModifiedフラグを操作しないよう関数を使わず直接代入します。
    ''' </summary>
    ''' <value>String型の値。但し、表示書式は無視されます。</value>
    ''' -----------------------------------------------------------------------------
    <Description("表示するテキストを設定します。")> _
    Private WriteOnly Property EditText() As String
        Set(ByVal Value As String)
            ' Setting MyBase.Text fires OnTextChanged, which adds an undo entry unless
            ' z_do_not_record_once is set; the Modified flag is saved and restored around it.
            Dim wasModified As Boolean = MyBase.Modified
            MyBase.Text = Value
            MyBase.Modified = wasModified
        End Set
    End Property

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' 初期化するテキストを取得するか、または設定します。
    ''' </summary>
    ''' <value>String型の値。但し、表示書式は無視されます。</value>
    ''' -----------------------------------------------------------------------------
    <EditorBrowsable(EditorBrowsableState.Never), Category("表示"), Description("初期化するテキストを取得または設定します。")> _
    Public Property TextInit() As String
        Get
            ' Returns the raw stored value as text, without format conversion.
            Return Me.currentValue.ToString()
        End Get
        Set(ByVal Value As String)
            Me.Value = Value
        End Set
    End Property

#End Region

#Region " その他表示書式指定に関するメソッド "

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' 任意の値から、表示書式を考慮した型の値を取得します。
    ''' </summary>
    ''' <param name="val">型変換したい値。(String型等)</param>
    ''' <value>表示書式を考慮した型の値。</value>
    ''' -----------------------------------------------------------------------------
    Private Function getTypeValue(ByVal val As Object) As Object
        ' Any conversion failure is caught below and the input is returned unchanged, which
        ' reviseText later detects as a type mismatch.
        Try
            ' Nothing, DBNull and the empty string all collapse to DBNull.Value, which reviseText
            ' shows as an empty box.
            If IsNothing(val) Then
                Return DBNull.Value
            End If
            If IsDBNull(val) Then
                Return DBNull.Value
            ElseIf TypeOf val Is String AndAlso CStr(val).Length = 0 Then
                Return DBNull.Value
            End If
            If Me.FormatN.Length <> 0 Then
                Dim strVal As String = val.ToString()
                ' A trailing "$" on string input divides by 100: "150$" becomes CDec("150") / 100
                ' = 1.5. Non-string input skips this even if its text ends with "$".
                If TypeOf val Is String AndAlso strVal.Substring(strVal.Length - 1) = "$" Then
                    strVal = strVal.Substring(0, strVal.Length - 1)
                    Return CDec(strVal) / 100D
                Else
                    Return CDec(val)
                End If
            ElseIf Me.FormatD.Length <> 0 Then
                ' With a date format, anything CDate cannot parse throws and falls through to the
                ' Catch, returning the original object.
                Return CDate(val)
            End If
            ' With no format set, the value passes through untouched.
            Return val
        Catch ex As Exception
            Return val
        End Try
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' 値を表示書式に合わせたテキストにして表示します。
    ''' </summary>
    ''' <param name="val">表示する値。(getTypeValue で型変換した値)</param>
    ''' <returns>値が表示書式の型に合う場合 True。合わない場合は値をそのまま表示し False。</returns>
    ''' -----------------------------------------------------------------------------
    Private Function reviseText(ByVal val As Object) As Boolean
        ' DBNull means no value, and the box is cleared; this counts as success.
        If IsDBNull(val) Then
            Me.EditText = String.Empty
            Return True
        End If
        If Me.FormatN.Length <> 0 Then
            ' A non-Decimal here means getTypeValue could not convert, so the raw text is shown
            ' and False tells validatingEvent to reject the input.
            If Not TypeOf val Is Decimal Then
                Me.EditText = val.ToString()
                Return False
            End If
            ' Decimal.ToString with the format rounds to the format's precision: FormatN ",0"
            ' shows 1234.5 as "1,235" in cultures using a comma as the group separator.
            Me.EditText = CDec(val).ToString(Me.FormatN)
        ElseIf Me.FormatD.Length <> 0 Then
            If Not TypeOf val Is DateTime Then
                Me.EditText = val.ToString()
                Return False
            End If
            Me.EditText = CDate(val).ToString(Me.FormatD)
        Else
            ' With no format, any non-DBNull value is shown with its own ToString and is always
            ' accepted.
            Me.EditText = val.ToString()
        End If
        Return True
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' 入力されたテキストを検証し、Valueプロパティに反映します。
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub validatingEvent(ByVal e As System.ComponentModel.CancelEventArgs)
        '文字列から表示書式を考慮した適切な型の値へ変換し、Valueプロパティに代入する。
        Const OUT_OF_RANGE_MESSAGE As String = "入力データの形式が正しくありません。"
        Const OUT_OF_RANGE_TITLE As String = "入力エラー"
        ' Converts the text as displayed; on success the typed string, not the converted value,
        ' becomes currentValue, so Value converts it again on each read.
        Dim currentText As String = Me.Text
        If Me.reviseText(Me.getTypeValue(currentText)) Then
            Me.currentValue = currentText
        Else
            Windows.Forms.MessageBox.Show(OUT_OF_RANGE_MESSAGE, OUT_OF_RANGE_TITLE, _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' On failure the box is reselected and restored to its editing form, and e.Cancel
            ' keeps focus in the control so the user must correct the entry.
            Me.gotFocusEvent()
            e.Cancel = True
        End If
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' プロパティValueを、編集中のテキストに反映します。
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub gotFocusEvent()
        '表示を値にする。
        Dim applyText As String = String.Empty

        ' Select runs first so the caret and selection apply to this control.
        Me.Select()
        Try
            Dim val As Object = Me.Value
            ' Exit Sub inside Try still runs Finally, so a DBNull value leaves the box empty
            ' because applyText is still the empty string.
            If IsDBNull(val) Then Exit Sub
            'テキストに反映する値を表示書式に合わせて書式化
            Me.reviseText(val)
            ' Keeps the formatted text only when it converts back to exactly the stored value;
            ' otherwise the plain ToString form is shown so no precision is hidden. With FormatN
            ' ",0" and 1234.5, "1,235" converts to 1235, which differs, so "1234.5" is shown for
            ' editing.
            If val.Equals(Me.getTypeValue(Me.Text)) Then
                applyText = Me.Text
            Else
                applyText = val.ToString()
            End If
        Catch
            ' Any conversion or comparison exception leaves the box empty for editing.
            applyText = ""
        Finally
            Me.EditText = applyText
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' コントロールが画面表示可能な入力を行っているか否か検査します。
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub keyPressEvent(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim i As Char = e.KeyChar
        Select Case True
            ' Control characters (below 32) and characters above 126 match this first case and are
            ' always let through, so Backspace and similar keys keep working in any format.
            Case i < Convert.ToChar(32) OrElse i > Convert.ToChar(126)
            Case Me.FormatN.Length <> 0
                'カーソルキー・数字・小数点以外は入力を無効にする
                Select Case AscW(e.KeyChar) - 45
                    Case 0, 1, 3 To 12
                    Case Else
                        e.Handled = True
                End Select
            Case Me.FormatD.Length <> 0
                ' Subtracting 47 maps '/' to 0, '0'..'9' to 1..10 and ':' to 11, so date and time
                ' separators and digits are the only printable characters kept.
                Select Case AscW(e.KeyChar) - 47
                    Case 0 To 11
                    Case Else
                        e.Handled = True
                End Select
        End Select
    End Sub

#End Region

#Region " BorderColor, BorderStyle プロパティ (境界線の色、種類の設定)  "

    'BorderColor プロパティ

    ''' <summary>
    ''' 境界線の描画色を指定します。
    ''' </summary>
    <Category("表示"), Description("境界線の描画色を指定します。"), DefaultValue(GetType(Color), "Black")> _
    Public Property BorderColor() As Color
        Get
            Return BorderColor_
        End Get
        Set(ByVal Value As Color)
            BorderColor_ = Value
            ' Invalidate forces a repaint so WndProc redraws the border with the new colour.
            Me.Invalidate()
        End Set
    End Property

    Private BorderColor_ As Color = Color.FromName("Black")

    ''' <summary>
    ''' Runs after the base WM_PAINT in WndProc and draws over the finished frame; only FixedSingle
    ''' borders are redrawn, other styles keep the system look.
    ''' </summary>
    Private Sub draw_border_line()
        Select Case BorderStyle
            Case Windows.Forms.BorderStyle.FixedSingle
                Dim pen As New Pen(Me.BorderColor, 1.0F)
                ' Inset alignment with width and height reduced by 1 keeps the one-pixel rectangle
                ' inside the client area so its right and bottom edges stay visible.
                pen.Alignment = System.Drawing.Drawing2D.PenAlignment.Inset
                Dim r As Rectangle = Me.ClientRectangle
                ' A fresh Graphics from CreateGraphics is used because WndProc supplies none; both
                ' it and the pen are disposed after each paint.
                Dim g As Graphics = Me.CreateGraphics
                g.DrawRectangle(pen, r.X, r.Y, r.Width - 1, r.Height - 1)
                g.Dispose()
                pen.Dispose()
        End Select
    End Sub

#End Region

#Region " FocusMatrix/FocusMatrixPrev/FocusMatrixNext プロパティ (フォーカス移動制御関連)  "

    'MoveFocus プロパティ

    ''' <summary>
    '''  キーでフォーカス移動するかどうかを取得または設定します。
    ''' </summary>
    <Description("キーでフォーカス移動するかどうかを取得または設定します。"), Category("動作")> _
    Public Property MoveFocus() As Boolean
        Get
            Return _moveFocus
        End Get
        Set(ByVal Value As Boolean)
            _moveFocus = Value
        End Set
    End Property
    ''' <summary>
    ''' Defaults to True, so arrow/Enter navigation and Enter/Esc suppression are on unless turned
    ''' off; when False, ConvertKey lets plain Tab reach the control as input.
    ''' </summary>
    Protected _moveFocus As Boolean = True

    'FocusMatrix プロパティ

    ''' <summary>
    ''' フォーカス移動行列を取得または設定します。
    ''' </summary>
    <Description("フォーカス移動行列を取得または設定します。"), _
    Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property FocusMatrix() As Windows.Forms.Control(,)
        Get
            ' The matrix is indexed (row, column); the same array is shared by every control that
            ' SetFocusMatrixes configures.
            Return Me.focusMatrix_
        End Get
        Set(ByVal Value As Windows.Forms.Control(,))
            Me.focusMatrix_ = Value
        End Set
    End Property
    Private focusMatrix_ As Windows.Forms.Control(,) = Nothing

    'FocusOrgPos プロパティ

    ''' <summary>
    ''' フォーカス移動行列における、このコントロールの位置を取得または設定します。
    ''' </summary>
    <Description("フォーカス移動行列における、このコントロールの位置を取得または設定します。"), _
    Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property FocusOrgPos() As Point
        Get
            Return Me.focusOrgPos_
        End Get
        Set(ByVal Value As Point)
            Me.focusOrgPos_ = Value
        End Set
    End Property
    ''' <summary>
    ''' X is the column and Y the row of this control in FocusMatrix; getNextFocusControl starts
    ''' each search here.
    ''' </summary>
    Private focusOrgPos_ As New Point

    'FocusMatrixPrev プロパティ

    ''' <summary>
    ''' フォーカス移動行列より前方のコントロールを取得または設定します。
    ''' </summary>
    <Description("フォーカス移動行列より前方のコントロールを取得または設定します。"), _
    Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property FocusMatrixPrev() As Windows.Forms.Control
        Get
            Return Me.focusMatrixPrev_
        End Get
        Set(ByVal Value As Windows.Forms.Control)
            Me.focusMatrixPrev_ = Value
        End Set
    End Property
    Private focusMatrixPrev_ As Windows.Forms.Control = Nothing

    'FocusMatrixNext プロパティ

    ''' <summary>
    ''' フォーカス移動行列より後方のコントロールを取得または設定します。
    ''' </summary>
    <Description("フォーカス移動行列より後方のコントロールを取得または設定します。"), _
    Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property FocusMatrixNext() As Windows.Forms.Control
        Get
            Return Me.focusMatrixNext_
        End Get
        Set(ByVal Value As Windows.Forms.Control)
            Me.focusMatrixNext_ = Value
        End Set
    End Property
    Private focusMatrixNext_ As Windows.Forms.Control = Nothing

    ''' <summary>
    ''' すべてのコントロールについてフォーカス移動制御の設定を行います。
    ''' </summary>
    Public Overloads Shared Sub SetFocusMatrixes( _
    ByVal matrix As Windows.Forms.Control(,), ByVal prevControl As Windows.Forms.Control, ByVal nextControl As Windows.Forms.Control)
        ' Walks rows (dimension 0) then columns (dimension 1); empty cells and controls other than
        ' myTextBox are skipped, so other controls can be targets but get no navigation of their
        ' own.
        For i As Integer = 0 To matrix.GetLength(0) - 1
            For j As Integer = 0 To matrix.GetLength(1) - 1
                Dim c As Windows.Forms.Control = matrix(i, j)
                If IsNothing(c) Then
                    Continue For
                End If
                If (TypeOf c Is myTextBox) Then
                    Dim tmpIns As myTextBox = CType(c, myTextBox)
                    ' Position is Point(j, i), column first; a control placed in several cells
                    ' keeps the position of the last cell visited in row-major order.
                    tmpIns.SetFocusMatrix(matrix, prevControl, nextControl, New Point(j, i))
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' 前後のコントロール以外を未設定にしてフォーカス移動制御の設定を行います。
    ''' </summary>
    Public Sub SetFocusMatrix(ByVal matrix As Windows.Forms.Control(,), ByVal prevControl As Windows.Forms.Control, ByVal nextControl As Windows.Forms.Control)
        ' Searches the matrix for this instance and records its position; if it appears more than
        ' once the last match wins, and if it is absent nothing is changed.
        For i As Integer = 0 To matrix.GetLength(0) - 1
            For j As Integer = 0 To matrix.GetLength(1) - 1
                Dim c As Windows.Forms.Control = matrix(i, j)
                If (c Is Me) Then
                    Me.SetFocusMatrix(matrix, prevControl, nextControl, New Point(j, i))
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' このコントロールについてフォーカス移動制御の設定を行います。
    ''' </summary>
    Public Sub SetFocusMatrix(ByVal matrix As Windows.Forms.Control(,), ByVal prevControl As Windows.Forms.Control, ByVal nextControl As Windows.Forms.Control, ByVal orgPos As Point)
        Me.FocusMatrix = matrix
        Me.FocusMatrixPrev = prevControl
        Me.FocusMatrixNext = nextControl
        Me.FocusOrgPos = orgPos
    End Sub

#End Region

#Region " フォーカス移動時にフォーカス移動先探索に使用するローカル enum "

    ''' <summary>
    ''' Values are only compared; Left and Up later select FocusMatrixPrev, Right and Down select
    ''' FocusMatrixNext.
    ''' </summary>
    Private Enum FocusDirection As Integer
        Left = 0
        Right = 1
        Up = 2
        Down = 3
    End Enum

#End Region

#Region " 指定されたフォーカス移動方向に対応するフォーカスセル位置を更新する "

    ''' <summary>
    ''' カレントのフォーカス位置を更新する関数
    ''' </summary>
    ''' <param name="pos">更新を行うカレントのフォーカス位置（呼び出し側に値渡しされる）</param>
    ''' <param name="direction">フォーカス移動方向を表す FocusDirection 値</param>
    ''' <returns>True の時、フォーカス移動可能の意味。False の時、PrevかNextを探す意味。</returns>
    Private Function UpdateFocusPos(ByRef pos As Point, ByVal direction As FocusDirection) As Boolean

        ' Works on a copy and writes back to the ByRef pos only on success, so a False return
        ' leaves the caller's position unchanged.
        Dim idx As Point = pos
        Dim maxColIdx As Integer = FocusMatrix.GetLength(1) - 1
        Dim maxRowIdx As Integer = FocusMatrix.GetLength(0) - 1

        Select Case direction
            ' Left and Right wrap across rows like reading order: in a 3-column matrix, Left from
            ' (X 0, Y 1) goes to (X 2, Y 0), and Left from (0, 0) returns False.
            Case FocusDirection.Left
                idx.X -= 1
                If idx.X < 0 Then
                    idx.X = maxColIdx
                    idx.Y -= 1
                End If
                If idx.Y < 0 Then
                    Return False
                End If
            Case FocusDirection.Right
                idx.X += 1
                If idx.X > maxColIdx Then
                    idx.X = 0
                    idx.Y += 1
                End If
                If idx.Y > maxRowIdx Then
                    Return False
                End If
            ' Up and Down move within the same column and never wrap, so leaving the top or bottom
            ' row ends the search.
            Case FocusDirection.Up
                idx.Y -= 1
                If idx.Y < 0 Then
                    Return False
                End If
            Case FocusDirection.Down
                idx.Y += 1
                If idx.Y > maxRowIdx Then
                    Return False
                End If
        End Select

        pos = idx
        Return True
    End Function

#End Region

#Region " 指定されたフォーカス移動方向のフォーカス移動先を探す "

    ''' <summary>
    ''' フォーカス移動行列から、指定された方向にある移動先のコントロールを探す関数
    ''' </summary>
    ''' <param name="direction">フォーカス移動方向を表す FocusDirection 値</param>
    ''' <returns>移動先のコントロール。行列の外に出た場合は FocusMatrixPrev か FocusMatrixNext。見つからない場合は Nothing。</returns>
    Private Function getNextFocusControl(ByVal direction As FocusDirection) As Windows.Forms.Control
        ' Without a matrix there is no target, and keyDownEvent falls back to tab order.
        If IsNothing(Me.FocusMatrix) Then
            Return Nothing
        End If

        Dim pos As Point = Me.FocusOrgPos
        ' Steps past empty cells and disabled controls; the loop always ends because each step
        ' moves strictly toward an edge where UpdateFocusPos returns False.
        While Me.UpdateFocusPos(pos, direction)
            Dim c As Windows.Forms.Control = Me.FocusMatrix(pos.Y, pos.X)
            If Not IsNothing(c) AndAlso c.Enabled Then
                Return c
            End If
        End While

        ' Running off the matrix hands focus to the outside neighbour, which may be Nothing and
        ' then also triggers the tab-order fallback.
        Select Case direction
            Case FocusDirection.Left, FocusDirection.Up
                Return Me.FocusMatrixPrev
            Case Else
                Return Me.FocusMatrixNext
        End Select
    End Function

#End Region

#Region " 国内非依存コンボボックス対応のためのフォーカス移動制御のためのハンドラ "

    ''' <summary>
    ''' Enterキー・カーソルキー入力時に強制的にフォーカス移動するハンドラ
    ''' </summary>
    ''' <param name="e">KeyEventArgs パラメータ</param>
    Private Sub keyDownEvent(ByVal e As KeyEventArgs)
        ' An earlier handler such as Ctrl+Z undo may already have consumed the key.
        If e.Handled Then
            Exit Sub
        End If

        ' Any Ctrl, Alt or Shift combination is left to normal TextBox handling, so Shift+arrow
        ' selection still works.
        If e.Control Then
            Exit Sub
        End If
        If e.Alt Then
            Exit Sub
        End If
        If e.Shift Then
            Exit Sub
        End If
        If Not Me.MoveFocus Then
            Exit Sub
        End If

        Dim forward As Boolean
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Up, Keys.Down
                ' In a multiline box Enter always inserts a newline, and Up/Down move focus only
                ' at the text's edges.
                If Me.Multiline Then
                    If e.KeyCode = Keys.Enter Then
                        Exit Sub
                    End If
                    ' With no selection, Up leaves only when the caret is within the first line's
                    ' length and Down only when it is within the last line's length from the end;
                    ' otherwise the caret moves between lines as usual.
                    If Me.SelectionLength = 0 Then
                        If Me.Text.Length <> 0 Then
                            If e.KeyCode = Keys.Up Then
                                If Me.Lines(0).Length < Me.SelectionStart Then
                                    Exit Sub
                                End If
                            ElseIf e.KeyCode = Keys.Down Then
                                If Me.Lines(Me.Lines.Length - 1).Length < Me.Text.Length - Me.SelectionStart Then
                                    Exit Sub
                                End If
                            End If
                        End If
                    ElseIf Me.SelectionLength <> Me.Text.Length Then
                        Exit Sub
                    End If
                End If
                ' forward is used only by the tab-order fallback: Enter and Down go forward, Up
                ' goes backward.
                forward = Not (e.KeyCode = Keys.Up)
            Case Keys.Left, Keys.Right
                ' Left/Right move focus only when the whole text is selected, which is the state
                ' OnEnter and F2 produce; an empty box also qualifies because both lengths are 0.
                If Me.SelectionLength <> Me.Text.Length Then
                    Exit Sub
                End If
                forward = (e.KeyCode = Keys.Right)
            Case Else
                Exit Sub
        End Select

        Dim direction As FocusDirection
        Select Case e.KeyCode
            Case Keys.Left
                direction = FocusDirection.Left
            ' Enter moves like Right, so it advances in reading order through the matrix, wrapping
            ' to the next row.
            Case Keys.Enter, Keys.Right
                direction = FocusDirection.Right
            Case Keys.Up
                direction = FocusDirection.Up
            Case Keys.Down
                direction = FocusDirection.Down
        End Select

        'フォーカス移動可能なコントロールを探す
        Dim nextControl As Windows.Forms.Control = Me.getNextFocusControl(direction)
        If IsNothing(nextControl) Then
            '移動先が見つからない場合はタブオーダーに従って移動する
            Dim formParent As Form = Me.findParentForm()
            ' SelectNextControl with tabStopOnly, nested and wrap all True cycles through tab
            ' stops in the forward or backward direction.
            formParent.SelectNextControl(Me, forward, True, True, True)
        Else
            ' Selects the target and brings its containing tab page to the front when needed.
            setFocusMatrixOption(nextControl)
        End If
        ' Marking the key handled stops the base TextBox from moving the caret after focus has
        ' left.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Recurses to the outermost parent first, so containers are prepared from the top down before
    ''' the target is selected; a False from any ancestor stops the chain without selecting the
    ''' target.
    ''' </summary>
    Private Shared Function setFocusMatrixOption(ByVal target As System.Windows.Forms.Control) As Boolean
        'MTextBoxコントロールでない場合にも理解できるカーソル制御
        Dim par As System.Windows.Forms.Control = target.Parent
        If Not IsNothing(par) Then
            If Not setFocusMatrixOption(par) Then
                Return False
            End If
        End If
        If TypeOf target Is Form Then
            target.Select()
            Return True
        End If
        ' A TabPage is activated by making it the TabControl's SelectedTab, since selecting the
        ' page itself does not bring it forward.
        If TypeOf target Is TabPage AndAlso TypeOf par Is TabControl Then
            CType(par, TabControl).SelectedTab = CType(target, TabPage)
            Return True
        End If
        target.Select()
        ' The result reports whether focus actually arrived, which the caller one level down uses
        ' to decide whether to continue.
        Return target.Focused
    End Function

    ''' <summary>
    ''' フォーカス移動を行わない場合に、Tabキーを入力キーとして扱うかどうかを判定します。
    ''' </summary>
    ''' <param name="dat">keys 値</param>
    Private Function ConvertKey(ByVal dat As Keys) As Boolean
        If Me._moveFocus Then Return False
        ' &H40000 and &H20000 are the Keys.Alt and Keys.Control modifier bits, and 9 is Keys.Tab,
        ' so only Tab or Shift+Tab without Ctrl or Alt becomes an input key while MoveFocus is
        ' False.
        Return (CInt(dat) And &H40000) = 0 AndAlso _
               (CInt(dat) And &H20000) = 0 AndAlso _
               (CInt(dat) And CInt(Keys.KeyCode)) = 9
    End Function

    ''' <summary>
    ''' AcceptButton、CancelButtonがない場合に、Enter・Escキーの入力を無効にします。
    ''' </summary>
    ''' <param name="e">KeyPressEventArgs パラメータ</param>
    Private Sub keyPressEnterEscape(ByVal e As KeyPressEventArgs)
        If e.Handled Then
            Exit Sub
        End If
        If Not Me.MoveFocus Then
            Exit Sub
        End If

        Dim formParent As Form = Me.findParentForm()
        Dim ch As Char = e.KeyChar
        ' 13 is the carriage return from Enter and 27 is Escape; each is swallowed only when the
        ' form has no AcceptButton or CancelButton to receive it.
        Select Case AscW(ch)
            Case 13
                If IsNothing(formParent) OrElse IsNothing(formParent.AcceptButton) Then
                    ' A multiline box still receives Enter so it can insert a new line.
                    If Not Me.Multiline Then
                        e.Handled = True
                    End If
                End If
            Case 27
                If IsNothing(formParent) OrElse IsNothing(formParent.CancelButton) Then
                    e.Handled = True
                End If
        End Select
    End Sub

#End Region

#Region "アンドゥリドゥ処理(テキストと接点の保存)"
    'Variables
    Private z_history_texts As ArrayList = New ArrayList
    ''' <summary>
    ''' The three lists run in parallel, and index n of each holds the text, selection start and
    ''' selection length of one snapshot.
    ''' </summary>
    Private z_history_starts As ArrayList = New ArrayList
    Private z_history_lens As ArrayList = New ArrayList
    ''' <summary>
    ''' Index of the snapshot currently shown; reset_history sets it to -1 so the first
    ''' record_history call lands at 0.
    ''' </summary>
    Private z_history_idx As Integer
    ''' <summary>
    ''' Set while undo or redo writes the text, so the TextChanged that EditText triggers does not
    ''' record a new snapshot.
    ''' </summary>
    Private z_do_not_record_once As Boolean


    ''' <summary>
    ''' Undo and redo act only while focused, because the history is rebuilt on every entry and
    ''' belongs to the current focus session.
    ''' </summary>
    Private Sub do_undo()
        If Not Me.Focused Then
            Exit Sub
        End If
        If z_history_idx = 0 Then
            '既に最初に達しているのでこれ以上Undoできない。
            Exit Sub
        End If
        ' The flag stays True across all three assignments because changing the text fires
        ' OnTextChanged synchronously.
        z_do_not_record_once = True
        z_history_idx -= 1

        Me.EditText = CStr(z_history_texts(z_history_idx))
        Me.SelectionStart = CInt(z_history_starts(z_history_idx))
        Me.SelectionLength = CInt(z_history_lens(z_history_idx))

        z_do_not_record_once = False

    End Sub

    Private Sub do_redo()
        If Not Me.Focused Then
            Exit Sub
        End If
        ' At the last snapshot there is nothing to redo; with one entry (idx 0, Count 1) redo is a
        ' no-op.
        If z_history_idx + 1 = z_history_texts.Count Then
            '既に最後に達しているのでこれ以上Redoできない。
            Exit Sub
        End If
        z_do_not_record_once = True
        z_history_idx += 1

        Me.EditText = CStr(z_history_texts(z_history_idx))
        Me.SelectionStart = CInt(z_history_starts(z_history_idx))
        Me.SelectionLength = CInt(z_history_lens(z_history_idx))
        z_do_not_record_once = False
    End Sub

    ''' <summary>
    ''' Called from OnEnter after gotFocusEvent has set the editing text, so snapshot 0 is what the
    ''' user saw on entry.
    ''' </summary>
    Private Sub reset_history()
        z_history_texts.Clear()
        z_history_starts.Clear()
        z_history_lens.Clear()
        z_history_idx = -1

        z_do_not_record_once = False
        '初期データの保存
        record_history()

    End Sub

    Private Sub record_history()
        ' Outside focus only the very first snapshot (idx -1) is recorded, so value changes made
        ' by code while unfocused leave no history.
        If Not Me.Focused AndAlso z_history_idx <> -1 Then
            Exit Sub
        End If
        If z_do_not_record_once Then
            Exit Sub
        End If

        z_history_idx += 1
        ' A new edit after undo discards the redo tail: with 3 snapshots and idx back at 0, idx
        ' becomes 1 and 2 entries are removed before the new one is added.
        If z_history_idx < z_history_texts.Count Then
            Dim removeCount As Integer = z_history_texts.Count - z_history_idx
            z_history_texts.RemoveRange(z_history_idx, removeCount)
            z_history_starts.RemoveRange(z_history_idx, removeCount)
            z_history_lens.RemoveRange(z_history_idx, removeCount)
        End If

        z_history_texts.Add(Me.Text)
        z_history_starts.Add(Me.SelectionStart)
        z_history_lens.Add(Me.SelectionLength)


    End Sub

    ''' <summary>
    ''' Runs first in OnKeyDown, so Ctrl+Z and Ctrl+Y are consumed before the base TextBox applies
    ''' its own undo.
    ''' </summary>
    Private Sub handle_key_press(ByVal e As KeyEventArgs)
        If e.Handled Then
            Exit Sub
        End If

        Select Case e.Modifiers

            ' Only Ctrl with no other modifier qualifies; Ctrl+Shift+Z falls to Case Else.
            Case Keys.Control
                Select Case e.KeyCode
                    Case Keys.Z
                        do_undo()

                    Case Keys.Y
                        do_redo()

                    Case Else
                        Exit Sub
                End Select


            Case Else
                Exit Sub
        End Select

        ' Set even when undo or redo had nothing to do, so the base TextBox never sees Ctrl+Z or
        ' Ctrl+Y here.
        e.Handled = True
    End Sub
#End Region

#Region " 背景色の設定  "

    ''' <summary>
    ''' White unfocused colour, used both as the initial value and as the reference for the
    ''' serialize and reset helpers below.
    ''' </summary>
    Private ReadOnly backColorUnfucusDefault As Color = Color.FromArgb(255, 255, 255)

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
   Public Overrides Property BackColor() As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal Value As Color)
            MyBase.BackColor = Value
        End Set
    End Property


    'Properties
    ''' <summary>
    ''' フォーカスがある場合に設定される背景色です。
    ''' </summary>
    <Category("表示"), Description("フォーカスがある場合の背景色を取得・設定します。")> _
    Public Property BackColorFucus() As Color
        Get
            Return Me.BackColor_Fucus
        End Get
        Set(ByVal Value As Color)
            ' The new colour is applied immediately only while focused; otherwise it takes effect
            ' on the next OnEnter.
            Me.BackColor_Fucus = Value
            If Not Me.Focused Then
                Exit Property
            End If
            Me.fucus_color()
        End Set
    End Property
    Private backColor_Fucus As Color = Interop.GraphicsConstants.GC_BackColorFucus
    Private Function BackColorShouldSerializeFucus() As Boolean
        ' True when the focus colour differs from GraphicsConstants.GC_BackColorFucus.
        Return Not Me.BackColorFucus.Equals(Interop.GraphicsConstants.GC_BackColorFucus)
    End Function
    Private Sub BackColorResetFucus()
        Me.BackColorFucus = Interop.GraphicsConstants.GC_BackColorFucus
    End Sub

    ''' <summary>
    ''' フォーカスがない場合に設定される背景色です。既定では白です。
    ''' </summary>
    <Category("表示"), Description("フォーカスがない場合の背景色を取得・設定します。")> _
    Public Property BackColorUnFucus() As Color
        Get
            Return Me.BackColor_Unfucus
        End Get
        Set(ByVal Value As Color)
            ' Applied immediately only while unfocused; otherwise OnLeave applies it.
            Me.BackColor_Unfucus = Value
            If Me.Focused Then
                Exit Property
            End If
            Me.unfucus_color()
        End Set
    End Property
    Private backColor_Unfucus As Color = backColorUnfucusDefault
    Private Function BackColorShouldSerializeUnFucus() As Boolean
        Return Not Me.BackColorUnFucus.Equals(Me.backColorUnfucusDefault)
    End Function
    Private Sub BackColorResetUnFucus()
        Me.BackColorUnFucus = Me.backColorUnfucusDefault
    End Sub


    'Methods
    ''' <summary>
    ''' コントロールがフォーカスを取得した場合背景色を BackColorFucus で設定します。
    ''' </summary>
    Private Sub fucus_color()
        ' Skipped in design mode so the designer shows the unfocused colour; unfucus_color has no
        ' such check.
        If MyBase.DesignMode Then
            Exit Sub
        End If
        Me.BackColor = Me.BackColorFucus
    End Sub

    ''' <summary>
    ''' コントロールがフォーカスを失った場合背景色を BackColorUnFucus で設定します。
    ''' </summary>
    Private Sub unfucus_color()
        Me.BackColor = Me.BackColorUnFucus
    End Sub

#End Region

#Region " BackColorプロパティ制御 "

    ''' <summary>
    ''' Multiline text is not fully selected on entry or exit; the caret is placed at the end
    ''' instead, which also means Left/Right focus moves in keyDownEvent need the user to select all
    ''' first.
    ''' </summary>
    Private Sub focusSelectAll()
        If Me.Multiline Then
            Me.SelectionStart = Me.TextLength
            Return
        End If
        Me.SelectAll()

    End Sub

    Private Sub handle_F2(ByVal e As KeyEventArgs)
        If e.Handled Then
            Exit Sub
        End If
        If e.KeyCode <> Keys.F2 Then
            Exit Sub
        End If
        If e.Modifiers <> Keys.None Then
            Exit Sub
        End If

        ' F2 toggles between selecting everything and placing the caret at the end; in an empty
        ' box both lengths are 0, so the caret goes to position 0.
        If Me.SelectionLength = Me.Text.Length Then
            Me.SelectionLength = 0
            Me.SelectionStart = Me.Text.Length
        Else
            Me.SelectAll()
        End If

        e.Handled = True
    End Sub

    Private Sub handle_A_x_c_v(ByVal e As KeyEventArgs)
        If e.Handled Then
            Exit Sub
        End If

        Select Case e.Modifiers

            Case Keys.Control
                Select Case e.KeyCode
                    Case Keys.A
                        Me.SelectAll()
                    ' Ctrl+C, Ctrl+V and Ctrl+X exit without setting Handled, so the base TextBox
                    ' still performs copy, paste and cut.
                    Case Keys.C
                        'Ctrl+Cは何もしない
                        Exit Sub
                    Case Keys.V
                        'Ctrl+Vも何もしない
                        Exit Sub
                    Case Keys.X
                        'Ctrl+Xも何もしない
                        Exit Sub
                    Case Else
                        Exit Sub
                End Select

            Case Else

                Exit Sub
        End Select

        ' Reached only for Ctrl+A, whose selection is done here explicitly.
        e.Handled = True
    End Sub

#End Region

#Region " OnXXX メソッド (オーバーライドするイベント)  "

    Protected Overrides Function IsInputKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' A True return makes the control take the key as input instead of letting the form use it
        ' for navigation.
        If Me.ConvertKey(keyData) Then
            Return True
        End If
        Return MyBase.IsInputKey(keyData)
    End Function

    ''' <summary>
    ''' Enterイベント発生時に実行
    ''' </summary>
    ''' <param name="e">EventArgs パラメータ</param>
    Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)
        ' Order matters: the editing text must be in place before selecting it, and the history
        ' must be reset after the text is final so snapshot 0 matches the display.
        Me.gotFocusEvent()
        Me.focusSelectAll()
        Me.fucus_color()
        Me.reset_history()

        MyBase.OnEnter(e)
    End Sub
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' キーダウンイベントに実行
    ''' </summary>
    ''' <param name="e"></param>
    ''' -----------------------------------------------------------------------------
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Each handler returns early once e.Handled is set, so this order gives undo/redo priority
        ' over focus movement, then F2, then Ctrl+A.
        Me.handle_key_press(e)
        Me.keyDownEvent(e)
        Me.handle_F2(e)
        Me.handle_A_x_c_v(e)

        MyBase.OnKeyDown(e)
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Character filtering runs first; keyPressEnterEscape skips any character already
        ' discarded.
        Me.keyPressEvent(e)
        Me.keyPressEnterEscape(e)
        MyBase.OnKeyPress(e)
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' コントロールがフォーカスを失うイベント時に実行します。
    ''' </summary>
    ''' <param name="e">EventArgs パラメータ</param>
    ''' -----------------------------------------------------------------------------
    Protected Overrides Sub OnLeave(ByVal e As System.EventArgs)
        ' Selection is reset on leave as well, and the formatted text is restored by reviseText in
        ' validatingEvent, not here.
        Me.focusSelectAll()
        Me.unfucus_color()

        MyBase.OnLeave(e)
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' テキストが変更された場合実行します。
    ''' </summary>
    ''' <param name="e">EventArgs パラメータ</param>
    ''' -----------------------------------------------------------------------------
    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
        ' Every text change, including programmatic ones made through EditText while focused, adds
        ' a snapshot unless undo or redo is in progress.
        record_history()
        MyBase.OnTextChanged(e)
    End Sub

    Protected Overrides Sub OnValidated(ByVal e As System.EventArgs)
        MyBase.OnValidated(e)
    End Sub

    Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
        ' Conversion and the possible cancel happen before the base raises Validating, so
        ' subscribers see Value already updated from the typed text.
        Me.validatingEvent(e)
        MyBase.OnValidating(e)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Const WM_PAINT As Integer = &HF
        Select Case m.Msg
            Case WM_PAINT
                ' The base paint must finish first, otherwise it would paint over the custom
                ' border.
                MyBase.WndProc(m)
                Me.draw_border_line()
            Case Else
                MyBase.WndProc(m)
        End Select
    End Sub

#End Region

#Region " 親フォーム取得関数  "


    ''' <summary>
    ''' Walks up the Parent chain and returns the first Form, or Nothing when the control is not yet
    ''' on a form.
    ''' </summary>
    Private Function findParentForm() As Windows.Forms.Form
        If IsNothing(Me.Parent) Then
            Return Nothing
        End If

        Dim current As Windows.Forms.Control = Me.Parent

        While Not IsNothing(current)
            If TypeOf current Is Windows.Forms.Form Then
                Return CType(current, System.Windows.Forms.Form)
            End If
            current = current.Parent
        End While
        Return Nothing
    End Function

#End Region

End Class
End Namespace
