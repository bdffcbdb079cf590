''' <summary>
''' The market scan (f_scan) with the filters built by f_filtris, on three titles with six
''' daily quotes each up to today (the scan's default date).
''' </summary>
Public Class ScanTest

    ' Nome, Tipo, FlagTrading, closes and volumes from five days ago up to today.
    Private Shared Sub Quote()
        Ambiente.Prepara()
        Titolo("ENI", "TITOLO", -1, {10, 10, 10, 10, 10, 11}, {100, 100, 100, 100, 100, 200})
        Titolo("FIAT", "TITOLO", 0, {20, 20, 20, 20, 22, 21.5}, {1000, 1000, 1000, 1000, 1000, 500})
        Titolo("FTSE MIB", "INDICE", 0, {100, 100, 100, 100, 100, 98}, {0, 0, 0, 0, 0, 0})
    End Sub

    Private Shared Sub Titolo(ByVal nome As String, ByVal tipo As String, ByVal flag As Integer, ByVal chiusure() As Double, ByVal volumi() As Double)
        ' GGBaseROC 2: the indicator ROC is the change over two quotes.
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Titoli (Nome, Tipo, Paniere, FlagTrading, GGBaseROC) VALUES (?, ?, 'MIB', ?, 2)", nome, tipo, flag)
        Dim rn As Integer = CInt(Ambiente.Righe("SELECT MAX(RN) FROM Titoli").Rows(0)(0))
        For g As Integer = 0 To 5
            MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Valori (RNTitolo, Data, Chiusura, Volume) VALUES (?, ?, ?, ?)", rn, Today.AddDays(g - 5), chiusure(g), volumi(g))
        Next
    End Sub

    ' Names of the rows the scan shows.
    Private Shared Function Titoli(ByVal f As f_scan) As String
        Dim nomi As New List(Of String)
        For Each riga As DataGridViewRow In f.DataGridView1.Rows
            If riga.Visible Then nomi.Add(CStr(riga.Cells(3).Value))
        Next
        Return String.Join("|", nomi)
    End Function

    ' The scan on today with no filter: every title, with the 1-day, 5-day and volume changes.
    <Fact>
    Public Sub ScansioneSenzaFiltri()
        Quote()
        Dim f As New f_scan
        f.Show()
        f.aggiorna.PerformClick()
        Assert.Equal("FTSE MIB|ENI|FIAT", Titoli(f))
        Dim attesi(,) As Double = {{-2, -2, 0}, {10, 10, 100}, {-2.2727, 7.5, -50}}
        For r As Integer = 0 To 2
            Assert.Equal(attesi(r, 0), CDbl(f.DataGridView1.Item(6, r).Value), 3)
            Assert.Equal(attesi(r, 1), CDbl(f.DataGridView1.Item(7, r).Value), 3)
            Assert.Equal(attesi(r, 2), CDbl(f.DataGridView1.Item(9, r).Value), 3)
        Next
        ' N days is the quotes back, here 1: FIAT 21.5 against 22.
        f.t_ngg.Text = "1"
        f.aggiorna.PerformClick()
        Assert.Equal(-2.2727, CDbl(f.DataGridView1.Item(7, 2).Value), 3)
        ' Then with two filters: the titles rising today.
        f.list1.Items.Add(Filtro("Titoli.Tipo", "=", "TITOLO"))
        f.list1.Items.Add(Filtro("Valori.Differenza%", ">", "0"))
        f.check1.CheckState = CheckState.Checked
        f.aggiorna.PerformClick()
        Assert.Equal("ENI", Titoli(f))
        f.Close()
    End Sub

    ' The filter that f_filtris gives back to "Agg. Nuovo".
    Private Shared Function Filtro(ByVal campo As String, ByVal oper As String, ByVal valore As String) As String
        Dim filtris As New f_filtris
        filtris.Show()
        filtris.c_campo.SelectedItem = campo
        filtris.c_oper.SelectedItem = oper
        filtris.c_valore.Text = valore
        filtris.ok.PerformClick()
        Return MMain.scanlistpar
    End Function

    ' Each kind of filter, made with f_filtris as "Agg. Nuovo" does and applied to the scan, keeps
    ' exactly the titles that satisfy it (indicator: ROC over 2 quotes).
    <Theory>
    <InlineData("Valori.Valore", ">", "21,2", "FTSE MIB|FIAT")>
    <InlineData("Valori.Differenza%", "<", "-2,1", "FIAT")>
    <InlineData("Valori.Diff%5gg", ">=", "7", "ENI|FIAT")>
    <InlineData("Valori.Volume", ">=", "500", "FIAT")>
    <InlineData("Valori.Diff%Vol", "<", "0", "FIAT")>
    <InlineData("Valori.Indicatore", "=", "-2", "FTSE MIB")>
    <InlineData("Valori.Valore", ">", "1000", "")>
    <InlineData("Titoli.Tipo", "=", "INDICE", "FTSE MIB")>
    <InlineData("Titoli.FlagTrading", "=", "No", "FTSE MIB|FIAT")>
    Public Sub OgniFiltroTieneITitoliCheLoSoddisfano(ByVal campo As String, ByVal oper As String, ByVal valore As String, ByVal attesi As String)
        Quote()
        Dim f As New f_scan
        f.Show()
        f.list1.Items.Add(Filtro(campo, oper, valore))
        f.combo1.SelectedIndex = 1
        f.check1.CheckState = CheckState.Checked
        f.aggiorna.PerformClick()
        f.list1.SelectedIndex = 0
        Assert.Equal(attesi, Titoli(f))
        f.Close()
    End Sub

    ' One title in the scan (the SQL filter keeps only the index) still gets its changes computed.
    <Fact>
    Public Sub UnSoloTitolo()
        Quote()
        Dim f As New f_scan
        f.Show()
        f.list1.Items.Add(Filtro("Titoli.Tipo", "=", "INDICE"))
        f.check1.CheckState = CheckState.Checked
        f.aggiorna.PerformClick()
        Assert.Equal(-2, CDbl(f.DataGridView1.Item(7, 0).Value), 3)
        f.Close()
    End Sub

    ' The indicators over 3 quotes (the title's base set to 3) on the last of six days. Historical
    ' volatility (6): the differences 1, 2, 3 deviate from their window's mean 2, so the value is
    ' Sqrt(2 / 3) * Sqrt(252). Stochastic (4): a flat window (22, 22, 22) keeps the previous raw
    ' value, 100, so the smoothed values 50, 75 go on to 87.5 and 93.75.
    <Theory>
    <InlineData(6, "GGBaseVolatilita", New Double() {0, 0, 0, 1, 2, 3}, 12.96148)>
    <InlineData(4, "GGBaseStocastico", New Double() {0, 1, 2, 2, 2, 2}, 93.75)>
    Public Sub IndicatoreSuTreQuote(ByVal indicatore As Integer, ByVal base As String, ByVal valori() As Double, ByVal atteso As Double)
        Ambiente.Prepara()
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Titoli (Nome, Tipo, Paniere, " & base & ") VALUES ('ENI', 'TITOLO', 'MIB', 3)")
        Dim rn As Integer = CInt(Ambiente.Righe("SELECT MAX(RN) FROM Titoli").Rows(0)(0))
        For g As Integer = 0 To 5
            MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Valori (RNTitolo, Data, Chiusura, Differenza) VALUES (?, ?, ?, ?)", rn, Today.AddDays(g - 5), 20 + valori(g), valori(g))
        Next
        Dim f As New f_scan
        f.Show()
        f.combo1.SelectedIndex = indicatore
        f.aggiorna.PerformClick()
        Assert.Equal(atteso, CDbl(f.DataGridView1.Item(10, 0).Value), 3)
        f.Close()
    End Sub

    ' With the comma as decimal separator (f_impint) the filters compare the same numbers.
    <Fact>
    Public Sub FiltroConLaVirgolaDecimale()
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sDecimal", ",")
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sThousand", ".")
        Try
            Quote()
            Dim f As New f_scan
            f.Show()
            f.list1.Items.Add(Filtro("Valori.Differenza%", "<", "-2,1"))
            f.check1.CheckState = CheckState.Checked
            f.aggiorna.PerformClick()
            Assert.Equal("FIAT", Titoli(f))
            f.Close()
        Finally
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sDecimal", ".")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sThousand", ",")
            MMain.ImpostaCultura()
        End Try
    End Sub

End Class
