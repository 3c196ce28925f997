' Stand-in for the Jet OLE DB provider (System.Data.OleDb), which Mono does not implement and
' Linux has no engine for: only the members login.aspx.vb calls, each handed on to Mono.Data.Sqlite,
' which reads App_Data/database.mdb as an SQLite file. Compiled into App.dll so that it takes the
' place of System.Data's types.
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb
    Public Class OleDbConnection
        Friend ReadOnly Sqlite As New SqliteConnection()

        Public WriteOnly Property ConnectionString As String
            Set(value As String)
                Sqlite.ConnectionString = value
            End Set
        End Property

        Public Sub Open()
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Private ReadOnly sqlite As New SqliteCommand()

        Public WriteOnly Property Connection As OleDbConnection
            Set(value As OleDbConnection)
                sqlite.Connection = value.Sqlite
            End Set
        End Property

        Public WriteOnly Property CommandType As CommandType
            Set(value As CommandType)
                sqlite.CommandType = value
            End Set
        End Property

        Public WriteOnly Property CommandText As String
            Set(value As String)
                sqlite.CommandText = value
            End Set
        End Property

        Public ReadOnly Property Parameters As SqliteParameterCollection
            Get
                Return sqlite.Parameters
            End Get
        End Property

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(sqlite.ExecuteReader())
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly sqlite As SqliteDataReader

        Friend Sub New(reader As SqliteDataReader)
            sqlite = reader
        End Sub

        Public Function Read() As Boolean
            Return sqlite.Read()
        End Function
    End Class
End Namespace
