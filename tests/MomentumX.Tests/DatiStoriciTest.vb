Imports System.Linq

''' <summary>
''' Real-time update from an Excel workbook (TimerExcel, EseguiAggiornaDaExcel) and the bulk
''' processing of the stored quotes (f_split).
''' </summary>
Public Class DatiStoriciTest

    ' The toggle "Agg. da Excel" starts TimerExcel, whose ticks write the rows of the sheet
    ' in Valori. Dati/AggiornaRT.xls, sheet "Quotazioni", columns B to I (A is empty): ticker, close,
    ' diff %, open, min, max, volume, date; rows ENI.MI, XXX.MI (no title has it), G.MI.
    <Fact>
    Public Sub AggiornaDaExcelCiclico()
        Ambiente.Prepara()
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker2) VALUES ('Eni', 'TITOLO', 'Italia', 'ENI.MI')")
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker2) VALUES ('Generali', 'TITOLO', 'Italia', 'G.MI')")
        With MMain.PreferenzeGenerali
            .ExcelFilePerAggiornamento = Path.Combine(Path.GetDirectoryName(GetType(DatiStoriciTest).Assembly.Location), "Dati", "AggiornaRT.xls")
            .ExcelNomeFoglioPerAggiornamento = "Quotazioni"
            .ExcelVisualizzaOpzioni = 0
            .ExcelRipetiCiclicamenteSecondi = "1"
            .ExcelDefColonnaTicker = MMain.ExcelCol2Pos("B") : .ExcelDefColonnaClose = MMain.ExcelCol2Pos("C")
            .ExcelDefColonnaDiff = MMain.ExcelCol2Pos("D") : .ExcelDefColonnaOpen = MMain.ExcelCol2Pos("E")
            .ExcelDefColonnaMin = MMain.ExcelCol2Pos("F") : .ExcelDefColonnaMax = MMain.ExcelCol2Pos("G")
            .ExcelDefColonnaVolume = MMain.ExcelCol2Pos("H") : .ExcelDefColonnaData = MMain.ExcelCol2Pos("I")
        End With
        Dim f As frmMain = Momentum_X.My.MyProject.Forms.frmMain
        f.CiclaAggExcel.Checked = False
        f.CiclaAggExcel.PerformClick()
        Dim fine As Date = Now.AddSeconds(3.5)
        Do While Now < fine
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        f.CiclaAggExcel.PerformClick()
        Assert.False(f.TimerExcel.Enabled)

        ' Several ticks, one row a title: the later ticks updated it.
        Dim v As DataTable = Ambiente.Righe("SELECT Ticker2, Data, Chiusura, Differenza, Apertura, Minimo, Massimo, Volume FROM Valori, Titoli WHERE Titoli.RN=Valori.RNTitolo ORDER BY Ticker2")
        Assert.Equal(2, v.Rows.Count)
        Assert.Equal("ENI.MI", v.Rows(0)(0))
        Assert.Equal(#6/10/2024#, CDate(v.Rows(0)(1)))
        Assert.Equal({15.5, 1.5, 15.2, 15.1, 15.6, 120000.0}, Enumerable.Range(2, 6).Select(Function(i) CDbl(v.Rows(0)(i))).ToArray())
        Assert.Equal("G.MI", v.Rows(1)(0))
        Assert.Equal(22.25, CDbl(v.Rows(1)(2)))
    End Sub

    ' Split dividing by 2, all titles, only the quotes of 2 and 3 June.
    <Fact>
    Public Sub SplitPerDueSoloNelPeriodo()
        Dim s As f_split = ApriSplit()
        s.r_split.Checked = True
        s.r_dividi.Checked = True
        s.t_valore.Text = "2"
        s.r_periodo.Checked = True
        s.DTPicker1.Value = #6/2/2024#
        s.DTPicker2.Value = #6/3/2024#
        Esegui(s)
        Dim v As DataTable = Ambiente.Righe("SELECT Apertura, Minimo, Massimo, Chiusura FROM Valori ORDER BY Data")
        Assert.Equal({10.0, 9.0, 11.0, 10.0}, v.Rows(0).ItemArray.Select(Function(x) CDbl(x)).ToArray())
        Assert.Equal({10.0, 9.5, 10.5, 10.0}, v.Rows(1).ItemArray.Select(Function(x) CDbl(x)).ToArray())
        Assert.Equal(15.0, CDbl(v.Rows(2)(3)))
    End Sub

    ' Daily % changes recomputed from the closes, all titles, all dates.
    <Fact>
    Public Sub RicalcolaDifferenze()
        Dim s As f_split = ApriSplit()
        s.r_differenze.Checked = True
        s.r_alldata.Checked = True
        Esegui(s)
        Dim v As DataTable = Ambiente.Righe("SELECT Differenza FROM Valori ORDER BY Data")
        Assert.Equal({0.0, 100.0, 50.0}, v.Rows.Cast(Of DataRow)().Select(Function(r) Math.Round(CDbl(r(0)), 4)).ToArray())
    End Sub

    ' A MetaStock update whose first close is half the stored one (a 2:1 split) halves the levels
    ' drawn on the title's chart (SplitGrafico) and rewrites the quotes from the file.
    <Fact>
    Public Sub SplitDaMetastockRiscalaIlGrafico()
        Dim ms As String = Path.Combine(Ambiente.Prepara(), "MS")
        MetaStockTest.ScriviMS(ms, 1, "ENI", "ENI.MI", {{1050102, 10, 11, 9, 10.5, 1000}, {1050103, 10.5, 13, 10, 12.5, 900}})
        MMS2Mom.ImportaDirMS(ms, 1, 1, -1, 0, 0, 0)
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO ElementiGrafici (RNTitolo, Tipo, ValoreP1, ValoreP2, ValoreP3) VALUES (1, 'LINE', 12, 10, 0)")
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO SLeTP (RNTitolo, Tipo, Valore) VALUES (1, '<', 11)")
        MetaStockTest.ScriviMS(ms, 1, "ENI", "ENI.MI", {{1050102, 5, 5.5, 4.5, 5.25, 2000}, {1050103, 5.25, 6.5, 5, 6.25, 1800}})
        MMain.PreferenzeGenerali.MetastockImportaDatiRecentiVerificaSplit = -1
        MMS2Mom.ImportaDirMS(ms, 1, 1, -1, -1, 0, 0)
        MMain.PreferenzeGenerali.MetastockImportaDatiRecentiVerificaSplit = 0
        Assert.Equal({6.0, 5.0, 0.0, 5.5}, Ambiente.Righe("SELECT ValoreP1, ValoreP2, ValoreP3, Valore FROM ElementiGrafici, SLeTP").Rows(0).ItemArray.Select(Function(x) CDbl(x)).ToArray())
        Assert.Equal(6.25, CDbl(Ambiente.Righe("SELECT Chiusura FROM Valori ORDER BY Data").Rows(1)(0)))
    End Sub

    ' f_split open on a title with closes 10, 20, 30 on 1 to 3 June 2024.
    Private Function ApriSplit() As f_split
        Ambiente.Prepara()
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker1) VALUES ('Eni', 'TITOLO', 'Italia', 'ENI.MI')")
        For g As Integer = 1 To 3
            MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) VALUES (1, ?, ?, ?, ?, ?, 100, 0)",
                            New Date(2024, 6, g), g * 10, g * 10 - 1, g * 10 + 1, g * 10)
        Next
        Dim s As New f_split
        s.Show()
        s.r_alltitoli.Checked = True
        Return s
    End Function

    ' Runs the processing, answering "Sì" (the message box's first button) to its confirmation.
    Private Sub Esegui(ByVal s As f_split)
        Dialoghi.Dialogo(Sub(d As Form) d.Controls.OfType(Of Button)().First().PerformClick())
        s.eseguicancellazione.PerformClick()
        s.Close()
    End Sub

End Class
