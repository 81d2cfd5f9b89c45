' Stand-in for SQL Server CE's SqlCeCommand: runs the program's SQL through Mono.Data.Sqlite, binding
' "?" placeholders in the order the parameters were added and "@name" by name, and numbering an
' IDENTITY(seed,step) column on insert, since SQLite keeps that column as a plain one.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Public Class SqlCeCommand
        Implements IDisposable

        Public CommandText As String
        Public CommandType As CommandType = CommandType.Text
        Public Connection As SqlCeConnection
        Public ReadOnly Parameters As New SqlCeParameterCollection

        Public Sub New(ByVal text As String, ByVal connection As SqlCeConnection)
            CommandText = text
            Me.Connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Try
                Return Prepare().ExecuteNonQuery()
            Catch ex As Exception
                Throw New SqlCeException(ex.Message, ex)
            End Try
        End Function

        Public Function ExecuteReader() As SqlCeDataReader
            Try
                Return New SqlCeDataReader(Prepare().ExecuteReader())
            Catch ex As Exception
                Throw New SqlCeException(ex.Message, ex)
            End Try
        End Function

        Private Function Prepare() As SqliteCommand
            Dim cmd As New SqliteCommand(WithIdentity(CommandText), Connection.Sqlite)
            Dim positional As Boolean = CommandText.Contains("?")
            For Each p As SqlCeParameter In Parameters
                Dim name As String = Nothing
                If Not positional Then name = If(p.ParameterName.StartsWith("@"), p.ParameterName, "@" & p.ParameterName)
                cmd.Parameters.Add(New SqliteParameter(name, p.DbValue()))
            Next
            Return cmd
        End Function

        ''' <summary>
        ''' An INSERT into a table whose column was declared IDENTITY(seed,step) gets that column
        ''' added, valued one step past the highest number so far, or the seed in an empty table.
        ''' </summary>
        Private Function WithIdentity(ByVal sql As String) As String
            Dim insert As Match = Regex.Match(sql, "^\s*insert\s+into\s+(\w+)\s*\(", RegexOptions.IgnoreCase)
            If Not insert.Success Then Return sql
            Dim table As String = insert.Groups(1).Value
            Using info As New SqliteCommand("PRAGMA table_info(" & table & ")", Connection.Sqlite)
                Using columns As SqliteDataReader = info.ExecuteReader()
                    While columns.Read()
                        Dim identity As Match = Regex.Match(CStr(columns("type")), "IDENTITY\s*\(\s*(-?\d+)\s*,\s*(-?\d+)\s*\)", RegexOptions.IgnoreCase)
                        If identity.Success Then
                            Dim column As String = CStr(columns("name"))
                            Dim nextValue As String = String.Format("(SELECT IFNULL(MAX({0}) + {1}, {2}) FROM {3})", column, identity.Groups(2).Value, identity.Groups(1).Value, table)
                            Return Regex.Replace(sql, "^(\s*insert\s+into\s+\w+\s*\()(.*?\)\s*values\s*\()", "${1}" & column & ", ${2}" & nextValue & ", ", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                        End If
                    End While
                End Using
            End Using
            Return sql
        End Function

        ''' <summary>Each run makes and drops its own SQLite command, so there is nothing to release.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

End Namespace
