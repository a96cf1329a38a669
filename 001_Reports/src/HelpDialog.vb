' 入力欄のヘルプ画面(RegistrationForm のヘルプラベルから開く)。本文は初回コミットに無い。
Public Class HelpDialog
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnCancel As UserControl.myButton

    Public Sub New()
        InitializeComponent()
        AppHelpers.ScaleFormForDpi(Me)
    End Sub

    Private Sub InitializeComponent()
        Me.btnCancel = New UserControl.myButton()
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.SetBounds(160, 120, 136, 32)
        Me.Controls.Add(Me.btnCancel)
        Me.ClientSize = New System.Drawing.Size(456, 168)
    End Sub

    Private Sub HelpDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = ReportHelpers.GetAppIcon(False)
        Me.CancelButton = btnCancel
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
