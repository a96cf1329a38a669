' 処理中に表示する待機ダイアログ（DialogLauncher が別スレッドで表示する）
Public Class WaitDialog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Marquee style shows activity without a measured position.
    ''' </summary>
    Private progress As System.Windows.Forms.ProgressBar

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.progress = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        Me.progress.Location = New System.Drawing.Point(12, 12)
        Me.progress.Size = New System.Drawing.Size(260, 20)
        Me.progress.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ClientSize = New System.Drawing.Size(284, 44)
        Me.Controls.Add(Me.progress)
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ""
        Me.ResumeLayout(False)
    End Sub
End Class
