Imports Mono.Data.Sqlite

''' <summary>
''' A data folder of the test's own, set up as MMain.Avvio sets up the folder of the exe: the data
''' folders, the two databases made from the shipped schemas, the culture, the connections.
''' </summary>
Public Module Ambiente

    Public ReadOnly CartellaSchemi As String = Path.Combine(Path.GetDirectoryName(GetType(Ambiente).Assembly.Location), "Schema")

    Public Function Prepara() As String
        Dim cartella As String = Path.Combine(Path.GetTempPath(), "momx-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(cartella)
        Dialoghi.Azzera()
        MMain.CloseAllConn()
        MMain.ImpostaCultura()
        MMain.path_db = cartella & "\"
        MMain.path_htm = cartella & "\"
        For Each sotto As String In MMain.CartelleDati
            Directory.CreateDirectory(Path.Combine(cartella, sotto.Replace("\", "/")))
        Next
        CreaDatabase(Path.Combine(cartella, "MomDatiVX.mdb"), "MomDatiVX.sql")
        CreaDatabase(Path.Combine(cartella, "MomDatiVXPrototipoVuoto.mdb"), "MomDatiVX.sql")
        CreaDatabase(Path.Combine(cartella, "MomSistemaVX.mdb"), "MomSistemaVX.sql")
        MMain.ReadPreferenze()
        MMain.name_db = MMain.path_db & "MomSistemaVX.mdb"
        MMain.name_db2 = MMain.path_db & "MomDatiVX.mdb"
        MMain.ApriDatabase()
        MMain.rnportafoglio = 0
        MMain.rntitolo = 0
        Return cartella
    End Function

    Private Sub CreaDatabase(ByVal nomefile As String, ByVal schema As String)
        Using conn As New SqliteConnection("Data Source=" & nomefile)
            conn.Open()
            Using cmd As New SqliteCommand(File.ReadAllText(Path.Combine(CartellaSchemi, schema)), conn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>Runs a query on the test's data database and gives back its rows.</summary>
    Public Function Righe(ByVal sql As String, ByVal ParamArray valori() As Object) As DataTable
        Return MMain.LeggiTabella(MMain.DBConnessione2, sql, valori)
    End Function

End Module
