''' <summary>
''' Runs a market scan for one date. It loads each title's quote for the date chosen in t_dt1 from
''' the Titoli and Valori tables into a grid. Then, for each row, it queries that title's recent
''' history to fill the percent-change columns and the one technical indicator picked in combo1. A
''' list of filter expressions works in two stages: entries naming Titoli fields become SQL
''' conditions through ComponiQuery, while entries on the computed columns are checked row by row by
''' TestFiltro, and failing rows are hidden. LoadGrid runs the whole chain (query, ElabGrid, then
''' TestValori coloring) and is reached from form load, the refresh button and the timer. The v_
''' arrays are scratch buffers that ElabGrid resizes and refills per title, and the shared rntitolo
''' is borrowed during that loop and restored at its end.
''' </summary>
Public Class f_scan
    Dim DBComandoTmp As OleDb.OleDbCommand
    ''' <summary>
    ''' Adapter and data set behind the grid. LoadGrid replaces both on every refresh, and closing
    ''' the form drops the references.
    ''' </summary>
    Dim DBAdapterTmp As OleDb.OleDbDataAdapter
    Dim DBResultTmp As DataSet
    ''' <summary>
    ''' Per-title series filled by ElabGrid, used from slot 1 up to the number of history rows, with
    ''' slot 0 left at zero. Closes, lows, highs, volumes and the Differenza field come from the
    ''' query; v_ind, v_mm1, v_mm2 and v_mm3 hold indicator results and intermediate series.
    ''' </summary>
    Dim v_chiu() As Single
    Dim v_min() As Single
    Dim v_max() As Single
    Dim v_vol() As Single
    Dim v_ind() As Single
    Dim v_mm1() As Single
    Dim v_mm2() As Single
    Dim v_mm3() As Single
    Dim v_diff() As Single
    Dim sortdir, notorder As Integer
    ''' <summary>
    ''' rntitlocal keeps the shared rntitolo value while ElabGrid overwrites it for each row, so it
    ''' can be put back afterwards.
    ''' </summary>
    Dim rntitscan, rntitlocal As Long
    ''' <summary>
    ''' Set to -1 when check1 is ticked and 0 otherwise. LoadGrid and ElabGrid apply the filter list
    ''' only when it is nonzero.
    ''' </summary>
    Dim filtroon As Integer
    ''' <summary>
    ''' SQL tail rebuilt by ComponiQuery. Each condition in it starts with " AND ", so it can follow
    ''' the date condition directly.
    ''' </summary>
    Dim strqueryfilt As String

    ''' <summary>
    ''' Also called directly by timer1_Tick with Nothing arguments, so it must not rely on sender or
    ''' e.
    ''' </summary>
    Private Sub aggiorna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aggiorna.Click

        framet.Text = "Lista dei Titoli Selezionati:"
        LoadGrid()

    End Sub

    Private Sub aggiungi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aggiungi.Click

        Dim frmfiltris As New f_filtris

        ' scanlistpar is a shared value the f_filtris dialog fills in. Clearing it first means a
        ' dialog closed without a result adds nothing to the list.
        scanlistpar = ""

        frmfiltris.ShowDialog()

        If scanlistpar <> "" Then

            list1.Items.Add(scanlistpar)

        End If

    End Sub

    Private Sub carica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles carica.Click

        Dim caricacomp As New OpenFileDialog
        Dim textlist As String

        caricacomp.Title = "Carica la Lista dei Filtri correnti su di un Modello ..."
        caricacomp.InitialDirectory = path_db & "Modelli"

        caricacomp.AddExtension = True
        caricacomp.DefaultExt = "mfs"

        caricacomp.Multiselect = False
        caricacomp.Filter = "File Modello Filtri Scansione (*.mfs)|*.mfs"

        ' Loads a filter model file chosen by the user, by default from the Modelli folder under
        ' path_db.
        If caricacomp.ShowDialog(Me) = DialogResult.OK Then

            textlist = caricacomp.FileName
            Dim reader As System.IO.StreamReader

            ' Loading replaces the current filter list rather than merging with it.
            list1.Items.Clear()

            reader = My.Computer.FileSystem.OpenTextFileReader(textlist)

            Do While reader.EndOfStream = False
                Try
                    ' Each line of the file becomes one trimmed filter entry, in file order, which
                    ' matches the one-entry-per-line layout that salva_Click writes.
                    list1.Items.Add(Trim(reader.ReadLine))
                Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                    MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                End Try
            Loop

            reader.Close()

        End If

    End Sub

    ''' <summary>
    ''' Only records the state. The grid is not rebuilt until the next LoadGrid, from the refresh
    ''' button, the timer or form load.
    ''' </summary>
    Private Sub check1_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles check1.CheckStateChanged

        If check1.CheckState = CheckState.Checked Then

            filtroon = -1

        Else

            filtroon = 0

        End If

    End Sub

    ''' <summary>
    ''' Removes the selected filter after a Yes/No confirmation. list1_DoubleClick does exactly the
    ''' same on a double-click.
    ''' </summary>
    Private Sub elimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles elimina.Click

        If list1.Items.Count > 0 Then

            If list1.SelectedItems.Count > 0 Then

                If MsgBox("Rimuovere  " & list1.SelectedItem & "  dalla lista dei Filtri?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                    list1.Items.Remove(list1.SelectedItem)

                End If

            End If

        End If

    End Sub

    Private Sub f_scan_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Clears the shared ascan flag, which form load and the chart handlers set to 1.
        ascan = 0

        DBResultTmp = Nothing
        DBAdapterTmp = Nothing

    End Sub

    Private Sub f_scan_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        combo1.Items.Add("RSI")
        combo1.Items.Add("ROC")
        combo1.Items.Add("MACD")
        combo1.Items.Add("Pista Ciclica")
        combo1.Items.Add("Stocastico")
        combo1.Items.Add("OBV")
        combo1.Items.Add("Volatilità Storica")
        combo1.Items.Add("ADX")
        ' The order of these items matters. ElabGrid picks the indicator by SelectedIndex, from 0
        ' for RSI to 7 for ADX, and index 3 also widens the history it fetches.
        combo1.SelectedIndex = 0
        ' Default number of rows for the n-day change column. t_ngg_TextChanged puts 5 back
        ' whenever the text reads as zero.
        t_ngg.Text = "5"

        rntitscan = 0
        strqueryfilt = ""
        filtroon = 0

        check1.CheckState = CheckState.Unchecked

        ascan = 1
        sortdir = 2
        notorder = -1

        ' Starts on today's date. The grid query matches Valori.Data exactly, so a date with no
        ' stored quotes gives an empty grid.
        t_dt1.Value = Now.Date

        LoadGrid()

        notorder = 0

    End Sub

    ''' <summary>
    ''' Rebuilds the grid for the date in t_dt1. It queries every title's quote on that date, runs
    ''' ElabGrid to fill the computed columns and apply filters, then runs TestValori to color the
    ''' results.
    ''' </summary>
    Public Sub LoadGrid()

        Cursor.Current = Cursors.WaitCursor

        ' The grid stays unbound and hidden until the columns are configured and the computed
        ' values are written; it is shown again near the end.
        DataGridView1.DataSource = Nothing

        DataGridView1.Visible = False

        If filtroon <> 0 Then

            ' ComponiQuery has to run before the SQL is built, because it rebuilds strqueryfilt
            ' from the current contents of list1.
            ComponiQuery()

            ' The CDBL(0.0) fields are numeric placeholders that ElabGrid overwrites for each row.
            ' The date goes in as a #MM/dd/yyyy# literal, the form Jet/Access SQL reads, whatever
            ' the locale.
            cmdsql = "SELECT Titoli.Tipo, Titoli.Paniere, Titoli.Nome, Valori.Data, Valori.Chiusura, Valori.Differenza, CDBL(0.0) AS Diff5gg, Valori.Volume, CDBL(0.0) AS DiffVol, CDBL(0.0) AS Indic, Titoli.RN, Titoli.AttivazioneMM1 " & _
                     "FROM Titoli INNER JOIN Valori ON Titoli.RN = Valori.RNTitolo " & _
                     "WHERE (((Valori.Data)=#" & Format(t_dt1.Value, "MM/dd/yyyy") & "#))" & strqueryfilt & " ORDER BY Titoli.Tipo, Titoli.Paniere, Titoli.Nome"

        Else

            cmdsql = "SELECT Titoli.Tipo, Titoli.Paniere, Titoli.Nome, Valori.Data, Valori.Chiusura, Valori.Differenza, CDBL(0.0) AS Diff5gg, Valori.Volume, CDBL(0.0) AS DiffVol, CDBL(0.0) AS Indic, Titoli.RN, Titoli.AttivazioneMM1 " & _
                     "FROM Titoli INNER JOIN Valori ON Titoli.RN = Valori.RNTitolo " & _
                     "WHERE (((Valori.Data)=#" & Format(t_dt1.Value, "MM/dd/yyyy") & "#)) ORDER BY Titoli.Tipo, Titoli.Paniere, Titoli.Nome"

        End If

        DBAdapterTmp = New OleDb.OleDbDataAdapter(cmdsql, DBConnessione2)
        DBResultTmp = New DataSet

        ' Filling the table named "Valori" matters: ElabGrid clears this same table when no row
        ' passes the filters.
        DBAdapterTmp.Fill(DBResultTmp, "Valori")
        DataGridView1.DataSource = DBResultTmp.Tables("Valori")

        ' Grid column indices run one past the query's field order: column 5 holds Chiusura and
        ' column 11 holds Titoli.RN. The rest of the form addresses cells by these indices.
        DataGridView1.Columns(5).HeaderCell.Value = "Chiusura"
        DataGridView1.Columns(6).HeaderCell.Value = "Diff.%"
        ' The header shows the current t_ngg row count. For example, 5 gives "Diff.% 5gg."
        DataGridView1.Columns(7).HeaderCell.Value = "Diff.% " & Trim(t_ngg.Text) & "gg."
        DataGridView1.Columns(8).HeaderCell.Value = "Volume"
        DataGridView1.Columns(9).HeaderCell.Value = "Diff.% Vol."
        DataGridView1.Columns(10).HeaderCell.Value = "Indicatore"

        DataGridView1.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(10).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Display formats only; the stored values keep their full precision for TestFiltro, which
        ' compares the cell values.
        DataGridView1.Columns(5).DefaultCellStyle.Format = "0.000"
        DataGridView1.Columns(6).DefaultCellStyle.Format = "0.00"
        DataGridView1.Columns(7).DefaultCellStyle.Format = "0.00"
        DataGridView1.Columns(8).DefaultCellStyle.Format = "0"
        DataGridView1.Columns(9).DefaultCellStyle.Format = "0.00"
        DataGridView1.Columns(10).DefaultCellStyle.Format = "0.000"

        DataGridView1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DataGridView1.Columns(0).Width = 30
        DataGridView1.Columns(1).Width = 60
        DataGridView1.Columns(2).Width = 80
        DataGridView1.Columns(3).Width = 200
        DataGridView1.Columns(4).Width = 70
        DataGridView1.Columns(5).Width = 60
        DataGridView1.Columns(6).Width = 50
        DataGridView1.Columns(7).Width = 90
        DataGridView1.Columns(8).Width = 70
        DataGridView1.Columns(9).Width = 80
        DataGridView1.Columns(10).Width = 70
        DataGridView1.Columns(11).Width = 100
        DataGridView1.Columns(12).Width = 100

        ' RN and AttivazioneMM1 stay hidden, but column 11 still supplies the title key to
        ' ElabGrid and to the chart handlers.
        DataGridView1.Columns(11).Visible = False
        DataGridView1.Columns(12).Visible = False

        ' ElabGrid must run before TestValori, because the colors depend on the values ElabGrid
        ' writes into columns 6, 7, 9 and 10.
        ElabGrid()

        TestValori()

        DataGridView1.Visible = True

        If DataGridView1.RowCount > 0 Then

            l_titoli.Text = "Lista dei Titoli Selezionati (" & Trim(Str(DataGridView1.RowCount)) & "):"

        Else

            l_titoli.Text = "Lista dei Titoli Selezionati:"

        End If

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' For every grid row, loads that title's history up to the scan date and fills Diff.%, the
    ''' n-day Diff.%, Diff.% Vol. and the indicator chosen in combo1. When filtering is on, it then
    ''' hides the rows that fail TestFiltro.
    ''' </summary>
    Public Sub ElabGrid()

        Dim pricurr, pricprev, diffperc, diffvol As Single
        Dim row As DataRow
        Dim i, j, r, ngg As Integer
        Dim tmpalfa, tmpmedia As Single
        Dim datainizio, datafine As Object
        Dim volvalcurr, volvalprev As Single
        Dim somma1, somma2 As Single
        Dim paramtit As StructParamAT
        Dim RowNum As Long
        Dim mindataoper As Integer

        Dim cmd As System.Data.OleDb.OleDbCommand

        Cursor.Current = Cursors.WaitCursor

        ' rntitolo is shared outside this form and is overwritten for each row below, so its value
        ' is saved here and restored at the end.
        rntitlocal = rntitolo

        framet.Text = "Lista dei Titoli Selezionati:"

        If DataGridView1.RowCount > 0 Then

            For ngg = 0 To DataGridView1.RowCount - 1

                ' rntitolo is set from the row's RN before ReadParTitolo is called, so the
                ' indicator parameters read are those of this title.
                rntitolo = Val(DataGridView1.Item(11, ngg).Value)
                paramtit = ReadParTitolo(rntitolo)

                ' mindataoper becomes the largest lookback among the title's indicator parameters,
                ' never below 26 (also the fixed slow window of the MACD below).
                mindataoper = 26

                If paramtit.GGBaseRSI > mindataoper Then
                    mindataoper = paramtit.GGBaseRSI
                End If

                If paramtit.GGBaseROC > mindataoper Then
                    mindataoper = paramtit.GGBaseROC
                End If

                If paramtit.GGPistaC > mindataoper Then
                    mindataoper = paramtit.GGPistaC
                End If

                If paramtit.GGBaseStocastico > mindataoper Then
                    mindataoper = paramtit.GGBaseStocastico
                End If

                If paramtit.GGBaseVolatilita > mindataoper Then
                    mindataoper = paramtit.GGBaseVolatilita
                End If

                If paramtit.GGBaseADX > mindataoper Then
                    mindataoper = paramtit.GGBaseADX
                End If

                If combo1.SelectedIndex = 3 Then

                    ' Converts the lookback into weeks: mindataoper \ 5 weeks plus a margin of 30
                    ' weeks for Pista Ciclica. With mindataoper 26 that is 26 \ 5 + 30 = 35 weeks
                    ' before the scan date.
                    datainizio = DateAdd("ww", -(mindataoper \ 5) - 30, t_dt1.Value)

                Else

                    ' With mindataoper 26, this gives 5 + 2 = 7 weeks, 49 calendar days before the
                    ' scan date.
                    datainizio = DateAdd("ww", -(mindataoper \ 5) - 2, t_dt1.Value)

                End If

                datafine = t_dt1.Value

                ' History is sorted by ascending date, so the last array slot is the most recent
                ' row not after the scan date.
                cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.Volume, " & _
                         "Valori.Differenza, Valori.Minimo, Valori.Massimo, Valori.RNTitolo " & _
                         "FROM Valori "
                cmdsql = cmdsql & "WHERE Valori.Data>=#" & Format(datainizio, "MM/dd/yyyy") & "# " & _
                         "AND Valori.Data<=#" & Format(datafine, "MM/dd/yyyy") & "# " & _
                         "AND Valori.RNTitolo=" & Trim(Str(rntitolo)) & " " & _
                         "ORDER BY Valori.Data "

                cmd = New System.Data.OleDb.OleDbCommand

                With cmd
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                End With

                Dim ad As New System.Data.OleDb.OleDbDataAdapter
                ad.SelectCommand = cmd

                Dim ds As New DataSet

                ad.Fill(ds)

                ' A title with no history rows keeps the placeholder zeros in all its computed
                ' cells.
                If ds.Tables(0).Rows.Count <> 0 Then

                    RowNum = ds.Tables(0).Rows.Count

                    ' ReDim without Preserve gives freshly zeroed arrays of RowNum + 1 slots for
                    ' every title, so no values carry over from the previous row of the grid.
                    ReDim v_chiu(CInt(RowNum))
                    ReDim v_min(CInt(RowNum))
                    ReDim v_max(CInt(RowNum))
                    ReDim v_vol(CInt(RowNum))
                    ReDim v_ind(CInt(RowNum))
                    ReDim v_mm1(CInt(RowNum))
                    ReDim v_mm2(CInt(RowNum))
                    ReDim v_mm3(CInt(RowNum))
                    ReDim v_diff(CInt(RowNum))

                    ' Rows are stored in date order in slots 1 to RowNum.
                    i = 1
                    For Each row In ds.Tables(0).Rows

                        v_chiu(i) = row(1)
                        v_vol(i) = row(2)
                        v_diff(i) = row(3)
                        v_min(i) = row(4)
                        v_max(i) = row(5)

                        i = i + 1

                    Next

                    ' The last slot is the most recent day, the base for every change and
                    ' indicator value written to the grid.
                    pricurr = v_chiu(RowNum)
                    volvalcurr = v_vol(RowNum)

                    If RowNum > 1 Then
                        pricprev = v_chiu(RowNum - 1)
                        volvalprev = v_vol(RowNum - 1)
                    Else
                        pricprev = 0
                        volvalprev = 0
                    End If

                    ' Percent change against the previous row. A close of 10.50 after 10.00 gives
                    ' (10.5 / 10 - 1) * 100 = 5. A single row or a zero close gives 0.
                    If pricprev <> 0 And pricurr <> 0 Then
                        diffperc = ((pricurr / pricprev) - 1) * 100
                    Else
                        diffperc = 0
                    End If

                    DataGridView1.Item(6, ngg).Value = diffperc

                    ' Same rule for volume: 1,200 after 1,000 gives 20.
                    If volvalprev <> 0 And volvalcurr <> 0 Then
                        diffvol = ((volvalcurr / volvalprev) - 1) * 100
                    Else
                        diffvol = 0
                    End If

                    DataGridView1.Item(9, ngg).Value = diffvol

                    ' The n-day change counts table rows, not calendar days. With t_ngg at 5 and
                    ' 20 rows, it compares slot 20 with slot 15. Fewer than 6 rows gives 0.
                    If RowNum > Val(t_ngg.Text) Then
                        pricprev = v_chiu(RowNum - Val(t_ngg.Text))
                    Else
                        pricprev = 0
                    End If

                    If pricprev <> 0 And pricurr <> 0 Then
                        diffperc = ((pricurr / pricprev) - 1) * 100
                    Else
                        diffperc = 0
                    End If

                    DataGridView1.Item(7, ngg).Value = diffperc

                    ' Calcolo del valore dell'indicatore

                    ' RSI *****************************************************************************************************

                    If combo1.SelectedIndex = 0 Then

                        ' RSI for each row after the first GGBaseRSI: close-to-close gains over
                        ' the last GGBaseRSI moves are summed in somma1 and losses in somma2.
                        ' Gains of 6 and losses of 2 give 100 - 100 / (1 + 3) = 75. Only gains
                        ' gives 100, only losses gives 0, no movement gives 50, and earlier rows
                        ' get 0.
                        For j = 1 To RowNum

                            If j > paramtit.GGBaseRSI Then

                                somma1 = 0
                                somma2 = 0

                                For r = 1 To paramtit.GGBaseRSI

                                    If v_chiu(j - paramtit.GGBaseRSI + r) - v_chiu(j - paramtit.GGBaseRSI + r - 1) > 0 Then

                                        somma1 = somma1 + v_chiu(j - paramtit.GGBaseRSI + r) - v_chiu(j - paramtit.GGBaseRSI + r - 1)

                                    ElseIf v_chiu(j - paramtit.GGBaseRSI + r) - v_chiu(j - paramtit.GGBaseRSI + r - 1) < 0 Then

                                        somma2 = somma2 + Math.Abs(v_chiu(j - paramtit.GGBaseRSI + r) - v_chiu(j - paramtit.GGBaseRSI + r - 1))

                                    End If

                                Next r

                                If somma1 <> 0 And somma2 = 0 Then
                                    v_ind(j) = 100
                                ElseIf somma1 = 0 And somma2 <> 0 Then
                                    v_ind(j) = 0
                                ElseIf somma1 <> 0 And somma2 <> 0 Then
                                    v_ind(j) = 100 - 100 / (1 + somma1 / somma2)
                                ElseIf somma1 = 0 And somma2 = 0 Then
                                    v_ind(j) = 50
                                End If
                            Else

                                v_ind(j) = 0

                            End If

                        Next

                        ' Each indicator branch writes only its last element, the scan date's
                        ' value, to column 10.
                        DataGridView1.Item(10, ngg).Value = v_ind(RowNum)

                        ' ROC **********************************************************************************************************

                    ElseIf combo1.SelectedIndex = 1 Then

                        ' Rate of change over GGBaseROC rows. With a length of 10, a close of 110
                        ' against 100 ten rows earlier gives 100 * (110 - 100) / 100 = 10. Earlier
                        ' rows get 0.
                        For j = 1 To RowNum

                            If j > paramtit.GGBaseROC Then

                                v_ind(j) = 100 * (v_chiu(j) - v_chiu(j - paramtit.GGBaseROC)) / v_chiu(j - paramtit.GGBaseROC)

                            Else

                                v_ind(j) = 0

                            End If

                        Next

                        DataGridView1.Item(10, ngg).Value = v_ind(RowNum)

                        ' MACD *********************************************************************************************************

                    ElseIf combo1.SelectedIndex = 2 Then

                        ' Slow average: the plain mean of the first 26 closes at row 26, then an
                        ' exponential average with alpha 2/27 (about 0.074). Rows before 26 hold
                        ' the first close.
                        For j = 1 To RowNum

                            If j > 25 Then

                                If j = 26 Then

                                    tmpmedia = 0

                                    For i = 1 To 26

                                        tmpmedia = tmpmedia + v_chiu(i)

                                    Next

                                    tmpmedia = tmpmedia / 26

                                    v_mm1(j) = tmpmedia

                                Else

                                    tmpalfa = 2 / 27

                                    v_mm1(j) = tmpalfa * v_chiu(j) + (1 - tmpalfa) * v_mm1(j - 1)

                                End If

                            Else
                                v_mm1(j) = v_chiu(1)

                            End If

                        Next

                        ' Fast average, built the same way over 12 rows with alpha 2/13 (about
                        ' 0.154).
                        For j = 1 To RowNum

                            If j > 11 Then

                                If j = 12 Then

                                    tmpmedia = 0

                                    For i = 1 To 12

                                        tmpmedia = tmpmedia + v_chiu(i)

                                    Next

                                    tmpmedia = tmpmedia / 12

                                    v_mm2(j) = tmpmedia

                                Else

                                    tmpalfa = 2 / 13

                                    v_mm2(j) = tmpalfa * v_chiu(j) + (1 - tmpalfa) * v_mm2(j - 1)

                                End If

                            Else
                                v_mm2(j) = v_chiu(1)

                            End If

                        Next

                        ' The indicator is fast minus slow. With fewer than 12 rows both sides
                        ' still equal the first close, so the value is 0.
                        For j = 1 To RowNum

                            v_ind(j) = v_mm2(j) - v_mm1(j)

                        Next

                        DataGridView1.Item(10, ngg).Value = v_ind(RowNum)

                        ' Pista Ciclica *****************************************************************************************************

                    ElseIf combo1.SelectedIndex = 3 Then

                        ' Builds an exponential average of the closes in v_ind with alpha
                        ' 2/(GGPistaC + 1). Rows up to GGPistaC hold the first close, which is
                        ' where the recurrence starts.
                        For j = 1 To RowNum

                            If j > paramtit.GGPistaC Then

                                If j = paramtit.GGPistaC Then

                                    tmpmedia = 0

                                    For i = 1 To paramtit.GGPistaC

                                        tmpmedia = tmpmedia + v_chiu(j - paramtit.GGPistaC + i - 1)

                                    Next

                                    tmpmedia = tmpmedia / paramtit.GGPistaC

                                    v_ind(j) = tmpmedia

                                Else

                                    tmpmedia = v_ind(j - 1)

                                    ' With GGPistaC at 9, alpha is 0.2, so a close of 100 on a
                                    ' previous average of 90 gives 20 + 72 = 92.
                                    tmpmedia = v_chiu(j) * 2 / (paramtit.GGPistaC + 1) + tmpmedia * (1 - 2 / (paramtit.GGPistaC + 1))

                                    v_ind(j) = tmpmedia

                                End If

                            Else

                                v_ind(j) = v_chiu(1)

                            End If

                        Next

                        ' Turns the average into the close's percent distance above it: close 100
                        ' with average 95 gives 5. Rows up to GGPistaC get 0.
                        For j = 1 To RowNum

                            If j > paramtit.GGPistaC Then

                                v_ind(j) = 100 * (v_chiu(j) - v_ind(j)) / v_chiu(j)

                            Else

                                v_ind(j) = 0

                            End If

                        Next

                        DataGridView1.Item(10, ngg).Value = v_ind(RowNum)

                        ' Oscillatore Stocastico *********************************************************************************

                    ElseIf combo1.SelectedIndex = 4 Then

                        ' %K uses the highest and lowest close of the last GGBaseStocastico rows
                        ' (closes, not the stored highs and lows). A high of 12, low of 8 and
                        ' close of 11 give 100 * 3 / 4 = 75. A flat window repeats the previous
                        ' %K, and earlier rows get 50.
                        For j = 1 To RowNum

                            If j > paramtit.GGBaseStocastico Then

                                somma1 = 0
                                ' The starting values 0 and 10000000 are the bounds a close must
                                ' beat to become the window's maximum or minimum.
                                somma2 = 10000000

                                For r = 1 To paramtit.GGBaseStocastico

                                    If v_chiu(j - paramtit.GGBaseStocastico + r - 1 + 1) > somma1 Then
                                        somma1 = v_chiu(j - paramtit.GGBaseStocastico + r - 1 + 1)
                                    End If

                                    If v_chiu(j - paramtit.GGBaseStocastico + r - 1 + 1) < somma2 Then
                                        somma2 = v_chiu(j - paramtit.GGBaseStocastico + r - 1 + 1)
                                    End If

                                Next r

                                If somma1 - somma2 <> 0 Then
                                    v_mm1(j) = 100 * (v_chiu(j) - somma2) / (somma1 - somma2)
                                Else
                                    v_mm1(j) = v_mm1(j - 1)
                                End If

                            Else
                                v_mm1(j) = 50

                            End If

                        Next

                        ' Smoothed line: the mean of the first three %K values at row 3, then
                        ' alpha 1/2. Each value is half the new %K plus half the previous one, so
                        ' 80 on a previous 60 gives 70.
                        For j = 1 To RowNum

                            If j > 2 Then

                                If j = 3 Then

                                    tmpmedia = 0

                                    For i = 1 To 3

                                        tmpmedia = tmpmedia + v_mm1(i)

                                    Next

                                    tmpmedia = tmpmedia / 3

                                    v_ind(j) = tmpmedia

                                Else

                                    tmpalfa = 1 / 2

                                    v_ind(j) = tmpalfa * v_mm1(j) + (1 - tmpalfa) * v_ind(j - 1)

                                End If

                            Else

                                v_ind(j) = v_mm1(1)

                            End If

                        Next

                        DataGridView1.Item(10, ngg).Value = v_ind(RowNum)

                        '   OBV ************************************************************************************************************

                    ElseIf combo1.SelectedIndex = 5 Then

                        ' Running sum in which each row adds its volume in millions, signed by the
                        ' direction of the close; an unchanged close adds nothing. A rise on
                        ' 2,500,000 shares adds 2.5.
                        For j = 1 To RowNum

                            If j > 1 Then

                                If Math.Abs(v_chiu(j) - v_chiu(j - 1)) <> 0 Then

                                    v_ind(j) = v_ind(j - 1) + ((v_chiu(j) - v_chiu(j - 1)) / Math.Abs(v_chiu(j) - v_chiu(j - 1))) * (v_vol(j) / 1000000)

                                Else

                                    v_ind(j) = v_ind(j - 1)

                                End If

                            Else

                                v_ind(j) = 0

                            End If

                        Next

                        DataGridView1.Item(10, ngg).Value = v_ind(RowNum)

                        ' Volatilità Storica ********************************************************************************************

                    ElseIf combo1.SelectedIndex = 6 Then

                        ' v_mm1 holds the mean of the Differenza field over the GGBaseVolatilita
                        ' rows ending at row j. Rows before the first full window hold the first
                        ' Differenza value.
                        For j = 1 To RowNum

                            If j > paramtit.GGBaseVolatilita - 1 Then

                                somma1 = 0

                                For r = j - paramtit.GGBaseVolatilita + 1 To j

                                    somma1 = somma1 + v_diff(r)

                                Next

                                somma1 = somma1 / paramtit.GGBaseVolatilita

                                v_mm1(j) = somma1

                            Else

                                v_mm1(j) = v_diff(1)

                            End If

                        Next

                        ' The indicator is the deviation of Differenza around that mean, dividing
                        ' by the window length, times sqrt(252) (about 15.87): a deviation of 1.2
                        ' gives about 19.05. Rows before the window keep their mean.
                        For j = 1 To RowNum

                            If j > paramtit.GGBaseVolatilita - 1 Then

                                somma1 = 0

                                For r = j - paramtit.GGBaseVolatilita + 1 To j

                                    somma1 = somma1 + (v_diff(r) - v_mm1(j)) ^ 2

                                Next

                                somma1 = somma1 / (paramtit.GGBaseVolatilita - 0)

                                v_ind(j) = Math.Sqrt(somma1) * Math.Sqrt(252)

                            Else

                                v_ind(j) = v_mm1(j)

                            End If

                        Next

                        DataGridView1.Item(10, ngg).Value = v_ind(RowNum)

                        ' ADX ******************************************************************************************

                    ElseIf combo1.SelectedIndex = 7 Then

                        ' From the second row on, the directional move is the change in the high,
                        ' unless the change in the low is larger in size. A positive move goes to
                        ' v_mm1 and a non-positive one, as a magnitude, to v_mm2. A high up 1 with
                        ' a low down 2 gives -2, so v_mm2 = 2 and v_mm1 = 0.
                        For j = 1 To RowNum

                            If j <> 1 Then

                                somma1 = v_max(j) - v_max(j - 1)

                                If Math.Abs(v_min(j) - v_min(j - 1)) > Math.Abs(somma1) Then
                                    somma1 = v_min(j) - v_min(j - 1)
                                End If

                                If somma1 > 0 Then

                                    v_mm1(j) = Math.Abs(somma1)
                                    v_mm2(j) = 0

                                Else

                                    v_mm2(j) = Math.Abs(somma1)
                                    v_mm1(j) = 0

                                End If

                                ' True range is the largest of high minus low and the distances of
                                ' the high and the low from the previous close.
                                v_mm3(j) = Math.Abs(v_max(j) - v_min(j))

                                If Math.Abs(v_max(j) - v_chiu(j - 1)) > v_mm3(j) Then
                                    v_mm3(j) = Math.Abs(v_max(j) - v_chiu(j - 1))
                                End If

                                If Math.Abs(v_min(j) - v_chiu(j - 1)) > v_mm3(j) Then
                                    v_mm3(j) = Math.Abs(v_min(j) - v_chiu(j - 1))
                                End If

                            Else

                                v_mm1(j) = 0
                                v_mm2(j) = 0
                                v_mm3(j) = 0

                            End If

                        Next

                        ' Expresses both moves as percentages of the true range. A zero range, as
                        ' on row 1, gives 0 for both.
                        For j = 1 To RowNum

                            If v_mm3(j) <> 0 Then

                                tmpalfa = v_mm1(j) / v_mm3(j) * 100

                                v_mm1(j) = tmpalfa

                                tmpmedia = v_mm2(j) / v_mm3(j) * 100

                                v_mm2(j) = tmpmedia

                            Else

                                v_mm1(j) = 0
                                v_mm2(j) = 0

                            End If

                        Next

                        ' Smooths v_mm1 in place: the mean of the first GGBaseADX values at that
                        ' row, then alpha 2/(GGBaseADX + 1), which is 2/15 for 14. Earlier rows
                        ' copy v_mm1(1), which is 0 because row 1 has no move.
                        For j = 1 To RowNum

                            If j > paramtit.GGBaseADX - 1 Then

                                If j = paramtit.GGBaseADX Then

                                    tmpmedia = 0

                                    For i = 1 To paramtit.GGBaseADX

                                        tmpmedia = tmpmedia + v_mm1(i)

                                    Next

                                    tmpmedia = tmpmedia / paramtit.GGBaseADX

                                    v_mm1(j) = tmpmedia

                                Else

                                    tmpalfa = 2 / (paramtit.GGBaseADX + 1)

                                    v_mm1(j) = tmpalfa * v_mm1(j) + (1 - tmpalfa) * v_mm1(j - 1)

                                End If

                            Else

                                v_mm1(j) = v_mm1(1)

                            End If

                        Next

                        ' Same smoothing for the down-move line in v_mm2.
                        For j = 1 To RowNum

                            If j > paramtit.GGBaseADX - 1 Then

                                If j = paramtit.GGBaseADX Then

                                    tmpmedia = 0

                                    For i = 1 To paramtit.GGBaseADX

                                        tmpmedia = tmpmedia + v_mm2(i)

                                    Next

                                    tmpmedia = tmpmedia / paramtit.GGBaseADX

                                    v_mm2(j) = tmpmedia

                                Else

                                    tmpalfa = 2 / (paramtit.GGBaseADX + 1)

                                    v_mm2(j) = tmpalfa * v_mm2(j) + (1 - tmpalfa) * v_mm2(j - 1)

                                End If

                            Else

                                v_mm2(j) = v_mm2(1)

                            End If

                        Next

                        ' DX is the gap between the two smoothed lines over their sum, in percent:
                        ' 30 and 10 give 20 / 40 * 100 = 50. Rows before the window, or with both
                        ' lines at zero, copy v_ind(1).
                        For j = 1 To RowNum

                            somma1 = v_mm1(j)
                            somma2 = v_mm2(j)

                            If j > paramtit.GGBaseADX - 1 And somma1 + somma2 <> 0 Then

                                v_ind(j) = Math.Abs(somma1 - somma2) / (somma1 + somma2) * 100

                            Else

                                v_ind(j) = v_ind(1)

                            End If

                        Next

                        ' ADX is DX smoothed the same way as the two directional lines: a plain
                        ' mean at row GGBaseADX, then exponential.
                        For j = 1 To RowNum

                            If j > paramtit.GGBaseADX - 1 Then

                                If j = paramtit.GGBaseADX Then

                                    tmpmedia = 0

                                    For i = 1 To paramtit.GGBaseADX

                                        tmpmedia = tmpmedia + v_ind(i)

                                    Next

                                    tmpmedia = tmpmedia / paramtit.GGBaseADX

                                    v_ind(j) = tmpmedia

                                Else

                                    tmpalfa = 2 / (paramtit.GGBaseADX + 1)

                                    v_ind(j) = tmpalfa * v_ind(j) + (1 - tmpalfa) * v_ind(j - 1)

                                End If

                            Else

                                v_ind(j) = v_ind(1)

                            End If

                        Next

                        DataGridView1.Item(10, ngg).Value = v_ind(RowNum)

                        ' *********************************************************************************************************

                    End If

                End If

                ' The per-title command, adapter and data set are dropped before the next row
                ' builds new ones.
                ds = Nothing
                ad = Nothing
                cmd = Nothing

            Next ngg

            If filtroon <> 0 Then

                ' Each row is tagged 0 when TestFiltro passes it and 1 when it fails. The loop
                ' below reads these tags to hide rows.
                For r = 0 To DataGridView1.RowCount - 1

                    If TestFiltro(r) <> 0 Then

                        DataGridView1.Rows(r).Tag = 0

                    Else

                        DataGridView1.Rows(r).Tag = 1

                    End If

                Next r

                DataGridView1.ClearSelection()
                ' The current row moves to the first title that passes (none: the list is emptied)
                r = 0
                ' The scan stops on the last row even if that row fails, so the test on the next
                ' line can tell the case where every row fails.
                Do While r < DataGridView1.RowCount - 1 AndAlso DataGridView1.Rows(r).Tag = 1 : r = r + 1 : Loop
                If DataGridView1.RowCount > 0 AndAlso DataGridView1.Rows(r).Tag = 1 Then DBResultTmp.Tables("Valori").Clear()

                i = 0

                ' The grid will not hide the row that holds the current cell. When a failing row
                ' is current, the current cell first moves to row r, the first passing row found
                ' above, and then the row is hidden.
                Do While i <= DataGridView1.RowCount - 1

                    If DataGridView1.Rows(i).Tag = 1 Then

                        If i = DataGridView1.CurrentRow.Index Then

                            DataGridView1.ClearSelection()
                            DataGridView1.CurrentCell = DataGridView1.Item(0, r)
                            DataGridView1.Rows(i).Visible = False

                        Else

                            DataGridView1.Rows(i).Visible = False

                        End If

                        i = i + 1

                    Else

                        i = i + 1

                    End If

                Loop

                DataGridView1.Refresh()

            End If

        End If

        ' Puts back the shared rntitolo value that was saved before the loop.
        rntitolo = rntitlocal

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Same removal with confirmation as elimina_Click, triggered by a double-click.
    ''' </summary>
    Private Sub list1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles list1.DoubleClick

        If list1.Items.Count > 0 Then

            If list1.SelectedItems.Count > 0 Then

                If MsgBox("Rimuovere  " & list1.SelectedItem & "  dalla lista dei Filtri?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                    list1.Items.Remove(list1.SelectedItem)

                End If

            End If

        End If

    End Sub

    Private Sub refreshlab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles refreshlab.Click

        Dim valore As String

        ' The prompt defaults to the previous nsecscan, or to 45 when it is still 0.
        valore = Trim(Str(nsecscan))

        If nsecscan = 0 Then
            valore = "45"
        End If

        valore = InputBox("Digitare un numero di secondi compreso tra 5 e 60:", "Temporizzazione Aggiornamento Ciclico ...", valore)

        ' One re-prompt on an out-of-range value; after that, the clamp below forces the result
        ' into 5 to 60. So 90 entered twice becomes 60, and text, which Val reads as 0, becomes 5.
        If Val(valore) < 5 Or Val(valore) > 60 Then

            valore = InputBox("Inserimento non corretto !!!  Digitare un numero di secondi compreso tra 5 e 60:", "Temporizzazione Aggiornamento Ciclico ...", valore)

        End If

        nsecscan = Val(valore)

        If nsecscan < 5 Then
            nsecscan = 5
        End If

        If nsecscan > 60 Then
            nsecscan = 60
        End If

        ' Timer interval is in milliseconds, so 45 seconds gives 45000. Each tick reruns
        ' aggiorna_Click and with it the whole LoadGrid.
        timer1.Interval = nsecscan * 1000

        ' The start and stop buttons swap visibility, so only one of them is offered at a time.
        refreshlab.Visible = False
        stopagg.Visible = True

        timer1.Enabled = True

    End Sub

    Private Sub salva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salva.Click

        Dim caricacomp As New SaveFileDialog
        Dim textlist, textfilt As String
        Dim i As Integer

        caricacomp.Title = "Salva la Lista dei Filtri correnti su di un Modello ..."
        caricacomp.InitialDirectory = path_db & "Modelli"

        caricacomp.AddExtension = True
        caricacomp.DefaultExt = "mfs"

        caricacomp.OverwritePrompt = True

        caricacomp.Filter = "File Modello Filtri Scansione (*.mfs)|*.mfs"

        If caricacomp.ShowDialog(Me) = DialogResult.OK Then

            textlist = caricacomp.FileName

            If My.Computer.FileSystem.FileExists(textlist) Then

                ' The existing file is deleted first because WriteAllText below appends; without
                ' this, the new list would be added after the old contents.
                Kill(textlist)

            End If

            textfilt = ""

            ' One trimmed entry per line, each ended by CRLF, which is the layout carica_Click
            ' reads back line by line.
            For i = 0 To list1.Items.Count - 1

                textfilt = textfilt & Trim(list1.Items.Item(i).ToString) & vbCrLf

            Next

            My.Computer.FileSystem.WriteAllText(textlist, textfilt, True)

        End If

    End Sub

    Private Sub stopagg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stopagg.Click

        refreshlab.Visible = True
        stopagg.Visible = False

        timer1.Enabled = False

    End Sub

    Private Sub svuota_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles svuota.Click

        list1.Items.Clear()

    End Sub

    ''' <summary>
    ''' Turns every list entry that contains "Titoli." into an SQL condition for LoadGrid. Entries
    ''' without it are left to TestFiltro.
    ''' </summary>
    Public Sub ComponiQuery()

        Dim indexand, indexand2, indexand3 As Integer

        strqueryfilt = ""

        For indexand = 0 To list1.Items.Count - 1

            ' Selecting each item is how list1.Text is made to return that item's text. As a side
            ' effect, the selection ends on the last entry.
            list1.SelectedIndex = indexand

            indexand2 = InStr(1, list1.Text, "Titoli.", CompareMethod.Binary)

            indexand3 = InStr(indexand2 + 1, list1.Text, "Titoli.", CompareMethod.Binary)


            ' A second "Titoli." marks a compound condition, which is wrapped in parentheses so an
            ' OR inside stays grouped against the ANDs around it. "Titoli.Tipo=1 OR Titoli.Tipo=2"
            ' becomes " AND (Titoli.Tipo=1 OR Titoli.Tipo=2)".
            If indexand2 > 0 And indexand3 = 0 Then

                strqueryfilt = strqueryfilt & " AND " & list1.Text

            ElseIf indexand2 > 0 And indexand3 > 0 Then

                strqueryfilt = strqueryfilt & " AND (" & list1.Text & ")"

            End If

        Next

    End Sub

    Private Sub timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer1.Tick

        aggiorna_Click(Nothing, Nothing)

    End Sub

    Public Function TestFiltro(ByVal i As Integer) As Integer

        ' Metodo che testa se il titolo corrispondente alla riga in oggetto supera i filtri impostati

        Dim da As Integer
        Dim indexand As Integer
        Dim strandtrim As Object, operando, valore As String
        Dim esito As Integer

        ' Returns -1 when the row passes every condition on the computed columns, and 0 at the
        ' first condition it fails. Entries that contain none of the keywords leave the result
        ' unchanged, so a list with only SQL entries passes every row.
        esito = -1

        For indexand = 0 To list1.Items.Count - 1

            ' As in ComponiQuery, selecting each item is what makes list1.Text return it, so this
            ' call also moves the list's selection.
            list1.SelectedIndex = indexand

            ' Keywords are tried in this order, and the first one found decides both the grid
            ' column and the character where the operator and number start. Valore uses column 5
            ' from character 14, Differenza% column 6 from 19, Diff%5gg column 7 from 16, Volume
            ' column 8 from 14, Diff%Vol column 9 from 16 and Indicatore column 10 from 18.
            da = InStr(1, list1.Text, "Valore", CompareMethod.Binary)

            If da > 0 Then

                strandtrim = Me.DataGridView1.Item(5, i).Value

                ' ExtractOper keeps the comparison characters and ExtractValor keeps the rest, so
                ' a tail such as ">=2.5" splits into ">=" and "2.5". Val then reads the number on
                ' both sides.
                operando = ExtractOper(Mid(list1.Text, 14, Len(list1.Text)))
                valore = ExtractValor(Mid(list1.Text, 14, Len(list1.Text)))

                ' Only the five operators >, >=, <, <= and = are handled. Any other combination,
                ' such as "<>", matches no branch and leaves the result unchanged.
                If operando = ">" Then

                    If Val(strandtrim) > Val(valore) Then
                        esito = -1
                    Else
                        esito = 0
                        Exit For
                    End If

                ElseIf operando = ">=" Then

                    If Val(strandtrim) >= Val(valore) Then
                        esito = -1
                    Else
                        esito = 0
                        Exit For
                    End If

                ElseIf operando = "<" Then

                    If Val(strandtrim) < Val(valore) Then
                        esito = -1
                    Else
                        esito = 0
                        Exit For
                    End If

                ElseIf operando = "<=" Then

                    If Val(strandtrim) <= Val(valore) Then
                        esito = -1
                    Else
                        esito = 0
                        Exit For
                    End If

                ElseIf operando = "=" Then

                    If Val(strandtrim) = Val(valore) Then
                        esito = -1
                    Else
                        esito = 0
                        Exit For
                    End If

                End If

            Else

                da = InStr(1, list1.Text, "Differenza%", CompareMethod.Binary)

                If da > 0 Then

                    ' Differenza% entries compare against column 6, the change from the previous
                    ' row that ElabGrid computed.
                    strandtrim = Me.DataGridView1.Item(6, i).Value

                    operando = ExtractOper(Mid(list1.Text, 19, Len(list1.Text)))
                    valore = ExtractValor(Mid(list1.Text, 19, Len(list1.Text)))

                    If operando = ">" Then

                        If Val(strandtrim) > Val(valore) Then
                            esito = -1
                        Else
                            esito = 0
                            Exit For
                        End If

                    ElseIf operando = ">=" Then

                        If Val(strandtrim) >= Val(valore) Then
                            esito = -1
                        Else
                            esito = 0
                            Exit For
                        End If

                    ElseIf operando = "<" Then

                        If Val(strandtrim) < Val(valore) Then
                            esito = -1
                        Else
                            esito = 0
                            Exit For
                        End If

                    ElseIf operando = "<=" Then

                        If Val(strandtrim) <= Val(valore) Then
                            esito = -1
                        Else
                            esito = 0
                            Exit For
                        End If

                    ElseIf operando = "=" Then

                        If Val(strandtrim) = Val(valore) Then
                            esito = -1
                        Else
                            esito = 0
                            Exit For
                        End If

                    End If


                Else

                    da = InStr(1, list1.Text, "Diff%5gg", CompareMethod.Binary)

                    If da > 0 Then

                        ' The keyword "Diff%5gg" is matched literally whatever t_ngg holds; column
                        ' 7 carries the change over t_ngg rows.
                        strandtrim = Me.DataGridView1.Item(7, i).Value

                        operando = ExtractOper(Mid(list1.Text, 16, Len(list1.Text)))
                        valore = ExtractValor(Mid(list1.Text, 16, Len(list1.Text)))

                        If operando = ">" Then

                            If Val(strandtrim) > Val(valore) Then
                                esito = -1
                            Else
                                esito = 0
                                Exit For
                            End If

                        ElseIf operando = ">=" Then

                            If Val(strandtrim) >= Val(valore) Then
                                esito = -1
                            Else
                                esito = 0
                                Exit For
                            End If

                        ElseIf operando = "<" Then

                            If Val(strandtrim) < Val(valore) Then
                                esito = -1
                            Else
                                esito = 0
                                Exit For
                            End If

                        ElseIf operando = "<=" Then

                            If Val(strandtrim) <= Val(valore) Then
                                esito = -1
                            Else
                                esito = 0
                                Exit For
                            End If

                        ElseIf operando = "=" Then

                            If Val(strandtrim) = Val(valore) Then
                                esito = -1
                            Else
                                esito = 0
                                Exit For
                            End If

                        End If

                    Else

                        da = InStr(1, list1.Text, "Volume", CompareMethod.Binary)

                        If da > 0 Then

                            ' Volume entries compare the raw volume from the query in column 8.
                            strandtrim = Me.DataGridView1.Item(8, i).Value

                            operando = ExtractOper(Mid(list1.Text, 14, Len(list1.Text)))
                            valore = ExtractValor(Mid(list1.Text, 14, Len(list1.Text)))

                            If operando = ">" Then

                                If Val(strandtrim) > Val(valore) Then
                                    esito = -1
                                Else
                                    esito = 0
                                    Exit For
                                End If

                            ElseIf operando = ">=" Then

                                If Val(strandtrim) >= Val(valore) Then
                                    esito = -1
                                Else
                                    esito = 0
                                    Exit For
                                End If

                            ElseIf operando = "<" Then

                                If Val(strandtrim) < Val(valore) Then
                                    esito = -1
                                Else
                                    esito = 0
                                    Exit For
                                End If

                            ElseIf operando = "<=" Then

                                If Val(strandtrim) <= Val(valore) Then
                                    esito = -1
                                Else
                                    esito = 0
                                    Exit For
                                End If

                            ElseIf operando = "=" Then

                                If Val(strandtrim) = Val(valore) Then
                                    esito = -1
                                Else
                                    esito = 0
                                    Exit For
                                End If

                            End If

                        Else

                            da = InStr(1, list1.Text, "Diff%Vol", CompareMethod.Binary)

                            If da > 0 Then

                                ' Diff%Vol entries compare the volume change from the previous row
                                ' in column 9.
                                strandtrim = Me.DataGridView1.Item(9, i).Value

                                operando = ExtractOper(Mid(list1.Text, 16, Len(list1.Text)))
                                valore = ExtractValor(Mid(list1.Text, 16, Len(list1.Text)))

                                If operando = ">" Then

                                    If Val(strandtrim) > Val(valore) Then
                                        esito = -1
                                    Else
                                        esito = 0
                                        Exit For
                                    End If

                                ElseIf operando = ">=" Then

                                    If Val(strandtrim) >= Val(valore) Then
                                        esito = -1
                                    Else
                                        esito = 0
                                        Exit For
                                    End If

                                ElseIf operando = "<" Then

                                    If Val(strandtrim) < Val(valore) Then
                                        esito = -1
                                    Else
                                        esito = 0
                                        Exit For
                                    End If

                                ElseIf operando = "<=" Then

                                    If Val(strandtrim) <= Val(valore) Then
                                        esito = -1
                                    Else
                                        esito = 0
                                        Exit For
                                    End If

                                ElseIf operando = "=" Then

                                    If Val(strandtrim) = Val(valore) Then
                                        esito = -1
                                    Else
                                        esito = 0
                                        Exit For
                                    End If

                                End If

                            Else

                                da = InStr(1, list1.Text, "Indicatore", CompareMethod.Binary)

                                If da > 0 Then

                                    ' Indicatore entries compare the value of whichever indicator
                                    ' combo1 selected when the grid was computed.
                                    strandtrim = Me.DataGridView1.Item(10, i).Value

                                    operando = ExtractOper(Mid(list1.Text, 18, Len(list1.Text)))
                                    valore = ExtractValor(Mid(list1.Text, 18, Len(list1.Text)))

                                    If operando = ">" Then

                                        If Val(strandtrim) > Val(valore) Then
                                            esito = -1
                                        Else
                                            esito = 0
                                            Exit For
                                        End If

                                    ElseIf operando = ">=" Then

                                        If Val(strandtrim) >= Val(valore) Then
                                            esito = -1
                                        Else
                                            esito = 0
                                            Exit For
                                        End If

                                    ElseIf operando = "<" Then

                                        If Val(strandtrim) < Val(valore) Then
                                            esito = -1
                                        Else
                                            esito = 0
                                            Exit For
                                        End If

                                    ElseIf operando = "<=" Then

                                        If Val(strandtrim) <= Val(valore) Then
                                            esito = -1
                                        Else
                                            esito = 0
                                            Exit For
                                        End If

                                    ElseIf operando = "=" Then

                                        If Val(strandtrim) = Val(valore) Then
                                            esito = -1
                                        Else
                                            esito = 0
                                            Exit For
                                        End If

                                    End If

                                End If

                            End If

                        End If

                    End If

                End If

            End If

        Next

        TestFiltro = esito

    End Function

    ''' <summary>
    ''' Collects every "&gt;", "&lt;" and "=" in the order they appear, wherever they are, so " &gt;
    ''' = 3" gives "&gt;=".
    ''' </summary>
    Public Function ExtractOper(ByVal strformula As String) As String

        Dim ch As String
        Dim strstrip As String
        Dim i As Integer

        strstrip = ""

        For i = 1 To Len(strformula) Step 1

            ch = Mid(strformula, i, 1)

            If ch = ">" Or ch = "<" Or ch = "=" Then

                strstrip = strstrip & ch

            End If

        Next i

        ExtractOper = strstrip

    End Function

    ''' <summary>
    ''' Keeps every character ExtractOper drops, spaces included; Val ignores the blanks when it
    ''' reads the number.
    ''' </summary>
    Public Function ExtractValor(ByVal strformula As String) As String

        Dim ch As String
        Dim strstrip As String
        Dim i As Integer

        strstrip = ""

        For i = 1 To Len(strformula) Step 1

            ch = Mid(strformula, i, 1)

            If Not (ch = ">" Or ch = "<" Or ch = "=") Then

                strstrip = strstrip & ch

            End If

        Next i

        ExtractValor = strstrip

    End Function

    ''' <summary>
    ''' Val returns 0 for empty or non-numeric text as well as for "0", so any of these is replaced
    ''' by 5. Setting Text raises this event again, and the second run finds 5 and stops.
    ''' </summary>
    Private Sub t_ngg_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_ngg.TextChanged

        If Val(t_ngg.Text) = 0 Then

            t_ngg.Text = "5"

        End If

    End Sub

    ''' <summary>
    ''' A click on a column-0 cell opens the chart for the title in the current row. That row's RN
    ''' from column 11 goes into the shared rntitolo before f_grafse is created, and the preferences
    ''' decide whether the chart is an MDI child of frmMain and whether it stays on top.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

        'Evento al click sul riferimento al grafico di un titolo della lista 

        If DataGridView1.Rows.Count > 0 And e.ColumnIndex = 0 Then

            rntitolo = DataGridView1.Item(11, DataGridView1.CurrentCell.RowIndex).Value

            ascan = 1

            Dim FormGraph As New f_grafse

            If PreferenzeGenerali.GraficoMDIChild <> 0 Then

                FormGraph.MdiParent = frmMain

            End If

            If PreferenzeGenerali.GraficoOnTop <> 0 Then

                FormGraph.TopMost = True

            Else

                FormGraph.TopMost = False

            End If

            FormGraph.Show()

        End If

    End Sub

    ''' <summary>
    ''' Same chart opening as the column-0 click, but for a double-click on any cell.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick

        'Evento al click sul riferimento al grafico di un titolo della lista 

        If DataGridView1.Rows.Count > 0 Then

            rntitolo = DataGridView1.Item(11, DataGridView1.CurrentCell.RowIndex).Value

            ascan = 1

            Dim FormGraph As New f_grafse

            If PreferenzeGenerali.GraficoMDIChild <> 0 Then

                FormGraph.MdiParent = frmMain

            End If

            If PreferenzeGenerali.GraficoOnTop <> 0 Then

                FormGraph.TopMost = True

            Else

                FormGraph.TopMost = False

            End If

            FormGraph.Show()

        End If

    End Sub

    ''' <summary>
    ''' Colors columns 6, 7, 9 and 10 by sign: Aqua for positive, LightSalmon for negative and
    ''' PaleGreen for zero.
    ''' </summary>
    Private Sub TestValori()

        Dim i As Integer

        If DataGridView1.RowCount > 0 Then

            Cursor.Current = Cursors.WaitCursor

            For i = 0 To DataGridView1.RowCount - 1

                If Val(DataGridView1.Item(6, i).Value) > 0 Then
                    DataGridView1.Item(6, i).Style.BackColor = Color.Aqua
                ElseIf Val(DataGridView1.Item(6, i).Value) < 0 Then
                    DataGridView1.Item(6, i).Style.BackColor = Color.LightSalmon
                ElseIf Val(DataGridView1.Item(6, i).Value) = 0 Then
                    DataGridView1.Item(6, i).Style.BackColor = Color.PaleGreen
                End If

                If Val(DataGridView1.Item(7, i).Value) > 0 Then
                    DataGridView1.Item(7, i).Style.BackColor = Color.Aqua
                ElseIf Val(DataGridView1.Item(7, i).Value) < 0 Then
                    DataGridView1.Item(7, i).Style.BackColor = Color.LightSalmon
                ElseIf Val(DataGridView1.Item(7, i).Value) = 0 Then
                    DataGridView1.Item(7, i).Style.BackColor = Color.PaleGreen
                End If

                If Val(DataGridView1.Item(9, i).Value) > 0 Then
                    DataGridView1.Item(9, i).Style.BackColor = Color.Aqua
                ElseIf Val(DataGridView1.Item(9, i).Value) < 0 Then
                    DataGridView1.Item(9, i).Style.BackColor = Color.LightSalmon
                ElseIf Val(DataGridView1.Item(9, i).Value) = 0 Then
                    DataGridView1.Item(9, i).Style.BackColor = Color.PaleGreen
                End If

                If Val(DataGridView1.Item(10, i).Value) > 0 Then
                    DataGridView1.Item(10, i).Style.BackColor = Color.Aqua
                ElseIf Val(DataGridView1.Item(10, i).Value) < 0 Then
                    DataGridView1.Item(10, i).Style.BackColor = Color.LightSalmon
                ElseIf Val(DataGridView1.Item(10, i).Value) = 0 Then
                    DataGridView1.Item(10, i).Style.BackColor = Color.PaleGreen
                End If

            Next

            ' DoEvents processes pending window messages so the new colors paint before the cursor
            ' is restored.
            Application.DoEvents()

            Cursor.Current = Cursors.Default

        End If

    End Sub

    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted

        ' Cell colors are set cell by cell rather than derived from the values, so they are
        ' applied again after a column sort.
        TestValori()

    End Sub

    Private Sub f_scan_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Colors are applied once more when the form is first shown.
        TestValori()

    End Sub

End Class
