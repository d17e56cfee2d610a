Imports System.Reflection
Imports 全能转盘抽奖

''' <summary>中奖提示框 (提示设置): shown after a stop, closed by its buttons or by itself; the next draw waits for it.</summary>
Public Class Form3PromptTests
    Implements IDisposable

    Private f As Form3

    Public Sub New()
        FreshDb()
        ' Q34='0' makes the prompt show after a stop. The last test sets Q34='1', and then TS1 is
        ' never made.
        Sql("update qnbase set Q14='1', Q15='360', Q34='0', Q93='0', Q76='0', Q82='0' where Q0=1")
        Sql("insert into jiangxiang(Q1,Q2,Q4,Q5) values('一等奖',90,10,10)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If f IsNot Nothing Then f.Close()
    End Sub

    Private Sub Key(ByVal k As Keys)
        Fire(f, "OnKeyDown", New KeyEventArgs(k))
    End Sub

    Private Function Turning() As Boolean
        ' QiDongZhuangTai is private. Its value is 1 while a spin runs, and OpenAndDraw waits for
        ' it to change.
        Return CInt(GetType(Form3).GetField("QiDongZhuangTai", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)) = 1
    End Function

    ''' <summary>Opens the draw screen, presses Enter and waits for the stop.</summary>
    Private Sub OpenAndDraw()
        f = New Form3()
        f.Show()
        Key(Keys.Enter)
        Dim until = Now.AddSeconds(10)
        While Turning() AndAlso Now < until
            Wait(10)
        End While
        Assert.False(Turning())
    End Sub

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub After_a_stop_the_box_shows_the_prize_and_holds_the_next_draw_until_its_button_closes_it(ByVal ok As Boolean)
        OpenAndDraw()
        Assert.True(f.TS1.Visible)
        Assert.Equal("一等奖", f.TSMC.Text)
        ' Enter pressed while TS1 is open starts no spin.
        Key(Keys.Enter)
        Assert.False(Turning())
        ' Either button, TSQD or TSGB, hides the box, and the next Enter then spins.
        Fire(If(ok, f.TSQD, f.TSGB), "OnClick", EventArgs.Empty)
        Assert.False(f.TS1.Visible)
        Key(Keys.Enter)
        Assert.True(Turning())
    End Sub

    <Fact>
    Public Sub It_closes_by_itself_after_the_stored_seconds()
        ' Q37='1' closes the box by itself one second after it shows. The 1.5-second wait leaves
        ' some margin.
        Sql("update qnbase set Q36='0', Q37='1' where Q0=1")
        OpenAndDraw()
        Assert.True(f.TS1.Visible)
        Wait(1500)
        Assert.False(f.TS1.Visible)
    End Sub

    <Fact>
    Public Sub Without_q34_no_box_shows()
        Sql("update qnbase set Q34='1' where Q0=1")
        OpenAndDraw()
        Assert.Equal(1L, Sql("select count(*) from shuju").Rows(0)(0))
        ' With Q34='1' the draw is still recorded, but the TS1 field stays Nothing.
        Assert.Null(f.TS1)
    End Sub
End Class
