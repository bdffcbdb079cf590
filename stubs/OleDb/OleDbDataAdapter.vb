' Stand-in for System.Data.OleDb.OleDbDataAdapter (Jet 4.0 OLE DB provider). Fill runs the
' translated SELECT through Mono.Data.Sqlite's adapter, so the DataColumns take the .NET types of
' the declared SQLite column types (DATETIME -> DateTime, YESNO -> Boolean, INT -> Int32,
' DOUBLE -> Double, TEXT -> String). Update sends modified rows to UpdateCommand and deleted rows
' to DeleteCommand, as DbDataAdapter does.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbDataAdapter

        Public Property SelectCommand As OleDbCommand
        Public Property UpdateCommand As OleDbCommand
        Public Property DeleteCommand As OleDbCommand

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Return Fill(dataSet, "Table")
        End Function

        ' A closed connection is opened for the Fill and closed again, as DbDataAdapter does.
        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Dim conn As OleDbConnection = SelectCommand.Connection
            Dim daChiudere As Boolean = conn IsNot Nothing AndAlso conn.Sqlite Is Nothing
            If daChiudere Then conn.Open()
            Try
                Using c As SqliteCommand = SelectCommand.ComandoSqlite(Nothing, False)
                    Using da As New SqliteDataAdapter(c)
                        Return da.Fill(dataSet, srcTable)
                    End Using
                End Using
            Finally
                If daChiudere Then conn.Close()
            End Try
        End Function

        ' Each changed row is written and accepted in turn; a statement that touches no row raises
        ' DBConcurrencyException, and an added row needs an InsertCommand, as in DbDataAdapter.
        Public Function Update(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Dim tabella As DataTable = dataSet.Tables(srcTable)
            If tabella Is Nothing Then Throw New InvalidOperationException("Update: tabella '" & srcTable & "' non trovata.")
            Dim righe(tabella.Rows.Count - 1) As DataRow
            tabella.Rows.CopyTo(righe, 0)
            Dim n As Integer = 0
            For Each riga As DataRow In righe
                Dim cmd As OleDbCommand
                Select Case riga.RowState
                    Case DataRowState.Modified
                        cmd = UpdateCommand
                        If cmd Is Nothing Then Throw New InvalidOperationException("Update requires a valid UpdateCommand when passed DataRow collection with modified rows.")
                    Case DataRowState.Deleted
                        cmd = DeleteCommand
                        If cmd Is Nothing Then Throw New InvalidOperationException("Update requires a valid DeleteCommand when passed DataRow collection with deleted rows.")
                    Case DataRowState.Added
                        Throw New InvalidOperationException("Update requires a valid InsertCommand when passed DataRow collection with new rows.")
                    Case Else
                        Continue For
                End Select
                Using c As SqliteCommand = cmd.ComandoSqlite(riga, riga.RowState = DataRowState.Deleted)
                    If c.ExecuteNonQuery() = 0 Then
                        Throw New DBConcurrencyException("Concurrency violation: the command affected 0 of the expected 1 records.", Nothing, New DataRow() {riga})
                    End If
                End Using
                riga.AcceptChanges()
                n += 1
            Next
            Return n
        End Function

    End Class

End Namespace
