Imports System.Drawing
Imports System.Reflection
Imports 全能转盘抽奖

''' <summary>抽奖界面: spin and stop on the chosen prize, record, trial, quick keys, manual stop, Esc.</summary>
Public Class Form3Tests
    Implements IDisposable

    Private f As Form3

    Public Sub New()
        FreshDb()
        ' One turn at 36 degrees a step: a spin takes a few ticks.
        Sql("update qnbase set Q14='1', Q15='360' where Q0=1")
        ' 三等奖 has none left until a test stocks it; 四等奖 would nearly always be drawn, were it not the trial.
        For Each p In {({"一等奖", 90, 1000, "a"}), ({"二等奖", 180, 1000, "b"}), ({"三等奖", 270, 0, "c"}), ({"四等奖", 45, 100000, "d"})}
            ' p(2) fills both Q4 and Q5, so each prize starts with equal counts. p(3) becomes the
            ' quick key Q7, and every prize shares sound\zhong.wav.
            Sql("insert into jiangxiang(Q1,Q2,Q3,Q4,Q5,Q7) values(?,?,'sound\zhong.wav',?,?,?)", p(0), p(1), p(2), p(2), p(3))
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If f IsNot Nothing Then f.Close()
    End Sub

    Private Sub Open()
        f = New Form3()
        f.Show()
    End Sub

    Private Sub Key(ByVal k As Keys)
        Fire(f, "OnKeyDown", New KeyEventArgs(k))
    End Sub

    Private Sub Press(ByVal c As Char)
        Fire(f, "OnKeyPress", New KeyPressEventArgs(c))
    End Sub

    Private Sub Click(ByVal c As Control)
        Fire(c, "OnClick", EventArgs.Empty)
    End Sub

    Private Function Field(ByVal name As String) As Object
        Return GetType(Form3).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function

    Private Function Sound() As String
        ' SoundLocation shows which sound the private player loaded last.
        Return CType(Field("SoundPlayer"), Media.SoundPlayer).SoundLocation
    End Function

    Private Function Turning() As Boolean
        Return CInt(Field("QiDongZhuangTai")) = 1
    End Function

    ''' <summary>Enter, then waits for the stop; the prize of the last record.</summary>
    Private Function Draw() As String
        Key(Keys.Enter)
        Dim until = Now.AddSeconds(10)
        While Turning() AndAlso Now < until
            Wait(10)
        End While
        Assert.False(Turning())
        ' Ordering by Q0 descending puts the newest record first, so row 0 holds the prize this
        ' draw won.
        Return Sql("select Q1 from shuju order by Q0 desc").Rows(0)(0).ToString()
    End Function

    <Theory>
    <InlineData("1", -1)>
    <InlineData("0", 1)>
    Public Sub The_draw_button_spins_stops_on_the_prize_angle_and_records_the_draw(ByVal q107 As String, ByVal sense As Integer)
        ' A wheel and a pointer with a red mark at the top; the turning one is drawn at the prize's angle.
        Dim mark As New Bitmap(100, 100)
        Using g = Graphics.FromImage(mark)
            ' The 100 by 100 picture has a red bar at its top centre and is used as both the wheel
            ' (Q3) and the pointer (Q8).
            g.FillRectangle(Brushes.Red, 45, 0, 10, 20)
        End Using
        mark.Save(Path.Combine(Application.StartupPath, "images/mark.png"))
        ' Q107='1' makes the wheel ZP1 turn, and Q107='0' makes the pointer ZZ1 turn. The
        ' parameter sense gives the direction each one turns in the pixel check.
        Sql("update qnbase set Q3='images/mark.png', Q8='images/mark.png', Q107=?, Q57='0', Q17='sound/roll.wav' where Q0=1", q107)
        Open()
        Click(f.AN1)
        Assert.True(Turning())
        Assert.EndsWith("sound/roll.wav", Sound())
        Click(f.AN1)
        Draw()
        Assert.Equal(1L, Sql("select count(*) from shuju").Rows(0)(0))
        Dim row = Sql("select jiangxiang.Q2, jiangxiang.Q4, jiangxiang.Q5, shuju.Q3 from jiangxiang, shuju where jiangxiang.Q1=shuju.Q1").Rows(0)
        ' In this mode a win takes one from both Q4 and Q5, so the winning prize's 1000 becomes
        ' 999 in each.
        Assert.Equal(999L, CLng(row(1)))
        Assert.Equal(999L, CLng(row(2)))
        Assert.InRange(CDate(row(3)), Now.AddSeconds(-10), Now)
        Dim angle = CDbl(row(0))
        ' The private SJiaoDu holds the stop angle, which must equal the prize's Q2.
        Assert.Equal(angle, CDbl(Field("SJiaoDu")))
        Dim pic = CType(If(q107 = "1", f.ZP1, f.ZZ1).Image, Bitmap)
        Dim a = sense * angle * Math.PI / 180
        ' The check point lies 40 pixels from (71, 71) along the angle. For a prize at 90 degrees,
        ' a = π/2 gives (111, 71) with sense 1 and (31, 71) with sense -1. The old top point (71,
        ' 31) must now be transparent.
        Assert.Equal(Color.Red.ToArgb(), pic.GetPixel(71 + CInt(40 * Math.Sin(a)), 71 - CInt(40 * Math.Cos(a))).ToArgb())
        Assert.Equal(0, pic.GetPixel(71, 31).A)
        ' After the stop, the prize's own sound replaces the roll sound.
        Assert.EndsWith("sound\zhong.wav", Sound())
    End Sub

    <Fact>
    Public Sub Opening_lays_out_the_stored_settings()
        Sql("update qnbase set Q13='0', Q20='幸运大转盘', Q127='0', Q128='1', Q4='200', Q5='200', Q6='50', Q7='60', " &
            "Q57='0', Q59='120', Q60='40', Q61='500', Q62='30', Q108='sound/start.wav' where Q0=1")
        Open()
        ' The form fills the primary screen. ZP1 lands at x = Q7 (60) and y = Q6 (50) with size Q4
        ' by Q5. AN1 lands at x = Q62 (30) and y = Q61 (500), with width Q59 (120) and height Q60
        ' (40).
        Assert.Equal(Screen.PrimaryScreen.Bounds, f.Bounds)
        Assert.Equal({"幸运大转盘", "True", "False"}, {f.BT1.Text, f.BT1.Visible.ToString(), f.BT2.Visible.ToString()})
        Assert.Equal(New Rectangle(60, 50, 200, 200), f.ZP1.Bounds)
        Assert.Equal(New Rectangle(30, 500, 120, 40), f.AN1.Bounds)
        Assert.EndsWith("sound/start.wav", Sound())
    End Sub

    <Fact>
    Public Sub By_probability_the_counts_weigh_and_stay()
        ' Only 三等奖 has a count (Q4 = 1), so it is the only possible win. In this mode its Q4 is
        ' not reduced after the draw.
        Sql("update qnbase set Q16='按概率出奖' where Q0=1")
        Sql("update jiangxiang set Q4=0, Q5=0")
        Sql("update jiangxiang set Q4=1 where Q1='三等奖'")
        Open()
        Assert.Equal("三等奖", Draw())
        Assert.Equal(1L, Sql("select Q4 from jiangxiang where Q1='三等奖'").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub In_the_trial_only_the_first_three_prizes_win_and_quick_keys_fix_the_next_one()
        Open()
        Dim won As New List(Of String)
        For i = 1 To 8
            ' d is 四等奖's quick key, yet in the trial it never wins. Once 三等奖 is stocked, c fixes
            ' the next draw to it, and its Q5 drops from 1 to 0.
            Press("d"c)
            won.Add(Draw())
        Next
        Assert.DoesNotContain("四等奖", won)
        Sql("update jiangxiang set Q4=1, Q5=1 where Q1='三等奖'")
        Press("c"c)
        Assert.Equal("三等奖", Draw())
        Assert.Equal(0L, Sql("select Q5 from jiangxiang where Q1='三等奖'").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub With_no_prize_left_to_draw_a_message_shows_and_nothing_turns()
        ' Only 四等奖 keeps any stock, and the trial never draws it, so Enter finds nothing it can
        ' draw.
        Sql("update jiangxiang set Q5=0 where Q1<>'四等奖'")
        Open()
        Assert.Equal({"没有可以抽取的奖项了！"}, Modal(Sub() Key(Keys.Enter)))
        Assert.False(Turning())
        Assert.Equal(0L, Sql("select count(*) from shuju").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub Manual_stop_turns_until_the_second_Enter()
        ' With Q106='0' the wheel keeps turning and no record is written; Draw's Enter is the
        ' second press that stops it.
        Sql("update qnbase set Q106='0' where Q0=1")
        Open()
        Key(Keys.Enter)
        Wait(500)
        Assert.True(Turning())
        Assert.Equal(0L, Sql("select count(*) from shuju").Rows(0)(0))
        Draw()
        Assert.Equal(1L, Sql("select count(*) from shuju").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub Esc_closes_the_screen()
        Open()
        Key(Keys.Escape)
        Assert.True(f.IsDisposed)
    End Sub
End Class
