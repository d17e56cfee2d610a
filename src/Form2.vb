' Holds the state of a Windows Forms window that draws and spins a wheel image. It keeps bitmaps
' and a GDI+ Graphics for rendering, and double-precision angle and speed values with integer turn
' counts. String fields describe the chosen prize and its sounds, and a SoundPlayer, a Region, a
' Boolean and a Point complete the state. The designer region declares check boxes, text boxes,
' buttons and labels WithEvents, plus a PowerPacks ShapeContainer holding a LineShape.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form2

    Inherits System.Windows.Forms.Form

    Dim bmp As Bitmap '定义一个新图与原始图片bmp相同

    Dim bmpsize As Single '原始图片与实际图片的大小比例，用来把转换成原始图片中的坐标。

    Dim gr As System.Drawing.Graphics '定义GDI+图像对象

    Dim pb As Point '定义一个新的坐标

    ''' <summary>
    ''' PointF keeps Single coordinates, unlike pb's integer Point, so fractional positions are not
    ''' rounded.
    ''' </summary>
    Dim po As PointF

    Dim Pzz As Image '定义应用于绘图时的转盘图片

    ''' <summary>
    ''' Typed as Bitmap rather than Image like Pzz, so Bitmap-only members such as GetPixel can be
    ''' called on it without a cast.
    ''' </summary>
    Dim PzzSave As Bitmap   '定义用于保存到文件的转盘图片

    Dim ZiTing As Integer

    Dim SJiaoDu As Double '幻灯片的速度
    Dim JJiaoDu As Double '角度增加速度
    Dim XJiaoDu As Double '转完角度后的减速度
    Dim QuanShu As Integer '要转动几圈

    Dim ZhuanShu As Integer

    Dim DanCiJiaoDu As Double

    Dim JiangPinStr As String
    Dim a() As Object

    Dim aStr As String
    ''' <summary>
    ''' With no As clause this field is Object under Option Strict Off, so it accepts any assigned
    ''' value and boxes value types.
    ''' </summary>
    Dim JiangXiangID
    Dim JiangName As String '奖名字
    Dim JiangJD As Double '奖角度
    Dim JiangMusic As String '奖乐
    Dim ChuJiangFangShi As String '出奖方式
    Dim GDMusic As String '滚动的乐响应


    Dim QiDongZhuangTai As Integer


    ''' <summary>
    ''' An Integer field starts at 0, which is neither of the two values noted here until code
    ''' assigns one.
    ''' </summary>
    Dim NeiDingKaiGuan As Integer '转盘可不可以移动开关。等于1可以移动，2不可以

    Dim KuaiJieJianBoolean As Boolean

    Dim LianXi As String

    ''' <summary>
    ''' A Const with no As clause takes its type from the literal, so this is the Integer 2560.
    ''' </summary>
    Const Int_SmallSize = 2560

    ''' <summary>
    ''' A Boolean field starts False, so a False value here marks that the first activation has not
    ''' yet been handled.
    ''' </summary>
    Dim isLoaded As Boolean  '第一次窗体激活
    ''' <summary>
    ''' Also an Integer constant, 500, typed from its literal.
    ''' </summary>
    Const Int_SmallSize1 = 500
    Dim ShowJXGLbool As Boolean
    ''' <summary>
    ''' Nothing until an instance is assigned; System.Media.SoundPlayer plays only WAV audio.
    ''' </summary>
    Dim SoundPlayer As System.Media.SoundPlayer
    Dim oOriginalRegion As Region
    Dim bFormDragging As Boolean
    ''' <summary>
    ''' Point is a structure, so before any assignment this holds X = 0, Y = 0 rather than Nothing.
    ''' </summary>
    Dim oPointClicked As Point
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' 必需的 Windows Form 设计器变量。
    ''' </summary>
    ''' <remarks>
    ''' 可以使用 Windows Form 设计器修改此过程。
    ''' 不要使用代码编辑器修改它。
    ''' </remarks>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Declaring controls WithEvents lets Handles clauses bind to them, and assigning a different
    ''' control to a field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents PT24 As System.Windows.Forms.CheckBox
    Friend WithEvents PT37 As System.Windows.Forms.TextBox
    Friend WithEvents PT19 As System.Windows.Forms.CheckBox
    Friend WithEvents PT14 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PT8 As System.Windows.Forms.CheckBox
    Friend WithEvents PT38 As System.Windows.Forms.TextBox
    Friend WithEvents PT35 As System.Windows.Forms.CheckBox
    Friend WithEvents PT2 As System.Windows.Forms.CheckBox
    Friend WithEvents PT34 As System.Windows.Forms.CheckBox
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents PT33 As System.Windows.Forms.CheckBox
    Friend WithEvents PT27 As System.Windows.Forms.TextBox
    Friend WithEvents PT32 As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PT31 As System.Windows.Forms.CheckBox
    Friend WithEvents PT28 As System.Windows.Forms.TextBox
    Friend WithEvents PT30 As System.Windows.Forms.CheckBox
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents PT29 As System.Windows.Forms.CheckBox
    Friend WithEvents PT22 As System.Windows.Forms.TextBox
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents PT23 As System.Windows.Forms.TextBox
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents PT17 As System.Windows.Forms.TextBox
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents PT18 As System.Windows.Forms.TextBox
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents PT10 As System.Windows.Forms.TextBox
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents PT11 As System.Windows.Forms.TextBox
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents PT12 As System.Windows.Forms.TextBox
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents PT13 As System.Windows.Forms.TextBox
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents PT4 As System.Windows.Forms.TextBox
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents PT5 As System.Windows.Forms.TextBox
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents PT6 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PT7 As System.Windows.Forms.TextBox
    Friend WithEvents PT25 As System.Windows.Forms.TextBox
    Friend WithEvents PT26 As System.Windows.Forms.Button
    Friend WithEvents PT15 As System.Windows.Forms.TextBox
    Friend WithEvents PT16 As System.Windows.Forms.Button
    Friend WithEvents PT20 As System.Windows.Forms.TextBox
    Friend WithEvents PT21 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents PT1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' LineShape1 draws on the form only through a PowerPacks ShapeContainer like this one.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape

#End Region

End Class
