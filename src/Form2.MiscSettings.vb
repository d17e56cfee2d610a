' Handlers for Form2's settings controls, each writing a change straight to an OLE DB database as
' soon as the control reports it. Most write one column of row 1 of qnbase, with the column number
' following the control's number. The print-option boxes write row 3 through PrintCheckedSub, and
' other handlers write the jiangxiang table. The row-1 handlers do nothing until isLoaded is True,
' so filling the controls while that flag is False writes nothing. File pickers copy or shrink the
' chosen file into the startup folder when it lies outside it, then store a relative path through
' EditTextSub.
Imports System.Data.OleDb
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Management
Imports System.IO
Imports Microsoft.VisualBasic.PowerPacks
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every change, so each keystroke opens a connection and updates row 1 of qnbase.
    ''' Nothing is stored while isLoaded is False.
    ''' </summary>
    Private Sub T101_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T101.TextChanged
        If isLoaded = True Then
            Dim connection As New OleDbConnection
            connection.ConnectionString = DB_CnStr()
            connection.Open()
            Dim TextTemp As String = T101.Text
            If (IsDBNull(TextTemp)) Then
                TextTemp = ""
            Else
                ' Text that is not numeric, including an empty box, is stored as an empty string.
                ' Numeric text is rounded to an Integer, so "12.6" becomes "13" and "2.5" becomes
                ' "2". A number outside the Integer range counts as not numeric.
                If Not ZhengShu(TextTemp) Then
                    TextTemp = ""
                Else
                    TextTemp = CInt(TextTemp)
                End If
            End If
            ' Writing the normalized text back raises TextChanged again only when it differs. For
            ' "12.6", the nested call sees "13", finds it already normalized, sets identical text
            ' (no further event) and stores "13". The outer call then stores "13" a second time.
            T101.Text = TextTemp
            Dim command As OleDbCommand
            ' The text is placed inside quotes in the SQL, so q101 receives a string. Row q0=1 is
            ' the single row that all the row-1 handlers in this file update.
            Dim SqlStr As String = "update qnbase set [q101]='" + T101.Text + "' where [q0]=1"
            command = New OleDbCommand(SqlStr, connection)
            command.ExecuteNonQuery()
            connection.Close()
            connection = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Same normalize-and-store steps as T101_TextChanged, writing q102 of row 1.
    ''' </summary>
    Private Sub T102_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T102.TextChanged
        If isLoaded = True Then
            Dim connection As New OleDbConnection
            connection.ConnectionString = DB_CnStr()
            connection.Open()
            Dim TextTemp As String = T102.Text
            If (IsDBNull(TextTemp)) Then
                TextTemp = ""
            Else
                If Not ZhengShu(TextTemp) Then
                    TextTemp = ""
                Else
                    TextTemp = CInt(TextTemp)
                End If
            End If
            T102.Text = TextTemp
            Dim command As OleDbCommand
            Dim SqlStr As String = "update qnbase set [q102]='" + T102.Text + "' where [q0]=1"
            command = New OleDbCommand(SqlStr, connection)
            command.ExecuteNonQuery()
            connection.Close()
            connection = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Stores the displayed text of the selection rather than the index, so the column holds
    ''' whatever text the list shows.
    ''' </summary>
    Private Sub T98_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T98.SelectedIndexChanged
        If isLoaded = True Then
            Dim connection As New OleDbConnection
            connection.ConnectionString = DB_CnStr()
            connection.Open()
            Dim command As OleDbCommand
            Dim SqlStr As String = "update qnbase set [q98]=? where [q0]=1"
            command = New OleDbCommand(SqlStr, connection)
            ' OleDb binds "?" placeholders by position, so the "@q98" name is only a label and the
            ' order of AddWithValue calls is what matters.
            command.Parameters.AddWithValue("@q98", T98.Text)
            command.ExecuteNonQuery()
            connection.Close()
            connection = Nothing
        End If
    End Sub
    Private Sub T103_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T103.SelectedIndexChanged
        If isLoaded = True Then
            Dim connection As New OleDbConnection
            connection.ConnectionString = DB_CnStr()
            connection.Open()
            Dim command As OleDbCommand
            Dim SqlStr As String = "update qnbase set [q103]=? where [q0]=1"
            command = New OleDbCommand(SqlStr, connection)
            command.Parameters.AddWithValue("@q103", T103.Text)
            command.ExecuteNonQuery()
            connection.Close()
            connection = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Refreshes through KuaiJieJianShow only while KuaiJieJianBoolean is True; otherwise a
    ''' selection change has no effect here.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If (KuaiJieJianBoolean) Then
            KuaiJieJianShow()
        End If
    End Sub

    ''' <summary>
    ''' Closes Panel3 without writing anything, unlike Button10, which saves before closing.
    ''' </summary>
    Private Sub Panel5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel5.Click
        Panel3.Visible = False
        Me.Focus()
    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Panel3.Visible = False
        Me.Focus()
    End Sub
    ''' <summary>
    ''' Saves ComboBox2's text into q7 of the jiangxiang row chosen in ComboBox1, then hides Panel3.
    ''' It has no isLoaded check, because it only runs on a click.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim connection As New OleDbConnection
        connection.ConnectionString = DB_CnStr()
        connection.Open()
        Dim command As OleDbCommand
        ' SelectedValue is joined into the SQL without quotes, so it is compared with q0 as a
        ' number. A value of 5 gives "where [q0]=5".
        Dim SqlStr As String = "update jiangxiang set [q7]=? where [q0]=" & ComboBox1.SelectedValue & ""
        command = New OleDbCommand(SqlStr, connection)
        command.Parameters.AddWithValue("@q7", ComboBox2.Text)
        command.ExecuteNonQuery()
        connection.Close()
        connection = Nothing
        Panel3.Visible = False
    End Sub


    ''' <summary>
    ''' The stored value is inverted: checked writes "0" and unchecked writes "1". Code that reads
    ''' q104 must use the same convention.
    ''' </summary>
    Private Sub T104_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T104.CheckedChanged
        If isLoaded = True Then
            Dim ZhuangTai As String
            If T104.Checked = True Then
                ZhuangTai = "0"
            Else
                ZhuangTai = "1"
            End If
            Dim connection As New OleDbConnection
            connection.ConnectionString = DB_CnStr()
            connection.Open()
            Dim command As OleDbCommand
            Dim SqlStr As String = "update qnbase set [q104]='" + ZhuangTai + "' where [q0]=1"
            command = New OleDbCommand(SqlStr, connection)
            command.ExecuteNonQuery()
            connection.Close()
            connection = Nothing
        End If
    End Sub

    Private Sub T105_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T105.CheckedChanged
        If isLoaded = True Then
            Dim ZhuangTai As String
            If T105.Checked = True Then
                ZhuangTai = "0"
            Else
                ZhuangTai = "1"
            End If
            Dim connection As New OleDbConnection
            connection.ConnectionString = DB_CnStr()
            connection.Open()
            Dim command As OleDbCommand
            Dim SqlStr As String = "update qnbase set [q105]='" + ZhuangTai + "' where [q0]=1"
            command = New OleDbCommand(SqlStr, connection)
            command.ExecuteNonQuery()
            connection.Close()
            connection = Nothing
        End If
    End Sub
    Private Sub T106_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T106.CheckedChanged
        If isLoaded = True Then
            Dim ZhuangTai As String
            If T106.Checked = True Then
                ZhuangTai = "0"
            Else
                ZhuangTai = "1"
            End If
            Dim connection As New OleDbConnection
            connection.ConnectionString = DB_CnStr()
            connection.Open()
            Dim command As OleDbCommand
            Dim SqlStr As String = "update qnbase set [q106]='" + ZhuangTai + "' where [q0]=1"
            command = New OleDbCommand(SqlStr, connection)
            command.ExecuteNonQuery()
            connection.Close()
            connection = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other check boxes in this file, T107a stores "1" when checked and "0" when
    ''' unchecked.
    ''' </summary>
    Private Sub T107a_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T107a.CheckedChanged
        If isLoaded = True Then
            Dim ZhuangTai As String
            If T107a.Checked = True Then
                ZhuangTai = "1"
            Else
                ZhuangTai = "0"
            End If
            Dim connection As New OleDbConnection
            connection.ConnectionString = DB_CnStr()
            connection.Open()
            Dim command As OleDbCommand
            Dim SqlStr As String = "update qnbase set [q107]='" + ZhuangTai + "' where [q0]=1"
            command = New OleDbCommand(SqlStr, connection)
            command.ExecuteNonQuery()
            connection.Close()
            connection = Nothing
        End If
    End Sub


    ''' <summary>
    ''' Uses the same inverted convention as T104: checked stores "0".
    ''' </summary>
    Private Sub T121_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T121.CheckedChanged
        If isLoaded = True Then
            Dim ZhuangTai As String
            If T121.Checked = True Then
                ZhuangTai = "0"
            Else
                ZhuangTai = "1"
            End If
            Dim connection As New OleDbConnection
            connection.ConnectionString = DB_CnStr()
            connection.Open()
            Dim command As OleDbCommand
            Dim SqlStr As String = "update qnbase set [q121]='" + ZhuangTai + "' where [q0]=1"
            command = New OleDbCommand(SqlStr, connection)
            command.ExecuteNonQuery()
            connection.Close()
            connection = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Picks an image for q122. A file already inside the images folder under the startup path is
    ''' kept where it is. Any other file is shrunk by GetMinPic1 and saved into that folder. The
    ''' relative path is then passed on, and a preview is drawn on the button.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Try
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "All Image Files|*.bmp;*.gif;*.jpeg;*.jpg;*.png"
            OpenFileDialog1.ShowDialog()
            If OpenFileDialog1.FileName <> "" Then
                Dim FilePath As String
                ' Removing the startup path leaves a leading separator. With the startup path
                ' C:\App and the file C:\App\images\a.png, the remainder is "\images\a.png",
                ' characters 2 to 7 are "images", and Right drops the first character to give
                ' "images\a.png".
                If Mid(Replace(OpenFileDialog1.FileName, Application.StartupPath, ""), 2, 6) = "images" Then
                    FilePath = Microsoft.VisualBasic.Right(Replace(OpenFileDialog1.FileName, Application.StartupPath, ""), Len(Replace(OpenFileDialog1.FileName, Application.StartupPath, "")) - 1)
                Else
                    Dim NewPathDir As String = Application.StartupPath + "/images/"
                    Using YuanTu As Image = Image.FromFile(OpenFileDialog1.FileName)
                        ' The copy keeps the source's file name, so two sources with the same name
                        ' end up as one stored file.
                        Dim NewImg As Image = GetMinPic1(YuanTu)
                        NewImg.Save(NewPathDir + System.IO.Path.GetFileName(OpenFileDialog1.FileName))
                        NewImg.Dispose()
                        NewImg = Nothing
                    End Using
                    FilePath = "images/" + System.IO.Path.GetFileName(OpenFileDialog1.FileName)
                End If
                ' The path saved is relative to the startup folder, which is why the preview below
                ' prefixes Application.StartupPath.
                EditTextSub(FilePath, "q122", 1)
                Try
                    Dim myImage As Image = Image.FromFile(Application.StartupPath + "/" + FilePath)
                    ' The preview is scaled to 2 pixels less than the button in each dimension.
                    ' For an 80x40 button it is 78x38, whatever the source's aspect ratio.
                    Dim myBitmap As Image = New Bitmap(myImage, Button12.Width - 2, Button12.Height - 2)
                    ' Image.FromFile keeps the file open until the image is disposed. Disposing
                    ' the source after copying it into myBitmap releases the file while the button
                    ' keeps the copy.
                    myImage.Dispose()
                    Button12.Image = myBitmap
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception
            ' Any other failure, such as the target file being in use, shows the exception text
            ' with a prompt to close the draw window and retry, followed by LianXi.
            MsgBox(ex.Message + vbCrLf + "请关闭抽奖界面后重试。" + vbCrLf + vbCrLf + LianXi)
        End Try
    End Sub

    ''' <summary>
    ''' Same normalize-and-store steps as T101_TextChanged, writing q123 of row 1.
    ''' </summary>
    Private Sub T123_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T123.TextChanged
        If isLoaded = True Then
            Dim connection As New OleDbConnection
            connection.ConnectionString = DB_CnStr()
            connection.Open()
            Dim TextTemp As String = T123.Text
            If (IsDBNull(TextTemp)) Then
                TextTemp = ""
            Else
                If Not ZhengShu(TextTemp) Then
                    TextTemp = ""
                Else
                    TextTemp = CInt(TextTemp)
                End If
            End If
            T123.Text = TextTemp
            Dim command As OleDbCommand
            Dim SqlStr As String = "update qnbase set [q123]='" + T123.Text + "' where [q0]=1"
            command = New OleDbCommand(SqlStr, connection)
            command.ExecuteNonQuery()
            connection.Close()
            connection = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Same normalize-and-store steps as T101_TextChanged, writing q124 of row 1.
    ''' </summary>
    Private Sub T124_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T124.TextChanged
        If isLoaded = True Then
            Dim connection As New OleDbConnection
            connection.ConnectionString = DB_CnStr()
            connection.Open()
            Dim TextTemp As String = T124.Text
            If (IsDBNull(TextTemp)) Then
                TextTemp = ""
            Else
                If Not ZhengShu(TextTemp) Then
                    TextTemp = ""
                Else
                    TextTemp = CInt(TextTemp)
                End If
            End If
            T124.Text = TextTemp
            Dim command As OleDbCommand
            Dim SqlStr As String = "update qnbase set [q124]='" + T124.Text + "' where [q0]=1"
            command = New OleDbCommand(SqlStr, connection)
            command.ExecuteNonQuery()
            connection.Close()
            connection = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Same normalize-and-store steps as T101_TextChanged, writing q125 of row 1.
    ''' </summary>
    Private Sub T125_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T125.TextChanged
        If isLoaded = True Then
            Dim connection As New OleDbConnection
            connection.ConnectionString = DB_CnStr()
            connection.Open()
            Dim TextTemp As String = T125.Text
            If (IsDBNull(TextTemp)) Then
                TextTemp = ""
            Else
                If Not ZhengShu(TextTemp) Then
                    TextTemp = ""
                Else
                    TextTemp = CInt(TextTemp)
                End If
            End If
            T125.Text = TextTemp
            Dim command As OleDbCommand
            Dim SqlStr As String = "update qnbase set [q125]='" + T125.Text + "' where [q0]=1"
            command = New OleDbCommand(SqlStr, connection)
            command.ExecuteNonQuery()
            connection.Close()
            connection = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Like the T101 handler, except that a lowercase "c" is kept as it is. T126 can therefore hold
    ''' "c", an integer, or an empty string.
    ''' </summary>
    Private Sub T126_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T126.TextChanged
        If isLoaded = True Then
            Dim connection As New OleDbConnection
            connection.ConnectionString = DB_CnStr()
            connection.Open()
            Dim TextTemp As String = T126.Text
            If (IsDBNull(TextTemp)) Then
                TextTemp = ""
            Else
                ' The comparison is case-sensitive, so "C" is not accepted here. It then goes
                ' through the numeric check and becomes "" unless ZhengShu accepts it.
                If TextTemp = "c" Then
                    TextTemp = "c"
                Else
                    If Not ZhengShu(TextTemp) Then
                        TextTemp = ""
                    Else
                        TextTemp = CInt(TextTemp)
                    End If
                End If
            End If
            T126.Text = TextTemp
            Dim command As OleDbCommand
            Dim SqlStr As String = "update qnbase set [q126]='" + T126.Text + "' where [q0]=1"
            command = New OleDbCommand(SqlStr, connection)
            command.ExecuteNonQuery()
            connection.Close()
            connection = Nothing
        End If
    End Sub


    ''' <summary>
    ''' Picks a WAV file for q108, stores a path relative to the startup folder, and plays it. Every
    ''' exception is swallowed, so a failed copy or playback shows nothing.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Try
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "Wav　文件(*.wav)|*.wav"
            OpenFileDialog1.ShowDialog()
            Dim tempStrBase As String = Application.StartupPath
            Dim tempStr As String = OpenFileDialog1.FileName
            If tempStr <> "" Then
                ' The prefix must include the directory separator. With the startup path C:\App,
                ' the file C:\App\sound\x.wav becomes "sound\x.wav", while C:\AppData\x.wav fails
                ' the test and is copied.
                If Microsoft.VisualBasic.Left(tempStr, Len(tempStrBase) + 1) = tempStrBase & System.IO.Path.DirectorySeparatorChar Then
                    tempStr = Microsoft.VisualBasic.Right(Replace(tempStr, tempStrBase, ""), Len(Replace(tempStr, tempStrBase, "")) - 1)
                Else
                    ' The True argument overwrites any sound file of the same name already in the
                    ' sound folder.
                    File.Copy(tempStr, Application.StartupPath + "/sound/" + System.IO.Path.GetFileName(OpenFileDialog1.FileName), True)
                    tempStr = "sound/" + System.IO.Path.GetFileName(OpenFileDialog1.FileName)
                End If
                EditTextSub(tempStr, "q108", 1)
                ' Plays the stored relative path right away, so the user hears the new choice.
                PlayFile(tempStr)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        ' Disposing a row's control frees its window handle and takes it out of Panel1.
        Do While Panel1.Controls.Count > 0 : Panel1.Controls(0).Dispose() : Loop
        Panel1.Controls.Clear()
        ' The jiangxiang reset runs before ShowJX, so ShowJX runs against rows whose q5 has
        ' already been set back to q4.
        ReStart()
        ShowJX()
    End Sub
    ''' <summary>
    ''' Has no WHERE clause, so every jiangxiang row gets q5 copied from its own q4. A row with
    ''' q4=10 and q5=3 ends with q5=10.
    ''' </summary>
    Sub ReStart()
        Dim connection As New OleDbConnection
        connection.ConnectionString = DB_CnStr()
        connection.Open()
        Dim command As OleDbCommand
        Dim SqlStr As String = "update jiangxiang set [q5]=[q4]"
        command = New OleDbCommand(SqlStr, connection)
        command.ExecuteNonQuery()
        connection.Close()
        connection = Nothing
    End Sub
    ''' <summary>
    ''' Uses the same inverted convention as T104: checked stores "0".
    ''' </summary>
    Private Sub T127_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T127.CheckedChanged
        If isLoaded = True Then
            Dim ZhuangTai As String
            If T127.Checked = True Then
                ZhuangTai = "0"
            Else
                ZhuangTai = "1"
            End If
            Dim connection As New OleDbConnection
            connection.ConnectionString = DB_CnStr()
            connection.Open()
            Dim command As OleDbCommand
            Dim SqlStr As String = "update qnbase set [q127]='" + ZhuangTai + "' where [q0]=1"
            command = New OleDbCommand(SqlStr, connection)
            command.ExecuteNonQuery()
            connection.Close()
            connection = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Uses the same inverted convention as T104: checked stores "0".
    ''' </summary>
    Private Sub T128_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T128.CheckedChanged
        If isLoaded = True Then
            Dim ZhuangTai As String
            If T128.Checked = True Then
                ZhuangTai = "0"
            Else
                ZhuangTai = "1"
            End If
            Dim connection As New OleDbConnection
            connection.ConnectionString = DB_CnStr()
            connection.Open()
            Dim command As OleDbCommand
            Dim SqlStr As String = "update qnbase set [q128]='" + ZhuangTai + "' where [q0]=1"
            command = New OleDbCommand(SqlStr, connection)
            command.ExecuteNonQuery()
            connection.Close()
            connection = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Picks an image for q137. Unlike Button12, any file anywhere under the startup folder is kept
    ''' in place. Only outside files are shrunk with GetMinPic, through the form-level Pzz, and
    ''' saved into the images folder.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Try
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "All Image Files|*.bmp;*.gif;*.jpeg;*.jpg;*.png"
            OpenFileDialog1.ShowDialog()
            Dim tempStrBase As String = Application.StartupPath
            Dim tempStr As String = OpenFileDialog1.FileName
            If tempStr <> "" Then
                If Microsoft.VisualBasic.Left(tempStr, Len(tempStrBase) + 1) = tempStrBase & System.IO.Path.DirectorySeparatorChar Then
                    tempStr = Microsoft.VisualBasic.Right(Replace(tempStr, tempStrBase, ""), Len(Replace(tempStr, tempStrBase, "")) - 1)
                Else
                    tempStr = Application.StartupPath + "/images/"
                    Using YuanTu As Image = Image.FromFile(OpenFileDialog1.FileName)
                        Pzz = GetMinPic(YuanTu)
                        Pzz.Save(tempStr + System.IO.Path.GetFileName(OpenFileDialog1.FileName))
                        Pzz.Dispose()
                    End Using
                    ' Pzz is set to Nothing after its image is disposed, so the field is not left
                    ' pointing at a disposed image.
                    Pzz = Nothing
                    tempStr = "images/" + System.IO.Path.GetFileName(OpenFileDialog1.FileName)
                End If
                EditTextSub(tempStr, "q137", 1)
                Try
                    Dim myImage As Image = Image.FromFile(Application.StartupPath + "/" + tempStr)
                    Dim myBitmap As Image = New Bitmap(myImage, Button21.Width - 2, Button21.Height - 2)
                    myImage.Dispose()
                    Button21.Image = myBitmap
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + "请关闭抽奖界面后重试。" + vbCrLf + vbCrLf + LianXi)
        End Try
    End Sub
    ''' <summary>
    ''' Values of 0 or below are raised to 1 before being stored, so q138 never receives less than 1
    ''' from this handler.
    ''' </summary>
    Private Sub T138_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T138.ValueChanged
        If isLoaded = True Then
            If T138.Value <= 0 Then
                ' Setting Value raises ValueChanged again. For 0, the nested call sees 1 and
                ' stores '1', then this call continues and stores '1' again.
                T138.Value = 1
            End If

            Dim connection As New OleDbConnection
            connection.ConnectionString = DB_CnStr()
            connection.Open()
            Dim command As OleDbCommand
            Dim SqlStr As String = "update qnbase set [q138]='" & T138.Value & "' where [q0]=1"
            command = New OleDbCommand(SqlStr, connection)
            command.ExecuteNonQuery()
            connection.Close()
            connection = Nothing
        End If
    End Sub
    Private Sub ZuiXiaoHua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZuiXiaoHua.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub ZuiXiaoHua_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZuiXiaoHua.MouseHover
        Try
            Dim JiuTu As Image = ZuiXiaoHua.BackgroundImage
            ' The path is relative to the current working directory, not to
            ' Application.StartupPath as in the pickers above, so it only resolves when the two
            ' match.
            ZuiXiaoHua.BackgroundImage = Image.FromFile("images/sys/zuixiao_bg.png")
            ' The old image is disposed only after the control holds the new one. If the file
            ' cannot be loaded, the exception is ignored and the old image stays in place.
            If JiuTu IsNot Nothing Then JiuTu.Dispose()
        Catch ex As Exception
        End Try

    End Sub
    Private Sub ZuiXiaoHua_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZuiXiaoHua.MouseLeave
        Try
            Dim JiuTu As Image = ZuiXiaoHua.BackgroundImage
            ZuiXiaoHua.BackgroundImage = Image.FromFile("images/sys/zuixiao.png")
            If JiuTu IsNot Nothing Then JiuTu.Dispose()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ZuiXiaoHua_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ZuiXiaoHua.MouseUp
    End Sub
    Private Sub ZuiXiaoHua_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ZuiXiaoHua.Paint
    End Sub

    Private Sub GuanBi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GuanBi.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Same hover swap as ZuiXiaoHua, using the close-button images.
    ''' </summary>
    Private Sub GuanBi_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles GuanBi.MouseHover
        Try
            Dim JiuTu As Image = GuanBi.BackgroundImage
            GuanBi.BackgroundImage = Image.FromFile("images/sys/guanbi_bg.png")
            If JiuTu IsNot Nothing Then JiuTu.Dispose()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub GuanBi_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GuanBi.MouseLeave
        Try
            Dim JiuTu As Image = GuanBi.BackgroundImage
            GuanBi.BackgroundImage = Image.FromFile("images/sys/guanbi.png")
            If JiuTu IsNot Nothing Then JiuTu.Dispose()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Form2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' The form moves so the pressed point stays under the cursor. With oPointClicked (30,10)
        ' and the cursor at screen point (500,300), Location becomes (470,290). bFormDragging is
        ' only cleared here in MouseUp.
        If bFormDragging Then Dim _clientPoint As Point = Me.PointToScreen(New Point(e.X, e.Y)) : _clientPoint.Offset(oPointClicked.X * -1, oPointClicked.Y * -1) : Me.Location = _clientPoint
    End Sub
    Private Sub Form2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        bFormDragging = False
    End Sub
    Private Sub GJSetBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GJSetBox1.CheckedChanged
        If GJSetBox1.Checked = True Then
            ' Shows or hides one fixed set of label and input pairs together, T101, T102, T125 and
            ' T126 among them. A control added to this group must be listed in both branches, or
            ' it stays in its last state.
            L23.Visible = True : T23.Visible = True : L24.Visible = True : T24.Visible = True : L28.Visible = True : T28.Visible = True : L29.Visible = True : T29.Visible = True : L6.Visible = True : T6.Visible = True : L7.Visible = True : T7.Visible = True : L11.Visible = True : T11.Visible = True : L12.Visible = True : T12.Visible = True : L61.Visible = True : T61.Visible = True : L62.Visible = True : T62.Visible = True : L125.Visible = True : T125.Visible = True : L126.Visible = True : T126.Visible = True : L50.Visible = True : T50.Visible = True : L51.Visible = True : T51.Visible = True : L55.Visible = True : T55.Visible = True : L56.Visible = True : T56.Visible = True : L70.Visible = True : T70.Visible = True : L71.Visible = True : T71.Visible = True : L65.Visible = True : T65.Visible = True : L66.Visible = True : T66.Visible = True : L40.Visible = True : T40.Visible = True : L41.Visible = True : T41.Visible = True : L80.Visible = True : T80.Visible = True : L81.Visible = True : T81.Visible = True : L86.Visible = True : T86.Visible = True : L87.Visible = True : T87.Visible = True : L91.Visible = True : T91.Visible = True : L92.Visible = True : T92.Visible = True : L95.Visible = True : T95.Visible = True : L96.Visible = True : T96.Visible = True : L101.Visible = True : T101.Visible = True : L102.Visible = True : T102.Visible = True
        Else : L23.Visible = False : T23.Visible = False : L24.Visible = False : T24.Visible = False : L28.Visible = False : T28.Visible = False : L29.Visible = False : T29.Visible = False : L6.Visible = False : T6.Visible = False : L7.Visible = False : T7.Visible = False : L11.Visible = False : T11.Visible = False : L12.Visible = False : T12.Visible = False : L61.Visible = False : T61.Visible = False : L62.Visible = False : T62.Visible = False : L125.Visible = False : T125.Visible = False : L126.Visible = False : T126.Visible = False : L50.Visible = False : T50.Visible = False : L51.Visible = False : T51.Visible = False : L55.Visible = False : T55.Visible = False : L56.Visible = False : T56.Visible = False : L70.Visible = False : T70.Visible = False : L71.Visible = False : T71.Visible = False : L65.Visible = False : T65.Visible = False : L66.Visible = False : T66.Visible = False : L40.Visible = False : T40.Visible = False : L41.Visible = False : T41.Visible = False : L80.Visible = False : T80.Visible = False : L81.Visible = False : T81.Visible = False : L86.Visible = False : T86.Visible = False : L87.Visible = False : T87.Visible = False : L91.Visible = False : T91.Visible = False : L92.Visible = False : T92.Visible = False : L95.Visible = False : T95.Visible = False : L96.Visible = False : T96.Visible = False : L101.Visible = False : T101.Visible = False : L102.Visible = False : T102.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Stores a check box's state in column IdStr of qnbase row IdInt, using the same inverted
    ''' convention: checked is "0" and unchecked is "1". Unlike the row-1 handlers, there is no
    ''' isLoaded check, so setting these boxes from code also writes to the database.
    ''' </summary>
    Private Sub PrintCheckedSub(ByVal NameStr As String, ByVal IdStr As String, ByVal IdInt As Integer)
        Try
            ' Only controls placed directly on TabPage4 are found by name. If NameStr is not there
            ' or is not a CheckBox, the exception is caught and its message shown.
            Dim PTR As CheckBox = TabPage4.Controls.Item(NameStr)
            Dim ZhuangTai As String
            If PTR.Checked Then
                ZhuangTai = "0"
            Else
                ZhuangTai = "1"
            End If
            Dim connection As New OleDbConnection
            connection.ConnectionString = DB_CnStr()
            connection.Open()
            Dim command As OleDbCommand
            ' The column name and row number come from the caller and are joined into the SQL as
            ' they are.
            Dim SqlStr As String = "update qnbase set [" + IdStr + "]='" + ZhuangTai + "' where [q0]=" & IdInt
            command = New OleDbCommand(SqlStr, connection)
            command.ExecuteNonQuery()
            connection.Close()
            connection = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each print box writes the column matching its number, and every caller in this file passes
    ''' row 3.
    ''' </summary>
    Sub PT1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PT1.CheckedChanged
        PrintCheckedSub("PT1", "q1", 3)
    End Sub
    Private Sub PT2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PT2.CheckedChanged
        PrintCheckedSub("PT2", "q2", 3)
    End Sub
    Private Sub PT8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PT8.CheckedChanged
        PrintCheckedSub("PT8", "q8", 3)
    End Sub
    Private Sub PT14_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PT14.CheckedChanged
        PrintCheckedSub("PT14", "q14", 3)
    End Sub
    Private Sub PT19_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PT19.CheckedChanged
        PrintCheckedSub("PT19", "q19", 3)
    End Sub
    Private Sub PT24_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PT24.CheckedChanged
        PrintCheckedSub("PT24", "q24", 3)
    End Sub
    Private Sub PT29_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PT29.CheckedChanged
        PrintCheckedSub("PT29", "q29", 3)
    End Sub
    Private Sub PT30_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PT30.CheckedChanged
        ' If SR1 is not checked, PT30 unchecks itself. That raises CheckedChanged again, and the
        ' nested call stores "1" for q30. The message then tells the user to tick the name option
        ' under the interaction settings.
        If PT30.Checked Then
            If SR1.Checked = False Then
                PT30.Checked = False
                MsgBox("请在【互动设置】里勾选姓名才可以打印")
            End If
        End If
        ' Runs after any forced uncheck, so the value stored reflects PT30's final state. An
        ' unchecked PT30 ends as "1".
        PrintCheckedSub("PT30", "q30", 3)
    End Sub

End Class
