' Shows a splash screen whose window title and title label both come from
' ReportHelpers.GetVersionLabel(2016, False). When ReportHelpers.IsRegistered(2016) is true, the
' label is hidden and the picture box loads Images\Logo_.jpg instead.
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Public Class SplashForm

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "  初期処理  "

    '---------------------------------------------------------------------------------------
    ' Procedure : Form_Load
    ' Date      : 01/16/2004
    ' Purpose   : 起動処理
    '---------------------------------------------------------------------------------------
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = ReportHelpers.GetVersionLabel(2016, False)
        Me.lblTitle.Text = ReportHelpers.GetVersionLabel(2016, False)

        If ReportHelpers.IsRegistered(2016) Then

            Me.lblTitle.Visible = False
            Me.picLogo.Image = ReportHelpers.LoadImageResource("Images\Logo_.jpg")
        End If


        ' Repaints at once so the updated title and logo show before loading goes on.
        Me.Refresh()
    End Sub

#End Region

End Class
