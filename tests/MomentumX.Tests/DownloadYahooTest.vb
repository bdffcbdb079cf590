Imports System.Linq

''' <summary>
''' The Yahoo downloads (history, end-of-day by hand and by timer1, basket lists) and the ticker
''' bar, through frmMain's menu items and handlers, against the quote server of stubs/QuoteServer
''' started on 127.0.0.1 over quote files of the test's own.
''' </summary>
Public Class DownloadYahooTest

    ' The quote server on a free port over its own folder, and the URL preferences pointing at it.
    Private Class Server
        Implements IDisposable
        Public ReadOnly Cartella As String = Path.Combine(Path.GetTempPath(), "quote-" & Guid.NewGuid().ToString("N"))
        Private ReadOnly processo As Process

        Public Sub New()
            Directory.CreateDirectory(Cartella)
            Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
            l.Start()
            Dim porta As Integer = CType(l.LocalEndpoint, Net.IPEndPoint).Port
            l.Stop()
            Dim exe As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(Server).Assembly.Location), "../../../../stubs/QuoteServer/bin/Release/QuoteServer.exe"))
            processo = Process.Start(New ProcessStartInfo("mono", """" & exe & """ " & porta & " """ & Cartella & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            processo.StandardOutput.ReadLine()
            With MMain.PreferenzeGenerali
                .YahooAvanzateWebStoriciP1 = "http://127.0.0.1:" & porta & "/table.csv?s="
                .YahooAvanzateWebEODP1 = "http://127.0.0.1:" & porta & "/"
                .YahooAvanzateWebPAginaRicerca = "http://127.0.0.1:" & porta & "/p/it/cpi/index.html"
            End With
        End Sub

        ' A quote file: name, then rows "yyyy-MM-dd,open,high,low,close,volume".
        Public Sub Quote(ByVal ticker As String, ByVal nome As String, ByVal ParamArray righe() As String)
            Dim f As String = Path.Combine(Cartella, ticker.Replace("\", "/") & ".csv")
            Directory.CreateDirectory(Path.GetDirectoryName(f))
            File.WriteAllLines(f, {"# " & nome, "Date,Open,High,Low,Close,Volume"}.Concat(righe))
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            processo.Kill()
            processo.WaitForExit()
        End Sub
    End Class

    Private Shared ReadOnly Property Main As frmMain
        Get
            Return Momentum_X.My.MyProject.Forms.frmMain
        End Get
    End Property

    ' A fresh data folder, the tests after the update off, a list Prova.lis of the tickers.
    Private Shared Sub Prepara(ByVal ParamArray tickers() As String)
        Ambiente.Prepara()
        Main.timer1.Enabled = False
        With MMain.PreferenzeGenerali
            .YahooAzioniTestSLTP = 0 : .YahooAzioniTestPTL = 0 : .YahooAzioniTestTSPr = 0 : .YahooAzioniTestTSL = 0
            .YahooAzioniImporta = 1 : .YahooAzioniCreaTitoli = 1 : .YahooAzioniImportDescrizione = 1
            .YahooStoriciScaricaUltimi5Anni = 0 : .YahooStoriciScaricaPeriodo = 1
            .YahooStoriciScaricaPeriodoDal = "02/01/2024" : .YahooStoriciScaricaPeriodoAl = "05/01/2024"
        End With
        File.WriteAllLines(MMain.path_db & "Liste Titoli Yahoo/Prova.lis", tickers.Select(Function(t) t & ";" & t))
        Main.frmMain_Activated(Nothing, EventArgs.Empty)          ' the list combos offer the folder's lists
        Main.c_Storicallista.Text = "Prova"
        Main.c_EODlista.Text = "Prova"
    End Sub

    Private Shared Function Valori(ByVal ticker As String) As DataTable
        Return Ambiente.Righe("SELECT Data, Chiusura, Differenza, Apertura, Minimo, Massimo, Volume FROM Valori, Titoli WHERE Titoli.RN=Valori.RNTitolo AND Ticker3=? ORDER BY Data", ticker)
    End Function

    Private Shared Sub Tick()
        GetType(frmMain).GetMethod("timer1_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Main, {Nothing, EventArgs.Empty})
    End Sub

    ' History of the period 2-5 January 2024 for ENI.MI and XXX (which the server doesn't
    ' know): ENI.MI is created with its four days, nothing is made for XXX.
    <Fact>
    Public Sub ScaricaStorici()
        Prepara("ENI.MI", "XXX")
        Using s As New Server()
            s.Quote("ENI.MI", "ENI SPA", "2023-12-29,9.8,10.1,9.7,10,500", "2024-01-02,10,10.5,9.9,10.2,1000", "2024-01-03,10.2,10.4,10,10.3,1100",
                    "2024-01-04,10.3,10.3,9.5,9.27,1200", "2024-01-05,9.3,9.9,9.2,9.27,1300", "2024-01-08,9.3,9.4,9.2,9.3,900")
            Main.ScaricaDaYahooToolStripMenuItem.PerformClick()
        End Using
        Dim v As DataTable = Valori("ENI.MI")
        Assert.Equal({#1/2/2024#, #1/3/2024#, #1/4/2024#, #1/5/2024#}, v.Rows.Cast(Of DataRow).Select(Function(r) CDate(r(0))).ToArray())
        Assert.Equal({10.0, 10.2, 9.9, 10.5, 1000.0}, {3, 1, 4, 5, 6}.Select(Function(i) CDbl(v.Rows(0)(i))).ToArray())
        Assert.Equal(1, Ambiente.Righe("SELECT COUNT(*) FROM Titoli").Rows(0)(0))
        Assert.Equal("Fine Elaborazione !", Main.ToolStripStatusLabel.Text)
    End Sub

    ' Rules: each day's change is against the close of the day before (the first day against the
    ' archive's last close before it), and a second download of the same dates updates the rows
    ' (a corrected close, the changes after it) without duplicating them.
    <Fact>
    Public Sub SecondoDownloadAggiornaSenzaDuplicare()
        Prepara("ENI.MI")
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Titoli (Nome, Ticker3) VALUES ('Eni', 'ENI.MI')")
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Valori (RNTitolo, Data, Chiusura) VALUES (1, ?, 8)", #12/29/2023#)
        Using s As New Server()
            s.Quote("ENI.MI", "ENI SPA", "2024-01-02,10,10.5,9.9,10,1000", "2024-01-03,10.2,10.4,10,11,1100", "2024-01-04,10.3,10.3,9.5,9.9,1200")
            Main.ScaricaDaYahooToolStripMenuItem.PerformClick()
            Assert.Equal({25.0, 10.0, -10.0}, Valori("ENI.MI").Rows.Cast(Of DataRow).Skip(1).Select(Function(r) Math.Round(CDbl(r(2)), 6)).ToArray())
            s.Quote("ENI.MI", "ENI SPA", "2024-01-02,10,10.5,9.9,10,1000", "2024-01-03,10.2,10.4,10,12,1100", "2024-01-04,10.3,10.3,9.5,9.9,1200")
            Main.ScaricaDaYahooToolStripMenuItem.PerformClick()
        End Using
        Dim v As DataTable = Valori("ENI.MI")
        Assert.Equal(4, v.Rows.Count)
        Assert.Equal({8.0, 10.0, 12.0, 9.9}, v.Rows.Cast(Of DataRow).Select(Function(r) CDbl(r(1))).ToArray())
        Assert.Equal({25.0, 20.0, -17.5}, v.Rows.Cast(Of DataRow).Skip(1).Select(Function(r) Math.Round(CDbl(r(2)), 6)).ToArray())
        Assert.Equal("Eni", Ambiente.Righe("SELECT Nome FROM Titoli").Rows(0)(0))
    End Sub

    ' End-of-day download of today's quotes; the name comes from the page (import of the
    ' descriptions on); an unknown ticker's "N/A" line writes nothing.
    <Fact>
    Public Sub ScaricaDatiOdierni()
        Prepara("G.MI", "XXX")
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Titoli (Nome, Ticker3) VALUES ('Gen', 'G.MI')")
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Valori (RNTitolo, Data, Chiusura) VALUES (1, ?, 20)", Today.AddDays(-3))
        Using s As New Server()
            s.Quote("FTSEMIB/G.MI", "ASSICURAZIONI GENERALI", Format(Today.AddDays(-1), "yyyy-MM-dd") & ",21,22,20,21,100", Format(Today, "yyyy-MM-dd") & ",21,23,20.5,21.5,300")
            Main.ScaricaToolStripMenuItem.PerformClick()
        End Using
        Dim v As DataTable = Valori("G.MI")
        Assert.Equal(2, v.Rows.Count)
        Assert.Equal({CDbl(Today.ToOADate()), 21.5, 7.5, 21, 20.5, 23, 300}, {0, 1, 2, 3, 4, 5, 6}.Select(Function(i) If(i = 0, CDate(v.Rows(1)(0)).ToOADate(), Math.Round(CDbl(v.Rows(1)(i)), 6))).ToArray())
        Assert.Equal("ASSICURAZIONI GENERALI", Ambiente.Righe("SELECT Nome FROM Titoli").Rows(0)(0))
        Assert.Equal(1, Ambiente.Righe("SELECT COUNT(*) FROM Titoli").Rows(0)(0))
    End Sub

    ' Timed download: timer1 downloads when a full cycle has passed, the menu item is checked, it's
    ' a weekday (when limited to weekdays) and the time is inside the window (when limited); the
    ' daily launch runs once in its minute on weekdays.
    <Fact>
    Public Sub DownloadCiclicoEGiornaliero()
        Prepara("G.MI")
        Dim feriale As Boolean = Weekday(Now, FirstDayOfWeek.Monday) <= 5
        Using s As New Server()
            s.Quote("G.MI", "GENERALI", Format(Today, "yyyy-MM-dd") & ",21,23,20.5,21.5,300")
            With MMain.PreferenzeGenerali
                .YahooTemporizzaCiclaMinuti = 1 : .YahooTemporizzaLimitaFeriali = 1 : .YahooTemporizzaLancioGiornaliero = 0
                .YahooTemporizzaLimitaIntervallo = 1 : .YahooTemporizzaLimitaIntervalloDalle = "00:00" : .YahooTemporizzaLimitaIntervalloAlle = "00:00"
            End With
            Main.RipetiCiclicamenteIlDownloadToolStripMenuItem.Checked = True
            MMain.oralancio = Now.AddMinutes(-2)
            Tick()
            Assert.Equal(0, Valori("G.MI").Rows.Count)
            MMain.PreferenzeGenerali.YahooTemporizzaLimitaIntervalloAlle = "23:59"
            Tick()
            Assert.Equal(If(feriale, 1, 0), Valori("G.MI").Rows.Count)
            MMain.PreferenzeGenerali.YahooTemporizzaLimitaFeriali = 0
            MMain.oralancio = Now.AddSeconds(-30)
            MMain.EseguiSQL(MMain.DBConnessione2, "DELETE FROM Valori")
            Tick()
            Assert.Equal(0, Valori("G.MI").Rows.Count)
            Main.RipetiCiclicamenteIlDownloadToolStripMenuItem.Checked = False
            ' The daily launch at this minute: once, however many ticks.
            MMain.PreferenzeGenerali.YahooTemporizzaLancioGiornaliero = 1
            MMain.PreferenzeGenerali.YahooTemporizzaLancioGiornalieroAlle = Format(Now, "HH:mm")
            MMain.eodagg = False
            Tick()
            Assert.Equal(If(feriale, 1, 0), Valori("G.MI").Rows.Count)
            MMain.EseguiSQL(MMain.DBConnessione2, "DELETE FROM Valori")
            Tick()
            Assert.Equal(0, Valori("G.MI").Rows.Count)
            MMain.PreferenzeGenerali.YahooTemporizzaLancioGiornaliero = 0
        End Using
    End Sub

    ' The EOD bar's minutes box of a main window loaded as at the start sets the cycle.
    <Fact>
    Public Sub MinutiDellaBarraEOD()
        Prepara()
        Main.Close()
        MMain.nochangemin = -1
        Main.Show()
        Try
            Main.t_EODminuti.Text = "2"
            Assert.Equal(2, MMain.PreferenzeGenerali.YahooTemporizzaCiclaMinuti)
        Finally
            Main.Close()
        End Try
    End Sub

    ' The basket FTSEMIB (asked by InputBox) becomes "Liste Titoli Yahoo/FTSEMIB.lis" with
    ' its tickers and names, and the list combos offer it; an unknown basket writes no list.
    <Fact>
    Public Sub ScaricaListaPaniere()
        Prepara()
        Using s As New Server()
            s.Quote("FTSEMIB/ENI.MI", "ENI SPA", "2024-01-02,10,10,10,10,1")
            s.Quote("FTSEMIB/ISP.MI", "INTESA SANPAOLO SPA ORDINARIE", "2024-01-02,3,3,3,3,1")
            s.Quote("^MIB30", "INDICE", "2024-01-02,3,3,3,3,1")
            Dialoghi.Rispondi("FTSEMIB")
            Main.ToolStripMenuItem6.PerformClick()
            Dialoghi.Rispondi("NESSUNO")
            Main.ToolStripMenuItem6.PerformClick()
        End Using
        Assert.Equal({"ENI.MI;ENI SPA", "ISP.MI;INTESA SANPAOLO SPA ORDI"}, File.ReadAllLines(MMain.path_db & "Liste Titoli Yahoo/FTSEMIB.lis"))
        Assert.False(File.Exists(MMain.path_db & "Liste Titoli Yahoo/NESSUNO.lis"))
        Assert.Contains("FTSEMIB", Main.c_EODlista.Items.Cast(Of Object).Select(Function(x) CStr(x)))
    End Sub

    ' After the end-of-day download the ticker bar shows each title's close and change
    ' of today.
    <Fact>
    Public Sub BarraTickerDaiDatiOdierni()
        Prepara("ENI.MI", "G.MI")
        Using s As New Server()
            s.Quote("ENI.MI", "ENI", Format(Today.AddDays(-1), "yyyy-MM-dd") & ",10,10,10,10,1", Format(Today, "yyyy-MM-dd") & ",10,10,9,9.5,1")
            s.Quote("G.MI", "GENERALI", Format(Today.AddDays(-1), "yyyy-MM-dd") & ",20,20,20,20,1", Format(Today, "yyyy-MM-dd") & ",20,21,20,21,1")
            Main.ScaricaToolStripMenuItem.PerformClick()
        End Using
        MMain.PreferenzeGenerali.TickerBarTickerVisualizzato = "Ticker3"
        MMain.PreferenzeGenerali.TickerBarListaTitoli = "1,2"
        Main.CreaBarraTicker()
        GetType(frmMain).GetMethod("TimerTicker_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Main, {Nothing, EventArgs.Empty})
        Assert.Equal({"ENI.MI 9.500 -5.00%", "G.MI 21.000 5.00%"}, Main.TickerToolStrip.Items.Cast(Of ToolStripItem).Skip(2).Select(Function(i) i.Text).ToArray())
    End Sub

End Class
