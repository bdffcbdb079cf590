' Rebuilds a saved window layout and handles the main form's menu and toolbar commands: charts,
' scans, tables, portfolio operations, alarm tests, help documents and preferences. Several
' handlers share module-level state. rntitolo holds the chosen security and must be non-zero
' before a chart form is created. rnportafoglio gates the portfolio commands. flagallscattati and
' PreferenzeGenerali.AllarmiApriGrigliaScattati decide whether the alarm grid opens after a test.
' The layout loader closes every other form, then reads a comma-separated template row by row and
' reopens each listed window at its saved bounds.
Imports System.IO
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    Private Sub CaricaAreaDiLavoroDaFileModelloToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CaricaAreaDiLavoroDaFileModelloToolStripMenuItem.Click
        Dim FileModello As New OpenFileDialog
        ' Holds the user's MDI-child chart preference, because the loader overwrites it for each
        ' chart row; it is put back at the end of the Sub, even when the dialog is cancelled.
        Dim GraficoMDIChild_bak As Integer

        GraficoMDIChild_bak = PreferenzeGenerali.GraficoMDIChild

        FileModello.Title = "Carica Area di Lavoro da File Modello ..."
        FileModello.InitialDirectory = path_db & "Modelli"
        FileModello.AddExtension = True
        FileModello.DefaultExt = "alx"
        FileModello.Multiselect = False
        FileModello.Filter = "File Modello Area di Lavoro (*.alx)|*.alx"

        If FileModello.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

            Dim NomeFileModello As String = FileModello.FileName
            Dim frm As Form

            'Chiudo tutte le finestre
            Do While My.Application.OpenForms.Count > 1
                For Each frm In My.Application.OpenForms
                    If frm.Name <> "frmMain" Then
                        frm.Close()
                        Exit For
                    End If
                Next
            Loop

            ' Each template row is "name,left,top,width,height,mode[,title]". Column 5 is compared
            ' with "Child", and column 6 is read only for f_grafse rows. Names that match no Case
            ' are ignored.
            Dim myStream As New Microsoft.VisualBasic.FileIO.TextFieldParser(NomeFileModello)
            Using (myStream)
                myStream.TextFieldType = FileIO.FieldType.Delimited
                myStream.SetDelimiters(",")

                Dim currentRow As String()

                While Not myStream.EndOfData
                    Try
                        currentRow = myStream.ReadFields()

                        ' Leading and trailing blanks are stripped from the window name only. The
                        ' numeric fields are parsed directly with CInt.
                        Select Case Trim(currentRow(0))

                            Case "frmMain"
                                Me.Left = CInt(currentRow(1))
                                Me.Top = CInt(currentRow(2))
                                Me.Width = CInt(currentRow(3))
                                Me.Height = CInt(currentRow(4))
                            Case "f_grafse"
                                'Cerco se esiste il titolo
                                Dim Adp As OleDb.OleDbDataAdapter
                                Dim Cmd As OleDb.OleDbCommand
                                Dim Ds As DataSet
                                rntitolo = 0
                                Cmd = New System.Data.OleDb.OleDbCommand
                                Cmd.Connection = DBConnessione2
                                Cmd.CommandType = CommandType.Text
                                cmdsql = "SELECT RN FROM Titoli WHERE Nome=%s "
                                ' Takes the title text before the first "[". Appending "["
                                ' guarantees InStr finds one. For "ENI [MI]" the search string is
                                ' "ENI [MI][", InStr returns 5 and Mid takes 4 characters, giving
                                ' "ENI" after Trim. For plain "ENI", InStr returns 4 and the
                                ' result is "ENI".
                                SetParSQL(cmdsql, Trim(Mid(currentRow(6), 1, InStr(currentRow(6) & "[", "[") - 1)))
                                Cmd.CommandText = cmdsql
                                Adp = New System.Data.OleDb.OleDbDataAdapter
                                Adp.SelectCommand = Cmd
                                Ds = New System.Data.DataSet
                                Adp.Fill(Ds)
                                If Ds.Tables(0).Rows.Count > 0 Then
                                    ' rntitolo is set to the found RN before the chart form is
                                    ' created, the same order the other chart handlers use.
                                    rntitolo = Ds.Tables(0).Rows(0).Item(0)
                                End If
                                Ds = Nothing
                                Adp = Nothing
                                Cmd = Nothing
                                If rntitolo = 0 Then
                                    Continue While
                                End If
                                ' fine della ricerca del titolo
                                Dim FGrafSev As New f_grafse
                                ' The per-row mode is written into the shared preference as -1 or
                                ' 0, the same values CInt gives for True and False.
                                If currentRow(5) = "Child" Then
                                    FGrafSev.MdiParent() = Me
                                    PreferenzeGenerali.GraficoMDIChild = -1
                                Else
                                    PreferenzeGenerali.GraficoMDIChild = 0
                                End If
                                If PreferenzeGenerali.GraficoOnTop <> 0 Then
                                    FGrafSev.TopMost = True
                                Else
                                    FGrafSev.TopMost = False
                                End If
                                ' The form is shown before its bounds are applied, so the saved
                                ' position overrides wherever Show placed it.
                                FGrafSev.Show()
                                FGrafSev.Left = CInt(currentRow(1))
                                FGrafSev.Top = CInt(currentRow(2))
                                FGrafSev.Width = CInt(currentRow(3))
                                FGrafSev.Height = CInt(currentRow(4))
                            ' f_gridtitoli and f_titoli are used as default instances and exclude
                            ' each other. Each branch closes the other form if its handle exists.
                            Case "f_gridtitoli"
                                If f_titoli.IsHandleCreated Then f_titoli.Close()
                                f_gridtitoli.MdiParent() = Me
                                f_gridtitoli.Show()
                                f_gridtitoli.Left = CInt(currentRow(1))
                                f_gridtitoli.Top = CInt(currentRow(2))
                                f_gridtitoli.Width = CInt(currentRow(3))
                                f_gridtitoli.Height = CInt(currentRow(4))
                            ' Default instances are reused, so a second row with the same name
                            ' only moves and resizes the window already shown.
                            Case "f_gridalarm"
                                If currentRow(5) = "Child" Then f_gridalarm.MdiParent() = Me
                                f_gridalarm.Show()
                                f_gridalarm.Left = CInt(currentRow(1))
                                f_gridalarm.Top = CInt(currentRow(2))
                                f_gridalarm.Width = CInt(currentRow(3))
                                f_gridalarm.Height = CInt(currentRow(4))
                            Case "f_graflin"
                                If currentRow(5) = "Child" Then f_graflin.MdiParent() = Me
                                f_graflin.Show()
                                f_graflin.Left = CInt(currentRow(1))
                                f_graflin.Top = CInt(currentRow(2))
                                f_graflin.Width = CInt(currentRow(3))
                                f_graflin.Height = CInt(currentRow(4))
                            ' The scan window is always made an MDI child; column 5 is not
                            ' consulted.
                            Case "f_scan"
                                Dim Fscan As New f_scan
                                Fscan.MdiParent() = Me
                                Fscan.Show()
                                Fscan.Left = CInt(currentRow(1))
                                Fscan.Top = CInt(currentRow(2))
                                Fscan.Width = CInt(currentRow(3))
                                Fscan.Height = CInt(currentRow(4))
                            Case "f_segf"
                                Dim FSegf As New f_segf
                                If currentRow(5) = "Child" Then FSegf.MdiParent() = Me
                                FSegf.Show()
                                FSegf.Left = CInt(currentRow(1))
                                FSegf.Top = CInt(currentRow(2))
                                FSegf.Width = CInt(currentRow(3))
                                FSegf.Height = CInt(currentRow(4))
                            Case "f_anap"
                                Dim FAnaP As New f_anap
                                If currentRow(5) = "Child" Then FAnaP.MdiParent() = Me
                                FAnaP.Show()
                                FAnaP.Left = CInt(currentRow(1))
                                FAnaP.Top = CInt(currentRow(2))
                                FAnaP.Width = CInt(currentRow(3))
                                FAnaP.Height = CInt(currentRow(4))
                            ' Only the position is restored for f_titoli, f_portafogli and
                            ' f_gridoper; their size stays as designed.
                            Case "f_titoli"
                                If f_gridtitoli.IsHandleCreated Then f_gridtitoli.Close()
                                f_titoli.MdiParent() = Me
                                f_titoli.Show()
                                f_titoli.Left = CInt(currentRow(1))
                                f_titoli.Top = CInt(currentRow(2))

                            Case "f_portafogli"
                                f_portafogli.MdiParent() = Me
                                f_portafogli.Show()
                                f_portafogli.Left = CInt(currentRow(1))
                                f_portafogli.Top = CInt(currentRow(2))
                            Case "f_gridoper"
                                f_gridoper.MdiParent() = Me
                                f_gridoper.Show()
                                f_gridoper.Left = CInt(currentRow(1))
                                f_gridoper.Top = CInt(currentRow(2))
                        End Select
                    Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                        MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                    End Try
                End While
            End Using
        End If
        PreferenzeGenerali.GraficoMDIChild = GraficoMDIChild_bak
    End Sub

    Private Sub FinestreButton_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FinestreButton.ButtonClick
        ' The toolbar button repeats the last chosen window arrangement, stored in its Tag as 1 to
        ' 4. A Tag of Nothing or any other value falls to Case Else and tiles horizontally.
        On Error Resume Next
        Select Case FinestreButton.Tag
            Case 1
                TileHorizontalToolStripMenuItem_Click(Nothing, Nothing)
            Case 2
                TileVerticleToolStripMenuItem_Click(Nothing, Nothing)
            Case 3
                CascadeToolStripMenuItem_Click(Nothing, Nothing)
            Case 4
                CloseAllToolStripMenuItem_Click(Nothing, Nothing)
            Case Else
                TileHorizontalToolStripMenuItem_Click(Nothing, Nothing)
        End Select
    End Sub

    '-----------------------------------GRAFICI AVANZATI-----------------------------------
    Private Sub ApriGraficoAvanzato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApriGraficoAvanzato.Click, ApriUnGraficoPerLAnalisiTecnicaAvanzataToolStripMenuItem.Click
        On Error Resume Next
        ' f_scegli is modal and reports the chosen security through rntitolo. A value of 0 means
        ' nothing was chosen, so no chart opens.
        f_scegli.ShowDialog()
        If rntitolo = 0 Then Exit Sub

        Dim FGraf As New f_grafse
        ' Any non-zero preference value makes the chart an MDI child of this form; 0 leaves it a
        ' separate top-level window.
        If PreferenzeGenerali.GraficoMDIChild <> 0 Then
            FGraf.MdiParent() = Me
        End If
        If PreferenzeGenerali.GraficoOnTop <> 0 Then
            FGraf.TopMost = True
        Else
            FGraf.TopMost = False
        End If

        FGraf.Show()
    End Sub

    Private Sub ListaDiTutteLeOperazioniDiAcquistoOVenditaDelPortafoglioCorrenteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListaDiTutteLeOperazioniDiAcquistoOVenditaDelPortafoglioCorrenteToolStripMenuItem.Click
        On Error Resume Next
        ' Uses the default instance, so repeated clicks show the same list window rather than
        ' opening new ones.
        f_gridoper.MdiParent() = Me
        f_gridoper.Show()
        Exit Sub
    End Sub

