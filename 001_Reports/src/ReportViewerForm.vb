' Hosts an ActiveReports viewer for the report assigned through Report, and adds two toolbar
' buttons at load. The button with Id &H14D (333) opens a page setup dialog seeded from the
' report's PageSettings and writes the chosen paper, orientation, margins and source back. It then
' reruns the report, and if that fails it restores the earlier settings and reruns once more. The
' button with Id &H1388 and PrintReport both go through Print, which shows a print dialog for the
' viewer's document and prints only when it is confirmed.
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Toolbar
Imports DataDynamics.ActiveReports.Document
Public Class ReportViewerForm

#Region "Properties"
    Private _rpt As DataDynamics.ActiveReports.ActiveReport
    Private _rptClass As String


    Public Property Report() As DataDynamics.ActiveReports.ActiveReport
        Get
            Return _rpt
        End Get
        Set(ByVal Value As DataDynamics.ActiveReports.ActiveReport)
            _rpt = Value
        End Set
    End Property

    Public Property ReportClassName() As String
        Get
            Return _rptClass
        End Get
        Set(ByVal Value As String)
            _rptClass = Value
        End Set
    End Property
#End Region

#Region "  Form Method  "

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = ReportHelpers.GetAppIcon(False)

        ' Drops the tool at index 2 of the viewer toolbar, and the two buttons below are inserted
        ' into that same slot.
        Me.rptViewer.Toolbar.Tools.RemoveAt(2)

        'プレビュー用ボタンを追加する
        Dim buttonPreview As DataDynamics.ActiveReports.Toolbar.Button = New DataDynamics.ActiveReports.Toolbar.Button()
        buttonPreview.Caption = ""
        buttonPreview.ToolTip = ""
        buttonPreview.ImageIndex = 1
        buttonPreview.ButtonStyle = ButtonStyle.TextAndImage
        ' &H1388 is 5000, the value ToolClick matches for this button.
        buttonPreview.Id = &H1388
        Me.rptViewer.Toolbar.Tools.Insert(2, buttonPreview)

        '印刷設定ボタンを追加する
        buttonPreview = New DataDynamics.ActiveReports.Toolbar.Button()
        buttonPreview.Caption = ""
        buttonPreview.ToolTip = ""
        buttonPreview.ButtonStyle = ButtonStyle.ImageOnly
        ' &H14D equals 333, the literal tested by the first Case in ToolClick.
        buttonPreview.Id = &H14D
        ' Inserting at index 2 again pushes the first button to index 3, so this button appears
        ' before it.
        Me.rptViewer.Toolbar.Tools.Insert(2, buttonPreview)

    End Sub

