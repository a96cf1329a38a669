' The application's settings that the code reads: values hidden in the first commit are "".
Public NotInheritable Class AppSettings

#Region "foundation"
    ' 画面の解像度倍率（ScaleFormForDpi が初回に求める）
    Public Shared DpiScaleX As Single = 0.0!
    Public Shared DpiScaleY As Single = 0.0!
    Public Shared ReadOnly BaseDpiX As Single = 96.0!
    Public Shared ReadOnly BaseDpiY As Single = 96.0!

    ' グリッドの行・列の倍率：一つの値を各画面が別の名前で読む
    Public Const RowScale As Single = 1.0!
    Public Const ColumnScale As Single = 1.0!
    Public Const AutoScaleRow As Single = RowScale
    Public Const AutoScaleCol As Single = ColumnScale
    Public Const ColScale As Single = ColumnScale
    Public Const GridRowScale As Single = RowScale
    Public Const GridColScale As Single = ColumnScale
    Public Const GridColumnScale As Single = ColumnScale
    Public Const RATE_ROW As Single = RowScale
    Public Const RATE_COL As Single = ColumnScale
    Public Const ScaleRatioX As Single = ColumnScale
    Public Const ScaleRatioY As Single = RowScale
    Public Const ScaleX As Single = ColumnScale
    Public Const ScaleY As Single = RowScale
    Public Const gScaleX As Single = ColumnScale
    Public Const gScaleY As Single = RowScale
    Public Const gintMagnificationControl_X As Single = ColumnScale
    Public Const gintMagnificationControl_Y As Single = RowScale
    Public Const gintScaleColumn As Single = ColumnScale
    Public Const gintScaleRow As Single = RowScale
    Public Const iAdjMonW As Single = ColumnScale
    Public Const iAdjMonH As Single = RowScale

    ' データベースファイル名（隠されている）
    Public Const MainDbFileName As String = ""
    Public Const LinkDbFileName As String = ""
    Public Const TempDbFileName As String = ""

    ' 設定ファイル名（隠されている）
    Public Const ConfigFileName As String = ""

    ' 行数の上限（試用時）と対象の区分
    Public Const gqm As Integer = 0
    Public Const gqn As Integer = 0
    Public Const gsb As Integer = 0
#End Region

#Region "ledgers"
    ' SQL文の改行
    Public Const SqlLineBreak As String = vbCrLf
    ' 振替伝票画面の表示月を記録するID（隠されている）
    Public Const ReportId As Integer = 0
    ' 振替伝票の伝票番号を採番する取引種類（隠されている）
    Public Const SequenceKey As Integer = 0
    ' 帳簿のExcel出力ひな形（隠されている）
    Public Const LedgerTemplateFileName As String = ""
#End Region

#Region "data entry"
    ' Excel 出力のひな形ファイル名とシート名（隠されている）
    Public Const TemplateFileName As String = ""
    Public Const TemplateSheetName As String = ""

    ' 取込対象外の科目コード（区切り文字で連結、隠されている）
    Public Const ExcludedCodes As String = ""

    ' 科目一覧を読むSQLの取得元名と年度（隠されている）
    Public Const SqlSourceName As String = ""
    Public Const FiscalYear As String = ""
#End Region

#Region "statement"
    ' DeductionForm の 5.5% 計算の端数処理(RoundNumber の区分。値は隠されている)
    Public Const TaxRoundingMode As Byte = 0
    ' PrintForm が開く Excel のひな形ブックの名前(隠されている)
    Public Const StatementTemplateFileName As String = ""
#End Region

#Region "tax forms"
    ' 消費税計算表の Excel 出力：テンプレートとシートの名前（隠された値）
    Public Const YUTOUHYO_EXCEL_DEF As String = ""
    Public Const YUTO_APPSHEET_NAME As String = ""
    Public Const YUTO_APPSHEET_SHEETNAME2 As String = ""
    Public Const YUTO_APPSHEET_SHEETNAME3 As String = ""
    Public Const Sheet5Name As String = ""
    Public Const Sheet6Name As String = ""
    Public Const Sheet7Name As String = ""
#End Region

#Region "start"
    ' 起動引数・データファイル（隠されている）：繰越元の旧年度版は InitSwitch を受けて初期処理だけ行い、終了コード 1 を返す
    Public Const InitSwitch As String = ""
    Public Const DataFileExtension As String = ""
    ' バックアップ・復元・繰越の対象は本体のデータベース
    Public Const DatabaseFileName As String = MainDbFileName
    Public Const BackupDatabaseFileName As String = ""
    Public Const CarryoverResultFileName As String = ""

    ' サポートメニュー・お知らせ・登録の URL とマニュアル（隠されている）
    Public Const WhatsNewURL As String = ""
    Public Const WhatsNewURL4TEST As String = ""
    Public Const SupportInfoURL As String = ""
    Public Const PDF_Path As String = ""
    Public Const TabletPDF_Path As String = ""
    Public Const MANUAL_OFFLINE1 As String = ""
    Public Const MANUAL_OFFLINE4 As String = ""
    Public Const URL_REGIST_MAIL As String = ""
    Public Const URL_REGIST_MAIL_TRIAL As String = ""
    Public Const REQUEST_OK As String = ""
#End Region

End Class
