' Rewrites stored price rows in the Valori table: it can recompute each row's percentage change
' from the previous close of the same security, and it can scale close, open, low and high prices
' by a split factor. One button handler does both jobs, each in its own block that runs when its
' option is checked. Each block builds a SELECT with optional period and security filters through
' SetParSQL, fills a DataSet on DBConnessione2, edits the rows in memory and writes them back
' through the adapter's UpdateCommand keyed on RN. The remaining handlers only enable or disable
' controls to match the selected options.
Imports System.Data.OleDb

Public Class f_split

    Private Sub f_split_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        DTPicker1.Value = Now
        DTPicker2.Value = Now
    End Sub

    Private Sub ButtonChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonChiudi.Click
        Me.Close()
    End Sub

    Private Sub eseguicancellazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles eseguicancellazione.Click

        ' A failing statement stops the elaboration and jumps to the handler at the end, which
        ' restores the cursor and reports the error.
        On Error GoTo ErroreDB

        Dim sqlperiodo As String = ""

        Dim xdataadapter As OleDbDataAdapter
        Dim xcmd As OleDbCommand
        Dim xus1 As DataSet
        Dim xrow As DataRow

        Dim xvariazione, xvalorechio As Single
        Dim xtitolo As Long

        Dim xdivisore, xcol_chiusura, xcol_apertura, xcol_minimo, xcol_massimo As Single
        Dim xrntitolo, xrnvalore As Long

        Dim xrisposta As Integer


        'Dichiarazione delle variabili non fisse della SELECT SQL
        Dim par1 As OleDbParameter
        Dim par2 As OleDbParameter

        ' A zero factor is rejected only for the split job, where it would be used as a divisor or
        ' inverted; Val also returns 0 for non-numeric text, so that is rejected too.
        If r_split.Checked = True And Val(t_valore.Text) = 0 Then
            MsgBox("Inserire un valore diverso da zero.", MsgBoxStyle.Critical, PGLABEL)
            Exit Sub
        End If

        ' A result of 0 from SeiSicuroNo aborts before anything is touched.
        xrisposta = SeiSicuroNo("Vuoi veramente proseguire l'elaborazione con le opzioni selezionate ?")
        If xrisposta = 0 Then Exit Sub


        'gestione titolo
        If r_titolo.Checked = True Then
            ' The dialog is modal, and the chosen security is read from rntitolo after it closes;
            ' without the security option xtitolo stays 0 and no security filter is added.
            f_scegli.ShowDialog()
            xtitolo = rntitolo
        Else
            xtitolo = 0
        End If

        ' After this point every exit must restore the cursor, which both the normal end and the
        ' ErroreDB handler do.
        CursorOff("Elaborazioni sul DataBase di Momentum in corso ...")
        Cursor.Current = Cursors.WaitCursor


        If r_differenze.Checked = True Then

            ' The loop reads columns by index (0 RNTitolo, 2 Chiusura, 3 Differenza), so the
            ' SELECT's column order must not change.
            cmdsql = "SELECT RNTitolo, Data, Chiusura, Differenza, RN " & _
                     "FROM Valori " & _
                     "WHERE Chiusura>=0 "


            'gestione periodo
            If r_periodo.Checked = True Then
                ' The fragment is filled in place by SetParSQL and then appended, so SetParSQL
                ' must return the completed text through its argument.
                sqlperiodo = "AND Data>=%d AND Data<=%d "
                Call SetParSQL(sqlperiodo, DTPicker1.Value, DTPicker2.Value)
                cmdsql = cmdsql & sqlperiodo
            End If

            'gestione titolo
            If r_titolo.Checked = True Then
                sqlperiodo = "AND RNTitolo=%n "
                Call SetParSQL(sqlperiodo, xtitolo)
                cmdsql = cmdsql & sqlperiodo
            End If


            ' The sort is required: the loop compares each row with the previous row of the same
            ' security, so unsorted dates would give changes against the wrong close.
            cmdsql = cmdsql & "ORDER BY RNTitolo, Data "

            'Create a DataAdapter & Command to SELECT  
            xdataadapter = New OleDbDataAdapter(cmdsql, DBConnessione2)


            'Add an UpdateCommand to update Valori
            xdataadapter.UpdateCommand = New OleDbCommand( _
                "UPDATE Valori SET " & _
                "Differenza = @Differenza " & _
                "WHERE RN = @RN", DBConnessione2)

            'Add Parameters to the UpdateCommand
            xdataadapter.UpdateCommand.Parameters.Add( _
                "@Differenza", _
                OleDbType.Single, 32, _
                "Differenza")

            ' UpdateCommand parameters take their values from the DataTable columns named by
            ' SourceColumn, so those names must match the SELECT's columns.
            xdataadapter.UpdateCommand.Parameters.Add( _
                "@RN", _
                OleDbType.Integer, 32, _
                "RN")

            par2 = xdataadapter.UpdateCommand.Parameters.AddWithValue("@RN", OleDbType.Integer)
            par2.SourceColumn = "RN"
            par2.SourceVersion = DataRowVersion.Original

            xus1 = New DataSet()
            ' The DataSet is new, so Tables(0) below is the table just filled.
            xdataadapter.Fill(xus1, "Valori")


            If xus1.Tables(0).Rows.Count > 0 Then

                xtitolo = 0
                xvalorechio = 0
                xvariazione = 0

                For Each xrow In xus1.Tables(0).Rows

                    ' Each row advances the bar by 90 divided by the row count, so the steps add
                    ' up to 90 and the closing call adds the remaining 10; with 45 rows each step
                    ' is 2.
                    ValBarraAvanzamento(90 / xus1.Tables(0).Rows.Count)

                    ' xtitolo is reused here as the current security; a new security resets the
                    ' previous close to 0, so its first row gets a change of 0.
                    If xrow.Item(0) <> xtitolo Then
                        xvalorechio = 0
                        xtitolo = xrow.Item(0)
                    End If

                    'ricalcola le differenze percentuali
                    xvariazione = xrow.Item(2)
                    ' Example: previous close 50, current close 55 gives (55/50 - 1) * 100 = 10; a
                    ' zero current or previous close yields 0 instead of a division by zero.
                    If xvalorechio <> 0 And xvariazione <> 0 Then
                        xvariazione = (xvariazione / xvalorechio - 1) * 100
                    Else
                        xvariazione = 0
                    End If
                    xrow.Item(3) = xvariazione
                    ' The current close becomes the previous one even when it is 0, so the row
                    ' after a zero close also gets a change of 0.
                    xvalorechio = xrow.Item(2)

                Next

            End If


            'Update the Database
            xdataadapter.Update(xus1, "Valori")

            xus1 = Nothing
            xdataadapter = Nothing
            xcmd = Nothing

            ValBarraAvanzamento(10)

        End If


        'SPLIT PREZZI APERTURA CHIUSURA
        If r_split.Checked = True Then

            'Verifica se il divisore o il moltiplicatore    
            If r_moltiplica.Checked = True Then
                ' Multiply stores the reciprocal so the loop can always divide: value 2 with
                ' multiply gives 0.5, turning a close of 10 into 20, while divide turns it into 5.
                xdivisore = 1 / Val(t_valore.Text)
            Else
                xdivisore = Val(t_valore.Text)
            End If


            ' Indices 2 to 5 are Chiusura, Apertura, Minimo and Massimo, and RN at 6 is the key
            ' used by the update.
            cmdsql = "SELECT RNTitolo, Data, Chiusura, Apertura, Minimo, Massimo, RN " & _
                     "FROM Valori " & _
                     "WHERE Chiusura>=0 "


            'gestione periodo
            If r_periodo.Checked = True Then
                sqlperiodo = "AND Data>=%d AND Data<=%d "
                Call SetParSQL(sqlperiodo, DTPicker1.Value, DTPicker2.Value)
                cmdsql = cmdsql & sqlperiodo
            End If

            'gestione titolo
            If r_titolo.Checked = True Then
                sqlperiodo = "AND RNTitolo=%n "
                Call SetParSQL(sqlperiodo, xtitolo)
                cmdsql = cmdsql & sqlperiodo
            End If


            cmdsql = cmdsql & "ORDER BY RNTitolo, Data "


            'Create a DataAdapter & Command to SELECT  
            xdataadapter = New OleDbDataAdapter(cmdsql, DBConnessione2)


            'Add an UpdateCommand to update Valori
            xdataadapter.UpdateCommand = New OleDbCommand( _
                "UPDATE Valori SET " & _
                "Chiusura = @Chiusura, " & _
                "Apertura = @Apertura, " & _
                "Minimo = @Minimo, " & _
                "Massimo = @Massimo " & _
                "WHERE RN = @RN", DBConnessione2)

            'Add Parameters to the UpdateCommand
            xdataadapter.UpdateCommand.Parameters.Add( _
                "@Chiusura", _
                OleDbType.Single, 32, _
                "Chiusura")

            xdataadapter.UpdateCommand.Parameters.Add( _
                "@Apertura", _
                OleDbType.Single, 32, _
                "Apertura")

            xdataadapter.UpdateCommand.Parameters.Add( _
                "@Minimo", _
                OleDbType.Single, 32, _
                "Minimo")

            xdataadapter.UpdateCommand.Parameters.Add( _
                "@Massimo", _
                OleDbType.Single, 32, _
                "Massimo")

            xdataadapter.UpdateCommand.Parameters.Add( _
                "@RN", _
                OleDbType.Integer, 32, _
                "RN")

            par2 = xdataadapter.UpdateCommand.Parameters.AddWithValue("@RN", OleDbType.Integer)
            par2.SourceColumn = "RN"
            par2.SourceVersion = DataRowVersion.Original

            xus1 = New DataSet()
            xdataadapter.Fill(xus1, "Valori")


            If xus1.Tables(0).Rows.Count > 0 Then
                For Each xrow In xus1.Tables(0).Rows


                    ValBarraAvanzamento(90 / xus1.Tables(0).Rows.Count)

                    '##################################################################
                    'acquisisce i valori letti e li trasforma sulla base del valore
                    'selezionato
                    xrow.Item(2) = xrow.Item(2) / xdivisore
                    ' All four prices get the same factor, so ratios between scaled rows are
                    ' unchanged and their Differenza values are not rewritten.
                    xrow.Item(3) = xrow.Item(3) / xdivisore
                    xrow.Item(4) = xrow.Item(4) / xdivisore
                    xrow.Item(5) = xrow.Item(5) / xdivisore
                    '##################################################################

                Next
            End If


            'Update the Database
            xdataadapter.Update(xus1, "Valori")

            xus1 = Nothing
            xdataadapter = Nothing
            xcmd = Nothing

            ValBarraAvanzamento(10)

        End If


        ' Exit Sub keeps the normal path from falling into the error handler.
        Cursor.Current = Cursors.Default
        CursorOn()
        Exit Sub

