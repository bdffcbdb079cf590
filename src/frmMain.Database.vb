' Handles the data database file and the ticker toolbar for the main form. It creates, opens and
' saves-as the Jet .mdb file held on DBConnessione2, drives the timer that calls
' EseguiAggiornaDaExcel, builds and refreshes a ticker strip from the Titoli and Valori tables,
' opens several editing windows, and writes the layout of open forms to a file. The three database
' handlers share one pattern. They stop timer1, TimerExcel and TimerTicker, record their action in
' spldatabase.Tag, and swap the connection to the new file. They then reset the active portfolio
' and restart the timers from the menu check states. CreaBarraTicker must run before
' TimerTicker_Tick, because each tick rewrites ticker items by position. Every method uses On
' Error Resume Next, so failures pass silently unless Err is tested.
Imports System.Console
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Threading
Imports System.Math

Imports JRO
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
#End Region

    ''' <summary>
    ''' Creates a new data database by copying the prototype file in path_db under a name the user
    ''' types, then makes it the open database. Timers are stopped first so no tick queries
    ''' DBConnessione2 while it is closed and replaced. Every exit, including cancel, reaches
    ''' riattivatimer to restart them.
    ''' </summary>
    Private Sub NuovoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click, NuovoToolStripMenuItem.Click
        On Error Resume Next

        timer1.Enabled = False
        TimerExcel.Enabled = False
        TimerTicker.Enabled = False

        ' Tag 2 makes the split button's main click repeat this command (see
        ' spldatabase_ButtonClick).
        spldatabase.Tag = 2
        spldatabase.Image = My.Resources.NewDocumentHS
        spldatabase.ToolTipText = "Crea un Nuovo Database Dati"
        spldatabase.Text = "Crea"

        Dim namedatabase As String = ""
        namedatabase = InputBox("Digitare il nome del nuovo Database Dati di Momentum X :", PGLABEL, "NuovoDB.mdb")
        ' InputBox returns an empty string on Cancel, so cancelling and entering nothing both just
        ' restart the timers.
        If namedatabase = "" Then GoTo riattivatimer
        'se il file non contiene la dicitura ".mdb" la si aggiunge
        If InStr(LCase(namedatabase), ".mdb") = 0 Then
            ' The test ignores case and matches ".mdb" anywhere in the name, so "Prova" becomes
            ' "Prova.mdb" while "Prova.MDB" is left unchanged.
            namedatabase = namedatabase + ".mdb"

        End If

        ' Dir$ returns "" when no file matches, so a non-empty result means the name is already
        ' taken in path_db and the prototype is not copied over it.
        If Dir$(path_db + namedatabase) <> "" Then
            MsgBox("File di Database già esistente !!!  Ripetere l'operazione con un nome di file diverso.", MsgBoxStyle.Critical, PGLABEL)
            GoTo riattivatimer
        End If

        Me.Cursor = Cursors.WaitCursor
        ' Runs while DBConnessione2 still refers to the old database, before that connection is
        ' closed.
        CloseAllToolStripMenuItem_Click(Nothing, Nothing)
        'su DBCONNESSIONE2 leggo LISTABIL.MDB ed i File
        '.Modelli della Cartella.data
        '.Excel (il path viene definito leggendo il DB dati)
        DBConnessione2.Close()
        ' The old connection is closed and released, and pending messages are processed, before
        ' the copy and before a new connection is assigned to the same shared variable.
        DBConnessione2 = Nothing
        My.Application.DoEvents()
        FileCopy(MMain.path_db & "MomDatiVXPrototipoVuoto.mdb", MMain.path_db & namedatabase)
        ' Under On Error Resume Next a failed copy only sets Err. The message is shown, and End
        ' then terminates the whole application rather than returning.
        If Err.Number <> 0 Then
            MsgBox("Errore: " & Trim(Str(Err.Number)) & "  " & Err.Description, MsgBoxStyle.Exclamation, "Applicazione Momentum ...")
            End
        End If
        '
        name_db2 = MMain.path_db & namedatabase
        ' The Jet 4.0 OLE DB provider opens the .mdb file directly by its full path.
        DBConnessione2 = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & name_db2)
        DBConnessione2.Open()
        ' Only error 5 from Open terminates the application. Any other error code falls through,
        ' and the code continues with the connection as it is.
        If Err.Number = 5 Then
            MsgBox("Errore: " & Trim(Str(Err.Number)) & "  Non trovo il Data Base " & name_db2, MsgBoxStyle.Exclamation, "Applicazione Momentum ...")
            End
        End If
        ' Called only after name_db2 and DBConnessione2 both refer to the new file.
        MMain.TestDBDATIFields()
        '
        PreferenzeGenerali.GeneraleNomeUltimoDB = namedatabase
        '
        Me.StatusNameDBLabel.Text = namedatabase

        ' The new database starts with no active portfolio: the name is cleared, and both the
        ' in-memory row number and the saved preference are set to 0.
        PreferenzeGenerali.GeneraleNomeUltimoPortafoglio = ""
        rnportafoglio = 0
        PreferenzeGenerali.GeneraleRNUltimoPortafoglio = 0

        Me.ToolStripStatusLabel.Text = "Nessun Portafoglio Attivo."

        fscegli = 0
        Me.Cursor = Cursors.Default

