' Runs the import/export wizard form. The import button takes one of three paths, chosen by the
' radio buttons: it imports a Metastock folder through MMS2Mom.ImportaDirMS, imports one or more
' ASCII files through ImportaDa, or exports price history to an ASCII file through EsportaSu.
' After either import it can run the stop-loss/take-profit and trendline tests, then open the
' alarm grid if alarms fired. The export runs an OleDb query over Titoli, Valori and, for
' portfolios, TitoliPortafoglio. It then writes a header row and one line per price row, in the
' column order set by combo0 to combo10. The save button writes the same combo and checkbox
' settings to a .wie template, one per line.
Option Explicit On
Imports System
Imports System.Data

Partial Public Class f_wizardio
    Inherits System.Windows.Forms.Form

     ''' <summary>
     ''' The radio buttons are tested in the order opti1a, opti1b, opti1c; when none of them is
     ''' checked the click does nothing.
     ''' </summary>
     Private Sub importa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles importa.Click
         'importa Nuovi dati
         'se opti1a scelto allora c'e` opzione Cartella di MS ...
         Dim jx As Integer
         Dim st8 As String
         ' scegtktx stays 0 when combot matches none of the six "Ticker n" texts, and that 0 is
         ' passed to ImportaDirMS as is.
         Dim scegtktx As Integer = 0
         Dim aggsuff As Integer
         If opti1a.Checked = True Then
             Dim dlg1 As FolderBrowserDialog
             dlg1 = New FolderBrowserDialog
             dlg1.Description = "Apri una cartella contenente dei File Metastock ..."
             ' The dialog opens on the Metastock folder kept in the preferences. A confirmed
             ' choice is stored back there before the import starts.
             dlg1.SelectedPath = PreferenzeGenerali.MetastockCartellaPrincipale
             dlg1.ShowNewFolderButton = False
             If dlg1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                 PreferenzeGenerali.MetastockCartellaPrincipale = dlg1.SelectedPath
                 Dim msg As String = "Importazione di una Cartella Metastock in corso ..."
                 CursorOff(msg)
                 Cursor.Current = Cursors.WaitCursor
                 ' Maps the ticker combo text to a number from 1 to 6, so "Ticker 3" gives 3. The
                 ' match is exact, so any other text leaves 0.
                 Select Case combot.Text
                     Case "Ticker 1"
                         scegtktx = 1
                     Case "Ticker 2"
                         scegtktx = 2
                     Case "Ticker 3"
                         scegtktx = 3
                     Case "Ticker 4"
                         scegtktx = 4
                     Case "Ticker 5"
                         scegtktx = 5
                     Case "Ticker 6"
                         scegtktx = 6
                 End Select
                 ' aggsuff is -1, the Visual Basic integer value of True, when ch_creatit is
                 ' checked, and 0 otherwise.
                 If ch_creatit.Checked = True Then aggsuff = -1 Else aggsuff = 0
                 ValBarraAvanzamento(1)
                 ' The stop button is visible only while the import runs. stopaggstor is zeroed
                 ' before and after the call, so a value from an earlier run or from this one does
                 ' not reach later work. DoEvents lets the form repaint and handle clicks before
                 ' the long call.
                 frmMain.Interrompi.Visible = True
                 stopaggstor = 0
                 Application.DoEvents()
                 jx = MMS2Mom.ImportaDirMS(PreferenzeGenerali.MetastockCartellaPrincipale, 1, scegtktx, aggsuff, 0, 0, -1)
                 frmMain.ToolStripStatusLabel.Text = "Fine importazione Base Dati Metastock ..."
                 Application.DoEvents()
                 frmMain.Interrompi.Visible = False
                 stopaggstor = 0
                 ' These checks run only after an import. The stop-loss/take-profit tests fill the
                 ' first half of the bar and the trendline tests fill the second. The alarm grid
                 ' opens only when both the preference and flagallscattati are nonzero, and the
                 ' flag is then cleared.
                 If ch_test.Checked = True Then
                     frmMain.pbar1.Value = 0
                     PrintMsg("Test degli Stop Loss e Take Profit ...")
                     TestSegnali()
                     ValBarraAvanzamento(50)
                     frmMain.pbar1.Value = 0
                     PrintMsg("Test delle perforazioni Trendline ...")
                     TestTrendline()
                     ValBarraAvanzamento(100)
                     If PreferenzeGenerali.AllarmiApriGrigliaScattati <> 0 And flagallscattati <> 0 Then
                         f_gridalarm.MdiParent = frmMain
                         f_gridalarm.Show()
                         f_gridalarm.LoadGrAllarmi()
                         flagallscattati = 0
                         Application.DoEvents()
                     End If
                 End If
                 PrintMsg("Fine Elaborazione ...")
                 Cursor.Current = Cursors.Default
                 CursorOn()
             End If
             ' fscegli is reset whether or not the folder dialog was confirmed.
             fscegli = 0
         ElseIf opti1b.Checked = True Then
             'carica Dati da File ASCII
             PrintMsg("Caricamento Dati da File ASCII ...")
             Dim dialogApri2 As System.Windows.Forms.OpenFileDialog
             dialogApri2 = New OpenFileDialog
             dialogApri2.Title = "Import Dati da File ASCII ..."
             dialogApri2.InitialDirectory = path_db & "Import"
             dialogApri2.AddExtension = True
             dialogApri2.DefaultExt = "prn"
             dialogApri2.Multiselect = True
             dialogApri2.Filter = "File PRN (*.prn)|*.prn|File CSV (*.csv)|*.csv|File TXT (*.txt)|*.txt|Tutti i File (*.*)|*.*"
             ' FilterIndex counts from 1 while SelectedIndex counts from 0. So the extension
             ' combo's first entry selects the PRN filter, the second CSV, and so on, provided the
             ' combo lists them in the filter's order.
             dialogApri2.FilterIndex = c_estensione.SelectedIndex + 1
             dialogApri2.Multiselect = True
             st8 = ""
             dialogApri2.FileName = ""
             Dim tst As String = dialogApri2.InitialDirectory
             If dialogApri2.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                 Cursor.Current = Cursors.WaitCursor
                 For jx = 0 To dialogApri2.FileNames.Length - 1
                     ' For each file, 100 divided by the number of files is passed to
                     ' ValBarraAvanzamento, for example 25 when four files are chosen.
                     ValBarraAvanzamento(100 / dialogApri2.FileNames.Length)
                     frmMain.ToolStripStatusLabel.Text = "Importazione del File ASCII: " & dialogApri2.FileNames(jx)
                     Cursor.Current = Cursors.WaitCursor
                     Application.DoEvents()
                     ' Files are imported one at a time in the order the dialog returns them.
                     ' DoEvents before and after each one keeps the status label and cursor
                     ' updated between files.
                     ImportaDa(dialogApri2.FileNames(jx))
                     Application.DoEvents()
                 Next jx
             End If
             Application.DoEvents()
             ' This block is outside the dialog check, so the tests, the closing message and the
             ' fscegli reset also run when the file dialog is cancelled.
             If ch_test.Checked = True Then
                 frmMain.pbar1.Value = 0
                 PrintMsg("Test degli Stop Loss e Take Profit ...")
                 TestSegnali()
                 ValBarraAvanzamento(50)
                 frmMain.pbar1.Value = 0
                 PrintMsg("Test delle perforazioni Trendline ...")
                 TestTrendline()
                 ValBarraAvanzamento(100)
                 If PreferenzeGenerali.AllarmiApriGrigliaScattati <> 0 And flagallscattati <> 0 Then
                     f_gridalarm.MdiParent = frmMain
                     f_gridalarm.Show()
                     f_gridalarm.LoadGrAllarmi()
                     flagallscattati = 0
                     Application.DoEvents()
                 End If
             End If
             PrintMsg("Fine Elaborazione ...")
             CursorOn()
             Cursor.Current = Cursors.Default
             fscegli = 0
         ElseIf opti1c.Checked = True Then  'esporta su file ascci
             ' The export shows its own dialogs and handles its own progress and cursor in
             ' EsportaSu.
             EsportaSu()
         End If
     End Sub

     ''' <summary>
     ''' Writes the wizard settings to a .wie text template, one value per line.
     ''' </summary>
     Private Sub salva_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles salva.Click
         Dim stf3 As System.Windows.Forms.SaveFileDialog
         stf3 = New System.Windows.Forms.SaveFileDialog
         stf3.Title = "Salva le opzioni del Wizard di Import/Export su Modello ..."
         stf3.InitialDirectory = path_db & "Modelli"
         stf3.AddExtension = True
         stf3.DefaultExt = "wie"
         stf3.OverwritePrompt = True
         stf3.Filter = "File Modello Wizard I/E (*.wie)|*.wie"
         If stf3.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
             Dim sNome As String
             Dim st As String
             sNome = stf3.FileName
             ' WriteAllText below is called with append set to True, so an existing file is
             ' deleted first; otherwise the new settings would be added after the old ones.
             If My.Computer.FileSystem.FileExists(sNome) = True Then Kill(sNome)
             st = ""
             ' The first line is the action code: 0 for Metastock import, 1 for ASCII import, 2
             ' for export. When no radio is checked, no code line is written.
             If opti1a.Checked = True Then
                 st = "0" & vbCrLf

             ElseIf opti1b.Checked = True Then
                 st = "1" & vbCrLf
             ElseIf opti1c.Checked = True Then
                 st = "2" & vbCrLf
             End If
             ' Next come the eleven column combos in order, then the date format and the ticker
             ' choice. The line order is the file's layout, so moving one line shifts every value
             ' after it.
             st = st & combo0.Text & vbCrLf
             st = st & combo1.Text & vbCrLf
             st = st & combo2.Text & vbCrLf
             st = st & combo3.Text & vbCrLf
             st = st & combo4.Text & vbCrLf
             st = st & combo5.Text & vbCrLf
             st = st & combo6.Text & vbCrLf
             st = st & combo7.Text & vbCrLf
             st = st & combo8.Text & vbCrLf
             st = st & combo9.Text & vbCrLf
             st = st & combo10.Text & vbCrLf
             st = st & combod.Text & vbCrLf
             st = st & combot.Text & vbCrLf
             ' Each CheckState goes through Val and Abs, then Str, and Trim removes the leading
             ' space Str adds to non-negative numbers. Unchecked becomes "0" and Checked becomes
             ' "1".
             st = st & Trim(Str(Math.Abs(Val(ch_creatit.CheckState)))) & vbCrLf
             st = st & Trim(Str(Math.Abs(Val(ch_expall.CheckState)))) & vbCrLf
             st = st & Trim(Str(Math.Abs(Val(ch_test.CheckState)))) & vbCrLf
             st = st & c_estensione.Text & vbCrLf
             st = st & c_delimit.Text & vbCrLf
             st = st & Trim(Str(Math.Abs(Val(ch_tickname.CheckState)))) & vbCrLf
             My.Computer.FileSystem.WriteAllText(sNome, st, True)
         End If
     End Sub

    ''' <summary>
    ''' Exports the price rows of one title, a whole basket or a portfolio. Which one depends on
    ''' ch_expall and on the rntitolo and rnportafoglio values read after the selection form closes.
    ''' </summary>
    Private Sub EsportaSu()
        Dim acaption(10) As String
        Dim mdata As System.Data.OleDb.OleDbDataAdapter
        Dim mcomand As System.Data.OleDb.OleDbCommand
        Dim ds1 As System.Data.DataSet
        Dim dRow As System.Data.DataRow
        Dim jj As Int64
        Dim warticolo As String = ""
        Dim wdata As String
        Dim ntick As String
        Dim dialogApri2 As System.Windows.Forms.SaveFileDialog
        Dim sNomeFile As String
        Dim intestazione As String
        Dim wpaniere As String = ""
        Dim msg As String
        'se e` su tutto il Paniere allora chiedi anche quale Paniere !
        tipsce = 0
        Dim ric As Int64

        'su che Portafoglio scegli ? o su tutto il Paniere oppure su tutto il Paniere escluso i titoli fantasma ?
        If ch_expall.Checked = True Then tipsce = 1

        ' tipsce is set just before this: 1 when ch_expall is checked, otherwise 0. The form is
        ' shown modally, so the code below runs only after it closes.
        f_scegli.ShowDialog()

        ' When rntitolo is zero after the selection form closes, nothing is queried and no file
        ' dialog appears.
        If rntitolo <> 0 Then

            If ch_expall.Checked = True Then
                'tutto il Paniere, chiedi subito quale Paniere di appartenenza
                mcomand = New System.Data.OleDb.OleDbCommand
                mcomand.Connection = DBConnessione2
                mcomand.CommandType = CommandType.Text
                ' The basket name is read from the chosen title's row. If no row comes back,
                ' wpaniere is empty.
                cmdsql = "SELECT Paniere FROM Titoli WHERE RN=" & Trim(Str(rntitolo))
                mcomand.CommandText = cmdsql
                mdata = New System.Data.OleDb.OleDbDataAdapter
                mdata.SelectCommand = mcomand
                ds1 = New System.Data.DataSet
                mdata.Fill(ds1)
                If ds1.Tables(0).Rows.Count > 0 Then
                    wpaniere = CStr(ds1.Tables(0).Rows(0).Item(0))
                Else
                    wpaniere = ""
                End If
                ds1 = Nothing
                mdata = Nothing
                mcomand = Nothing

                ' With no portfolio chosen, the export covers every title whose Paniere equals
                ' wpaniere, sorted by name and then date. The basket name is bound through the ?
                ' parameter added further down.
                If rnportafoglio = 0 Then
                    'seleziona tramite query , intero Paniere
                    cmdsql = "SELECT Titoli.Paniere, Titoli.Nome, Titoli.Ticker1, Titoli.Ticker2, Titoli.Ticker3, Titoli.Ticker4, Titoli.Ticker5, Titoli.Ticker6, Valori.Data, Valori.Apertura, Valori.Chiusura, Valori.Minimo, Valori.Massimo, Valori.Volume, Valori.Differenza, Titoli.RN, Valori.RNTitolo "
                    ' Jet reads #...# date literals month first, so both bounds are formatted
                    ' MM/dd/yyyy. Both bounds are inclusive.
                    cmdsql = cmdsql & "FROM Titoli, Valori WHERE Valori.Data>=#" & Format(t_expdal.Value, "MM/dd/yyyy") & "# AND Valori.Data<=#" & Format(t_expal.Value, "MM/dd/yyyy") & "# AND Titoli.RN=Valori.RNTitolo AND Titoli.Paniere=? ORDER BY Titoli.Nome, Valori.Data"
                Else
                    ' With a portfolio chosen, rows come from that portfolio's titles, ordered by
                    ' their NP position and then by date. wpaniere is replaced by the last
                    ' portfolio name, so the file is named after the portfolio.
                    cmdsql = "SELECT Titoli.Paniere, Titoli.Nome, Titoli.Ticker1, Titoli.Ticker2, Titoli.Ticker3, Titoli.Ticker4, Titoli.Ticker5, Titoli.Ticker6, Valori.Data, Valori.Apertura, Valori.Chiusura, Valori.Minimo, Valori.Massimo, Valori.Volume, Valori.Differenza, Titoli.RN, Valori.RNTitolo, TitoliPortafoglio.RNTitolo, TitoliPortafoglio.RNPortafoglio, TitoliPortafoglio.NP "
                    cmdsql = cmdsql & "FROM Titoli, Valori, TitoliPortafoglio WHERE Titoli.RN=TitoliPortafoglio.RNTitolo AND TitoliPortafoglio.RNPortafoglio=" & Trim(Str(rnportafoglio)) & " AND Valori.Data>=#" & Format(t_expdal.Value, "MM/dd/yyyy") & "# AND Valori.Data<=#" & Format(t_expal.Value, "MM/dd/yyyy") & "# AND Titoli.RN=Valori.RNTitolo ORDER BY TitoliPortafoglio.NP, Valori.Data"
                    wpaniere = PreferenzeGenerali.GeneraleNomeUltimoPortafoglio
                End If
            Else
                'Titolo scelto, unico : 
                cmdsql = "SELECT Titoli.Paniere, Titoli.Nome, Titoli.Ticker1, Titoli.Ticker2, Titoli.Ticker3, Titoli.Ticker4, Titoli.Ticker5, Titoli.Ticker6, Valori.Data, Valori.Apertura, Valori.Chiusura, Valori.Minimo, Valori.Massimo, Valori.Volume, Valori.Differenza, Titoli.RN, Valori.RNTitolo "
                ' For a single title, all rows of rntitolo between the two dates are taken, bounds
                ' included, sorted by date.
                cmdsql = cmdsql & "FROM Titoli, Valori WHERE Valori.Data>=#" & Format(t_expdal.Value, "MM/dd/yyyy") & "# AND Valori.Data<=#" & Format(t_expal.Value, "MM/dd/yyyy") & "# AND Titoli.RN=Valori.RNTitolo AND Valori.RNTitolo=" & Trim(Str(rntitolo)) & " ORDER BY Valori.Data"
            End If

            mcomand = New System.Data.OleDb.OleDbCommand
            mcomand.Connection = DBConnessione2
            mcomand.CommandType = CommandType.Text
            mcomand.CommandText = cmdsql
            ' Only the whole-basket query contains a ? placeholder, so the parameter is added in
            ' exactly that case. OleDb binds such placeholders by position, so the name given here
            ' is not used for matching.
            If ch_expall.Checked = True And rnportafoglio = 0 Then mcomand.Parameters.AddWithValue("?", Trim(wpaniere))
            mdata = New System.Data.OleDb.OleDbDataAdapter
            mdata.SelectCommand = mcomand
            ds1 = New System.Data.DataSet
            ' Fill puts the result in Tables(0). When that table has no rows, nothing below runs
            ' and no file dialog appears.
            mdata.Fill(ds1)
            'acquisisci solo le informazioni richieste
            If ds1.Tables(0).Rows.Count > 0 Then
                dialogApri2 = New SaveFileDialog
                If ch_expall.Checked = True Then
                    dialogApri2.Title = "Esporta i Dati dei Titoli del Paniere su File ASCII ..."
                    ' The suggested name is the basket or portfolio name followed by the extension
                    ' combo text minus its first character; a text of "*.csv" gives a name ending
                    ' in ".csv". AddExtension is turned off below because the name already carries
                    ' the extension.
                    dialogApri2.FileName = CheckSlash(wpaniere & Mid(c_estensione.Text, 2))
                Else
                    ' For a single title, the file is named after the chosen ticker of the first
                    ' row; columns 2 to 7 of the query are Ticker1 to Ticker6. Combo text that
                    ' matches no case leaves warticolo empty.
                    Select Case combot.Text
                        Case "Ticker 1"
                            warticolo = Trim(CStr(ds1.Tables(0).Rows(0).Item(2)))
                        Case "Ticker 2"
                            warticolo = Trim(CStr(ds1.Tables(0).Rows(0).Item(3)))
                        Case "Ticker 3"
                            warticolo = Trim(CStr(ds1.Tables(0).Rows(0).Item(4)))
                        Case "Ticker 4"
                            warticolo = Trim(CStr(ds1.Tables(0).Rows(0).Item(5)))
                        Case "Ticker 5"
                            warticolo = Trim(CStr(ds1.Tables(0).Rows(0).Item(6)))
                        Case "Ticker 6"
                            warticolo = Trim(CStr(ds1.Tables(0).Rows(0).Item(7)))
                    End Select
                    dialogApri2.Title = "Esporta i Dati del Titolo su File ASCII ..."
                    dialogApri2.FileName = CheckSlash(warticolo & Mid(c_estensione.Text, 2))
                End If
                dialogApri2.InitialDirectory = path_db & "Export\Ascii\"
                dialogApri2.AddExtension = False
                dialogApri2.DefaultExt = "prn"
                dialogApri2.OverwritePrompt = True
                dialogApri2.Filter = "File PRN (*.prn)|*.prn|File CSV (*.csv)|*.csv|File TXT (*.txt)|*.txt|Tutti i File (*.*)|*.*"
                dialogApri2.FilterIndex = c_estensione.SelectedIndex + 1

                'elimina File Intero se preesistente : 
                If dialogApri2.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                    sNomeFile = dialogApri2.FileName
                    msg = "Esportazione Dati su File ASCII in corso ..."
                    CursorOff(msg)
                    ' The overwrite prompt has already been answered, and the final WriteAllText
                    ' appends, so the old file is removed first.
                    If My.Computer.FileSystem.FileExists(sNomeFile) = True Then Kill(sNomeFile)

                    intestazione = ""

                    ' acaption holds the eleven output column names in file order, taken from
                    ' combo0 to combo10.
                    acaption(0) = combo0.Text
                    acaption(1) = combo1.Text
                    acaption(2) = combo2.Text
                    acaption(3) = combo3.Text
                    acaption(4) = combo4.Text
                    acaption(5) = combo5.Text
                    acaption(6) = combo6.Text
                    acaption(7) = combo7.Text
                    acaption(8) = combo8.Text
                    acaption(9) = combo9.Text
                    acaption(10) = combo10.Text
                    ric = 0
                    For Each dRow In ds1.Tables(0).Rows
                        frmMain.ToolStripStatusLabel.Text = "Esportazione su File ASCII in corso.  Titolo: " + dRow.Item("Nome")
                        ' The ticker is read again for every row because basket and portfolio
                        ' exports mix rows from several titles.
                        Select Case combot.Text
                            Case "Ticker 1"
                                warticolo = Trim(CStr(dRow.Item("Ticker1")))
                            Case "Ticker 2"
                                warticolo = Trim(CStr(dRow.Item("Ticker2")))
                            Case "Ticker 3"
                                warticolo = Trim(CStr(dRow.Item("Ticker3")))
                            Case "Ticker 4"
                                warticolo = Trim(CStr(dRow.Item("Ticker4")))
                            Case "Ticker 5"
                                warticolo = Trim(CStr(dRow.Item("Ticker5")))
                            Case "Ticker 6"
                                warticolo = Trim(CStr(dRow.Item("Ticker6")))
                        End Select
                        ntick = ""
                        wdata = ""
                        jj = 0
                        ' Columns are emitted up to the first blank caption, eleven at most (jj 0
                        ' to 10), so a blank combo ends the row and any combos after it are
                        ' ignored. Header tags are collected only while ric is 0, which means on
                        ' the first row.
                        Do
                            If Trim(acaption(jj)) = "" Then
                                Exit Do
                            End If
                            Select Case acaption(jj)
                                Case "Ticker"
                                    ntick = ntick & warticolo & c_delimit.Text
                                    If ric = 0 Then wdata = wdata & "<ticker>" & c_delimit.Text
                                Case "Periodo (verrà ignorato)"
                                    ntick = ntick & "D" & c_delimit.Text
                                    If ric = 0 Then wdata = wdata & "<per>" & c_delimit.Text
                                Case "Data"
                                    ' The text of combod is used directly as the .NET date format
                                    ' string.
                                    ntick = ntick & Format(dRow.Item("Data"), CStr(combod.Text)) & c_delimit.Text
                                    If ric = 0 Then wdata = wdata & "<date>" & c_delimit.Text
                                Case "Ora (verrà ignorata)"
                                    ' Period, time and open interest are not stored, so the fixed
                                    ' values "D", "00:00" and "0" are written in their place.
                                    ntick = ntick & "00:00" & c_delimit.Text
                                    If ric = 0 Then wdata = wdata & "<time>" & c_delimit.Text
                                Case "Apertura"
                                    ' Prices and volume all get four decimals, so 12.5 becomes
                                    ' 12.5000. The decimal mark follows the current culture.
                                    ntick = ntick & Format(dRow.Item("Apertura"), "0.0000") & c_delimit.Text
                                    If ric = 0 Then wdata = wdata & "<open>" & c_delimit.Text
                                Case "Massimo"
                                    ntick = ntick & Format(dRow.Item("Massimo"), "0.0000") & c_delimit.Text
                                    If ric = 0 Then wdata = wdata & "<high>" & c_delimit.Text
                                Case "Minimo"
                                    ntick = ntick & Format(dRow.Item("Minimo"), "0.0000") & c_delimit.Text
                                    If ric = 0 Then wdata = wdata & "<low>" & c_delimit.Text
                                Case "Chiusura"
                                    ntick = ntick & Format(dRow.Item("Chiusura"), "0.0000") & c_delimit.Text
                                    If ric = 0 Then wdata = wdata & "<close>" & c_delimit.Text
                                Case "Volume"
                                    ntick = ntick & Format(dRow.Item("Volume"), "0.0000") & c_delimit.Text
                                    If ric = 0 Then wdata = wdata & "<vol>" & c_delimit.Text
                                Case "Open/Interest (verrà ignorato)"
                                    ntick = ntick & "0" & c_delimit.Text
                                    If ric = 0 Then wdata = wdata & "<o/i>" & c_delimit.Text
                                Case "Descrizione Titolo"
                                    ntick = ntick & Trim(CStr(dRow.Item("Nome"))) & c_delimit.Text
                                    If ric = 0 Then wdata = wdata & "<name>" & c_delimit.Text
                                Case " "
                                    'nulla
                            End Select
                            jj = jj + 1
                        Loop Until jj > 10

                        ' Dropping the last character removes the trailing delimiter, e.g.
                        ' "<date>;<close>;" becomes "<date>;<close>". This works only for a
                        ' one-character delimiter. If combo0 is blank, the string is empty and
                        ' an empty line is written.
                        If ric = 0 Then intestazione = intestazione & Mid(wdata, 1, Math.Max(0, Len(wdata) - 1)) & vbCrLf

                        intestazione = intestazione & Mid(ntick, 1, Math.Max(0, Len(ntick) - 1)) & vbCrLf
                        ' ric counts the rows written; once it passes 0 the header tags are no
                        ' longer added.
                        ric = ric + 1
                        Application.DoEvents()
                    Next
                    ' The whole text is built in memory in intestazione and written in a single
                    ' call after the loop, so nothing reaches the file until every row is
                    ' formatted.
                    My.Computer.FileSystem.WriteAllText(sNomeFile, intestazione, True)
                    ValBarraAvanzamento(100)
                    PrintMsg("Fine Esportazione Dati su File ASCII ...")
                    CursorOn()
                End If
            End If
            ds1 = Nothing
            mdata = Nothing
            mcomand = Nothing
        End If
    End Sub
End Class
