''' <summary>
''' Dialog that records one buy ('A') or sell ('V') operation for rntitolo in rnportafoglio. A sale
''' consumes open buys oldest first.
''' </summary>
Public Class f_acquisto

    'variabili globali di modulo
    Dim nocha_nq As Integer, nocha_il As Integer, nocha_in As Integer
    Dim numqmax As Single, numqvend As Single

    ''' <summary>
    ''' Shows the security and its open units, and fills in the date, price and quantity defaults.
    ''' </summary>
    Private Sub f_acquisto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ad1dc As OleDb.OleDbDataAdapter, cm1dc As OleDb.OleDbCommand, ds1dc As DataSet

        'determina i dati del titolo selezionato
        l_nomet.Text = ""

        cm1dc = New OleDb.OleDbCommand
        cm1dc.Connection = MMain.DBConnessione2
        cm1dc.CommandType = CommandType.Text
        cmdsql = "SELECT Nome, Paniere FROM Titoli WHERE RN="
        ' Str puts a leading space before a positive number, and Trim removes it before the value
        ' is joined into the SQL text.
        cmdsql = cmdsql & Trim(Str(rntitolo))
        cm1dc.CommandText = cmdsql
        ad1dc = New OleDb.OleDbDataAdapter
        ad1dc.SelectCommand = cm1dc
        ds1dc = New DataSet
        ad1dc.Fill(ds1dc)
        If ds1dc.Tables(0).Rows.Count > 0 Then
            l_nomet.Text = Trim(ds1dc.Tables(0).Rows(0)(0)) & " [" & Trim(ds1dc.Tables(0).Rows(0)(1)) & "]"
        End If
        ds1dc = Nothing
        ad1dc = Nothing
        cm1dc = Nothing

        'setta le date con il valore di acquisto/vendital del titolo in questione in contrografico
        l_numqmax.Text = "0.000"
        ' Changing the date fires t_eta_ValueChanged, which loads that day's closing price into
        ' t_valq. A nonzero pzoperaz then overwrites that price, so pzoperaz takes precedence.
        ' Value, not Text: Mono's DateTimePicker parses Text with the short date format alone, and
        ' dtoperaz (Now from the menu) carries the time.
        t_eta.Value = dtoperaz
        If pzoperaz <> 0 Then
            t_valq.Text = Format(pzoperaz, "0.000")
        End If
        t_quote.Text = CStr(0)
        t_importon.Text = CStr(0)

        'inizializza i test chiamata eventi di text changed
        nocha_nq = 0
        nocha_il = 0
        nocha_in = 0

        'inizializza la var di determinazione del numero di quote totali in portafoglio
        numqmax = 0

        'cerca il numero di quote maximo acquistabili
        'IMPORTANTE! SI CONSIDERANO ISOLATAMENTE, IN CASO DI PRESENZA DI + ACQUISTI DELLO STESSO
        'TITOLO IN PORTAFOGLIO AL DI FUORI DI UNA ATTUALE FASE DI VENDITA DOVUTA DISPONIBILITA' BANCA,
        'QUELLI DI IMPORTO MINIMO IN PORTAFOGLIO. IL RESTO DELL'IMPORTO VIENE CONSIDERATO CASSA !!!

        cm1dc = New OleDb.OleDbCommand
        cm1dc.Connection = MMain.DBConnessione2
        cm1dc.CommandType = CommandType.Text
        cmdsql = "SELECT Operazioni.Data, Operazioni.RNPortafoglio, Operazioni.RNTitolo, "
        cmdsql = cmdsql & "Operazioni.Tipo, Operazioni.Importo, Operazioni.Quote, Operazioni.ValQuota, Operazioni.DtQuota, "
        cmdsql = cmdsql & "Operazioni.RNOperazione, Operazioni.DtAcquisto "
        cmdsql = cmdsql & "FROM Operazioni "
        cmdsql = cmdsql & "WHERE (((Operazioni.RNPortafoglio)=%n) AND ((Operazioni.Tipo)='A') "
        cmdsql = cmdsql & "AND ((Operazioni.RNOperazione)=0) AND ((Operazioni.RNTitolo)=%n)) "
        cmdsql = cmdsql & "ORDER BY Operazioni.DtAcquisto"
        MMain.SetParSQL(cmdsql, rnportafoglio, rntitolo)
        cm1dc.CommandText = cmdsql
        ad1dc = New OleDb.OleDbDataAdapter
        ad1dc.SelectCommand = cm1dc
        ds1dc = New DataSet
        ad1dc.Fill(ds1dc)
        If ds1dc.Tables(0).Rows.Count > 0 Then
            Dim d1dr As DataRow
            For Each d1dr In ds1dc.Tables(0).Rows
                ' Only buys not yet tied to a sale are counted. A partly sold buy already carries
                ' its reduced Quote, so the sum is the units still held.
                numqmax = numqmax + d1dr("Quote")
            Next
        End If
        ds1dc = Nothing
        ad1dc = Nothing
        cm1dc = Nothing

        'setta il numero di quote totali alla quota massimo possibile
        t_quote.Text = Trim(Str(numqmax))

        'visualizza il numero max di quite disponibili
        l_numqmax.Text = Trim(Str(numqmax))

    End Sub

    Private Sub annulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles annulla.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Writes the operation. A buy also registers the security in the portfolio if needed. A sale
    ''' settles open buys in DtAcquisto order.
    ''' </summary>
    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click
        Dim i1key As Long, nprog As Integer = 1, nprog1 As Integer
        Dim ad1u As OleDb.OleDbDataAdapter, cm1u As OleDb.OleDbCommand, cm2u As OleDb.OleDbCommand, ds1u As DataSet

        If o_tipo1.Checked = True Then


            cmdsql = "INSERT INTO Operazioni "
            cmdsql = cmdsql & "(Data, RNPortafoglio, RNTitolo, Tipo, Descrizione, Importo, Quote, ValQuota, DtQuota, RNOperazione, DtAcquisto, TipoAcquisto) "
            cmdsql = cmdsql & "VALUES "
            cmdsql = cmdsql & "(%d, %n, %n, %s, %s, %n, %n, %n, %d, %n, %d, %s) "

            ' RNOperazione 0 marks the buy as open. DtAcquisto sets its place in the oldest-first
            ' order used by sales.
            MMain.SetParSQL(cmdsql, Now, rnportafoglio, rntitolo, "A", "ACQUISTO QUOTE", Val(t_importon.Text), Val(t_quote.Text), _
                                Val(t_valq.Text), t_eta.Value, 0, t_eta.Value, "NO LOAD")

            cm1u = New OleDb.OleDbCommand
            With cm1u
                .Connection = MMain.DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            cm1u = Nothing

            cm1u = New OleDb.OleDbCommand
            cm1u.Connection = MMain.DBConnessione2
            cm1u.CommandType = CommandType.Text
            cmdsql = "SELECT TitoliPortafoglio.RNPortafoglio, TitoliPortafoglio.NP, TitoliPortafoglio.RNTitolo "
            cmdsql = cmdsql & "FROM TitoliPortafoglio "
            cmdsql = cmdsql & "WHERE (((TitoliPortafoglio.RNPortafoglio)=%n) "
            cmdsql = cmdsql & "AND ((TitoliPortafoglio.RNTitolo)=%n)) "
            MMain.SetParSQL(cmdsql, rnportafoglio, rntitolo)
            cm1u.CommandText = cmdsql
            ad1u = New OleDb.OleDbDataAdapter
            ad1u.SelectCommand = cm1u
            ds1u = New DataSet
            ad1u.Fill(ds1u)

            'se non esiste una precedente associazione del Titolo in portafoglio la crea
            If ds1u.Tables(0).Rows.Count <= 0 Then nprog1 = -1
            ds1u = Nothing
            ad1u = Nothing
            cm1u = Nothing

            ' nprog1 = -1 means the security has no TitoliPortafoglio row yet in this portfolio.
            If nprog1 = -1 Then

                'determina lo starting point della progressione per il nuovo portafoglio
                cm1u = New OleDb.OleDbCommand
                cm1u.Connection = MMain.DBConnessione2
                cm1u.CommandType = CommandType.Text
                cmdsql = "SELECT TitoliPortafoglio.RNPortafoglio, TitoliPortafoglio.NP, TitoliPortafoglio.RNTitolo "
                cmdsql = cmdsql & "FROM TitoliPortafoglio "
                cmdsql = cmdsql & "WHERE TitoliPortafoglio.RNPortafoglio=%n "
                cmdsql = cmdsql & "ORDER BY TitoliPortafoglio.NP DESC"
                MMain.SetParSQL(cmdsql, rnportafoglio)
                cm1u.CommandText = cmdsql
                ad1u = New OleDb.OleDbDataAdapter
                ad1u.SelectCommand = cm1u
                ds1u = New DataSet
                ad1u.Fill(ds1u)
                If ds1u.Tables(0).Rows.Count > 0 Then
                    ' This is the highest NP in the portfolio, because of the DESC order, and the
                    ' new row gets NP+1. With no rows, nprog stays 1, so the first NP written is
                    ' 2.
                    nprog = ds1u.Tables(0).Rows(0)(1)
                End If
                ds1u = Nothing
                ad1u = Nothing
                cm1u = Nothing

                cmdsql = "INSERT INTO TitoliPortafoglio "
                cmdsql = cmdsql & "(RNPortafoglio, NP, RNTitolo) "
                cmdsql = cmdsql & "VALUES "
                cmdsql = cmdsql & "(%n, %n, %n) "

                MMain.SetParSQL(cmdsql, rnportafoglio, nprog + 1, rntitolo)

                cm1u = New OleDb.OleDbCommand
                With cm1u
                    .Connection = MMain.DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                    .ExecuteNonQuery()
                End With
                cm1u = Nothing


                fscegli = 0
            End If
        Else
            'determina le quote disponibili in portafoglio nel caso dell'acquisto in questione 
            'determina le quote presenti in portafoglio suddividendole per quelle già acquistate in BUY, 
            'quelle già coinvolte in precedenti vendite e quelle da acquistare in BUY

            If Val(l_numqmax.Text) = 0 Then
                ' With no units held, nothing is written and the dialog closes.
                MsgBox("Non sono presenti Quote del Titolo  " & Trim(l_nomet.Text) & _
                       "  in Portafoglio, " & vbCrLf & "ripetere l'operazione selezionando un altro Titolo !!!", MsgBoxStyle.Critical, PGLABEL)
                Me.Close()
                Exit Sub
            End If

            If Val(t_quote.Text) > Val(l_numqmax.Text) Then
                MsgBox("Le Quote da vendere superano le Quote del Titolo  " & Trim(l_nomet.Text) & _
                       "  presenti in Portafoglio !!!", MsgBoxStyle.Critical, PGLABEL)
                Exit Sub
            End If

            ' numqvend is a field and keeps its value between clicks, so it must restart from zero
            ' for each sale.
            numqvend = 0


            cmdsql = "INSERT INTO Operazioni "
            cmdsql = cmdsql & "(Data, RNPortafoglio, RNTitolo, Tipo, Descrizione, Importo, Quote, ValQuota, DtQuota, RNOperazione, DtAcquisto, TipoAcquisto) "
            cmdsql = cmdsql & "VALUES "
            cmdsql = cmdsql & "(%d, %n, %n, %s, %s, %n, %n, %n, %d, %n, %d, %s) "

            ' The sale row also gets RNOperazione 0, but Tipo 'V' keeps it out of the open-buy
            ' queries.
            MMain.SetParSQL(cmdsql, Now, rnportafoglio, rntitolo, "V", "VENDITA QUOTE", Val(t_importon.Text), Val(t_quote.Text), _
                                Val(t_valq.Text), t_eta.Value, 0, t_eta.Value, "NO LOAD")

            cm1u = New OleDb.OleDbCommand
            With cm1u
                .Connection = MMain.DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            cm1u = Nothing

            'DETERMINA IL PROGRESSIVO DELL'OPERAZIONE DI VENDITA INSERITA
            cm1u = New OleDb.OleDbCommand
            cm1u.Connection = MMain.DBConnessione2
            cm1u.CommandType = CommandType.Text

            ' Takes the highest RN as the sale just inserted. This holds only if RN grows with
            ' each insert and no other insert comes in between.
            cmdsql = "SELECT RN FROM Operazioni ORDER BY RN DESC"
            cm1u.CommandText = cmdsql
            ad1u = New OleDb.OleDbDataAdapter
            ad1u.SelectCommand = cm1u
            ds1u = New DataSet
            ad1u.Fill(ds1u)
            If ds1u.Tables(0).Rows.Count > 0 Then
                i1key = ds1u.Tables(0).Rows(0)(0)
            End If
            ds1u = Nothing
            ad1u = Nothing
            cm1u = Nothing

            'preleva tutte gli acquisti di quote ogni qualvolta non sono acquisti totalmente usati (in tutto o
            'in parte) in vendite precedenti
            cm1u = New OleDb.OleDbCommand
            cm1u.Connection = MMain.DBConnessione2
            cm1u.CommandType = CommandType.Text
            cmdsql = "SELECT Operazioni.Data, Operazioni.RNPortafoglio, Operazioni.RNTitolo, "
            cmdsql = cmdsql & "Operazioni.Tipo, Operazioni.Importo, Operazioni.Quote, Operazioni.ValQuota, Operazioni.DtQuota, "
            cmdsql = cmdsql & "Operazioni.RNOperazione, Operazioni.DtAcquisto, Operazioni.RN "
            cmdsql = cmdsql & "FROM Operazioni "
            cmdsql = cmdsql & "WHERE (((Operazioni.RNPortafoglio)=%n) AND ((Operazioni.Tipo)='A') "
            cmdsql = cmdsql & "AND ((Operazioni.RNOperazione)=0) AND ((Operazioni.RNTitolo)=%n)) "
            cmdsql = cmdsql & "ORDER BY Operazioni.DtAcquisto"
            MMain.SetParSQL(cmdsql, rnportafoglio, rntitolo)
            cm1u.CommandText = cmdsql
            ad1u = New OleDb.OleDbDataAdapter
            ad1u.SelectCommand = cm1u
            ds1u = New DataSet
            ad1u.Fill(ds1u)
            If ds1u.Tables(0).Rows.Count > 0 Then
                Dim d1dr As DataRow
                For Each d1dr In ds1u.Tables(0).Rows
                    numqvend = numqvend + d1dr("Quote")

                    ' numqvend is the running total of open buys, taken oldest DtAcquisto first.
                    ' Equal means this buy closes the sale exactly. Below means the buy is fully
                    ' used and the loop moves on. If the holdings run out first, every open buy is
                    ' marked and nothing else happens.
                    If numqvend = CSng(Val(t_quote.Text)) Then
                        'EQUIVALENZA
                        'caso di vendita che coinvolge totalmente le quantità residue dell'acquisto in elaborazione
                        'IL TRAMITE E' DATO DALL'INSERIMENTO IN RN DI DETTA OPERAZIONE DI ACQUISTO DEL NUMERO DE
                        'L'OPERAZIONE DI VENDITA APPENA INSERITA
                        cmdsql = "UPDATE Operazioni SET RNOperazione=%n WHERE RN=%n "
                        ' Setting RNOperazione to the sale's RN takes this buy out of the
                        ' RNOperazione=0 filter used by Load and by later sales.
                        MMain.SetParSQL(cmdsql, i1key, d1dr("RN"))
                        cm2u = New OleDb.OleDbCommand
                        With cm2u
                            .Connection = MMain.DBConnessione2
                            .CommandType = CommandType.Text
                            .CommandText = cmdsql
                            .ExecuteNonQuery()
                        End With
                        cm2u = Nothing

                        Exit For
                    ElseIf numqvend < CSng(Val(t_quote.Text)) Then
                        'caso di vendita che coinvolge totalmente le quantità residue dell'acquisto in elaborazione
                        'IL TRAMITE E' DATO DALL'INSERIMENTO IN RN DI DETTA OPERAZIONE DI ACQUISTO DEL NUMERO DE
                        'L'OPERAZIONE DI VENDITA APPENA INSERITA
                        cmdsql = "UPDATE Operazioni SET RNOperazione=%n WHERE RN=%n "
                        MMain.SetParSQL(cmdsql, i1key, d1dr("RN"))
                        cm2u = New OleDb.OleDbCommand
                        With cm2u
                            .Connection = MMain.DBConnessione2
                            .CommandType = CommandType.Text
                            .CommandText = cmdsql
                            .ExecuteNonQuery()
                        End With
                        cm2u = Nothing
                    ElseIf numqvend > CSng(Val(t_quote.Text)) Then
                        'caso vendita che coinvolge parzialmente l'operazione in elaborazione, si è quindi raggiunto il
                        'nuom cumulativo delle quantità stabilite in vendita

                        'spezzamento dell'operazione d'acquisto. Nota Bene: Il residuo di quote è pari
                        'alla differenza tra quelle presenti nell'operazione di acquisto in elaborazione e
                        'la somma delle quantità cumulative fino al numqvend rilevato per cui l'operazione di acquisto
                        'va aggiornata solo con nuove quote e importo e non deve essere cumulata alla successiva
                        'ATTENZIONE !!! Il residuo di quote è pari alla differenza tra quelle presenti nell'operazione di 
                        'acquisto in elaborazione  e quelle cumulativamente vendute in distinte operazioni fino. 
                        'Questo stesso meccanismo ci rivelerà il numero di quote da acquisire nella successiva operazione 
                        'di acquisto usata per compensare la vendita appena effettuata

                        cmdsql = "UPDATE Operazioni SET Quote=%n, Importo=%n WHERE RN=%n "
                        ' Split of the buy that crosses the sale total. The row keeps
                        ' RNOperazione=0 and holds only the units left over, priced at its own
                        ' ValQuota. Example: open buys of 10 and 5 units at 8.000, selling 12. The
                        ' first row is marked (10 < 12). The second gives 15 > 12, so it becomes
                        ' Quote 3, Importo 24.
                        MMain.SetParSQL(cmdsql, numqvend - Val(t_quote.Text), _
                                        (numqvend - Val(t_quote.Text)) * d1dr("ValQuota"), d1dr("RN"))
                        cm2u = New OleDb.OleDbCommand
                        With cm2u
                            .Connection = MMain.DBConnessione2
                            .CommandType = CommandType.Text
                            .CommandText = cmdsql
                            .ExecuteNonQuery()
                        End With
                        cm2u = Nothing


                        Exit For
                    End If
                Next d1dr
            End If
            ds1u = Nothing
            ad1u = Nothing
            cm1u = Nothing


        End If

        Me.Close()
    End Sub

    ''' <summary>
    ''' Recomputes the units from the amount while the quantity handler is blocked, so it cannot
    ''' write the amount back.
    ''' </summary>
    Private Sub t_importon_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_importon.TextChanged

        'calcola le quote acquistabili sulla base dell'importo e del valore delle quote
        If Not nocha_in Then
            ' The flags stop the handlers from calling each other again. They are Integer and are
            ' tested with Not, which is bitwise. Not 0 is -1 and Not True (-1) is 0. Any other
            ' nonzero value, such as 1, gives a nonzero Not and the guard would not block.
            nocha_nq = True
            nocha_il = True
            ' With a price of zero or an empty price the units cannot be derived, so t_quote is
            ' left as it is.
            If Val(t_valq.Text) <> 0 Then
                t_quote.Text = CStr(Val(t_importon.Text) / Val(t_valq.Text))
            End If
            nocha_nq = False
            nocha_il = False
        End If


    End Sub

    Private Sub t_quote_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_quote.TextChanged

        'calcola l'importo in base al numero delle quote e del valore delle quote
        If Not nocha_nq Then
            nocha_il = True
            nocha_in = True
            ' Amount = units × price. For example, 12.5 × 8 = 100.
            t_importon.Text = CStr(Val(t_quote.Text) * Val(t_valq.Text))
            nocha_il = False
            nocha_in = False
        End If

    End Sub

    ''' <summary>
    ''' All three flags are set, so a price change recomputes only the amount. The unit count is
    ''' kept.
    ''' </summary>
    Private Sub t_valq_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_valq.TextChanged

        'in questo evento viene calcolato l'importo

        nocha_nq = True
        nocha_il = True
        nocha_in = True
        t_importon.Text = CStr(Val(t_quote.Text) * Val(t_valq.Text))
        nocha_nq = False
        nocha_il = False
        nocha_in = False


    End Sub

    Private Sub t_eta_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_eta.ValueChanged
        'DETERMINA IL VALORE QUOTA ALLA DATE SELEZIONATA

        Dim ad1dc As OleDb.OleDbDataAdapter, cm1dc As OleDb.OleDbCommand, ds1dc As DataSet

        cm1dc = New OleDb.OleDbCommand
        cm1dc.Connection = MMain.DBConnessione2
        cm1dc.CommandType = CommandType.Text
        cmdsql = "SELECT Chiusura FROM Valori WHERE RNTitolo=%n AND Data=%d "
        MMain.SetParSQL(cmdsql, rntitolo, t_eta.Value)
        cm1dc.CommandText = cmdsql
        ad1dc = New OleDb.OleDbDataAdapter
        ad1dc.SelectCommand = cm1dc
        ds1dc = New DataSet
        ad1dc.Fill(ds1dc)
        If ds1dc.Tables(0).Rows.Count > 0 Then
            ' Writing t_valq fires t_valq_TextChanged, which recomputes the amount. If no close
            ' exists for the date, the previous price stays.
            t_valq.Text = Format(ds1dc.Tables(0).Rows(0)(0), "0.000")
        End If
        ds1dc = Nothing
        ad1dc = Nothing
        cm1dc = Nothing

    End Sub


End Class
