' Stand-in for SQL Server Compact's SqlCeDataAdapter: fills a table from its select command and
' writes a table's changed rows back through its insert, update and delete commands, both through
' its TableMappings.
Public Class SqlCeDataAdapter
    Public Property SelectCommand As SqlCeCommand
    Public Property InsertCommand As SqlCeCommand
    Public Property UpdateCommand As SqlCeCommand
    Public Property DeleteCommand As SqlCeCommand
    Public ReadOnly Property TableMappings As New DataTableMappingCollection

    Public Function Fill(dataTable As DataTable) As Integer
        Dim mapping As DataTableMapping = DataTableMappingCollection.GetTableMappingBySchemaAction(TableMappings, "Table", dataTable.TableName, MissingMappingAction.Passthrough)
        Dim count As Integer = 0
        Dim wasClosed As Boolean = OpenIfClosed(SelectCommand.Connection)
        Try
            Using reader As SqliteDataReader = SelectCommand.ExecuteReader()
                dataTable.BeginLoadData()
                While reader.Read()
                    Dim values(dataTable.Columns.Count - 1) As Object
                    For i As Integer = 0 To reader.FieldCount - 1
                        Dim column As String = mapping.GetColumnMappingBySchemaAction(reader.GetName(i), MissingMappingAction.Passthrough).DataSetColumn
                        ' A result column with no matching DataTable column makes IndexOf give -1
                        ' and fails here, unlike SQL Server Compact's adapter, which by default
                        ' adds the missing column.
                        values(dataTable.Columns.IndexOf(column)) = reader.GetValue(i)
                    Next
                    dataTable.LoadDataRow(values, True)
                    count += 1
                End While
                dataTable.EndLoadData()
            End Using
        Finally
            If wasClosed Then SelectCommand.Connection.Close()
        End Try
        Return count
    End Function

    Public Function Update(dataSet As DataSet, srcTable As String) As Integer
        Dim mapping As DataTableMapping = DataTableMappingCollection.GetTableMappingBySchemaAction(TableMappings, srcTable, srcTable, MissingMappingAction.Passthrough)
        Return Update(dataSet.Tables(mapping.DataSetTable))
    End Function

    Public Function Update(dataTable As DataTable) As Integer
        Return Update(dataTable.Select("", "", DataViewRowState.Added Or DataViewRowState.ModifiedCurrent Or DataViewRowState.Deleted))
    End Function

    Public Function Update(dataRows As DataRow()) As Integer
        Dim count As Integer = 0
        For Each row As DataRow In dataRows
            Dim command As SqlCeCommand = Nothing
            Select Case row.RowState
                Case DataRowState.Added
                    command = InsertCommand
                Case DataRowState.Modified
                    command = UpdateCommand
                Case DataRowState.Deleted
                    command = DeleteCommand
            End Select
            ' A row whose command is not set is skipped silently, where SQL Server Compact's
            ' adapter throws InvalidOperationException for the missing command.
            If command Is Nothing Then Continue For

            Dim mapping As DataTableMapping = DataTableMappingCollection.GetTableMappingBySchemaAction(TableMappings, "Table", row.Table.TableName, MissingMappingAction.Passthrough)
            For Each parameter As SqlCeParameter In command.Parameters
                If Not String.IsNullOrEmpty(parameter.SourceColumn) Then
                    Dim column As String = mapping.GetColumnMappingBySchemaAction(parameter.SourceColumn, MissingMappingAction.Passthrough).DataSetColumn
                    parameter.Value = row(column, parameter.SourceVersion)
                End If
            Next
            Dim wasClosed As Boolean = OpenIfClosed(command.Connection)
            Try
                If command.ExecuteNonQuery() = 0 Then
                    Throw New DBConcurrencyException("Concurrency violation: the command affected 0 of the expected 1 records.", Nothing, {row})
                End If
            Finally
                If wasClosed Then command.Connection.Close()
            End Try
            row.AcceptChanges()
            count += 1
        Next
        Return count
    End Function

    Private Shared Function OpenIfClosed(connection As SqlCeConnection) As Boolean
        If connection.State <> ConnectionState.Closed Then Return False
        connection.Open()
        Return True
    End Function
End Class