#Region "  プレビュー用ボタン押下時イベント処理   "
    Private Sub ToolClick(ByVal sender As System.Object, ByVal e As DataDynamics.ActiveReports.Toolbar.ToolClickEventArgs) Handles rptViewer.ToolClick
        Select Case e.Tool.Id
            Case 333    '印刷設定ボタン押下イベント処理

                Dim setupDlg As PageSetupDialog = New PageSetupDialog()
                Dim page As System.Drawing.Printing.PageSettings = New System.Drawing.Printing.PageSettings
                ' tr is the report's own PageSettings, so the writes below change the report
                ' directly; the locals copied next are the snapshot used to roll back.
                Dim tr As DataDynamics.ActiveReports.PageSettings = Me._rpt.PageSettings


                Dim DefaultPaperSize As Boolean = tr.DefaultPaperSize
                Dim PaperKind As PaperKind = tr.PaperKind
                Dim PaperName As String = tr.PaperName
                Dim Orientation As DataDynamics.ActiveReports.Document.PageOrientation = tr.Orientation
                Dim Margins_Top As Single = tr.Margins.Top
                Dim Margins_Bottom As Single = tr.Margins.Bottom
                Dim Margins_Left As Single = tr.Margins.Left
                Dim Margins_Right As Single = tr.Margins.Right
                Dim DefaultPaperSource As Boolean = tr.DefaultPaperSource
                Dim PaperSource As PaperSourceKind = tr.PaperSource
                Dim PaperSourceName As String = tr.PaperSourceName

                ' When the report uses the default paper, the snapshot takes the printer default's
                ' kind and name. Otherwise the printer paper with a matching name is selected;
                ' with no match the default stays, and with several matches the last one wins.
                If DefaultPaperSize Then
                    PaperKind = page.PaperSize.Kind
                    PaperName = page.PaperSize.PaperName
                Else
                    For Each p As PaperSize In page.PrinterSettings.PaperSizes
                        If p.PaperName = PaperName Then page.PaperSize = p
                    Next
                End If
                With tr
                    ' Only Landscape maps to a landscape page; any other orientation becomes
                    ' portrait.
                    If tr.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape Then
                        page.Landscape = True
                    Else
                        page.Landscape = False
                    End If
                    ' Report margins are passed through InchToCm and scaled by 100, so a 1-inch
                    ' margin becomes CInt(2.54 * 100) = 254.
                    page.Margins.Top = CInt(DataDynamics.ActiveReports.ActiveReport.InchToCm(tr.Margins.Top) * 100)
                    page.Margins.Bottom = CInt(DataDynamics.ActiveReports.ActiveReport.InchToCm(tr.Margins.Bottom) * 100)
                    page.Margins.Left = CInt(DataDynamics.ActiveReports.ActiveReport.InchToCm(tr.Margins.Left) * 100)
                    page.Margins.Right = CInt(DataDynamics.ActiveReports.ActiveReport.InchToCm(tr.Margins.Right) * 100)

                    ' The paper source follows the same rule as paper size: either the printer's
                    ' default source fills the snapshot, or the source whose name matches is
                    ' selected.
                    If DefaultPaperSource Then
                        PaperSource = page.PaperSource.Kind
                        PaperSourceName = page.PaperSource.SourceName
                    Else
                        For Each pSource As PaperSource In page.PrinterSettings.PaperSources
                            If pSource.SourceName = PaperSourceName Then page.PaperSource = pSource
                        Next
                    End If

                End With

                setupDlg.PageSettings = page
                ' Settings are copied back only on OK; cancelling leaves the report as it was.
                If setupDlg.ShowDialog() = DialogResult.OK Then
                    tr.PaperKind = page.PaperSize.Kind
                    tr.PaperName = page.PaperSize.PaperName
                    ' The explicit paper and source are marked as non-default so that the report
                    ' uses the chosen values.
                    tr.DefaultPaperSize = False
                    If page.Landscape Then
                        tr.Orientation = PageOrientation.Landscape
                    Else
                        tr.Orientation = PageOrientation.Portrait
                    End If
                    ' Each dialog margin is multiplied by 0.01, so 254 becomes 2.54.
                    tr.Margins.Top = page.Margins.Top * 0.01
                    tr.Margins.Bottom = page.Margins.Bottom * 0.01
                    tr.Margins.Left = page.Margins.Left * 0.01
                    tr.Margins.Right = page.Margins.Right * 0.01
                    tr.PaperSource = page.PaperSource.Kind
                    tr.PaperSourceName = page.PaperSource.SourceName
                    tr.DefaultPaperSource = False

                    ' The wait dialog is stopped on both the success and the failure path. Restart
                    ' followed by Run rebuilds the pages under the new settings.
                    Dim wait As New DialogLauncher
                    Try
                        Me.Refresh()
                        wait.Start()
                        Me._rpt.Restart()
                        Me._rpt.Run(False)
                        wait.Stop_()
                    Catch ex As Exception
                        wait.Stop_()
                        AppHelpers.ShowMessage(ex.Message, MessageBoxIcon.Error)

                        '元の設定に戻す
                        tr.PaperKind = PaperKind
                        tr.PaperName = PaperName
                        tr.DefaultPaperSize = DefaultPaperSize
                        tr.Orientation = Orientation
                        tr.Margins.Top = Margins_Top
                        tr.Margins.Bottom = Margins_Bottom
                        tr.Margins.Left = Margins_Left
                        tr.Margins.Right = Margins_Right
                        tr.PaperSource = PaperSource
                        tr.PaperSourceName = PaperSourceName
                        tr.DefaultPaperSource = DefaultPaperSource
                        ' A failure of this second run is only logged, and the report keeps the
                        ' restored settings.
                        Try
                            Me.Refresh()
                            wait.Start()
                            Me._rpt.Restart()
                            Me._rpt.Run(False)
                            wait.Stop_()

                        Catch ex2 As Exception
                            wait.Stop_()
                            AppHelpers.LogException(ex2)

                        End Try


                    End Try
                End If
                tr = Nothing
                setupDlg.Dispose()

                Exit Sub
            ' This case calls Print with this form as the dialog owner and ignores its result.
            Case &H1388  'プレビュー用ボタン押下イベント処理

                Me.Print(Me)
                Exit Sub

        End Select
    End Sub
#End Region
    ''' <summary>
    ''' Closes this viewer whether or not printing happened, and returns True only if the print
    ''' dialog was confirmed.
    ''' </summary>
    Public Function PrintReport(ByVal frm As Form) As Boolean

        Dim result As Boolean = Me.Print(frm)
        Me.Close()
        Return result

    End Function
    ''' <summary>
    ''' The dialog edits the printer of the viewer's document. A page range is offered only when
    ''' there is more than one page: with 3 pages the range starts as 1 to 3, while with 0 or 1 page
    ''' the dialog keeps its default settings.
    ''' </summary>
    Private Function Print(ByVal frm As Form) As Boolean

        Dim pd As New PrintDialog

        pd.Document() = rptViewer.Document.Printer
        Dim c As Integer = Me.rptViewer.Document.Pages.Count
        If c > 1 Then

            pd.AllowSomePages = True
            pd.PrinterSettings.FromPage = 1
            pd.PrinterSettings.ToPage = Me.rptViewer.Document.Pages.Count

        End If


        If pd.ShowDialog(frm) = DialogResult.OK Then
            Me.rptViewer.Document.Print(False, False)
            Return True
        End If
        Return False

    End Function
#End Region
End Class
