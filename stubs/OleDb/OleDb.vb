' Stand-in for System.Data.OleDb, whose Mono version throws NotImplementedException: the Access
' (Jet) data file is a SQLite file here, and the connection and the adapter hand on to
' Mono.Data.Sqlite, whose classes are sealed. Jet's "select top n ..." becomes "select ... limit n".
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend ReadOnly Sqlite As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            Sqlite = New SqliteConnection(connectionString)
        End Sub

        Public ReadOnly Property ConnectionString As String
            Get
                Return Sqlite.ConnectionString
            End Get
        End Property

        Public ReadOnly Property DataSource As String
            Get
                Return Sqlite.DataSource
            End Get
        End Property

        Public ReadOnly Property Database As String
            Get
                Return Sqlite.Database
            End Get
        End Property

        Public ReadOnly Property State As ConnectionState
            Get
                Return Sqlite.State
            End Get
        End Property

        Public Sub Open()
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub

        ''' <summary>
        ''' Gives a SqliteCommand, where System.Data.OleDb gives an OleDbCommand.
        ''' </summary>
        Public Function CreateCommand() As SqliteCommand
            Return Sqlite.CreateCommand()
        End Function
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly adaptador As SqliteDataAdapter

        Public Sub New(ByVal selectSql As String, ByVal connection As OleDbConnection)
            ' The real adapter sends its SQL unchanged; here "select top 5 * from T" runs as
            ' "select * from T limit 5".
            adaptador = New SqliteDataAdapter(Regex.Replace(selectSql, "^\s*select\s+top\s+(\d+)\s+(.*)$", "select $2 limit $1", RegexOptions.IgnoreCase Or RegexOptions.Singleline), connection.Sqlite)
        End Sub

        Public ReadOnly Property SelectCommand As SqliteCommand
            Get
                Return adaptador.SelectCommand
            End Get
        End Property

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return adaptador.Fill(dataSet, srcTable)
        End Function

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Return adaptador.Fill(dataTable)
        End Function
    End Class

End Namespace
