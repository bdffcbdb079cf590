' Startup and menu code for the main MDI form. The Load handler restores window bounds and bar
' visibility from values saved with GetSetting. It then copies PreferenzeGenerali into check
' boxes, timers and button visibility, and fills the two list combos from ".lis" files. Depending
' on preferences it starts an end-of-day download and reopens a saved window layout from a
' comma-delimited file, and it always reads the user's number separators last. The short click
' handlers toggle bars or open forms. Shared module state (PreferenzeGenerali, path_db,
' rnportafoglio, rntitolo, nochangemin) is written here and read by code elsewhere.
Imports System.Drawing.Printing
Imports System.Security
Imports System.IO
Imports System.Data.OleDb
Imports System.Net.Mail
Imports System.Runtime.InteropServices
Imports Ionic.Zip
Imports Microsoft.VisualBasic.FileIO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Steps run in a fixed order: registry geometry first, then preferences, then the optional
    ''' layout file. Rows in the layout file can override the geometry that was just restored.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Interrompi starts hidden.
        Interrompi.Visible = False

        Me.Text = PGLABEL

        ' GetSetting returns a string, which is converted to the integer property. The number is
        ' used only when nothing was saved, so a first run places the window at 10,10 with a size
        ' of 1000 x 500.
        Me.Left = GetSetting(My.Application.Info.Title, "Settings", "MainLeft", 10)
        Me.Top = GetSetting(My.Application.Info.Title, "Settings", "MainTop", 10)
        Me.Width = GetSetting(My.Application.Info.Title, "Settings", "MainWidth", 1000)
        Me.Height = GetSetting(My.Application.Info.Title, "Settings", "MainHeight", 500)
        ' A stored 1 becomes CheckState.Checked and a 0 becomes Unchecked. Every bar defaults to
        ' visible except the ticker bar, whose default is 0.
        ToolBarToolStripMenuItem.CheckState = GetSetting(My.Application.Info.Title, "Settings", "Toolbar", 1)
        If ToolBarToolStripMenuItem.CheckState = CheckState.Unchecked Then
            ToolStrip.Visible = False
        End If

        StoriciToolStripMenuItem.CheckState = GetSetting(My.Application.Info.Title, "Settings", "Historicalbar", 1)
        If StoriciToolStripMenuItem.CheckState = CheckState.Unchecked Then
            DownloadSTToolStrip.Visible = False
        End If
        DownloadToolStripMenuItem.CheckState = GetSetting(My.Application.Info.Title, "Settings", "EODbar", 1)
        If DownloadToolStripMenuItem.CheckState = CheckState.Unchecked Then
            DownloadToolStrip.Visible = False
        End If
        TickerToolStripMenuItem.CheckState = GetSetting(My.Application.Info.Title, "Settings", "Tickerbar", 0)
        ' The ticker bar is built even when it stays hidden. The interval converts seconds to
        ' milliseconds through Val, so "30" gives 30000.
        CreaBarraTicker()
        TimerTicker.Interval = Val(PreferenzeGenerali.TickerBarRipetiCiclicamenteSecondi) * 1000
        If TickerToolStripMenuItem.CheckState = CheckState.Unchecked Then
            TickerToolStrip.Visible = False
            TimerTicker.Enabled = False
        Else
            TimerTicker.Enabled = True
        End If
        StatusBarToolStripMenuItem.CheckState = GetSetting(My.Application.Info.Title, "Settings", "Statusbar", 1)
        If StatusBarToolStripMenuItem.CheckState = CheckState.Unchecked Then
            StatusStrip.Visible = False
        End If

        ' Any nonzero LicDEMA shows the menu item together with its separator. Zero hides both.
        If LicDEMA <> 0 Then
            AnalisiBacktestDEMA.Visible = True
            ToolStripSeparator16.Visible = True
        Else
            AnalisiBacktestDEMA.Visible = False
            ToolStripSeparator16.Visible = False
        End If

        StatusNameDBLabel.Text = PreferenzeGenerali.GeneraleNomeUltimoDB
        ' The portfolio name is shown only when reopening the last portfolio is set to 1. An empty
        ' name also resets both the stored and the global record number to 0. The else branch
        ' leaves rnportafoglio untouched.
        If PreferenzeGenerali.GeneraleAperturaUltimoPortafoglio = 1 Then
            If PreferenzeGenerali.GeneraleNomeUltimoPortafoglio = "" Then
                ToolStripStatusLabel.Text = "Nessun Portafoglio Attivo."
                PreferenzeGenerali.GeneraleRNUltimoPortafoglio = 0
                rnportafoglio = 0
            Else
                ToolStripStatusLabel.Text = "Portafoglio Attivo:   " & PreferenzeGenerali.GeneraleNomeUltimoPortafoglio
            End If
        Else
            ToolStripStatusLabel.Text = "Nessun Portafoglio Attivo."
        End If

        ' A null verb asks the shell for the file's default action. The working folder is the root
        ' of the drive holding the application, built from its first letter plus ":\". Show
        ' command 1 displays the window normally.
        If PreferenzeGenerali.GeneraleCaricaManualePDF = 1 Then
            Dim handle As System.IntPtr
            handle = Me.Handle
            Call ShellExecute( _
                handle.ToInt32, _
                vbNullString, _
                path_db + "Documenti\PresMomentumX.pdf", _
                vbNullString, _
                Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", _
                1)

        End If

        ' IsAvailable only reports whether some network connection exists, not whether a given
        ' server can be reached.
        Dim m As New Microsoft.VisualBasic.Devices.Network

        'Check if we are online
        If m.IsAvailable = True Then
            Online.Text = "Online"
            Online.Enabled = True
        Else
            Online.Text = "Offline"
            Online.Enabled = False
        End If

        'Visualizzo data e ora attuali sulla statusbar
        Orario.Text = Format(Now, "ddd dd MMM  HH:mm")
        ' oralancio keeps the moment the form loaded.
        oralancio = Now

        ' A blank first item in both combos allows an empty selection.
        c_Storicallista.Items.Add(" ")
        c_EODlista.Items.Add(" ")

        ' Only top-level "*.lis" files are listed. path_db is concatenated directly, so it must
        ' already end with a path separator.
        For Each foundFile As String In My.Computer.FileSystem.GetFiles( _
        path_db & "Liste Titoli Yahoo", FileIO.SearchOption.SearchTopLevelOnly, "*.lis")
            Dim nome, dummy As String
            dummy = Trim(foundFile)
            ' Skips the folder prefix plus its backslash, then drops the four-character extension.
            ' With path_db "C:\MX\" the prefix is 24 characters, so "C:\MX\Liste Titoli
            ' Yahoo\FTSE.lis" becomes "FTSE.lis" and then "FTSE".
            nome = Mid(dummy, Len(path_db & "Liste Titoli Yahoo") + 2)
            nome = Mid(nome, 1, Len(Trim(nome)) - 4)
            c_Storicallista.Items.Add(nome)
            c_EODlista.Items.Add(nome)
        Next foundFile

        ' Assigned after the items are added, so a saved name can match a listed entry.
        c_Storicallista.Text = PreferenzeGenerali.YahooStoriciListaTitoli

        ' Any nonzero preference counts as on. The check state then drives the menu mirror and
        ' whether the minutes field and its label are editable.
        If PreferenzeGenerali.YahooTemporizzaCicla = 0 Then
            EODCicla.Checked = False
        Else
            EODCicla.Checked = True
        End If
        If EODCicla.Checked Then
            RipetiCiclicamenteIlDownloadToolStripMenuItem.Checked = True
            t_EODminuti.Enabled = True
            l_minuti.Enabled = True
        Else
            RipetiCiclicamenteIlDownloadToolStripMenuItem.Checked = False
            t_EODminuti.Enabled = False
            l_minuti.Enabled = False
        End If
        t_EODminuti.Text = PreferenzeGenerali.YahooTemporizzaCiclaMinuti
        ' Reset after the minutes text is assigned, and set to 0 again at the end of Load.
        nochangemin = 0
        c_EODlista.Text = PreferenzeGenerali.YahooEODListaTitoli
        ' Each of the four test flags follows the same pattern. 0 means unchecked, anything else
        ' checked. The button image and its menu item are then set to match.
        If PreferenzeGenerali.YahooAzioniTestSLTP = 0 Then
            EODTestSLTP.Checked = False
        Else
            EODTestSLTP.Checked = True
        End If
        If EODTestSLTP.Checked Then
            EODTestSLTP.Image = My.Resources.CheckBoxHS
            EffettuaIlTestSugliStopLossETakeProfitToolStripMenuItem.Checked = True
        Else
            EODTestSLTP.Image = My.Resources.UnCheckBoxHS
            EffettuaIlTestSugliStopLossETakeProfitToolStripMenuItem.Checked = False
        End If
        If PreferenzeGenerali.YahooAzioniTestPTL = 0 Then
            EODTestPTL.Checked = False
        Else
            EODTestPTL.Checked = True
        End If
        If EODTestPTL.Checked Then
            EODTestPTL.Image = My.Resources.CheckBoxHS
            EffettuaIlTestSullePerforazioniDelleTrendlineToolStripMenuItem.Checked = True
        Else
            EODTestPTL.Image = My.Resources.UnCheckBoxHS
            EffettuaIlTestSullePerforazioniDelleTrendlineToolStripMenuItem.Checked = False
        End If
        If PreferenzeGenerali.YahooAzioniTestTSPr = 0 Then
            EODTestTS.Checked = False
        Else
            EODTestTS.Checked = True
        End If
        If EODTestTS.Checked Then
            EODTestTS.Image = My.Resources.CheckBoxHS
            EffettuaIlTestSuiTradingSystemsToolStripMenuItem.Checked = True
        Else
            EODTestTS.Image = My.Resources.UnCheckBoxHS
            EffettuaIlTestSuiTradingSystemsToolStripMenuItem.Checked = False
        End If
        If PreferenzeGenerali.YahooAzioniTestTSL = 0 Then
            EODTestTSL.Checked = False
        Else
            EODTestTSL.Checked = True
        End If
        If EODTestTSL.Checked Then
            EODTestTSL.Image = My.Resources.CheckBoxHS
            EffettuaIlTestSuiTrailingStopToolStripMenuItem.Checked = True
        Else
            EODTestTSL.Image = My.Resources.UnCheckBoxHS
            EffettuaIlTestSuiTrailingStopToolStripMenuItem.Checked = False
        End If

        ' TimerExcel is configured and started only when cyclic updating is on, with seconds
        ' converted to milliseconds. Otherwise its settings are left as they were.
        If PreferenzeGenerali.ExcelRipetiCiclicamente = 0 Then
            CiclaAggExcel.Checked = False
        Else
            CiclaAggExcel.Checked = True
        End If
        If CiclaAggExcel.Checked Then
            AggiornaDaExcel.Checked = True
            TimerExcel.Interval = Val(PreferenzeGenerali.ExcelRipetiCiclicamenteSecondi) * 1000
            TimerExcel.Enabled = True
        Else
            AggiornaDaExcel.Checked = False
        End If

        ' Eight preference flags map one to one onto toolbar buttons. Flag 8 governs EODTestTSL,
        ' the same button whose check state was set above.
        If PreferenzeGenerali.VisualizzaPulsantePr1 = True Then
            TitGrid.Visible = True
        Else
            TitGrid.Visible = False
        End If
        If PreferenzeGenerali.VisualizzaPulsantePr2 = True Then
            TitProp.Visible = True
        Else
            TitProp.Visible = False
        End If
        If PreferenzeGenerali.VisualizzaPulsantePr3 = True Then
            PortBuySell.Visible = True
        Else
            PortBuySell.Visible = False
        End If
        If PreferenzeGenerali.VisualizzaPulsantePr4 = True Then
            ApriGraficoMS.Visible = True
        Else
            ApriGraficoMS.Visible = False
        End If
        If PreferenzeGenerali.VisualizzaPulsantePr5 = True Then
            ApriGraficoLineare.Visible = True
        Else
            ApriGraficoLineare.Visible = False
        End If
        If PreferenzeGenerali.VisualizzaPulsantePr6 = True Then
            Statistiche.Visible = True
        Else
            Statistiche.Visible = False
        End If
        If PreferenzeGenerali.VisualizzaPulsantePr7 = True Then
            RiattivaSLTP.Visible = True
        Else
            RiattivaSLTP.Visible = False
        End If
        If PreferenzeGenerali.VisualizzaPulsantePr8 = True Then
            EODTestTSL.Visible = True
        Else
            EODTestTSL.Visible = False
        End If

        ' "Download at start" (f_opzioni, Yahoo page): the end-of-day download of the chosen list.
        If PreferenzeGenerali.YahooTemporizzaLanciaAdAvvio <> 0 Then EODDownload_Click(Nothing, Nothing)

        ' With layout reloading off, the layout file, the closing of other forms and the video
        ' form are all skipped, and execution jumps to reading the separators.
        If PreferenzeGenerali.GeneraleCaricaUltimoAmbiente = 0 Then GoTo rileggiseparatori

        'Carico ultimo ambiente

        Dim openFileDialog As New OpenFileDialog()
        ' ft saves GraficoMDIChild because chart rows overwrite it while loading. It is restored
        ' once the file has been read.
        Dim ft As Integer, fn As String
        ft = PreferenzeGenerali.GraficoMDIChild
        fn = path_db & "Modelli\Default.alx"
        ' A missing Default.alx also skips straight to the separators.
        If My.Computer.FileSystem.FileExists(fn) = False Then GoTo rileggiseparatori

dallacapotesta:
        ' Closing a form changes OpenForms while it is being enumerated. The loop therefore
        ' restarts from the top after each close and ends only when frmMain is the sole form left.
        For Each f As Form In My.Application.OpenForms
            If f.Name <> "frmMain" Then
                f.Close()
                GoTo dallacapotesta
            End If
        Next

        If My.Application.OpenForms.Count > 1 Then
            GoTo dallacapotesta
        End If

        ' Field 0 of each row holds a form name and fields 1 to 4 hold left, top, width and
        ' height. Field 5 holds "Child" for an MDI child, and field 6 holds a chart's title.
        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(fn)
            MyReader.TextFieldType = FileIO.FieldType.Delimited
            MyReader.SetDelimiters(",")
            Dim currentRow As String()

            ' Loop through all fields in the file. 
            ' If any lines are corrupt, report an error and continue parsing. 
            While Not MyReader.EndOfData
                ' Only MalformedLineException is caught. It is reported in a message box and
                ' parsing continues with the next line.
                Try
                    currentRow = MyReader.ReadFields()
                    Dim CRf As String
                    CRf = Trim(currentRow(0))

                    ' A frmMain row overrides the bounds restored earlier from the registry.
                    If CRf = "frmMain" Then
                        Me.Left = currentRow(1)
                        Me.Top = currentRow(2)
                        Me.Width = currentRow(3)
                        Me.Height = currentRow(4)
                        GoTo ritornoachiamante
                    End If

                    ' The security name is the text of field 6 before "[", trimmed. For "ENI
                    ' [MI]", InStr returns 5, Mid keeps "ENI " and Trim gives "ENI".
                    If CRf = "f_grafse" Then
                        rntitolo = 0
                        Dim vscmd As New OleDbCommand()
                        vscmd.Connection = DBConnessione2
                        vscmd.CommandType = CommandType.Text
                        ' cmdsql is completed by SetParSQL with that name before it becomes the
                        ' command text.
                        cmdsql = "SELECT RN FROM Titoli WHERE Nome=%s "
                        SetParSQL(cmdsql, Trim(Mid(currentRow(6), 1, InStr(currentRow(6), "[") - 1)))
                        vscmd.CommandText = cmdsql
                        Dim mydataadapter As New OleDbDataAdapter
                        mydataadapter.SelectCommand = vscmd
                        Dim mydataset As New DataSet()
                        mydataadapter.Fill(mydataset)
                        Dim RecordCount As Integer
                        RecordCount = mydataset.Tables(0).Rows.Count
                        ' The RN of the first matching row is taken. With no match, rntitolo stays
                        ' 0 and the row is skipped without opening a chart.
                        If RecordCount > 0 Then
                            'esiste già
                            rntitolo = mydataset.Tables(0).Rows(0).Item(0)
                        End If
                        mydataset = Nothing
                        mydataadapter = Nothing
                        vscmd = Nothing
                        If rntitolo = 0 Then GoTo ritornoachiamante

                        ' rntitolo is set before the chart form is created and shown.
                        Dim fa As New f_grafse
                        ' The "Child" flag makes the chart an MDI child and also sets
                        ' GraficoMDIChild to -1 (0 otherwise). That change lasts only until ft is
                        ' written back.
                        If currentRow(5) = "Child" Then
                            fa.MdiParent = Me
                            PreferenzeGenerali.GraficoMDIChild = -1
                        Else
                            PreferenzeGenerali.GraficoMDIChild = 0
                        End If
                        If PreferenzeGenerali.GraficoOnTop = 0 Then
                            fa.TopMost = False
                        Else
                            fa.TopMost = True
                        End If
                        ' The saved bounds are applied after Show, so they take effect after any
                        ' placement done while the form is shown.
                        fa.Show()
                        fa.Left = currentRow(1)
                        fa.Top = currentRow(2)
                        fa.Width = currentRow(3)
                        fa.Height = currentRow(4)
                        GoTo ritornoachiamante
                    End If

                    ' f_gridtitoli and f_titoli are never left open together. Opening one closes
                    ' the other when its handle exists, and the Titoli menu handler does the same.
                    If CRf = "f_gridtitoli" Then
                        If f_titoli.IsHandleCreated Then
                            f_titoli.Close()
                        End If
                        f_gridtitoli.MdiParent = Me
                        f_gridtitoli.Show()
                        f_gridtitoli.Left = currentRow(1)
                        f_gridtitoli.Top = currentRow(2)
                        f_gridtitoli.Width = currentRow(3)
                        f_gridtitoli.Height = currentRow(4)
                        GoTo ritornoachiamante
                    End If

                    ' f_gridalarm and f_graflin are default instances. They become MDI children
                    ' only when field 5 says "Child".
                    If CRf = "f_gridalarm" Then
                        If currentRow(5) = "Child" Then
                            f_gridalarm.MdiParent = Me
                        End If
                        f_gridalarm.Show()
                        f_gridalarm.Left = currentRow(1)
                        f_gridalarm.Top = currentRow(2)
                        f_gridalarm.Width = currentRow(3)
                        f_gridalarm.Height = currentRow(4)
                        GoTo ritornoachiamante
                    End If
                    If CRf = "f_graflin" Then
                        If currentRow(5) = "Child" Then
                            f_graflin.MdiParent = Me
                        End If
                        f_graflin.Show()
                        f_graflin.Left = currentRow(1)
                        f_graflin.Top = currentRow(2)
                        f_graflin.Width = currentRow(3)
                        f_graflin.Height = currentRow(4)
                        GoTo ritornoachiamante
                    End If
                    ' f_scan is always a new instance and always an MDI child, whatever field 5
                    ' holds.
                    If CRf = "f_scan" Then
                        Dim fa As New f_scan
                        fa.MdiParent = Me
                        fa.Show()
                        fa.Left = currentRow(1)
                        fa.Top = currentRow(2)
                        fa.Width = currentRow(3)
                        fa.Height = currentRow(4)
                        GoTo ritornoachiamante
                    End If
                    If CRf = "f_segf" Then
                        Dim fa As New f_segf
                        If currentRow(5) = "Child" Then
                            fa.MdiParent = Me
                        End If
                        fa.Show()
                        fa.Left = currentRow(1)
                        fa.Top = currentRow(2)
                        fa.Width = currentRow(3)
                        fa.Height = currentRow(4)
                        GoTo ritornoachiamante
                    End If
                    If CRf = "f_anap" Then
                        Dim fa As New f_anap
                        If currentRow(5) = "Child" Then
                            fa.MdiParent = Me
                        End If
                        fa.Show()
                        fa.Left = currentRow(1)
                        fa.Top = currentRow(2)
                        fa.Width = currentRow(3)
                        fa.Height = currentRow(4)
                        GoTo ritornoachiamante
                    End If
                    ' For f_titoli, f_portafogli and f_gridoper only the position is restored.
                    ' Their width and height fields are read by nothing.
                    If CRf = "f_titoli" Then
                        If f_gridtitoli.IsHandleCreated Then
                            f_gridtitoli.Close()
                        End If
                        f_titoli.MdiParent = Me
                        f_titoli.Show()
                        f_titoli.Left = currentRow(1)
                        f_titoli.Top = currentRow(2)
                        GoTo ritornoachiamante
                    End If
                    If CRf = "f_portafogli" Then
                        f_portafogli.MdiParent = Me
                        f_portafogli.Show()
                        f_portafogli.Left = currentRow(1)
                        f_portafogli.Top = currentRow(2)
                        GoTo ritornoachiamante
                    End If
                    If CRf = "f_gridoper" Then
                        f_gridoper.MdiParent = Me
                        f_gridoper.Show()
                        f_gridoper.Left = currentRow(1)
                        f_gridoper.Top = currentRow(2)
                        GoTo ritornoachiamante
                    End If
                    ' Rows with unrecognised form names are ignored.
                    GoTo ritornoachiamante

' Every matching branch jumps here, so each row is handled by at most one branch.
ritornoachiamante:
                Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                    ' The exception message is inserted into the text without a space before "is".
                    MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                End Try

            End While

        End Using

        ' Restores the chart preference captured before the file was read.
        PreferenzeGenerali.GraficoMDIChild = ft

        ' The video course form is opened only on the layout path, after the saved windows.
        If PreferenzeGenerali.GeneraleCaricaManualePDF = 1 Then
            f_videocorso.MdiParent = Me
            f_videocorso.Show()
        End If

' Both the layout path and the skip path meet here.
rileggiseparatori:
        're-leggi separatore internazionale

        Value_sDecimal_C_U = My.Computer.Registry.GetValue( _
        "HKEY_CURRENT_USER\Control Panel\International", "sDecimal", "")

        ' GetValue returns the given "" when the value is absent. Both results go into
        ' module-level variables.
        Value_sThousand_C_U = My.Computer.Registry.GetValue( _
            "HKEY_CURRENT_USER\Control Panel\International", "sThousand", "")


        ' The international-settings dialog is shown modally only when the decimal separator is a
        ' comma and the preference to show it is True.
        If Trim(Value_sDecimal_C_U) = "," Then
            If PreferenzeGenerali.MostraFinestraOpzioniInternazionali = True Then
                Dim f_impint As New f_impint()
                f_impint.ShowDialog()
            End If
        End If

        ' Set to 0 again as the last step of Load, after any dialogs.
        nochangemin = 0


    End Sub

    ''' <summary>
    ''' On Error Resume Next in these handlers makes any failure silent. The bar's visibility
    ''' follows the item's Checked state after the click.
    ''' </summary>
    Private Sub DownloadToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DownloadToolStripMenuItem.Click
        On Error Resume Next
        DownloadToolStrip.Visible = DownloadToolStripMenuItem.Checked
    End Sub
    ''' <summary>
    ''' Turning the ticker on rebuilds the bar and reloads the interval, so a changed seconds
    ''' preference takes effect. Turning it off only stops the timer.
    ''' </summary>
    Private Sub TickerToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TickerToolStripMenuItem.Click
        On Error Resume Next
        TickerToolStrip.Visible = TickerToolStripMenuItem.Checked
        If TickerToolStrip.Visible = True Then
            CreaBarraTicker()
            TimerTicker.Interval = Val(PreferenzeGenerali.TickerBarRipetiCiclicamenteSecondi) * 1000
            TimerTicker.Enabled = True
        Else
            TimerTicker.Enabled = False
        End If
    End Sub
    Private Sub StoriciToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StoriciToolStripMenuItem.Click
        On Error Resume Next
        DownloadSTToolStrip.Visible = StoriciToolStripMenuItem.Checked
    End Sub
    ''' <summary>
    ''' Handles both the toolbar button and the menu item. ftipoprefer is set to 0 before a fresh
    ''' options form is shown modally.
    ''' </summary>
    Private Sub m_PreferenzeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Preferenze.Click, m_PreferenzeToolStripMenuItem.Click
        Dim ff As New f_opzioni
        On Error Resume Next
        ftipoprefer = 0
        ff.ShowDialog()
    End Sub
    ''' <summary>
    ''' Shows the default instance as an MDI child, from either of two controls.
    ''' </summary>
    Private Sub ArchivioPortafoglio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArchivioPortafoglio.Click, ArchivioDeiPortafogliEListeTitoliToolStripMenuItem.Click
        On Error Resume Next
        f_portafogli.MdiParent = Me
        f_portafogli.Show()
    End Sub
    ''' <summary>
    ''' f_openport is shown as a modal dialog.
    ''' </summary>
    Private Sub OpenPortafoglio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenPortafoglio.Click, ApriUnPortafoglioListaToolStripMenuItem.Click
        On Error Resume Next
        f_openport.ShowDialog()
    End Sub
    ''' <summary>
    ''' Keeps the same exclusivity as the layout loader by closing the grid view before showing
    ''' f_titoli as a child.
    ''' </summary>
    Private Sub ArchivioDiTuttiITitoliToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Titoli.Click, ArchivioDiTuttiITitoliToolStripMenuItem.Click
        On Error Resume Next
        If f_gridtitoli.IsHandleCreated Then
            f_gridtitoli.Close()
        End If
        f_titoli.MdiParent = Me
        f_titoli.Show()
    End Sub
    ''' <summary>
    ''' The f_chap dialog runs modally, and any error it raises is ignored.
    ''' </summary>
    Private Sub ModificaLaPasswordDiAccessoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModificaLaPasswordDiAccessoToolStripMenuItem.Click

        On Error Resume Next

        f_chap.ShowDialog()

    End Sub


End Class
