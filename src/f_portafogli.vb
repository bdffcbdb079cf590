''' <summary>
''' Keeps a Windows form in step with the Portafogli table. The list on the left shows each
''' portfolio row by name. The fields, grid and analysis panels show the one named by
''' locportcurrent, whose record number is rnporttmp. Control runs from a list selection or a button
''' through SaveCampi, which writes the visible fields back to the row still named by
''' locportcurrent, and then to LoadTDati, which reads the next row and calls LoadGTitoli and
''' AnalisiAssetAttuale. okrefresh is held at 0 around every rebuild of the list done in code, so
''' the selection handler neither saves nor reloads midway. Two score panels weigh the target
''' percentages typed by the user against the actual percentages computed from holdings and latest
''' prices.
''' </summary>
Public Class f_portafogli

    ''' <summary>
    ''' Name of the portfolio whose data fills the fields. SaveCampi and the delete button find the
    ''' row by this name, so it must still hold the old name until the save has run.
    ''' </summary>
    Dim locportcurrent As String
    ''' <summary>
    ''' RN of the portfolio being shown. It keys the grid query, the analysis query and every
    ''' TitoliPortafoglio insert, and it is 0 when no row matched.
    ''' </summary>
    Dim rnporttmp As Long
    ''' <summary>
    ''' TitoliPortafoglio.RN of the grid row to reselect after the grid is reloaded, or 0 to fall
    ''' back to the first row.
    ''' </summary>
    Dim rntemp As Long
    ''' <summary>
    ''' Nonzero (-1, which is True) lets listaport_SelectedIndexChanged save and reload. 0 makes it
    ''' ignore changes caused by filling the list in code.
    ''' </summary>
    Dim okrefresh As Integer
    ''' <summary>
    ''' RN of each portfolio, stored at the same index as its name in listaport, so a list index
    ''' maps straight to a record number.
    ''' </summary>
    Dim vlistaport() As Long

    ''' <summary>
    ''' Closing the form by any route writes the shown portfolio back first, so edits are kept
    ''' without a separate save step.
    ''' </summary>
    Private Sub f_portafogli_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call SaveCampi()
    End Sub

    ''' <summary>
    ''' okrefresh stays 0 during loading, so setting the list text, which can move the selection,
    ''' does not save empty fields or load twice.
    ''' </summary>
    Private Sub f_portafogli_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        okrefresh = 0
        Call LoadLPortafogli()
        ' With no remembered portfolio, LoadLPortafogli has already set locportcurrent to the
        ' first name in alphabetical order, or left it empty when the table has no rows.
        If Trim$(PreferenzeGenerali.GeneraleNomeUltimoPortafoglio) = "" Then
            listaport.Text = locportcurrent
            Call LoadTDati()
        Else
            ' The remembered name is used as is. If no row has it, LoadTDati leaves rnporttmp at 0
            ' and clears the grid.
            locportcurrent = PreferenzeGenerali.GeneraleNomeUltimoPortafoglio
            Call LoadTDati()
            listaport.Text = locportcurrent
            l_prop.Text = locportcurrent
        End If
        okrefresh = -1
    End Sub
    ''' <summary>
    ''' Rebuilds listaport from the table ordered by name and fills vlistaport in the same order.
    ''' Callers that change names set okrefresh to 0 first, because clearing and refilling the items
    ''' can raise the selection event. With no rows at all, the fields are cleared and the tabs,
    ''' delete and activate buttons are disabled, so nothing can act on a missing portfolio.
    ''' </summary>
    Private Sub LoadLPortafogli()
        Dim cmd As OleDb.OleDbCommand
        Dim dat As OleDb.OleDbDataAdapter
        Dim ds As DataSet
        listaport.Items.Clear()
        cmd = New OleDb.OleDbCommand()
        cmd.Connection = DBConnessione2
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "SELECT Nome, RN FROM Portafogli ORDER BY Nome "
        dat = New OleDb.OleDbDataAdapter()
        dat.SelectCommand = cmd
        ds = New DataSet()
        dat.Fill(ds)
        If ds.Tables(0).Rows.Count > 0 Then
            ' Resized on every reload without Preserve, so RNs of renamed or deleted rows do not
            ' survive into the new list.
            ReDim vlistaport(ds.Tables(0).Rows.Count + 1)
            listaport.BeginUpdate()
            Dim dr As DataRow
            Dim i As Integer = 0
            For Each dr In ds.Tables(0).Rows
                ' Only when nothing is current does this pick a name, and the first row read wins
                ' because of the ORDER BY.
                If locportcurrent = "" Then
                    locportcurrent = Trim$(ChkDBNull(dr!Nome))
                End If
                listaport.Items.Add(Trim$(ChkDBNull(dr!Nome)))
                vlistaport(i) = dr!RN
                i = i + 1
            Next
            listaport.EndUpdate()
            TabControl1.Enabled = True
            ButtonElimina.Enabled = True
            ButtonAttiva.Enabled = True
        Else
            ' No portfolios: the fields are emptied and the editing controls disabled until
            ' ButtonNew inserts one.
            Call ClearCampi()
            TabControl1.Enabled = False
            ButtonElimina.Enabled = False
            ButtonAttiva.Enabled = False
        End If
        ds = Nothing
        dat = Nothing
        cmd = Nothing
    End Sub
    ''' <summary>
    ''' Looks the portfolio up by name and fills the fields and rnporttmp. rnporttmp is reset to 0
    ''' first, so an unknown name leaves the grid and analysis keyed on 0 rather than on the
    ''' previous portfolio. If several rows shared a name, the last one read would win. LoadGTitoli
    ''' and AnalisiAssetAttuale run after the loop because both read rnporttmp.
    ''' </summary>
    Private Sub LoadTDati()
        rnporttmp = 0
        Dim cmd As OleDb.OleDbCommand
        Dim dat As OleDb.OleDbDataAdapter
        Dim ds As DataSet
        cmd = New OleDb.OleDbCommand()
        cmd.Connection = DBConnessione2
        cmd.CommandType = CommandType.Text
        cmdsql = "SELECT * FROM Portafogli WHERE Nome=%s "
        SetParSQL(cmdsql, ClearPercent(locportcurrent))
        cmd.CommandText = cmdsql
        dat = New OleDb.OleDbDataAdapter()
        dat.SelectCommand = cmd
        ds = New DataSet()
        dat.Fill(ds)
        If ds.Tables(0).Rows.Count > 0 Then
            Dim dr As DataRow
            For Each dr In ds.Tables(0).Rows
                ' Setting the target percentage boxes below fires their TextChanged handlers, so
                ' the target score panel is recomputed field by field as the row loads.
                rnporttmp = dr!RN
                l_prop.Text = Trim$(ChkDBNull(dr!Nome))
                t_nome.Text = Trim$(ChkDBNull(dr!Nome))
                t_gestore.Text = Trim$(ChkDBNull(dr!Gestore))
                t_tipologia.Text = Trim$(ChkDBNull(dr!Tipologia))
                t_commento.Text = Trim$(ChkDBNull(dr!Commento))
                t_percsicav.Text = Trim$(dr!PercSicav)
                t_percazionari.Text = Trim$(dr!PercAzionari)
                t_percbilanciati.Text = Trim$(dr!PercBilanciati)
                t_percflessibili.Text = Trim$(dr!PercFlessibili)
                t_percobbligazionari.Text = Trim$(dr!PercObbligazionari)
                t_percliquidita.Text = Trim$(dr!PercLiquidita)
                ' The stored analysis text is shown only briefly: AnalisiAssetAttuale, called just
                ' after, recomputes l_analisi from the holdings and replaces it.
                l_analisi.Text = Trim$(ChkDBNull(dr!Analisi))
            Next
            Call LoadGTitoli()
            Call AnalisiAssetAttuale()
        Else
            ' No matching row: the prompt is shown and the grid is emptied, while the text fields
            ' keep whatever they held before.
            l_prop.Text = "Selezionare un Portafoglio ..."
            DataGridView1.DataSource = Nothing
        End If
        ds = Nothing
        dat = Nothing
        cmd = Nothing
    End Sub

    ''' <summary>
    ''' Makes the selected portfolio the active one for the rest of the program by storing its name
    ''' and RN in the preferences and in rnportafoglio. It does not change which portfolio is being
    ''' edited here.
    ''' </summary>
    Private Sub listaport_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles listaport.DoubleClick
        If listaport.Items.Count = 0 Then Exit Sub
        If listaport.SelectedItems.Count = 0 Then Exit Sub
        PreferenzeGenerali.GeneraleNomeUltimoPortafoglio = listaport.SelectedItem.ToString
        ' The RN comes from vlistaport by list index, which holds as long as the list and array
        ' were filled together by LoadLPortafogli.
        rnportafoglio = vlistaport(listaport.SelectedIndex)
        PreferenzeGenerali.GeneraleRNUltimoPortafoglio = rnportafoglio
        frmMain.ToolStripStatusLabel.Text = "Portafoglio Attivo:   " & PreferenzeGenerali.GeneraleNomeUltimoPortafoglio
    End Sub
    ''' <summary>
    ''' User selection: the portfolio being left is saved while locportcurrent still names it, and
    ''' only then is locportcurrent switched and the new one loaded. Swapping these steps would
    ''' write the old fields onto the newly chosen row.
    ''' </summary>
    Private Sub listaport_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles listaport.SelectedIndexChanged
        If IsNothing(listaport.SelectedItem) Then Exit Sub
        Dim locname As String = listaport.SelectedItem.ToString
        ' okrefresh is 0 during rebuilds done in code, so only real user selections get past this
        ' test.
        If okrefresh Then
            TabControl1.Enabled = True
            ButtonElimina.Enabled = True
            ButtonAttiva.Enabled = True
            Call SaveCampi()
            locportcurrent = locname
            l_prop.Text = locportcurrent
            Call LoadTDati()
        End If
    End Sub
    ''' <summary>
    ''' Empties both the target and the actual percentage boxes and both analysis labels; the
    ''' progress bars keep their values. Each cleared target box fires AnalisiAssetPrevisto, which,
    ''' with every Val at 0, writes STATICO. l_analisip is cleared last, so it ends empty.
    ''' </summary>
    Private Sub ClearCampi()
        t_nome.Text = ""
        t_gestore.Text = ""
        t_tipologia.Text = ""
        t_commento.Text = ""
        t_percsicav.Text = ""
        t_percazionari.Text = ""
        t_percbilanciati.Text = ""
        t_percflessibili.Text = ""
        t_percobbligazionari.Text = ""
        t_percliquidita.Text = ""
        l_analisi.Text = ""
        t_percsicava.Text = ""
        t_percazionaria.Text = ""
        t_percbilanciatia.Text = ""
        t_percflessibilia.Text = ""
        t_percobbligazionaria.Text = ""
        t_percliquiditaa.Text = ""
        l_analisip.Text = ""
    End Sub
    Private Sub SaveCampi()
        ' A new name already held by another portfolio is not accepted, and the old name is kept.
        If locportcurrent <> Trim$(t_nome.Text) Then
            ' The query skips the portfolio's own RN, so keeping or re-saving one's own name never
            ' counts as a clash.
            If LeggiTabella(DBConnessione2, "SELECT RN FROM Portafogli WHERE Nome=? AND RN<>?", ClearPercent(CheckBlankSQL(Trim$(t_nome.Text))), rnporttmp).Rows.Count > 0 Then
                MsgBox("Portafoglio " & UCase$(Trim$(t_nome.Text)) & " già presente !!!", MsgBoxStyle.Critical, PGLABEL)
                t_nome.Text = locportcurrent
            End If
        End If
        ' WHERE Nome takes the old name from locportcurrent, so a rename and the other field
        ' changes are written by one statement.
        cmdsql = "UPDATE Portafogli SET " &
                "Nome=%s, " &
                "Gestore=%s, " &
                "Tipologia=%s, " &
                "Commento=%s, " &
                "PercSICAV=%n, " &
                "PercAzionari=%n, " &
                "PercBilanciati=%n, " &
                "PercFlessibili=%n, " &
                "PercObbligazionari=%n, " &
                "PercLiquidita=%n, " &
                "Analisi=%s WHERE Nome=%s "
        ' Percentages go through Val, so text that is not a number is stored as 0, and "12,5" is
        ' stored as 12 because Val stops at the comma. The values are passed to SetParSQL in the
        ' same order as the %s and %n markers in cmdsql.
        SetParSQL(cmdsql, CheckBlankSQL(ClearPercent(Trim$(t_nome.Text))), ClearPercent(CheckBlankSQL(Trim$(t_gestore.Text))), ClearPercent(CheckBlankSQL(Trim$(t_tipologia.Text))), ClearPercent(CheckBlankSQL(Trim$(t_commento.Text))), Val(t_percsicav.Text), Val(t_percazionari.Text), Val(t_percbilanciati.Text), Val(t_percflessibili.Text), Val(t_percobbligazionari.Text), Val(t_percliquidita.Text), CheckBlankSQL(Trim$(l_analisi.Text)), ClearPercent(CheckBlankSQL(Trim$(locportcurrent))))
        Dim command As New OleDb.OleDbCommand()
        With command
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
            .ExecuteNonQuery()
        End With
        command = Nothing
        ' A rename changes the list's order and text, so the list is rebuilt with okrefresh at 0.
        ' Otherwise the rebuilt selection would call back into SaveCampi.
        If locportcurrent <> Trim$(t_nome.Text) Then
            okrefresh = 0
            Call LoadLPortafogli()
            okrefresh = -1
        End If
        ' From here on locportcurrent again matches the stored row: the new name, or the old one
        ' if the rename was refused and t_nome was reset.
        locportcurrent = Trim$(t_nome.Text)
        fscegli = 0
    End Sub

    ''' <summary>
    ''' Close raises FormClosing, which runs SaveCampi again with the same values.
    ''' </summary>
    Private Sub ButtonChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonChiudi.Click
        Call SaveCampi()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Same activation as a double-click on the list, using the list's current selection and its
    ''' index into vlistaport.
    ''' </summary>
    Private Sub ButtonAttiva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAttiva.Click
        fscegli = 0
        PreferenzeGenerali.GeneraleNomeUltimoPortafoglio = listaport.SelectedItem.ToString
        rnportafoglio = vlistaport(listaport.SelectedIndex)
        PreferenzeGenerali.GeneraleRNUltimoPortafoglio = rnportafoglio
        frmMain.ToolStripStatusLabel.Text = "Portafoglio Attivo:   " & PreferenzeGenerali.GeneraleNomeUltimoPortafoglio
    End Sub
    Private Sub ButtonElimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElimina.Click
        If SeiSicuroNo("Vuoi veramente eliminare il Portafoglio " & Trim$(locportcurrent) & " ?") Then
            ' If the active portfolio is being deleted, the active state is cleared so the
            ' preferences and rnportafoglio do not point at a row that is about to go.
            If locportcurrent = PreferenzeGenerali.GeneraleNomeUltimoPortafoglio Then
                PreferenzeGenerali.GeneraleNomeUltimoPortafoglio = ""
                rnportafoglio = 0
                PreferenzeGenerali.GeneraleRNUltimoPortafoglio = 0
                frmMain.ToolStripStatusLabel.Text = "Nessun Portafoglio Attivo."
            End If
            ' The row is removed by the name held in locportcurrent, matching how SaveCampi finds
            ' it.
            cmdsql = "DELETE FROM Portafogli WHERE Nome=%s "
            SetParSQL(cmdsql, ClearPercent(CheckBlankSQL(Trim$(locportcurrent))))
            Dim command As New OleDb.OleDbCommand()
            With command
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            command = Nothing
            okrefresh = 0
            ' Emptying locportcurrent makes LoadLPortafogli pick the first remaining name, which
            ' LoadTDati then loads. With no rows left, the fields are cleared and the controls
            ' disabled.
            locportcurrent = ""
            Call LoadLPortafogli()
            listaport.Text = locportcurrent
            Call LoadTDati()
            l_prop.Text = locportcurrent
            okrefresh = -1
        End If
    End Sub
    ''' <summary>
    ''' Creates a portfolio with a unique name of at most 30 characters. It saves the current one
    ''' first, inserts a row holding only Nome, takes its RN, rebuilds the list quietly and leaves
    ''' the empty new portfolio in the fields with focus on the manager box.
    ''' </summary>
    Private Sub ButtonNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNew.Click
        Dim locname As String = ""
        locname = InputBox("Digita il Nome del nuovo Portafoglio:" & vbCrLf & " (massimo 30 caratteri)", "Creazione di un nuovo Portafoglio ...")
        ' An empty reply, including Cancel on the InputBox, creates nothing.
        If locname = "" Then Exit Sub
        If Len(locname) > 30 Then
            locname = Mid(locname, 1, 30)
        End If
        Dim cmd As OleDb.OleDbCommand
        Dim dat As OleDb.OleDbDataAdapter
        Dim ds As DataSet
        cmd = New OleDb.OleDbCommand()
        cmd.Connection = DBConnessione2
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "SELECT Nome FROM Portafogli ORDER BY Nome"
        dat = New OleDb.OleDbDataAdapter()
        dat.SelectCommand = cmd
        ds = New DataSet()
        dat.Fill(ds)
        ' Duplicate check, ignoring case. Each pass refills the names and scans them. On a match
        ' the user is asked again and GoTo tro jumps to Loop with trovato True, so a fresh pass
        ' starts with the new name. Only a full pass with no match leaves trovato False. An empty
        ' table skips the check.
        If ds.Tables(0).Rows.Count > 0 Then
            Dim trovato As Boolean = True
            Do While trovato
                ds = New DataSet()
                dat.Fill(ds)
                Dim dr As DataRow
                For Each dr In ds.Tables(0).Rows
                    If UCase$(locname) = UCase$(Trim$(ChkDBNull(dr!Nome))) Then
                        locname = ""
                        locname = InputBox("Portafoglio " & UCase$(Trim$(ChkDBNull(dr!Nome))) & " già presente !!!  Digitare un Nome diverso da quelli già utilizzati in Archivio:", "Inserisci il Nome", locname)
                        ' Giving up on the retry prompt cancels the whole creation, with nothing
                        ' saved or inserted.
                        If locname = "" Then
                            ds = Nothing
                            dat = Nothing
                            cmd = Nothing
                            Exit Sub
                        End If
                        If Len(locname) > 30 Then
                            locname = Mid(locname, 1, 30)
                        End If
                        trovato = True
                        GoTo tro
                    Else
                        trovato = False
                    End If
                Next
