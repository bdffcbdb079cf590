Imports System.Linq

''' <summary>
''' The title jobs (archive, grid editor, bulk properties, genetic optimisation) through the forms'
''' own handlers, on titles and quotes of the test's own.
''' </summary>
Public Class TitoliTest

    ' A title of basket pan with the closes chiusure from 01/01/2024 on, one a day.
    Friend Shared Function NuovoTitolo(ByVal nome As String, ByVal pan As String, ParamArray chiusure() As Double) As Long
        ' Commento starts as 'vecchio' and Tipo as 'Azioni' so that later tests can tell the
        ' titles a job rewrote from those it left alone.
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Titoli (Nome, Tipo, Paniere, Commento) VALUES (?, 'Azioni', ?, 'vecchio')", nome, pan)
        ' The new RN is read back as MAX(RN), which holds only because nothing else inserts titles
        ' between the two statements; the tests run one at a time.
        Dim rn As Long = CLng(Ambiente.Righe("SELECT MAX(RN) FROM Titoli").Rows(0)(0))
        MMain.UpdateDefaultTitoli(rn)
        For i As Integer = 0 To chiusure.Length - 1
            ' Quote i falls on 1 January 2024 plus i days, so the eleven or twenty closes of the
            ' genetic tests all lie inside the 2024 window those tests type in.
            MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Valori (RNTitolo, Data, Chiusura) VALUES (?, ?, ?)", rn, New Date(2024, 1, 1).AddDays(i), chiusure(i))
        Next
        Return rn
    End Function

    Private Shared Function Conta(ByVal sql As String, ParamArray valori() As Object) As Integer
        ' Takes the first column of the first row, so the query must return at least one row, as a
        ' COUNT(*) always does.
        Return CInt(Ambiente.Righe(sql, valori).Rows(0)(0))
    End Function

    ' The tab page that holds the control, to be chosen before its buttons can be pressed.
    Friend Shared Function TabDi(ByVal c As Control) As TabPage
        ' Walks up the Parent chain. The control must sit inside a TabPage, or the walk reaches
        ' Nothing and the next Parent access throws.
        Do Until TypeOf c Is TabPage : c = c.Parent : Loop
        Return c
    End Function

    <Fact>
    Public Sub NuovoTitoloConDefaultEModifica()
        Ambiente.Prepara()
        Dim f = Momentum_X.My.MyProject.Forms.f_titoli
        f.Show()
        ' The answer is queued before the click, so the name prompt that nuovo opens receives
        ' "Titolo Prova", the name the SELECT below looks up.
        Dialoghi.Rispondi("Titolo Prova")
        f.nuovo.PerformClick()
        f.t_ticker1.Text = "TPR.MI"
        f.t_note1.Text = "nota breve"
        f.ck_stoploss.Checked = True
        f.t_tsprggmm1.Text = "7"
        f.ButtonChiudi.PerformClick()
        Dim r = Ambiente.Righe("SELECT * FROM Titoli WHERE Nome='Titolo Prova'").Rows(0)
        Assert.Equal("TPR.MI", r("Ticker1"))
        Assert.Equal("nota breve", r("NoteBreve"))
        ' AllarmeSL comes back as a Yes/No field, so CBool turns the checkbox's True into a
        ' Boolean for the assertion.
        Assert.True(CBool(r("AllarmeSL")))
        Assert.Equal(7, CInt(r("TSPrGGMediaM1")))
        Assert.Equal(50, CInt(r("GGMediaM2")))   ' default of a new title
    End Sub

    ' A title just made in the archive (a name only) is at once in the picker's tree, in a basket.
    <Fact>
    Public Sub NuovoTitoloSubitoNelSelettore()
        Ambiente.Prepara()
        NuovoTitolo("Altro", "P")
        ' At this point only "Altro" exists, so only it becomes a TITOLO; "DELTA" is made after
        ' this and keeps whatever the archive gives it.
        MMain.EseguiSQL(MMain.DBConnessione2, "UPDATE Titoli SET Tipo='TITOLO'")
        Dim f = Momentum_X.My.MyProject.Forms.f_titoli
        f.Show()
        Dialoghi.Rispondi("DELTA")
        f.nuovo.PerformClick()
        ' Reset before the picker opens, as CercaConScegli also does.
        MMain.fscegli = 0
        Dim cartella As String = ""
        ' The handler runs when f_scegli opens modally. It reads the parent node of "DELTA" in the
        ' flattened tree, then cancels so that cercatit returns.
        Dialoghi.AlModale("f_scegli", Sub(s)
                                          Dim sc = CType(s, f_scegli)
                                          cartella = GraficoAvanzatoTest.Nodi(sc.tree.Nodes).First(Function(n) n.Text = "DELTA").Parent.Text
                                          sc.Cancel_Button.PerformClick()
                                      End Sub)
        f.cercatit.PerformClick()
        f.Close()
        Assert.Equal("Nuovi Titoli", cartella)
    End Sub

    <Fact>
    Public Sub EliminaTitoloNonLasciaRighe()
        Ambiente.Prepara()
        Dim altro = NuovoTitolo("Altro", "P", 5, 6)
        Dim rn = NuovoTitolo("Via", "P", 1, 2, 3)
        ' Each dependent table gets one row for the title to delete and one for "altro". The check
        ' can then tell a targeted delete from a wiped table.
        For Each tabella In {"Allarmi", "DatiGenetico", "ElementiGrafici", "Operazioni", "SLeTP", "TitoliPortafoglio"}
            MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO " & tabella & " (RNTitolo) VALUES (?)", rn)
            MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO " & tabella & " (RNTitolo) VALUES (?)", altro)
        Next
        ' elimina acts on MMain.rntitolo, so the title is chosen before the form shows.
        MMain.rntitolo = rn
        Dim f = Momentum_X.My.MyProject.Forms.f_titoli
        f.Show()
        Dialoghi.Rispondi("Sì")
        f.elimina.PerformClick()
        f.Close()
        Assert.Equal(0, Conta("SELECT COUNT(*) FROM Titoli WHERE RN=?", rn))
        ' Valori is checked too. Its rows come from NuovoTitolo, two for "altro" and three for
        ' "Via".
        For Each tabella In {"Allarmi", "DatiGenetico", "ElementiGrafici", "Operazioni", "SLeTP", "TitoliPortafoglio", "Valori"}
            Assert.Equal(0, Conta("SELECT COUNT(*) FROM " & tabella & " WHERE RNTitolo=?", rn))
            Assert.NotEqual(0, Conta("SELECT COUNT(*) FROM " & tabella & " WHERE RNTitolo=?", altro))
        Next
    End Sub

    <Fact>
    Public Sub GrigliaTitoliSalva()
        Ambiente.Prepara()
        Dim rn = NuovoTitolo("Griglia", "P")
        Dim f As New f_gridtitoli
        f.Show()
        ' The grid is bound to a DataTable. Edits made straight to its row reach the database only
        ' through salva.
        Dim t As DataTable = f.DataGridView1.DataSource
        t.Rows(0)("Ticker2") = "GRI.DE"
        t.Rows(0)("GGMediaM1") = 33
        f.salva.PerformClick()
        f.Close()
        Dim r = Ambiente.Righe("SELECT Ticker2, GGMediaM1 FROM Titoli WHERE RN=?", rn).Rows(0)
        Assert.Equal("GRI.DE", r(0))
        Assert.Equal(33, CInt(r(1)))
    End Sub

    ' Every button that writes the grid, and closing it, takes a cell still in edit.
    <Theory>
    <InlineData("salva")>
    <InlineData("rileggi")>
    <InlineData("titoli")>
    <InlineData("proprieta")>
    <InlineData("chiudi")>
    Public Sub GrigliaTitoliSalvaLaCellaInModifica(ByVal bottone As String)
        Ambiente.Prepara()
        NuovoTitolo("Griglia", "P")
        Dim f As New f_gridtitoli
        f.Show()
        ' Column 3 is the cell whose edit must end up in Commento, as the assertion below checks.
        f.DataGridView1.CurrentCell = f.DataGridView1(3, 0)
        f.DataGridView1.BeginEdit(False)
        ' Typing into the editing control leaves the value only in the editor, not yet committed
        ' to the cell. Each button must commit it before writing.
        f.DataGridView1.EditingControl.Text = "nuovo"
        ' proprieta opens f_proptitoli modally. Cancelling it lets the click return with the grid
        ' already written.
        Dialoghi.AlModale("f_proptitoli", Sub(d) CType(d, f_proptitoli).Cancel.PerformClick())
        Dim premuto = {f.salva, f.rileggi, f.titoli, f.proprieta, f.chiudi}.First(Function(b) b.Name = bottone)
        premuto.PerformClick()
        Assert.Equal("nuovo", CStr(Ambiente.Righe("SELECT Commento FROM Titoli").Rows(0)(0)))
        f.Close()
        ' Closes the default f_titoli instance that the "titoli" button may have opened, so it
        ' does not carry over to the next test.
        Momentum_X.My.MyProject.Forms.f_titoli.Close()
    End Sub

    <Fact>
    Public Sub ProprietaSoloCampiSpuntatiEPaniereScelto()
        Ambiente.Prepara()
        ' Two titles in PanA and one in PanB. B1 must keep 'vecchio' because the basket filter
        ' excludes it.
        Dim a1 = NuovoTitolo("A1", "PanA"), a2 = NuovoTitolo("A2", "PanA"), b1 = NuovoTitolo("B1", "PanB")
        Dim f As New f_proptitoli
        f.Show()
        ' Only the ticked field is applied. The Tipo typed below has no tick, so every row keeps
        ' 'Azioni'.
        f.ch_applica02.Checked = True
        f.t_commento.Text = "nuovo"
        f.combo1.Text = "Fondi"          ' Tipo, not ticked
        f.r_paniere.Checked = True
        f.c_paniere.Text = "PanA"
        Dialoghi.Rispondi("Sì")
        f.OK.PerformClick()
        f.Close()
        Dim t = Ambiente.Righe("SELECT RN, Commento, Tipo FROM Titoli ORDER BY RN")
        ' ORDER BY RN returns the titles in creation order: A1, A2, B1.
        Assert.Equal({"nuovo", "nuovo", "vecchio"}, t.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(1))).ToArray())
        Assert.All(t.Rows.Cast(Of DataRow), Sub(r) Assert.Equal("Azioni", r(2)))
    End Sub

    ' EMA(2) crosses above EMA(3) at the close 12 and below at 13: one trade of (10000-2)/12 shares
    ' (the minimum entry commission is 2), so the fitness is 10000 + 1 * 9998/12.
    <Fact>
    Public Sub FitnessDiUnaCoppiaFissa()
        Ambiente.Prepara()
        MMain.rntitolo = NuovoTitolo("Gen", "P", 10, 10, 10, 10, 10, 12, 14, 16, 15, 13, 12, 12)
        Dim g As New f_genetico
        g.Show()
        ' Dates are typed day first and cover all of 2024, so every close from 1 to 12 January is
        ' simulated.
        g.t_ini.Text = "01/01/2024" : g.t_fin.Text = "31/12/2024" : g.t_capitale.Text = "10000"
        ' These are the fixed periods of the two EMAs in the comment above, 2 and 3.
        g.t_parres4.Text = "2" : g.t_parres5.Text = "3"
        g.calc.PerformClick()
        ' The expected value is 10000 + 833.1667 = 10833.1667, compared to one decimal place. Val
        ' reads the text with a dot as decimal separator.
        Assert.Equal(10000 + 9998 / 12, Val(g.t_capitale2.Text), 1)
        g.Close()
    End Sub

    <Fact>
    Public Sub GeneticoDaTitoliScriveEApplica()
        Ambiente.Prepara()
        MMain.rntitolo = NuovoTitolo("Gen", "P", 10, 10, 10, 10, 10, 12, 14, 16, 15, 13, 12, 12, 11, 10, 11, 13, 15, 14, 12, 11)
        Dim ft = Momentum_X.My.MyProject.Forms.f_titoli
        ft.Show()
        ft.TabControl1.SelectedTab = TabDi(ft.ElaboraGenetico)
        ft.ElaboraGenetico.PerformClick()
        ' The click opens f_genetico without a modal loop, so it is found among the open forms.
        ' Single fails if none or more than one is open.
        Dim g = Application.OpenForms.OfType(Of f_genetico)().Single()
        g.t_ini.Text = "01/01/2024" : g.t_fin.Text = "31/12/2024"
        ' A population of 6 over 3 generations keeps the search short. The bounds 2–4 and 3–6
        ' limit the two EMA periods it tries.
        g.t_popol.Text = "6" : g.t_gener.Text = "3"
        g.t_parlb4.Text = "2" : g.t_parub4.Text = "4" : g.t_parlb5.Text = "3" : g.t_parub5.Text = "6"
        g.ricors.PerformClick()
        Assert.NotEqual(0, Conta("SELECT COUNT(*) FROM DatiGenetico WHERE RNTitolo=?", MMain.rntitolo))
        ' The run writes exactly one log, named after the title "Gen", in LogGenetico under the
        ' database folder.
        Assert.Single(Directory.GetFiles(Path.Combine(MMain.path_db.TrimEnd("\"c), "LogGenetico"), "Gen_*.log"))
        ' applicaval copies these two values into the title's TSPrGGMediaM1 and TSPrGGMediaM2,
        ' which the last assertion checks as 3 and 5.
        g.t_parres4.Text = "3" : g.t_parres5.Text = "5"
        g.applicaval.PerformClick()
        ' "Consulta Valori" shows f_gridgene modally: a timer reads its grid and closes it.
        Dim righe As Integer = -1
        Dim orologio As New Timer With {.Interval = 100}
        AddHandler orologio.Tick, Sub()
                                      ' Stopped first so the handler runs only once. If the tick
                                      ' never comes, righe stays -1 and the count assertion fails.
                                      orologio.Stop()
                                      Dim gg = Momentum_X.My.MyProject.Forms.f_gridgene
                                      ' The grid's placeholder new row is left out, so only rows
                                      ' with data are counted.
                                      righe = gg.DataGridView1.Rows.Cast(Of DataGridViewRow).Count(Function(x) Not x.IsNewRow)
                                      gg.Close()
                                  End Sub
        orologio.Start()
        g.grigliadati.PerformClick()
        g.Close()
        ft.Close()
        ' Compared with the whole DatiGenetico table, not just this title's rows, because the grid
        ' is expected to show them all.
        Assert.Equal(Conta("SELECT COUNT(*) FROM DatiGenetico"), righe)
        Dim r = Ambiente.Righe("SELECT TSPrGGMediaM1, TSPrGGMediaM2 FROM Titoli WHERE RN=?", MMain.rntitolo).Rows(0)
        Assert.Equal({3, 5}, {CInt(r(0)), CInt(r(1))})
    End Sub

    ' The values of one row as text, a Yes/No as -1/0.
    Private Shared Function Testi(ByVal r As DataRow) As String()
        ' CInt of True gives -1, so checkboxes stored as Yes/No read "-1", and False would read
        ' "0".
        Return r.ItemArray.Select(Function(v) If(TypeOf v Is Boolean, CStr(CInt(v)), CStr(v))).ToArray()
    End Function

    ' Notes, moving averages, alarm flags and TS parameters of an existing title, stored when the
    ' form closes (SaveCampi).
    <Fact>
    Public Sub CampiNoteMedieAllarmiTS()
        Ambiente.Prepara()
        MMain.rntitolo = NuovoTitolo("Campi", "P", 1)
        Dim f = Momentum_X.My.MyProject.Forms.f_titoli
        f.Show()
        f.t_note2.Text = "nota lunga" : f.c_note1.Text = "Acquisto"
        f.t_ggmm2.Text = "40" : f.ck_mm3.Checked = True
        f.ck_takeprofit.Checked = True : f.ck_ptlribasso.Checked = True
        f.ch_AttivaTSPR.Checked = True : f.t_tsprggmm2.Text = "30" : f.t_sogliarsi.Text = "12"
        f.ButtonChiudi.PerformClick()
        Dim r = Ambiente.Righe("SELECT NoteLungo, OperativitaBreve, GGMediaM2, AttivazioneMM3, AllarmeTP, AllarmePerfDown, AttivazioneTSPr, TSPrGGMediaM2, TSSecSogliaPercRSI FROM Titoli").Rows(0)
        ' The expected texts follow the column order of the SELECT above.
        Assert.Equal({"nota lunga", "Acquisto", "40", "-1", "-1", "-1", "-1", "30", "12"}, Testi(r))
    End Sub

    ' "Cerca Titolo": the title found by its ticker in f_scegli becomes the record shown.
    <Fact>
    Public Sub CercaConScegli()
        Ambiente.Prepara()
        MMain.rntitolo = NuovoTitolo("Primo", "P", 1)
        Dim rn = NuovoTitolo("Secondo", "P", 1)
        ' Only the second title has a Ticker3, and the picker's search for "SEC" must find it from
        ' part of the ticker.
        MMain.EseguiSQL(MMain.DBConnessione2, "UPDATE Titoli SET Ticker3='SEC.MI' WHERE RN=?", rn)
        MMain.fscegli = 0
        Dim f = Momentum_X.My.MyProject.Forms.f_titoli
        f.Show()
        Dialoghi.AlModale("f_scegli", Sub(s)
                                              CType(s, f_scegli).t_cercaticker.Text = "SEC"
                                              CType(s, f_scegli).cercaticker.PerformClick()
                                          End Sub)
        f.cercatit.PerformClick()
        ' The pick replaces MMain.rntitolo, and the form reloads the record, as the name check
        ' shows.
        Assert.Equal(rn, MMain.rntitolo)
        Assert.Equal("Secondo", f.t_nome.Text)
        f.Close()
    End Sub

    ' "Pagina Yahoo" hands the title page (the preference's address + Ticker3) to the desktop's
    ' opener: a recording xdg-open of the test's own, first on PATH, stands in for the browser.
    <Fact>
    Public Sub PaginaYahoo()
        Dim cartella = Ambiente.Prepara()
        MMain.rntitolo = NuovoTitolo("Yah", "P", 1)
        MMain.EseguiSQL(MMain.DBConnessione2, "UPDATE Titoli SET Ticker3='YAH.MI' WHERE RN=?", MMain.rntitolo)
        Dim aperto = Path.Combine(cartella, "aperto.txt"), opener = Path.Combine(cartella, "xdg-open")
        ' The shell script writes its first argument, the address it is asked to open, to
        ' aperto.txt. Lines end in LF for the shell.
        File.WriteAllText(opener, "#!/bin/sh" & vbLf & "echo ""$1"" > '" & aperto & "'" & vbLf)
        ' Waiting for chmod ensures the script is executable before the form looks it up on PATH.
        Process.Start("chmod", "+x " & opener).WaitForExit()
        Dim percorso = Environment.GetEnvironmentVariable("PATH")
        ' Prepended with the Unix ':' separator so this xdg-open is found before any installed
        ' one.
        Environment.SetEnvironmentVariable("PATH", cartella & ":" & percorso)
        Try
            Dim f = Momentum_X.My.MyProject.Forms.f_titoli
            f.Show()
            f.TabControl1.SelectedTab = TabDi(f.apriyahoo)
            f.apriyahoo.PerformClick()
            f.Close()
            ' The opener runs as a separate process, so the test polls up to 50 × 100 ms = 5 s for
            ' its output.
            For i = 1 To 50
                If File.Exists(aperto) Then Exit For
                Threading.Thread.Sleep(100)
            Next
        Finally
            ' PATH is restored even when the form throws, so later tests are unaffected.
            Environment.SetEnvironmentVariable("PATH", percorso)
        End Try
        ' Trim removes the newline that echo appends.
        Assert.Equal(MMain.PreferenzeGenerali.YahooAvanzateWebPaginaTitolo & "YAH.MI", File.ReadAllText(aperto).Trim())
    End Sub

End Class
