' 青色申告決算書の Excel 出力画面(MainForm3 の F6)。
' 5 つの表(frmSub1～5)の値を、ひな形ブック(名前は隠されている)の 1～5 枚目のシートに書いて保存する。
Public Class PrintForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnExport As UserControl.myButton
    Friend WithEvents btnCancel As UserControl.myButton
    Friend WithEvents HDR_MSG As UserControl.myLabel

    Private _sheets(4) As Form

    Public WriteOnly Property frmSub1() As ExpenseForm
        Set(ByVal value As ExpenseForm)
            _sheets(0) = value
        End Set
    End Property
    Public WriteOnly Property frmSub2() As GridForm2
        Set(ByVal value As GridForm2)
            _sheets(1) = value
        End Set
    End Property
    Public WriteOnly Property frmSub3() As GridForm
        Set(ByVal value As GridForm)
            _sheets(2) = value
        End Set
    End Property
    Public WriteOnly Property frmSub4() As DeductionForm
        Set(ByVal value As DeductionForm)
            _sheets(3) = value
        End Set
    End Property
    Public WriteOnly Property frmSub5() As GridEditorForm
        Set(ByVal value As GridEditorForm)
            _sheets(4) = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
        AppHelpers.ScaleFormForDpi(Me)
    End Sub

    Private Sub InitializeComponent()
        Me.HDR_MSG = New UserControl.myLabel()
        Me.btnExport = New UserControl.myButton()
        Me.btnCancel = New UserControl.myButton()
        Me.HDR_MSG.SetBounds(8, 8, 300, 28)
        Me.btnExport.SetBounds(8, 48, 136, 32)
        Me.btnCancel.SetBounds(160, 48, 136, 32)
        Me.Controls.AddRange(New Control() {Me.HDR_MSG, Me.btnExport, Me.btnCancel})
        Me.ClientSize = New System.Drawing.Size(320, 96)
        Me.KeyPreview = True
    End Sub

    Private Sub PrintForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = ReportHelpers.GetAppIcon(False)
        Me.CancelButton = btnCancel
    End Sub

    Private Sub PrintForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F6
                btnExport.ClickMe()
            Case Keys.F12
                btnCancel.ClickMe()
        End Select
    End Sub

    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Dim filePath As String = AppHelpers.ShowSaveFileDialog("", TextTransformer.TransformAndIntern("{Ůɲ"))
        If filePath = String.Empty Then Exit Sub

        ReportHelpers.SetLabelStatus(HDR_MSG, "", True)
        Dim msg As String = ExportWorkbook(filePath)
        ReportHelpers.SetLabelStatus(HDR_MSG, "", False)
        If msg.Length = 0 Then
            AppHelpers.ShowMessage("", MessageBoxIcon.Information)
            Me.Close()
        Else
            AppHelpers.ShowMessage(msg, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' 5 つの表をひな形の 1～5 枚目に書いて filePath に保存する
    ''' </summary>
    ''' <returns>成功:空文字、失敗:エラーメッセージ</returns>
    Friend Function ExportWorkbook(ByVal filePath As String) As String
        Dim xlApp As Excel.Application = Nothing
        Dim xlBooks As Excel.Workbooks = Nothing
        Dim xlBook As Excel.Workbook = Nothing
        Dim rtn As String = String.Empty
        Try
            xlApp = New Excel.Application
            xlApp.DisplayAlerts = False
            xlApp.ScreenUpdating = False
            xlApp.Visible = False
            xlBooks = xlApp.Workbooks
            xlBook = xlBooks.Open(AppHelpers.GetOfficeInstallFolder(2016) & "\" & AppSettings.StatementTemplateFileName)
            For i As Integer = 1 To 5
                Dim row As Integer = 1
                WriteControls(xlBook.Worksheets(i), _sheets(i - 1), row)
            Next
            xlBook.SaveAs(filePath, FileFormat:=Excel.XlFileFormat.xlExcel8, AccessMode:=Excel.XlSaveAsAccessMode.xlNoChange)
        Catch ex As Exception
            rtn = ex.Message
        Finally
            If Not xlBook Is Nothing Then xlBook.Close(SaveChanges:=False)
            If Not xlApp Is Nothing Then xlApp.Quit()
            AppHelpers.ReleaseComObject(xlBook)
            AppHelpers.ReleaseComObject(xlBooks)
            AppHelpers.ReleaseComObject(xlApp)
        End Try
        Return rtn
    End Function

    ' 表の値を row 行目から書く: グリッドは行ごとに列の値を、数値の入力欄・ラベルは名前と値を 1 行ずつ
    Private Sub WriteControls(ByVal sheet As Excel.Worksheet, ByVal parent As Control, ByRef row As Integer)
        For Each ctl As Control In parent.Controls
            Dim grid As UserControl.myC1TrueDBGrid = TryCast(ctl, UserControl.myC1TrueDBGrid)
            If grid IsNot Nothing Then
                For r As Integer = 0 To grid.RowCount - 1
                    For c As Integer = 0 To grid.Columns.Count - 1
                        sheet.Cells(row, c + 1).Value = grid(r, c)
                    Next
                    row += 1
                Next
                row += 1
            ElseIf (TypeOf ctl Is UserControl.myLabel OrElse TypeOf ctl Is UserControl.myTextBox) AndAlso IsNumeric(ctl.Text) Then
                sheet.Cells(row, 1).Value = ctl.Name
                sheet.Cells(row, 2).Value = CDec(ctl.Text)
                row += 1
            Else
                WriteControls(sheet, ctl, row)
            End If
        Next
    End Sub

End Class
