' Handlers on Form2 that save the spin settings and drive the wheel animation. Each control change
' opens a new OleDb connection, runs one update against row [q0]=1 of qnbase (or rows 1 to 4 of
' shuru), and then closes it. Numeric boxes are first normalised: rejected text becomes a default
' or empty text and is written back to the box. Timer1_Tick and Zhuan share the graphics gr, the
' bitmap bmp and the angle fields SJiaoDu, JJiaoDu and XJiaoDu, and turn the drawing of PzzSave by
' the change in angle.
Imports System.Data.OleDb
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Media
Imports System.Management

Partial Public Class Form2
	Inherits System.Windows.Forms.Form

	'下面是抽奖运行方式设置

	Private Sub T14_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles T14.TextChanged
		' The value is saved only while isLoaded is True. Setting the control while it is
		' False changes nothing in the database.
		If isLoaded Then
			Dim Cn As New OleDbConnection '安排好连接串
			Cn.ConnectionString = DB_CnStr()
			Cn.Open()
			Dim TX As Integer
			' Fallback cascade. If ZhengShu returns False, or the number is negative, both the
			' stored value and the box become 4. Otherwise CInt of the text is used. For example,
			' "-3" accepted by ZhengShu gives CDbl -3 < 0, so 4 is stored.
			If IsDBNull(T14.Text) = True Then
				TX = 4
				T14.Text = 4
			Else
				If ZhengShu(T14.Text) = False Then
					TX = 4
					T14.Text = 4
				Else
					If CDbl(T14.Text) < 0 Then
						TX = 4
						T14.Text = 4
					Else
						TX = CInt(T14.Text)
						T14.Text = CInt(T14.Text)
					End If
				End If
			End If
			Dim com1 As OleDbCommand '安排好命令
			Dim strCmd1 As String
			' TX is an Integer, so the quoted value spliced into the statement holds only digits
			' and an optional sign.
			strCmd1 = "update qnbase set [q14]='" & TX & "' where [q0]=1"
			com1 = New OleDbCommand(strCmd1, Cn) '传递SQL语句和Connection实例
			com1.ExecuteNonQuery() '执行
			Cn.Close()
			Cn = Nothing
		End If
	End Sub

	Private Sub T15_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles T15.TextChanged
		If isLoaded Then
			Dim Cn As New OleDbConnection '安排好连接串
			Cn.ConnectionString = DB_CnStr()
			Cn.Open()
			Dim TX As Integer
			' Unlike T14 there is no negative test here: any text ZhengShu accepts is stored as
			' CInt, and 70 is only the fallback for rejected text.
			If IsDBNull(T15.Text) = True Then
				TX = 70
				T15.Text = 70
			Else
				If ZhengShu(T15.Text) = False Then
					TX = 70
					T15.Text = 70
				Else
					TX = CInt(T15.Text)
					T15.Text = CInt(T15.Text)
				End If
			End If
			Dim com1 As OleDbCommand '安排好命令
			Dim strCmd1 As String
			strCmd1 = "update qnbase set [q15]='" & TX & "' where [q0]=1"
			com1 = New OleDbCommand(strCmd1, Cn) '传递SQL语句和Connection实例
			com1.ExecuteNonQuery() '执行
			Cn.Close()
			Cn = Nothing
		End If
	End Sub


	Private Sub T16_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles T16.SelectedIndexChanged
		If isLoaded Then
			Dim Cn As New OleDbConnection '安排好连接串
			Cn.ConnectionString = DB_CnStr()
			Cn.Open() '打开
			Dim com1 As OleDbCommand '安排好命令
			Dim strCmd1 As String
			strCmd1 = "update qnbase set [q16]=? where [q0]=1"
			com1 = New OleDbCommand(strCmd1, Cn) '传递SQL语句和Connection实例
			' The selected text is passed as a parameter. The row is updated before ShowJXGL runs,
			' so that call sees the new [q16].
			com1.Parameters.AddWithValue("?", T16.Text)
			com1.ExecuteNonQuery() '执行
			Cn.Close()
			Cn = Nothing
			ShowJXGL()
		End If
	End Sub

	Private Sub B4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B4.Click
		Try
			' Clearing FileName first lets a cancelled dialog leave it as "", which skips the
			' whole save-and-play block below.
			OpenFileDialog1.FileName = ""
			OpenFileDialog1.Filter = "Wav　文件(*.wav)|*.wav"
			OpenFileDialog1.ShowDialog()
			Dim StartPath As String = System.Windows.Forms.Application.StartupPath
			Dim FilePath As String = OpenFileDialog1.FileName
			If FilePath <> "" Then
				' A file already under the startup folder is stored relative to it. With StartPath
				' "C:\App" and "C:\App\sound\a.wav", Replace leaves "\sound\a.wav" and Right drops
				' the leading separator, giving "sound\a.wav".
				If Microsoft.VisualBasic.Left(FilePath, Len(StartPath) + 1) = StartPath & System.IO.Path.DirectorySeparatorChar Then
					FilePath = Microsoft.VisualBasic.Right(Replace(FilePath, StartPath, ""), Len(Replace(FilePath, StartPath, "")) - 1) '如果是 则去除起始路径
				Else '如果不是
					' A file from elsewhere is copied into the sound subfolder, overwriting any
					' file of the same name, and the stored path becomes "sound/" plus its name.
					' Any failure here, such as a missing sound folder, is swallowed by the empty
					' Catch.
					System.IO.File.Copy(FilePath, System.Windows.Forms.Application.StartupPath & "/sound/" & System.IO.Path.GetFileName(OpenFileDialog1.FileName), True) '复制此文件至相应目录
					FilePath = "sound/" & System.IO.Path.GetFileName(OpenFileDialog1.FileName)
				End If
				' The relative path is handed to EditTextSub with "q17" and 1, then played at once
				' so the user hears the choice.
				EditTextSub(FilePath, "q17", 1)
				PlayFile(FilePath)
			End If
		Catch ex As Exception
		End Try
	End Sub
	Sub PlayFile(ByVal WavPath As String)
		' An empty path or one not ending in ".wav", in any case, stops whatever is playing instead of
		' loading it.
		If WavPath = "" Then
			SoundPlayer.Stop()
			Exit Sub
		End If
		If LCase(Microsoft.VisualBasic.Right(WavPath, 4)) <> ".wav" Then
			SoundPlayer.Stop()
			Exit Sub
		End If
		' Load runs synchronously, so a missing or unreadable file throws inside the Try and is
		' ignored. Play then starts asynchronously and returns straight away.
		With SoundPlayer
			.SoundLocation = WavPath
		End With
		Try
			SoundPlayer.Load()
			SoundPlayer.Play()

		Catch ex As Exception

		End Try
	End Sub
	''' <summary>
	''' Let T be QuanShu*360 + (JJiaoDu - SJiaoDu), the total angle this spin must turn. Each tick
	''' adds the step DanCiJiaoDu to XJiaoDu and rotates the drawing by the same step. The spin
	''' stops only when XJiaoDu equals T exactly.
	''' </summary>
	Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
		' Because * binds tighter than \ in Visual Basic, both thresholds evaluate T \
		' (ZhuanShu*ZhuanShu). The first threshold also subtracts 5*ZhuanShu and halves the step
		' once when XJiaoDu hits it exactly.
		If XJiaoDu = (QuanShu * 360 + (JJiaoDu - SJiaoDu)) \ ZhuanShu * ZhuanShu - (5 * ZhuanShu) Then
			DanCiJiaoDu = DanCiJiaoDu / 2
		ElseIf XJiaoDu >= (QuanShu * 360 + (JJiaoDu - SJiaoDu)) \ ZhuanShu * ZhuanShu Then
			DanCiJiaoDu = (QuanShu * 360 + (JJiaoDu - SJiaoDu) - XJiaoDu) \ 2
		End If
		' A zero step would leave XJiaoDu unchanged and the timer would tick forever, so the
		' minimum step is 1.
		If DanCiJiaoDu = 0 Then
			DanCiJiaoDu = 1
		End If
		XJiaoDu = XJiaoDu + DanCiJiaoDu
		' The transforms on gr accumulate. Rotating by the step about the bitmap centre,
		' bmpsize/2, then clearing and redrawing PzzSave at po leaves the image turned by the
		' running total. Assigning bmp to ZZ1.Image shows the new frame.
		gr.TranslateTransform(bmpsize / 2, bmpsize / 2)
		gr.RotateTransform(DanCiJiaoDu)
		gr.TranslateTransform(-bmpsize / 2, -bmpsize / 2)
		gr.Clear(Color.Transparent)
		gr.DrawImage(PzzSave, po.X, po.Y)
		ZZ1.Image = bmp
		' At the target the resting angle SJiaoDu takes JJiaoDu, so the next spin is measured from
		' here. JiangMusic plays, QiDongZhuangTai and NeiDingKaiGuan reset to 0, and ZZ1 is
		' enabled again.
		If XJiaoDu = QuanShu * 360 + (JJiaoDu - SJiaoDu) Then
			Timer1.Enabled = False
			SJiaoDu = JJiaoDu
			PlayFile(JiangMusic)
			QiDongZhuangTai = 0
			NeiDingKaiGuan = 0
			ZZ1.Enabled = True
		End If
	End Sub

	''' <summary>
	''' Jumps straight to JJiaoDu with no animation, using the same centre-rotate-and-redraw steps
	''' as Timer1_Tick. For example, SJiaoDu 30 and JJiaoDu 90 rotate by 60 and record 90 as the new
	''' resting angle.
	''' </summary>
	Sub Zhuan()
		Try
			DanCiJiaoDu = JJiaoDu - SJiaoDu
			SJiaoDu = JJiaoDu

			gr.TranslateTransform(bmpsize / 2, bmpsize / 2)
			gr.RotateTransform(DanCiJiaoDu)
			gr.TranslateTransform(-bmpsize / 2, -bmpsize / 2)
			gr.Clear(Color.Transparent)
			gr.DrawImage(PzzSave, po.X, po.Y)
			ZZ1.Image = bmp
		Catch ex As Exception

		End Try

	End Sub

	Private Sub B21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B21.Click
		Try
			' The dialog is seeded from B21, and its result is not tested. After Cancel it still
			' holds B21's own font and colour, which are then saved again.
			FontDialog1.Font = B21.Font
			FontDialog1.Color = B21.ForeColor
			FontDialog1.ShowDialog()
			Dim Cn As New OleDbConnection '安排好连接串
			Cn.ConnectionString = DB_CnStr()
			Cn.Open()
			B21.Font = FontDialog1.Font
			B21.ForeColor = FontDialog1.Color
			Dim strFont As String
			Dim LeftFont() As Object
			' A named colour is stored as its name, "Red", another as "#0A141E". It is the first
			' field of the saved string.
			strFont = ColorTranslator.ToHtml(FontDialog1.Color)
			' Font.ToString() has the form "[Font: Name=Arial, Size=9, ...]". Mid strips the
			' brackets, Split on "," gives the name=value pieces, and each value follows the "=".
			' True and False become 1 and 0, so a piece such as "GdiVerticalFont=False" adds ",0".
			LeftFont = Split(Mid(FontDialog1.Font.ToString(), 2, Len(FontDialog1.Font.ToString()) - 2), ",")
			Dim I As Object
			Dim i2() As Object
			For I = LBound(LeftFont) To UBound(LeftFont)
				i2 = Split(LeftFont(I), "=")
				strFont = strFont & "," & Replace(Replace(i2(1), "True", "1"), "False", "0")
			Next
			' After the ToString values come four 0/1 flags, always in this order: bold, italic,
			' underline, strikeout. Any reader of [q21] must split the fields in the same order.
			If FontDialog1.Font.Bold Then
				strFont = strFont & ",1"
			Else
				strFont = strFont & ",0"
			End If
			If FontDialog1.Font.Italic Then
				strFont = strFont & ",1"
			Else
				strFont = strFont & ",0"
			End If
			If FontDialog1.Font.Underline Then
				strFont = strFont & ",1"
			Else
				strFont = strFont & ",0"
			End If
			If FontDialog1.Font.Strikeout Then
				strFont = strFont & ",1"
			Else
				strFont = strFont & ",0"
			End If
			Dim com1 As OleDbCommand '安排好命令
			Dim strCmd1 As String
			strCmd1 = "update qnbase set [q21]=? where [q0]=1"
			com1 = New OleDbCommand(strCmd1, Cn) '传递SQL语句和Connection实例
			com1.Parameters.AddWithValue("?", strFont)
			com1.ExecuteNonQuery() '执行
			Cn.Close()
			Cn = Nothing
		Catch ex As Exception
			' Any failure, including an open or update error, is reported with LianXi appended.
			' B21 keeps the font it was already given above.
			MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)

		End Try
	End Sub

	Private Sub T20_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles T20.TextChanged
		If isLoaded Then
			Dim Cn As New OleDbConnection '安排好连接串
			Cn.ConnectionString = DB_CnStr()
			Cn.Open() '打开
			Dim com1 As OleDbCommand '安排好命令
			Dim strCmd1 As String
			' Free text, saved unchanged as a parameter, with no normalisation.
			strCmd1 = "update qnbase set [q20]=? where [q0]=1"
			com1 = New OleDbCommand(strCmd1, Cn) '传递SQL语句和Connection实例
			com1.Parameters.AddWithValue("?", T20.Text)
			com1.ExecuteNonQuery() '执行
			Cn.Close()
			Cn = Nothing
		End If
	End Sub

	Private Sub T23_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles T23.TextChanged
		If isLoaded Then
			Dim Cn As New OleDbConnection '安排好连接串
			Cn.ConnectionString = DB_CnStr()
			Cn.Open() '打开
			' Unlike T14 and T15, rejected text is stored as an empty string rather than a
			' default, so the setting can be left blank. Accepted text is stored as CInt of the
			' text.
			Dim TX As String = T23.Text
			If IsDBNull(TX) = True Then
				TX = ""
			Else
				If ZhengShu(TX) = False Then
					TX = ""
				Else
					TX = CInt(TX)
				End If
			End If
			' The cleaned value is written back to the box before the update, and the statement
			' reads T23.Text, so box and database agree.
			T23.Text = TX
			Dim com1 As OleDbCommand '安排好命令
			Dim strCmd1 As String
			strCmd1 = "update qnbase set [q23]='" & T23.Text & "' where [q0]=1"
			com1 = New OleDbCommand(strCmd1, Cn) '传递SQL语句和Connection实例
			com1.ExecuteNonQuery() '执行
			Cn.Close()
			Cn = Nothing
		End If
	End Sub

	Private Sub T24_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles T24.TextChanged
		If isLoaded Then
			Dim Cn As New OleDbConnection '安排好连接串
			Cn.ConnectionString = DB_CnStr()
			Cn.Open() '打开
			' Same blank-or-integer rule as T23, stored in [q24].
			Dim TX As String = T24.Text
			If IsDBNull(TX) = True Then
				TX = ""
			Else
				If ZhengShu(TX) = False Then
					TX = ""
				Else
					TX = CInt(TX)
				End If
			End If
			T24.Text = TX
			Dim com1 As OleDbCommand '安排好命令
			Dim strCmd1 As String
			strCmd1 = "update qnbase set [q24]='" & T24.Text & "' where [q0]=1"
			com1 = New OleDbCommand(strCmd1, Cn) '传递SQL语句和Connection实例
			com1.ExecuteNonQuery() '执行
			Cn.Close()
			Cn = Nothing
		End If
	End Sub

	Private Sub T25_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles T25.TextChanged
		If isLoaded Then
			Dim Cn As New OleDbConnection '安排好连接串
			Cn.ConnectionString = DB_CnStr()
			Cn.Open() '打开
			Dim com1 As OleDbCommand '安排好命令
			Dim strCmd1 As String
			strCmd1 = "update qnbase set [q25]=? where [q0]=1"
			com1 = New OleDbCommand(strCmd1, Cn) '传递SQL语句和Connection实例
			' Free text saved unchanged as a parameter into [q25].
			com1.Parameters.AddWithValue("?", T25.Text)
			com1.ExecuteNonQuery() '执行
			Cn.Close()
			Cn = Nothing
		End If
	End Sub


	''' <summary>
	''' Same font-string format as B21, seeded from B26 and stored in [q26].
	''' </summary>
	Private Sub B26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B26.Click
		Try
			FontDialog1.Font = B26.Font
			FontDialog1.Color = B26.ForeColor
			FontDialog1.ShowDialog()
			Dim Cn As New OleDbConnection '安排好连接串
			Cn.ConnectionString = DB_CnStr()
			Cn.Open()
			B26.Font = FontDialog1.Font
			B26.ForeColor = FontDialog1.Color
			Dim strFont As String
			Dim LeftFont() As Object
			strFont = ColorTranslator.ToHtml(FontDialog1.Color)
			LeftFont = Split(Mid(FontDialog1.Font.ToString(), 2, Len(FontDialog1.Font.ToString()) - 2), ",")
			Dim I As Object
			Dim i2() As Object
			For I = LBound(LeftFont) To UBound(LeftFont)
				i2 = Split(LeftFont(I), "=")
				strFont = strFont & "," & Replace(Replace(i2(1), "True", "1"), "False", "0")
			Next
			If FontDialog1.Font.Bold Then
				strFont = strFont & ",1"
			Else
				strFont = strFont & ",0"
			End If
			If FontDialog1.Font.Italic Then
				strFont = strFont & ",1"
			Else
				strFont = strFont & ",0"
			End If
			If FontDialog1.Font.Underline Then
				strFont = strFont & ",1"
			Else
				strFont = strFont & ",0"
			End If
			If FontDialog1.Font.Strikeout Then
				strFont = strFont & ",1"
			Else
				strFont = strFont & ",0"
			End If
			Dim com1 As OleDbCommand '安排好命令
			Dim strCmd1 As String
			strCmd1 = "update qnbase set [q26]=? where [q0]=1"
			com1 = New OleDbCommand(strCmd1, Cn) '传递SQL语句和Connection实例
			com1.Parameters.AddWithValue("?", strFont)
			com1.ExecuteNonQuery() '执行
			Cn.Close()
			Cn = Nothing
		Catch ex As Exception
			MsgBox(ex.Message & vbCrLf & "请关闭抽奖界面后重试。" & vbCrLf & vbCrLf & LianXi)

		End Try
	End Sub

	Private Sub T28_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles T28.TextChanged
		If isLoaded Then
			Dim Cn As New OleDbConnection '安排好连接串
			Cn.ConnectionString = DB_CnStr()
			Cn.Open() '打开
			' Same blank-or-integer rule as T23, stored in [q28].
			Dim TX As String = T28.Text
			If IsDBNull(TX) = True Then
				TX = ""
			Else
				If ZhengShu(TX) = False Then
					TX = ""
				Else
					TX = CInt(TX)
				End If
			End If
			T28.Text = TX
			Dim com1 As OleDbCommand '安排好命令
			Dim strCmd1 As String
			strCmd1 = "update qnbase set [q28]='" & T28.Text & "' where [q0]=1"
			com1 = New OleDbCommand(strCmd1, Cn) '传递SQL语句和Connection实例
			com1.ExecuteNonQuery() '执行
			Cn.Close()
			Cn = Nothing
		End If
	End Sub

	Private Sub T29_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles T29.TextChanged
		If isLoaded Then
			Dim Cn As New OleDbConnection '安排好连接串
			Cn.ConnectionString = DB_CnStr()
			Cn.Open() '打开
			' Same blank-or-integer rule as T23, stored in [q29].
			Dim TX As String = T29.Text
			If IsDBNull(TX) = True Then
				TX = ""
			Else
				If ZhengShu(TX) = False Then
					TX = ""
				Else
					TX = CInt(TX)
				End If
			End If
			T29.Text = TX
			Dim com1 As OleDbCommand '安排好命令
			Dim strCmd1 As String
			strCmd1 = "update qnbase set [q29]='" & T29.Text & "' where [q0]=1"
			com1 = New OleDbCommand(strCmd1, Cn) '传递SQL语句和Connection实例
			com1.ExecuteNonQuery() '执行
			Cn.Close()
			Cn = Nothing
		End If
	End Sub

	Private Sub T22_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles T22.CheckedChanged
		If isLoaded Then
			Dim ZhuangTai As String
			' The flag is inverted: a checked box stores "0" and an unchecked one stores "1".
			If T22.Checked Then
				ZhuangTai = "0"
			Else
				ZhuangTai = "1"
			End If
			Dim Cn As New OleDbConnection '安排好连接串
			Cn.ConnectionString = DB_CnStr()
			Cn.Open()
			Dim com1 As OleDbCommand '安排好命令
			Dim strCmd1 As String
			strCmd1 = "update qnbase set [q22]='" & ZhuangTai & "' where [q0]=1"
			com1 = New OleDbCommand(strCmd1, Cn) '传递SQL语句和Connection实例
			com1.ExecuteNonQuery() '执行
			Cn.Close()
			Cn = Nothing
		End If
	End Sub

	Private Sub T27_CheckedChanged(sender As Object, e As EventArgs) Handles T27.CheckedChanged
		If isLoaded Then
			Dim ZhuangTai As String
			' Same inverted flag as T22: checked stores "0" in [q27].
			If T27.Checked Then
				ZhuangTai = "0"
			Else
				ZhuangTai = "1"
			End If
			Dim Cn As New OleDbConnection '安排好连接串
			Cn.ConnectionString = DB_CnStr()
			Cn.Open()
			Dim com1 As OleDbCommand '安排好命令
			Dim strCmd1 As String
			strCmd1 = "update qnbase set [q27]='" & ZhuangTai & "' where [q0]=1"
			com1 = New OleDbCommand(strCmd1, Cn) '传递SQL语句和Connection实例
			com1.ExecuteNonQuery() '执行
			Cn.Close()
			Cn = Nothing
		End If
	End Sub


	''' <summary>
	''' SR1 to SR4 each own one row of shuru, [q0] 1 to 4, and store the same inverted check flag in
	''' [q11].
	''' </summary>
	Private Sub SR1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SR1.CheckedChanged
		If isLoaded Then
			Dim ZhuangTai As String
			If SR1.Checked Then
				ZhuangTai = "0"
			Else
				ZhuangTai = "1"
			End If
			Dim Cn As New OleDbConnection '安排好连接串
			Cn.ConnectionString = DB_CnStr()
			Cn.Open()
			Dim com1 As OleDbCommand '安排好命令
			Dim strCmd1 As String
			strCmd1 = "update shuru set [q11]='" & ZhuangTai & "' where [q0]=1"
			com1 = New OleDbCommand(strCmd1, Cn) '传递SQL语句和Connection实例
			com1.ExecuteNonQuery() '执行
			Cn.Close()
			Cn = Nothing
		End If
	End Sub

	Private Sub SR2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SR2.CheckedChanged
		If isLoaded Then
			Dim ZhuangTai As String
			If SR2.Checked Then
				ZhuangTai = "0"
			Else
				ZhuangTai = "1"
			End If
			Dim Cn As New OleDbConnection '安排好连接串
			Cn.ConnectionString = DB_CnStr()
			Cn.Open()
			Dim com1 As OleDbCommand '安排好命令
			Dim strCmd1 As String
			strCmd1 = "update shuru set [q11]='" & ZhuangTai & "' where [q0]=2"
			com1 = New OleDbCommand(strCmd1, Cn) '传递SQL语句和Connection实例
			com1.ExecuteNonQuery() '执行
			Cn.Close()
			Cn = Nothing
		End If
	End Sub

	Private Sub SR3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SR3.CheckedChanged
		If isLoaded Then
			Dim ZhuangTai As String
			If SR3.Checked Then
				ZhuangTai = "0"
			Else
				ZhuangTai = "1"
			End If
			Dim Cn As New OleDbConnection '安排好连接串
			Cn.ConnectionString = DB_CnStr()
			Cn.Open()
			Dim com1 As OleDbCommand '安排好命令
			Dim strCmd1 As String
			strCmd1 = "update shuru set [q11]='" & ZhuangTai & "' where [q0]=3"
			com1 = New OleDbCommand(strCmd1, Cn) '传递SQL语句和Connection实例
			com1.ExecuteNonQuery() '执行
			Cn.Close()
			Cn = Nothing
		End If
	End Sub

	Private Sub SR4_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SR4.CheckedChanged
		If isLoaded Then
			Dim ZhuangTai As String
			If SR4.Checked Then
				ZhuangTai = "0"
			Else
				ZhuangTai = "1"
			End If
			Dim Cn As New OleDbConnection '安排好连接串
			Cn.ConnectionString = DB_CnStr()
			Cn.Open()
			Dim com1 As OleDbCommand '安排好命令
			Dim strCmd1 As String
			strCmd1 = "update shuru set [q11]='" & ZhuangTai & "' where [q0]=4"
			com1 = New OleDbCommand(strCmd1, Cn) '传递SQL语句和Connection实例
			com1.ExecuteNonQuery() '执行
			Cn.Close()
			Cn = Nothing
		End If
	End Sub

	Private Sub SR1b_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SR1b.TextChanged
		If isLoaded Then
			Dim Cn As New OleDbConnection '安排好连接串
			Cn.ConnectionString = DB_CnStr()
			Cn.Open() '打开
			' The fallback for rejected or negative text equals the row number, 1 here. SR2b to
			' SR4b use 2, 3 and 4 for their own rows of [q9].
			Dim TX As String = SR1b.Text
			If IsDBNull(TX) = True Then
				TX = 1
			Else
				If ZhengShu(TX) = False Then
					TX = 1
				Else
					If CDbl(TX) < 0 Then
						TX = 1
					Else
						TX = CInt(TX)
					End If
				End If
			End If
			SR1b.Text = TX
			Dim com1 As OleDbCommand '安排好命令
			Dim strCmd1 As String
			strCmd1 = "update shuru set [q9]='" & SR1b.Text & "' where [q0]=1"
			com1 = New OleDbCommand(strCmd1, Cn) '传递SQL语句和Connection实例
			com1.ExecuteNonQuery() '执行
			Cn.Close()
			Cn = Nothing
		End If
	End Sub

	Private Sub SR2b_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SR2b.TextChanged
		If isLoaded Then
			Dim Cn As New OleDbConnection '安排好连接串
			Cn.ConnectionString = DB_CnStr()
			Cn.Open() '打开
			' Default 2 for row 2, by the same cascade as SR1b.
			Dim TX As String = SR2b.Text
			If IsDBNull(TX) = True Then
				TX = 2
			Else
				If ZhengShu(TX) = False Then
					TX = 2
				Else
					If CDbl(TX) < 0 Then
						TX = 2
					Else
						TX = CInt(TX)
					End If
				End If
			End If
			SR2b.Text = TX
			Dim com1 As OleDbCommand '安排好命令
			Dim strCmd1 As String
			strCmd1 = "update shuru set [q9]='" & SR2b.Text & "' where [q0]=2"
			com1 = New OleDbCommand(strCmd1, Cn) '传递SQL语句和Connection实例
			com1.ExecuteNonQuery() '执行
			Cn.Close()
			Cn = Nothing
		End If
	End Sub

	Private Sub SR3b_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SR3b.TextChanged
		If isLoaded Then
			Dim Cn As New OleDbConnection '安排好连接串
			Cn.ConnectionString = DB_CnStr()
			Cn.Open() '打开
			' Default 3 for row 3, by the same cascade as SR1b.
			Dim TX As String = SR3b.Text
			If IsDBNull(TX) = True Then
				TX = 3
			Else
				If ZhengShu(TX) = False Then
					TX = 3
				Else
					If CDbl(TX) < 0 Then
						TX = 3
					Else
						TX = CInt(TX)
					End If
				End If
			End If
			SR3b.Text = TX
			Dim com1 As OleDbCommand '安排好命令
			Dim strCmd1 As String
			strCmd1 = "update shuru set [q9]='" & SR3b.Text & "' where [q0]=3"
			com1 = New OleDbCommand(strCmd1, Cn) '传递SQL语句和Connection实例
			com1.ExecuteNonQuery() '执行
			Cn.Close()
			Cn = Nothing
		End If
	End Sub


	Private Sub SR4b_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SR4b.TextChanged
		If isLoaded Then
			Dim Cn As New OleDbConnection '安排好连接串
			Cn.ConnectionString = DB_CnStr()
			Cn.Open() '打开
			' Default 4 for row 4, by the same cascade as SR1b.
			Dim TX As String = SR4b.Text
			If IsDBNull(TX) = True Then
				TX = 4
			Else
				If ZhengShu(TX) = False Then
					TX = 4
				Else
					If CDbl(TX) < 0 Then
						TX = 4
					Else
						TX = CInt(TX)
					End If
				End If
			End If
			SR4b.Text = TX
			Dim com1 As OleDbCommand '安排好命令
			Dim strCmd1 As String
			strCmd1 = "update shuru set [q9]='" & SR4b.Text & "' where [q0]=4"
			com1 = New OleDbCommand(strCmd1, Cn) '传递SQL语句和Connection实例
			com1.ExecuteNonQuery() '执行
			Cn.Close()
			Cn = Nothing
		End If
	End Sub

	Private Sub SR1a_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SR1a.TextChanged
		If isLoaded Then
			Dim Cn As New OleDbConnection '安排好连接串
			Cn.ConnectionString = DB_CnStr()
			Cn.Open() '打开
			Dim com1 As OleDbCommand '安排好命令
			Dim strCmd1 As String
			strCmd1 = "update shuru set [q1]=? where [q0]=1"
			com1 = New OleDbCommand(strCmd1, Cn) '传递SQL语句和Connection实例
			' The text is saved unchanged as a parameter into [q1] of shuru row 1, with no
			' normalisation.
			com1.Parameters.AddWithValue("?", SR1a.Text)
			com1.ExecuteNonQuery() '执行
			Cn.Close()
			Cn = Nothing
		End If
	End Sub

End Class
