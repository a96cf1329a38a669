Partial Class ReportViewerForm
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents rptViewer As DataDynamics.ActiveReports.Viewer.Viewer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

        Me.rptViewer = New DataDynamics.ActiveReports.Viewer.Viewer()
        Me.SuspendLayout()
        '
        'rptViewer
        '
        Me.rptViewer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rptViewer.BackColor = System.Drawing.SystemColors.Control
        Me.rptViewer.Location = New System.Drawing.Point(8, 8)
        Me.rptViewer.Name = ""
        Me.rptViewer.ReportViewer.CurrentPage = 0
        Me.rptViewer.ReportViewer.MultiplePageCols = 3
        Me.rptViewer.ReportViewer.MultiplePageRows = 2
        Me.rptViewer.Size = New System.Drawing.Size(694, 486)
        Me.rptViewer.TabIndex = 0
        Me.rptViewer.TableOfContents.Text = ""
        Me.rptViewer.TableOfContents.Width = 200

        Me.rptViewer.Toolbar.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        '
        'ReportViewerForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(704, 494)
        Me.Controls.Add(Me.rptViewer)
        Me.Name = ""
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = ""
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
