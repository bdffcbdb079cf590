' Stand-in for System.Data.OleDb.OleDbConnection with the Jet 4.0 OLE DB provider (Mono's
' System.Data.OleDb is not implemented). The .mdb files are SQLite databases at the same paths,
' reached through Mono.Data.Sqlite; only the members the program calls are here.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection

        ' Path of the database file, from "Data Source=" of the Jet connection string.
        Private ReadOnly percorso As String
        ' The open SQLite connection; Nothing while closed.
        Friend Sqlite As SqliteConnection

        ' Provider=, Jet OLEDB:Database Password= and the other Jet keys are accepted and ignored:
        ' the password is not checked and is not handed to SQLite.
        Public Sub New(ByVal connectionString As String)
            percorso = JetSql.DataSource(connectionString)
        End Sub

        ' As Jet, a missing file is an error (SQLite would create it). InvalidOperationException
        ' gives VB's Err.Number 5, which the callers test.
        Public Sub Open()
            If Sqlite IsNot Nothing Then Throw New InvalidOperationException("La connessione è già aperta.")
            If Not IO.File.Exists(percorso) Then Throw New InvalidOperationException("File di database non trovato: " & percorso)
            JetSql.RegistraFunzioni()
            Dim csb As New SqliteConnectionStringBuilder()
            csb.DataSource = percorso
            Sqlite = New SqliteConnection(csb.ConnectionString)
            Sqlite.Open()
            ' Imports write one row per statement; rollback journal kept (no WAL), so that the
            ' single file can be copied once closed.
            Using c As New SqliteCommand("PRAGMA synchronous=OFF", Sqlite)
                c.ExecuteNonQuery()
            End Using
        End Sub

        ' Releases the file, which the callers then copy or delete.
        Public Sub Close()
            If Sqlite Is Nothing Then Exit Sub
            Sqlite.Close()
            Sqlite.Dispose()
            Sqlite = Nothing
        End Sub

    End Class

End Namespace
