' Handles several main-form menu commands: it stores the trailing-stop test preference as "1" or
' "0", runs the trailing-stop test and opens the alarm grid, opens other forms, and searches a
' folder tree by date and price before opening a chart. MMain fields act as shared state between
' these handlers and the scan routine. For example, oktrovatoms and rntitolo are reset here, set
' during ScanDirMS, and then read to decide whether to stop scanning and whether to open the
' chart.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sub di Test sull'Eod (Ict) a -1 che ha appena dato
    ''' </summary>
    Private Sub EODTestTSL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EODTestTSL.Click
        ' With On Error Resume Next, a failure in the preference write or an image assignment is
        ' skipped and the following lines still run.
        On Error Resume Next
        If EODTestTSL.Checked = True Then

            ' In VB, CInt(True) is -1, so Math.Abs makes the stored text "1"; the False branch
            ' stores "0".
            Call MMain.ScriviPreferenze("PreferenzeGenerali", "YahooAzioniTestTSL", CStr(Math.Abs(CInt(True))))

            EODTestTSL.Image = My.Resources.CheckBoxHS
            ' Keeps the matching menu item's check mark the same as this button's.
            Me.EffettuaIlTestSuiTrailingStopToolStripMenuItem.Checked = True
        Else
            Call MMain.ScriviPreferenze("PreferenzeGenerali", "YahooAzioniTestTSL", CStr(Math.Abs(CInt(False))))
            EODTestTSL.Image = My.Resources.UnCheckBoxHS
            Me.EffettuaIlTestSuiTrailingStopToolStripMenuItem.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Menu Portfolio - Effettua Test Trailing Stop Loss
    ''' </summary>
    Private Sub TestTrailinStopLoss_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TestTrailinStopLoss.Click
        On Error Resume Next

        MMain.CursorOff("Test di tutti i Trailing Stop Loss attivi in corso ...")

        pbar1.Value = 5

        ' DoEvents lets the status text and the bar at 5 repaint before the blocking test call.
        System.Windows.Forms.Application.DoEvents()

        MMain.TestTSL()

        pbar1.Value = 100

        'Se ci sono allarmi li mostro e chiedo all'utente cosa fare (incrementale o di massima per ogni scattato)
        If MMain.PreferenzeGenerali.AllarmiApriGrigliaScattati = MMain.YES _
            And MMain.flagallscattati = MMain.YES Then
            f_gridalarm.MdiParent = Me
            f_gridalarm.Show()
            f_gridalarm.LoadGrAllarmi()
            ' Clearing the flag stops a later run from reopening the grid unless the test sets the
            ' flag again.
            MMain.flagallscattati = MMain.NO
            System.Windows.Forms.Application.DoEvents()
        End If

        MMain.PrintMsg("Fine Elaborazione !")

        MMain.CursorOn()

    End Sub

    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnalisiBacktestDEMA.Click

        ' Each click creates a new non-modal window, so repeated clicks open several copies.
        Dim f As New f_DEMA

        f.Show()

    End Sub

    Private Sub CercaSuMSConPrezzo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CercaSuMSConPrezzo.Click
        MMain.oktrovatoms = 0
        MMain.rntitolo = 0
        Dim i, m As Integer

        Dim fbd As New FolderBrowserDialog

        fbd.Description = "Apri una cartella contenente dei File Metastock ..."
        fbd.SelectedPath = MMain.PreferenzeGenerali.MetastockCartellaPrincipale
        fbd.ShowNewFolderButton = False

        If fbd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

            MMain.PreferenzeGenerali.MetastockCartellaPrincipale = fbd.SelectedPath

            Dim Risultato As Integer
            Dim AppoggioData As String = ""
            ' Both inputs go to ScanDirMS as unchecked strings; the date default is today in
            ' day/month/two-digit-year form.
            AppoggioData = InputBox("Digitare la Data al cui prezzo cercare il Titolo nell'Archivio in formato Metastock :", MMain.PGLABEL, Format(Now, "dd/MM/yy"))
            Dim AppoggioPrezzo As String = ""
            AppoggioPrezzo = InputBox("Digitare il prezzo per cui cercare il Titolo nell'Archivio in formato Metastock (usare il punto per separare i decimali):", MMain.PGLABEL, "0.0")


            If MMain.PreferenzeGenerali.MetastockCartellaPrincipale <> "" Then

                Dim Collection As System.Collections.ObjectModel.ReadOnlyCollection(Of String)

                MMain.CursorOff("Scansione della Base Dati Metastock in corso ...")

                ' Leggo sotto-directories Metastock
                Collection = My.Computer.FileSystem.GetDirectories(MMain.PreferenzeGenerali.MetastockCartellaPrincipale, _
                                                                   Microsoft.VisualBasic.FileIO.SearchOption.SearchAllSubDirectories, _
                                                                   "*")

                m = Collection.Count

                MMain.ValBarraAvanzamento(1)

                Interrompi.Visible = True

                MMain.stopaggstor = 0

                ToolStripStatusLabel.Text = "Caricamento Directory Metastock: " & MMain.PreferenzeGenerali.MetastockCartellaPrincipale & "  ..."

                ' Carico dati dei Titoli contenuti nella directory principale Metastock
                Risultato = MMS2Mom.ScanDirMS(MMain.PreferenzeGenerali.MetastockCartellaPrincipale, _
                                            1, 1, AppoggioData, AppoggioPrezzo)

                MMain.ValBarraAvanzamento(1)

                ' Carico dati di tutti i Titoli contenuti in ogni sub-directories Metastock
                For i = 0 To m - 1

                    ' Stops at the first folder after a scan has set the found flag; later folders
                    ' are skipped.
                    If MMain.oktrovatoms <> 0 Then
                        Exit For
                    End If

                    ' The root folder is always scanned, but subfolders are scanned only when this
                    ' preference is nonzero.
                    If MMain.PreferenzeGenerali.YahooAzioniImporta <> 0 Then

                        ToolStripStatusLabel.Text = "Caricamento Directory Metastock: " & Collection.Item(i) & "  ..."

                        Risultato = MMS2Mom.ScanDirMS(Collection.Item(i), _
                                                    1, 1, AppoggioData, AppoggioPrezzo)

                        ' barra avanzamento
                        MMain.ValBarraAvanzamento(100 / m)

                    End If

                Next i

                ToolStripStatusLabel.Text = "Fine Scansione della Base Dati Metastock ..."

                Interrompi.Visible = False

                ' stopaggstor is cleared both before and after the scan, so it starts at 0 on the
                ' next run.
                MMain.stopaggstor = 0
                MMain.fscegli = 0

                MMain.CursorOn()

            End If

            ' If nothing was found, no chart form is opened.
            If MMain.rntitolo = 0 Then
                Exit Sub
            End If

            Dim f As New f_grafse
            ' Preferences decide whether the chart is an MDI child of this form and whether it
            ' stays on top.
            If MMain.PreferenzeGenerali.GraficoMDIChild <> 0 Then

                f.MdiParent = Me

            End If

            If MMain.PreferenzeGenerali.GraficoOnTop <> 0 Then
                f.TopMost = True
            Else
                f.TopMost = False
            End If

            f.Show()

        End If

    End Sub

    ''' <summary>
    ''' Sub di gestione opzioni internazionali (lingua)
    ''' </summary>
    Private Sub GestioneDelleOpzioniInternazionaliToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GestioneDelleOpzioniInternazionaliToolStripMenuItem.Click

        Dim f As New f_impint

        ' Opened modally, so the main form waits until it closes.
        f.ShowDialog()

    End Sub

    Private Sub ToolStripMenuCreaBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuCreaBackup.Click

        ' Uses a fixed target path and argument rather than a user choice.
        MMain.CreaBackupZip("Z:\Tmp\BackupMomentumX_20110902_1555.zip", 0)

    End Sub

End Class

 ''' <summary>
 ''' A menu item that holds a System.Windows.Forms.View value in its public View field.
 ''' </summary>
 Friend Class MenuItemView
     Inherits ToolStripMenuItem
     Public View As System.Windows.Forms.View
 End Class
