' Event handlers on Form2 save display styles and numbers for five numbered rows of the shuru
' table through OleDb. Each font handler starts FontDialog1 from its control's current look and
' opens a new connection from DB_CnStr. It then applies the chosen font and colour to the control
' and packs them into one comma-separated string. That string goes into q2 for the d controls or
' q3 for the e controls, in the row whose q0 equals the control's digit. The f text boxes, once
' isLoaded is set, reduce their text to a whole number or an empty string and store it in q4 of
' their row. No connection is shared: each call opens its own.
Imports System.Data.OleDb '数据库用
Imports System.Math
Imports Microsoft.Win32
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

#Region "分类字体色设置"

    Private Sub SR3d_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SR3d.Click '分类抽奖3等奖字体
        ' Any exception here is shown in a message, whether it comes from the dialog, the
        ' connection or the update.
        Try
            ' The dialog starts from the control's current font and colour, so the user edits what
            ' is shown rather than the dialog's last choice for another control.
            Me.FontDialog1.Font = Me.SR3d.Font
            Me.FontDialog1.Color = Me.SR3d.ForeColor
            ' The result of ShowDialog is not checked. On Cancel the dialog keeps the font and
            ' colour set just above, so the steps below apply and store the control's existing
            ' style again.
            Me.FontDialog1.ShowDialog()
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            ' The connection opens before the control is changed, so a failing connection leaves
            ' SR3d as it was and goes straight to the Catch.
            cn.Open()
            Me.SR3d.Font = Me.FontDialog1.Font
            Me.SR3d.ForeColor = Me.FontDialog1.Color
            Dim fcol As String
            ' The HTML form keeps a named colour as its name, "Red", and gives others as "#0A141E".
            ' It is always the first field of the stored string.
            fcol = ColorTranslator.ToHtml(Me.FontDialog1.Color)

            Dim fa() As String
            ' Font.ToString gives text such as "[Font: Name=Arial, Size=12, Units=3, GdiCharSet=1,
            ' GdiVerticalFont=False]". Mid from position 2 with length Len-2 drops the two
            ' brackets, and splitting on commas leaves five key=value pieces, the first being
            ' "Font: Name=Arial".
            fa = Split(Mid(Me.FontDialog1.Font.ToString(), 2, Len(Me.FontDialog1.Font.ToString()) - 2), ",")
            Dim fa1() As String
            Dim I As Object
            ' Only the text after each "=" is kept, so the keys are dropped and the order of
            ' fields in Font.ToString fixes the order of values in the stored string.
            For I = LBound(fa) To UBound(fa)
                fa1 = Split(fa(I), "=")
                ' The spaces after the commas stay on the key side of "=", so values are stored
                ' without them. Replace turns the GdiVerticalFont value into 1 or 0, and the
                ' example piece list adds ",Arial,12,3,1,0".
                fcol = fcol & "," & Replace(Replace(fa1(1), "True", "1"), "False", "0")
            Next
            ' Four style flags follow in the fixed order bold, italic, underline, strikeout,
            ' giving ten fields in all. A bold red Arial with the example string above becomes
            ' "Red,Arial,12,3,1,0,1,0,0,0".
            If Me.FontDialog1.Font.Bold Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If

            If Me.FontDialog1.Font.Italic Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If

            If Me.FontDialog1.Font.Underline Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If
            If Me.FontDialog1.Font.Strikeout Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If

            Dim olecmd As OleDbCommand
            Dim strSql As String
            ' q2 holds the d-control style of each row, and q0 picks the row, here 3. If no row
            ' has q0 = 3, the update changes nothing and raises no error.
            strSql = "update shuru set [q2]=? where [q0]=3" '事件
            olecmd = New OleDbCommand(strSql, cn)
            ' OleDb binds ? placeholders by position, not by name, so this single parameter fills
            ' [q2].
            olecmd.Parameters.AddWithValue("?", fcol)
            olecmd.ExecuteNonQuery()

            cn.Close()
            cn = Nothing
        Catch ex As Exception
            ' The message adds a line asking the user to close the draw screen and try again,
            ' followed by LianXi.
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)
        End Try




    End Sub

    ''' <summary>
    ''' Same steps as SR3d_Click, but for SR4d and the row with q0 = 4.
    ''' </summary>
    Private Sub SR4d_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SR4d.Click '分类抽奖4等奖字体
        Try
            Me.FontDialog1.Font = Me.SR4d.Font
            Me.FontDialog1.Color = Me.SR4d.ForeColor
            ' Whatever button closes the dialog, the code below uses the dialog's current Font and
            ' Color.
            Me.FontDialog1.ShowDialog()
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Me.SR4d.Font = Me.FontDialog1.Font
            Me.SR4d.ForeColor = Me.FontDialog1.Color
            Dim fcol As String
            ' Colour comes first and the font fields after it, so whatever reads q2 must split on
            ' commas and take the fields in this order.
            fcol = ColorTranslator.ToHtml(Me.FontDialog1.Color)

            Dim fa() As String
            ' For the example font, the five pieces after splitting are "Font: Name=Arial", "
            ' Size=12", " Units=3", " GdiCharSet=1" and " GdiVerticalFont=False".
            fa = Split(Mid(Me.FontDialog1.Font.ToString(), 2, Len(Me.FontDialog1.Font.ToString()) - 2), ",")
            Dim fa1() As String
            Dim I As Object
            For I = LBound(fa) To UBound(fa)
                fa1 = Split(fa(I), "=")
                fcol = fcol & "," & Replace(Replace(fa1(1), "True", "1"), "False", "0")
            Next
            ' These flags repeat style data in a fixed position, so the string always ends with
            ' four 0/1 fields whatever the font name holds.
            If Me.FontDialog1.Font.Bold Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If

            If Me.FontDialog1.Font.Italic Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If

            If Me.FontDialog1.Font.Underline Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If
            If Me.FontDialog1.Font.Strikeout Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If

            Dim olecmd As OleDbCommand
            Dim strSql As String
            ' Row 4's q2 gets the string. Rows 3 and 5 get theirs from the neighbouring handlers,
            ' and each handler writes only its own row.
            strSql = "update shuru set [q2]=? where [q0]=4" '事件
            olecmd = New OleDbCommand(strSql, cn)
            olecmd.Parameters.AddWithValue("?", fcol)
            olecmd.ExecuteNonQuery()

            cn.Close()
            cn = Nothing
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps for SR5d, writing q2 of the row with q0 = 5.
    ''' </summary>
    Private Sub SR5d_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SR5d.Click '分类抽奖5等奖字体
        Try
            Me.FontDialog1.Font = Me.SR5d.Font
            Me.FontDialog1.Color = Me.SR5d.ForeColor
            ' If the user cancels, the seeded font is written back, so the stored string still
            ' changes to match the control's current look.
            Me.FontDialog1.ShowDialog()
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Me.SR5d.Font = Me.FontDialog1.Font
            Me.SR5d.ForeColor = Me.FontDialog1.Color
            Dim fcol As String
            fcol = ColorTranslator.ToHtml(Me.FontDialog1.Color)

            Dim fa() As String
            ' Fractional sizes keep their digits, so "Size=10.5" is stored as "10.5" in the third
            ' field.
            fa = Split(Mid(Me.FontDialog1.Font.ToString(), 2, Len(Me.FontDialog1.Font.ToString()) - 2), ",")
            Dim fa1() As String
            Dim I As Object
            For I = LBound(fa) To UBound(fa)
                fa1 = Split(fa(I), "=")
                fcol = fcol & "," & Replace(Replace(fa1(1), "True", "1"), "False", "0")
            Next
            If Me.FontDialog1.Font.Bold Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If

            If Me.FontDialog1.Font.Italic Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If

            If Me.FontDialog1.Font.Underline Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If
            If Me.FontDialog1.Font.Strikeout Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If

            Dim olecmd As OleDbCommand
            Dim strSql As String
            ' Row 5 is the last row written by the d handlers.
            strSql = "update shuru set [q2]=? where [q0]=5" '事件
            olecmd = New OleDbCommand(strSql, cn)
            olecmd.Parameters.AddWithValue("?", fcol)
            olecmd.ExecuteNonQuery()

            cn.Close()
            cn = Nothing
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)
        End Try

    End Sub


    ''' <summary>
    ''' The e handlers store into q3 rather than q2, so every row keeps two separate style strings,
    ''' one for its d control and one for its e control.
    ''' </summary>
    Private Sub SR1e_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SR1e.Click '分类抽奖1人数字体
        Try
            Me.FontDialog1.Font = Me.SR1e.Font
            Me.FontDialog1.Color = Me.SR1e.ForeColor
            ' As with the d controls, the dialog result is ignored and the seeded values are used
            ' on Cancel.
            Me.FontDialog1.ShowDialog()
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Me.SR1e.Font = Me.FontDialog1.Font
            Me.SR1e.ForeColor = Me.FontDialog1.Color
            Dim fcol As String
            ' The colour field is built the same way as in the d handlers, so one parsing routine
            ' can read both q2 and q3.
            fcol = ColorTranslator.ToHtml(Me.FontDialog1.Color)

            Dim fa() As String
            fa = Split(Mid(Me.FontDialog1.Font.ToString(), 2, Len(Me.FontDialog1.Font.ToString()) - 2), ",")
            Dim fa1() As String
            Dim I As Object
            For I = LBound(fa) To UBound(fa)
                fa1 = Split(fa(I), "=")
                fcol = fcol & "," & Replace(Replace(fa1(1), "True", "1"), "False", "0")
            Next

            ' An italic, non-bold font adds ",0,1,0,0" here, reading bold, italic, underline,
            ' strikeout in turn.
            If Me.FontDialog1.Font.Bold Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If

            If Me.FontDialog1.Font.Italic Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If

            If Me.FontDialog1.Font.Underline Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If
            If Me.FontDialog1.Font.Strikeout Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If

            Dim olecmd As OleDbCommand
            Dim strSql As String
            ' Row 1's q3; the connection is closed only after the update has run.
            strSql = "update shuru set [q3]=? where [q0]=1" '事件
            olecmd = New OleDbCommand(strSql, cn)
            olecmd.Parameters.AddWithValue("?", fcol)
            olecmd.ExecuteNonQuery()

            cn.Close()
            cn = Nothing
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps for SR2e and row 2's q3.
    ''' </summary>
    Private Sub SR2e_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SR2e.Click '分类抽奖2人数字体
        Try
            Me.FontDialog1.Font = Me.SR2e.Font
            Me.FontDialog1.Color = Me.SR2e.ForeColor
            ' The connection is not opened until the dialog closes, so no connection stays open
            ' while the user is choosing.
            Me.FontDialog1.ShowDialog()
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Me.SR2e.Font = Me.FontDialog1.Font
            Me.SR2e.ForeColor = Me.FontDialog1.Color
            Dim fcol As String
            fcol = ColorTranslator.ToHtml(Me.FontDialog1.Color)

            Dim fa() As String
            ' The Len-2 length removes exactly the first and last characters, which in the
            ' Font.ToString form are the brackets.
            fa = Split(Mid(Me.FontDialog1.Font.ToString(), 2, Len(Me.FontDialog1.Font.ToString()) - 2), ",")
            Dim fa1() As String
            Dim I As Object
            For I = LBound(fa) To UBound(fa)
                fa1 = Split(fa(I), "=")
                fcol = fcol & "," & Replace(Replace(fa1(1), "True", "1"), "False", "0")
            Next

            If Me.FontDialog1.Font.Bold Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If

            If Me.FontDialog1.Font.Italic Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If

            If Me.FontDialog1.Font.Underline Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If
            If Me.FontDialog1.Font.Strikeout Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If

            Dim olecmd As OleDbCommand
            Dim strSql As String
            ' q0 = 2 selects the row, and q3 is the e column, as in the other e handlers.
            strSql = "update shuru set [q3]=? where [q0]=2" '事件
            olecmd = New OleDbCommand(strSql, cn)
            olecmd.Parameters.AddWithValue("?", fcol)
            olecmd.ExecuteNonQuery()

            cn.Close()
            cn = Nothing
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps for SR3e, writing q3 of row 3, the same row whose q2 SR3d_Click writes.
    ''' </summary>
    Private Sub SR3e_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SR3e.Click '分类抽奖3人数字体
        Try
            Me.FontDialog1.Font = Me.SR3e.Font
            Me.FontDialog1.Color = Me.SR3e.ForeColor
            Me.FontDialog1.ShowDialog()
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            ' The control shows the new font before anything is stored, so a later failure in the
            ' update can leave the screen and the table different until the next successful save.
            Me.SR3e.Font = Me.FontDialog1.Font
            Me.SR3e.ForeColor = Me.FontDialog1.Color
            Dim fcol As String
            fcol = ColorTranslator.ToHtml(Me.FontDialog1.Color)

            Dim fa() As String
            fa = Split(Mid(Me.FontDialog1.Font.ToString(), 2, Len(Me.FontDialog1.Font.ToString()) - 2), ",")
            Dim fa1() As String
            Dim I As Object
            For I = LBound(fa) To UBound(fa)
                fa1 = Split(fa(I), "=")
                fcol = fcol & "," & Replace(Replace(fa1(1), "True", "1"), "False", "0")
            Next


            If Me.FontDialog1.Font.Bold Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If

            If Me.FontDialog1.Font.Italic Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If

            If Me.FontDialog1.Font.Underline Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If
            If Me.FontDialog1.Font.Strikeout Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If


            Dim olecmd As OleDbCommand
            Dim strSql As String
            ' Only q3 is set, so row 3's q2 from SR3d_Click is left as it was.
            strSql = "update shuru set [q3]=? where [q0]=3" '事件
            olecmd = New OleDbCommand(strSql, cn)
            olecmd.Parameters.AddWithValue("?", fcol)
            olecmd.ExecuteNonQuery()

            cn.Close()
            cn = Nothing
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps for SR4e, writing q3 of row 4.
    ''' </summary>
    Private Sub SR4e_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SR4e.Click '分类抽奖4人数字体
        Try
            Me.FontDialog1.Font = Me.SR4e.Font
            Me.FontDialog1.Color = Me.SR4e.ForeColor
            ' The dialog is modal, so the rest of the handler runs only after the user closes it.
            Me.FontDialog1.ShowDialog()
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Me.SR4e.Font = Me.FontDialog1.Font
            Me.SR4e.ForeColor = Me.FontDialog1.Color
            Dim fcol As String
            fcol = ColorTranslator.ToHtml(Me.FontDialog1.Color)

            Dim fa() As String
            fa = Split(Mid(Me.FontDialog1.Font.ToString(), 2, Len(Me.FontDialog1.Font.ToString()) - 2), ",")
            Dim fa1() As String
            Dim I As Object
            For I = LBound(fa) To UBound(fa)
                fa1 = Split(fa(I), "=")
                fcol = fcol & "," & Replace(Replace(fa1(1), "True", "1"), "False", "0")
            Next

            If Me.FontDialog1.Font.Bold Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If

            If Me.FontDialog1.Font.Italic Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If

            If Me.FontDialog1.Font.Underline Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If
            If Me.FontDialog1.Font.Strikeout Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If


            Dim olecmd As OleDbCommand
            Dim strSql As String
            ' Row 4's q3.
            strSql = "update shuru set [q3]=? where [q0]=4" '事件
            olecmd = New OleDbCommand(strSql, cn)
            olecmd.Parameters.AddWithValue("?", fcol)
            olecmd.ExecuteNonQuery()

            cn.Close()
            cn = Nothing
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps for SR5e, writing q3 of row 5.
    ''' </summary>
    Private Sub SR5e_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SR5e.Click '分类抽奖5人数字体
        Try
            Me.FontDialog1.Font = Me.SR5e.Font
            Me.FontDialog1.Color = Me.SR5e.ForeColor
            Me.FontDialog1.ShowDialog()
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Me.SR5e.Font = Me.FontDialog1.Font
            Me.SR5e.ForeColor = Me.FontDialog1.Color
            Dim fcol As String
            ' ToHtml gives a name for a named colour and a #RRGGBB form otherwise, so the first
            ' field can have either form.
            fcol = ColorTranslator.ToHtml(Me.FontDialog1.Color)

            Dim fa() As String
            fa = Split(Mid(Me.FontDialog1.Font.ToString(), 2, Len(Me.FontDialog1.Font.ToString()) - 2), ",")
            Dim fa1() As String
            Dim I As Object
            For I = LBound(fa) To UBound(fa)
                fa1 = Split(fa(I), "=")
                fcol = fcol & "," & Replace(Replace(fa1(1), "True", "1"), "False", "0")
            Next

            If Me.FontDialog1.Font.Bold Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If

            If Me.FontDialog1.Font.Italic Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If

            If Me.FontDialog1.Font.Underline Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If
            If Me.FontDialog1.Font.Strikeout Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If


            Dim olecmd As OleDbCommand
            Dim strSql As String
            ' Row 5's q3.
            strSql = "update shuru set [q3]=? where [q0]=5" '事件
            olecmd = New OleDbCommand(strSql, cn)
            olecmd.Parameters.AddWithValue("?", fcol)
            olecmd.ExecuteNonQuery()

            cn.Close()
            cn = Nothing
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)
        End Try
    End Sub
