' Stand-in for System.Data.OleDb.OleDbCommand (Jet 4.0 OLE DB provider): the Jet SQL text is
' translated for SQLite (JetSql.Traduci) and run on the connection's SQLite database. Parameters
' are bound by position, as OLE DB does: the n-th marker (? or @name) takes the n-th parameter,
' surplus parameters are ignored.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbCommand

        Public Property CommandText As String = ""
        Public Property Connection As OleDbConnection
        Public Property CommandType As Global.System.Data.CommandType = Global.System.Data.CommandType.Text
        ' Accepted; SQLite statements here do not time out.
        Public Property CommandTimeout As Integer = 30
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Using c As SqliteCommand = ComandoSqlite(Nothing, False)
                Return c.ExecuteNonQuery()
            End Using
        End Function

        ' The SQLite command for this text and these parameters. With a row (DataAdapter.Update),
        ' parameters that have a SourceColumn take the row's value: the Original version for a
        ' deleted row, otherwise the parameter's SourceVersion.
        Friend Function ComandoSqlite(ByVal riga As DataRow, ByVal cancellata As Boolean) As SqliteCommand
            If Connection Is Nothing OrElse Connection.Sqlite Is Nothing Then
                Throw New InvalidOperationException("La connessione non è aperta.")
            End If
            Dim nMarcatori As Integer
            Dim c As New SqliteCommand(JetSql.Traduci(CommandText, nMarcatori), Connection.Sqlite)
            If nMarcatori > Parameters.Elenco.Count Then
                c.Dispose()
                Throw New InvalidOperationException("No value given for one or more required parameters.")
            End If
            For i As Integer = 0 To nMarcatori - 1
                Dim p As OleDbParameter = Parameters.Elenco(i)
                Dim valore As Object = p.Value
                If riga IsNot Nothing AndAlso p.SourceColumn <> "" Then
                    valore = riga(p.SourceColumn, If(cancellata, DataRowVersion.Original, p.SourceVersion))
                End If
                c.Parameters.Add(New SqliteParameter("@p" & i, p.ValoreSqlite(valore)))
            Next
            Return c
        End Function

    End Class

End Namespace
