' グリッドの列キー。値は初回コミットで伏せられている。
Public NotInheritable Class C_col
    'GridForm.Grid の取引名の列
    Public Const GRD1_col_取引名 As String = ""
End Class
