Imports System.Data.OleDb
Public Class Form7

    Private Sub B1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B1.Click
        ' 登录密码存在 qnbase 第1行的 Q18（Form4 登录时读取）。
        If T1.Text <> Form4.MiMa() Then
            MsgBox("原密码错误，请重新输入！")
        ElseIf T2.Text <> T3.Text Then
            MsgBox("两次输入的新密码不一致，请重新输入！")
        Else
            Dim cndim As New OleDbConnection
            cndim.ConnectionString = Form4.DB_CnStr()
            cndim.Open()
            ' Parameterized update of the single settings row.
            Dim cmm As New OleDbCommand("update qnbase set [q18]=? where [q0]=1", cndim)
            cmm.Parameters.AddWithValue("?", T2.Text)
            cmm.ExecuteNonQuery()
            cndim.Close()
            cndim = Nothing
            MsgBox("密码修改成功！")
            Me.Close()
        End If
    End Sub
End Class
