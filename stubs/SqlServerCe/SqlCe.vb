' Stand-in for System.Data.SqlServerCe (SQL Server Compact, whose engine can't be had here): the
' connection opens the file its connection string names as Data Source as an SQLite database
' (through System.Data.SQLite) and the commands run their SQL on it.
Imports System.Data.SQLite
Imports System.IO

Namespace Global.System.Data.SqlServerCe

    Public Class SqlCeConnection
        Public Property ConnectionString As String
        Friend Inner As SQLiteConnection

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        ''' <summary>The Data Source of the connection string (SQL CE's own options are not SQLite's).</summary>
        Public ReadOnly Property DataSource As String
            Get
                For Each part In If(ConnectionString, "").Split(";"c)
                    Dim kv = part.Split(New Char() {"="c}, 2)
                    If kv.Length = 2 AndAlso kv(0).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then Return kv(1).Trim()
                Next
                Return ""
            End Get
        End Property

        Public Sub Open()
            Dim file As String = DataSource
            If Not IO.File.Exists(file) AndAlso Path.DirectorySeparatorChar <> "\"c Then file = file.Replace("\"c, Path.DirectorySeparatorChar)
            If Not IO.File.Exists(file) Then Throw New SqlCeException("The database file cannot be found. Check the path to the database. [ Data Source = " & DataSource & " ]")
            ' Only Data Source is read, so other options such as Password, which SQL Server
            ' Compact applies when opening, have no effect here.
            Dim b As New SQLiteConnectionStringBuilder()
            b.DataSource = file
            b.FailIfMissing = True
            ' Neither SQL Server Compact's file format nor its SQL dialect is understood here:
            ' each statement must be valid SQLite.
            Inner = New SQLiteConnection(b.ConnectionString)
            Inner.Open()
        End Sub

        Public Sub Close()
            If Inner IsNot Nothing Then Inner.Close()
            Inner = Nothing
        End Sub
    End Class

    Public Class SqlCeCommand
        Public Property CommandText As String
        Public Property Connection As SqlCeConnection

        Public Sub New(ByVal commandText As String, ByVal connection As SqlCeConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        Private Function Inner() As SQLiteCommand
            If Connection Is Nothing OrElse Connection.Inner Is Nothing Then Throw New InvalidOperationException("ExecuteReader requires an open and available Connection.")
            Return New SQLiteCommand(CommandText, Connection.Inner)
        End Function

        Public Function ExecuteReader() As SqlCeDataReader
            Return New SqlCeDataReader(Inner().ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using c = Inner()
                Return c.ExecuteNonQuery()
            End Using
        End Function
    End Class

    Public Class SqlCeDataReader
        Private ReadOnly _r As SQLiteDataReader

        Friend Sub New(ByVal r As SQLiteDataReader)
            _r = r
        End Sub

        Public Function Read() As Boolean
            Return _r.Read()
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return _r(name)
            End Get
        End Property

        Public Sub Close()
            _r.Close()
        End Sub
    End Class

    Public Class SqlCeException
        Inherits Data.Common.DbException

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

End Namespace
