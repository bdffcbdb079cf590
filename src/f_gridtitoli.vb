''' <summary>
''' Shows the Titoli table in an editable grid and writes edited rows back through an OleDb data
''' adapter. LoadGrTitoli builds the adapter and its UPDATE command, fills a new DataSet and binds
''' the grid to it. The save, navigate, reload and properties buttons, and the closing of the form,
''' all commit pending grid edits and then call Update on that same adapter and DataSet pair, so
''' LoadGrTitoli must have run before any of them. The search button opens a modal chooser and then
''' selects the row whose RN equals the shared rntitolo value.
''' </summary>
Public Class f_gridtitoli

    Dim DBComandoTmp As OleDb.OleDbCommand
    ''' <summary>
    ''' LoadGrTitoli replaces this adapter and DataSet together, and every save path passes both to
    ''' Update, so they must always come from the same load.
    ''' </summary>
    Dim DBAdapterTmp As OleDb.OleDbDataAdapter
    Dim DBResultTmp As DataSet

    Private Sub f_gridtitoli_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' FormClosing runs before this handler, so the last save has already happened when these
        ' references are dropped.
        DBResultTmp = Nothing
        DBAdapterTmp = Nothing
    End Sub

    Private Sub f_gridtitoli_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Every close saves, including the closes started by chiudi and titoli. A second Update
        ' finds no pending rows, because Update accepts the changes of each row it writes.
        fscegli = 0
        DataGridView1.EndEdit()
        ' EndCurrentEdit pushes the current row's pending DataRowView edit into the DataTable,
        ' which marks the row Modified so Update will send it.
        DataGridView1.BindingContext(DataGridView1.DataSource).EndCurrentEdit()
        ' Update runs the UPDATE command once for each Modified row, and takes every parameter
        ' value from its mapped source column.
        DBAdapterTmp.Update(DBResultTmp, "Titoli")
    End Sub

    Private Sub f_gridtitoli_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Call LoadGrTitoli()
    End Sub

    Private Sub salva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salva.Click
        fscegli = 0
        ' A cell still in edit is committed to its row first, so that Update sees it.
        DataGridView1.EndEdit()
        DataGridView1.BindingContext(DataGridView1.DataSource).EndCurrentEdit()
        DBAdapterTmp.Update(DBResultTmp, "Titoli")
    End Sub

    Private Sub titoli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles titoli.Click
        fscegli = 0
        DataGridView1.EndEdit()
        DataGridView1.BindingContext(DataGridView1.DataSource).EndCurrentEdit()
        DBAdapterTmp.Update(DBResultTmp, "Titoli")
        ' The edits are saved before f_titoli is shown as an MDI child of frmMain; Me.Close then
        ' triggers the save in FormClosing again.
        f_titoli.MdiParent = frmMain
        f_titoli.Show()
        Me.Close()

    End Sub

    Private Sub rileggi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rileggi.Click
        fscegli = 0
        DataGridView1.EndEdit()
        DataGridView1.BindingContext(DataGridView1.DataSource).EndCurrentEdit()
        DBAdapterTmp.Update(DBResultTmp, "Titoli")
        ' Saving before reloading keeps the edits from being lost when LoadGrTitoli replaces the
        ' DataSet.
        Call LoadGrTitoli()
    End Sub

    Private Sub chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chiudi.Click
        ' Closing goes through FormClosing, so this button also saves.
        Me.Close()
    End Sub

    Private Sub LoadGrTitoli()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        DataGridView1.DataSource = Nothing

        ' The column order here fixes the grid column indexes used later: 19 is PreferenzaTS, 26
        ' is Aux1, 28 and 29 are NoteBreve and NoteLungo, and 37 is RN.
        cmdsql = "SELECT Nome, Tipo, Paniere, Commento, Ticker1, Ticker2, Ticker3, Ticker4, Ticker5, Ticker6, AttivazioneMM1, GGMediaM1, AttivazioneMM2, GGMediaM2, AttivazioneMM3, GGMediaM3, GGMediaVolume, GGBaseBollinger, NSTDDEVBollinger, PreferenzaTS, "
        cmdsql = cmdsql & "AllarmeSL, AllarmeTP, AllarmePerfUp, AllarmePerfDown, AllarmeTSPr, AllarmeTSSec, Aux1, FlagTrading, NoteBreve, NoteLungo, OperativitaBreve, OperativitaLungo, TipoMetastock, FileMetastock, AllarmeTSL, TSLSoglia, TSLNumGG, RN FROM Titoli ORDER BY Tipo, Paniere, Nome "
        DBAdapterTmp = New OleDb.OleDbDataAdapter(cmdsql, DBConnessione2)

        Dim strupdate As String
        ' OleDb binds parameters by position, not by name, so the Add calls below must follow the
        ' order of the placeholders in this text, with the RN key last.
        strupdate = "UPDATE Titoli SET Nome = @Nome, Tipo = @Tipo, Paniere = @Paniere, Commento = @Commento, Ticker1 = @Ticker1, Ticker2 = @Ticker2, Ticker3 = @Ticker3, Ticker4 = @Ticker4, Ticker5 = @Ticker5, Ticker6 = @Ticker6, "
        strupdate = strupdate & "AttivazioneMM1 = @AttivazioneMM1, GGMediaM1 = @GGMediaM1, AttivazioneMM2 = @AttivazioneMM2, GGMediaM2 = @GGMediaM2, AttivazioneMM3 = @AttivazioneMM3, GGMediaM3 = @GGMediaM3, GGMediaVolume = @GGMediaVolume, "
        strupdate = strupdate & "GGBaseBollinger = @GGBaseBollinger, NSTDDEVBollinger = @NSTDDEVBollinger, PreferenzaTS = @PreferenzaTS, AllarmeSL = @AllarmeSL, AllarmeTP = @AllarmeTP, AllarmePerfUp = @AllarmePerfUp, AllarmePerfDown = @AllarmePerfDown, "
        strupdate = strupdate & "AllarmeTSPr = @AllarmeTSPr, AllarmeTSSec = @AllarmeTSSec, Aux1 = @Aux1, FlagTrading = @FlagTrading, NoteBreve = @NoteBreve, NoteLungo = @NoteLungo, OperativitaBreve = @OperativitaBreve, OperativitaLungo = @OperativitaLungo, TipoMetastock = @TipoMetastock, FileMetastock = @FileMetastock, AllarmeTSL = @AllarmeTSL, TSLSoglia = @TSLSoglia, TSLNumGG = @TSLNumGG WHERE RN = @RN"
        DBAdapterTmp.UpdateCommand = New OleDb.OleDbCommand(strupdate, DBConnessione2)

        ' Each Add links a parameter to a DataTable column through its source column name; for
        ' text types the size limits how long the sent value can be.
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Nome", OleDb.OleDbType.Char, 60, "Nome")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Tipo", OleDb.OleDbType.Char, 20, "Tipo")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Paniere", OleDb.OleDbType.Char, 60, "Paniere")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Commento", OleDb.OleDbType.Char, 60, "Commento")

        DBAdapterTmp.UpdateCommand.Parameters.Add("@Ticker1", OleDb.OleDbType.Char, 30, "Ticker1")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Ticker2", OleDb.OleDbType.Char, 30, "Ticker2")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Ticker3", OleDb.OleDbType.Char, 30, "Ticker3")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Ticker4", OleDb.OleDbType.Char, 30, "Ticker4")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Ticker5", OleDb.OleDbType.Char, 30, "Ticker5")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@Ticker6", OleDb.OleDbType.Char, 30, "Ticker6")

        DBAdapterTmp.UpdateCommand.Parameters.Add("@AttivazioneMM1", OleDb.OleDbType.Boolean, 4, "AttivazioneMM1")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@GGMediaM1", OleDb.OleDbType.Integer, 4, "GGMediaM1")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@AttivazioneMM2", OleDb.OleDbType.Boolean, 4, "AttivazioneMM2")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@GGMediaM2", OleDb.OleDbType.Integer, 4, "GGMediaM2")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@AttivazioneMM3", OleDb.OleDbType.Boolean, 4, "AttivazioneMM3")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@GGMediaM3", OleDb.OleDbType.Integer, 4, "GGMediaM3")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@GGMediaVolume", OleDb.OleDbType.Integer, 4, "GGMediaVolume")

        DBAdapterTmp.UpdateCommand.Parameters.Add("@GGBaseBollinger", OleDb.OleDbType.Integer, 4, "GGBaseBollinger")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@NSTDDEVBollinger", OleDb.OleDbType.Integer, 4, "NSTDDEVBollinger")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@PreferenzaTS", OleDb.OleDbType.Char, 20, "PreferenzaTS")

        DBAdapterTmp.UpdateCommand.Parameters.Add("@AllarmeSL", OleDb.OleDbType.Boolean, 4, "AllarmeSL")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@AllarmeTP", OleDb.OleDbType.Boolean, 4, "AllarmeTP")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@AllarmePerfUp", OleDb.OleDbType.Boolean, 4, "AllarmePerfUp")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@AllarmePerfDown", OleDb.OleDbType.Boolean, 4, "AllarmePerfDown")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@AllarmeTSPr", OleDb.OleDbType.Boolean, 4, "AllarmeTSPr")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@AllarmeTSSec", OleDb.OleDbType.Boolean, 4, "AllarmeTSSec")

        DBAdapterTmp.UpdateCommand.Parameters.Add("@Aux1", OleDb.OleDbType.Char, 30, "Aux1")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@FlagTrading", OleDb.OleDbType.Boolean, 4, "FlagTrading")

        'Uso 10000 per coprire casi limiti in cui tutti gli altri campi sono lunghi
        DBAdapterTmp.UpdateCommand.Parameters.Add("@NoteBreve", OleDb.OleDbType.VarChar, 10000, "NoteBreve")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@NoteLungo", OleDb.OleDbType.VarChar, 10000, "NoteLungo")

        DBAdapterTmp.UpdateCommand.Parameters.Add("@OperativitaBreve", OleDb.OleDbType.Char, 30, "OperativitaBreve")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@OperativitaLungo", OleDb.OleDbType.Char, 30, "OperativitaLungo")

        DBAdapterTmp.UpdateCommand.Parameters.Add("@TipoMetastock", OleDb.OleDbType.Boolean, 4, "TipoMetastock")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@FileMetastock", OleDb.OleDbType.Char, 255, "FileMetastock")

        DBAdapterTmp.UpdateCommand.Parameters.Add("@AllarmeTSL", OleDb.OleDbType.Boolean, 4, "AllarmeTSL")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@TSLSoglia", OleDb.OleDbType.Single, 32, "TSLSoglia")
        DBAdapterTmp.UpdateCommand.Parameters.Add("@TSLNumGG", OleDb.OleDbType.Integer, 4, "TSLNumGG")

        ' This parameter fills the final WHERE placeholder, so only the row with this RN is
        ' changed.
        DBAdapterTmp.UpdateCommand.Parameters.Add("@RN", OleDb.OleDbType.Integer, 32, "RN")
        Dim parameter As OleDb.OleDbParameter
        parameter = DBAdapterTmp.UpdateCommand.Parameters.AddWithValue("@RN", OleDb.OleDbType.Integer)
        parameter.SourceColumn = "RN"
        parameter.SourceVersion = DataRowVersion.Original

        ' A fresh DataSet discards any unsaved changes in the previous one, which is why every
        ' caller except Load saves before reloading.
        DBResultTmp = New DataSet
        ' Fill opens and closes the connection itself if it is closed, and creates the Titoli
        ' table sorted by Tipo, Paniere and Nome.
        DBAdapterTmp.Fill(DBResultTmp, "Titoli")

        ' Binding creates one grid column for each table column, in the same order, so the numeric
        ' indexes below refer to SELECT positions.
        DataGridView1.DataSource = DBResultTmp.Tables("Titoli")

        DataGridView1.Columns(19).HeaderText = "Indicatore Preferito"
        DataGridView1.Columns(26).HeaderText = "Modello Grafico Preferito"

        DataGridView1.Columns(0).Width = 200
        DataGridView1.Columns(1).Width = 80
        DataGridView1.Columns(2).Width = 180
        DataGridView1.Columns(3).Width = 150
        DataGridView1.Columns(4).Width = 90
        DataGridView1.Columns(5).Width = 90
        DataGridView1.Columns(6).Width = 90
        DataGridView1.Columns(7).Width = 90
        DataGridView1.Columns(8).Width = 90
        DataGridView1.Columns(9).Width = 90
        DataGridView1.Columns(19).Width = 180
        DataGridView1.Columns(26).Width = 200
        DataGridView1.Columns(28).Width = 255
        DataGridView1.Columns(29).Width = 255
        DataGridView1.Columns(30).Width = 120
        DataGridView1.Columns(31).Width = 120
        DataGridView1.Columns(32).Width = 90
        DataGridView1.Columns(33).Width = 300
        DataGridView1.Columns(34).Width = 90
        DataGridView1.Columns(35).Width = 90
        DataGridView1.Columns(36).Width = 90
        DataGridView1.Columns(37).Width = 60
        ' Column 37 (RN) is hidden but stays bound, and CercaRNTitolo still reads its value.
        DataGridView1.Columns(37).Visible = False

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
    Private Sub elimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles elimina.Click
        ' f_elimina is shown without waiting, and this grid is not reloaded afterwards.
        f_elimina.MdiParent = frmMain
        f_elimina.listacanc.Text = "ELIMINA TITOLI"
        f_elimina.Show()
    End Sub

    Private Sub cerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cerca.Click
        ' ShowDialog blocks until the chooser closes; only after that does CercaRNTitolo read
        ' rntitolo.
        f_scegli.ShowDialog()
        Call CercaRNTitolo()
    End Sub
    Private Sub CercaRNTitolo()
        ' With an empty grid nothing is selected and rntitolo is left unchanged.
        If DataGridView1.Rows.Count > 0 Then
            ' DataSource is typed Object, so Select is called late-bound on the DataTable. Str
            ' gives a leading space for non-negative numbers, which Trim removes; for example, 42
            ' gives the filter "RN = 42".
            Dim myrows() As DataRow = DataGridView1.DataSource.Select("RN = " & Trim(Str(rntitolo)))
            If myrows.Length > 0 Then
                DataGridView1.ClearSelection()
                ' riga starts at 0, so if no grid row is bound to the found DataRow, the first row
                ' is selected.
                Dim riga As Integer = 0
                ' After a header-click sort the grid order can differ from the table order, so the
                ' row is found by comparing bound DataRow objects rather than by index.
                For Each r As DataGridViewRow In DataGridView1.Rows
                    Dim drv As DataRowView = TryCast(r.DataBoundItem, DataRowView)
                    ' Each grid row is bound to its own DataRowView, so at most one row can match
                    ' the found DataRow.
                    If drv IsNot Nothing AndAlso drv.Row Is myrows(0) Then riga = r.Index
                Next
                DataGridView1.Rows(riga).Selected = True
                ' Setting CurrentCell moves the binding position to this row and scrolls it into
                ' view.
                DataGridView1.CurrentCell = DataGridView1(0, riga)
            Else
                DataGridView1.ClearSelection()
                DataGridView1.Rows(0).Selected = True
                DataGridView1.CurrentCell = DataGridView1(0, 0)
                ' When no row has the chosen RN, rntitolo is replaced by the RN of the first grid
                ' row (column 37), so it always names a row that exists.
                rntitolo = DataGridView1.Item(37, 0).Value
            End If
        End If
    End Sub
    Private Sub proprieta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proprieta.Click
        ' A new properties form is created on each click and is disposed of only by the garbage
        ' collector.
        Dim prtitoli As New f_proptitoli
        fscegli = 0
        DataGridView1.EndEdit()
        DataGridView1.BindingContext(DataGridView1.DataSource).EndCurrentEdit()
        ' The grid edits are saved before the modal dialog opens, and the grid is reloaded after
        ' it closes. Any changes made in the dialog then appear, and the reload cannot discard
        ' unsaved grid edits.
        DBAdapterTmp.Update(DBResultTmp, "Titoli")
        prtitoli.ShowDialog()
        Call LoadGrTitoli()
    End Sub
End Class
