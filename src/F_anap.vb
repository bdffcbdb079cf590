''' <summary>
''' Lists each security bought in the current portfolio and, for each row, works out the amount
''' invested, units held, margin, current capital and the total and yearly percentage return, valued
''' at the latest close on or before the chosen date; it then fills the totals boxes under the grid.
''' The first Activated asks for a portfolio if rnportafoglio is 0, then LoadGrid builds the bound
''' rows and ElabGrid fills the computed columns. The aggiorna button, the timer, sorting and
''' choosing another portfolio all rerun ElabGrid, and choosing a portfolio also reruns LoadGrid.
''' LoadGrid must run first, because ElabGrid reads the hidden key in column 13 and writes columns
''' 1, 2 and 6 to 11 of its rows. Shared values such as rnportafoglio, rntitolo, nsecscan, ascan,
''' cmdsql and DBConnessione2 are not declared in this class; ElabGrid overwrites rntitolo while it
''' works and restores it afterwards.
''' </summary>
Public Class f_anap
    Dim DBComandoTmp As OleDb.OleDbCommand
    Dim DBAdapterTmp As OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Holds the DataSet whose "Titoli" table is bound to the grid; LoadGrid replaces it and
    ''' FormClosed releases it.
    ''' </summary>
    Dim DBResultTmp As DataSet
    Dim nserie As Integer 'numero record in securities table
    ''' <summary>
    ''' Saves the shared rntitolo while ElabGrid uses that variable for each row in turn, so callers
    ''' find it unchanged afterwards.
    ''' </summary>
    Dim rntitlocal As Long
    ''' <summary>
    ''' Used as a Boolean so that only the first Activated loads the grid; Load resets it to False
    ''' each time the form is loaded.
    ''' </summary>
    Dim noloadgr As Integer
    '
    Private Sub aggiorna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aggiorna.Click
        '
        ElabGrid()
        '
    End Sub
    ''' <summary>
    ''' Fires every nsecscan seconds only after refreshlab has started the timer, and reruns the
    ''' whole calculation as a press of aggiorna would.
    ''' </summary>
    Private Sub timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer1.Tick
        '
        aggiorna_Click(Nothing, Nothing)
        '   
    End Sub
    Private Sub refreshlab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles refreshlab.Click
        '
        Dim nseco As String
        ' Str puts a leading space before positive numbers, hence the Trim.
        nseco = Trim(Str(nsecscan))
        ' Offers 45 seconds as the default when no interval has been chosen yet.
        If nsecscan = 0 Then nseco = "45"
        nseco = InputBox("Digitare un numero di secondi compreso tra 5 e 60:", "Temporizzazione Aggiornamento Ciclico ...", nseco)
        ' The user is asked again only once. The clamp below then forces any remaining
        ' out-of-range or non-numeric entry into 5 to 60 (Val of text gives 0, which becomes 5).
        If Val(nseco) < 5 Or Val(nseco) > 60 Then nseco = InputBox("Inserimento non corretto !!!  Digitare un numero di secondi compreso tra 5 e 60:", "Temporizzazione Aggiornamento Ciclico ...", nseco)
        nsecscan = Val(nseco)
        If nsecscan < 5 Then nsecscan = 5
        If nsecscan > 60 Then nsecscan = 60
        ' The interval is in milliseconds, so 45 seconds becomes 45000. This replaces the
        ' designer's 60000.
        timer1.Interval = nsecscan * 1000
        ' refreshlab and stopagg occupy the same spot, so swapping their visibility turns the one
        ' place into a start/stop toggle.
        refreshlab.Visible = False
        stopagg.Visible = True
        timer1.Enabled = True
        '
    End Sub
    ''' <summary>
    ''' Stops the cyclic refresh and shows the start button again; the grid and totals keep their
    ''' last computed values.
    ''' </summary>
    Private Sub stopagg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stopagg.Click
        '
        refreshlab.Visible = True
        stopagg.Visible = False
        timer1.Enabled = False
        '
    End Sub
    ''' <summary>
    ''' Activated fires every time the form gets focus, so noloadgr limits loading to the first
    ''' time. If the portfolio dialog leaves rnportafoglio at 0, nothing is loaded, but the flag is
    ''' still set and later activations do not ask again; after that, the scegli button is the way
    ''' to pick a portfolio.
    ''' </summary>
    Private Sub f_anap_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        '
        If Not noloadgr Then
            '
            If rnportafoglio = 0 Then f_openport.ShowDialog()
            If rnportafoglio Then
                l_nomep.Text = PreferenzeGenerali.GeneraleNomeUltimoPortafoglio
                LoadGrid()
                aggiorna_Click(Nothing, Nothing)
            End If
            '
            noloadgr = True
            '
        End If
        '
    End Sub
    ''' <summary>
    ''' Resetting ascan undoes the value 4 set when a chart is opened from this grid.
    ''' </summary>
    Private Sub f_anap_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        '
        ascan = 0
        DBResultTmp = Nothing
        DBAdapterTmp = Nothing
        '
    End Sub
    ''' <summary>
    ''' Today's date becomes the default valuation date; ElabGrid prices every row at the latest
    ''' close on or before t_dt1.
    ''' </summary>
    Private Sub f_anap_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '
        noloadgr = False
        t_dt1.Value = Now.Date
        '
    End Sub
    ''' <summary>
    ''' Rebuilds the bound table from scratch. The grid is hidden while its columns are styled and
    ''' shown again at the end. Column indices below follow the SELECT order shifted by one, with
    ''' the designer's image column at index 0, so adding or reordering fields in the query moves
    ''' every index used here and in ElabGrid.
    ''' </summary>
    Public Sub LoadGrid()
        '
        Cursor.Current = Cursors.WaitCursor
        '
        DataGridView1.DataSource = Nothing
        DataGridView1.Visible = 0
        ' The zero and blank placeholder columns are filled in by ElabGrid. The CDBL casts give
        ' Double columns that can take the computed amounts.
        cmdsql = "SELECT CINT(0) AS NS, ' ' AS DataIni, Titoli.Tipo, Titoli.Paniere, Titoli.Nome, CDBL(0.0) AS PImporto, CDBL(0.0) AS NQuote, CDBL(0.0) AS Margine, CDBL(0.0) AS Capitale, CDBL(0.0) AS RendN, CDBL(0.0) AS RendAnn, Operazioni.RNPortafoglio, Titoli.RN, Operazioni.RNOperazione, Operazioni.Tipo "
        cmdsql = cmdsql & "FROM Titoli INNER JOIN Operazioni ON Titoli.RN = Operazioni.RNTitolo "
        cmdsql = cmdsql & "GROUP BY Titoli.Paniere, Titoli.Tipo, Operazioni.RNPortafoglio, Titoli.Nome, Titoli.RN, Operazioni.RNOperazione, Operazioni.Tipo "
        ' The HAVING on Tipo 'A' and RNOperazione 0, with those fields also grouped, gives one row
        ' per purchased security of the portfolio.
        cmdsql = cmdsql & "HAVING (((Operazioni.RNPortafoglio)=" & Trim(Str(rnportafoglio)) & ") AND (Operazioni.Tipo)='A' AND ((Operazioni.RNOperazione)=0))"
        cmdsql = cmdsql & "ORDER BY Titoli.Tipo, Titoli.Paniere, Titoli.Nome "
        ' The portfolio number is put into the SQL text as a number, so only the numeric
        ' rnportafoglio ever enters the query.
        DBAdapterTmp = New OleDb.OleDbDataAdapter(cmdsql, DBConnessione2)
        DBResultTmp = New DataSet
        DBAdapterTmp.Fill(DBResultTmp, "Titoli")
        ' Grid columns are: 0 chart image, 1 NS, 2 DataIni, 3 Tipo, 4 Paniere, 5 Nome, 6 to 11 the
        ' computed values, and 12 to 15 the hidden keys.
        DataGridView1.DataSource = _
            DBResultTmp.Tables("Titoli")
        ' Format some of the numeric columns.
        DataGridView1.Columns(6).HeaderCell.Style.Alignment = _
            DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(7).HeaderCell.Style.Alignment = _
            DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(8).HeaderCell.Style.Alignment = _
            DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(9).HeaderCell.Style.Alignment = _
            DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(10).HeaderCell.Style.Alignment = _
            DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(11).HeaderCell.Style.Alignment = _
            DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(6).DefaultCellStyle.Format = "#,##0.000"
        DataGridView1.Columns(7).DefaultCellStyle.Format = "#,##0.000"
        DataGridView1.Columns(8).DefaultCellStyle.Format = "#,##0.000"
        DataGridView1.Columns(9).DefaultCellStyle.Format = "#,##0.000"
        ' Percentages are shown with two decimals, and amounts and units with three decimals and
        ' thousands separators.
        DataGridView1.Columns(10).DefaultCellStyle.Format = "0.00"
        DataGridView1.Columns(11).DefaultCellStyle.Format = "0.00"
        '
        '
        DataGridView1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Hides RNPortafoglio, Titoli.RN, RNOperazione and Operazioni.Tipo; ElabGrid and the chart
        ' handlers still read Titoli.RN from column 13.
        DataGridView1.Columns(12).Visible = False
        DataGridView1.Columns(13).Visible = False
        DataGridView1.Columns(14).Visible = False
        DataGridView1.Columns(15).Visible = False
        DataGridView1.Columns(1).HeaderCell.Value = "N."
        DataGridView1.Columns(2).HeaderCell.Value = "Inizio"
        DataGridView1.Columns(6).HeaderCell.Value = "Importo"
        DataGridView1.Columns(7).HeaderCell.Value = "Quote"
        DataGridView1.Columns(8).HeaderCell.Value = "Margine"
        DataGridView1.Columns(9).HeaderCell.Value = "Capitale"
        DataGridView1.Columns(10).HeaderCell.Value = "% Totale"
        DataGridView1.Columns(11).HeaderCell.Value = "% Annua"
        DataGridView1.Columns(0).Width = 30
        DataGridView1.Columns(1).Width = 30
        DataGridView1.Columns(2).Width = 60
        DataGridView1.Columns(3).Width = 60
        DataGridView1.Columns(4).Width = 80
        DataGridView1.Columns(5).Width = 150
        DataGridView1.Columns(6).Width = 90
        DataGridView1.Columns(7).Width = 80
        DataGridView1.Columns(8).Width = 80
        DataGridView1.Columns(9).Width = 90
        DataGridView1.Columns(10).Width = 80
        DataGridView1.Columns(11).Width = 80
        DataGridView1.Columns(12).Width = 30
        DataGridView1.Columns(13).Width = 30
        DataGridView1.Columns(14).Width = 30
        DataGridView1.Columns(15).Width = 30
        '
        DataGridView1.Visible = True
        Cursor.Current = Cursors.Default
        '
    End Sub
    ''' <summary>
    ''' Always shows the portfolio dialog, then rebuilds and recalculates the grid for whatever
    ''' portfolio is current afterwards, and updates the name label.
    ''' </summary>
    Private Sub scegli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles scegli.Click
        '
        f_openport.ShowDialog()
        LoadGrid()
        aggiorna_Click(Nothing, Nothing)
        l_nomep.Text = PreferenzeGenerali.GeneraleNomeUltimoPortafoglio
        '
    End Sub
    ''' <summary>
    ''' For each grid row, two queries run: one fetches the close used for valuation, the other
    ''' fetches that security's purchases and sales. The loop over the operations sums amounts,
    ''' units, margin and capital into the row, and the row values are then added into the form
    ''' totals. Everything is held in Single, so large amounts keep only about seven significant
    ''' digits.
    ''' </summary>
    Public Sub ElabGrid()
        '
        Dim myotherrow As DataRow
        Dim myadapter As OleDb.OleDbDataAdapter
        Dim mycommand As OleDb.OleDbCommand
        Dim mydataset As DataSet
        Dim i, i1, nr As Integer
        Dim d2, d1, infin, iniinv As Object
        Dim v1, q1, ccc As Single
        Dim som1, som2, soma1, soma2, iTax As Single
        Dim s1, s2, s3, s4, s5, s6, s3a, s4a, s6a As Single
        Dim v1old, v2old As Single
        '
        Cursor.Current = Cursors.WaitCursor
        '
        rntitlocal = rntitolo
        '
        nserie = 0
        '
        iTax = 0 ' costo fisso al momento non considerato nei periodi inferiori ad 1 anno !!!
        s1 = 0
        s2 = 0
        s3a = 0
        s4a = 0
        s6 = 0
        s6a = 0
        '
        infin = Now.Date 'data di inizio scansione
        ' With an empty grid no totals are recalculated and the total boxes keep their previous
        ' text.
        If DataGridView1.RowCount >= 1 Then
            '
            For i1 = 0 To DataGridView1.RowCount - 1
                '
                som1 = 0
                som2 = 0
                soma1 = 0
                soma2 = 0
                s3 = 0
                s4 = 0
                s5 = 0
                ' If no close is found, v1old stays 0, so capital is 0 and the margin is minus the
                ' amount invested; for example 10 units bought for 1000 show a margin of -1000.
                v1old = 0
                '
                rntitolo = DataGridView1.Item(13, i1).Value
                d1 = t_dt1.Value
                '
                cmdsql = "SELECT TOP 1 Valori.Data, Valori.Chiusura, Valori.RNTitolo FROM Valori "
                ' Access date literals between # are read month first, hence MM/dd/yyyy whatever
                ' the user's locale. The query takes the latest close on or before the chosen
                ' date.
                cmdsql = cmdsql & "WHERE Valori.Data<=#" & Format(d1, "MM/dd/yyyy") & "# AND Valori.RNTitolo=" & Trim(Str(rntitolo)) & " ORDER BY Valori.Data DESC "
                mycommand = New OleDb.OleDbCommand()
                With mycommand
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                End With
                myadapter = New OleDb.OleDbDataAdapter
                myadapter.SelectCommand = mycommand
                mydataset = New DataSet
                myadapter.Fill(mydataset)
                ' If there is no close on or before the chosen date, d1 keeps the picked date and
                ' v1old keeps 0.
                If mydataset.Tables(0).Rows.Count Then
                    ' From here on d1 is the date of that close, not the picked date, so day
                    ' counts run to the last trading day.
                    d1 = mydataset.Tables(0).Rows(0).Item(0)
                    iniinv = d1
                    v1old = mydataset.Tables(0).Rows(0).Item(1)
                End If
                '
                mydataset = Nothing
                myadapter = Nothing
                mycommand = Nothing
                '
                cmdsql = "SELECT Operazioni.Data, Operazioni.RNPortafoglio, Operazioni.RNTitolo, Operazioni.Tipo, Operazioni.Descrizione, Operazioni.Importo, Operazioni.Quote, Operazioni.ValQuota, Operazioni.DtQuota, Operazioni.RNOperazione, Operazioni.DtAcquisto, Operazioni.TipoAcquisto, Operazioni.SpeseOut, Operazioni.CommissioneOut1 ,Operazioni.CommissioneOut2, Operazioni.CommissioneOut3 "
                ' Fetches both purchases ('A') and sales ('S') of this security in the portfolio,
                ' in Data order, so the first row of the loop is the earliest operation.
                cmdsql = cmdsql & "FROM Operazioni WHERE Operazioni.RNPortafoglio=" & Trim(Str(rnportafoglio)) & " AND Operazioni.RNTitolo=" & Trim(Str(rntitolo)) & " AND (Operazioni.Tipo='A' OR Operazioni.Tipo='S') AND Operazioni.RNOperazione=0 ORDER BY Operazioni.Data"
                mycommand = New OleDb.OleDbCommand()
                With mycommand
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                End With
                myadapter = New OleDb.OleDbDataAdapter
                myadapter.SelectCommand = mycommand
                mydataset = New DataSet
                myadapter.Fill(mydataset)
                If mydataset.Tables(0).Rows.Count Then
                    i = 0
                    For Each myotherrow In mydataset.Tables(0).Rows
                        i = i + 1
                        ' ValQuota is the unit price paid, and the close is compared with it to
                        ' get the per-operation gain.
                        q1 = myotherrow("ValQuota")
                        ' DtQuota is the date of the unit price paid, and is used as the start of
                        ' each holding period.
                        d2 = myotherrow("DtQuota") 'data di archivio quote
                        ' The first operation's DtQuota becomes the row's start date for the
                        ' yearly rate and can move the form's earliest date.
                        If i = 1 Then
                            iniinv = d2
                            If d2 < infin Then infin = d2
                        End If
                        If i = 1 Then
                            nserie = nserie + 1
                            ' Only rows that have operations get a number, so the numbering
                            ' follows the current grid order and skips rows without operations.
                            DataGridView1.Item(1, i1).Value = nserie  'numero record in grid
                            DataGridView1.Item(2, i1).Value = myotherrow("Data")  'data inizio ultimo acq.
                            '
                        End If
                        '
                        v1 = myotherrow("Importo")
                        ' Importo and Quote are added as stored, whether the operation is a
                        ' purchase or a sale.
                        som1 = som1 + v1
                        '
                        v1 = myotherrow("Quote")
                        som2 = som2 + v1
                        '
                        v1 = (myotherrow("Quote") * v1old) - myotherrow("Importo")
                        soma1 = soma1 + v1
                        '
                        v1 = myotherrow("Quote") * v1old
                        soma2 = soma2 + v1
                        '
                        If q1 Then
                            v1 = ((v1old / q1) - 1) * 100
                        End If
                        s3 = s3 + v1
                        '
                        If d2 = d1 Then Exit For
                        If q1 Then 'determinazione media penderata slittamento
                            ' The percentage is scaled by days held; for example 10% over 73 days
                            ' gives 10 / 73 * 365 = 50.
                            v1 = (((v1old / q1) - 1) * 100) / DateDiff("d", d2, d1) * 365
                        End If
                        s4 = s4 + v1
                        'Percentuale Annua
                        '
                        ccc = 0
                        ' Exit commission: LOAD gives 0. NO LOAD gives CommissioneOut1 up to 365
                        ' days since DtAcquisto, CommissioneOut2 for 366 to 730, CommissioneOut3
                        ' for 731 to 1095, and 0 beyond that.
                        If myotherrow("TipoAcquisto") = "LOAD" Then
                            ccc = 0
                        ElseIf myotherrow("TipoAcquisto") = "NO LOAD" Then
                            nr = DateDiff("d", myotherrow("DtAcquisto"), d1)
                            If nr <= 365 Then
                                ccc = myotherrow("CommissioneOut1")
                            ElseIf nr > 365 And nr <= 730 Then
                                ccc = myotherrow("CommissioneOut2")
                            ElseIf nr > 730 And nr <= 1095 Then
                                ccc = myotherrow("CommissioneOut3")
                            End If
                        End If
                        '
                        v1 = (((((myotherrow("Quote") * v1old) - ((myotherrow("Quote") * v1old) / 100 * ccc)) - myotherrow("SpeseOut")) / myotherrow("Importo") - 1) * 100) / DateDiff("d", d2, d1) * 365
                        s5 = s5 + v1
                        '
                    Next
                    '
                    DataGridView1.Item(6, i1).Style.BackColor = System.Drawing.Color.PaleGreen
                    DataGridView1.Item(6, i1).Value = som1
                    DataGridView1.Item(7, i1).Style.BackColor = System.Drawing.Color.PaleGreen
                    DataGridView1.Item(7, i1).Value = som2
                    ' Aqua marks a positive value and LightSalmon zero or a loss. The same rule is
                    ' used for every result cell and total box.
                    If soma1 > 0 Then
                        DataGridView1.Item(8, i1).Style.BackColor = System.Drawing.Color.Aqua
                    Else
                        DataGridView1.Item(8, i1).Style.BackColor = System.Drawing.Color.LightSalmon
                    End If
                    DataGridView1.Item(8, i1).Value = soma1
                    DataGridView1.Item(9, i1).Style.BackColor = System.Drawing.Color.PaleGreen
                    DataGridView1.Item(9, i1).Value = soma2
                    ' Capital minus margin equals the summed Importo, that is the amount invested.
                    ' Both results are simple, not compounded. For example, 1100 on 1000 is 10%,
                    ' and held 73 days it is 10 / 73 * 365 = 50% a year.
                    v2old = soma2 - soma1
                    v1old = soma2
                    If v2old Then
                        v1 = ((v1old / v2old) - 1) * 100
                    End If
                    ' The row's percentages are taken from the row's summed amounts, replacing the
                    ' per-operation sums built in the loop.
                    s3 = v1
                    ' When the start date equals the price date, s4 keeps the value built in the
                    ' loop.
                    If iniinv <> d1 Then
                        If v2old Then
                            v1 = ((v1old / v2old) - 1) * 100 / DateDiff("d", iniinv, d1) * 365
                        End If
                        s4 = v1
                    End If
                    'Percentuale Annua
                    If s3 > 0 Then
                        DataGridView1.Item(10, i1).Style.BackColor = System.Drawing.Color.Aqua
                    Else
                        DataGridView1.Item(10, i1).Style.BackColor = System.Drawing.Color.LightSalmon
                    End If
                    DataGridView1.Item(10, i1).Value = s3
                    If s4 > 0 Then
                        DataGridView1.Item(11, i1).Style.BackColor = System.Drawing.Color.Aqua
                    Else
                        DataGridView1.Item(11, i1).Style.BackColor = System.Drawing.Color.LightSalmon
                    End If
                    DataGridView1.Item(11, i1).Value = s4
                    '
                    s1 = s1 + som1
                    s2 = s2 + som2
                    s3a = s3a + soma1
                    s4a = s4a + soma2
                    s6 = s6 + s3
                    s6a = s6a + s4
                End If
                '
                mydataset = Nothing
                myadapter = Nothing
                mycommand = Nothing
                '
                Application.DoEvents()
                '
            Next
            '
            t_importo.BackColor = System.Drawing.Color.PaleGreen
            t_importo.Text = Format(s1, "#,##0.000")
            t_quote.BackColor = System.Drawing.Color.PaleGreen
            t_quote.Text = Format(s2, "#,##0.000")
            If s3a > 0 Then
                t_margine.BackColor = System.Drawing.Color.Aqua
            Else
                t_margine.BackColor = System.Drawing.Color.LightSalmon
            End If
            t_margine.Text = Format(s3a, "#,##0.000")
            t_capitale.BackColor = System.Drawing.Color.PaleGreen
            t_capitale.Text = Format(s4a, "#,##0.000")
            '
            v2old = s4a - s3a
            v1old = s4a
            If v2old Then
                v1 = ((v1old / v2old) - 1) * 100
            End If
            s6 = v1
            '
            If infin <> d1 Then
                If v2old Then
                    v1 = ((v1old / v2old) - 1) * 100 / DateDiff("d", infin, d1) * 365
                End If
                s6a = v1
            End If
            'Percentuale Annua
            If s6 > 0 Then
                t_perctot.BackColor = System.Drawing.Color.Aqua
            Else
                t_perctot.BackColor = System.Drawing.Color.LightSalmon
            End If
            t_perctot.Text = Format(s6, "0.00")
            If s6a > 0 Then
                t_percann.BackColor = System.Drawing.Color.Aqua
            Else
                t_percann.BackColor = System.Drawing.Color.LightSalmon
            End If
            t_percann.Text = Format(s6a, "0.00")
            '
        End If
        '
        rntitolo = rntitlocal
        '
        Cursor.Current = Cursors.Default
        '
    End Sub
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        '
        If DataGridView1.Rows.Count > 0 Then
            ' The current cell's row is used, and its hidden Titoli.RN becomes the shared rntitolo
            ' for the chart form. ascan is set to 4 here and reset to 0 in FormClosed.
            rntitolo = DataGridView1.Item(13, DataGridView1.CurrentCell.RowIndex).Value
            ascan = 4
            ' A new chart form is made on every double-click; the preferences decide whether it is
            ' an MDI child of frmMain and whether it stays on top.
            Dim f_grafDlg As New f_grafse
            If PreferenzeGenerali.GraficoMDIChild Then
                f_grafDlg.MdiParent = frmMain
            End If
            If PreferenzeGenerali.GraficoOnTop Then
                f_grafDlg.TopMost = True
            Else
                f_grafDlg.TopMost = False
            End If
            f_grafDlg.Show()
        End If
        '
    End Sub
    ''' <summary>
    ''' Sorting moves rows, so the sequence numbers and per-cell colours, which are tied to row
    ''' indices, are recalculated.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        '
        ElabGrid()
        '
    End Sub
    ''' <summary>
    ''' Reacts only to clicks in column 0, the chart image, and opens the same chart form as a
    ''' double-click, for the row of the current cell.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        '
        If DataGridView1.Rows.Count > 0 And e.ColumnIndex = 0 Then
            rntitolo = DataGridView1.Item(13, DataGridView1.CurrentCell.RowIndex).Value
            ascan = 4
            Dim f_grafDlg As New f_grafse
            If PreferenzeGenerali.GraficoMDIChild Then
                f_grafDlg.MdiParent = frmMain
            End If
            If PreferenzeGenerali.GraficoOnTop Then
                f_grafDlg.TopMost = True
            Else
                f_grafDlg.TopMost = False
            End If
            f_grafDlg.Show()
        End If
        '
    End Sub
    ''' <summary>
    ''' Keeps the totals row and the dock buttons a fixed distance above the form's bottom edge, 122
    ''' pixels for the boxes and 118 for the label.
    ''' </summary>
    Private Sub f_anap_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        '
        Label1.Top = Me.Height - 118
        t_importo.Top = Me.Height - 122
        t_quote.Top = Me.Height - 122
        t_margine.Top = Me.Height - 122
        t_capitale.Top = Me.Height - 122
        t_perctot.Top = Me.Height - 122
        t_percann.Top = Me.Height - 122
        DockWindow.Top = Me.Height - 122
        UnDockWindow.Top = Me.Height - 122
        '
    End Sub
    ''' <summary>
    ''' Any error raised while making the form a child of frmMain is ignored, and the form stays as
    ''' it was.
    ''' </summary>
    Private Sub DockWindow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DockWindow.Click
        '
        On Error Resume Next
        ImpostaMdiParent(Me, frmMain)
        '
    End Sub
    ''' <summary>
    ''' Passes Nothing as the parent to turn the form back into a free window; errors are likewise
    ''' ignored.
    ''' </summary>
    Private Sub UnDockWindow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnDockWindow.Click
        On Error Resume Next
        ImpostaMdiParent(Me, Nothing)
    End Sub
End Class
