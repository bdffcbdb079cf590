' Keeps the securities in the Titoli table in step with the edit fields and the DataGridView1
' list, and handles creating, deleting and locating a security. Form-level state ties the steps
' together: rntitolo holds the RN of the security being shown, and nosavedata = -1 stops SaveCampi
' from writing. Every change of record first saves the current fields, then clears them and loads
' the new one. Create and delete set nosavedata to -1 while the grid is rebuilt, so half-cleared
' fields are never written to the database. Each statement is built from a template filled by
' SetParSQL and run on DBConnessione2 with a fresh OleDbCommand.
Imports System.Data.OleDb


Partial Public Class f_titoli
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Writes the edit fields back to the current grid row (first three columns only) and to the
    ''' matching Titoli record, so the list and the database agree before another record is loaded.
    ''' </summary>
    Sub SaveCampi()
        Dim cmdsql2 As OleDbCommand

        ' nuovo_Click and elimina_Click set this to -1 while they reload the grid, so cleared
        ' fields cannot overwrite a record.
        If nosavedata = -1 Then Exit Sub
        If DataGridView1.Rows.Count > 0 Then
            ' numrigacurr and numrigacurrrn must still refer to the record whose fields are on
            ' screen; the row index updates the grid and the RN is the key in the WHERE clause.
            DataGridView1.Rows(numrigacurr).Cells(0).Value = t_nome.Text
            DataGridView1.Rows(numrigacurr).Cells(1).Value = combo1.Text
            DataGridView1.Rows(numrigacurr).Cells(2).Value = combo2.Text
            DataGridView1.Refresh()

            ' Each %s is paired with a text value, each %n with a Val result and each %b with a
            ' negated checkbox state, in the order written. A new column needs its placeholder and
            ' its argument inserted at the same position, or every later value shifts into the
            ' wrong column.
            cmdsql = "UPDATE Titoli SET Nome=%s, Tipo=%s, Paniere=%s, Commento=%s, Ticker1=%s, Ticker2=%s, Ticker3=%s, Ticker4=%s, Ticker5=%s, Ticker6=%s, "
            cmdsql = cmdsql & "GGMediaM1=%n, AttivazioneMM1=%b, GGMediaM2=%n, AttivazioneMM2=%b, GGMediaM3=%n, AttivazioneMM3=%b, GGMediaVolume=%n, "
            cmdsql = cmdsql & "AllarmeSL=%b, AllarmeTP=%b, AllarmePerfUp=%b, AllarmePerfDown=%b, AllarmeTSPr=%b, AllarmeTSSec=%b, PreferenzaTS=%s, "
            cmdsql = cmdsql & "FlagTrading=%b, NoteBreve=%s, NoteLungo=%s, OperativitaBreve=%s, OperativitaLungo=%s, GGBaseBollinger=%n, NSTDDEVBollinger=%n, "
            cmdsql = cmdsql & "Aux1=%s, TipoMetastock=%b, FileMetastock=%s, AllarmeTSL=%b, TSLSoglia=%n,  TSLNumGG=%n, "
            cmdsql = cmdsql & "AttivazioneTSPr=%b, TSPrGGMediaM1=%n, TSPrGGMediaM2=%n, AttivazioneTSSec=%b, TSSecSogliaPercRSI=%n, TSSecSogliaPercROC=%n, TSSecSogliaPercMACD=%n, TSSecSogliaPercPC=%n, TSSecSogliaPercStocastico=%n, TSSecSogliaPercOBV=%n, TSSecSogliaPercVolatilita=%n, TSSecSogliaPercADX=%n, "
            cmdsql = cmdsql & "GGBaseRSI=%n, GGMediaMRSI=%n, GGBaseROC=%n, GGMediaMROC=%n, GGMediaMMACD=%n, GGPistaC=%n, GGMediaPistaC=%n, "
            cmdsql = cmdsql & "GGBaseStocastico=%n, GGMediaStocastico=%n, GGMediaOBV=%n, GGBaseVolatilita=%n, GGMediaVolatilita=%n, GGBaseADX=%n, GGMediaADX=%n WHERE RN=%n "

            ' Val reads only the leading number of a field, so "12gg" is saved as 12 and an empty
            ' or non-numeric field as 0, instead of raising an error.
            SetParSQL(cmdsql, ClearPercent(CheckBlankSQL(Trim(t_nome.Text))), ClearPercent(CheckBlankSQL(Trim(combo1.Text))), ClearPercent(CheckBlankSQL(Trim(combo2.Text))), ClearPercent(CheckBlankSQL(Trim(t_commento.Text))), ClearPercent(CheckBlankSQL(Trim(t_ticker1.Text))), ClearPercent(CheckBlankSQL(Trim(t_ticker2.Text))), ClearPercent(CheckBlankSQL(Trim(t_ticker3.Text))), ClearPercent(CheckBlankSQL(Trim(t_ticker4.Text))), ClearPercent(CheckBlankSQL(Trim(t_ticker5.Text))), ClearPercent(CheckBlankSQL(Trim(t_ticker6.Text))), Val(t_ggmm1.Text), -Val(ck_mm1.CheckState), Val(t_ggmm2.Text), -Val(ck_mm2.CheckState), Val(t_ggmm3.Text), -Val(ck_mm3.CheckState), Val(t_ggvol.Text), -Val(ck_stoploss.CheckState), -Val(ck_takeprofit.CheckState), -Val(ck_ptlrialzo.CheckState), -Val(ck_ptlribasso.CheckState), -Val(ck_tsprimario.CheckState), -Val(ck_tssecondario.CheckState), ClearPercent(CheckBlankSQL(Trim(combo3.Text))), -Val(ck_trading.CheckState), ClearPercent(CheckBlankSQL(Trim(t_note1.Text))), ClearPercent(CheckBlankSQL(Trim(t_note2.Text))), ClearPercent(CheckBlankSQL(Trim(c_note1.Text))), ClearPercent(CheckBlankSQL(Trim(c_note2.Text))), Val(t_ggbb.Text), Val(t_ndevstd.Text), ClearPercent(CheckBlankSQL(Trim(combo4.Text))), -Val(ch_metastock.CheckState), ClearPercent(CheckBlankSQL(Trim(l_filemetastock.Text))), -Val(ck_trailstoploss.CheckState), Val(t_tslsoglia.Text), Val(t_tslnumgg.Text), -Val(ch_AttivaTSPR.CheckState), Val(t_tsprggmm1.Text), Val(t_tsprggmm2.Text), -Val(ch_AttivaTSSEC.CheckState), Val(t_sogliarsi.Text), Val(t_sogliaroc.Text), Val(t_sogliamacd.Text), Val(t_sogliapc.Text), Val(t_sogliasto.Text), Val(t_sogliaobv.Text), Val(t_sogliavol.Text), Val(t_sogliaadx.Text), Val(t_ggrsi.Text), Val(t_ggmmrsi.Text), Val(t_ggroc.Text), Val(t_ggmmroc.Text), Val(t_ggmmmacd.Text), Val(t_ggpc.Text), Val(t_ggmmpc.Text), Val(t_ggsto.Text), Val(t_ggmmsto.Text), Val(t_ggmmobv.Text), Val(t_ggvs.Text), Val(t_ggmmvs.Text), Val(t_ggadx.Text), Val(t_ggmmadx.Text), numrigacurrrn)

            ' DBConnessione2 must already be open, because ExecuteNonQuery throws on a closed
            ' connection.
            cmdsql2 = New OleDbCommand
            With cmdsql2
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            cmdsql2 = Nothing
            fscegli = 0
        End If

    End Sub

    Private Sub ButtonChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonChiudi.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Also called directly with Nothing arguments by CercaRNTitolo, so the body must rely only on
    ''' CurrentCell and never on sender or e.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        If DataGridView1.Rows.Count > 0 Then
            SaveCampi()
            ClearCampi()
            ' Column 3 holds the RN. CurrentCell already points at the new row here, while
            ' SaveCampi above still used the previous record's indexes.
            rntitolo = DataGridView1.Item(3, DataGridView1.CurrentCell.RowIndex).Value
            LoadTDati()
        End If

    End Sub

    ''' <summary>
    ''' Saves first, because the modal picker can change rntitolo; after it closes, a non-zero
    ''' rntitolo is looked up and shown.
    ''' </summary>
    Private Sub cercatit_Click(sender As Object, e As EventArgs) Handles cercatit.Click

        SaveCampi()
        f_scegli.ShowDialog()
        If rntitolo <> 0 Then
            CercaRNTitolo()
        End If

    End Sub

    ''' <summary>
    ''' Finds the row whose RN equals rntitolo by filtering the bound DataTable. If none matches, it
    ''' falls back to the first row, then loads the result through the click handler.
    ''' </summary>
    Sub CercaRNTitolo()
        Dim xx() As DataRow

        If DataGridView1.Rows.Count > 0 Then
            ' Str puts a leading space before positive numbers, so 42 becomes " 42" and the
            ' trimmed filter reads "RN = 42".
            xx = DataGridView1.DataSource.Select("RN = " & Trim(Str(rntitolo)))
            If xx.Length > 0 Then
                DataGridView1.ClearSelection()
                ' The row's index in the DataTable is used as the grid row index, which holds only
                ' while the grid shows the table rows in their stored order.
                DataGridView1.Rows(DataGridView1.DataSource.Rows.IndexOf(xx(0))).Selected = True
                DataGridView1.CurrentCell = DataGridView1(0, DataGridView1.DataSource.Rows.IndexOf(xx(0)))
                DataGridView1_CellClick(Nothing, Nothing)
            Else
                ' No match, for example after a deletion: the first row is selected and its RN
                ' replaces rntitolo before loading.
                DataGridView1.ClearSelection()
                DataGridView1.Rows(0).Selected = True
                DataGridView1.CurrentCell = DataGridView1(0, 0)
                rntitolo = DataGridView1.Item(3, 0).Value
                DataGridView1_CellClick(Nothing, Nothing)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Deletes the current security and every row keyed to it by RNTitolo, then rebuilds the list
    ''' and moves to the security that followed it.
    ''' </summary>
    Private Sub elimina_Click(sender As Object, e As EventArgs) Handles elimina.Click
        Dim cmdsql2 As OleDbCommand
        Dim vRNTitolo As Long

        If rntitolo = 0 Then Exit Sub
        ' The next row's RN is read before the delete, because the grid is rebuilt afterwards.
        ' Deleting row 4 of 5 keeps row 5's RN; deleting the last row gives 0, which later selects
        ' the first row.
        If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then
            vRNTitolo = 0
        Else
            vRNTitolo = DataGridView1.Item(3, DataGridView1.CurrentCell.RowIndex + 1).Value
        End If
        If DataGridView1.Rows.Count > 0 Then
            ' A 0 answer from the confirmation returns before any statement runs.
            If (SeiSicuroNo("Vuoi veramente eliminare il Titolo " & Trim(l_prop.Text) & " con tutti i suoi Dati e Grafici ?") = 0) Then Exit Sub
            cmdsql = "DELETE FROM Titoli WHERE RN=%n "
            SetParSQL(cmdsql, rntitolo)
            cmdsql2 = New OleDbCommand
            With cmdsql2
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            cmdsql2 = Nothing

            ' The dependent tables are emptied one after another with the same RN, each with its
            ' own command.
            cmdsql = "DELETE FROM Allarmi WHERE RNTitolo=%n "
            SetParSQL(cmdsql, rntitolo)
            cmdsql2 = New OleDbCommand
            With cmdsql2
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            cmdsql2 = Nothing

            cmdsql = "DELETE FROM DatiGenetico WHERE RNTitolo=%n "
            SetParSQL(cmdsql, rntitolo)
            cmdsql2 = New OleDbCommand
            With cmdsql2
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            cmdsql2 = Nothing

            cmdsql = "DELETE FROM ElementiGrafici WHERE RNTitolo=%n "
            SetParSQL(cmdsql, rntitolo)
            cmdsql2 = New OleDbCommand
            With cmdsql2
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            cmdsql2 = Nothing

            cmdsql = "DELETE FROM Operazioni WHERE RNTitolo=%n "
            SetParSQL(cmdsql, rntitolo)
            cmdsql2 = New OleDbCommand
            With cmdsql2
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            cmdsql2 = Nothing

            cmdsql = "DELETE FROM SLeTP WHERE RNTitolo=%n "
            SetParSQL(cmdsql, rntitolo)
            cmdsql2 = New OleDbCommand
            With cmdsql2
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            cmdsql2 = Nothing

            cmdsql = "DELETE FROM TitoliPortafoglio WHERE RNTitolo=%n "
            SetParSQL(cmdsql, rntitolo)
            cmdsql2 = New OleDbCommand
            With cmdsql2
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            cmdsql2 = Nothing

            cmdsql = "DELETE FROM Valori WHERE RNTitolo=%n "
            SetParSQL(cmdsql, rntitolo)
            cmdsql2 = New OleDbCommand
            With cmdsql2
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            cmdsql2 = Nothing

            ' With nosavedata at -1, neither LoadGTitoli, ClearCampi nor the click handler reached
            ' through CercaRNTitolo can save the cleared fields.
            rntitolo = vRNTitolo
            nosavedata = -1
            LoadGTitoli()
            ClearCampi()
            If rntitolo = 0 Then
                If DataGridView1.Rows.Count > 0 Then
                    DataGridView1.CurrentCell = DataGridView1(0, 0)
                    rntitolo = DataGridView1.Item(3, 0).Value
                    LoadTDati()
                Else
                    ' An empty list leaves nothing to select or load.
                    Exit Sub
                End If
            Else
                CercaRNTitolo()
            End If

            nosavedata = 0
            fscegli = 0
        End If

    End Sub

    ''' <summary>
    ''' Asks for a name, inserts a Titoli row holding only Nome and reads back its RN. It then fills
    ''' the remaining columns through UpdateDefaultTitoli and selects the new security in the
    ''' rebuilt list.
    ''' </summary>
    Private Sub nuovo_Click(sender As Object, e As EventArgs) Handles nuovo.Click
        Dim strinput As String = ""
        Dim da As OleDbDataAdapter
        Dim cmd As OleDbCommand
        Dim dsrecordset As DataSet

        ' The current record is saved before nosavedata blocks saving for the rest of the method.
        SaveCampi()
        strinput = InputBox("Digita la Descrizione del nuovo Titolo:" & vbCrLf & " (massimo 60 caratteri)", "Creazione di un nuovo Titolo ...")
        ' InputBox returns an empty string when cancelled, so cancel and an empty name both stop
        ' here.
        If strinput = "" Then Exit Sub
        ' A 75-character entry keeps only its first 60 characters.
        If Len(strinput) > 60 Then strinput = Mid(strinput, 1, 60)
        nosavedata = -1
        cmdsql = "INSERT INTO Titoli (Nome) VALUES (%s) "
        SetParSQL(cmdsql, ClearPercent(CheckBlankSQL(Trim(strinput))))
        cmd = New OleDbCommand
        With cmd
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
            .ExecuteNonQuery()
        End With
        cmd = Nothing
        cmd = New OleDbCommand
        cmd.Connection = DBConnessione2
        cmd.CommandType = CommandType.Text
        ' The highest RN is taken as the row just inserted, which relies on RN values growing with
        ' each insert.
        cmdsql = "SELECT RN FROM Titoli ORDER BY RN DESC"
        cmd.CommandText = cmdsql
        da = New OleDbDataAdapter
        da.SelectCommand = cmd
        dsrecordset = New DataSet
        da.Fill(dsrecordset)
        If dsrecordset.Tables(0).Rows.Count > 0 Then
            rntitolo = dsrecordset.Tables(0).Rows(0)(0)
        End If
        dsrecordset = Nothing
        da = Nothing
        cmd = Nothing

        ' The extra parentheses pass rntitolo as a value, so UpdateDefaultTitoli cannot change it
        ' even if its parameter is ByRef.
        UpdateDefaultTitoli((rntitolo))
        LoadGTitoli()
        ClearCampi()
        If rntitolo = 0 Then
            If DataGridView1.Rows.Count > 0 Then
                DataGridView1.CurrentCell = DataGridView1(0, 0)
                rntitolo = DataGridView1.Item(3, 0).Value
                LoadTDati()
            Else
                ' nosavedata is restored before this early exit, so later saves still work.
                nosavedata = 0
                Exit Sub
            End If
        Else
            CercaRNTitolo()
        End If
        nosavedata = 0
        ' Focus goes to the name field so the new security can be edited straight away.
        t_nome.Focus()
        fscegli = 0

    End Sub

    ''' <summary>
    ''' Opens the page for the symbol in t_ticker3, built from a base address in the preferences,
    ''' through ShellExecute with this form as owner.
    ''' </summary>
    Private Sub apriyahoo_Click_1(sender As Object, e As EventArgs) Handles apriyahoo.Click
        Dim vhandlef As Integer

        SaveCampi()
        If DataGridView1.Rows.Count > 0 Then
            vhandlef = Me.Handle.ToInt32()
            ' The working folder is the root of the program's drive, so a path such as
            ' "C:\Apps\Prog" gives "C:\". The final 1 asks for a normally shown window.
            ShellExecute(vhandlef, vbNullString, PreferenzeGenerali.YahooAvanzateWebPaginaTitolo & Trim(t_ticker3.Text), vbNullString, Mid(My.Application.Info.DirectoryPath, 1, 1) + ":\", 1)
        End If

    End Sub

End Class
