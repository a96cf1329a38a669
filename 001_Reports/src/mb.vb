' 見出しと SQL の組み立てに使う文字列。
Public NotInheritable Class mb
    '見出しの前後と SQL の区切りに入れる空白
    Public Const SPC As String = " "
    '数値列の表示書式(初回コミットで伏せられている)
    Public Const NumberFormat As String = ""
End Class
