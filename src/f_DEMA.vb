''' <summary>
''' Windows form that backtests a trading rule comparing a DEMA with an SMA on the daily closes of
''' one security read through OleDb. InitDati copies the form inputs into the class fields, loads
''' closes from the Valori table with extra history before the start date, and fills parallel arrays
''' holding the EMA, the EMA of the EMA, the DEMA and the SMA. CalcolaSegnali walks those arrays as
''' a two-state cash/invested machine, logs each trade to listr and writes that log to a .dem file.
''' SalvaReport dumps the arrays to a .ded CSV. InitDati must run before either of the others,
''' because both read the arrays and ngiorni that it sets. calc_Click runs one test over the chosen
''' dates, ricors_Click runs repeated five-year windows, and applicaval_Click writes the commission
''' and day settings back to the Titoli row of the current security.
''' </summary>
Public Class f_DEMA
    ''' <summary>
    ''' Untyped (Object) dates: dataini/datafin are the test range; datademaini/datademafin become
    ''' the first and last dates actually loaded, including the lookback.
    ''' </summary>
    Dim dataini, datafin, datademaini, datademafin
    Dim periodotest, intervallo, ggdema, ggsma As Integer
    Dim pstoploss, trailstopmax, percminimo, percdeltaminsma, percsupersma, percliquidita As Single
    Dim comminfixed, comminperc, commoutfixed, commoutperc As Single
    ''' <summary>
    ''' capital1 is the starting capital; capital2 is the running capital during a test; maxdrawdown
    ''' holds the lowest capital seen after a sale, then that value as a percentage change from
    ''' capital1.
    ''' </summary>
    Dim capital1, capital2, maxdrawdown As Single
    Dim genera As Integer
    Dim ngiorni As Integer
    ''' <summary>
    ''' v_lb holds dates and v_fo closes; all arrays in this block and the next are parallel,
    ''' indexed by trading day from the first loaded row.
    ''' </summary>
    Dim v_lb() As Object
    Dim v_fo(), v_ema(), v_dema(), v_ddema(), v_sma() As Single
    ''' <summary>
    ''' Per-day position flag filled by CalcolaSegnali: 1 while invested, 0 in cash; exported by
    ''' SalvaReport.
    ''' </summary>
    Dim v_ope() As Integer
    Dim calcolosingolo As Integer
    Dim valbar As Single
    Dim ParametriATT As StructParamAT

    Private Sub uscita_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uscita.Click
        ' genera is set to 0 in the Load handler, and Not 0 is True, so the settings are saved
        ' before the form closes.
        If Not genera Then
            applicaval_Click(Nothing, Nothing)
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Reads the form inputs, loads the closes and computes every indicator array; it has to run
    ''' again whenever the dates or day counts change, because the arrays are rebuilt from scratch.
    ''' </summary>
    Private Sub InitDati()
        Dim htype As Integer
        Dim sqladapter As OleDb.OleDbDataAdapter
        Dim mycommand As OleDb.OleDbCommand
        Dim daily_ds As DataSet
        Dim rowdo As DataRow
        Dim i, j, mesi As Integer
        Dim perc_ema As Single

        Cursor.Current = Cursors.WaitCursor

        dataini = t_data1.Value
        datafin = t_data2.Value
        ggdema = Val(t_dema.Text)
        ggsma = Val(t_sma.Text)
        pstoploss = Val(t_stoploss.Text)
        trailstopmax = Val(t_trailingstop.Text)
        percminimo = Val(t_percminimo.Text)
        percdeltaminsma = Val(t_deltaperminimo.Text)
        percsupersma = Val(t_superamsma.Text)
        percliquidita = Val(t_percliquid.Text)
        comminfixed = Val(t_comminfisse.Text)
        comminperc = Val(t_comminperc.Text)
        commoutfixed = Val(t_commoutfisse.Text)
        commoutperc = Val(t_commoutperc.Text)
        capital1 = Val(t_capitale.Text)

        htype = 7
        ' DateDiff with "yyyy" counts calendar-year boundaries crossed, so this value is in years,
        ' not months.
        mesi = DateDiff("yyyy", dataini, datafin)
        ' The lookback shrinks as the range grows: 0 years gives 3 years of extra history, 1 gives
        ' 2, more than 1 gives 1. A negative result (end before start) leaves datademaini at its
        ' previous value.
        If mesi = 0 Then
            datademaini = DateAdd("yyyy", -3, dataini)
        ElseIf mesi = 1 Then
            datademaini = DateAdd("yyyy", -2, dataini)
        ElseIf mesi > 1 Then
            datademaini = DateAdd("yyyy", -1, dataini)
        End If
        datademafin = datafin

        ' Legge tutti i valori
        cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.RNTitolo FROM Valori "

        ' Aggiunge i filtri
        cmdsql = cmdsql & "WHERE Valori.Data>=#" & Format(datademaini, "MM/dd/yyyy") & "# AND " & _
                          "Valori.Data<=#" & Format(datademafin, "MM/dd/yyyy") & "# AND " & _
                          "Valori.RNTitolo=" & Trim(Str(rntitolo)) & " " & _
                          "ORDER BY Valori.Data "

        ' Apre la connessione con il database
        mycommand = New OleDb.OleDbCommand
        mycommand.Connection = DBConnessione2
        mycommand.CommandType = CommandType.Text
        mycommand.CommandText = cmdsql

        '/* Run the query and store the resulting rows of data in the 'daily_ds' dataset */
        sqladapter = New OleDb.OleDbDataAdapter
        sqladapter.SelectCommand = mycommand
        daily_ds = New DataSet
        sqladapter.Fill(daily_ds)

        If daily_ds.Tables(0).Rows.Count > 0 Then
            ' Replaces the requested bounds with the first and last dates actually found, relying
            ' on ORDER BY Data.
            datademaini = daily_ds.Tables(0).Rows(0).Item(0)
            datademafin = daily_ds.Tables(0).Rows(daily_ds.Tables(0).Rows.Count - 1).Item(0)
            ngiorni = daily_ds.Tables(0).Rows.Count
            ' Arrays are sized 0 To ngiorni, one slot more than the rows; only indices 0 to
            ' ngiorni-1 are filled and read.
            ReDim v_lb(0 To ngiorni)
            ReDim v_fo(0 To ngiorni)
            ReDim v_ema(0 To ngiorni)
            ReDim v_dema(0 To ngiorni)
            ReDim v_ddema(0 To ngiorni)
            ReDim v_sma(0 To ngiorni)
            ReDim v_ope(0 To ngiorni)
            ' Legge le istanze dei titoli selezionati
            i = 0
            For Each rowdo In daily_ds.Tables(0).Rows
                v_lb(i) = rowdo("Data")
                v_fo(i) = rowdo("Chiusura")
                v_ope(i) = 0
                i = i + 1
            Next
        Else
            ' With no rows, ngiorni = 0 makes every loop below and in the other methods run zero
            ' times.
            ngiorni = 0
        End If
        daily_ds = Nothing
        sqladapter = Nothing
        mycommand = Nothing

        'Calcola le EMA
        For i = 0 To ngiorni - 1
            ' Before the first full window each EMA is set to the first close. At index ggdema-1
            ' it is seeded with the simple mean of the first ggdema closes, and afterwards the
            ' standard recursion with alpha = 2/(ggdema+1) is used. Example with ggdema = 3: alpha
            ' = 0.5, indices 0 and 1 take close 0, index 2 takes the mean of closes 0 to 2, index
            ' 3 takes 0.5*close3 + 0.5*ema2.
            If i > ggdema - 2 Then
                If i = ggdema - 1 Then
                    perc_ema = 0
                    For j = 0 To ggdema - 1
                        perc_ema = perc_ema + v_fo(j)
                    Next
                    perc_ema = perc_ema / ggdema
                    v_ema(i) = perc_ema
                Else
                    perc_ema = 2 / (ggdema + 1)
                    v_ema(i) = perc_ema * v_fo(i) + (1 - perc_ema) * v_ema(i - 1)
                End If
            Else
                v_ema(i) = v_fo(0)
            End If
        Next

        'Calcola le DEMA
        For i = 0 To ngiorni - 1
            ' Second EMA, applied to the EMA series with the same alpha. Index 0 and the warm-up
            ' indices copy the EMA, so at index ggdema-1 it smooths against an earlier value equal
            ' to the first close.
            If i > ggdema - 2 And i > 0 Then
                perc_ema = 2 / (ggdema + 1)
                v_dema(i) = perc_ema * v_ema(i) + (1 - perc_ema) * v_dema(i - 1)
            Else
                v_dema(i) = v_ema(i)
            End If
        Next
        For i = 0 To ngiorni - 1
            ' DEMA = 2*EMA - EMA(EMA), used from index ggdema onward; earlier days fall back to
            ' the plain EMA.
            If i > ggdema - 1 Then
                v_ddema(i) = 2 * v_ema(i) - v_dema(i)
            Else
                v_ddema(i) = v_ema(i)
            End If
        Next

        'Calcola le SMA
        For i = 0 To ngiorni - 1
            ' Rolling mean of the last ggsma closes ending at i. For example, with ggsma = 3 at i
            ' = 5 it averages closes 3, 4 and 5. Days before the first full window take the first
            ' close.
            If i > ggsma - 2 Then
                perc_ema = 0
                For j = i - ggsma + 1 To i
                    perc_ema = perc_ema + v_fo(j)
                Next
                perc_ema = perc_ema / ggsma
                v_sma(i) = perc_ema
            Else
                v_sma(i) = v_fo(0)
            End If
        Next

        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Simulates the strategy over days whose date lies within data1 to data2 inclusive. step1 = 0
    ''' means in cash and step1 = 1 means invested. The log goes to listr and then to a file whose
    ''' name includes numprog when it is nonzero.
    ''' </summary>
    Private Sub CalcolaSegnali(ByVal data1 As Object, ByVal data2 As Object, ByVal numprog As Integer)
        Dim percperdata As Single
        Dim step1 As Integer
        Dim capdaricaric, rendcapdaric, capinvest, minimorel As Single
        Dim latosellmin, latosellsma, latosellrit As Single
        Dim dataop As Object
        Dim fileds As String
        Dim i As Integer
        Dim rendperc, rendtitolo, commbanca As Single
        Dim periodoin, periodoout As Integer
        Dim pricebuy, priceminbuy, pricesell As Single
        Dim rc, testo As String

        Cursor.Current = Cursors.WaitCursor

        ' dataop is the date of the last buy or sell and is used to accrue cash interest;
        ' minimorel = 0 means no relative low is tracked yet, which holds until the first sale.
        step1 = 0
        dataop = data1
        percperdata = 0
        periodoin = 0
        periodoout = 0
        pricebuy = 0
        priceminbuy = 0
        pricesell = 0
        minimorel = 0
        ' Each run starts from capital1, so repeated calls from ricors_Click do not carry results
        ' over.
        capital2 = capital1
        maxdrawdown = capital2
        If numprog = 0 Then
            listr.Items.Add(Format(data1, "dd/MM/yy") & "  ----- Dati Portafoglio -----")
        Else
            listr.Items.Add(Format(data1, "dd/MM/yy") & "  ----- Dati Portafoglio Backtest N. " & Format(numprog, "000") & " -----")
        End If
        listr.Items.Add("Titolo             = " & l_nomet.Text)
        listr.Items.Add("Data Inizio        = " & Format(data1, "dd/MM/yy"))
        listr.Items.Add("Data Fine          = " & Format(data2, "dd/MM/yy"))
        listr.Items.Add("Giorni Base DEMA   = " & Format(ggdema, "#,##0"))
        listr.Items.Add("Giorni Base SMA    = " & Format(ggsma, "#,##0"))
        listr.Items.Add("Stop Loss          = " & Format(pstoploss, "#,##0.000") & " %")
        listr.Items.Add("Trailing Stop      = " & Format(trailstopmax, "#,##0.000") & " %")
        listr.Items.Add("Recupero da Minimo = " & Format(percminimo, "#,##0.000") & " %")
        listr.Items.Add("Delta Minimo-SMA   = " & Format(percdeltaminsma, "#,##0.000") & " %")
        listr.Items.Add("Delta Titolo-SMA   = " & Format(percsupersma, "#,##0.000") & " %")
        listr.Items.Add("Rendimento Liquid. = " & Format(percliquidita, "#,##0.000") & " %")
        listr.Items.Add("Commiss. Fisse In  = " & Format(comminfixed, "#,##0.000"))
        listr.Items.Add("Commiss. % In      = " & Format(comminperc, "#,##0.000") & " %")
        listr.Items.Add("Commiss. Fisse Out = " & Format(commoutfixed, "#,##0.000"))
        listr.Items.Add("Commiss. % Out     = " & Format(commoutperc, "#,##0.000") & " %")
        listr.Items.Add("Capitale Iniziale  = " & Format(capital1, "#,##0.000"))
        comminfixed = Val(t_comminfisse.Text)
        comminperc = Val(t_comminperc.Text)
        commoutfixed = Val(t_commoutfisse.Text)
        commoutperc = Val(t_commoutperc.Text)

        For i = 0 To ngiorni - 1
            If v_lb(i) >= data1 And v_lb(i) <= data2 Then
                If percperdata = 0 Then
                    ' percperdata keeps the first close in range and pricesell the last one, for
                    ' the buy-and-hold return shown at the end.
                    percperdata = v_fo(i)
                End If
                pricesell = v_fo(i)
                ' Verifica se in stato di non investimento
                If step1 = 0 Then
                    periodoout = periodoout + 1
                    ' The relative low is only lowered once a sale has set it to a nonzero close.
                    If Not minimorel = 0 And v_fo(i) < minimorel Then
                        minimorel = v_fo(i)
                    End If
                    ' Verifica apertura se DEMA > SMA
                    If v_ddema(i) > v_sma(i) And v_lb(i) = data1 Then
                        ' Verifica se ricalcolare la giacenza
                        step1 = 1
                        v_ope(i) = step1
                        'Rilegge il capitale
                        listr.Items.Add(Format(v_lb(i), "dd/MM/yy") & "  ----- Operazione di Acquisto inizio con DEMA superiore a SMA -----")
                        listr.Items.Add("Capitale           = " & Format(capital2, "#,##0.000"))
                        ' Interest on idle cash for the days since dataop: capital * rate% / 365 *
                        ' days. Example: 10000 at 2% over 73 days gives 10000/100*2/365*73 = 40.
                        capdaricaric = ((capital2 / 100) * percliquidita) / 365 * DateDiff(DateInterval.Day, dataop, v_lb(i))
                        rendcapdaric = capdaricaric
                        capital2 = capital2 + capdaricaric
                        'Rileva le commissioni fisse
                        capital2 = capital2 - Val(t_comminfisse.Text)
                        'Rileva le commissioni variabili
                        commbanca = (capital2 / 100) * Val(t_comminperc.Text)
                        capital2 = capital2 - commbanca
                        ' pricebuy holds the number of units bought (the "Quote" line), not a
                        ' price; priceminbuy starts at the entry close and is then raised to the
                        ' highest close while invested.
                        pricebuy = capital2 / v_fo(i)
                        capinvest = capital2
                        priceminbuy = v_fo(i)
                        dataop = v_lb(i)
                        listr.Items.Add("Rend. Liquidità    = " & Format(rendcapdaric, "#,##0.000"))
                        listr.Items.Add("Capitale investito = " & Format(capinvest, "#,##0.000"))
                        listr.Items.Add("Prezzo             = " & Format(v_fo(i), "#,##0.000"))
                        listr.Items.Add("Quote              = " & Format(pricebuy, "#,##0.000"))
                        minimorel = 0
                    End If
                    ' Verifica se DEMA supera SMA
                    If i = 0 Then
                        GoTo godopo
                    ElseIf v_ddema(i) > v_sma(i) And v_ddema(i - 1) <= v_sma(i - 1) Then
                        ' Verifica se ricalcolare la giacenza
                        step1 = 1
                        v_ope(i) = step1
                        'Rilegge il capitale
                        listr.Items.Add(Format(v_lb(i), "dd/MM/yy") & "  ----- Operazione di Acquisto Perf. DEMA su SMA -----")
                        listr.Items.Add("Capitale           = " & Format(capital2, "#,##0.000"))
                        capdaricaric = ((capital2 / 100) * percliquidita) / 365 * DateDiff(DateInterval.Day, dataop, v_lb(i))
                        rendcapdaric = capdaricaric
                        capital2 = capital2 + capdaricaric
                        'Rileva le commissioni fisse
                        capital2 = capital2 - Val(t_comminfisse.Text)
                        'Rileva le commissioni variabili
                        commbanca = (capital2 / 100) * Val(t_comminperc.Text)
                        capital2 = capital2 - commbanca
                        pricebuy = capital2 / v_fo(i)
                        capinvest = capital2
                        priceminbuy = v_fo(i)
                        dataop = v_lb(i)
                        listr.Items.Add("Rend. Liquidità    = " & Format(rendcapdaric, "#,##0.000"))
                        listr.Items.Add("Capitale investito = " & Format(capinvest, "#,##0.000"))
                        listr.Items.Add("Prezzo             = " & Format(v_fo(i), "#,##0.000"))
                        listr.Items.Add("Quote              = " & Format(pricebuy, "#,##0.000"))
                        minimorel = 0
                    ElseIf v_ddema(i) > v_sma(i) And v_ddema(i - 1) > v_sma(i - 1) Then
                        ' Verifica chiusura % dal minimo relativo
                        latosellmin = minimorel + (minimorel / 100) * percminimo
                        ' Verifica chiusura % delta tra la % dal minimo e la SMA 
                        latosellsma = v_sma(i) + (v_sma(i) / 100) * percdeltaminsma
                        ' Verifica la % aggiuntiva del superamento del Titolo sulla SMA
                        latosellrit = v_sma(i) + (v_sma(i) / 100) * percsupersma
                        If v_fo(i) >= latosellmin Then
                            'Verifica la % dal minimo relativo
                            If latosellmin >= latosellsma And step1 = 0 Then
                                ' Verifica se ricalcolare la giacenza
                                step1 = 1
                                v_ope(i) = step1
                                'Rilegge il capitale
                                listr.Items.Add(Format(v_lb(i), "dd/MM/yy") & "  ----- Operazione di Acquisto % dal Minimo -----")
                                listr.Items.Add("Capitale           = " & Format(capital2, "#,##0.000"))
                                capdaricaric = ((capital2 / 100) * percliquidita) / 365 * DateDiff(DateInterval.Day, dataop, v_lb(i))
                                rendcapdaric = capdaricaric
                                capital2 = capital2 + capdaricaric
                                'Rileva le commissioni fisse
                                capital2 = capital2 - Val(t_comminfisse.Text)
                                'Rileva le commissioni variabili
                                commbanca = (capital2 / 100) * Val(t_comminperc.Text)
                                capital2 = capital2 - commbanca
                                pricebuy = capital2 / v_fo(i)
                                capinvest = capital2
                                priceminbuy = v_fo(i)
                                dataop = v_lb(i)
                                listr.Items.Add("Rend. Liquidità    = " & Format(rendcapdaric, "#,##0.000"))
                                listr.Items.Add("Capitale investito = " & Format(capinvest, "#,##0.000"))
                                listr.Items.Add("Minimo Relativo    = " & Format(minimorel, "#,##0.000"))
                                listr.Items.Add("Prezzo             = " & Format(v_fo(i), "#,##0.000"))
                                listr.Items.Add("Quote              = " & Format(pricebuy, "#,##0.000"))
                                minimorel = 0
                            End If
                            ' Verifica la % aggiuntiva del superamento del Titolo sulla SMA
                            If v_fo(i) >= latosellrit And step1 = 0 Then
                                ' Verifica se ricalcolare la giacenza
                                step1 = 1
                                v_ope(i) = step1
                                'Rilegge il capitale
                                listr.Items.Add(Format(v_lb(i), "dd/MM/yy") & "  ----- Operazione di Acquisto Superamento % SMA -----")
                                listr.Items.Add("Capitale           = " & Format(capital2, "#,##0.000"))
                                capdaricaric = ((capital2 / 100) * percliquidita) / 365 * DateDiff(DateInterval.Day, dataop, v_lb(i))
                                rendcapdaric = capdaricaric
                                capital2 = capital2 + capdaricaric
                                'Rileva le commissioni fisse
                                capital2 = capital2 - Val(t_comminfisse.Text)
                                'Rileva le commissioni variabili
                                commbanca = (capital2 / 100) * Val(t_comminperc.Text)
                                capital2 = capital2 - commbanca
                                pricebuy = capital2 / v_fo(i)
                                capinvest = capital2
                                priceminbuy = v_fo(i)
                                dataop = v_lb(i)
                                listr.Items.Add("Rend. Liquidità    = " & Format(rendcapdaric, "#,##0.000"))
                                listr.Items.Add("Capitale investito = " & Format(capinvest, "#,##0.000"))
                                listr.Items.Add("Prezzo             = " & Format(v_fo(i), "#,##0.000"))
                                listr.Items.Add("Quote              = " & Format(pricebuy, "#,##0.000"))
                                minimorel = 0
                            End If
                            ' Verifica il prezzo giorno maggiore della Dema
                            If v_fo(i) > v_ddema(i) And step1 = 0 Then
                                ' Verifica se ricalcolare la giacenza
                                step1 = 1
                                v_ope(i) = step1
                                'Rilegge il capitale
                                listr.Items.Add(Format(v_lb(i), "dd/MM/yy") & "  ----- Operazione di Acquisto Superamento DEMA -----")
                                listr.Items.Add("Capitale           = " & Format(capital2, "#,##0.000"))
                                capdaricaric = ((capital2 / 100) * percliquidita) / 365 * DateDiff(DateInterval.Day, dataop, v_lb(i))
                                rendcapdaric = capdaricaric
                                capital2 = capital2 + capdaricaric
                                'Rileva le commissioni fisse
                                capital2 = capital2 - Val(t_comminfisse.Text)
                                'Rileva le commissioni variabili
                                commbanca = (capital2 / 100) * Val(t_comminperc.Text)
                                capital2 = capital2 - commbanca
                                pricebuy = capital2 / v_fo(i)
                                capinvest = capital2
                                priceminbuy = v_fo(i)
                                dataop = v_lb(i)
                                listr.Items.Add("Rend. Liquidità    = " & Format(rendcapdaric, "#,##0.000"))
                                listr.Items.Add("Capitale investito = " & Format(capinvest, "#,##0.000"))
                                listr.Items.Add("Prezzo             = " & Format(v_fo(i), "#,##0.000"))
                                listr.Items.Add("Quote              = " & Format(pricebuy, "#,##0.000"))
                                minimorel = 0
                            End If
                        End If
                    End If
godopo:
                Else
                    ' Verifica se nella giacenza
                    periodoin = periodoin + 1
                    ' While invested, capital is marked to market as units times today's close.
                    capital2 = pricebuy * v_fo(i)
                    ' Ricava il prezzo massimo relativo
                    If Not priceminbuy = 0 And v_fo(i) > priceminbuy Then
                        priceminbuy = v_fo(i)
                    End If
                    ' Verifica stop loss % dall'entrata
                    If capital2 < capinvest - ((capinvest / 100) * pstoploss) Then
                        step1 = 0
                        dataop = v_lb(i)
                        v_ope(i) = step1
                        pricebuy = 0
                        ' Starts relative-low tracking from the exit close, which the
                        ' percentage-from-minimum entry then uses.
                        minimorel = v_fo(i)
                        'Rilegge le commissioni variabili
                        capital2 = capital2 - Val(t_commoutfisse.Text)
                        commbanca = (capital2 / 100) * Val(t_commoutperc.Text)
                        capital2 = capital2 - commbanca
                        listr.Items.Add(Format(v_lb(i), "dd/MM/yy") & "  ----- Operazione di Vendita Stop Loss -----")
                        listr.Items.Add("Prezzo             = " & Format(v_fo(i), "#,##0.000"))
                        listr.Items.Add("Capitale           = " & Format(capital2, "#,##0.000"))
                        rendperc = capital2 - capinvest
                        rendperc = rendperc / (capinvest / 100)
                        listr.Items.Add("Rendimento Operaz. = " & Format(rendperc, "#,##0.000") & " %")
                        priceminbuy = 0
                        If capital2 < maxdrawdown Then
                            maxdrawdown = capital2
                        End If
                    End If
                    ' Verifica Trailing stop % dal massimo relativo
                    If capital2 < pricebuy * priceminbuy - ((pricebuy * priceminbuy / 100) * trailstopmax) Then
                        step1 = 0
                        dataop = v_lb(i)
                        v_ope(i) = step1
                        pricebuy = 0
                        minimorel = v_fo(i)
                        'Rilegge le commissioni variabili
                        capital2 = capital2 - Val(t_commoutfisse.Text)
                        commbanca = (capital2 / 100) * Val(t_commoutperc.Text)
                        capital2 = capital2 - commbanca
                        listr.Items.Add(Format(v_lb(i), "dd/MM/yy") & "  ----- Operazione di Vendita Trailing Stop -----")
                        listr.Items.Add("Massimo Relativo   = " & Format(priceminbuy, "#,##0.000"))
                        listr.Items.Add("Prezzo             = " & Format(v_fo(i), "#,##0.000"))
                        listr.Items.Add("Capitale           = " & Format(capital2, "#,##0.000"))
                        rendperc = capital2 - capinvest
                        rendperc = rendperc / (capinvest / 100)
                        listr.Items.Add("Rendimento Operaz. = " & Format(rendperc, "#,##0.000") & " %")
                        priceminbuy = 0

                        If capital2 < maxdrawdown Then
                            maxdrawdown = capital2
                        End If
                    End If
                    'Ricerca la data massima
                    If v_lb(i) = data2 And step1 = 1 Then
                        step1 = 0
                        dataop = v_lb(i)
                        v_ope(i) = step1
                        pricebuy = 0
                        'Rilegge le commissioni variabili
                        capital2 = capital2 - Val(t_commoutfisse.Text)
                        commbanca = (capital2 / 100) * Val(t_commoutperc.Text)
                        capital2 = capital2 - commbanca
                        listr.Items.Add(Format(v_lb(i), "dd/MM/yy") & "  ----- Vendita virtuale di fine periodo -----")
                        listr.Items.Add("Prezzo             = " & Format(v_fo(i), "#,##0.000"))
                        listr.Items.Add("Capitale           = " & Format(capital2, "#,##0.000"))
                        rendperc = capital2 - capinvest
                        rendperc = rendperc / (capinvest / 100)
                        listr.Items.Add("Rendimento Operaz. = " & Format(rendperc, "#,##0.000") & " %")
                        priceminbuy = 0

                        If capital2 < maxdrawdown Then
                            maxdrawdown = capital2
                        End If

                    End If
                    ' Marks each invested day with 1 and the day of any sale with 0, for the
                    ' SalvaReport export.
                    v_ope(i) = step1
                End If
            End If
        Next
        ' When the run ends in cash, interest is accrued from the last operation up to data2.
        If step1 = 0 Then
            ' Verifica se > 0 la liquidità
            capdaricaric = ((capital2 / 100) * percliquidita) / 365 * DateDiff(DateInterval.Day, dataop, data2)
            capital2 = capital2 + capdaricaric
            listr.Items.Add("Rend. Liquidità    = " & Format(capdaricaric, "#,##0.000"))
        End If

        t_capitale2.Text = capital2
        rendperc = capital2 - capital1
        rendperc = rendperc / (capital1 / 100)
        ' Converts the lowest post-sale capital to a percentage change from capital1. Example:
        ' 9200 against 10000 gives -8%. With no sale below the start it stays 0%.
        maxdrawdown = ((maxdrawdown - capital1) / (capital1 / 100))
        listr.Items.Add(Format(data2, "dd/MM/yy") & "  ----- Risultati Portafoglio -----")
        listr.Items.Add("Capitale Finale    = " & Format(capital2, "#,##0.000"))
        listr.Items.Add("Rendimento Totale  = " & Format(rendperc, "#,##0.000") & " %")
        ' Verifica se ci sono state le negoziazioni
        rendtitolo = ((pricesell - percperdata) / (percperdata / 100))
        listr.Items.Add("Rendimento Titolo  = " & Format(rendtitolo, "#,##0.000") & " %")
        listr.Items.Add("Differenza Rend.   = " & Format(rendperc - rendtitolo, "#,##0.000") & " %")
        listr.Items.Add("Max Drawdown       = " & Format(maxdrawdown, "#,##0.000") & " %")
        ' Share of in-range days spent in cash: out / (in + out) * 100.
        listr.Items.Add("Perc. Periodo Liq. = " & Format(periodoout / ((periodoin + periodoout) / 100), "#,##0.000") & " %")

        rc = ""
        If Not Trim(ParametriATT.Ticker6) = "" Then
            rc = Trim(ParametriATT.Ticker6)
        ElseIf Not Trim(ParametriATT.Ticker3) = "" Then
            rc = Trim(ParametriATT.Ticker3)
        End If
        ' Scrive su file 
        If numprog = 0 Then
            fileds = path_db & "Export\Ascii\" & Trim(l_nomet.Text) & "_" & Format(data1, "yyMMdd") & "_" & Format(data2, "yyMMdd") & ".dem"
        Else
            fileds = path_db & "Export\Ascii\" & Trim(l_nomet.Text) & "_Backtest_N" & Format(numprog, "000") & "_" & Format(data1, "yyMMdd") & "_" & Format(data2, "yyMMdd") & ".dem"
        End If
        ' The existing file is deleted first, so the append-mode write below produces a file
        ' holding only this run's log.
        If My.Computer.FileSystem.FileExists(fileds) Then
            Kill(fileds)
        End If
        testo = ""
        For i = 0 To listr.Items.Count - 1
            testo = testo + listr.Items.Item(i).ToString + vbCrLf
        Next
        My.Computer.FileSystem.WriteAllText(fileds, testo, True)

        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Writes every loaded day, including the lookback before dataini, as CSV rows of date, close,
    ''' EMA, EMA of EMA, DEMA, SMA and position flag; v_ope is only meaningful after CalcolaSegnali
    ''' has run.
    ''' </summary>
    Private Sub SalvaReport()
        Dim fileds As String
        Dim i As Integer
        Dim rc As String
        Dim testo As String

        Cursor.Current = Cursors.WaitCursor

        rc = ""
        If Not Trim(ParametriATT.Ticker6) = "" Then
            rc = Trim(ParametriATT.Ticker6)
        ElseIf Not Trim(ParametriATT.Ticker3) = "" Then
            rc = Trim(ParametriATT.Ticker3)
        End If
        ' Scrive su file 
        fileds = path_db & "Export\Ascii\" & Trim(l_nomet.Text) _
            & "_" & Format(dataini, "yyMMdd") & "_" _
            & Format(datafin, "yyMMdd") & ".ded"

        If My.Computer.FileSystem.FileExists(fileds) Then
            Kill(fileds)
        End If
        testo = ""
        testo = "Data,Chiusura,Ema,Dema,DEMA,SMA,Operazioni" & vbCrLf
        For i = 0 To ngiorni - 1
            ' Str always uses a period as the decimal separator, so the comma-separated columns
            ' stay unambiguous whatever the regional settings.
            testo = testo + Format(v_lb(i), "yyyy/MM/dd") + "," + Trim(Str(v_fo(i))) + "," + Trim(Str(v_ema(i))) + "," + Trim(Str(v_dema(i))) + "," + Trim(Str(v_ddema(i))) + "," + Trim(Str(v_sma(i))) + "," + Trim(Str(v_ope(i))) + vbCrLf
        Next
        My.Computer.FileSystem.WriteAllText(fileds, testo, True)

        Cursor.Current = Cursors.Default
    End Sub
    Private Sub f_DEMA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        genera = 0
        c_periodo.Items.Add("1 anno")
        c_periodo.Items.Add("2 anni")
        c_periodo.Items.Add("3 anni")
        c_periodo.Items.Add("4 anni")
        c_periodo.Items.Add("5 anni")
        c_periodo.Items.Add("6 anni")
        c_periodo.Items.Add("7 anni")
        c_periodo.Items.Add("8 anni")
        c_periodo.Items.Add("9 anni")
        c_periodo.Items.Add("10 anni")
        c_periodo.Items.Add("11 anni")
        c_periodo.Items.Add("12 anni")
        c_periodo.Items.Add("13 anni")
        c_periodo.Items.Add("14 anni")
        c_periodo.Items.Add("15 anni")
        c_periodo.Items.Add("16 anni")
        c_periodo.Items.Add("17 anni")
        c_periodo.Items.Add("18 anni")
        c_periodo.Items.Add("19 anni")
        c_periodo.Items.Add("20 anni")
        c_periodo.Items.Add("21 anni")
        c_periodo.Items.Add("22 anni")
        c_periodo.Items.Add("23 anni")
        c_periodo.Items.Add("24 anni")
        c_periodo.Items.Add("25 anni")
        c_periodo.Items.Add("26 anni")
        c_periodo.Items.Add("27 anni")
        c_periodo.Items.Add("28 anni")
        c_periodo.Items.Add("29 anni")
        c_periodo.Items.Add("30 anni")
        ' Index 4 is "5 anni". Setting it raises SelectedIndexChanged, but t_data1 and t_data2 are
        ' assigned explicitly further down, so those assignments decide the dates.
        c_periodo.SelectedIndex = 4

        c_intervallo.Items.Add("1 mese")
        c_intervallo.Items.Add("2 mesi")
        c_intervallo.Items.Add("3 mesi")
        c_intervallo.Items.Add("4 mesi")
        c_intervallo.Items.Add("5 mesi")
        c_intervallo.Items.Add("6 mesi")
        c_intervallo.Items.Add("7 mesi")
        c_intervallo.Items.Add("8 mesi")
        c_intervallo.Items.Add("9 mesi")
        c_intervallo.Items.Add("10 mesi")
        c_intervallo.Items.Add("11 mesi")
        c_intervallo.Items.Add("12 mesi")
        ' Index 2 is "3 mesi", the default step between backtest windows in ricors_Click.
        c_intervallo.SelectedIndex = 2

        dataini = DateAdd(DateInterval.Year, -5, Now.Date)
        datafin = Now.Date
        periodotest = c_periodo.SelectedIndex
        intervallo = c_intervallo.SelectedIndex

        ' With no security selected yet, the chooser dialog opens before parameters are read for
        ' rntitolo.
        If rntitolo = 0 Then
            f_scegli.ShowDialog()
        End If
        ParametriATT = ReadParTitolo(rntitolo)
        Me.Text = "Analisi e Backtest DEMA del Titolo " & ParametriATT.Nome & " ..."

        l_nomet.Text = ParametriATT.Nome
        ggdema = ParametriATT.GGBaseDEMA
        ggsma = ParametriATT.GGBaseSMA
        ' Strategy thresholds start from fixed defaults, while day counts and commissions come
        ' from the security's stored parameters.
        pstoploss = 10
        trailstopmax = 15
        percminimo = 10
        percdeltaminsma = 2
        percsupersma = 2
        percliquidita = 0
        comminfixed = ParametriATT.TSCommissInFisse
        comminperc = ParametriATT.TSCommissInPerc
        commoutfixed = ParametriATT.TSCommissOutFisse
        commoutperc = ParametriATT.TSCommissOutPerc
        capital1 = 10000
        capital2 = 0
        t_data1.Value = dataini
        t_data2.Value = datafin
        t_dema.Text = ggdema
        t_sma.Text = ggsma
        t_stoploss.Text = pstoploss
        t_trailingstop.Text = trailstopmax
        t_percminimo.Text = percminimo
        t_deltaperminimo.Text = percdeltaminsma
        t_superamsma.Text = percsupersma
        t_percliquid.Text = percliquidita
        t_comminfisse.Text = Trim(Str(comminfixed))
        t_comminperc.Text = Trim(Str(comminperc))
        t_commoutfisse.Text = Trim(Str(commoutfixed))
        t_commoutperc.Text = Trim(Str(commoutperc))
        t_capitale.Text = capital1
        t_capitale2.Text = capital2
        ToolStripStatusLabel.Text = "Status"
        pbar1.Value = 0

    End Sub
    Private Sub CopiaReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopiaReport.Click
        Dim i As Integer
        Dim text1 As String

        ' The clipboard is rewritten on every pass with the growing text, so after the loop it
        ' holds all lines; each item is selected in turn to read it through listr.Text, leaving
        ' the last item selected.
        Clipboard.Clear()
        For i = 0 To listr.Items.Count - 1
            listr.SelectedIndex = i
            text1 = text1 + listr.Text + vbCrLf
            'Aggiunge alla clipboard di Windows
            Clipboard.SetText(text1, TextDataFormat.UnicodeText)
        Next

    End Sub

    Private Sub c_periodo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_periodo.SelectedIndexChanged
        ' The start date becomes the end date minus (index + 1) years; for example, index 4 moves
        ' it back 5 years.
        t_data1.Value = DateAdd("yyyy", 0 - (c_periodo.SelectedIndex + 1), t_data2.Value)
    End Sub

    Private Sub scegli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles scegli.Click

        listr.Items.Clear()
        ' Saves the current commission and day settings to the current security before another one
        ' is chosen.
        applicaval_Click(Nothing, Nothing)
        f_scegli.ShowDialog()
        ParametriATT = ReadParTitolo(rntitolo)
        Me.Text = "Analisi e Backtest DEMA del Titolo " & ParametriATT.Nome & " ..."

        l_nomet.Text = ParametriATT.Nome
        ggdema = ParametriATT.GGBaseDEMA
        ggsma = ParametriATT.GGBaseSMA
        comminfixed = ParametriATT.TSCommissInFisse
        comminperc = ParametriATT.TSCommissInPerc
        commoutfixed = ParametriATT.TSCommissOutFisse
        commoutperc = ParametriATT.TSCommissOutPerc
        t_dema.Text = ggdema
        t_sma.Text = ggsma

        t_comminfisse.Text = Trim(Str(comminfixed))
        t_comminperc.Text = Trim(Str(comminperc))
        t_commoutfisse.Text = Trim(Str(commoutfixed))
        t_commoutperc.Text = Trim(Str(commoutperc))
        ToolStripStatusLabel.Text = "Status"
        pbar1.Value = 0

    End Sub

    ''' <summary>
    ''' Rolling backtest: indicators are computed once over the whole range, then CalcolaSegnali
    ''' runs on five-year windows whose starts advance by (interval index + 1) months.
    ''' </summary>
    Private Sub ricors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ricors.Click
        Dim count As Integer
        Dim mesi As Integer
        Dim datai, dataf As Object
        Dim i As Integer

        listr.Items.Clear()
        Call InitDati()

        mesi = DateDiff(DateInterval.Month, dataini, datafin)
        count = 0
        For i = 0 To mesi - 1 Step c_intervallo.SelectedIndex + 1
            datai = DateAdd(DateInterval.Month, i, dataini)
            dataf = DateAdd(DateInterval.Year, 5, datai)
            ' Only windows that end on or before datafin run. Example: a 10-year range stepped by
            ' 3 months tries starts 0, 3, … 117 months, and those up to 60 months pass, giving 21
            ' windows numbered 1 to 21.
            If dataf <= datafin Then
                ' Clearing the log before each window keeps each numbered .dem file limited to
                ' that window.
                listr.Items.Clear()
                count = count + 1
                Call CalcolaSegnali(datai, dataf, count)
            End If
        Next

    End Sub

    Private Sub calc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calc.Click
        listr.Items.Clear()
        Call InitDati()
        ' The order is required: InitDati fills the arrays, CalcolaSegnali reads them and sets
        ' v_ope, and SalvaReport exports them.
        Call CalcolaSegnali(dataini, datafin, 0)
        Call SalvaReport()

    End Sub

    Private Sub applicaval_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles applicaval.Click
        Dim comando As New OleDb.OleDbCommand

        'Assegna al comando i dati provenienti dal database
        With comando
            .Connection = DBConnessione2
            .CommandType = CommandType.Text

            ' OleDb binds ? placeholders by position, not by name, so the AddWithValue calls below
            ' must stay in the same order as the SET list.
            .CommandText = "UPDATE Titoli SET TSCommissInFisse=?" _
                                                 + ", TSCommissInPerc=?" _
                                                 + ", TSCommissOutFisse=?" _
                                                 + ", TSCommissOutPerc=?" _
                                                 + ", GGBaseDEMA=?" _
                                                 + ", GGBaseSMA=?" _
                                                 + " WHERE RN=" + Trim(Str(rntitolo))
            .Parameters.AddWithValue("TSCommissInFisse", Val(t_comminfisse.Text))
            .Parameters.AddWithValue("TSCommissInPerc", Val(t_comminperc.Text))
            .Parameters.AddWithValue("TSCommissOutFisse", Val(t_commoutfisse.Text))
            .Parameters.AddWithValue("TSCommissOutPerc", Val(t_commoutperc.Text))
            ' Day counts are stored as integers; Val returns a Double, which is why CInt is
            ' applied.
            .Parameters.AddWithValue("GGBaseDEMA", CInt(Val(t_dema.Text)))
            .Parameters.AddWithValue("GGBaseSMA", CInt(Val(t_sma.Text)))
            .ExecuteNonQuery()
        End With
        comando = Nothing
    End Sub
End Class
