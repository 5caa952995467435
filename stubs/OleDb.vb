' Stand-in for System.Data.OleDb with the Jet provider (Microsoft.Jet.OLEDB.4.0 and db.mdb), which
' Mono does not have. It keeps the members that the program calls and hands the work on to SQLite
' through Mono.Data.Sqlite. The Data Source of a connection string is read as Windows reads it
' (a trailing dot of a folder name is dropped), provider and password are left aside, `?`
' parameters bind by position, and the two Jet forms the program sends are carried out:
' `delete * from …` and `Alter TABLE t Alter COLUMN c COUNTER (seed, step)`.
' A reader holds its rows in memory, so a connection may write while another one reads.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Public Property ConnectionString As String
        Friend Sqlite As SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Sub Open()
            Sqlite = New SqliteConnection("Data Source=" & DataSource(ConnectionString) & ";Version=3")
            Sqlite.Open()
        End Sub

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        ''' <summary>The file that the Data Source names, as Windows opens it.</summary>
        Public Shared Function DataSource(ByVal connectionString As String) As String
            For Each part As String In connectionString.Split(";"c)
                Dim pair As String() = part.Split(New Char() {"="c}, 2)
                If pair.Length = 2 AndAlso pair(0).Trim().ToLowerInvariant() = "data source" Then
                    Dim folders As String() = pair(1).Trim().Replace("\", "/").Split("/"c)
                    For i As Integer = 0 To folders.Length - 1
                        If folders(i) <> "." AndAlso folders(i) <> ".." Then folders(i) = folders(i).TrimEnd("."c)
                    Next
                    Return String.Join("/", folders)
                End If
            Next
            Return ""
        End Function
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Values As New List(Of Object)

        ''' <summary>
        ''' Hands back the value itself, where the real AddWithValue returns the new OleDbParameter.
        ''' The name is dropped, and the order of the calls alone decides which `?` each value binds
        ''' to.
        ''' </summary>
        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As Object
            Values.Add(value)
            Return value
        End Function
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = ToSqlite()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteScalar() As Object
            Using cmd As SqliteCommand = ToSqlite()
                Return cmd.ExecuteScalar()
            End Using
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Using cmd As SqliteCommand = ToSqlite(), reader As SqliteDataReader = cmd.ExecuteReader()
                Return New OleDbDataReader(reader)
            End Using
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        ''' <summary>The command in SQLite's words, its `?` marks numbered in order.</summary>
        Friend Function ToSqlite() As SqliteCommand
            Dim cmd As New SqliteCommand(Translate(CommandText), Connection.Sqlite)
            For i As Integer = 0 To Parameters.Values.Count - 1
                cmd.Parameters.AddWithValue("@p" & i, Parameters.Values(i))
            Next
            Return cmd
        End Function

        Public Shared Function Translate(ByVal sql As String) As String
            Dim counter As Match = Regex.Match(sql, "^\s*alter\s+table\s+\[?(\w+)\]?\s+alter\s+column\s+\[?\w+\]?\s+counter\s*\(\s*(\d+)\s*,\s*\d+\s*\)\s*$", RegexOptions.IgnoreCase)
            If counter.Success Then
                Return "update sqlite_sequence set seq=" & (CLng(counter.Groups(2).Value) - 1) & " where name='" & counter.Groups(1).Value & "'"
            End If
            sql = Regex.Replace(sql, "^\s*delete\s+\*\s+from\b", "delete from", RegexOptions.IgnoreCase)
            Dim text As New Text.StringBuilder
            Dim quoted As Boolean = False
            Dim n As Integer = 0
            For Each c As Char In sql
                If c = "'"c Then quoted = Not quoted
                If c = "?"c AndAlso Not quoted Then
                    text.Append("@p" & n)
                    n += 1
                Else
                    text.Append(c)
                End If
            Next
            Return text.ToString()
        End Function
    End Class

    Public Class OleDbDataReader
        Implements IDisposable

        Private ReadOnly Names As New List(Of String)
        Private ReadOnly Rows As New List(Of Object())
        Private Row As Integer = -1

        Friend Sub New(ByVal reader As SqliteDataReader)
            For i As Integer = 0 To reader.FieldCount - 1
                Names.Add(reader.GetName(i))
            Next
            While reader.Read()
                Dim values(reader.FieldCount - 1) As Object
                reader.GetValues(values)
                Rows.Add(values)
            End While
        End Sub

        Public Function Read() As Boolean
            Row += 1
            Return Row < Rows.Count
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return Rows(Row)(GetOrdinal(name))
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return Rows(Row)(ordinal)
            End Get
        End Property

        Public ReadOnly Property FieldCount As Integer
            Get
                Return Names.Count
            End Get
        End Property

        Public Function GetOrdinal(ByVal name As String) As Integer
            Dim i As Integer = Names.FindIndex(Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase))
            If i < 0 Then Throw New IndexOutOfRangeException(name)
            Return i
        End Function

        ''' <summary>
        ''' Does nothing here, while the real reader's Close frees its connection for other
        ''' commands. This reader has already copied its rows and closed the SQLite reader.
        ''' </summary>
        Public Sub Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Using cmd As SqliteCommand = SelectCommand.ToSqlite(), adapter As New SqliteDataAdapter(cmd)
                Return adapter.Fill(dataSet, srcTable)
            End Using
        End Function

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Using cmd As SqliteCommand = SelectCommand.ToSqlite(), adapter As New SqliteDataAdapter(cmd)
                Return adapter.Fill(dataTable)
            End Using
        End Function
    End Class

End Namespace