#End Region

#Region "分类各项背景修改" '文本发生改变的时候

    ''' <summary>
    ''' Runs on every change to SR1f, whether typed or set by code, so each edit becomes one update
    ''' of q4 in row 1.
    ''' </summary>
    Private Sub SR1f_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SR1f.TextChanged
        ' While isLoaded is False, text changes are neither turned into numbers nor stored.
        If isLoaded Then
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            ' These text handlers have no Try block, so an error from Open or ExecuteNonQuery
            ' leaves the event as an exception instead of a message box.
            cn.Open()
            Dim num As String
            num = Me.SR1f.Text
            If IsDBNull(num) Then
                num = ""
            Else
                ' Any text that ZhengShu rejects becomes an empty string, which is both shown in
                ' the box and stored.
                If Not ZhengShu(num) Then
                    num = ""
                Else
                    ' CInt rounds half to even, so "12.5" gives 12 and "13.5" gives 14, while
                    ' "007" gives 7. A number outside the Integer range fails ZhengShu and is
                    ' cleared.
                    num = CInt(num)
                End If
            End If
            ' Assigning different text raises TextChanged again. That nested call finds the text
            ' already reduced, so it leaves the text as it is but opens its own connection and
            ' writes the same value. The outer call then writes it a second time, so typing "007"
            ' stores "7" twice.
            Me.SR1f.Text = num
            Dim olecmd As OleDbCommand
            Dim strSql As String
            strSql = "update shuru set [q4]=? where [q0]=1" '项目名称
            olecmd = New OleDbCommand(strSql, cn)
            ' The parameter reads the box after the text is reduced, so q4 gets a whole-number
            ' string or an empty string, never the raw input.
            olecmd.Parameters.AddWithValue("?", Me.SR1f.Text)
            olecmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Same steps for SR2f and row 2's q4.
    ''' </summary>
    Private Sub SR2f_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SR2f.TextChanged
        If isLoaded Then
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim num As String
            num = Me.SR2f.Text
            If IsDBNull(num) Then
                num = ""
            Else
                If Not ZhengShu(num) Then
                    num = ""
                Else
                    ' The Integer from CInt is turned back into a string because num is a String,
                    ' so "0012" becomes "12".
                    num = CInt(num)
                End If
            End If
            Me.SR2f.Text = num
            Dim olecmd As OleDbCommand
            Dim strSql As String
            ' Each f box writes the same column, q4, of its own row, chosen by q0.
            strSql = "update shuru set [q4]=? where [q0]=2" '项目名称
            olecmd = New OleDbCommand(strSql, cn)
            olecmd.Parameters.AddWithValue("?", Me.SR2f.Text)
            olecmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Same steps for SR3f and row 3's q4.
    ''' </summary>
    Private Sub SR3f_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SR3f.TextChanged
        If isLoaded Then
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim num As String
            num = Me.SR3f.Text
            If IsDBNull(num) Then
                num = ""
            Else
                If Not ZhengShu(num) Then
                    num = ""
                Else
                    num = CInt(num)
                End If
            End If
            ' If the text is unchanged, for example "15" stays "15", the assignment raises no
            ' further event and only one update runs.
            Me.SR3f.Text = num
            Dim olecmd As OleDbCommand
            Dim strSql As String
            ' Row 3's q4.
            strSql = "update shuru set [q4]=? where [q0]=3" '项目名称
            olecmd = New OleDbCommand(strSql, cn)
            olecmd.Parameters.AddWithValue("?", Me.SR3f.Text)
            olecmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Same steps for SR4f and row 4's q4.
    ''' </summary>
    Private Sub SR4f_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SR4f.TextChanged
        If isLoaded Then
            Dim cn As New OleDbConnection
            cn.ConnectionString = DB_CnStr()
            cn.Open()
            Dim num As String
            num = Me.SR4f.Text
            If IsDBNull(num) Then
                num = ""
            Else
                If Not ZhengShu(num) Then
                    num = ""
                Else
                    num = CInt(num)
                End If
            End If
            ' As with the other f boxes, rewriting SR4f here runs this handler once more when the
            ' text has changed.
            Me.SR4f.Text = num
            Dim olecmd As OleDbCommand
            Dim strSql As String
            ' Row 4's q4 is the last one these text handlers write.
            strSql = "update shuru set [q4]=? where [q0]=4" '项目名称
            olecmd = New OleDbCommand(strSql, cn)
            olecmd.Parameters.AddWithValue("?", Me.SR4f.Text)
            olecmd.ExecuteNonQuery()
            cn.Close()
            cn = Nothing
        End If
    End Sub


#End Region

End Class