#Region "MENU PORTAFOGLIO"

    Private Sub PortBuySell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PortBuySell.Click, AcquistaOVendiUnTitoloDelPortafoglioCorrenteToolStripMenuItem.Click
        On Error Resume Next
        ' Buying or selling needs an open portfolio, which is signalled by a non-zero
        ' rnportafoglio.
        If rnportafoglio = 0 Then
            MsgBox("Nessun Portafoglio attivo !!! Prima è necessario aprire un Portafoglio.", MsgBoxStyle.Critical, PGLABEL)
            Exit Sub
        End If

        f_scegli.ShowDialog()

        If rntitolo = 0 Then Exit Sub
        ' The operation date and price are preset to now and 0 before the purchase dialog opens
        ' modally.
        dtoperaz = Now()
        pzoperaz = 0

        Dim FAcquisto As New f_acquisto
        FAcquisto.ShowDialog()
    End Sub

#End Region

    '-----------------------------------GRAFICO DA FILE METASTOCK-----------------------
    Private Sub ApriGraficoMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApriGraficoMS.Click, ApriUnGraficoDaFileMetastockToolStripMenuItem.Click
        On Error Resume Next

        ' The file browser is modal and, like f_scegli, leaves the selected security in rntitolo.
        ' A value of 0 aborts.
        Dim FEW As New Momentum_X.ExplorerStyleViewer

        FEW.ShowDialog()
        If rntitolo = 0 Then Exit Sub

        Dim FGraf As New f_grafse
        If PreferenzeGenerali.GraficoMDIChild <> 0 Then FGraf.MdiParent() = Me
        If PreferenzeGenerali.GraficoOnTop <> 0 Then
            FGraf.TopMost = True
        Else
            FGraf.TopMost = False
        End If
        FGraf.Show()

    End Sub

    '-----------------------------------TEST ALLARMI DI TUTTI I TITOLI------------------


    Private Sub TestSugliAllarmiStopLossETakeProfitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestSugliAllarmiStopLossETakeProfitToolStripMenuItem.Click
        On Error Resume Next
        pbar1.Value = 0
        ' CursorOff shows the message before the long test, and CursorOn closes the busy state at
        ' the end of the handler.
        CursorOff("Test degli Stop Loss e Take Profit ...")
        TestSegnali()
        ValBarraAvanzamento(100)
        ' The alarm grid opens only if the preference allows it and the test raised
        ' flagallscattati. The flag is reset so a later test reopens the grid only for new alarms.
        If PreferenzeGenerali.AllarmiApriGrigliaScattati <> 0 And flagallscattati <> 0 Then
            f_gridalarm.MdiParent() = Me
            f_gridalarm.Show()
            f_gridalarm.LoadGrAllarmi()
            flagallscattati = 0
            Application.DoEvents()
        End If
        PrintMsg("Fine Elaborazione ...")
        Cursor.Current() = Cursors.Default
        CursorOn()
    End Sub

    Private Sub TestDegliAllarmiDiPerforazioneTrendlineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestDegliAllarmiDiPerforazioneTrendlineToolStripMenuItem.Click
        On Error Resume Next
        Dim Oggi, x, num As Integer
        Dim numgg As String
        Dim DataBak

        If SeiSicuro("Vuoi eseguire il test solo per i valori odierni ?  Rispondi No per eseguire il test per gli ultimi N. giorni.") Then
            num = 1
        Else
            numgg = "90"
            numgg = InputBox("Digitare il numero di giorni indietro da cui partire per il Test:  ", "Test sulle perforazioni delle Trendline ...", numgg)
            ' Val returns 0 for empty or non-numeric input, for example after Cancel, so num falls
            ' back to 1 and only today is tested.
            num = Val(numgg)
            If num = 0 Then num = 1
        End If

        CursorOff("Test delle perforazioni Trendline ...")
        pbar1.Value = 0
        ' Keeps the real date so it can be restored after the loop changes it.
        DataBak = Now()
        Application.DoEvents()
        If num = 1 Then
            TestTrendline()
        Else
            ' Assigning Today sets the system date through the VisualBasic DateAndTime.Today
            ' setter. With num = 90 the first test runs 90 days back. Each pass then adds one day
            ' to the already shifted Now, so the passes cover days -90 through -1 and end with the
            ' date back at today.
            Today = DateAdd("d", -num, Now())
            For x = 1 To num
                pbar1.Value = 0
                TestTrendline()
                Today = DateAdd("d", 1, Now())
            Next
        End If
        ' Restores the date captured in DataBak.
        Today = DataBak
        pbar1.Value = 100
        If PreferenzeGenerali.AllarmiApriGrigliaScattati <> 0 And flagallscattati <> 0 Then
            f_gridalarm.MdiParent() = Me
            f_gridalarm.Show()
            f_gridalarm.LoadGrAllarmi()
            flagallscattati = 0
            Application.DoEvents()
        End If
        PrintMsg("Fine Elaborazione !")
        CursorOn()
    End Sub

    Private Sub ReimpostaGliAllarmiStopLossToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReimpostaGliAllarmiStopLossToolStripMenuItem.Click, RiattivaSLTP.Click
        On Error Resume Next
        CursorOff("Reimposta gli Stop Loss e Take Profit ...")
        ' The bar starts at 5 and DoEvents repaints it before the blocking call, so the user sees
        ' that work has begun.
        pbar1.Value = 5
        Application.DoEvents()
        ReimpostaSLTP()
        pbar1.Value = 100
        PrintMsg("Fine Elaborazione !")
        CursorOn()
    End Sub

    Private Sub TestDegliAllarmiSuiTradingSystemsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestDegliAllarmiSuiTradingSystemsToolStripMenuItem.Click
        On Error Resume Next
        CursorOff("Test del TS Principale di tutti i Titoli in corso ...")
        pbar1.Value = 5
        Application.DoEvents()
        TestTS()
        pbar1.Value = 100
        If PreferenzeGenerali.AllarmiApriGrigliaScattati <> 0 And flagallscattati <> 0 Then
            f_gridalarm.MdiParent() = Me
            f_gridalarm.Show()
            f_gridalarm.LoadGrAllarmi()
            flagallscattati = 0
            Application.DoEvents()
        End If
        PrintMsg("Fine Elaborazione !")
        CursorOn()
    End Sub

