' Stand-in for SQL Server CE's SqlCeException: every error the database stand-in meets is raised as this.
Namespace System.Data.SqlServerCe

    Public Class SqlCeException
        Inherits Exception

        Public Sub New(ByVal message As String, Optional ByVal inner As Exception = Nothing)
            MyBase.New(message, inner)
        End Sub

    End Class

End Namespace
