' Stand-in for the ActiveReports report controls (DataDynamics.ActiveReports: ARControl, Label,
' TextBox, Shape, Line, Picture, SubReport, PageBreak, ControlCollection, Field, FieldCollection).
' Written from the callers in 001_Reports/src: each control holds what the reports read and write;
' the report engine (ActiveReport.vb) binds DataField values and records printed texts.

Namespace DataDynamics.ActiveReports

    Public Enum VerticalTextAlignment
        Top = 0
        Middle = 1
        Bottom = 2
    End Enum

    ''' <summary>
    ''' This stub's SummaryType has only None and PageTotal. The library's enum also has GrandTotal,
    ''' SubTotal and PageCount.
    ''' </summary>
    Public Enum SummaryType
        None = 0
        PageTotal = 1
    End Enum

    ' 全コントロールの基底
    Partial Public Class ARControl
        Public Property Name As String = ""
        Public Property Visible As Boolean = True
        Public Property Location As PointF
        Public Property DataField As String = ""

        ' 印刷時に記録する文字列（文字を持たないコントロールは Nothing）
        Friend Overridable Function PrintedText() As String
            Return Nothing
        End Function
    End Class

    ' 文字を表示するコントロールの共通部分
    Partial Public MustInherit Class TextControl
        Inherits ARControl

        Private _value As Object
        Private _text As String = ""

        Public Property Font As Font = New Font("MS UI Gothic", 9.0!)
        Public Property ForeColor As Color = Color.Black
        Public Property BackColor As Color = Color.Transparent
        Public Property VerticalAlignment As VerticalTextAlignment

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(ByVal value As String)
                _text = If(value, "")
                _value = _text
            End Set
        End Property

        Public Property Value As Object
            Get
                Return _value
            End Get
            Set(ByVal v As Object)
                _value = v
                If v Is Nothing OrElse IsDBNull(v) Then
                    _text = ""
                Else
                    ' The text is the plain ToString of the value. The library's TextBox can
                    ' format it through OutputFormat, which this stub does not have.
                    _text = v.ToString()
                End If
            End Set
        End Property

        Friend Overrides Function PrintedText() As String
            Return _text
        End Function
    End Class

    Partial Public Class Label
        Inherits TextControl
    End Class

    Partial Public Class TextBox
        Inherits TextControl

        Public Property SummaryType As SummaryType = SummaryType.None

        ' 集計中の合計（SummaryType が None 以外のとき）
        Friend Total As Decimal
    End Class

    Partial Public Class Shape
        Inherits ARControl
        Public Property LineColor As Color = Color.Black
        Public Property BackColor As Color = Color.Transparent
    End Class

    Partial Public Class Line
        Inherits ARControl
        Public Property LineColor As Color = Color.Black
    End Class

    Partial Public Class Picture
        Inherits ARControl
        Public Property Image As Image
    End Class

    ' サブレポート: 親のセクションが印刷されるたびに Report を実行し、そのページ内容を親のページへ書き込む
    Partial Public Class SubReport
        Inherits ARControl
        Public Property Report As ActiveReport
    End Class

    ' 改ページ: セクション内のこの位置でページを改める
    Partial Public Class PageBreak
        Inherits ARControl
    End Class

    Partial Public Class ControlCollection
        Inherits System.Collections.ObjectModel.Collection(Of ARControl)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As ARControl
            Get
                For Each c As ARControl In Me
                    If c.Name = name Then Return c
                Next
                Return Nothing
            End Get
        End Property
    End Class

    ' データの 1 項目
    Partial Public Class Field
        Public Property Name As String = ""
        Public Property Value As Object

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

    Partial Public Class FieldCollection
        Inherits System.Collections.ObjectModel.Collection(Of Field)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As Field
            Get
                For Each f As Field In Me
                    If f.Name = name Then Return f
                Next
                Return Nothing
            End Get
        End Property

        Public Overloads Function Add(ByVal name As String) As Field
            Dim f As Field = Me.Item(name)
            If f Is Nothing Then
                f = New Field(name)
                MyBase.Add(f)
            End If
            Return f
        End Function
    End Class

End Namespace
