Imports 全能转盘抽奖

''' <summary>打印设置: a ticket prints on the default printer (CUPS's PDF printer here) after each win.</summary>
Public Class Form3PrintTests
    Implements IDisposable

    Private ReadOnly f As New Form3()

    Public Sub New()
        FreshDb()
        Sql("update qnbase set Q14='1', Q15='360' where Q0=1")
        Sql("insert into jiangxiang(Q1,Q2,Q4,Q5) values('Grand Prize',90,5,5)")
        ' Small fonts: Mono draws print text 100/72 larger than it measures, and a cut line would not read whole.
        Sql("update qnbase set Q14='0', Q15='Lucky Draw Day', Q16=?, Q29='0', Q36=? where Q0=3", "Black,DejaVu Sans,12,3,0,0,1,0,0,0", "Black,DejaVu Sans,12,3,0,0,0,0,0,0")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Close()
    End Sub

    Private Function Run(ByVal cmd As String, ByVal args As String) As String
        Dim p = Process.Start(New ProcessStartInfo(cmd, args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Run = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
    End Function

    ''' <summary>The print jobs CUPS holds ("all") or has finished ("completed"), by their names ("PDF-12").</summary>
    Private Function Jobs(ByVal which As String) As String()
        Return Run("lpstat", "-W " & which & " -o").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) l.Split(" "c)(0)).ToArray()
    End Function

    ''' <summary>Enter on the draw screen until the win is recorded; how many print jobs CUPS took meanwhile.</summary>
    Private Function Win() As Integer
        Dim before = Jobs("all")
        f.Show()
        Assert.Empty(Modal(Sub()
                               Fire(f, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                               Dim until = Now.AddSeconds(10)
                               While CLng(Sql("select count(*) from shuju").Rows(0)(0)) = 0 AndAlso Now < until
                                   Wait(10)
                               End While
                           End Sub))
        Assert.Equal(1L, Sql("select count(*) from shuju").Rows(0)(0))
        Return Jobs("all").Except(before).Count()
    End Function

    <Fact>
    Public Sub A_win_prints_one_ticket_with_the_prize_and_the_main_title()
        Sql("update qnbase set Q1='0' where Q0=3")
        Assert.Equal(1, Win())
        Dim until = Now.AddSeconds(60)
        While Jobs("all").Except(Jobs("completed")).Any() AndAlso Now < until
            Wait(200)
        End While
        Dim pdf = New DirectoryInfo(Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")).GetFiles("*.pdf").OrderBy(Function(x) x.LastWriteTime).Last()
        Dim text = Run("pdftotext", """" & pdf.FullName & """ -")
        Assert.Contains("Grand Prize", text)
        Assert.Contains("Lucky Draw Day", text)
    End Sub

    <Fact>
    Public Sub Without_the_tick_a_win_prints_nothing()
        Sql("update qnbase set Q1='1' where Q0=3")
        Assert.Equal(0, Win())
    End Sub
End Class
