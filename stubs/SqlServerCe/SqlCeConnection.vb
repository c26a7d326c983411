' Stand-in for SQL Server Compact's SqlCeConnection (not served here, and Windows-native):
' it opens the same database file through Mono.Data.Sqlite.
Public Class SqlCeConnection
    Friend Sqlite As SqliteConnection
    Friend CurrentTransaction As SqlCeTransaction

    Public Property ConnectionString As String

    Public Sub New()
    End Sub

    Public Sub New(connectionString As String)
        Me.ConnectionString = connectionString
    End Sub

    Public ReadOnly Property State As ConnectionState
        Get
            If Sqlite Is Nothing Then Return ConnectionState.Closed
            Return Sqlite.State
        End Get
    End Property

    ''' <summary>
    ''' Keeps the data source of the connection string, with |DataDirectory| expanded from the
    ''' AppDomain's DataDirectory value (else the application folder), and drops the rest.
    ''' </summary>
    Public Sub Open()
        Dim given As New DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
        Dim dataDirectory As String = If(AppDomain.CurrentDomain.GetData("DataDirectory"), AppDomain.CurrentDomain.BaseDirectory)
        Dim path As String = CStr(given("Data Source")).Replace("|DataDirectory|", dataDirectory.TrimEnd("\"c, "/"c) & "/")
        Dim sqliteSettings As New DbConnectionStringBuilder
        sqliteSettings("Data Source") = path.Replace("\"c, "/"c).Replace("//", "/")
        sqliteSettings("FailIfMissing") = True
        Sqlite = New SqliteConnection(sqliteSettings.ConnectionString)
        Sqlite.Open()
    End Sub

    Public Sub Close()
        If Sqlite IsNot Nothing Then Sqlite.Close()
        CurrentTransaction = Nothing
    End Sub

    Public Function BeginTransaction(isolationLevel As IsolationLevel) As SqlCeTransaction
        CurrentTransaction = New SqlCeTransaction(Me, Sqlite.BeginTransaction(isolationLevel))
        Return CurrentTransaction
    End Function

    Public Function CreateCommand() As SqlCeCommand
        Return New SqlCeCommand With {.Connection = Me}
    End Function
End Class
