Imports 全能转盘抽奖

''' <summary>主界面: trial start, registration, logins, password change, window and links.</summary>
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly f As Form1

    ''' <summary>
    ''' xUnit builds a new instance for each Fact, so every test calls FreshDb and gets its own
    ''' Form1.
    ''' </summary>
    Public Sub New()
        FreshDb()
        f = New Form1()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Copied to a list first, because closing a form changes OpenForms while it is being
        ' enumerated.
        For Each o In Application.OpenForms.Cast(Of Form).ToList()
            o.Close()
        Next
    End Sub

    Private Shared Sub Click(ByVal c As Control)
        ' Goes through OnClick because labels and picture boxes have no PerformClick.
        Fire(c, "OnClick", EventArgs.Empty)
    End Sub

    Private Shared Function Opened(Of T As Form)() As T
        ' Gives Nothing when no such form is open and throws if two are, so each check also
        ' implies a single instance.
        Return Application.OpenForms.OfType(Of T)().SingleOrDefault()
    End Function

    <Fact>
    Public Sub Opens_in_the_trial_with_the_machine_code()
        f.Show()
        Assert.EndsWith("-试用版", f.Label8.Text)
        Assert.Equal("您正在使用的是全能转盘抽奖试用版。试用版有限制，只能在前3个奖项中抽取。", f.Label10.Text)
        ' The machine code shown is 17 characters long.
        Assert.Equal(17, f.TKey.Text.Length)
    End Sub

    <Fact>
    Public Sub Without_the_database_it_tells_the_user_and_closes()
        File.Delete(DbPath)
        Dim shown = Modal(Sub() f.Show())
        Assert.StartsWith("请注意：软件必须在软件文件夹内运行", shown.Single())
        ' The form stays hidden after the message.
        Assert.False(f.Visible)
    End Sub

    <Fact>
    Public Sub A_wrong_serial_is_refused_and_the_trial_stays()
        f.Show()
        f.Button3.PerformClick()
        Assert.True(f.Panel2.Visible)
        f.TCDKey.Text = "12-34-56-78-9A-BC"
        Dim shown = Modal(Sub() f.BKey.PerformClick())
        Assert.StartsWith("您输入的序列号有误", shown.Single())
        Assert.NotNull(f.P1.Image)
        Assert.EndsWith("-试用版", f.Label8.Text)
        ' A refused serial leaves the registration field Q19 empty.
        Assert.Equal("", Setting("Q19"))
    End Sub

    <Fact>
    Public Sub The_fifth_navigation_click_in_the_trial_opens_the_registration()
        f.Show()
        For i = 1 To 4
            Click(f.Lc)
        Next
        ' Four clicks are not enough; the fifth click, on a different control, opens the
        ' registration, so the count spans navigation controls.
        Assert.False(f.Panel2.Visible)
        Click(f.Pc)
        Assert.True(f.Panel2.Visible)
        Assert.False(f.Button3.Visible)
    End Sub

    <Fact>
    Public Sub Settings_login_opens_the_settings()
        f.Show()
        Click(f.Pa)
        Dim login = Opened(Of Form4)()
        Assert.Equal("登录抽奖设置", login.LTit.Text)
        ' The fresh password is empty, so an empty box logs in.
        login.B1.PerformClick()
        Assert.NotNull(Opened(Of Form2)())
        Assert.True(login.IsDisposed)
    End Sub

    <Fact>
    Public Sub Records_login_refuses_a_wrong_password_and_opens_the_records()
        Sql("update qnbase set Q18='abc' where Q0=1")
        f.Show()
        Click(f.Ld)
        Dim login = Opened(Of Form4)()
        Assert.Equal("登录查看抽奖数据", login.LTit.Text)
        login.T1.Text = "x"
        ' The refusal shows exactly one message and opens nothing.
        Assert.Equal({"密码错误，请重新输入！"}, Modal(Sub() login.B1.PerformClick()))
        Assert.Null(Opened(Of Form5)())
        login.T1.Text = "abc"
        login.B1.PerformClick()
        Assert.NotNull(Opened(Of Form5)())
        Assert.True(login.IsDisposed)
    End Sub

    <Fact>
    Public Sub A_changed_password_is_the_one_the_next_login_takes()
        f.Show()
        Click(f.Lc)
        Dim change = Opened(Of Form7)()
        ' T1 stays empty, which matches the fresh empty password.
        change.T2.Text = "new"
        change.T3.Text = "new"
        Assert.Equal({"密码修改成功！"}, Modal(Sub() change.B1.PerformClick()))
        Assert.Equal("new", Setting("Q18"))
        Click(f.La)
        Dim login = Opened(Of Form4)()
        ' The empty old password is now refused.
        Assert.Equal({"密码错误，请重新输入！"}, Modal(Sub() login.B1.PerformClick()))
        login.T1.Text = "new"
        login.B1.PerformClick()
        Assert.NotNull(Opened(Of Form2)())
    End Sub

    <Fact>
    Public Sub A_wrong_old_password_or_differing_new_ones_are_refused()
        Sql("update qnbase set Q18='old' where Q0=1")
        f.Show()
        Click(f.Pc)
        Dim change = Opened(Of Form7)()
        change.T1.Text = "x"
        change.T2.Text = "new"
        change.T3.Text = "new"
        Assert.Equal({"原密码错误，请重新输入！"}, Modal(Sub() change.B1.PerformClick()))
        change.T1.Text = "old"
        change.T3.Text = "neu"
        Assert.Equal({"两次输入的新密码不一致，请重新输入！"}, Modal(Sub() change.B1.PerformClick()))
        ' Both refusals leave the stored password as it was.
        Assert.Equal("old", Setting("Q18"))
    End Sub

    <Fact>
    Public Sub The_window_drags_and_closes()
        f.Show()
        Dim start = f.Location
        Fire(f, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
        Fire(f, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 60, 40, 0))
        Fire(f, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 60, 40, 0))
        Fire(f, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 90, 90, 0))
        ' The pointer moved from (10,10) to (60,40), so the window shifts by (+50,+30). The move
        ' after the button is released has no effect.
        Assert.Equal(New Drawing.Point(start.X + 50, start.Y + 30), f.Location)
        Click(f.GuanBi)
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub The_contact_label_opens_the_contact_window()
        f.Show()
        Click(f.Label1)
        Dim contact = Opened(Of Form8)()
        Assert.Contains("13000000001、13000000002", contact.Label1.Text)
        Assert.Contains("手机号也是微信号", contact.Label1.Text)
    End Sub

    <Fact>
    Public Sub A_link_hands_its_address_to_the_browser()
        Dim dir = Path.Combine(Path.GetTempPath(), "browser" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        ' A script that writes its first argument to a file. BROWSER points at it so the test can
        ' read the address that was handed over.
        File.WriteAllText(Path.Combine(dir, "browser"), "echo ""$1"" > """ & dir & "/url""" & vbLf)
        Environment.SetEnvironmentVariable("BROWSER", "sh " & dir & "/browser")
        f.Show()
        Fire(f.LinkLabel4, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(f.LinkLabel4.Links(0)))
        Dim url = Path.Combine(dir, "url")
        Dim until = Now.AddSeconds(10)
        ' The launch does not wait for the script, so the file is polled for up to 10 seconds.
        While Not File.Exists(url) AndAlso Now < until
            Wait(100)
        End While
        Assert.Equal("http://www.belmedex.example/", File.ReadAllText(url).Trim())
        Directory.Delete(dir, True)
    End Sub
End Class
