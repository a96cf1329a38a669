Partial Public Class DataReport2
    Inherits DataDynamics.ActiveReports.ActiveReport

    Public Sub New(ByVal 事務所名 As Boolean)
        MyBase.New()

        'この呼び出しは ActiveReport デザイナで必要です。
        BindControls()
		Me.事務所名表示 = 事務所名
    End Sub

    'デザイナで必要です
    '変更するには ActiveReport デザイナを使用してください。
    'コード エディタを使って変更しないでください。
	Private WithEvents ReportHeader As DataDynamics.ActiveReports.ReportHeader = Nothing
	Private WithEvents Detail As DataDynamics.ActiveReports.Detail = Nothing
	Private WithEvents ReportFooter As DataDynamics.ActiveReports.ReportFooter = Nothing
	Private 事務所名表示 As Boolean
	Private データ数 As Integer
	Private TxtTitle As DataDynamics.ActiveReports.Label = Nothing
	Private PCODE As DataDynamics.ActiveReports.Label = Nothing
	Private 委託者コード As DataDynamics.ActiveReports.Label = Nothing
	Private 種別 As DataDynamics.ActiveReports.Label = Nothing
	Private ＳＱ As DataDynamics.ActiveReports.Label = Nothing
	Private 大分類 As DataDynamics.ActiveReports.Label = Nothing
	Private 中分類 As DataDynamics.ActiveReports.Label = Nothing
	Private 摘要 As DataDynamics.ActiveReports.Label = Nothing
	Private 当月予算 As DataDynamics.ActiveReports.Label = Nothing
	Private Shape0 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape3 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape4 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape5 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape6 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape7 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape8 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape9 As DataDynamics.ActiveReports.Shape = Nothing
	Private GroupTitle As DataDynamics.ActiveReports.Label = Nothing
	Private 中分類ボデイ As DataDynamics.ActiveReports.TextBox = Nothing
	Private 摘要ボデイ As DataDynamics.ActiveReports.TextBox = Nothing
	Private 当月予算ボデイ1 As DataDynamics.ActiveReports.TextBox = Nothing
	Private 行番号 As DataDynamics.ActiveReports.TextBox = Nothing
	Private 委託者コードボデイ As DataDynamics.ActiveReports.TextBox = Nothing
	Private PCODE2 As DataDynamics.ActiveReports.TextBox = Nothing
	Private 当月予算ボデイ7 As DataDynamics.ActiveReports.TextBox = Nothing
	Private 当月予算ボデイ5 As DataDynamics.ActiveReports.TextBox = Nothing
	Private 大分類ボデイ As DataDynamics.ActiveReports.TextBox = Nothing
	Private Shape22 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape12 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape21 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape13 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape19 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape23 As DataDynamics.ActiveReports.Shape = Nothing
	Private Line7 As DataDynamics.ActiveReports.Line = Nothing
	Private Line3 As DataDynamics.ActiveReports.Line = Nothing
	Private 列テキスト As DataDynamics.ActiveReports.TextBox = Nothing
	Private Shape11 As DataDynamics.ActiveReports.Shape = Nothing
	Private Text8 As DataDynamics.ActiveReports.TextBox = Nothing
	Private Text9 As DataDynamics.ActiveReports.TextBox = Nothing
	Private Label15 As DataDynamics.ActiveReports.Label = Nothing
	Private txt計 As DataDynamics.ActiveReports.TextBox = Nothing
	Private Label16 As DataDynamics.ActiveReports.Label = Nothing
	Private Shape76 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape78 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape77 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape79 As DataDynamics.ActiveReports.Shape = Nothing
	Private Shape75 As DataDynamics.ActiveReports.Shape = Nothing

	Public Sub BindControls()
		Me.LoadLayout(Me.GetType, "")
		Me.ReportHeader = CType(Me.Sections(""), DataDynamics.ActiveReports.ReportHeader)
		Me.Detail = CType(Me.Sections(""), DataDynamics.ActiveReports.Detail)
		Me.ReportFooter = CType(Me.Sections(""), DataDynamics.ActiveReports.ReportFooter)
		Me.TxtTitle = CType(Me.ReportHeader.Controls(0), DataDynamics.ActiveReports.Label)
		Me.PCODE = CType(Me.ReportHeader.Controls(1), DataDynamics.ActiveReports.Label)
		Me.委託者コード = CType(Me.ReportHeader.Controls(2), DataDynamics.ActiveReports.Label)
		Me.種別 = CType(Me.ReportHeader.Controls(3), DataDynamics.ActiveReports.Label)
		Me.ＳＱ = CType(Me.ReportHeader.Controls(4), DataDynamics.ActiveReports.Label)
		Me.大分類 = CType(Me.ReportHeader.Controls(5), DataDynamics.ActiveReports.Label)
		Me.中分類 = CType(Me.ReportHeader.Controls(6), DataDynamics.ActiveReports.Label)
		Me.摘要 = CType(Me.ReportHeader.Controls(7), DataDynamics.ActiveReports.Label)
		Me.当月予算 = CType(Me.ReportHeader.Controls(8), DataDynamics.ActiveReports.Label)
		Me.Shape0 = CType(Me.ReportHeader.Controls(9), DataDynamics.ActiveReports.Shape)
		Me.Shape3 = CType(Me.ReportHeader.Controls(10), DataDynamics.ActiveReports.Shape)
		Me.Shape4 = CType(Me.ReportHeader.Controls(11), DataDynamics.ActiveReports.Shape)
		Me.Shape5 = CType(Me.ReportHeader.Controls(12), DataDynamics.ActiveReports.Shape)
		Me.Shape6 = CType(Me.ReportHeader.Controls(13), DataDynamics.ActiveReports.Shape)
		Me.Shape7 = CType(Me.ReportHeader.Controls(14), DataDynamics.ActiveReports.Shape)
		Me.Shape8 = CType(Me.ReportHeader.Controls(15), DataDynamics.ActiveReports.Shape)
		Me.Shape9 = CType(Me.ReportHeader.Controls(16), DataDynamics.ActiveReports.Shape)
		Me.GroupTitle = CType(Me.ReportHeader.Controls(17), DataDynamics.ActiveReports.Label)
		Me.中分類ボデイ = CType(Me.ReportHeader.Controls(18), DataDynamics.ActiveReports.TextBox)
		Me.摘要ボデイ = CType(Me.ReportHeader.Controls(19), DataDynamics.ActiveReports.TextBox)
		Me.当月予算ボデイ1 = CType(Me.ReportHeader.Controls(20), DataDynamics.ActiveReports.TextBox)
		Me.行番号 = CType(Me.Detail.Controls(0), DataDynamics.ActiveReports.TextBox)
		Me.委託者コードボデイ = CType(Me.Detail.Controls(1), DataDynamics.ActiveReports.TextBox)
		Me.PCODE2 = CType(Me.Detail.Controls(2), DataDynamics.ActiveReports.TextBox)
		Me.当月予算ボデイ7 = CType(Me.Detail.Controls(3), DataDynamics.ActiveReports.TextBox)
		Me.当月予算ボデイ5 = CType(Me.Detail.Controls(4), DataDynamics.ActiveReports.TextBox)
		Me.大分類ボデイ = CType(Me.Detail.Controls(5), DataDynamics.ActiveReports.TextBox)
		Me.Shape22 = CType(Me.Detail.Controls(6), DataDynamics.ActiveReports.Shape)
		Me.Shape12 = CType(Me.Detail.Controls(7), DataDynamics.ActiveReports.Shape)
		Me.Shape21 = CType(Me.Detail.Controls(8), DataDynamics.ActiveReports.Shape)
		Me.Shape13 = CType(Me.Detail.Controls(9), DataDynamics.ActiveReports.Shape)
		Me.Shape19 = CType(Me.Detail.Controls(10), DataDynamics.ActiveReports.Shape)
		Me.Shape23 = CType(Me.Detail.Controls(11), DataDynamics.ActiveReports.Shape)
		Me.Line7 = CType(Me.Detail.Controls(12), DataDynamics.ActiveReports.Line)
		Me.Line3 = CType(Me.Detail.Controls(13), DataDynamics.ActiveReports.Line)
		Me.列テキスト = CType(Me.ReportFooter.Controls(0), DataDynamics.ActiveReports.TextBox)
		Me.Shape11 = CType(Me.ReportFooter.Controls(1), DataDynamics.ActiveReports.Shape)
		Me.Text8 = CType(Me.ReportFooter.Controls(2), DataDynamics.ActiveReports.TextBox)
		Me.Text9 = CType(Me.ReportFooter.Controls(3), DataDynamics.ActiveReports.TextBox)
		Me.Label15 = CType(Me.ReportFooter.Controls(4), DataDynamics.ActiveReports.Label)
		Me.txt計 = CType(Me.ReportFooter.Controls(5), DataDynamics.ActiveReports.TextBox)
		Me.Label16 = CType(Me.ReportFooter.Controls(6), DataDynamics.ActiveReports.Label)
		Me.Shape76 = CType(Me.ReportFooter.Controls(7), DataDynamics.ActiveReports.Shape)
		Me.Shape78 = CType(Me.ReportFooter.Controls(8), DataDynamics.ActiveReports.Shape)
		Me.Shape77 = CType(Me.ReportFooter.Controls(9), DataDynamics.ActiveReports.Shape)
		Me.Shape79 = CType(Me.ReportFooter.Controls(10), DataDynamics.ActiveReports.Shape)
		Me.Shape75 = CType(Me.ReportFooter.Controls(11), DataDynamics.ActiveReports.Shape)
	End Sub

End Class
