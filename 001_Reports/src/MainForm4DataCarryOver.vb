' Saves pending changes of one of the form's data sets back to the database. The supplied command
' gets decoded SQL text and becomes the select command of the adapter at the 1-based Index, so
' Index 1 uses element 0 of both lists. A command builder attached to that adapter produces the
' write commands that Update uses. Because cmdDel is ByRef, the caller's command keeps the new
' CommandText.
Partial Public Class MainForm4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 選択行を削除
    ''' </summary>
    ''' <param name="cmdDel"></param>
    ''' <param name="Index"></param>
    ''' <remarks></remarks>
    Private Sub UpdateDataset(ByRef cmdDel As OleDb.OleDbCommand, ByVal Index As Integer)
        Dim CB As OleDb.OleDbCommandBuilder
        Dim sql As String = ""

        sql = StringDecoder.Decode("<sql>
    name: deleteColumn
    type: sql
    <value/>
</sql>")

        '選択行を削除
        '---------------------------------
        cmdDel.CommandText = sql
        Dim da As OleDb.OleDbDataAdapter = Me._dataAdapters(Index - 1)
        Dim ds As DataSet = Me._dataSets(Index - 1)
        da.SelectCommand = cmdDel
        CB = New OleDb.OleDbCommandBuilder(da)
        da.Update(ds)
        '---------------------------------
    End Sub

End Class