#Region "GRAFICO LINEARE"
    Private Sub ApriGraficoLineare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApriGraficoLineare.Click, ApriUnGraficoLineareMultiploToolStripMenuItem.Click
        Dim FGralin As f_graflin
        Dim frmOp As New f_opzioni

        On Error Resume Next

        ' ftipoprefer tells the options dialog which settings page to show; 5 is used before the
        ' linear chart. The chart opens whatever way the dialog is closed.
        ftipoprefer = 5
        frmOp.ShowDialog()

        FGralin = New f_graflin
        FGralin.MdiParent() = Me
        FGralin.Show()
    End Sub
#End Region

#Region "SCANSIONE DEL MERCATO AVANZATA"
    Private Sub Scan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Scan.Click, ScansioneAvanzataDeiTitoliPerIlTradingToolStripMenuItem.Click
        On Error Resume Next

        Dim handler As New f_scan
        handler.MdiParent = Me
        handler.Show()
        ' handlerScan keeps a reference to the most recently opened scan window only. handlerTab
        ' and handlerAnap below follow the same pattern.
        handlerScan = handler
    End Sub
#End Region

#Region "TABELLA ANALISI AVANZATA"
    Private Sub Tabelle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tabelle.Click, ApriUnaTabellaPerLAnalisiAvanzataToolStripMenuItem.Click
        On Error Resume Next
        Dim handler As New f_segf
        handler.MdiParent = Me
        handler.Show()
        handlerTab = handler
    End Sub
