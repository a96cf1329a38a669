''' <summary>
''' A dialog that scales itself for screen DPI when built, opens either link label's text through
''' the shell, and closes through btnCancel, reached by click, Escape or F12.
''' </summary>
Public Class NoticeForm2

    Public Sub New()
        InitializeComponent()
        AppHelpers.ScaleFormForDpi(Me)
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        setform()
    End Sub

    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Keys.F12
                ' F12 goes through btnCancel rather than closing directly, so both keys share one
                ' close path.
                btnCancel.ClickMe()

        End Select

    End Sub

    Private Sub lblLink1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblLink1.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        ' The label's visible text is what gets opened, so it must be a URL or path the shell can
        ' handle.
        System.Diagnostics.Process.Start(lblLink1.Text)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub lblLink2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblLink2.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        System.Diagnostics.Process.Start(lblLink2.Text)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub setform()

        Me.Text = ""
        ' Setting CancelButton makes Escape run btnCancel_Click.
        Me.CancelButton = btnCancel

    End Sub
End Class
