' メッセージと表示書式。値は初回コミットで伏せられている。
Public NotInheritable Class myMessageBoxText
    '日付入力エラーのメッセージ
    Public Const DBErr As String = ""
    '日付の表示書式
    Public Const DO_Date As String = ""
End Class
