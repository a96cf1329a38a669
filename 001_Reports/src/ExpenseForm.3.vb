Partial Public Class ExpenseForm
    Inherits System.Windows.Forms.Form

#Region " フォーム変数定義 "

    '********************************************************************************************
    'フォーム変数定義
    '********************************************************************************************
    ' 値は初回コミットで伏せられている(空文字)
    '金額コントロール名のパターン(正規表現)
    Private Const TXT_NAME As String = ""
    'コントロール名の2文字目に挿入してDBの項目名にする文字列
    Private Const FLD_NAME_KFN As String = ""
    '科目名の項目名
    Private Const FLD_NAME_NAME As String = ""
    '科目名が無い場合の表示
    Private Const FLD_NAME_KFM As String = ""
    '二段目項目ヘッダのテーブル名
    Private Const FLD_NAME_KHR As String = ""
    '二段目項目ヘッダの区分の項目名
    Private Const FLD_NAME_KBN As String = ""
#End Region

End Class
