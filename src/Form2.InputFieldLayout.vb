' Saves edits made on Form2 to the database as they happen. Each text or check box handler turns
' its control's value into one UPDATE on a fixed row and column of table shuru or qnbase, and
' Button2 records an image path. The text handlers share one pipeline: read Text, reduce it to an
' integer string or empty via ZhengShu and CType, write the result back to the control, then store
' that string. Every handler opens its own OleDbConnection from DB_CnStr and closes it after its
' single command. The form-wide isLoaded flag gates each change handler, while Button2 runs on
' every click and uses the field Pzz for the image it saves.
Imports System.Data.OleDb

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores SR5f in column q4 of the shuru row whose q0 is 5. In the handlers below, the digit in
    ''' the control name picks the row and the letter picks the column: g is q5, h is q6, i is q7
    ''' and j is q12.
    ''' </summary>
    Private Sub SR5f_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SR5f.TextChanged
        ' Nothing is read or written unless isLoaded is True, so Text set from code while
        ' it is not True changes no row. The same guard heads every handler below.
        If isLoaded = True Then
            ' The connection is opened before the text is checked, so input that ends up empty
            ' still costs an open and an UPDATE that stores an empty string.
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim msg As String = SR5f.Text
            If IsDBNull(msg) Then
                msg = ""
            ElseIf ZhengShu(msg) = False Then
                msg = ""
            Else
                ' CType rounds to the nearest Integer, with halves going to even: "12.6" becomes
                ' "13", "2.5" becomes "2" and "1e3" becomes "1000". A number outside the Integer
                ' range fails ZhengShu and is cleared like text.
                msg = CStr(CType(msg, Integer))
            End If
            ' Writing the normalized text back makes the box show what is stored. When it differs
            ' from what was typed, for example "12.6" becoming "13", setting Text raises
            ' TextChanged again, so this handler re-enters with "13" and runs its own UPDATE
            ' before the outer call finishes with the same value.
            SR5f.Text = msg
            Dim myCommand As OleDbCommand
            Dim sqlstr As String
            ' The value is embedded as a quoted literal, so q4 receives text: "13", or '' for
            ' cleared input. After the step above it holds at most a minus sign and digits.
            sqlstr = "update shuru set [q4]='" + SR5f.Text + "' where [q0]=5"
            myCommand = New OleDbCommand(sqlstr, cn)
            ' The affected-row count is ignored; if no shuru row has q0 = 5 the UPDATE succeeds
            ' and nothing is stored.
            myCommand.ExecuteNonQuery()
            ' No Try surrounds the database work, so an exception from Open or ExecuteNonQuery
            ' leaves the handler and reaches whatever changed the text.
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Column q5 of shuru row 1; SR2g to SR5g fill q5 of rows 2 to 5, so the g boxes together cover
    ''' one column across the five rows.
    ''' </summary>
    Private Sub SR1g_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SR1g.TextChanged
        If isLoaded = True Then
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim msg As String = SR1g.Text
            If IsDBNull(msg) Then
                msg = ""
            ElseIf ZhengShu(msg) = False Then
                msg = ""
            Else
                ' If ZhengShu accepts "007", CType yields 7 and the stored text is "7", so leading
                ' zeros do not reach the table.
                msg = CStr(CType(msg, Integer))
            End If
            SR1g.Text = msg
            Dim myCommand As OleDbCommand
            Dim sqlstr As String
            ' Typing "250" raises TextChanged once per keystroke, so this row's q5 is written as
            ' "2", then "25", then "250".
            sqlstr = "update shuru set [q5]='" + SR1g.Text + "' where [q0]=1"
            myCommand = New OleDbCommand(sqlstr, cn)
            myCommand.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Row 2, column q5, with the same clean-up and write as SR1g.
    ''' </summary>
    Private Sub SR2g_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SR2g.TextChanged
        If isLoaded = True Then
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim msg As String = SR2g.Text
            If IsDBNull(msg) Then
                msg = ""
            ElseIf ZhengShu(msg) = False Then
                msg = ""
            Else
                msg = CStr(CType(msg, Integer))
            End If
            SR2g.Text = msg
            Dim myCommand As OleDbCommand
            Dim sqlstr As String
            sqlstr = "update shuru set [q5]='" + SR2g.Text + "' where [q0]=2"
            myCommand = New OleDbCommand(sqlstr, cn)
            myCommand.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Row 3, column q5; only the control and the q0 value differ from SR1g.
    ''' </summary>
    Private Sub SR3g_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SR3g.TextChanged
        If isLoaded = True Then
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim msg As String = SR3g.Text
            If IsDBNull(msg) Then
                msg = ""
            ElseIf ZhengShu(msg) = False Then
                msg = ""
            Else
                msg = CStr(CType(msg, Integer))
            End If
            SR3g.Text = msg
            Dim myCommand As OleDbCommand
            Dim sqlstr As String
            sqlstr = "update shuru set [q5]='" + SR3g.Text + "' where [q0]=3"
            myCommand = New OleDbCommand(sqlstr, cn)
            myCommand.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Row 4, column q5.
    ''' </summary>
    Private Sub SR4g_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SR4g.TextChanged
        If isLoaded = True Then
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim msg As String = SR4g.Text
            If IsDBNull(msg) Then
                msg = ""
            ElseIf ZhengShu(msg) = False Then
                msg = ""
            Else
                msg = CStr(CType(msg, Integer))
            End If
            SR4g.Text = msg
            Dim myCommand As OleDbCommand
            Dim sqlstr As String
            sqlstr = "update shuru set [q5]='" + SR4g.Text + "' where [q0]=4"
            myCommand = New OleDbCommand(sqlstr, cn)
            myCommand.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Row 5, column q5. SR5f writes another column of the same row, so the two handlers never
    ''' overwrite each other.
    ''' </summary>
    Private Sub SR5g_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SR5g.TextChanged
        If isLoaded = True Then
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim msg As String = SR5g.Text
            If IsDBNull(msg) Then
                msg = ""
            ElseIf ZhengShu(msg) = False Then
                msg = ""
            Else
                msg = CStr(CType(msg, Integer))
            End If
            SR5g.Text = msg
            Dim myCommand As OleDbCommand
            Dim sqlstr As String
            sqlstr = "update shuru set [q5]='" + SR5g.Text + "' where [q0]=5"
            myCommand = New OleDbCommand(sqlstr, cn)
            myCommand.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Starts the h set, which writes column q6 of shuru rows 1 to 5 in the same way.
    ''' </summary>
    Private Sub SR1h_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SR1h.TextChanged
        If isLoaded = True Then
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim msg As String = SR1h.Text
            If IsDBNull(msg) Then
                msg = ""
            ElseIf ZhengShu(msg) = False Then
                msg = ""
            Else
                msg = CStr(CType(msg, Integer))
            End If
            SR1h.Text = msg
            Dim myCommand As OleDbCommand
            Dim sqlstr As String
            ' Adding a field to this family means changing the column name and q0 value in this
            ' string and pointing the Handles clause at the new control.
            sqlstr = "update shuru set [q6]='" + SR1h.Text + "' where [q0]=1"
            myCommand = New OleDbCommand(sqlstr, cn)
            myCommand.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Row 2, column q6.
    ''' </summary>
    Private Sub SR2h_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SR2h.TextChanged
        If isLoaded = True Then
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim msg As String = SR2h.Text
            If IsDBNull(msg) Then
                msg = ""
            ElseIf ZhengShu(msg) = False Then
                msg = ""
            Else
                msg = CStr(CType(msg, Integer))
            End If
            SR2h.Text = msg
            Dim myCommand As OleDbCommand
            Dim sqlstr As String
            sqlstr = "update shuru set [q6]='" + SR2h.Text + "' where [q0]=2"
            myCommand = New OleDbCommand(sqlstr, cn)
            myCommand.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Row 3, column q6.
    ''' </summary>
    Private Sub SR3h_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SR3h.TextChanged
        If isLoaded = True Then
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim msg As String = SR3h.Text
            If IsDBNull(msg) Then
                msg = ""
            ElseIf ZhengShu(msg) = False Then
                msg = ""
            Else
                msg = CStr(CType(msg, Integer))
            End If
            SR3h.Text = msg
            Dim myCommand As OleDbCommand
            Dim sqlstr As String
            sqlstr = "update shuru set [q6]='" + SR3h.Text + "' where [q0]=3"
            myCommand = New OleDbCommand(sqlstr, cn)
            myCommand.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Row 4, column q6.
    ''' </summary>
    Private Sub SR4h_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SR4h.TextChanged
        If isLoaded = True Then
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim msg As String = SR4h.Text
            If IsDBNull(msg) Then
                msg = ""
            ElseIf ZhengShu(msg) = False Then
                msg = ""
            Else
                msg = CStr(CType(msg, Integer))
            End If
            SR4h.Text = msg
            Dim myCommand As OleDbCommand
            Dim sqlstr As String
            sqlstr = "update shuru set [q6]='" + SR4h.Text + "' where [q0]=4"
            myCommand = New OleDbCommand(sqlstr, cn)
            myCommand.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Row 5, column q6.
    ''' </summary>
    Private Sub SR5h_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SR5h.TextChanged
        If isLoaded = True Then
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim msg As String = SR5h.Text
            If IsDBNull(msg) Then
                msg = ""
            ElseIf ZhengShu(msg) = False Then
                msg = ""
            Else
                msg = CStr(CType(msg, Integer))
            End If
            SR5h.Text = msg
            Dim myCommand As OleDbCommand
            Dim sqlstr As String
            sqlstr = "update shuru set [q6]='" + SR5h.Text + "' where [q0]=5"
            myCommand = New OleDbCommand(sqlstr, cn)
            myCommand.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Starts the i set, which writes column q7 of shuru rows 1 to 5.
    ''' </summary>
    Private Sub SR1i_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SR1i.TextChanged
        If isLoaded = True Then
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim msg As String = SR1i.Text
            If IsDBNull(msg) Then
                msg = ""
            ElseIf ZhengShu(msg) = False Then
                msg = ""
            Else
                msg = CStr(CType(msg, Integer))
            End If
            SR1i.Text = msg
            Dim myCommand As OleDbCommand
            Dim sqlstr As String
            sqlstr = "update shuru set [q7]='" + SR1i.Text + "' where [q0]=1"
            myCommand = New OleDbCommand(sqlstr, cn)
            myCommand.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Row 2, column q7.
    ''' </summary>
    Private Sub SR2i_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SR2i.TextChanged
        If isLoaded = True Then
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim msg As String = SR2i.Text
            If IsDBNull(msg) Then
                msg = ""
            ElseIf ZhengShu(msg) = False Then
                msg = ""
            Else
                msg = CStr(CType(msg, Integer))
            End If
            SR2i.Text = msg
            Dim myCommand As OleDbCommand
            Dim sqlstr As String
            sqlstr = "update shuru set [q7]='" + SR2i.Text + "' where [q0]=2"
            myCommand = New OleDbCommand(sqlstr, cn)
            myCommand.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Row 3, column q7.
    ''' </summary>
    Private Sub SR3i_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SR3i.TextChanged
        If isLoaded = True Then
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim msg As String = SR3i.Text
            If IsDBNull(msg) Then
                msg = ""
            ElseIf ZhengShu(msg) = False Then
                msg = ""
            Else
                msg = CStr(CType(msg, Integer))
            End If
            SR3i.Text = msg
            Dim myCommand As OleDbCommand
            Dim sqlstr As String
            sqlstr = "update shuru set [q7]='" + SR3i.Text + "' where [q0]=3"
            myCommand = New OleDbCommand(sqlstr, cn)
            myCommand.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Row 4, column q7.
    ''' </summary>
    Private Sub SR4i_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SR4i.TextChanged
        If isLoaded = True Then
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim msg As String = SR4i.Text
            If IsDBNull(msg) Then
                msg = ""
            ElseIf ZhengShu(msg) = False Then
                msg = ""
            Else
                msg = CStr(CType(msg, Integer))
            End If
            SR4i.Text = msg
            Dim myCommand As OleDbCommand
            Dim sqlstr As String
            sqlstr = "update shuru set [q7]='" + SR4i.Text + "' where [q0]=4"
            myCommand = New OleDbCommand(sqlstr, cn)
            myCommand.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Row 5, column q7.
    ''' </summary>
    Private Sub SR5i_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SR5i.TextChanged
        If isLoaded = True Then
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim msg As String = SR5i.Text
            If IsDBNull(msg) Then
                msg = ""
            ElseIf ZhengShu(msg) = False Then
                msg = ""
            Else
                msg = CStr(CType(msg, Integer))
            End If
            SR5i.Text = msg
            Dim myCommand As OleDbCommand
            Dim sqlstr As String
            sqlstr = "update shuru set [q7]='" + SR5i.Text + "' where [q0]=5"
            myCommand = New OleDbCommand(sqlstr, cn)
            myCommand.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Starts the j set, which writes column q12 of shuru rows 1 to 5.
    ''' </summary>
    Private Sub SR1j_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SR1j.TextChanged
        If isLoaded = True Then
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim msg As String = SR1j.Text
            If IsDBNull(msg) Then
                msg = ""
            ElseIf ZhengShu(msg) = False Then
                msg = ""
            Else
                msg = CStr(CType(msg, Integer))
            End If
            SR1j.Text = msg
            Dim myCommand As OleDbCommand
            Dim sqlstr As String
            sqlstr = "update shuru set [q12]='" + SR1j.Text + "' where [q0]=1"
            myCommand = New OleDbCommand(sqlstr, cn)
            myCommand.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Row 2, column q12.
    ''' </summary>
    Private Sub SR2j_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SR2j.TextChanged
        If isLoaded = True Then
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim msg As String = SR2j.Text
            If IsDBNull(msg) Then
                msg = ""
            ElseIf ZhengShu(msg) = False Then
                msg = ""
            Else
                msg = CStr(CType(msg, Integer))
            End If
            SR2j.Text = msg
            Dim myCommand As OleDbCommand
            Dim sqlstr As String
            sqlstr = "update shuru set [q12]='" + SR2j.Text + "' where [q0]=2"
            myCommand = New OleDbCommand(sqlstr, cn)
            myCommand.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Row 3, column q12.
    ''' </summary>
    Private Sub SR3j_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SR3j.TextChanged
        If isLoaded = True Then
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim msg As String = SR3j.Text
            If IsDBNull(msg) Then
                msg = ""
            ElseIf ZhengShu(msg) = False Then
                msg = ""
            Else
                msg = CStr(CType(msg, Integer))
            End If
            SR3j.Text = msg
            Dim myCommand As OleDbCommand
            Dim sqlstr As String
            sqlstr = "update shuru set [q12]='" + SR3j.Text + "' where [q0]=3"
            myCommand = New OleDbCommand(sqlstr, cn)
            myCommand.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Row 4, column q12.
    ''' </summary>
    Private Sub SR4j_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SR4j.TextChanged
        If isLoaded = True Then
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim msg As String = SR4j.Text
            If IsDBNull(msg) Then
                msg = ""
            ElseIf ZhengShu(msg) = False Then
                msg = ""
            Else
                msg = CStr(CType(msg, Integer))
            End If
            SR4j.Text = msg
            Dim myCommand As OleDbCommand
            Dim sqlstr As String
            sqlstr = "update shuru set [q12]='" + SR4j.Text + "' where [q0]=4"
            myCommand = New OleDbCommand(sqlstr, cn)
            myCommand.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Row 5, column q12, the last of the shuru fields in this file.
    ''' </summary>
    Private Sub SR5j_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SR5j.TextChanged
        If isLoaded = True Then
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim msg As String = SR5j.Text
            If IsDBNull(msg) Then
                msg = ""
            ElseIf ZhengShu(msg) = False Then
                msg = ""
            Else
                msg = CStr(CType(msg, Integer))
            End If
            SR5j.Text = msg
            Dim myCommand As OleDbCommand
            Dim sqlstr As String
            sqlstr = "update shuru set [q12]='" + SR5j.Text + "' where [q0]=5"
            myCommand = New OleDbCommand(sqlstr, cn)
            myCommand.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Stores T45's check state in q45 of the single qnbase row q0 = 1, inverted: a checked box
    ''' writes '0' and an unchecked one writes '1', both as quoted text.
    ''' </summary>
    Private Sub T45_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T45.CheckedChanged
        If isLoaded = True Then
            Dim myCommand As OleDbCommand
            Dim sqlstr As String
            Dim ZhuangTai As String
            If T45.Checked = True Then
                ZhuangTai = "0"
            Else
                ZhuangTai = "1"
            End If
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            ' Because of the inversion, anything comparing q45 with this box must map "0" to
            ' checked and "1" to unchecked.
            sqlstr = "update qnbase set [q45]='" + ZhuangTai + "' where [q0]=1"
            myCommand = New OleDbCommand(sqlstr, cn)
            myCommand.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Works like T45 for column q46, and also locks T47 and T48: checking stores '0' and disables
    ''' both boxes, unchecking stores '1' and enables them.
    ''' </summary>
    Private Sub T46_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T46.CheckedChanged
        If isLoaded = True Then
            Dim myCommand As OleDbCommand
            Dim sqlstr As String
            Dim ZhuangTai As String
            If T46.Checked = True Then
                ZhuangTai = "0"
                ' The Enabled changes sit inside the isLoaded check, so while isLoaded is not
                ' True, toggling T46 changes neither q46 nor the state of T47 and T48.
                T47.Enabled = False
                T48.Enabled = False
            Else
                ZhuangTai = "1"
                T47.Enabled = True
                T48.Enabled = True
            End If
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            sqlstr = "update qnbase set [q46]='" + ZhuangTai + "' where [q0]=1"
            myCommand = New OleDbCommand(sqlstr, cn)
            myCommand.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Integer text for q47 of qnbase row 1, cleaned like the shuru fields. While T46 is checked
    ''' the box is disabled, so the user cannot edit it, but code can still set its Text and trigger
    ''' this write.
    ''' </summary>
    Private Sub T47_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T47.TextChanged
        If isLoaded = True Then
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim msg As String = T47.Text
            If IsDBNull(msg) Then
                msg = ""
            ElseIf ZhengShu(msg) = False Then
                msg = ""
            Else
                msg = CStr(CType(msg, Integer))
            End If
            T47.Text = msg
            Dim myCommand As OleDbCommand
            Dim sqlstr As String
            sqlstr = "update qnbase set [q47]='" + T47.Text + "' where [q0]=1"
            myCommand = New OleDbCommand(sqlstr, cn)
            myCommand.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Integer text for q48 of qnbase row 1, locked together with T47 by T46.
    ''' </summary>
    Private Sub T48_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T48.TextChanged
        If isLoaded = True Then
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim msg As String = T48.Text
            If IsDBNull(msg) Then
                msg = ""
            ElseIf ZhengShu(msg) = False Then
                msg = ""
            Else
                msg = CStr(CType(msg, Integer))
            End If
            T48.Text = msg
            Dim myCommand As OleDbCommand
            Dim sqlstr As String
            sqlstr = "update qnbase set [q48]='" + T48.Text + "' where [q0]=1"
            myCommand = New OleDbCommand(sqlstr, cn)
            myCommand.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick an image and records its path relative to the program folder. A file
    ''' already under StartupPath keeps its place; any other file goes through GetMinPic, and the
    ''' result is saved into StartupPath/images under the same file name. The path then goes to
    ''' EditTextSub, and the button shows the picture as a preview. It has no isLoaded check.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Dim strPath As String
            ' Clearing FileName first means a cancelled dialog leaves it empty, and the FilePath
            ' <> "" test below then skips all work; the DialogResult itself is never read.
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "All Image Files|*.bmp;*.gif;*.jpeg;*.jpg;*.png"
            OpenFileDialog1.ShowDialog()
            strPath = System.Windows.Forms.Application.StartupPath
            Dim FilePath As String = OpenFileDialog1.FileName
            If FilePath <> "" Then
                ' The separator is part of the prefix test so that a sibling folder is not taken
                ' for the program folder. With StartupPath "C:\App", the file "C:\App2\x.png"
                ' gives "C:\App2", which does not equal "C:\App\".
                If Strings.Left(FilePath, Len(strPath) + 1) = strPath & System.IO.Path.DirectorySeparatorChar Then
                    ' Example: StartupPath "C:\App" and file "C:\App\images\a.png". Replace leaves
                    ' "\images\a.png" (13 characters), and Right with 12 drops the leading
                    ' separator, giving "images\a.png".
                    FilePath = Strings.Right(Replace(FilePath, strPath, ""), Len(Replace(FilePath, strPath, "")) - 1)
                Else
                    ' At this point FilePath holds only the target folder; it is replaced by the
                    ' relative file path after the save.
                    FilePath = System.Windows.Forms.Application.StartupPath + "/images/"
                    ' Using disposes the loaded original once the copy is saved, which releases
                    ' the file lock that Image.FromFile holds on the source.
                    Using YuanTu As Image = Image.FromFile(OpenFileDialog1.FileName)
                        Pzz = GetMinPic(YuanTu)
                        ' The copy keeps the source's file name, so a later image with the same
                        ' name from another folder targets the same file in images.
                        Pzz.Save(FilePath + System.IO.Path.GetFileName(OpenFileDialog1.FileName))
                        ' Pzz is disposed right after saving and set to Nothing, so the field
                        ' holds no image once this branch ends.
                        Pzz.Dispose()
                    End Using
                    Pzz = Nothing
                    ' Both branches leave FilePath relative to StartupPath. That relative form is what
                    ' q49 holds and what the preview joins back onto StartupPath.
                    FilePath = "images/" + System.IO.Path.GetFileName(OpenFileDialog1.FileName)
                End If
                ' EditTextSub receives the relative path together with "q49" and 1. It runs before
                ' the preview, so a preview failure below does not undo the stored path.
                EditTextSub(FilePath, "q49", 1)
                ' Any error while building the preview is swallowed; the button keeps its previous
                ' image even though the new path has already been handed on.
                Try
                    ' The preview reloads from disk at StartupPath + "/" + FilePath. In the second
                    ' branch it therefore shows the saved GetMinPic result, not the original file.
                    Dim ipic As System.Drawing.Image = System.Drawing.Image.FromFile(System.Windows.Forms.Application.StartupPath + "/" + FilePath)
                    ' The new Bitmap is scaled to the button less 2 pixels each way: a 100 × 40
                    ' button gets a 98 × 38 image. Because it is a separate copy, ipic can be
                    ' disposed next and its file unlocked.
                    Dim kzpic As System.Drawing.Image = New System.Drawing.Bitmap(ipic, Button2.Width - 2, Button2.Height - 2)
                    ipic.Dispose()
                    Button2.Image = kzpic
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            ' An exception from any step outside the preview block ends up here. The message shows
            ' the error text, a fixed hint to close the draw screen and retry, a blank line, and
            ' then LianXi.
            MsgBox(ex.Message + vbCrLf + "请关闭抽奖界面后重试。" + vbCrLf + vbCrLf + LianXi)
        End Try
    End Sub

    ''' <summary>
    ''' Integer text for q50 of qnbase row 1, cleaned and written back the same way as T47.
    ''' </summary>
    Private Sub T50_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T50.TextChanged
        If isLoaded = True Then
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim msg As String = T50.Text
            If IsDBNull(msg) Then
                msg = ""
            ElseIf ZhengShu(msg) = False Then
                msg = ""
            Else
                msg = CStr(CType(msg, Integer))
            End If
            T50.Text = msg
            Dim myCommand As OleDbCommand
            Dim sqlstr As String
            ' Like the shuru fields, q50 is rewritten on every TextChanged, so intermediate values
            ' are stored while the user types.
            sqlstr = "update qnbase set [q50]='" + T50.Text + "' where [q0]=1"
            myCommand = New OleDbCommand(sqlstr, cn)
            myCommand.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Integer text for q51 of qnbase row 1.
    ''' </summary>
    Private Sub T51_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T51.TextChanged
        If isLoaded = True Then
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim msg As String = T51.Text
            If IsDBNull(msg) Then
                msg = ""
            ElseIf ZhengShu(msg) = False Then
                msg = ""
            Else
                msg = CStr(CType(msg, Integer))
            End If
            T51.Text = msg
            Dim myCommand As OleDbCommand
            Dim sqlstr As String
            sqlstr = "update qnbase set [q51]='" + T51.Text + "' where [q0]=1"
            myCommand = New OleDbCommand(sqlstr, cn)
            myCommand.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Integer text for q53 of qnbase row 1, the last field this file saves.
    ''' </summary>
    Private Sub T53_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T53.TextChanged
        If isLoaded = True Then
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim msg As String = T53.Text
            If IsDBNull(msg) Then
                msg = ""
            ElseIf ZhengShu(msg) = False Then
                msg = ""
            Else
                ' Integer limits are the only range applied. A value ZhengShu accepts, for example
                ' "-3", is stored as "-3" with no further bounds check.
                msg = CStr(CType(msg, Integer))
            End If
            T53.Text = msg
            Dim myCommand As OleDbCommand
            Dim sqlstr As String
            sqlstr = "update qnbase set [q53]='" + T53.Text + "' where [q0]=1"
            myCommand = New OleDbCommand(sqlstr, cn)
            myCommand.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

End Class
