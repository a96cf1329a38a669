' 共通定数(GridForm のセル書式と集計列)。値は初回コミットで伏せられている。
Public NotInheritable Class cfCommon
    '入力不可セルの色名(Color.FromName)
    Public Const NzB As String = ""
    '明細グリッドの集計列名
    Public Const cmPaym0 As String = ""
    '集計グリッドの列名
    Public Const cPaym0 As String = ""
    ''' <summary>
    ''' As a Const, its value is compiled into each place that reads it.
    ''' </summary>
    Public Const csPayR As String = ""
End Class
