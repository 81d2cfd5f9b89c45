' Stand-in for SQL Server CE's SqlCeConnection: an open Mono.Data.Sqlite connection to the file named by "Data Source".
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Public Class SqlCeConnection
        Implements IDisposable

        Friend ReadOnly Sqlite As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            Sqlite = New SqliteConnection("Data Source=" & DataSource(connectionString) & ";FailIfMissing=True")
        End Sub

        ''' <summary>The path after "data source", whatever its case and spacing, taken as given.</summary>
        Friend Shared Function DataSource(ByVal connectionString As String) As String
            For Each part As String In connectionString.Split(";"c)
                Dim eq As Integer = part.IndexOf("="c)
                ' Every keyword other than data source, such as a password, is skipped in this
                ' stub, whereas the real connection applies it.
                If eq > 0 AndAlso String.Equals(part.Substring(0, eq).Trim(), "data source", StringComparison.OrdinalIgnoreCase) Then
                    Return part.Substring(eq + 1).Trim()
                End If
            Next
            Throw New SqlCeException("No data source in the connection string.")
        End Function

        Public ReadOnly Property State() As ConnectionState
            Get
                Return Sqlite.State
            End Get
        End Property

        Public Sub Open()
            Try
                Sqlite.Open()
            Catch ex As Exception
                Throw New SqlCeException(ex.Message, ex)
            End Try
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub

        Public Function CreateCommand() As SqlCeCommand
            Return New SqlCeCommand(Nothing, Me)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Sqlite.Dispose()
        End Sub

    End Class

End Namespace
