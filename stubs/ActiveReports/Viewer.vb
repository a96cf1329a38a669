' Stand-in for the ActiveReports viewer control and its toolbar (DataDynamics.ActiveReports.Viewer.Viewer,
' DataDynamics.ActiveReports.Toolbar). Written from ReportViewerForm: the viewer holds a Document and
' shows the texts of its current page; the toolbar holds its tools as buttons of a ToolStrip, and a
' click on one raises the viewer's ToolClick with that tool.
Namespace DataDynamics.ActiveReports.Toolbar

    Public Enum ButtonStyle
        ImageOnly = 0
        TextAndImage = 1
    End Enum

    Partial Public Class Tool
        Public Property Id As Integer
        Public Property Caption As String = ""
        Public Property ToolTip As String = ""
    End Class

    Partial Public Class Button
        Inherits Tool
        Public Property ImageIndex As Integer = -1
        Public Property ButtonStyle As ButtonStyle = ButtonStyle.ImageOnly
    End Class

    Public Class ToolClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Tool As Tool

        Public Sub New(ByVal tool As Tool)
            Me.Tool = tool
        End Sub
    End Class

    Public Delegate Sub ToolClickEventHandler(ByVal sender As Object, ByVal e As ToolClickEventArgs)

    ' ツールの一覧（変わるたびにツールバーのボタンを作り直す）
    Partial Public Class ToolsCollection
        Inherits System.Collections.ObjectModel.Collection(Of Tool)

        Friend Changed As Action

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Tool)
            MyBase.InsertItem(index, item)
            If Changed IsNot Nothing Then Changed()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            If Changed IsNot Nothing Then Changed()
        End Sub
    End Class

    Partial Public Class Toolbar
        Friend ReadOnly Strip As New ToolStrip()
        Public ReadOnly Property Tools As New ToolsCollection

        Friend Event ToolClick As ToolClickEventHandler

        Public Property Font As System.Drawing.Font
            Get
                Return Strip.Font
            End Get
            Set(ByVal value As System.Drawing.Font)
                Strip.Font = value
            End Set
        End Property

        ' 既定のツール（目次、コピー、印刷）
        Friend Sub New()
            Tools.Changed = AddressOf Rebuild
            ' This stub's toolbar starts with three tools; the real ActiveReports toolbar starts
            ' with more, such as zoom, page navigation and find.
            Tools.Add(New Button With {.Id = 0, .Caption = "目次"})
            Tools.Add(New Button With {.Id = 1, .Caption = "コピー"})
            Tools.Add(New Button With {.Id = 2, .Caption = "印刷"})
        End Sub

        Private Sub Rebuild()
            Strip.Items.Clear()
            For Each t As Tool In Tools
                Dim tool As Tool = t
                Dim item As New ToolStripButton(tool.Caption) With {.ToolTipText = tool.ToolTip, .Tag = tool}
                AddHandler item.Click, Sub() RaiseEvent ToolClick(Me, New ToolClickEventArgs(tool))
                Strip.Items.Add(item)
            Next
        End Sub
    End Class

End Namespace

Namespace DataDynamics.ActiveReports.Viewer

    Partial Public Class ReportViewerSettings
        Public Property Zoom As Single = 1.0!
        Public Property CurrentPage As Integer
        Public Property MultiplePageCols As Integer = 1
        Public Property MultiplePageRows As Integer = 1
    End Class

    Partial Public Class TableOfContents
        Public Property Text As String = ""
        Public Property Width As Integer
    End Class

    Partial Public Class Viewer
        Inherits UserControl

        Private _document As Global.DataDynamics.ActiveReports.Document.Document
        Private ReadOnly _pageText As New System.Windows.Forms.TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill}

        Public ReadOnly Property Toolbar As New Global.DataDynamics.ActiveReports.Toolbar.Toolbar
        Public ReadOnly Property ReportViewer As New ReportViewerSettings
        Public ReadOnly Property TableOfContents As New TableOfContents

        Public Event ToolClick As Global.DataDynamics.ActiveReports.Toolbar.ToolClickEventHandler

        Public Sub New()
            Toolbar.Strip.Dock = DockStyle.Top
            Controls.Add(_pageText)
            Controls.Add(Toolbar.Strip)
            AddHandler Toolbar.ToolClick, Sub(s, e) RaiseEvent ToolClick(Me, e)
        End Sub

        ' 表示する文書（現在ページの印刷内容を表示する）
        Public Property Document As Global.DataDynamics.ActiveReports.Document.Document
            Get
                Return _document
            End Get
            Set(ByVal value As Global.DataDynamics.ActiveReports.Document.Document)
                _document = value
                ' The page text is read only when Document is set. Changing
                ' ReportViewer.CurrentPage or Zoom later shows nothing new here, whereas the real
                ' viewer draws the page as an image and follows page moves.
                Dim n As Integer = ReportViewer.CurrentPage
                If value IsNot Nothing AndAlso n >= 0 AndAlso n < value.Pages.Count Then
                    _pageText.Lines = value.Pages(n).Texts.ToArray()
                Else
                    _pageText.Lines = New String() {}
                End If
            End Set
        End Property
    End Class

End Namespace
