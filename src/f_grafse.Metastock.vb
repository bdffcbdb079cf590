Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D

Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form
    'variabili di modulo per il contenimento dei parametri del titolo e del grafico
    'dei parametri dell'analisi tecnica
    'dei parametri del grafico avanzato
    'manipolatore del titolo
    'flag contenente lo stato del sistema
    '0=crosshair disattivo 1=crosshair disattivo e messaggio =messaggio con crosshair
    'variabile utilizzata per la risoluzione dei problemi dello zoom manipolando
    'il valore .top della finestra
    'altezza totale dell'area grafico
    Dim yarea As Long
    'dimensioni verticali, inizio verticale, minimo verticale, massimo verticale
    'del comparto assi
    Dim hind As Long
    'minimo e massimo del volume
    'variabili di posizione al cadere del mouse per l'autoscroll
    Dim ovy As Long
    Dim oiy As Long
    'variabile contenente il tipo di elemento sotto il cursore del mouse
    Dim dragtip As Integer
    'posizione precedente dell'asse X durante lo spostamento del crosshair
    'e settaggio del cursore normale se = -1
    Dim xprec As Long
    'posizione precedente dell'asse y del mouse per il trascinamento del crosshair
    Dim yprec As Long
    'contiene il numero del cursore utilizzato per trascinarlo
    'contiene il valore della differenza tra la coordinata y del cursore al
    'premere il pulsante del mouse rispetto alla base per il sollevamento
    'dell'oggetto
    Dim valperdiff As Single
    'valori utilizzati per il ridimensionamento e la preparazione del grafico
    'numero di valori da visualizzare, primo valore da visualizzare
    'date di inizio e fine del grafico utilizzate per l'auto-rescaling
    Dim dtini As Object
    Dim dtini2 As Object
    Dim dtfin As Object
    'vettore appoggio utilizzato per il calcolo delle candele e delle barre
    'flag di disegno dell'X nell'area in alto quando riceve uno scroll ed è in
    'modalità "no auto"
    Dim flagscrollarea As Integer
    Dim posyscroll As Integer
    'definisce il tipo di scrollarea
    Dim tipscrollarea As Integer
    'valore minimo per pan-zoom su browser: se scendo meno perdo punti nello zoom
    'routines di controllo e di disegno del grafico
    '<UNIFICATA>
    Private Sub RiempiVettMS()
        'routine per il caricamento dei dati giornalieri da un file Metastock
        'attualmente basata su routine di MMS2Mom.bas
        'può compendiare il tipo di dato impostato ed il tipo di api da utilizzare
        'adesso è configurata per api ADO e tipo giorno
        'routine riallineata in ADO sia su db che su file
        'attualmente funzionante solo per i file a 6 campi xchè gli mfd e fun
        'convertono solo gli spread dead
        On Error Resume Next
        ' With On Error Resume Next, a failing step does not stop the routine, and execution
        ' continues with the following statement.
        Application.DoEvents()
        'eseguo la conversione del file e riempio il vettore in memoria
        Dim numdati As Integer = MMS2Mom.LeggiDatiMS(ParametriATT.FileMetastock, PreferenzeGenerali.MetastockImportaTuttiDatiNumeroCampi, "D", 0)
        Application.DoEvents()
        'copio tutti i dati da 1 a numval (necessita l'ordinamento per data
        'successivamente se necess.)
        Dim i As Integer = 1, j As Integer, indcasotemp As Integer
        Dim k As Long, indtemp As Integer, vardata As Long
        For j = 0 To numdati - 1
            ' Rows with an empty date are dropped. The rest are packed from index 1 upward, moving
            ' the list from 0-based to 1-based. After the loop numdati is the count of kept rows
            ' and the index of the last one.
            If MMS2Mom.MSDati2(j).Data <> Nothing Then
                MMS2Mom.MSDati2(i).Data = MMS2Mom.MSDati2(j).Data
                MMS2Mom.MSDati2(i).Open = MMS2Mom.MSDati2(j).Open
                MMS2Mom.MSDati2(i).low = MMS2Mom.MSDati2(j).low
                MMS2Mom.MSDati2(i).high = MMS2Mom.MSDati2(j).high
                MMS2Mom.MSDati2(i).Close = MMS2Mom.MSDati2(j).Close
                MMS2Mom.MSDati2(i).Volume = MMS2Mom.MSDati2(j).Volume
                i = i + 1
            End If
        Next j
        numdati = i - 1
        'uso come dataultimo piuttosto che dtfin l'ultima data del file visto
        'che all'interno dello stesso possono mancare dei gg che nel maxdate
        cmdsql = "SELECT Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza, RNTitolo FROM Valori WHERE Data>=%d AND Valori.Data<=%d AND RNTitolo=%n ORDER BY Data "
        ' The query starts the day after the last date in the file, so days already in the file
        ' are not read twice from the database. Database rows are appended after the file rows in
        ' date order. The merged list is therefore sorted only if the file itself is.
        SetParSQL(cmdsql, DateAdd(DateInterval.Day, 1, MMS2Mom.MSDati2(numdati).Data), dtfin, myrntitolo)
        Dim adoComm As New OleDb.OleDbCommand
        With adoComm
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
        End With
        Dim adoDR As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
        adoDR.SelectCommand = adoComm
        Dim adoDS As DataSet = New DataSet
        adoDR.Fill(adoDS)
        If adoDS.Tables(0).Rows.Count > 0 Then
            Dim dr As DataRow
            For Each dr In adoDS.Tables(0).Rows
                MMS2Mom.MSDati2(i).Data = dr(0)
                MMS2Mom.MSDati2(i).Open = dr(1)
                MMS2Mom.MSDati2(i).low = dr(2)
                MMS2Mom.MSDati2(i).high = dr(3)
                MMS2Mom.MSDati2(i).Close = dr(4)
                MMS2Mom.MSDati2(i).Volume = dr(5)
                i = i + 1
            Next dr
            numdati = i - 1
        End If
        adoDS = Nothing
        adoDR = Nothing
        adoComm = Nothing
        indcasotemp = 1
        ' The time of day is dropped with .Date, so only the calendar date is compared. If no row
        ' reaches dtini the start stays at 1.
        For i = 1 To numdati
            'controllo se la data del valore è maggiore o al massimo uguale alla
            'data iniziale dell'auto-rescaling
            If CDate(MMS2Mom.MSDati2(i).Data).Date >= CDate(dtini).Date Then
                indcasotemp = i
                Exit For
            End If
        Next i
        ' This holds the first row on or after dtfin. If none reaches it, the last row is used.
        indtemp = numdati
        For i = 1 To numdati
            If CDate(MMS2Mom.MSDati2(i).Data).Date >= CDate(dtfin).Date Then
                indtemp = i
                Exit For
            End If
        Next i
        ' numval2 is the number of rows from dtini through dtfin, the visible window. The second
        ' pass below uses dtini2 and gives numval, the total rows loaded. The visible test further
        ' down depends on this pair.
        numval2 = (indtemp - indcasotemp) + 1
        indcasotemp = 1
        For i = 1 To numdati
            'controllo se la data del valore è maggiore o al massimo uguale alla
            'data iniziale dell'auto-rescaling
            If CDate(MMS2Mom.MSDati2(i).Data).Date >= CDate(dtini2).Date Then
                indcasotemp = i
                Exit For
            End If
        Next i
        indtemp = numdati
        For i = 1 To numdati
            If CDate(MMS2Mom.MSDati2(i).Data).Date >= CDate(dtfin).Date Then
                indtemp = i
                Exit For
            End If
        Next i
        'calcolo il numero di valori
        numval = (indtemp - indcasotemp) + 1
        'controllo del numero di tutte le date
        If numval > 0 Then
            ' Data goes into slots 1 to numval. Slot 0 and the extra slot at numval+1 are left
            ' empty.
            ReDim VettDatiGiorno(numval + 1)
            'pulisco il vettore appoggio
            minvol = 0
            ' Large starting value, so the first nonzero low in the visible window replaces it.
            ' Zero lows are skipped when the range is computed.
            minass = 100000000.0#
            maxass = 0
            maxvol = 0
            If combo3.SelectedIndex = 3 Or combo3.SelectedIndex = 4 Then
                'modalità settimanale a copia dati
                k = 1
                Dim settatt As Long = 1
                i = 1
                ' Daily rows are merged into weekly bars here. vardata is the week count since
                ' 1/1/1900 with weeks starting on Monday. A new bar starts whenever that count
                ' changes, so a bar is a Monday-to-Sunday calendar week, not five consecutive
                ' rows.
                vardata = DateDiff("ww", #1/1/1900#, MMS2Mom.MSDati2(indcasotemp).Data, FirstDayOfWeek.Monday)
                VettDatiGiorno(k).Apertura = MMS2Mom.MSDati2(indcasotemp).Open
                For j = indcasotemp To indtemp
                    'controllo se sono nella settimana precedente e quindi il dato
                    'da tracciare è maggiore al periodo che mi interessa
                    'controllo se sono nella settimana precedente e quindi il dato
                    'da tracciare è su una settimana diversa da quella in questione
                    'e maggiore di quella di riferimento
                    If vardata <> DateDiff("ww", #1/1/1900#, MMS2Mom.MSDati2(j).Data, FirstDayOfWeek.Monday) Then
                        vardata = DateDiff("ww", #1/1/1900#, MMS2Mom.MSDati2(j).Data, FirstDayOfWeek.Monday)
                        k = k + 1
                        VettDatiGiorno(k).Apertura = MMS2Mom.MSDati2(j).Open
                        'dalla settimana in questione in poi incremento il contatore
                        'del vettore fittizio che andrà ad uguagliare il numval
                        If i >= numval - numval2 Then
                            settatt = settatt + 1
                        End If
                    End If
                    'copio i dati dalla tabella Valori al vettore di appoggio
                    VettDatiGiorno(k).Data = MMS2Mom.MSDati2(j).Data
                    ' ReDim zeroes the array, so a Minimo or Massimo of 0 means the bar has no
                    ' value yet. The first day of each bar always sets both. A real low of 0 is
                    ' treated as unset, so the next day's low replaces it.
                    If VettDatiGiorno(k).Minimo = 0 Or MMS2Mom.MSDati2(j).low < VettDatiGiorno(k).Minimo Then
                        VettDatiGiorno(k).Minimo = MMS2Mom.MSDati2(j).low
                    End If
                    If VettDatiGiorno(k).Massimo = 0 Or MMS2Mom.MSDati2(j).high > VettDatiGiorno(k).Massimo Then
                        VettDatiGiorno(k).Massimo = MMS2Mom.MSDati2(j).high
                    End If
                    ' A bar's close and its Data are those of the last day merged into it. Its
                    ' open is only set when the bar starts.
                    VettDatiGiorno(k).Chiusura = MMS2Mom.MSDati2(j).Close
                    VettDatiGiorno(k).Volume += MMS2Mom.MSDati2(j).Volume
                    VettDatiGiorno(k).Differenza += 0
                    ' Only rows in the visible window widen the price and volume range. With
                    ' numval=300 and numval2=100, rows 200 onward count, so the scale fits what is
                    ' shown rather than the whole loaded history.
                    If i >= numval - numval2 Then
                        If VettDatiGiorno(k).Minimo < minass And VettDatiGiorno(k).Minimo <> 0 Then
                            minass = VettDatiGiorno(k).Minimo
                        End If
                        If VettDatiGiorno(k).Massimo > maxass Then
                            maxass = VettDatiGiorno(k).Massimo
                        End If
                        If VettDatiGiorno(k).Volume > maxvol Then
                            maxvol = VettDatiGiorno(k).Volume
                        End If
                    End If
                    'incremento il contatore portando gg->wt
                    i = i + 1
                Next j
                ' After merging, numval and numval2 hold counts of bars, not days. k never exceeds
                ' the daily count, so the array sized from the daily numval always fits.
                numval = k
                numval2 = settatt
            ElseIf combo3.SelectedIndex = 5 Or combo3.SelectedIndex = 6 Then
                'modalità mensile a copia dati
                k = 1
                Dim settatt As Long = 1
                i = 1
                ' Same merge as the weekly one, grouped by calendar month. The FirstDayOfWeek
                ' argument only affects "ww", so here it has no effect.
                vardata = DateDiff("m", #1/1/1900#, MMS2Mom.MSDati2(indcasotemp).Data, FirstDayOfWeek.Monday)
                VettDatiGiorno(k).Apertura = MMS2Mom.MSDati2(indcasotemp).Open
                For j = indcasotemp To indtemp
                    'controllo se sono nella settimana precedente e quindi il dato
                    'da tracciare è maggiore al periodo che mi interessa
                    'controllo se sono nella settimana precedente e quindi il dato
                    'da tracciare è su una settimana diversa da quella in questione
                    'e maggiore di quella di riferimento
                    If vardata <> DateDiff("m", #1/1/1900#, MMS2Mom.MSDati2(j).Data, FirstDayOfWeek.Monday) Then
                        vardata = DateDiff("m", #1/1/1900#, MMS2Mom.MSDati2(j).Data, FirstDayOfWeek.Monday)
                        k = k + 1
                        VettDatiGiorno(k).Apertura = MMS2Mom.MSDati2(j).Open
                        'dalla settimana in questione in poi incremento il contatore
                        'del vettore fittizio che andrà ad uguagliare il numval
                        If i >= numval - numval2 Then
                            settatt = settatt + 1
                        End If
                    End If
                    'copio i dati dalla tabella Valori al vettore di appoggio
                    VettDatiGiorno(k).Data = MMS2Mom.MSDati2(j).Data
                    If VettDatiGiorno(k).Minimo = 0 Or MMS2Mom.MSDati2(j).low < VettDatiGiorno(k).Minimo Then
                        VettDatiGiorno(k).Minimo = MMS2Mom.MSDati2(j).low
                    End If
                    If VettDatiGiorno(k).Massimo = 0 Or MMS2Mom.MSDati2(j).high > VettDatiGiorno(k).Massimo Then
                        VettDatiGiorno(k).Massimo = MMS2Mom.MSDati2(j).high
                    End If
                    VettDatiGiorno(k).Chiusura = MMS2Mom.MSDati2(j).Close
                    VettDatiGiorno(k).Volume += MMS2Mom.MSDati2(j).Volume
                    VettDatiGiorno(k).Differenza += 0
                    If i >= numval - numval2 Then
                        If VettDatiGiorno(k).Minimo < minass And VettDatiGiorno(k).Minimo <> 0 Then
                            minass = VettDatiGiorno(k).Minimo
                        End If
                        If VettDatiGiorno(k).Massimo > maxass Then
                            maxass = VettDatiGiorno(k).Massimo
                        End If
                        If VettDatiGiorno(k).Volume > maxvol Then
                            maxvol = VettDatiGiorno(k).Volume
                        End If
                    End If
                    'incremento il contatore portando gg->wt
                    i = i + 1
                Next j
                numval = k
                numval2 = settatt
            ElseIf combo3.SelectedIndex = 7 Or combo3.SelectedIndex = 8 Then
                'modalità annuale a copia dati
                k = 1
                Dim settatt As Long = 1
                i = 1
                ' Same merge, grouped by calendar year.
                vardata = DateDiff("yyyy", #1/1/1900#, MMS2Mom.MSDati2(indcasotemp).Data, FirstDayOfWeek.Monday)
                VettDatiGiorno(k).Apertura = MMS2Mom.MSDati2(indcasotemp).Open
                For j = indcasotemp To indtemp
                    'controllo se sono nella settimana precedente e quindi il dato
                    'da tracciare è maggiore al periodo che mi interessa
                    'controllo se sono nella settimana precedente e quindi il dato
                    'da tracciare è su una settimana diversa da quella in questione
                    'e maggiore di quella di riferimento
                    If vardata <> DateDiff("yyyy", #1/1/1900#, MMS2Mom.MSDati2(j).Data, FirstDayOfWeek.Monday) Then
                        vardata = DateDiff("yyyy", #1/1/1900#, MMS2Mom.MSDati2(j).Data, FirstDayOfWeek.Monday)
                        k = k + 1
                        VettDatiGiorno(k).Apertura = MMS2Mom.MSDati2(j).Open
                        'dalla settimana in questione in poi incremento il contatore
                        'del vettore fittizio che andrà ad uguagliare il numval
                        If i >= numval - numval2 Then
                            settatt = settatt + 1
                        End If
                    End If
                    'copio i dati dalla tabella Valori al vettore di appoggio
                    VettDatiGiorno(k).Data = MMS2Mom.MSDati2(j).Data
                    If VettDatiGiorno(k).Minimo = 0 Or MMS2Mom.MSDati2(j).low < VettDatiGiorno(k).Minimo Then
                        VettDatiGiorno(k).Minimo = MMS2Mom.MSDati2(j).low
                    End If
                    If VettDatiGiorno(k).Massimo = 0 Or MMS2Mom.MSDati2(j).high > VettDatiGiorno(k).Massimo Then
                        VettDatiGiorno(k).Massimo = MMS2Mom.MSDati2(j).high
                    End If
                    VettDatiGiorno(k).Chiusura = MMS2Mom.MSDati2(j).Close
                    VettDatiGiorno(k).Volume += MMS2Mom.MSDati2(j).Volume
                    VettDatiGiorno(k).Differenza += 0
                    If i >= numval - numval2 Then
                        If VettDatiGiorno(k).Minimo < minass And VettDatiGiorno(k).Minimo <> 0 Then
                            minass = VettDatiGiorno(k).Minimo
                        End If
                        If VettDatiGiorno(k).Massimo > maxass Then
                            maxass = VettDatiGiorno(k).Massimo
                        End If
                        If VettDatiGiorno(k).Volume > maxvol Then
                            maxvol = VettDatiGiorno(k).Volume
                        End If
                    End If
                    'incremento il contatore portando gg->wt
                    i = i + 1
                Next j
                numval = k
                numval2 = settatt
            Else
                'copio i dati dalla tabella Valori al vettore di appoggio
                For i = 1 To numval
                    ' In daily mode indcasotemp is the source cursor: it starts at the first row
                    ' on or after dtini2 and advances one row per copied day.
                    VettDatiGiorno(i).Data = MMS2Mom.MSDati2(indcasotemp).Data
                    VettDatiGiorno(i).Apertura = MMS2Mom.MSDati2(indcasotemp).Open
                    VettDatiGiorno(i).Minimo = MMS2Mom.MSDati2(indcasotemp).low
                    VettDatiGiorno(i).Massimo = MMS2Mom.MSDati2(indcasotemp).high
                    VettDatiGiorno(i).Chiusura = MMS2Mom.MSDati2(indcasotemp).Close
                    VettDatiGiorno(i).Volume = MMS2Mom.MSDati2(indcasotemp).Volume
                    VettDatiGiorno(i).Differenza = 0
                    If i >= (numval - numval2) Then
                        'se sono nella zona visibile estendo i valori di minimo e
                        'massimo ai valori giornalieri estremi
                        If VettDatiGiorno(i).Minimo < minass And VettDatiGiorno(i).Minimo <> 0 Then
                            minass = VettDatiGiorno(i).Minimo
                        End If
                        If VettDatiGiorno(i).Massimo > maxass Then
                            maxass = VettDatiGiorno(i).Massimo
                        End If
                        If VettDatiGiorno(i).Volume > maxvol Then
                            maxvol = VettDatiGiorno(i).Volume
                        End If
                    End If
                    indcasotemp = indcasotemp + 1
                Next i
            End If
        Else
            ' With no rows the array is still allocated with two empty slots, and CalcolaPivot
            ' still runs.
            numval = 0
            ReDim VettDatiGiorno(numval + 1)
        End If
        ' Called after the range and the counts for the chosen period are set.
        CalcolaPivot()
    End Sub
    '</UNIFICATA>
    Private Sub f_grafse_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The area is only redrawn on resize while flagregen is set.
        If flagregen Then
            area.Refresh()
        End If
    End Sub
    Private Sub ColorRosso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorRosso.Click
        ColorButton.ForeColor = Color.Red
    End Sub
    Private Sub ColorBlu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorBlu.Click
        ColorButton.ForeColor = Color.Blue
    End Sub

    Private Sub ColorPersonalizzato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorPersonalizzato.Click
        Dim dg As New ColorDialog
        dg.AllowFullOpen = True
        dg.ShowHelp = True
        dg.Color = ColorButton.ForeColor
        ' The dialog opens on the current colour, and a cancel leaves it unchanged.
        If dg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ColorButton.ForeColor = dg.Color
        End If
    End Sub

    Private Sub ColorArancione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorArancione.Click
        ColorButton.ForeColor = Color.Orange
    End Sub

    Private Sub ColorVerde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorVerde.Click
        ColorButton.ForeColor = Color.FromArgb(255, 0, 255, 0)
    End Sub

    Private Sub ColorViola_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorViola.Click
        ColorButton.ForeColor = Color.Magenta
    End Sub

    Private Sub ColorAzzurro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorAzzurro.Click
        ColorButton.ForeColor = Color.Cyan
    End Sub

    Private Sub ColorGiallo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorGiallo.Click
        ColorButton.ForeColor = Color.Yellow
    End Sub

    Private Sub Spess1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Spess1.Click
        SpessButton.Tag = 1
        SpessButton.Image = My.Resources.Spessore1
    End Sub

    Private Sub Spess2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Spess2.Click
        SpessButton.Tag = 2
        SpessButton.Image = My.Resources.Spessore2
    End Sub

    Private Sub SpessButton_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpessButton.ButtonClick
        ' Tag holds the chosen thickness. Any value other than 1 or 2, such as an unset Tag, falls
        ' back to 1.
        If SpessButton.Tag = 1 Then
            Spess1_Click(Nothing, Nothing)
        ElseIf SpessButton.Tag = 2 Then
            Spess2_Click(Nothing, Nothing)
        Else
            Spess1_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub RedrawGr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedrawGr.Click
        ' Any drag in progress is cancelled. The parameters are read again from the database
        ' before the refresh, so the redraw uses the stored settings.
        dragtip = 0
        'ridisegno il grafico
        'riassegno i parametri da database
        ParametriATT = ReadParTitolo(myrntitolo)
        'aggiorno l'area grafico
        area.Refresh()
    End Sub

    Private Sub area_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles area.MouseDown
        'controllo il tipo di tasto premuto e la posizione del cursore per controllare
        'se è sopra al grafico
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' This stores the press as a distance from the bottom of the area, the direction chart
            ' values are measured in.
            valperdiff = yarea - e.Y
            'resetto il valore di xprec per correggere eventuali difetti grafici
            xprec = -1
            yprec = -1
            'resetto il valore del cursore selezionato
            curcro = -1
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            ' This is the X where a middle-button pan starts.
            valxperpan = e.X
        End If
        Dim ePara, ePar2 As New Point
        If dragtip = 1 Then
        ElseIf dragtip = 24 Then
            'conversione delle coordinate dell'alfa della prima e della seconda
            'pos Crosshair e disegno della linea tratteggiata
            'disegno points della prima posizione
            ePara.X = e.X + area.Left
            ' e is relative to the picture box. Adding its Left and Top gives form coordinates,
            ' and PointToScreen then gives the screen coordinates DrawReversibleLine needs.
            ePara.Y = yarea - ovy + area.Top
            ePara = PointToScreen(ePara)
            'disegno points della seconda posizione
            ePar2.X = e.X + area.Left
            ' This end of the line is at oiy + hind/2, measured from the bottom like ovy.
            ePar2.Y = CInt(yarea - (oiy + hind / 2)) + area.Top
            ePar2 = PointToScreen(ePar2)
            ' The line is drawn reversibly. Drawing it again at the same place removes it, which
            ' is why its position is kept in xprec and yprec.
            System.Windows.Forms.ControlPaint.DrawReversibleLine(ePara, ePar2, System.Drawing.Color.FromArgb(GraficoAvanzato.AssiColore))
            xprec = e.X
            yprec = e.Y
        End If
        'controllo se ho intercettato l'opposto di massimo o minimo
        'aree che implementano lo spostamento in ordinata
        If e.Y >= (yarea - CInt(oiy - hind / 2) - 1) And e.Y <= (yarea - CInt(oiy - hind / 2) + 1) Then
            'posYName
            tipscrollarea = 1
            ' A press within one pixel of the line at oiy - hind/2 starts a vertical drag of that
            ' edge. Example: yarea=500, oiy=200, hind=100 gives rows 349 to 351.
            area.Cursor = Cursors.SizeNS
            flagscrollarea = -1
            posyscroll = e.Y
        ElseIf e.Y >= (yarea - (ogy) - 1) And e.Y <= (yarea - (ogy) + 1) Then
            'posYData
            tipscrollarea = 2
            ' Same one-pixel band around the ogy line, with scroll type 2.
            area.Cursor = Cursors.SizeNS
            flagscrollarea = -1
            posyscroll = e.Y
        End If
    End Sub
End Class