#End Region

#Region "REPORTS STATISTICO PORTAFOGLIO"
    Private Sub Statistiche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Statistiche.Click, StatisticheSuiRendimentiDelPortafoglioToolStripMenuItem.Click
        On Error Resume Next
        ' Portfolio statistics need an open portfolio, checked the same way as for buy or sell.
        If rnportafoglio = 0 Then
            MsgBox("Nessun Portafoglio attivo !!! Prima è necessario aprire un Portafoglio.", MsgBoxStyle.Critical, PGLABEL)
            Exit Sub
        End If
        Dim handler As New f_anap
        handler.MdiParent = Me
        handler.Show()
        handlerAnap = handler
    End Sub
#End Region

    Private Sub DatiDiRegistrazioneDellaLicenzaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatiDiRegistrazioneDellaLicenzaToolStripMenuItem.Click
        Dim frmOp As New f_opzioni

        On Error Resume Next
        ' The same options dialog is opened on page 10, the licence registration data.
        ftipoprefer = 10
        frmOp.ShowDialog()
    End Sub

    Private Sub HelpManualePDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpManualePDF.Click
        On Error Resume Next
        ' ShellExecute opens the PDF with its associated program. The working directory is the
        ' root of the application's drive: for "C:\Apps\..." Mid$ takes "C", giving "C:\". The
        ' final 1 requests a normal window.
        ShellExecute(Handle.ToInt32, Nothing, path_db & "Documenti\" & "MomentumX.pdf", Nothing, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", 1)
    End Sub

    Private Sub HelpGuidaCandlestick_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpGuidaCandlestick.Click
        On Error Resume Next
        ShellExecute(Handle.ToInt32, Nothing, path_db & "Documenti\" & "GuidaCandlestick.pdf", Nothing, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", 1)
    End Sub

