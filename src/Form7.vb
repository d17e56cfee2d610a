Imports System.Data.OleDb
Public Class Form7

    Private Sub B1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B1.Click
        Dim cndim As New OleDbConnection
        cndim.ConnectionString = DB_CnStr()
        cndim.Open()
        ' 登录密码存在 qnbase 第1行的 Q18（Form4 登录时读取）。
        Dim cmm As New OleDbCommand("select Q18 from qnbase where Q0=1", cndim)
        Dim drm As OleDbDataReader = cmm.ExecuteReader()
        Dim MiMa As String = ""
        If drm.Read Then
            If Not Information.IsDBNull(drm("Q18")) Then MiMa = drm("Q18").ToString
        End If
        drm.Close()
        If T1.Text <> MiMa Then
            MsgBox("原密码错误，请重新输入！")
        ElseIf T2.Text <> T3.Text Then
            MsgBox("两次输入的新密码不一致，请重新输入！")
        Else
            cmm = New OleDbCommand("update qnbase set [q18]=? where [q0]=1", cndim)
            cmm.Parameters.AddWithValue("?", T2.Text)
            cmm.ExecuteNonQuery()
            MsgBox("密码修改成功！")
            Me.Close()
        End If
        cndim.Close()
        cndim = Nothing
    End Sub
    Function DB_CnStr() As String
        DB_CnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "./images/sys/db.mdb;Jet OLEDB:Database Password=<DB_PASSWORD>"
    End Function
End Class
