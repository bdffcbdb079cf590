' Lets the user pick one kind of deletion against the current database and runs it. The kinds are
' a full wipe, portfolios, securities, historical values, today's values, chart entities, SL and
' TP, or triggered alarms. Choosing an entry in listacanc runs ImpostaComandi, which sets the
' description and the enabled and checked state of every option check box and of Panel2 and
' Panel3. The check box handlers then adjust those panels further as the user edits. The execute
' button asks for confirmation and, for the single-security scope, reads the RN chosen in
' f_scegli. It then calls the SQLDelete* helpers for every security, for each security of the
' chosen Paniere, or for that one RN, moving the progress bar after each call, and finally reloads
' the basket list.
#Region "Imports"
Imports System.Data.OleDb
#End Region

''' <summary>
''' Holds no fields of its own; it works through shared state: the connection DBConnessione2, the
''' command buffer cmdsql, rntitolo written while f_scegli is open, and fscegli.
''' </summary>
Public Class f_elimina

#Region "Dichiarazioni"
#End Region

#Region "Caricamento Form"

    ''' <summary>
    ''' Order matters: ImpostaComandi runs before the basket list is loaded, so the options match
    ''' whatever listacanc shows when the form opens.
    ''' </summary>
    Private Sub f_elimina_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Me.Text = "Funzioni Avanzate di Cancellazione " & "[Database: " & PreferenzeGenerali.GeneraleNomeUltimoDB & "] ..."

        ' DTPicker1 and DTPicker2 are the From and To bounds passed to SQLDeleteValori when
        ' historical data is deleted by range, that is, when r_alldata is not checked.
        DTPicker1.Value = Now
        DTPicker2.Value = Now

        ' Imposta i comandi tipo:
        Call ImpostaComandi()

        ' Carica la lista dei paniere presenti:
        Call LoadPanieriList()


    End Sub

#End Region

