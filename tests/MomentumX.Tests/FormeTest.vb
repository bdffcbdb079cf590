Imports System.Linq

''' <summary>
''' Every form of the program opens (its resources included) and closes, through its default
''' instance (My.Forms) or, for the forms without one, its constructor.
''' </summary>
Public Class FormeTest

    <Fact>
    Public Sub OgniFinestraSiApre()
        Ambiente.Prepara()
        ' A title with quotes in a portfolio with one purchase: the forms that show the chosen
        ' title (rntitolo) or the active portfolio (rnportafoglio) read them on Load.
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker1) VALUES ('ENI', 'TITOLO', 'FTSE MIB', 'ENI.MI')")
        For g As Integer = 0 To 59
            MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume) VALUES (1, ?, ?, ?, ?, ?, 1000)",
                            New Date(2024, 1, 1).AddDays(g), 10 + g / 10, 9.5 + g / 10, 10.5 + g / 10, 10 + g / 10)
        Next
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Portafogli (Nome) VALUES ('Prova')")
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO TitoliPortafoglio (RNPortafoglio, RNTitolo, NP) VALUES (1, 1, 1)")
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Operazioni (Data, RNPortafoglio, RNTitolo, Tipo, Descrizione, Importo, Quote, ValQuota, DtQuota) VALUES (?, 1, 1, 'A', 'Acquisto', 1000, 100, 10, ?)",
                        New Date(2024, 1, 2), New Date(2024, 1, 2))
        MMain.rntitolo = 1
        MMain.rnportafoglio = 1
        MMain.dtoperaz = Now                ' f_acquisto's date, as its menus set it
        MMain.PreferenzeGenerali.GeneraleNomeUltimoPortafoglio = "Prova"
        MMain.PreferenzeGenerali.GeneraleRNUltimoPortafoglio = 1

        Dim forme = Momentum_X.My.MyProject.Forms
        Dim tipi = GetType(frmMain).Assembly.GetTypes().Where(Function(t) GetType(Form).IsAssignableFrom(t) AndAlso Not t.IsAbstract).OrderBy(Function(t) t.Name).ToList()
        Dim errori As New List(Of String)
        ' Messages of the Load handlers are answered (see DatabaseTest.Risposte) and listed.
        Using r As New DatabaseTest.Risposte("")
            For Each tipo In tipi
                Try
                    Dim p = forme.GetType().GetProperty(tipo.Name)
                    Dim f = CType(If(p IsNot Nothing, p.GetValue(forme), Activator.CreateInstance(tipo)), Form)
                    f.Show()
                    Application.DoEvents()
                    f.Close()
                Catch ex As Exception
                    errori.Add(tipo.Name & ": " & If(ex.InnerException, ex).ToString())
                End Try
            Next
            Console.WriteLine("Forme aperte: " & tipi.Count & "; messaggi: " & String.Join(" | ", r.Messaggi))
        End Using
        Assert.True(tipi.Count >= 40)
        Assert.Empty(errori)
    End Sub

    ' ? > Videocorso: video 15 is found by its file name in Filmati, as the others are.
    <Fact>
    Public Sub Video15Trovato()
        Ambiente.Prepara()
        File.Create(MMain.path_db.Replace("\", "/") & "Filmati/15 Comandi di Utilità e Gestione delle Aree di Lavoro.wmv").Close()
        Dim avvisi As Integer = 0
        Dialoghi.Dialogo(Sub(d As Form)
                             avvisi += 1
                             d.Close()
                         End Sub)
        Dim f As New f_videocorso
        f.Show()
        f.filmato15.PerformClick()
        f.Close()
        Assert.Equal(0, avvisi)
    End Sub

End Class
