' Rebuilds the report data for a month range chosen on the form, in one OleDb transaction on
' Database2's shared connection and command. ExecuteMonthlyClose runs fixed statements, then walks
' the account rows picked by the grid's checked entries and inserts balance and figure rows
' through InsertReportRow. After that it writes numbered rows in two more passes. Every statement
' goes through the one shared command, so its parameter collection is state shared by all steps:
' each step must clear it and add values in placeholder order before it runs. The transaction is
' committed only after the last insert, and the connection is closed on every path.
Option Strict Off
Option Explicit On
Partial Public Class AccountReportForm
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Returns True only when every step ran and the transaction was committed; any exception rolls
	''' back, is logged, and gives False.
	''' </summary>
	Private Function ExecuteMonthlyClose() As Boolean
		Dim tran As System.Data.OleDb.OleDbTransaction
		Dim rtn As Boolean = False
		
		Try
			
			Dim dt1, dt2 As Date
			Dim s1, s2 As Integer '開始月
			Dim i, row, kcd, kbn As Integer
			Dim df As DataTable
			Dim odp As OleDb.OleDbParameterCollection
			Dim dt As DataTable
			Dim sql, hid As String
			Dim dtv, vl As Object
			Dim sk As DataTable
			Dim knm As String
			Dim zan As Decimal
			Dim kias, rias As String
			Dim kshr As Object
			Dim nyukh As String
			Dim no As Integer
			Dim rd, rd2 As DataTable
			Dim rw, dw, uw, rw2, drr As DataRow
			Dim i2 As Integer
			
			
			' With Option Strict Off, the combo values are converted to Integer implicitly.
			s1 = StartMonthCombo.SelectedValue
			s2 = EndMonthCombo.SelectedValue
			
			' The months are swapped when given in reverse, so s1 <= s2 afterwards; for example,
			' start 4 and end 2 become s1 = 2 and s2 = 4.
			If s1 <= s2 Then
			Else
				Dim x As Integer
				x = s1
				s1 = s2
				s2 = x
			End If
			
			' The year is fixed at 2016, so s1 = 2 gives dt1 = 1 February 2016.
			dt1 = DateSerial(2016, s1, 1)
			' dt2 is derived from the first day of the end month by two nested DateAdd calls: one
			' adds 1 of an interval and the other subtracts 1, with both interval codes coming
			' from TextTransformer.
			dt2 = DateAdd(TextTransformer.TransformAndIntern("e"), -1, DateAdd(TextTransformer.TransformAndIntern("l"), 1, DateSerial(2016, s2, 1)))
			
			Database2.OpenConnection()
			' The shared command must carry this transaction. OleDb refuses to run a command with
			' no transaction while the connection has a pending one, and this link is what lets
			' the Catch roll back every step.
			tran = Database2.SharedConnection.BeginTransaction
			Database2.SharedCommand.Transaction = tran
			
			' This builds hid from the checked grid rows. hid starts as Nothing, which VB treats
			' as equal to String.Empty, so the separator goes only between items: checked codes
			' 100 and 200 give "100", separator, "200". If no row is checked, hid stays Nothing
			' and adds nothing when concatenated.
			For i = 1 To DataGrid.RowCount
				If AppHelpers.ToBooleanOrDefault(DataGrid(i - 1, TextTransformer.TransformAndIntern("遽掚㋖㏫㒱")), False) = True Then
					If hid = String.Empty Then
					Else
						hid = hid & TextTransformer.TransformAndIntern("-")
					End If
					hid = hid & AppHelpers.ToStringOrDefault(DataGrid(i - 1, TextTransformer.TransformAndIntern("秔矪㊰㏾㓈")), "")
				End If
			Next i
			
			
			Database2.ExecuteSql(Database2.SharedCommand, TextTransformer.TransformAndIntern("^Ńɘ竗狫圡捷猄嘲"))
			
			' odp aliases the shared command's parameters, so each Clear or Add here changes what
			' the next ExecuteNonQuery or GetDataSet on that command sends.
			odp = Database2.SharedCommand.Parameters
			sql = String.Empty
			dtv = DBNull.Value
			vl = DBNull.Value
			sql = ""
			sql = sql & ""
			sql = sql & TextTransformer.TransformAndIntern(",īȪ̩Шԧئܥ聬瀹夸备")
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & TextTransformer.TransformAndIntern(",īȪ̩Шԧئܩ燕翭夸备")
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & TextTransformer.TransformAndIntern(",īȪ̩Шԧئܩ堛沺鯓鍌")
			sql = sql & TextTransformer.TransformAndIntern("/Įȭ̬ЫԪةܤ绿歍珔緪㲰㷾㻈")
			sql = sql & TextTransformer.TransformAndIntern("-Ĭȫ̪ЩԨاܪ绽歏珒緬堌")
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & TextTransformer.TransformAndIntern(".ĭȬ̫Ъԩبܫࡤफ珕緭弸弇")
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & TextTransformer.TransformAndIntern(".ĭȬ̫Ъԩبܫࡧफ娛溺鷓镌")
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			
			' These two values are not cleared until the block below, so they stay attached to the
			' statements run in between.
			odp.Clear()
			odp.Add("srze", AppHelpers.ValueOrDbNull(dt1))
			odp.Add("nm1", AppHelpers.ValueOrDbNull(dt2))
			Database2.SharedCommand.CommandText = sql
			Database2.SharedCommand.ExecuteNonQuery()
			
			sql = ""
			sql = sql & ""
			sql = sql & TextTransformer.TransformAndIntern(",īȪ̩Шԧئܥ聬瀹夸备")
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & TextTransformer.TransformAndIntern(",īȪ̩Шԧئܩ燕翭夸备")
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & TextTransformer.TransformAndIntern(",īȪ̩Шԧئܩ蒼沺鯓鍌")
			sql = sql & TextTransformer.TransformAndIntern("/Įȭ̬ЫԪةܤ绿歍珔緪㲰㷾㻈")
			sql = sql & TextTransformer.TransformAndIntern("-Ĭȫ̪ЩԨاܪ绽歏珒緬堌")
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & TextTransformer.TransformAndIntern(".ĭȬ̫Ъԩبܫࡤफ珕緭弸弇")
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & TextTransformer.TransformAndIntern(".ĭȬ̫Ъԩبܫࡧफ蚼溺鷓镌")
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			Database2.SharedCommand.CommandText = sql
			Database2.SharedCommand.ExecuteNonQuery()
			
			sql = ""
			sql = sql & ""
			sql = sql & TextTransformer.TransformAndIntern(",īȪ̩Шԧئܥ聬瀹夸备")
			sql = sql & ""
			sql = sql & ""
			sql = sql & TextTransformer.TransformAndIntern(",īȪ̩Шԧئܩ燕翭夸备")
			sql = sql & TextTransformer.TransformAndIntern(",īȪ̩Шԧئܩ蒼沺鯓鍌")
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & TextTransformer.TransformAndIntern(".ĭȬ̫Ъԩبܫࡧफ珕緭弸弇")
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & TextTransformer.TransformAndIntern("1Ŷɽ͡ѠԬٜ݁ࡖ烙糩夣楱礂倰༢ၠ")
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & TextTransformer.TransformAndIntern(".ĭȬ̫Ъԩبܫࡧफ珕緭弸弇")
			Database2.SharedCommand.CommandText = sql
			Database2.SharedCommand.ExecuteNonQuery()
			
			sql = ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			Database2.SharedCommand.CommandText = sql
			Database2.SharedCommand.ExecuteNonQuery()
			
			sql = ""
			sql = sql & ""
			sql = sql & TextTransformer.TransformAndIntern(",īȪ̩Шԧئܥ聬瀹夸备")
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & TextTransformer.TransformAndIntern(",īȪ̩Шԧئܩ燕翭夸备")
			sql = sql & ""
			sql = sql & TextTransformer.TransformAndIntern(",īȪ̩Шԧئܩ蒼沺鯓鍌")
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & TextTransformer.TransformAndIntern(".ĭȬ̫Ъԩبܫࡧफ珕緭弸弇")
			sql = sql & ""
			sql = sql & ""
			sql = sql & TextTransformer.TransformAndIntern("1Ŷɽ͡ѠԬٜ݁ࡖ烙糩夣楱礂倰༢ၠ")
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & TextTransformer.TransformAndIntern(".ĭȬ̫Ъԩبܫࡧफ珕緭弸弇")
			' OleDb binds parameters by position, not by name, so the names are left blank and the
			' Add order must follow the placeholder order in the statement.
			odp.Clear()
			odp.Add("", AppHelpers.ValueOrDbNull(30))
			odp.Add("", AppHelpers.ValueOrDbNull(0))
			odp.Add("", AppHelpers.ValueOrDbNull(dt2))
			odp.Add("", AppHelpers.ValueOrDbNull(TextTransformer.TransformAndIntern("亍桨愍儅姬鵌")))
			Database2.SharedCommand.CommandText = sql
			Database2.SharedCommand.ExecuteNonQuery()
			
			sql = ""
			Database2.SharedCommand.CommandText = sql
			Database2.SharedCommand.ExecuteNonQuery()
			
			' When s1 = 1 and s2 = 12, the range is the full year. This condition gates every
			' year-end-only row below.
			If s1 = 1 AndAlso s2 = 12 Then
				dtv = DBNull.Value
				' The value passed to group 30 for code 41250 is SubtractValues over two scalar
				' reads. It goes in the vl position, with dtv set to DBNull.
				vl = AppHelpers.SubtractValues(Database2.ExecuteScalar(Database2.SharedCommand, TextTransformer.TransformAndIntern("yżɥ̯唙噱調贋࠳न"), "", ""), Database2.ExecuteScalar(Database2.SharedCommand, TextTransformer.TransformAndIntern("yżɥ̯寃貄筈许࠳न"), "", ""))
				InsertReportRow(Database2.SharedCommand, 30, dt2, 41250, TextTransformer.TransformAndIntern("渞亥匜偶袺"), 4, TextTransformer.TransformAndIntern("亍桨愍儅姬鵌"), dtv, vl, Nothing)
			End If
			
			' hid is spliced straight into the SQL text, so the list of checked codes decides
			' which account rows df returns.
			sql = "" & hid & TextTransformer.TransformAndIntern("(")
			df = Database2.GetDataSet(Database2.SharedCommand, sql).Tables(0)
			' For each account row, the code, name and kind are read with defaults of 0 or "" when
			' a column can't be converted. The code then picks which extra rows to insert.
			For row = 1 To df.Rows.Count
				kcd = AppHelpers.ToIntegerOrDefault(df.Rows(row - 1)(TextTransformer.TransformAndIntern("秔矪㊰㏾㓈")), 0)
				knm = AppHelpers.ToStringOrDefault(df.Rows(row - 1)(TextTransformer.TransformAndIntern("秒矬嘌")), "")
				kbn = AppHelpers.ToIntegerOrDefault(df.Rows(row - 1)(TextTransformer.TransformAndIntern("秕短儸儇")), 0)
				
				' Kinds 1 and 2 get an opening row in group 10, dated dt1. Its balance is computed
				' by ReportHelpers.CalculateBalance and passed as the last argument, not in dtv or
				' vl.
				If kbn = 1 OrElse kbn = 2 Then
					zan = ReportHelpers.CalculateBalance(dt1, kcd)
					InsertReportRow(Database2.SharedCommand, 10, dt1, kcd, knm, kbn, TextTransformer.TransformAndIntern("閏壈榉駙"), DBNull.Value, DBNull.Value, zan)
					If s1 = 1 AndAlso s2 = 12 Then
						' kias is reset for each row, so any code other than 10800, 10900 or 11100
						' keeps String.Empty here and gets no group 90 row.
						kias = String.Empty
						rias = String.Empty
						Select Case kcd
							Case 10800
								kias = ""
								rias = ""
							Case 10900
								kias = ""
								rias = ""
							Case 11100
								kias = ""
								rias = ""
						End Select
						If kias.Length <> 0 Then
							kshr = Database2.ExecuteScalar(Database2.SharedCommand, TextTransformer.TransformAndIntern("zŽɪ̮挚戯韒齏ࠨ"), kias, rias)
							InsertReportRow(Database2.SharedCommand, 90, dt2, kcd, knm, kbn, TextTransformer.TransformAndIntern("望昨榉駙"), DBNull.Value, DBNull.Value, kshr)
						End If
					End If
				End If
				
				' For code 41250, groups 21, 22 and 23 each take one scalar read with the same
				' arguments, and the value goes in the dtv position.
				If kcd = 41250 AndAlso s1 = 1 AndAlso s2 = 12 Then
					dtv = Database2.ExecuteScalar(Database2.SharedCommand, TextTransformer.TransformAndIntern("yżɥ̯唙噱調贋࠳न"), "", "")
					vl = DBNull.Value
					InsertReportRow(Database2.SharedCommand, 21, dt2, kcd, knm, kbn, TextTransformer.TransformAndIntern("廼獬㋿櫈翋睨"), dtv, vl, Nothing)
					dtv = Database2.ExecuteScalar(Database2.SharedCommand, TextTransformer.TransformAndIntern("yżɥ̯唙噱調贋࠳न"), "", "")
					vl = DBNull.Value
					InsertReportRow(Database2.SharedCommand, 22, dt2, kcd, knm, kbn, TextTransformer.TransformAndIntern("辶歜卵硈"), dtv, vl, Nothing)
					dtv = Database2.ExecuteScalar(Database2.SharedCommand, TextTransformer.TransformAndIntern("yżɥ̯唙噱調贋࠳न"), "", "")
					vl = DBNull.Value
					InsertReportRow(Database2.SharedCommand, 23, dt2, kcd, knm, kbn, TextTransformer.TransformAndIntern("枚欼㋿煘鶮繈"), dtv, vl, Nothing)
				End If
				
				' Code 12400 gets groups 30 and 31 for any month range. The group 32 row is added
				' only for a full year.
				If kcd = 12400 Then
					dtv = Database2.ExecuteScalar(Database2.SharedCommand, TextTransformer.TransformAndIntern("zŽɪ̮袽悽韒齏ࠨ"), TextTransformer.TransformAndIntern("^Ńɘ竗狫圡捷猄嘲"), "")
					vl = DBNull.Value
					InsertReportRow(Database2.SharedCommand, 30, dt2, kcd, knm, kbn, TextTransformer.TransformAndIntern("亍桨愍儅姬鵌"), dtv, vl, Nothing)
					' The group 31 value is the difference of two scalar reads, taken in the
					' reverse order of the one used for code 21500 below.
					dtv = AppHelpers.SubtractValues(Database2.ExecuteScalar(Database2.SharedCommand, TextTransformer.TransformAndIntern("zŽɪ̮吚悽韒齏ࠨ"), TextTransformer.TransformAndIntern("^Ńɘ竗狫圡捷猄嘲"), ""), Database2.ExecuteScalar(Database2.SharedCommand, TextTransformer.TransformAndIntern("zŽɪ̮袽悽韒齏ࠨ"), TextTransformer.TransformAndIntern("^Ńɘ竗狫圡捷猄嘲"), ""))
					vl = DBNull.Value
					InsertReportRow(Database2.SharedCommand, 31, dt2, kcd, knm, kbn, TextTransformer.TransformAndIntern("宵謊躺"), dtv, vl, Nothing)
					If s1 = 1 AndAlso s2 = 12 Then
						dtv = Database2.ExecuteScalar(Database2.SharedCommand, "", "", "")
						vl = DBNull.Value
						InsertReportRow(Database2.SharedCommand, 32, dt2, kcd, knm, kbn, TextTransformer.TransformAndIntern("宲侈澊辺"), dtv, vl, Nothing)
					End If
				End If
				
				If kcd = 31950 AndAlso s1 = 1 AndAlso s2 = 12 Then
					dtv = DBNull.Value
					vl = Database2.ExecuteScalar(Database2.SharedCommand, "", "", "")
					InsertReportRow(Database2.SharedCommand, 33, dt2, kcd, knm, kbn, TextTransformer.TransformAndIntern("亏桮䰹边"), dtv, vl, Nothing)
				End If
				
				' Code 21500 gets a group 34 row for any range. Its difference goes in vl, whereas
				' code 12400 puts its own difference in dtv.
				If kcd = 21500 Then
					dtv = DBNull.Value
					vl = AppHelpers.SubtractValues(Database2.ExecuteScalar(Database2.SharedCommand, TextTransformer.TransformAndIntern("zŽɪ̮袽悽韒齏ࠨ"), TextTransformer.TransformAndIntern("^Ńɘ竗狫圡捷猄嘲"), ""), Database2.ExecuteScalar(Database2.SharedCommand, TextTransformer.TransformAndIntern("zŽɪ̮吚悽韒齏ࠨ"), TextTransformer.TransformAndIntern("^Ńɘ竗狫圡捷猄嘲"), ""))
					InsertReportRow(Database2.SharedCommand, 34, dt2, kcd, knm, kbn, TextTransformer.TransformAndIntern("辶堕凌剤"), dtv, vl, Nothing)
				End If
				
				' For code 21400, a 0 result (or one ToDecimalOrDefault maps to its default 0) is
				' stored as DBNull. IIf evaluates both branches, and that is harmless here.
				If kcd = 21400 AndAlso s1 = 1 AndAlso s2 = 12 Then
					dtv = DBNull.Value
					vl = Database2.ExecuteScalar(Database2.SharedCommand, TextTransformer.TransformAndIntern("弑幐鏓̴"), "", "")
					vl = IIf(AppHelpers.ToDecimalOrDefault(vl, 0) = 0, DBNull.Value, vl)
					InsertReportRow(Database2.SharedCommand, 35, dt2, kcd, knm, kbn, TextTransformer.TransformAndIntern("貰儕崓屖闕筳坧齌"), dtv, vl, Nothing)
				End If
				
				' Code 42500 runs the same query and writes the same group 35 label as code 21400,
				' but puts the value in dtv instead of vl.
				If kcd = 42500 AndAlso s1 = 1 AndAlso s2 = 12 Then
					dtv = Database2.ExecuteScalar(Database2.SharedCommand, TextTransformer.TransformAndIntern("弑幐鏓̴"), "", "")
					vl = DBNull.Value
					dtv = IIf(AppHelpers.ToDecimalOrDefault(dtv, 0) = 0, DBNull.Value, dtv)
					InsertReportRow(Database2.SharedCommand, 35, dt2, kcd, knm, kbn, TextTransformer.TransformAndIntern("貰儕崓屖闕筳坧齌"), dtv, vl, Nothing)
				End If
				
				' Code 11000 inserts groups 41 and 42 with the value in dtv, then group 43 with
				' the value in vl.
				If kcd = 11000 AndAlso s1 = 1 AndAlso s2 = 12 Then
					dtv = Database2.ExecuteScalar(Database2.SharedCommand, TextTransformer.TransformAndIntern("yżɥ̯蒴朕調爫࠳न"), "", "")
					vl = DBNull.Value
					InsertReportRow(Database2.SharedCommand, 41, dt2, kcd, knm, kbn, TextTransformer.TransformAndIntern("稥菝躲㏳縩䯞掜㟿産籞蚺"), dtv, vl, Nothing)
					dtv = Database2.ExecuteScalar(Database2.SharedCommand, TextTransformer.TransformAndIntern("yżɥ̯蒴朕調爫࠰न"), "", "")
					vl = DBNull.Value
					InsertReportRow(Database2.SharedCommand, 42, dt2, kcd, knm, kbn, TextTransformer.TransformAndIntern("肮撓㈈貺膫繏㙫斑䘈薹缩"), dtv, vl, Nothing)
					dtv = DBNull.Value
					vl = Database2.ExecuteScalar(Database2.SharedCommand, "", "", "")
					InsertReportRow(Database2.SharedCommand, 43, dt2, kcd, knm, kbn, TextTransformer.TransformAndIntern("戛炕㉞㍗㒅㕨㙫哒垔䚣鉌"), dtv, vl, Nothing)
				End If
				
				' Code 11600 also reaches the group 50 block below for a full year, so it can get
				' both a group 43 and a group 50 row.
				If kcd = 11600 AndAlso s1 = 1 AndAlso s2 = 12 Then
					dtv = Database2.ExecuteScalar(Database2.SharedCommand, "", "", "")
					vl = DBNull.Value
					InsertReportRow(Database2.SharedCommand, 43, dt2, kcd, knm, kbn, TextTransformer.TransformAndIntern("戛炕㉞㍗㒅㕨㙫哒垔䚣鉌"), dtv, vl, Nothing)
				End If
				
				' Only codes 11400, 11500 and 11600 set nyukh. The text is joined with a suffix
				' into the third ExecuteScalar argument, and the result is stored in vl under
				' group 50.
				If s1 = 1 AndAlso s2 = 12 Then
					nyukh = String.Empty
					Select Case kcd
						Case 11400
							nyukh = TextTransformer.TransformAndIntern("廸獨")
						Case 11500
							nyukh = TextTransformer.TransformAndIntern("辱歝卶")
						Case 11600
							nyukh = TextTransformer.TransformAndIntern("枟欻灚")
					End Select
					If nyukh.Length <> 0 Then
						dtv = DBNull.Value
						vl = Database2.ExecuteScalar(Database2.SharedCommand, TextTransformer.TransformAndIntern("yżɥ̯唙噱調贋࠳न"), "", "" & nyukh & TextTransformer.TransformAndIntern("&"))
						InsertReportRow(Database2.SharedCommand, 50, dt2, kcd, knm, kbn, TextTransformer.TransformAndIntern("渞亥匜偶袺"), dtv, vl, Nothing)
					End If
				End If
			Next row
			
			' These two statements are built from hid and run after the loop, so they see every
			' row the loop inserted.
			Database2.SharedCommand.CommandText = "" & hid & TextTransformer.TransformAndIntern("(")
			Database2.SharedCommand.ExecuteNonQuery()
			sql = "" & hid & ""
			Database2.SharedCommand.CommandText = sql
			Database2.SharedCommand.ExecuteNonQuery()
			
			sql = ""
			sql = sql & ""
			sql = sql & TextTransformer.TransformAndIntern("1Ŷɽ͡ѠԬٜ݁ࡖ烙糩夣楱礂倰༢ၠ")
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sk = Database2.GetDataSet(Database2.SharedCommand, sql).Tables(0)
			' no restarts at 0 for each sk row, so numbering begins at 1 for each parent row.
			For Each rw In sk.Rows
				no = 0
				' CInt raises an exception if the code column is DBNull. That sends control to the
				' Catch, which rolls everything back. The result of the scalar check picks between
				' the flat pass and the nested pass.
				If Not IsDBNull(Database2.ExecuteScalar(Database2.SharedCommand, TextTransformer.TransformAndIntern("0"), TextTransformer.TransformAndIntern("凼簈尷㏡㓾㗈"), "" & CStr(CInt(rw(TextTransformer.TransformAndIntern("秔矪㊰㏾㓈")))))) Then
					sql = ""
					sql = sql & ""
					sql = sql & ""
					sql = sql & TextTransformer.TransformAndIntern("1Ŷɽ͡ѠԬٜ݁ࡖ烙糩夣楱礂倰༢ၠ")
					sql = sql & ""
					sql = sql & ""
					sql = sql & ""
					sql = sql & ""
					sql = sql & ""
					sql = sql & ""
					sql = sql & ""
					sql = sql & ""
					sql = sql & ""
					' Parameters are cleared before the query and again before each insert,
					' because the query and the inserts share the same command.
					odp.Clear()
					odp.Add("", AppHelpers.ValueOrDbNull(rw(TextTransformer.TransformAndIntern("秔矪㊰㏾㓈"))))
					rd = Database2.GetDataSet(Database2.SharedCommand, sql).Tables(0)
					For Each dw In rd.Rows
						sql = ""
						sql = sql & ""
						sql = sql & ""
						sql = sql & ""
						sql = sql & ""
						Database2.SharedCommand.CommandText = sql
						' no keeps counting across all children of one rw; for example, three
						' child rows get 1, 2 and 3.
						no = no + 1
						odp.Clear()
						odp.Add("", AppHelpers.ValueOrDbNull(no))
						odp.Add("", AppHelpers.ValueOrDbNull(dw(TextTransformer.TransformAndIntern("秔矪㊰㏾㓈"))))
						odp.Add("", AppHelpers.ValueOrDbNull(dw(TextTransformer.TransformAndIntern("伙硫睨僶"))))
						Database2.SharedCommand.ExecuteNonQuery()
					Next dw
				Else
					sql = ""
					sql = sql & ""
					sql = sql & TextTransformer.TransformAndIntern("1Ŷɽ͡ѠԬٜ݁ࡖ烙糩夣楱礂倰༢ၠ")
					sql = sql & ""
					sql = sql & ""
					sql = sql & ""
					sql = sql & ""
					sql = sql & ""
					sql = sql & ""
					odp.Clear()
					odp.Add("", AppHelpers.ValueOrDbNull(rw(TextTransformer.TransformAndIntern("秔矪㊰㏾㓈"))))
					rd2 = Database2.GetDataSet(Database2.SharedCommand, sql).Tables(0)
					' In the nested pass, no is not reset between uw rows: two uw groups of 2 and
					' 3 rows are numbered 1 to 5.
					For Each uw In rd2.Rows
						sql = ""
						sql = sql & ""
						sql = sql & ""
						sql = sql & TextTransformer.TransformAndIntern("1Ŷɽ͡ѠԬٜ݁ࡖ烙糩夣楱礂倰༢ၠ")
						sql = sql & ""
						sql = sql & ""
						sql = sql & ""
						sql = sql & ""
						sql = sql & ""
						sql = sql & ""
						sql = sql & ""
						odp.Clear()
						odp.Add("", AppHelpers.ValueOrDbNull(rw(TextTransformer.TransformAndIntern("秔矪㊰㏾㓈"))))
						' The second parameter is added only when the child code is not DBNull, so
						' the parameter count changes with that value.
						If IsDBNull(uw(TextTransformer.TransformAndIntern("秔矪㊰㏾㓈"))) Then
							sql = sql.Replace("", "")
						Else
							odp.Add("", AppHelpers.ValueOrDbNull(uw(TextTransformer.TransformAndIntern("秔矪㊰㏾㓈"))))
						End If
						rd = Database2.GetDataSet(Database2.SharedCommand, sql).Tables(0)
						For Each rw2 In rd.Rows
							sql = ""
							sql = sql & ""
							sql = sql & ""
							sql = sql & ""
							sql = sql & ""
							Database2.SharedCommand.CommandText = sql
							no = no + 1
							odp.Clear()
							odp.Add("", AppHelpers.ValueOrDbNull(no))
							odp.Add("", AppHelpers.ValueOrDbNull(rw2(TextTransformer.TransformAndIntern("秔矪㊰㏾㓈"))))
							odp.Add("", AppHelpers.ValueOrDbNull(rw2(TextTransformer.TransformAndIntern("伙硫睨僶"))))
							Database2.SharedCommand.ExecuteNonQuery()
						Next rw2
					Next uw
				End If
			Next rw
			
			sql = ""
			sql = sql & ""
			sql = sql & TextTransformer.TransformAndIntern(".ĭȬ̫Ъԩبܫࡧफ艬爹弸弇")
			sql = sql & ""
			sql = sql & TextTransformer.TransformAndIntern("1Ŷɽ͡ѠԬٜ݁ࡖ烙糩夣楱礂倰༢ၠ")
			sql = sql & ""
			sql = sql & ""
			sql = sql & TextTransformer.TransformAndIntern("3Ĳȱ̰ЯԮحܬࡩत珘緦帢桲稃儷ၜ弤≲")
			sql = sql & ""
			sql = sql & TextTransformer.TransformAndIntern(".ĭȬ̫Ъԩبܫࡧफ艬爹弸弇")
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			dt = Database2.GetDataSet(Database2.SharedCommand, sql).Tables(0)
			
			' The insert text is assigned once before the loop. Each pass only replaces the four
			' positional parameters.
			sql = ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			sql = sql & ""
			Database2.SharedCommand.CommandText = sql
			
			
			For i2 = 0 To dt.Rows.Count - 1
				drr = dt.Rows(i2)
				odp.Clear()
				
				' The sequence number is i2 + 1, which makes it 1-based: three rows from dt are
				' numbered 1, 2 and 3 in the order of the query result.
				odp.Add("", AppHelpers.ValueOrDbNull(i2 + 1))
				odp.Add("", AppHelpers.ValueOrDbNull(drr(TextTransformer.TransformAndIntern("秔矪㊰㏾㓈"))))
				odp.Add("", AppHelpers.ValueOrDbNull(drr(TextTransformer.TransformAndIntern("衬砹儸儇"))))
				odp.Add("", AppHelpers.ValueOrDbNull(drr(TextTransformer.TransformAndIntern("伙硫睨僶"))))
				
				Database2.SharedCommand.ExecuteNonQuery()
			Next i2
			
			
			' The commit is the last database step, so a failure anywhere above leaves none of the
			' deletes or inserts applied.
			tran.Commit()
			
			rtn = True
			
		Catch ex As Exception
			'エラー
			If IsNothing(tran) Then
			Else
				' tran is Nothing when the failure happens before BeginTransaction, for example in
				' OpenConnection, so in that case there is nothing to roll back.
				tran.Rollback()
			End If
			' The exception is logged and not rethrown, so callers learn of the failure only
			' through the False return value.
			AppHelpers.LogException(ex)
		Finally
			'終了
			Database2.CloseConnection()
		End Try
		
		' rtn becomes True only after Commit succeeds.
		Return rtn
	End Function
End Class
