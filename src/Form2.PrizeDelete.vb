' Two handlers keep the jiangxiang table in step with prize controls, finding each row by the text
' after the underscore in the sender's name. A text edit stores a whole number into q8; a delete
' click removes the row, then Panel1 is cleared and ShowJX is called. Each handler opens and
' closes its own connection from DB_CnStr.
Imports Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Management

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Private Sub JX8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Saves only while isLoaded is True; while False, text changes are ignored.
        If isLoaded = True Then

            ' A name such as JX8_5 gives key 5; without an underscore, arrAction(1) fails.
            Dim arrAction() As Object = Split(sender.name, "_") '分割字符串   


            Dim Conn As OleDbConnection
            Dim cmd As OleDbCommand
            Dim sql As String

            Conn = New OleDbConnection()
            Conn.ConnectionString = DB_CnStr()
            Conn.Open()


            Dim N As Integer
            ' Empty or non-numeric input is stored as 0 and also shown as 0.
            If IsDBNull(sender.text) = True Then
                N = 0
                sender.text = 0
            Else
                If Not ZhengShu(sender.text) Then
                    N = 0
                    sender.text = 0
                Else
                    ' CInt rounds, so "3.7" becomes 4; values beyond Integer range fail ZhengShu.
                    N = CInt(sender.text) : sender.text = CInt(sender.text)
                End If
            End If

            sql = "update jiangxiang set [q8]=? where [q0]=?"

            cmd = New OleDbCommand(sql, Conn)
            ' OleDb binds ? parameters by position, so N must be added before the key.
            cmd.Parameters.AddWithValue("?", N)
            cmd.Parameters.AddWithValue("?", arrAction(1))
            cmd.ExecuteNonQuery()


            Conn.Close()
            Conn = Nothing
        End If

    End Sub


    '删除奖项
    Private Sub JXDel_click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim arrAction() As Object = Split(sender.name, "_") '分割字符串   

        Dim Conn As OleDbConnection
        Dim cmd As OleDbCommand
        Dim sql As String
        Conn = New OleDbConnection()
        Conn.ConnectionString = DB_CnStr()

        Conn.Open()
        sql = "delete * from jiangxiang where [q0]=?"
        cmd = New OleDbCommand(sql, Conn)
        cmd.Parameters.AddWithValue("?", arrAction(1))
        cmd.ExecuteNonQuery()


        Conn.Close()
        Conn = Nothing

        ' Clearing first removes the deleted prize's controls, which would otherwise stay on
        ' Panel1.
        Panel1.Controls.Clear()
        ShowJX() '显示奖项

    End Sub
End Class
