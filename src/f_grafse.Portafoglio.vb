' Handlers for the chart form's toolbar: stepping to the previous title, adding or removing the
' current title in the active portfolio, starting a buy/sell operation, and saving or printing the
' chart. The two split buttons, PortButton and ExportButton, remember their last menu action in
' Tag, and their own click replays that action. Title stepping reads the title number from
' whichever list opened the form, a grid chosen by ascan or the tree in f_scegli, and reloads
' parameters only when that number changes. Portfolio actions run SQL on MMain.DBConnessione2
' keyed by rnportafoglio and myrntitolo.
Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form

    ' PARAMETRI e VARIABILI INTERNE

#Region " Funzionalita del Form PROVA "

    ' <<< BOTTONE PRECEDENTE >>>
    Private Sub Precedente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Precedente.Click
        ' Errors are skipped rather than raised, so a missing grid, form or tree node leaves
        ' myrntitolo as it was and the method still reaches the reload check.
        On Error Resume Next

        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim l As Integer
        Dim m As Integer
        Dim n As Integer
        Dim myrnold As Long

        ' azzera eventuale riferimento a pg alert strategy data
        fileportdema = ""
        ' Both strategy-data references are cleared on every press, even when no earlier title
        ' exists and nothing reloads.
        NumOpeDEMA = 0

        ' The current title number is kept so the reload below runs only when a different,
        ' non-zero title was actually found.
        myrnold = myrntitolo

        ' ascan chooses the grid that supplies the sequence: 1 is f_scan with the number in column
        ' 11, 2 is f_gridalarm (column 9), 3 is f_segf (column 20), 4 is f_anap (column 13); any
        ' other non-zero value changes nothing.
        If ascan <> 0 Then
            If ascan = 1 Then
                ' On the first row nothing moves, so myrntitolo keeps its value and no reload
                ' follows.
                If CType(handlerScan, f_scan).DataGridView1.CurrentCell.RowIndex <> 0 Then
                    i = CType(handlerScan, f_scan).DataGridView1.CurrentCell.RowIndex - 1
                    ' Moving CurrentCell to column 0 of the row above also moves the selection in
                    ' that grid, so the next press continues from there.
                    CType(handlerScan, f_scan).DataGridView1.CurrentCell = CType(handlerScan, f_scan).DataGridView1.Item(0, i)
                    myrntitolo = CLng(CType(handlerScan, f_scan).DataGridView1.Item(11, CType(handlerScan, f_scan).DataGridView1.CurrentCell.RowIndex).Value)
                End If
            ElseIf ascan = 2 Then
                If f_gridalarm.DataGridView1.CurrentCell.RowIndex <> 0 Then
                    i = f_gridalarm.DataGridView1.CurrentCell.RowIndex - 1
                    f_gridalarm.DataGridView1.CurrentCell = f_gridalarm.DataGridView1.Item(0, i)
                    myrntitolo = CLng(f_gridalarm.DataGridView1.Item(9, f_gridalarm.DataGridView1.CurrentCell.RowIndex).Value)
                End If
            ElseIf ascan = 3 Then
                If CType(handlerTab, f_segf).DataGridView1.CurrentCell.RowIndex <> 0 Then
                    i = CType(handlerTab, f_segf).DataGridView1.CurrentCell.RowIndex - 1
                    CType(handlerTab, f_segf).DataGridView1.CurrentCell = CType(handlerTab, f_segf).DataGridView1.Item(0, i)
                    myrntitolo = CLng(CType(handlerTab, f_segf).DataGridView1.Item(20, CType(handlerTab, f_segf).DataGridView1.CurrentCell.RowIndex).Value)
                End If
            ElseIf ascan = 4 Then
                If CType(handlerAnap, f_anap).DataGridView1.CurrentCell.RowIndex <> 0 Then
                    i = CType(handlerAnap, f_anap).DataGridView1.CurrentCell.RowIndex - 1
                    CType(handlerAnap, f_anap).DataGridView1.CurrentCell = CType(handlerAnap, f_anap).DataGridView1.Item(0, i)
                    myrntitolo = CLng(CType(handlerAnap, f_anap).DataGridView1.Item(13, CType(handlerAnap, f_anap).DataGridView1.CurrentCell.RowIndex).Value)
                End If
            End If
        ElseIf fscegli Or ((Not fscegli) And Not (PreferenzeGenerali.GeneraleNoAggiornamentoAlberoTitoli = 0)) Then
            ' index_node is the position of the current title among its siblings, and index_node -
            ' 1 is the one before it; at position 0 there is no earlier sibling. The tree is used
            ' when fscegli is set or when GeneraleNoAggiornamentoAlberoTitoli is non-zero.
            If index_node - 1 >= 0 Then
                ' SelectedNode's level tells how many parents to walk up. The sibling list is then
                ' re-reached from the root by those indexes, and its Tag holds the title number.
                If f_scegli.tree.SelectedNode.Level = 1 Then
                    myrntitolo = CLng(f_scegli.tree.Nodes(index_parent).Nodes(index_node - 1).Tag)
                    ' The sibling's Index is index_node - 1, so index_node steps back by one each
                    ' press: from 3 the title comes from Nodes(2) and index_node becomes 2.
                    ' SelectedNode itself is not moved.
                    index_node = f_scegli.tree.Nodes(index_parent).Nodes(index_node - 1).Index
                ElseIf f_scegli.tree.SelectedNode.Level = 2 Then
                    ' For level 2 the node's grandparent is the root entry (j) and its parent is
                    ' the list holding the titles (k).
                    j = f_scegli.tree.SelectedNode.Parent.Parent.Index
                    k = f_scegli.tree.SelectedNode.Parent.Index
                    myrntitolo = CLng(f_scegli.tree.Nodes(j).Nodes(k).Nodes(index_node - 1).Tag)
                    index_node = f_scegli.tree.Nodes(j).Nodes(k).Nodes(index_node - 1).Index
                ElseIf f_scegli.tree.SelectedNode.Level = 3 Then
                    j = f_scegli.tree.SelectedNode.Parent.Parent.Parent.Index
                    k = f_scegli.tree.SelectedNode.Parent.Parent.Index
                    l = f_scegli.tree.SelectedNode.Parent.Index
                    myrntitolo = CLng(f_scegli.tree.Nodes(j).Nodes(k).Nodes(l).Nodes(index_node - 1).Tag)
                    index_node = f_scegli.tree.Nodes(j).Nodes(k).Nodes(l).Nodes(index_node - 1).Index
                ElseIf f_scegli.tree.SelectedNode.Level = 4 Then
                    j = f_scegli.tree.SelectedNode.Parent.Parent.Parent.Parent.Index
                    k = f_scegli.tree.SelectedNode.Parent.Parent.Parent.Index
                    l = f_scegli.tree.SelectedNode.Parent.Parent.Index
                    m = f_scegli.tree.SelectedNode.Parent.Index
                    myrntitolo = CLng(f_scegli.tree.Nodes(j).Nodes(k).Nodes(l).Nodes(m).Nodes(index_node - 1).Tag)
                    index_node = f_scegli.tree.Nodes(j).Nodes(k).Nodes(l).Nodes(m).Nodes(index_node - 1).Index
                ElseIf f_scegli.tree.SelectedNode.Level = 5 Then
                    j = f_scegli.tree.SelectedNode.Parent.Parent.Parent.Parent.Parent.Index
                    k = f_scegli.tree.SelectedNode.Parent.Parent.Parent.Parent.Index
                    l = f_scegli.tree.SelectedNode.Parent.Parent.Parent.Index
                    m = f_scegli.tree.SelectedNode.Parent.Parent.Index
                    n = f_scegli.tree.SelectedNode.Parent.Index
                    myrntitolo = CLng(f_scegli.tree.Nodes(j).Nodes(k).Nodes(l).Nodes(m).Nodes(n).Nodes(index_node - 1).Tag)
                    index_node = f_scegli.tree.Nodes(j).Nodes(k).Nodes(l).Nodes(m).Nodes(n).Nodes(index_node - 1).Index
                ElseIf f_scegli.tree.SelectedNode.Level = 6 Then
                ElseIf f_scegli.tree.SelectedNode.Level = 7 Then
                End If
            End If
        End If

        ' Both tests are needed: zero means no title was found, and an unchanged number means the
        ' chart is already showing it.
        If myrntitolo <> 0 And myrnold <> myrntitolo Then
            ' flagregen stays False while the parameters are read and the combos are set, and
            ' turns True only just before the repaint or the combo4 change.
            flagregen = False
            ParametriATT = ReadParTitolo(myrntitolo)

            If ParametriATT.FlagTrading Then FlagTrading.Checked = True Else FlagTrading.Checked = False

            ' The caption shows the title name followed by its basket in brackets.
            Me.Text = ParametriATT.Nome & "  [" & ParametriATT.Paniere & "]"
            ' carica i parametri del Titolo

            If ch_modpredefinito.Checked Then
                ' With ch_modpredefinito ticked, the title's own preferred setting goes into
                ' combo1 and its chart model into combo4. Otherwise the current choices stay and
                ' the chart is only repainted.
                combo1.Text = ParametriATT.PreferenzaTS
                flagregen = True
                ' se il nuovo titolo e' dello stesso tipo di quello corrente allora
                ' aggiorna solo il titolo altrimenti propaga la selezione della combo sullo scaricamento
                If combo4.Text = ParametriATT.ModelloGrafico30 Then area.Refresh() Else combo4.Text = ParametriATT.ModelloGrafico30
            Else
                flagregen = True
                area.Refresh()
            End If
        End If
    End Sub

    ' <<< BOTTONE AGGIUNGI AL PORTAFOGLIO >>>
    Private Sub AggiungiAlPort_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AggiungiAlPort.Click
        ' With errors resumed, Err.Number checks after the fill and the insert are the only points
        ' where a database failure stops the method.
        On Error Resume Next

        Dim dbAdapter1 As OleDb.OleDbDataAdapter
        Dim dbSelectCommand1 As OleDb.OleDbCommand
        Dim dbSet1 As DataSet
        Dim n As Integer

        ' Tag 1 makes a later press of PortButton itself repeat the add.
        PortButton.Tag = 1
        PortButton.Image = My.Resources.MoveToFolderHS
        PortButton.ToolTipText = "Aggiungi il Titolo corrente al Portafoglio attivo"

        ' rnportafoglio 0 means no portfolio is open, and nothing is written.
        If rnportafoglio <> 0 Then
            ' Trova ultimo NP del Titolo del Portafoglio
            dbSelectCommand1 = New OleDb.OleDbCommand
            dbSelectCommand1.Connection = MMain.DBConnessione2
            dbSelectCommand1.CommandType = CommandType.Text

            ' The highest NP in the portfolio is read first, and the new row gets the next one.
            ' With NP 1 to 4 present, TOP 1 in descending order returns 4 and the new title gets
            ' 5; an empty portfolio returns no rows, n stays 0, and the title gets 1.
            cmdsql = "SELECT TOP 1 NP FROM TitoliPortafoglio WHERE RNPortafoglio=%n ORDER BY NP DESC"
            ' cmdsql is passed to SetParSQL with the values for its %n markers, in the order the
            ' markers appear.
            SetParSQL(cmdsql, rnportafoglio)

            dbSelectCommand1.CommandText = cmdsql

            dbAdapter1 = New OleDb.OleDbDataAdapter
            dbAdapter1.SelectCommand = dbSelectCommand1

            dbSet1 = New DataSet
            dbAdapter1.Fill(dbSet1)
            If Err.Number <> 0 Then
                MsgBox(Err.Description, MsgBoxStyle.Critical, PGLABEL)
                Exit Sub
            End If

            n = 0
            If dbSet1.Tables(0).Rows.Count > 0 Then n = dbSet1.Tables(0).Rows(0).Item(0)

            dbSet1 = Nothing
            dbAdapter1 = Nothing
            dbSelectCommand1 = Nothing

            ' Aggiunge il nuovo Titolo
            cmdsql = "INSERT INTO TitoliPortafoglio (RNTitolo, RNPortafoglio, NP) VALUES (%n, %n, %n) "

            ' Values follow the column order of the INSERT: title, portfolio, then the next
            ' position.
            SetParSQL(cmdsql, myrntitolo, rnportafoglio, n + 1)

            dbSelectCommand1 = New OleDb.OleDbCommand
            With dbSelectCommand1
                .Connection = MMain.DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            If Err.Number <> 0 Then
                MsgBox(Err.Description, MsgBoxStyle.Critical, PGLABEL)
                Exit Sub
            End If

            dbSelectCommand1 = Nothing

            ' MMain.fscegli is cleared after each successful portfolio change.
            MMain.fscegli = 0

            MsgBox("L'inserimento del Titolo corrente nel Portafoglio attivo è avvenuto con successo.")
        Else
            MsgBox("Nessun Portafoglio attivo !!! Prima è necessario aprire un Portafoglio.", MsgBoxStyle.Critical, PGLABEL)
        End If

    End Sub

    ' <<< BOTTONE RIMUOVI DAL PORTAFOGLIO >>>
    Private Sub RimuoviDalPort_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RimuoviDalPort.Click
        On Error Resume Next

        ' Tag 2 makes a later press of PortButton repeat the removal.
        PortButton.Tag = 2

        PortButton.Image = My.Resources.DeleteFolderHS
        PortButton.ToolTipText = "Rimuovi il Titolo corrente dal Portafoglio attivo"

        If rnportafoglio <> 0 Then
            ' The delete runs only if the user confirms through MMain.SeiSicuroNo.
            If MMain.SeiSicuroNo("Vuoi rimuovere il Titolo corrente dal Portafoglio attivo ?") Then

                ' Every row pairing this portfolio with the current title is deleted, whatever its
                ' NP, and remaining NP values are not renumbered.
                cmdsql = "DELETE FROM TitoliPortafoglio WHERE RNPortafoglio=%n AND RNTitolo=%n "

                SetParSQL(cmdsql, rnportafoglio, myrntitolo)

                Dim dbSelectCommand1 As New OleDb.OleDbCommand
                With dbSelectCommand1
                    .Connection = MMain.DBConnessione2
                    .CommandType = CommandType.Text
                    .CommandText = cmdsql
                    .ExecuteNonQuery()
                End With
                dbSelectCommand1 = Nothing

                MMain.fscegli = 0

                MsgBox("La rimozione del Titolo corrente dal Portafoglio attivo è avvenuta con successo.")
            End If
        Else
            MsgBox("Nessun Portafoglio attivo !!! Prima è necessario aprire un Portafoglio.", MsgBoxStyle.Critical, PGLABEL)
        End If

    End Sub

    ''' <summary>
    ''' The main part of the split button repeats whichever menu action last set Tag. With Tag still
    ''' unset, as before any menu choice, Case Else adds the title.
    ''' </summary>
    Private Sub PortButton_ButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles PortButton.ButtonClick
        On Error Resume Next

        Select Case PortButton.Tag
            Case 1
                AggiungiAlPort_Click(Nothing, Nothing)
            Case 2
                RimuoviDalPort_Click(Nothing, Nothing)
            Case 3
                OperazioneBuySell_Click(Nothing, Nothing)
            Case Else
                AggiungiAlPort_Click(Nothing, Nothing)
        End Select
    End Sub


    Private Sub OperazioneBuySell_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OperazioneBuySell.Click
        On Error Resume Next

        ' Tag 3 makes a later press of PortButton start another buy/sell operation.
        PortButton.Tag = 3

        PortButton.Image = My.Resources.PageUpHS
        PortButton.ToolTipText = "Crea una nuova Operazione Buy/Sell sul Titolo"

        ' dragtip is set to 27 before the chart is clicked. The hint below asks the user to pick
        ' the date and value on area.
        dragtip = 27

        ' Attiva il tooltip
        Dim infoMsg As ToolTip = NuovoToolTipArea()
        ' The balloon hint on area disappears after 1000 ms, and it is attached only when the
        ' GraficoToolTip preference is on.
        infoMsg.AutoPopDelay = 1000
        infoMsg.ToolTipTitle = "Nuova Operazione di Acquisto/Vendita:"
        infoMsg.IsBalloon = True
        If PreferenzeGenerali.GraficoToolTip Then infoMsg.SetToolTip(area, "Cliccare il punto per selezionare Data e Valore")

    End Sub

    Private Sub SaveImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveImage.Click
        On Error Resume Next

        Dim TitoloFile As String
        Dim TickerFile As String = ""
        Dim ImageSaveDlg As SaveFileDialog
        Dim path As String
        Dim bmp As Bitmap

        ' Tag 1 makes a later press of ExportButton save an image again.
        ExportButton.Tag = 1
        ExportButton.Image = My.Resources.saveHS
        ExportButton.ToolTipText = "Salva il Grafico su File Immagine"

        ' The file name uses Ticker1, falls back to Ticker3 when Ticker1 is blank, and stays empty
        ' when both are blank.
        If Trim(ParametriATT.Ticker1) <> "" Then TickerFile = Trim(ParametriATT.Ticker1) Else If Trim(ParametriATT.Ticker3) <> "" Then TickerFile = Trim(ParametriATT.Ticker3)

        ' The period in combo2 becomes a suffix, M for months and A for years: ticker XYZ with "6
        ' Mesi" gives XYZ_6M, and "2 Anni" gives XYZ_2A. Period text outside this list leaves
        ' TitoloFile unset, and the dialog opens with no suggested name.
        If combo2.Text = "1 Mese" Then
            TitoloFile = Trim(TickerFile) & "_1M"
        ElseIf combo2.Text = "2 Mesi" Then
            TitoloFile = Trim(TickerFile) & "_2M"
        ElseIf combo2.Text = "3 Mesi" Then
            TitoloFile = Trim(TickerFile) & "_3M"
        ElseIf combo2.Text = "4 Mesi" Then
            TitoloFile = Trim(TickerFile) & "_4M"
        ElseIf combo2.Text = "5 Mesi" Then
            TitoloFile = Trim(TickerFile) & "_5M"
        ElseIf combo2.Text = "6 Mesi" Then
            TitoloFile = Trim(TickerFile) & "_6M"
        ElseIf combo2.Text = "7 Mesi" Then
            TitoloFile = Trim(TickerFile) & "_7M"
        ElseIf combo2.Text = "8 Mesi" Then
            TitoloFile = Trim(TickerFile) & "_8M"
        ElseIf combo2.Text = "9 Mesi" Then
            TitoloFile = Trim(TickerFile) & "_9M"
        ElseIf combo2.Text = "10 Mesi" Then
            TitoloFile = Trim(TickerFile) & "_10M"
        ElseIf combo2.Text = "1 Anno" Then
            TitoloFile = Trim(TickerFile) & "_1A"
        ElseIf combo2.Text = "2 Anni" Then
            TitoloFile = Trim(TickerFile) & "_2A"
        ElseIf combo2.Text = "3 Anni" Then
            TitoloFile = Trim(TickerFile) & "_3A"
        ElseIf combo2.Text = "4 Anni" Then
            TitoloFile = Trim(TickerFile) & "_4A"
        ElseIf combo2.Text = "5 Anni" Then
            TitoloFile = Trim(TickerFile) & "_5A"
        ElseIf combo2.Text = "6 Anni" Then
            TitoloFile = Trim(TickerFile) & "_6A"
        ElseIf combo2.Text = "8 Anni" Then
            TitoloFile = Trim(TickerFile) & "_8A"
        ElseIf combo2.Text = "10 Anni" Then
            TitoloFile = Trim(TickerFile) & "_10A"
        ElseIf combo2.Text = "12 Anni" Then
            TitoloFile = Trim(TickerFile) & "_12A"
        ElseIf combo2.Text = "15 Anni" Then
            TitoloFile = Trim(TickerFile) & "_15A"
        ElseIf combo2.Text = "20 Anni" Then
            TitoloFile = Trim(TickerFile) & "_20A"
        ElseIf combo2.Text = "30 Anni" Then
            TitoloFile = Trim(TickerFile) & "_30A"
        End If

        ImageSaveDlg = New SaveFileDialog
        ImageSaveDlg.Title = "Salva l'Immagine del Grafico su file Bitmap ..."
        ' The dialog starts in Export\Bitmap under path_db, and DefaultExt adds .gif when the user
        ' types no extension.
        path = path_db & "Export\Bitmap\"
        ImageSaveDlg.InitialDirectory = path
        ImageSaveDlg.AddExtension = True
        ImageSaveDlg.DefaultExt = "gif"
        ImageSaveDlg.OverwritePrompt = True
        ImageSaveDlg.Filter = "CompuServe Graphics Interchange (*.gif)|*.gif|Bitmap per Windows (*.bmp)|*.bmp|File Compatibile JPEG (*.jpeg)|*.jpeg"
        ImageSaveDlg.FileName = TitoloFile

        If ImageSaveDlg.ShowDialog(Me) = DialogResult.OK Then
            ' Bitmap.Save hands the name to GDI+ as it is, so "\" becomes the system's separator.
            Dim myfile As String = ImageSaveDlg.FileName.Replace("\", IO.Path.DirectorySeparatorChar)
            ' The overwrite was already confirmed in the dialog, so an existing file is deleted
            ' before the new image is written.
            If My.Computer.FileSystem.FileExists(myfile) Then Kill(myfile)
            ' The bitmap matches the size of area, and DrawToBitmap copies the chart's client
            ' rectangle into it, so the image is the chart as drawn on screen.
            bmp = New Bitmap(area.Width, area.Height)
            area.DrawToBitmap(bmp, area.ClientRectangle)
            ' FilterIndex starts at 1 and follows the order of Filter: 1 GIF, 2 BMP, 3 JPEG.
            If ImageSaveDlg.FilterIndex = 1 Then
                bmp.Save(myfile, System.Drawing.Imaging.ImageFormat.Gif)
            ElseIf ImageSaveDlg.FilterIndex = 2 Then
                bmp.Save(myfile, System.Drawing.Imaging.ImageFormat.Bmp)
            ElseIf ImageSaveDlg.FilterIndex = 3 Then
                bmp.Save(myfile, System.Drawing.Imaging.ImageFormat.Jpeg)
            End If
            ' The bitmap and the dialog are disposed once the save is done, so their resources are
            ' released.
            bmp.Dispose()
        End If
        ImageSaveDlg.Dispose()
    End Sub

    Private Sub ExportButton_ButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles ExportButton.ButtonClick
        On Error Resume Next

        ' Dispatch works like PortButton's: the last export action chosen from the menu runs
        ' again, and an unset Tag saves an image.
        Select Case ExportButton.Tag
            Case 1
                SaveImage_Click(Nothing, Nothing)
            Case 2
                PrintGrafico_Click(Nothing, Nothing)
            Case 3
                ExportGrafico_Click(Nothing, Nothing)
            Case Else
                SaveImage_Click(Nothing, Nothing)
        End Select
    End Sub

    Private Sub PrintGrafico_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintGrafico.Click
        On Error Resume Next

        ' Tag 2 makes a later press of ExportButton print again.
        ExportButton.Tag = 2

        ExportButton.Image = My.Resources.PrintHS
        ExportButton.ToolTipText = "Stampa il Grafico"
        ' The printing is done by StampaGrafico; this handler only updates the split button before
        ' calling it.
        StampaGrafico()

    End Sub

#End Region

End Class
