' Shows the securities listed in a Metastock folder as a sortable detail list and, when items are
' activated, copies the chosen ones into the Titoli and Valori tables through the shared
' DBConnessione2 connection. ShowFiles must run first: it stores the folder and fills the list
' from MMS2Mom.MSMaster2, which OnItemActivate later searches by name to find each item's master
' entry. For each selected item the import finds or creates the Titoli row by ticker and may
' rewrite its description. When definitions are not being imported, it then reads the item's
' F<n>.dat file through MMS2Mom.LeggiDatiMS and inserts or updates one Valori row per date.
' Module-level values such as cmdsql, rnprimotitolo, fscegli, stopaggstor and MMain.rntitolo are
' shared with the rest of the program.
Imports System.Data.OleDb

Friend Class FileListView
    Inherits ListView
    ''' <summary>
    ''' Folder given to ShowFiles; it is used to build the F&lt;n&gt;.dat paths, the Paniere value
    ''' and the main folder preference saved after an import.
    ''' </summary>
    Private strDirectory As String
    ''' <summary>
    ''' True while OnItemActivate is importing; the DoEvents calls during an import let further
    ''' activations arrive, and this flag makes them return at once.
    ''' </summary>
    Private importInCorso As Boolean

    ''' <summary>
    ''' Sets up the detail view, the two-image list and the six columns whose order ShowFiles
    ''' follows when it adds sub-items.
    ''' </summary>
    Public Sub New()
        Me.View = Windows.Forms.View.Details
        ' Create and assign a small image list taken from the resources
        Dim ilst As New ImageList()
        With ilst.Images
            ' ShowFiles gives every item ImageIndex 0, so only this first image is used by the
            ' code here.
            .Add(My.Resources.GraficoJC1)
            .Add(My.Resources.Metastock1)
        End With
        Me.SmallImageList = ilst
        Me.LargeImageList = ilst
        Me.AllowColumnReorder = True
        ' Create the columns for our ListView that will be associated with 
        ' the items in the list
        With Columns
            ' Column order must match the order of the SubItems.Add calls in ShowFiles: name,
            ' ticker, first date, last date, period, field count.
            .Add("Nome", 200, HorizontalAlignment.Left)
            .Add("Tiker", 90, HorizontalAlignment.Left)
            .Add("Prima Data", 75, HorizontalAlignment.Left)
            .Add("Ultima Data", 75, HorizontalAlignment.Left)
            .Add("Periodo", 60, HorizontalAlignment.Left)
            .Add("Num. Campi", 80, HorizontalAlignment.Left)
        End With
    End Sub

    ' Override OnItemActivate to import the selected titles into the database
    Protected Overrides Sub OnItemActivate(ByVal ea As EventArgs)
        Dim diffa As Single
        Dim rntitolo As Long
        ' A nested activation exits before MyBase.OnItemActivate, so ItemActivate handlers do not
        ' run for it.
        If importInCorso Then Return
        MyBase.OnItemActivate(ea)
        importInCorso = True
        ' The Try only guards the flag: an exception still propagates, and the steps after End Try
        ' are then skipped.
        Try

        For Each lvi As ListViewItem In SelectedItems
            Dim i As Integer
            Dim primodato As Integer
            Dim x As Integer
            Dim RNValore As Long
            ' Finds the master entry whose name equals the item text once both are cleaned with
            ' ClearNPC and trimmed; entry 0 is never compared. Matching is by name, so the list's
            ' sort order does not matter, but two entries with the same cleaned name resolve to
            ' the first.
            For i = 1 To MMS2Mom.MSMaster2.Length - 1
                If Trim(ClearNPC(lvi.Text)) = Trim(ClearNPC(MMS2Mom.MSMaster2(i).NomeTitolo)) Then Exit For
            Next i

            Dim rstTitolo As DataSet
            Dim cmdTitolo As OleDbCommand
            Dim dadTitolo As OleDbDataAdapter
            Dim varFDat As String
            Dim fgmetastock As Integer
            ' When definitions are imported, the title is linked to its data file and flagged -1
            ' (True); otherwise the file field gets a single space and the flag 0. Str puts a
            ' leading space before a positive number, so Trim is needed: NumFile 7 gives
            ' folder\F7.dat.
            If PreferenzeGenerali.MetastockImportaDefinizioni <> 0 Then
                varFDat = strDirectory & "\" & "F" & Trim(Str(MMS2Mom.MSMaster2(i).NumFile)) & ".dat"
                fgmetastock = -1
            Else
                varFDat = " "
                fgmetastock = 0
            End If
            ' Reset for each item so that a ticker with no Titoli row leads to the insert below.
            rntitolo = 0

            cmdTitolo = New OleDbCommand
            cmdTitolo.Connection = DBConnessione2
            cmdTitolo.CommandType = CommandType.Text
            ' The ticker is passed as a positional OleDb parameter, so the ? marker and the order
            ' of the AddWithValue calls must agree.
            cmdsql = "SELECT RN FROM Titoli " & _
                     "WHERE Ticker1=? "
            cmdTitolo.CommandText = cmdsql
            cmdTitolo.Parameters.AddWithValue("@Ticker1", Trim(ClearNPC(MMS2Mom.MSMaster2(i).Ticker)))
            dadTitolo = New OleDbDataAdapter
            dadTitolo.SelectCommand = cmdTitolo

            rstTitolo = New DataSet
            dadTitolo.Fill(rstTitolo)

            If rstTitolo.Tables(0).Rows.Count > 0 Then
                rntitolo = rstTitolo.Tables(0).Rows(0).Item(0)
                ' rnprimotitolo takes the RN of the first title handled while it is still 0; later
                ' titles leave it unchanged.
                If rnprimotitolo = 0 Then
                    rnprimotitolo = rntitolo
                End If
            End If
            rstTitolo = Nothing
            dadTitolo = Nothing
            cmdTitolo = Nothing

            ' No row has this ticker, so one is created, with the folder part returned by
            ' PartPathMS as Paniere.
            If rntitolo = 0 Then
                ' The %s, %b, %n and %d markers are matched by the values passed to SetParSQL in
                ' the same order, and the text in cmdsql is only then used as the command, so
                ' SetParSQL must run before CommandText is set.
                cmdsql = "INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker1, TipoMetastock, FileMetastock) " & _
                                "VALUES (%s, %s, %s, %s, %b, %s) "
                SetParSQL(cmdsql, Trim(ClearPercent(ClearNPC(MMS2Mom.MSMaster2(i).NomeTitolo))), _
                                  "TITOLO", _
                                  ClearPercent(MMS2Mom.PartPathMS(Trim(strDirectory), 1)), _
                                  Trim(ClearPercent(ClearNPC(MMS2Mom.MSMaster2(i).Ticker))), _
                                  fgmetastock, _
                                  varFDat)

                cmdTitolo = New OleDbCommand
                With cmdTitolo
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                    .ExecuteNonQuery()
                End With
                cmdTitolo = Nothing

                cmdTitolo = New OleDbCommand
                cmdTitolo.Connection = DBConnessione2
                cmdTitolo.CommandType = CommandType.Text
                ' The highest RN is taken as the key of the row just inserted; this holds only if
                ' RN grows with each insert and nothing else inserts in between.
                cmdsql = "SELECT RN FROM Titoli ORDER BY RN DESC"
                cmdTitolo.CommandText = cmdsql
                dadTitolo = New OleDbDataAdapter
                dadTitolo.SelectCommand = cmdTitolo
                rstTitolo = New DataSet
                dadTitolo.Fill(rstTitolo)

                If rstTitolo.Tables(0).Rows.Count > 0 Then
                    rntitolo = rstTitolo.Tables(0).Rows(0).Item(0)
                    If rnprimotitolo = 0 Then
                        rnprimotitolo = rntitolo
                    End If
                End If
                rstTitolo = Nothing
                dadTitolo = Nothing
                cmdTitolo = Nothing
                ' Called only for a title created here, once its RN is known.
                UpdateDefaultTitoli((rntitolo))

                fscegli = 0

            End If

            ' With description import on, an existing or just-created title has its name, type,
            ' basket, flag and file overwritten; CheckBlankSQL is applied to the name here but not
            ' in the insert.
            If Not rntitolo = 0 And PreferenzeGenerali.MetastockImportDescrizione <> 0 Then
                cmdsql = "UPDATE Titoli SET Nome=%s, Tipo=%s, Paniere=%s, TipoMetastock=%b, FileMetastock=%s WHERE RN=%n "
                SetParSQL(cmdsql, CheckBlankSQL(Trim(ClearPercent(ClearNPC(MMS2Mom.MSMaster2(i).NomeTitolo)))), _
                                  "TITOLO", _
                                  ClearPercent(MMS2Mom.PartPathMS(Trim(strDirectory), 1)), _
                                  fgmetastock, _
                                  varFDat, _
                                  rntitolo)

                cmdTitolo = New OleDbCommand
                With cmdTitolo
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                    .ExecuteNonQuery()
                End With
                cmdTitolo = Nothing
                fscegli = 0

            End If


            ' Price rows are loaded only when definitions are not imported, so the two options
            ' exclude each other: either the title is linked to its .dat file or its rows are
            ' copied.
            If Not rntitolo = 0 And PreferenzeGenerali.MetastockImportaDefinizioni = 0 Then
                frmMain.ToolStripStatusLabel.Text = "Caricamento Base Dati Metastock, Titolo: " + ClearNPC(MMS2Mom.MSMaster2(i).NomeTitolo)
                ' DoEvents lets the status label repaint and other queued messages run, including
                ' a repeated activation, which importInCorso turns away.
                System.Windows.Forms.Application.DoEvents()

                ' MSDati2 rows 1 to the returned count minus 1 are read after this call, so a
                ' return of 0 skips the import and a return of 1 runs the loops zero times.
                Dim righeletti As Integer = MMS2Mom.LeggiDatiMS(strDirectory & "\" & "F" & Trim(Str(MMS2Mom.MSMaster2(i).NumFile)) & ".dat", MMS2Mom.MSMaster2(i).NumCampi, MMS2Mom.MSMaster2(i).Periodo, 0)
                Application.DoEvents()

                If righeletti Then

                    ' Split check: the first file row is compared with the stored row for the same
                    ' date. primodato becomes -1 (full reload) if that row is missing or its close
                    ' differs at three decimals, else 0. Example: stored 12.3456 and file 12.3461
                    ' both format as 12.346, so primodato is 0.
                    If PreferenzeGenerali.MetastockImportaDatiRecentiVerificaSplit <> 0 Then
                        If IsDate(MMS2Mom.MSDati2(1).Data) Then
                            ' verifica se esiste
                            RNValore = 0

                            cmdTitolo = New OleDbCommand
                            cmdTitolo.Connection = DBConnessione2
                            cmdTitolo.CommandType = CommandType.Text
                            cmdsql = "SELECT RN, Chiusura FROM Valori  " & _
                                     "WHERE RNTitolo=%n AND Data=%d "
                            SetParSQL(cmdsql, _
                                      rntitolo, _
                                      MMS2Mom.MSDati2(1).Data)
                            cmdTitolo.CommandText = cmdsql
                            dadTitolo = New OleDbDataAdapter
                            dadTitolo.SelectCommand = cmdTitolo
                            rstTitolo = New DataSet
                            dadTitolo.Fill(rstTitolo)
                            If rstTitolo.Tables(0).Rows.Count > 0 Then
                                If Format(rstTitolo.Tables(0).Rows(0).Item(1), "0.000") <> Format(MMS2Mom.MSDati2(1).Close, "0.000") Then
                                    primodato = -1
                                Else
                                    primodato = 0
                                End If
                            Else
                                primodato = -1
                            End If
                            rstTitolo = Nothing
                            dadTitolo = Nothing
                            cmdTitolo = Nothing
                        Else
                            primodato = 0
                        End If
                    Else
                        primodato = 0
                    End If

                    ' A full pass runs when recent-only import is off or the split check asked for
                    ' it; i now walks data rows, and the master entry is not read again for this
                    ' item.
                    If PreferenzeGenerali.MetastockImportaDatiRecenti = 0 Or primodato Then
                        For i = 1 To righeletti - 1
                            ' stopaggstor ends only the current title's pass; it is reset to 0
                            ' after each item, so later selected titles still import.
                            If stopaggstor Then
                                frmMain.ToolStripStatusLabel.Text = "Interruzione dell'Utente ..."
                                Exit For
                            Else
                                ' Rows whose Data is not a date are skipped.
                                If IsDate(MMS2Mom.MSDati2(i).Data) Then
                                    ' verifica se esiste
                                    RNValore = 0

                                    cmdTitolo = New OleDbCommand
                                    cmdTitolo.Connection = DBConnessione2
                                    cmdTitolo.CommandType = CommandType.Text
                                    cmdsql = "SELECT RN, Differenza FROM Valori  " & _
                                             "WHERE RNTitolo=%n AND Data=%d "
                                    SetParSQL(cmdsql, _
                                              rntitolo, _
                                              MMS2Mom.MSDati2(i).Data)
                                    cmdTitolo.CommandText = cmdsql
                                    dadTitolo = New OleDbDataAdapter
                                    dadTitolo.SelectCommand = cmdTitolo
                                    rstTitolo = New DataSet
                                    dadTitolo.Fill(rstTitolo)
                                    ' An existing row supplies its RN and its stored Differenza,
                                    ' which stays in diffa when no new value is computed below.
                                    If rstTitolo.Tables(0).Rows.Count > 0 Then
                                        RNValore = rstTitolo.Tables(0).Rows(0).Item(0)
                                        diffa = rstTitolo.Tables(0).Rows(0).Item(1)
                                    End If
                                    rstTitolo = Nothing
                                    dadTitolo = Nothing
                                    cmdTitolo = Nothing

                                    ' New row: Differenza is the percent change from the previous
                                    ' file row, or 0 for row 1 or when the previous close is 0.
                                    ' Example: previous close 50 and current 52 give (52/50)*100 -
                                    ' 100 = 4.
                                    If RNValore = 0 Then
                                        If i = 1 Then
                                            diffa = 0
                                        Else
                                            If MMS2Mom.MSDati2(i - 1).Close = 0 Then
                                                diffa = 0
                                            Else
                                                diffa = ((MMS2Mom.MSDati2(i).Close / MMS2Mom.MSDati2(i - 1).Close) * 100) - 100
                                            End If
                                        End If
                                        ' inserisci dato nuovo
                                        cmdsql = "INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) " & _
                                                "VALUES (%n, %d, %n, %n, %n, %n, %n, %n) "
                                        SetParSQL(cmdsql, _
                                                  rntitolo, _
                                                  MMS2Mom.MSDati2(i).Data, _
                                                  MMS2Mom.MSDati2(i).Open, _
                                                  MMS2Mom.MSDati2(i).low, _
                                                  MMS2Mom.MSDati2(i).high, _
                                                  MMS2Mom.MSDati2(i).Close, _
                                                  MMS2Mom.MSDati2(i).Volume, _
                                                  diffa)

                                        cmdTitolo = New OleDbCommand
                                        With cmdTitolo
                                            .Connection = DBConnessione2
                                            .CommandType = CommandType.Text
                                            .CommandText = cmdsql
                                            .ExecuteNonQuery()
                                        End With
                                        cmdTitolo = Nothing

                                    Else
                                        ' Existing row: Differenza is recomputed from the previous
                                        ' file row, except for row 1 or a zero previous close. In
                                        ' those cases the GoTo skips the division and the stored
                                        ' value is written back.
                                        If RNValore <> 0 Then
                                            If Not i = 1 Then
                                                If MMS2Mom.MSDati2(i - 1).Close = 0 Then
                                                    GoTo 1100
                                                Else
                                                    diffa = ((MMS2Mom.MSDati2(i).Close / MMS2Mom.MSDati2(i - 1).Close) * 100) - 100
                                                End If
                                            End If
1100:
                                            ' aggiorna dato esistente
                                            cmdsql = "UPDATE Valori SET " & _
                                                    "Apertura=%n, " & _
                                                    "Minimo=%n, " & _
                                                    "Massimo=%n, " & _
                                                    "Chiusura=%n, " & _
                                                    "Volume=%n, " & _
                                                    "Differenza=%n " & _
                                                    "WHERE RN=%n "
                                            SetParSQL(cmdsql, _
                                                  MMS2Mom.MSDati2(i).Open, _
                                                  MMS2Mom.MSDati2(i).low, _
                                                  MMS2Mom.MSDati2(i).high, _
                                                  MMS2Mom.MSDati2(i).Close, _
                                                  MMS2Mom.MSDati2(i).Volume, _
                                                  diffa, _
                                                  RNValore)

                                            cmdTitolo = New OleDbCommand
                                            With cmdTitolo
                                                .Connection = DBConnessione2
                                                .CommandType = CommandType.Text
                                                .CommandText = cmdsql
                                                .ExecuteNonQuery()
                                            End With
                                            cmdTitolo = Nothing
                                        End If
                                    End If

                                End If
                            End If
                        Next i
                    Else
                        ' Recent-only pass: x starts MetastockImportaDatiRecentiGiornate rows
                        ' before the last row, or at row 1 when the file is shorter. Example:
                        ' count 501 (rows 1 to 500) and 20 days give x = 480, so rows 480 to 500
                        ' are processed.
                        If CShort(PreferenzeGenerali.MetastockImportaDatiRecentiGiornate) < (righeletti - 1) Then
                            x = righeletti - 1 - CShort(PreferenzeGenerali.MetastockImportaDatiRecentiGiornate)
                        Else
                            x = 1
                        End If

                        ' This pass does not check stopaggstor; each row is inserted or updated
                        ' exactly as in the full pass.
                        For i = x To righeletti - 1
                            If IsDate(MMS2Mom.MSDati2(i).Data) Then
                                ' verifica se esiste
                                RNValore = 0

                                cmdTitolo = New OleDbCommand
                                cmdTitolo.Connection = DBConnessione2
                                cmdTitolo.CommandType = CommandType.Text
                                cmdsql = "SELECT RN, Differenza FROM Valori  " & _
                                         "WHERE RNTitolo=%n AND Data=%d "
                                SetParSQL(cmdsql, _
                                          rntitolo, _
                                          MMS2Mom.MSDati2(i).Data)
                                cmdTitolo.CommandText = cmdsql
                                dadTitolo = New OleDbDataAdapter
                                dadTitolo.SelectCommand = cmdTitolo
                                rstTitolo = New DataSet
                                dadTitolo.Fill(rstTitolo)
                                If rstTitolo.Tables(0).Rows.Count > 0 Then
                                    RNValore = rstTitolo.Tables(0).Rows(0).Item(0)
                                    diffa = rstTitolo.Tables(0).Rows(0).Item(1)
                                End If
                                rstTitolo = Nothing
                                dadTitolo = Nothing
                                cmdTitolo = Nothing

                                If RNValore = 0 Then
                                    If i = 1 Then
                                        diffa = 0
                                    Else
                                        If MMS2Mom.MSDati2(i - 1).Close = 0 Then
                                            diffa = 0
                                        Else
                                            diffa = ((MMS2Mom.MSDati2(i).Close / MMS2Mom.MSDati2(i - 1).Close) * 100) - 100
                                        End If
                                    End If
                                    ' inserisci dato nuovo
                                    cmdsql = "INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) " & _
                                            "VALUES (%n, %d, %n, %n, %n, %n, %n, %n) "
                                    SetParSQL(cmdsql, _
                                                  rntitolo, _
                                                  MMS2Mom.MSDati2(i).Data, _
                                                  MMS2Mom.MSDati2(i).Open, _
                                                  MMS2Mom.MSDati2(i).low, _
                                                  MMS2Mom.MSDati2(i).high, _
                                                  MMS2Mom.MSDati2(i).Close, _
                                                  MMS2Mom.MSDati2(i).Volume, _
                                                  diffa)

                                    cmdTitolo = New OleDbCommand
                                    With cmdTitolo
                                        .Connection = DBConnessione2
                                        .CommandType = CommandType.Text
                                        .CommandText = cmdsql
                                        .ExecuteNonQuery()
                                    End With
                                    cmdTitolo = Nothing

                                Else
                                    If RNValore <> 0 Then
                                        If Not i = 1 Then
                                            If MMS2Mom.MSDati2(i - 1).Close = 0 Then
                                                GoTo 1200
                                            Else
                                                diffa = ((MMS2Mom.MSDati2(i).Close / MMS2Mom.MSDati2(i - 1).Close) * 100) - 100
                                            End If
                                        End If
1200:
                                        ' aggiorna dato esistente
                                        cmdsql = "UPDATE Valori SET " & _
                                                "Apertura=%n, " & _
                                                "Minimo=%n, " & _
                                                "Massimo=%n, " & _
                                                "Chiusura=%n, " & _
                                                "Volume=%n, " & _
                                                "Differenza=%n " & _
                                                "WHERE RN=%n "
                                        SetParSQL(cmdsql, _
                                              MMS2Mom.MSDati2(i).Open, _
                                              MMS2Mom.MSDati2(i).low, _
                                              MMS2Mom.MSDati2(i).high, _
                                              MMS2Mom.MSDati2(i).Close, _
                                              MMS2Mom.MSDati2(i).Volume, _
                                              diffa, _
                                              RNValore)

                                        cmdTitolo = New OleDbCommand
                                        With cmdTitolo
                                            .Connection = DBConnessione2
                                            .CommandType = CommandType.Text
                                            .CommandText = cmdsql
                                            .ExecuteNonQuery()
                                        End With
                                        cmdTitolo = Nothing
                                    End If
                                End If

                            End If
                        Next i

                    End If
                End If
            End If
            If PreferenzeGenerali.MetastockImportaDefinizioni = 0 Then
                frmMain.ToolStripStatusLabel.Text = "Fine Caricamento della Base Dati Metastock ..."
            End If
            ' Runs once per selected item, hiding the stop control and clearing the stop flag for
            ' the next title.
            frmMain.Interrompi.Visible = False
            stopaggstor = 0
        Next
        Finally
            importInCorso = False
        End Try

        ' Saves the folder with its fourth character removed; for example, ABCDEFG becomes ABCEFG.
        PreferenzeGenerali.MetastockCartellaPrincipale = Mid(strDirectory, 1, 3) & Mid(strDirectory, 5)
        ' Holds the RN of the last selected item handled, or 0 when nothing was selected.
        MMain.rntitolo = rntitolo
        ' Disposing the control three parents up also disposes this list, so nothing may touch the
        ' view after this call.
        Me.Parent.Parent.Parent.Dispose()

    End Sub

    ''' <summary>
    ''' Fills the list from a Metastock folder and keeps the folder for the import.
    ''' </summary>
    Public Sub ShowFiles(ByVal strDirectory As String)
        ' Store our directory name locally so we can use it 
        ' when we open our files later
        Me.strDirectory = strDirectory

        Dim ixs As Integer
        ' ListaTitoliMS returns the number of entries; the loop reads MSMaster2 entries 1 through
        ' that count, so they must be filled when it returns.
        Dim elementi As Integer = MMS2Mom.ListaTitoliMS(strDirectory, 0)

        ' Clear any items currently in our listview
        Items.Clear()

        Dim lvItem As ListViewItem
        For ixs = 1 To elementi
            ' Create an item
            lvItem = New ListViewItem(Trim(MMS2Mom.MSMaster2(ixs).NomeTitolo))
            lvItem.ImageIndex = 0
            ' Add extra subitems
            lvItem.SubItems.Add(MMS2Mom.MSMaster2(ixs).Ticker)
            ' Dates are shown as day/month/two-digit year; the period and field count are added as
            ' text.
            lvItem.SubItems.Add(Format(MMS2Mom.MSMaster2(ixs).PrimaData, "dd/MM/yy"))
            lvItem.SubItems.Add(Format(MMS2Mom.MSMaster2(ixs).UltimaData, "dd/MM/yy"))
            lvItem.SubItems.Add(CStr(MMS2Mom.MSMaster2(ixs).Periodo))
            lvItem.SubItems.Add(MMS2Mom.MSMaster2(ixs).NumCampi.ToString)
            ' Finally, add our item to the listview
            Items.Add(lvItem)
        Next

        ' Sort by name
        AllowColumnReorder = True
        ' Sorting orders by item text, which is the name column, and stays on for later additions;
        ' OnItemActivate finds entries by name, so the new order does not affect the import.
        Sorting = SortOrder.Ascending
        Sort()
    End Sub

End Class
