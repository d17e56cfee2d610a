' Loads one settings row, the row in table qnbase whose Q0 is 3, and copies its columns into this
' form's controls. Flag columns set the Checked state of matching PT controls, and text columns
' fill the matching PT Text properties. Two columns name image files that are scaled onto Button15
' and Button16. Four columns hold comma-separated font descriptions that restyle PT16, PT21, PT26
' and PT36. The connection is opened and closed inside the one call, and only the first matching
' row is used.
Imports System.Data.Sql
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient
Imports System.Management
Imports System.Security.Permissions
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports Microsoft.Win32


Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads column Qn into control PTn. Each control keeps its current state when no row matches.
    ''' </summary>
    Public Sub ShowPrint()
        Dim Conn As New OleDbConnection    '数据库连接
        Conn.ConnectionString = DB_CnStr()
        Conn.Open()
        Dim mycommand As New OleDbCommand("select * from qnbase where Q0=3", Conn)
        Dim reader As OleDbDataReader = mycommand.ExecuteReader()
        ' Only the first row returned is used. If the query returns nothing, no control changes,
        ' but the reader and connection are still closed below.
        If reader.Read Then
            ' The mapping is inverted: "0" means checked. Any other value means unchecked,
            ' including DBNull, whose ToString gives an empty string. The same rule applies to
            ' every flag column below.
            If reader("Q1").ToString = "0" Then
                Me.PT1.Checked = True
            Else
                Me.PT1.Checked = False
            End If
            If reader("Q2").ToString = "0" Then
                Me.PT2.Checked = True
            Else
                Me.PT2.Checked = False
            End If
            If reader("Q8").ToString = "0" Then
                Me.PT8.Checked = True
            Else
                Me.PT8.Checked = False
            End If
            If reader("Q14").ToString = "0" Then
                Me.PT14.Checked = True
            Else
                Me.PT14.Checked = False
            End If
            If reader("Q19").ToString = "0" Then
                Me.PT19.Checked = True
            Else
                Me.PT19.Checked = False
            End If
            If reader("Q24").ToString = "0" Then
                Me.PT24.Checked = True
            Else
                Me.PT24.Checked = False
            End If
            If reader("Q29").ToString = "0" Then
                Me.PT29.Checked = True
            Else
                Me.PT29.Checked = False
            End If
            If reader("Q30").ToString = "0" Then
                Me.PT30.Checked = True
            Else
                Me.PT30.Checked = False
            End If
            If reader("Q31").ToString = "0" Then
                Me.PT31.Checked = True
            Else
                Me.PT31.Checked = False
            End If
            If reader("Q32").ToString = "0" Then
                Me.PT32.Checked = True
            Else
                Me.PT32.Checked = False
            End If
            If reader("Q33").ToString = "0" Then
                Me.PT33.Checked = True
            Else
                Me.PT33.Checked = False
            End If
            If reader("Q34").ToString = "0" Then
                Me.PT34.Checked = True
            Else
                Me.PT34.Checked = False
            End If
            If reader("Q35").ToString = "0" Then
                Me.PT35.Checked = True
            Else
                Me.PT35.Checked = False
            End If

            ' Q3 holds a file path relative to the application's startup folder. A null value
            ' skips the block and leaves Button15's current image in place.
            If IsDBNull(reader("Q3")) Then
            Else
                Try
                    ' The file is loaded, copied into a new Bitmap 2 pixels smaller than the
                    ' button in each dimension, and then disposed, so the bitmap no longer depends
                    ' on the loaded image. For example, an 80x60 button gets a 78x58 bitmap. Any
                    ' failure, such as a missing file or an unreadable format, is swallowed and
                    ' the old image stays.
                    Dim imgxx As Image = Image.FromFile(Application.StartupPath + "/" + reader("Q3").ToString)
                    Dim bmpx As Bitmap = New Bitmap(imgxx, Me.Button15.Width - 2, Me.Button15.Height - 2)
                    imgxx.Dispose()
                    Me.Button15.Image = bmpx
                Catch ex As Exception
                End Try
            End If
            ' Text columns are copied as strings, so a DBNull value clears the control to an empty
            ' string.
            Me.PT4.Text = reader("Q4").ToString
            Me.PT5.Text = reader("Q5").ToString
            Me.PT6.Text = reader("Q6").ToString
            Me.PT7.Text = reader("Q7").ToString

            ' Q9 feeds Button16 the same way Q3 feeds Button15, with the same null skip, 2-pixel
            ' shrink and silent failure.
            If IsDBNull(reader("Q9")) Then
            Else
                Try
                    Dim imgxx As Image = Image.FromFile(Application.StartupPath + "/" + reader("Q9").ToString)
                    Dim bmpx As Bitmap = New Bitmap(imgxx, Me.Button16.Width - 2, Me.Button16.Height - 2)
                    imgxx.Dispose()
                    Me.Button16.Image = bmpx
                Catch ex As Exception
                End Try
            End If
            Me.PT10.Text = reader("Q10").ToString
            Me.PT11.Text = reader("Q11").ToString
            Me.PT12.Text = reader("Q12").ToString
            Me.PT13.Text = reader("Q13").ToString

            Me.PT15.Text = reader("Q15").ToString


            Me.PT17.Text = reader("Q17").ToString
            Me.PT18.Text = reader("Q18").ToString

            Me.PT20.Text = reader("Q20").ToString


            Me.PT22.Text = reader("Q22").ToString
            Me.PT23.Text = reader("Q23").ToString


            Me.PT25.Text = reader("Q25").ToString


            Me.PT27.Text = reader("Q27").ToString
            Me.PT28.Text = reader("Q28").ToString


            Me.PT37.Text = reader("Q37").ToString
            Me.PT38.Text = reader("Q38").ToString

            ' Q39 follows the inverted flag rule: "0" gives checked, anything else unchecked.
            If reader("Q39").ToString = "0" Then
                Me.PT39.Checked = True
            Else
                Me.PT39.Checked = False
            End If
            Me.PT40.Text = reader("Q40").ToString
            Me.PT41.Text = reader("Q41").ToString
            Me.PT42.Text = reader("Q42").ToString
            Me.PT43.Text = reader("Q43").ToString
            Me.PT44.Text = reader("Q44").ToString


            ' Q16 is a font description for PT16. An empty value resets the control to black text
            ' and a fixed default face at 42 points, bold. That default passes 134 as the GDI
            ' character set and False for vertical.
            Try

                If reader("Q16").ToString = "" Then
                    Me.PT16.ForeColor = Color.Black
                    Me.PT16.Font = New Font("宋体", 42, FontStyle.Bold, GraphicsUnit.Point, CType(134, Byte), False)
                Else
                    ' A non-empty value must have at least ten comma-separated fields, in this
                    ' order: an HTML color, a family name, a size, a GraphicsUnit number, a GDI
                    ' charset byte, a vertical-font Boolean, and four 1/0 flags for bold, italic,
                    ' underline and strikeout. Fewer fields raise an index error, which the Catch
                    ' below swallows.
                    Dim zt As Object() = Split(reader("Q16"), ",")
                    Dim zs As String = zt(0)
                    Dim ztlx As String = zt(1)
                    Dim zh As String = zt(2)
                    Dim zws As String = zt(3)
                    Dim zb As String = zt(4)
                    Dim zn As String = zt(5)
                    Dim cz As String = zt(6)
                    Dim xb As String = zt(7)
                    Dim hx As String = zt(8)
                    Dim sc As String = zt(9)

                    ' The color is applied before the font is built. If a later step throws, for
                    ' example on an unknown family name, PT16 keeps the new color but its old
                    ' font.
                    Dim yzcs As Color = ColorTranslator.FromHtml(zs)
                    Me.PT16.ForeColor = yzcs
                    Dim zt1 As New System.Drawing.FontFamily(ztlx)
                    Dim style As System.Drawing.FontStyle = Drawing.FontStyle.Regular  '将字型的样式设置成正常
                    ' The string flag is compared with the number 1 through Visual Basic's
                    ' implicit conversion, so "1" matches. A non-numeric flag throws and abandons
                    ' this block.
                    If cz = 1 Then
                        style = style Or Drawing.FontStyle.Bold
                    End If
                    If xb = 1 Then
                        style = style Or Drawing.FontStyle.Italic
                    End If
                    If hx = 1 Then
                        style = style Or Drawing.FontStyle.Underline
                    End If
                    If sc = 1 Then
                        style = style Or Drawing.FontStyle.Strikeout
                    End If
                    ' The unit field is converted through its numeric enum value, so it must be a
                    ' number like 3 (Point) rather than a name.
                    Dim Fgs As System.Drawing.GraphicsUnit = zws
                    ' Worked example: "#FF0000,Arial,24,3,1,False,1,0,0,0" gives red, bold Arial
                    ' at 24 points, with unit 3, charset 1 and no vertical text. The size field
                    ' becomes a Single, the charset a Byte and the vertical field a Boolean.
                    Me.PT16.Font = New System.Drawing.Font(zt1, zh, style, Fgs, zb, zn)

                End If
            Catch ex As Exception


            End Try

            ' Q21 restyles PT21 with the same ten-field format and default. Each font block has
            ' its own Try, so a malformed value in one column does not stop the others from
            ' applying.
            Try
                If reader("Q21").ToString = "" Then
                    Me.PT21.ForeColor = Color.Black
                    Me.PT21.Font = New Font("宋体", 42, FontStyle.Bold, GraphicsUnit.Point, CType(134, Byte), False)
                Else
                    Dim zt As Object() = Split(reader("Q21"), ",")
                    Dim zs As String = zt(0)
                    Dim ztlx As String = zt(1)
                    Dim zh As String = zt(2)
                    Dim zws As String = zt(3)
                    Dim zb As String = zt(4)
                    Dim zn As String = zt(5)
                    Dim cz As String = zt(6)
                    Dim xb As String = zt(7)
                    Dim hx As String = zt(8)
                    Dim sc As String = zt(9)

                    Dim yzcs As Color = ColorTranslator.FromHtml(zs)
                    Me.PT21.ForeColor = yzcs
                    Dim zt1 As New System.Drawing.FontFamily(ztlx)
                    Dim style As System.Drawing.FontStyle = Drawing.FontStyle.Regular  '将字型的样式设置成正常
                    If cz = 1 Then
                        style = style Or Drawing.FontStyle.Bold
                    End If
                    If xb = 1 Then
                        style = style Or Drawing.FontStyle.Italic
                    End If
                    If hx = 1 Then
                        style = style Or Drawing.FontStyle.Underline
                    End If
                    If sc = 1 Then
                        style = style Or Drawing.FontStyle.Strikeout
                    End If
                    Dim Fgs As System.Drawing.GraphicsUnit = zws
                    Me.PT21.Font = New System.Drawing.Font(zt1, zh, style, Fgs, zb, zn)

                End If
            Catch ex As Exception

            End Try

            ' Q26 restyles PT26 by the same rules: empty gives the default bold face, otherwise
            ' ten fields are parsed.
            Try
                If reader("Q26").ToString = "" Then
                    Me.PT26.ForeColor = Color.Black
                    Me.PT26.Font = New Font("宋体", 42, FontStyle.Bold, GraphicsUnit.Point, CType(134, Byte), False)
                Else
                    Dim zt As Object() = Split(reader("Q26"), ",")
                    Dim zs As String = zt(0)
                    Dim ztlx As String = zt(1)
                    Dim zh As String = zt(2)
                    Dim zws As String = zt(3)
                    Dim zb As String = zt(4)
                    Dim zn As String = zt(5)
                    Dim cz As String = zt(6)
                    Dim xb As String = zt(7)
                    Dim hx As String = zt(8)
                    Dim sc As String = zt(9)

                    Dim yzcs As Color = ColorTranslator.FromHtml(zs)
                    Me.PT26.ForeColor = yzcs
                    Dim zt1 As New System.Drawing.FontFamily(ztlx)
                    Dim style As System.Drawing.FontStyle = Drawing.FontStyle.Regular  '将字型的样式设置成正常
                    If cz = 1 Then
                        style = style Or Drawing.FontStyle.Bold
                    End If
                    If xb = 1 Then
                        style = style Or Drawing.FontStyle.Italic
                    End If
                    If hx = 1 Then
                        style = style Or Drawing.FontStyle.Underline
                    End If
                    If sc = 1 Then
                        style = style Or Drawing.FontStyle.Strikeout
                    End If
                    Dim Fgs As System.Drawing.GraphicsUnit = zws
                    Me.PT26.Font = New System.Drawing.Font(zt1, zh, style, Fgs, zb, zn)

                End If
            Catch ex As Exception

            End Try

            ' Q36 restyles PT36, the last of the four font columns, using the identical format.
            Try

                If reader("Q36").ToString = "" Then
                    Me.PT36.ForeColor = Color.Black
                    Me.PT36.Font = New Font("宋体", 42, FontStyle.Bold, GraphicsUnit.Point, CType(134, Byte), False)
                Else
                    Dim zt As Object() = Split(reader("Q36"), ",")
                    Dim zs As String = zt(0)
                    Dim ztlx As String = zt(1)
                    Dim zh As String = zt(2)
                    Dim zws As String = zt(3)
                    Dim zb As String = zt(4)
                    Dim zn As String = zt(5)
                    Dim cz As String = zt(6)
                    Dim xb As String = zt(7)
                    Dim hx As String = zt(8)
                    Dim sc As String = zt(9)

                    Dim yzcs As Color = ColorTranslator.FromHtml(zs)
                    Me.PT36.ForeColor = yzcs
                    Dim zt1 As New System.Drawing.FontFamily(ztlx)
                    Dim style As System.Drawing.FontStyle = Drawing.FontStyle.Regular  '将字型的样式设置成正常
                    If cz = 1 Then
                        style = style Or Drawing.FontStyle.Bold
                    End If
                    If xb = 1 Then
                        style = style Or Drawing.FontStyle.Italic
                    End If
                    If hx = 1 Then
                        style = style Or Drawing.FontStyle.Underline
                    End If
                    If sc = 1 Then
                        style = style Or Drawing.FontStyle.Strikeout
                    End If
                    Dim Fgs As System.Drawing.GraphicsUnit = zws
                    Me.PT36.Font = New System.Drawing.Font(zt1, zh, style, Fgs, zb, zn)
                End If
            Catch ex As Exception

            End Try


        End If
        ' The reader is closed before the connection, because an open data reader keeps its
        ' connection busy.
        reader.Close()
        Conn.Close()
        Conn = Nothing
    End Sub

End Class
