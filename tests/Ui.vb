Imports System.Reflection
Imports Mono.Data.Sqlite

''' <summary>What the tests share: a fresh database, direct reads and writes, and a hand for modal windows.</summary>
Module Ui
    Public ReadOnly Property DbPath As String = Path.Combine(Application.StartupPath, "images/sys/db.mdb")

    ''' <summary>A fresh database from the program's own schema, as the build makes it.</summary>
    Public Sub FreshDb()
        If File.Exists(DbPath) Then File.Delete(DbPath)
        Sql(File.ReadAllText(Path.Combine(Application.StartupPath, "images/sys/db.sql")))
    End Sub

    Public Function Sql(ByVal text As String, ParamArray values() As Object) As DataTable
        Using cn As New SqliteConnection("Data Source=" & DbPath)
            cn.Open()
            Using cmd As New SqliteCommand(text, cn)
                For Each v In values
                    cmd.Parameters.Add(New SqliteParameter With {.Value = v})
                Next
                Dim t As New DataTable
                t.Load(cmd.ExecuteReader())
                Return t
            End Using
        End Using
    End Function

    Public Function Setting(ByVal column As String, Optional ByVal row As Integer = 1) As String
        Return Sql("select " & column & " from qnbase where Q0=?", row).Rows(0)(0).ToString()
    End Function

    ''' <summary>
    ''' Runs action; each modal window it opens is handed to answer, or closed, and its text kept
    ''' (a message box's message, else the window's title). answer runs after the tick, so a window
    ''' that it opens in turn is seen and closed too.
    ''' </summary>
    Public Function Modal(ByVal action As Action, Optional ByVal answer As Action(Of Form) = Nothing) As List(Of String)
        Dim shown As New List(Of String)
        Dim seen As New HashSet(Of Form)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.Modal AndAlso f.Visible AndAlso seen.Add(f) Then
                                       Dim textField = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                       shown.Add(If(textField Is Nothing, f.Text, CStr(textField.GetValue(f))))
                                       If answer Is Nothing Then f.Close() Else f.BeginInvoke(answer, f)
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        Return shown
    End Function

    ''' <summary>Raises a control's protected On… method (OnClick, OnKeyDown …), as a click or a key does.</summary>
    Public Sub Fire(ByVal c As Control, ByVal name As String, ByVal e As EventArgs)
        c.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    Public Iterator Function All(ByVal parent As Control) As IEnumerable(Of Control)
        For Each c As Control In parent.Controls
            Yield c
            For Each d In All(c)
                Yield d
            Next
        Next
    End Function

    ''' <summary>Lets the window's own events run for a while, as a user waits.</summary>
    Public Sub Wait(ByVal ms As Integer)
        Dim until = Now.AddMilliseconds(ms)
        While Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub
End Module
