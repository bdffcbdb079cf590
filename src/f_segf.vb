' Shows the titles of the current portfolio in a grid and recomputes six technical signals for
' them from up to three years of stored daily closes; it can also export the grid as an HTML page.
' LoadGrid runs the portfolio query and lays out the columns, including empty placeholder fields,
' and ElabGrid then fills those fields. For each row ElabGrid reads the title's parameters through
' ReadParTitolo and its prices from the Valori table, then writes labels, colors, signal images
' and hidden flag values into that row. The refresh button, the timer, the first activation, a
' portfolio change and a sort all end in ElabGrid, which expects the column layout LoadGrid
' builds. The shared values rnportafoglio, rntitolo, nsecscan and ascan connect this form to the
' portfolio picker and the chart form, and EsportaHtlm reads the hidden flags that ElabGrid wrote
' instead of recomputing anything.
Imports System.Data.OleDb

Public Class f_segf
    Dim DBComandoTmp As OleDbCommand
    ''' <summary>
    ''' Adapter and dataset behind the grid's data source. LoadGrid replaces both on each load, and
    ''' FormClosed drops the references.
    ''' </summary>
    Dim DBAdapterTmp As OleDbDataAdapter
    Dim DBResultTmp As DataSet
    ''' <summary>
    ''' Per-title series buffers. ElabGrid resizes them for each title to the number of price rows
    ''' plus one, so positions run from 1 to rnvalori, and rnvalori is the most recent day. Index 0
    ''' is never written by the loops and keeps its default value.
    ''' </summary>
    Dim v_data() As Object
    ''' <summary>
    ''' Closing prices of the current title, oldest first.
    ''' </summary>
    Dim v_chiu() As Single
    Dim v_diff() As Single
    ''' <summary>
    ''' v_ind holds the indicator being processed and v_indm its moving average. Both are reused by
    ''' every indicator in turn, so at any point they hold only the values of the block currently
    ''' running.
    ''' </summary>
    Dim v_ind() As Single
    Dim v_indm() As Single
    ''' <summary>
    ''' Scratch series: the MACD lines, then the raw stochastic, then the two trend-system averages,
    ''' each overwriting the one before.
    ''' </summary>
    Dim v_mm1() As Single
    Dim v_mm2() As Single
    Dim v_mm3() As Single
    ''' <summary>
    ''' Trend-system state per day: -1 during warm-up, 1 on a day with an upward cross, 2 on a day
    ''' with a downward cross, and 0 otherwise.
    ''' </summary>
    Dim v_sts() As Integer
    Dim sortdir As Integer
    ''' <summary>
    ''' Copy of the shared rntitolo, saved when ElabGrid starts and written back when it ends,
    ''' because the row loop overwrites rntitolo.
    ''' </summary>
    Dim rntitlocal As Long
    ''' <summary>
    ''' Set to 0 by Load and to -1 after the first Activated, so the portfolio is loaded on the
    ''' first activation only.
    ''' </summary>
    Dim noloadgr As Integer
    ''' <summary>
    ''' Recomputes the signals for the rows already in the grid without requerying the portfolio.
    ''' The timer, the first activation and a portfolio change call this handler with Nothing
    ''' arguments.
    ''' </summary>
    Private Sub aggiorna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aggiorna.Click
        ElabGrid()
    End Sub
    ''' <summary>
    ''' Runs every nsecscan seconds once refreshlab has enabled the timer, and repeats the same
    ''' refresh as the button.
    ''' </summary>
    Private Sub timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer1.Tick
        aggiorna_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Asks for the refresh period, limits it and starts the timer. An out-of-range answer gets one
    ''' more prompt, and whatever comes back is still forced into 5..60. Typing 3 twice gives 5
    ''' seconds, so Interval becomes 5000 ms. Text that Val cannot read becomes 0 and likewise ends
    ''' as 5.
    ''' </summary>
    Private Sub refreshlab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles refreshlab.Click
        Dim temp As String
        ' Str puts a leading space before a positive number, so the result is trimmed before it is
        ' offered as the default answer.
        temp = Trim(Str(nsecscan))
        ' When no period has been stored yet, 45 seconds is offered as the default.
        If nsecscan = 0 Then temp = "45"
        temp = InputBox("Digitare un numero di secondi compreso tra 5 e 60:", "Temporizzazione Aggiornamento Ciclico ...", temp)
        If Val(temp) < 5 Or Val(temp) > 60 Then temp = InputBox("Inserimento non corretto !!!  Digitare un numero di secondi compreso tra 5 e 60:", "Temporizzazione Aggiornamento Ciclico ...", temp)
        nsecscan = Val(temp)
        If nsecscan < 5 Then nsecscan = 5
        If nsecscan > 60 Then nsecscan = 60
        ' The timer interval is in milliseconds: 45 seconds gives 45000.
        timer1.Interval = nsecscan * 1000
        ' Swaps the start button for the stop button, so only one of the two is visible.
        refreshlab.Visible = False
        stopagg.Visible = True
        timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Undoes refreshlab_Click: the timer stops and the start button returns. nsecscan keeps its
    ''' value and is offered as the default on the next start.
    ''' </summary>
    Private Sub stopagg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stopagg.Click
        refreshlab.Visible = True
        stopagg.Visible = False
        timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Loads and computes the grid the first time the form is activated. Later activations, such as
    ''' switching back from another window, leave the grid as it is.
    ''' </summary>
    Private Sub f_segf_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        ' After the first pass noloadgr is -1, so giving focus back to the form neither requeries
        ' nor recomputes.
        If noloadgr = -1 Then Exit Sub

        ' When no portfolio is open, the picker is shown. The test is repeated after the dialog so
        ' that a portfolio chosen there is loaded at once.
        If rnportafoglio = 0 Then
            f_openport.ShowDialog()
        End If

        If rnportafoglio <> 0 Then
            l_nomep.Text = PreferenzeGenerali.GeneraleNomeUltimoPortafoglio
            LoadGrid()
            aggiorna_Click(Nothing, Nothing)
        End If

        ' This is set even when no portfolio was chosen. From then on, only the scegli button
        ' loads a portfolio into this form.
        noloadgr = -1
    End Sub

    ''' <summary>
    ''' Clears the shared ascan value and releases this form's dataset and adapter.
    ''' </summary>
    Private Sub f_segf_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ascan = 0
        DBResultTmp = Nothing
        DBAdapterTmp = Nothing
    End Sub

    ''' <summary>
    ''' Runs before the first Activated. The two note checkboxes are made visible only for one
    ''' specific user name, but both start checked for everyone, so the notes stay in the export
    ''' even where the boxes are hidden.
    ''' </summary>
    Private Sub f_segf_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If utente = "Marco Bianchi" Then
            ck_note.Visible = True
            ck_note2.Visible = True
        End If


        ck_note.CheckState = CheckState.Checked
        ck_note2.CheckState = CheckState.Checked

        ' Arms the one-time load in f_segf_Activated.
        noloadgr = 0
        ' t_dt1 is the last day of the three-year price window that ElabGrid queries; it starts at
        ' today.
        t_dt1.Value = Now.Date

    End Sub
    ''' <summary>
    ''' Requeries the titles of the current portfolio and rebuilds the grid layout. Besides the
    ''' stored title fields, the query returns constant placeholder columns: a blank for text,
    ''' CDBL(0.0) for numbers and '0' for flags. The DataTable therefore already has writable cells
    ''' of a suitable type for ElabGrid, and the numeric placeholders are what let the 0.000 and
    ''' 0.00 formats apply. Grid columns 1–6 hold the signal images and the query fields follow
    ''' them, so query field n is grid column n + 7. For example, RNTitolo, field 13, is column 20,
    ''' and the flags Irsi..Its are columns 28–33.
    ''' </summary>
    Sub LoadGrid()
        Cursor.Current = Cursors.WaitCursor
        ' The grid is unbound and hidden while its columns are reconfigured, and shown again at
        ' the end.
        DataGridView1.DataSource = Nothing
        DataGridView1.Visible = False

        ' Rows are limited to the portfolio in rnportafoglio, and ORDER BY NP sets the initial row
        ' order that ElabGrid and the export walk through.
        cmdsql = "SELECT TitoliPortafoglio.NP, Titoli.Tipo, Titoli.Paniere, Titoli.Nome, ' ' AS DataVal, CDBL(0.0) AS Valore, CDBL(0.0) AS Diff, ' ' AS RSI, ' ' AS ROC, ' ' AS MACD, ' ' AS PC, ' ' AS Stok, TitoliPortafoglio.RNPortafoglio, TitoliPortafoglio.RNTitolo, TitoliPortafoglio.RN, Titoli.FlagTrading, Titoli.OperativitaBreve, Titoli.NoteBreve, Titoli.OperativitaLungo, Titoli.NoteLungo, Titoli.Ticker1, '0' AS Irsi, '0' AS Iroc, '0' AS Imacd, '0' AS Ipc, '0' AS Istok, '0' AS Its FROM Titoli INNER JOIN TitoliPortafoglio ON Titoli.RN = TitoliPortafoglio.RNTitolo WHERE (((TitoliPortafoglio.RNPortafoglio)=" & rnportafoglio & ")) ORDER BY TitoliPortafoglio.NP"
        DBAdapterTmp = New OleDbDataAdapter(cmdsql, DBConnessione2)
        DBResultTmp = New DataSet()
        ' The table is called Titoli inside the dataset and the grid binds to it directly. Values
        ' that ElabGrid writes into bound cells therefore end up in this DataTable.
        DBAdapterTmp.Fill(DBResultTmp, "Titoli")
        DataGridView1.DataSource = DBResultTmp.Tables("Titoli")
        ' Columns 12 and 13 are the Valore and Diff placeholders: the latest close with three
        ' decimals and the percent change with two.
        DataGridView1.Columns(12).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(13).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(12).DefaultCellStyle.Format = "0.000"
        DataGridView1.Columns(13).DefaultCellStyle.Format = "0.00"
        DataGridView1.Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Hidden columns: NP (7), the portfolio, title and link keys and FlagTrading (19–22), and
        ' the six flag columns (28–33), which carry values only for the HTML export. Column 20
        ' stays readable while hidden, and ElabGrid and the click handlers take the title key from
        ' it.
        DataGridView1.Columns(7).Visible = False
        DataGridView1.Columns(19).Visible = False
        DataGridView1.Columns(20).Visible = False
        DataGridView1.Columns(21).Visible = False
        DataGridView1.Columns(22).Visible = False
        DataGridView1.Columns(28).Visible = False
        DataGridView1.Columns(29).Visible = False
        DataGridView1.Columns(30).Visible = False
        DataGridView1.Columns(31).Visible = False
        DataGridView1.Columns(32).Visible = False
        DataGridView1.Columns(33).Visible = False

        ' Image columns 1–6 and text columns 14–18 share the indicator names. The text gives the
        ' state of the latest value, and the image shows a crossover signal on the latest day.
        DataGridView1.Columns(1).HeaderCell.Value = "RSI"
        DataGridView1.Columns(2).HeaderCell.Value = "ROC"
        DataGridView1.Columns(3).HeaderCell.Value = "MACD"
        DataGridView1.Columns(4).HeaderCell.Value = "PC"
        DataGridView1.Columns(5).HeaderCell.Value = "Stok"
        DataGridView1.Columns(6).HeaderCell.Value = "TS"
        DataGridView1.Columns(11).HeaderCell.Value = "Data"
        DataGridView1.Columns(12).HeaderCell.Value = "Valore"
        DataGridView1.Columns(13).HeaderCell.Value = "Diff.%"
        DataGridView1.Columns(14).HeaderCell.Value = "RSI"
        DataGridView1.Columns(15).HeaderCell.Value = "ROC"
        DataGridView1.Columns(16).HeaderCell.Value = "MACD"
        DataGridView1.Columns(17).HeaderCell.Value = "PC"
        DataGridView1.Columns(18).HeaderCell.Value = "Stok"
        DataGridView1.Columns(23).HeaderCell.Value = "Operatività a Breve"
        DataGridView1.Columns(24).HeaderCell.Value = "Note di Breve Periodo"
        DataGridView1.Columns(25).HeaderCell.Value = "Operatività a Lungo"
        DataGridView1.Columns(26).HeaderCell.Value = "Note di Lungo Periodo"
        DataGridView1.Columns(27).HeaderCell.Value = "Ticker1"

        ' Fixed pixel widths: the narrow image columns come first, the name column is wider, and
        ' the four operativity and note columns get the most room.
        DataGridView1.Columns(0).Width = 30
        DataGridView1.Columns(1).Width = 30
        DataGridView1.Columns(2).Width = 30
        DataGridView1.Columns(3).Width = 30
        DataGridView1.Columns(4).Width = 30
        DataGridView1.Columns(5).Width = 30
        DataGridView1.Columns(6).Width = 30
        DataGridView1.Columns(7).Width = 60
        DataGridView1.Columns(8).Width = 50
        DataGridView1.Columns(9).Width = 60
        DataGridView1.Columns(10).Width = 130
        DataGridView1.Columns(11).Width = 60
        DataGridView1.Columns(12).Width = 60
        DataGridView1.Columns(13).Width = 40
        DataGridView1.Columns(14).Width = 60
        DataGridView1.Columns(15).Width = 60
        DataGridView1.Columns(16).Width = 60
        DataGridView1.Columns(17).Width = 60
        DataGridView1.Columns(18).Width = 60
        DataGridView1.Columns(23).Width = 120
        DataGridView1.Columns(24).Width = 230
        DataGridView1.Columns(25).Width = 120
        DataGridView1.Columns(26).Width = 230
        DataGridView1.Columns(27).Width = 100

        DataGridView1.Visible = True

        ' Shows the number of loaded titles in the caption when there are any.
        If DataGridView1.RowCount > 0 Then
            l_titoli.Text = "Lista dei Titoli Selezionati (" & Trim(Str(DataGridView1.RowCount)) & "):"
        Else
            l_titoli.Text = "Lista dei Titoli Selezionati:"
        End If
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Lets the user pick another portfolio, then reloads and recomputes. LoadGrid and the refresh
    ''' run whatever the dialog returns, using the value rnportafoglio holds afterwards.
    ''' </summary>
    Private Sub scegli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles scegli.Click
        f_openport.ShowDialog()
        LoadGrid()
        aggiorna_Click(Nothing, Nothing)
        l_nomep.Text = PreferenzeGenerali.GeneraleNomeUltimoPortafoglio
    End Sub
    ''' <summary>
    ''' Recomputes the six signals row by row. For each row it takes the title key from column 20,
    ''' reads the title's periods and thresholds with ReadParTitolo and loads the closes of the
    ''' three years up to t_dt1. It then computes, in a fixed order, RSI, ROC, MACD, the cyclic
    ''' track (PC), the stochastic and the trend system, each with its own moving average. The
    ''' scratch arrays pass from one block to the next, so a block may read an array only after the
    ''' block that fills it and before the next block overwrites it.
    ''' </summary>
    Sub ElabGrid()
        Dim bmp As Bitmap
        Dim bmc As DataGridViewImageCell
        Dim I As Integer
        Dim Iog As Integer
        Dim DBAdapter As OleDbDataAdapter
        Dim DBCommand As OleDbCommand
        Dim DBResult As DataSet
        Dim R As DataRow
        Dim xsd, xprec, xrette As Single
        Dim Data1, Data2 As Object
        Dim ip As Integer
        Dim rmax, rmin, vmax, vmin, xmedia As Single
        Dim rnvalori As Long
        Dim rpar As StructParamAT
        Dim ult_sgn As Integer
        Dim kk As Integer
        Dim SQLstr() As String
        Dim DBCom As OleDbCommand

        Cursor.Current = Cursors.WaitCursor

        ' The loop sets the shared rntitolo for each row. The value found on entry is kept here
        ' and restored at the end, so callers see it unchanged.
        rntitlocal = rntitolo

        l_titoli.Text = "Lista dei Titoli Selezionati:"

        ' The grid has no new-row line (AllowUserToAddRows False), so every row is a title.
        If DataGridView1.RowCount > 0 Then

            ' Rows are processed in their current display order. After a user sort the whole loop
            ' runs again through the Sorted handler.
            For kk = 0 To DataGridView1.RowCount - 1

                ' Column 20 is the hidden RNTitolo field from the query.
                rntitolo = DataGridView1(20, kk).Value

                rpar = ReadParTitolo(rntitolo)

                ' The window covers three calendar years ending at t_dt1, both ends included.
                Data1 = DateAdd("yyyy", -3, t_dt1.Value)
                Data2 = t_dt1.Value

                ' Dates are written as Jet SQL literals in #MM/dd/yyyy# form, month first,
                ' whatever the local date format. The title key is appended as trimmed text. Rows
                ' come back oldest first, which the 1-based arrays below rely on.
                cmdsql = "SELECT Valori.Data, Valori.Apertura, Valori.Minimo, Valori.Massimo, Valori.Chiusura, Valori.Volume, Valori.Differenza, Valori.RNTitolo FROM Valori "
                ReDim SQLstr(7)
                SQLstr(0) = cmdsql
                SQLstr(1) = "WHERE Valori.Data>=#" & Format(Data1, "MM/dd/yyyy")
                SQLstr(2) = "# AND Valori.Data<=#" & Format(Data2, "MM/dd/yyyy")
                SQLstr(3) = "# AND Valori.RNTitolo="
                SQLstr(4) = Trim(Str(rntitolo))
                SQLstr(5) = " ORDER BY Valori.Data "

                cmdsql = SQLstr(0) & SQLstr(1) & SQLstr(2) & SQLstr(3) & SQLstr(4) & SQLstr(5)

                ' Each title gets a new command, adapter and dataset. The connection
                ' DBConnessione2 is the one LoadGrid also uses.
                DBCom = New OleDbCommand

                With DBCom
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                End With

                DBAdapter = New OleDbDataAdapter

                DBAdapter.SelectCommand = DBCom
                DBResult = New DataSet

                DBAdapter.Fill(DBResult)
                ' A title with no prices in the window is skipped before its cells are reset. Its
                ' row therefore keeps the labels, images and flags it had from an earlier run.
                If DBResult.Tables(0).Rows.Count = 0 Then Continue For

                rnvalori = DBResult.Tables(0).Rows.Count

                ' The arrays are sized rnvalori + 1 so the series can be indexed 1..rnvalori.
                ' ReDim without Preserve zeroes them for each title, and the trend system relies
                ' on this because v_sts has to start at 0.
                ReDim v_data(rnvalori)
                ReDim v_chiu(rnvalori)
                ReDim v_diff(rnvalori)
                ReDim v_ind(rnvalori)
                ReDim v_indm(rnvalori)
                ReDim v_mm1(rnvalori)
                ReDim v_mm2(rnvalori)
                ReDim v_mm3(rnvalori)
                ReDim v_sts(rnvalori)

                ' Signal icons (columns 1-6) and flags (28-33) are reset before this row is
                ' recomputed.
                For I = 1 To 6
                    bmc = DataGridView1.Rows(kk).Cells(I)
                    If TypeOf bmc.Value Is Bitmap Then
                        bmp = DirectCast(bmc.Value, Bitmap)
                        bmc.Value = Nothing
                        bmp.Dispose()
                    End If
                    DataGridView1(27 + I, kk).Value = "0"
                Next

                ' Loading starts at position 1, so the oldest close is v_chiu(1).
                I = 1

                For Each R In DBResult.Tables(0).Rows
                    ' Fields used from the price query: 0 is Data, 4 is Chiusura (the close) and 6
                    ' is Differenza.
                    v_data(I) = R(0)
                    v_chiu(I) = R(4)
                    v_diff(I) = R(6)
                    If v_chiu(I) < rmin And v_chiu(I) <> 0 Then rmin = v_chiu(I)
                    If v_chiu(I) > rmax Then rmax = v_chiu(I)
                    I = I + 1
                Next


                ' The last loaded row is the most recent day. Its date and close go to columns 11
                ' and 12 on a pale highlight.
                DataGridView1(11, kk).Value = v_data(rnvalori)
                DataGridView1(11, kk).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 255, 230)
                DataGridView1(12, kk).Value = v_chiu(rnvalori)
                DataGridView1(12, kk).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 255, 230)

                ' Percent change of the latest close against the previous one: 102 after 100 gives
                ' (102 / 100 - 1) * 100 = 2. With a single price row, or a zero close, the change
                ' is shown as 0.
                xsd = v_chiu(rnvalori)
                If rnvalori > 1 Then
                    xprec = v_chiu(rnvalori - 1)
                Else
                    xprec = 0
                End If
                If xprec <> 0 And xsd <> 0 Then
                    xrette = (xsd / xprec - 1) * 100
                Else
                    xrette = 0
                End If

                DataGridView1(13, kk).Value = xrette
                ' The background follows the sign of the change: one color for a rise, one for a
                ' fall and one for no change.
                If DataGridView1(13, kk).Value > 0 Then
                    DataGridView1(13, kk).Style.BackColor = Color.Aqua
                ElseIf DataGridView1(13, kk).Value < 0 Then
                    DataGridView1(13, kk).Style.BackColor = Color.LightSalmon
                ElseIf DataGridView1(13, kk).Value = 0 Then
                    DataGridView1(13, kk).Style.BackColor = Color.PaleGreen
                End If

                'RSI
                For I = 1 To rnvalori ' calcolo del RSI
                    If I > rpar.GGBaseRSI Then
                        vmin = 0
                        vmax = 0
                        For Iog = 1 To rpar.GGBaseRSI
                            If v_chiu(I - rpar.GGBaseRSI + Iog) - v_chiu(I - rpar.GGBaseRSI + Iog - 1) > 0 Then
                                vmax = vmax + v_chiu(I - rpar.GGBaseRSI + Iog) - v_chiu(I - rpar.GGBaseRSI + Iog - 1)
                            ElseIf v_chiu(I - rpar.GGBaseRSI + Iog) - v_chiu(I - rpar.GGBaseRSI + Iog - 1) < 0 Then
                                vmin = vmin + Math.Abs(v_chiu(I - rpar.GGBaseRSI + Iog) - v_chiu(I - rpar.GGBaseRSI + Iog - 1))
                            End If
                        Next
                        If vmax <> 0 And vmin = 0 Then
                            v_ind(I) = 100
                        ElseIf vmax = 0 And vmin <> 0 Then
                            v_ind(I) = 0
                        ElseIf vmax <> 0 And vmin <> 0 Then
                            v_ind(I) = 100 - 100 / (1 + vmax / vmin)
                        ElseIf vmax = 0 And vmin = 0 Then
                            v_ind(I) = 50
                        End If
                    Else
                        v_ind(I) = 0
                    End If
                Next

                ' The latest RSI is labelled on fixed bands: up to 20 is "Ipervend.", 80 or more
                ' is "Ipercompr.", 50 up to below 80 is "Comprato", and above 20 to below 50 is
                ' "Venduto".
                If v_ind(rnvalori) <= 20 Then
                    DataGridView1(14, kk).Style.BackColor = Color.LightSalmon
                    DataGridView1(14, kk).Value = "Ipervend."
                ElseIf v_ind(rnvalori) >= 80 Then
                    DataGridView1(14, kk).Style.BackColor = Color.Aqua
                    DataGridView1(14, kk).Value = "Ipercompr."
                ElseIf v_ind(rnvalori) >= 50 And v_ind(rnvalori) < 80 Then
                    DataGridView1(14, kk).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 255, 230)
                    DataGridView1(14, kk).Value = "Comprato"
                ElseIf v_ind(rnvalori) < 50 And v_ind(rnvalori) > 20 Then
                    DataGridView1(14, kk).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 255, 230)
                    DataGridView1(14, kk).Value = "Venduto"
                End If

                'media mobile del RSI

                For I = 1 To rnvalori ' calcolo della media mobile dell'indice
                    ' Moving average used by the crossover test. Before day GGMediaMRSI it copies
                    ' the first RSI value, which is 0. On that day it is the plain mean of days
                    ' 1..GGMediaMRSI, zero warm-up values included. After that it is exponential
                    ' with weight 2 / (n + 1): n = 9 gives 0.2 * RSI + 0.8 * the previous average.
                    ' The ROC, MACD, PC and stochastic averages below follow this same scheme with
                    ' their own periods.
                    If I > rpar.GGMediaMRSI - 1 Then
                        If I = rpar.GGMediaMRSI Then  'media aritmetica
                            xmedia = 0
                            For Iog = 1 To rpar.GGMediaMRSI
                                xmedia = xmedia + v_ind(Iog)
                            Next
                            xmedia = xmedia / rpar.GGMediaMRSI
                            v_indm(I) = xmedia
                        Else 'media esponenziale
                            xmedia = (2 / (rpar.GGMediaMRSI + 1))
                            v_indm(I) = xmedia * v_ind(I) + (1 - xmedia) * v_indm(I - 1)
                        End If
                    Else 'media m.
                        v_indm(I) = v_ind(1)
                    End If
                Next

                ' The indicator named in PreferenzaTS gets a different background in its image
                ' column from the other indicators.
                If rpar.PreferenzaTS = "RSI" Then
                    DataGridView1(1, kk).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 200, 200)
                Else
                    DataGridView1(1, kk).Style.BackColor = Color.FromArgb(Color.Red.A, 200, 255, 255)
                End If

                ' Secondary signal: RSI crossing its average between the last two days. An upward
                ' cross puts the sup2 image in column 1 and "1" in flag column 28, and a downward
                ' cross puts giup2 and "2". It counts only if the average is at or above 50 plus
                ' p% of 50, or the RSI is at or below 50 minus p% of 50. With TSSecSogliaPercRSI =
                ' 40 those limits are 70 and 30. With a single day of data, position 0 is
                ' compared, and it holds 0.
                If rpar.AttivazioneTSSec = True Then
                    If v_ind(rnvalori - 1) < v_indm(rnvalori - 1) And v_ind(rnvalori) > v_indm(rnvalori) Then
                        If Math.Abs(v_indm(rnvalori)) >= 50 + (rpar.TSSecSogliaPercRSI / 100) * 50 _
                            Or Math.Abs(v_ind(rnvalori)) <= 50 - (rpar.TSSecSogliaPercRSI / 100) * 50 Then
                            bmp = New Bitmap(My.Resources.sup2)
                            bmc = DataGridView1.Rows(kk).Cells(1)
                            bmc.Value = bmp
                            DataGridView1(28, kk).Value = "1"
                        End If
                    ElseIf v_ind(rnvalori - 1) > v_indm(rnvalori - 1) And v_ind(rnvalori) < v_indm(rnvalori) Then
                        If Math.Abs(v_indm(rnvalori)) >= 50 + (rpar.TSSecSogliaPercRSI / 100) * 50 _
                        Or Math.Abs(v_ind(rnvalori)) <= 50 - (rpar.TSSecSogliaPercRSI / 100) * 50 Then
                            bmp = New Bitmap(My.Resources.giup2)
                            bmc = DataGridView1.Rows(kk).Cells(1)
                            bmc.Value = bmp
                            DataGridView1(28, kk).Value = "2"
                        End If
                    End If
                End If

                'ROC

                rmin = 100000000
                rmax = 0

                ' ROC is the percent change over GGBaseROC days. With a period of 10, a close of
                ' 110 against 100 ten days earlier gives 100 * (110 - 100) / 100 = 10. Days
                ' without the full look-back get 0. rmin keeps the lowest nonzero value and rmax
                ' the highest, starting from the large value and the 0 set just above.
                For I = 1 To rnvalori ' calcolo del Roc
                    If I > rpar.GGBaseROC Then
                        v_ind(I) = 100 * (v_chiu(I) - v_chiu(I - rpar.GGBaseROC)) / (v_chiu(I - rpar.GGBaseROC))
                    Else
                        v_ind(I) = 0
                    End If
                    If v_ind(I) < rmin And v_ind(I) <> 0 Then rmin = v_ind(I)
                    If v_ind(I) > rmax Then rmax = v_ind(I)
                Next

                ' The latest ROC is judged against two thirds of the extremes in this title's own
                ' window. With rmin = -12 and rmax = 15 the limits are -8 and 10, so 11 is
                ' "Ipercompr.", 4 is "Comprato", -5 is "Venduto" and -9 is "Ipervend.". If every
                ' value is 0, rmin stays at its starting value and the zero is labelled
                ' "Ipervend.".
                If v_ind(rnvalori) <= rmin * 2 / 3 Then
                    DataGridView1(15, kk).Style.BackColor = Color.LightSalmon
                    DataGridView1(15, kk).Value = "Ipervend."
                ElseIf v_ind(rnvalori) >= rmax * 2 / 3 Then
                    DataGridView1(15, kk).Style.BackColor = Color.Aqua
                    DataGridView1(15, kk).Value = "Ipercompr."
                ElseIf v_ind(rnvalori) >= 0 And v_ind(rnvalori) < rmax * 2 / 3 Then
                    DataGridView1(15, kk).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 255, 230)
                    DataGridView1(15, kk).Value = "Comprato"
                ElseIf v_ind(rnvalori) < 0 And v_ind(rnvalori) > rmin * 2 / 3 Then
                    DataGridView1(15, kk).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 255, 230)
                    DataGridView1(15, kk).Value = "Venduto"
                End If

                'MEDIA MOBILE del ROC

                For I = 1 To rnvalori
                    ' The ROC average follows the scheme with GGMediaMROC. Here the average values
                    ' also widen rmin and rmax, and the secondary threshold below uses that
                    ' combined rmax.
                    If I > rpar.GGMediaMROC - 1 Then
                        If I = rpar.GGMediaMROC Then
                            xmedia = 0
                            For Iog = 1 To rpar.GGMediaMROC
                                xmedia = xmedia + v_ind(Iog)
                            Next
                            xmedia = xmedia / rpar.GGMediaMROC
                            v_indm(I) = xmedia
                        Else
                            xmedia = (2 / (rpar.GGMediaMROC + 1))
                            v_indm(I) = xmedia * v_ind(I) + (1 - xmedia) * v_indm(I - 1)
                        End If
                    Else
                        v_indm(I) = v_ind(1)
                    End If
                    If v_indm(I) < rmin And v_indm(I) <> 0 Then rmin = v_indm(I)
                    If v_indm(I) > rmax Then rmax = v_indm(I)
                Next

                ' Same preferred-indicator tint as for RSI, in image column 2.
                If rpar.PreferenzaTS = "ROC" Then
                    DataGridView1(2, kk).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 200, 200)
                Else
                    DataGridView1(2, kk).Style.BackColor = Color.FromArgb(Color.Red.A, 200, 255, 255)
                End If

                ' Secondary ROC cross, in image column 2 and flag column 29. The average on the
                ' last day must reach TSSecSogliaPercROC percent of rmax in absolute value: 30%
                ' with rmax = 15 needs |average| >= 4.5.
                If rpar.AttivazioneTSSec = True Then
                    If v_ind(rnvalori - 1) < v_indm(rnvalori - 1) And v_ind(rnvalori) > v_indm(rnvalori) Then
                        If Math.Abs(v_indm(rnvalori)) >= (rpar.TSSecSogliaPercROC / 100) * rmax Then
                            bmp = New Bitmap(My.Resources.sup2)
                            bmc = DataGridView1.Rows(kk).Cells(2)
                            bmc.Value = bmp
                            DataGridView1(29, kk).Value = "1"
                        End If
                    ElseIf v_ind(rnvalori - 1) > v_indm(rnvalori - 1) And v_ind(rnvalori) < v_indm(rnvalori) Then
                        If Math.Abs(v_indm(rnvalori)) >= (rpar.TSSecSogliaPercROC / 100) * rmax Then
                            bmp = New Bitmap(My.Resources.giup2)
                            bmc = DataGridView1.Rows(kk).Cells(2)
                            bmc.Value = bmp
                            DataGridView1(29, kk).Value = "2"
                        End If
                    End If
                End If

                'macd

                rmin = 100000000
                rmax = 0

                ' MACD slow line. It holds the first close for days 1..25, is the plain mean of
                ' the first 26 closes on day 26, and is exponential with weight 2 / 27 after that.
                For I = 1 To rnvalori
                    If I > 25 Then
                        If I = 26 Then
                            xmedia = 0
                            For Iog = 1 To 26
                                xmedia = xmedia + v_chiu(Iog)
                            Next
                            xmedia = xmedia / 26
                            v_mm1(I) = xmedia
                        Else
                            xmedia = (2 / (26 + 1))
                            v_mm1(I) = xmedia * v_chiu(I) + (1 - xmedia) * v_mm1(I - 1)
                        End If
                    Else
                        v_mm1(I) = v_chiu(1)
                    End If
                Next

                ' Fast line, built the same way with 12 days and weight 2 / 13.
                For I = 1 To rnvalori
                    If I > 11 Then
                        If I = 12 Then
                            xmedia = 0
                            For Iog = 1 To 12
                                xmedia = xmedia + v_chiu(Iog)
                            Next
                            xmedia = xmedia / 12
                            v_mm2(I) = xmedia
                        Else
                            xmedia = (2 / (12 + 1))
                            v_mm2(I) = xmedia * v_chiu(I) + (1 - xmedia) * v_mm2(I - 1)
                        End If
                    Else
                        v_mm2(I) = v_chiu(1)
                    End If
                Next

                ' MACD is the fast line minus the slow line. Before day 26 the slow side is still
                ' the first close. rmin and rmax collect the range here and again in the signal
                ' loop.
                For I = 1 To rnvalori ' calcolo del macd
                    v_ind(I) = v_mm2(I) - v_mm1(I)
                    If v_ind(I) < rmin And v_ind(I) <> 0 Then rmin = v_ind(I)
                    If v_ind(I) > rmax Then rmax = v_ind(I)
                Next

                'MEDIA MOBILE del macd

                For I = 1 To rnvalori
                    ' The signal line is the average of MACD with period GGMediaMMACD.
                    If I > rpar.GGMediaMMACD - 1 Then
                        If I = rpar.GGMediaMMACD Then
                            xmedia = 0
                            For Iog = 1 To rpar.GGMediaMMACD
                                xmedia = xmedia + v_ind(Iog)
                            Next
                            xmedia = xmedia / rpar.GGMediaMMACD
                            v_indm(I) = xmedia
                        Else
                            xmedia = (2 / (rpar.GGMediaMMACD + 1))
                            v_indm(I) = xmedia * v_ind(I) + (1 - xmedia) * v_indm(I - 1)
                        End If
                    Else
                        v_indm(I) = v_ind(1)
                    End If
                    If v_indm(I) < rmin And v_indm(I) <> 0 Then rmin = v_indm(I)
                    If v_indm(I) > rmax Then rmax = v_indm(I)
                Next

                ' The latest MACD is compared with its signal line over the last two days. A fall
                ' onto or below the line is "Storno" and a rise above it is "Rimbalzo". Without a
                ' cross the label only gives the side: "Ribassista" at or below, "Rialzista"
                ' above. Here, being equal to the line counts as being below it.
                If v_ind(rnvalori) <= v_indm(rnvalori) And v_ind(rnvalori - 1) > v_indm(rnvalori - 1) Then
                    DataGridView1(16, kk).Style.BackColor = Color.LightSalmon
                    DataGridView1(16, kk).Value = "Storno"
                ElseIf v_ind(rnvalori) > v_indm(rnvalori) And v_ind(rnvalori - 1) <= v_indm(rnvalori - 1) Then
                    DataGridView1(16, kk).Style.BackColor = Color.Aqua
                    DataGridView1(16, kk).Value = "Rimbalzo"
                ElseIf v_ind(rnvalori) <= v_indm(rnvalori) Then
                    DataGridView1(16, kk).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 255, 230)
                    DataGridView1(16, kk).Value = "Ribassista"
                ElseIf v_ind(rnvalori) > v_indm(rnvalori) Then
                    DataGridView1(16, kk).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 255, 230)
                    DataGridView1(16, kk).Value = "Rialzista"
                End If

                ' Same preferred-indicator tint, in image column 3.
                If rpar.PreferenzaTS = "MACD" Then
                    DataGridView1(3, kk).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 200, 200)
                Else
                    DataGridView1(3, kk).Style.BackColor = Color.FromArgb(Color.Red.A, 200, 255, 255)
                End If

                ' Secondary MACD cross, in image column 3 and flag column 30. It uses the same
                ' at-or-below convention, and the threshold is TSSecSogliaPercMACD percent of
                ' rmax.
                If rpar.AttivazioneTSSec = True Then
                    If v_ind(rnvalori - 1) <= v_indm(rnvalori - 1) And v_ind(rnvalori) > v_indm(rnvalori) Then
                        If Math.Abs(v_indm(rnvalori)) >= (rpar.TSSecSogliaPercMACD / 100) * rmax Then
                            bmp = New Bitmap(My.Resources.sup2)
                            bmc = DataGridView1.Rows(kk).Cells(3)
                            bmc.Value = bmp
                            DataGridView1(30, kk).Value = "1"
                        End If
                    ElseIf v_ind(rnvalori - 1) > v_indm(rnvalori - 1) And v_ind(rnvalori) <= v_indm(rnvalori) Then
                        If Math.Abs(v_indm(rnvalori)) >= (rpar.TSSecSogliaPercMACD / 100) * rmax Then
                            bmp = New Bitmap(My.Resources.giup2)
                            bmc = DataGridView1.Rows(kk).Cells(3)
                            bmc.Value = bmp
                            DataGridView1(30, kk).Value = "2"
                        End If
                    End If
                End If

                ' MEDIA ESPONENZIALE DI PISTA CICLICA SU PC
                rmin = 100000000
                ' The range is reset again before the cyclic track (PC).
                rmax = 0

                ' First pass: an exponential average of the closes with weight 2 / (GGPistaC + 1),
                ' held at the first close up to day GGPistaC. It has to finish before the second
                ' pass, because each step reads the previous day's average from v_ind.
                For I = 1 To rnvalori
                    If I > rpar.GGPistaC Then
                        If I = rpar.GGPistaC Then  'media aritmetica
                            xmedia = 0
                            For Iog = 1 To rpar.GGPistaC
                                xmedia = xmedia + v_chiu(I - rpar.GGPistaC + Iog - 1)
                            Next
                            xmedia = xmedia / rpar.GGPistaC
                            v_ind(I) = xmedia
                        Else 'media esponenziale
                            xmedia = v_ind(I - 1)
                            xmedia = (v_chiu(I) * (2 / (rpar.GGPistaC + 1))) + (xmedia * (1 - (2 / (rpar.GGPistaC + 1))))
                            v_ind(I) = xmedia
                        End If
                    Else
                        v_ind(I) = v_chiu(1)
                    End If
                Next

                ' The second pass turns the average into the percent distance of the close from
                ' it, in place. A close of 50 with an average of 48 gives 100 * (50 - 48) / 50 =
                ' 4. Each index is read before it is overwritten, and warm-up days get 0.
                For I = 1 To rnvalori
                    If I > rpar.GGPistaC Then
                        v_ind(I) = 100 * (v_chiu(I) - v_ind(I)) / v_chiu(I)
                    Else
                        v_ind(I) = 0
                    End If
                    If v_ind(I) < rmin And v_ind(I) <> 0 Then rmin = v_ind(I)
                    If v_ind(I) > rmax Then rmax = v_ind(I)
                Next

                ' Same two-thirds test as for ROC, but both extremes are labelled "Eccesso" (one
                ' color for low, another for high) and the middle band is "Normale".
                If v_ind(rnvalori) <= rmin * 2 / 3 Then
                    DataGridView1(17, kk).Style.BackColor = Color.LightSalmon
                    DataGridView1(17, kk).Value = "Eccesso"
                ElseIf v_ind(rnvalori) >= rmax * 2 / 3 Then
                    DataGridView1(17, kk).Style.BackColor = Color.Aqua
                    DataGridView1(17, kk).Value = "Eccesso"
                ElseIf v_ind(rnvalori) >= 0 And v_ind(rnvalori) < rmax * 2 / 3 Then
                    DataGridView1(17, kk).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 255, 230)
                    DataGridView1(17, kk).Value = "Normale"
                ElseIf v_ind(rnvalori) < 0 And v_ind(rnvalori) > rmin * 2 / 3 Then
                    DataGridView1(17, kk).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 255, 230)
                    DataGridView1(17, kk).Value = "Normale"
                End If

                'MEDIA MOBILE di pc

                For I = 1 To rnvalori
                    ' Average of PC with period GGMediaPistaC; it also widens rmin and rmax for
                    ' the secondary threshold.
                    If I > rpar.GGMediaPistaC - 1 Then
                        If I = rpar.GGMediaPistaC Then
                            xmedia = 0
                            For Iog = 1 To rpar.GGMediaPistaC
                                xmedia = xmedia + v_ind(Iog)
                            Next
                            xmedia = xmedia / rpar.GGMediaPistaC
                            v_indm(I) = xmedia
                        Else
                            xmedia = (2 / (rpar.GGMediaPistaC + 1))
                            v_indm(I) = xmedia * v_ind(I) + (1 - xmedia) * v_indm(I - 1)
                        End If
                    Else
                        v_indm(I) = v_ind(1)
                    End If
                    If v_indm(I) < rmin And v_indm(I) <> 0 Then rmin = v_indm(I)
                    If v_indm(I) > rmax Then rmax = v_indm(I)
                Next

                ' Same preferred-indicator tint, in image column 4.
                If rpar.PreferenzaTS = "Pista Ciclica" Then
                    DataGridView1(4, kk).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 200, 200)
                Else
                    DataGridView1(4, kk).Style.BackColor = Color.FromArgb(Color.Red.A, 200, 255, 255)
                End If

                ' Secondary PC cross, in image column 4 and flag column 31, with a threshold of
                ' TSSecSogliaPercPC percent of rmax.
                If rpar.AttivazioneTSSec = True Then
                    If v_ind(rnvalori - 1) < v_indm(rnvalori - 1) And v_ind(rnvalori) > v_indm(rnvalori) Then
                        If Math.Abs(v_indm(rnvalori)) >= (rpar.TSSecSogliaPercPC / 100) * rmax Then
                            bmp = New Bitmap(My.Resources.sup2)
                            bmc = DataGridView1.Rows(kk).Cells(4)
                            bmc.Value = bmp
                            DataGridView1(31, kk).Value = "1"
                        End If
                    ElseIf v_ind(rnvalori - 1) > v_indm(rnvalori - 1) And v_ind(rnvalori) < v_indm(rnvalori) Then
                        If Math.Abs(v_indm(rnvalori)) >= (rpar.TSSecSogliaPercPC / 100) * rmax Then
                            bmp = New Bitmap(My.Resources.giup2)
                            bmc = DataGridView1.Rows(kk).Cells(4)
                            bmc.Value = bmp
                            DataGridView1(31, kk).Value = "2"
                        End If
                    End If
                End If

                'STOKASTICO

                For I = 1 To rnvalori ' calcolo dello stocastico
                    ' Raw stochastic for day I: where the close sits within the range of the
                    ' GGBaseStocastico closes ending at I, scaled to 0..100. Closes 10, 14, 12
                    ' give 100 * (12 - 10) / (14 - 10) = 50. A flat window repeats the previous
                    ' day's value, and warm-up days get 50. The range is built from closes only
                    ' and is stored in v_mm1, replacing the MACD slow line.
                    If I > rpar.GGBaseStocastico Then

                        vmax = 0
                        vmin = 10000000
                        For Iog = 1 To rpar.GGBaseStocastico
                            If v_chiu(I - rpar.GGBaseStocastico + Iog) > vmax Then vmax = v_chiu(I - rpar.GGBaseStocastico + Iog)
                            If v_chiu(I - rpar.GGBaseStocastico + Iog) < vmin Then vmin = v_chiu(I - rpar.GGBaseStocastico + Iog)
                        Next
                        If vmax - vmin <> 0 Then
                            v_mm1(I) = 100 * (v_chiu(I) - vmin) / (vmax - vmin)
                        Else
                            v_mm1(I) = v_mm1(I - 1)
                        End If
                    Else
                        v_mm1(I) = 50
                    End If

                Next

                ' Smoothed stochastic in v_ind. Days 1 and 2 copy day 1, day 3 is the mean of days
                ' 1..3, and after that each day is half the new raw value plus half the previous
                ' smoothed value: raw 70 after 50 gives 60.
                For I = 1 To rnvalori
                    If I > 2 Then
                        If I = 3 Then
                            xmedia = 0
                            For Iog = 1 To 3
                                xmedia = xmedia + v_mm1(Iog)
                            Next
                            xmedia = xmedia / 3
                            v_ind(I) = xmedia
                        Else
                            xmedia = 0.5
                            v_ind(I) = xmedia * v_mm1(I) + (1 - xmedia) * v_ind(I - 1)
                        End If
                    Else
                        v_ind(I) = (v_mm1(1))
                    End If
                Next

                ' The smoothed value is labelled on the same fixed 20/50/80 bands as RSI.
                If v_ind(rnvalori) <= 20 Then
                    DataGridView1(18, kk).Style.BackColor = Color.LightSalmon
                    DataGridView1(18, kk).Value = "Ipervend."
                ElseIf v_ind(rnvalori) >= 80 Then
                    DataGridView1(18, kk).Style.BackColor = Color.Aqua
                    DataGridView1(18, kk).Value = "Ipercompr."
                ElseIf v_ind(rnvalori) >= 50 And v_ind(rnvalori) < 80 Then
                    DataGridView1(18, kk).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 255, 230)
                    DataGridView1(18, kk).Value = "Comprato"
                ElseIf v_ind(rnvalori) < 50 And v_ind(rnvalori) > 20 Then
                    DataGridView1(18, kk).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 255, 230)
                    DataGridView1(18, kk).Value = "Venduto"
                End If

                'MEDIA MOBILE dello Stocastico

                For I = 1 To rnvalori
                    ' Average of the smoothed stochastic with period GGMediaStocastico, used for
                    ' the secondary cross.
                    If I > rpar.GGMediaStocastico - 1 Then
                        If I = rpar.GGMediaStocastico Then
                            xmedia = 0
                            For Iog = 1 To rpar.GGMediaStocastico
                                xmedia = xmedia + v_ind(Iog)
                            Next
                            xmedia = xmedia / rpar.GGMediaStocastico
                            v_indm(I) = xmedia
                        Else
                            xmedia = (2 / (rpar.GGMediaStocastico + 1))
                            v_indm(I) = xmedia * v_ind(I) + (1 - xmedia) * v_indm(I - 1)
                        End If
                    Else
                        v_indm(I) = v_ind(1)
                    End If
                Next

                ' Same preferred-indicator tint, in image column 5.
                If rpar.PreferenzaTS = "Stocastico" Then
                    DataGridView1(5, kk).Style.BackColor = Color.FromArgb(Color.Red.A, 255, 200, 200)
                Else
                    DataGridView1(5, kk).Style.BackColor = Color.FromArgb(Color.Red.A, 200, 255, 255)
                End If

                ' Secondary stochastic cross, in image column 5 and flag column 32. It uses the
                ' same 50 plus or minus p% of 50 test as RSI, with TSSecSogliaPercStocastico.
                If rpar.AttivazioneTSSec = True Then
                    If v_ind(rnvalori - 1) < v_indm(rnvalori - 1) And v_ind(rnvalori) > v_indm(rnvalori) Then
                        If Math.Abs(v_indm(rnvalori)) >= 50 + (rpar.TSSecSogliaPercStocastico / 100) * 50 Or Math.Abs(v_ind(rnvalori)) <= 50 - (rpar.TSSecSogliaPercStocastico / 100) * 50 Then
                            bmp = New Bitmap(My.Resources.sup2)
                            bmc = DataGridView1.Rows(kk).Cells(5)
                            bmc.Value = bmp
                            DataGridView1(32, kk).Value = "1"
                        End If
                    ElseIf v_ind(rnvalori - 1) > v_indm(rnvalori - 1) And v_ind(rnvalori) < v_indm(rnvalori) Then
                        If Math.Abs(v_indm(rnvalori)) >= 50 + (rpar.TSSecSogliaPercStocastico / 100) * 50 Or Math.Abs(v_ind(rnvalori)) <= 50 - (rpar.TSSecSogliaPercStocastico / 100) * 50 Then
                            bmp = New Bitmap(My.Resources.giup2)
                            bmc = DataGridView1.Rows(kk).Cells(5)
                            bmc.Value = bmp
                            DataGridView1(32, kk).Value = "2"
                        End If
                    End If
                End If

                'trend sistem

                If rpar.AttivazioneTSPr Then
                    ' Trend system: two exponential averages of the closes, with periods
                    ' TSPrGGMediaM1 and TSPrGGMediaM2, stored in v_mm1 and v_mm2. When
                    ' AttivazioneTSPr is off, v_sts keeps the zeros from ReDim and no trend image
                    ' is set.
                    v_sts(1) = -1

                    ' First average, built with the same held-then-mean-then-exponential scheme as
                    ' the indicator averages.
                    For I = 1 To rnvalori 'calcolo della media mobile
                        If I > rpar.TSPrGGMediaM1 - 1 Then
                            If I = rpar.TSPrGGMediaM1 Then  'media aritmetica
                                xmedia = 0
                                For Iog = 1 To rpar.TSPrGGMediaM1
                                    xmedia = xmedia + v_chiu(Iog)
                                Next
                                xmedia = xmedia / rpar.TSPrGGMediaM1
                                v_mm1(I) = xmedia
                            Else 'media esponenziale

                                xmedia = (2 / (rpar.TSPrGGMediaM1 + 1))
                                v_mm1(I) = xmedia * v_chiu(I) + (1 - xmedia) * v_mm1(I - 1)
                            End If

                        Else 'media m.
                            v_mm1(I) = v_chiu(1)
                        End If
                    Next
                    ' Second average, same scheme with TSPrGGMediaM2.
                    For I = 1 To rnvalori 'calcolo della media mobile
                        If I > rpar.TSPrGGMediaM2 - 1 Then
                            If I = rpar.TSPrGGMediaM2 Then  'media aritmetica
                                xmedia = 0
                                For Iog = 1 To rpar.TSPrGGMediaM2
                                    xmedia = xmedia + v_chiu(Iog)
                                Next
                                xmedia = xmedia / rpar.TSPrGGMediaM2
                                v_mm2(I) = xmedia
                            Else 'media esponenziale

                                xmedia = (2 / (rpar.TSPrGGMediaM2 + 1))
                                v_mm2(I) = xmedia * v_chiu(I) + (1 - xmedia) * v_mm2(I - 1)
                            End If

                        Else 'media m.
                            v_mm2(I) = v_chiu(1)
                        End If
                    Next

                    ' ip is the longer of the two periods, and days up to ip are marked -1 as
                    ' warm-up.
                    ip = rpar.TSPrGGMediaM1
                    If ip < rpar.TSPrGGMediaM2 Then ip = rpar.TSPrGGMediaM2
                    ult_sgn = 0
                    ' v_sts(I) becomes 1 on a day the first average crosses above the second and 2
                    ' on a day it crosses below; other days keep 0. ult_sgn makes the signals
                    ' alternate: after an upward cross only a downward one is recorded, and after
                    ' a downward cross only an upward one. The first cross after warm-up can only
                    ' be upward.
                    For I = 2 To rnvalori
                        If I <= ip Then
                            v_sts(I) = -1
                        ElseIf ult_sgn = 2 Or ult_sgn = 0 Then
                            If v_mm1(I - 1) <= v_mm2(I - 1) And v_mm1(I) > v_mm2(I) Then
                                v_sts(I) = v_sts(I) + 1
                                ult_sgn = 1
                            End If
                        ElseIf ult_sgn = 1 Then
                            If v_mm1(I - 1) >= v_mm2(I - 1) And v_mm1(I) < v_mm2(I) Then
                                v_sts(I) = v_sts(I) + 2
                                ult_sgn = 2
                            End If
                        End If
                    Next
                End If

                ' Only a cross on the latest day shows in column 6: 2 gives the giup image and
                ' flag "2", and 1 gives sup and flag "1". A cross on any earlier day leaves the
                ' cell empty.
                If v_sts(rnvalori) = 2 Then
                    bmp = New Bitmap(My.Resources.giup)
                    bmc = DataGridView1.Rows(kk).Cells(6)
                    bmc.Value = bmp
                    DataGridView1(33, kk).Value = "2"
                ElseIf v_sts(rnvalori) = 1 Then
                    bmp = New Bitmap(My.Resources.sup)
                    bmc = DataGridView1.Rows(kk).Cells(6)
                    bmc.Value = bmp
                    DataGridView1(33, kk).Value = "1"
                End If

                ' Clean-up for this title: rmin and rmax are reset for the next row, and the
                ' references to this title's query objects are dropped.
                rmin = 100000000
                rmax = 0
                rnvalori = 0
                DBResult = Nothing
                DBAdapter = Nothing
                DBCommand = Nothing

            Next

            ' DoEvents lets the form repaint after the loop. It also handles input waiting in the
            ' queue, such as clicks, while ElabGrid is still running.
            DataGridView1.Refresh()
            Application.DoEvents()
        End If
        ' Restores the shared title key saved on entry.
        rntitolo = rntitlocal
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens a chart form for the title in the current cell's row. The shared rntitolo is set from
    ''' hidden column 20, and ascan is set to 3, before the form is created. The general preferences
    ''' decide whether the chart becomes an MDI child of the main window and whether it stays on
    ''' top. The row comes from CurrentCell, not from the event arguments.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Dim f_grafse_new As f_grafse
        If DataGridView1.Rows.Count <= 0 Then Exit Sub
        rntitolo = DataGridView1(20, DataGridView1.CurrentCell.RowIndex).Value
        ascan = 3
        f_grafse_new = New f_grafse
        If PreferenzeGenerali.GraficoMDIChild <> 0 Then f_grafse_new.MdiParent = Momentum_X.frmMain
        If PreferenzeGenerali.GraficoOnTop <> 0 Then
            f_grafse_new.TopMost = True
        Else
            f_grafse_new.TopMost = False
        End If
        f_grafse_new.Show()
    End Sub

    ''' <summary>
    ''' Sorting moves the bound rows, so ElabGrid runs again to rebuild the images, colors and
    ''' values for the rows in their new positions.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        ElabGrid()
    End Sub

    ''' <summary>
    ''' Same as a double-click, but it reacts only to a click on the content of column 0.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Dim f_grafse_new As f_grafse

        If DataGridView1.Rows.Count <= 0 Then Exit Sub

        If DataGridView1.Rows.Count > 0 And e.ColumnIndex = 0 Then
            rntitolo = DataGridView1(20, DataGridView1.CurrentCell.RowIndex).Value
            ascan = 3
            f_grafse_new = New f_grafse

            If PreferenzeGenerali.GraficoMDIChild <> 0 Then f_grafse_new.MdiParent = Momentum_X.frmMain
            If PreferenzeGenerali.GraficoOnTop <> 0 Then
                f_grafse_new.TopMost = True
            Else
                f_grafse_new.TopMost = False
            End If
            f_grafse_new.Show()
        End If
    End Sub

    ''' <summary>
    ''' Writes the HTML export. One specific user name gets three variants (types 1, 2 and 3);
    ''' everyone else gets type 0. With On Error Resume Next, a failure in one variant still lets
    ''' the next one run.
    ''' </summary>
    Private Sub esporta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles esporta.Click
        On Error Resume Next
        If utente = "Marco Bianchi" Then
            EsportaHtlm(1)
            EsportaHtlm(2)
            EsportaHtlm(3)
        Else
            EsportaHtlm(0)
        End If


    End Sub
    ''' <summary>
    ''' Builds the whole page in the string puts and writes it to Export\Html under path_db, named
    ''' after the portfolio and today's date as yyyyMMdd. flagtipo picks the file suffix and the
    ''' chart links: 0 writes no links, 1 calls a page script with images under Analisi, 2 points to
    ''' a fixed external page, and 3 points to images under AnalisiC. Types 0 and 1 share one file
    ''' name. Rows are read in display order, grouped by column 9, and the six signal cells come
    ''' from hidden flag columns 28–33, not from the images.
    ''' </summary>
    Private Sub EsportaHtlm(ByVal flagtipo As Integer)
        ' When a statement fails, it is skipped and the method carries on with the next one.
        On Error Resume Next
        Dim nfh As String
        Dim I As Integer
        Dim puts, apici As String

        Dim c_backcol As String
        Dim p_indice5, p_indice4, p_indice3, p_indice2 As String
        Dim p_diff, p_prezzo, p_titolo, p_grafico, p_tickerflg As String
        Dim SgFlg1, SgFlg2, SgFlg3, SgFlg4, SgFlg5, SgFlg6 As Integer 'tra cui tss 0/not 1/sup 2/giu
        Dim wastit As String

        ' apici holds a double-quote character, used to wrap the HTML attribute values.
        apici = Chr(34) 'doppi apici

        c_backcol = "#FFFFFF"
        wastit = ""

        ' Types 0 and 1 produce the same path; types 2 and 3 add _N and _C before the extension.
        If flagtipo = 0 Then
            nfh = path_db & "Export\Html\" & Trim(PreferenzeGenerali.GeneraleNomeUltimoPortafoglio) & "_" & Format(Now, "yyyyMMdd") & ".htm"
        ElseIf flagtipo = 1 Then
            nfh = path_db & "Export\Html\" & Trim(PreferenzeGenerali.GeneraleNomeUltimoPortafoglio) & "_" & Format(Now, "yyyyMMdd") & ".htm"
        ElseIf flagtipo = 2 Then
            nfh = path_db & "Export\Html\" & Trim(PreferenzeGenerali.GeneraleNomeUltimoPortafoglio) & "_" & Format(Now, "yyyyMMdd") & "_N.htm"
        ElseIf flagtipo = 3 Then
            nfh = path_db & "Export\Html\" & Trim(PreferenzeGenerali.GeneraleNomeUltimoPortafoglio) & "_" & Format(Now, "yyyyMMdd") & "_C.htm"
        End If


        ' The page opens and closes with a spacer paragraph, and holds one table per group of
        ' adjacent rows in between.
        puts = puts & "<p style=" & apici & "margin-left: 4; margin-right: 4; margin-top: 0; margin-bottom: 8" & apici & " class=" & apici & "PaginaTestoGrandeBlu" & apici & ">&nbsp;" & vbCrLf

        ' Nothing but the opening and closing paragraphs is written for an empty grid.
        If DataGridView1.RowCount > 0 Then
            ' Cells are read as the grid shows them: column 9 is the group heading, 10 the name,
            ' 11 the date ElabGrid wrote, 23–26 the short-term and long-term operativity and
            ' notes, and 27 Ticker1, which names the chart images.
            For I = 0 To DataGridView1.RowCount - 1
                p_tickerflg = DataGridView1(8, I).Value
                p_grafico = DataGridView1(9, I).Value
                p_titolo = DataGridView1(10, I).Value
                p_prezzo = ""
                ' Only the day and month are printed. A row ElabGrid skipped for lack of prices
                ' still holds the blank placeholder, which IsDate rejects, so the cell stays
                ' empty.
                If IsDate(DataGridView1(11, I).Value) Then p_prezzo = Format(CDate(DataGridView1(11, I).Value), "dd/MM")
                p_indice5 = DataGridView1(23, I).Value
                p_indice4 = DataGridView1(24, I).Value
                p_indice3 = DataGridView1(25, I).Value
                p_indice2 = DataGridView1(26, I).Value
                p_diff = DataGridView1(27, I).Value

                ' Unchecked boxes blank the short-term texts (columns 23, 24) or the long-term
                ' texts (25, 26). A blank operativity text also removes the matching chart link
                ' further down.
                If ck_note.CheckState = CheckState.Unchecked Then
                    p_indice5 = "" : p_indice4 = ""
                End If
                If ck_note2.CheckState = CheckState.Unchecked Then
                    p_indice3 = "" : p_indice2 = ""
                End If


                ' The hidden flags map "1" to 1, "2" to 2 and anything else to 0. SgFlg6 down to
                ' SgFlg1 come from columns 28 (RSI) to 33 (trend system) and are written in that
                ' order, matching the header captions.
                If DataGridView1(28, I).Value = "1" Then
                    SgFlg6 = 1
                ElseIf DataGridView1(28, I).Value = "2" Then
                    SgFlg6 = 2 'giu
                Else
                    SgFlg6 = 0
                End If

                If DataGridView1(29, I).Value = "1" Then
                    SgFlg5 = 1
                ElseIf DataGridView1(29, I).Value = "2" Then
                    SgFlg5 = 2 'giu
                Else
                    SgFlg5 = 0
                End If

                If DataGridView1(30, I).Value = "1" Then
                    SgFlg4 = 1
                ElseIf DataGridView1(30, I).Value = "2" Then
                    SgFlg4 = 2 'giu
                Else
                    SgFlg4 = 0
                End If

                If DataGridView1(31, I).Value = "1" Then
                    SgFlg3 = 1
                ElseIf DataGridView1(31, I).Value = "2" Then
                    SgFlg3 = 2 'giu
                Else
                    SgFlg3 = 0
                End If

                If DataGridView1(32, I).Value = "1" Then
                    SgFlg2 = 1
                ElseIf DataGridView1(32, I).Value = "2" Then
                    SgFlg2 = 2 'giu
                Else
                    SgFlg2 = 0
                End If

                If DataGridView1(33, I).Value = "1" Then
                    SgFlg1 = 1
                ElseIf DataGridView1(33, I).Value = "2" Then
                    SgFlg1 = 2 'giu
                Else
                    SgFlg1 = 0
                End If


                ' A new table starts whenever column 9 differs from the previous row's value,
                ' compared after trimming. Rows with the same value are grouped only when they are
                ' adjacent, so the grid order decides how many tables appear. The previous table
                ' is closed first, except before the first group, when wastit is still empty.
                If Trim(p_grafico) <> Trim(wastit) Then
                    If Trim(wastit) <> "" Then
                        puts = puts & "</table>" & vbCrLf
                        puts = puts & "<p style=" & apici & "margin-left: 4; margin-right: 4; margin-top: 0; margin-bottom: 8" & apici & " class=" & apici & "PaginaTestoGrandeBlu" & apici & ">&nbsp;" & vbCrLf
                    End If

                    puts = puts & "<table border=" & apici & "0" & apici & " width=" & apici & "98%" & apici & " cellspacing=" & apici & "1" & apici & ">" & vbCrLf
                    puts = puts & "  <tr>" & vbCrLf

                    ' The group heading spans all twelve columns and is followed by a row of
                    ' column captions.
                    puts = puts & "    <td width=" & apici & "103%" & apici & " bgcolor=" & apici & "#000080" & apici & " bordercolor=" & apici & "#FFFFFF" & apici & " align=" & apici & "center" & apici & " colspan=" & apici & "12" & apici & "><b><font face=" & apici & "Verdana" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#FFFFFF" & apici & ">" & p_grafico & "</font></b></td>" & vbCrLf
                    puts = puts & "  </tr>" & vbCrLf
                    puts = puts & "  <tr>" & vbCrLf
                    puts = puts & "    <td width=" & apici & "2%" & apici & " bgcolor=" & apici & "#000080" & apici & " bordercolor=" & apici & "#FFFFFF" & apici & " align=" & apici & "center" & apici & "><font face=" & apici & "Verdana" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#FFFFFF" & apici & "><b>Data</b></font></td>" & vbCrLf
                    puts = puts & "    <td width=" & apici & "25%" & apici & " bgcolor=" & apici & "#000080" & apici & " bordercolor=" & apici & "#FFFFFF" & apici & " align=" & apici & "center" & apici & "><b><font face=" & apici & "Verdana" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#FFFFFF" & apici & ">Titolo/Indice</font></b></td>" & vbCrLf
                    puts = puts & "    <td width=" & apici & "30%" & apici & " bgcolor=" & apici & "#000080" & apici & " bordercolor=" & apici & "#FFFFFF" & apici & " align=" & apici & "center" & apici & "><b><font face=" & apici & "Verdana" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#FFFFFF" & apici & ">Operativit&agrave;" & vbCrLf
                    puts = puts & "      a Breve</font></b></td>" & vbCrLf
                    puts = puts & "    <td width=" & apici & "2%" & apici & " bgcolor=" & apici & "#000080" & apici & " bordercolor=" & apici & "#FFFFFF" & apici & " align=" & apici & "center" & apici & "><b><font face=" & apici & "Verdana" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#FFFFFF" & apici & ">Graf.</font></b></td>" & vbCrLf
                    puts = puts & "    <td width=" & apici & "30%" & apici & " bgcolor=" & apici & "#000080" & apici & " bordercolor=" & apici & "#FFFFFF" & apici & " align=" & apici & "center" & apici & "><b><font face=" & apici & "Verdana" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#FFFFFF" & apici & ">Operativit&agrave;" & vbCrLf
                    puts = puts & "      a Lungo</font></b></td>" & vbCrLf
                    puts = puts & "    <td width=" & apici & "2%" & apici & " bgcolor=" & apici & "#000080" & apici & " bordercolor=" & apici & "#FFFFFF" & apici & " align=" & apici & "center" & apici & "><b><font face=" & apici & "Verdana" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#FFFFFF" & apici & ">Graf.</font></b></td>" & vbCrLf
                    puts = puts & "    <td width=" & apici & "2%" & apici & " bgcolor=" & apici & "#000080" & apici & " bordercolor=" & apici & "#FFFFFF" & apici & " align=" & apici & "center" & apici & "><b><font face=" & apici & "Verdana" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#FFFFFF" & apici & ">Rsi</font></b></td>" & vbCrLf
                    puts = puts & "    <td width=" & apici & "2%" & apici & " bgcolor=" & apici & "#000080" & apici & " bordercolor=" & apici & "#FFFFFF" & apici & " align=" & apici & "center" & apici & "><b><font face=" & apici & "Verdana" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#FFFFFF" & apici & ">Roc</font></b></td>" & vbCrLf
                    puts = puts & "    <td width=" & apici & "2%" & apici & " bgcolor=" & apici & "#000080" & apici & " bordercolor=" & apici & "#FFFFFF" & apici & " align=" & apici & "center" & apici & "><b><font face=" & apici & "Verdana" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#FFFFFF" & apici & ">Macd</font></b></td>" & vbCrLf
                    puts = puts & "    <td width=" & apici & "2%" & apici & " bgcolor=" & apici & "#000080" & apici & " bordercolor=" & apici & "#FFFFFF" & apici & " align=" & apici & "center" & apici & "><b><font face=" & apici & "Verdana" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#FFFFFF" & apici & ">PC</font></b></td>" & vbCrLf
                    puts = puts & "    <td width=" & apici & "2%" & apici & " bgcolor=" & apici & "#000080" & apici & " bordercolor=" & apici & "#FFFFFF" & apici & " align=" & apici & "center" & apici & "><b><font face=" & apici & "Verdana" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#FFFFFF" & apici & ">Stok</font></b></td>" & vbCrLf
                    puts = puts & "    <td width=" & apici & "2%" & apici & " bgcolor=" & apici & "#000080" & apici & " bordercolor=" & apici & "#FFFFFF" & apici & " align=" & apici & "center" & apici & "><b><font face=" & apici & "Verdana" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#FFFFFF" & apici & ">TS</font></b></td>" & vbCrLf
                    puts = puts & "  </tr>" & vbCrLf
                    ' Row shading starts again from white in each group.
                    c_backcol = "#FFFFFF"
                End If
                wastit = p_grafico

                puts = puts & "  <tr>" & vbCrLf

                ' One output row per grid row: date, name, short-term text, chart link, long-term
                ' text, chart link, then the six signal cells.
                puts = puts & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & c_backcol & apici & ">" & vbCrLf
                puts = puts & "                                                      <font color=" & apici & "#000080" & apici & " size=" & apici & "1" & apici & " face=" & apici & "Arial" & apici & ">" & p_prezzo & "</font></td>" & vbCrLf

                puts = puts & "    <td width=" & apici & "25%" & apici & " bgcolor=" & apici & c_backcol & apici & "><font color=" & apici & "#000080" & apici & " size=" & apici & "1" & apici & " face=" & apici & "Arial" & apici & ">" & p_titolo & "</font></td>" & vbCrLf
                puts = puts & "    <td width=" & apici & "30%" & apici & " bgcolor=" & apici & c_backcol & apici & "><p style=" & apici & "margin-left: 2; margin-right: 2; margin-top: 0; margin-bottom: 0" & apici & " align=" & apici & "left" & apici & "><font face=" & apici & "Arial" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#000080" & apici & ">" & p_indice5 & "&nbsp;&nbsp;</font><p style=" & apici & "margin-left: 2; margin-right: 2; margin-top: 0; margin-bottom: 0" & apici & " align=" & apici & "left" & apici & "><font face=" & apici & "Arial" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#000080" & apici & ">" & p_indice4 & "</font></td>" & vbCrLf
                ' The short-term chart cell stays empty when the operativity text is blank or the
                ' type is 0. Otherwise the link target depends on flagtipo and uses Ticker1 with
                ' the _6M image suffix.
                If Trim(p_indice5) = "" Or (Not Trim(p_indice5) = "" And flagtipo = 0) Then
                    puts = puts & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & c_backcol & apici & "></td>" & vbCrLf
                ElseIf Not Trim(p_indice5) = "" And flagtipo = 1 Then
                    puts = puts & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & c_backcol & apici & "><a href=" & apici & "javascript:Openme2('Analisi/" & p_diff & "_6M.gif')" & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "img/graph1.gif" & apici & " alt=" & apici & "Visualizza il grafico con l'Analisi" & apici & " width=" & apici & "19" & apici & " height=" & apici & "19" & apici & "></a></td>" & vbCrLf
                ElseIf Not Trim(p_indice5) = "" And flagtipo = 2 Then
                    puts = puts & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & c_backcol & apici & "><a href=" & apici & "http://www.analisi-titoli.example/segnalioperativi.htm" & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "img/graph1.gif" & apici & " alt=" & apici & "Visualizza il grafico con l'Analisi" & apici & " width=" & apici & "19" & apici & " height=" & apici & "19" & apici & "></a></td>" & vbCrLf
                ElseIf Not Trim(p_indice5) = "" And flagtipo = 3 Then
                    puts = puts & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & c_backcol & apici & "><a href=" & apici & "http://www.analisi-titoli.example/AnalisiC/" & p_diff & "_6M.gif" & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "img/graph1.gif" & apici & " alt=" & apici & "Visualizza il grafico con l'Analisi" & apici & " width=" & apici & "19" & apici & " height=" & apici & "19" & apici & "></a></td>" & vbCrLf
                End If

                puts = puts & "    <td width=" & apici & "30%" & apici & " bgcolor=" & apici & c_backcol & apici & "><p style=" & apici & "margin-left: 2; margin-right: 2; margin-top: 0; margin-bottom: 0" & apici & " align=" & apici & "left" & apici & "><font face=" & apici & "Arial" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#000080" & apici & ">" & p_indice3 & "&nbsp;&nbsp;</font><p style=" & apici & "margin-left: 2; margin-right: 2; margin-top: 0; margin-bottom: 0" & apici & " align=" & apici & "left" & apici & "><font face=" & apici & "Arial" & apici & " size=" & apici & "1" & apici & " color=" & apici & "#000080" & apici & ">" & p_indice2 & "</font></td>" & vbCrLf
                ' The long-term chart cell follows the same rules, based on column 25 and using
                ' the _1A suffix.
                If Trim(p_indice3) = "" Or (Not Trim(p_indice3) = "" And flagtipo = 0) Then
                    puts = puts & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & c_backcol & apici & "></td>" & vbCrLf
                ElseIf Not Trim(p_indice3) = "" And flagtipo = 1 Then
                    puts = puts & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & c_backcol & apici & "><a href=" & apici & "javascript:Openme2('Analisi/" & p_diff & "_1A.gif')" & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "img/graph1.gif" & apici & " alt=" & apici & "Visualizza il grafico con l'Analisi" & apici & " width=" & apici & "19" & apici & " height=" & apici & "19" & apici & "></a></td>" & vbCrLf
                ElseIf Not Trim(p_indice3) = "" And flagtipo = 2 Then
                    puts = puts & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & c_backcol & apici & "><a href=" & apici & "http://www.analisi-titoli.example/segnalioperativi.htm" & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "img/graph1.gif" & apici & " alt=" & apici & "Visualizza il grafico con l'Analisi" & apici & " width=" & apici & "19" & apici & " height=" & apici & "19" & apici & "></a></td>" & vbCrLf
                ElseIf Not Trim(p_indice3) = "" And flagtipo = 3 Then
                    puts = puts & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & c_backcol & apici & "><a href=" & apici & "http://www.analisi-titoli.example/AnalisiC/" & p_diff & "_1A.gif" & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "img/graph1.gif" & apici & " alt=" & apici & "Visualizza il grafico con l'Analisi" & apici & " width=" & apici & "19" & apici & " height=" & apici & "19" & apici & "></a></td>" & vbCrLf
                End If

                ' Signal cells: flag 1 shows one image, flag 2 another, and 0 leaves the cell
                ' empty. The five indicator columns share this pair of images.
                If SgFlg6 = 0 Then
                    puts = puts & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & c_backcol & apici & "></td>" & vbCrLf
                ElseIf SgFlg6 = 1 Then
                    puts = puts & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & c_backcol & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "img/so_tss1.gif" & apici & " align=" & apici & "middle" & apici & " width=" & apici & "11" & apici & " height=" & apici & "12" & apici & "></td>" & vbCrLf
                ElseIf SgFlg6 = 2 Then
                    puts = puts & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & c_backcol & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "img/so_tss2.gif" & apici & " align=" & apici & "middle" & apici & " width=" & apici & "11" & apici & " height=" & apici & "12" & apici & "></td>" & vbCrLf
                End If

                If SgFlg5 = 0 Then
                    puts = puts & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & c_backcol & apici & "></td>" & vbCrLf
                ElseIf SgFlg5 = 1 Then
                    puts = puts & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & c_backcol & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "img/so_tss1.gif" & apici & " align=" & apici & "middle" & apici & " width=" & apici & "11" & apici & " height=" & apici & "12" & apici & "></td>" & vbCrLf
                ElseIf SgFlg5 = 2 Then
                    puts = puts & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & c_backcol & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "img/so_tss2.gif" & apici & " align=" & apici & "middle" & apici & " width=" & apici & "11" & apici & " height=" & apici & "12" & apici & "></td>" & vbCrLf
                End If

                If SgFlg4 = 0 Then
                    puts = puts & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & c_backcol & apici & "></td>" & vbCrLf
                ElseIf SgFlg4 = 1 Then
                    puts = puts & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & c_backcol & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "img/so_tss1.gif" & apici & " align=" & apici & "middle" & apici & " width=" & apici & "11" & apici & " height=" & apici & "12" & apici & "></td>" & vbCrLf
                ElseIf SgFlg4 = 2 Then
                    puts = puts & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & c_backcol & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "img/so_tss2.gif" & apici & " align=" & apici & "middle" & apici & " width=" & apici & "11" & apici & " height=" & apici & "12" & apici & "></td>" & vbCrLf
                End If

                If SgFlg3 = 0 Then
                    puts = puts & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & c_backcol & apici & "></td>" & vbCrLf
                ElseIf SgFlg3 = 1 Then
                    puts = puts & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & c_backcol & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "img/so_tss1.gif" & apici & " align=" & apici & "middle" & apici & " width=" & apici & "11" & apici & " height=" & apici & "12" & apici & "></td>" & vbCrLf
                ElseIf SgFlg3 = 2 Then
                    puts = puts & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & c_backcol & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "img/so_tss2.gif" & apici & " align=" & apici & "middle" & apici & " width=" & apici & "11" & apici & " height=" & apici & "12" & apici & "></td>" & vbCrLf
                End If

                If SgFlg2 = 0 Then
                    puts = puts & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & c_backcol & apici & "></td>" & vbCrLf
                ElseIf SgFlg2 = 1 Then
                    puts = puts & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & c_backcol & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "img/so_tss1.gif" & apici & " align=" & apici & "middle" & apici & " width=" & apici & "11" & apici & " height=" & apici & "12" & apici & "></td>" & vbCrLf
                ElseIf SgFlg2 = 2 Then
                    puts = puts & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & c_backcol & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "img/so_tss2.gif" & apici & " align=" & apici & "middle" & apici & " width=" & apici & "11" & apici & " height=" & apici & "12" & apici & "></td>" & vbCrLf
                End If

                ' The trend-system cell uses its own pair of images for flags 1 and 2.
                If SgFlg1 = 0 Then
                    puts = puts & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & c_backcol & apici & "></td>" & vbCrLf
                ElseIf SgFlg1 = 1 Then
                    puts = puts & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & c_backcol & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "img/so_tsa1.gif" & apici & " align=" & apici & "middle" & apici & " width=" & apici & "11" & apici & " height=" & apici & "12" & apici & "></td>" & vbCrLf
                ElseIf SgFlg1 = 2 Then
                    puts = puts & "    <td width=" & apici & "2%" & apici & " align=" & apici & "center" & apici & " bgcolor=" & apici & c_backcol & apici & "><img border=" & apici & "0" & apici & " src=" & apici & "img/so_tsv1.gif" & apici & " align=" & apici & "middle" & apici & " width=" & apici & "11" & apici & " height=" & apici & "12" & apici & "></td>" & vbCrLf
                End If

                puts = puts & "  </tr>" & vbCrLf

                ' The row background alternates between white and a light tint within each table.
                If c_backcol = "#FFFFFF" Then
                    c_backcol = "#C8FFFF"
                Else
                    c_backcol = "#FFFFFF"
                End If

                ' The last grid row closes the open table; earlier groups are closed when the next
                ' group starts.
                If I = DataGridView1.RowCount - 1 Then
                    puts = puts & "</table>" & vbCrLf
                End If

            Next
        End If

        ' Closing spacer paragraph, written even when the grid is empty.
        puts = puts & "<p style=" & apici & "margin-left: 4; margin-right: 4; margin-top: 0; margin-bottom: 8" & apici & " class=" & apici & "PaginaTestoGrandeBlu" & apici & ">&nbsp;" & vbCrLf

        ' The existing file is deleted first, so WriteAllText in append mode ends up writing a new
        ' file containing only this page.
        If My.Computer.FileSystem.FileExists(nfh) Then
            Kill(nfh)
        End If


        My.Computer.FileSystem.WriteAllText(nfh, puts, True)
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Docks this form into the main window through ImpostaMdiParent; any error is ignored.
    ''' </summary>
    Private Sub DockWindow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DockWindow.Click
        On Error Resume Next
        ImpostaMdiParent(Me, Momentum_X.frmMain)

    End Sub

    ''' <summary>
    ''' Passing Nothing as the parent undocks the form; any error is ignored.
    ''' </summary>
    Private Sub UnDockWindow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnDockWindow.Click
        On Error Resume Next
        ImpostaMdiParent(Me, Nothing)
    End Sub

End Class