#Region "Routines e Funzioni"

    ''' <summary>
    ''' Rebuilds c_paniere from the distinct Paniere values in Titoli. It runs at load and again
    ''' after every deletion, so baskets left with no securities drop out of the list.
    ''' </summary>
    Private Sub LoadPanieriList()

        Dim MyCommand As OleDbCommand = New OleDbCommand
        Dim MyDataAdapter As OleDbDataAdapter
        Dim MyDataSet As DataSet
        Dim MyDataRow As DataRow

        ' Pulisce la combo:
        c_paniere.Items.Clear()

        With MyCommand
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            ' GROUP BY returns one row per distinct basket, sorted by name; rows whose Paniere is
            ' NULL form their own group, which the IsDBNull check below skips.
            .CommandText = "SELECT Titoli.Paniere FROM Titoli GROUP BY Titoli.Paniere ORDER BY Titoli.Paniere "
        End With
        MyDataAdapter = New OleDbDataAdapter
        MyDataAdapter.SelectCommand = MyCommand
        ' Riempie il DataSet
        MyDataSet = New DataSet
        ' Fill opens DBConnessione2 itself if it is closed and closes it again afterwards; if the
        ' connection is already open, it leaves it open.
        MyDataAdapter.Fill(MyDataSet)

        ' Circola tra le linguette del DataSet:
        If MyDataSet.Tables(0).Rows.Count > 0 Then
            ' Circola tra tutte le linguette del DataSet:
            For Each MyDataRow In MyDataSet.Tables(0).Rows
                If Not IsDBNull(MyDataRow("Paniere")) Then
                    ' The trimmed name is what r_paniere deletions later put back into the WHERE
                    ' clause through c_paniere.Text.
                    c_paniere.Items.Add(Trim(MyDataRow("Paniere")))
                End If
            Next MyDataRow
        End If
        ' Pulizia degli Oggetti:
        MyDataSet = Nothing
        MyDataAdapter = Nothing
        MyCommand = Nothing

        ' Seleziona il primo voce:
        If c_paniere.Items.Count > 0 Then
            ' Preselecting the first basket means c_paniere.Text is not empty when the basket
            ' scope is used; with no baskets, nothing is selected.
            c_paniere.SelectedIndex = 0
        End If

    End Sub

    Private Sub ButtonChiudi_Click(sender As System.Object, e As System.EventArgs) Handles ButtonChiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every change of operation resets all options to that operation's defaults, which discards
    ''' any extra boxes the user had ticked.
    ''' </summary>
    Private Sub listacanc_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles listacanc.SelectedIndexChanged
        Call ImpostaComandi()
    End Sub

    ''' <summary>
    ''' Each Case sets the same set of controls, so no state from an earlier choice survives.
    ''' Setting Checked raises the CheckedChanged handlers below whenever the value actually
    ''' changes. Panel2 and Panel3 are therefore assigned after the related check boxes, so the
    ''' explicit values win over whatever those handlers set. Text matching no Case leaves every
    ''' control as it was.
    ''' </summary>
    Private Sub ImpostaComandi()

        Select Case listacanc.Text

            ' Full wipe: only c_deleteall can be ticked. Both panels are disabled with r_alldata
            ' and r_alltitoli forced on, so the scope cannot be narrowed.
            Case "SVUOTA IL DATABASE DATI"
                l_prop.Text = "Svuota e ricompatta completamente il Database corrente dei Dati." & vbCrLf & _
                "Tutti i Titoli e tutti i Dati presenti andranno persi."
                c_deleteall.Enabled = True
                c_deleteall.Checked = True
                c_deleteport.Enabled = False
                c_deleteport.Checked = False
                c_deletetitoli.Enabled = False
                c_deletetitoli.Checked = False
                c_deletestorici.Enabled = False
                c_deletestorici.Checked = False
                Panel2.Enabled = False
                ' r_alldata is set even though Panel2 is disabled, so a later enabling of Panel2
                ' starts from the all-data choice.
                r_alldata.Checked = True
                c_deleteeod.Enabled = False
                c_deleteeod.Checked = False
                c_deleteentita.Enabled = False
                c_deleteentita.Checked = False
                c_deletesltp.Enabled = False
                c_deletesltp.Checked = False
                c_deletealarm.Enabled = False
                c_deletealarm.Checked = False
                Panel3.Enabled = False
                r_alltitoli.Checked = True
                Exit Sub

            ' Portfolios come checked. c_deletetitoli stays enabled so securities can be added to
            ' the same run, but Panel3 stays off, so the securities scope stays at all securities
            ' unless c_deletetitoli is ticked, whose handler then enables Panel3.
            Case "ELIMINA PORTAFOGLI"
                l_prop.Text = "Consente di eliminare tutti i Portafogli in archivio con tutte le Liste Titoli." & vbCrLf & _
                "I Titoli con i relativi Dati e Grafici non verranno cancellati."
                c_deleteall.Enabled = False
                c_deleteall.Checked = False
                c_deleteport.Enabled = True
                c_deleteport.Checked = True
                c_deletetitoli.Enabled = True
                c_deletetitoli.Checked = False
                c_deletestorici.Enabled = False
                c_deletestorici.Checked = False
                Panel2.Enabled = False
                r_alldata.Checked = True
                c_deleteeod.Enabled = False
                c_deleteeod.Checked = False
                c_deleteentita.Enabled = False
                c_deleteentita.Checked = False
                c_deletesltp.Enabled = False
                c_deletesltp.Checked = False
                c_deletealarm.Enabled = False
                c_deletealarm.Checked = False
                Panel3.Enabled = False
                r_alltitoli.Checked = True
                Exit Sub


            ' Securities: Panel3 is enabled so the scope can be all, one basket or one security.
            ' c_deleteport stays available to add portfolio deletion.
            Case "ELIMINA TITOLI"
                l_prop.Text = "Consente di selezionare ed eliminare tutti i Titoli con i relativi Dati Storici," & vbCrLf & _
                "Dati Odierni, Operazioni e Studi Grafici."
                c_deleteall.Enabled = False
                c_deleteall.Checked = False
                c_deleteport.Enabled = True
                c_deleteport.Checked = False
                c_deletetitoli.Enabled = True
                c_deletetitoli.Checked = True
                c_deletestorici.Enabled = False
                c_deletestorici.Checked = False
                Panel2.Enabled = False
                r_alldata.Checked = True
                c_deleteeod.Enabled = False
                c_deleteeod.Checked = False
                c_deleteentita.Enabled = False
                c_deleteentita.Checked = False
                c_deletesltp.Enabled = False
                c_deletesltp.Checked = False
                c_deletealarm.Enabled = False
                c_deletealarm.Checked = False
                Panel3.Enabled = True
                r_alltitoli.Checked = True
                Exit Sub

            ' Historical data is the only case that enables Panel2 directly, letting the user
            ' switch from all data to the date range. The other data options are enabled but
            ' unchecked, so they can be combined in one run.
            Case "ELIMINA DATI STORICI"
                l_prop.Text = "Consente di selezionare ed eliminare tutti i Dati Storici di tutti i Titoli."
                c_deleteall.Enabled = False
                c_deleteall.Checked = False
                c_deleteport.Enabled = False
                c_deleteport.Checked = False
                c_deletetitoli.Enabled = False
                c_deletetitoli.Checked = False
                c_deletestorici.Enabled = True
                c_deletestorici.Checked = True
                Panel2.Enabled = True
                r_alldata.Checked = True
                c_deleteeod.Enabled = True
                c_deleteeod.Checked = False
                c_deleteentita.Enabled = True
                c_deleteentita.Checked = False
                c_deletesltp.Enabled = True
                c_deletesltp.Checked = False
                c_deletealarm.Enabled = True
                c_deletealarm.Checked = False
                Panel3.Enabled = True
                r_alltitoli.Checked = True
                Exit Sub

            ' From here on, r_alldata is not touched and keeps its last value. It only matters if
            ' c_deletestorici is ticked later, which enables Panel2 again through its handler.
            Case "ELIMINA DATI ODIERNI"
                l_prop.Text = "Consente di selezionare ed eliminare tutti i Dati Odierni di tutti i Titoli."
                c_deleteall.Enabled = False
                c_deleteall.Checked = False
                c_deleteport.Enabled = False
                c_deleteport.Checked = False
                c_deletetitoli.Enabled = False
                c_deletetitoli.Checked = False
                c_deletestorici.Enabled = True
                c_deletestorici.Checked = False
                Panel2.Enabled = False
                c_deleteeod.Enabled = True
                c_deleteeod.Checked = True
                c_deleteentita.Enabled = True
                c_deleteentita.Checked = False
                c_deletesltp.Enabled = True
                c_deletesltp.Checked = False
                c_deletealarm.Enabled = True
                c_deletealarm.Checked = False
                Panel3.Enabled = True
                r_alltitoli.Checked = True
                Exit Sub

            ' Same layout as the previous case; only the check box that comes ticked differs, here
            ' chart entities, and in the next two cases SL/TP and alarms.
            Case "ELIMINA ENTITÀ GRAFICHE"
                l_prop.Text = "Consente di eliminare tutte le Entità presenti negli Studi Grafici di tutti i Titoli."
                c_deleteall.Enabled = False
                c_deleteall.Checked = False
                c_deleteport.Enabled = False
                c_deleteport.Checked = False
                c_deletetitoli.Enabled = False
                c_deletetitoli.Checked = False
                c_deletestorici.Enabled = True
                c_deletestorici.Checked = False
                Panel2.Enabled = False
                c_deleteeod.Enabled = True
                c_deleteeod.Checked = False
                c_deleteentita.Enabled = True
                c_deleteentita.Checked = True
                c_deletesltp.Enabled = True
                c_deletesltp.Checked = False
                c_deletealarm.Enabled = True
                c_deletealarm.Checked = False
                Panel3.Enabled = True
                r_alltitoli.Checked = True
                Exit Sub

            Case "ELIMINA SL E TP"
                l_prop.Text = "Consente di eliminare tutti gli Stop Loss e Take Profit impostati per tutti i Titoli."
                c_deleteall.Enabled = False
                c_deleteall.Checked = False
                c_deleteport.Enabled = False
                c_deleteport.Checked = False
                c_deletetitoli.Enabled = False
                c_deletetitoli.Checked = False
                c_deletestorici.Enabled = True
                c_deletestorici.Checked = False
                Panel2.Enabled = False
                c_deleteeod.Enabled = True
                c_deleteeod.Checked = False
                c_deleteentita.Enabled = True
                c_deleteentita.Checked = False
                c_deletesltp.Enabled = True
                c_deletesltp.Checked = True
                c_deletealarm.Enabled = True
                c_deletealarm.Checked = False
                Panel3.Enabled = True
                r_alltitoli.Checked = True
                Exit Sub

            Case "ELIMINA ALLARMI SCATTATI"
                l_prop.Text = "Consente di eliminare tutti gli Allarmi già scattati."
                c_deleteall.Enabled = False
                c_deleteall.Checked = False
                c_deleteport.Enabled = False
                c_deleteport.Checked = False
                c_deletetitoli.Enabled = False
                c_deletetitoli.Checked = False
                c_deletestorici.Enabled = True
                c_deletestorici.Checked = False
                Panel2.Enabled = False
                c_deleteeod.Enabled = True
                c_deleteeod.Checked = False
                c_deleteentita.Enabled = True
                c_deleteentita.Checked = False
                c_deletesltp.Enabled = True
                c_deletesltp.Checked = False
                c_deletealarm.Enabled = True
                c_deletealarm.Checked = True
                Panel3.Enabled = True
                r_alltitoli.Checked = True
                Exit Sub

        End Select

    End Sub

    ''' <summary>
    ''' Panel2 (all data or date range) tracks c_deletestorici both ways. Panel3 is only ever
    ''' enabled here, never disabled.
    ''' </summary>
    Private Sub c_deletestorici_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles c_deletestorici.CheckedChanged

        If c_deletestorici.Checked = True Then
            Panel2.Enabled = True
        Else
            Panel2.Enabled = False
        End If

        If c_deletestorici.Checked = True Then
            Panel3.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Like the entity, SL/TP and alarm handlers below, this only enables Panel3. Unticking leaves
    ''' the scope selectable until ImpostaComandi runs or c_deletetitoli is unticked.
    ''' </summary>
    Private Sub c_deleteeod_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles c_deleteeod.CheckedChanged
        If c_deleteeod.Checked = True Then
            Panel3.Enabled = True
        End If
    End Sub

    Private Sub c_deleteentita_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles c_deleteentita.CheckedChanged
        If c_deleteentita.Checked = True Then
            Panel3.Enabled = True
        End If
    End Sub

    Private Sub c_deletesltp_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles c_deletesltp.CheckedChanged
        If c_deletesltp.Checked = True Then
            Panel3.Enabled = True
        End If
    End Sub

    Private Sub c_deletealarm_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles c_deletealarm.CheckedChanged
        If c_deletealarm.Checked = True Then
            Panel3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other handlers, unticking here disables Panel3 even if data options are still
    ''' ticked, so the scope choice is frozen at its current radio button.
    ''' </summary>
    Private Sub c_deletetitoli_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles c_deletetitoli.CheckedChanged
        If c_deletetitoli.Checked = True Then
            Panel3.Enabled = True
        Else
            Panel3.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Branch order matters. A full wipe jumps straight to label 500. Otherwise portfolio deletion
    ''' runs first, then securities deletion. The per-data options run only when neither portfolios
    ''' nor securities are ticked. Every branch ends at label 500, which reloads the basket list and
    ''' restores the cursor.
    ''' </summary>
    Private Sub eseguicancellazione_Click(sender As System.Object, e As System.EventArgs) Handles eseguicancellazione.Click

        Dim myr As Integer

        Dim MyCommand As OleDbCommand
        Dim MyDataAdapter As OleDbDataAdapter
        Dim MyDataSet As DataSet
        Dim MyDataRow As DataRow
        Dim RNTitoloScelto As Long
        Dim msg2 As String

        ' Chiede conferma...:
        myr = SeiSicuroNo("Vuoi veramente proseguire con l'eliminazione delle voci selezionate ?")
        ' SeiSicuroNo returning 0 ends the handler before the cursor is changed or anything is
        ' deleted.
        If myr = 0 Then Exit Sub

        ' The single-security RN is fetched before any deletion starts, because the later r_titolo
        ' branches all use RNTitoloScelto.
        If r_titolo.Checked = True Then
            ' Richiama il selettore dei Titoli:
            f_scegli.ShowDialog()
            RNTitoloScelto = rntitolo
        Else
            ' For the all-securities and basket scopes, RNTitoloScelto is never read, so 0 here
            ' only keeps it defined.
            RNTitoloScelto = 0
        End If

        ' Disabilita il cursore del mouse:
        msg2 = "Cancellazioni sul DataBase di Momentum in corso ..."
        ' CursorOff is paired with CursorOn near the end of the handler; all exits after this
        ' point go through label 500.
        CursorOff(msg2)
        Cursor.Current = Cursors.WaitCursor

        ' Runs nine deletions, passing 0 wherever a security argument is taken and Nothing for
        ' both date bounds. Each step adds 10 to the progress bar, 90 in all, before the database
        ' is compacted through the main form's menu handler.
        If c_deleteall.Checked = True Then
            Call SQLDeletePortafogli()
            Call ValBarraAvanzamento(10)
            Call SQLDeleteOperazioni(0)
            Call ValBarraAvanzamento(10)
            Call SQLDeleteTitoliPortafoglio(0)
            Call ValBarraAvanzamento(10)
            Call SQLDeleteTitoli(0)
            Call ValBarraAvanzamento(10)
            Call SQLDeleteValori(0, Nothing, Nothing)
            Call ValBarraAvanzamento(10)
            Call SQLDeleteDatiGenetico(0)
            Call ValBarraAvanzamento(10)
            Call SQLDeleteElementiGrafici(0)
            Call ValBarraAvanzamento(10)
            Call SQLDeleteSLeTP(0)
            Call ValBarraAvanzamento(10)
            Call SQLDeleteAlarm(0)
            Call ValBarraAvanzamento(10)
            ' Video la compatta database:
            frmMain.CompattaIlDatabaseCorrenteToolStripMenuItem_Click(Nothing, Nothing)
            ' The jump skips every later branch, so the compaction above is the last database step
            ' before the basket list is reloaded.
            GoTo 500
        End If

        ' Deletes portfolios together with operations and portfolio-security links for RN 0, five
        ' progress units each. If c_deletetitoli is also ticked, those two calls run again in the
        ' next block.
        If c_deleteport.Checked = True Then
            Call SQLDeletePortafogli()
            Call ValBarraAvanzamento(5)
            Call SQLDeleteOperazioni(0)
            Call ValBarraAvanzamento(5)
            Call SQLDeleteTitoliPortafoglio(0)
            Call ValBarraAvanzamento(5)
        End If

        If c_deletetitoli.Checked = True Then

            ' All-securities path: the same eight per-security deletions as the full wipe, minus
            ' SQLDeletePortafogli, followed by compaction.
            If r_alltitoli.Checked = True Then
                ' Elimina tutti i Titoli del database con tutto il resto dei dati:
                Call SQLDeleteTitoli(0)
                Call ValBarraAvanzamento(5)
                Call SQLDeleteOperazioni(0)
                Call ValBarraAvanzamento(5)
                Call SQLDeleteTitoliPortafoglio(0)
                Call ValBarraAvanzamento(5)
                Call SQLDeleteValori(0, Nothing, Nothing)
                Call ValBarraAvanzamento(5)
                Call SQLDeleteDatiGenetico(0)
                Call ValBarraAvanzamento(5)
                Call SQLDeleteElementiGrafici(0)
                Call ValBarraAvanzamento(5)
                Call SQLDeleteSLeTP(0)
                Call ValBarraAvanzamento(5)
                Call SQLDeleteAlarm(0)
                Call ValBarraAvanzamento(5)
                ' Video la compatta database:
                frmMain.CompattaIlDatabaseCorrenteToolStripMenuItem_Click(Nothing, Nothing)

            ElseIf r_paniere.Checked = True Then

                ' cmdsql is filled through SetParSQL with the basket text passed through
                ' ClearPercent, and only then used as the command text. Each row returned is one
                ' security of that basket.
                cmdsql = "SELECT Paniere, RN FROM Titoli WHERE Paniere=%s "
                SetParSQL(cmdsql, ClearPercent(c_paniere.Text))

                MyCommand = New OleDbCommand
                With MyCommand
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                End With
                MyDataAdapter = New OleDbDataAdapter
                MyDataAdapter.SelectCommand = MyCommand
                MyDataSet = New DataSet
                MyDataAdapter.Fill(MyDataSet)

                ' An empty basket returns no rows, so nothing is deleted, and the progress
                ' division below is never reached with a zero count.
                If MyDataSet.Tables(0).Rows.Count > 0 Then
                    For Each MyDataRow In MyDataSet.Tables(0).Rows
                        Call SQLDeleteTitoli(MyDataRow("RN"))
                        ' The 10 is split across the rows so that each of the eight steps adds 10
                        ' over the whole basket: with 4 securities each call passes 2.5, and 4
                        ' rows times 8 calls gives 80 in all.
                        Call ValBarraAvanzamento(10 / MyDataSet.Tables(0).Rows.Count)
                        Call SQLDeleteOperazioni(MyDataRow("RN"))
                        Call ValBarraAvanzamento(10 / MyDataSet.Tables(0).Rows.Count)
                        Call SQLDeleteTitoliPortafoglio(MyDataRow("RN"))
                        Call ValBarraAvanzamento(10 / MyDataSet.Tables(0).Rows.Count)
                        Call SQLDeleteValori(MyDataRow("RN"), Nothing, Nothing)
                        Call ValBarraAvanzamento(10 / MyDataSet.Tables(0).Rows.Count)
                        Call SQLDeleteDatiGenetico(MyDataRow("RN"))
                        Call ValBarraAvanzamento(10 / MyDataSet.Tables(0).Rows.Count)
                        Call SQLDeleteElementiGrafici(MyDataRow("RN"))
                        Call ValBarraAvanzamento(10 / MyDataSet.Tables(0).Rows.Count)
                        Call SQLDeleteSLeTP(MyDataRow("RN"))
                        Call ValBarraAvanzamento(10 / MyDataSet.Tables(0).Rows.Count)
                        Call SQLDeleteAlarm(MyDataRow("RN"))
                        Call ValBarraAvanzamento(10 / MyDataSet.Tables(0).Rows.Count)
                    Next
                End If
                ' Pulizia degli Oggetti:
                MyDataSet = Nothing
                MyDataAdapter = Nothing
                MyCommand = Nothing

            ElseIf r_titolo.Checked = True Then


                ' Elimina il Titolo selezionato con tutto il resto dei dati:
                Call SQLDeleteTitoli(RNTitoloScelto)
                Call ValBarraAvanzamento(10)
                Call SQLDeleteOperazioni(RNTitoloScelto)
                Call ValBarraAvanzamento(10)
                Call SQLDeleteTitoliPortafoglio(RNTitoloScelto)
                Call ValBarraAvanzamento(10)
                Call SQLDeleteValori(RNTitoloScelto, Nothing, Nothing)
                Call ValBarraAvanzamento(10)
                Call SQLDeleteDatiGenetico(RNTitoloScelto)
                Call ValBarraAvanzamento(10)
                Call SQLDeleteElementiGrafici(RNTitoloScelto)
                Call ValBarraAvanzamento(10)
                Call SQLDeleteSLeTP(RNTitoloScelto)
                Call ValBarraAvanzamento(10)
                Call SQLDeleteAlarm(RNTitoloScelto)
                Call ValBarraAvanzamento(10)

            End If

        End If


        ' Reached only when neither portfolios nor securities were ticked. Within it, each ticked
        ' data option runs independently for the chosen scope.
        If c_deleteport.Checked = False And c_deletetitoli.Checked = False Then

            If r_alltitoli.Checked = True Then

                If c_deletestorici.Checked = True Then
                    ' Only the delete-all-history path compacts the database. The range path
                    ' passes DTPicker1 and DTPicker2 as bounds and does not compact.
                    If r_alldata.Checked = True Then
                        Call SQLDeleteValori(0, Nothing, Nothing)
                        Call ValBarraAvanzamento(10)
                        ' Video la compatta database:
                        frmMain.CompattaIlDatabaseCorrenteToolStripMenuItem_Click(Nothing, Nothing)
                    Else
                        Call SQLDeleteValori(0, DTPicker1.Value, DTPicker2.Value)
                        Call ValBarraAvanzamento(10)
                    End If
                End If

                If c_deleteeod.Checked = True Then
                    ' Today's data uses the same SQLDeleteValori helper, with Today() as both
                    ' bounds, so the range covers a single day.
                    Call SQLDeleteValori(0, Today(), Today())
                    Call ValBarraAvanzamento(10)
                End If

                If c_deleteentita.Checked = True Then
                    Call SQLDeleteElementiGrafici(0)
                    Call ValBarraAvanzamento(10)
                End If

                If c_deletesltp.Checked = True Then
                    Call SQLDeleteSLeTP(0)
                    Call ValBarraAvanzamento(10)
                End If

                If c_deletealarm.Checked = True Then
                    Call SQLDeleteAlarm(0)
                    Call ValBarraAvanzamento(10)
                End If

            ElseIf r_paniere.Checked = True Then


                ' Same basket query as in the securities branch; it is rebuilt here because that
                ' branch did not run.
                cmdsql = "SELECT Paniere, RN FROM Titoli WHERE Paniere=%s "
                SetParSQL(cmdsql, ClearPercent(c_paniere.Text))

                MyCommand = New OleDbCommand
                With MyCommand
                    .Connection = DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                End With
                MyDataAdapter = New OleDbDataAdapter
                MyDataAdapter.SelectCommand = MyCommand
                MyDataSet = New DataSet
                MyDataAdapter.Fill(MyDataSet)

                If MyDataSet.Tables(0).Rows.Count > 0 Then

                    For Each MyDataRow In MyDataSet.Tables(0).Rows

                        If c_deletestorici.Checked = True Then
                            If r_alldata.Checked = True Then
                                Call SQLDeleteValori(MyDataRow("RN"), Nothing, Nothing)
                                ' Here each ticked option contributes 20 across the basket: with 5
                                ' securities each call passes 4, and 5 rows give 20 for that
                                ' option.
                                Call ValBarraAvanzamento(20 / MyDataSet.Tables(0).Rows.Count)
                            Else
                                Call SQLDeleteValori(MyDataRow("RN"), DTPicker1.Value, DTPicker2.Value)
                                Call ValBarraAvanzamento(20 / MyDataSet.Tables(0).Rows.Count)
                            End If
                        End If

                        If c_deleteeod.Checked = True Then
                            Call SQLDeleteValori(MyDataRow("RN"), Today(), Today())
                            Call ValBarraAvanzamento(20 / MyDataSet.Tables(0).Rows.Count)
                        End If

                        If c_deleteentita.Checked = True Then
                            Call SQLDeleteElementiGrafici(MyDataRow("RN"))
                            Call ValBarraAvanzamento(20 / MyDataSet.Tables(0).Rows.Count)
                        End If

                        If c_deletesltp.Checked = True Then
                            Call SQLDeleteSLeTP(MyDataRow("RN"))
                            Call ValBarraAvanzamento(20 / MyDataSet.Tables(0).Rows.Count)
                        End If

                        If c_deletealarm.Checked = True Then
                            Call SQLDeleteAlarm(MyDataRow("RN"))
                            Call ValBarraAvanzamento(20 / MyDataSet.Tables(0).Rows.Count)
                        End If

                    Next MyDataRow

                End If
                ' Pulizia degli Oggetti:
                MyDataSet = Nothing
                MyDataAdapter = Nothing
                MyCommand = Nothing

            ElseIf r_titolo.Checked = True Then

                ' Single-security scope: the same option checks as above, applied only to the RN
                ' read from rntitolo after f_scegli.
                If c_deletestorici.Checked = True Then
                    If r_alldata.Checked = True Then
                        Call SQLDeleteValori(RNTitoloScelto, Nothing, Nothing)
                        Call ValBarraAvanzamento(10)
                    Else
                        Call SQLDeleteValori(RNTitoloScelto, DTPicker1.Value, DTPicker2.Value)
                        Call ValBarraAvanzamento(10)
                    End If
                End If

                If c_deleteeod.Checked = True Then
                    Call SQLDeleteValori(RNTitoloScelto, Today(), Today())
                    Call ValBarraAvanzamento(10)
                End If

                If c_deleteentita.Checked = True Then
                    Call SQLDeleteElementiGrafici(RNTitoloScelto)
                    Call ValBarraAvanzamento(10)
                End If

                If c_deletesltp.Checked = True Then
                    Call SQLDeleteSLeTP(RNTitoloScelto)
                    Call ValBarraAvanzamento(10)
                End If

                If c_deletealarm.Checked = True Then
                    Call SQLDeleteAlarm(RNTitoloScelto)
                    Call ValBarraAvanzamento(10)
                End If

            End If

        End If


        ' Reset del selettore (solo per sicurezza):
500:    fscegli = 0

        ' Ricarica la lista dei paniere aggiornata:
        Call LoadPanieriList()

        ' Abilita il cursore:
        Cursor.Current = Cursors.Default
        ' Reached on every path after confirmation, including the GoTo from the full wipe. It
        ' comes after the basket list has already been reloaded from the changed data.
        CursorOn()

    End Sub

    ''' <summary>
    ''' c_paniere can be edited only while the basket scope is selected; its text is read only in
    ''' the two r_paniere branches.
    ''' </summary>
    Private Sub r_paniere_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles r_paniere.CheckedChanged
        If r_paniere.Checked = True Then
            c_paniere.Enabled = True
        Else
            c_paniere.Enabled = False
        End If
    End Sub

#End Region

End Class
