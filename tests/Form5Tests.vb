Imports 全能转盘抽奖

''' <summary>抽奖数据报表: list, search, delete and export the draw records.</summary>
Public Class Form5Tests
    Implements IDisposable

    Private ReadOnly f As Form5

    Public Sub New()
        FreshDb()
        ' The records are dated a day, five months and two hours ago. The first one carries a
        ' comma in Q2 and an 18-digit ID, for the CSV checks.
        Sql("insert into shuju(Q1,Q2,Q3,Q4,Q6) values('一等奖','左,右',?,'张三','110101199001011234')", Format(Now.AddDays(-1), "yyyy-MM-dd HH:mm:ss"))
        Sql("insert into shuju(Q1,Q3,Q4,Q6) values('二等奖',?,'李四','')", Format(Now.AddMonths(-5), "yyyy-MM-dd HH:mm:ss"))
        Sql("insert into shuju(Q1,Q3,Q4,Q6) values('三等奖',?,'王五','')", Format(Now.AddHours(-2), "yyyy-MM-dd HH:mm:ss"))
        f = New Form5()
        f.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Close()
    End Sub

    ' The prizes of the rows the grid shows, its new row left out.
    Private Function Prizes() As String()
        ' Cell 1 is the prize column. Cell 0 holds 序号, as the export header shows.
        Return f.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(1).Value)).ToArray()
    End Function

    <Fact>
    Public Sub Opening_lists_all_records_in_order()
        Assert.Equal({"一等奖", "二等奖", "三等奖"}, Prizes())
    End Sub

    <Fact>
    Public Sub Search_lists_the_records_between_the_dates()
        ' The search uses the range the form opens with, which keeps the two recent records and
        ' leaves out the five-month-old one.
        f.Button1.PerformClick()
        Assert.Equal({"一等奖", "三等奖"}, Prizes())
    End Sub

    <Fact>
    Public Sub Clearing_the_range_deletes_only_the_records_in_it()
        ' B2 deletes the records in that range from the database and from the grid, leaving only
        ' 二等奖.
        Dim shown = Modal(Sub() f.B2.PerformClick())
        Assert.Equal({"数据已清空"}, shown)
        Assert.Equal({"二等奖"}, Sql("select Q1 from shuju").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())
        Assert.Equal({"二等奖"}, Prizes())
    End Sub

    <Fact>
    Public Sub Clearing_the_range_after_a_search_leaves_the_search_result_without_them()
        f.Button1.PerformClick()
        Modal(Sub() f.B2.PerformClick())
        ' After the search the grid held only the two in-range records, so deleting them leaves it
        ' empty.
        Assert.Empty(Prizes())
    End Sub

    <Fact>
    Public Sub Clearing_all_empties_the_records_and_numbering_starts_again()
        ' Button2 empties shuju and unbinds the grid. The next insert gets Q0 = 1, which shows the
        ' numbering restarted.
        Assert.Equal({"数据已清空"}, Modal(Sub() f.Button2.PerformClick()))
        Assert.Null(f.DataGridView1.DataSource)
        Assert.Empty(f.DbDataSet.shuju.Rows)
        Sql("insert into shuju(Q1) values('新')")
        Assert.Equal(1L, Sql("select Q0 from shuju").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub Export_writes_the_shown_grid_as_csv()
        Dim target = Path.Combine(Path.GetTempPath(), "export" & Guid.NewGuid().ToString("N") & ".csv")
        f.Button1.PerformClick()
        Dim shown = Modal(Sub() f.B1.PerformClick(),
                          Sub(dialog)
                              ' The Save As dialog gets the target typed into its file-name combo,
                              ' the one whose text already ends in .csv. Any other window is
                              ' closed and its text returned.
                              If dialog.Text = "Save As" Then
                                  All(dialog).OfType(Of ComboBox).First(Function(c) c.Text.EndsWith(".csv")).Text = target
                                  All(dialog).OfType(Of Button).First(Function(b) b.Text.Contains("Save")).PerformClick()
                              Else
                                  dialog.Close()
                              End If
                          End Sub)
        Assert.Contains("恭喜，成功导出！", shown)
        Dim bytes = File.ReadAllBytes(target)
        ' The file must begin with the UTF-8 byte-order mark EF BB BF.
        Assert.Equal({&HEF, &HBB, &HBF}, bytes.Take(3).Select(Function(b) CInt(b)).ToArray())
        Dim lines = File.ReadAllText(target).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.StartsWith("序号,奖项,备注,时间,姓名,手机号,身份证号,", lines(0))
        ' The ID gets a leading apostrophe, and the value holding a comma is quoted. The header
        ' plus the two searched rows makes three lines.
        Assert.Contains(",'110101199001011234,", lines(1))
        Assert.Contains(",""左,右"",", lines(1))
        Assert.Equal({"一等奖", "三等奖"}, lines.Skip(1).Take(2).Select(Function(l) l.Split(","c)(1)).ToArray())
        Assert.Equal(3, lines.Length)
    End Sub
End Class
