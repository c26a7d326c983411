' Stand-in for SQL Server Compact's SqlCeTransaction and CommitMode, on a Mono.Data.Sqlite transaction.
Public Enum CommitMode
    Immediate
End Enum

Public Class SqlCeTransaction
    Private connection As SqlCeConnection
    Private sqliteTransaction As SqliteTransaction

    Friend Sub New(connection As SqlCeConnection, sqliteTransaction As SqliteTransaction)
        Me.connection = connection
        Me.sqliteTransaction = sqliteTransaction
    End Sub

    Friend ReadOnly Property Sqlite As SqliteTransaction
        Get
            Return sqliteTransaction
        End Get
    End Property

    ''' <summary>
    ''' The mode is ignored here, unlike SQL Server Compact, where it sets when commits flush.
    ''' </summary>
    Public Sub Commit(mode As CommitMode)
        sqliteTransaction.Commit()
        If connection.CurrentTransaction Is Me Then connection.CurrentTransaction = Nothing
    End Sub
End Class
