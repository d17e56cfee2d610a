Imports 全能转盘抽奖

''' <summary>互动设置: the draw screen asks for the participant's details before a draw.</summary>
Public Class Form3InputTests
    Implements IDisposable

    ''' <summary>
    ''' This field is set only by Open, so Dispose closes a form only if the test opened one.
    ''' </summary>
    Private f As Form3

    Public Sub New()
        FreshDb()
        ' Q32 supplies the input title that CYBT shows. The seeded shuju row is the earlier
        ' participant 李四, whose phone, ID number and 其他 value the repeat checks compare against.
        Sql("update qnbase set Q14='1', Q15='3600', Q27='0', Q32='请登记', Q45='0', Q72='0' where Q0=1")
        Sql("insert into jiangxiang(Q1,Q2,Q4,Q5) values('一等奖',90,10,10)")
        Sql("insert into shuju(Q1,Q4,Q5,Q6,Q7) values('二等奖','李四','13900139000','110101199001011234','旧')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If f IsNot Nothing Then f.Close()
    End Sub

    ' Opens the draw screen (it reads the settings as it opens) and presses Enter: the input area shows.
    Private Sub Open()
        f = New Form3()
        f.Show()
        ' The first Enter shows CY0 instead of spinning, so the count stays at the one seeded
        ' record.
        Assert.Equal(1, Draw())
        Assert.True(f.CY0.Visible)
    End Sub

    Private Sub Key(ByVal k As Keys)
        Fire(f, "OnKeyDown", New KeyEventArgs(k))
    End Sub

    ' Presses Enter and waits until the spin has written its record (or a while has passed).
    Private Function Draw() As Integer
        Dim before = Records()
        Key(Keys.Enter)
        Dim until = Now.AddSeconds(5)
        ' The wait ends on the first of three events: a new record, the input area showing, or
        ' five seconds passing. This lets Draw return promptly when Enter only brings up CY0.
        While Records() = before AndAlso Not f.CY0.Visible AndAlso Now < until
            Wait(50)
        End While
        Return Records()
    End Function

    Private Function Records() As Integer
        ' count(*) comes back as a database number and is converted to Integer on return.
        Return Sql("select count(*) from shuju").Rows(0)(0)
    End Function

    ' Fills 姓名, 手机, 身份证号, 其他 and presses OK; returns the messages shown.
    Private Function Submit(ParamArray values() As String) As List(Of String)
        For i = 0 To 3
            ' Boxes SR1 to SR4 in CY0 are filled in order: 姓名, 手机, 身份证号, 其他. values must hold at
            ' least four items.
            f.CY0.Controls("SR" & (i + 1)).Text = values(i)
        Next
        Return Modal(Sub() f.CYQD.PerformClick())
    End Function

    <Fact>
    Public Sub Accepted_participant_draws_with_their_values()
        Open()
        Assert.Equal("请登记", f.CYBT.Text)
        ' Skip(1) leaves out CY0's first label, so only the four field labels are compared.
        Assert.Equal({"姓名", "手机", "身份证号", "其他"}, f.CY0.Controls.OfType(Of Label).Skip(1).Select(Function(l) l.Text).ToArray())
        Assert.Empty(Submit("张三", "13800138000", "11010119900101123X", "VIP"))
        Assert.False(f.CY0.Visible)
        ' Once the entry is accepted, the next Enter spins and writes record 2 with the entered
        ' values.
        Assert.Equal(2, Draw())
        Dim r = Sql("select Q1,Q4,Q5,Q6,Q7 from shuju where Q0=2").Rows(0)
        Assert.Equal({"一等奖", "张三", "13800138000", "11010119900101123X", "VIP"}, r.ItemArray.Select(Function(v) CStr(v)).ToArray())
    End Sub

    <Fact>
    Public Sub Refused_entries_say_why()
        Open()
        ' Each call breaks one rule and gets one message. The rules are: an empty 其他, a ten-digit
        ' phone, an 18-character ID ending in Y, and a name, phone, ID or 其他 value already in
        ' shuju. The 15-digit ID passes the length check.
        Assert.Equal({"请输入其他！"}, Submit("张三", "13800138000", "110101900101123", ""))
        Assert.Equal({"手机必须是11位数字！"}, Submit("张三", "1380013800", "110101900101123", "新"))
        Assert.Equal({"身份证号必须是15位或18位！"}, Submit("张三", "13800138000", "11010119900101123Y", "新"))
        Assert.Equal({"姓名已经参加过抽奖了！"}, Submit("李四", "13800138000", "110101900101123", "新"))
        Assert.Equal({"手机已经参加过抽奖了！"}, Submit("张三", "13900139000", "110101900101123", "新"))
        Assert.Equal({"身份证号已经参加过抽奖了！"}, Submit("张三", "13800138000", "110101199001011234", "新"))
        Assert.Equal({"其他已经参加过抽奖了！"}, Submit("张三", "13800138000", "110101900101123", "旧"))
        Assert.True(f.CY0.Visible)
        f.CYGB.PerformClick()
        Assert.False(f.CY0.Visible)
        ' Refused entries draw nothing, so only the seeded record remains.
        Assert.Equal(1, Records())
    End Sub

    <Fact>
    Public Sub A_name_differing_only_in_case_is_a_repeat()
        ' The stored name is lowercased so that it differs from ZhangSan only in letter case.
        Sql("update shuju set Q4='zhangsan'")
        Open()
        Assert.Equal({"姓名已经参加过抽奖了！"}, Submit("ZhangSan", "13800138000", "110101900101123", "新"))
    End Sub

    <Fact>
    Public Sub Esc_in_a_box_leaves_the_screen_and_Enter_stays_in_the_box()
        Open()
        Dim box = f.CY0.Controls("SR1")
        box.Text = "张三"
        ' Enter inside a box neither clears the box nor acts on the form, but Escape inside a box
        ' still closes the whole screen.
        Fire(box, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.Equal("张三", box.Text)
        Fire(box, "OnKeyDown", New KeyEventArgs(Keys.Escape))
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub Repeats_are_allowed_where_ticked_and_the_draws_run_out()
        ' These settings let 李四 enter again and give two draws, shown in CYSY. Once the counter
        ' reaches 0, Enter brings CY0 back instead of drawing, so the record count stays at 3.
        Sql("update qnbase set Q33='2', Q63='0', Q105='0', Q30='0', Q31='0', Q104='0' where Q0=1")
        Open()
        Assert.Empty(Submit("李四", "13900139000", "110101199001011234", "旧"))
        Assert.Equal("剩余抽奖次数：2", f.CYSY.Text)
        Assert.Equal(2, Draw())
        Assert.Equal("剩余抽奖次数：1", f.CYSY.Text)
        Assert.Equal(3, Draw())
        Assert.Equal("剩余抽奖次数：0", f.CYSY.Text)
        Assert.Equal(3, Draw())
        Assert.True(f.CY0.Visible)
    End Sub
End Class
