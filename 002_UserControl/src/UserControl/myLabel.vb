' Extends the WinForms Label so that the text shown is produced from a stored value: an optional
' numeric or date format converts the value and formats it for display. It also adds a
' custom-drawn border and per-side margins scaled to the screen DPI. Every way of assigning text
' (Text, TextInit, intValue, datValue) funnels into the Value setter, which stores the raw object
' and writes the formatted string to the base Text. The extended border and the standard
' BorderStyle switch each other off. OnPaint shifts the text by the margins, paints the base
' label, covers the margin strips with the back colour and draws the border last.
Imports System.ComponentModel
Imports Interop

Namespace UserControl
''' <summary>
''' Labelの機能を拡張したコントロールクラス
''' </summary>
Partial Public Class myLabel : Inherits System.Windows.Forms.Label

    ''' <summary>
    ''' The designer-generated InitializeComponent must run after the base constructor so the
    ''' component is set up before any property is assigned.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'この呼び出しはデザイナーで必要です。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Reads the displayed text back as a number, so it returns the formatted value and not the raw
    ''' stored one; the setter routes through Value like every other assignment.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public Shadows Property intValue() As Decimal
        Get
            ' Non-numeric or empty text yields 0 rather than throwing.
            If Not IsNumeric(MyBase.Text) Then Return 0
            Return CType(MyBase.Text, Decimal)
        End Get
        Set(ByVal Value As Decimal)
            Me.Value = Value
        End Set
    End Property
    ''' <summary>
    ''' Date counterpart of intValue: it parses the displayed text, and the implicit String-to-Date
    ''' conversion uses the current culture.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public Shadows Property datValue() As DateTime
        Get
            ' Unparseable text yields a DateTime of zero ticks instead of throwing.
            If Not IsDate(MyBase.Text) Then Return New Date(0)
            Return MyBase.Text
        End Get
        Set(ByVal Value As DateTime)
            Me.Value = Value
        End Set
    End Property

    ''' <summary>
    ''' FormatN and FormatD are mutually exclusive, because assigning a non-empty value to either
    ''' one clears the other.
    ''' </summary>
    Private m_strFormatN As String = String.Empty
    <Category("表示"), Description("数値(Decimal型)の表示書式を取得または設定します。")> _
    Public Property FormatN() As String
        Get
            Return m_strFormatN
        End Get
        Set(ByVal Value As String)
            m_strFormatN = Value

            ' An empty format is accepted without clearing FormatD, so assigning an empty string
            ' switches numeric formatting off and leaves any date format alone.
            Select Case Value.Length
                Case 0
                Case Else
                    FormatD = String.Empty
            End Select

            ' Passing Me.Value, not the raw field, makes the stored value go through conversion
            ' for the new format before it is displayed.
            Me.mf_SetText(Me.Value)
        End Set
    End Property

    ''' <summary>
    ''' Mirror of FormatN. Because FormatN stores its own field before it clears FormatD, this
    ''' setter sees an empty string and does not clear FormatN back.
    ''' </summary>
    Private m_strFormatD As String = String.Empty
    <Category("表示"), Description("日付(Date型)の表示書式を取得または設定します。")> _
    Public Property FormatD() As String
        Get
            Return m_strFormatD
        End Get
        Set(ByVal Value As String)
            m_strFormatD = Value

            ' Only a non-empty date format clears the numeric one.
            Select Case Value.Length
                Case 0
                Case Else
                    m_strFormatN = String.Empty
            End Select

            Me.mf_SetText(Me.Value)
        End Set
    End Property

    ''' <summary>
    ''' Raw value exactly as assigned. Conversion happens on every read through Value, so changing a
    ''' format later reinterprets the same stored object.
    ''' </summary>
    Private m_obj変数値 As Object = String.Empty

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <Description("表示書式を指定した型の値を取得または設定します。")> _
    Public Property Value() As Object
        Get
            ' The getter returns a converted copy: DBNull for empty input, or a Decimal or Date
            ' when a format is set.
            Return mf_objFormat(Me.m_obj変数値)
        End Get
        Set(ByVal Value As Object)
            ' The raw value is kept even if conversion fails, and the display is then rebuilt from
            ' the converted form.
            Me.m_obj変数値 = Value
            Me.mf_SetText(Me.Value)
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the formatted display text; the setter treats the string as a new value,
    ''' so the designer and code assigning Text also get formatting.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal Value As String)
            Me.Value = Value
        End Set
    End Property

    ''' <summary>
    ''' Writes straight to the base Text. mf_SetText must use this because assigning Me.Text would
    ''' re-enter the Value setter.
    ''' </summary>
    <Description("表示するテキストを設定します。")> _
    Private WriteOnly Property EditText() As String
        Set(ByVal Value As String)
            MyBase.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Unlike Text, this returns the unconverted stored value, for example "1234$" rather than the
    ''' displayed amount.
    ''' </summary>
    <Description("初期化するテキストを取得または設定します。")> _
    <Category("表示")> _
    <EditorBrowsable(EditorBrowsableState.Advanced)> _
    Public Property TextInit() As String
        Get
            Return Me.m_obj変数値.ToString()
        End Get
        Set(ByVal Value As String)
            Me.Value = Value
        End Set
    End Property

    ''' <summary>
    ''' 値を表示書式に合わせて表示します。
    ''' </summary>
    Private Sub mf_SetText(ByVal p_obj変数値 As Object)
        ' DBNull, which mf_objFormat returns for Nothing or an empty string, shows as blank text.
        If IsDBNull(p_obj変数値) Then
            Me.EditText = String.Empty
            Exit Sub
        End If
        ' A format is applied only when the converted value has the matching type, so a value that
        ' failed conversion falls through to ToString.
        If FormatN.Length <> 0 AndAlso TypeOf p_obj変数値 Is Decimal Then
            Me.EditText = Format(p_obj変数値, FormatN)
        ElseIf FormatD.Length <> 0 AndAlso TypeOf p_obj変数値 Is Date Then
            Me.EditText = Format(p_obj変数値, FormatD)
        Else
            Me.EditText = p_obj変数値.ToString()
        End If
    End Sub

    ''' <summary>
    ''' Converts the stored value to the type implied by the active format. Any conversion exception
    ''' is caught and the original object is returned unchanged.
    ''' </summary>
    Private Function mf_objFormat(ByVal p_obj変数値 As Object) As Object
        Try
            ' Nothing, DBNull and "" all normalise to DBNull so that mf_SetText can show them as
            ' blank.
            If IsNothing(p_obj変数値) Then Return DBNull.Value
            If IsDBNull(p_obj変数値) Then Return DBNull.Value
            If TypeOf p_obj変数値 Is String Then
                If CType(p_obj変数値, String).Length = 0 Then
                    Return DBNull.Value
                End If
            End If
            ' A non-empty numeric format forces a Decimal. A string ending in "$" is read as
            ' hundredths: "1234$" becomes 1234 / 100 = 12.34.
            Select Case FormatN.Length
                Case 0
                Case Else
                    Dim v_strText As String = p_obj変数値.ToString()
                    If TypeOf p_obj変数値 Is String Then
                        ' The string is known to be non-empty here because the empty case returned
                        ' above, so taking the last character is in range.
                        If v_strText.Substring(v_strText.Length - 1) = "$" Then
                            v_strText = v_strText.Substring(0, v_strText.Length - 1)
                            Return CType(v_strText, Decimal) / 100
                        End If
                    End If
                    Return CType(p_obj変数値, Decimal)
            End Select
            ' This is reached only when FormatN is empty, because the numeric branch always
            ' returns.
            Select Case FormatD.Length
                Case 0
                Case Else
                    Return CType(p_obj変数値, Date)
            End Select
            Return p_obj変数値
        Catch ex As Exception
            Return p_obj変数値
        End Try
    End Function

    ''' <summary>
    ''' The four ExBorder properties share one rule: setting colour, style or width also turns
    ''' UseExBorder on, so a property-grid edit shows immediately.
    ''' </summary>
    Private m_colExBorderColor As Color = Color.FromName("Black")
    <Description("境界線（拡張版）の描画色を指定します。")> _
    <Category("表示")> _
    <DefaultValue(GetType(Color), "Black")> _
    Public Property ExBorderColor() As Color
        Get
            Return Me.m_colExBorderColor
        End Get
        Set(ByVal Value As Color)
            Me.m_colExBorderColor = Value
            Me.UseExBorder = True
        End Set
    End Property

    Private m_enmExBorderStyle As Drawing2D.DashStyle
    <Description("境界線（拡張版）の描画スタイルを指定します。")> _
    <Category("表示")> _
    <DefaultValue(GetType(Drawing2D.DashStyle), "Solid")> _
    Public Property ExBorderStyle() As Drawing2D.DashStyle
        Get
            Return Me.m_enmExBorderStyle
        End Get
        Set(ByVal Value As Drawing2D.DashStyle)
            ' Custom is rejected silently because the pen is given only a DashStyle and has no
            ' dash pattern to go with it.
            If Value = Drawing2D.DashStyle.Custom Then
                Exit Property
            End If
            Me.m_enmExBorderStyle = Value
            Me.UseExBorder = True
        End Set
    End Property

    Private m_intExBorderWidth As Integer = 1
    <Description("境界線（拡張版）の太さを指定します。")> _
    <Category("表示")> _
    <DefaultValue(1)> _
    Public Property ExBorderWidth() As Integer
        Get
            Return m_intExBorderWidth
        End Get
        Set(ByVal Value As Integer)
            ' Negative widths are clamped to 0, and a width of 0 makes mf_EraseBorder draw
            ' nothing.
            Me.m_intExBorderWidth = Math.Max(Value, 0)
            Me.UseExBorder = True
        End Set
    End Property

    Private m_boolUseExBorder As Boolean = False
    <Description("境界線（拡張版）を使用するかどうかを指定します。")> _
    <Category("表示")> _
    <DefaultValue(False)> _
    Public Property UseExBorder() As Boolean
        Get
            Return Me.m_boolUseExBorder
        End Get
        Set(ByVal Value As Boolean)
            Me.m_boolUseExBorder = Value
            ' Enabling the custom border removes the standard one. The BorderStyle setter ignores
            ' None, so this does not loop back into UseExBorder.
            Select Case Value
                Case True
                    Me.BorderStyle = Windows.Forms.BorderStyle.None
            End Select
            Me.Invalidate()
        End Set
    End Property

    Public Overrides Property BorderStyle() As System.Windows.Forms.BorderStyle
        Get
            Return MyBase.BorderStyle
        End Get
        Set(ByVal Value As System.Windows.Forms.BorderStyle)
            ' Choosing any visible standard border turns the custom one off, keeping the two from
            ' being drawn together.
            Select Case Value
                Case Windows.Forms.BorderStyle.None
                Case Else
                    Me.UseExBorder = False
            End Select

            MyBase.BorderStyle = Value
        End Set
    End Property

    ''' <summary>
    ''' Draws the custom border over the finished paint; it runs last in OnPaint so the margin fill
    ''' cannot cover it.
    ''' </summary>
    Private Sub mf_EraseBorder(ByVal p_ev As PaintEventArgs)
        If UseExBorder = False Then Exit Sub
        If ExBorderWidth <= 0 Then Exit Sub

        Dim v_objPen As New Pen(ExBorderColor, ExBorderWidth)
        v_objPen.DashStyle = ExBorderStyle
        v_objPen.Alignment = Drawing2D.PenAlignment.Inset

        With Me.ClientRectangle
            ' With an inset 1-pixel pen, the rectangle must be one pixel smaller or the right and
            ' bottom edges fall outside the client area. Wider pens are drawn at full size.
            Select Case ExBorderWidth
                Case 1
                    p_ev.Graphics.DrawRectangle(v_objPen, .X, .Y, .Width - 1, .Height - 1)
                Case Else
                    p_ev.Graphics.DrawRectangle(v_objPen, .X, .Y, .Width, .Height)
            End Select
        End With
        v_objPen.Dispose()
    End Sub

    ''' <summary>
    ''' Margins are in pixels at the GraphicsConstants default DPI and are scaled when painting.
    ''' </summary>
    Private m_objMargins As myLabel.clsMargins = New clsMargins(0, 0, 0, 0)

    <Description("上下左右の余白をピクセル単位で指定します。")> _
    <Category("表示")> _
    <TypeConverter(GetType(LabelMarginsConverter))> _
    Public Property Margins() As myLabel.clsMargins
        Get
            Return m_objMargins
        End Get
        Set(ByVal Value As myLabel.clsMargins)
            m_objMargins = Value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Scales a pixel value by current DPI over default DPI and floors it. For example, 10 at 144
    ''' over 96 gives 15, and -3 at 120 over 96 gives -3.75, which floors to -4.
    ''' </summary>
    Private Function mf_int調整(ByVal p_obj As Integer, ByVal p_objDefDpi As Single, ByVal p_objDpi As Single) As Integer
        Return Math.Floor(p_obj * p_objDpi / p_objDefDpi)
    End Function

    ''' <summary>
    ''' Shifts the graphics origin so the base label, which aligns text to its edges, draws the text
    ''' inset by the margin on the aligned side.
    ''' </summary>
    Private Sub mf_SetMargins(ByVal p_ev As PaintEventArgs)
        Dim v_intLeft As Integer
        Dim v_intTop As Integer

        ' Right alignment needs a negative shift. Centre alignment moves by half the difference:
        ' Left 10 and Right 4 give floor(6 / 2) = 3.
        Select Case Me.TextAlign
            Case ContentAlignment.BottomLeft, ContentAlignment.MiddleLeft, ContentAlignment.TopLeft
                v_intLeft = Margins.Left
            Case ContentAlignment.BottomRight, ContentAlignment.MiddleRight, ContentAlignment.TopRight
                v_intLeft = 0 - Margins.Right
            Case ContentAlignment.BottomCenter, ContentAlignment.MiddleCenter, ContentAlignment.TopCenter
                v_intLeft = Math.Floor((Margins.Left - Margins.Right) / 2)
        End Select

        Select Case Me.TextAlign
            Case ContentAlignment.BottomCenter, ContentAlignment.BottomLeft, ContentAlignment.BottomRight
                v_intTop = 0 - Margins.Bottom
            Case ContentAlignment.TopCenter, ContentAlignment.TopLeft, ContentAlignment.TopRight
                v_intTop = Margins.Top
            Case ContentAlignment.MiddleCenter, ContentAlignment.MiddleLeft, ContentAlignment.MiddleRight
                v_intTop = Math.Floor((Margins.Top - Margins.Bottom) / 2)
        End Select

        ' Offsets are computed in default-DPI pixels and converted to device pixels only here.
        v_intLeft = mf_int調整(v_intLeft, GraphicsConstants.GC_DefDpiX, p_ev.Graphics.DpiX)
        v_intTop = mf_int調整(v_intTop, GraphicsConstants.GC_DefDpiY, p_ev.Graphics.DpiY)

        p_ev.Graphics.TranslateTransform(v_intLeft, v_intTop)
    End Sub

    ''' <summary>
    ''' Repeats the offset calculation of mf_SetMargins exactly; the two must stay in step or the
    ''' undo translation will not cancel the shift.
    ''' </summary>
    Private Sub mf_ClearMargins(ByVal p_ev As PaintEventArgs)
        Dim v_intLeft As Integer
        Dim v_intTop As Integer
        Dim v_objBrush As Brush = New SolidBrush(Me.BackColor)
        Dim v_objRectF As Rectangle

        Select Case Me.TextAlign
            Case ContentAlignment.BottomLeft, ContentAlignment.MiddleLeft, ContentAlignment.TopLeft
                v_intLeft = Margins.Left
            Case ContentAlignment.BottomRight, ContentAlignment.MiddleRight, ContentAlignment.TopRight
                v_intLeft = 0 - Margins.Right
            Case ContentAlignment.BottomCenter, ContentAlignment.MiddleCenter, ContentAlignment.TopCenter
                v_intLeft = Math.Floor((Margins.Left - Margins.Right) / 2)
        End Select

        Select Case Me.TextAlign
            Case ContentAlignment.BottomCenter, ContentAlignment.BottomLeft, ContentAlignment.BottomRight
                v_intTop = 0 - Margins.Bottom
            Case ContentAlignment.TopCenter, ContentAlignment.TopLeft, ContentAlignment.TopRight
                v_intTop = Margins.Top
            Case ContentAlignment.MiddleCenter, ContentAlignment.MiddleLeft, ContentAlignment.MiddleRight
                v_intTop = Math.Floor((Margins.Top - Margins.Bottom) / 2)
        End Select

        v_intLeft = mf_int調整(v_intLeft, GraphicsConstants.GC_DefDpiX, p_ev.Graphics.DpiX)
        v_intTop = mf_int調整(v_intTop, GraphicsConstants.GC_DefDpiY, p_ev.Graphics.DpiY)

        ' Cancels the earlier shift so the strips below are filled in unshifted control
        ' coordinates.
        p_ev.Graphics.TranslateTransform(0 - v_intLeft, 0 - v_intTop)
        ' Paints the four margin strips with BackColor (left, right, top, then bottom) to hide any
        ' shifted text that overflowed into them.
        With v_objRectF
            .Y = 0
            .Height = Me.Height
            .Width = mf_int調整(Margins.Left, GraphicsConstants.GC_DefDpiX, p_ev.Graphics.DpiX)
            .X = 0
            p_ev.Graphics.FillRectangle(v_objBrush, v_objRectF)

            .Width = mf_int調整(Margins.Right, GraphicsConstants.GC_DefDpiX, p_ev.Graphics.DpiX)
            .X = Me.Width - .Width
            p_ev.Graphics.FillRectangle(v_objBrush, v_objRectF)

            .X = 0
            .Width = Me.Width
            .Height = mf_int調整(Margins.Top, GraphicsConstants.GC_DefDpiY, p_ev.Graphics.DpiY)
            .Y = 0
            p_ev.Graphics.FillRectangle(v_objBrush, v_objRectF)

            .Height = mf_int調整(Margins.Bottom, GraphicsConstants.GC_DefDpiY, p_ev.Graphics.DpiY)
            .Y = Me.Height - .Height
            p_ev.Graphics.FillRectangle(v_objBrush, v_objRectF)
        End With
    End Sub

    ''' <summary>
    ''' The order matters: shift, let the base draw text, unshift and mask the margins, then draw
    ''' the border on top.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Me.mf_SetMargins(e)
        MyBase.OnPaint(e)
        Me.mf_ClearMargins(e)

        Me.mf_EraseBorder(e)
    End Sub

    ''' <summary>
    ''' Constructor arguments run Left, Right, Top, Bottom, which is not Padding's order. The
    ''' converter below relies on this order in every direction.
    ''' </summary>
    <Serializable()> _
    Public Class clsMargins
        Property Left() As Integer
        Property Right() As Integer
        Property Top() As Integer
        Property Bottom() As Integer
        Public Sub New()
            Me.New(0, 0, 0, 0)
        End Sub
        Public Sub New(ByVal intIndex1 As Integer, ByVal intIndex2 As Integer, ByVal intIndex3 As Integer, _
                       ByVal intIndex4 As Integer)
            Me.Left = intIndex1
            Me.Right = intIndex2
            Me.Top = intIndex3
            Me.Bottom = intIndex4
        End Sub
    End Class
    ''' <summary>
    ''' Lets the property grid show Margins as "L,R,T,B", expand it into four sub-properties, and
    ''' have the designer generate constructor code for it.
    ''' </summary>
    Private Class LabelMarginsConverter : Inherits ExpandableObjectConverter
        Public Overloads Overrides Function CanConvertTo(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal destinationType As Type) As Boolean
            If destinationType Is GetType(String) Then
                Return True
            End If
            If destinationType Is GetType(System.ComponentModel.Design.Serialization.InstanceDescriptor) Then
                Return True
            End If
            Return MyBase.CanConvertTo(context, destinationType)
        End Function
        Public Overloads Overrides Function ConvertTo(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal culture As System.Globalization.CultureInfo, ByVal value As Object, ByVal destinationType As System.Type) As Object
            If TypeOf (value) IsNot clsMargins Then Return MyBase.ConvertTo(context, culture, value, destinationType)
            If destinationType Is GetType(String) Then
                ' Produces "Left,Right,Top,Bottom", for example "5,5,2,0", which ConvertFrom
                ' parses back.
                Return CType(value, clsMargins).Left.ToString & "," & _
                       CType(value, clsMargins).Right.ToString & "," & _
                       CType(value, clsMargins).Top.ToString & "," & _
                       CType(value, clsMargins).Bottom.ToString

            End If
            ' An InstanceDescriptor for the four-integer constructor lets designer serialization
            ' emit a constructor call with the current values.
            If destinationType Is GetType(System.ComponentModel.Design.Serialization.InstanceDescriptor) Then
                Dim ctor As System.Reflection.ConstructorInfo = Nothing
                ctor = GetType(clsMargins).GetConstructor(New System.Type() {GetType(Integer), GetType(Integer), GetType(Integer), GetType(Integer)})
                If IsNothing(ctor) = False Then
                    Dim args() As Object
                    ReDim args(3)
                    args(0) = CType(value, clsMargins).Left
                    args(1) = CType(value, clsMargins).Right
                    args(2) = CType(value, clsMargins).Top
                    args(3) = CType(value, clsMargins).Bottom
                    Return New System.ComponentModel.Design.Serialization.InstanceDescriptor(ctor, args)
                End If
            End If
            Return MyBase.ConvertTo(context, culture, value, destinationType)
        End Function
        Public Overloads Overrides Function CanConvertFrom(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal sourceType As System.Type) As Boolean
            If sourceType Is GetType(String) Then
                Return True
            End If
            Return MyBase.CanConvertFrom(context, sourceType)
        End Function
        ''' <summary>
        ''' Expects four comma-separated integers in clsMargins constructor order. With the split
        ''' limited to four, any extra commas stay in the last part and make its parse fail.
        ''' </summary>
        Public Overloads Overrides Function ConvertFrom(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal culture As System.Globalization.CultureInfo, ByVal value As Object) As Object
            Dim str As String = TryCast(value, String)
            If str IsNot Nothing Then
                Dim stra() As String = value.ToString.Split(",".ToCharArray, 4)
                Return New myLabel.clsMargins(Integer.Parse(stra(0)), Integer.Parse(stra(1)), Integer.Parse(stra(2)), Integer.Parse(stra(3)))
            End If
            Return MyBase.ConvertFrom(context, culture, value)
        End Function
        Overloads Overrides Function GetCreateInstanceSupported(ByVal context As ITypeDescriptorContext) As Boolean
            If context.PropertyDescriptor.PropertyType Is GetType(clsMargins) Then
                Return True
            End If
            Return MyBase.GetCreateInstanceSupported(context)
        End Function
        ''' <summary>
        ''' Called when a sub-property is edited in the grid; it builds a new instance from the four
        ''' edited values instead of changing the old one.
        ''' </summary>
        Overloads Overrides Function CreateInstance(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal propertyValues As System.Collections.IDictionary) As Object
            Dim v_objPropertyType As Type = context.PropertyDescriptor.PropertyType
            Select Case v_objPropertyType
                Case GetType(clsMargins)
                    Dim v As Integer = CType(propertyValues("Left"), Integer)
                    Return New clsMargins(v, CType(propertyValues("Right"), Integer), CType(propertyValues.Item("Top"), Integer), CType(propertyValues("Bottom"), Integer))
                Case Else
                    Return MyBase.CreateInstance(context, propertyValues)
            End Select
        End Function
        Overloads Overrides Function GetPropertiesSupported(ByVal context As ITypeDescriptorContext) As Boolean
            If context.PropertyDescriptor.PropertyType Is GetType(clsMargins) Then
                Return True
            End If
            Return MyBase.GetPropertiesSupported(context)
        End Function
        ''' <summary>
        ''' Sorts the sub-properties into constructor order, so the grid lists them the same way as
        ''' the string form.
        ''' </summary>
        Overloads Overrides Function GetProperties(ByVal context As ITypeDescriptorContext, ByVal value As Object, ByVal attributes() As System.Attribute) As PropertyDescriptorCollection
            Dim v_objPropertyType As Type = context.PropertyDescriptor.PropertyType
            Select Case v_objPropertyType
                Case GetType(clsMargins)
                    Dim pdc As PropertyDescriptorCollection
                    pdc = TypeDescriptor.GetProperties(value, attributes)
                    Return pdc.Sort(New String() {"Left", "Right", "Top", "Bottom"})
                Case Else
                    Return MyBase.GetProperties(context, value, attributes)
            End Select
        End Function
    End Class
End Class
End Namespace
