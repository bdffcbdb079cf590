''' <summary>
''' Grid for editing the daily quotes (Valori) of the stock in rntitolo. Edits stay in
''' DBResultDati until Salva, Rileggi, a reload for another stock or closing the form writes them
''' back.
''' </summary>
Public Class f_griddati

    Private DBComandoDati As OleDb.OleDbCommand
    Private DBAdapterDati As OleDb.OleDbDataAdapter
    Private DBResultDati As DataSet


    '---------------------------------------------------------
    '*********************************************************
    '---------------------------------------------------------
    '       GESTIONE FORM GRIGLIA DELLE QUOTAZIONI
    '---------------------------------------------------------
    '*********************************************************
    '---------------------------------------------------------

    Private Sub f_griddati_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        DBResultDati = Nothing
        DBAdapterDati = Nothing
    End Sub

    Private Sub f_griddati_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Writes pending grid edits before the form goes, since FormClosed then drops the adapter
        ' and dataset.
        SalvaGriglia()
    End Sub

    Private Sub f_griddati_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '° Legge e carica Griglia Quotazioni
        '-----------------------------------
        LoadGrTitoli()
    End Sub

    Private Sub rileggi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rileggi.Click
        '° Ricarica Griglia Quotazioni
        '-----------------------------
        LoadGrTitoli()
    End Sub

    Private Sub salva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salva.Click
        SalvaGriglia()
    End Sub

    Private Sub chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chiudi.Click
        '° Chiude Form
        '-------------
        Me.Close()
    End Sub

    Private Sub SalvaGriglia()
        ' Nothing is loaded yet when the form closes before its first load.
        If DBAdapterDati Is Nothing Or DBResultDati Is Nothing Then Exit Sub
        ' A cell still in edit is committed to its row first, so that Update sees it.
        DataGridView1.EndEdit()
        DataGridView1.BindingContext(DataGridView1.DataSource).EndCurrentEdit()
        DBAdapterDati.Update(DBResultDati, "Valori")
    End Sub

    ''' <summary>
    ''' Loads the quotes of rntitolo. Called on Load, by Rileggi and by the chart (f_grafse.Titolo.vb)
    ''' when the grid is already open; pending edits of the previous load are saved first,
    ''' because a new dataset would otherwise discard them.
    ''' </summary>
    Public Sub LoadGrTitoli()
        '° Carica Griglia Quotazioni del titolo attivo
        '---------------------------------------------

        SalvaGriglia()

        Cursor.Current = Cursors.WaitCursor

        '1) Prepara la query SQL per ottenere il nome del titolo attivo
        '   -----------------------------------------------------------

        DBComandoDati = New OleDb.OleDbCommand
        DBComandoDati.Connection = DBConnessione2
        DBComandoDati.CommandType = CommandType.Text
        cmdsql = "SELECT Nome FROM Titoli WHERE RN=%n "
        SetParSQL(cmdsql, rntitolo)
        DBComandoDati.CommandText = cmdsql
        DBAdapterDati = New OleDb.OleDbDataAdapter
        DBAdapterDati.SelectCommand = DBComandoDati
        DBResultDati = New DataSet
        DBAdapterDati.Fill(DBResultDati)

        If DBResultDati.Tables(0).Rows.Count > 0 Then
            Me.Text = "Griglia per l'Edit dei Dati del Titolo:  " & Trim(ChkDBNull(DBResultDati.Tables(0).Rows(0).Item(0)))
        Else
            Me.Text = "Griglia per l'Edit dei Dati del Titolo ..."
        End If

        ' The title query's objects are dropped so that these fields afterwards hold only the grid
        ' adapter used by Update.
        DBResultDati = Nothing
        DBAdapterDati = Nothing
        DBComandoDati = Nothing

        '2) Prepara la query SQL per le Quotazioni e Carica la griglia
        '   -----------------------------------------------------------

        DataGridView1.DataSource = Nothing
        ' RN must stay in the SELECT because UPDATE and DELETE find rows by it. The column order
        ' here fixes the grid indexes 0 to 8 used below.
        cmdsql = "SELECT Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza, RN, RNTitolo FROM Valori WHERE RNTitolo=%n ORDER BY Data "
        SetParSQL(cmdsql, rntitolo)
        DBAdapterDati = New OleDb.OleDbDataAdapter(cmdsql, DBConnessione2)

        'Crea i parametri
        'Data[Data]   Apertura, Minimo, Massimo, Chiusura, Volume, Differenza[Numerico]   RN[Automatico]

        Dim ordine As String

        'Parametri Dichiarativi UPDATE
        ordine = "UPDATE Valori SET " _
               & "Data = @Data, " _
               & "Apertura = @Apertura, " _
               & "Minimo = @Minimo, " _
               & "Massimo = @Massimo, " _
               & "Chiusura = @Chiusura, " _
               & "Volume = @Volume, " _
               & "Differenza = @Differenza " _
               & "WHERE RN = @RN"
        DBAdapterDati.UpdateCommand = New OleDb.OleDbCommand(ordine, DBConnessione2)

        ' OleDb binds parameters by position, not by name, so the Add order must follow the order
        ' of the placeholders in the SQL.
        DBAdapterDati.UpdateCommand.Parameters.Add("@Data", OleDb.OleDbType.Date, 8, "Data")
        DBAdapterDati.UpdateCommand.Parameters.Add("@Apertura", OleDb.OleDbType.Single, 32, "Apertura")
        DBAdapterDati.UpdateCommand.Parameters.Add("@Minimo", OleDb.OleDbType.Single, 32, "Minimo")
        DBAdapterDati.UpdateCommand.Parameters.Add("@Massimo", OleDb.OleDbType.Single, 32, "Massimo")
        DBAdapterDati.UpdateCommand.Parameters.Add("@Chiusura", OleDb.OleDbType.Single, 32, "Chiusura")
        DBAdapterDati.UpdateCommand.Parameters.Add("@Volume", OleDb.OleDbType.Single, 32, "Volume")
        DBAdapterDati.UpdateCommand.Parameters.Add("@Differenza", OleDb.OleDbType.Single, 32, "Differenza")
        Dim param As OleDb.OleDbParameter
        ' The row is found by its original RN.
        param = DBAdapterDati.UpdateCommand.Parameters.Add("@RN", OleDb.OleDbType.Integer, 32, "RN")
        param.SourceVersion = DataRowVersion.Original

        'Parametri Dichiarativi DELETE
        DBAdapterDati.DeleteCommand = New OleDb.OleDbCommand("DELETE FROM Valori WHERE RN = @RN", DBConnessione2)
        param = DBAdapterDati.DeleteCommand.Parameters.Add("@RN", OleDb.OleDbType.Integer, 32, "RN")
        param.SourceVersion = DataRowVersion.Original

        DBResultDati = New DataSet
        ' The table name "Valori" must match the one passed to every Update call.
        DBAdapterDati.Fill(DBResultDati, "Valori")
        DataGridView1.DataSource = DBResultDati.Tables("Valori")

        'Settaggio dimensioni e formati colonne
        DataGridView1.Columns(0).Width = 80
        DataGridView1.Columns(0).DefaultCellStyle.Format = "dd/MM/yyyy"
        DataGridView1.Columns(1).Width = 80
        DataGridView1.Columns(2).Width = 80
        DataGridView1.Columns(3).Width = 80
        DataGridView1.Columns(4).Width = 80
        DataGridView1.Columns(5).Width = 90
        DataGridView1.Columns(6).Width = 80
        ' RN and RNTitolo stay in the table as the row key but are hidden from editing.
        DataGridView1.Columns(7).Visible = False
        DataGridView1.Columns(8).Visible = False

        Cursor.Current = Cursors.Default
    End Sub

End Class
