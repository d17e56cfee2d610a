' Stand-in for System.Data.OleDb with the Jet provider, which Mono does not implement.
' Only the members the program calls; the work is handed on to SQLite (Mono.Data.Sqlite).
' The Data Source of the connection string is opened as Windows would open it (a folder name's
' trailing dot dropped), and the Jet statements the program sends are turned into SQLite's.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        [Date] = 7
    End Enum

    Public Class OleDbConnection
        Implements IDisposable
        Public Property ConnectionString As String
        Friend Sqlite As SqliteConnection

        Public Sub New()
        End Sub

        Public Sub Open()
            Dim source = Regex.Match(ConnectionString, "Data Source=([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value
            source = Regex.Replace(source, "([^/\\.])\.+(?=[/\\])", "$1")
            If Not IO.File.Exists(source) Then Throw New InvalidOperationException("找不到文件 " & source)
            Sqlite = New SqliteConnection("Data Source=" & source)
            Sqlite.Open()
        End Sub

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Dispose()
            Sqlite = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    Public Class OleDbParameter
        Public Property Value As Object
        Friend IsDate As Boolean
    End Class

    Public Class OleDbParameterCollection
        Inherits Collections.ObjectModel.Collection(Of OleDbParameter)

        Public Overloads Function Add(ByVal name As String, ByVal type As OleDbType) As OleDbParameter
            Dim p As New OleDbParameter With {.IsDate = (type = OleDbType.Date)}
            Add(p)
            Return p
        End Function

        Public Function AddWithValue(ByVal name As String, ByVal value As Object) As OleDbParameter
            Dim p As New OleDbParameter With {.Value = value}
            Add(p)
            Return p
        End Function
    End Class

    Public Class OleDbCommand
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal sql As String, Optional ByVal conn As OleDbConnection = Nothing)
            CommandText = sql
            Connection = conn
        End Sub

        ' Jet's dialect as SQLite takes it: "delete * from", and the COUNTER seed that starts the
        ' numbering again (an AUTOINCREMENT table numbers from 1 once its sequence row is gone).
        Friend Function ToSqlite() As SqliteCommand
            Dim sql = Regex.Replace(CommandText, "delete\s+\*\s+from", "delete from", RegexOptions.IgnoreCase)
            Dim counter = Regex.Match(sql, "^\s*alter\s+table\s+(\w+)\s+alter\s+column\s+\w+\s+counter\b", RegexOptions.IgnoreCase)
            If counter.Success Then sql = "delete from sqlite_sequence where name='" & counter.Groups(1).Value & "'"
            Dim cmd As New SqliteCommand(sql, Connection.Sqlite)
            For Each p In Parameters
                Dim v = If(p.Value Is Nothing, DBNull.Value, p.Value)
                If p.IsDate OrElse TypeOf v Is Date Then v = CDate(v).ToString("yyyy-MM-dd HH:mm:ss")
                cmd.Parameters.Add(New SqliteParameter With {.Value = v})
            Next
            Return cmd
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using cmd = ToSqlite()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(ToSqlite().ExecuteReader())
        End Function
    End Class

    ' Jet lets a program write while one of its readers is still open (Form2's ShowPrint and ShowJXGL
    ' do); an open SQLite reader would keep the file locked against that write. So the rows are
    ' read at once and the SQLite reader closed.
    Public Class OleDbDataReader
        Private ReadOnly rows As New List(Of Object())
        Private ReadOnly names As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
        Private at As Integer = -1

        Friend Sub New(ByVal reader As SqliteDataReader)
            For i = reader.FieldCount - 1 To 0 Step -1
                names(reader.GetName(i)) = i
            Next
            While reader.Read()
                Dim row(reader.FieldCount - 1) As Object
                reader.GetValues(row)
                rows.Add(row)
            End While
            reader.Close()
        End Sub

        Public Function Read() As Boolean
            at += 1
            Return at < rows.Count
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return rows(at)(names(name))
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal i As Integer) As Object
            Get
                Return rows(at)(i)
            End Get
        End Property

        Public Sub Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        Public Sub New(Optional ByVal cmd As OleDbCommand = Nothing)
            SelectCommand = cmd
        End Sub

        Public Function Fill(ByVal ds As DataSet, ByVal table As String) As Integer
            Using da As New SqliteDataAdapter(SelectCommand.ToSqlite())
                Return da.Fill(ds, table)
            End Using
        End Function

        Public Function Fill(ByVal table As DataTable) As Integer
            Using da As New SqliteDataAdapter(SelectCommand.ToSqlite())
                Return da.Fill(table)
            End Using
        End Function
    End Class

End Namespace