#Region "HELP WEB"
    Private Sub ConsultaSito_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConsultaSito.Click
        On Error Resume Next
        ' The web address is opened with the system's default handler in the same way as the PDF
        ' documents.
        ShellExecute(Handle.ToInt32, Nothing, "http://www.trading-app.example", Nothing, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", 1)
    End Sub

    Private Sub InfoLicenza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoLicenza.Click
        On Error Resume Next
        ShellExecute(Handle.ToInt32, Nothing, path_db & "Documenti\" & "InfoLicenza.pdf", Nothing, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", 1)
    End Sub

    Private Sub AcquistaLicenza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AcquistaLicenza.Click
        On Error Resume Next
        ShellExecute(Handle.ToInt32, Nothing, "http://www.trading-app.example/licenza.htm", Nothing, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", 1)
    End Sub

#End Region

    Private Sub RipristinaPreferenzeDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RipristinaPreferenzeDefault.Click
        On Error Resume Next
        ' The default answer of the confirmation is No. The settings section is deleted first, so
        ' ReadPreferenze runs with it already removed, and SavePreferenze then writes the result
        ' back.
        If SeiSicuroNo("Si desidera cancellare tutte le Preferenze attuali e reimpostarle con i valori di default ?") Then
            DeleteSetting(My.Application.Info.Title(), "Settings\Options")
            ReadPreferenze()
            SavePreferenze()
        End If

    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        On Error Resume Next
        ShellExecute(Handle.ToInt32, Nothing, path_db & "Documenti\" & "PresMomentumX.pdf", Nothing, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", 1)
    End Sub

#Region "VISUALIZZA YAHOO FINANCE AVANZATO ON-LINE"
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click, ToolStripMenuItem10.Click
        ' The page address comes from the preferences. Unlike its neighbours, this handler has no
        ' On Error Resume Next, so a ShellExecute failure is not suppressed here.
        ShellExecute(Handle.ToInt32, Nothing, PreferenzeGenerali.YahooAvanzateWebPAginaRicerca, Nothing, Mid$(My.Application.Info.DirectoryPath, 1, 1) & ":\", 1)
    End Sub
#End Region

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click, ToolStripMenuItem9.Click
        On Error Resume Next
        DownloadListaTitoliPaniereYahoo()
        ' Calls the form's Activated handler directly, so whatever it does runs again after the
        ' download.
        frmMain_Activated(Nothing, Nothing)
    End Sub

    Private Sub TickerToolStrip_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TickerToolStrip.ItemClicked
#If Not G_DIRECT Then
        On Error Resume Next
        ' The ticker is the item text up to its first space. "ENI 12.34" gives "ENI". With no
        ' space, InStr returns 0, Mid$ takes nothing and an empty ticker is searched.
        Dim titore As String = Trim(Mid$(e.ClickedItem.Text, 1, InStr(e.ClickedItem.Text, " ")))
        Dim Adp As OleDb.OleDbDataAdapter
        Dim Cmd As OleDb.OleDbCommand
        Dim Ds As DataSet
        Dim RN As Long = 0

        Cmd = New System.Data.OleDb.OleDbCommand
        Cmd.Connection = DBConnessione2
        Cmd.CommandType = CommandType.Text
        ' The column name comes from the preference and is built into the SQL text, while the
        ' ticker value goes through the positional ? parameter. The parameter's name is not used
        ' by OleDb.
        cmdsql = "SELECT RN FROM Titoli WHERE " & Trim(PreferenzeGenerali.TickerBarTickerVisualizzato) & "=? "
        Cmd.CommandText = cmdsql
        Cmd.Parameters.AddWithValue("@ticker", titore)
        Adp = New System.Data.OleDb.OleDbDataAdapter
        Adp.SelectCommand = Cmd
        Ds = New System.Data.DataSet
        Adp.Fill(Ds)
        If Ds.Tables(0).Rows.Count > 0 Then
            RN = Ds.Tables(0).Rows(0).Item(0)
            ' An RN of 0 is treated as no match, so rntitolo is changed only for a real security.
            If RN <> 0 Then
                rntitolo = RN
                Dim FGraf As New f_grafse
                If PreferenzeGenerali.GraficoMDIChild <> 0 Then FGraf.MdiParent() = Me
                If PreferenzeGenerali.GraficoOnTop <> 0 Then
                    FGraf.TopMost = True
                Else
                    FGraf.TopMost = False
                End If
                FGraf.Show()
            End If
        End If
        Ds = Nothing
        Adp = Nothing
        Cmd = Nothing
#End If
    End Sub

    Private Sub VideocorsoMultimediale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VideocorsoMultimediale.Click
        On Error Resume Next
        f_videocorso.MdiParent() = Me
        f_videocorso.Show()
    End Sub

    Private Sub EffettuaIlTestSuiTrailingStopToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EffettuaIlTestSuiTrailingStopToolStripMenuItem.Click
        On Error Resume Next

        ' Keeps the toolbar button in step with the menu item's check state, swapping the image
        ' because the button shows a checkbox picture.
        If EffettuaIlTestSuiTrailingStopToolStripMenuItem.Checked Then
            EODTestTSL.Image = My.Resources.CheckBoxHS
            EODTestTSL.Checked = True
        Else
            EODTestTSL.Image = My.Resources.UnCheckBoxHS
            EODTestTSL.Checked = False
        End If
        ' CInt of a Boolean gives -1 for True and 0 for False, so the preference stores -1 or 0.
        PreferenzeGenerali.YahooAzioniTestTSL = CInt(EODTestTSL.Checked)
    End Sub

End Class
