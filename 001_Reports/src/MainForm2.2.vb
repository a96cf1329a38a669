Partial Public Class MainForm2
	Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

	''' <summary>
	''' Scaling runs only after InitializeComponent, because before that call the form has no
	''' controls or designer sizes to adjust.
	''' </summary>
	Public Sub New()
		MyBase.New()

		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()

		'InitializeComponent() 呼び出しの後で初期化処理を追加します。
        Call AppHelpers.ScaleFormForDpi(Me)
	End Sub

	Private _hasChanges As Boolean = False

	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		' The disposing flag is true only when Dispose is called explicitly, so the container is
		' released then and never during finalization.
		If disposing Then
			' The container stays Nothing when the designer added no components to it, so it is
			' checked before use.
			If Not (_components Is Nothing) Then
				_components.Dispose()
			End If
		End If
		' The base class is called on both paths so the form's own controls and handle are always
		' released.
		MyBase.Dispose(disposing)
	End Sub

	'Windows フォーム デザイナで必要です。

#End Region

End Class
