Partial Public Class MainForm2
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "

#End Region
End Class