tro:
            Loop
        End If
        ds = Nothing
        dat = Nothing
        cmd = Nothing
        TabControl1.Enabled = True
        ButtonElimina.Enabled = True
        ButtonAttiva.Enabled = True
        ' The portfolio being left is written back before the fields are cleared and
        ' locportcurrent changes, so it keeps its own values.
        Call SaveCampi()
        Call ClearCampi()
        locname = CheckBlankSQL(Trim$(locname))
        If Len(locname) > 30 Then
            locname = Mid(locname, 1, 30)
        End If
        cmdsql = "INSERT INTO Portafogli (Nome) VALUES (%s) "
        SetParSQL(cmdsql, ClearPercent(CheckBlankSQL(Trim$(locname))))
        cmd = New OleDb.OleDbCommand()
        With cmd
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
            .ExecuteNonQuery()
        End With
        cmd = Nothing
        cmd = New OleDb.OleDbCommand()
        cmd.Connection = DBConnessione2
        cmd.CommandType = CommandType.Text
        ' The new row's RN is taken as the highest RN in the table, read straight after the
        ' insert.
        cmdsql = "SELECT RN FROM Portafogli ORDER BY RN DESC"
        cmd.CommandText = cmdsql
        dat = New OleDb.OleDbDataAdapter()
        dat.SelectCommand = cmd
        ds = New DataSet()
        dat.Fill(ds)
        If ds.Tables(0).Rows.Count > 0 Then
            rnporttmp = ds.Tables(0).Rows(0).Item(0)
        End If
        ds = Nothing
        dat = Nothing
        cmd = Nothing
        ' The list is rebuilt with the new name while okrefresh is 0, and the grid is loaded for
        ' the new rnporttmp, so it shows no titles.
        okrefresh = 0
        Call LoadLPortafogli()
        Call LoadGTitoli()
        okrefresh = -1
        ' locportcurrent is set only after the reload, so the next SaveCampi updates the new row
        ' by this name.
        locportcurrent = Trim$(locname)
        l_prop.Text = locportcurrent
        t_nome.Text = locportcurrent
        t_gestore.Focus()
    End Sub
    ''' <summary>
    ''' Binds the grid to the titles linked to rnporttmp, ordered by their position NP. Columns 3 to
    ''' 7 are hidden but read by index elsewhere: 5 is the title RN, 6 is NP and 7 is the
    ''' TitoliPortafoglio.RN of the link. Reordering the SELECT list would break those reads.
    ''' </summary>
    Private Sub LoadGTitoli()
        Dim valcmd As OleDb.OleDbCommand
        Dim dat As OleDb.OleDbDataAdapter
        Cursor.Current = Cursors.WaitCursor
        DataGridView1.DataSource = Nothing
        ' rnporttmp is put into the SQL text with Str$, and Trim$ drops the leading space Str$
        ' adds for positive numbers.
        dat = New OleDb.OleDbDataAdapter("SELECT Titoli.Nome, Titoli.Tipo, Titoli.Paniere, Titoli.RN, TitoliPortafoglio.RNPortafoglio, TitoliPortafoglio.RNTitolo, TitoliPortafoglio.NP, TitoliPortafoglio.RN FROM Titoli, TitoliPortafoglio WHERE Titoli.RN=TitoliPortafoglio.RNTitolo AND TitoliPortafoglio.RNPortafoglio=" & Trim$(Str$(rnporttmp)) & " ORDER BY TitoliPortafoglio.NP", DBConnessione2)
        Dim ds As New DataSet()
        dat.Fill(ds, "Lista")
        DataGridView1.DataSource = ds.Tables("Lista")
        ds = Nothing
        dat = Nothing
        valcmd = Nothing
        DataGridView1.RowHeadersVisible = False
        DataGridView1.RowTemplate.Height = 18
        DataGridView1.Columns(0).Width = 280
        DataGridView1.Columns(1).Width = 60
        DataGridView1.Columns(2).Width = 160
        DataGridView1.Columns(3).Visible = False
        DataGridView1.Columns(4).Visible = False
        DataGridView1.Columns(5).Visible = False
        DataGridView1.Columns(6).Visible = False
        DataGridView1.Columns(7).Visible = False
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Removes the selected title from this portfolio. Its operations for this portfolio are
    ''' deleted first, then the link row. The RN of the row below is remembered so that, after the
    ''' grid reloads, the selection lands on the title that took its place. Deleting the last row
    ''' selects the first row instead.
    ''' </summary>
    Private Sub eliminatitolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles eliminatitolo.Click
        Call SaveCampi()
        If DataGridView1.CurrentCell Is Nothing Then Exit Sub
        ' The last row has no neighbour below, so rntemp is set to 0 to ask for the first row
        ' after the reload.
        If DataGridView1.CurrentCell.RowIndex = (DataGridView1.Rows.Count - 1) Then
            rntemp = 0
        Else
            rntemp = DataGridView1.Item(7, (DataGridView1.CurrentCell.RowIndex + 1)).Value
        End If
        If DataGridView1.Rows.Count > 0 Then
            ' Operations are matched by title RN and portfolio together, so the same title's
            ' operations in other portfolios stay.
            cmdsql = "DELETE FROM Operazioni WHERE RNTitolo=%n AND RNPortafoglio=%n "
            SetParSQL(cmdsql, DataGridView1.Item(5, DataGridView1.CurrentCell.RowIndex).Value, rnporttmp)
            Dim command As New OleDb.OleDbCommand()
            With command
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            command = Nothing
            cmdsql = "DELETE FROM TitoliPortafoglio WHERE RN=%n "
            SetParSQL(cmdsql, DataGridView1.Item(7, DataGridView1.CurrentCell.RowIndex).Value)
            Dim command1 As New OleDb.OleDbCommand()
            With command1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            command1 = Nothing
            Call LoadGTitoli()
            ' An empty grid after the delete leaves nothing to select, so the method returns
            ' before fscegli is reset.
            If rntemp = 0 Then
                If DataGridView1.Rows.Count > 0 Then
                    DataGridView1.CurrentCell = DataGridView1.Item(0, 0)
                Else
                    Exit Sub
                End If
            Else
                Call CercaRNTitolo()
            End If
            fscegli = 0
        End If
    End Sub
    ''' <summary>
    ''' Reselects the grid row whose TitoliPortafoglio.RN equals rntemp by searching the bound
    ''' DataTable and mapping the found row's table index to the grid row. If no row matches, the
    ''' first row is selected and rntemp is updated to its RN, so the next lookup starts from the
    ''' row actually shown.
    ''' </summary>
    Private Sub CercaRNTitolo()
        If DataGridView1.Rows.Count > 0 Then
            Dim ricercars As System.Data.DataRow() = DataGridView1.DataSource.Select("TitoliPortafoglio.RN = " & Trim$(Str$(rntemp)))
            If ricercars.Length > 0 Then
                DataGridView1.ClearSelection()
                DataGridView1.Rows(DataGridView1.DataSource.Rows.IndexOf(ricercars(0))).Selected = True
                DataGridView1.CurrentCell = DataGridView1.Item(0, DataGridView1.DataSource.Rows.IndexOf(ricercars(0)))
            Else
                DataGridView1.ClearSelection()
                DataGridView1.Rows(0).Selected = True
                DataGridView1.CurrentCell = DataGridView1.Item(0, 0)
                rntemp = DataGridView1.Item(7, 0).Value
            End If
        End If
    End Sub
    ''' <summary>
    ''' Moves the selected title one place up by swapping its NP with the row above. rntemp holds
    ''' the moved row's link RN, so after the reload CercaRNTitolo keeps it selected in its new
    ''' position.
    ''' </summary>
    Private Sub muovisu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muovisu.Click
        If DataGridView1.CurrentCell Is Nothing Then Exit Sub
        If DataGridView1.CurrentCell.RowIndex = 0 Then Exit Sub
        rntemp = DataGridView1.Item(7, DataGridView1.CurrentCell.RowIndex).Value
        If DataGridView1.Rows.Count > 0 Then
            cmdsql = "UPDATE TitoliPortafoglio SET NP=%n WHERE RN=%n "
            ' Both UPDATEs read the grid before it is reloaded, so each uses the NP values from
            ' before the swap. With the row above at NP 3 and the current row at NP 5, the current
            ' row gets 3 and the row above gets 5.
            SetParSQL(cmdsql, DataGridView1.Item(6, DataGridView1.CurrentCell.RowIndex - 1).Value, DataGridView1.Item(7, DataGridView1.CurrentCell.RowIndex).Value)
            Dim command As New OleDb.OleDbCommand()
            With command
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            command = Nothing
            cmdsql = "UPDATE TitoliPortafoglio SET NP=%n WHERE RN=%n "
            SetParSQL(cmdsql, DataGridView1.Item(6, DataGridView1.CurrentCell.RowIndex).Value, DataGridView1.Item(7, DataGridView1.CurrentCell.RowIndex - 1).Value)
            Dim command1 As New OleDb.OleDbCommand()
            With command1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            command1 = Nothing
            Call LoadGTitoli()
            If rntemp = 0 Then
                If DataGridView1.Rows.Count > 0 Then
                    DataGridView1.CurrentCell = DataGridView1.Item(0, 0)
                Else
                    Exit Sub
                End If
            Else
                Call CercaRNTitolo()
            End If
            fscegli = 0
        End If
    End Sub
    ''' <summary>
    ''' Mirror of muovisu: swaps the selected row's NP with the row below and keeps the moved row
    ''' selected after the reload.
    ''' </summary>
    Private Sub muovigiu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muovigiu.Click
        If DataGridView1.CurrentCell Is Nothing Then Exit Sub
        If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then Exit Sub
        rntemp = DataGridView1.Item(7, DataGridView1.CurrentCell.RowIndex).Value
        If DataGridView1.Rows.Count > 0 Then
            cmdsql = "UPDATE TitoliPortafoglio SET NP=%n WHERE RN=%n "
            ' As in muovisu, both values come from the grid before the reload. With NP 2 here and
            ' NP 4 below, this row becomes 4 and the row below becomes 2.
            SetParSQL(cmdsql, DataGridView1.Item(6, DataGridView1.CurrentCell.RowIndex + 1).Value, DataGridView1.Item(7, DataGridView1.CurrentCell.RowIndex).Value)
            Dim command As New OleDb.OleDbCommand()
            With command
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            command = Nothing
            cmdsql = "UPDATE TitoliPortafoglio SET NP=%n WHERE RN=%n "
            SetParSQL(cmdsql, DataGridView1.Item(6, DataGridView1.CurrentCell.RowIndex).Value, DataGridView1.Item(7, DataGridView1.CurrentCell.RowIndex + 1).Value)
            Dim command1 As New OleDb.OleDbCommand()
            With command1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            command1 = Nothing
            Call LoadGTitoli()
            If rntemp = 0 Then
                If DataGridView1.Rows.Count > 0 Then
                    DataGridView1.CurrentCell = DataGridView1.Item(0, 0)
                Else
                    Exit Sub
                End If
            Else
                Call CercaRNTitolo()
            End If
            fscegli = 0
        End If
    End Sub

    ''' <summary>
    ''' Adds titles to the shown portfolio. A Yes answer adds the single title chosen in f_scegli. A
    ''' No answer adds every title that shares the chosen title's Paniere. New links take the next
    ''' NP after the grid's last row, or 0 when the grid is empty.
    ''' </summary>
    Private Sub aggiungi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aggiungi.Click
        Dim cmd As OleDb.OleDbCommand
        Dim dat As OleDb.OleDbDataAdapter
        Dim ds As DataSet
        Call SaveCampi()
        If SeiSicuro("Aggiungere un singolo Titolo alla Lista del Portafoglio Corrente ?   Premere No per inserire un intero Paniere di Titoli ...") Then
            insersing = True
        Else
            insersing = False
        End If
        f_scegli.ShowDialog()
        ' rntitolo is 0 when the chooser dialog picked nothing, and then no rows are inserted.
        If rntitolo = 0 Then Exit Sub
        If insersing Then
            cmdsql = "INSERT INTO TitoliPortafoglio (RNTitolo, RNPortafoglio, NP) VALUES (%n, %n, %n) "
            ' New positions follow the last row's NP. The grid is ordered by NP, so that row holds
            ' the largest one.
            If DataGridView1.Rows.Count = 0 Then
                SetParSQL(cmdsql, rntitolo, rnporttmp, 0)
            Else
                SetParSQL(cmdsql, rntitolo, rnporttmp, DataGridView1.Item(6, DataGridView1.Rows.Count - 1).Value + 1)
            End If
            Dim command As New OleDb.OleDbCommand()
            With command
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            command = Nothing
        Else
            Dim pan As String
            Dim scegli As Long
            cmd = New OleDb.OleDbCommand()
            cmd.Connection = DBConnessione2
            cmd.CommandType = CommandType.Text
            cmdsql = "SELECT Paniere, RN FROM Titoli WHERE RN=%n "
            SetParSQL(cmdsql, rntitolo)
            cmd.CommandText = cmdsql
            dat = New OleDb.OleDbDataAdapter()
            dat.SelectCommand = cmd
            ds = New DataSet()
            dat.Fill(ds)
            If ds.Tables(0).Rows.Count > 0 Then
                ' The chosen title's Paniere is looked up first, then all titles in that Paniere
                ' are read in name order.
                pan = ds.Tables(0).Rows(0).Item(0)
            End If
            ds = Nothing
            dat = Nothing
            cmd = Nothing
            cmd = New OleDb.OleDbCommand()
            cmd.Connection = DBConnessione2
            cmd.CommandType = CommandType.Text
            cmdsql = "SELECT Paniere, RN FROM Titoli WHERE Paniere=%s ORDER BY Nome "
            SetParSQL(cmdsql, ClearPercent(pan))
            cmd.CommandText = cmdsql
            dat = New OleDb.OleDbDataAdapter()
            dat.SelectCommand = cmd
            ds = New DataSet()
            dat.Fill(ds)
            scegli = 0
            If ds.Tables(0).Rows.Count > 0 Then
                Dim dr As DataRow
                For Each dr In ds.Tables(0).Rows
                    scegli += 1
                    cmdsql = "INSERT INTO TitoliPortafoglio (RNTitolo, RNPortafoglio, NP) VALUES (%n, %n, %n) "
                    If DataGridView1.Rows.Count = 0 Then
                        SetParSQL(cmdsql, dr!RN, rnporttmp, 0)
                    Else
                        SetParSQL(cmdsql, dr!RN, rnporttmp, DataGridView1.Item(6, DataGridView1.Rows.Count - 1).Value + 1)
                    End If
                    Dim command As New OleDb.OleDbCommand()
                    With command
                        .Connection = DBConnessione2
                        .CommandType = CommandType.Text
                        .CommandText = cmdsql
                        .ExecuteNonQuery()
                    End With
                    command = Nothing
                    ' The grid is reloaded after each insert, so the next title's NP comes from
                    ' the row just added. With a last NP of 4, three titles in the Paniere get 5,
                    ' 6 and 7.
                    Call LoadGTitoli()
                Next
            End If
            ds = Nothing
            dat = Nothing
            cmd = Nothing
        End If
        Call LoadGTitoli()
        ' The newest addition is the last row in NP order, so it becomes the current cell.
        DataGridView1.CurrentCell = DataGridView1.Item(0, DataGridView1.Rows.Count - 1)
        fscegli = 0
    End Sub
    ''' <summary>
    ''' Opens the deletion form as a child of the main window, with its list caption set for
    ''' portfolios.
    ''' </summary>
    Private Sub eliminazioni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles eliminazioni.Click
        f_elimina.MdiParent = frmMain
        f_elimina.listacanc.Text = "ELIMINA PORTAFOGLI"
        f_elimina.Show()
    End Sub
    ''' <summary>
    ''' After the modal generator dialog closes, both the target and the actual panels are
    ''' recomputed from the current fields.
    ''' </summary>
    Private Sub ButtonGeneraAsset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGeneraAsset.Click
        Dim dlg As New f_genass
        dlg.ShowDialog()
        Call AnalisiAssetPrevisto()
        Call AnalisiAssetAttuale()
    End Sub
    ''' <summary>
    ''' Reads a .maa model into the six target boxes, one line each, in this order: SICAV, azionari,
    ''' bilanciati, flessibili, obbligazionari, liquidità, the same order ButtonSalvaAsset writes. A
    ''' shorter file leaves the remaining boxes unchanged. Each assignment fires
    ''' AnalisiAssetPrevisto.
    ''' </summary>
    Private Sub ButtonCaricaAsset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCaricaAsset.Click
        Dim dlg As New OpenFileDialog
        dlg.Title = "Carica un Asset Allocation da un File Modello ..."
        dlg.InitialDirectory = path_db & "Modelli"
        dlg.AddExtension = True
        dlg.DefaultExt = "maa"
        dlg.Multiselect = False
        dlg.Filter = "File Modello Asset Allocation (*.maa)|*.maa"
        If dlg.ShowDialog(Me) = DialogResult.OK Then
            Dim locpercorso As String = dlg.FileName
            Dim inputstring As System.IO.StreamReader
            inputstring = My.Computer.FileSystem.OpenTextFileReader(locpercorso)
            If inputstring.EndOfStream = False Then
                t_percsicav.Text = inputstring.ReadLine()
            End If
            If inputstring.EndOfStream = False Then
                t_percazionari.Text = inputstring.ReadLine()
            End If
            If inputstring.EndOfStream = False Then
                t_percbilanciati.Text = inputstring.ReadLine()
            End If
            If inputstring.EndOfStream = False Then
                t_percflessibili.Text = inputstring.ReadLine()
            End If
            If inputstring.EndOfStream = False Then
                t_percobbligazionari.Text = inputstring.ReadLine()
            End If
            If inputstring.EndOfStream = False Then
                t_percliquidita.Text = inputstring.ReadLine()
            End If
            inputstring.Close()
        End If
    End Sub
    ''' <summary>
    ''' Writes the six target boxes to a .maa model, one value per CRLF-terminated line, in the
    ''' order ButtonCaricaAsset reads them back.
    ''' </summary>
    Private Sub ButtonSalvaAsset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSalvaAsset.Click
        Dim dlg As New SaveFileDialog
        dlg.Title = "Salva l'Asset Allocation corrente su di un Modello ..."
        dlg.InitialDirectory = path_db & "Modelli"
        dlg.AddExtension = True
        dlg.DefaultExt = "maa"
        dlg.OverwritePrompt = True
        dlg.Filter = "File Modello Asset Allocation (*.maa)|*.maa"
        If dlg.ShowDialog(Me) = DialogResult.OK Then
            Dim locpercorso As String = dlg.FileName
            ' WriteAllText is called with append set to True, so an existing file is deleted
            ' first. Otherwise the six new lines would follow the old ones and loading would read
            ' the old values.
            If My.Computer.FileSystem.FileExists(locpercorso) Then
                Kill(locpercorso)
            End If
            Dim locasset As String = ""
            locasset = t_percsicav.Text & vbCrLf
            locasset = locasset & t_percazionari.Text & vbCrLf
            locasset = locasset & t_percbilanciati.Text & vbCrLf
            locasset = locasset & t_percflessibili.Text & vbCrLf
            locasset = locasset & t_percobbligazionari.Text & vbCrLf
            locasset = locasset & t_percliquidita.Text & vbCrLf
            My.Computer.FileSystem.WriteAllText(locpercorso, locasset, True)
        End If
    End Sub
    ''' <summary>
    ''' Scores the target allocation typed in the six boxes: each percentage from Val is multiplied
    ''' by its weight and the products are summed. The sum drives PBar2, capped at 469, and picks
    ''' one of six labels for l_analisip. On Error Resume Next makes any failing statement be
    ''' skipped instead of raised.
    ''' </summary>
    Private Sub AnalisiAssetPrevisto()
        On Error Resume Next
        Dim sicavp As Single = 0
        Dim azionarip As Single = 0
        Dim bilanciatip As Single = 0
        Dim flessibilip As Single = 0
        Dim obbligazionarip As Single = 0
        Dim liquiditap As Single = 0
        Dim spp As Single = 0
        Dim ptp As Integer = 0
        sicavp = Val(t_percsicav.Text)
        azionarip = Val(t_percazionari.Text)
        bilanciatip = Val(t_percbilanciati.Text)
        flessibilip = Val(t_percflessibili.Text)
        obbligazionarip = Val(t_percobbligazionari.Text)
        liquiditap = Val(t_percliquidita.Text)
        ' Example: 40 azionari, 40 obbligazionari and 20 liquidità give 40*4.69 + 40*0.58 +
        ' 20*0.21 = 187.6 + 23.2 + 4.2 = 215, so PBar2 shows 215 and the label is EQUILIBRATO.
        spp = sicavp * 5.0
        spp = spp + azionarip * 4.69
        spp = spp + bilanciatip * 2.44
        spp = spp + flessibilip * 1.3
        spp = spp + obbligazionarip * 0.58
        spp = spp + liquiditap * 0.21
        ptp = CInt(spp)
        ' A score above 469 is drawn as 469. For example, 100 in SICAV scores 500 and fills the
        ' bar.
        If ptp > 469 Then
            PBar2.Value = 469
        Else
            PBar2.Value = CInt(ptp)
        End If
        ' Six bands about 78.17 wide, with the last one open above 390.833. A negative score falls
        ' in no band, and the label keeps its previous text.
        If spp >= 0 And spp < 78.1666 Then
            l_analisip.Text = "STATICO"
        ElseIf spp >= 78.1666 And spp < 156.3332 Then
            l_analisip.Text = "PRUDENTE"
        ElseIf spp >= 156.3332 And spp < 234.4998 Then
            l_analisip.Text = "EQUILIBRATO"
        ElseIf spp >= 234.4998 And spp < 312.6664 Then
            l_analisip.Text = "DINAMICO"
        ElseIf spp >= 312.6664 And spp < 390.833 Then
            l_analisip.Text = "AGGRESSIVO"
        ElseIf spp >= 390.833 Then
            l_analisip.Text = "SPECULATIVO"
        End If
    End Sub
    ''' <summary>
    ''' Scores the actual allocation of rnporttmp. Each title's position value is its summed Quote
    ''' times its latest Chiusura, and that value is added to a bucket chosen by Tipo, or by Paniere
    ''' for funds. The buckets are turned into percentages, shown beside the targets in colour, and
    ''' weighted with the same factors and bands as AnalisiAssetPrevisto into PBar1 and l_analisi.
    ''' </summary>
    Private Sub AnalisiAssetAttuale()
        On Error Resume Next
        Dim pesot As Single = 0
        Dim bilanciatia As Single = 0
        Dim flessibilia As Single = 0
        Dim obbligazionariaa As Single = 0
        Dim liquiditaa As Single = 0
        Dim spa As Single = 0
        Dim pcv As Single = 0
        Dim pta As Integer = 0
        Dim valcmd1 As OleDb.OleDbCommand
        Dim dat1 As OleDb.OleDbDataAdapter
        Dim ds1 As DataSet
        Dim valcmd2 As OleDb.OleDbCommand
        Dim dat2 As OleDb.OleDbDataAdapter
        Dim ds2 As DataSet
        Dim dr As DataRow
        valcmd1 = New OleDb.OleDbCommand()
        valcmd1.Connection = DBConnessione2
        valcmd1.CommandType = CommandType.Text
        ' One row per title held in this portfolio, giving the total Quote over its operations.
        ' HAVING keeps only titles whose First operation Tipo is 'A' and whose First RNOperazione
        ' is 0. Column 4 is Titoli.RN, used for the price lookup.
        valcmd1.CommandText = "SELECT Sum(Operazioni.Quote) AS SommaDiQuote, " & _
                        "First(Titoli.Tipo) AS PrimoDiTipo, " & _
                        "First(Titoli.Paniere) AS PrimoDiPaniere, " & _
                        "First(Titoli.Nome) AS PrimoDiNome, " & _
                        "Titoli.RN, " & _
                        "First(Operazioni.Tipo) AS PrimoDiOperTipo, " & _
                        "First(Operazioni.RNOperazione) AS PrimoDiRNOper " & _
                        "FROM Titoli INNER JOIN (Portafogli INNER JOIN Operazioni ON Portafogli.RN = Operazioni.RNPortafoglio) ON Titoli.RN = Operazioni.RNTitolo " & _
                        "WHERE (((Portafogli.RN)=" & Trim$(Str$(rnporttmp)) & ")) " & _
                        "GROUP BY Titoli.RN " & _
                        "HAVING (((First(Operazioni.Tipo))='A') AND ((First(Operazioni.RNOperazione))=0)) " & _
                        "ORDER BY First(Titoli.Nome) "
        dat1 = New OleDb.OleDbDataAdapter()
        dat1.SelectCommand = valcmd1
        ds1 = New DataSet()
        dat1.Fill(ds1)
        If ds1.Tables(0).Rows.Count > 0 Then
            Dim riga As Integer = 0
            For Each dr In ds1.Tables(0).Rows
                pcv = 0
                valcmd2 = New OleDb.OleDbCommand()
                valcmd2.Connection = DBConnessione2
                valcmd2.CommandType = CommandType.Text
                ' Latest closing price of the title. With no price rows, pcv stays 0, so the title
                ' adds nothing.
                cmdsql = "SELECT TOP 1 Data, Chiusura FROM Valori WHERE RNTitolo=%n ORDER BY Data DESC "
                SetParSQL(cmdsql, dr.Item(4))
                valcmd2.CommandText = cmdsql
                dat2 = New OleDb.OleDbDataAdapter()
                dat2.SelectCommand = valcmd2
                ds2 = New DataSet()
                dat2.Fill(ds2)
                If ds2.Tables(0).Rows.Count > 0 Then
                    pcv = ds2.Tables(0).Rows(ds2.Tables(0).Rows.Count - 1).Item(1)
                End If
                ds2 = Nothing
                dat2 = Nothing
                valcmd2 = Nothing
                ' Position value, for example 120 quote at a close of 25 gives 3000.
                pcv = dr.Item(0) * pcv
                ' Bucket choice: TITOLO, ETF and funds whose Paniere starts with A go to the
                ' azionaria share. Funds starting with B, F, O or L go to bilanciati, flessibili,
                ' obbligazionari or liquidità. OBBLIGAZIONE also goes to obbligazionari. An empty
                ' Tipo, or a fund with an empty Paniere, is skipped.
                If Trim$(ChkDBNull(dr.Item(1))) = "" Then
                    GoTo salta
                Else
                    If Trim$(ChkDBNull(dr.Item(1))) = "TITOLO" Then
                        pesot = pesot + pcv
                    Else
                        If Trim$(ChkDBNull(dr.Item(1))) = "ETF" Then
                            pesot = pesot + pcv
                        Else
                            If Trim$(ChkDBNull(dr.Item(1))) = "FONDO" Then
                                If Trim$(ChkDBNull(dr.Item(2))) = "" Then
                                    GoTo salta
                                Else
                                    If Mid$(UCase$(Trim$(ChkDBNull(dr.Item(2)))), 1, 1) = "A" Then
                                        pesot = pesot + pcv
                                    Else
                                        If Mid$(UCase$(Trim$(ChkDBNull(dr.Item(2)))), 1, 1) = "B" Then
                                            bilanciatia = bilanciatia + pcv
                                        Else
                                            If Mid$(UCase$(Trim$(ChkDBNull(dr.Item(2)))), 1, 1) = "F" Then
                                                flessibilia = flessibilia + pcv
                                            Else
                                                If Mid$(UCase$(Trim$(ChkDBNull(dr.Item(2)))), 1, 1) = "O" Then
                                                    obbligazionariaa = obbligazionariaa + pcv
                                                Else
                                                    If Mid$(UCase$(Trim$(ChkDBNull(dr.Item(2)))), 1, 1) = "L" Then
                                                        liquiditaa = liquiditaa + pcv
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            Else
                                If Trim$(ChkDBNull(dr.Item(1))) = "OBBLIGAZIONE" Then
                                    obbligazionariaa = obbligazionariaa + pcv
                                Else
                                    ' VALUTA, INDICE and FUTURE positions jump to salta and count
                                    ' in no bucket.
                                    If Trim$(ChkDBNull(dr.Item(1))) = "VALUTA" Then
                                        GoTo salta
                                    End If
                                    If Trim$(ChkDBNull(dr.Item(1))) = "INDICE" Then
                                        GoTo salta
                                    End If
                                    If Trim$(ChkDBNull(dr.Item(1))) = "FUTURE" Then
                                        GoTo salta
                                    End If
                                    ' DERIVATO values go into spa, which is shown in the SICAV
                                    ' column and compared with the SICAV target.
                                    If Trim$(ChkDBNull(dr.Item(1))) = "DERIVATO" Then
                                        spa = spa + pcv
                                    Else
                                        ' MATERIA PRIMA, and any Tipo not named above, are added
                                        ' to no bucket.
                                        If Trim$(ChkDBNull(dr.Item(1))) = "MATERIA PRIMA" Then
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
salta:
                riga = riga + 1
            Next
        End If
        ds1 = Nothing
        dat1 = Nothing
        valcmd1 = Nothing
        ' pcv is reused as one hundredth of the total value, so dividing each bucket by it gives a
        ' percentage. With 3000 azionaria and 1000 obbligazionaria, pcv is 40, giving 75.00 and
        ' 25.00.
        pcv = (pesot + bilanciatia + flessibilia + obbligazionariaa + liquiditaa + spa) / 100.0
        If pcv <> 0.0 Then
            pesot = pesot / pcv
            bilanciatia = bilanciatia / pcv
            flessibilia = flessibilia / pcv
            obbligazionariaa = obbligazionariaa / pcv
            liquiditaa = liquiditaa / pcv
            spa = spa / pcv
        Else
            spa = 0
            pesot = 0
            bilanciatia = 0
            flessibilia = 0
            obbligazionariaa = 0
            liquiditaa = 0
            pcv = 0
        End If
        ' Each actual share is shown to two decimals, in blue when above its target, red when
        ' below and black when equal.
        t_percsicava.Text = Format$(spa, "0.00")
        If spa > Val(t_percsicav.Text) Then
            t_percsicava.ForeColor = Color.Blue
        ElseIf spa < Val(t_percsicav.Text) Then
            t_percsicava.ForeColor = Color.Red
        Else
            t_percsicava.ForeColor = Color.Black
        End If
        t_percazionaria.Text = Format$(pesot, "0.00")
        If pesot > Val(t_percazionari.Text) Then
            t_percazionaria.ForeColor = Color.Blue
        ElseIf pesot < Val(t_percazionari.Text) Then
            t_percazionaria.ForeColor = Color.Red
        Else
            t_percazionaria.ForeColor = Color.Black
        End If
        t_percbilanciatia.Text = Format$(bilanciatia, "0.00")
        If bilanciatia > Val(t_percbilanciati.Text) Then
            t_percbilanciatia.ForeColor = Color.Blue
        ElseIf bilanciatia < Val(t_percbilanciati.Text) Then
            t_percbilanciatia.ForeColor = Color.Red
        Else
            t_percbilanciatia.ForeColor = Color.Black
        End If
        t_percflessibilia.Text = Format$(flessibilia, "0.00")
        If flessibilia > Val(t_percflessibili.Text) Then
            t_percflessibilia.ForeColor = Color.Blue
        ElseIf flessibilia < Val(t_percflessibili.Text) Then
            t_percflessibilia.ForeColor = Color.Red
        Else
            t_percflessibilia.ForeColor = Color.Black
        End If
        t_percobbligazionaria.Text = Format$(obbligazionariaa, "0.00")
        If obbligazionariaa > Val(t_percobbligazionari.Text) Then
            t_percobbligazionaria.ForeColor = Color.Blue
        ElseIf obbligazionariaa < Val(t_percobbligazionari.Text) Then
            t_percobbligazionaria.ForeColor = Color.Red
        Else
            t_percobbligazionaria.ForeColor = Color.Black
        End If
        t_percliquiditaa.Text = Format$(liquiditaa, "0.00")
        If liquiditaa > Val(t_percliquidita.Text) Then
            t_percliquiditaa.ForeColor = Color.Blue
        ElseIf liquiditaa < Val(t_percliquidita.Text) Then
            t_percliquiditaa.ForeColor = Color.Red
        Else
            t_percliquiditaa.ForeColor = Color.Black
        End If
        ' Same weights as the target score, applied to the actual shares. The 75/25 example gives
        ' 75*4.69 + 25*0.58 = 351.75 + 14.5 = 366.25, which is AGGRESSIVO.
        pcv = spa * 5.0
        pcv = pcv + pesot * 4.69
        pcv = pcv + bilanciatia * 2.44
        pcv = pcv + flessibilia * 1.3
        pcv = pcv + obbligazionariaa * 0.58
        pcv = pcv + liquiditaa * 0.21
        pta = CInt(pcv)
        If pta > 469 Then
            PBar1.Value = 469
        Else
            PBar1.Value = CInt(pta)
        End If
        If pcv >= 0 And pcv < 78.1666 Then
            l_analisi.Text = "STATICO"
        ElseIf pcv >= 78.1666 And pcv < 156.3332 Then
            l_analisi.Text = "PRUDENTE"
        ElseIf pcv >= 156.3332 And pcv < 234.4998 Then
            l_analisi.Text = "EQUILIBRATO"
        ElseIf pcv >= 234.4998 And pcv < 312.6664 Then
            l_analisi.Text = "DINAMICO"
        ElseIf pcv >= 312.6664 And pcv < 390.833 Then
            l_analisi.Text = "AGGRESSIVO"
        ElseIf pcv >= 390.833 Then
            l_analisi.Text = "SPECULATIVO"
        End If
    End Sub

    ''' <summary>
    ''' Each of the six target boxes recomputes the target panel on every change, including changes
    ''' made in code by LoadTDati, ClearCampi and the model loader.
    ''' </summary>
    Private Sub t_percsicav_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_percsicav.TextChanged
        Call AnalisiAssetPrevisto()
    End Sub
    Private Sub t_percazionari_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_percazionari.TextChanged
        Call AnalisiAssetPrevisto()
    End Sub
    Private Sub t_percbilanciati_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_percbilanciati.TextChanged
        Call AnalisiAssetPrevisto()
    End Sub
    Private Sub t_percflessibili_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_percflessibili.TextChanged
        Call AnalisiAssetPrevisto()
    End Sub
    Private Sub t_percobbligazionari_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_percobbligazionari.TextChanged
        Call AnalisiAssetPrevisto()
    End Sub
    Private Sub t_percliquidita_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_percliquidita.TextChanged
        Call AnalisiAssetPrevisto()
    End Sub
End Class
