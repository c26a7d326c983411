' Stand-in for SQL Server Compact's SqlCeCommand, SqlCeParameter and their collection: the command
' runs as a Mono.Data.Sqlite command, inside the connection's open transaction when it has one.
Public Class SqlCeCommand
    Public Property Connection As SqlCeConnection
    Public Property CommandText As String
    Public Property CommandType As CommandType = CommandType.Text
    Public Property Transaction As SqlCeTransaction
    Public ReadOnly Property Parameters As New SqlCeParameterCollection

    Public Function ExecuteNonQuery() As Integer
        Using command As SqliteCommand = ToSqlite()
            Return command.ExecuteNonQuery()
        End Using
    End Function

    Friend Function ExecuteReader() As SqliteDataReader
        Return ToSqlite().ExecuteReader()
    End Function

    Private Function ToSqlite() As SqliteCommand
        Dim command As New SqliteCommand(CommandText, Connection.Sqlite)
        Dim openTransaction As SqlCeTransaction = If(Transaction, Connection.CurrentTransaction)
        If openTransaction IsNot Nothing Then command.Transaction = openTransaction.Sqlite
        For Each parameter As SqlCeParameter In Parameters
            Dim value As Object = If(parameter.Value, DBNull.Value)
            If TypeOf value Is [Enum] Then value = Convert.ToInt64(value)
            command.Parameters.Add(New SqliteParameter(parameter.ParameterName, value))
        Next
        Return command
    End Function
End Class

Public Class SqlCeParameter
    Public Property ParameterName As String
    Public Property SourceColumn As String
    Public Property SourceVersion As DataRowVersion = DataRowVersion.Current
    Public Property Value As Object

    ''' <summary>
    ''' The dbType argument is dropped, so SqlDbType is never set, unlike SQL Server Compact, where
    ''' it fixes the parameter's type.
    ''' </summary>
    Public Sub New(parameterName As String, dbType As SqlDbType)
        Me.ParameterName = parameterName
    End Sub

    ''' <summary>
    ''' Size, direction, nullability, precision and scale are ignored here, whereas SQL Server
    ''' Compact stores each on the parameter.
    ''' </summary>
    Public Sub New(parameterName As String, dbType As SqlDbType, size As Integer, direction As ParameterDirection, isNullable As Boolean, precision As Byte, scale As Byte, sourceColumn As String, sourceVersion As DataRowVersion, value As Object)
        Me.New(parameterName, dbType)
        Me.SourceColumn = sourceColumn
        Me.SourceVersion = sourceVersion
        Me.Value = value
    End Sub
End Class

Public Class SqlCeParameterCollection
    Inherits ObjectModel.Collection(Of SqlCeParameter)

    Public Overloads Function Add(parameterName As String, dbType As SqlDbType) As SqlCeParameter
        Dim parameter As New SqlCeParameter(parameterName, dbType)
        Add(parameter)
        Return parameter
    End Function
End Class
