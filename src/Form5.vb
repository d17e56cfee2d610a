' Lists the records of the shuju table in a Jet database, lets the user search, delete by a Q3
' date range or delete everything, and exports the grid to CSV, or to Excel by automation. On load
' the bound dataset is filled and the range defaults are set. LieBiao binds the grid to a new
' table holding only the range, which replaces the designer-bound source. TianChong refreshes the
' bound dataset while keeping whichever source the grid shows. Each database action opens and
' closes its own connection from DB_CnStr.
Imports System.Text
Imports System.IO
Public Class Form5

    Private Sub Form5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TianChong()
        ' The default range runs from three months back to one day ahead, keeping the time of day,
        ' so records stamped today fall inside: loaded at 14:00, it spans three months ago at
        ' 14:00 to tomorrow at 14:00.
        D3a.Value = DateAdd(DateInterval.Month, -3, Now)
        D3b.Value = DateAdd(DateInterval.Day, 1, Now)

    End Sub

    Private Sub B2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B2.Click
        Dim SqlStr As String
        Dim Cmd As OleDb.OleDbCommand
        Dim Cn As New OleDb.OleDbConnection

        Cn.ConnectionString = DB_CnStr()
        Cn.Open()
        ' BETWEEN includes both ends, and OLE DB binds each ? by position, not by the parameter
        ' name, so the lower bound must be added first.
        SqlStr = "delete * from shuju where Q3  between ?  and  ?"
        Cmd = New OleDb.OleDbCommand(SqlStr, Cn)
        ' Formatting and parsing back drops any fraction of a second from the picker value.
        Cmd.Parameters.Add("@d3a", OleDb.OleDbType.Date).Value = CDate(Format(D3a.Value, "yyyy-MM-dd HH:mm:ss"))
        Cmd.Parameters.Add("@d3b", OleDb.OleDbType.Date).Value = CDate(Format(D3b.Value, "yyyy-MM-dd HH:mm:ss"))
        Cmd.ExecuteNonQuery()
        Cn.Close()
        Cn = Nothing
        TianChong()
        ' A search result shown before the deletion is searched again, so the deleted records leave it.
        If DataGridView1.DataSource IsNot ShujuBindingSource AndAlso DataGridView1.DataSource IsNot Nothing Then LieBiao()
        MsgBox("数据已清空")

    End Sub
    ' Mono's grid takes no rows from a Fill while it is bound (it starts a new row instead): fill it unbound,
    ' then show again what it showed.
    Sub TianChong()
        Dim shown As Object = DataGridView1.DataSource
        DataGridView1.DataSource = Nothing
        Me.ShujuTableAdapter.Fill(Me.DbDataSet.shuju)
        DataGridView1.DataSource = shown
    End Sub
    Public Function DB_CnStr() As String
        ' The database path is built from the folder the program starts in.
        Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "./images/sys/db.mdb" & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
    End Function

    Function daochu(ByVal x As DataGridView) As Boolean
        If x.Rows.Count <= 0 Then
            MessageBox.Show("没有记录可以导出", "没有可以导出的项目", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        Dim xRow, xCol As Integer

        Dim xCc As Object
        ' Excel is driven late-bound; headers go into row 1, and all the data is written in one
        ' assignment from A2.
        xCc = CreateObject("Excel.Application")
        Dim objWk As Object = xCc.workbooks.add()
        xRow = 0 : xCol = 0
        For i As Integer = 1 To x.Columns.Count
            objWk.worksheets(1).cells(1, i) = x.Columns(i - 1).HeaderCell.Value
        Next i
        ' Upper bounds are count minus one, so the zero-based array holds exactly rows by columns.
        Dim MyArray(x.Rows.Count() - 1, x.Columns.Count() - 1)
        For xRow = 1 To x.Rows.Count
            For xCol = 1 To x.Columns.Count
                ' Guid values are turned into text before they go into the array; any other value
                ' is passed as it is.
                If x.Item(xCol - 1, xRow - 1).Value.GetType().ToString() <> "System.Guid" Then
                    MyArray(xRow - 1, xCol - 1) = x.Item(xCol - 1, xRow - 1).Value
                Else
                    MyArray(xRow - 1, xCol - 1) = x.Item(xCol - 1, xRow - 1).Value.ToString()
                End If
            Next
        Next
        objWk.worksheets(1).range("A2").Resize(x.Rows.Count(), x.Columns.Count()).Value = MyArray
        objWk.worksheets(1).Cells.EntireColumn.AutoFit()
        ' Excel is left open and visible with the new workbook; only the references are dropped.
        xCc.visible = True
        objWk = Nothing : xCc = Nothing
        Return True
    End Function
    Function daochuCsv(ByVal x As DataGridView) As Boolean
        SaveFileDialog1.Filter = " 电子表格Excel files(*.csv)|*.csv"
        SaveFileDialog1.FilterIndex = 2
        SaveFileDialog1.RestoreDirectory = True
        ' The name is the prefix followed by the 14 digits of yyyyMMddHHmmss, with every separator
        ' removed.
        SaveFileDialog1.FileName = "抽奖数据" & Replace(Replace(Replace(Replace(Replace(Format(Now, "yyyy-MM-dd HH:mm:ss"), "/", ""), "\", ""), ":", ""), "-", ""), " ", "") & ".csv"
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' The grid's new row, always the last, is no record.
            If x.Rows.Count <= 0 OrElse x.Rows(0).IsNewRow Then
                MessageBox.Show("没有记录可以导出", "没有可以导出的项目", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            Dim xC As String = ""
            Dim xRow, xCol As Integer


            xRow = 0 : xCol = 0
            For i As Integer = 1 To x.Columns.Count
                ' Every field, headers included, is followed by a comma, so each line ends in one;
                ' headers are not quoted.
                xC = xC & x.Columns(i - 1).HeaderCell.Value & ","
            Next i
            xC = xC & vbCrLf
            For xRow = 1 To x.Rows.Count
                ' Rows after the new row are never reached.
                If x.Rows(xRow - 1).IsNewRow Then Exit For
                For xCol = 1 To x.Columns.Count

                    Try
                        ' In the seventh column (index 6), a non-empty value gets a leading
                        ' apostrophe before quoting, and an empty one is written as it is.
                        If xCol - 1 = 6 Then
                            If x.Item(xCol - 1, xRow - 1).Value.ToString() = "" Then
                                xC = xC & x.Item(xCol - 1, xRow - 1).Value.ToString() & ","
                            Else
                                xC = xC & CsvZhi("'" & x.Item(xCol - 1, xRow - 1).Value.ToString()) & ","
                            End If
                        Else
                            xC = xC & CsvZhi(x.Item(xCol - 1, xRow - 1).Value.ToString()) & ","
                        End If
                    Catch ex As Exception
                        xC = xC & ","
                    End Try

                Next
                xC = xC & vbCrLf
            Next
            ' Encoding.UTF8 writes a byte order mark first; False overwrites an existing file.
            Dim objWriter As New StreamWriter(SaveFileDialog1.FileName, False, System.Text.Encoding.UTF8)
            objWriter.Write(xC)
            objWriter.Close()
            objWriter.Dispose()
            MsgBox("恭喜，成功导出！")
        End If


        ' A cancelled dialog also returns True; B1_Click ignores the result.
        Return True


    End Function

    ' A value with a comma, a quote or a line break goes in quotes, its quotes doubled, so it stays one field.
    Function CsvZhi(ByVal s As String) As String
        ' Example: He said "hi", ok becomes "He said ""hi"", ok" between outer quotes.
        If s.IndexOfAny({","c, """"c, ChrW(13), ChrW(10)}) < 0 Then Return s
        Return """" & s.Replace("""", """""") & """"
    End Function

    Private Sub B1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B1.Click


        Try
            ' Any exception while building or writing the file, such as a locked target, ends in
            ' the one error message.
            daochuCsv(DataGridView1)

        Catch ex As Exception
            MsgBox("导出错误，请联系官网解决。www.wheel-app.example")

        End Try

    End Sub
    Public Sub LieBiao()
        Dim Cn As OleDb.OleDbConnection
        Dim da As OleDb.OleDbDataAdapter
        Dim ds As New DataSet
        Dim cmd As OleDb.OleDbCommand

        Cn = New OleDb.OleDbConnection
        Cn.ConnectionString = DB_CnStr()
        Cn.Open()

        cmd = New OleDb.OleDbCommand
        cmd.Connection = Cn
        ' Rows come ordered by Q0 ascending.
        cmd.CommandText = "Select * From shuju where Q3 between ?  and  ? order by Q0 asc"
        cmd.Parameters.Add("@d3a", OleDb.OleDbType.Date).Value = CDate(Format(D3a.Value, "yyyy-MM-dd HH:mm:ss"))
        cmd.Parameters.Add("@d3b", OleDb.OleDbType.Date).Value = CDate(Format(D3b.Value, "yyyy-MM-dd HH:mm:ss"))
        da = New OleDb.OleDbDataAdapter(cmd)
        da.Fill(ds, "shuju")
        ' The grid now shows this detached table, not ShujuBindingSource; B2_Click tests for
        ' exactly that to search again.
        DataGridView1.DataSource = ds.Tables(0)
        Cn.Close()
        Cn = Nothing
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        LieBiao()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim SqlStr As String
        Dim Cmd As OleDb.OleDbCommand
        Dim Cn As New OleDb.OleDbConnection

        Cn.ConnectionString = DB_CnStr()
        Cn.Open()
        SqlStr = "delete * from shuju"
        Cmd = New OleDb.OleDbCommand(SqlStr, Cn)
        Cmd.ExecuteNonQuery()

        ' After the full delete, the Q0 counter restarts with seed 1 and step 1, so the next
        ' record gets Q0 = 1.
        SqlStr = "Alter TABLE shuju Alter COLUMN q0 COUNTER (1, 1)"
        Cmd = New OleDb.OleDbCommand(SqlStr, Cn)
        Cmd.ExecuteNonQuery()

        Cn.Close()
        Cn = Nothing
        Me.ShujuTableAdapter.Fill(Me.DbDataSet.shuju)
        ' The grid is left with no source and stays empty until a search or another fill rebinds
        ' it.
        DataGridView1.DataSource = Nothing
        MsgBox("数据已清空")

    End Sub


End Class
