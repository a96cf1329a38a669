' 青色申告決算書の Excel 出力画面(MainForm3 の F6)。初回コミットに無いクラス。
' ひな形ブック(名前は隠されている)を開いて、選んだファイル名で保存する。5 つの表(frmSub1～5)の値を
' ひな形のどのセルに書くかは初回コミットに無いため、値は書かない。
Public Class PrintForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that the Handles clauses below wire their Click events. Both buttons
    ''' are created and placed in New, not by a designer.
    ''' </summary>
    Friend WithEvents btnExport As UserControl.myButton
    Friend WithEvents btnCancel As UserControl.myButton

    ''' <summary>
    ''' Five slots (upper bound 4), indexed 0 to 4 in the order frmSub1 to frmSub5. The array is
    ''' typed Form so that five different form classes can share it.
    ''' </summary>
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

    ''' <summary>
    ''' The buttons are laid out by hand: two 136 x 32 buttons at x 8 and x 160 leave 8 px margins
    ''' and a 16 px gap in the 304-wide client area (8+136+16+136+8 = 304).
    ''' </summary>
    Public Sub New()
        Me.btnExport = New UserControl.myButton()
        Me.btnCancel = New UserControl.myButton()
        Me.btnExport.SetBounds(8, 8, 136, 32)
        Me.btnCancel.SetBounds(160, 8, 136, 32)
        Me.Controls.AddRange(New Control() {Me.btnExport, Me.btnCancel})
        Me.ClientSize = New System.Drawing.Size(304, 48)
        Me.CancelButton = btnCancel
    End Sub

    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Dim filePath As String = AppHelpers.ShowSaveFileDialog("", TextTransformer.TransformAndIntern("{Ůɲ"))
        ' An empty path from the dialog ends the click without exporting.
        If filePath = String.Empty Then Exit Sub

        ' ExportWorkbook returns an empty string on success, which closes the form. Any other text
        ' is shown as a warning and the form stays open for another try.
        Dim msg As String = ExportWorkbook(filePath)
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
    ''' ひな形を開いて filePath に保存する
    ''' </summary>
    ''' <returns>成功:空文字、失敗:エラーメッセージ</returns>
    Friend Function ExportWorkbook(ByVal filePath As String) As String
        ' Declared as Nothing before Try so that Finally closes and releases only what was created
        ' before a failure.
        Dim xlApp As Excel.Application = Nothing
        Dim xlBooks As Excel.Workbooks = Nothing
        Dim xlBook As Excel.Workbook = Nothing
        Dim rtn As String = String.Empty
        Try
            xlApp = New Excel.Application
            ' Suppresses Excel prompts, such as the overwrite question when filePath already
            ' exists, which would otherwise stop this hidden instance.
            xlApp.DisplayAlerts = False
            xlBooks = xlApp.Workbooks
            xlBook = xlBooks.Open(AppHelpers.GetOfficeInstallFolder(2016) & TextTransformer.TransformAndIntern("]") & AppSettings.StatementTemplateFileName)
            ' Saves a copy in Excel 97-2003 format under the new name. The book is then closed
            ' without saving, so the template file itself is not written.
            xlBook.SaveAs(filePath, FileFormat:=Excel.XlFileFormat.xlExcel8, AccessMode:=Excel.XlSaveAsAccessMode.xlNoChange)
        Catch ex As Exception
            rtn = ex.Message
        Finally
            ' Close runs before Quit, and then book, collection and application are released in
            ' that order, so that no COM reference keeps the Excel process alive.
            If Not xlBook Is Nothing Then xlBook.Close(SaveChanges:=False)
            If Not xlApp Is Nothing Then xlApp.Quit()
            AppHelpers.ReleaseComObject(xlBook)
            AppHelpers.ReleaseComObject(xlBooks)
            AppHelpers.ReleaseComObject(xlApp)
        End Try
        Return rtn
    End Function

End Class
