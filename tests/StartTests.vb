Imports 全能转盘抽奖

''' <summary>The draw screen as the main window opens it: 启动抽奖 and the auto start.</summary>
Public Class StartTests
    Implements IDisposable

    ''' <summary>
    ''' Each test starts from a fresh database with the row 1 settings changed and four prizes
    ''' inserted; the trial test later expects the fourth never to be drawn.
    ''' </summary>
    Public Sub New()
        FreshDb()
        Sql("update qnbase set Q14='1', Q15='360' where Q0=1")
        For Each p In {"一等奖", "二等奖", "三等奖", "四等奖"}
            Sql("insert into jiangxiang(Q1,Q2,Q4,Q5) values(?,90,5,5)", p)
        Next
    End Sub

    ''' <summary>
    ''' Closes every open window so one test's forms do not carry into the next; ToList copies the
    ''' list first because closing a form changes OpenForms.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each o In Application.OpenForms.Cast(Of Form).ToList()
            o.Close()
        Next
    End Sub

    ''' <summary>
    ''' Pumps events in 50 ms steps until a Form3 is open, or returns Nothing once the time is up;
    ''' with 0 seconds it still checks once after a single 50 ms wait.
    ''' </summary>
    Private Shared Function DrawScreen(ByVal seconds As Integer) As Form3
        Dim until = Now.AddSeconds(seconds)
        Do
            Wait(50)
            Dim f = Application.OpenForms.OfType(Of Form3)().FirstOrDefault()
            If f IsNot Nothing OrElse Now > until Then Return f
        Loop
    End Function

    <Fact>
    Public Sub The_draw_button_opens_the_draw_screen_that_draws_among_the_first_three_in_the_trial()
        Dim main = 全能转盘抽奖.My.MyProject.Forms.Form1
        main.Show()
        Fire(main.Pb, "OnClick", EventArgs.Empty)
        Dim f = DrawScreen(0)
        Assert.NotNull(f)
        ' After each Enter it waits up to 10 s for shuju to hold at least i rows, so each draw is
        ' recorded before the next key.
        For i = 1 To 6
            Fire(f, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            Dim until = Now.AddSeconds(10)
            While Sql("select count(*) from shuju").Rows(0)(0) < i AndAlso Now < until
                Wait(20)
            End While
        Next
        Assert.Equal(0L, Sql("select count(*) from shuju where Q1='四等奖'").Rows(0)(0))
        Assert.Equal(6L, Sql("select count(*) from shuju").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub With_auto_start_stored_the_draw_screen_opens_by_itself()
        ' This setting is stored before Form1 is shown, and DrawScreen gives Form3 up to 5 s to
        ' open without any click.
        Sql("update qnbase set Q22='0' where Q0=1")
        全能转盘抽奖.My.MyProject.Forms.Form1.Show()
        Assert.NotNull(DrawScreen(5))
    End Sub
End Class