' This restart is shared by all exits. timer1 always resumes, TimerExcel runs only if the cyclic
' Excel refresh is checked, and TimerTicker runs unless the ticker menu item is unchecked. The
' timers therefore follow what the menus show, not their state before the handler.
riattivatimer:
        timer1.Enabled = True
        If Me.CiclaAggExcel.Checked = True Then
            TimerExcel.Enabled = True
        Else
            TimerExcel.Enabled = False
        End If
        If TickerToolStripMenuItem.CheckState = CheckState.Unchecked Then
            TimerTicker.Enabled = False
        Else
            TimerTicker.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Copies the open data database (name_db2) to a file picked in a save dialog and switches the
    ''' connection to that copy. The copy is refused when the target is the system database name_db.
    ''' </summary>
    Private Sub SalvaConNomeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click, SalvaConNomeToolStripMenuItem.Click
        On Error Resume Next

        timer1.Enabled = False
        TimerExcel.Enabled = False
        TimerTicker.Enabled = False

        spldatabase.Tag = 3
        spldatabase.Image = My.Resources.saveHS
        spldatabase.ToolTipText = "Salva un Database Dati con Nome"
        spldatabase.Text = "Salva"

        Dim adesso As Object
        Dim saveFileDialog As New SaveFileDialog()

        ' Imposto i Parametri della Finestra Save File Dialog
        saveFileDialog.Title = "Salva con Nome il Database Dati corrente ..."
        saveFileDialog.InitialDirectory = MMain.path_db
        saveFileDialog.AddExtension = True
        saveFileDialog.DefaultExt = "mdb"
        ' OverwritePrompt asks before an existing file is chosen; FileCopy below then replaces it.
        saveFileDialog.OverwritePrompt = True
        saveFileDialog.Filter = "File Database Access 97 (*.mdb)|*.mdb"

        If saveFileDialog.ShowDialog(Me) = DialogResult.OK Then
            Dim nomenewnome_db As String = saveFileDialog.FileName
            ' Overwriting the system database (name_db) is refused. The check is an exact string
            ' match on the full path (with "\" and "/" alike: the dialog gives "/", path_db ends in "\").
            If Replace(nomenewnome_db, "\", "/") = Replace(name_db, "\", "/") Then
                MsgBox("Copia del Database non autorizzata. Non è possibile copiare il Database Dati sul Database di Sistema !!!", MsgBoxStyle.Exclamation, "Applicazione Momentum ...")
                GoTo riattivatimer
            Else
                Me.Cursor = Cursors.WaitCursor
                CloseAllToolStripMenuItem_Click(Nothing, Nothing)
                'su DBCONNESSIONE2 leggo LISTABIL.MDB ed i File
                '.Modelli della Cartella.data
                '.Excel (il path viene definito leggendo il DB dati)
                DBConnessione2.Close()
                DBConnessione2 = Nothing
                My.Application.DoEvents()
                ' Clears any error left by earlier steps, so the test after FileCopy sees only the
                ' copy's own result.
                Err.Clear()
                FileCopy(name_db2, nomenewnome_db)
                ' On a failed copy the original database is reopened from the still unchanged
                ' name_db2, so the form keeps working on the old file.
                If Err.Number <> 0 Then
                    MsgBox("Errore: " & Trim(Str(Err.Number)) & "  " & Err.Description, MsgBoxStyle.Exclamation, "Applicazione Momentum ...")
                    Err.Clear()
                    DBConnessione2 = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & name_db2)
                    DBConnessione2.Open()
                    Me.Cursor = Cursors.Default
                    GoTo riattivatimer
                End If
                My.Application.DoEvents()
                adesso = Now
                ' Waits five seconds after the copy, calling DoEvents on each pass so the window
                ' keeps repainting and responding meanwhile.
                While Now < DateAdd("s", 5, adesso)
                    Application.DoEvents()
                End While
                ' name_db2 changes only after a successful copy. From here on the form works on
                ' the new file, and the previous one stays as it was.
                name_db2 = nomenewnome_db
                DBConnessione2 = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & name_db2)
                DBConnessione2.Open()
                If Err.Number = 5 Then
                    MsgBox("Errore: " & Trim(Str(Err.Number)) & "  Non trovo il Data Base " & name_db2, MsgBoxStyle.Exclamation, "Applicazione Momentum ...")
                    End
                End If
                MMain.TestDBDATIFields()
                ' Keeps the file name by dropping as many leading characters as InitialDirectory
                ' has. With a 12-character directory, the path made of that directory plus
                ' "Copia.mdb" yields "Copia.mdb".
                PreferenzeGenerali.GeneraleNomeUltimoDB = Mid(nomenewnome_db, Len(saveFileDialog.InitialDirectory) + 1)

                Me.StatusNameDBLabel.Text = PreferenzeGenerali.GeneraleNomeUltimoDB

                PreferenzeGenerali.GeneraleNomeUltimoPortafoglio = ""
                rnportafoglio = 0
                PreferenzeGenerali.GeneraleRNUltimoPortafoglio = 0

                Me.ToolStripStatusLabel.Text = "Nessun Portafoglio Attivo."

                fscegli = 0
                Me.Cursor = Cursors.Default

            End If
        End If
