' Stand-in for SQL Server CE's SqlCeEngine: CreateDatabase makes an empty SQLite file at the data source.
Imports System.IO
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Public Class SqlCeEngine
        Implements IDisposable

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

        ''' <summary>The engine keeps nothing open between calls, so there is nothing to release.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

End Namespace
