Imports System.Data.OleDb
Public Class Form4

    Private Sub B1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B1.Click
        ' 密码存在 qnbase 第1行的 Q18，新数据库为空，这时不输入也能登录。
        If T1.Text = MiMa() Then
            ' The caller's title text picks the target. Any title other than this one opens the
            ' settings.
            If LTit.Text = "登录查看抽奖数据" Then
                Form5.Show()
            Else
                Form2.Show()
            End If
            ' Closes only after a successful login, so a wrong password keeps the window open for
            ' a retry.
            Me.Close()
        Else
            MsgBox("密码错误，请重新输入！")
        End If
    End Sub
    ' 读出登录密码（Form7 修改密码时也用）。
    Shared Function MiMa() As String
        Dim cndim As New OleDbConnection
        cndim.ConnectionString = DB_CnStr()
        cndim.Open()
        Dim cmm As New OleDbCommand("select Q18 from qnbase where Q0=1", cndim)
        ' Reads only the first matching row. No row, or a DBNull value, gives "".
        Dim drm As OleDbDataReader = cmm.ExecuteReader()
        MiMa = ""
        If drm.Read Then
            If Not Information.IsDBNull(drm("Q18")) Then MiMa = drm("Q18").ToString
        End If
        drm.Close()
        cndim.Close()
        cndim = Nothing
    End Function
    Shared Function DB_CnStr() As String
        DB_CnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "./images/sys/db.mdb;Jet OLEDB:Database Password=<DB_PASSWORD>"
    End Function
End Class
