Imports System.Data.OleDb

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 打开设置界面：各控件显示 qnbase 第1行（Q0=1）的设置，再读输入项、打印设置和奖项。
    ''' 读入时 isLoaded 为 False，各控件的保存不动；ShowJX 最后把它设为 True。
    ''' </summary>
    Private Sub Form2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The SoundPlayer is created here, before any setting is read.
        SoundPlayer = New System.Media.SoundPlayer
        ' This contact text is appended to the error message that B3_Click shows.
        LianXi = "技术支持QQ：10000001 手机：13000000001、13000000002 固话：0000-00000000" & vbCrLf & "网站：www.belmedex.example 网店：cyvenex123.taobao.com "
        Dim conn As New OleDbConnection
        conn.ConnectionString = DB_CnStr()
        conn.Open()
        ' Only the row with Q0=1 is read; if there is no such row, the controls keep their
        ' designer values.
        Dim reader As OleDbDataReader = New OleDbCommand("select * from qnbase where Q0=1", conn).ExecuteReader()
        If reader.Read Then
            ' Tn 显示 Qn：勾选框 "0" 为勾选，按钮为字体，其余为文字。
            For i As Integer = 2 To 138
                ' Column Qi is shown on the control named Ti; Find searches nested containers too,
                ' and numbers that have no control are skipped.
                Dim s As String = reader("Q" & i).ToString
                Dim ctl() As Control = Me.Controls.Find("T" & i, True)
                If ctl.Length > 0 Then
                    If TypeOf ctl(0) Is CheckBox Then
                        ' Only the string "0" checks the box, so any other stored value, including
                        ' an empty one, leaves it unchecked.
                        CType(ctl(0), CheckBox).Checked = (s = "0")
                    ElseIf TypeOf ctl(0) Is NumericUpDown Then
                        ' Non-numeric text leaves the NumericUpDown at its current value.
                        If IsNumeric(s) Then CType(ctl(0), NumericUpDown).Value = s
                    ElseIf TypeOf ctl(0) Is Button Then
                        ZiTi(ctl(0), s)
                    Else
                        ctl(0).Text = s
                    End If
                End If
            Next
            ' Q107 drives a radio pair: "1" selects T107a, and every other value selects T107b.
            If reader("Q107").ToString = "1" Then
                T107a.Checked = True
            Else
                T107b.Checked = True
            End If
            ' B21 and B26 are outside the T-number loop, so their fonts are applied here from Q21
            ' and Q26.
            ZiTi(B21, reader("Q21").ToString)
            ZiTi(B26, reader("Q26").ToString)
            TuPian(Button1, reader("Q1").ToString)
            TuPian(B2, reader("Q3").ToString)
            TuPian(B3, reader("Q8").ToString)
            TuPian(Button2, reader("Q49").ToString)
            TuPian(Button3, reader("Q52").ToString)
            TuPian(Button4, reader("Q58").ToString)
            TuPian(Button5, reader("Q67").ToString)
            TuPian(Button8, reader("Q75").ToString)
            TuPian(Button7, reader("Q77").ToString)
            TuPian(Button6, reader("Q83").ToString)
            TuPian(Button12, reader("Q122").ToString)
            TuPian(Button21, reader("Q137").ToString)
            Try
                ' The image is copied into a new Bitmap so that disposing the original releases
                ' the file; if the load fails, the panel background stays as it was.
                Dim img As Image = Image.FromFile(Application.StartupPath & "/" & reader("Q3").ToString)
                Pan1.BackgroundImage = New Bitmap(img)
                img.Dispose()
            Catch ex As Exception
            End Try
            ' The pointer preview is built from the Q8 path, which is the same path that B3
            ' displays.
            ZhiZhen(reader("Q8").ToString)
        End If
        reader.Close()
        conn.Close()
        conn = Nothing
        ' 与各勾选框的处理一致的可用状态
        T42.Enabled = Not T13.Checked : T43.Enabled = Not T13.Checked
        T37.Enabled = T36.Checked
        T47.Enabled = Not T46.Checked : T48.Enabled = Not T46.Checked
        T38.Enabled = Not T74.Checked : T39.Enabled = Not T74.Checked
        ' Input items, print settings and prizes are read in this order; ShowJX comes last because
        ' it sets isLoaded to True.
        shuru()
        ShowPrint()
        ShowJX()
    End Sub

    ''' <summary>
    ''' 按 shuru() 读字体的方式把字体串（颜色,字体,大小,单位,字符集,竖排,粗,斜,下划线,删除线）用到控件上；
    ''' 空串为黑色宋体20，读不了的保持原样。
    ''' </summary>
    Sub ZiTi(ByVal Ctl As Control, ByVal FontStr As String)
        Try
            If FontStr = "" Then
                Ctl.ForeColor = Color.Black
                Ctl.Font = New Font("宋体", 20, FontStyle.Regular, GraphicsUnit.Point, 134, False)
            Else
                ' Ten comma-separated fields are expected, e.g.
                ' "#FF0000,Arial,12,3,134,False,1,0,0,0" gives red bold Arial 12 with GraphicsUnit
                ' 3 (Point). If a field is missing or cannot be converted, the exception is
                ' swallowed, and ForeColor may already have changed.
                Dim arr() As Object = Split(FontStr, ",")
                Ctl.ForeColor = ColorTranslator.FromHtml(arr(0))
                Dim style As FontStyle = FontStyle.Regular
                ' Each style flag is a field compared with 1, so "1" turns it on and "0" leaves it
                ' off.
                If arr(6) = 1 Then style = style Or FontStyle.Bold
                If arr(7) = 1 Then style = style Or FontStyle.Italic
                If arr(8) = 1 Then style = style Or FontStyle.Underline
                If arr(9) = 1 Then style = style Or FontStyle.Strikeout
                Ctl.Font = New Font(New FontFamily(CStr(arr(1))), CSng(arr(2)), style, CType(arr(3), GraphicsUnit), CByte(arr(4)), CType(arr(5), Boolean))
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' 按 ShowPrint 的方式在按钮上显示图片（相对 StartupPath 的路径），读不到时不变。
    ''' </summary>
    Sub TuPian(ByVal Btn As Button, ByVal PathStr As String)
        Try
            Dim imgxx As Image = Image.FromFile(Application.StartupPath + "/" + PathStr)
            ' The image is stretched to the button size less 2 pixels, e.g. a 100×50 button gets a
            ' 98×48 image, so the aspect ratio is not kept.
            Dim bmpx As Bitmap = New Bitmap(imgxx, Btn.Width - 2, Btn.Height - 2)
            imgxx.Dispose()
            Btn.Image = bmpx
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' 指针预览：bmp 与 ZZ1 一样大，PzzSave 为指针图片（大于 ZZ1 时按比例缩小），po 把它放在中央，
    ''' Zhuan 再把它转到当前角度 JJiaoDu。图片读不到时预览为空白。
    ''' </summary>
    Sub ZhiZhen(ByVal PathStr As String)
        ' Only ZZ1.Width is used as bmpsize, so the centring below treats the preview as square.
        bmpsize = ZZ1.Width
        bmp = New Bitmap(ZZ1.Width, ZZ1.Height)
        gr = Graphics.FromImage(bmp)
        ' The angle is reset to 0 before the new pointer is drawn.
        SJiaoDu = 0
        Try
            Dim img As Image = Image.FromFile(Application.StartupPath & "/" & PathStr)
            ' k never exceeds 1, so images are only shrunk: with bmpsize 200, a 400×100 image
            ' gives k=0.5 and a 200×50 copy.
            Dim k As Single = Math.Min(1, bmpsize / Math.Max(img.Width, img.Height))
            PzzSave = New Bitmap(img, CInt(img.Width * k), CInt(img.Height * k))
            img.Dispose()
        Catch ex As Exception
            PzzSave = New Bitmap(1, 1)
        End Try
        ' This centres the pointer; for the 200×50 example, po is (0, 75).
        po = New PointF((bmpsize - PzzSave.Width) / 2, (bmpsize - PzzSave.Height) / 2)
        Zhuan()
    End Sub

    ''' <summary>
    ''' 指针图片，同 B2（转盘图片）：程序目录外的图片复制到 images 下，相对路径存入 q8，显示在 B3 和预览上。
    ''' </summary>
    Private Sub B3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B3.Click
        Try
            ' The name is cleared first so that cancelling the dialog leaves it empty and nothing
            ' is changed.
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "All Image Files|*.bmp;*.gif;*.jpeg;*.jpg;*.png"
            OpenFileDialog1.ShowDialog()
            Dim StartPath As String = Application.StartupPath
            Dim FilePath = OpenFileDialog1.FileName
            If FilePath <> "" Then
                ' A file under the program folder is stored as a relative path, e.g.
                ' StartupPath\images\p.png becomes images\p.png.
                If Microsoft.VisualBasic.Left(FilePath, Len(StartPath) + 1) = StartPath & System.IO.Path.DirectorySeparatorChar Then
                    FilePath = Microsoft.VisualBasic.Right(Replace(FilePath, StartPath, ""), Len(Replace(FilePath, StartPath, "")) - 1)
                Else
                    '压缩图片
                    Using YuanTu As Image = Image.FromFile(OpenFileDialog1.FileName)
                        Pzz = GetMinPic(YuanTu)
                        ' The processed copy is saved under images with the original file name; a
                        ' save error falls to the Catch below.
                        Pzz.Save(Application.StartupPath & "/images/" & System.IO.Path.GetFileName(OpenFileDialog1.FileName))
                        Pzz.Dispose()
                    End Using
                    Pzz = Nothing
                    FilePath = "images/" & System.IO.Path.GetFileName(OpenFileDialog1.FileName)
                End If
                ' The relative path is written to column q8 of row 1, and then the button and the
                ' preview are refreshed from it.
                EditTextSub(FilePath, "q8", 1)
                TuPian(B3, FilePath)
                ZhiZhen(FilePath)
            End If
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)
        End Try
    End Sub

    ''' <summary>
    ''' 按下左键开始拖动无边框窗体，记下按下的位置（Form2_MouseMove 移动，Form2_MouseUp 结束）。
    ''' </summary>
    Private Sub Form2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' Only the left button starts a drag; oPointClicked is in client coordinates of the form.
        If e.Button = MouseButtons.Left Then
            bFormDragging = True
            oPointClicked = New Point(e.X, e.Y)
        End If
    End Sub

End Class
