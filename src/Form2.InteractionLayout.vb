' Saves settings edited on Form2 into the qnbase table, one column per control, as soon as the
' control changes. Number boxes pass their text through ZhengShu and CInt, put the result back in
' the box and write it to their column. Check boxes store "0" when checked and "1" when not. Image
' buttons copy a chosen picture into the program's images folder, or reuse it when it already lies
' under the program folder, and hand its relative path to EditTextSub. T64 packs a font and color
' into one string. Every SQL update here targets the row whose q0 is 1 and uses its own connection
' from DB_CnStr, and text and check handlers save only while isLoaded is True.
Imports System.Data.OleDb
Imports System
Imports System.IO.Ports
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Drawing
Imports System.IO
Imports System.Math
Imports System.Object

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

#Region "54-75"

    ''' <summary>
    ''' Runs on every change to T54's text, both each keystroke and each change made in code, so
    ''' every edit opens the database and rewrites q54 at once.
    ''' </summary>
    Private Sub T54_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T54.TextChanged
        ' Nothing is saved while isLoaded is False, so setting control values in code
        ' before it is turned on writes nothing. Every TextChanged and CheckedChanged handler in
        ' this region shares this gate.
        If isLoaded Then
            ' The connection is opened before the text is checked, so if Open throws, T54 is left
            ' exactly as typed.
            Dim mycn As New OleDbConnection
            mycn.ConnectionString = DB_CnStr()
            mycn.Open()
            ' numtxt is a String taken from Text, so IsDBNull below is False here and the Else
            ' branch is the one that runs.
            Dim numtxt As String = T54.Text
            If IsDBNull(numtxt) Then
                numtxt = ""
            Else
                If ZhengShu(numtxt) Then
                    ' CInt rounds halves to even, so "2.5" becomes "2" and "3.5" becomes "4", and
                    ' "1e3" passes ZhengShu and becomes "1000". Text outside the Integer range
                    ' fails ZhengShu and is cleared.
                    numtxt = CInt(numtxt)
                Else
                    numtxt = ""
                End If
            End If
            ' Writing the cleaned text back raises TextChanged again only when it differs from
            ' what was typed, for example "2.5" becoming "2". The nested call then cleans and
            ' saves the new text while this call's connection is still open.
            T54.Text = numtxt
            Dim cmd As OleDbCommand
            Dim strSQL As String = "update qnbase set [q54]=? where [q0]=1"
            cmd = New OleDbCommand(strSQL, mycn)
            ' The parameter is read from the box after cleanup, so the screen and q54 hold the
            ' same text, and a cleared box stores an empty string rather than Null.
            cmd.Parameters.AddWithValue("?", T54.Text)
            cmd.ExecuteNonQuery()

            mycn.Close()
            mycn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Same cleanup and save as T54, aimed at q55. In this region the number in each text or check
    ''' box name matches the number of its column.
    ''' </summary>
    Private Sub T55_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T55.TextChanged
        If isLoaded Then
            Dim mycn As New OleDbConnection
            mycn.ConnectionString = DB_CnStr()
            mycn.Open()
            Dim numtxt As String = T55.Text
            If IsDBNull(numtxt) Then
                numtxt = ""
            Else
                If ZhengShu(numtxt) Then
                    numtxt = CInt(numtxt)
                Else
                    numtxt = ""
                End If
            End If
            T55.Text = numtxt
            Dim cmd As OleDbCommand
            ' Only the column name changes between these handlers. If no row has q0 = 1, the
            ' update matches nothing and raises no error.
            Dim strSQL As String = "update qnbase set [q55]=? where [q0]=1"
            cmd = New OleDbCommand(strSQL, mycn)
            cmd.Parameters.AddWithValue("?", T55.Text)
            cmd.ExecuteNonQuery()

            mycn.Close()
            mycn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Cleans T56's text the same way and stores it in q56.
    ''' </summary>
    Private Sub T56_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T56.TextChanged
        If isLoaded Then
            Dim mycn As New OleDbConnection
            mycn.ConnectionString = DB_CnStr()
            mycn.Open()
            Dim numtxt As String = T56.Text
            If IsDBNull(numtxt) Then
                numtxt = ""
            Else
                If ZhengShu(numtxt) Then
                    numtxt = CInt(numtxt)
                Else
                    numtxt = ""
                End If
            End If
            T56.Text = numtxt
            Dim cmd As OleDbCommand
            Dim strSQL As String = "update qnbase set [q56]=? where [q0]=1"
            cmd = New OleDbCommand(strSQL, mycn)
            cmd.Parameters.AddWithValue("?", T56.Text)
            cmd.ExecuteNonQuery()

            mycn.Close()
            mycn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick a picture for Button3, stores its path in q52 through EditTextSub and
    ''' shows a scaled copy on the button. Unlike the text handlers, it runs whether or not isLoaded
    ''' is set.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            ' Clearing FileName first is what detects Cancel. ShowDialog's result is not checked,
            ' so a cancelled dialog leaves the name empty and the If below skips all work.
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "All Image Files|*.bmp;*.gif;*.jpeg;*.jpg;*.png"
            OpenFileDialog1.ShowDialog()
            Dim BianlianAddr As String = Application.StartupPath
            Dim Addr As String = OpenFileDialog1.FileName
            If Addr <> "" Then
                ' Tests whether the picture lies under the program folder, including the trailing
                ' separator so that a sibling folder such as C:\App2 does not match C:\App.
                ' Example: with StartupPath C:\App and file C:\App\pics\a.png the stored path
                ' becomes pics\a.png.
                If Strings.Left(Addr, Len(BianlianAddr) + 1) = BianlianAddr & System.IO.Path.DirectorySeparatorChar Then
                    ' Replace strips the folder part, leaving \pics\a.png, and Right then drops
                    ' the leading separator.
                    Addr = Strings.Right(Replace(Addr, BianlianAddr, ""), Len(Replace(Addr, BianlianAddr, "")) - 1)
                Else
                    ' Pictures from other folders are not referenced where they are. A thumbnail
                    ' is written into the images folder under the program folder, and Save fails
                    ' if that folder is missing.
                    Addr = Application.StartupPath & "/images/"

                    ''生成缩略图
                    Using YuanTu As Image = Image.FromFile(OpenFileDialog1.FileName)
                        ' Pzz is not declared in this handler, so it is shared beyond it. It is
                        ' disposed and set to Nothing right after saving, so it holds no image
                        ' between calls.
                        Pzz = GetMinPic1(YuanTu)
                        ' The thumbnail keeps the original file name, so two pictures with the
                        ' same name from different folders map to the same path under images.
                        Pzz.Save(Addr & Path.GetFileName(OpenFileDialog1.FileName))
                        Pzz.Dispose()
                    End Using
                    Pzz = Nothing

                    ' The path handed on is relative with a forward slash, like the inside-folder
                    ' case, so both can be joined to StartupPath for the preview.
                    Addr = "images/" & Path.GetFileName(OpenFileDialog1.FileName)
                End If
                ' EditTextSub receives the relative path, the column name q52 and 1. The preview
                ' below reads the file back from disk rather than reusing the chosen image.
                Call EditTextSub(Addr, "q52", 1)
                ' Preview errors are swallowed, so a picture whose path was already stored is not
                ' reported as a failure just because it cannot be shown.
                Try
                    Dim Bmp1 As Image
                    Dim Bmp0 As Image = Image.FromFile(Application.StartupPath & "/" & Addr)
                    ' The copy is 2 pixels smaller than the button in each direction, so a 100 by
                    ' 40 button gets 98 by 38. A width or height of zero or less throws and ends
                    ' in the empty Catch.
                    Bmp1 = New Bitmap(Bmp0, Button3.Width - 2, Button3.Height - 2)
                    ' Disposing the loaded image releases its file lock. Bmp1 is a separate
                    ' bitmap, so it stays valid on the button.
                    Bmp0.Dispose()
                    Button3.Image = Bmp1
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception
            ' Any other error shows its message, a fixed hint and LianXi. Steps already done, such
            ' as a saved thumbnail, stay in place.
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the check state inverted: checked saves "0" and unchecked saves "1". The same mapping
    ''' is used by every check box handler in this region.
    ''' </summary>
    Private Sub T57_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T57.CheckedChanged
        If isLoaded Then
            Dim ZhuangTai As String
            If T57.Checked Then
                ZhuangTai = "0"
            Else
                ZhuangTai = "1"
            End If

            ' Nothing is written back to the control, so unlike the text boxes this handler never
            ' raises a second event for itself.
            Dim mycn As New OleDbConnection
            mycn.ConnectionString = DB_CnStr()
            mycn.Open()
            Dim cmd As OleDbCommand
            Dim strSQL As String = "update qnbase set [q57]=? where [q0]=1"
            cmd = New OleDbCommand(strSQL, mycn)
            ' The value is always the string "0" or "1".
            cmd.Parameters.AddWithValue("?", ZhuangTai)
            cmd.ExecuteNonQuery()

            mycn.Close()
            mycn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Same picture flow as Button3, but the path goes to q58 and the preview to Button4.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "All Image Files|*.bmp;*.gif;*.jpeg;*.jpg;*.png"
            OpenFileDialog1.ShowDialog()
            Dim BianlianAddr As String = Application.StartupPath
            Dim Addr As String = OpenFileDialog1.FileName
            If Addr <> "" Then
                If Strings.Left(Addr, Len(BianlianAddr) + 1) = BianlianAddr & System.IO.Path.DirectorySeparatorChar Then
                    Addr = Strings.Right(Replace(Addr, BianlianAddr, ""), Len(Replace(Addr, BianlianAddr, "")) - 1)
                Else
                    Addr = Application.StartupPath & "/images/"

                    ''生成缩略图
                    Using YuanTu As Image = Image.FromFile(OpenFileDialog1.FileName)
                        ' Button3, Button4 and Button5 make thumbnails with GetMinPic1, while
                        ' Button8 uses GetMinPic.
                        Pzz = GetMinPic1(YuanTu)
                        Pzz.Save(Addr & Path.GetFileName(OpenFileDialog1.FileName))
                        Pzz.Dispose()
                    End Using
                    Pzz = Nothing

                    Addr = "images/" & Path.GetFileName(OpenFileDialog1.FileName)
                End If
                ' The column does not follow the button number. The pairs in this region are
                ' Button3 with q52, Button4 with q58, Button5 with q67 and Button8 with q75.
                Call EditTextSub(Addr, "q58", 1)
                Try
                    Dim Bmp1 As Image
                    Dim Bmp0 As Image = Image.FromFile(Application.StartupPath & "/" & Addr)
                    ' Scaled to Button4's own size, 2 pixels short on each side.
                    Bmp1 = New Bitmap(Bmp0, Button4.Width - 2, Button4.Height - 2)
                    Bmp0.Dispose()
                    Button4.Image = Bmp1
                Catch ex As Exception

                End Try

            End If
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)
        End Try
    End Sub

    ''' <summary>
    ''' Cleans T59's text and stores it in q59, with the same rounding and clearing rules as T54.
    ''' </summary>
    Private Sub T59_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T59.TextChanged
        If isLoaded Then
            Dim mycn As New OleDbConnection
            mycn.ConnectionString = DB_CnStr()
            mycn.Open()
            Dim numtxt As String = T59.Text
            If IsDBNull(numtxt) Then
                numtxt = ""
            Else
                If ZhengShu(numtxt) Then
                    numtxt = CInt(numtxt)
                Else
                    numtxt = ""
                End If
            End If
            ' When the box already holds the cleaned text, this assignment raises no new event and
            ' the handler finishes after one update.
            T59.Text = numtxt
            Dim cmd As OleDbCommand
            Dim strSQL As String = "update qnbase set [q59]=? where [q0]=1"
            cmd = New OleDbCommand(strSQL, mycn)
            cmd.Parameters.AddWithValue("?", T59.Text)
            cmd.ExecuteNonQuery()

            mycn.Close()
            mycn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Cleans T60's text and stores it in q60.
    ''' </summary>
    Private Sub T60_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T60.TextChanged
        If isLoaded Then
            Dim mycn As New OleDbConnection
            mycn.ConnectionString = DB_CnStr()
            mycn.Open()
            Dim numtxt As String = T60.Text
            If IsDBNull(numtxt) Then
                numtxt = ""
            Else
                If ZhengShu(numtxt) Then
                    numtxt = CInt(numtxt)
                Else
                    numtxt = ""
                End If
            End If
            T60.Text = numtxt
            Dim cmd As OleDbCommand
            Dim strSQL As String = "update qnbase set [q60]=? where [q0]=1"
            cmd = New OleDbCommand(strSQL, mycn)
            cmd.Parameters.AddWithValue("?", T60.Text)
            cmd.ExecuteNonQuery()

            mycn.Close()
            mycn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Cleans T61's text and stores it in q61.
    ''' </summary>
    Private Sub T61_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T61.TextChanged
        If isLoaded Then
            Dim mycn As New OleDbConnection
            mycn.ConnectionString = DB_CnStr()
            mycn.Open()
            Dim numtxt As String = T61.Text
            If IsDBNull(numtxt) Then
                numtxt = ""
            Else
                If ZhengShu(numtxt) Then
                    numtxt = CInt(numtxt)
                Else
                    numtxt = ""
                End If
            End If
            T61.Text = numtxt
            Dim cmd As OleDbCommand
            Dim strSQL As String = "update qnbase set [q61]=? where [q0]=1"
            cmd = New OleDbCommand(strSQL, mycn)
            cmd.Parameters.AddWithValue("?", T61.Text)
            cmd.ExecuteNonQuery()

            mycn.Close()
            mycn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Cleans T62's text and stores it in q62.
    ''' </summary>
    Private Sub T62_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T62.TextChanged
        If isLoaded Then
            Dim mycn As New OleDbConnection
            mycn.ConnectionString = DB_CnStr()
            mycn.Open()
            Dim numtxt As String = T62.Text
            If IsDBNull(numtxt) Then
                numtxt = ""
            Else
                If ZhengShu(numtxt) Then
                    numtxt = CInt(numtxt)
                Else
                    numtxt = ""
                End If
            End If
            T62.Text = numtxt
            Dim cmd As OleDbCommand
            Dim strSQL As String = "update qnbase set [q62]=? where [q0]=1"
            cmd = New OleDbCommand(strSQL, mycn)
            cmd.Parameters.AddWithValue("?", T62.Text)
            cmd.ExecuteNonQuery()

            mycn.Close()
            mycn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Check box for q63 using the inverted mapping. Unlike T74, it changes no other control.
    ''' </summary>
    Private Sub T63_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T63.CheckedChanged
        If isLoaded Then
            Dim ZhuangTai As String
            If T63.Checked Then
                ZhuangTai = "0"
            Else
                ZhuangTai = "1"
            End If

            Dim mycn As New OleDbConnection
            mycn.ConnectionString = DB_CnStr()
            mycn.Open()

            Dim cmd As OleDbCommand
            Dim strSQL As String = "update qnbase set [q63]=? where [q0]=1"
            cmd = New OleDbCommand(strSQL, mycn)
            cmd.Parameters.AddWithValue("?", ZhuangTai)
            cmd.ExecuteNonQuery()

            mycn.Close()
            mycn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Saves T64's font and color as one comma-separated string in q64. Any error is shown in a
    ''' message.
    ''' </summary>
    Private Sub T64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T64.Click
        ' The whole body is inside Try, so errors from the dialog, the database or the parsing end
        ' in the message box.
        Try
            FontDialog1.Font = T64.Font
            FontDialog1.Color = T64.ForeColor
            ' ShowDialog's result is ignored. Because the dialog starts from T64's own font and
            ' color, Cancel writes back the values already shown.
            FontDialog1.ShowDialog()

            Dim mycn As New OleDbConnection
            mycn.ConnectionString = DB_CnStr()
            mycn.Open()

            ' The button takes the new font before the write. If the write fails, the catch below
            ' shows the error and q64 keeps its old value.
            T64.Font = FontDialog1.Font
            T64.ForeColor = FontDialog1.Color
            ' The stored color is its HTML form: a name such as "Red" for known colors, or
            ' "#010203" for others, so q64 always has the same number of fields.
            Dim str64 As String = ColorTranslator.ToHtml(FontDialog1.Color)
            ' Font.ToString gives text like [Font: Name=Arial, Size=9, Units=3, GdiCharSet=134,
            ' GdiVerticalFont=False]. Mid drops the brackets and Split cuts the rest at the commas
            ' into five name=value parts.
            Dim bdss() As Object = Split(Mid(FontDialog1.Font.ToString, 2, Len(FontDialog1.Font.ToString) - 2), ",")
            ' Each part keeps only what follows its equals sign, with True and False turned into 1
            ' and 0. For the example above this appends ,Arial,9,3,134,0.
            For i As Object = LBound(bdss) To UBound(bdss)
                Dim bdss1() As Object
                bdss1 = Split(bdss(i), "=")
                str64 = str64 & "," & Replace(Replace(bdss1(1), "True", "1"), "False", "0")
            Next
            ' The style flags follow in a fixed order: Bold, Italic, Underline, Strikeout. Bold
            ' Arial 9 in red packs to Red,Arial,9,3,134,0,1,0,0,0.
            If FontDialog1.Font.Bold Then
                str64 = str64 & ",1"
            Else
                str64 = str64 & ",0"
            End If
            If FontDialog1.Font.Italic Then
                str64 = str64 & ",1"
            Else
                str64 = str64 & ",0"
            End If
            If FontDialog1.Font.Underline Then
                str64 = str64 & ",1"
            Else
                str64 = str64 & ",0"
            End If
            If FontDialog1.Font.Strikeout Then
                str64 = str64 & ",1"
            Else
                str64 = str64 & ",0"
            End If

            Dim cmd As OleDbCommand
            ' The packed string replaces the whole of q64 in the row whose q0 is 1.
            Dim strSQL As String = "update qnbase set [q64]=? where [q0]=1"
            cmd = New OleDbCommand(strSQL, mycn)
            cmd.Parameters.AddWithValue("?", str64)
            cmd.ExecuteNonQuery()

            mycn.Close()
            mycn = Nothing
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)

        End Try
    End Sub

    ''' <summary>
    ''' Cleans T65's text and stores it in q65.
    ''' </summary>
    Private Sub T65_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T65.TextChanged
        If isLoaded Then
            Dim mycn As New OleDbConnection
            mycn.ConnectionString = DB_CnStr()
            mycn.Open()
            Dim numtxt As String = T65.Text
            If IsDBNull(numtxt) Then
                numtxt = ""
            Else
                If ZhengShu(numtxt) Then
                    numtxt = CInt(numtxt)
                Else
                    numtxt = ""
                End If
            End If
            T65.Text = numtxt
            Dim cmd As OleDbCommand
            Dim strSQL As String = "update qnbase set [q65]=? where [q0]=1"
            cmd = New OleDbCommand(strSQL, mycn)
            cmd.Parameters.AddWithValue("?", T65.Text)
            cmd.ExecuteNonQuery()

            mycn.Close()
            mycn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Cleans T66's text and stores it in q66.
    ''' </summary>
    Private Sub T66_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T66.TextChanged
        If isLoaded Then
            Dim mycn As New OleDbConnection
            mycn.ConnectionString = DB_CnStr()
            mycn.Open()
            Dim numtxt As String = T66.Text
            If IsDBNull(numtxt) Then
                numtxt = ""
            Else
                If ZhengShu(numtxt) Then
                    numtxt = CInt(numtxt)
                Else
                    numtxt = ""
                End If
            End If
            T66.Text = numtxt
            Dim cmd As OleDbCommand
            Dim strSQL As String = "update qnbase set [q66]=? where [q0]=1"
            cmd = New OleDbCommand(strSQL, mycn)
            cmd.Parameters.AddWithValue("?", T66.Text)
            cmd.ExecuteNonQuery()

            mycn.Close()
            mycn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Picture picker whose path goes to q67 and whose preview is shown on Button5.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "All Image Files|*.bmp;*.gif;*.jpeg;*.jpg;*.png"
            OpenFileDialog1.ShowDialog()
            Dim BianlianAddr As String = Application.StartupPath
            Dim Addr As String = OpenFileDialog1.FileName
            If Addr <> "" Then
                If Strings.Left(Addr, Len(BianlianAddr) + 1) = BianlianAddr & System.IO.Path.DirectorySeparatorChar Then
                    Addr = Strings.Right(Replace(Addr, BianlianAddr, ""), Len(Replace(Addr, BianlianAddr, "")) - 1)
                Else
                    Addr = Application.StartupPath & "/images/"

                    ''生成缩略图
                    Using YuanTu As Image = Image.FromFile(OpenFileDialog1.FileName)
                        ' The thumbnail is saved under images using the chosen file's name, as in
                        ' Button3 and Button4.
                        Pzz = GetMinPic1(YuanTu)
                        Pzz.Save(Addr & Path.GetFileName(OpenFileDialog1.FileName))
                        Pzz.Dispose()
                    End Using
                    Pzz = Nothing

                    Addr = "images/" & Path.GetFileName(OpenFileDialog1.FileName)
                End If
                ' Column q67 receives the relative path, whichever branch produced it.
                Call EditTextSub(Addr, "q67", 1)
                Try
                    Dim Bmp1 As Image
                    Dim Bmp0 As Image = Image.FromFile(Application.StartupPath & "/" & Addr)
                    Bmp1 = New Bitmap(Bmp0, Button5.Width - 2, Button5.Height - 2)
                    Bmp0.Dispose()
                    Button5.Image = Bmp1
                Catch ex As Exception

                End Try

            End If
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)
        End Try
    End Sub

    ''' <summary>
    ''' Cleans T68's text and stores it in q68.
    ''' </summary>
    Private Sub T68_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T68.TextChanged
        If isLoaded Then
            Dim mycn As New OleDbConnection
            mycn.ConnectionString = DB_CnStr()
            mycn.Open()
            Dim numtxt As String = T68.Text
            If IsDBNull(numtxt) Then
                numtxt = ""
            Else
                If ZhengShu(numtxt) Then
                    numtxt = CInt(numtxt)
                Else
                    numtxt = ""
                End If
            End If
            T68.Text = numtxt
            Dim cmd As OleDbCommand
            Dim strSQL As String = "update qnbase set [q68]=? where [q0]=1"
            cmd = New OleDbCommand(strSQL, mycn)
            cmd.Parameters.AddWithValue("?", T68.Text)
            cmd.ExecuteNonQuery()

            mycn.Close()
            mycn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Cleans T69's text and stores it in q69.
    ''' </summary>
    Private Sub T69_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T69.TextChanged
        If isLoaded Then
            Dim mycn As New OleDbConnection
            mycn.ConnectionString = DB_CnStr()
            mycn.Open()
            Dim numtxt As String = T69.Text
            If IsDBNull(numtxt) Then
                numtxt = ""
            Else
                If ZhengShu(numtxt) Then
                    numtxt = CInt(numtxt)
                Else
                    numtxt = ""
                End If
            End If
            T69.Text = numtxt
            Dim cmd As OleDbCommand
            Dim strSQL As String = "update qnbase set [q69]=? where [q0]=1"
            cmd = New OleDbCommand(strSQL, mycn)
            cmd.Parameters.AddWithValue("?", T69.Text)
            cmd.ExecuteNonQuery()

            mycn.Close()
            mycn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Cleans T70's text and stores it in q70.
    ''' </summary>
    Private Sub T70_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T70.TextChanged
        If isLoaded Then
            Dim mycn As New OleDbConnection
            mycn.ConnectionString = DB_CnStr()
            mycn.Open()
            Dim numtxt As String = T70.Text
            If IsDBNull(numtxt) Then
                numtxt = ""
            Else
                If ZhengShu(numtxt) Then
                    numtxt = CInt(numtxt)
                Else
                    numtxt = ""
                End If
            End If
            T70.Text = numtxt
            Dim cmd As OleDbCommand
            Dim strSQL As String = "update qnbase set [q70]=? where [q0]=1"
            cmd = New OleDbCommand(strSQL, mycn)
            cmd.Parameters.AddWithValue("?", T70.Text)
            cmd.ExecuteNonQuery()

            mycn.Close()
            mycn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Cleans T71's text and stores it in q71.
    ''' </summary>
    Private Sub T71_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T71.TextChanged
        If isLoaded Then
            Dim mycn As New OleDbConnection
            mycn.ConnectionString = DB_CnStr()
            mycn.Open()
            Dim numtxt As String = T71.Text
            If IsDBNull(numtxt) Then
                numtxt = ""
            Else
                If ZhengShu(numtxt) Then
                    numtxt = CInt(numtxt)
                Else
                    numtxt = ""
                End If
            End If
            T71.Text = numtxt
            Dim cmd As OleDbCommand
            Dim strSQL As String = "update qnbase set [q71]=? where [q0]=1"
            cmd = New OleDbCommand(strSQL, mycn)
            cmd.Parameters.AddWithValue("?", T71.Text)
            cmd.ExecuteNonQuery()

            mycn.Close()
            mycn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Check box for q72 using the inverted mapping: "0" when checked.
    ''' </summary>
    Private Sub T72_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T72.CheckedChanged
        If isLoaded Then
            Dim ZhuangTai As String
            If T72.Checked Then
                ZhuangTai = "0"
            Else
                ZhuangTai = "1"
            End If

            Dim mycn As New OleDbConnection
            mycn.ConnectionString = DB_CnStr()
            mycn.Open()

            Dim cmd As OleDbCommand
            Dim strSQL As String = "update qnbase set [q72]=? where [q0]=1"
            cmd = New OleDbCommand(strSQL, mycn)
            cmd.Parameters.AddWithValue("?", ZhuangTai)
            cmd.ExecuteNonQuery()

            mycn.Close()
            mycn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Check box for q73 using the inverted mapping: "0" when checked.
    ''' </summary>
    Private Sub T73_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T73.CheckedChanged
        If isLoaded Then
            Dim ZhuangTai As String
            If T73.Checked Then
                ZhuangTai = "0"
            Else
                ZhuangTai = "1"
            End If

            Dim mycn As New OleDbConnection
            mycn.ConnectionString = DB_CnStr()
            mycn.Open()

            Dim cmd As OleDbCommand
            Dim strSQL As String = "update qnbase set [q73]=? where [q0]=1"
            cmd = New OleDbCommand(strSQL, mycn)
            cmd.Parameters.AddWithValue("?", ZhuangTai)
            cmd.ExecuteNonQuery()

            mycn.Close()
            mycn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Besides saving q74 with the inverted mapping, this handler switches T38 and T39 on or off
    ''' before the database write.
    ''' </summary>
    Private Sub T74_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T74.CheckedChanged
        If isLoaded Then
            Dim ZhuangTai As String
            If T74.Checked Then
                ZhuangTai = "0"
                ' Checking T74 disables T38 and T39. This only happens once the change passes the
                ' isLoaded gate, so changes made before that do not update those two boxes
                ' here.
                T38.Enabled = False
                T39.Enabled = False
            Else
                ZhuangTai = "1"
                ' Unchecking T74 enables T38 and T39 again, so their state follows T74 in both
                ' directions.
                T38.Enabled = True
                T39.Enabled = True
            End If

            Dim mycn As New OleDbConnection
            mycn.ConnectionString = DB_CnStr()
            mycn.Open()

            Dim cmd As OleDbCommand
            Dim strSQL As String = "update qnbase set [q74]=? where [q0]=1"
            cmd = New OleDbCommand(strSQL, mycn)
            cmd.Parameters.AddWithValue("?", ZhuangTai)
            cmd.ExecuteNonQuery()

            mycn.Close()
            mycn = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Picture picker whose path goes to q75 and whose preview is shown on Button8. Its thumbnail
    ''' routine differs from the other three buttons.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Try
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "All Image Files|*.bmp;*.gif;*.jpeg;*.jpg;*.png"
            OpenFileDialog1.ShowDialog()
            Dim BianlianAddr As String = Application.StartupPath
            Dim Addr As String = OpenFileDialog1.FileName
            If Addr <> "" Then
                If Strings.Left(Addr, Len(BianlianAddr) + 1) = BianlianAddr & System.IO.Path.DirectorySeparatorChar Then
                    Addr = Strings.Right(Replace(Addr, BianlianAddr, ""), Len(Replace(Addr, BianlianAddr, "")) - 1)
                Else
                    Addr = Application.StartupPath & "/images/"

                    ''生成缩略图
                    Using YuanTu As Image = Image.FromFile(OpenFileDialog1.FileName)
                        ' GetMinPic here, not GetMinPic1, produces the thumbnail for pictures
                        ' taken from outside the program folder.
                        Pzz = GetMinPic(YuanTu)
                        Pzz.Save(Addr & Path.GetFileName(OpenFileDialog1.FileName))
                        Pzz.Dispose()
                    End Using
                    Pzz = Nothing
                    Addr = "images/" & Path.GetFileName(OpenFileDialog1.FileName)

                End If
                ' Column q75 receives the relative path, stored through EditTextSub as in the
                ' other picture buttons.
                Call EditTextSub(Addr, "q75", 1)
                Try
                    Dim Bmp1 As Image
                    Dim Bmp0 As Image = Image.FromFile(Application.StartupPath & "/" & Addr)
                    ' Scaled to Button8's size, 2 pixels short on each side. Errors here are
                    ' ignored, as in the other previews.
                    Bmp1 = New Bitmap(Bmp0, Button8.Width - 2, Button8.Height - 2)
                    Bmp0.Dispose()
                    Button8.Image = Bmp1
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)
        End Try
    End Sub

#End Region

End Class
