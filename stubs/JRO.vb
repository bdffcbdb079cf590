' Stand-in for JRO (Microsoft Jet and Replication Objects, a COM library): JetEngine.CompactDatabase
' as frmMain.Download.vb calls it. The .mdb files are SQLite databases (see stubs/OleDb), so the
' compaction is SQLite's VACUUM INTO the destination file. Both arguments are Jet connection
' strings: only their Data Source is used (Engine Type and the other keys are ignored).
Imports Mono.Data.Sqlite

Namespace Global.JRO

    Public Class JetEngine

        ' As Jet, the source must exist and the destination must not.
        Public Sub CompactDatabase(ByVal SourceConnection As String, ByVal Destconnection As String)
            Dim origine As String = System.Data.OleDb.JetSql.DataSource(SourceConnection)
            Dim destinazione As String = System.Data.OleDb.JetSql.DataSource(Destconnection)
            If Not IO.File.Exists(origine) Then Throw New InvalidOperationException("File di database non trovato: " & origine)
            If IO.File.Exists(destinazione) Then Throw New InvalidOperationException("Il database di destinazione esiste già: " & destinazione)
            Dim csb As New SqliteConnectionStringBuilder()
            csb.DataSource = origine
            Using conn As New SqliteConnection(csb.ConnectionString)
                conn.Open()
                Using c As New SqliteCommand("VACUUM INTO @destinazione", conn)
                    c.Parameters.Add(New SqliteParameter("@destinazione", destinazione))
                    c.ExecuteNonQuery()
                End Using
                conn.Close()
            End Using
        End Sub

    End Class

End Namespace
