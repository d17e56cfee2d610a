' Handles picking a prize image and keeping prize fields in the jiangxiang table up to date.
' Button1_Click chooses an image file. A file outside the startup folder is first shrunk by
' GetMinPic and copied into the startup images folder. The path relative to the startup folder
' then goes to EditTextSub with "q1", and a thumbnail is drawn on the button. JX1_TextChanged and
' KuaiJieJianShow each open and close their own OleDb connection built from DB_CnStr.
Imports System.IO
Imports System.Drawing.Bitmap
Imports System.Drawing.Image
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scales so the longer side becomes Int_SmallSize and keeps the aspect ratio. With
    ''' Int_SmallSize 200, an 800x400 image gives W=200 and H=400/(800/200)=100. The division is
    ''' floating point and is rounded on assignment to Integer. If both sides already fit, the input
    ''' object itself is returned, not a copy.
    ''' </summary>
    Private Function GetMinPic(ByVal MaxPic As System.Drawing.Image) As System.Drawing.Image
        Dim PicToSizeFW As Integer, PicToSizeFH As Integer
        If MaxPic.Height > Int_SmallSize Or MaxPic.Width > Int_SmallSize Then
            If MaxPic.Height > MaxPic.Width Then
                PicToSizeFW = MaxPic.Width / (MaxPic.Height / Int_SmallSize)
                PicToSizeFH = Int_SmallSize
            Else
                PicToSizeFW = Int_SmallSize
                PicToSizeFH = MaxPic.Height / (MaxPic.Width / Int_SmallSize)
            End If
            Return New Bitmap(MaxPic, New Size(PicToSizeFW, PicToSizeFH))
        Else
            Return MaxPic
        End If
    End Function
    ''' <summary>
    ''' Same as GetMinPic, but with Int_SmallSize1 as both the limit and the ratio.
    ''' </summary>
    Private Function GetMinPic1(ByVal MaxPic As System.Drawing.Image) As System.Drawing.Image
        Dim PicToSizeFW As Integer, PicToSizeFH As Integer
        If MaxPic.Height > Int_SmallSize1 Or MaxPic.Width > Int_SmallSize1 Then
            If MaxPic.Height > MaxPic.Width Then
                PicToSizeFW = MaxPic.Width / (MaxPic.Height / Int_SmallSize1)
                PicToSizeFH = Int_SmallSize1
            Else
                PicToSizeFW = Int_SmallSize1
                PicToSizeFH = MaxPic.Height / (MaxPic.Width / Int_SmallSize1)
            End If
            Return New Bitmap(MaxPic, New Size(PicToSizeFW, PicToSizeFH))
        Else
            Return MaxPic
        End If
    End Function
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Me.OpenFileDialog1.FileName = ""
            Me.OpenFileDialog1.Filter = "All Image Files|*.bmp;*.gif;*.jpeg;*.jpg;*.png"
            Me.OpenFileDialog1.ShowDialog()
            Dim StartPath As String, FilePath As String
            StartPath = System.Windows.Forms.Application.StartupPath
            FilePath = Me.OpenFileDialog1.FileName

            If FilePath <> "" Then
                ' A file under the startup folder is stored relative to it, with the leading
                ' separator dropped. For example, StartPath C:\App and file C:\App\images\a.png
                ' give images\a.png.
                If Microsoft.VisualBasic.Left(FilePath, Len(StartPath) + 1) = StartPath & System.IO.Path.DirectorySeparatorChar Then
                    FilePath = Microsoft.VisualBasic.Right(Replace(FilePath, StartPath, ""), Len(Replace(FilePath, StartPath, "")) - 1)
                Else
                    ' Any other file is shrunk and saved under the startup images folder with its
                    ' own file name, replacing a file of that name. Only the relative images/name
                    ' is kept.
                    FilePath = System.Windows.Forms.Application.StartupPath & "/images/"
                    Using YuanTu As Image = Image.FromFile(Me.OpenFileDialog1.FileName)
                        Me.Pzz = GetMinPic(YuanTu)
                        Me.Pzz.Save(FilePath & System.IO.Path.GetFileName(Me.OpenFileDialog1.FileName))
                        Me.Pzz.Dispose()
                    End Using
                    Me.Pzz = Nothing
                    FilePath = "images/" & System.IO.Path.GetFileName(Me.OpenFileDialog1.FileName)
                End If

                Call EditTextSub(FilePath, "q1", 1)
                Try
                    Dim mimgnew As Image
                    Dim mimg As Image
                    ' The source is disposed once copied, so the file is not held open. The
                    ' thumbnail is stretched to 2 pixels less than the button each way and does
                    ' not keep the aspect ratio.
                    mimg = Image.FromFile(System.Windows.Forms.Application.StartupPath & "/" & FilePath)
                    mimgnew = New Bitmap(mimg, Me.Button1.Width - 2, Me.Button1.Height - 2)
                    mimg.Dispose()
                    Me.Button1.Image = mimgnew
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception
            ' The added text asks the user to close the drawing screen and try again.
            MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)
        End Try
    End Sub
    Private Sub JX1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Cons As Data.OleDb.OleDbConnection, Cmds As Data.OleDb.OleDbCommand
        Dim str() As Object

        ' The control name must hold the row's q0 key after its first "_". Without one, str(1)
        ' throws.
        str = Split(sender.name, "_")
        Cons = New Data.OleDb.OleDbConnection
        Cons.ConnectionString = DB_CnStr()
        Cons.Open()
        ' The q0 key from the control name is joined into the SQL text, while the new text goes in
        ' as a parameter.
        Dim sql As String = "update jiangxiang set [q1]=? where [q0]=" & str(1) & ""
        Cmds = New Data.OleDb.OleDbCommand(sql, Cons)
        Cmds.Parameters.AddWithValue("?", CStr(sender.text))
        Cmds.ExecuteNonQuery()

        Cons.Close()
        Cons = Nothing
    End Sub

    Private Sub JX1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' F10 reveals Panel3, which is otherwise left as it is.
        If e.KeyCode = Keys.F10 Then
            Me.Panel3.Visible = True
        End If
    End Sub
    Public Sub KuaiJieJianShow()
        Dim Cmd As Data.OleDb.OleDbCommand
        Dim Con As Data.OleDb.OleDbConnection
        Con = New Data.OleDb.OleDbConnection()
        Con.ConnectionString = DB_CnStr()
        Con.Open()
        Cmd = New Data.OleDb.OleDbCommand("select * from jiangxiang where Q0=?", Con)
        Cmd.Parameters.AddWithValue("?", ComboBox1.SelectedValue)

        Dim reader As Data.OleDb.OleDbDataReader
        reader = Cmd.ExecuteReader
        ' ComboBox2 is cleared both when no row matches the selected key and when Q7 is null.
        If reader.Read() Then
            If IsDBNull(reader("Q7")) Then
                Me.ComboBox2.Text = ""
            Else
                Me.ComboBox2.Text = reader("Q7")
            End If
        Else
            Me.ComboBox2.Text = ""
        End If
        reader.Close()

        Con.Close()
        Con = Nothing
    End Sub
End Class
