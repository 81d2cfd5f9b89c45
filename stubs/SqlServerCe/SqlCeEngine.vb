' Stand-in for SQL Server CE's SqlCeEngine: CreateDatabase makes an empty SQLite file at the data source.
Imports System.IO
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Public Class SqlCeEngine

        Private ReadOnly path As String

        Public Sub New(ByVal connectionString As String)
            path = SqlCeConnection.DataSource(connectionString)
        End Sub

        Public Sub CreateDatabase()
            If File.Exists(path) Then Throw New SqlCeException("The database file already exists: " & path)
            Try
                SqliteConnection.CreateFile(path)
            Catch ex As Exception
                Throw New SqlCeException(ex.Message, ex)
            End Try
        End Sub

    End Class

End Namespace