ErroreDB:
        Cursor.Current = Cursors.Default
        CursorOn()
        ' A failure in the split block does not undo the differences already written by the first
        ' block's Update.
        MsgBox("Errore durante l'elaborazione: " & Err.Description, MsgBoxStyle.Critical, PGLABEL)

    End Sub

    ''' <summary>
    ''' Panel4 is enabled only while the split option is checked; this handler and the next one keep
    ''' that true whichever option raises its event.
    ''' </summary>
    Private Sub r_differenze_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r_differenze.CheckedChanged
        If r_differenze.Checked = True Then
            Panel4.Enabled = False
        Else
            Panel4.Enabled = True
        End If
    End Sub

    Private Sub r_split_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r_split.CheckedChanged
        If r_split.Checked = True Then
            Panel4.Enabled = True
        Else
            Panel4.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The query filters by r_periodo, not by this option, so the disabled pickers match the query
    ''' only while the two options stay exclusive.
    ''' </summary>
    Private Sub r_alldata_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r_alldata.CheckedChanged
        If r_alldata.Checked = True Then
            Label2.Enabled = False
            Label3.Enabled = False
            DTPicker1.Enabled = False
            DTPicker2.Enabled = False
        Else
            Label2.Enabled = True
            Label3.Enabled = True
            DTPicker1.Enabled = True
            DTPicker2.Enabled = True
        End If
    End Sub
End Class