riattivatimer:
        timer1.Enabled = True
        If Me.CiclaAggExcel.Checked = True Then
            TimerExcel.Enabled = True
        Else
            TimerExcel.Enabled = False
        End If
        If TickerToolStripMenuItem.CheckState = CheckState.Unchecked Then
            TimerTicker.Enabled = False
        Else
            TimerTicker.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Lets the user pick an existing .mdb file and makes it the open data database. It follows the
    ''' same close, reopen and portfolio-reset steps as the create and save-as handlers.
    ''' </summary>
    Private Sub ApriDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click, ApriDatabaseToolStripMenuItem.Click
        On Error Resume Next

        timer1.Enabled = False
        TimerExcel.Enabled = False
        TimerTicker.Enabled = False

        ' Tag 1 makes the split button reopen this dialog; it is also what any unrecognised Tag
        ' value falls back to.
        spldatabase.Tag = 1
        spldatabase.Image = My.Resources.openfolderHS
        spldatabase.ToolTipText = "Apri un Database Dati"
        spldatabase.Text = "Apri"

        Dim openFileDialog As New OpenFileDialog

        ' Imposto i Parametri della Finestra Open File Dialog
        openFileDialog.Title = "Apri un Database Dati di Momentum ..."
        openFileDialog.InitialDirectory = MMain.path_db
        openFileDialog.AddExtension = True
        openFileDialog.DefaultExt = "mdb"
        openFileDialog.Multiselect = False
        openFileDialog.Filter = "File Database Access 97 (*.mdb)|*.mdb"

        ' Cancelling skips straight to restarting the timers and leaves the current connection
        ' untouched.
        If openFileDialog.ShowDialog(Me) = DialogResult.OK Then
            Dim nuovonome_db As String = openFileDialog.FileName
            CloseAllToolStripMenuItem_Click(Nothing, Nothing)
            Me.Cursor = Cursors.WaitCursor
            'su DBCONNESSIONE2 leggo LISTABIL.MDB ed i File
            '.Modelli della Cartella.data
            '.Excel (il path viene definito leggendo il DB dati)
            DBConnessione2.Close()
            DBConnessione2 = Nothing
            My.Application.DoEvents()
            name_db2 = nuovonome_db
            DBConnessione2 = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & name_db2)
            DBConnessione2.Open()
            If Err.Number = 5 Then
                MsgBox("Errore: " & Trim(Str(Err.Number)) & "  Non trovo il Data Base " & name_db2, MsgBoxStyle.Exclamation, "Applicazione Momentum ...")
                End
            End If
            MMain.TestDBDATIFields()
            ' Same prefix stripping as in the save-as handler: the length of path_db is removed
            ' from the front of the selected full path.
            PreferenzeGenerali.GeneraleNomeUltimoDB = Mid(nuovonome_db, Len(openFileDialog.InitialDirectory) + 1)
            Me.StatusNameDBLabel.Text = PreferenzeGenerali.GeneraleNomeUltimoDB

            PreferenzeGenerali.GeneraleNomeUltimoPortafoglio = ""
            rnportafoglio = 0
            PreferenzeGenerali.GeneraleRNUltimoPortafoglio = 0

            Me.ToolStripStatusLabel.Text = "Nessun Portafoglio Attivo."

            fscegli = 0
            Me.Cursor = Cursors.Default

        End If
        timer1.Enabled = True
        If Me.CiclaAggExcel.Checked = True Then
            TimerExcel.Enabled = True
        Else
            TimerExcel.Enabled = False
        End If
        If TickerToolStripMenuItem.CheckState = CheckState.Unchecked Then
            TimerTicker.Enabled = False
        Else
            TimerTicker.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Toggles the cyclic refresh. It saves the checked state to the preferences and keeps
    ''' AggiornaDaExcel in step. It also sets TimerExcel's period from the preferences before
    ''' enabling the timer.
    ''' </summary>
    Private Sub CiclaAggExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CiclaAggExcel.Click
        Dim f_opzioni As New f_opzioni
        On Error Resume Next
        PreferenzeGenerali.ExcelRipetiCiclicamente = Me.CiclaAggExcel.Checked
        If Me.CiclaAggExcel.Checked = True Then
            ' Questo timer ExcelExportTimer Agisce se abilitato per aggiornare
            ' Periodicamente l'apertura del DB
            If PreferenzeGenerali.ExcelVisualizzaOpzioni Then
                ftipoprefer = 3
                ' The options dialog is modal and shown before the interval is read, so seconds
                ' edited there take effect at once. ftipoprefer is set to 3 just before it opens.
                f_opzioni.ShowDialog()
            End If
            Me.AggiornaDaExcel.Checked = True
            ' The seconds come from a preference string: Val("30") gives 30, so Interval becomes
            ' 30000 ms. The Windows Forms Timer refuses 0, and On Error Resume Next then keeps the
            ' previous interval.
            TimerExcel.Interval = CLng(Val(PreferenzeGenerali.ExcelRipetiCiclicamenteSecondi) * 1000)

            TimerExcel.Enabled = True
        Else
            Me.AggiornaDaExcel.Checked = False
            TimerExcel.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Mirror of CiclaAggExcel_Click, driven by the other menu item. The two checked states are
    ''' always set equal, so either menu can start or stop TimerExcel.
    ''' </summary>
    Private Sub AggiornaDaExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AggiornaDaExcel.Click
        Dim f_opzioni As New f_opzioni

        On Error Resume Next
        PreferenzeGenerali.ExcelRipetiCiclicamente = Me.AggiornaDaExcel.Checked
        If Me.AggiornaDaExcel.Checked = True Then
            ' Questo timer ExcelExportTimer Agisce se abilitato per aggiornare
            ' Periodicamente l'apertura del DB
            If PreferenzeGenerali.ExcelVisualizzaOpzioni Then
                ftipoprefer = 3
                f_opzioni.ShowDialog()
            End If


            Me.CiclaAggExcel.Checked = True
            TimerExcel.Interval = CLng(Val(PreferenzeGenerali.ExcelRipetiCiclicamenteSecondi) * 1000)
            TimerExcel.Enabled = True
        Else
            Me.CiclaAggExcel.Checked = False
            TimerExcel.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' Each TimerExcel tick runs EseguiAggiornaDaExcel. An error there is ignored and the timer
    ''' keeps ticking.
    ''' </summary>
    Public Sub TimerExcel_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerExcel.Tick
        On Error Resume Next
        EseguiAggiornaDaExcel()

    End Sub

    ''' <summary>
    ''' Rebuilds the ticker toolbar. It keeps the strip's first two items, then adds one item per
    ''' row number in the comma-separated TickerBarListaTitoli. Each item is labelled with the value
    ''' of the Titoli column named by TickerBarTickerVisualizzato. Values start as zeros with the
    ''' uguale image until TimerTicker_Tick fills them in.
    ''' </summary>
    Public Sub CreaBarraTicker()
        On Error Resume Next
        l_barraticker.Text = "Ultimi Valori:  " + Format(Now, "ddd dd MMM  HH:mm")
        Dim molto As Integer = 2
        ' The upper bound is evaluated once, giving Count - 2 passes, and each pass removes index
        ' 2. With 6 items, four are removed and indexes 0 and 1 remain.
        For molto = 2 To TickerToolStrip.Items.Count - 1
            TickerToolStrip.Items.Remove(TickerToolStrip.Items.Item(2))
        Next

        PreferenzeGenerali.TickerBarListaTitoli = Trim(PreferenzeGenerali.TickerBarListaTitoli)
        If Len(PreferenzeGenerali.TickerBarListaTitoli) <> 0 Then
            Dim contacamp As Long
            Dim bufcontacamp As String = ""

            Dim bufverso As String = ""
            Dim bufverso2 As String = ""

            ' Funzione che estrae dalla variabile lista tickers delle preferenze
            ' la lista definita dalla lista tickers 

            For contacamp = 1 To Len(PreferenzeGenerali.TickerBarListaTitoli)
                bufverso = Mid(PreferenzeGenerali.TickerBarListaTitoli, contacamp, 1)
                ' tackle: è una stringa !!!! confrontare in maniera opportuna
                If bufverso = "," Or contacamp = Len(PreferenzeGenerali.TickerBarListaTitoli) Then
                    If contacamp = Len(PreferenzeGenerali.TickerBarListaTitoli) Then bufcontacamp = bufcontacamp & bufverso
                    ' devo cercare il titolo nella tabella titoli per ricuperarmi la ragione sociale
                    bufverso2 = ""
                    Dim valriga As Long = 0
                    Dim valprezzo As Single = 0
                    Dim valvpercentuale As Single = 0
                    ' The collected text is converted implicitly to Long. If the conversion fails,
                    ' the error is skipped and valriga keeps 0.
                    valriga = bufcontacamp
                    Dim cmdodbc As New OleDbCommand
                    cmdodbc.Connection = DBConnessione2
                    cmdodbc.CommandType = CommandType.Text
                    cmdsql = "SELECT Nome, Tipo, Paniere, " & PreferenzeGenerali.TickerBarTickerVisualizzato & " FROM Titoli WHERE RN=" & Trim(Str(valriga))
                    cmdodbc.CommandText = cmdsql
                    Dim dacmdodbc As New OleDbDataAdapter
                    dacmdodbc.SelectCommand = cmdodbc
                    Dim dsodbcdataset As New DataSet
                    dacmdodbc.Fill(dsodbcdataset)
                    If dsodbcdataset.Tables(0).Rows.Count > 0 Then

                        ' Item(3) is the fourth selected column, the one named by
                        ' TickerBarTickerVisualizzato. With no matching row the label stays empty.
                        bufverso2 = Trim(dsodbcdataset.Tables(0).Rows(0).Item(3))
                    End If
                    dsodbcdataset = Nothing
                    dacmdodbc = Nothing
                    cmdodbc = Nothing
                    ' Items are appended at the end, so list order matches item order from index 2
                    ' onward.
                    Me.TickerToolStrip.Items.Add(bufverso2 & " " & "0.00" & " " & "0.00" & "%")


                    Me.TickerToolStrip.Items(Me.TickerToolStrip.Items.Count - 1).Image = My.Resources.uguale
                    Me.TickerToolStrip.Items(Me.TickerToolStrip.Items.Count - 1).ImageTransparentColor = Color.Black
                    Me.TickerToolStrip.Items(Me.TickerToolStrip.Items.Count - 1).DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                    Me.TickerToolStrip.Items(Me.TickerToolStrip.Items.Count - 1).TextImageRelation = TextImageRelation.TextBeforeImage
                    bufcontacamp = ""
                Else

                    bufcontacamp = bufcontacamp & bufverso

                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Refreshes the items built by CreaBarraTicker with today's Chiusura and Differenza from
    ''' Valori. It walks the same list the same way and addresses items by position. The list must
    ''' not have changed since CreaBarraTicker last ran, or labels land on the wrong items.
    ''' </summary>
    Private Sub TimerTicker_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerTicker.Tick
        On Error Resume Next
        l_barraticker.Text = "Ultimi Valori:  " + Format(Now, "ddd dd MMM  HH:mm")

        PreferenzeGenerali.TickerBarListaTitoli = Trim(PreferenzeGenerali.TickerBarListaTitoli)
        If Len(PreferenzeGenerali.TickerBarListaTitoli) <> 0 Then
            Dim contacamp As Long
            Dim bufcontacamp As String = ""

            Dim bufverso As String = ""
            Dim bufverso2 As String = ""
            ' Starts at 1 and is incremented before use, so the first entry updates item 2, the
            ' first item after the two that CreaBarraTicker keeps.
            Dim b_cont As Integer = 1
            For contacamp = 1 To Len(PreferenzeGenerali.TickerBarListaTitoli)
                bufverso = Mid(PreferenzeGenerali.TickerBarListaTitoli, contacamp, 1)
                ' tackle: è una stringa !!!! confrontare in maniera opportuna
                If bufverso = "," Or contacamp = Len(PreferenzeGenerali.TickerBarListaTitoli) Then
                    If contacamp = Len(PreferenzeGenerali.TickerBarListaTitoli) Then bufcontacamp = bufcontacamp & bufverso
                    ' devo cercare il titolo nella tabella titoli per ricuperarmi la ragione sociale
                    bufverso2 = ""
                    Dim valriga As Long = 0
                    Dim valprezzo As Single = 0
                    Dim valvpercentuale As Single = 0
                    b_cont = b_cont + 1

                    valriga = bufcontacamp
                    Dim cmdodbc As New OleDbCommand
                    cmdodbc.Connection = DBConnessione2
                    cmdodbc.CommandType = CommandType.Text
                    cmdsql = "SELECT Nome, Tipo, Paniere, " & PreferenzeGenerali.TickerBarTickerVisualizzato & " FROM Titoli WHERE RN=" & Trim(Str(valriga))
                    cmdodbc.CommandText = cmdsql
                    Dim dacmdodbc As New OleDbDataAdapter
                    dacmdodbc.SelectCommand = cmdodbc
                    Dim dsodbcdataset As New DataSet
                    dacmdodbc.Fill(dsodbcdataset)
                    If dsodbcdataset.Tables(0).Rows.Count > 0 Then

                        bufverso2 = Trim(dsodbcdataset.Tables(0).Rows(0).Item(3))

                    End If
                    dsodbcdataset = Nothing
                    dacmdodbc = Nothing
                    cmdodbc = Nothing

                    ' Second query for the same row number: the first gave the display label, this
                    ' one gives today's values.
                    valriga = bufcontacamp
                    cmdodbc = New OleDbCommand
                    cmdodbc.Connection = DBConnessione2
                    cmdodbc.CommandType = CommandType.Text
                    cmdsql = "SELECT Data, Chiusura, Differenza FROM Valori WHERE RNTitolo=%n AND Data=%d "
                    ' Taking the date part of Now drops the time of day, so only the row
                    ' stored for today's date can match. The %n and %d markers are handed to
                    ' SetParSQL with the row number and that date.
                    SetParSQL(cmdsql, valriga, Now.Date)
                    cmdodbc.CommandText = cmdsql
                    ' Torno ad usare Adequery con risultanti valori !!!
                    dacmdodbc = New OleDbDataAdapter
                    dacmdodbc.SelectCommand = cmdodbc
                    dsodbcdataset = New DataSet
                    dacmdodbc.Fill(dsodbcdataset)
                    ' With no row for today both values stay 0, so the item shows zeros and the
                    ' uguale image.
                    If dsodbcdataset.Tables(0).Rows.Count > 0 Then

                        valprezzo = CSng(dsodbcdataset.Tables(0).Rows(0).Item(1))
                        valvpercentuale = CSng(dsodbcdataset.Tables(0).Rows(0).Item(2))

                    End If
                    dsodbcdataset = Nothing
                    dacmdodbc = Nothing
                    cmdodbc = Nothing
                    ' Above 999 the price gets a group separator and two decimals, so 1234.5 gives
                    ' "1,234.50" where comma grouping applies. Otherwise it gets three decimals,
                    ' so 12.3456 gives "12.346".
                    If valprezzo > 999 Then
                        Me.TickerToolStrip.Items(b_cont).Text = bufverso2 & " " & Format(valprezzo, "##,##0.00") & " " & Format(valvpercentuale, "0.00") & "%"
                    Else
                        Me.TickerToolStrip.Items(b_cont).Text = bufverso2 & " " & Format(valprezzo, "##0.000") & " " & Format(valvpercentuale, "0.00") & "%"

                    End If

                    ' The image follows the sign of the change: Frecciagiu below 0,
                    ' GoToPreviousMessage above 0, and uguale at exactly 0.
                    If valvpercentuale < 0 Then
                        Me.TickerToolStrip.Items(b_cont).Image = My.Resources.Frecciagiu
                    ElseIf valvpercentuale > 0 Then
                        Me.TickerToolStrip.Items(b_cont).Image = My.Resources.GoToPreviousMessage
                    Else

                        Me.TickerToolStrip.Items(b_cont).Image = My.Resources.uguale
                    End If
                    Me.TickerToolStrip.Items(b_cont).ImageTransparentColor = Color.Black
                    Me.TickerToolStrip.Items(b_cont).DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                    Me.TickerToolStrip.Items(b_cont).TextImageRelation = TextImageRelation.TextBeforeImage

                    bufcontacamp = ""
                Else

                    bufcontacamp = bufcontacamp & bufverso

                End If

            Next
        End If

    End Sub

    ''' <summary>
    ''' Closes f_titoli if its window handle exists, then shows the default f_gridtitoli instance as
    ''' an MDI child of this form.
    ''' </summary>
    Private Sub TitGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrigliaPerLEditDiTuttiITitoliToolStripMenuItem.Click, TitGrid.Click
        On Error Resume Next
        If f_titoli.IsHandleCreated Then
            f_titoli.Close()
        End If
        f_gridtitoli.MdiParent = Me
        f_gridtitoli.Show()
    End Sub

    Private Sub TitProp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpostaLeProprietàDeiTitoliToolStripMenuItem.Click, TitProp.Click
        ' A fresh instance is created on each click and shown modally.
        Dim f_proptitoli As New Momentum_X.f_proptitoli
        On Error Resume Next
        f_proptitoli.ShowDialog()
    End Sub

    Private Sub Wizard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Wizard.Click, WizardImportExportToolStripMenuItem.Click
        On Error Resume Next
        ' Uses the default form instance, so repeated clicks show the same window.
        f_wizardio.MdiParent = Me
        f_wizardio.Show()
    End Sub

    Private Sub EditAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditDiTuttiIDatiToolStripMenuItem.Click, EditAll.Click

        On Error Resume Next
        f_split.MdiParent = Me
        f_split.Show()
    End Sub

    Private Sub spldatabase_ButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles spldatabase.ButtonClick
        On Error Resume Next
        ' Tag holds the last database command chosen: 1 open, 2 new, 3 save as. Any other value,
        ' including an unset Tag, opens a database.
        Select Case spldatabase.Tag
            Case 1
                ApriDatabaseToolStripMenuItem_Click(Nothing, Nothing)

            Case 2
                NuovoToolStripMenuItem_Click(Nothing, Nothing)

            Case 3
                SalvaConNomeToolStripMenuItem_Click(Nothing, Nothing)

            Case Else
                ApriDatabaseToolStripMenuItem_Click(Nothing, Nothing)

        End Select

    End Sub

    ''' <summary>
    ''' Writes one line per open form to an .alx file chosen in a dialog that starts in the Modelli
    ''' folder under path_db. Each line holds Name, X, Y, Width and Height. Then comes Child or
    ''' NoChild, depending on whether MdiParent is set, and finally the form's title.
    ''' </summary>
    Private Sub SalvaAreaDiLavoroCorrenteSuFileModelloToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaAreaDiLavoroCorrenteSuFileModelloToolStripMenuItem.Click
        Dim i As Integer
        Dim saveFileDialog As New SaveFileDialog()
        On Error Resume Next
        ' Imposto i Parametri della Finestra Save File Dialog
        saveFileDialog.Title = "Salva Area di Lavoro attuale su File Modello ..."
        saveFileDialog.InitialDirectory = MMain.path_db & "Modelli"
        saveFileDialog.AddExtension = True
        saveFileDialog.DefaultExt = "alx"
        saveFileDialog.OverwritePrompt = True
        saveFileDialog.Filter = "File Modello Area di Lavoro (*.alx)|*.alx"

        If saveFileDialog.ShowDialog(Me) = DialogResult.OK Then
            Dim nomefilemodello As String = saveFileDialog.FileName
            ' WriteAllText below appends, so an existing file is deleted first to keep only the
            ' current layout.
            If My.Computer.FileSystem.FileExists(nomefilemodello) Then Kill(nomefilemodello)
            Dim bufcontenutoformvisibili As String = ""
            For i = 0 To My.Application.OpenForms.Count - 1
                If IsNothing(My.Application.OpenForms(i).MdiParent) Then
                    ' Str puts a leading space before non-negative numbers, which Trim removes. A
                    ' form at 10,20 sized 300x200 gives "Name,10,20,300,200,NoChild,Title".
                    bufcontenutoformvisibili = bufcontenutoformvisibili & My.Application.OpenForms(i).Name & "," & Trim(Str(My.Application.OpenForms(i).Location.X)) & "," & Trim(Str(My.Application.OpenForms(i).Location.Y)) & "," & Trim(Str(My.Application.OpenForms(i).Size.Width)) & "," & Trim(Str(My.Application.OpenForms(i).Size.Height)) & "," & "NoChild," & My.Application.OpenForms(i).Text & vbCrLf
                Else
                    bufcontenutoformvisibili = bufcontenutoformvisibili & My.Application.OpenForms(i).Name & "," & Trim(Str(My.Application.OpenForms(i).Location.X)) & "," & Trim(Str(My.Application.OpenForms(i).Location.Y)) & "," & Trim(Str(My.Application.OpenForms(i).Size.Width)) & "," & Trim(Str(My.Application.OpenForms(i).Size.Height)) & "," & "Child," & My.Application.OpenForms(i).Text & vbCrLf
                End If

            Next
            ' The final True means append; after the Kill above, the file ends up holding exactly
            ' this text.
            My.Computer.FileSystem.WriteAllText(nomefilemodello, bufcontenutoformvisibili, True)
        End If

    End Sub


End Class
