''' <summary>
''' 中奖提示框（提示设置，q34 勾选时）：停下并记录之后盖在抽奖界面上，显示标题、提示信息、奖项名称和奖项图片，
''' 两张背景轮流显示。确定、关闭按钮或自动关闭把它关上；关上以前不能开始下一次抽奖。
''' </summary>
Partial Public Class Form3

    Friend WithEvents TS1 As Panel '提示框
    Friend WithEvents TSBT As Label '标题 q35
    Friend WithEvents TSXX As Label '提示信息 q89
    Friend WithEvents TSMC As Label '奖项名称
    Friend WithEvents TSTP As PictureBox '奖项图片
    Friend WithEvents TSQD As PictureBox '确定按钮 q77
    Friend WithEvents TSGB As PictureBox '关闭按钮 q83
    Friend WithEvents TSTimer1 As Timer '背景切换，间隔 q138 毫秒
    Friend WithEvents TSTimer2 As Timer '自动关闭，q37 秒
    ''' <summary>
    ''' Index 0 holds q137 and index 1 holds q75; either may be Nothing when not set.
    ''' </summary>
    Dim TSBJ(1) As Image '两张背景 q137、q75
    Dim TSi As Integer '现在显示的背景

    ''' <summary>
    ''' Reports through ByRef whether the prompt is showing; it is False before the panel has ever
    ''' been built.
    ''' </summary>
    Private Sub PromptOpen(ByRef open As Boolean)
        open = TS1 IsNot Nothing AndAlso TS1.Visible
    End Sub

    Private Sub ShowPrompt(ByVal prize As String, ByVal picture As String)
        If Q(34) <> "0" Then Exit Sub
        ' Controls and timers are created on the first prompt only; later prompts reuse them and
        ' just redo the layout and content below.
        If TS1 Is Nothing Then
            TS1 = New Panel With {.BackColor = Color.White, .BorderStyle = BorderStyle.FixedSingle}
            TSBT = New Label With {.AutoSize = True, .BackColor = Color.Transparent, .Font = New Font("宋体", 20, FontStyle.Bold, GraphicsUnit.Point, 134)}
            TSXX = New Label With {.AutoSize = True, .BackColor = Color.Transparent, .Font = New Font("宋体", 20, FontStyle.Regular, GraphicsUnit.Point, 134)}
            TSMC = New Label With {.AutoSize = True, .BackColor = Color.Transparent, .Font = New Font("宋体", 36, FontStyle.Bold, GraphicsUnit.Point, 134)}
            TSTP = New PictureBox With {.BackColor = Color.Transparent}
            TSQD = New PictureBox With {.BackColor = Color.Transparent, .Cursor = Cursors.Hand}
            TSGB = New PictureBox With {.BackColor = Color.Transparent, .Cursor = Cursors.Hand}
            '先加的在上面：按钮和文字盖住图片
            TS1.Controls.AddRange(New Control() {TSQD, TSGB, TSBT, TSXX, TSMC, TSTP})
            Controls.Add(TS1)
            ' Passing components ties the timers to the form's container so they are disposed with
            ' it.
            TSTimer1 = New Timer(components)
            TSTimer2 = New Timer(components)
        End If

        '全屏，或者 q38×q39 放在上距 q40、左距 q41（空则居中）
        If Q(74) = "0" Then
            TS1.Bounds = ClientRectangle
        Else
            TS1.Size = New Size(ShuZi(Q(38), 400), ShuZi(Q(39), 300))
            FangZai(TS1, ZhongXin(Q(41), Q(40), TS1.Size, ClientSize))
        End If
        TSBJ(0) = TuPian(Q(137))
        TSBJ(1) = TuPian(Q(75))
        TSi = 0
        TS1.BackgroundImage = TSBJ(0)
        Dim bj() As ImageLayout = {ImageLayout.Zoom, ImageLayout.None, ImageLayout.Tile, ImageLayout.Center, ImageLayout.Stretch}
        ' Same name-to-layout mapping as the input panel, keyed on q103; an unmatched or blank
        ' value falls back to Zoom.
        TS1.BackgroundImageLayout = bj(Math.Max(0, Array.IndexOf(New String() {"自适应", "正常", "平铺", "居中", "拉伸"}, Q(103))))

        TSBT.Text = Q(35)
        TSBT.Visible = (Q(73) = "0")
        ' The title has a fixed spot: horizontally centred, 10 px from the top.
        FangZai(TSBT, ZhongXin("", "10", TSBT.PreferredSize, TS1.Size))
        TSXX.Text = Q(89)
        ZiTi(Q(90), TSXX)
        TSXX.Visible = (Q(88) = "0")
        FangZai(TSXX, ZhongXin(Q(92), Q(91), TSXX.PreferredSize, TS1.Size))
        TSMC.Text = prize
        ZiTi(Q(94), TSMC)
        TSMC.Visible = (Q(93) = "0")
        FangZai(TSMC, ZhongXin(Q(96), Q(95), TSMC.PreferredSize, TS1.Size))
        ' Each PictureBox is sized to the image TuPian returns, so the picture and button sizes
        ' follow those images.
        TSTP.Image = TuPian(picture, Q(99), Q(100), New Size(200, 200))
        TSTP.Size = TSTP.Image.Size
        TSTP.Visible = (Q(97) = "0")
        FangZai(TSTP, ZhongXin(Q(102), Q(101), TSTP.Size, TS1.Size))
        TSQD.Image = TuPian(Q(77), Q(78), Q(79), New Size(100, 40))
        TSQD.Size = TSQD.Image.Size
        TSQD.Visible = (Q(76) = "0")
        FangZai(TSQD, ZhongXin(Q(81), Q(80), TSQD.Size, TS1.Size))
        TSGB.Image = TuPian(Q(83), Q(84), Q(85), New Size(40, 40))
        TSGB.Size = TSGB.Image.Size
        TSGB.Visible = (Q(82) = "0")
        FangZai(TSGB, ZhongXin(Q(87), Q(86), TSGB.Size, TS1.Size))

        ' BringToFront puts the prompt above the draw screen and the input panel.
        TS1.Visible = True
        TS1.BringToFront()
        TSTimer1.Interval = ShuZi(Q(138), 1000)
        TSTimer1.Start()
        If Q(36) = "0" Then
            ' q37 seconds become milliseconds, and blank gives 5000; Math.Max keeps the interval
            ' at least 1 because Timer rejects zero, so q37 = 0 closes after 1 ms.
            TSTimer2.Interval = Math.Max(1, ShuZi(Q(37), 5) * 1000)
            TSTimer2.Start()
        End If
    End Sub

    '两张背景轮流显示（没有设的那张跳过）
    Private Sub TSTimer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSTimer1.Tick
        ' Flips between 0 and 1; when the other background is missing, the current one stays, so a
        ' single background just remains on screen.
        TSi = 1 - TSi
        If TSBJ(TSi) IsNot Nothing Then TS1.BackgroundImage = TSBJ(TSi)
    End Sub

    '确定、关闭按钮和自动关闭
    Private Sub TSGuanBi(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSQD.Click, TSGB.Click, TSTimer2.Tick
        ' One handler serves confirm, close and auto-close. Stopping both timers keeps the
        ' background from flipping on a hidden panel and keeps an auto-close from firing later;
        ' once hidden, PromptOpen reports False.
        TSTimer1.Stop()
        TSTimer2.Stop()
        TS1.Visible = False
    End Sub
End Class
