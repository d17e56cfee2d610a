' Saves edits from this form's controls straight into columns q76 to q100 of the qnbase table, as
' each edit happens. Each handler opens its own OleDb connection from DB_CnStr, runs one UPDATE
' and closes the connection again. Every UPDATE written here targets the row whose q0 is 1. Number
' boxes are cleaned to a whole number or emptied before saving. Check boxes store an inverted
' "0"/"1" flag. Two buttons store a picture path through EditTextSub, and two labels store a
' comma-joined font and colour description.
Imports System.IO
Imports System.Data.OleDb

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

#Region "76-100"
    ''' <summary>
    ''' Saves the check state as inverted text: checked stores "0" and unchecked stores "1". Every
    ''' check-box handler in this region uses the same mapping, so code reading these columns must
    ''' treat "0" as on.
    ''' </summary>
    Private Sub T76_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T76.CheckedChanged
        ' While isLoaded is False the change is ignored and nothing reaches the database.
        If isLoaded = False Then Exit Sub
        Dim mysql As String
        Dim mycn As OleDbConnection
        Dim mycmd As OleDbCommand
        Dim ZhuangTai As String
        If T76.Checked = True Then
            ZhuangTai = "0"
        Else
            ZhuangTai = "1"
        End If
        mycn = New OleDbConnection
        mycn.ConnectionString = DB_CnStr()
        mycn.Open()
        mysql = "update qnbase set [q76]='" & ZhuangTai & "' where [q0]=1"
        mycmd = New OleDbCommand(mysql, mycn)
        mycmd.ExecuteNonQuery()
        mycn.Close()
        mycn = Nothing
    End Sub
    ''' <summary>
    ''' Cleans the entered text to a whole number or an empty string, puts it back in the box, and
    ''' saves it to q78. If ZhengShu accepts "007", CInt and CStr turn it into "7".
    ''' </summary>
    Private Sub T78_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T78.TextChanged
        If isLoaded = False Then Exit Sub
        Dim mysql As String
        Dim mycn As New OleDbConnection
        Dim mycmd As OleDbCommand
        mycn.ConnectionString = DB_CnStr()
        mycn.Open()
        Dim T As String = T78.Text
        If IsDBNull(T) Then
            T = ""
        Else
            ' Text that ZhengShu rejects is not saved as typed; the column receives an empty
            ' string instead.
            If Not ZhengShu(T) Then
                T = ""
            Else
                ' CInt rounds to the nearest whole number with ties to even, so "2.5" becomes "2"
                ' and "3.5" becomes "4". A value outside the Integer range fails ZhengShu above
                ' and is cleared.
                T = CStr(CInt(T))
            End If
        End If
        ' If cleaning changed the text, this assignment raises TextChanged again. The nested call
        ' finds the text already clean and saves it. Because setting Text to its current value
        ' raises no further event, the chain stops there.
        T78.Text = T
        ' The value is wrapped in quotes, so the column receives text such as '5', or '' when the
        ' box was cleared.
        mysql = "update qnbase set [q78]='" & T78.Text & "' where [q0]=1"
        mycmd = New OleDbCommand(mysql, mycn)
        mycmd.ExecuteNonQuery()
        mycn.Close()
        mycn = Nothing
    End Sub
    ''' <summary>
    ''' Same clean, write-back and save steps as T78_TextChanged, saving to q79.
    ''' </summary>
    Private Sub T79_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T79.TextChanged
        If isLoaded = False Then Exit Sub
        Dim mysql As String
        Dim mycn As New OleDbConnection
        Dim mycmd As OleDbCommand
        mycn.ConnectionString = DB_CnStr()
        mycn.Open()
        Dim T As String = T79.Text
        If IsDBNull(T) Then
            T = ""
        Else
            If Not ZhengShu(T) Then
                T = ""
            Else
                T = CStr(CInt(T))
            End If
        End If
        T79.Text = T
        mysql = "update qnbase set [q79]='" & T79.Text & "' where [q0]=1"
        mycmd = New OleDbCommand(mysql, mycn)
        mycmd.ExecuteNonQuery()
        mycn.Close()
        mycn = Nothing
    End Sub
    ''' <summary>
    ''' Same clean-and-save steps as T78_TextChanged, saving to q80.
    ''' </summary>
    Private Sub T80_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T80.TextChanged
        If isLoaded = False Then Exit Sub
        Dim mysql As String
        Dim mycn As New OleDbConnection
        Dim mycmd As OleDbCommand
        mycn.ConnectionString = DB_CnStr()
        mycn.Open()
        Dim T As String = T80.Text
        If IsDBNull(T) Then
            T = ""
        Else
            If Not ZhengShu(T) Then
                T = ""
            Else
                T = CStr(CInt(T))
            End If
        End If
        T80.Text = T
        mysql = "update qnbase set [q80]='" & T80.Text & "' where [q0]=1"
        mycmd = New OleDbCommand(mysql, mycn)
        mycmd.ExecuteNonQuery()
        mycn.Close()
        mycn = Nothing
    End Sub
    ''' <summary>
    ''' Same clean-and-save steps as T78_TextChanged, saving to q81.
    ''' </summary>
    Private Sub T81_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T81.TextChanged
        If isLoaded = False Then Exit Sub
        Dim mysql As String
        Dim mycn As New OleDbConnection
        Dim mycmd As OleDbCommand
        mycn.ConnectionString = DB_CnStr()
        mycn.Open()
        Dim T As String = T81.Text
        If IsDBNull(T) Then
            T = ""
        Else
            If Not ZhengShu(T) Then
                T = ""
            Else
                T = CStr(CInt(T))
            End If
        End If
        T81.Text = T
        mysql = "update qnbase set [q81]='" & T81.Text & "' where [q0]=1"
        mycmd = New OleDbCommand(mysql, mycn)
        mycmd.ExecuteNonQuery()
        mycn.Close()
        mycn = Nothing
    End Sub
    ''' <summary>
    ''' Same inverted flag as T76, saved to q82.
    ''' </summary>
    Private Sub T82_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T82.CheckedChanged
        If isLoaded = False Then Exit Sub
        Dim mysql As String
        Dim mycn As OleDbConnection
        Dim mycmd As OleDbCommand
        Dim ZhuangTai As String
        If T82.Checked = True Then
            ZhuangTai = "0"
        Else
            ZhuangTai = "1"
        End If
        mycn = New OleDbConnection
        mycn.ConnectionString = DB_CnStr()
        mycn.Open()
        mysql = "update qnbase set [q82]='" & ZhuangTai & "' where [q0]=1"
        mycmd = New OleDbCommand(mysql, mycn)
        mycmd.ExecuteNonQuery()
        mycn.Close()
        mycn = Nothing
    End Sub
    ''' <summary>
    ''' Lets the user pick an image for q77. Saves a path relative to the application folder and
    ''' shows a scaled preview on the button itself.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Try
            ' Clearing FileName first means a cancelled dialog leaves it empty. The check below
            ' then skips all work instead of reusing the previous pick.
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "All Image Files|*.bmp;*.gif;*.jpeg;*.jpg;*.png"
            OpenFileDialog1.ShowDialog()
            Dim StartPath As String = Application.StartupPath
            Dim FilePath As String = OpenFileDialog1.FileName
            If FilePath <> "" Then
                ' A file already inside the startup folder is referenced where it is. With
                ' StartPath "C:\App" and a pick of "C:\App\images\a.png", removing StartPath gives
                ' "\images\a.png", and dropping the first character leaves "images\a.png".
                If Microsoft.VisualBasic.Left(FilePath, Len(StartPath) + 1) = StartPath & System.IO.Path.DirectorySeparatorChar Then
                    FilePath = Microsoft.VisualBasic.Right(Replace(FilePath, StartPath, ""), Len(Replace(FilePath, StartPath, "")) - 1)
                Else
                    ' A file outside the startup folder is copied in. The image returned by
                    ' GetMinPic1 is saved into the images subfolder under the original file name,
                    ' and the stored path points at that copy.
                    FilePath = Application.StartupPath + "/images/"
                    Using YuanTu As Image = Image.FromFile(OpenFileDialog1.FileName)
                        Pzz = GetMinPic1(YuanTu)
                        Pzz.Save(FilePath & System.IO.Path.GetFileName(OpenFileDialog1.FileName))
                        ' Pzz is a form-level field. It is disposed and set to Nothing so the
                        ' saved bitmap is not kept after this click, while the Using block
                        ' releases the source image.
                        Pzz.Dispose()
                    End Using
                    Pzz = Nothing
                    FilePath = "images/" + System.IO.Path.GetFileName(OpenFileDialog1.FileName)
                End If
                ' EditTextSub receives the relative form of the path, for example "images\a.png",
                ' along with the column name q77.
                EditTextSub(FilePath, "q77", 1)
                ' A failed preview is ignored on purpose: the path has already gone to
                ' EditTextSub, so only the button picture stays as it was.
                Try
                    ' Image.FromFile keeps the file open until the image is disposed. The source
                    ' is therefore disposed right after the Bitmap copy is made. The copy is 2
                    ' pixels narrower and shorter than the button.
                    Dim s1 As Image = Image.FromFile(Application.StartupPath & "/" & FilePath)
                    Dim bm1 As New Bitmap(s1, Button7.Width - 2, Button7.Height - 2)
                    s1.Dispose()
                    Button7.Image = bm1
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception
            ' Any failure while picking, copying or saving shows the exception message. It is
            ' followed by a fixed Chinese prompt asking the user to close the draw screen and
            ' retry, then the text held in LianXi.
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)
        End Try
    End Sub
    ''' <summary>
    ''' Same pick, copy and preview flow as Button7_Click, but the path is stored for q83 and the
    ''' preview is sized to Button6.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Try
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "All Image Files|*.bmp;*.gif;*.jpeg;*.jpg;*.png"
            OpenFileDialog1.ShowDialog()
            Dim StartPath As String = Application.StartupPath
            Dim FilePath As String = OpenFileDialog1.FileName
            If FilePath <> "" Then
                If Microsoft.VisualBasic.Left(FilePath, Len(StartPath) + 1) = StartPath & System.IO.Path.DirectorySeparatorChar Then
                    FilePath = Microsoft.VisualBasic.Right(Replace(FilePath, StartPath, ""), Len(Replace(FilePath, StartPath, "")) - 1)
                Else
                    FilePath = Application.StartupPath + "/images/"
                    Using YuanTu As Image = Image.FromFile(OpenFileDialog1.FileName)
                        Pzz = GetMinPic1(YuanTu)
                        Pzz.Save(FilePath & System.IO.Path.GetFileName(OpenFileDialog1.FileName))
                        Pzz.Dispose()
                    End Using
                    Pzz = Nothing
                    FilePath = "images/" + System.IO.Path.GetFileName(OpenFileDialog1.FileName)
                End If
                ' Only the column name differs from Button7_Click; the relative path is built the
                ' same way.
                EditTextSub(FilePath, "q83", 1)
                Try
                    Dim s1 As Image = Image.FromFile(Application.StartupPath & "/" & FilePath)
                    Dim bm1 As New Bitmap(s1, Button6.Width - 2, Button6.Height - 2)
                    s1.Dispose()
                    Button6.Image = bm1
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)
        End Try
    End Sub
    ''' <summary>
    ''' Same clean-and-save steps as T78_TextChanged, saving to q84.
    ''' </summary>
    Private Sub T84_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T84.TextChanged
        If isLoaded = False Then Exit Sub
        Dim mysql As String
        Dim mycn As New OleDbConnection
        Dim mycmd As OleDbCommand
        mycn.ConnectionString = DB_CnStr()
        mycn.Open()
        Dim T As String = T84.Text
        If IsDBNull(T) Then
            T = ""
        Else
            If Not ZhengShu(T) Then
                T = ""
            Else
                T = CStr(CInt(T))
            End If
        End If
        T84.Text = T
        mysql = "update qnbase set [q84]='" & T84.Text & "' where [q0]=1"
        mycmd = New OleDbCommand(mysql, mycn)
        mycmd.ExecuteNonQuery()
        mycn.Close()
        mycn = Nothing
    End Sub
    ''' <summary>
    ''' Same clean-and-save steps as T78_TextChanged, saving to q85.
    ''' </summary>
    Private Sub T85_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T85.TextChanged
        If isLoaded = False Then Exit Sub
        Dim mysql As String
        Dim mycn As New OleDbConnection
        Dim mycmd As OleDbCommand
        mycn.ConnectionString = DB_CnStr()
        mycn.Open()
        Dim T As String = T85.Text
        If IsDBNull(T) Then
            T = ""
        Else
            If Not ZhengShu(T) Then
                T = ""
            Else
                T = CStr(CInt(T))
            End If
        End If
        T85.Text = T
        mysql = "update qnbase set [q85]='" & T85.Text & "' where [q0]=1"
        mycmd = New OleDbCommand(mysql, mycn)
        mycmd.ExecuteNonQuery()
        mycn.Close()
        mycn = Nothing
    End Sub
    ''' <summary>
    ''' Same clean-and-save steps as T78_TextChanged, saving to q86.
    ''' </summary>
    Private Sub T86_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T86.TextChanged
        If isLoaded = False Then Exit Sub
        Dim mysql As String
        Dim mycn As New OleDbConnection
        Dim mycmd As OleDbCommand
        mycn.ConnectionString = DB_CnStr()
        mycn.Open()
        Dim T As String = T86.Text
        If IsDBNull(T) Then
            T = ""
        Else
            If Not ZhengShu(T) Then
                T = ""
            Else
                T = CStr(CInt(T))
            End If
        End If
        T86.Text = T
        mysql = "update qnbase set [q86]='" & T86.Text & "' where [q0]=1"
        mycmd = New OleDbCommand(mysql, mycn)
        mycmd.ExecuteNonQuery()
        mycn.Close()
        mycn = Nothing
    End Sub
    ''' <summary>
    ''' Same clean-and-save steps as T78_TextChanged, saving to q87.
    ''' </summary>
    Private Sub T87_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T87.TextChanged
        If isLoaded = False Then Exit Sub
        Dim mysql As String
        Dim mycn As New OleDbConnection
        Dim mycmd As OleDbCommand
        mycn.ConnectionString = DB_CnStr()
        mycn.Open()
        Dim T As String = T87.Text
        If IsDBNull(T) Then
            T = ""
        Else
            If Not ZhengShu(T) Then
                T = ""
            Else
                T = CStr(CInt(T))
            End If
        End If
        T87.Text = T
        mysql = "update qnbase set [q87]='" & T87.Text & "' where [q0]=1"
        mycmd = New OleDbCommand(mysql, mycn)
        mycmd.ExecuteNonQuery()
        mycn.Close()
        mycn = Nothing
    End Sub
    ''' <summary>
    ''' Same inverted flag as T76, saved to q88.
    ''' </summary>
    Private Sub T88_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T88.CheckedChanged
        If isLoaded = False Then Exit Sub
        Dim mysql As String
        Dim mycn As OleDbConnection
        Dim mycmd As OleDbCommand
        Dim ZhuangTai As String
        If T88.Checked = True Then
            ZhuangTai = "0"
        Else
            ZhuangTai = "1"
        End If
        mycn = New OleDbConnection
        mycn.ConnectionString = DB_CnStr()
        mycn.Open()
        mysql = "update qnbase set [q88]='" & ZhuangTai & "' where [q0]=1"
        mycmd = New OleDbCommand(mysql, mycn)
        mycmd.ExecuteNonQuery()
        mycn.Close()
        mycn = Nothing
    End Sub
    ''' <summary>
    ''' Unlike the number boxes, q89 receives the text exactly as typed, with no whole-number
    ''' cleaning and no write-back.
    ''' </summary>
    Private Sub T89_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T89.TextChanged
        If isLoaded = False Then Exit Sub
        Dim mysql As String
        Dim mycn As New OleDbConnection
        Dim mycmd As OleDbCommand
        mycn.ConnectionString = DB_CnStr()
        mycn.Open()
        mysql = "update qnbase set [q89]=? where [q0]=1"
        mycmd = New OleDbCommand(mysql, mycn)
        ' OleDb binds ? markers by position, so "@q89" is only a label, and this single value
        ' fills the single marker.
        mycmd.Parameters.AddWithValue("@q89", T89.Text)
        mycmd.ExecuteNonQuery()
        mycn.Close()
        mycn = Nothing
    End Sub
    ''' <summary>
    ''' Lets the user pick a font and colour for T90, applies both to the control, and saves one
    ''' comma-joined description to q90.
    ''' </summary>
    Private Sub T90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T90.Click
        Try
            FontDialog1.Font = T90.Font
            FontDialog1.Color = T90.ForeColor
            ' The dialog result is not checked. After Cancel the dialog still holds T90's own font
            ' and colour, set just above, so those current values are applied and saved again.
            FontDialog1.ShowDialog()
            Dim mysql, fcol As String
            Dim mycn As New OleDbConnection
            Dim mycmd As OleDbCommand
            mycn.ConnectionString = DB_CnStr()
            mycn.Open()
            T90.Font = FontDialog1.Font
            T90.ForeColor = FontDialog1.Color
            ' A named colour becomes just its name, such as "Red". An unnamed colour becomes
            ' "#0A141E", so the stored string always has the same fields.
            fcol = ColorTranslator.ToHtml(FontDialog1.Color)
            Dim fa(), fa1() As Object
            Dim I As Object
            ' Font.ToString gives text like "[Font: Name=Arial, Size=9, Units=3, GdiCharSet=1,
            ' GdiVerticalFont=False]". Mid drops the outer brackets, and Split on commas yields
            ' five "key=value" pieces.
            fa = Split(Mid(FontDialog1.Font.ToString, 2, Len(FontDialog1.Font.ToString) - 2), ",")
            For I = LBound(fa) To UBound(fa)
                fa1 = Split(fa(I), "=")
                ' Only the text after each "=" is kept, with True and False turned into 1 and 0.
                ' Following the example, fcol grows from "Red" to "Red,Arial,9,3,1,0".
                fcol = fcol & "," & Replace(Replace(fa1(1), "True", "1"), "False", "0")
            Next
            ' Four style flags follow in a fixed order: bold, italic, underline, strikeout, each
            ' as 1 or 0. A bold-only font in the example ends as "Red,Arial,9,3,1,0,1,0,0,0", ten
            ' fields in all.
            If FontDialog1.Font.Bold = True Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If
            If FontDialog1.Font.Italic = True Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If
            If FontDialog1.Font.Underline = True Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If
            If FontDialog1.Font.Strikeout = True Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If
            ' The description goes in as a parameter, so a font name with a quote in it still
            ' reaches q90 unchanged.
            mysql = "update qnbase set [q90]=? where [q0]=1"
            mycmd = New OleDbCommand(mysql, mycn)
            mycmd.Parameters.AddWithValue("@q90", fcol)
            mycmd.ExecuteNonQuery()
            mycn.Close()
            mycn = Nothing
        Catch ex As Exception
            ' Any failure, including opening the connection, shows the same message and Chinese
            ' retry prompt as the picture buttons.
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)

        End Try
    End Sub
    ''' <summary>
    ''' Same font and colour capture as T90_Click, applied to T94 and saved to q94 with the same
    ''' ten-field layout.
    ''' </summary>
    Private Sub T94_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T94.Click
        Try
            FontDialog1.Font = T94.Font
            FontDialog1.Color = T94.ForeColor
            FontDialog1.ShowDialog()
            Dim mysql, fcol As String
            Dim mycn As New OleDbConnection
            Dim mycmd As OleDbCommand
            mycn.ConnectionString = DB_CnStr()
            mycn.Open()
            T94.Font = FontDialog1.Font
            T94.ForeColor = FontDialog1.Color
            ' The colour again comes first, either as a colour name or as a "#RRGGBB" value,
            ' followed by the font fields.
            fcol = ColorTranslator.ToHtml(FontDialog1.Color)
            Dim fa(), fa1() As Object
            Dim I As Object
            fa = Split(Mid(FontDialog1.Font.ToString, 2, Len(FontDialog1.Font.ToString) - 2), ",")
            For I = LBound(fa) To UBound(fa)
                fa1 = Split(fa(I), "=")
                fcol = fcol & "," & Replace(Replace(fa1(1), "True", "1"), "False", "0")
            Next
            If FontDialog1.Font.Bold = True Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If
            If FontDialog1.Font.Italic = True Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If
            If FontDialog1.Font.Underline = True Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If
            If FontDialog1.Font.Strikeout = True Then
                fcol = fcol & ",1"
            Else
                fcol = fcol & ",0"
            End If
            mysql = "update qnbase set [q94]=? where [q0]=1"
            mycmd = New OleDbCommand(mysql, mycn)
            mycmd.Parameters.AddWithValue("@q94", fcol)
            mycmd.ExecuteNonQuery()
            mycn.Close()
            mycn = Nothing
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)

        End Try
    End Sub
    ''' <summary>
    ''' Same clean-and-save steps as T78_TextChanged, saving to q91.
    ''' </summary>
    Private Sub T91_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T91.TextChanged
        If isLoaded = False Then Exit Sub
        Dim mysql As String
        Dim mycn As New OleDbConnection
        Dim mycmd As OleDbCommand
        mycn.ConnectionString = DB_CnStr()
        mycn.Open()
        Dim T As String = T91.Text
        If IsDBNull(T) Then
            T = ""
        Else
            If Not ZhengShu(T) Then
                T = ""
            Else
                T = CStr(CInt(T))
            End If
        End If
        T91.Text = T
        mysql = "update qnbase set [q91]='" & T91.Text & "' where [q0]=1"
        mycmd = New OleDbCommand(mysql, mycn)
        mycmd.ExecuteNonQuery()
        mycn.Close()
        mycn = Nothing
    End Sub
    ''' <summary>
    ''' Same clean-and-save steps as T78_TextChanged, saving to q92.
    ''' </summary>
    Private Sub T92_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T92.TextChanged
        If isLoaded = False Then Exit Sub
        Dim mysql As String
        Dim mycn As New OleDbConnection
        Dim mycmd As OleDbCommand
        mycn.ConnectionString = DB_CnStr()
        mycn.Open()
        Dim T As String = T92.Text
        If IsDBNull(T) Then
            T = ""
        Else
            If Not ZhengShu(T) Then
                T = ""
            Else
                T = CStr(CInt(T))
            End If
        End If
        T92.Text = T
        mysql = "update qnbase set [q92]='" & T92.Text & "' where [q0]=1"
        mycmd = New OleDbCommand(mysql, mycn)
        mycmd.ExecuteNonQuery()
        mycn.Close()
        mycn = Nothing
    End Sub
    ''' <summary>
    ''' Same inverted flag as T76, saved to q93.
    ''' </summary>
    Private Sub T93_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T93.CheckedChanged
        If isLoaded = False Then Exit Sub
        Dim mysql As String
        Dim mycn As OleDbConnection
        Dim mycmd As OleDbCommand
        Dim ZhuangTai As String
        If T93.Checked = True Then
            ZhuangTai = "0"
        Else
            ZhuangTai = "1"
        End If
        mycn = New OleDbConnection
        mycn.ConnectionString = DB_CnStr()
        mycn.Open()
        mysql = "update qnbase set [q93]='" & ZhuangTai & "' where [q0]=1"
        mycmd = New OleDbCommand(mysql, mycn)
        mycmd.ExecuteNonQuery()
        mycn.Close()
        mycn = Nothing
    End Sub
    ''' <summary>
    ''' Same clean-and-save steps as T78_TextChanged, saving to q95.
    ''' </summary>
    Private Sub T95_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T95.TextChanged
        If isLoaded = False Then Exit Sub
        Dim mysql As String
        Dim mycn As New OleDbConnection
        Dim mycmd As OleDbCommand
        mycn.ConnectionString = DB_CnStr()
        mycn.Open()
        Dim T As String = T95.Text
        If IsDBNull(T) Then
            T = ""
        Else
            If Not ZhengShu(T) Then
                T = ""
            Else
                T = CStr(CInt(T))
            End If
        End If
        T95.Text = T
        mysql = "update qnbase set [q95]='" & T95.Text & "' where [q0]=1"
        mycmd = New OleDbCommand(mysql, mycn)
        mycmd.ExecuteNonQuery()
        mycn.Close()
        mycn = Nothing
    End Sub
    ''' <summary>
    ''' Same clean-and-save steps as T78_TextChanged, saving to q96.
    ''' </summary>
    Private Sub T96_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T96.TextChanged
        If isLoaded = False Then Exit Sub
        Dim mysql As String
        Dim mycn As New OleDbConnection
        Dim mycmd As OleDbCommand
        mycn.ConnectionString = DB_CnStr()
        mycn.Open()
        Dim T As String = T96.Text
        If IsDBNull(T) Then
            T = ""
        Else
            If Not ZhengShu(T) Then
                T = ""
            Else
                T = CStr(CInt(T))
            End If
        End If
        T96.Text = T
        mysql = "update qnbase set [q96]='" & T96.Text & "' where [q0]=1"
        mycmd = New OleDbCommand(mysql, mycn)
        mycmd.ExecuteNonQuery()
        mycn.Close()
        mycn = Nothing
    End Sub
    ''' <summary>
    ''' Same inverted flag as T76, saved to q97.
    ''' </summary>
    Private Sub T97_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T97.CheckedChanged
        If isLoaded = False Then Exit Sub
        Dim mysql As String
        Dim mycn As OleDbConnection
        Dim mycmd As OleDbCommand
        Dim ZhuangTai As String
        If T97.Checked = True Then
            ZhuangTai = "0"
        Else
            ZhuangTai = "1"
        End If
        mycn = New OleDbConnection
        mycn.ConnectionString = DB_CnStr()
        mycn.Open()
        mysql = "update qnbase set [q97]='" & ZhuangTai & "' where [q0]=1"
        mycmd = New OleDbCommand(mysql, mycn)
        mycmd.ExecuteNonQuery()
        mycn.Close()
        mycn = Nothing
    End Sub
    ''' <summary>
    ''' Same clean-and-save steps as T78_TextChanged, saving to q99.
    ''' </summary>
    Private Sub T99_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T99.TextChanged
        If isLoaded = False Then Exit Sub
        Dim mysql As String
        Dim mycn As New OleDbConnection
        Dim mycmd As OleDbCommand
        mycn.ConnectionString = DB_CnStr()
        mycn.Open()
        Dim T As String = T99.Text
        If IsDBNull(T) Then
            T = ""
        Else
            If Not ZhengShu(T) Then
                T = ""
            Else
                T = CStr(CInt(T))
            End If
        End If
        T99.Text = T
        mysql = "update qnbase set [q99]='" & T99.Text & "' where [q0]=1"
        mycmd = New OleDbCommand(mysql, mycn)
        mycmd.ExecuteNonQuery()
        mycn.Close()
        mycn = Nothing
    End Sub
    ''' <summary>
    ''' Same clean-and-save steps as T78_TextChanged, saving to q100, the highest column handled in
    ''' this region.
    ''' </summary>
    Private Sub T100_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T100.TextChanged
        If isLoaded = False Then Exit Sub
        Dim mysql As String
        Dim mycn As New OleDbConnection
        Dim mycmd As OleDbCommand
        mycn.ConnectionString = DB_CnStr()
        mycn.Open()
        Dim T As String = T100.Text
        If IsDBNull(T) Then
            T = ""
        Else
            If Not ZhengShu(T) Then
                T = ""
            Else
                T = CStr(CInt(T))
            End If
        End If
        T100.Text = T
        mysql = "update qnbase set [q100]='" & T100.Text & "' where [q0]=1"
        mycmd = New OleDbCommand(mysql, mycn)
        mycmd.ExecuteNonQuery()
        mycn.Close()
        mycn = Nothing
    End Sub
#End Region

End Class
