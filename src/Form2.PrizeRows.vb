' Edits and shows the per-row settings of the prize table jiangxiang, one row per prize, keyed by
' Q0. Each editable text box is named with a prefix and the row's Q0 value, such as JX4_3. The
' handlers split the box name on "_" to find which row to update, and ShowJXGL rebuilds those same
' names to refill the boxes. Most handlers save only while isLoaded is True. Changing one box can
' set another box's text, which fires that box's handler in turn: JX5 feeds JX4, and JX4 triggers
' ShowJXGL, which rewrites JX6.
Imports System.Data.OleDb
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    '********************
    '*奖项设置 *
    '软件功能启动速决计算********
    '***********
    ''' <summary>
    ''' Fills the quick-pick list from the prize table. Q1 is the shown text and Q0 is the value.
    ''' </summary>
    Sub KuaiJieJian()
        ' The rows are read into a DataSet, so the connection can be closed once the ComboBox is
        ' bound.
        Dim cmd As OleDbCommand
        Dim conn1 As New OleDbConnection
        Dim MyAdapter As OleDbDataAdapter
        Dim objrow As DataRow
        Dim mydataset As New DataSet
        Dim mytable As DataTable
        conn1.ConnectionString = DB_CnStr()
        conn1.Open()
        cmd = New OleDbCommand()
        cmd.Connection = conn1
        cmd.CommandText = "select Q0,Q1 from jiangxiang order by Q0 asc"
        MyAdapter = New OleDbDataAdapter(cmd)
        MyAdapter.Fill(mydataset, "shuju")
        mytable = mydataset.Tables(0)
        ' A placeholder row with Q0 "0" and empty text is put at index 0, so the list starts with
        ' a blank "no choice" entry above the real prizes.
        objrow = mytable.NewRow
        objrow("Q0") = "0"
        objrow("Q1") = ""
        mytable.Rows.InsertAt(objrow, 0)
        ComboBox1.DataSource = mytable
        ComboBox1.DisplayMember = "Q1"
        ComboBox1.ValueMember = "Q0"
        conn1.Close()
        conn1 = Nothing
        ' The flag is set before KuaiJieJianShow runs, so that routine sees the list as filled.
        KuaiJieJianBoolean = True
        KuaiJieJianShow()
    End Sub
    Private Sub JX2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Edits are saved only while isLoaded is True. This keeps values loaded into the
        ' boxes from being written straight back.
        If isLoaded = True Then
            ' The row key is the part after "_" in the box name. For example, JX2_5 gives str(1) =
            ' "5".
            Dim str() As Object = Split(sender.name, "_")
            Dim num As Integer
            Dim cmd As OleDbCommand
            Dim conn1 As New OleDbConnection
            Dim sql As String
            conn1.ConnectionString = DB_CnStr()
            conn1.Open()
            ' Text that is not numeric, or is outside 0 up to but not including 360, is saved as
            ' 0. For example, "45" stays 45, while "360" or "abc" becomes 0. Writing 0 back into
            ' the box fires this handler again, and that pass saves 0.
            If IsDBNull(sender.text) Then
                num = 0
                sender.text = 0
            Else
                If Not IsNumeric(sender.text) Then
                    num = 0
                    sender.text = 0
                ElseIf sender.text < 0 Or sender.text >= 360 Then
                    num = 0
                    sender.text = 0
                Else
                    num = sender.text
                End If
            End If
            sql = "update jiangxiang set [q2]='" & num & "' where [q0]=" & str(1) & ""
            cmd = New OleDbCommand(sql, conn1)
            cmd.ExecuteNonQuery()
            conn1.Close()
            conn1 = Nothing
            '********************
            '启动软件速决
            JiangJD = num                      '记录一下当前奖项的大小
            JJiaoDu = JiangJD                  '记录下用的
            XJiaoDu = 0                        '把显示的角度初始化为0
            QuanShu = 0                        '转盘转动的数量初始化
            Zhuan()                            '启动一个旋转首先
            QiDongZhuangTai = 1                '启动计时器
            '*****************
        End If
    End Sub
    Private Sub JX2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' This runs on focus and does not depend on isLoaded. It saves nothing; it only starts a
        ' spin with the box's current value, and empty text counts as 0.
        Dim num As Integer
        '启动软件速决
        If IsDBNull(sender.text) Then
            num = 0
        Else
            If sender.text = "" Then
                num = 0
            Else
                num = sender.text
            End If
        End If
        JiangJD = num                      '记录一下当前奖项的大小
        JJiaoDu = JiangJD                  '记录下用的
        XJiaoDu = 0                        '把显示的角度初始化为0
        QuanShu = 0                        '转盘转动的数量初始化
        Zhuan()                            '启动一个旋转首先
        QiDongZhuangTai = 1                '启动计时器
        '*****************
    End Sub
    Private Sub JX3_click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim str() As Object
        Dim curpath As String
        Dim path As String
        Dim cmd As OleDbCommand
        Dim conn As New OleDbConnection
        Dim sql As String
        Try
            ' FileName is cleared before the dialog opens, so Cancel leaves an empty path and
            ' nothing is saved or played.
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "Wav　文件(*.wav)|*.wav"
            OpenFileDialog1.ShowDialog()
            str = Split(sender.name, "_")
            '*******
            conn.ConnectionString = DB_CnStr()
            conn.Open()
            '********************
            '保存路径

            curpath = System.Windows.Forms.Application.StartupPath
            path = OpenFileDialog1.FileName
            ' A file inside the startup folder is stored as a relative path. For example,
            ' StartupPath\snd\a.wav becomes snd\a.wav, with the leading separator dropped. Files
            ' elsewhere keep their full path.
            If Strings.Left(path, Len(curpath) + 1) = curpath & System.IO.Path.DirectorySeparatorChar Then
                path = Strings.Right(Replace(path, curpath, ""), Len(Replace(path, curpath, "")) - 1)
            End If
            If path <> "" Then
                ' The path goes in as a parameter, while the row key is joined into the SQL text.
                sql = "update jiangxiang set [q3]=? where [q0]=" & str(1) & ""
                cmd = New OleDbCommand(sql, conn)
                cmd.Parameters.AddWithValue("q3", path)
                cmd.ExecuteNonQuery()
                '********************
                '保存路径完毕
                PlayFile(path)
            End If
            conn.Close()
            conn = Nothing
        Catch ex As Exception
            ' Any failure, including a failed open of the database, is shown to the user with the
            ' LianXi text added, rather than being raised.
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)
        End Try
    End Sub
    Private Sub JX4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If isLoaded = True Then
            Dim str() As Object = Split(sender.name, "_")
            Dim num As Integer
            Dim cmd As OleDbCommand
            Dim conn1 As New OleDbConnection
            Dim sql As String
            conn1.ConnectionString = DB_CnStr()
            conn1.Open()
            If IsDBNull(sender.text) Then
                num = 0
                sender.text = 0
            Else
                ' ZhengShu decides whether the text is acceptable. Failing text, or a negative
                ' value, becomes 0, and accepted text is written back in CInt form.
                If Not ZhengShu(sender.text) Then
                    num = 0
                    sender.text = 0
                ElseIf sender.text < 0 Then
                    num = 0
                    sender.text = 0
                Else
                    num = sender.text
                    sender.text = CInt(sender.text)
                End If
            End If
            sql = "update jiangxiang set [q4]=" & CStr(num) & " where [q0]=" & str(1) & ""
            cmd = New OleDbCommand(sql, conn1)
            cmd.ExecuteNonQuery()
            conn1.Close()
            conn1 = Nothing
            ' Every saved change to a count refreshes all rows, so the JX6 percentages follow the
            ' new total.
            ShowJXGL()
        End If
    End Sub
    Private Sub JX5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If isLoaded = True Then
            Dim str() As Object = Split(sender.name, "_")
            Dim num As Integer
            Dim cmd As OleDbCommand
            Dim conn1 As New OleDbConnection
            Dim sql As String
            conn1.ConnectionString = DB_CnStr()
            conn1.Open()
            If IsDBNull(sender.text) Then
                num = 0
                sender.text = 0
            Else
                If Not ZhengShu(sender.text) Then
                    num = 0
                    sender.text = 0
                Else
                    ' Unlike JX4, there is no lower-bound check here before saving q5.
                    num = sender.text
                    sender.text = CInt(sender.text)
                End If
            End If
            sql = "update jiangxiang set [q5]=" & CStr(num) & " where [q0]=" & str(1) & ""
            cmd = New OleDbCommand(sql, conn1)
            cmd.ExecuteNonQuery()
            conn1.Close()
            conn1 = Nothing
            ' Outside the "按概率出奖" mode, the value is copied into the same row's JX4 box. That
            ' fires JX4_TextChanged, which saves q4 and refreshes the display.
            If T16.Text = "按概率出奖" Then
            Else
                If (num < 0) Then
                    Panel1.Controls.Item("JX4_" & str(1)).text = "0"
                Else
                    Panel1.Controls.Item("JX4_" & str(1)).text = num
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' This does nothing unless ShowJXGLbool is True. Every jiangxiang row must have matching JX4_,
    ''' JX5_ and JX6_ controls in Panel1.
    ''' </summary>
    Sub ShowJXGL()
        Dim cmd As OleDbCommand
        Dim conn1 As OleDbConnection
        Dim rsg As OleDbDataReader
        Dim i As Integer
        Dim Jx4Total As Integer
        If ShowJXGLbool Then
            ' The total comes from ZJS and is read once, before the loop, so every row's
            ' percentage uses the same divisor.
            Jx4Total = ZJS()
            conn1 = New OleDbConnection
            conn1.ConnectionString = DB_CnStr()
            conn1.Open()
            cmd = New OleDbCommand("select * from jiangxiang order by Q0 asc", conn1)
            rsg = cmd.ExecuteReader
            Do While rsg.Read()
                i = i + 1
                Panel1.Controls.Item("JX4_" & rsg("Q0")).Text = rsg("Q4").ToString     '中奖次数
                Panel1.Controls.Item("JX5_" & rsg("Q0")).Text = rsg("Q5").ToString     '中奖概率
                ' In "按概率出奖" mode JX4 is editable and highlighted. In the other mode JX4 is
                ' locked, takes JX5's value when Q5 is above 0, and JX5 gets the highlight.
                If T16.Text = "按概率出奖" Then
                    Panel1.Controls.Item("JX4_" & rsg("Q0")).BackColor = Color.PaleTurquoise
                    Panel1.Controls.Item("JX5_" & rsg("Q0")).BackColor = Color.White
                    Panel1.Controls.Item("JX4_" & rsg("Q0")).Enabled = True

                Else
                    Panel1.Controls.Item("JX4_" & rsg("Q0")).BackColor = Color.White
                    Panel1.Controls.Item("JX4_" & rsg("Q0")).Enabled = False
                    If CInt(rsg("Q5").ToString) > 0 Then
                        Panel1.Controls.Item("JX4_" & rsg("Q0")).Text = Panel1.Controls.Item("JX5_" & rsg("Q0")).text
                    End If
                    Panel1.Controls.Item("JX5_" & rsg("Q0")).BackColor = Color.PaleTurquoise

                End If
                ' The share is JX4 divided by the total times 100, rounded to 2 places. For
                ' example, 3 of 12 gives "25%". A total of 0 or less shows "0%", which avoids
                ' dividing by zero.
                If Jx4Total > 0 Then
                    Panel1.Controls.Item("JX6_" & rsg("Q0")).text = Math.Round(CInt(Panel1.Controls.Item("JX4_" & rsg("Q0")).Text) / Jx4Total * 100, 2) & "%"    '中奖概率
                Else
                    Panel1.Controls.Item("JX6_" & rsg("Q0")).text = "0%"
                End If
            Loop
            rsg.Close()
            conn1.Close()
            conn1 = Nothing
        End If
    End Sub
    Private Sub JX6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If isLoaded = True Then
            Dim str() As Object = Split(sender.name, "_")
            Dim cmd As OleDbCommand
            Dim conn1 As New OleDbConnection
            Dim sql As String
            conn1.ConnectionString = DB_CnStr()
            conn1.Open()
            ' Each change to a JX6 box is saved as text, including those made by ShowJXGL while
            ' isLoaded is True. Adding "" turns a Nothing value into an empty string for the
            ' parameter.
            sql = "update jiangxiang set [q6]=? where [q0]=" & str(1) & ""
            cmd = New OleDbCommand(sql, conn1)
            cmd.Parameters.AddWithValue("q6", sender.text & "")
            cmd.ExecuteNonQuery()
            conn1.Close()
            conn1 = Nothing
        End If
    End Sub
End Class
