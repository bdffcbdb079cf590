Imports System.Linq

''' <summary>
''' The portfolio jobs (open, archive, buy/sell, operations grid, analysis table, return
''' statistics) through the forms' own handlers, on portfolios and quotes of the test's own.
''' </summary>
Public Class PortafogliTest

    ' A portfolio and its RN.
    Private Shared Function NuovoPortafoglio(ByVal nome As String) As Long
        ' Returns the largest RN in Portafogli. That is the portfolio just inserted only if each
        ' new row gets a higher RN than the rows before it.
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Portafogli (Nome) VALUES (?)", nome)
        Return CLng(Ambiente.Righe("SELECT MAX(RN) FROM Portafogli").Rows(0)(0))
    End Function

    ' A buy of quote at prezzo on the day dt, still open, as f_acquisto writes it.
    Private Shared Sub Acquisto(ByVal rnp As Long, ByVal rnt As Long, ByVal dt As Date, ByVal quote As Double, ByVal prezzo As Double)
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Operazioni (Data, RNPortafoglio, RNTitolo, Tipo, Descrizione, Importo, Quote, ValQuota, DtQuota, RNOperazione, DtAcquisto, TipoAcquisto) VALUES (?, ?, ?, 'A', 'ACQUISTO QUOTE', ?, ?, ?, ?, 0, ?, 'LOAD')",
                        dt, rnp, rnt, quote * prezzo, quote, prezzo, dt, dt)
    End Sub

    Private Shared Function Attiva(ByVal nome As String, ByVal rnp As Long) As Long
        ' Sets only the active RN and the last portfolio's name, not GeneraleRNUltimoPortafoglio.
        ' It returns rnp so a call can wrap NuovoPortafoglio, as in Attiva("P",
        ' NuovoPortafoglio("P")).
        MMain.rnportafoglio = rnp
        MMain.PreferenzeGenerali.GeneraleNomeUltimoPortafoglio = nome
        Return rnp
    End Function

    <Fact>
    Public Sub ApriPortafoglio()
        Ambiente.Prepara()
        ' Beta is inserted before Alfa, yet index 0 is expected to be Alfa. So the assertion
        ' relies on f_openport listing portfolios by name, not by RN.
        NuovoPortafoglio("Beta") : Dim rnA = NuovoPortafoglio("Alfa")
        Dim f = Momentum_X.My.MyProject.Forms.f_openport
        f.Show()
        f.listaport.SelectedIndex = 0
        f.ok.PerformClick()
        Assert.Equal(rnA, MMain.rnportafoglio)
        Assert.Equal("Alfa", MMain.PreferenzeGenerali.GeneraleNomeUltimoPortafoglio)
        ' The ok handler also stores the chosen RN in the preferences and updates frmMain's status
        ' label.
        Assert.Equal(rnA, CLng(MMain.PreferenzeGenerali.GeneraleRNUltimoPortafoglio))
        Assert.Equal("Portafoglio Attivo:   Alfa", Momentum_X.My.MyProject.Forms.frmMain.ToolStripStatusLabel.Text)
        NuovoPortafoglio("Gamma")
        ' The form is read again from My.Forms after Gamma is added. The count of 3 shows that the
        ' list is reloaded with the new portfolio.
        f = Momentum_X.My.MyProject.Forms.f_openport
        f.Show()
        Assert.Equal(3, f.listaport.Items.Count)
        f.listaport.SelectedIndex = 2
        ' annulla discards the selection at index 2, so the active portfolio stays Alfa.
        f.annulla.PerformClick()
        Assert.Equal(rnA, MMain.rnportafoglio)
    End Sub

    <Fact>
    Public Sub ArchivioNuovoEDuplicato()
        Ambiente.Prepara()
        Dim f = Momentum_X.My.MyProject.Forms.f_portafogli
        f.Show()
        ' The queued answer is taken by the name prompt that ButtonNew shows.
        Dialoghi.Rispondi("Uno")
        f.ButtonNew.PerformClick()
        ' "UNO" differs from the stored "Uno" only in case and is refused. The next queued answer,
        ' "Due", is then accepted, so the name check ignores case.
        Dialoghi.Rispondi("UNO", "Due")       ' the same name again, then another one
        f.ButtonNew.PerformClick()
        f.t_nome.Text = "Uno"                 ' Due renamed as the other one is refused
        ' "OK" answers the refusal of the rename on closing. The final list still holds Due and
        ' Uno, so the duplicate rename is not saved.
        Dialoghi.Rispondi("OK")
        f.ButtonChiudi.PerformClick()
        Assert.Equal({"Due", "Uno"}, Ambiente.Righe("SELECT Nome FROM Portafogli ORDER BY Nome").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())
    End Sub

    <Fact>
    Public Sub NomeVuotoRifiutato()
        Ambiente.Prepara()
        Dim f = Momentum_X.My.MyProject.Forms.f_portafogli
        f.Show()
        ' An empty name at the prompt creates no portfolio.
        Dialoghi.Rispondi("")
        f.ButtonNew.PerformClick()
        f.Close()
        Assert.Equal(0, Ambiente.Righe("SELECT * FROM Portafogli").Rows.Count)
    End Sub

    <Fact>
    Public Sub AcquistoAggiungeIlTitoloAlPortafoglio()
        Ambiente.Prepara()
        Attiva("P", NuovoPortafoglio("P"))
        MMain.rntitolo = TitoliTest.NuovoTitolo("Tit", "P", 10, 11, 12)
        ' dtoperaz picks the day whose close fills t_valq: the expected 11 is the second close
        ' given to NuovoTitolo. With pzoperaz 0 the price shown is that close.
        MMain.dtoperaz = New Date(2024, 1, 2) : MMain.pzoperaz = 0
        Dim f As New f_acquisto
        f.Show()
        Assert.Equal(Format(11, "0.000"), f.t_valq.Text)        ' the close of the day
        f.o_tipo1.Checked = True
        f.t_quote.Text = "10"
        f.ok.PerformClick()
        Dim r = Ambiente.Righe("SELECT Tipo, Quote, Importo, RNOperazione FROM Operazioni").Rows.Cast(Of DataRow).Single()
        ' Importo 110 is 10 quotes × the close 11. RNOperazione 0 marks the new buy as open.
        Assert.Equal({"A", "10", "110", "0"}, r.ItemArray.Select(Function(v) CStr(v)).ToArray())
        ' A buy also puts the title in TitoliPortafoglio.
        Assert.Equal(1, Ambiente.Righe("SELECT * FROM TitoliPortafoglio WHERE RNTitolo=?", MMain.rntitolo).Rows.Count)
    End Sub

    ' Open buys of 10 and 5 quotes, a sale of 12: the first buy is closed by the sale's RN, the
    ' second keeps 3 quotes open; a sale with nothing held is refused.
    <Fact>
    Public Sub VenditaCollegaGliAcquistiAperti()
        Ambiente.Prepara()
        Dim rnp = Attiva("P", NuovoPortafoglio("P"))
        MMain.rntitolo = TitoliTest.NuovoTitolo("Tit", "P", 8, 8, 8)
        Acquisto(rnp, MMain.rntitolo, New Date(2024, 1, 1), 10, 8)
        Acquisto(rnp, MMain.rntitolo, New Date(2024, 1, 2), 5, 8)
        MMain.dtoperaz = New Date(2024, 1, 3) : MMain.pzoperaz = 9
        Dim f As New f_acquisto
        f.Show()
        ' The maximum saleable quantity is the sum of the open buys: 10 + 5 = 15.
        Assert.Equal("15", f.l_numqmax.Text)
        f.o_tipo2.Checked = True
        f.t_quote.Text = "12"
        f.ok.PerformClick()
        ' Rows in RN order: 0 and 1 are the two buys, 2 is the sale.
        Dim t = Ambiente.Righe("SELECT RN, Tipo, Quote, Importo, RNOperazione FROM Operazioni ORDER BY RN")
        Dim vendita = CLng(t.Rows(2)("RN"))
        Assert.Equal("V", t.Rows(2)("Tipo"))
        Assert.Equal(vendita, CLng(t.Rows(0)("RNOperazione")))
        ' The sale of 12 takes all 10 quotes of the first buy, which is closed with the sale's RN.
        ' It takes 2 of the second buy, which keeps 3 quotes: Importo 3 × 8 = 24, still open with
        ' RNOperazione 0.
        Assert.Equal({3.0, 24.0, 0.0}, {CDbl(t.Rows(1)("Quote")), CDbl(t.Rows(1)("Importo")), CDbl(t.Rows(1)("RNOperazione"))})
        ' a sale of more than the 3 quotes held is refused
        Dim h As New f_acquisto
        h.Show()
        h.o_tipo2.Checked = True
        ' Only 3 quotes are still open, so a sale of 5 is refused. "OK" answers the message and no
        ' row is added.
        h.t_quote.Text = "5"
        Dialoghi.Rispondi("OK")
        h.ok.PerformClick()
        h.Close()
        Assert.Equal(3, Ambiente.Righe("SELECT * FROM Operazioni").Rows.Count)
        ' This title has no buys, so the sale is refused before any quantity is entered.
        MMain.rntitolo = TitoliTest.NuovoTitolo("Niente", "P", 8)
        Dim g As New f_acquisto
        g.Show()
        g.o_tipo2.Checked = True
        Dialoghi.Rispondi("OK")
        g.ok.PerformClick()
        Assert.Equal(0, Ambiente.Righe("SELECT * FROM Operazioni WHERE RNTitolo=?", MMain.rntitolo).Rows.Count)
    End Sub

    <Fact>
    Public Sub GrigliaOperazioniImportoEdElimina()
        Ambiente.Prepara()
        Dim rnp = Attiva("P", NuovoPortafoglio("P"))
        Dim rnt = TitoliTest.NuovoTitolo("Tit", "P", 8)
        Acquisto(rnp, rnt, New Date(2024, 1, 1), 10, 8)
        Acquisto(rnp, rnt, New Date(2024, 1, 2), 1, 8)
        Dim f As New f_gridoper
        f.Show()
        ' In this grid, column 14 holds the quotes, 13 the amount and 15 the unit price. Editing
        ' the quotes to 4 recomputes the amount as 4 × 8 = 32.
        f.DataGridView1.CurrentCell = f.DataGridView1(14, 0)
        f.DataGridView1.BeginEdit(False)
        f.DataGridView1.EditingControl.Text = "4"
        f.DataGridView1.EndEdit()
        Assert.Equal(32.0, CDbl(f.DataGridView1(13, 0).Value))
        ' Moving the current cell to row 1 commits row 0's edit before salva writes it.
        f.DataGridView1.CurrentCell = f.DataGridView1(14, 1)   ' the row is committed on leaving it
        f.salva.PerformClick()
        Dim r = Ambiente.Righe("SELECT Quote, Importo FROM Operazioni ORDER BY RN").Rows(0)
        Assert.Equal({4.0, 32.0}, {CDbl(r(0)), CDbl(r(1))})
        ' An amount on a row without unit price leaves the units, and Salva takes the cell still in edit.
        f.DataGridView1(15, 1).Value = 0
        f.DataGridView1.CurrentCell = f.DataGridView1(13, 1)
        f.DataGridView1.BeginEdit(False)
        f.DataGridView1.EditingControl.Text = "50"
        f.salva.PerformClick()
        r = Ambiente.Righe("SELECT Quote, Importo FROM Operazioni ORDER BY RN").Rows(1)
        Assert.Equal({1.0, 50.0}, {CDbl(r(0)), CDbl(r(1))})
        ' "Sì" confirms the deletion. The table is expected to be empty after elimina and closing.
        Dialoghi.Rispondi("Sì")
        f.elimina.PerformClick()
        f.Close()
        Assert.Equal(0, Ambiente.Righe("SELECT * FROM Operazioni").Rows.Count)
    End Sub

    ' Every button that writes the grid, and closing it, takes a cell still in edit.
    <Theory>
    <InlineData("rileggi")>
    <InlineData("VisualizzaTutte")>
    <InlineData("NuovaOper")>
    <InlineData("chiudi")>
    Public Sub GrigliaOperazioniSalvaLaCellaInModifica(ByVal bottone As String)
        Ambiente.Prepara()
        Acquisto(Attiva("P", NuovoPortafoglio("P")), TitoliTest.NuovoTitolo("Tit", "P", 8), Today, 10, 8)
        Dim f As New f_gridoper
        f.Show()
        f.DataGridView1.CurrentCell = f.DataGridView1(14, 0)
        f.DataGridView1.BeginEdit(False)
        f.DataGridView1.EditingControl.Text = "4"
        ' If the pressed button opens f_scegli, the dialog is cancelled. Only the save of the
        ' pending edit is checked.
        Dialoghi.AlModale("f_scegli", Sub(s) CType(s, f_scegli).Cancel_Button.PerformClick())
        ' Picks the pressed button by Name among the four, so each InlineData value must match one
        ' of them.
        Dim premuto = {f.rileggi, f.VisualizzaTutte, f.NuovaOper, f.chiudi}.First(Function(b) b.Name = bottone)
        premuto.PerformClick()
        ' Each button, or closing the form, must first commit the cell still in edit (the 4 typed
        ' into the quotes).
        Assert.Equal(4.0, CDbl(Ambiente.Righe("SELECT Quote FROM Operazioni").Rows(0)(0)))
        f.Close()
    End Sub

    <Fact>
    Public Sub TabellaAnalisiEsportaHtml()
        Ambiente.Prepara()
        Dim rnp = Attiva("Mio", NuovoPortafoglio("Mio"))
        ' Sixty closes of 10 + sin(i / 5), between 9 and 11, give the indicators enough history.
        Dim rnt = TitoliTest.NuovoTitolo("Tit", "P", Enumerable.Range(0, 60).Select(Function(i) 10 + Math.Sin(i / 5.0)).ToArray())
        Dim rnt2 = TitoliTest.NuovoTitolo("Due", "P", 5, 6, 7)
        ' Two titles: ElabGrid and the export work only on grids of more than one row (f_segf.ElabGrid and EsportaHtlm).
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO TitoliPortafoglio (RNPortafoglio, NP, RNTitolo) VALUES (?, 1, ?), (?, 2, ?)", rnp, rnt, rnp, rnt2)
        Dim f As New f_segf
        f.Show()
        ' LoadGrid fills the rows and ElabGrid computes them, so they are called in that order.
        f.LoadGrid()
        f.ElabGrid()
        Assert.Equal(2, f.DataGridView1.RowCount)
        f.esporta.PerformClick()
        f.Close()
        ' The export goes under path_db, with any trailing backslash trimmed, in Export\Html. It
        ' is named after the active portfolio ("Mio") and today's date.
        Dim html = File.ReadAllText(Path.Combine(MMain.path_db.TrimEnd("\"c), "Export", "Html", "Mio_" & Format(Now, "yyyyMMdd") & ".htm"))
        Assert.Contains("Tit", html)
    End Sub

    ' The secondary signal of the stochastic (column 32): on the last quote the stochastic (base 14,
    ' average 3) crosses its average upward at about 46 over 41. Its own band (the average at least
    ' 50 + 50 * soglia%, or the stochastic at most 50 - 50 * soglia%) keeps it at soglia 0 and
    ' drops it at soglia 80.
    <Fact>
    Public Sub SegnaleSecondarioStocasticoSullaSuaBanda()
        Ambiente.Prepara()
        Dim rnp = Attiva("Mio", NuovoPortafoglio("Mio"))
        ' The closes rise from 10 to 24, fall to 18, then turn up to 19 and 22. That last turn
        ' makes the stochastic cross its average on the final quote.
        Dim chiusure = {10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24, 23, 22, 21, 20, 19, 18, 19, 22.0}
        Dim rnt = TitoliTest.NuovoTitolo("Zero", "P", chiusure)
        Dim rnt2 = TitoliTest.NuovoTitolo("Ottanta", "P", chiusure)
        MMain.EseguiSQL(MMain.DBConnessione2, "UPDATE Titoli SET AttivazioneTSSec=-1")
        ' Only the second title gets soglia 80. With soglia 0 the band is average ≥ 50 or
        ' stochastic ≤ 50, and the stochastic at about 46 passes. With 80 it is average ≥ 90 or
        ' stochastic ≤ 10, and neither 41 nor 46 qualifies.
        MMain.EseguiSQL(MMain.DBConnessione2, "UPDATE Titoli SET TSSecSogliaPercStocastico=80 WHERE RN=?", rnt2)
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO TitoliPortafoglio (RNPortafoglio, NP, RNTitolo) VALUES (?, 1, ?), (?, 2, ?)", rnp, rnt, rnp, rnt2)
        Dim f As New f_segf
        f.Show()
        f.LoadGrid()
        f.ElabGrid()
        ' Column 20 holds the title's RN. Keying column 32's flag by it avoids assuming the row
        ' order.
        Dim flag = Enumerable.Range(0, 2).ToDictionary(Function(k) CLng(f.DataGridView1(20, k).Value), Function(k) CStr(f.DataGridView1(32, k).Value))
        Assert.Equal({"1", "0"}, {flag(rnt), flag(rnt2)})
        f.Close()
    End Sub

    ' 10 quotes bought at 10 on 01/01/2024, last close 12 on 01/07/2024 (182 days): return 20%,
    ' annualised 20 / 182 * 365.
    <Fact>
    Public Sub RendimentoAnnualizzato()
        Ambiente.Prepara()
        Dim rnp = Attiva("P", NuovoPortafoglio("P"))
        Dim rnt = TitoliTest.NuovoTitolo("Tit", "P", 10)
        ' The second close, 12 on 1 July 2024, is the last quote that the return is measured to.
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Valori (RNTitolo, Data, Chiusura) VALUES (?, ?, 12)", rnt, New Date(2024, 7, 1))
        Acquisto(rnp, rnt, New Date(2024, 1, 1), 10, 10)
        Dim f As New f_anap
        f.Show()
        f.LoadGrid()
        f.ElabGrid()
        ' Cost 10 × 10 = 100, value 10 × 12 = 120, so 20%. Annualised: 20 / 182 × 365 ≈ 40.11.
        Assert.Equal(100.0, CDbl(f.t_importo.Text), 3)
        Assert.Equal(120.0, CDbl(f.t_capitale.Text), 3)
        Assert.Equal(Format(20, "0.00"), f.t_perctot.Text)
        Assert.Equal(Format(20 / 182 * 365, "0.00"), f.t_percann.Text)
        f.Close()
    End Sub

    ' The tab page that holds c becomes the one shown, so that c's button can be pressed.
    Private Shared Sub Scheda(ByVal c As Control)
        ' TitoliTest.TabDi gives the TabPage containing c. Its parent is taken to be a TabControl.
        Dim t = TitoliTest.TabDi(c)
        CType(t.Parent, TabControl).SelectedTab = t
    End Sub

    ''' <summary>
    ''' The first column of every row of the query, as strings.
    ''' </summary>
    Private Shared Function Colonna(ByVal sql As String, ParamArray valori() As Object) As String()
        Return Ambiente.Righe(sql, valori).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray()
    End Function

    <Fact>
    Public Sub EliminaPortafoglio()
        Ambiente.Prepara()
        ' "Via" is the active portfolio and the one deleted. "Resta" is left in the list.
        Dim resta = NuovoPortafoglio("Resta") : Attiva("Via", NuovoPortafoglio("Via"))
        Dim f = Momentum_X.My.MyProject.Forms.f_portafogli
        f.Show()
        Dialoghi.Rispondi("Sì")
        f.ButtonElimina.PerformClick()
        Assert.Equal("Resta", f.l_prop.Text)
        Assert.Equal({"Resta"}, Colonna("SELECT Nome FROM Portafogli"))
        ' Deleting the active portfolio clears rnportafoglio to 0 and resets frmMain's status
        ' label.
        Assert.Equal(0L, CLng(MMain.rnportafoglio))
        Assert.Equal("Nessun Portafoglio Attivo.", Momentum_X.My.MyProject.Forms.frmMain.ToolStripStatusLabel.Text)
        ' ButtonAttiva activates the portfolio now shown, the only one left.
        f.ButtonAttiva.PerformClick()         ' the portfolio left is the one activated
        f.Close()
        Assert.Equal(resta, CLng(MMain.rnportafoglio))
    End Sub

    ' "Aggiungi": Yes adds the title chosen in f_scegli, No the whole basket of the chosen title.
    <Fact>
    Public Sub AggiungiTitoloEPaniere()
        Ambiente.Prepara()
        Attiva("P", NuovoPortafoglio("P"))
        ' Uno is in basket X, Due and Tre in basket Y. Setting Ticker3 to the name lets f_scegli
        ' find each title by typing its name into the ticker search.
        Dim t1 = TitoliTest.NuovoTitolo("Uno", "X", 1), t2 = TitoliTest.NuovoTitolo("Due", "Y", 1), t3 = TitoliTest.NuovoTitolo("Tre", "Y", 1)
        MMain.EseguiSQL(MMain.DBConnessione2, "UPDATE Titoli SET Ticker3=Nome")
        MMain.fscegli = 0
        Dim f = Momentum_X.My.MyProject.Forms.f_portafogli
        f.Show()
        Scheda(f.aggiungi)
        ' Yes with "Uno" adds that title alone. No with "Tre" adds all of basket Y: Due and Tre,
        ' in NP order t1, t2, t3.
        For Each scelta In {({"Sì", "Uno"}), ({"No", "Tre"})}
            Dialoghi.Rispondi(scelta(0))
            Dialoghi.AlModale("f_scegli", Sub(s)
                                                  CType(s, f_scegli).t_cercaticker.Text = scelta(1)
                                                  CType(s, f_scegli).cercaticker.PerformClick()
                                              End Sub)
            f.aggiungi.PerformClick()
        Next
        f.Close()
        Assert.Equal({t1, t2, t3}.Select(Function(x) CStr(x)), Colonna("SELECT RNTitolo FROM TitoliPortafoglio ORDER BY NP"))
    End Sub

    ' "Elimina Titolo" removes the title and its operations from the portfolio; "Su" moves a
    ' title up.
    <Fact>
    Public Sub RimuoviTitoloERiordina()
        Ambiente.Prepara()
        Dim rnp = Attiva("P", NuovoPortafoglio("P"))
        Dim t = {"Uno", "Due", "Tre"}.Select(Function(n) TitoliTest.NuovoTitolo(n, "X", 1)).ToArray()
        For i = 0 To 2
            ' NP runs 0, 1, 2, and each title gets one buy, so both the order and the removed
            ' operations can be checked.
            MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO TitoliPortafoglio (RNPortafoglio, NP, RNTitolo) VALUES (?, ?, ?)", rnp, i, t(i))
            Acquisto(rnp, t(i), New Date(2024, 1, 1), 1, 1)
        Next
        Dim f = Momentum_X.My.MyProject.Forms.f_portafogli
        f.Show()
        Scheda(f.eliminatitolo)
        f.DataGridView1.CurrentCell = f.DataGridView1(0, 1)
        ' Removing the middle row (Due) leaves Tre as the current row. muovisu then moves Tre
        ' above Uno.
        f.eliminatitolo.PerformClick()
        Assert.Equal("Tre", f.DataGridView1.CurrentRow.Cells(0).Value)
        f.muovisu.PerformClick()
        f.Close()
        Assert.Equal({"Tre", "Uno"}, Colonna("SELECT Nome FROM Titoli, TitoliPortafoglio WHERE Titoli.RN=RNTitolo ORDER BY NP"))
        ' Only Due's operation is deleted, and the other titles' buys stay.
        Assert.Equal({CStr(t(0)), CStr(t(2))}, Colonna("SELECT RNTitolo FROM Operazioni ORDER BY RNTitolo"))
    End Sub

    ' Asset allocation: f_genass (age 35, ultra-conservative, 1 year: 7% shares, 37% cash, 56%
    ' bonds) fills the targets, "Salva" writes them to a .maa model and "Carica" reads them back.
    <Fact>
    Public Sub AssetAllocationGenassEModello()
        Dim cartella = Ambiente.Prepara()
        Attiva("P", NuovoPortafoglio("P"))
        Dim modello = Path.Combine(cartella, "Modelli", "Prudente.maa")
        Dim scegliFile As Action(Of Form) = Sub(d)
                                                ' The file dialog's editable ComboBox takes the
                                                ' model's path; the dialog's AcceptButton is then
                                                ' pressed.
                                                d.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = modello
                                                d.AcceptButton.PerformClick()
                                            End Sub
        Dim f = Momentum_X.My.MyProject.Forms.f_portafogli
        f.Show()
        Scheda(f.ButtonGeneraAsset)
        Dialoghi.AlModale("f_genass", Sub(g)
                                              CType(g, f_genass).t_eta.Text = "35"
                                              CType(g, f_genass).genera.PerformClick()
                                          End Sub)
        f.ButtonGeneraAsset.PerformClick()
        Dim campi = {f.t_percsicav, f.t_percazionari, f.t_percbilanciati, f.t_percflessibili, f.t_percobbligazionari, f.t_percliquidita}
        ' The fields in the order of campi: SICAV 0, shares 7, balanced 0, flexible 0, bonds 56,
        ' cash 37.
        Assert.Equal({0.0, 7, 0, 0, 56, 37}, campi.Select(Function(c) CDbl(c.Text)))
        Dialoghi.Dialogo(scegliFile)
        f.ButtonSalvaAsset.PerformClick()
        ' Salva writes the model as one line per field, with each box's text in the order of
        ' campi.
        Assert.Equal(campi.Select(Function(c) c.Text), File.ReadAllLines(modello))
        ' After 50 is typed, Carica restores the model's 7. After closing, the stored row holds
        ' the model's values, not the 50.
        f.t_percazionari.Text = "50"
        Dialoghi.Dialogo(scegliFile)
        f.ButtonCaricaAsset.PerformClick()
        f.Close()
        Assert.Equal({0.0, 7, 0, 0, 56, 37}, Ambiente.Righe("SELECT PercSICAV, PercAzionari, PercBilanciati, PercFlessibili, PercObbligazionari, PercLiquidita FROM Portafogli").Rows(0).ItemArray.Select(Function(v) CDbl(v)))
    End Sub

    ' Auto-refresh of f_segf every 5 s: a new close of today shows in the grid without a click.
    <Fact>
    Public Sub TabellaAnalisiAggiornaDaSola()
        Ambiente.Prepara()
        Dim rnp = Attiva("Mio", NuovoPortafoglio("Mio"))
        Dim rnt = TitoliTest.NuovoTitolo("Tit", "P", Enumerable.Range(0, 60).Select(Function(i) 10 + Math.Sin(i / 5.0)).ToArray())
        Dim rnt2 = TitoliTest.NuovoTitolo("Due", "P", 5, 6, 7)
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO TitoliPortafoglio (RNPortafoglio, NP, RNTitolo) VALUES (?, 1, ?), (?, 2, ?)", rnp, rnt, rnp, rnt2)
        Dim f As New f_segf
        f.Show()
        f.LoadGrid()
        f.ElabGrid()
        ' The answer is the interval in seconds: "5" becomes a Timer interval of 5000 ms.
        Dialoghi.Rispondi("5")
        f.refreshlab.PerformClick()
        Assert.Equal(5000, f.timer1.Interval)
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Valori (RNTitolo, Data, Chiusura) VALUES (?, ?, 99)", rnt, Today)
        Dim fine = Now.AddSeconds(10)
        ' Waits up to 10 s, pumping messages so the form's timer can tick. It stops as soon as
        ' column 12 of the first row shows the new close of 99.
        Do While Now < fine AndAlso Val(f.DataGridView1(12, 0).Value) <> 99
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        Assert.Equal(99.0, CDbl(f.DataGridView1(12, 0).Value))
        ' stopagg stops the auto-refresh by disabling the timer.
        f.stopagg.PerformClick()
        Assert.False(f.timer1.Enabled)
        f.Close()
    End Sub

    ' Unregistered (LicDEMA = 0), frmMain_Load hides the DEMA menu item and f_grafse_Load the DEMA
    ' buttons, even if they were shown.
    <Fact>
    Public Sub DemaNascostoSenzaLicenza()
        Ambiente.Prepara()
        ' In the prepared environment VerFormat1 leaves LicDEMA at 0, as the next assertion
        ' checks.
        MMain.VerFormat1()
        Assert.Equal(0, MMain.LicDEMA)
        Dim m = Momentum_X.My.MyProject.Forms.frmMain
        ' Made visible first so the test shows that Load hides it. Available is checked because
        ' Visible reads false on items that are not on screen.
        m.AnalisiBacktestDEMA.Visible = True
        m.Show()
        Assert.False(m.AnalisiBacktestDEMA.Available)
        Assert.False(m.ToolStripSeparator16.Available)
        MMain.rntitolo = TitoliTest.NuovoTitolo("Tit", "P", 1, 2, 3)
        Dim g As New f_grafse
        ' The same for f_grafse: its Load must hide the DEMA buttons and their separator even
        ' after they were made visible.
        g.VisualDEMA.Visible = True
        g.Show()
        Assert.All({g.VisualDEMA, g.EditDatiDEMA, g.ApriPortDEMA, CType(g.Separat_DEMA, ToolStripItem)}, Sub(b) Assert.False(b.Available))
        g.Close()
        m.Close()
    End Sub

End Class
