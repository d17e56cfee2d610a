Imports System.Data.OleDb
Imports System.Drawing.Printing

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loaded again by PrintTicket for each ticket and read through XP by the page handler, which
    ''' runs during pd.Print.
    ''' </summary>
    Dim XiaoPiao As DataRow 'qnbase 第 3 行：打印设置
    Dim XiaoPiaoHang As List(Of String) '小票上的各行：奖项、参与者、时间
    Dim XiaoPiaoTu As String '奖品图片
    ''' <summary>
    ''' Running top position: reset per page; each helper adds its top spacing, draws, then adds its
    ''' height.
    ''' </summary>
    Dim XiaoPiaoY As Single '已经排到的高度

    '记录之后：勾选了"抽奖后打印小票"（Q1）就在默认打印机上打一张小票；打印失败只提示，这次抽奖照样记着
    Private Sub PrintTicket(ByVal prize As String, ByVal picture As String, ByVal drawTime As Date)
        Try
            Dim Cn As New OleDbConnection
            Cn.ConnectionString = DB_CnStr()
            Cn.Open()
            Dim qn As New DataTable
            Dim sr As New DataTable
            Dim da As New OleDbDataAdapter(New OleDbCommand("select * from qnbase where Q0=3", Cn))
            da.Fill(qn)
            ' Ordered by Q0 so row i lines up with CanYu(i); fewer than five rows makes the loop
            ' below throw, and the Catch shows the message.
            da = New OleDbDataAdapter(New OleDbCommand("select Q1 from shuru order by Q0", Cn))
            da.Fill(sr)
            Cn.Close()
            XiaoPiao = qn.Rows(0)
            If XP(1) <> "0" Then Exit Sub
            XiaoPiaoTu = picture
            XiaoPiaoHang = New List(Of String)
            If XP(29) = "0" Then XiaoPiaoHang.Add("中奖奖项：" & prize)
            '姓名、手机、身份证、其他、公式（Q30–Q34），名字用互动设置里的；CanYu 里没有公式的值时为空
            For i As Integer = 0 To 4
                ' CanYu from the input panel has four slots, so i = 4 (formula) prints an empty
                ' value.
                If XP(30 + i) = "0" Then XiaoPiaoHang.Add(sr.Rows(i)("Q1").ToString & "：" & If(i < CanYu.Length, CanYu(i), ""))
            Next
            If XP(35) = "0" Then XiaoPiaoHang.Add("时间：" & Format(drawTime, "yyyy-MM-dd HH:mm:ss"))
            Dim pd As New PrintDocument
            AddHandler pd.PrintPage, AddressOf XiaoPiao_PrintPage
            ' A new PrintDocument uses the default printer, and Print raises PrintPage before it
            ' returns.
            pd.Print()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Function XP(ByVal n As Integer) As String
        Return XiaoPiao("Q" & n).ToString
    End Function

    '从上往下排，每项先空出它的上间距；左距空时在打印区宽度（Q44，空 = 纸宽）里居中
    Private Sub XiaoPiao_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        ' Q44 narrows the printable width and the clip stops anything drawn past it; the centring
        ' below uses this width.
        Dim kuan As Integer = ShuZi(XP(44), e.PageBounds.Width)
        e.Graphics.SetClip(New Rectangle(0, 0, kuan, e.PageBounds.Height))
        XiaoPiaoY = 0
        ' Order from the top: top picture (settings Q4–Q7), three fixed texts, ticket lines, prize
        ' picture (Q40–Q43), bottom picture (Q10–Q13).
        If XP(2) = "0" Then XiaoPiaoTuPian(e.Graphics, kuan, XP(3), 4)
        If XP(14) = "0" Then XiaoPiaoWenZi(e.Graphics, kuan, XP(15), XP(16), XP(17), XP(18))
        If XP(19) = "0" Then XiaoPiaoWenZi(e.Graphics, kuan, XP(20), XP(21), XP(22), XP(23))
        If XP(24) = "0" Then XiaoPiaoWenZi(e.Graphics, kuan, XP(25), XP(26), XP(27), XP(28))
        ' Only the first ticket line gets the Q37 spacing; later lines pass an empty spacing,
        ' which adds nothing.
        Dim t As String = XP(37)
        For Each s As String In XiaoPiaoHang
            XiaoPiaoWenZi(e.Graphics, kuan, s, XP(36), t, XP(38))
            t = ""
        Next
        If XP(39) = "0" Then XiaoPiaoTuPian(e.Graphics, kuan, XiaoPiaoTu, 40)
        If XP(8) = "0" Then XiaoPiaoTuPian(e.Graphics, kuan, XP(9), 10)
    End Sub

    '图片宽 Q(n)、高 Q(n+1)（空 = 图片的大小），上间距 Q(n+2)，左距 Q(n+3)；读不到时是空白
    Sub XiaoPiaoTuPian(ByVal g As Graphics, ByVal kuan As Integer, ByVal lj As String, ByVal n As Integer)
        Dim img As Bitmap = TuPian(lj, XP(n), XP(n + 1), New Size(1, 1))
        XiaoPiaoY = XiaoPiaoY + ShuZi(XP(n + 2), 0)
        ' A blank left setting centres the picture: kuan 576 and a 200 px picture give x = 188.
        g.DrawImage(img, ShuZi(XP(n + 3), (kuan - img.Width) \ 2), XiaoPiaoY, img.Width, img.Height)
        XiaoPiaoY = XiaoPiaoY + img.Height
    End Sub

    '字体 zt 空时是黑色宋体 42 粗体（与 Form2 打印设置里显示的一样）
    Sub XiaoPiaoWenZi(ByVal g As Graphics, ByVal kuan As Integer, ByVal s As String, ByVal zt As String, ByVal t As String, ByVal l As String)
        ' The label only carries the font and colour that ZiTi applies, and it is disposed at the
        ' end.
        Dim lb As New Label
        lb.ForeColor = Color.Black
        lb.Font = New Font("宋体", 42, FontStyle.Bold, GraphicsUnit.Point, CType(134, Byte), False)
        ZiTi(zt, lb)
        Dim sz As SizeF = g.MeasureString(s, lb.Font)
        XiaoPiaoY = XiaoPiaoY + ShuZi(t, 0)
        ' The centring uses floating-point width: kuan 576 and text 300 wide give x = 138.
        g.DrawString(s, lb.Font, New SolidBrush(lb.ForeColor), ShuZi(l, (kuan - sz.Width) / 2), XiaoPiaoY)
        XiaoPiaoY = XiaoPiaoY + sz.Height
        lb.Dispose()
    End Sub
End Class
