' Main window of a prize-draw program that checks its data folder, works out whether the copy is
' registered, and opens the other forms from clickable pictures and labels. On load, key() hashes
' disk, processor and fixed strings into the machine code shown in TKey, then QiDong calls CDKey
' to hash that into the expected registration code KCDKeyStr and compares it with the value stored
' in column Q19 of the qnbase row whose Q0 is 1. BKey_Click checks typed input against the same
' code and, on a match, edit() saves it to Q19 so the next start passes. ZhuCeBool holds the
' result; while it is False, each launch of Form3, Form4 or Form7 raises JSQInt and from the fifth
' launch on shows Panel2. The remaining handlers swap hover images, move the window by dragging
' and open web pages through DaKai.
Imports System
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports System.Security.Cryptography
Imports System.Text
Imports System.Management
Imports System.Data.OleDb
Public Class Form1
    ''' <summary>
    ''' Strings chained together in Form1_Load; chenggong is the prefix CDKey hashes and uint1 is
    ''' mixed into the machine code by key().
    ''' </summary>
    Dim uint1, xiangmu1, kaifa2, wangcheng1, chenggong As String
    ''' <summary>
    ''' Registration code expected for this machine, recomputed by every CDKey call.
    ''' </summary>
    Dim KCDKeyStr As String
    ''' <summary>
    ''' Machine code from key() in the "_"-separated decimal-byte form of JiaMi; CDKey reads it, so
    ''' key() must have run first.
    ''' </summary>
    Dim KeyStr As String
    Dim LianXi As String
    Dim ZiQiDong As Boolean
    ''' <summary>
    ''' True once the stored or typed code matched KCDKeyStr; gates the trial counting in every
    ''' launch handler.
    ''' </summary>
    Dim ZhuCeBool As Boolean
    ''' <summary>
    ''' Launches counted while unregistered; it is never reset, so once it reaches 5 every further
    ''' launch shows Panel2 again.
    ''' </summary>
    Dim JSQInt As Integer
    Public Sub New()
        InitializeComponent()
        AddHandler Me.MouseDown, AddressOf Form1_MouseDown
    End Sub
    ''' <summary>
    ''' Returns the MD5 of the trimmed string's UTF-16 bytes as uppercase hex pairs joined by
    ''' hyphens, 47 characters in all, such as "AB-CD-EF-…"; callers slice this text with Mid, so
    ''' its format must stay the same.
    ''' </summary>
    Function funcMD5(ByVal str As String) As String
        Dim UE As New System.Text.UnicodeEncoding
        Dim BT As Byte() = UE.GetBytes(Trim$(str))
        Dim MD5 As System.Security.Cryptography.HashAlgorithm = CType(System.Security.Cryptography.CryptoConfig.CreateFromName("MD5"), System.Security.Cryptography.HashAlgorithm)
        BT = MD5.ComputeHash(BT)
        Dim RT As String = BitConverter.ToString(BT)
        funcMD5 = RT
    End Function
    ''' <summary>
    ''' Opens Form4 titled for draw settings; in trial mode it counts the launch, and from the fifth
    ''' launch on it shows Panel2 and hides Button3.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form4.LTit.Text = "登录抽奖设置"
        Form4.Show()
        If ZhuCeBool = False Then
            JSQInt = JSQInt + 1
            If JSQInt >= 5 Then
                Panel2.Visible = True
                Button3.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens Form3 with the same trial launch counting as Button1_Click.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form3.Show()
        If ZhuCeBool = False Then
            JSQInt = JSQInt + 1
            If JSQInt >= 5 Then
                Panel2.Visible = True
                Button3.Visible = False
            End If
        End If
    End Sub
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Dir returns an empty string when the database file is missing; the form then closes,
        ' because every later step reads or writes that file.
        If Dir(Application.StartupPath & "/images/sys/db.mdb") = "" Then
            MsgBox("请注意：软件必须在软件文件夹内运行，否则无法保存数据！" & vbCrLf & vbCrLf & "本软件为绿色软件，下载后是一个压缩包，解压后是一个文件夹，软件需要在这个文件夹中运行。")
            Me.Close()
            Exit Sub
        End If
        LianXi = "技术支持QQ：10000001 手机：13000000001、13000000002 固话：0000-00000000" & vbCrLf & "网站：www.belmedex.example 网店：cyvenex123.taobao.com "
        ZiQiDong = False

        ' Each value is built from the one before it, so reordering these four lines changes
        ' chenggong and with it every code CDKey derives; on the first load wangcheng1 is still
        ' Nothing, which VB's & treats as an empty string.
        xiangmu1 = wangcheng1
        kaifa2 = xiangmu1 & "cyvenex"
        wangcheng1 = kaifa2 & "xiangmu1"
        chenggong = wangcheng1 & "qnPanBest"
        uint1 = "<LICENSE_SALT>"
        ' key() has to come before QiDong, because QiDong calls CDKey, which needs KeyStr.
        key()
        ' Registration controls start visible; QiDong hides them again when the stored code
        ' matches.
        LKey.Visible = True
        LCDKey.Visible = True
        TKey.Visible = True
        TCDKey.Visible = True
        BKey.Visible = True
        P1.Visible = True
        Panel1.Visible = True
        QiDong()
        ' QiDong sets ZiQiDong from column Q22; when it is set, the window starts minimized and
        ' Timer1 opens Form3 once.
        If ZiQiDong = True Then
            Me.WindowState = FormWindowState.Minimized
            Timer1.Enabled = True
        End If
        If ZhuCeBool = False Then
            Button3.Visible = True
        End If
        ' Index 0 is the current-screen choice; Screen.AllScreens(i) becomes item i+1, so with two
        ' screens the list is current screen, main screen, then split screen 1.
        Try
            ComboBox1.Items.Add("当前屏幕")
            ComboBox1.SelectedIndex = 0
            For i As Integer = 0 To Screen.AllScreens.Length - 1
                If i = 0 Then
                    ComboBox1.Items.Add("主屏幕")
                Else
                    ComboBox1.Items.Add("第" & i & "分屏幕")
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reads the settings row whose Q0 is 1 and sets the registered or trial state and the
    ''' auto-start flag from it; if there is no such row, nothing changes and the form stays in the
    ''' trial layout Form1_Load set.
    ''' </summary>
    Public Sub QiDong()
        Dim DBstr As String = ""
        ' Refreshes KCDKeyStr before it is compared with the stored code.
        CDKey()
        Dim cndim As New OleDbConnection
        cndim.ConnectionString = DB_CnStr()
        cndim.Open()
        Dim cmm As New OleDbCommand("select * from qnbase where Q0=1", cndim)
        Dim drm As OleDbDataReader = cmm.ExecuteReader()
        If drm.Read Then
            If Information.IsDBNull(drm("Q19")) Then
                DBstr = ""
            Else
                ' Q19 holds a code in JiaMi form, so JieMi turns it back into the text the user
                ' typed in BKey_Click.
                DBstr = JieMi(drm("Q19").ToString)
            End If
            If Information.IsDBNull(DBstr) Then
                Label8.Text = Label8.Text & "-试用版"
                Label10.Text = "您正在使用的是全能转盘抽奖试用版。试用版有限制，只能在前3个奖项中抽取。"
                ZhuCeBool = False
                LKey.Visible = True
                LCDKey.Visible = True
                TKey.Visible = True
                TCDKey.Visible = True
                BKey.Visible = True
                P1.Visible = True
                Panel1.Visible = True
            Else
                ' Registered only when the decoded Q19 equals this machine's code, so a code saved
                ' on another machine, whose disk or processor gives a different KeyStr, falls back
                ' to trial.
                If KCDKeyStr = DBstr Then
                    Label8.Text = Label8.Text & "-正式版"
                    Label10.Text = "您正在使用的是全能转盘抽奖正式版。祝您使用愉快。"
                    ZhuCeBool = True
                    LKey.Visible = False
                    LCDKey.Visible = False
                    TKey.Visible = False
                    TCDKey.Visible = False
                    BKey.Visible = False
                    P1.Visible = False
                    Panel1.Visible = False
                Else
                    Label8.Text = Label8.Text & "-试用版"
                    Label10.Text = "您正在使用的是全能转盘抽奖试用版。试用版有限制，只能在前3个奖项中抽取。"
                    ZhuCeBool = False
                    LKey.Visible = True
                    LCDKey.Visible = True
                    TKey.Visible = True
                    TCDKey.Visible = True
                    BKey.Visible = True
                    P1.Visible = True
                    Panel1.Visible = True
                End If
            End If

            ' Only the value "0" turns auto-start on; a null or any other value turns it off.
            If Information.IsDBNull(drm("Q22")) Then
                ZiQiDong = False
            Else
                If drm("Q22") = "0" Then
                    ZiQiDong = True
                Else
                    ZiQiDong = False
                End If
            End If
        End If
        drm.Close()
        cndim.Close()
        cndim = Nothing
    End Sub
    ''' <summary>
    ''' Hashes chenggong plus KeyStr and keeps 17 characters starting at position 7 of the
    ''' hyphenated hex; for "AB-CD-EF-01-23-45-67-89-…" that is "EF-01-23-45-67-89", meaning hash
    ''' bytes 3 to 8 with hyphens, which is the exact text the user must type.
    ''' </summary>
    Public Sub CDKey()
        Dim CDKeySTRR As String = chenggong & KeyStr
        KCDKeyStr = Mid$(funcMD5(CDKeySTRR), 7, 17)
    End Sub
    ''' <summary>
    ''' Builds the machine code from the signature of disk 0 and a processor id, shows it in TKey,
    ''' and stores its encoded slices in KeyStr for CDKey.
    ''' </summary>
    Public Sub key()
        Dim HdSerial As UInteger
        Try
            Dim query As New _
          System.Management.ManagementObjectSearcher _
         ("SELECT * FROM Win32_DiskDrive Where Index = 0")
            Dim queryCollection As ManagementObjectCollection = query.Get()
            Dim mo As ManagementObject

            For Each mo In queryCollection
                ' With several matching disks the last one wins; if the query fails, HdSerial
                ' stays 0 and the code is built anyway.
                HdSerial = CType(mo("signature"), UInteger)
            Next
        Catch ex As Exception
        End Try

        Dim Hdcpu As String
        Try
            Dim query As New _
          System.Management.ManagementObjectSearcher _
         ("SELECT * FROM Win32_Processor")
            ' "CPU" is kept when the query returns no processors, an error gives an empty string,
            ' and otherwise the last processor's id is used.
            Hdcpu = "CPU"
            Dim queryCollection As ManagementObjectCollection = query.Get()
            Dim mo As ManagementObject

            For Each mo In queryCollection
                Hdcpu = CStr(mo("ProcessorId"))
            Next
        Catch ex As Exception
            Hdcpu = ""
        End Try
        Dim strHardSn As String = ""
        Try
            Dim ss As String = ""
            Dim objCol As Object
            Dim obj As Object
            ' Late-bound WMI query that joins the MAC addresses of all adapters; adapters without
            ' an address add nothing.
            objCol = GetObject("Winmgmts:").InstancesOf("Win32_NetworkAdapterConfiguration")
            For Each obj In objCol
                ss = ss & obj.macaddress
            Next
            ' Keeps the first 17 characters, the length of one colon-separated MAC address.
            strHardSn = Microsoft.VisualBasic.Left(ss, 17)
        Catch ex As Exception
        End Try
        Dim strTmp As String
        strTmp = "wangcheng" & uint1
        ' The UInteger signature is appended as decimal digits.
        strTmp = strTmp & HdSerial & "Pan5.0bestniu" & Hdcpu
        Dim Keystring As String = ""
        ' The hyphens are removed before slicing, so of the 32 hex digits this keeps digits 7 to
        ' 23, for example "0123456789ABCDEF0123…" gives "6789ABCDEF0123456".
        Keystring = Mid$(Replace(funcMD5(strTmp), "-", ""), 7, 17)
        TKey.Text = Keystring
        ' Overlapping slices of the 17-character code, characters 2–8, 7–16 and 10–16, are each
        ' encoded and joined with no separator between the groups.
        KeyStr = JiaMi(Mid(Keystring, 2, 7)) & "" & JiaMi(Mid(Keystring, 7, 10)) & JiaMi(Mid(Keystring, 10, 7))

    End Sub
    ''' <summary>
    ''' Turns each UTF-8 byte into its decimal value joined by "_", so "AB" becomes "65_66"; for an
    ''' empty input the trimming of the last separator throws, and the catch returns an empty
    ''' string.
    ''' </summary>
    Function JiaMi(ByVal JM As String)
        Dim strChuan = JM, btData() As Byte
        Dim strResult As String = ""
        Dim k As Integer
        Try
            btData = System.Text.Encoding.UTF8.GetBytes(strChuan)
            For k = 0 To UBound(btData)
                strResult = strResult + CStr(btData(k)) + "_"
            Next
            strResult = Microsoft.VisualBasic.Left(strResult, Len(strResult) - 1)
        Catch ex As Exception
        End Try
        Return strResult
    End Function
    ''' <summary>
    ''' Reverses JiaMi, so "65_66" becomes "AB"; an empty string, a non-numeric piece or a value
    ''' above 255 makes CByte throw, and the result is then an empty string.
    ''' </summary>
    Function JieMi(ByVal JM As String)
        Dim btData() As Byte
        Dim strResult As String = ""
        Dim k As Integer
        Try
            Dim strawr() = Split(JM, "_")
            ReDim Preserve btData(UBound(strawr))
            For k = 0 To UBound(strawr)
                btData(k) = CByte(strawr(k))
            Next
            strResult = System.Text.Encoding.UTF8.GetString(btData)
        Catch ex As Exception
        End Try
        Return strResult
    End Function
    ''' <summary>
    ''' Opens Form7 with the trial launch counting used by the other launch handlers.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form7.Show()
        If ZhuCeBool = False Then
            JSQInt = JSQInt + 1
            If JSQInt >= 5 Then
                Panel2.Visible = True
                Button3.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens Form4 titled for viewing draw data, with the same trial launch counting.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form4.LTit.Text = "登录查看抽奖数据"
        Form4.Show()
        If ZhuCeBool = False Then
            JSQInt = JSQInt + 1
            If JSQInt >= 5 Then
                Panel2.Visible = True
                Button3.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' CDKey is run again so the comparison uses the current KeyStr; the typed text must match
    ''' exactly, hyphens and uppercase included.
    ''' </summary>
    Private Sub BKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BKey.Click
        CDKey()
        If TCDKey.Text = KCDKeyStr Then
            ' Saves the code before the interface changes, so the next start's QiDong finds it in
            ' Q19 and starts as registered.
            edit()
            LKey.Visible = False
            LCDKey.Visible = False
            TKey.Visible = False
            TCDKey.Visible = False
            BKey.Visible = False
            P1.Visible = False
            Panel1.Visible = False
            P1.Image = Image.FromFile(Application.StartupPath & "/images/sys/good.png")
            ' The trial suffix is removed first so the title never carries both suffixes.
            Label8.Text = Replace(Label8.Text, "-试用版", "") & "-正式版"
            Label10.Text = "您正在使用的是全能转盘抽奖正式版。祝您使用愉快。"
            Panel2.Visible = False
            ZhuCeBool = True
            MsgBox("恭喜您注册成功，请尽情使用吧。")
        Else
            Label10.Text = "您正在使用的是全能转盘抽奖试用版。试用版有限制，只能在前3个奖项中抽取。"
            P1.Image = Image.FromFile(Application.StartupPath & "/images/sys/delete.png")
            MsgBox("您输入的序列号有误，请联系我们解决。" & vbCrLf & vbCrLf & LianXi)
        End If
    End Sub
    ''' <summary>
    ''' Writes the typed code in JiaMi form into Q19 of the settings row whose Q0 is 1.
    ''' </summary>
    Public Sub edit()
        Dim cndim As New OleDbConnection
        cndim.ConnectionString = DB_CnStr()
        cndim.Open()
        Dim cmm As New OleDbCommand
        ' OleDb binds "?" placeholders by position, so the parameter name added below is not used
        ' for matching.
        Dim insertStr As String = "update qnbase set [q19]=? where [q0]=1"
        cmm = New OleDbCommand(insertStr, cndim)
        cmm.Parameters.AddWithValue("@q19", JiaMi(TCDKey.Text))
        cmm.ExecuteNonQuery()
        cndim.Close()
        cndim = Nothing
    End Sub
    ' 用系统的浏览器打开网址。Mono 6.8 在 Linux 上把网址当作找不到的文件（Win32Exception），
    ' 这时把网址交给 xdg-open。
    Sub DaKai(ByVal url As String)
        Try
            System.Diagnostics.Process.Start(url)
        Catch ex As System.ComponentModel.Win32Exception
            System.Diagnostics.Process.Start("xdg-open", url)
        End Try
    End Sub
    ''' <summary>
    ''' Jet 4.0 OLE DB connection to the Access file under the program folder, which Form1_Load
    ''' checks for before any query runs.
    ''' </summary>
    Function DB_CnStr() As String
        DB_CnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "./images/sys/db.mdb;Jet OLEDB:Database Password=<DB_PASSWORD>"
    End Function
    ''' <summary>
    ''' Each link label opens a fixed web page through DaKai.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        DaKai("http://www.belmedex.example/about.htm")
    End Sub
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        DaKai("http://www.belmedex.example/show.aspx?id=632")
    End Sub
    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        DaKai("http://cyvenex123.taobao.com/")
    End Sub
    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        DaKai("http://www.belmedex.example/")
    End Sub
    ''' <summary>
    ''' Lets a trial user open Panel2 at any time; a registered copy ignores the click.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If ZhuCeBool = False Then
            Panel2.Visible = True
            Button3.Visible = False
        End If
    End Sub
    Private Sub ZuiXiaoHua_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZuiXiaoHua.Click
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' The file is copied into a new Bitmap and the loaded image is disposed at once, so
    ''' Image.FromFile does not keep the file locked; if loading fails, the previous image stays.
    ''' </summary>
    Private Sub ZuiXiaoHua_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZuiXiaoHua.MouseHover
        Try
            Dim image1 As Image = Image.FromFile(Application.StartupPath & "/images/sys/zuixiao_bg.png")
            Dim bmp As New Bitmap(image1)
            image1.Dispose()
            ZuiXiaoHua.BackgroundImage = bmp
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ZuiXiaoHua_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZuiXiaoHua.MouseLeave
        Try
            Dim image1 As Image = Image.FromFile(Application.StartupPath & "/images/sys/zuixiao.png")
            Dim bmp As New Bitmap(image1)
            image1.Dispose()
            ZuiXiaoHua.BackgroundImage = bmp
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ZuiXiaoHua_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ZuiXiaoHua.MouseUp
    End Sub

    Private Sub ZuiXiaoHua_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ZuiXiaoHua.Paint
    End Sub

    ''' <summary>
    ''' Closes this window.
    ''' </summary>
    Private Sub GuanBi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GuanBi.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Same load, copy and dispose swap as the minimize button, using the close-button images.
    ''' </summary>
    Private Sub GuanBi_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles GuanBi.MouseHover
        Try
            Dim image1 As Image = Image.FromFile(Application.StartupPath & "/images/sys/guanbi_bg.png")
            Dim bmp As New Bitmap(image1)
            image1.Dispose()
            GuanBi.BackgroundImage = bmp
        Catch ex As Exception
        End Try
    End Sub
    Private Sub GuanBi_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GuanBi.MouseLeave
        Try
            Dim image1 As Image = Image.FromFile(Application.StartupPath & "/images/sys/guanbi.png")
            Dim bmp As New Bitmap(image1)
            image1.Dispose()
            GuanBi.BackgroundImage = bmp
        Catch ex As Exception
        End Try
    End Sub
    Dim oOriginalRegion As System.Drawing.Region = Nothing
    ''' <summary>
    ''' True between a left-button press and its release on the form; MouseMove moves the window
    ''' only while it is set.
    ''' </summary>
    Dim bFormDragging As Boolean = False
    ''' <summary>
    ''' Where the cursor was in the form's client area when dragging began.
    ''' </summary>
    Dim oPointClicked As System.Drawing.Point
    ''' <summary>
    ''' Chooses between the two image pairs for Pb in the Lb hover handlers.
    ''' </summary>
    Dim Pb_Boole As Boolean = False

    ' 按下左键开始拖动无边框窗体，记下按下的位置。由 New 中的 AddHandler 挂上。
    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            bFormDragging = True
            oPointClicked = New Point(e.X, e.Y)
        End If
    End Sub

    ''' <summary>
    ''' Places the form so the grabbed point stays under the cursor: clicked at (10,20) with the
    ''' cursor now at screen (500,300), the form moves to (490,280).
    ''' </summary>
    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If bFormDragging = True Then
            Dim oPointMoveTo As System.Drawing.Point

            oPointMoveTo = Me.PointToScreen(New Point(e.X, e.Y))

            oPointMoveTo.Offset(oPointClicked.X * -1, oPointClicked.Y * -1)
            Me.Location = oPointMoveTo
        End If
    End Sub

    Private Sub Form1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        ' Any button release ends the drag, not only the left one.
        bFormDragging = False
    End Sub
    ''' <summary>
    ''' Picture version of the settings launcher, with the same trial counting.
    ''' </summary>
    Private Sub Pa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pa.Click
        Form4.LTit.Text = "登录抽奖设置"
        Form4.Show()
        If ZhuCeBool = False Then
            JSQInt = JSQInt + 1
            If JSQInt >= 5 Then
                Panel2.Visible = True
                Button3.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Pa shows image a2 while hovered and a1 otherwise, using the same load, copy and dispose
    ''' swap.
    ''' </summary>
    Private Sub Pa_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pa.MouseHover
        Try
            Dim image1 As Image = Image.FromFile(Application.StartupPath & "/images/sys/a2.png")
            Dim bmp As New Bitmap(image1)
            image1.Dispose()
            Pa.BackgroundImage = bmp
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Pa_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pa.MouseLeave
        Try
            Dim image1 As Image = Image.FromFile(Application.StartupPath & "/images/sys/a1.png")
            Dim bmp As New Bitmap(image1)
            image1.Dispose()
            Pa.BackgroundImage = bmp
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Picture version of the Form3 launcher, with the same trial counting.
    ''' </summary>
    Private Sub Pb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pb.Click
        Form3.Show()
        If ZhuCeBool = False Then
            JSQInt = JSQInt + 1
            If JSQInt >= 5 Then
                Panel2.Visible = True
                Button3.Visible = False
            End If
        End If
    End Sub
    Private Sub Pb_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pb.MouseHover
        Try
            Dim image1 As Image = Image.FromFile(Application.StartupPath & "/images/sys/b2.png")
            Dim bmp As New Bitmap(image1)
            image1.Dispose()
            Pb.BackgroundImage = bmp
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Pb_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pb.MouseLeave
        Try
            Dim image1 As Image = Image.FromFile(Application.StartupPath & "/images/sys/b1.png")
            Dim bmp As New Bitmap(image1)
            image1.Dispose()
            Pb.BackgroundImage = bmp
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Picture version of the Form7 launcher, with the same trial counting.
    ''' </summary>
    Private Sub Pc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pc.Click
        Form7.Show()
        If ZhuCeBool = False Then
            JSQInt = JSQInt + 1
            If JSQInt >= 5 Then
                Panel2.Visible = True
                Button3.Visible = False
            End If
        End If
    End Sub
    Private Sub Pc_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pc.MouseHover
        Try
            Dim image1 As Image = Image.FromFile(Application.StartupPath & "/images/sys/c2.png")
            Dim bmp As New Bitmap(image1)
            image1.Dispose()
            Pc.BackgroundImage = bmp
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Pc_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pc.MouseLeave
        Try
            Dim image1 As Image = Image.FromFile(Application.StartupPath & "/images/sys/c1.png")
            Dim bmp As New Bitmap(image1)
            image1.Dispose()
            Pc.BackgroundImage = bmp
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Picture version of the data-viewing launcher, with the same trial counting.
    ''' </summary>
    Private Sub Pd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pd.Click
        Form4.LTit.Text = "登录查看抽奖数据"
        Form4.Show()
        If ZhuCeBool = False Then
            JSQInt = JSQInt + 1
            If JSQInt >= 5 Then
                Panel2.Visible = True
                Button3.Visible = False
            End If
        End If
    End Sub
    Private Sub Pd_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pd.MouseHover
        Try
            Dim image1 As Image = Image.FromFile(Application.StartupPath & "/images/sys/d2.png")
            Dim bmp As New Bitmap(image1)
            image1.Dispose()
            Pd.BackgroundImage = bmp
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Pd_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pd.MouseLeave
        Try
            Dim image1 As Image = Image.FromFile(Application.StartupPath & "/images/sys/d1.png")
            Dim bmp As New Bitmap(image1)
            image1.Dispose()
            Pd.BackgroundImage = bmp
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Opens the help page through DaKai.
    ''' </summary>
    Private Sub Label9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label9.Click
        DaKai("http://www.belmedex.example/help.htm")
    End Sub
    ''' <summary>
    ''' The labels La to Ld repeat the launches of the pictures Pa to Pd next to them.
    ''' </summary>
    Private Sub La_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles La.Click
        Form4.LTit.Text = "登录抽奖设置"
        Form4.Show()
        If ZhuCeBool = False Then
            JSQInt = JSQInt + 1
            If JSQInt >= 5 Then
                Panel2.Visible = True
                Button3.Visible = False
            End If
        End If
    End Sub
    Private Sub Lb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lb.Click
        Form3.Show()
        If ZhuCeBool = False Then
            JSQInt = JSQInt + 1
            If JSQInt >= 5 Then
                Panel2.Visible = True
                Button3.Visible = False
            End If
        End If
    End Sub
    Private Sub Lc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lc.Click
        Form7.Show()
        If ZhuCeBool = False Then
            JSQInt = JSQInt + 1
            If JSQInt >= 5 Then
                Panel2.Visible = True
                Button3.Visible = False
            End If
        End If
    End Sub
    Private Sub Ld_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ld.Click
        Form4.LTit.Text = "登录查看抽奖数据"
        Form4.Show()
        If ZhuCeBool = False Then
            JSQInt = JSQInt + 1
            If JSQInt >= 5 Then
                Panel2.Visible = True
                Button3.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Hovering a label highlights its picture, so the label and the picture react as one control.
    ''' </summary>
    Private Sub La_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles La.MouseHover
        Try
            Dim image1 As Image = Image.FromFile(Application.StartupPath & "/images/sys/a2.png")
            Dim bmp As New Bitmap(image1)
            image1.Dispose()
            Pa.BackgroundImage = bmp
        Catch ex As Exception
        End Try
    End Sub
    Private Sub La_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles La.MouseLeave
        Try
            Dim image1 As Image = Image.FromFile(Application.StartupPath & "/images/sys/a1.png")
            Dim bmp As New Bitmap(image1)
            image1.Dispose()
            Pa.BackgroundImage = bmp
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Lb_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lb.MouseHover
        Try
            ' When Pb_Boole is set, b4 is the hover image and b3 the normal one; otherwise b2 and
            ' b1.
            If Pb_Boole Then
                Try
                    Dim image1 As Image = Image.FromFile(Application.StartupPath & "/images/sys/b4.png")
                    Dim bmp As New Bitmap(image1)
                    image1.Dispose()
                    Pb.BackgroundImage = bmp
                Catch ex As Exception
                End Try
            Else
                Dim image1 As Image = Image.FromFile(Application.StartupPath & "/images/sys/b2.png")
                Dim bmp As New Bitmap(image1)
                image1.Dispose()
                Pb.BackgroundImage = bmp
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Lb_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lb.MouseLeave
        Try
            If Pb_Boole Then
                Try
                    ' The label text follows the same flag, switching between continue current
                    ' draw and start draw.
                    Lb.Text = "继续当前抽奖"
                    Dim image1 As Image = Image.FromFile(Application.StartupPath & "/images/sys/b3.png")
                    Dim bmp As New Bitmap(image1)
                    image1.Dispose()
                    Pb.BackgroundImage = bmp
                Catch ex As Exception
                End Try
            Else
                Lb.Text = "启动抽奖"
                Dim image1 As Image = Image.FromFile(Application.StartupPath & "/images/sys/b1.png")
                Dim bmp As New Bitmap(image1)
                image1.Dispose()
                Pb.BackgroundImage = bmp
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Lc drives Pc's images the same way La drives Pa's.
    ''' </summary>
    Private Sub Lc_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lc.MouseHover
        Try
            Dim image1 As Image = Image.FromFile(Application.StartupPath & "/images/sys/c2.png")
            Dim bmp As New Bitmap(image1)
            image1.Dispose()
            Pc.BackgroundImage = bmp
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Lc_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lc.MouseLeave
        Try
            Dim image1 As Image = Image.FromFile(Application.StartupPath & "/images/sys/c1.png")
            Dim bmp As New Bitmap(image1)
            image1.Dispose()
            Pc.BackgroundImage = bmp
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Ld drives Pd's images the same way.
    ''' </summary>
    Private Sub Ld_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ld.MouseHover
        Try
            Dim image1 As Image = Image.FromFile(Application.StartupPath & "/images/sys/d2.png")
            Dim bmp As New Bitmap(image1)
            image1.Dispose()
            Pd.BackgroundImage = bmp
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Ld_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ld.MouseLeave
        Try
            Dim image1 As Image = Image.FromFile(Application.StartupPath & "/images/sys/d1.png")
            Dim bmp As New Bitmap(image1)
            image1.Dispose()
            Pd.BackgroundImage = bmp
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Opens Form8 with no trial counting.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Form8.Show()
    End Sub
    ''' <summary>
    ''' Hides Panel2 and brings back Button3; JSQInt is left as it is, so the next counted launch
    ''' shows the panel again.
    ''' </summary>
    Private Sub Panel3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel3.Click
        Panel2.Visible = False
        Button3.Visible = True
    End Sub
    ''' <summary>
    ''' Runs once after an auto-start load: it opens Form3, ignores any error, then turns itself off
    ''' so Form3 is not reopened.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            Form3.Show()
        Catch ex As Exception
        End Try
        Timer1.Enabled = False
    End Sub
End Class
