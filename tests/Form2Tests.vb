Imports System.Drawing
Imports System.Reflection
Imports 全能转盘抽奖

''' <summary>设置界面: shows the stored settings, stores each change at once, prizes, pictures, sounds, the window.</summary>
Public Class Form2Tests
    Implements IDisposable

    ''' <summary>
    ''' The window under test. Reopen replaces it, so any value read after a Reopen comes from a
    ''' newly built form that could only have got it from the database.
    ''' </summary>
    Private f As Form2

    ''' <summary>
    ''' Every test starts from a fresh database with the settings window already shown, so the
    ''' form's load path has run before the test body begins.
    ''' </summary>
    Public Sub New()
        FreshDb()
        f = New Form2()
        f.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The close-button test disposes the window itself, so Dispose closes it only while it is
        ' still alive.
        If Not f.IsDisposed Then f.Close()
    End Sub

    ''' <summary>Closes the window and opens a new one, as a user does to see the settings again.</summary>
    Private Sub Reopen()
        f.Close()
        ' A new Form2 is built rather than the old one being shown again, so the asserts that
        ' follow test what was stored, not what the old controls still held.
        f = New Form2()
        f.Show()
    End Sub

    Private Function Box(ByVal prefix As String, ByVal q0 As Integer) As Control
        ' Prize rows are controls added to Panel1 while the form runs, each named prefix_number.
        ' For example, Box("JX2", 1) finds "JX2_1". A name that is no longer there gives Nothing,
        ' which the delete test relies on.
        Return f.Panel1.Controls(prefix & "_" & q0)
    End Function

    ''' <summary>Picks file in the open-file dialog that action shows; returns the titles and messages of the windows shown.</summary>
    Private Function Pick(ByVal action As Action, ByVal file As String) As List(Of String)
        Return Modal(action, Sub(d)
                                 ' The file chooser is recognised by its type name. Any other
                                 ' window it raises, such as an error message, is closed so the
                                 ' action can finish.
                                 If d.GetType().Name = "DialogForm" Then
                                     ' The path is typed into the editable combo box and then Open
                                     ' is pressed, so the file is chosen without browsing.
                                     All(d).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                                     All(d).OfType(Of Button).First(Function(b) b.Text.Contains("Open")).PerformClick()
                                 Else
                                     d.Close()
                                 End If
                             End Sub)
    End Function

    Private Function Temp(ByVal name As String) As String
        ' Each call makes its own GUID-named folder, so the file keeps its exact name (gun.wav,
        ' zhen.png) without clashing with another test's file.
        Dim dir = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Return Path.Combine(dir, name)
    End Function

    ''' <summary>The preview's pixels above and left of its centre: the pointer upright, and turned a quarter.</summary>
    Private Function Preview() As Integer()
        ' The preview is sampled 30 pixels in from the top and from the left, on the centre line.
        ' With c = width \ 2, the points are (c, 30) and (30, c). Upright, only the top point is
        ' on the pointer; after a quarter turn, only the left one is.
        Dim b = CType(f.ZZ1.Image, Bitmap), c = b.Width \ 2
        Return {b.GetPixel(c, 30).ToArgb(), b.GetPixel(30, c).ToArgb()}
    End Function

    <Fact>
    Public Sub Opening_shows_the_stored_settings()
        ' Row Q0=1 feeds the T controls. Row Q0=3 feeds the PT ticket controls, as the PT asserts
        ' below show. Q21 is a comma-separated font description that comes back on B21 as Red, 12
        ' point and bold.
        Sql("update qnbase set Q1='images/sys/a1.png',Q2='居中',Q4='300',Q13='0',Q16='按概率出奖',Q20='年会',Q36='1',Q46='0',Q107='1',Q138='3'," &
            "Q21='Red,DejaVu Sans,12,3,0,0,1,0,0,0' where Q0=1")
        Sql("update qnbase set Q1='0',Q15='小票' where Q0=3")
        Sql("update shuru set Q1='电话',Q11='0' where Q0=2")
        Sql("insert into jiangxiang(Q1,Q2,Q4,Q5) values('一等奖',90,5,2)")
        Reopen()
        Assert.Equal({"居中", "300", "年会", "按概率出奖"}, {f.T2.Text, f.T4.Text, f.T20.Text, f.T16.Text})
        ' Loading reads '0' as ticked for these boxes: Q13='0' ticks T13 and disables T42, Q36='1'
        ' leaves T36 clear and T37 disabled, and Q46='0' ticks T46. T107a is the other way round
        ' and is ticked by Q107='1'.
        Assert.Equal({True, False, False, False, True, False, True},
                     {f.T13.Checked, f.T42.Enabled, f.T36.Checked, f.T37.Enabled, f.T46.Checked, f.T47.Enabled, f.T38.Enabled})
        Assert.True(f.T107a.Checked)
        Assert.Equal(3D, f.T138.Value)
        Assert.Equal(Color.Red.ToArgb(), f.B21.ForeColor.ToArgb())
        Assert.Equal(12.0F, f.B21.Font.Size)
        Assert.True(f.B21.Font.Bold)
        ' Q1 holds a picture path, and loading that picture puts an image on Button1.
        Assert.NotNull(f.Button1.Image)
        Assert.Equal("电话", f.SR2a.Text)
        Assert.True(f.SR2.Checked)
        Assert.True(f.PT1.Checked)
        Assert.Equal("小票", f.PT15.Text)
        ' The single inserted prize becomes row 1 of Panel1, with its Q1, Q2, Q4 and Q5 shown in
        ' JX1, JX2, JX4 and JX5.
        Assert.Equal({"一等奖", "90", "5", "2"}, {Box("JX1", 1).Text, Box("JX2", 1).Text, Box("JX4", 1).Text, Box("JX5", 1).Text})
    End Sub

    <Fact>
    Public Sub Changed_settings_are_stored_at_once_and_shown_again()
        ' Each assignment fires that control's change handler, which writes to the database at
        ' once. No save button is pressed before the reads below.
        f.T4.Text = "250" : f.T13.Checked = True : f.T20.Text = "年会抽奖" : f.T16.SelectedIndex = 1 : f.T107a.Checked = True : f.T138.Value = 2
        f.T27.Checked = True : f.T33.Text = "3" : f.SR1a.Text = "名字" : f.SR2b.Text = "6" : f.SR5.Checked = True : f.SR1f.Text = "40"
        f.T34.Checked = True : f.T89.Text = "恭喜" : f.T36.Checked = True : f.T37.Text = "8"
        f.PT1.Checked = True : f.PT15.Text = "票头" : f.PT4.Text = "100"
        ' Writing T4 also stores the same value in Q5 ("250" in both). T13, T27, T34 and T36 store
        ' "0" when ticked, but T107a stores "1". T16 index 1 is stored as its text, 按概率出奖.
        Assert.Equal({"250", "250", "0", "年会抽奖", "按概率出奖", "1", "2", "0", "3", "0", "恭喜", "0", "8"},
                     {"Q4", "Q5", "Q13", "Q20", "Q16", "Q107", "Q138", "Q27", "Q33", "Q34", "Q89", "Q36", "Q37"}.Select(Function(c) Setting(c)).ToArray())
        Assert.Equal({"0", "票头", "100"}, {Setting("Q1", 3), Setting("Q15", 3), Setting("Q4", 3)})
        ' The participant fields live in shuru, one row per field keyed by Q0. SR1a and SR1f write
        ' row 1, SR2b writes row 2, and SR5 writes row 5.
        Assert.Equal({"名字", "6", "0", "40"}, {CStr(Sql("select Q1 from shuru where Q0=1").Rows(0)(0)), CStr(Sql("select Q9 from shuru where Q0=2").Rows(0)(0)),
                                              CStr(Sql("select Q11 from shuru where Q0=5").Rows(0)(0)), CStr(Sql("select Q4 from shuru where Q0=1").Rows(0)(0))})
        Reopen()
        Assert.Equal({"250", "250", "年会抽奖", "按概率出奖", "3", "恭喜", "8", "名字", "6", "40", "票头", "100"},
                     {f.T4.Text, f.T5.Text, f.T20.Text, f.T16.Text, f.T33.Text, f.T89.Text, f.T37.Text, f.SR1a.Text, f.SR2b.Text, f.SR1f.Text, f.PT15.Text, f.PT4.Text})
        ' T42 stays disabled because T13 is ticked, and T37 is enabled because T36 is ticked.
        ' These are the same pairings that loading applied.
        Assert.Equal({True, False, True, True, True, True, True, True},
                     {f.T13.Checked, f.T42.Enabled, f.T107a.Checked, f.T27.Checked, f.SR5.Checked, f.T34.Checked, f.T37.Enabled, f.PT1.Checked})
        Assert.Equal(2D, f.T138.Value)
    End Sub

    <Fact>
    Public Sub Bad_entries_are_cleaned_as_the_handlers_do()
        ' Each handler rewrites a bad value, and the stored value matches the rewritten text.
        ' "abc" becomes 4, "x" becomes 70, "-2" becomes 5, and "2.6" becomes 3, which is copied
        ' into T5 as well. A Chinese character empties T23, while T126 keeps the letter.
        f.T14.Text = "abc" : f.T15.Text = "x" : f.T37.Text = "-2" : f.T4.Text = "2.6" : f.T126.Text = "c" : f.T23.Text = "上"
        Assert.Equal({"4", "70", "5", "3", "3", "c", ""}, {f.T14.Text, f.T15.Text, f.T37.Text, f.T4.Text, f.T5.Text, f.T126.Text, f.T23.Text})
        Assert.Equal({"4", "70", "5", "3", "3", "c", ""}, {"Q14", "Q15", "Q37", "Q4", "Q5", "Q126", "Q23"}.Select(Function(c) Setting(c)).ToArray())
        f.JXAdd.PerformClick()
        ' An angle of 400 is reset to 0, both in the box and in the jiangxiang row.
        Box("JX2", 1).Text = "400"
        Assert.Equal("0", Box("JX2", 1).Text)
        Assert.Equal(0L, CLng(Sql("select Q2 from jiangxiang").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub Numbers_beyond_the_Integer_range_are_cleaned_as_text()
        ' 99999999999 is larger than Integer.MaxValue (2147483647), so it cannot be parsed as an
        ' Integer. The expected texts show each box's own fallback: a default such as 4, 1 or 5,
        ' an empty box, or 0 for the prize count.
        Dim big = "99999999999"
        f.JXAdd.PerformClick()
        For Each c In {f.T14, f.T54, f.T78, f.T101, f.T33, f.T37, f.T38, f.SR5b, f.SR1f, f.SR5f, f.PT4, Box("JX5", 1)}
            c.Text = big
        Next
        Assert.Equal({"4", "", "", "", "1", "5", "", "5", "", "", "", "0"},
                     {f.T14.Text, f.T54.Text, f.T78.Text, f.T101.Text, f.T33.Text, f.T37.Text, f.T38.Text, f.SR5b.Text, f.SR1f.Text, f.SR5f.Text, f.PT4.Text, Box("JX5", 1).Text})
        ' Only the boxes backed by qnbase columns are checked in storage. The other boxes are
        ' checked by their shown text only.
        Assert.Equal({"4", "", "1", "5", ""}, {"Q14", "Q54", "Q33", "Q37", "Q38"}.Select(Function(c) Setting(c)).ToArray())
    End Sub

    <Fact>
    Public Sub A_font_in_an_unnamed_colour_is_stored_and_shown_again()
        ' FromArgb gives a colour with no known name, unlike Color.Red in the opening test, yet
        ' the stored value must still give back the same ARGB after Reopen.
        f.SR3d.ForeColor = Color.FromArgb(10, 20, 30)
        ' The click on SR3d shows a modal window, so it runs inside Modal. The colour already set
        ' on SR3d is the one that must survive the reopen.
        Modal(Sub() Fire(f.SR3d, "OnClick", EventArgs.Empty))
        Reopen()
        Assert.Equal(Color.FromArgb(10, 20, 30).ToArgb(), f.SR3d.ForeColor.ToArgb())
    End Sub

    <Fact>
    Public Sub Prizes_are_added_named_counted_shared_and_deleted()
        f.JXAdd.PerformClick()
        f.JXAdd.PerformClick()
        Box("JX1", 1).Text = "一等奖" : Box("JX2", 1).Text = "45" : Box("JX5", 1).Text = "1"
        Box("JX1", 2).Text = "二等奖" : Box("JX2", 2).Text = "180" : Box("JX5", 2).Text = "3"
        ' Counts 1 and 3 give a total of 4, so JX6 shows each row's share of the total: 1/4 = 25%
        ' and 3/4 = 75%. These shares are also stored in Q6.
        Assert.Equal({"25%", "75%"}, {Box("JX6", 1).Text, Box("JX6", 2).Text})
        Dim rows = Sql("select Q1,Q2,Q4,Q5,Q6 from jiangxiang order by Q0").Rows
        Assert.Equal({"一等奖", "45", "1", "1", "25%"}, rows(0).ItemArray.Select(Function(v) CStr(v)).ToArray())
        Assert.Equal({"二等奖", "180", "3", "3", "75%"}, rows(1).ItemArray.Select(Function(v) CStr(v)).ToArray())
        ' Deleting row 1 removes its database row and its controls, so Box("JX1", 1) finds
        ' nothing. The remaining row is renumbered to show "1" in JX0 but keeps its _2 control
        ' names.
        CType(Box("JXDel", 1), Button).PerformClick()
        Assert.Equal({"二等奖"}, Sql("select Q1 from jiangxiang").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())
        Assert.Null(Box("JX1", 1))
        Assert.Equal({"1", "二等奖"}, {Box("JX0", 2).Text, Box("JX1", 2).Text})
    End Sub

    <Fact>
    Public Sub The_draw_mode_switches_the_count_column_and_sync_copies_the_counts()
        Sql("insert into jiangxiang(Q1,Q4,Q5) values('一等奖',5,2)")
        Reopen()
        ' In the default draw mode JX4 is disabled. Choosing 按概率出奖 stores the mode and enables
        ' JX4, and choosing index 0 again disables it.
        Assert.False(Box("JX4", 1).Enabled)
        f.T16.SelectedIndex = 1
        Assert.Equal("按概率出奖", Setting("Q16"))
        Assert.True(Box("JX4", 1).Enabled)
        Box("JX4", 1).Text = "7"
        ' Editing JX4 writes only Q4, so Q5 stays at 2 until Button14 copies Q4 into Q5 and
        ' refreshes JX5.
        Assert.Equal({7L, 2L}, Sql("select Q4,Q5 from jiangxiang").Rows(0).ItemArray.Select(Function(v) CLng(v)).ToArray())
        f.Button14.PerformClick()
        Assert.Equal({7L, 7L}, Sql("select Q4,Q5 from jiangxiang").Rows(0).ItemArray.Select(Function(v) CLng(v)).ToArray())
        Assert.Equal("7", Box("JX5", 1).Text)
        f.T16.SelectedIndex = 0
        Assert.False(Box("JX4", 1).Enabled)
    End Sub

    <Fact>
    Public Sub A_prize_keeps_its_sound_picture_and_quick_key()
        ' ding.wav is made from zhong.wav so the chosen file already sits under the startup
        ' folder. It is then stored as the relative path sound/ding.wav.
        File.Copy(Path.Combine(Application.StartupPath, "sound/zhong.wav"), Path.Combine(Application.StartupPath, "sound/ding.wav"), True)
        f.JXAdd.PerformClick()
        Pick(Sub() CType(Box("JX3", 1), Button).PerformClick(), Path.Combine(Application.StartupPath, "sound/ding.wav"))
        ' JX11 is clicked through its OnClick handler because Box returns a plain Control, and
        ' PerformClick exists only on Button.
        Pick(Sub() Fire(Box("JX11", 1), "OnClick", EventArgs.Empty), Path.Combine(Application.StartupPath, "images/sys/a1.png"))
        Assert.Equal({"sound/ding.wav", "images/sys/a1.png"}, Sql("select Q3,Q11 from jiangxiang").Rows(0).ItemArray.Select(Function(v) CStr(v)).ToArray())
        Assert.NotNull(Box("JX11", 1).BackgroundImage)
        ' F10 released in the name box opens Panel3 to pick a quick key. Button10 then stores the
        ' picked key ("a") in Q7 and hides the panel again.
        Fire(Box("JX1", 1), "OnKeyUp", New KeyEventArgs(Keys.F10))
        Assert.True(f.Panel3.Visible)
        f.ComboBox1.SelectedIndex = 1
        f.ComboBox2.SelectedItem = "a"
        f.Button10.PerformClick()
        Assert.Equal("a", CStr(Sql("select Q7 from jiangxiang").Rows(0)(0)))
        Assert.False(f.Panel3.Visible)
    End Sub

    <Fact>
    Public Sub Music_is_copied_stored_and_played()
        Dim wav = Temp("gun.wav")
        ' The copy under the startup folder is deleted first, so its existence afterwards shows
        ' the form copied the chosen file there.
        File.Delete(Path.Combine(Application.StartupPath, "sound/gun.wav"))
        File.Copy(Path.Combine(Application.StartupPath, "sound/zhong.wav"), wav)
        ' B4 and Button13 take the same file, so when the second runs the copy already exists.
        ' Both store the relative path, in Q17 and Q108.
        Pick(Sub() f.B4.PerformClick(), wav)
        Pick(Sub() f.Button13.PerformClick(), wav)
        Assert.Equal({"sound/gun.wav", "sound/gun.wav"}, {Setting("Q17"), Setting("Q108")})
        Assert.True(File.Exists(Path.Combine(Application.StartupPath, "sound/gun.wav")))
        ' SoundPlayer is a private field, read through reflection. Its SoundLocation shows which
        ' file was loaded for playing.
        Dim player = CType(GetType(Form2).GetField("SoundPlayer", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), Media.SoundPlayer)
        Assert.Equal("sound/gun.wav", player.SoundLocation)
    End Sub

    <Fact>
    Public Sub The_pointer_picture_is_copied_stored_and_turned_in_the_preview()
        Dim bad = Temp("bad.png")
        ' Text saved under a .png name cannot load as a picture. The form shows an error window
        ' and Q8 stays empty.
        File.WriteAllText(bad, "not a picture")
        Dim shown = Pick(Sub() f.B3.PerformClick(), bad)
        Assert.Contains(shown, Function(s) s.Contains("请关闭抽奖界面后重试。") AndAlso s.Contains("技术支持QQ：10000001"))
        Assert.Equal("", Setting("Q8"))
        Dim pointer = Temp("zhen.png")
        File.Delete(Path.Combine(Application.StartupPath, "images/zhen.png"))
        ' The 10 by 100 all-red bitmap covers the sample above the preview's centre but not the
        ' one to its left, so the upright result is {red, 0}, where 0 is transparent.
        Using b As New Bitmap(10, 100)
            Graphics.FromImage(b).Clear(Color.Red)
            b.Save(pointer)
        End Using
        Pick(Sub() f.B3.PerformClick(), pointer)
        Assert.Equal("images/zhen.png", Setting("Q8"))
        Assert.True(File.Exists(Path.Combine(Application.StartupPath, "images/zhen.png")))
        Assert.NotNull(f.B3.Image)
        Dim red = Color.Red.ToArgb()
        Assert.Equal({red, 0}, Preview())
        f.JXAdd.PerformClick()
        ' A prize angle of 90 turns the preview a quarter, which moves the red from the top sample
        ' to the left one.
        Box("JX2", 1).Text = "90"
        Assert.Equal({0, red}, Preview())
        Reopen()
        Assert.NotNull(f.B3.Image)
        Assert.Equal({red, 0}, Preview())
        ' A reopened form shows the pointer upright again. Focusing the row's angle box turns the
        ' preview to that prize's 90 degrees.
        Fire(Box("JX2", 1), "OnGotFocus", EventArgs.Empty)
        Assert.Equal({0, red}, Preview())
    End Sub

    <Fact>
    Public Sub The_window_is_dragged_minimised_and_closed()
        Dim at = f.Location
        ' The mouse goes down at (10, 10) and moves to (30, 40) with the left button held. The
        ' window moves by the difference, (20, 30).
        Fire(f, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
        Fire(f, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 30, 40, 0))
        Assert.Equal(New Point(at.X + 20, at.Y + 30), f.Location)
        Fire(f, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 30, 40, 0))
        ' After mouse-up, moving with no button held must leave the window where it is.
        Fire(f, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 80, 80, 0))
        Assert.Equal(New Point(at.X + 20, at.Y + 30), f.Location)
        Fire(f.ZuiXiaoHua, "OnClick", EventArgs.Empty)
        ' Xvfb has no window manager to iconify the window, so Mono's WindowState reads Normal there; the state
        ' the program asked for is Mono's Form.window_state.
        Assert.Equal(FormWindowState.Minimized, GetType(Form).GetField("window_state", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
        ' GuanBi disposes the form, so Dispose then skips its own Close.
        Fire(f.GuanBi, "OnClick", EventArgs.Empty)
        Assert.True(f.IsDisposed)
    End Sub
End Class
