' Stand-in for the ActiveReports report engine (DataDynamics.ActiveReports.ActiveReport).
' Written from the callers in 001_Reports/src, not from the maker's library. Run raises ReportStart,
' DataInitialize, then FetchData for each record of the DataSource (a DataTable or DataView) and once
' more with EOF set (a handler may clear EOF to print one more record; a report without a DataSource
' prints its Detail once unless its FetchData handler says otherwise); it
' prints the sections in order (ReportHeader, PageHeader, GroupHeader on a change of its DataField,
' Detail per record, GroupFooter, PageFooter, ReportFooter), raising Format and BeforePrint, binds
' the DataField of each text control to Fields, runs subreports, honours NewPage, PageBreak and the
' page height, then raises ReportEnd. Each printed control text is recorded on the pages of Document.
' LoadLayout reads the layout resource of the given name from the report's assembly (see Layout.vb).

Namespace DataDynamics.ActiveReports

    Partial Public Class ActiveReport

        Public Class FetchEventArgs
            Inherits EventArgs
            Public Property EOF As Boolean
        End Class

        Public Delegate Sub FetchEventHandler(ByVal sender As Object, ByVal eArgs As FetchEventArgs)

        Public Event ReportStart As EventHandler
        Public Event DataInitialize As EventHandler
        Public Event FetchData As FetchEventHandler
        Public Event PageStart As EventHandler
        Public Event ReportEnd As EventHandler

        Public ReadOnly Property Sections As New SectionCollection
        Public ReadOnly Property Fields As New FieldCollection
        Public Property Document As New Global.DataDynamics.ActiveReports.Document.Document
        Public Property DataSource As Object
        Public Property PageSettings As New PageSettings
        Public Property PrintWidth As Single
        Public Property ParentReport As ActiveReport

        Private _pageNumber As Integer
        Private _page As Global.DataDynamics.ActiveReports.Document.Page
        Private _pageUsed As Single
        Private _bodyOnPage As Boolean
        Private _breakPending As Boolean

        Public ReadOnly Property PageNumber As Integer
            Get
                Return _pageNumber
            End Get
        End Property

        Public Shared Function CmToInch(ByVal cm As Single) As Single
            Return cm / 2.54!
        End Function

        Public Shared Function InchToCm(ByVal inch As Single) As Single
            Return inch * 2.54!
        End Function

        Public Sub Run()
            Run(False)
        End Sub

        Public Sub Run(ByVal syncDocument As Boolean)
            Restart()
            RaiseEvent ReportStart(Me, EventArgs.Empty)
            Dim rows As IEnumerator(Of Object()) = Nothing
            Dim names As String() = OpenData(rows)
            For Each n As String In names
                Fields.Add(n)
            Next
            RaiseEvent DataInitialize(Me, EventArgs.Empty)

            Dim headers As New List(Of GroupHeader)
            Dim footers As New List(Of GroupFooter)
            For Each s As Section In Sections
                If TypeOf s Is GroupHeader Then headers.Add(DirectCast(s, GroupHeader))
                If TypeOf s Is GroupFooter Then footers.Insert(0, DirectCast(s, GroupFooter))
            Next
            Dim keys(headers.Count - 1) As Object

            StartPage(Sections(SectionType.ReportHeader))
            Dim first As Boolean = True
            Do
                ' 非連結のレポートは既定で明細を 1 回印刷する
                Dim eof As Boolean = rows IsNot Nothing OrElse Not first
                If rows IsNot Nothing AndAlso rows.MoveNext() Then
                    For i As Integer = 0 To names.Length - 1
                        Fields(names(i)).Value = rows.Current(i)
                    Next
                    eof = False
                End If
                Dim args As New FetchEventArgs With {.EOF = eof}
                RaiseEvent FetchData(Me, args)
                If args.EOF Then Exit Do

                ' グループの切り替わり
                Dim changed As Integer = -1
                For i As Integer = 0 To headers.Count - 1
                    If first OrElse Not Object.Equals(FieldValue(headers(i).DataField), keys(i)) Then
                        changed = i
                        Exit For
                    End If
                Next
                If changed >= 0 Then
                    If Not first Then PrintFooters(footers, changed)
                    For i As Integer = changed To headers.Count - 1
                        keys(i) = FieldValue(headers(i).DataField)
                        PrintSection(headers(i))
                    Next
                End If
                first = False

                Accumulate()
                PrintSection(Sections(SectionType.Detail))
            Loop
            If Not first Then PrintFooters(footers, 0)
            PrintSection(Sections(SectionType.ReportFooter))
            EndPage()
            RaiseEvent ReportEnd(Me, EventArgs.Empty)
        End Sub

        ' 実行結果を捨てて初めからやり直せる状態にする
        Public Sub Restart()
            Document.Pages.Clear()
            _pageNumber = 0
            _page = Nothing
        End Sub

        Private Sub PrintFooters(ByVal footers As List(Of GroupFooter), ByVal downTo As Integer)
            For i As Integer = footers.Count - 1 To downTo Step -1
                PrintSection(footers(i))
            Next
        End Sub

        Private Function FieldValue(ByVal name As String) As Object
            Dim f As Field = If(String.IsNullOrEmpty(name), Nothing, Fields(name))
            Return If(f Is Nothing, Nothing, f.Value)
        End Function

        ' DataSource の列名を返し、行を rows に渡す（非連結なら空）
        Private Function OpenData(ByRef rows As IEnumerator(Of Object())) As String()
            Dim src As Object = DataSource
            If TypeOf src Is DataTable Then src = DirectCast(src, DataTable).DefaultView
            Dim list As New List(Of Object())
            Dim names As New List(Of String)
            If TypeOf src Is DataView Then
                Dim dv As DataView = DirectCast(src, DataView)
                For Each col As DataColumn In dv.Table.Columns
                    names.Add(col.ColumnName)
                Next
                For Each rv As DataRowView In dv
                    list.Add(rv.Row.ItemArray)
                Next
            Else
                Return New String() {}
            End If
            rows = list.GetEnumerator()
            Return names.ToArray()
        End Function

        ' 集計するテキストボックスへ現在のレコードの値を加える
        Private Sub Accumulate()
            For Each s As Section In Sections
                For Each c As ARControl In s.Controls
                    Dim t As TextBox = TryCast(c, TextBox)
                    If t Is Nothing OrElse t.SummaryType = SummaryType.None OrElse t.DataField = "" Then Continue For
                    Dim v As Object = FieldValue(t.DataField)
                    If v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso IsNumeric(v) Then t.Total += CDec(v)
                Next
            Next
        End Sub

        Private Sub BindControls(ByVal s As Section)
            For Each c As ARControl In s.Controls
                Dim t As TextControl = TryCast(c, TextControl)
                If t Is Nothing OrElse t.DataField = "" Then Continue For
                Dim box As TextBox = TryCast(t, TextBox)
                Dim f As Field = Fields(t.DataField)
                If box IsNot Nothing AndAlso box.SummaryType <> SummaryType.None Then
                    t.Value = box.Total
                ElseIf f IsNot Nothing Then
                    t.Value = f.Value
                End If
            Next
        End Sub

        Private Function UsableHeight() As Single
            Dim ps As PageSettings = PageSettings
            Dim h As Single = If(ps.Orientation = PageOrientation.Landscape, ps.PaperWidth, ps.PaperHeight)
            h -= ps.Margins.Top + ps.Margins.Bottom
            For Each s As Section In Sections
                If s.Type = SectionType.PageHeader OrElse s.Type = SectionType.PageFooter Then h -= s.Height
            Next
            Return h
        End Function

        Private Sub StartPage(Optional ByVal reportHeader As Section = Nothing)
            _page = New Global.DataDynamics.ActiveReports.Document.Page()
            Document.Pages.Add(_page)
            _pageNumber += 1
            _pageUsed = 0
            _bodyOnPage = False
            _breakPending = False
            For Each s As Section In Sections
                For Each c As ARControl In s.Controls
                    Dim t As TextBox = TryCast(c, TextBox)
                    If t IsNot Nothing AndAlso t.SummaryType = SummaryType.PageTotal Then t.Total = 0D
                Next
            Next
            RaiseEvent PageStart(Me, EventArgs.Empty)
            PrintSection(reportHeader)
            PrintBand(Sections(SectionType.PageHeader))
        End Sub

        Private Sub EndPage()
            PrintBand(Sections(SectionType.PageFooter))
        End Sub

        Private Sub BreakPage()
            EndPage()
            StartPage()
        End Sub

        ' ページヘッダ・フッタ: 改ページの判定をせずに印刷する
        Private Sub PrintBand(ByVal s As Section)
            If s Is Nothing Then Return
            BindControls(s)
            s.OnFormat()
            If Not s.Visible Then Return
            s.OnBeforePrint()
            Record(s)
        End Sub

        Private Sub PrintSection(ByVal s As Section)
            If s Is Nothing Then Return
            BindControls(s)
            s.OnFormat()
            If Not s.Visible Then Return
            If _bodyOnPage AndAlso (_breakPending OrElse s.NewPage = NewPage.Before OrElse _pageUsed + s.Height > UsableHeight()) Then
                BreakPage()
            End If
            s.OnBeforePrint()
            Record(s)
            _bodyOnPage = True
            _pageUsed += s.Height
            If s.NewPage = NewPage.After Then _breakPending = True
        End Sub

        ' セクションの表示中のコントロールの文字をページに書き込み、サブレポートを実行する
        Private Sub Record(ByVal s As Section)
            ' This stub stores each visible control's text as a PageItem in control order,
            ' ignoring Location and size, whereas the ActiveReports library draws each control at
            ' its position on the page.
            For Each c As ARControl In s.Controls
                If Not c.Visible Then Continue For
                If TypeOf c Is PageBreak Then
                    BreakPage()
                    Continue For
                End If
                Dim sr As SubReport = TryCast(c, SubReport)
                ' Here the subreport's whole output is appended to the parent's current page,
                ' whereas the library lays a subreport out within the area of its control.
                If sr IsNot Nothing AndAlso sr.Report IsNot Nothing Then
                    sr.Report.ParentReport = Me
                    sr.Report.Run()
                    For Each p As Global.DataDynamics.ActiveReports.Document.Page In sr.Report.Document.Pages
                        _page.Items.AddRange(p.Items)
                    Next
                    Continue For
                End If
                Dim text As String = c.PrintedText()
                If text IsNot Nothing Then _page.Items.Add(New Global.DataDynamics.ActiveReports.Document.PageItem(c.Name, text))
            Next
        End Sub

    End Class

End Namespace
