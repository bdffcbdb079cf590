''' <summary>
''' Grid for editing the stop-loss and take-profit rows of the stock in rntitolo. Edits stay in
''' DBResultSLTP until Salva, Rileggi or closing the form writes them back.
''' </summary>
Public Class f_gridsltp

    'da MODULE
    '---------

    Private DBComandoSLTP As OleDb.OleDbCommand
    Private DBAdapterSLTP As OleDb.OleDbDataAdapter
    Private DBResultSLTP As DataSet


    '###############################################################################################################################################

    '---------------------------------------------------------
    '*********************************************************
    '---------------------------------------------------------
    '       GESTIONE FORM GRIGLIA DELLE QUOTAZIONI
    '---------------------------------------------------------
    '*********************************************************
    '---------------------------------------------------------

    Private Sub f_gridsltp_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        DBResultSLTP = Nothing
        DBAdapterSLTP = Nothing
    End Sub

    Private Sub f_gridsltp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Writes pending grid edits before the form goes, since FormClosed then drops the adapter
        ' and dataset.
        DataGridView1.EndEdit()
        DataGridView1.BindingContext(DataGridView1.DataSource).EndCurrentEdit()
        DBAdapterSLTP.Update(DBResultSLTP, "SLeTP")
    End Sub

    Private Sub f_gridsltp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '° Legge e carica Griglia Quotazioni
        '-----------------------------------
        LoadGrSLTP()
    End Sub


    ''' <summary>
    ''' Saves first, because LoadGrSLTP builds a new dataset and would otherwise discard unsaved
    ''' edits.
    ''' </summary>
    Private Sub rileggi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rileggi.Click
        '° Ricarica Griglia Quotazioni
        '-----------------------------
        DataGridView1.EndEdit()
        DataGridView1.BindingContext(DataGridView1.DataSource).EndCurrentEdit()
        DBAdapterSLTP.Update(DBResultSLTP, "SLeTP")
        LoadGrSLTP()
    End Sub

    Private Sub chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chiudi.Click
        '° Chiude Form
        '-------------
        Me.Close()
    End Sub

    Private Sub LoadGrSLTP()
        '° Carica Griglia SL e TP attivi associati al titolo ( (R)r divisi fra stato attivo e scattato )
        '-----------------------------------------------------------------------------------------------

        Cursor.Current = Cursors.WaitCursor

        '1) Prepara la query SQL per ottenere il nome del titolo attivo e Carica la griglia
        '   -------------------------------------------------------------------------------

        DBComandoSLTP = New OleDb.OleDbCommand
        DBComandoSLTP.Connection = DBConnessione2
        DBComandoSLTP.CommandType = CommandType.Text
        ' Str gives a leading space for non-negative numbers (5 becomes " 5"), so Trim is needed
        ' before joining it into the SQL.
        cmdsql = "SELECT Nome FROM Titoli WHERE RN=" & Trim(Str(rntitolo))
        DBComandoSLTP.CommandText = cmdsql
        DBAdapterSLTP = New OleDb.OleDbDataAdapter
        DBAdapterSLTP.SelectCommand = DBComandoSLTP
        DBResultSLTP = New DataSet
        DBAdapterSLTP.Fill(DBResultSLTP)

        If DBResultSLTP.Tables(0).Rows.Count > 0 Then
            ' If no stock matches, the title set in the designer stays.
            Me.Text = "Griglia per l'Edit di tutti gli SL e TP del Titolo:  " + DBResultSLTP.Tables(0).Rows(0).Item(0)
        End If

        ' The title query's objects are dropped so that these fields afterwards hold only the grid
        ' adapter used by Update.
        DBResultSLTP = Nothing
        DBAdapterSLTP = Nothing
        DBComandoSLTP = Nothing

        '1) Prepara la query SQL per le Quotazioni e Carica la griglia   
        '   -----------------------------------------------------------

        DataGridView1.DataSource = Nothing
        ' RN must stay in the SELECT because UPDATE and DELETE find rows by it. The column order
        ' here fixes the grid indexes 0 to 4 used below.
        cmdsql = "SELECT Tipo, Valore, Attivo, Scattato, RN FROM SLeTP WHERE RNTitolo=" & Trim(Str(rntitolo)) & " ORDER BY Valore DESC, Attivo, Scattato"
        DBAdapterSLTP = New OleDb.OleDbDataAdapter(cmdsql, DBConnessione2)

        'Crea i parametri
        'Tipo['<',>'',<=', >=']     Valore[Numerico]   Attivo[SI, NO]       Scattato[SI, NO]           RN[Automatico]
        '----------------------     ----------------   -------------        -----------            -----------------
        'Tipo(Char,2)               Valore(Single,32)  Attivo(Boolean,4)    Scattato(Boolean,4)    RN(Integer,32)

        Dim ordine As String

        'Parametri Dichiarativi UPDATE 
        '2) UPDATE PARAMETER
        ordine = "UPDATE SLeTP SET " _
               & "Tipo = @Tipo, " _
               & "Valore = @Valore, " _
               & "Attivo = @Attivo, " _
               & "Scattato = @Scattato " _
               & "WHERE RN = @RN"
        DBAdapterSLTP.UpdateCommand = New OleDb.OleDbCommand(ordine, DBConnessione2)

        ' OleDb binds parameters by position, not by name, so the Add order must follow the order
        ' of the ? placeholders in the SQL.
        DBAdapterSLTP.UpdateCommand.Parameters.Add("@Tipo", OleDb.OleDbType.Char, 2, "Tipo")
        DBAdapterSLTP.UpdateCommand.Parameters.Add("@Valore", OleDb.OleDbType.Single, 32, "Valore")
        DBAdapterSLTP.UpdateCommand.Parameters.Add("@Attivo", OleDb.OleDbType.Boolean, 4, "Attivo")
        DBAdapterSLTP.UpdateCommand.Parameters.Add("@Scattato", OleDb.OleDbType.Boolean, 4, "Scattato")
        DBAdapterSLTP.UpdateCommand.Parameters.Add("@RN", OleDb.OleDbType.Integer, 32, "RN")

        'Parametri Dichiarativi DELETE
        ' 1) DELETE PARAMETER
        DBAdapterSLTP.DeleteCommand = New OleDb.OleDbCommand("DELETE FROM SLeTP WHERE RN = @RN", DBConnessione2)
        DBAdapterSLTP.DeleteCommand.Parameters.Add("@RN", OleDb.OleDbType.Integer, 32, "RN")

        '1) Parametri per la clausola WHERE per EDIT 
        Dim param As OleDb.OleDbParameter
        param = DBAdapterSLTP.UpdateCommand.Parameters.AddWithValue("@RN", OleDb.OleDbType.Integer)
        param.SourceColumn = "RN"
        param.SourceVersion = DataRowVersion.Original

        DBResultSLTP = New DataSet
        ' The table name "SLeTP" must match the one passed to every Update call.
        DBAdapterSLTP.Fill(DBResultSLTP, "SLeTP")
        DataGridView1.DataSource = DBResultSLTP.Tables("SLeTP")

        'Settaggio dimensioni colonne
        DataGridView1.Columns(0).Width = 110
        DataGridView1.Columns(1).Width = 130
        DataGridView1.Columns(2).Width = 100
        DataGridView1.Columns(3).Width = 100
        DataGridView1.Columns(4).Width = 60
        ' RN stays in the table as the row key but is hidden from editing.
        DataGridView1.Columns(4).Visible = False

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub elimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles elimina.Click
        '° Elimina tutti gli SL/TP associati al titolo attivo
        '----------------------------------------------------

        Dim comando1 As OleDb.OleDbCommand

        If SeiSicuroNo("Vuoi cancellare tutti gli Stop Loss e Take Profit del Titolo ?") Then
            comando1 = New OleDb.OleDbCommand
            With comando1
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                ' This deletes straight in the database, bypassing the dataset. Reloading
                ' afterwards replaces the grid, so unsaved edits are lost.
                .CommandText = "DELETE FROM SLeTP WHERE RNTitolo=" & Trim(Str(rntitolo))
                .ExecuteNonQuery()
            End With
            comando1 = Nothing
            LoadGrSLTP()
        End If
    End Sub

    ''' <summary>
    ''' A click on a sign begins no edit: Mono begins one on a click of the current cell, and its
    ''' editor then takes the second click of the double click that swaps the sign. Keys still edit it.
    ''' </summary>
    Private Sub DataGridView1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        If e.ColumnIndex = 0 And Control.MouseButtons <> System.Windows.Forms.MouseButtons.None Then e.Cancel = True
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        '° Cambio segno sulla cella [0]
        '------------------------------
        If DataGridView1.Rows.Count > 0 Then
            ' The clicked cell becomes the current one, so that the swap lands on its row.
            If e.RowIndex >= 0 And e.ColumnIndex >= 0 Then DataGridView1.CurrentCell = DataGridView1(e.ColumnIndex, e.RowIndex)
            If DataGridView1.CurrentCell.ColumnIndex = 0 Then
                ' Only the four signs are swapped. Any other value is left as it is. The change
                ' goes into the bound row and is written by the next Update.
                If DataGridView1.Item(0, DataGridView1.CurrentCell.RowIndex).Value = "<" Then
                    DataGridView1.Item(0, DataGridView1.CurrentCell.RowIndex).Value = ">"
                ElseIf DataGridView1.Item(0, DataGridView1.CurrentCell.RowIndex).Value = ">" Then
                    DataGridView1.Item(0, DataGridView1.CurrentCell.RowIndex).Value = "<"
                ElseIf DataGridView1.Item(0, DataGridView1.CurrentCell.RowIndex).Value = "<=" Then
                    DataGridView1.Item(0, DataGridView1.CurrentCell.RowIndex).Value = ">="
                ElseIf DataGridView1.Item(0, DataGridView1.CurrentCell.RowIndex).Value = ">=" Then
                    DataGridView1.Item(0, DataGridView1.CurrentCell.RowIndex).Value = "<="
                End If
            End If
        End If
    End Sub

    Private Sub salva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salva.Click
        ' A cell still in edit is committed to its row first, so that Update sees it.
        DataGridView1.EndEdit()
        DataGridView1.BindingContext(DataGridView1.DataSource).EndCurrentEdit()
        DBAdapterSLTP.Update(DBResultSLTP, "SLeTP")
    End Sub
End Class
