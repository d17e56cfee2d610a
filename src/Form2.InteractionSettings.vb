' Saves each setting on this form to an OLE DB database as soon as its control changes. Each
' Changed handler does nothing until isLoaded is True; then it opens its own connection from
' DB_CnStr, runs one UPDATE and closes it, so there is no shared connection or transaction and
' each edit is written on its own. Controls named SRn write into the shuru row whose q0 is n, and
' the T-numbered controls write into the qnbase row with q0 = 1, each into the column with the
' same number. Numeric boxes are corrected in place before saving. Two buttons store a font and
' colour picked in a font dialog as one comma-separated string.
Imports Microsoft.VisualBasic.PowerPacks
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes SR2a's text to column q1 of the shuru row with q0 = 2 on every change, so each
    ''' keystroke is one UPDATE. OLE DB binds ? placeholders by position, not by name, so the "?"
    ''' given to AddWithValue is only a label.
    ''' </summary>
    Private Sub SR2a_TextChanged(sender As System.Object, e As System.EventArgs) Handles SR2a.TextChanged
        ' While isLoaded is False nothing is written, so changes made to the control before that
        ' point never reach the database.
        If isLoaded Then
            Dim cmd As System.Data.OleDb.OleDbCommand
            Dim cn As New System.Data.OleDb.OleDbConnection
            ' A new connection is built and opened for this one statement. There is no Try here,
            ' so a failure to open, or in the UPDATE, raises out of the handler.
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim strSQL As String = "update shuru set [q1]=? where [q0]=2"
            cmd = New System.Data.OleDb.OleDbCommand(strSQL, cn)
            cmd.Parameters.AddWithValue("?", SR2a.Text)
            ' If no row has q0 = 2, ExecuteNonQuery changes nothing and raises no error, so the
            ' row must already exist.
            cmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as SR2a for row 3: SR3a's text goes to q1 of shuru.
    ''' </summary>
    Private Sub SR3a_TextChanged(sender As System.Object, e As System.EventArgs) Handles SR3a.TextChanged
        If isLoaded Then
            Dim cmd As System.Data.OleDb.OleDbCommand
            Dim cn As New System.Data.OleDb.OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim strSQL As String = "update shuru set [q1]=? where [q0]=3"
            cmd = New System.Data.OleDb.OleDbCommand(strSQL, cn)
            cmd.Parameters.AddWithValue("?", SR3a.Text)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Row 4 counterpart of the SR2a and SR3a handlers.
    ''' </summary>
    Private Sub SR4a_TextChanged(sender As System.Object, e As System.EventArgs) Handles SR4a.TextChanged
        If isLoaded Then
            Dim cmd As System.Data.OleDb.OleDbCommand
            Dim cn As New System.Data.OleDb.OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim strSQL As String = "update shuru set [q1]=? where [q0]=4"

            cmd = New System.Data.OleDb.OleDbCommand(strSQL, cn)
            cmd.Parameters.AddWithValue("?", SR4a.Text)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Stores the combo box's Text, not its SelectedIndex, in q8 of shuru row 1, so the saved value
    ''' is the item's text rather than its position.
    ''' </summary>
    Private Sub SR1c_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles SR1c.SelectedIndexChanged
        If isLoaded Then
            Dim cmd As System.Data.OleDb.OleDbCommand
            Dim cn As New System.Data.OleDb.OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim strSQL As String = "update shuru set [q8]=? where [q0]=1"
            cmd = New System.Data.OleDb.OleDbCommand(strSQL, cn)
            cmd.Parameters.AddWithValue("?", SR1c.Text)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Row 2 version of SR1c: the selected text goes to q8.
    ''' </summary>
    Private Sub SR2c_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles SR2c.SelectedIndexChanged
        If isLoaded Then
            Dim cmd As System.Data.OleDb.OleDbCommand
            Dim cn As New System.Data.OleDb.OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim strSQL As String = "update shuru set [q8]=? where [q0]=2"
            cmd = New System.Data.OleDb.OleDbCommand(strSQL, cn)
            cmd.Parameters.AddWithValue("?", SR2c.Text)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub
    Private Sub SR3c_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles SR3c.SelectedIndexChanged
        If isLoaded Then
            Dim cmd As System.Data.OleDb.OleDbCommand
            Dim cn As New System.Data.OleDb.OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim strSQL As String = "update shuru set [q8]=? where [q0]=3"
            cmd = New System.Data.OleDb.OleDbCommand(strSQL, cn)
            cmd.Parameters.AddWithValue("?", SR3c.Text)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Row 4 version of SR1c; SR5c below does the same for row 5.
    ''' </summary>
    Private Sub SR4c_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles SR4c.SelectedIndexChanged
        If isLoaded Then
            Dim cmd As System.Data.OleDb.OleDbCommand
            Dim cn As New System.Data.OleDb.OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim strSQL As String = "update shuru set [q8]=? where [q0]=4"
            cmd = New System.Data.OleDb.OleDbCommand(strSQL, cn)
            cmd.Parameters.AddWithValue("?", SR4c.Text)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Stores the check state inverted: checked writes '0' and unchecked writes '1' into q30 of
    ''' qnbase row 1, as a quoted text literal. Anything reading q30 has to treat '0' as the checked
    ''' state.
    ''' </summary>
    Private Sub T30_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles T30.CheckedChanged
        If isLoaded Then
            Dim cmd As System.Data.OleDb.OleDbCommand
            Dim cn As System.Data.OleDb.OleDbConnection
            Dim strSQL, ZhuangTai As String
            If (T30.Checked) Then
                ZhuangTai = "0"
            Else
                ZhuangTai = "1"
            End If
            cn = New System.Data.OleDb.OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            ' The value is joined into the SQL text rather than passed as a parameter. Only the
            ' two fixed strings "0" and "1" can reach it.
            strSQL = "update qnbase set [q30]='" & ZhuangTai & "' where [q0]=1"
            cmd = New System.Data.OleDb.OleDbCommand(strSQL, cn)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Same inverted flag for T31, written into q31.
    ''' </summary>
    Private Sub T31_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles T31.CheckedChanged
        If isLoaded Then
            Dim cmd As System.Data.OleDb.OleDbCommand
            Dim cn As System.Data.OleDb.OleDbConnection
            Dim strSQL, ZhuangTai As String
            If (T31.Checked) Then
                ZhuangTai = "0"
            Else
                ZhuangTai = "1"
            End If
            cn = New System.Data.OleDb.OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            strSQL = "update qnbase set [q31]='" & ZhuangTai & "' where [q0]=1"
            cmd = New System.Data.OleDb.OleDbCommand(strSQL, cn)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Free text from T32 goes to q32 through a parameter, so quotes in the text need no escaping.
    ''' </summary>
    Private Sub T32_TextChanged(sender As System.Object, e As System.EventArgs) Handles T32.TextChanged
        If isLoaded Then
            Dim cmd As System.Data.OleDb.OleDbCommand
            Dim cn As New System.Data.OleDb.OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim strSQL As String = "update qnbase set [q32]=? where [q0]=1"
            cmd = New System.Data.OleDb.OleDbCommand(strSQL, cn)
            cmd.Parameters.AddWithValue("?", T32.Text)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Keeps T33 a non-negative whole number, default 1, and saves it to q33. Text that ZhengShu
    ''' rejects, or that parses below zero, is replaced by 1 in both the box and the database. For
    ''' example, "-3" becomes 1 and "42" stays 42.
    ''' </summary>
    Private Sub T33_TextChanged(sender As System.Object, e As System.EventArgs) Handles T33.TextChanged
        If isLoaded Then
            Dim cmd As System.Data.OleDb.OleDbCommand
            Dim cn As New System.Data.OleDb.OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim strSQL As String
            Dim num As Integer
            If (IsDBNull(T33.Text)) Then
                num = 1
                ' When the text differs, assigning Text raises TextChanged again with the new
                ' text, so the handler runs a second time and writes again. The Integer 1 becomes
                ' the string "1" through implicit conversion.
                T33.Text = 1

            ElseIf (Not (ZhengShu(T33.Text))) Then
                num = 1
                T33.Text = 1
            ElseIf (CDbl(T33.Text) < 0) Then
                num = 1
                T33.Text = 1
            Else
                ' Rounding uses banker's rounding: "2.5" gives 2, "3.5" gives 4, "0.4" gives 0, so
                ' zero is accepted while negatives are not. Because this runs per keystroke,
                ' typing "12." is cut back to "12". Text beyond the Integer range fails ZhengShu
                ' above and becomes 1.
                num = CType(T33.Text, Integer)
                T33.Text = CType(T33.Text, Integer)
            End If
            ' num is an Integer, so the literal holds only digits, such as [q33]='42'. The column
            ' receives the number as quoted text.
            strSQL = "update qnbase set [q33]='" & num & "' where [q0]=1"
            cmd = New System.Data.OleDb.OleDbCommand(strSQL, cn)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Inverted flag for T34 into q34, with the same encoding as T30.
    ''' </summary>
    Private Sub T34_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles T34.CheckedChanged
        If isLoaded Then
            Dim cmd As System.Data.OleDb.OleDbCommand
            Dim cn As System.Data.OleDb.OleDbConnection
            Dim strSQL, ZhuangTai As String
            If (T34.Checked) Then
                ZhuangTai = "0"
            Else
                ZhuangTai = "1"
            End If
            cn = New System.Data.OleDb.OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            strSQL = "update qnbase set [q34]='" & ZhuangTai & "' where [q0]=1"
            cmd = New System.Data.OleDb.OleDbCommand(strSQL, cn)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub
    ''' <summary>
    ''' T35's text goes to q35 through a parameter on every keystroke.
    ''' </summary>
    Private Sub T35_TextChanged(sender As System.Object, e As System.EventArgs) Handles T35.TextChanged
        If isLoaded Then
            Dim cmd As System.Data.OleDb.OleDbCommand
            Dim cn As New System.Data.OleDb.OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim strSQL As String = "update qnbase set [q35]=? where [q0]=1"
            cmd = New System.Data.OleDb.OleDbCommand(strSQL, cn)
            cmd.Parameters.AddWithValue("?", T35.Text)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Besides saving the inverted flag to q36, this ties T37 to the check box: T37 can be edited
    ''' only while T36 is checked. The toggle sits inside the isLoaded guard, so a change to T36
    ''' before isLoaded is True leaves T37's Enabled state as it was.
    ''' </summary>
    Private Sub T36_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles T36.CheckedChanged
        If isLoaded Then
            Dim cmd As System.Data.OleDb.OleDbCommand
            Dim cn As System.Data.OleDb.OleDbConnection
            Dim strSQL, ZhuangTai As String
            If (T36.Checked) Then
                ZhuangTai = "0"
                T37.Enabled = True
            Else
                ZhuangTai = "1"
                T37.Enabled = False
            End If
            cn = New System.Data.OleDb.OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            strSQL = "update qnbase set [q36]='" & ZhuangTai & "' where [q0]=1"
            cmd = New System.Data.OleDb.OleDbCommand(strSQL, cn)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Same correction as T33, but the fallback is 5: rejected or negative text becomes 5 in both
    ''' T37 and q37. For example, "-2" becomes 5 and "8" stays 8.
    ''' </summary>
    Private Sub T37_TextChanged(sender As System.Object, e As System.EventArgs) Handles T37.TextChanged
        If isLoaded Then
            Dim cmd As System.Data.OleDb.OleDbCommand
            Dim cn As New System.Data.OleDb.OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim strSQL As String
            Dim num As Integer
            If (IsDBNull(T37.Text)) Then
                num = 5
                T37.Text = 5

            ElseIf (Not (ZhengShu(T37.Text))) Then
                num = 5
                T37.Text = 5
            ElseIf (CDbl(T37.Text) < 0) Then
                num = 5
                T37.Text = 5
            Else
                num = CType(T37.Text, Integer)
                T37.Text = CType(T37.Text, Integer)
            End If
            strSQL = "update qnbase set [q37]='" & num & "' where [q0]=1"
            cmd = New System.Data.OleDb.OleDbCommand(strSQL, cn)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Unlike T33 and T37, text that ZhengShu rejects is cleared to an empty string instead of set
    ''' to a default. Negatives are not checked, so "-4" is kept if ZhengShu accepts it. A cleared
    ''' box leaves '' in q38.
    ''' </summary>
    Private Sub T38_TextChanged(sender As System.Object, e As System.EventArgs) Handles T38.TextChanged
        If isLoaded Then
            Dim cmd As System.Data.OleDb.OleDbCommand
            Dim cn As New System.Data.OleDb.OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim numtxt As String
            numtxt = T38.Text
            If (IsDBNull(numtxt)) Then
                numtxt = ""
            ElseIf (Not (ZhengShu(numtxt))) Then
                numtxt = ""
            Else
                ' CType to Integer rounds the number, and the result turns back into a String on
                ' assignment. If ZhengShu accepts "7.6", it becomes "8".
                numtxt = CType(numtxt, Integer)
            End If
            ' When the corrected text differs, writing it back raises TextChanged again, so a
            ' second UPDATE follows with the settled value.
            T38.Text = numtxt
            ' The value is joined into the SQL between quotes. By this point it is either empty or
            ' the digits of an Integer, possibly with a leading minus sign.
            Dim strSQL As String = "update qnbase set [q38]='" & T38.Text & "' where [q0]=1"
            cmd = New System.Data.OleDb.OleDbCommand(strSQL, cn)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Same clear-on-reject rule as T38, for q39.
    ''' </summary>
    Private Sub T39_TextChanged(sender As System.Object, e As System.EventArgs) Handles T39.TextChanged
        If isLoaded Then
            Dim cmd As System.Data.OleDb.OleDbCommand
            Dim cn As New System.Data.OleDb.OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim numtxt As String
            numtxt = T39.Text
            If (IsDBNull(numtxt)) Then
                numtxt = ""
            ElseIf (Not (ZhengShu(numtxt))) Then
                numtxt = ""
            Else
                numtxt = CType(numtxt, Integer)
            End If
            T39.Text = numtxt
            Dim strSQL As String = "update qnbase set [q39]='" & T39.Text & "' where [q0]=1"
            cmd = New System.Data.OleDb.OleDbCommand(strSQL, cn)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub
    ''' <summary>
    ''' T40 goes to q40 under the T38 rule.
    ''' </summary>
    Private Sub T40_TextChanged(sender As System.Object, e As System.EventArgs) Handles T40.TextChanged
        If isLoaded Then
            Dim cmd As System.Data.OleDb.OleDbCommand
            Dim cn As New System.Data.OleDb.OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim numtxt As String
            numtxt = T40.Text
            If (IsDBNull(numtxt)) Then
                numtxt = ""
            ElseIf (Not (ZhengShu(numtxt))) Then
                numtxt = ""
            Else
                numtxt = CType(numtxt, Integer)
            End If
            T40.Text = numtxt
            Dim strSQL As String = "update qnbase set [q40]='" & T40.Text & "' where [q0]=1"
            cmd = New System.Data.OleDb.OleDbCommand(strSQL, cn)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub
    Private Sub T41_TextChanged(sender As System.Object, e As System.EventArgs) Handles T41.TextChanged
        If isLoaded Then
            Dim cmd As System.Data.OleDb.OleDbCommand
            Dim cn As New System.Data.OleDb.OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim numtxt As String
            numtxt = T41.Text
            If (IsDBNull(numtxt)) Then
                numtxt = ""
            ElseIf (Not (ZhengShu(numtxt))) Then
                numtxt = ""
            Else
                numtxt = CType(numtxt, Integer)
            End If
            T41.Text = numtxt
            Dim strSQL As String = "update qnbase set [q41]='" & T41.Text & "' where [q0]=1"
            cmd = New System.Data.OleDb.OleDbCommand(strSQL, cn)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub
    Private Sub T42_TextChanged(sender As System.Object, e As System.EventArgs) Handles T42.TextChanged
        If isLoaded Then
            Dim cmd As System.Data.OleDb.OleDbCommand
            Dim cn As New System.Data.OleDb.OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim numtxt As String
            numtxt = T42.Text
            If (IsDBNull(numtxt)) Then
                numtxt = ""
            ElseIf (Not (ZhengShu(numtxt))) Then
                numtxt = ""
            Else
                numtxt = CType(numtxt, Integer)
            End If
            T42.Text = numtxt
            Dim strSQL As String = "update qnbase set [q42]='" & T42.Text & "' where [q0]=1"
            cmd = New System.Data.OleDb.OleDbCommand(strSQL, cn)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub
    ''' <summary>
    ''' The last of the six boxes, T38 through T43, that share this rule. A change to the rule has
    ''' to be made in each of them.
    ''' </summary>
    Private Sub T43_TextChanged(sender As System.Object, e As System.EventArgs) Handles T43.TextChanged
        If isLoaded Then
            Dim cmd As System.Data.OleDb.OleDbCommand
            Dim cn As New System.Data.OleDb.OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim numtxt As String
            numtxt = T43.Text
            If (IsDBNull(numtxt)) Then
                numtxt = ""
            ElseIf (Not (ZhengShu(numtxt))) Then
                numtxt = ""
            Else
                numtxt = CType(numtxt, Integer)
            End If
            T43.Text = numtxt
            Dim strSQL As String = "update qnbase set [q43]='" & T43.Text & "' where [q0]=1"
            cmd = New System.Data.OleDb.OleDbCommand(strSQL, cn)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub
    ''' <summary>
    ''' The only check box here that targets the shuru table: SR5's state goes inverted, '0' when
    ''' checked, into q11 of row 5.
    ''' </summary>
    Private Sub SR5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles SR5.CheckedChanged
        If isLoaded Then
            Dim cmd As System.Data.OleDb.OleDbCommand
            Dim cn As System.Data.OleDb.OleDbConnection
            Dim strSQL, ZhuangTai As String
            If (SR5.Checked) Then
                ZhuangTai = "0"
            Else
                ZhuangTai = "1"
            End If
            cn = New System.Data.OleDb.OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            strSQL = "update shuru set [q11]='" & ZhuangTai & "' where [q0]=5"
            cmd = New System.Data.OleDb.OleDbCommand(strSQL, cn)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Row 5 counterpart of SR2a to SR4a, for q1.
    ''' </summary>
    Private Sub SR5a_TextChanged(sender As System.Object, e As System.EventArgs) Handles SR5a.TextChanged
        If isLoaded Then
            Dim cmd As System.Data.OleDb.OleDbCommand
            Dim cn As New System.Data.OleDb.OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim strSQL As String = "update shuru set [q1]=? where [q0]=5"
            cmd = New System.Data.OleDb.OleDbCommand(strSQL, cn)
            cmd.Parameters.AddWithValue("?", SR5a.Text)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Like T37, but for shuru row 5, column q9: rejected or negative text becomes 5. numtxt is a
    ''' String, so assigning the Integer 5 stores "5".
    ''' </summary>
    Private Sub SR5b_TextChanged(sender As System.Object, e As System.EventArgs) Handles SR5b.TextChanged
        If isLoaded Then
            Dim cmd As System.Data.OleDb.OleDbCommand
            Dim cn As New System.Data.OleDb.OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim numtxt As String
            numtxt = SR5b.Text
            If (IsDBNull(numtxt)) Then
                numtxt = 5
            ElseIf (Not (ZhengShu(numtxt))) Then
                numtxt = 5
            ElseIf (CDbl(numtxt) < 0) Then
                numtxt = 5
            Else
                numtxt = CType(numtxt, Integer)
            End If
            ' Setting SR5b.Text runs this handler again when the text changes.
            SR5b.Text = numtxt
            Dim strSQL As String = "update shuru set [q9]='" & SR5b.Text & "' where [q0]=5"
            cmd = New System.Data.OleDb.OleDbCommand(strSQL, cn)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Row 5 counterpart of SR1c, for q8.
    ''' </summary>
    Private Sub SR5c_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles SR5c.SelectedIndexChanged
        If isLoaded Then
            Dim cmd As System.Data.OleDb.OleDbCommand
            Dim cn As New System.Data.OleDb.OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim strSQL As String = "update shuru set [q8]=? where [q0]=5"
            cmd = New System.Data.OleDb.OleDbCommand(strSQL, cn)
            cmd.Parameters.AddWithValue("?", SR5c.Text)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub
    ''' <summary>
    ''' T44's text goes to q44 by parameter, like T32 and T35.
    ''' </summary>
    Private Sub T44_TextChanged(sender As System.Object, e As System.EventArgs) Handles T44.TextChanged
        If isLoaded Then
            Dim cmd As System.Data.OleDb.OleDbCommand
            Dim cn As New System.Data.OleDb.OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim strSQL As String = "update qnbase set [q44]=? where [q0]=1"
            cmd = New System.Data.OleDb.OleDbCommand(strSQL, cn)
            cmd.Parameters.AddWithValue("?", T44.Text)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Lets the user pick a font and colour for SR1d, shows them on the button itself and saves
    ''' them in q2 of shuru row 1 as one comma-separated string. The dialog starts from the button's
    ''' current look.
    ''' </summary>
    Private Sub SR1d_Click(sender As System.Object, e As System.EventArgs) Handles SR1d.Click
        Try

            Dim fa(), fa1() As Object
            Dim fcol As String
            Dim i As Object
            FontDialog1.Font = SR1d.Font
            FontDialog1.Color = SR1d.ForeColor
            ' The dialog result is not read. After Cancel the dialog still holds the button's own
            ' font and colour, so those same values are applied and saved.
            FontDialog1.ShowDialog()

            Dim cmd As System.Data.OleDb.OleDbCommand
            Dim cn As New System.Data.OleDb.OleDbConnection
            Dim strSQL As String
            cn.ConnectionString = DB_CnStr()
            ' The connection opens before the button is restyled. If it cannot be opened, the
            ' error is shown below and the button keeps its old look. A failure after this point
            ' leaves the new look on the button but not in the row, and is shown too.
            cn.Open()
            SR1d.Font = FontDialog1.Font
            SR1d.ForeColor = FontDialog1.Color
            ' The colour comes first, in HTML form: a named colour gives its name, "Red", an
            ' unnamed one "#0A141E", so no comma of its own shifts the fields.
            fcol = ColorTranslator.ToHtml(FontDialog1.Color)

            ' Font.ToString gives text like "[Font: Name=Arial, Size=9, Units=3, GdiCharSet=1,
            ' GdiVerticalFont=False]". Mid drops the first and last characters, which are the
            ' brackets, and splitting on commas gives five "key=value" pieces.
            fa = Split(Mid(FontDialog1.Font.ToString, 2, Len(FontDialog1.Font.ToString) - 2), ",")
            For i = LBound(fa) To UBound(fa)
                ' Only the part after "=" is kept, so "Font: Name=Arial" gives "Arial" and "
                ' GdiVerticalFont=False" gives "0" after the True/False swap. Each piece is
                ' appended after a comma.
                fa1 = Split(fa(i), "=")
                fcol = fcol & "," & Replace(Replace(fa1(1), "True", "1"), "False", "0")
            Next
            ' Four style flags follow: bold, italic, underline and strikeout, each 1 or 0. A bold
            ' 9-point Arial in red ends as "Red,Arial,9,3,1,0,1,0,0,0": the colour, five font
            ' fields, then the four flags.
            If FontDialog1.Font.Bold Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If
            If FontDialog1.Font.Italic Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If
            If FontDialog1.Font.Underline Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If
            If FontDialog1.Font.Strikeout Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If

            ' The whole string is passed as a parameter, so its commas and any quote in the font
            ' name go in unchanged.
            strSQL = "update shuru set [q2]=? where [q0]=1"
            cmd = New System.Data.OleDb.OleDbCommand(strSQL, cn)
            cmd.Parameters.AddWithValue("?", fcol)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing

        Catch ex As Exception
            ' Any failure from opening the connection to the UPDATE ends here. The message shows
            ' the exception text, then a line asking the user to close the lottery draw screen and
            ' try again, then LianXi.
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)
        End Try
    End Sub
    ''' <summary>
    ''' Row 2 copy of SR1d_Click: the same dialog and string layout, saved to q2 of shuru row 2. The
    ''' two have to change together to keep the stored format alike.
    ''' </summary>
    Private Sub SR2d_Click(sender As System.Object, e As System.EventArgs) Handles SR2d.Click
        Try

            Dim fa(), fa1() As Object
            Dim fcol As String
            Dim i As Object
            FontDialog1.Font = SR2d.Font
            FontDialog1.Color = SR2d.ForeColor
            FontDialog1.ShowDialog()

            Dim cmd As System.Data.OleDb.OleDbCommand
            Dim cn As New System.Data.OleDb.OleDbConnection
            Dim strSQL As String
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            SR2d.Font = FontDialog1.Font
            SR2d.ForeColor = FontDialog1.Color
            fcol = ColorTranslator.ToHtml(FontDialog1.Color)

            fa = Split(Mid(FontDialog1.Font.ToString, 2, Len(FontDialog1.Font.ToString) - 2), ",")
            For i = LBound(fa) To UBound(fa)
                fa1 = Split(fa(i), "=")
                fcol = fcol & "," & Replace(Replace(fa1(1), "True", "1"), "False", "0")
            Next
            If FontDialog1.Font.Bold Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If
            If FontDialog1.Font.Italic Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If
            If FontDialog1.Font.Underline Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If
            If FontDialog1.Font.Strikeout Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If

            ' Only the row key differs from SR1d_Click: q0 = 2.
            strSQL = "update shuru set [q2]=? where [q0]=2"
            cmd = New System.Data.OleDb.OleDbCommand(strSQL, cn)
            cmd.Parameters.AddWithValue("?", fcol)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing

        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)
        End Try
    End Sub
End Class
