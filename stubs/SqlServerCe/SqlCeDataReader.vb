' Stand-in for SQL Server CE's SqlCeDataReader: reads the rows of a Mono.Data.Sqlite reader, columns by name.
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Public Class SqlCeDataReader

        Private ReadOnly reader As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            Me.reader = reader
        End Sub

        Public Function Read() As Boolean
            Try
                Return reader.Read()
            Catch ex As Exception
                Throw New SqlCeException(ex.Message, ex)
            End Try
        End Function

        Default Public ReadOnly Property Item(ByVal column As String) As Object
            Get
                ' In this stub an unknown column name raises SqlCeException, whereas the real
                ' reader throws IndexOutOfRangeException.
                Try
                    Return reader(column)
                Catch ex As Exception
                    Throw New SqlCeException(ex.Message, ex)
                End Try
            End Get
        End Property

        Public Sub Close()
            reader.Close()
        End Sub

    End Class

End Namespace
