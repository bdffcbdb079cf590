Imports System.Linq

''' <summary>
''' The alarm jobs: the four tests of the Allarmi menu, the toggles, the fired-alarm
''' grid, the re-arming of SL/TP, the per-title SL/TP grid and the pop-up, through frmMain's menu
''' items, on titles and quotes of the test's own (the last quote is today's, the evaluation day).
''' </summary>
Public Class AllarmiTest

    ''' <summary>
    ''' Drives frmMain's alarm menu items against a database each test fills itself: titles with
    ''' daily closes ending yesterday, SL/TP levels, trendlines or fired alarms. A test clicks a
    ''' menu item, adds today's close so the condition is met, clicks again and reads the Allarmi
    ''' table back as "RNTitolo Tipo Valore" strings. Every test calls Prepara first, which keeps
    ''' the pop-ups and the fired-alarm grid closed unless the test turns them on. Dialog answers
    ''' and modal handlers go in through Dialoghi before the click that opens the dialog. Main
    ''' returns the shared default frmMain instance, so every test uses the same form.
    ''' </summary>
    Private Shared Function Main() As frmMain
        Return Momentum_X.My.MyProject.Forms.frmMain
    End Function

    ' A title with the given Titoli columns set and one close a day, the last one yesterday.
    Private Shared Function Titolo(ByVal campi As String, ParamArray chiusure() As Double) As Long
        ' Three steps in order: insert, read back the RN as the largest one (the row just added),
        ' then apply UpdateDefaultTitoli before the test's columns so that these override the
        ' defaults.
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Titoli (Nome, Tipo, Paniere) VALUES ('Tit', 'TITOLO', 'P')")
        Dim rn = CLng(Ambiente.Righe("SELECT MAX(RN) FROM Titoli").Rows(0)(0))
        MMain.UpdateDefaultTitoli(rn)
        MMain.EseguiSQL(MMain.DBConnessione2, "UPDATE Titoli SET " & campi & " WHERE RN=?", rn)
        ' Close i goes chiusure.Length - i days back, so 100, 98, 96 land 3, 2 and 1 days ago and
        ' the last one is always yesterday.
        For i = 0 To chiusure.Length - 1 : Chiusura(rn, chiusure.Length - i, chiusure(i)) : Next
        Return rn
    End Function

    Private Shared Sub Chiusura(ByVal rn As Long, ByVal giorniFa As Integer, ByVal c As Double)
        ' giorniFa 0 writes today's close, the day the alarm tests evaluate.
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Valori (RNTitolo, Data, Chiusura) VALUES (?, ?, ?)", rn, Today.AddDays(-giorniFa), c)
    End Sub

    ' A level as f_grafse writes it, active and not fired.
    Private Shared Sub Livello(ByVal rn As Long, ByVal tipo As String, ByVal v As Double)
        ' Attivo -1 and Scattato 0 are Jet's Yes/No true and false, as the table stores them.
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO SLeTP (RNTitolo, Tipo, Valore, [Note], Attivo, Scattato) VALUES (?, ?, ?, ' ', -1, 0)", rn, tipo, v)
    End Sub

    Private Shared Sub Trendline(ByVal rn As Long, ByVal v1 As Double, ByVal v2 As Double)
        ' The two points are 5 and 4 days ago, so a v1 to v2 step is the slope per session; 100 to
        ' 101 reaches 105 today.
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO ElementiGrafici (RNTitolo, Tipo, DataP1, ValoreP1, DataP2, ValoreP2, Testo) VALUES (?, 'LINE', ?, ?, ?, ?, 'TRENDLINE')", rn, Today.AddDays(-5), v1, Today.AddDays(-4), v2)
    End Sub

    ''' <summary>
    ''' Depth-first search for the first leaf, a node with no children, whose Tag reads numerically
    ''' as rn; Nothing when none matches.
    ''' </summary>
    Private Shared Function Nodo(ByVal nodi As TreeNodeCollection, ByVal rn As Long) As TreeNode
        For Each n As TreeNode In nodi
            If n.Tag IsNot Nothing AndAlso Val(n.Tag.ToString()) = rn AndAlso n.Nodes.Count = 0 Then Return n
            Dim t = Nodo(n.Nodes, rn)
            If t IsNot Nothing Then Return t
        Next
        Return Nothing
    End Function

    Private Shared Function Allarmi() As String()
        ' Ordered by RN, that is by firing order, which the array comparisons of the tests rely
        ' on.
        Return Ambiente.Righe("SELECT RNTitolo, Tipo, Valore FROM Allarmi ORDER BY RN").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0) & " " & r(1) & " " & r(2))).ToArray()
    End Function

    ''' <summary>
    ''' AllarmiVisualizzaTutti 0 keeps the f_alarm pop-ups closed and AllarmiApriGrigliaScattati 0
    ''' keeps the grid shut; tests that want them set 1 after this call.
    ''' </summary>
    Private Shared Sub Prepara()
        Ambiente.Prepara()
        MMain.PreferenzeGenerali.AllarmiVisualizzaTutti = 0
        MMain.PreferenzeGenerali.AllarmiApriGrigliaScattati = 0
        MMain.flagallscattati = 0
    End Sub

    <Fact>
    Public Sub StopLossScattaSulSuperamentoUnaVoltaFinoAllaReimpostazione()
        Prepara()
        Main().Show()                                            ' the alarm grid opens inside it
        ' Closes 100, 98, 96 on the last three days, so only a close under 95 or over 120 can
        ' fire.
        Dim rn = Titolo("AllarmeSL=-1, AllarmeTP=-1", 100, 98, 96)
        Livello(rn, "<", 95) : Livello(rn, ">", 120)
        Main().TestSugliAllarmiStopLossETakeProfitToolStripMenuItem.PerformClick()
        Assert.Empty(Allarmi())                                  ' 96 is not below 95 yet
        ' Today's 94 is under the stop loss at 95; the alarm takes the close as its value.
        Chiusura(rn, 0, 94)
        MMain.PreferenzeGenerali.AllarmiApriGrigliaScattati = 1
        Main().TestSugliAllarmiStopLossETakeProfitToolStripMenuItem.PerformClick()
        Assert.Equal({rn & " Stop Loss 94"}, Allarmi())
        Dim g = Momentum_X.My.MyProject.Forms.f_gridalarm        ' the grid opens with the alarm, the flag is cleared
        Assert.Equal(1, CType(g.DataGridView1.DataSource, DataTable).Rows.Count)
        Assert.Equal(0, MMain.flagallscattati)
        g.Close()
        Main().TestSugliAllarmiStopLossETakeProfitToolStripMenuItem.PerformClick()
        ' The level is now marked Scattato, so a further test adds no row.
        Assert.Single(Allarmi())                                 ' fired: not twice
        Main().ReimpostaGliAllarmiStopLossToolStripMenuItem.PerformClick()
        ' Re-arming clears Scattato on every level.
        Assert.Equal(0, Ambiente.Righe("SELECT * FROM SLeTP WHERE Scattato<>0").Rows.Count)
        Main().TestSugliAllarmiStopLossETakeProfitToolStripMenuItem.PerformClick()
        Assert.Equal(2, Allarmi().Length)                        ' re-armed: fires again
        Main().Close()
    End Sub

    <Fact>
    Public Sub TrendlinePerforataAlRialzoEAlRibasso()
        Prepara()
        ' Closes 99 to 102 against a line rising one a session from 100: the close always stays
        ' under it until today's 106 against 105.
        Dim su = Titolo("AllarmePerfUp=-1", 99, 99.5, 100, 101, 102)  ' under the line 100, 101, ... 104
        Dim giu = Titolo("AllarmePerfDown=-1", 52, 51, 51, 50.5, 51)  ' over the flat line at 50
        Trendline(su, 100, 101) : Trendline(giu, 50, 50)         ' through the sessions of 5 and 4 days ago
        ' Answers the question the menu item asks, choosing to test today only.
        Dialoghi.Rispondi("Sì")                                  ' test for today only
        Main().TestDegliAllarmiDiPerforazioneTrendlineToolStripMenuItem.PerformClick()
        Assert.Empty(Allarmi())
        Chiusura(su, 0, 106) : Chiusura(giu, 0, 49)              ' line at 105 and 50
        Dialoghi.Rispondi("Sì")
        Main().TestDegliAllarmiDiPerforazioneTrendlineToolStripMenuItem.PerformClick()
        Assert.Equal({su & " Cross-Up 106", giu & " Cross-Down 49"}, Allarmi())
    End Sub

    <Fact>
    Public Sub TradingSystemSegnaleSullUltimaBarra()
        Prepara()
        ' Primary trading system on averages of 2 and 4 days; the test expects a signal only when
        ' the crossing falls on the last bar.
        Const ts As String = "AllarmeTSPr=-1, AttivazioneTSPr=-1, TSPrGGMediaM1=2, TSPrGGMediaM2=4"
        Dim buy = Titolo(ts, 10, 10, 10, 10, 9, 8, 7, 6, 6.5)
        Dim sell = Titolo(ts, 10, 10, 10, 10, 11, 12, 13, 14, 16)
        Dim sec = Titolo("AllarmeTSSec=-1, AttivazioneTSSec=-1, PreferenzaTS='RSI', GGBaseRSI=3, GGMediaMRSI=3, TSSecSogliaPercRSI=20", 10, 11, 12, 13, 12, 11, 10, 9, 8)
        Main().TestDegliAllarmiSuiTradingSystemsToolStripMenuItem.PerformClick()
        Assert.Empty(Allarmi())                                  ' no crossing on yesterday's bar
        Chiusura(buy, 0, 9) : Chiusura(sell, 0, 12) : Chiusura(sec, 0, 9)   ' RSI 33.3 crosses its average 19.5
        Main().TestDegliAllarmiSuiTradingSystemsToolStripMenuItem.PerformClick()
        Assert.Equal({buy & " TS-Buy 9", sell & " TS-Sell 12", sec & " TS-Buy 9"}, Allarmi())
    End Sub

    <Fact>
    Public Sub TrailingStopSogliaEFinestra()
        Prepara()
        ' A 6 percent threshold over a 3-day window; before today's close no drop is tested.
        Dim rn = Titolo("AllarmeTSL=-1, TSLSoglia=6, TSLNumGG=3", 120, 100, 101)
        Chiusura(rn, 0, 95)                                      ' 5.94% under 101, 20.8% under 120
        Main().TestTrailinStopLoss.PerformClick()
        Assert.Empty(Allarmi())
        ' 5.9 is under the 5.94 percent drop from 101, so the same close now fires.
        MMain.EseguiSQL(MMain.DBConnessione2, "UPDATE Titoli SET TSLSoglia=5.9")
        Main().TestTrailinStopLoss.PerformClick()
        Assert.Equal({rn & " Trail Stop Loss 95"}, Allarmi())
        ' A 4-day window takes in 120; 95 is 20.8 percent under it, over the threshold of 20, so a
        ' second alarm is written.
        MMain.EseguiSQL(MMain.DBConnessione2, "UPDATE Titoli SET TSLSoglia=20, TSLNumGG=4")
        Main().TestTrailinStopLoss.PerformClick()
        Assert.Equal(2, Allarmi().Length)
    End Sub

    <Fact>
    Public Sub InterruttoriDeiTestAFineAggiornamento()
        Prepara()
        ' Each click toggles its setting; from Prepara's state one click turns all three on, and a
        ' second click on EODTestSLTP turns it off again.
        Main().EODTestSLTP.PerformClick() : Main().EODTestPTL.PerformClick() : Main().EODTestTS.PerformClick()
        Assert.True(MMain.PreferenzeGenerali.YahooAzioniTestSLTP <> 0 And MMain.PreferenzeGenerali.YahooAzioniTestPTL <> 0 And MMain.PreferenzeGenerali.YahooAzioniTestTSPr <> 0)
        Assert.True(Main().EffettuaIlTestSugliStopLossETakeProfitToolStripMenuItem.Checked)
        Main().EODTestSLTP.PerformClick()
        Assert.Equal(0, MMain.PreferenzeGenerali.YahooAzioniTestSLTP)
    End Sub

    <Fact>
    Public Sub GrigliaAllarmiFiltriEdEliminazione()
        Prepara()
        Dim rn = Titolo("AllarmeSL=-1")
        For Each t In {"Stop Loss", "Take Profit", "Cross-Up", "Cross-Down", "TS-Buy", "TS-Sell", "Trail Stop Loss"}
            ' Seven alarms of the seven types, all today but TS-Sell yesterday, so "Scattati Oggi"
            ' counts 6; Ora carries only the time, on 1899-12-30, the zero date of OLE Automation
            ' dates.
            MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Allarmi (RNTitolo, Data, Ora, Tipo, Valore, [Note]) VALUES (?, ?, ?, ?, 1, ' ')", rn, If(t = "TS-Sell", Today.AddDays(-1), Today), New Date(1899, 12, 30, 10, 0, 0), t)
        Next
        Main().VisualizzaLaListaDiTuttiGliAllarmiScattatiToolStripMenuItem.PerformClick()
        Dim f = Momentum_X.My.MyProject.Forms.f_gridalarm
        ' Sets the filter text, reloads the grid and counts its rows.
        Dim conta = Function(filtro As String)
                        f.ComboFiltro.Text = filtro : f.LoadGrAllarmi()
                        Return CType(f.DataGridView1.DataSource, DataTable).Rows.Count
                    End Function
        Assert.Equal({7, 6, 1, 1, 1, 1, 1, 1, 1}, {"Tutti", "Scattati Oggi", "Stop Loss", "Take Profit", "Perforazione TL Rialzo", "Perforazione TL Ribasso", "TS Acquisto", "TS Vendita", "Trailing Stop Loss"}.Select(conta).ToArray())
        ' Confirms the deletion dialog, which clears every alarm shown.
        Dialoghi.Rispondi("Sì")
        f.elimina.PerformClick()
        Assert.Equal(0, conta("Tutti"))
        f.Close()
    End Sub

    <Fact>
    Public Sub GrigliaSLTPDelTitoloDalMenu()
        Prepara()
        Dim rn = Titolo("AllarmeSL=-1", 100)
        Livello(rn, "<", 95) : Livello(rn, ">", 120)
        Dim righe = -1
        ' Zero makes the picker rebuild its tree, so it holds the title just added.
        MMain.fscegli = 0                                        ' the picker rebuilds its tree from this database
        ' Handlers are set before the click that opens the modal: the grid's handler is set inside
        ' the picker's one before OK, so pressing OK opens f_gridsltp for the picked title.
        Dialoghi.AlModale("f_scegli", Sub(s)
                                              Dim sc = CType(s, f_scegli)
                                              sc.tree.SelectedNode = Nodo(sc.tree.Nodes, rn)
                                              Dialoghi.AlModale("f_gridsltp", Sub(g)
                                                                                      ' The placeholder new row is left out, so the two
                                                                                      ' levels give 2.
                                                                                      righe = CType(g, f_gridsltp).DataGridView1.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)
                                                                                      g.Close()
                                                                                  End Sub)
                                              sc.OK_Button.PerformClick()
                                          End Sub)
        Main().GrigliaDiTuttiStopLossETakeProfitImpostatiToolStripMenuItem.PerformClick()
        Assert.Equal(rn, MMain.rntitolo)
        Assert.Equal(2, righe)
    End Sub

    ' A double click on a sign swaps it on the clicked row, and Salva keeps it, also when the current
    ' cell is still another row.
    <Fact>
    Public Sub DoppioClicInverteIlSegnoDellaRigaCliccata()
        Prepara()
        Dim rn = Titolo("AllarmeSL=-1", 100)
        Livello(rn, "<", 95) : Livello(rn, ">", 120)
        MMain.rntitolo = rn
        Dim f As New f_gridsltp
        f.Show()
        Dim g = f.DataGridView1
        ' OnCellDoubleClick is protected, so it is invoked through reflection with column 0 and
        ' the given row.
        Dim doppioClic = Sub(riga As Integer) GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {New DataGridViewCellEventArgs(0, riga)})
        ' The current cell stays on row 1 while row 0 is double-clicked, to check that the swap
        ' goes to the clicked row.
        g.CurrentCell = g(0, 1)
        doppioClic(0)
        f.salva.PerformClick()
        f.Close()
        ' Both levels read "<" after the swap; Trim removes the padding the stored Tipo may carry.
        Assert.Equal({"<", "<"}, Ambiente.Righe("SELECT Tipo FROM SLeTP ORDER BY Valore DESC").Rows.Cast(Of DataRow).Select(Function(r) Trim(r(0))).ToArray())
    End Sub

    ' Every button that writes the grid, and closing it, takes a cell still in edit.
    <Theory>
    <InlineData("salva")>
    <InlineData("rileggi")>
    <InlineData("chiudi")>
    Public Sub GrigliaSLTPSalvaLaCellaInModifica(ByVal bottone As String)
        Prepara()
        MMain.rntitolo = Titolo("AllarmeSL=-1", 100)
        Livello(MMain.rntitolo, "<", 95)
        Dim f As New f_gridsltp
        f.Show()
        ' Cell (1, 0) is put in edit with text 90 not yet committed, so the clicked button must
        ' commit it before writing.
        f.DataGridView1.CurrentCell = f.DataGridView1(1, 0)
        f.DataGridView1.BeginEdit(False)
        f.DataGridView1.EditingControl.Text = "90"
        Dim premuto = {f.salva, f.rileggi, f.chiudi}.First(Function(b) b.Name = bottone)
        premuto.PerformClick()
        Assert.Equal(90.0, CDbl(Ambiente.Righe("SELECT Valore FROM SLeTP").Rows(0)(0)))
        f.Close()
    End Sub

    <Fact>
    Public Sub PopupPerOgniAllarmeETuttiLiChiude()
        Prepara()
        MMain.PreferenzeGenerali.AllarmiVisualizzaTutti = 1
        ' Each title drops from its first close by 10 or 20 percent, over the 5 percent threshold,
        ' so both fire in one test.
        Dim a = Titolo("AllarmeTSL=-1, TSLSoglia=5, TSLNumGG=5", 100, 90)
        Dim b = Titolo("AllarmeTSL=-1, TSLSoglia=5, TSLNumGG=5", 50, 40)
        Main().TestTrailinStopLoss.PerformClick()
        Dim pop = Application.OpenForms.OfType(Of f_alarm)().ToList()
        ' One pop-up per alarm, in the order the titles were added.
        Assert.Equal({CStr(a), CStr(b)}, pop.Select(Function(p) p.t_rntitall.Text).ToArray())
        Assert.Contains("Trail Stop Loss", pop(0).msgtext.Text)
        ' The "tutti" button of any pop-up closes all of them.
        pop(1).tutti.PerformClick()
        Assert.Empty(Application.OpenForms.OfType(Of f_alarm)())
    End Sub

End Class
