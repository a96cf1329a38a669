' Loads a report's values from the database into the form's labels, text boxes and radio buttons,
' then reconciles them with the results of later queries. LoadReport opens the shared connection
' and runs a first query whose rows FindColumnValue looks up by name to fill every control. It
' then runs further queries whose first rows SyncFieldGroup and SyncLabelValue compare with the
' values just loaded. When a label's value differs, it is replaced; in SyncFieldGroup the paired
' text box is also moved by the difference, and every change sets the shared _isDirty flag.
' ApplyColorValue derives one label from three other controls unless that label's back color
' matches a named color.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when every query and assignment below completes. Any exception is logged,
    ''' the function returns False, and controls filled before the failure keep their new values.
    ''' </summary>
    Private Function LoadReport() As Boolean
        ' Sets the default result, because the Catch block does not return and the function would
        ' otherwise end with this value.
        LoadReport = False
        Try

            ' The connection must be open before the first GetDataSet call. The Finally block
            ' closes it on every path.
            Database2.OpenConnection()

            Dim ds As DataTable
            Dim strSQL As String

            strSQL = StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            ' Only the first table of the result is kept. Every FindColumnValue call below filters
            ' this same table, so its rows act as name/value pairs.
            ds = Database2.GetDataSet(Database2.SharedCommand, strSQL).Tables(0)
            ' Each assignment takes the first matching row's value column. A name with no row
            ' yields DBNull, which is stored in the control as is.
            Section1Row01UpperLabelA.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            FifthLabel.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            FourthLabel.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Page1Line01A.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Page1Line01B.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            NoteLabel01C.Value = FindColumnValue(ds, StringDecoder.Decode(""))

            FirstLabel2.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Page1UpperLabelB.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Page1UpperLabelC.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            FirstTextBox.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Page1Line021B.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            NoteLabel021C.Value = FindColumnValue(ds, StringDecoder.Decode(""))

            Page2UpperLabelA.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Page2UpperLabelB.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Page2UpperLabelC.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Page1Line022A.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Page1Line022B.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            NoteLabel022C.Value = FindColumnValue(ds, StringDecoder.Decode(""))

            Page3UpperLabelA.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Page3UpperLabelB.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Page3UpperLabelC.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Page1Line03A.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Page1Line03B.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            NoteLabel03C.Value = FindColumnValue(ds, StringDecoder.Decode(""))

            Page0UpperLabelA.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Page0UpperLabelB.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Page0UpperLabelC.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Page0LowerTextA.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Page0LowerTextB.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            NoteLabel00C.Value = FindColumnValue(ds, StringDecoder.Decode(""))

            Section1Row05UpperLabelK.Value = FindColumnValue(ds, StringDecoder.Decode(""))

            Section1Row06UpperLabelK.Value = FindColumnValue(ds, StringDecoder.Decode(""))


            Page3Row12B.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Page3Row12C.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            FirstTextBox2.Value = FindColumnValue(ds, StringDecoder.Decode(""))


            Section4Row01ColumnB.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Section4Row01ColumnC.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Section4Row02ColumnB.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Section4Row02ColumnC.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Page4Row04B.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Page4Row04C.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Page4Row05B.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Page4Row05C.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Page4Row06B.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Page4Row06C.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Page4Row07B.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Page4Row07C.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Page4Row08B.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Page4Row08C.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Page4Row09B.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Page4Row09C.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            ' At most one radio button is checked: the first of the three columns that is not
            ' DBNull wins, in this order. If all three are DBNull, no radio button is touched and
            ' the previous selection stays.
            If Not IsDBNull(FindColumnValue(ds, StringDecoder.Decode(""))) Then
                OptionRadio.Checked = True
            ElseIf Not IsDBNull(FindColumnValue(ds, StringDecoder.Decode(""))) Then
                ModeRadio.Checked = True
            ElseIf Not IsDBNull(FindColumnValue(ds, StringDecoder.Decode(""))) Then
                Section4Option13.Checked = True
            End If

            Group7TextBox10.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            ExampleTextBox100.Value = FindColumnValue(ds, StringDecoder.Decode(""))
            Group7TextBox21.Value = FindColumnValue(ds, StringDecoder.Decode(""))

            strSQL = StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")

            ' This second pass must run after the first one, because SyncFieldGroup compares the
            ' new query values with the label values set above. It uses that difference to adjust
            ' the text boxes.
            ds = Database2.GetDataSet(Database2.SharedCommand, strSQL).Tables(0)
            ' The six controls are passed in the parameter order SyncFieldGroup expects. Its first
            ' two labels are compared and the fourth and fifth controls are the text boxes that
            ' get adjusted.
            SyncFieldGroup(ds, Section1Row01UpperLabelA, FifthLabel, FourthLabel, Page1Line01A, Page1Line01B, NoteLabel01C)

            strSQL = StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            ds = Database2.GetDataSet(Database2.SharedCommand, strSQL).Tables(0)
            SyncFieldGroup(ds, FirstLabel2, Page1UpperLabelB, Page1UpperLabelC, FirstTextBox, Page1Line021B, NoteLabel021C)

            strSQL = StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            ds = Database2.GetDataSet(Database2.SharedCommand, strSQL).Tables(0)
            SyncFieldGroup(ds, Page2UpperLabelA, Page2UpperLabelB, Page2UpperLabelC, Page1Line022A, Page1Line022B, NoteLabel022C)

            strSQL = StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            ds = Database2.GetDataSet(Database2.SharedCommand, strSQL).Tables(0)
            SyncFieldGroup(ds, Page3UpperLabelA, Page3UpperLabelB, Page3UpperLabelC, Page1Line03A, Page1Line03B, NoteLabel03C)

            strSQL = StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            ds = Database2.GetDataSet(Database2.SharedCommand, strSQL).Tables(0)
            SyncFieldGroup(ds, Page0UpperLabelA, Page0UpperLabelB, Page0UpperLabelC, Page0LowerTextA, Page0LowerTextB, NoteLabel00C)

            strSQL = StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            ds = Database2.GetDataSet(Database2.SharedCommand, strSQL).Tables(0)
            ' A single label with no paired text box: only the value is replaced and the dirty
            ' flag set.
            SyncLabelValue(ds, Section1Row05UpperLabelK)


            strSQL = StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            strSQL += StringDecoder.Decode("")
            ds = Database2.GetDataSet(Database2.SharedCommand, strSQL).Tables(0)
            SyncLabelValue(ds, Section1Row06UpperLabelK)


            ' Reached only when nothing above threw. The Finally block still runs after this
            ' return.
            Return True
        Catch ex As Exception
            ' The exception is not rethrown, so callers see only the False result.
            AppHelpers.LogException(ex)
        Finally
            Database2.CloseConnection()
        End Try
    End Function
    ''' <summary>
    ''' Copies one column from the table's first row into Label1 when it differs, marking the form
    ''' dirty. For an empty table the value stays DBNull, so a label that held anything else is set
    ''' to DBNull.
    ''' </summary>
    Private Sub SyncLabelValue(ByVal ds As DataTable, ByVal Label1 As UserControl.myLabel)
        Dim str1 As Object = System.DBNull.Value
        Dim RowsCnt As Integer = ds.Rows.Count
        Dim rowCnt As Integer = 0
        Dim rows As DataRowCollection

        ' The Exit Do makes this loop run at most once. It serves as a guard that reads row 0 only
        ' when at least one row exists.
        Do While RowsCnt > rowCnt
            rows = ds.Rows
            str1 = rows.Item(0)(StringDecoder.Decode(""))
            Exit Do
        Loop


        ' str1 is never Nothing here, since it starts as DBNull and a DataRow item returns DBNull
        ' for nulls. Boxed Equals is type-sensitive: a boxed Integer 5 does not equal a boxed
        ' Decimal 5, so such a pair counts as a change.
        If str1.Equals(Label1.Value) = False Then
            Label1.Value = str1

            ' The flag is only ever set in this file, never cleared.
            _isDirty = True
        End If


    End Sub
    ''' <summary>
    ''' Reads two values from separately filtered rows and reconciles them with Label1 and Label2. A
    ''' changed value also shifts Label4 or Label5 by the change.
    ''' </summary>
    Private Sub SyncFieldGroup(ByVal ds As DataTable, ByVal Label1 As UserControl.myLabel, ByVal Label2 As UserControl.myLabel, ByVal Label3 As UserControl.myLabel, ByVal Label4 As UserControl.myTextBox, ByVal Label5 As UserControl.myTextBox, ByVal Label6 As UserControl.myLabel)
        Dim RowCnt As Integer
        Dim RowsCnt As Integer
        Dim dr1() As DataRow
        Dim dr2() As DataRow
        Dim str1 As Object = System.DBNull.Value
        Dim str2 As Object = System.DBNull.Value


        ' Select returns the rows matching the filter. With no match, str1 stays DBNull. With
        ' several matches, only the first one is used.
        dr1 = ds.Select(StringDecoder.Decode(""))
        RowsCnt = dr1.Length
        RowCnt = 0
        ' Runs at most once because of Exit Do; it reads dr1(0) only when the filter matched
        ' something.
        Do While RowsCnt > RowCnt
            str1 = dr1(0)(StringDecoder.Decode(""))
            Exit Do
        Loop

        ' Same lookup as above with a second filter, feeding the Label2/Label5 pair.
        dr2 = ds.Select(StringDecoder.Decode(""))
        RowsCnt = dr2.Length
        RowCnt = 0
        Do While RowsCnt > RowCnt
            str2 = dr2(0)(StringDecoder.Decode(""))
            Exit Do
        Loop

        ' The text box must be adjusted before Label1 is overwritten, because SubtractValues needs
        ' the old label value. For old 10 and new 12 the calls are SubtractValues(12, 10) and then
        ' SumValues(Label4.Value, that result).
        If str1.Equals(Label1.Value) = False Then
            Label4.Value = AppHelpers.SumValues(Label4.Value, AppHelpers.SubtractValues(str1, Label1.Value))
            Label1.Value = str1


            _isDirty = True
        End If

        ' Same reconciliation for the second pair, again updating the text box before replacing
        ' Label2.
        If str2.Equals(Label2.Value) = False Then
            Label5.Value = AppHelpers.SumValues(Label5.Value, AppHelpers.SubtractValues(str2, Label2.Value))
            Label2.Value = str2


            _isDirty = True
        End If

    End Sub
    ''' <summary>
    ''' Returns the value column of the first row whose filter expression is built around name.
    ''' Returns DBNull when no row matches.
    ''' </summary>
    Private Function FindColumnValue(ByVal ds As DataTable, ByVal name As String) As Object
        Dim Rows() As DataRow
        Dim rowCnt As Integer
        Dim RowsCnt As Integer

        Dim retObject As Object = System.DBNull.Value

        ' name is inserted unchanged between two fixed pieces to form the DataTable.Select filter
        ' expression.
        Rows = ds.Select(StringDecoder.Decode("") + name + StringDecoder.Decode(""))
        RowsCnt = Rows.Length

        rowCnt = 0
        ' Exits after one pass, so with duplicate names the first row in Select order wins.
        While RowsCnt > rowCnt
            Dim row As DataRow = Rows(0)
            retObject = row.Item(StringDecoder.Decode(""))
            Exit While
        End While

        Return retObject
    End Function

    ''' <summary>
    ''' Sets Label4 to SubtractValues(Label1, SumValues(Label2, Label3)), except when its back color
    ''' equals the named color. In that case the target value is DBNull.
    ''' </summary>
    Private Sub ApplyColorValue(ByVal Label1 As UserControl.myLabel, ByVal Label2 As UserControl.myTextBox, ByVal Label3 As UserControl.myTextBox, ByVal Label4 As UserControl.myLabel)

        Dim v As Object = System.DBNull.Value

        ' Color.Equals compares name and state as well as ARGB. A color built from numbers does
        ' not equal a named color with the same components, so such a back color takes the
        ' computation branch.
        If Label4.BackColor.Equals(Color.FromName(StringDecoder.Decode(""))) = False Then
            v = AppHelpers.SubtractValues(Label1.Value, AppHelpers.SumValues(Label2.Value, Label3.Value))
        End If

        ' Label4 is written and the form marked dirty only on an actual change. That includes
        ' clearing it to DBNull in the matched-color case.
        If v.Equals(Label4.Value) = False Then
            Label4.Value = v

            _isDirty = True
        End If

    End Sub


End Class
