' The application's constants that the code reads: values hidden in the first commit are "".
Public NotInheritable Class AppConstants

#Region "foundation"
    ' グリッドの倍率（AppSettings と同じ値）
    Public Const G_SKL_ScaleW As Single = AppSettings.ColumnScale
    Public Const G_SKL_ScaleH As Single = AppSettings.RowScale
#End Region

#Region "reports"
    ' SalesReport が空行を補う 1 ページの行数（コードに値がないため、補う行が生じない 1）
    Public Const RowsPerPage As Integer = 1
#End Region

#Region "ledgers"
    ' 伝票番号を採番する取引種類（隠されている）
    Public Const DefaultFieldKind As Integer = 0
    Public Const DefaultTaxCategory As Integer = 0
    ' ドロップダウンの倍率（AppSettings と同じ値）
    Public Const MSG_031 As Single = AppSettings.ColumnScale
    Public Const MSG_032 As Single = AppSettings.RowScale
    ' 振替伝票の行数制限の対象（隠されている）
    Public Const MSG_025 As Integer = 0
    ' 科目一覧のテーブル名（隠されている）
    Public Const G_JET_SOUMU As String = ""
#End Region

#Region "start"
    ' バージョン情報画面のホームページ（隠されている）
    Public Const WebPageDefault As String = ""
    Public Const WebPageForRegistered As String = ""
#End Region

End Class
