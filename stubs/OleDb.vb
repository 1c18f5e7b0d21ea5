' Stand-in for the Access engine behind System.Data.OleDb (Mono's OleDb is not implemented): the
' connection, command and reader that the program calls, handing on to SQLite (Mono.Data.Sqlite).
' Global namespace, so these bind before a file's Imports System.Data.OleDb.
Imports System.Data
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Public Class OleDbConnection
    Implements IDisposable
    Friend ReadOnly Inner As SqliteConnection
    Private ReadOnly dbfile As String

    ''' <summary>
    ''' The Data Source names the file; |DataDirectory| is the AppDomain's DataDirectory when set,
    ''' else the program's folder.
    ''' </summary>
    Public Sub New(ByVal connectionString As String)
        Dim builder As New Common.DbConnectionStringBuilder With {.ConnectionString = connectionString}
        Dim datadir As String = If(CStr(AppDomain.CurrentDomain.GetData("DataDirectory")), AppDomain.CurrentDomain.BaseDirectory)
        dbfile = CStr(builder("Data Source")).Replace("|DataDirectory|", datadir.TrimEnd("\"c, "/"c)).Replace("\"c, Path.DirectorySeparatorChar)
        Inner = New SqliteConnection("Data Source=" & dbfile)
    End Sub

    ''' <summary>A missing file is created and given the schema script of its name (.sql) from the program's folder.</summary>
    Public Sub Open()
        Dim isnew As Boolean = Not File.Exists(dbfile)
        Inner.Open()
        If isnew Then
            Using cmd As New SqliteCommand(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Path.GetFileNameWithoutExtension(dbfile) & ".sql")), Inner)
                cmd.ExecuteNonQuery()
            End Using
        End If
    End Sub

    Public Sub Close()
        Inner.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Inner.Dispose()
    End Sub
End Class

Public Class OleDbCommand
    Private ReadOnly inner As SqliteCommand

    ''' <summary>Access's SELECT TOP n becomes SQLite's LIMIT n.</summary>
    Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
        sql = Regex.Replace(sql, "^\s*SELECT\s+TOP\s+(\d+)\s+(.*)$", "SELECT $2 LIMIT $1", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        inner = New SqliteCommand(sql, connection.Inner)
        Parameters = New OleDbParameterCollection(inner)
    End Sub

    Public ReadOnly Property Parameters As OleDbParameterCollection

    Public Function ExecuteScalar() As Object
        Return inner.ExecuteScalar()
    End Function

    Public Function ExecuteNonQuery() As Integer
        Return inner.ExecuteNonQuery()
    End Function

    Public Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
        Return New OleDbDataReader(inner.ExecuteReader(behavior))
    End Function
End Class

''' <summary>OLE DB's "?" parameters bind by position: the name is not used.</summary>
Public Class OleDbParameterCollection
    Private ReadOnly cmd As SqliteCommand

    Friend Sub New(ByVal cmd As SqliteCommand)
        Me.cmd = cmd
    End Sub

    Public Sub AddWithValue(ByVal name As String, ByVal value As Object)
        cmd.Parameters.AddWithValue(Nothing, value)
    End Sub
End Class

Public Class OleDbDataReader
    Implements IDisposable
    Private ReadOnly inner As SqliteDataReader

    Friend Sub New(ByVal reader As SqliteDataReader)
        inner = reader
    End Sub

    Public ReadOnly Property HasRows As Boolean
        Get
            Return inner.HasRows
        End Get
    End Property

    Public ReadOnly Property FieldCount As Integer
        Get
            Return inner.FieldCount
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal index As Integer) As Object
        Get
            Return inner(index)
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal name As String) As Object
        Get
            Return inner(name)
        End Get
    End Property

    Public Function Read() As Boolean
        Return inner.Read()
    End Function

    Public Sub Close()
        inner.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        inner.Dispose()
    End Sub
End Class
