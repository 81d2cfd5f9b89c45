' Stand-in for SQL Server CE's SqlCeParameter and its collection: a name, a type and a value for the command.
Imports System.Collections.Generic

Namespace System.Data.SqlServerCe

    Public Class SqlCeParameter

        Friend ParameterName As String
        Friend Type As SqlDbType
        Public Value As Object

        ''' <summary>
        ''' This stub ignores the size, whereas the real parameter keeps it as its Size.
        ''' </summary>
        Public Sub New(ByVal name As String, ByVal type As SqlDbType, Optional ByVal size As Integer = 0)
            ParameterName = name
            Me.Type = type
        End Sub

        Public Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name
            Me.Value = value
            ' Only DateTime, Int or NVarChar are inferred in this stub, whereas the real parameter
            ' infers many more types from the value.
            Type = If(TypeOf value Is DateTime, SqlDbType.DateTime, If(TypeOf value Is Integer, SqlDbType.Int, SqlDbType.NVarChar))
        End Sub

        ''' <summary>The value as the database takes it: a datetime parameter turns date text into a DateTime.</summary>
        Friend Function DbValue() As Object
            If Value Is Nothing Then Return DBNull.Value
            If Type = SqlDbType.DateTime AndAlso TypeOf Value Is String Then Return Convert.ToDateTime(Value)
            Return Value
        End Function

    End Class

    Public Class SqlCeParameterCollection
        Inherits List(Of SqlCeParameter)

        Public Overloads Function Add(ByVal parameter As SqlCeParameter) As SqlCeParameter
            MyBase.Add(parameter)
            Return parameter
        End Function

        Public Function AddWithValue(ByVal name As String, ByVal value As Object) As SqlCeParameter
            Return Add(New SqlCeParameter(name, value))
        End Function

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As SqlCeParameter
            Get
                Dim found As SqlCeParameter = Find(Function(p) String.Equals(p.ParameterName, name, StringComparison.OrdinalIgnoreCase))
                If found Is Nothing Then Throw New IndexOutOfRangeException("No parameter named " & name)
                Return found
            End Get
        End Property

    End Class

End Namespace
