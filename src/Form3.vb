Imports System.Data.OleDb
Imports System.Media

''' <summary>
''' 抽奖界面。设置每次打开时从数据库读（Form2 可能刚改过）；转动的办法与 Form2 的预览相同：
''' 围绕中心旋转 gr，重画 PzzSave，显示 bmp，所以在 Form2 里设的角度在这里一样。
''' </summary>
Public Class Form3

    ''' <summary>
    ''' Square canvas that HuaTu clears and redraws on every frame; the rotating picture box shows
    ''' this same instance throughout.
    ''' </summary>
    Dim bmp As Bitmap '转动的图画在这张正方形的图上
    ''' <summary>
    ''' Set to the rounded-up diagonal of PzzSave, so the picture fits at any angle: a 300×400 image
    ''' gives sqrt(90000+160000) = 500.
    ''' </summary>
    Dim bmpsize As Single 'bmp 的边长（转动图片的对角线，转到哪个角度都不会被裁掉）
    Dim gr As System.Drawing.Graphics '在 bmp 上画图的 GDI+ 对象
    Dim po As PointF '转动的图片在 bmp 中的位置（居中）
    Dim Pzz As Image '转盘图片
    Dim PzzSave As Bitmap '要转动的图片（转盘或指针），已缩放到设置的大小
    ''' <summary>
    ''' Each spin starts from here, and a finished spin sets it to JJiaoDu. It starts at 0, which
    ''' matches the HuaTu(0) drawn in Load.
    ''' </summary>
    Dim SJiaoDu As Double '现在停着的角度
    Dim JJiaoDu As Double '这次要停到的角度（奖项的角度）
    ''' <summary>
    ''' Progress of the current spin, from 0 up to the spin's total. While waiting for a manual stop
    ''' it wraps modulo 360 instead.
    ''' </summary>
    Dim XJiaoDu As Double '这次已经转过的角度
    Dim QuanShu As Integer '要转动几圈
    ''' <summary>
    ''' Degrees moved per tick at full speed. Load keeps it at least 1, because Timer1_Tick divides
    ''' by it.
    ''' </summary>
    Dim ZhuanShu As Integer '每一步转的角度（旋转速度）
    Dim DanCiJiaoDu As Double '这一步转的角度
    ''' <summary>
    ''' Untyped. It holds the Q0 of the chosen prize or of the one set by a hotkey, and is compared
    ''' through ToString.
    ''' </summary>
    Dim JiangXiangID '奖项的 Q0
    Dim JiangName As String '奖名字
    Dim JiangJD As Double '奖角度
    Dim JiangMusic As String '奖乐
    Dim JiangTuPian As String '奖品图片
    Dim ChuJiangFangShi As String '出奖方式
    Dim GDMusic As String '滚动的乐响应
    Dim QiDongZhuangTai As Integer '1 = 正在转
    Dim NeiDingKaiGuan As Integer '1 = 下一次内定为 JiangXiangID（快捷键）
    Dim ShouDong As Boolean '手动停止：转到再按回车或空格
    Dim DengTing As Boolean '手动停止时，正在等再按回车或空格
    Dim ZhuanPan As Boolean 'True = 转盘转，False = 指针转
    Dim ZhuanTu As PictureBox '转动的那个图片框
    Dim SheZhi As DataRow 'qnbase 第 1 行
    Dim SoundPlayer As System.Media.SoundPlayer
    Dim CanYu() As String = {"", "", "", ""} '参与者：姓名, 手机号, 身份证号, 其他（记录写入 shuju Q4–Q7）

    '以下是留给其他部分（Partial Class Form3）的扩展，没有实现时调用什么也不做
    '抽奖前：可以显示参与者输入，设 ready = False 就不转
    Partial Private Sub AskParticipant(ByRef ready As Boolean)
    End Sub
    '每次抽奖记录之后
    Partial Private Sub ParticipantDrew()
    End Sub
    '抽奖前：open = True 表示中奖提示还开着，这次按键不算
    Partial Private Sub PromptOpen(ByRef open As Boolean)
    End Sub
    '停下并记录之后：中奖提示
    Partial Private Sub ShowPrompt(ByVal prize As String, ByVal picture As String)
    End Sub
    '记录之后：打印奖券
    Partial Private Sub PrintTicket(ByVal prize As String, ByVal picture As String, ByVal drawTime As Date)
    End Sub

    Public Function DB_CnStr() As String
        Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "./images/sys/db.mdb" & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
    End Function

    '抽奖屏幕的选择 Form1.ComboBox1.SelectedIndex
    Function ScreenIndex() As Integer
        Return My.Forms.Form1.ComboBox1.SelectedIndex
    End Function

    '试用版：Form1.Label8 不以"-正式版"结尾
    Function ShiYong() As Boolean
        Return Not My.Forms.Form1.Label8.Text.EndsWith("-正式版")
    End Function

    '0 = Form1 所在的屏幕（Application.OpenForms(0) 是最先打开的 Form1），1 = 主屏幕，i+1 = Screen.AllScreens(i)
    Function PingMu() As Screen
        Dim i As Integer = ScreenIndex()
        If i <= 0 Then Return Screen.FromControl(Application.OpenForms(0))
        If i = 1 Then Return Screen.PrimaryScreen
        Return Screen.AllScreens(i - 1)
    End Function

    ''' <summary>
    ''' Opens a new connection for each call and returns a disconnected table. Callers such as
    ''' KeYiJiang can therefore remove rows without touching the database. Errors from Open or Fill
    ''' reach the caller.
    ''' </summary>
    Function DuBiao(ByVal sql As String) As DataTable
        Dim Cn As New OleDbConnection
        Cn.ConnectionString = DB_CnStr()
        Cn.Open()
        DuBiao = New DataTable
        Dim da As New OleDbDataAdapter(New OleDbCommand(sql, Cn))
        da.Fill(DuBiao)
        Cn.Close()
    End Function

    Function Q(ByVal n As Integer) As String
        ' Reads column "Q" & n of the settings row, so it only works after Load has set SheZhi. A
        ' DBNull value gives "".
        Return SheZhi("Q" & n).ToString
    End Function

    Function ShuZi(ByVal s As String, ByVal mr As Integer) As Integer
        ' CInt rounds half to even, so "12.5" becomes 12. Blank or non-numeric text gives mr.
        If IsNumeric(s) Then Return CInt(s)
        Return mr
    End Function

    '读图片（路径相对 StartupPath），读不到返回 Nothing；复制一份，图片文件不被锁定
    Function TuPian(ByVal lj As String) As Image
        Try
            ' Any failure, such as a missing file, a bad format or an empty path, falls to the
            ' Catch and gives Nothing.
            Dim img As Image = Image.FromFile(Application.StartupPath & "/" & lj)
            ' The copy lets the original be disposed, which releases the file.
            TuPian = New Bitmap(img)
            img.Dispose()
        Catch ex As Exception
            TuPian = Nothing
        End Try
    End Function

    '读图片并缩放到宽 w、高 h（空 = 图片的大小，没有图片时 mr）；没有图片时是同样大小的空白图
    Function TuPian(ByVal lj As String, ByVal w As String, ByVal h As String, ByVal mr As Size) As Bitmap
        Dim img As Image = TuPian(lj)
        ' A blank w or h keeps the image's own size. For a 200×100 image, w="150" and h="" give
        ' 150×100.
        If img IsNot Nothing Then mr = img.Size
        ' Always returns a bitmap, blank if the file could not be read, so callers can use its
        ' Size without a check.
        Dim b As New Bitmap(ShuZi(w, mr.Width), ShuZi(h, mr.Height))
        If img IsNot Nothing Then
            Using g As Graphics = Graphics.FromImage(b)
                g.DrawImage(img, 0, 0, b.Width, b.Height)
            End Using
            img.Dispose()
        End If
        Return b
    End Function

    '大小为 s 的东西放在左距 l、上距 t 时它的中心；空（或 "c"）时在大小为 p 的区域中居中
    Function ZhongXin(ByVal l As String, ByVal t As String, ByVal s As Size, ByVal p As Size) As Point
        ' Integer halves: l="100" with a width of 40 gives x=120, and l="" with an area 800 wide
        ' gives 400.
        Return New Point(If(IsNumeric(l), CInt(l) + s.Width \ 2, p.Width \ 2), If(IsNumeric(t), CInt(t) + s.Height \ 2, p.Height \ 2))
    End Function

    Sub FangZai(ByVal c As Control, ByVal zx As Point)
        ' Uses the control's current size, so callers set Size before placing.
        c.Location = New Point(zx.X - c.Width \ 2, zx.Y - c.Height \ 2)
    End Sub

    '字体 "颜色,字体,大小,单位,字符集,竖排,粗体,斜体,下划线,删除线"（Form2 B21_Click 的格式），空则不变
    Sub ZiTi(ByVal s As String, ByVal c As Control)
        If s = "" Then Exit Sub
        Try
            ' Fewer than ten fields throws IndexOutOfRange inside the Try, and the control is left
            ' unchanged.
            Dim zt() As String = Split(s, ",")
            Dim style As FontStyle = FontStyle.Regular
            If zt(6) = "1" Then style = style Or FontStyle.Bold
            If zt(7) = "1" Then style = style Or FontStyle.Italic
            If zt(8) = "1" Then style = style Or FontStyle.Underline
            If zt(9) = "1" Then style = style Or FontStyle.Strikeout
            ' The colour is applied before the font is built, so a bad font name or unit still
            ' leaves the new colour in place.
            c.ForeColor = ColorTranslator.FromHtml(zt(0))
            c.Font = New Font(New FontFamily(zt(1)), CSng(zt(2)), style, [Enum].Parse(GetType(GraphicsUnit), zt(3)), CByte(zt(4)), zt(5) = "1")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Form3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Seeds Rnd from the timer so the weighted draws in ChouJiang differ between runs.
        Randomize()
        SoundPlayer = New System.Media.SoundPlayer
        ' Rows(0) throws if there is no row with Q0=1. Every Q(n) call below depends on this row.
        SheZhi = DuBiao("select * from qnbase where Q0=1").Rows(0)
        ChuJiangFangShi = Q(16)
        GDMusic = Q(17)
        ShouDong = (Q(106) = "0")
        ZhuanPan = (Q(107) = "1")
        ZhuanShu = ShuZi(Q(15), 70) \ 10 '旋转速度 q15：每一步（10 毫秒）转 q15/10 度
        ' Without this clamp a Q15 below 10 (for example "5", which gives 5 \ 10 = 0) would make
        ' the tick's total \ ZhuanShu divide by zero.
        If ZhuanShu < 1 Then ZhuanShu = 1

        '屏幕和大小：全屏运行，或者 q42×q43 放在屏幕中间
        Dim pm As Rectangle = PingMu().Bounds
        ' "0" fills the chosen screen. Otherwise the form uses Q42×Q43, keeping the current width
        ' or height where one is blank, and is centred within that screen's bounds.
        If Q(13) = "0" Then
            Me.Bounds = pm
        Else
            Me.Size = New Size(ShuZi(Q(42), Width), ShuZi(Q(43), Height))
            Me.Location = New Point(pm.X + (pm.Width - Width) \ 2, pm.Y + (pm.Height - Height) \ 2)
        End If
        Me.BackgroundImage = TuPian(Q(1))
        Dim bj() As ImageLayout = {ImageLayout.Zoom, ImageLayout.None, ImageLayout.Tile, ImageLayout.Center, ImageLayout.Stretch}
        ' Text that is not in the list gives IndexOf = -1, which Math.Max turns into 0, so the
        ' layout becomes Zoom.
        Me.BackgroundImageLayout = bj(Math.Max(0, Array.IndexOf(New String() {"自适应", "正常", "平铺", "居中", "拉伸"}, Q(2))))

        '转盘和指针：转动的那个画在 bmp 上，指针在转盘里面
        Pzz = TuPian(Q(3), Q(4), Q(5), ZP1.Size)
        Dim zz As Bitmap = TuPian(Q(8), Q(9), Q(10), ZZ1.Size)
        If ZhuanPan Then
            ZhuanTu = ZP1
            ' Whichever picture does not turn shows its bitmap directly at the image's size.
            PzzSave = Pzz
            ZZ1.Image = zz
            ZZ1.Size = zz.Size
        Else
            ZhuanTu = ZZ1
            PzzSave = zz
            ZP1.Image = Pzz
            ZP1.Size = Pzz.Size
        End If
        bmpsize = CInt(Math.Ceiling(Math.Sqrt(PzzSave.Width ^ 2 + PzzSave.Height ^ 2)))
        bmp = New Bitmap(CInt(bmpsize), CInt(bmpsize))
        gr = Graphics.FromImage(bmp)
        ' Centres the image on the canvas: a 500 canvas with a 300-wide image gives X=100.
        po = New PointF((bmpsize - PzzSave.Width) / 2, (bmpsize - PzzSave.Height) / 2)
        ' The rotating box takes the larger canvas size, so no corner is clipped while it turns.
        ZhuanTu.Size = bmp.Size
        HuaTu(0)
        ' Centring uses Pzz.Size, not the box size, so the wheel's centre lands where the settings
        ' put it even when ZP1 holds the larger canvas.
        FangZai(ZP1, ZhongXin(Q(7), Q(6), Pzz.Size, ClientSize))
        Dim zx As Point = ZhongXin(Q(12), Q(11), zz.Size, Pzz.Size)
        ' The pointer's offsets are measured from the wheel image's corner. The added
        ' half-difference is the canvas margin: a canvas of 500 with a wheel of 300 adds 100, and
        ' it adds 0 when ZP1 shows Pzz itself.
        FangZai(ZZ1, New Point(zx.X + (ZP1.Width - Pzz.Width) \ 2, zx.Y + (ZP1.Height - Pzz.Height) \ 2))

        '标题、Logo、抽奖按钮
        BT1.Text = Q(20)
        ZiTi(Q(21), BT1)
        BT1.Visible = (Q(127) = "0")
        ' PreferredSize reflects the text and font set just above, so those must come first.
        FangZai(BT1, ZhongXin(Q(24), Q(23), BT1.PreferredSize, ClientSize))
        BT2.Text = Q(25)
        ZiTi(Q(26), BT2)
        BT2.Visible = (Q(128) = "0")
        FangZai(BT2, ZhongXin(Q(29), Q(28), BT2.PreferredSize, ClientSize))
        LG1.Image = TuPian(Q(122), Q(123), Q(124), LG1.Size)
        LG1.Size = LG1.Image.Size
        LG1.Visible = (Q(121) = "0")
        FangZai(LG1, ZhongXin(Q(126), Q(125), LG1.Size, ClientSize))
        AN1.Image = TuPian(Q(58), Q(59), Q(60), AN1.Size)
        AN1.Size = AN1.Image.Size
        AN1.Visible = (Q(57) = "0")
        FangZai(AN1, ZhongXin(Q(62), Q(61), AN1.Size, ClientSize))

        ' Opening sound. PlayFile only plays .wav files.
        PlayFile(Q(108))
    End Sub

    Private Sub Form3_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Stops ticks from drawing after the form closes.
        Timer1.Enabled = False
        SoundPlayer.Stop()
    End Sub

    Sub PlayFile(ByVal WavPath As String)
        ' An empty path or one that is not .wav stops whatever is playing rather than leaving the
        ' previous sound on; "a.mp3" just stops the sound.
        If WavPath = "" Then
            SoundPlayer.Stop()
            Exit Sub
        End If
        If LCase(Microsoft.VisualBasic.Right(WavPath, 4)) <> ".wav" Then
            SoundPlayer.Stop()
            Exit Sub
        End If
        SoundPlayer.SoundLocation = Application.StartupPath & "/" & WavPath
        Try
            ' Load and Play errors are swallowed, so a missing sound file is silent.
            SoundPlayer.Load()
            SoundPlayer.Play()
        Catch ex As Exception
        End Try
    End Sub

    '把转动的图片画在角度 JiaoDu（转盘反着转，这样停下时指针指着的正是 Form2 预览里指针转到的位置）
    Sub HuaTu(ByVal JiaoDu As Double)
        ' Rotates about the canvas centre: move the origin to the centre, rotate, move it back.
        ' Clear ignores the transform and wipes the whole canvas.
        gr.ResetTransform()
        gr.TranslateTransform(bmpsize / 2, bmpsize / 2)
        gr.RotateTransform(If(ZhuanPan, -JiaoDu, JiaoDu))
        gr.TranslateTransform(-bmpsize / 2, -bmpsize / 2)
        gr.Clear(Color.Transparent)
        gr.DrawImage(PzzSave, po.X, po.Y)
        ' The Image reference never changes between frames, so Invalidate is what forces the
        ' repaint.
        ZhuanTu.Image = bmp
        ZhuanTu.Invalidate()
    End Sub

    Private Sub Form3_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Space Then
            ' While a spin is running, ChouJiang treats this press as the brake for a manual stop.
            ChouJiang()
        End If
    End Sub

    '快捷键（奖项的 Q7）：下一次内定为这个奖项，只在可以参与抽奖的奖项里
    Private Sub Form3_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        ' Queries the database on every key press. Only drawable prizes count, and with duplicate
        ' hotkeys the last row wins. The key char is lower-cased before comparing.
        For Each r As DataRow In KeYiJiang().Rows
            If r("Q7").ToString <> "" And r("Q7").ToString = LCase(e.KeyChar) Then
                ' Only marks the prize. ChouJiang still checks that it is in the drawable list.
                JiangXiangID = r("Q0")
                NeiDingKaiGuan = 1
            End If
        Next
    End Sub

    Private Sub AN1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AN1.Click
        ' Unlike Enter or Space, a click during a spin does nothing, so it cannot brake.
        If QiDongZhuangTai = 1 Then Exit Sub
        ChouJiang()
    End Sub

    '可以参与抽奖的奖项（按 Q0 的顺序，试用版只有前 3 个）：按实际奖品数出奖时 Q5 大于 0，按概率出奖时 Q4 大于 0
    Function KeYiJiang() As DataTable
        Dim jx As DataTable = DuBiao("select * from jiangxiang order by Q0")
        If ShiYong() Then
            ' The trial cut is applied before the weight filter, so an exhausted prize among the
            ' first three is not replaced by the fourth.
            Do While jx.Rows.Count > 3
                jx.Rows.RemoveAt(3)
            Loop
        End If
        ' Walks backwards so RemoveAt does not skip the row that moves into the freed index. A
        ' blank weight has Val 0 and is removed.
        For i As Integer = jx.Rows.Count - 1 To 0 Step -1
            If Val(jx.Rows(i)(QuanZhong()).ToString) <= 0 Then jx.Rows.RemoveAt(i)
        Next
        Return jx
    End Function

    Function QuanZhong() As String
        If ChuJiangFangShi = "按概率出奖" Then Return "Q4"
        Return "Q5"
    End Function

    '回车、空格或抽奖按钮：开始抽奖；手动停止时正在转的再按一次就刹车
    Sub ChouJiang()
        If QiDongZhuangTai = 1 Then
            If DengTing Then
                DengTing = False
                QuanShu = 1
                ' Picks the fewest turns whose end lies beyond the current progress. With S=0,
                ' J=90 and X=350, one turn gives 450 > 350, so the wheel stops 100 degrees later.
                ' X is below 360 here, so one or two turns always suffice.
                Do While QuanShu * 360 + (JJiaoDu - SJiaoDu) <= XJiaoDu
                    QuanShu = QuanShu + 1
                Loop
            End If
            Exit Sub
        End If
        Dim open As Boolean = False
        PromptOpen(open)
        ' A prompt that is still open swallows this press before any prize is chosen.
        If open Then Exit Sub
        Dim jx As DataTable = KeYiJiang()
        If jx.Rows.Count = 0 Then
            MsgBox("没有可以抽取的奖项了！")
            Exit Sub
        End If
        Dim ready As Boolean = True
        AskParticipant(ready)
        If Not ready Then Exit Sub

        '选奖：有内定就是内定的，否则按数量（或概率）随机
        Dim Jiang As DataRow = Nothing
        For Each r As DataRow In jx.Rows
            ' The preset applies only if that prize is still drawable; otherwise the draw is
            ' random.
            If NeiDingKaiGuan = 1 AndAlso r("Q0").ToString = JiangXiangID.ToString Then Jiang = r
        Next
        If Jiang Is Nothing Then
            Dim he As Double = 0
            For Each r As DataRow In jx.Rows
                he = he + Val(r(QuanZhong()).ToString)
            Next
            ' Weighted draw. With weights 5, 3 and 2, he=10; x=6.5 drops to 1.5, then to -1.5, so
            ' the second prize is chosen. If x never goes below 0, the last row stays chosen.
            Dim x As Double = Rnd() * he
            For Each r As DataRow In jx.Rows
                x = x - Val(r(QuanZhong()).ToString)
                Jiang = r
                If x < 0 Then Exit For
            Next
        End If
        ' The preset is used up whether or not it matched.
        NeiDingKaiGuan = 0
        JiangXiangID = Jiang("Q0")
        JiangName = Jiang("Q1").ToString
        JiangJD = Val(Jiang("Q2").ToString)
        JiangMusic = Jiang("Q3").ToString
        JiangTuPian = Jiang("Q11").ToString

        JJiaoDu = JiangJD
        XJiaoDu = 0
        QuanShu = ShuZi(Q(14), 4)
        '圈数为 0 且停在原处时一步也不用转，至少转到下一个同样的位置
        Do While QuanShu * 360 + (JJiaoDu - SJiaoDu) <= 0
            QuanShu = QuanShu + 1
        Loop
        ' In manual mode the spin starts by turning evenly until the brake press.
        DengTing = ShouDong
        QiDongZhuangTai = 1
        PlayFile(GDMusic)
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If DengTing Then
            '手动停止：一直匀速转，等再按回车或空格
            XJiaoDu = (XJiaoDu + ZhuanShu) Mod 360
            HuaTu(SJiaoDu + XJiaoDu)
            Exit Sub
        End If
        '一共要转 total 度：快到时先减半，最后每步走剩下的一半，正好停在奖项的角度
        Dim total As Double = QuanShu * 360 + (JJiaoDu - SJiaoDu)
        ' With total=1530 (4 turns plus 90) and a step of 7: 1530 \ 7 = 218, which gives a mark of
        ' 1526. Full steps run until 1491 (1526 - 35), then half steps of 3, then steps of half
        ' the remainder.
        If XJiaoDu >= (total \ ZhuanShu) * ZhuanShu Then
            DanCiJiaoDu = (total - XJiaoDu) \ 2
        ElseIf XJiaoDu >= (total \ ZhuanShu) * ZhuanShu - 5 * ZhuanShu Then
            DanCiJiaoDu = ZhuanShu \ 2
        Else
            DanCiJiaoDu = ZhuanShu
        End If
        ' Keeps a remainder whose half rounds to 0 from stalling.
        If DanCiJiaoDu < 1 Then DanCiJiaoDu = 1
        ' Ensures X reaches total exactly, because the end is detected by the equality below.
        If DanCiJiaoDu > total - XJiaoDu Then DanCiJiaoDu = total - XJiaoDu
        XJiaoDu = XJiaoDu + DanCiJiaoDu
        HuaTu(SJiaoDu + XJiaoDu)
        If XJiaoDu = total Then
            Timer1.Enabled = False
            ' The next spin starts from the prize's angle.
            SJiaoDu = JJiaoDu
            PlayFile(JiangMusic)
            ' One timestamp is shared by the record and the ticket.
            Dim ShiJian As Date = Now
            JiLu(ShiJian)
            QiDongZhuangTai = 0
            ParticipantDrew()
            PrintTicket(JiangName, JiangTuPian, ShiJian)
            ShowPrompt(JiangName, JiangTuPian)
        End If
    End Sub

    '记录这次抽奖；按实际奖品数出奖时奖品的实际数量和数量各减 1
    Sub JiLu(ByVal ShiJian As Date)
        Dim Cn As New OleDbConnection
        Cn.ConnectionString = DB_CnStr()
        Cn.Open()
        Dim com1 As OleDbCommand
        If ChuJiangFangShi <> "按概率出奖" Then
            ' Only in count mode: both counts drop by 1, and KeYiJiang leaves out the prize once
            ' its q5 reaches 0. Probability mode leaves the counts unchanged.
            com1 = New OleDbCommand("update jiangxiang set [q5]=[q5]-1,[q4]=[q4]-1 where [q0]=?", Cn)
            com1.Parameters.AddWithValue("?", JiangXiangID)
            com1.ExecuteNonQuery()
        End If
        ' Parameters are positional, so they must be added in column order: name, time, then the
        ' four CanYu values for q4–q7.
        com1 = New OleDbCommand("insert into shuju ([q1],[q3],[q4],[q5],[q6],[q7]) values (?,?,?,?,?,?)", Cn)
        com1.Parameters.AddWithValue("?", JiangName)
        com1.Parameters.Add("?", OleDbType.Date).Value = ShiJian
        For Each s As String In CanYu
            com1.Parameters.AddWithValue("?", s)
        Next
        com1.ExecuteNonQuery()
        Cn.Close()
    End Sub
End Class
