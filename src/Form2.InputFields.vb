' Loads the saved settings of five numbered entries from the shuru table of an OLE DB database
' into the form's controls. A single reader pass walks the rows in ascending Q9 order. Each row's
' Q0 value, from 1 to 5, picks the control group SR1 to SR5 that receives it, and rows with any
' other Q0 are read but change nothing. Within a group, plain columns fill Text properties and a
' check box, while Q2 and Q3 each hold a comma-separated style string that is parsed into a fore
' color and a Font for the d and e controls. When two rows share a Q0, the later row, which has
' the higher Q9, overwrites the earlier one.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

#Region "菜单一下的代码："

#Region "输入："

    ''' <summary>
    ''' Writes control properties directly, so it belongs on the form's UI thread. It opens its own
    ''' connection, reads the table once, and closes the reader and then the connection at the end.
    ''' </summary>
    Sub shuru()
        Dim conn1 As New OleDb.OleDbConnection
        ' Holds the split fields of whichever style string is being parsed. All ten style blocks
        ' reuse it, and each block reassigns it by Split before reading any element.
        Dim arr() As Object
        ' The connection has to be open before ExecuteReader runs. It stays tied to this reader
        ' until the reader is closed after the loop.
        conn1.ConnectionString = DB_CnStr()
        conn1.Open()
        ' Ordering by Q9 ascending decides which row wins when several rows carry the same Q0.
        ' Each later row rewrites the same controls, so the values from the highest Q9 are the
        ' ones left on screen.
        Dim comm14 As New OleDb.OleDbCommand("select * from shuru order by Q9 asc", conn1)
        Dim reader14 As OleDb.OleDbDataReader
        reader14 = comm14.ExecuteReader()
        ' Scratch strings shared by every style block. C is the color, D the font family name, E
        ' the size, F the unit, G the character-set byte and H the vertical-font flag. I, J, K and
        ' L are the bold, italic, underline and strikeout flags.
        Dim C, D, E, F, G, H, I, J, K, L As String
        ' Each row is routed only by Q0. Only the values 1 to 5 match a branch, so any other value
        ' skips the whole row.
        Do While reader14.Read()
            ' Group 1 maps Q1 to SR1a, the Q2 and Q3 style strings to SR1d and SR1e, Q4 to Q7 and
            ' Q12 to SR1f to SR1j, Q9 to SR1b, Q8 to SR1c and Q11 to the SR1 check box.
            If reader14("Q0") = 1 Then
                ' A NULL Q1 clears the field rather than keeping text from an earlier load or an
                ' earlier row with the same Q0.
                If IsDBNull(reader14("Q1")) Then
                    SR1a.Text = ""
                Else : SR1a.Text = reader14("Q1")
                End If
                ' The whole style parse sits in a Try with an empty Catch. A malformed string
                ' stops at the failing step without reporting anything, and the load carries on
                ' with the next column instead of aborting the loop.
                Try
                    ' DBNull must be tested before the comparison with an empty string below. Both
                    ' NULL and empty reset the control to black, 20-point 宋体 regular, with 134
                    ' passed as the character-set byte and vertical layout off.
                    If IsDBNull(reader14("Q2")) Then
                        SR1d.ForeColor = Color.Black
                        SR1d.Font = New Font("宋体", 20, FontStyle.Regular, GraphicsUnit.Point, 134, False)
                    Else
                        If reader14("Q2") = "" Then
                            SR1d.ForeColor = Color.Black
                            SR1d.Font = New Font("宋体", 20, FontStyle.Regular, GraphicsUnit.Point, 134, False)
                        Else
                            ' The string needs at least ten comma-separated fields, and extra
                            ' fields are ignored. With fewer, the indexing below throws before any
                            ' property changes, so the control keeps its old color and font.
                            ' Example: #FF0000,Arial,12,3,134,False,1,0,0,0 gives red, Arial, size
                            ' 12, unit 3 (Point), byte 134, not vertical, bold only.
                            arr = Split("" & reader14("Q2") & "", ",")
                            C = arr(0)
                            D = arr(1)
                            E = arr(2)
                            F = arr(3)
                            G = arr(4)
                            H = arr(5)
                            I = arr(6)
                            J = arr(7)
                            K = arr(8)
                            L = arr(9)
                            ' FromHtml takes forms such as #RRGGBB or a known color name. The
                            ' color is assigned before the font is built, so if a later field
                            ' throws, SR1d keeps the new color together with its previous font.
                            Dim c1 As Color = System.Drawing.ColorTranslator.FromHtml(C)
                            SR1d.ForeColor = c1
                            ' Constructing a FontFamily from a name that is not installed throws,
                            ' and that exception ends in the empty Catch.
                            Dim family As FontFamily = New FontFamily(D)
                            Dim style As FontStyle = FontStyle.Regular
                            ' Each flag string is compared numerically with 1, so only a value
                            ' equal to 1 turns its style bit on, and 0 or any other number leaves
                            ' it off. The bits combine with Or: I=1 and K=1 give Bold Or
                            ' Underline.
                            If I = 1 Then
                                style = style Or FontStyle.Bold
                            End If
                            If J = 1 Then
                                style = style Or FontStyle.Italic
                            End If
                            If K = 1 Then
                                style = style Or FontStyle.Underline
                            End If
                            If L = 1 Then
                                style = style Or FontStyle.Strikeout
                            End If
                            ' E is converted with the current culture's number format. A size of
                            ' zero or less makes the Font constructor throw, which leaves the
                            ' color set and the font unchanged.
                            Dim fontSize As Single = CSng(E)
                            ' F must be the numeric value of a GraphicsUnit member, for example 3
                            ' for Point or 2 for Pixel. The conversion goes through an integer, so
                            ' a member name written as text does not convert.
                            Dim unit As GraphicsUnit = CType(F, GraphicsUnit)
                            ' G converts implicitly to Byte. A value outside 0 to 255 raises an
                            ' overflow, which the Catch swallows.
                            Dim fontByte As Byte = G
                            ' H is converted the way CBool converts text. It accepts True or
                            ' False, or a number where zero means False.
                            Dim fontFlag As Boolean = CType(H, Boolean)
                            ' A new Font object replaces the control's font on each load. Text for
                            ' SR1d is not set here; only its color and font come from the table.
                            SR1d.Font = New Font(family, fontSize, style, unit, fontByte, fontFlag)
                        End If
                    End If
                Catch ex As Exception
                End Try
                '结果2
                Try
                    ' Q3 uses the same ten-field layout as Q2 and is applied the same way to SR1e.
                    ' Because it has its own Try, a bad Q2 string does not stop Q3 from being
                    ' applied.
                    If IsDBNull(reader14("Q3")) Then
                        SR1e.ForeColor = Color.Black
                        SR1e.Font = New Font("宋体", 20, FontStyle.Regular, GraphicsUnit.Point, 134, False)
                    Else
                        If reader14("Q3") = "" Then
                            SR1e.ForeColor = Color.Black
                            SR1e.Font = New Font("宋体", 20, FontStyle.Regular, GraphicsUnit.Point, 134, False)
                        Else
                            ' This Split replaces the array left over from Q2. All ten scratch
                            ' strings are then reassigned, so no field from the previous string
                            ' leaks into this one.
                            arr = Split("" & reader14("Q3") & "", ",")
                            C = arr(0)
                            D = arr(1)
                            E = arr(2)
                            F = arr(3)
                            G = arr(4)
                            H = arr(5)
                            I = arr(6)
                            J = arr(7)
                            K = arr(8)
                            L = arr(9)
                            Dim c1 As Color = System.Drawing.ColorTranslator.FromHtml(C)
                            SR1e.ForeColor = c1
                            Dim family As FontFamily = New FontFamily(D)
                            Dim style As FontStyle = FontStyle.Regular
                            If I = 1 Then
                                style = style Or FontStyle.Bold
                            End If
                            If J = 1 Then
                                style = style Or FontStyle.Italic
                            End If
                            If K = 1 Then
                                style = style Or FontStyle.Underline
                            End If
                            If L = 1 Then
                                style = style Or FontStyle.Strikeout
                            End If
                            Dim fontSize As Single = CSng(E)
                            Dim unit As GraphicsUnit = CType(F, GraphicsUnit)
                            Dim fontByte As Byte = G
                            Dim fontFlag As Boolean = CType(H, Boolean)
                            SR1e.Font = New Font(family, fontSize, style, unit, fontByte, fontFlag)
                        End If
                    End If
                Catch ex As Exception
                End Try
                '结果3
                If IsDBNull(reader14("Q4")) Then
                    ' Q4, Q5, Q6, Q7 and Q12 fill SR1f to SR1j as plain text, each cleared to an
                    ' empty string when NULL. SR1j is fed by Q12, not by Q8.
                    SR1f.Text = ""
                Else : SR1f.Text = reader14("Q4")
                End If
                '结果4
                If IsDBNull(reader14("Q5")) Then
                    SR1g.Text = ""
                Else : SR1g.Text = reader14("Q5")
                End If
                '结果5
                If IsDBNull(reader14("Q6")) Then
                    SR1h.Text = ""
                Else : SR1h.Text = reader14("Q6")
                End If
                '结果6
                If IsDBNull(reader14("Q7")) Then
                    SR1i.Text = ""
                Else : SR1i.Text = reader14("Q7")
                End If
                '结果7
                If IsDBNull(reader14("Q12")) Then
                    SR1j.Text = ""
                Else : SR1j.Text = reader14("Q12")
                End If
                '概率
                If IsDBNull(reader14("Q9")) Then
                    ' Assigning the number 0 to Text shows "0", so a NULL Q9 never leaves this
                    ' field blank.
                    SR1b.Text = 0
                Else : SR1b.Text = reader14("Q9")
                End If
                '中奖
                If IsDBNull(reader14("Q8")) Then
                    ' Q8 follows the same rule as Q9, so a NULL Q8 sets SR1c to "0".
                    SR1c.Text = 0
                Else : SR1c.Text = reader14("Q8")
                End If
                '排除
                If IsDBNull(reader14("Q11")) Then
                    ' The check box runs inverted to Q11. It is ticked only when Q11 equals "0",
                    ' and NULL or any other value leaves it unticked.
                    SR1.Checked = False
                Else
                    If reader14("Q11") = "0" Then
                        SR1.Checked = True
                    Else
                        SR1.Checked = False
                    End If
                End If
            ElseIf reader14("Q0") = 2 Then
                If IsDBNull(reader14("Q1")) Then
                    SR2a.Text = ""
                Else : SR2a.Text = reader14("Q1")
                End If
                '结果1
                Try
                    ' An unreadable Q2 here affects only SR2d. SR2a is already set above, and the
                    ' remaining columns are still read after the Catch.
                    If IsDBNull(reader14("Q2")) Then
                        SR2d.ForeColor = Color.Black
                        SR2d.Font = New Font("宋体", 20, FontStyle.Regular, GraphicsUnit.Point, 134, False)
                    Else
                        If reader14("Q2") = "" Then
                            SR2d.ForeColor = Color.Black
                            SR2d.Font = New Font("宋体", 20, FontStyle.Regular, GraphicsUnit.Point, 134, False)
                        Else
                            ' Split keeps spaces, so in a string like "#00FF00, Arial,..." each
                            ' field after a comma carries its leading space into the conversion
                            ' that reads it.
                            arr = Split("" & reader14("Q2") & "", ",")
                            C = arr(0)
                            D = arr(1)
                            E = arr(2)
                            F = arr(3)
                            G = arr(4)
                            H = arr(5)
                            I = arr(6)
                            J = arr(7)
                            K = arr(8)
                            L = arr(9)
                            Dim c1 As Color = System.Drawing.ColorTranslator.FromHtml(C)
                            SR2d.ForeColor = c1
                            Dim family As FontFamily = New FontFamily(D)
                            Dim style As FontStyle = FontStyle.Regular
                            If I = 1 Then
                                style = style Or FontStyle.Bold
                            End If
                            If J = 1 Then
                                style = style Or FontStyle.Italic
                            End If
                            If K = 1 Then
                                style = style Or FontStyle.Underline
                            End If
                            If L = 1 Then
                                style = style Or FontStyle.Strikeout
                            End If
                            ' The converted size and unit are handed to the Font together, so 12
                            ' with unit 3 means 12 points, while 12 with unit 2 means 12 pixels.
                            Dim fontSize As Single = CSng(E)
                            Dim unit As GraphicsUnit = CType(F, GraphicsUnit)
                            Dim fontByte As Byte = G
                            Dim fontFlag As Boolean = CType(H, Boolean)
                            SR2d.Font = New Font(family, fontSize, style, unit, fontByte, fontFlag)
                        End If
                    End If
                Catch ex As Exception
                End Try
                '结果2
                Try
                    ' Q3 for SR2e follows the Q2 rules. A NULL or empty value resets the color and
                    ' font to the same black 宋体 default.
                    If IsDBNull(reader14("Q3")) Then
                        SR2e.ForeColor = Color.Black
                        SR2e.Font = New Font("宋体", 20, FontStyle.Regular, GraphicsUnit.Point, 134, False)
                    Else
                        If reader14("Q3") = "" Then
                            SR2e.ForeColor = Color.Black
                            SR2e.Font = New Font("宋体", 20, FontStyle.Regular, GraphicsUnit.Point, 134, False)
                        Else
                            arr = Split("" & reader14("Q3") & "", ",")
                            C = arr(0)
                            D = arr(1)
                            E = arr(2)
                            F = arr(3)
                            G = arr(4)
                            H = arr(5)
                            I = arr(6)
                            J = arr(7)
                            K = arr(8)
                            L = arr(9)
                            Dim c1 As Color = System.Drawing.ColorTranslator.FromHtml(C)
                            SR2e.ForeColor = c1
                            Dim family As FontFamily = New FontFamily(D)
                            Dim style As FontStyle = FontStyle.Regular
                            If I = 1 Then
                                style = style Or FontStyle.Bold
                            End If
                            If J = 1 Then
                                style = style Or FontStyle.Italic
                            End If
                            If K = 1 Then
                                style = style Or FontStyle.Underline
                            End If
                            If L = 1 Then
                                style = style Or FontStyle.Strikeout
                            End If
                            Dim fontSize As Single = CSng(E)
                            Dim unit As GraphicsUnit = CType(F, GraphicsUnit)
                            Dim fontByte As Byte = G
                            Dim fontFlag As Boolean = CType(H, Boolean)
                            SR2e.Font = New Font(family, fontSize, style, unit, fontByte, fontFlag)
                        End If
                    End If
                Catch ex As Exception
                End Try
                '结果3
                If IsDBNull(reader14("Q4")) Then
                    ' The group 2 text columns are copied as they are, with no trimming or length
                    ' checks.
                    SR2f.Text = ""
                Else : SR2f.Text = reader14("Q4")
                End If
                '结果4
                If IsDBNull(reader14("Q5")) Then
                    SR2g.Text = ""
                Else : SR2g.Text = reader14("Q5")
                End If
                '结果5
                If IsDBNull(reader14("Q6")) Then
                    SR2h.Text = ""
                Else : SR2h.Text = reader14("Q6")
                End If
                '结果6
                If IsDBNull(reader14("Q7")) Then
                    SR2i.Text = ""
                Else : SR2i.Text = reader14("Q7")
                End If
                '结果7
                If IsDBNull(reader14("Q12")) Then
                    SR2j.Text = ""
                Else : SR2j.Text = reader14("Q12")
                End If
                '概率
                If IsDBNull(reader14("Q9")) Then
                    ' As in group 1, a NULL Q9 puts "0" in SR2b rather than an empty string.
                    SR2b.Text = 0
                Else : SR2b.Text = reader14("Q9")
                End If
                '中奖
                If IsDBNull(reader14("Q8")) Then
                    SR2c.Text = 0
                Else : SR2c.Text = reader14("Q8")
                End If
                '排除
                If IsDBNull(reader14("Q11")) Then
                    SR2.Checked = False
                Else
                    ' Q11 is compared with "0". A numeric column value of 0 also matches, because
                    ' the comparison converts the text to a number.
                    If reader14("Q11") = "0" Then
                        SR2.Checked = True
                    Else
                        SR2.Checked = False
                    End If
                End If
            ElseIf reader14("Q0") = 3 Then
                If IsDBNull(reader14("Q1")) Then
                    SR3a.Text = ""
                Else : SR3a.Text = reader14("Q1")
                End If
                '结果1
                Try
                    If IsDBNull(reader14("Q2")) Then
                        SR3d.ForeColor = Color.Black
                        SR3d.Font = New Font("宋体", 20, FontStyle.Regular, GraphicsUnit.Point, 134, False)
                    Else
                        If reader14("Q2") = "" Then
                            SR3d.ForeColor = Color.Black
                            SR3d.Font = New Font("宋体", 20, FontStyle.Regular, GraphicsUnit.Point, 134, False)
                        Else
                            ' With Q2 set to #0000FF,Arial,14,2,1,False,0,1,0,0, the control gets
                            ' blue Arial at size 14 in pixels, italic only, with character-set
                            ' byte 1.
                            arr = Split("" & reader14("Q2") & "", ",")
                            C = arr(0)
                            D = arr(1)
                            E = arr(2)
                            F = arr(3)
                            G = arr(4)
                            H = arr(5)
                            I = arr(6)
                            J = arr(7)
                            K = arr(8)
                            L = arr(9)
                            Dim c1 As Color = System.Drawing.ColorTranslator.FromHtml(C)
                            SR3d.ForeColor = c1
                            Dim family As FontFamily = New FontFamily(D)
                            Dim style As FontStyle = FontStyle.Regular
                            If I = 1 Then
                                style = style Or FontStyle.Bold
                            End If
                            If J = 1 Then
                                style = style Or FontStyle.Italic
                            End If
                            If K = 1 Then
                                style = style Or FontStyle.Underline
                            End If
                            If L = 1 Then
                                style = style Or FontStyle.Strikeout
                            End If
                            ' CSng accepts a decimal size, so a value such as 10.5 gives a
                            ' fractional font size in the unit given by F.
                            Dim fontSize As Single = CSng(E)
                            Dim unit As GraphicsUnit = CType(F, GraphicsUnit)
                            Dim fontByte As Byte = G
                            Dim fontFlag As Boolean = CType(H, Boolean)
                            SR3d.Font = New Font(family, fontSize, style, unit, fontByte, fontFlag)
                        End If
                    End If
                Catch ex As Exception
                End Try
                '结果2
                Try
                    If IsDBNull(reader14("Q3")) Then
                        SR3e.ForeColor = Color.Black
                        SR3e.Font = New Font("宋体", 20, FontStyle.Regular, GraphicsUnit.Point, 134, False)
                    Else
                        If reader14("Q3") = "" Then
                            SR3e.ForeColor = Color.Black
                            SR3e.Font = New Font("宋体", 20, FontStyle.Regular, GraphicsUnit.Point, 134, False)
                        Else
                            ' The SR3e style comes from Q3 and is independent of the SR3d result
                            ' above.
                            arr = Split("" & reader14("Q3") & "", ",")
                            C = arr(0)
                            D = arr(1)
                            E = arr(2)
                            F = arr(3)
                            G = arr(4)
                            H = arr(5)
                            I = arr(6)
                            J = arr(7)
                            K = arr(8)
                            L = arr(9)
                            Dim c1 As Color = System.Drawing.ColorTranslator.FromHtml(C)
                            SR3e.ForeColor = c1
                            Dim family As FontFamily = New FontFamily(D)
                            Dim style As FontStyle = FontStyle.Regular
                            If I = 1 Then
                                style = style Or FontStyle.Bold
                            End If
                            If J = 1 Then
                                style = style Or FontStyle.Italic
                            End If
                            If K = 1 Then
                                style = style Or FontStyle.Underline
                            End If
                            If L = 1 Then
                                style = style Or FontStyle.Strikeout
                            End If
                            Dim fontSize As Single = CSng(E)
                            Dim unit As GraphicsUnit = CType(F, GraphicsUnit)
                            Dim fontByte As Byte = G
                            Dim fontFlag As Boolean = CType(H, Boolean)
                            SR3e.Font = New Font(family, fontSize, style, unit, fontByte, fontFlag)
                        End If
                    End If
                Catch ex As Exception
                End Try
                '结果3
                If IsDBNull(reader14("Q4")) Then
                    SR3f.Text = ""
                Else : SR3f.Text = reader14("Q4")
                End If
                '结果4
                If IsDBNull(reader14("Q5")) Then
                    SR3g.Text = ""
                Else : SR3g.Text = reader14("Q5")
                End If
                '结果5
                If IsDBNull(reader14("Q6")) Then
                    SR3h.Text = ""
                Else : SR3h.Text = reader14("Q6")
                End If
                '结果6
                If IsDBNull(reader14("Q7")) Then
                    SR3i.Text = ""
                Else : SR3i.Text = reader14("Q7")
                End If
                '结果7
                If IsDBNull(reader14("Q12")) Then
                    SR3j.Text = ""
                Else : SR3j.Text = reader14("Q12")
                End If
                '概率
                If IsDBNull(reader14("Q9")) Then
                    ' SR3b receives Q9, the same column that sets the row order. Within group 3,
                    ' it therefore shows the largest Q9 among rows whose Q0 is 3.
                    SR3b.Text = 0
                Else : SR3b.Text = reader14("Q9")
                End If
                '中奖
                If IsDBNull(reader14("Q8")) Then
                    SR3c.Text = 0
                Else : SR3c.Text = reader14("Q8")
                End If
                '排除
                If IsDBNull(reader14("Q11")) Then
                    SR3.Checked = False
                Else
                    ' Only the exact value "0" ticks SR3. A NULL falls to the branch above and
                    ' unticks the box.
                    If reader14("Q11") = "0" Then
                        SR3.Checked = True
                    Else
                        SR3.Checked = False
                    End If
                End If
            ElseIf reader14("Q0") = 4 Then
                If IsDBNull(reader14("Q1")) Then
                    SR4a.Text = ""
                Else : SR4a.Text = reader14("Q1")
                End If
                '结果1
                Try
                    If IsDBNull(reader14("Q2")) Then
                        SR4d.ForeColor = Color.Black
                        SR4d.Font = New Font("宋体", 20, FontStyle.Regular, GraphicsUnit.Point, 134, False)
                    Else
                        If reader14("Q2") = "" Then
                            SR4d.ForeColor = Color.Black
                            SR4d.Font = New Font("宋体", 20, FontStyle.Regular, GraphicsUnit.Point, 134, False)
                        Else
                            ' A string with exactly nine fields makes arr(9) throw. At that point
                            ' C to K already hold the new values, but none has been applied, so
                            ' SR4d keeps its current look.
                            arr = Split("" & reader14("Q2") & "", ",")
                            C = arr(0)
                            D = arr(1)
                            E = arr(2)
                            F = arr(3)
                            G = arr(4)
                            H = arr(5)
                            I = arr(6)
                            J = arr(7)
                            K = arr(8)
                            L = arr(9)
                            Dim c1 As Color = System.Drawing.ColorTranslator.FromHtml(C)
                            SR4d.ForeColor = c1
                            Dim family As FontFamily = New FontFamily(D)
                            Dim style As FontStyle = FontStyle.Regular
                            If I = 1 Then
                                style = style Or FontStyle.Bold
                            End If
                            If J = 1 Then
                                style = style Or FontStyle.Italic
                            End If
                            If K = 1 Then
                                style = style Or FontStyle.Underline
                            End If
                            If L = 1 Then
                                style = style Or FontStyle.Strikeout
                            End If
                            ' Each block builds its size, unit, byte and flag from its own row, so
                            ' one group's font settings never carry into another group.
                            Dim fontSize As Single = CSng(E)
                            Dim unit As GraphicsUnit = CType(F, GraphicsUnit)
                            Dim fontByte As Byte = G
                            Dim fontFlag As Boolean = CType(H, Boolean)
                            SR4d.Font = New Font(family, fontSize, style, unit, fontByte, fontFlag)
                        End If
                    End If
                Catch ex As Exception
                End Try
                '结果2
                Try
                    If IsDBNull(reader14("Q3")) Then
                        SR4e.ForeColor = Color.Black
                        SR4e.Font = New Font("宋体", 20, FontStyle.Regular, GraphicsUnit.Point, 134, False)
                    Else
                        If reader14("Q3") = "" Then
                            SR4e.ForeColor = Color.Black
                            SR4e.Font = New Font("宋体", 20, FontStyle.Regular, GraphicsUnit.Point, 134, False)
                        Else
                            arr = Split("" & reader14("Q3") & "", ",")
                            C = arr(0)
                            D = arr(1)
                            E = arr(2)
                            F = arr(3)
                            G = arr(4)
                            H = arr(5)
                            I = arr(6)
                            J = arr(7)
                            K = arr(8)
                            L = arr(9)
                            Dim c1 As Color = System.Drawing.ColorTranslator.FromHtml(C)
                            SR4e.ForeColor = c1
                            Dim family As FontFamily = New FontFamily(D)
                            Dim style As FontStyle = FontStyle.Regular
                            If I = 1 Then
                                style = style Or FontStyle.Bold
                            End If
                            If J = 1 Then
                                style = style Or FontStyle.Italic
                            End If
                            If K = 1 Then
                                style = style Or FontStyle.Underline
                            End If
                            If L = 1 Then
                                style = style Or FontStyle.Strikeout
                            End If
                            Dim fontSize As Single = CSng(E)
                            Dim unit As GraphicsUnit = CType(F, GraphicsUnit)
                            Dim fontByte As Byte = G
                            Dim fontFlag As Boolean = CType(H, Boolean)
                            SR4e.Font = New Font(family, fontSize, style, unit, fontByte, fontFlag)
                        End If
                    End If
                Catch ex As Exception
                End Try
                '结果3
                If IsDBNull(reader14("Q4")) Then
                    ' The group 4 plain-text columns are filled after both style blocks, whether
                    ' or not those blocks threw.
                    SR4f.Text = ""
                Else : SR4f.Text = reader14("Q4")
                End If
                '结果4
                If IsDBNull(reader14("Q5")) Then
                    SR4g.Text = ""
                Else : SR4g.Text = reader14("Q5")
                End If
                '结果5
                If IsDBNull(reader14("Q6")) Then
                    SR4h.Text = ""
                Else : SR4h.Text = reader14("Q6")
                End If
                '结果6
                If IsDBNull(reader14("Q7")) Then
                    SR4i.Text = ""
                Else : SR4i.Text = reader14("Q7")
                End If
                '结果7
                If IsDBNull(reader14("Q12")) Then
                    SR4j.Text = ""
                Else : SR4j.Text = reader14("Q12")
                End If
                '概率
                If IsDBNull(reader14("Q9")) Then
                    SR4b.Text = 0
                Else : SR4b.Text = reader14("Q9")
                End If
                '中奖
                If IsDBNull(reader14("Q8")) Then
                    SR4c.Text = 0
                Else : SR4c.Text = reader14("Q8")
                End If
                '排除
                If IsDBNull(reader14("Q11")) Then
                    SR4.Checked = False
                Else
                    ' A Q11 of "1", "" or any other text leaves SR4 unticked.
                    If reader14("Q11") = "0" Then
                        SR4.Checked = True
                    Else
                        SR4.Checked = False
                    End If
                End If
            ElseIf reader14("Q0") = 5 Then
                If IsDBNull(reader14("Q1")) Then
                    SR5a.Text = ""
                Else : SR5a.Text = reader14("Q1")
                End If
                '结果1
                Try
                    If IsDBNull(reader14("Q2")) Then
                        SR5d.ForeColor = Color.Black
                        SR5d.Font = New Font("宋体", 20, FontStyle.Regular, GraphicsUnit.Point, 134, False)
                    Else
                        If reader14("Q2") = "" Then
                            SR5d.ForeColor = Color.Black
                            SR5d.Font = New Font("宋体", 20, FontStyle.Regular, GraphicsUnit.Point, 134, False)
                        Else
                            ' The SR5d style parse follows the same ten-field rules as the groups
                            ' above. A failure here is caught and does not affect SR5e.
                            arr = Split("" & reader14("Q2") & "", ",")
                            C = arr(0)
                            D = arr(1)
                            E = arr(2)
                            F = arr(3)
                            G = arr(4)
                            H = arr(5)
                            I = arr(6)
                            J = arr(7)
                            K = arr(8)
                            L = arr(9)
                            Dim c1 As Color = System.Drawing.ColorTranslator.FromHtml(C)
                            SR5d.ForeColor = c1
                            Dim family As FontFamily = New FontFamily(D)
                            Dim style As FontStyle = FontStyle.Regular
                            If I = 1 Then
                                style = style Or FontStyle.Bold
                            End If
                            If J = 1 Then
                                style = style Or FontStyle.Italic
                            End If
                            If K = 1 Then
                                style = style Or FontStyle.Underline
                            End If
                            If L = 1 Then
                                style = style Or FontStyle.Strikeout
                            End If
                            Dim fontSize As Single = CSng(E)
                            Dim unit As GraphicsUnit = CType(F, GraphicsUnit)
                            Dim fontByte As Byte = G
                            Dim fontFlag As Boolean = CType(H, Boolean)
                            SR5d.Font = New Font(family, fontSize, style, unit, fontByte, fontFlag)
                        End If
                    End If
                Catch ex As Exception
                End Try
                '结果2
                Try
                    If IsDBNull(reader14("Q3")) Then
                        SR5e.ForeColor = Color.Black
                        SR5e.Font = New Font("宋体", 20, FontStyle.Regular, GraphicsUnit.Point, 134, False)
                    Else
                        If reader14("Q3") = "" Then
                            SR5e.ForeColor = Color.Black
                            SR5e.Font = New Font("宋体", 20, FontStyle.Regular, GraphicsUnit.Point, 134, False)
                        Else
                            ' The Q3 string for SR5e is split separately, so its field count is
                            ' checked on its own.
                            arr = Split("" & reader14("Q3") & "", ",")
                            C = arr(0)
                            D = arr(1)
                            E = arr(2)
                            F = arr(3)
                            G = arr(4)
                            H = arr(5)
                            I = arr(6)
                            J = arr(7)
                            K = arr(8)
                            L = arr(9)
                            Dim c1 As Color = System.Drawing.ColorTranslator.FromHtml(C)
                            SR5e.ForeColor = c1
                            Dim family As FontFamily = New FontFamily(D)
                            Dim style As FontStyle = FontStyle.Regular
                            If I = 1 Then
                                style = style Or FontStyle.Bold
                            End If
                            If J = 1 Then
                                style = style Or FontStyle.Italic
                            End If
                            If K = 1 Then
                                style = style Or FontStyle.Underline
                            End If
                            If L = 1 Then
                                style = style Or FontStyle.Strikeout
                            End If
                            Dim fontSize As Single = CSng(E)
                            Dim unit As GraphicsUnit = CType(F, GraphicsUnit)
                            Dim fontByte As Byte = G
                            Dim fontFlag As Boolean = CType(H, Boolean)
                            SR5e.Font = New Font(family, fontSize, style, unit, fontByte, fontFlag)
                        End If
                    End If
                Catch ex As Exception
                End Try
                '结果3
                If IsDBNull(reader14("Q4")) Then
                    SR5f.Text = ""
                Else : SR5f.Text = reader14("Q4")
                End If
                '结果4
                If IsDBNull(reader14("Q5")) Then
                    SR5g.Text = ""
                Else : SR5g.Text = reader14("Q5")
                End If
                '结果5
                If IsDBNull(reader14("Q6")) Then
                    SR5h.Text = ""
                Else : SR5h.Text = reader14("Q6")
                End If
                '结果6
                If IsDBNull(reader14("Q7")) Then
                    SR5i.Text = ""
                Else : SR5i.Text = reader14("Q7")
                End If
                '结果7
                If IsDBNull(reader14("Q12")) Then
                    SR5j.Text = ""
                Else : SR5j.Text = reader14("Q12")
                End If
                '概率
                If IsDBNull(reader14("Q9")) Then
                    ' As in the other groups, SR5b and SR5c default to "0" when their columns are
                    ' NULL.
                    SR5b.Text = 0
                Else : SR5b.Text = reader14("Q9")
                End If
                '中奖
                If IsDBNull(reader14("Q8")) Then
                    SR5c.Text = 0
                Else : SR5c.Text = reader14("Q8")
                End If
                '排除
                If IsDBNull(reader14("Q11")) Then
                    SR5.Checked = False
                Else
                    ' The last group's check box uses the same inverted test on Q11.
                    If reader14("Q11") = "0" Then
                        SR5.Checked = True
                    Else
                        SR5.Checked = False
                    End If
                End If
            End If
        Loop
        ' The reader is closed before the connection. Until the reader closes, the connection
        ' cannot run another command.
        reader14.Close()
        conn1.Close()
        ' Clearing the reference after Close leaves the object for collection. The next call to
        ' shuru builds a new connection.
        conn1 = Nothing
    End Sub

#End Region


#End Region

End Class
