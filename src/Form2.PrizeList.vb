' Builds and edits a prize list kept in an OLE DB database, plus a few single-row settings stored
' in qnbase row 1. ShowJX reads every jiangxiang row in Q0 order and lays out one line of
' generated controls per row inside Panel1. Each generated control carries its row's Q0 after an
' underscore in its Name, which is how a handler finds the row to update. Each database call opens
' its own connection from DB_CnStr and closes it before returning. The shared isLoaded flag gates
' the handlers of the fixed T controls, so only changes made after loading are written back.
' JXAdd_Click inserts a row and rebuilds the panel by calling ShowJX again.
Imports System.Data.OleDb
Imports System.IO

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the prize rows from the database. The caller must empty Panel1 first, as
    ''' JXAdd_Click does, because ShowJX only adds controls.
    ''' </summary>
    Sub ShowJX()
        ' Both flags stay False until every row is built, so TextChanged events raised while the
        ' boxes are filled happen with isLoaded False.
        isLoaded = False
        ShowJXGLbool = False

        Dim i% = 0
        Dim oleco As OleDbCommand

        ' The total is taken once, before the loop, and every row's share in txt6 is computed
        ' against it.
        Dim t4 As Integer = ZJS()

        Dim conn As OleDbConnection = New OleDbConnection()
        conn.ConnectionString = DB_CnStr()
        conn.Open()

        ' Rows come back in ascending Q0, so the display numbers 1, 2, 3… follow Q0 order even
        ' when Q0 has gaps.
        oleco = New OleDbCommand("select * from jiangxiang order by Q0 asc", conn)
        Dim reader As OleDbDataReader = oleco.ExecuteReader()


        While reader.Read
            ' i is the 1-based row position. It sets both the number shown in txt0 and the
            ' vertical position of the row.
            i = i + 1

            Dim txt0 As New TextBox
            ' The Q0 suffix, not i, identifies the row, so it stays correct after rows are deleted
            ' and Q0 values are no longer consecutive.
            txt0.Name = "JX0_" & reader("Q0")
            txt0.Text = i
            txt0.Width = "40"
            txt0.Enabled = False
            ' Each row sits 30 pixels below the previous one. For example, the third row is placed
            ' at y = 90.
            txt0.Location = New System.Drawing.Point(15, 30 * i)


            Dim txt1 As New TextBox
            txt1.Name = "JX1_" & reader("Q0")
            ' A NULL column is shown as an empty box rather than being assigned DBNull.
            If IsDBNull(reader("Q1")) Then
                txt1.Text = ""
            Else
                txt1.Text = reader("Q1")
            End If
            txt1.Width = "120"
            txt1.Location = New System.Drawing.Point(70, 30 * i)
            AddHandler txt1.TextChanged, AddressOf JX1_TextChanged
            AddHandler txt1.KeyUp, AddressOf JX1_KeyUp

            Dim txt2 As New TextBox
            txt2.Name = "JX2_" & reader("Q0")
            If IsDBNull(reader("Q2")) Then
                txt2.Text = ""
            Else
                txt2.Text = reader("Q2")
            End If
            txt2.Width = "40"
            txt2.BackColor = Color.PaleTurquoise
            txt2.Location = New System.Drawing.Point(205, 30 * i)
            AddHandler txt2.TextChanged, AddressOf JX2_TextChanged
            AddHandler txt2.GotFocus, AddressOf JX2_GotFocus

            Dim btn3 As New Button
            btn3.Name = "JX3_" & reader("Q0")
            btn3.Text = "声"
            btn3.Width = "25"
            btn3.Height = "25"
            ' ToString turns a NULL Q3 into an empty tooltip instead of throwing.
            ToolTip1.SetToolTip(btn3, reader("Q3").ToString)
            btn3.Location = New System.Drawing.Point(260, 30 * i)
            AddHandler btn3.Click, AddressOf JX3_click

            Dim txt4 As New TextBox
            txt4.Name = "JX4_" & reader("Q0")
            ' A NULL Q4 or Q5 is shown as 0 so the numeric boxes always start with a number.
            If IsDBNull(reader("Q4")) Then
                txt4.Text = 0
            Else
                txt4.Text = reader("Q4")
            End If
            txt4.Width = "40"
            txt4.Location = New System.Drawing.Point(300, 30 * i)
            AddHandler txt4.TextChanged, AddressOf JX4_TextChanged
      

            Dim txt5 As New TextBox
            txt5.Name = "JX5_" & reader("Q0")
            If IsDBNull(reader("Q5")) Then
                txt5.Text = 0
            Else
                txt5.Text = reader("Q5")
            End If
            txt5.Width = "40"
            ' In any mode other than 按概率出奖, txt4 is disabled and copies txt5. That assignment runs
            ' after the TextChanged handler is attached, so it fires while isLoaded is
            ' False.
            If T16.Text = "按概率出奖" Then
                txt4.BackColor = Color.PaleTurquoise
            Else
                txt4.Enabled = False
                txt4.Text = txt5.Text
                txt5.BackColor = Color.PaleTurquoise
            End If
            txt5.Location = New System.Drawing.Point(410, 30 * i)
            AddHandler txt5.TextChanged, AddressOf JX5_TextChanged

            Dim txt6 As New TextBox
            ' For example, with txt4 at 25 and t4 at 200, the share is 25 / 200 * 100 = 12.5 and
            ' the box shows "12.5%". In non-probability modes, txt4 already holds the copied txt5
            ' value, so the share is computed from that value.
            txt6.Name = "JX6_" & reader("Q0")
            ' If no prize has Q4 > 0, t4 is 0 and the share shows "0%", as ShowJXGL does.
            txt6.Text = If(t4 > 0, Math.Round(CInt(txt4.Text) / t4 * 100, 2), 0) & "%"
            txt6.Enabled = False
            txt6.Width = "42"
            ' The share box sits at x = 353, between txt4 at 300 and txt5 at 410, so it appears
            ' next to the value it is derived from.
            txt6.Location = New System.Drawing.Point(353, 30 * i)
            AddHandler txt6.TextChanged, AddressOf JX6_TextChanged

            Dim pnl11 As New Panel
            pnl11.Name = "JX11_" & reader("Q0")
            Try
                ' A NULL or empty Q11 leads to Image.FromFile(""), which throws. The empty Catch
                ' then leaves the panel with no background image.
                If IsDBNull(reader("Q11")) Then
                    pnl11.BackgroundImage = Image.FromFile("")
                Else
                    If reader("Q11") = "" Then
                        pnl11.BackgroundImage = Image.FromFile("")
                    Else
                        ' Q11 holds a path relative to the startup folder, such as images/a.png,
                        ' and is joined to it with "/".
                        Dim mycan = Application.StartupPath & "/" & reader("Q11")

                        Dim FuImage As Image
                        ' The loaded image is copied into a new Bitmap and the original is
                        ' disposed. This releases the file, which Image.FromFile keeps open while
                        ' the image lives, so it can later be overwritten.
                        Dim MyImage As Image = Image.FromFile(mycan)
                        FuImage = New Bitmap(MyImage)
                        MyImage.Dispose()
                        pnl11.BackgroundImage = FuImage
                    End If
                End If
            Catch ex As Exception

            End Try

            pnl11.BackColor = Color.Transparent
            pnl11.BackgroundImageLayout = ImageLayout.Stretch
            pnl11.Width = 25
            pnl11.Height = 25
            pnl11.BorderStyle = BorderStyle.Fixed3D
            pnl11.Location = New System.Drawing.Point(465, 30 * i)
            AddHandler pnl11.Click, AddressOf JX11_click


            Dim btnDel As New Button
            btnDel.Name = "JXDel_" & reader("Q0")
            btnDel.Text = "删"
            btnDel.Width = "25"
            btnDel.Height = "25"
            btnDel.Location = New System.Drawing.Point(505, 30 * i)
            AddHandler btnDel.Click, AddressOf JXDel_click


            Panel1.Controls.Add(txt0)
            Panel1.Controls.Add(txt1)
            Panel1.Controls.Add(txt2)
            Panel1.Controls.Add(btn3)
            Panel1.Controls.Add(txt4)
            Panel1.Controls.Add(txt5)
            Panel1.Controls.Add(txt6)
            Panel1.Controls.Add(pnl11)
            Panel1.Controls.Add(btnDel)

            ' The tooltip repeats the share text so a value cut off by the 42-pixel width can
            ' still be read.
            ToolTip1.SetToolTip(txt6, txt6.Text)
        End While

        ' The reader and connection are closed before KuaiJieJian runs and before the flags are
        ' raised again.
        reader.Close()
        conn.Close()
        conn = Nothing

        Call KuaiJieJian()

        ' The flags are raised only at the end, after every row exists.
        ShowJXGLbool = True
        isLoaded = True
    End Sub

    ''' <summary>
    ''' Lets the user pick an image for one prize row, shows it on the clicked panel and stores its
    ''' relative path in that row's Q11.
    ''' </summary>
    Private Sub JX11_click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' FileName is cleared first, so a cancelled dialog leaves "" and the FilePath <> "" branch
            ' is skipped. The result of ShowDialog is not checked.
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "All Image Files|*.bmp;*.gif;*.jpeg;*.jpg;*.png"
            OpenFileDialog1.ShowDialog()
            Dim StartPath As String = Application.StartupPath
            Dim FilePath = OpenFileDialog1.FileName

            If FilePath <> "" Then
                ' A file already under the startup folder is kept in place and stored relative to
                ' it. For example, with StartPath C:\App and file C:\App\images\a.png, the Replace
                ' gives \images\a.png and the Right call drops the leading separator, leaving
                ' images\a.png.
                If Microsoft.VisualBasic.Left(FilePath, Len(StartPath) + 1) = StartPath & System.IO.Path.DirectorySeparatorChar Then
                    FilePath = Microsoft.VisualBasic.Right(Replace(FilePath, StartPath, ""), Len(Replace(FilePath, StartPath, "")) - 1)
                Else
                    ' A file outside the startup folder is passed through GetMinPic and saved
                    ' under images with its original file name.
                    FilePath = Application.StartupPath & "/images/"
                    Dim ss As Image
                    ss = Image.FromFile(OpenFileDialog1.FileName)


                    '压缩图片
                    Pzz = GetMinPic(ss)

                    Pzz.Save(FilePath & System.IO.Path.GetFileName(OpenFileDialog1.FileName))
                    Pzz.Dispose()
                    ss.Dispose()


                    Pzz = Nothing
                    ' After the copy, the stored path is images/ plus the file name, matching the
                    ' folder the copy was saved to.
                    FilePath = "images/" & System.IO.Path.GetFileName(OpenFileDialog1.FileName)
                End If
            End If

            If IsDBNull(FilePath) Then
                Exit Sub
            End If
            If FilePath = "" Then
                Exit Sub
            End If

  
            ' The image is reloaded from the stored relative path and copied into a Bitmap, as
            ' ShowJX does, so the file is not left open.
            Dim img As Image = Image.FromFile(Application.StartupPath & "/" & FilePath)
            Dim FuImage As Image
            FuImage = New Bitmap(img)
            img.Dispose()
            sender.BackgroundImage = FuImage

            ' The panel's Name is "JX11_" followed by Q0, so element 1 of the split is the row
            ' key.
            Dim tt() As Object = Split(sender.name, "_")
            Dim conn As OleDbConnection = New OleDbConnection()
            conn.ConnectionString = DB_CnStr()
            conn.Open()
            Dim oleco As OleDbCommand
            Dim sql = "update jiangxiang set [q11]=? where [q0]=?"
            oleco = New OleDbCommand(sql, conn)
            ' OleDb binds ? placeholders by position, so the values must be added in placeholder
            ' order. The @ names are labels only.
            oleco.Parameters.AddWithValue("@q11", FilePath)
            oleco.Parameters.AddWithValue("@q0", CInt(tt(1)))
            oleco.ExecuteNonQuery()
            conn.Close()
            conn = Nothing
        Catch ex As Exception
            ' Any failure, such as an unreadable image or a save over a file in use, ends the
            ' handler with a message box, and nothing more is updated.
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)
        End Try
    End Sub


    ''' <summary>
    ''' Returns the sum of the positive Q4 values as text, which ShowJX converts to Integer. For
    ''' example, Q4 values 10, 0, -5 and 30 give "40".
    ''' </summary>
    Function ZJS()
        Dim conn As OleDbConnection = New OleDbConnection()
        conn.ConnectionString = DB_CnStr()
        conn.Open()

        ' Zero and negative Q4 values are left out of the total.
        Dim oleco As OleDbCommand = New OleDbCommand("select sum(Q4) from jiangxiang where q4>0", conn)
        Dim reader As OleDbDataReader = oleco.ExecuteReader()
        ' The default of "0" covers an empty table or no positive rows, where SUM returns NULL.
        Dim str4 = "0"
        If reader.Read Then
            If Not IsDBNull(reader(0)) Then
                str4 = reader(0)
            End If
        End If
        reader.Close()
        conn.Close()
        conn = Nothing
        Return str4
    End Function

    ''' <summary>
    ''' Every method in this class builds its connection from this string. The database file lives
    ''' under images/sys below the startup path.
    ''' </summary>
    Public Function DB_CnStr() As String
        Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "./images/sys/db.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
    End Function

    ''' <summary>
    ''' IsNumeric for the boxes that hold whole numbers: a number that rounds outside the Integer
    ''' range counts as not numeric, so the handlers clean it as they clean text instead of CInt
    ''' throwing.
    ''' </summary>
    Function ZhengShu(ByVal s As Object) As Boolean
        ' For example, "2147483647.4" passes because CInt rounds it into range, while
        ' "2147483647.6" fails. Non-numeric text fails at IsNumeric before CDbl is reached.
        Return IsNumeric(s) AndAlso CDbl(s) > -2147483648.5 AndAlso CDbl(s) < 2147483647.5
    End Function


    ''' <summary>
    ''' Writes NameStr into the qnbase column named by IdStr, in the row whose q0 equals IdInt.
    ''' </summary>
    Sub EditTextSub(ByVal NameStr As String, ByVal IdStr As String, ByVal IdInt As Integer)
        Dim conn As OleDbConnection = New OleDbConnection()
        conn.ConnectionString = DB_CnStr()
        conn.Open()
        Dim oleco As OleDbCommand
        ' Only the column name is placed into the SQL text, because placeholders can stand for
        ' values but not for column names. The value and the key are bound positionally.
        Dim sql = "update qnbase set [" & IdStr & "]=? where [q0]=?"
        oleco = New OleDbCommand(sql, conn)
        oleco.Parameters.AddWithValue("@value", NameStr)
        oleco.Parameters.AddWithValue("@q0", IdInt)
        oleco.ExecuteNonQuery()
        conn.Close()
        conn = Nothing

    End Sub

    ''' <summary>
    ''' Saves the T2 text to qnbase q2 of row 1. While isLoaded is False, a change is not saved.
    ''' </summary>
    Private Sub T2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T2.SelectedIndexChanged
        If isLoaded Then
            Dim conn As OleDbConnection = New OleDbConnection()
            conn.ConnectionString = DB_CnStr()
            conn.Open()
            Dim oleco As OleDbCommand
            Dim sql = "update qnbase set [q2]=? where [q0]=1"
            oleco = New OleDbCommand(sql, conn)
            oleco.Parameters.AddWithValue("@q2", T2.Text)
            oleco.ExecuteNonQuery()
            conn.Close()
            conn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Works like JX11_click, but the chosen image path goes to qnbase q3 of row 1 and is shown on
    ''' both B2 and Pan1.
    ''' </summary>
    Private Sub B2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B2.Click
        Try
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "All Image Files|*.bmp;*.gif;*.jpeg;*.jpg;*.png"
            OpenFileDialog1.ShowDialog()
            Dim StartPath As String = Application.StartupPath
            Dim FilePath = OpenFileDialog1.FileName

            If FilePath <> "" Then
                ' The relative-path rule is the same as in JX11_click, so a file under the startup
                ' folder is stored without being copied.
                If Microsoft.VisualBasic.Left(FilePath, Len(StartPath) + 1) = StartPath & System.IO.Path.DirectorySeparatorChar Then
                    FilePath = Microsoft.VisualBasic.Right(Replace(FilePath, StartPath, ""), Len(Replace(FilePath, StartPath, "")) - 1)
                Else
                    FilePath = Application.StartupPath & "/images/"
                    Dim ss As Image
                    ss = Image.FromFile(OpenFileDialog1.FileName)


                    '压缩图片
                    Pzz = GetMinPic(ss)

                    Pzz.Save(FilePath & System.IO.Path.GetFileName(OpenFileDialog1.FileName))
                    Pzz.Dispose()
                    ss.Dispose()

                    Pzz = Nothing
                    FilePath = "images/" & System.IO.Path.GetFileName(OpenFileDialog1.FileName)
                End If

                ' The path is saved before the image is displayed, so the stored path is kept even
                ' if the preview fails.
                EditTextSub(FilePath, "q3", 1)


                Try
                    Dim img As Image = Image.FromFile(Application.StartupPath & "/" & FilePath)
                    Dim FuImage As Image
                    ' The button image is scaled 2 pixels smaller than the button in each
                    ' direction. For example, a 100×30 button gets a 98×28 bitmap.
                    FuImage = New Bitmap(img, B2.Width - 2, B2.Height - 2)
                    img.Dispose()
                    B2.Image = FuImage
                Catch ex As Exception

                End Try

            End If


            ' Runs even when the dialog was cancelled. Then FilePath is "", FromFile throws, and the
            ' empty Catch leaves Pan1 unchanged.
            Try
                Dim img As Image = Image.FromFile(Application.StartupPath & "/" & FilePath)
                Dim FuImage As Image
                FuImage = New Bitmap(img)
                img.Dispose()
                Pan1.BackgroundImage = FuImage
            Catch ex As Exception

            End Try

        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)
        End Try
    End Sub


    ''' <summary>
    ''' Normalizes T4 to a whole number or empty text, mirrors it into T5 and saves it to q4 of row
    ''' 1. T5 through T12 follow the same pattern.
    ''' </summary>
    Private Sub T4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T4.TextChanged
        If isLoaded Then
            Dim conn As OleDbConnection = New OleDbConnection()
            conn.ConnectionString = DB_CnStr()
            conn.Open()

            Dim s1 = T4.Text
            If IsDBNull(s1) Then
                s1 = ""
            Else
                If ZhengShu(s1) Then
                    ' CInt rounds halves to even, so "12.6" becomes 13, "2.5" becomes 2 and "3.5"
                    ' becomes 4.
                    s1 = CInt(s1)
                Else
                    s1 = ""
                End If
            End If
            ' When normalizing changes the text, this assignment raises TextChanged again inside
            ' this handler, while this handler's connection is still open. The inner pass finds an
            ' integer and leaves the text as it is.
            T4.Text = s1
            ' Copying into T5 raises T5_TextChanged, so q5 is saved with the same value.
            T5.Text = T4.Text
            Dim oleco As OleDbCommand
            ' The value is written as quoted text, so an empty box is stored as an empty string,
            ' not NULL.
            Dim sql = "update qnbase set [q4]='" & T4.Text & "' where [q0]=1"
            oleco = New OleDbCommand(sql, conn)
            oleco.ExecuteNonQuery()
            conn.Close()
            conn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Saves T5 on its own. It also runs whenever T4_TextChanged copies its value in.
    ''' </summary>
    Private Sub T5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T5.TextChanged
        If isLoaded Then
            Dim conn As OleDbConnection = New OleDbConnection()
            conn.ConnectionString = DB_CnStr()
            conn.Open()

            Dim s1 = T5.Text
            If IsDBNull(s1) Then
                s1 = ""
            Else
                If ZhengShu(s1) Then
                    s1 = CInt(s1)
                Else
                    s1 = ""
                End If
            End If
  
            T5.Text = s1

            Dim oleco As OleDbCommand
            Dim sql = "update qnbase set [q5]='" & T5.Text & "' where [q0]=1"
            oleco = New OleDbCommand(sql, conn)
            oleco.ExecuteNonQuery()
            conn.Close()
            conn = Nothing
        End If
    End Sub

    Private Sub T6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T6.TextChanged
        If isLoaded Then
            Dim conn As OleDbConnection = New OleDbConnection()
            conn.ConnectionString = DB_CnStr()
            conn.Open()

            Dim s1 = T6.Text
            If IsDBNull(s1) Then
                s1 = ""
            Else
                If ZhengShu(s1) Then
                    s1 = CInt(s1)
                Else
                    s1 = ""
                End If
            End If
            T6.Text = s1

            Dim oleco As OleDbCommand
            Dim sql = "update qnbase set [q6]='" & T6.Text & "' where [q0]=1"
            oleco = New OleDbCommand(sql, conn)
            oleco.ExecuteNonQuery()
            conn.Close()
            conn = Nothing
        End If
    End Sub

    Private Sub T7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T7.TextChanged
        If isLoaded Then
            Dim conn As OleDbConnection = New OleDbConnection()
            conn.ConnectionString = DB_CnStr()
            conn.Open()

            Dim s1 = T7.Text
            If IsDBNull(s1) Then
                s1 = ""
            Else
                If ZhengShu(s1) Then
                    s1 = CInt(s1)
                Else
                    s1 = ""
                End If
            End If
            T7.Text = s1

            Dim oleco As OleDbCommand
            Dim sql = "update qnbase set [q7]='" & T7.Text & "' where [q0]=1"
            oleco = New OleDbCommand(sql, conn)
            oleco.ExecuteNonQuery()
            conn.Close()
            conn = Nothing
        End If
    End Sub

    Private Sub T9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T9.TextChanged
        If isLoaded Then
            Dim conn As OleDbConnection = New OleDbConnection()
            conn.ConnectionString = DB_CnStr()
            conn.Open()

            Dim s1 = T9.Text
            If IsDBNull(s1) Then
                s1 = ""
            Else
                If ZhengShu(s1) Then
                    s1 = CInt(s1)
                Else
                    s1 = ""
                End If
            End If
            T9.Text = s1
            ' As with T4 and T5, copying into T10 makes T10_TextChanged save q10 with the same
            ' value.
            T10.Text = T9.Text
            Dim oleco As OleDbCommand
            Dim sql = "update qnbase set [q9]='" & T9.Text & "' where [q0]=1"
            oleco = New OleDbCommand(sql, conn)
            oleco.ExecuteNonQuery()
            conn.Close()
            conn = Nothing
        End If
    End Sub

    Private Sub T10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T10.TextChanged
        If isLoaded Then
            Dim conn As OleDbConnection = New OleDbConnection()
            conn.ConnectionString = DB_CnStr()
            conn.Open()

            Dim s1 = T10.Text
            If IsDBNull(s1) Then
                s1 = ""
            Else
                If ZhengShu(s1) Then
                    s1 = CInt(s1)
                Else
                    s1 = ""
                End If
            End If
            T10.Text = s1

            Dim oleco As OleDbCommand
            Dim sql = "update qnbase set [q10]='" & T10.Text & "' where [q0]=1"
            oleco = New OleDbCommand(sql, conn)
            oleco.ExecuteNonQuery()
            conn.Close()
            conn = Nothing
        End If
    End Sub

    Private Sub T11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T11.TextChanged
        If isLoaded Then
            Dim conn As OleDbConnection = New OleDbConnection()
            conn.ConnectionString = DB_CnStr()
            conn.Open()

            Dim s1 = T11.Text
            If IsDBNull(s1) Then
                s1 = ""
            Else
                If ZhengShu(s1) Then
                    s1 = CInt(s1)
                Else
                    s1 = ""
                End If
            End If
            T11.Text = s1

            Dim oleco As OleDbCommand
            Dim sql = "update qnbase set [q11]='" & T11.Text & "' where [q0]=1"
            oleco = New OleDbCommand(sql, conn)
            oleco.ExecuteNonQuery()
            conn.Close()
            conn = Nothing
        End If
    End Sub

    Private Sub T12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T12.TextChanged
        If isLoaded Then
            Dim conn As OleDbConnection = New OleDbConnection()
            conn.ConnectionString = DB_CnStr()
            conn.Open()

            Dim s1 = T12.Text
            If IsDBNull(s1) Then
                s1 = ""
            Else
                If ZhengShu(s1) Then
                    s1 = CInt(s1)
                Else
                    s1 = ""
                End If
            End If
            T12.Text = s1

            Dim oleco As OleDbCommand
            Dim sql = "update qnbase set [q12]='" & T12.Text & "' where [q0]=1"
            oleco = New OleDbCommand(sql, conn)
            oleco.ExecuteNonQuery()
            conn.Close()
            conn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Stores the checkbox state in q13 of row 1 with inverted values and toggles T42 and T43 to
    ''' match.
    ''' </summary>
    Private Sub T13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T13.CheckedChanged
        If isLoaded Then
            Dim Q13value As String
            ' Checked is stored as "0" and disables T42 and T43. Unchecked is stored as "1" and
            ' enables them.
            If T13.Checked Then
                Q13value = "0"
                T42.Enabled = False
                T43.Enabled = False
            Else
                Q13value = "1"
                T42.Enabled = True
                T43.Enabled = True
            End If

            Dim conn As OleDbConnection = New OleDbConnection()
            conn.ConnectionString = DB_CnStr()
            conn.Open()
            Dim oleco As OleDbCommand
            Dim sql = "update qnbase set [q13]='" & Q13value & "' where [q0]=1"
            oleco = New OleDbCommand(sql, conn)
            oleco.ExecuteNonQuery()
            conn.Close()
            conn = Nothing


        End If
    End Sub

    ''' <summary>
    ''' Adds a blank prize row and rebuilds the whole list so the new row appears with its own
    ''' controls.
    ''' </summary>
    Private Sub JXAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JXAdd.Click
        Dim conn As OleDbConnection = New OleDbConnection()
        conn.ConnectionString = DB_CnStr()
        conn.Open()
        Dim oleco As OleDbCommand
        ' Only Q3, set to a default sound path, and Q9, set to the current time as yyyy-MM-dd
        ' HH:mm:ss, are given. Other columns take whatever the table supplies, and ShowJX turns
        ' NULLs into empty or 0 boxes.
        Dim sql = "insert into jiangxiang(Q3,Q9) values('sound\zhong.wav','" & Format(Now(), "yyyy-MM-dd HH:mm:ss") & "')"
        oleco = New OleDbCommand(sql, conn)
        oleco.ExecuteNonQuery()
        conn.Close()
        conn = Nothing
        ' The old rows must be removed first. Their names repeat the same Q0 suffixes, and ShowJX
        ' adds a full new set.
        ' Disposing a row's control frees its window handle and takes it out of Panel1.
        Do While Panel1.Controls.Count > 0 : Panel1.Controls(0).Dispose() : Loop
        Panel1.Controls.Clear()
        ' ShowJX rereads every row, so the new row appears last if its Q0 is the highest.
        Call ShowJX()
    End Sub

End Class
