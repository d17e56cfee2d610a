' Stores the print settings shown on TabPage4 in row 3 of the qnbase table, one column per
' control: a control named PTn writes to column qn. Checkbox handlers pass through
' PrintCheckedSub, numeric text boxes through PrintTextIntSub, free-text boxes through
' PrintTextSub and font buttons through PrintFontSub. The two image buttons save a picture path to
' q3 or q9 through EditTextSub. Each write opens its own connection from DB_CnStr, updates one
' column and closes it, so each change is saved at once with no separate save step.
Imports System.Data.OleDb
Imports System.IO
Imports System.Drawing.Imaging

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Private Sub PT31_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT31.CheckedChanged
        If PT31.Checked = True Then
            If SR2.Checked = False Then
                ' Printing the phone field requires SR2 (phone) to be checked under interactive
                ' settings. Setting Checked to False here raises CheckedChanged again, so the
                ' nested call saves the unchecked state before this handler's own PrintCheckedSub
                ' call runs.
                PT31.Checked = False
                MsgBox("请在【互动设置】里勾选手机才可以打印")
            End If
        End If
        PrintCheckedSub("PT31", "q31", 3)
    End Sub

    ''' <summary>
    ''' Same rule as PT31, but tied to SR3 (ID card).
    ''' </summary>
    Private Sub PT32_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT32.CheckedChanged
        If PT32.Checked = True Then
            If SR3.Checked = False Then
                PT32.Checked = False
                MsgBox("请在【互动设置】里勾选身份证才可以打印")
            End If
        End If
        PrintCheckedSub("PT32", "q32", 3)
    End Sub

    ''' <summary>
    ''' Same rule as PT31, but tied to SR4 (other).
    ''' </summary>
    Private Sub PT33_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT33.CheckedChanged
        If PT33.Checked = True Then
            If SR4.Checked = False Then
                PT33.Checked = False
                MsgBox("请在【互动设置】里勾选其他才可以打印")
            End If
        End If
        PrintCheckedSub("PT33", "q33", 3)
    End Sub

    ''' <summary>
    ''' Same rule as PT31, but tied to SR5 (formula).
    ''' </summary>
    Private Sub PT34_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT34.CheckedChanged
        If PT34.Checked = True Then
            If SR5.Checked = False Then
                PT34.Checked = False
                MsgBox("请在【互动设置】里勾选公式才可以打印")
            End If
        End If
        PrintCheckedSub("PT34", "q34", 3)
    End Sub

    ''' <summary>
    ''' PT35 and PT39 have no prerequisite checkbox and are saved directly.
    ''' </summary>
    Private Sub PT35_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT35.CheckedChanged
        PrintCheckedSub("PT35", "q35", 3)
    End Sub


    Private Sub PT39_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PT39.CheckedChanged
        PrintCheckedSub("PT39", "q39", 3)
    End Sub

    ''' <summary>
    ''' Copies a text box's text unchanged into column IdStr of the qnbase row whose q0 equals
    ''' IdInt. Only the value is an OleDb parameter. The column name and row number are concatenated
    ''' into the SQL, so IdStr must be an existing qnbase column.
    ''' </summary>
    Public Sub PrintTextSub(ByVal NameStr As String, ByVal IdStr As String, ByVal IdInt As Integer)
        Dim pt As TextBox
        Dim sql As String
        Dim cmd As OleDbCommand
        Dim cn As OleDbConnection

        ' The name must match a TextBox placed directly on TabPage4, because the lookup searches
        ' only that page's own Controls collection.
        pt = TabPage4.Controls.Item(NameStr)
        cn = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()

        ' OleDb binds parameters by position, not by name, so the single ? takes the one value
        ' added below.
        sql = "update qnbase set [" & IdStr & "]=? where [q0]=" & IdInt
        cmd = New OleDbCommand(sql, cn)
        cmd.Parameters.AddWithValue("?", pt.Text)
        cmd.ExecuteNonQuery()

        cn.Close()
        cn = Nothing
    End Sub

    ''' <summary>
    ''' Works like PrintTextSub, but first reduces the text to a whole number or an empty string and
    ''' writes that back into the box before saving it.
    ''' </summary>
    Public Sub PrintTextIntSub(ByVal NameStr As String, ByVal IdStr As String, ByVal IdInt As Integer)
        Dim pt As TextBox
        Dim sql As String
        Dim cmd As OleDbCommand
        Dim cn As OleDbConnection

        pt = TabPage4.Controls.Item(NameStr)
        cn = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()

        Dim ptstr As String
        ptstr = pt.Text
        If IsDBNull(ptstr) = True Then
            ptstr = ""
        Else
            ' Non-numeric text, including empty text, is stored as an empty string. Numeric text
            ' is rounded by CInt, so "2.6" becomes "3". Values beyond the Integer range count as
            ' not numeric.
            If ZhengShu(ptstr) = False Then
                ptstr = ""
            Else
                ptstr = CInt(ptstr)
            End If
        End If
        ' Writing the normalized text back keeps the box and the stored value equal. If this
        ' changes the text, TextChanged fires and the handler runs this method again with text
        ' that is already normalized. For "2.6", the nested call saves "3", then this call saves
        ' "3" too.
        pt.Text = ptstr

        sql = "update qnbase set [" & IdStr & "]=? where [q0]=" & IdInt
        cmd = New OleDbCommand(sql, cn)
        cmd.Parameters.AddWithValue("?", pt.Text)
        cmd.ExecuteNonQuery()

        cn.Close()
        cn = Nothing
    End Sub

    Private Sub PT4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT4.TextChanged
        PrintTextIntSub("PT4", "q4", 3)
    End Sub

    Private Sub PT5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT5.TextChanged
        PrintTextIntSub("PT5", "q5", 3)
    End Sub

    Private Sub PT6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT6.TextChanged
        PrintTextIntSub("PT6", "q6", 3)
    End Sub

    Private Sub PT7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT7.TextChanged
        PrintTextIntSub("PT7", "q7", 3)
    End Sub

    Private Sub PT10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT10.TextChanged
        PrintTextIntSub("PT10", "q10", 3)
    End Sub

    Private Sub PT11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT11.TextChanged
        PrintTextIntSub("PT11", "q11", 3)
    End Sub

    Private Sub PT12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT12.TextChanged
        PrintTextIntSub("PT12", "q12", 3)
    End Sub

    Private Sub PT13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT13.TextChanged
        PrintTextIntSub("PT13", "q13", 3)
    End Sub

    ''' <summary>
    ''' PT15, PT20 and PT25 are saved as typed through PrintTextSub. The other text boxes here keep
    ''' only whole numbers.
    ''' </summary>
    Private Sub PT15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT15.TextChanged
        PrintTextSub("PT15", "q15", 3)
    End Sub

    Private Sub PT17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT17.TextChanged
        PrintTextIntSub("PT17", "q17", 3)
    End Sub

    Private Sub PT18_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT18.TextChanged
        PrintTextIntSub("PT18", "q18", 3)
    End Sub

    Private Sub PT20_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT20.TextChanged
        PrintTextSub("PT20", "q20", 3)
    End Sub

    Private Sub PT22_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT22.TextChanged
        PrintTextIntSub("PT22", "q22", 3)
    End Sub

    Private Sub PT23_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT23.TextChanged
        PrintTextIntSub("PT23", "q23", 3)
    End Sub

    Private Sub PT25_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT25.TextChanged
        PrintTextSub("PT25", "q25", 3)
    End Sub

    Private Sub PT27_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT27.TextChanged
        PrintTextIntSub("PT27", "q27", 3)
    End Sub

    Private Sub PT28_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT28.TextChanged
        PrintTextIntSub("PT28", "q28", 3)
    End Sub

    Private Sub PT37_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT37.TextChanged
        PrintTextIntSub("PT37", "q37", 3)
    End Sub

    Private Sub PT38_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT38.TextChanged
        PrintTextIntSub("PT38", "q38", 3)
    End Sub

    Private Sub PT40_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT40.TextChanged
        PrintTextIntSub("PT40", "q40", 3)
    End Sub

    Private Sub PT41_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT41.TextChanged
        PrintTextIntSub("PT41", "q41", 3)
    End Sub

    Private Sub PT42_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT42.TextChanged
        PrintTextIntSub("PT42", "q42", 3)
    End Sub

    Private Sub PT43_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT43.TextChanged
        PrintTextIntSub("PT43", "q43", 3)
    End Sub

    ''' <summary>
    ''' Lets the user pick a font and colour for a button, applies them to the button, and saves
    ''' them as one comma-separated string. The dialog result is not checked. On Cancel the dialog
    ''' keeps the font and colour preset from the button, so the current values are saved again.
    ''' </summary>
    Public Sub PrintFontSub(ByVal NameStr As String, ByVal IdStr As String, ByVal IdInt As Integer)
        Dim pt As Button
        Dim PT_Font() As Object
        Dim PT_Font1() As Object
        Dim PT_FontStr As String
        Dim PT_I As Object
        Dim sql As String
        Dim cmd As OleDbCommand
        Dim cn As OleDbConnection

        pt = TabPage4.Controls.Item(NameStr)
        FontDialog1.Font = pt.Font
        FontDialog1.Color = pt.ForeColor
        FontDialog1.ShowDialog()
        cn = New OleDbConnection
        cn.ConnectionString = DB_CnStr()
        cn.Open()

        pt.Font = FontDialog1.Font
        pt.ForeColor = FontDialog1.Color

        ' A named colour gives "Red". An unnamed one gives "#0A141E", so the font name is always
        ' the second field.
        PT_FontStr = ColorTranslator.ToHtml(FontDialog1.Color)
        ' Font.ToString gives "[Font: Name=..., Size=..., Units=..., GdiCharSet=...,
        ' GdiVerticalFont=...]". Mid drops the outer brackets, and Split on commas leaves five
        ' name=value pairs.
        PT_Font = Split(Mid(FontDialog1.Font.ToString, 2, Len(FontDialog1.Font.ToString) - 2), ",")

        ' Each pair keeps only the text after "=", with True and False turned into 1 and 0. A red
        ' font whose ToString shows Name=Arial, Size=9, Units=3, GdiCharSet=1,
        ' GdiVerticalFont=False yields "Red,Arial,9,3,1,0" at this point.
        For PT_I = LBound(PT_Font) To UBound(PT_Font)
            PT_Font1 = Split(PT_Font(PT_I), "=")
            PT_FontStr = PT_FontStr & "," & Replace(Replace(PT_Font1(1), "True", "1"), "False", "0")
        Next

        ' Bold, italic, underline and strikeout follow as four more 1/0 fields in that order,
        ' giving ten fields in all. Continuing the example with bold only gives
        ' "Red,Arial,9,3,1,0,1,0,0,0".
        If FontDialog1.Font.Bold Then
            PT_FontStr = PT_FontStr & "," & "1"
        Else
            PT_FontStr = PT_FontStr & "," & "0"
        End If

        If FontDialog1.Font.Italic Then
            PT_FontStr = PT_FontStr & "," & "1"
        Else
            PT_FontStr = PT_FontStr & "," & "0"
        End If

        If FontDialog1.Font.Underline Then
            PT_FontStr = PT_FontStr & "," & "1"
        Else
            PT_FontStr = PT_FontStr & "," & "0"
        End If

        If FontDialog1.Font.Strikeout Then
            PT_FontStr = PT_FontStr & "," & "1"
        Else
            PT_FontStr = PT_FontStr & "," & "0"
        End If

        sql = "update qnbase set [" & IdStr & "]=? where [q0]=" & IdInt
        cmd = New OleDbCommand(sql, cn)
        cmd.Parameters.AddWithValue("?", PT_FontStr)
        cmd.ExecuteNonQuery()

        cn.Close()
        cn = Nothing
    End Sub

    ''' <summary>
    ''' The font buttons PT16, PT21, PT26 and PT36 save to q16, q21, q26 and q36.
    ''' </summary>
    Private Sub PT16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT16.Click
        PrintFontSub("PT16", "q16", 3)
    End Sub

    Private Sub PT21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT21.Click
        PrintFontSub("PT21", "q21", 3)
    End Sub

    Private Sub PT26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT26.Click
        PrintFontSub("PT26", "q26", 3)

    End Sub

    Private Sub PT36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT36.Click
        PrintFontSub("PT36", "q36", 3)
    End Sub

    ''' <summary>
    ''' Picks a picture for the q3 setting, stores its path relative to the startup folder, and
    ''' shows a scaled preview on the button.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Try
            ' Clearing FileName first means a cancelled dialog leaves it empty, so the If below
            ' skips all the work.
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "All Image Files|*.bmp;*.gif;*.jpeg;*.jpg;*.png"
            OpenFileDialog1.ShowDialog()
            Dim StartPath As String
            StartPath = Application.StartupPath
            Dim FilePath As String
            FilePath = OpenFileDialog1.FileName
            If FilePath <> "" Then
                ' A file already under the startup folder is stored by its relative path. With
                ' startup folder C:\App and file C:\App\images\a.png, removing C:\App leaves
                ' \images\a.png, and dropping the first character gives images\a.png.
                If Microsoft.VisualBasic.Left(FilePath, Len(StartPath) + 1) = StartPath & System.IO.Path.DirectorySeparatorChar Then
                    FilePath = Microsoft.VisualBasic.Right(Replace(FilePath, StartPath, ""), Len(Replace(FilePath, StartPath, "")) - 1)
                Else
                    ' A file elsewhere is passed through GetMinPic1, saved under its own file name
                    ' in the images folder beside the program, and recorded as images/<name>. Pzz
                    ' is disposed and set to Nothing right after saving, so the form keeps no
                    ' bitmap from this call.
                    FilePath = Application.StartupPath & "/" & "images/"
                    Using YuanTu As Image = Image.FromFile(OpenFileDialog1.FileName)
                        Pzz = GetMinPic1(YuanTu)
                        Pzz.Save(FilePath & Path.GetFileName(OpenFileDialog1.FileName))
                        Pzz.Dispose()
                    End Using
                    Pzz = Nothing
                    FilePath = "images/" & Path.GetFileName(OpenFileDialog1.FileName)
                End If
                ' EditTextSub receives the relative path, column q3 and row 3.
                EditTextSub(FilePath, "q3", 3)
                ' Preview failures are ignored, so the path is still saved even if the picture
                ' cannot be shown.
                Try
                    Dim Src As Image
                    ' The preview reloads the file from disk and scales it to 2 pixels less than
                    ' the button in each direction. Src is disposed at once because Image.FromFile
                    ' keeps the file locked while the image is alive.
                    Src = Image.FromFile(Application.StartupPath & "/" & FilePath)
                    Dim bmp As Image
                    bmp = New Bitmap(Src, Button15.Width - 2, Button15.Height - 2)
                    Src.Dispose()
                    Button15.Image = bmp
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            ' Any other failure shows the error, asks the user to close the lottery screen and try
            ' again, and appends LianXi.
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as Button15, but the path is saved to column q9 and the preview goes to Button16.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Try
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "All Image Files|*.bmp;*.gif;*.jpeg;*.jpg;*.png"
            OpenFileDialog1.ShowDialog()
            Dim StartPath As String
            StartPath = Application.StartupPath
            Dim FilePath As String
            FilePath = OpenFileDialog1.FileName
            If FilePath <> "" Then
                If Microsoft.VisualBasic.Left(FilePath, Len(StartPath) + 1) = StartPath & System.IO.Path.DirectorySeparatorChar Then
                    FilePath = Microsoft.VisualBasic.Right(Replace(FilePath, StartPath, ""), Len(Replace(FilePath, StartPath, "")) - 1)
                Else
                    FilePath = Application.StartupPath & "/" & "images/"
                    Using YuanTu As Image = Image.FromFile(OpenFileDialog1.FileName)
                        Pzz = GetMinPic1(YuanTu)
                        Pzz.Save(FilePath & Path.GetFileName(OpenFileDialog1.FileName))
                        Pzz.Dispose()
                    End Using
                    Pzz = Nothing
                    FilePath = "images/" & Path.GetFileName(OpenFileDialog1.FileName)
                End If
                EditTextSub(FilePath, "q9", 3)
                Try
                    Dim Src As Image
                    Src = Image.FromFile(Application.StartupPath & "/" & FilePath)
                    Dim bmp As Image
                    bmp = New Bitmap(Src, Button16.Width - 2, Button16.Height - 2)
                    Src.Dispose()
                    Button16.Image = bmp
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' PT44 is saved like the other numeric boxes, through PrintTextIntSub to column q44.
    ''' </summary>
    Private Sub PT44_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PT44.TextChanged
        PrintTextIntSub("PT44", "q44", 3)
    End Sub

End Class
