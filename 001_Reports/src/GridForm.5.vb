' Loads the form's grid data and saves its changes through the shared Database2 connection and
' command. LoadGridData fills a DataSet, binds its first table to Grid and keeps the DataSet and
' adapter in fields. SaveChanges later writes every non-deleted row of that same table back inside
' one transaction, running one ExecuteNonQuery per row with one parameter per column.
' InitializeGrids loads and configures both grids and the dropdown in a fixed order. Both database
' methods open the connection themselves and close it in Finally.
Imports System.Data.OleDb
Partial Public Class GridForm
    Inherits System.Windows.Forms.Form

    'データセット
    'データアダプタ

    ''' <summary>
    ''' データ更新処理
    ''' </summary>
    ''' <remarks></remarks>
    Public Function SaveChanges() As Boolean
        Dim trn As OleDbTransaction = Nothing

        ' Stays False unless the commit is reached, so any exception makes the method return
        ' False.
        Dim rtn As Boolean = False

        Grid.Update()

        Try
            Dim i, n As Integer
            Dim buff As String
            Dim prm As OleDbParameterCollection
            Dim rRowState As DataRowState
            Dim psDt As DataTable

            Try
                Database2.OpenConnection()

                '----------------------------------
                'トランザクション開始
                '----------------------------------
                trn = Database2.SharedConnection.BeginTransaction

                'コマンドにトランザクションを設定
                Database2.SharedCommand.Transaction = trn
                'パラメータコレクションの設定
                prm = Database2.SharedCommand.Parameters

                'データテーブルの取得
                psDt = _gridDataSet.Tables(0)

                'SQL実行
                Database2.ExecuteSql(Database2.SharedCommand, "")

                'SQL
                Database2.SharedCommand.CommandText = ""

                '件数分繰り返し
                For i = 1 To psDt.Rows.Count
                    '行の状態の取得
                    rRowState = psDt.Rows(i - 1).RowState

                    ' Deleted rows are skipped because reading the current values of a deleted
                    ' DataRow throws.
                    If rRowState = DataRowState.Deleted Then
                        Continue For
                    End If

                    'パラメータコレクションのクリア
                    prm.Clear()

                    '項目数分繰り返し
                    For n = 1 To psDt.Columns.Count
                        buff = ""
                        ' OleDb binds parameters by position, so the column order here must match
                        ' the placeholder order in the command text.
                        prm.Add(buff, AppHelpers.ValueOrDbNull(psDt.Rows(i - 1).Item(n - 1)))
                    Next

                    'コマンド実行
                    Database2.SharedCommand.ExecuteNonQuery()
                Next

                '目標データセットを最新の状態にする
                _gridDataSet.AcceptChanges()

                'トランザクションをコミット
                trn.Commit()

                rtn = True
            Catch ex As Exception
                'トランザクション中であればロールバック
                If Not IsNothing(trn) Then trn.Rollback()
                ' The exception is logged and swallowed, so the caller sees only the False result.
                AppHelpers.LogException(ex)
            End Try

        Finally
            ' Runs even if OpenConnection or BeginTransaction failed.
            Database2.CloseConnection()
        End Try

        Return (rtn)
    End Function

    ''' <summary>
    ''' グリッド設定処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ResetGridPositions()
        '最終行へ移動
        Grid.MoveLast()
        DetailGrid.Col = 1
    End Sub

    ''' <summary>
    ''' グリッド設定処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitializeGrids()
        'グリッドにデータを設定
        LoadGridData()
        ConfigureGrid()
        FillDropdownData()
        ConfigureDropdown()
        LoadGridData2()
        ConfigureGrid2()
        ' Runs last, after both grids have been loaded and configured.
        RecalculateTotals()
    End Sub

    ''' <summary>
    ''' グリッドにデータを設定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadGridData()
        Try
            'フィルターの設定 
            Dim rFilter As String

            Dim da As OleDbDataAdapter
            Dim DS As DataSet
            Dim DT As DataTable

            Database2.OpenConnection()

            rFilter = ""

            da = New OleDbDataAdapter

            DS = Database2.GetDataSet(Database2.SharedCommand, da, rFilter)

            DT = DS.Tables(0)

            Grid.SetDataBinding(DT, "")

            '初期値を設定
            _dataAdapter = da
            ' SaveChanges reads Tables(0) of this DataSet. If loading throws before this point,
            ' the fields keep their previous values.
            _gridDataSet = DS

            '行位置を先頭へ
            Grid.Row = 0

        Catch ex As Exception
            AppHelpers.LogException(ex)
        Finally
            Database2.CloseConnection()
        End Try
    End Sub

End Class
