Imports System.Data.OleDb

''' <summary>
''' 互动设置：勾选 q27 时，抽奖前先显示参与者输入区（shuru 表里显示的行，Q11 = "0"，按 Q9 的顺序）。
''' 确定后这个参与者有 q33 次抽奖，每次的记录带上他的姓名、手机号、身份证号、其他（CanYu）；用完了，
''' 下一次按回车或空格又显示输入区，给下一个参与者。
''' </summary>
Partial Public Class Form3

    ''' <summary>
    ''' Built by ShuRuQu the first time AskParticipant finds it Nothing, then reused for later
    ''' participants.
    ''' </summary>
    Friend CY0 As Panel '输入区
    Friend CYBT As Label '输入区的标题 q32
    Friend WithEvents CYQD As Button '确定按钮 q52
    Friend WithEvents CYGB As Button '关闭按钮 q67
    Friend CYSY As Label '剩余抽奖次数 q63
    Friend CYHang As New List(Of TextBox) '显示的输入框，Tag 是 shuru 的那一行
    ''' <summary>
    ''' Counts down the current participant's draws: CYQD_Click sets it from q33, ParticipantDrew
    ''' subtracts one, and AskParticipant reopens the panel once it is zero or below, e.g. q33 = 3
    ''' goes 3→2→1→0.
    ''' </summary>
    Dim ShengYu As Integer '这个参与者还剩几次抽奖
    Dim ChongFu() As Integer = {105, 30, 31, 104} 'shuru 第 1–4 行（姓名、手机、身份证、其他）的"允许重复"

    ''' <summary>
    ''' Sets ready to False only when it shows the panel, which holds back the draw; otherwise the
    ''' caller's value passes through untouched. The boxes are cleared so the previous participant's
    ''' entries do not carry over.
    ''' </summary>
    Private Sub AskParticipant(ByRef ready As Boolean)
        If Q(27) <> "0" Or ShengYu > 0 Then Exit Sub
        If CY0 Is Nothing Then ShuRuQu()
        For Each k As TextBox In CYHang
            k.Text = ""
        Next
        CY0.Visible = True
        CY0.BringToFront()
        ' With no fillable rows the list is empty, nothing gets focus, and confirming accepts four
        ' empty values.
        If CYHang.Count > 0 Then CYHang(0).Focus()
        ready = False
    End Sub

    Private Sub ParticipantDrew()
        If Q(27) <> "0" Then Exit Sub
        ShengYu = ShengYu - 1
        ShengYuCiShu()
    End Sub

    '剩余抽奖次数放在上距 q65、左距 q66（空 = 下面居中）
    Sub ShengYuCiShu()
        CYSY.Text = "剩余抽奖次数：" & ShengYu
        ' Blank q66 centres horizontally and blank q65 puts the label 20 px above the bottom; a
        ' 1024×768 client area and a 200×30 label give (412, 718).
        CYSY.Location = New Point(ShuZi(Q(66), (ClientSize.Width - CYSY.PreferredWidth) \ 2), ShuZi(Q(65), ClientSize.Height - CYSY.PreferredHeight - 20))
    End Sub

    '建输入区：全屏，或 q47×q48 放在上距 q50、左距 q51；背景 q49，布局 q98
    Sub ShuRuQu()
        CY0 = New Panel With {.BackColor = Color.White, .BorderStyle = BorderStyle.FixedSingle, .Visible = False}
        CY0.BackgroundImage = TuPian(Q(49))
        Dim bj() As ImageLayout = {ImageLayout.Zoom, ImageLayout.None, ImageLayout.Tile, ImageLayout.Center, ImageLayout.Stretch}
        ' Array.IndexOf gives -1 for a blank or unknown q98 and Math.Max turns that into 0, i.e.
        ' Zoom; the two arrays must stay in the same order.
        CY0.BackgroundImageLayout = bj(Math.Max(0, Array.IndexOf(New String() {"自适应", "正常", "平铺", "居中", "拉伸"}, Q(98))))
        If Q(46) = "0" Then
            CY0.Size = ClientSize
        Else
            Dim mr As Size = If(CY0.BackgroundImage Is Nothing, New Size(500, 400), CY0.BackgroundImage.Size)
            CY0.Size = New Size(ShuZi(Q(47), mr.Width), ShuZi(Q(48), mr.Height))
            FangZai(CY0, ZhongXin(Q(51), Q(50), CY0.Size, ClientSize))
        End If
        Controls.Add(CY0)

        CYBT = New Label With {.Text = Q(32), .AutoSize = True, .BackColor = Color.Transparent, .Visible = (Q(45) = "0")}
        CYBT.Font = New Font("宋体", 24, FontStyle.Bold, GraphicsUnit.Point, 134)
        CY0.Controls.Add(CYBT)
        CYBT.Location = New Point((CY0.Width - CYBT.PreferredWidth) \ 2, 10)

        '输入行：标签 Q1（字体 Q2），输入框（字体 Q3）宽 Q6 高 Q7，上距 Q4，左距 Q5（空 = 输入框都从三分之一处开始）；
        '没有上距时接在上一行下面，隔 Q12
        Dim sr As DataTable = DuBiao("select * from shuru order by Q9 asc")
        Dim y As Integer = If(Q(45) = "0", CYBT.Top + CYBT.PreferredHeight, 0) + 20
        For Each r As DataRow In sr.Rows
            '公式那一行不是要填的
            If r("Q11").ToString <> "0" Or r("Q8").ToString = "公式" Then Continue For
            Dim bq As New Label With {.Text = r("Q1").ToString, .AutoSize = True, .BackColor = Color.Transparent}
            bq.Font = New Font("宋体", 20, FontStyle.Regular, GraphicsUnit.Point, 134)
            ZiTi(r("Q2").ToString, bq)
            Dim k As New TextBox With {.Name = "SR" & r("Q0").ToString, .Tag = r}
            AddHandler k.KeyDown, AddressOf CYEsc
            k.Font = New Font("宋体", 20, FontStyle.Regular, GraphicsUnit.Point, 134)
            ZiTi(r("Q3").ToString, k)
            ' AutoSize is turned off when Q7 is numeric so the explicit height takes effect;
            ' otherwise the box keeps its font height.
            k.AutoSize = Not IsNumeric(r("Q7").ToString)
            k.Size = New Size(ShuZi(r("Q6").ToString, 250), ShuZi(r("Q7").ToString, k.Height))
            y = ShuZi(r("Q4").ToString, y)
            ' The default x makes the label end at one third of the panel width so the boxes line
            ' up: a 900 px panel and a 120 px label give x = 180 and the box at 300.
            Dim x As Integer = ShuZi(r("Q5").ToString, CY0.Width \ 3 - bq.PreferredWidth)
            bq.Location = New Point(x, y + (k.Height - bq.PreferredHeight) \ 2)
            k.Location = New Point(x + bq.PreferredWidth, y)
            CY0.Controls.Add(bq)
            CY0.Controls.Add(k)
            CYHang.Add(k)
            ' The next row goes below this box plus the Q12 gap (default 15): y = 80 with a 36 px
            ' box gives 131.
            y = y + k.Height + ShuZi(r("Q12").ToString, 15)
        Next

        '确定：q53×q54，上距 q55、左距 q56（空 = 下面居中）；关闭：q72 显示，q68×q69，上距 q70、左距 q71（空 = 右上角）
        CYQD = AnNiu(Q(52), Q(53), Q(54), "确定")
        ' By default the confirm button is centred 20 px above the panel bottom, and the close
        ' button sits in the top-right corner with a 5 px margin.
        CYQD.Location = New Point(ShuZi(Q(56), (CY0.Width - CYQD.Width) \ 2), ShuZi(Q(55), CY0.Height - CYQD.Height - 20))
        CYGB = AnNiu(Q(67), Q(68), Q(69), "关闭")
        CYGB.Location = New Point(ShuZi(Q(71), CY0.Width - CYGB.Width - 5), ShuZi(Q(70), 5))
        CYGB.Visible = (Q(72) = "0")

        ' Added to the form, not CY0, so it stays on screen after the panel is hidden; it stays
        ' invisible until a participant is confirmed.
        CYSY = New Label With {.AutoSize = True, .BackColor = Color.Transparent, .Visible = False}
        CYSY.Font = New Font("宋体", 20, FontStyle.Regular, GraphicsUnit.Point, 134)
        ZiTi(Q(64), CYSY)
        Controls.Add(CYSY)
    End Sub

    '图片按钮（宽 w、高 h，空 = 图片的大小）；没有图片时显示文字 wz
    Function AnNiu(ByVal tp As String, ByVal w As String, ByVal h As String, ByVal wz As String) As Button
        Dim img As Image = TuPian(tp)
        ' Text buttons default to 100×40 and picture buttons to the picture size, unless w or h
        ' are given. The button goes into CY0, so CY0 must exist first.
        AnNiu = New Button With {.Cursor = Cursors.Hand, .BackColor = Color.Transparent, .Size = New Size(100, 40)}
        If img Is Nothing Then
            AnNiu.Text = wz
        Else
            AnNiu.BackgroundImage = img
            AnNiu.BackgroundImageLayout = ImageLayout.Stretch
            AnNiu.FlatStyle = FlatStyle.Flat
            AnNiu.FlatAppearance.BorderSize = 0
            AnNiu.Size = img.Size
        End If
        AnNiu.Size = New Size(ShuZi(w, AnNiu.Width), ShuZi(h, AnNiu.Height))
        CY0.Controls.Add(AnNiu)
    End Function

    '确定：每个显示的输入框都要填；手机 11 位数字，身份证 15 位或 18 位（17 位数字加数字或 X）；
    '不允许重复时（q105、q30、q31、q104 不是 "0"），shuju 里已经有这个值的不能再参加
    Private Sub CYQD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CYQD.Click
        ' One slot per shuru row with Q0 from 1 to 4; higher-numbered rows are validated but not
        ' stored.
        Dim zhi() As String = {"", "", "", ""}
        For Each k As TextBox In CYHang
            Dim r As DataRow = k.Tag
            Dim s As String = Trim(k.Text)
            Dim i As Integer = CInt(r("Q0")) - 1
            Dim ts As String = ""
            If s = "" Then
                ts = "请输入" & r("Q1").ToString & "！"
            ElseIf r("Q8").ToString = "手机" And Not s Like "###########" Then
                ts = r("Q1").ToString & "必须是11位数字！"
            ElseIf r("Q8").ToString = "身份证" And Not (s Like "###############" Or s Like "#################[0-9Xx]") Then
                ts = r("Q1").ToString & "必须是15位或18位！"
            ElseIf i < 4 AndAlso Q(ChongFu(i)) <> "0" AndAlso YiCanJia(i, s) Then
                ts = r("Q1").ToString & "已经参加过抽奖了！"
            End If
            ' The first failing box stops the confirm: CanYu and ShengYu stay as they were and the
            ' panel stays open.
            If ts <> "" Then
                MsgBox(ts)
                k.Focus()
                Exit Sub
            End If
            If i < 4 Then zhi(i) = s
        Next
        CanYu = zhi
        ShengYu = ShuZi(Q(33), 1)
        ShengYuCiShu()
        CYSY.Visible = (Q(63) = "0")
        CYSY.BringToFront()
        GuanBi()
    End Sub

    'shuju 里第 i 个参与者的值（Q4 姓名、Q5 手机号、Q6 身份证号、Q7 其他）已经有 s
    Function YiCanJia(ByVal i As Integer, ByVal s As String) As Boolean
        Dim Cn As New OleDbConnection
        Cn.ConnectionString = DB_CnStr()
        Cn.Open()
        ' The column is picked by slot, e.g. i = 1 queries [q5]; the value goes in as a positional
        ' OleDb parameter.
        Dim com1 As New OleDbCommand("select [q0] from shuju where [q" & (i + 4) & "]=?", Cn)
        com1.Parameters.AddWithValue("?", s)
        Dim rd As OleDbDataReader = com1.ExecuteReader()
        ' True when at least one matching shuju row exists.
        YiCanJia = rd.Read()
        rd.Close()
        Cn.Close()
    End Function

    '框里的 Esc 交给抽奖界面（退出）；回车、空格还是框里的字
    Private Sub CYEsc(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then Form3_KeyDown(sender, e)
    End Sub

    ''' <summary>
    ''' Closing without confirming leaves ShengYu at zero or below, so the next AskParticipant call
    ''' shows the panel again.
    ''' </summary>
    Private Sub CYGB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CYGB.Click
        GuanBi()
    End Sub

    '关上输入区，回车、空格又回到抽奖界面
    Sub GuanBi()
        ' Clearing ActiveControl and focusing the form moves keyboard input off the hidden boxes
        ' and buttons, so keys reach the form again.
        CY0.Visible = False
        Me.ActiveControl = Nothing
        Me.Focus()
    End Sub
End Class
