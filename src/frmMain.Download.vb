' Menu and toolbar handlers on the main MDI form cover database compaction, data-deletion actions,
' preference dialogs, and end-of-day, historical and Metastock imports. Compaction pauses the
' timers, closes child windows and connections, compacts the second database into a temporary
' file, copies it back, reopens both connections and restarts the timers. Every deletion menu
' reuses the single f_elimina form, and its listacanc text selects the operation. Each toolbar and
' menu pair mirrors the other and stores the choice in PreferenzeGenerali. The three import paths
' then run the same chain of tests, gated by preference flags.
Imports System.Data.OleDb
Imports System.IO
Imports System.Threading
Imports System.Collections.ObjectModel
Imports JRO
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The timers are stopped first so that none of their handlers touch the database while
    ''' connections are closed and the file is replaced. They are restarted at the end, and two of
    ''' them only according to their menu state. Under On Error Resume Next a failing step does not
    ''' stop the sequence; execution continues with the next line.
    ''' </summary>
    Public Sub CompattaIlDatabaseCorrenteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompattaIlDatabaseCorrenteToolStripMenuItem.Click
        On Error Resume Next
        timer1.Enabled = False
        TimerExcel.Enabled = False
        TimerTicker.Enabled = False
        Dim f As Form
        CursorOff("Compattazione del DataBase Dati di Momentum in corso ...")
        Cursor.Current = Cursors.WaitCursor
        For Each f In Me.MdiChildren
            ' Only windows whose caption begins with exactly these 34 characters stay open. Every
            ' other MDI child is closed before the connections are released.
            If Mid(f.Text, 1, 34) <> "Funzioni Avanzate di Cancellazione" Then f.Close()
        Next
        CloseAllToolStripMenuItem_Click(Nothing, Nothing)
        ' Compaction needs the source file to have no open connection, so the connections are
        ' closed before the JRO call.
        CloseAllConn()
        Application.DoEvents()
        Dim jro1 As New JRO.JetEngine()
        ' Only name_db2 is compacted, into path_db & "new.mdb". The engine type of the result is
        ' fixed by the destination connection string, and the password-protected name_db is not
        ' compacted here.
        jro1.CompactDatabase("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & name_db2, "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & path_db & "new.mdb" & ";Jet OLEDB:Engine Type=4")
        ' The compacted copy overwrites the original file, and only then is the temporary file
        ' deleted. Reversing these two steps would lose the compacted data.
        FileCopy(path_db & "new.mdb", name_db2)
        Kill(path_db & "new.mdb")
        ' The first database is reopened with the PWDDB password, while name_db2 below is reopened
        ' without one.
        DBConnessione = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & name_db & ";Jet OLEDB:Database Password=" & PWDDB)
        DBConnessione.Open()
        ' Err still holds whatever the last failing statement set, because errors are skipped.
        ' Only code 5 shows the message and ends the whole application with End; any other failure
        ' lets the handler go on.
        If Err.Number = 5 Then
            MsgBox("Errore: " & Trim(Str(Err.Number)) & _
                                       "  Non trovo il Data Base " & name_db, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Applicazione " & "Momentum" & " ...")
            End
        End If
        DBConnessione2 = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & name_db2)
        DBConnessione2.Open()
        If Err.Number = 5 Then
            MsgBox("Errore: " & Trim(Str(Err.Number)) & _
                                       "  Non trovo il Data Base " & name_db2, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Applicazione " & "Momentum" & " ...")
            End
        End If
        ' The field check runs only after both connections are open again, so it sees the freshly
        ' compacted file.
        TestDBDATIFields()
        CursorOn()
        Cursor.Current = Cursors.Default
        fscegli = 0
        timer1.Enabled = True
        ' The Excel timer restarts only if CiclaAggExcel is checked. The ticker timer restarts for
        ' any state other than Unchecked, so Indeterminate also turns it on.
        If CiclaAggExcel.Checked Then TimerExcel.Enabled = True Else TimerExcel.Enabled = False
        If TickerToolStripMenuItem.CheckState = CheckState.Unchecked Then TimerTicker.Enabled = False Else TimerTicker.Enabled = True
    End Sub
    Private Sub SvuotaCompletamenteIlDatabaseCorrenteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SvuotaCompletamenteIlDatabaseCorrenteToolStripMenuItem.Click
        On Error Resume Next
        ' f_elimina is one shared form instance. Each deletion menu reattaches it to this MDI
        ' parent and overwrites listacanc.Text, so the most recent menu choice decides which
        ' operation the form shows.
        f_elimina.MdiParent = Me
        f_elimina.listacanc.Text = "SVUOTA IL DATABASE DATI"
        f_elimina.Show()
    End Sub
    Private Sub OperazioniAvanzateDiCancellazioneDeiDatiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OperazioniAvanzateDiCancellazioneDeiDatiToolStripMenuItem.Click
        On Error Resume Next
        f_elimina.MdiParent = Me
        f_elimina.listacanc.Text = "ELIMINA DATI STORICI"
        f_elimina.Show()
    End Sub
    Private Sub EliminaTuttiIDatiDiOggiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliminaTuttiIDatiDiOggiToolStripMenuItem.Click
        On Error Resume Next
        f_elimina.MdiParent = Me
        f_elimina.listacanc.Text = "ELIMINA DATI ODIERNI"
        f_elimina.Show()
    End Sub
    Private Sub FunzioniAvanzateDiEliminazioneDeiTitoliToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FunzioniAvanzateDiEliminazioneDeiTitoliToolStripMenuItem.Click
        On Error Resume Next
        f_elimina.MdiParent = Me
        f_elimina.listacanc.Text = "ELIMINA TITOLI"
        f_elimina.Show()
    End Sub
    Private Sub FunzioniCancellazionePortToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FunzioniCancellazionePortToolStripMenuItem.Click
        On Error Resume Next
        f_elimina.MdiParent = Me
        f_elimina.listacanc.Text = "ELIMINA PORTAFOGLI"
        f_elimina.Show()
    End Sub
    Private Sub EliminaTutteLeEntitàGraficheDiTuttiIGraficiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliminaTutteLeEntitàGraficheDiTuttiIGraficiToolStripMenuItem.Click
        On Error Resume Next
        f_elimina.MdiParent = Me
        f_elimina.listacanc.Text = "ELIMINA ENTITÀ GRAFICHE"
        f_elimina.Show()
    End Sub
    Private Sub EliminaTuttiGliAllarmiScattatiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliminaTuttiGliAllarmiScattatiToolStripMenuItem.Click
        On Error Resume Next
        f_elimina.MdiParent = Me
        f_elimina.listacanc.Text = "ELIMINA ALLARMI SCATTATI"
        f_elimina.Show()
    End Sub
    Private Sub EliminaTuttiGliStopLossETakeProfitImpostatiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliminaTuttiGliStopLossETakeProfitImpostatiToolStripMenuItem.Click
        On Error Resume Next
        f_elimina.MdiParent = Me
        f_elimina.listacanc.Text = "ELIMINA SL E TP"
        f_elimina.Show()
    End Sub
    Private Sub GrigliaDiTuttiStopLossETakeProfitImpostatiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrigliaDiTuttiStopLossETakeProfitImpostatiToolStripMenuItem.Click
        On Error Resume Next
        ' The selection dialog is modal. When rntitolo is still 0 after it closes, the stop loss
        ' and take profit grid is not opened.
        f_scegli.ShowDialog()
        If rntitolo = 0 Then Exit Sub
        f_gridsltp.ShowDialog()
    End Sub
    Private Sub GrigliaPerLEditDiTuttiITitoliToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        f_gridtitoli.MdiParent = Me
        f_gridtitoli.Show()
    End Sub
    Private Sub Allarmi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Allarmi.Click, VisualizzaLaListaDiTuttiGliAllarmiScattatiToolStripMenuItem.Click
        On Error Resume Next
        f_gridalarm.MdiParent = Me
        f_gridalarm.Show()
    End Sub
    Private Sub ImpostaLeProprietàDeiTitoliToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The form is created before On Error Resume Next takes effect, so an error in its
        ' constructor is not swallowed here.
        Dim f As New f_proptitoli
        On Error Resume Next
        f.ShowDialog()
    End Sub
    Private Sub StoricalOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StoricalOption.Click
        Dim f As New f_opzioni
        On Error Resume Next
        ' ftipoprefer is set before ShowDialog, so it already holds 1 while f_opzioni runs. The
        ' other option handlers use other values in the same way.
        ftipoprefer = 1
        f.ShowDialog()
    End Sub
    Private Sub EODOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EODOption.Click
        Dim f As New f_opzioni
        On Error Resume Next
        ftipoprefer = 1
        f.ShowDialog()
    End Sub
    Private Sub EODTestSLTP_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EODTestSLTP.Click
        On Error Resume Next
        ' The toolbar button and its menu twin are kept in step by assigning Checked directly.
        ' Setting Checked in code does not raise Click, so the two handlers do not call each other
        ' in a loop.
        If EODTestSLTP.Checked = True Then
            EODTestSLTP.Image = My.Resources.CheckBoxHS
            EffettuaIlTestSugliStopLossETakeProfitToolStripMenuItem.Checked = True
        Else
            EODTestSLTP.Image = My.Resources.UnCheckBoxHS
            EffettuaIlTestSugliStopLossETakeProfitToolStripMenuItem.Checked = False
        End If
        ' CInt on a Boolean gives -1 for True and 0 for False, so the preference is stored as -1
        ' or 0. The download handlers treat any nonzero value as on.
        PreferenzeGenerali.YahooAzioniTestSLTP = CInt(EODTestSLTP.Checked)
    End Sub
    Private Sub EODTestPTL_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EODTestPTL.Click
        On Error Resume Next
        If EODTestPTL.Checked = True Then
            EODTestPTL.Image = My.Resources.CheckBoxHS
            EffettuaIlTestSullePerforazioniDelleTrendlineToolStripMenuItem.Checked = True
        Else
            EODTestPTL.Image = My.Resources.UnCheckBoxHS
            EffettuaIlTestSullePerforazioniDelleTrendlineToolStripMenuItem.Checked = False
        End If
        PreferenzeGenerali.YahooAzioniTestPTL = CInt(EODTestPTL.Checked)
    End Sub
    Private Sub EODTestTS_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EODTestTS.Click
        On Error Resume Next
        If EODTestTS.Checked = True Then
            EODTestTS.Image = My.Resources.CheckBoxHS
            EffettuaIlTestSuiTradingSystemsToolStripMenuItem.Checked = True
        Else
            EODTestTS.Image = My.Resources.UnCheckBoxHS
            EffettuaIlTestSuiTradingSystemsToolStripMenuItem.Checked = False
        End If
        PreferenzeGenerali.YahooAzioniTestTSPr = CInt(EODTestTS.Checked)
    End Sub
    Private Sub EODCicla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EODCicla.Click
        On Error Resume Next
        If EODCicla.Checked Then
            RipetiCiclicamenteIlDownloadToolStripMenuItem.Checked = True
            ' The minutes box and its label are usable only while cyclic download is on.
            t_EODminuti.Enabled = True
            l_minuti.Enabled = True
        Else
            RipetiCiclicamenteIlDownloadToolStripMenuItem.Checked = False
            t_EODminuti.Enabled = False
            l_minuti.Enabled = False
        End If
        PreferenzeGenerali.YahooTemporizzaCicla = CInt(EODCicla.Checked)
    End Sub
    ''' <summary>
    ''' This is the menu twin of EODCicla_Click. It copies the menu state to the toolbar button and
    ''' updates the same preference.
    ''' </summary>
    Private Sub RipetiCiclicamenteIlDownloadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RipetiCiclicamenteIlDownloadToolStripMenuItem.Click
        On Error Resume Next
        If RipetiCiclicamenteIlDownloadToolStripMenuItem.Checked Then
            EODCicla.Checked = True
            t_EODminuti.Enabled = True
            l_minuti.Enabled = True
        Else
            EODCicla.Checked = False
            t_EODminuti.Enabled = False
            l_minuti.Enabled = False
        End If
        PreferenzeGenerali.YahooTemporizzaCicla = CInt(EODCicla.Checked)
    End Sub
    ''' <summary>
    ''' These three menu handlers are the reverse of the EODTest button handlers above. They set the
    ''' button image and state from the menu, then store the button's state.
    ''' </summary>
    Private Sub EffettuaIlTestSugliStopLossETakeProfitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EffettuaIlTestSugliStopLossETakeProfitToolStripMenuItem.Click
        On Error Resume Next
        If EffettuaIlTestSugliStopLossETakeProfitToolStripMenuItem.Checked Then
            EODTestSLTP.Image = My.Resources.CheckBoxHS
            EODTestSLTP.Checked = True
        Else
            EODTestSLTP.Image = My.Resources.UnCheckBoxHS
            EODTestSLTP.Checked = False
        End If
        PreferenzeGenerali.YahooAzioniTestSLTP = CInt(EODTestSLTP.Checked)
    End Sub
    Private Sub EffettuaIlTestSullePerforazioniDelleTrendlineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EffettuaIlTestSullePerforazioniDelleTrendlineToolStripMenuItem.Click
        On Error Resume Next
        If EffettuaIlTestSullePerforazioniDelleTrendlineToolStripMenuItem.Checked Then
            EODTestPTL.Image = My.Resources.CheckBoxHS
            EODTestPTL.Checked = True
        Else
            EODTestPTL.Image = My.Resources.UnCheckBoxHS
            EODTestPTL.Checked = False
        End If
        PreferenzeGenerali.YahooAzioniTestPTL = CInt(EODTestPTL.Checked)
    End Sub
    Private Sub EffettuaIlTestSuiTradingSystemsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EffettuaIlTestSuiTradingSystemsToolStripMenuItem.Click
        On Error Resume Next
        If EffettuaIlTestSuiTradingSystemsToolStripMenuItem.Checked Then
            EODTestTS.Image = My.Resources.CheckBoxHS
            EODTestTS.Checked = True
        Else
            EODTestTS.Image = My.Resources.UnCheckBoxHS
            EODTestTS.Checked = False
        End If
        PreferenzeGenerali.YahooAzioniTestTSPr = CInt(EODTestTS.Checked)
    End Sub
    Private Sub t_EODminuti_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_EODminuti.TextChanged
        On Error Resume Next
        ' While nochangemin is set, edits to the box are not stored. Val reads only the leading
        ' number and always uses a period as the decimal separator: "15abc" gives 15, "2.5" gives
        ' 2.5, and "abc" gives 0.
        If Not nochangemin Then PreferenzeGenerali.YahooTemporizzaCiclaMinuti = CType(Val(t_EODminuti.Text), Single)
    End Sub
    Private Sub c_Storicallista_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_Storicallista.SelectedIndexChanged
        On Error Resume Next
        ' The selected list name is stored as text, and StoricalDownload_Click passes
        ' c_Storicallista.Text straight to ListTitoli2Vett.
        PreferenzeGenerali.YahooStoriciListaTitoli = c_Storicallista.Text
    End Sub
    Private Sub c_EODlista_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_EODlista.SelectedIndexChanged
        On Error Resume Next
        PreferenzeGenerali.YahooEODListaTitoli = c_EODlista.Text
    End Sub
    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click
        Dim f As New f_opzioni
        On Error Resume Next
        ftipoprefer = 1
        f.ShowDialog()
    End Sub
    Private Sub PreferenzeSuiDatiOdierniToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreferenzeSuiDatiOdierniToolStripMenuItem.Click
        Dim f As New f_opzioni
        On Error Resume Next
        ftipoprefer = 1
        f.ShowDialog()
    End Sub
    Private Sub EODDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EODDownload.Click, ScaricaToolStripMenuItem.Click
        On Error Resume Next
        ' Lista2DownloadEOD and NumTitoliEOD are passed together with the list name chosen in
        ' c_EODlista before the pages are downloaded.
        ListTitoli2Vett(Lista2DownloadEOD, NumTitoliEOD, c_EODlista.Text)
        DownloadPageYahooEOD()
        Application.DoEvents()
        ' The downloaded TXT pages are read into the database only when importing is enabled. The
        ' tests below run whether or not the import step ran.
        If PreferenzeGenerali.YahooAzioniImporta Then
            CursorOff("Caricamento delle pagine TXT ...")
            ReadPageYahooEOD()
            Application.DoEvents()
            CursorOn()
            Cursor.Current = Cursors.Default
        End If
        ' The tests run in a fixed order: stop loss and take profit, then trendline breaks, the
        ' main trading system and trailing stops. Each one is skipped when its preference is 0,
        ' and the progress bar is reset before every test except the trading system test.
        If PreferenzeGenerali.YahooAzioniTestSLTP Then
            pbar1.Value = 0
            PrintMsg("Test degli Stop Loss e Take Profit ...")
            TestSegnali()
            Application.DoEvents()
        End If
        If PreferenzeGenerali.YahooAzioniTestPTL Then
            pbar1.Value = 0
            PrintMsg("Test delle perforazioni Trendline ...")
            TestTrendline()
            Application.DoEvents()
        End If
        If PreferenzeGenerali.YahooAzioniTestTSPr Then
            PrintMsg("Test del Trading System Principale ...")
            TestTS()
            Application.DoEvents()
        End If
        If PreferenzeGenerali.YahooAzioniTestTSL Then
            pbar1.Value = 0
            PrintMsg("Test di tutti i Trailing Stop Loss attivi in corso ...")
            TestTSL()
            Application.DoEvents()
        End If
        ' And evaluates both sides here. With 0 or -1 values the grid opens only when both the
        ' preference and flagallscattati are nonzero. flagallscattati is then cleared, so the next
        ' run opens the grid only if it is set again.
        If PreferenzeGenerali.AllarmiApriGrigliaScattati <> 0 And flagallscattati <> 0 Then
            f_gridalarm.MdiParent = Me
            f_gridalarm.Show()
            f_gridalarm.LoadGrAllarmi()
            flagallscattati = False
            Application.DoEvents()
        End If
        If PreferenzeGenerali.YahooAzioniElimina Then
            PrintMsg("Eliminazione delle pagine TXT ...")
            On Error Resume Next
            ' The wildcard removes every YAHOO*.TXT file in path_htm. If none exist, the error is
            ' skipped.
            Kill(path_htm & "YAHOO*.TXT")
            Application.DoEvents()
        End If
        PrintMsg("Fine Elaborazione !")
        CursorOn()
    End Sub
    ''' <summary>
    ''' This runs the same sequence as EODDownload_Click but without the TXT import step. It also
    ''' clears fscegli at the end.
    ''' </summary>
    Private Sub StoricalDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StoricalDownload.Click, ScaricaDaYahooToolStripMenuItem.Click
        On Error Resume Next
        ListTitoli2Vett(Lista2DownloadStorici, NumTitoliStorici, c_Storicallista.Text)
        DownloadPageYahooStorici()
        Application.DoEvents()
        If PreferenzeGenerali.YahooAzioniTestSLTP Then
            pbar1.Value = 0
            PrintMsg("Test degli Stop Loss e Take Profit ...")
            TestSegnali()
            Application.DoEvents()
        End If
        If PreferenzeGenerali.YahooAzioniTestPTL Then
            pbar1.Value = 0
            PrintMsg("Test delle perforazioni Trendline ...")
            TestTrendline()
            Application.DoEvents()
        End If
        If PreferenzeGenerali.YahooAzioniTestTSPr Then
            PrintMsg("Test del Trading System Principale ...")
            TestTS()
            Application.DoEvents()
        End If
        If PreferenzeGenerali.YahooAzioniTestTSL Then
            pbar1.Value = 0
            PrintMsg("Test di tutti i Trailing Stop Loss attivi in corso ...")
            TestTSL()
            Application.DoEvents()
        End If
        If PreferenzeGenerali.AllarmiApriGrigliaScattati <> 0 And flagallscattati <> 0 Then
            f_gridalarm.MdiParent = Me
            f_gridalarm.Show()
            f_gridalarm.LoadGrAllarmi()
            flagallscattati = False
            Application.DoEvents()
        End If
        If PreferenzeGenerali.YahooAzioniElimina Then
            PrintMsg("Eliminazione delle pagine TXT ...")
            On Error Resume Next
            Kill(path_htm & "YAHOO*.TXT")
            Application.DoEvents()
        End If
        PrintMsg("Fine Elaborazione !")
        CursorOn()
        fscegli = 0
    End Sub
    Private Sub Metastock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Metastock.Click, ImportaStoriciDaFileMetastockToolStripMenuItem.Click
        Dim f As New f_opzioni
        Dim stop_ms As Integer
        Dim i As Integer
        Dim num_dir_ms As Integer
        On Error Resume Next
        ' The options dialog opens with ftipoprefer 2 only when MetastockVisualizzaOpzioni is set.
        ' Its result is then read from PreferenzeGenerali.
        If PreferenzeGenerali.MetastockVisualizzaOpzioni Then
            ftipoprefer = 2
            f.ShowDialog()
        End If
        ' When no main folder is configured, the whole import and all the tests are skipped.
        If PreferenzeGenerali.MetastockCartellaPrincipale <> "" Then
            Dim directory_ms As ReadOnlyCollection(Of String)
            CursorOff("Caricamento della Base Dati Metastock in corso ...")
            ' GetDirectories with SearchAllSubDirectories returns every nested folder but not the
            ' main folder itself. That is why the main folder is imported separately before the
            ' loop.
            directory_ms = My.Computer.FileSystem.GetDirectories(PreferenzeGenerali.MetastockCartellaPrincipale, FileIO.SearchOption.SearchAllSubDirectories, "*")
            num_dir_ms = directory_ms.Count()
            ValBarraAvanzamento(1)
            Interrompi.Visible = True
            ' stopaggstor is cleared before the import and again after it. Interrompi, visible
            ' only during the import, sets it to True.
            stopaggstor = 0
            ToolStripStatusLabel.Text = "Caricamento Directory Metastock: " & PreferenzeGenerali.MetastockCartellaPrincipale & "  ..."
            ' All ImportaDirMS calls pass the same Metastock preferences. Only the folder changes
            ' between calls.
            stop_ms = ImportaDirMS(PreferenzeGenerali.MetastockCartellaPrincipale, 1, 1, _
                                   PreferenzeGenerali.MetastockCreaTitoli, _
                                   PreferenzeGenerali.MetastockImportaDatiRecenti, _
                                   PreferenzeGenerali.MetastockImportaDefinizioni, 0)
            ValBarraAvanzamento(1)
            For i = 0 To num_dir_ms - 1
                ' Subfolders are imported only while YahooAzioniImporta is set; otherwise only the
                ' main folder is loaded.
                If PreferenzeGenerali.YahooAzioniImporta Then
                    ToolStripStatusLabel.Text = "Caricamento Directory Metastock: " & directory_ms(i) & _
                       "  ..."
                    stop_ms = ImportaDirMS(directory_ms(i), 1, 1, PreferenzeGenerali.MetastockCreaTitoli, _
                                                         PreferenzeGenerali.MetastockImportaDatiRecenti, _
                                                         PreferenzeGenerali.MetastockImportaDefinizioni, 0)
                    ' Each subfolder advances the bar by an equal share; for example, 4 subfolders
                    ' give 100 / 4 = 25 per folder. With no subfolders the loop does not run, so
                    ' there is no division by zero.
                    ValBarraAvanzamento(100 / (num_dir_ms))
                End If
            Next
            ToolStripStatusLabel.Text = "Fine Caricamento della Base Dati Metastock ..."
            Interrompi.Visible = False
            stopaggstor = 0
            pbar1.Value = 0
            If PreferenzeGenerali.YahooAzioniTestSLTP Then
                PrintMsg("Test degli Stop Loss e Take Profit ...")
                TestSegnali()
            End If
            pbar1.Value = 0
            If PreferenzeGenerali.YahooAzioniTestPTL Then
                PrintMsg("Test delle perforazioni Trendline ...")
                TestTrendline()
            End If
            ' The bar is set to 50 after the first two tests and to 100 after the trading system
            ' test, if that test runs.
            ValBarraAvanzamento(50)
            If PreferenzeGenerali.YahooAzioniTestTSPr Then
                pbar1.Value = 0
                PrintMsg("Test del Trading System Principale ...")
                TestTS()
                ValBarraAvanzamento(100)
            End If
            If PreferenzeGenerali.YahooAzioniTestTSL Then
                pbar1.Value = 0
                PrintMsg("Test di tutti i Trailing Stop Loss attivi in corso ...")
                TestTSL()
                Application.DoEvents()
            End If
            If PreferenzeGenerali.AllarmiApriGrigliaScattati <> 0 And flagallscattati <> 0 Then
                f_gridalarm.MdiParent = Me
                f_gridalarm.Show()
                f_gridalarm.LoadGrAllarmi()
                flagallscattati = False
                Application.DoEvents()
            End If
            fscegli = 0
            CursorOn()
        End If
    End Sub
    Private Sub Interrompi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Interrompi.Click
        On Error Resume Next
        ' This only sets the flag; the running import is responsible for checking stopaggstor.
        stopaggstor = True
    End Sub
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Dim f As New f_opzioni
        On Error Resume Next
        ' Each of these menus opens a new f_opzioni after choosing a different ftipoprefer value:
        ' 2, 3, 4, 5, 7 or 8.
        ftipoprefer = 2
        f.ShowDialog()
    End Sub
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Dim f As New f_opzioni
        On Error Resume Next
        ftipoprefer = 3
        f.ShowDialog()
    End Sub
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Dim f As New f_opzioni
        On Error Resume Next
        ftipoprefer = 4
        f.ShowDialog()
    End Sub
    Private Sub PreferenzeDeiGraficiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreferenzeDeiGraficiToolStripMenuItem.Click
        Dim f As New f_opzioni
        On Error Resume Next
        ftipoprefer = 5
        f.ShowDialog()
    End Sub
    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        Dim f As New f_opzioni
        On Error Resume Next
        ftipoprefer = 7
        f.ShowDialog()
    End Sub
    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        Dim f As New f_opzioni
        On Error Resume Next
        ftipoprefer = 8
        f.ShowDialog()
    End Sub
End Class
