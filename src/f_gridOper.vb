''' <summary>
''' Shows the operations of one portfolio, joined with their portfolio and security, in an editable
''' grid and writes changes back to the Operazioni table. LoadGrOper builds the query, an adapter
''' with update and delete commands, and a fresh DataSet, then binds and formats the grid. It must
''' run before any handler that calls Update, since it creates the adapter; Load runs it first.
''' Every handler that reloads, closes or opens another dialog first commits the open cell and row
''' and calls Update. The portfolio comes from the shared rnportafoglio, and NuovaOper passes
''' rntitolo, dtoperaz and pzoperaz to the selection and purchase dialogs.
''' </summary>
Public Class f_gridoper
    Dim DBComandoOper As OleDb.OleDbCommand
    Dim DBAdapterOper As OleDb.OleDbDataAdapter
    Dim DBResultOper As DataSet

    Dim msSortCol As String
    Dim mbCtrlKey As Integer

    Dim sqlfilt As String

    Private Sub f_gridoper_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        DBResultOper = Nothing
        DBAdapterOper = Nothing

    End Sub

    Private Sub f_gridoper_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Pending grid edits, with a cell still in edit, are written when the form closes;
        ' FormClosed then drops the adapter and DataSet.
        DataGridView1.EndEdit()
        ' EndEdit only commits the cell to the grid, and EndCurrentEdit then pushes the current
        ' row into its DataRow so that the row is marked as modified.
        DataGridView1.BindingContext(DataGridView1.DataSource).EndCurrentEdit()
        ' Update sends modified rows through UpdateCommand and removed rows through DeleteCommand,
        ' both built in LoadGrOper.
        DBAdapterOper.Update(DBResultOper, "Operazioni")

    End Sub
    Private Sub f_gridoper_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Griglia per l'Edit di tutte le Operazioni del Portafoglio:  " + PreferenzeGenerali.GeneraleNomeUltimoPortafoglio
        LoadGrOper()

    End Sub

    Private Sub rileggi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rileggi.Click
        ' Pending edits, with a cell still in edit, are written first, because LoadGrOper replaces
        ' the DataSet and would drop them.
        DataGridView1.EndEdit()
        DataGridView1.BindingContext(DataGridView1.DataSource).EndCurrentEdit()
        DBAdapterOper.Update(DBResultOper, "Operazioni")
        LoadGrOper()

    End Sub

    Private Sub chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chiudi.Click
        Me.Close()

    End Sub
    Private Sub LoadGrOper()
        Cursor.Current = Cursors.WaitCursor

        Me.Text = "Griglia per l'Edit di tutte le Operazioni del Portafoglio:  " + PreferenzeGenerali.GeneraleNomeUltimoPortafoglio

        DataGridView1.DataSource = Nothing

        ' Unchecked, only rows with RNOperazione=0 and a Tipo other than 'V' are shown. The filter
        ' ends in AND so the portfolio condition can follow, giving "WHERE
        ' Operazioni.RNOperazione=0 AND Operazioni.Tipo<>'V' AND Operazioni.RNPortafoglio=5".
        If Me.VisualizzaTutte.CheckState = CheckState.Checked Then
            sqlfilt = ""
        Else
            sqlfilt = " Operazioni.RNOperazione=0 AND Operazioni.Tipo<>'V' AND"
        End If
        ' Grid column indexes follow this SELECT list: Titoli.RN at 4, Operazioni.RN at 7, Importo
        ' at 13, Quote at 14 and ValQuota at 15. Adding or reordering fields shifts every index
        ' used below and in CellEndEdit.
        cmdsql = "SELECT Portafogli.Gestore AS GestorePortafoglio, Portafogli.Nome AS NomePortafoglio, Portafogli.Tipologia, Portafogli.Analisi, Titoli.RN, Titoli.Paniere, Titoli.Nome, Operazioni.RN, Operazioni.Data, Operazioni.RNPortafoglio, Operazioni.RNTitolo, Operazioni.Tipo, Operazioni.Descrizione, Operazioni.Importo, Operazioni.Quote, Operazioni.ValQuota, Operazioni.DtQuota, Operazioni.RNOperazione, Operazioni.DtAcquisto, Operazioni.TipoAcquisto FROM Portafogli INNER JOIN (Titoli INNER JOIN Operazioni ON Titoli.RN = Operazioni.RNTitolo) ON Portafogli.RN = Operazioni.RNPortafoglio WHERE" & sqlfilt & " Operazioni.RNPortafoglio=" & rnportafoglio & " ORDER BY Portafogli.Gestore, Portafogli.Nome, Operazioni.DtQuota"
        DBAdapterOper = New OleDb.OleDbDataAdapter(cmdsql, DBConnessione2)

        ' OleDb binds parameters by position, not by name, so the Add calls must keep the order of
        ' the placeholders. Only these five fields are written back, and edits to any other grid
        ' column are not saved.
        Dim commandString = "UPDATE Operazioni SET Data = @Data, Importo = @Importo, Quote = @Quote, ValQuota = @ValQuota, DtQuota = @DtQuota WHERE Operazioni.RN = @Operazioni.RN"
        DBAdapterOper.UpdateCommand = New OleDb.OleDbCommand(commandString, DBConnessione2)
        DBAdapterOper.UpdateCommand.Parameters.Add("@Data", OleDb.OleDbType.Date, 8, "Data")
        DBAdapterOper.UpdateCommand.Parameters.Add("@Importo", OleDb.OleDbType.Single, 32, "Importo")
        DBAdapterOper.UpdateCommand.Parameters.Add("@Quote", OleDb.OleDbType.Single, 32, "Quote")
        DBAdapterOper.UpdateCommand.Parameters.Add("@ValQuota", OleDb.OleDbType.Single, 32, "ValQuota")
        DBAdapterOper.UpdateCommand.Parameters.Add("@DtQuota", OleDb.OleDbType.Date, 8, "DtQuota")
        DBAdapterOper.UpdateCommand.Parameters.Add("@Operazioni.RN", OleDb.OleDbType.Integer, 32, "Operazioni.RN")

        ' Only the Operazioni row is deleted, and the joined Portafogli and Titoli rows are kept.
        DBAdapterOper.DeleteCommand = New OleDb.OleDbCommand("DELETE FROM Operazioni WHERE Operazioni.RN = @Operazioni.RN", DBConnessione2)
        DBAdapterOper.DeleteCommand.Parameters.Add("@Operazioni.RN", OleDb.OleDbType.Integer, 32, "Operazioni.RN")

        Dim parameter As OleDb.OleDbParameter = DBAdapterOper.UpdateCommand.Parameters.AddWithValue("@Operazioni.RN", OleDb.OleDbType.Integer)
        parameter.SourceColumn = "Operazioni.RN"
        parameter.SourceVersion = DataRowVersion.Original

        DBResultOper = New DataSet
        ' The table name "Operazioni" is the one every Update call passes.
        DBAdapterOper.Fill(DBResultOper, "Operazioni")
        DataGridView1.DataSource = DBResultOper.Tables("Operazioni")

        ' Widths and the settings below are set by position and must match the SELECT order.
        DataGridView1.Columns(0).Width = 125
        DataGridView1.Columns(1).Width = 125
        DataGridView1.Columns(2).Width = 70
        DataGridView1.Columns(3).Width = 80
        DataGridView1.Columns(4).Width = 30
        DataGridView1.Columns(5).Width = 110
        DataGridView1.Columns(6).Width = 155
        DataGridView1.Columns(7).Width = 30
        DataGridView1.Columns(8).Width = 80
        DataGridView1.Columns(9).Width = 30
        DataGridView1.Columns(10).Width = 30
        DataGridView1.Columns(11).Width = 50
        DataGridView1.Columns(12).Width = 120
        DataGridView1.Columns(13).Width = 70
        DataGridView1.Columns(14).Width = 80
        DataGridView1.Columns(15).Width = 100
        DataGridView1.Columns(16).Width = 90
        DataGridView1.Columns(17).Width = 30
        DataGridView1.Columns(18).Width = 90
        DataGridView1.Columns(19).Width = 90

        DataGridView1.Columns(0).HeaderText = "Gestore Portafoglio"
        DataGridView1.Columns(1).HeaderText = "Nome Portafoglio"
        DataGridView1.Columns(2).HeaderText = "Tipologia"
        DataGridView1.Columns(3).HeaderText = "Analisi"
        DataGridView1.Columns(4).HeaderText = "RN"
        DataGridView1.Columns(5).HeaderText = "Paniere Titolo"
        DataGridView1.Columns(6).HeaderText = "Nome Titolo"
        DataGridView1.Columns(7).HeaderText = "RN"
        DataGridView1.Columns(8).HeaderText = "Data"
        DataGridView1.Columns(9).HeaderText = "RN Portafoglio"
        DataGridView1.Columns(10).HeaderText = "RN Titolo"
        DataGridView1.Columns(11).HeaderText = "Tipo"
        DataGridView1.Columns(12).HeaderText = "Descrizione"
        DataGridView1.Columns(13).HeaderText = "Importo"
        DataGridView1.Columns(14).HeaderText = "N. Quote"
        DataGridView1.Columns(15).HeaderText = "Valore Quota"
        DataGridView1.Columns(16).HeaderText = "Data Quota"
        DataGridView1.Columns(17).HeaderText = "RN Operazione"
        DataGridView1.Columns(18).HeaderText = "Data Acquisto"
        DataGridView1.Columns(19).HeaderText = "Tipo Acquisto"

        DataGridView1.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(16).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(18).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        ' Amount, units and unit price are shown with thousands separators and three decimals.
        DataGridView1.Columns(13).DefaultCellStyle.Format = "#,##0.000"
        DataGridView1.Columns(14).DefaultCellStyle.Format = "#,##0.000"
        DataGridView1.Columns(15).DefaultCellStyle.Format = "#,##0.000"

        ' Key columns, Tipo, RNOperazione, DtAcquisto and TipoAcquisto stay bound but are hidden.
        DataGridView1.Columns(4).Visible = False
        DataGridView1.Columns(7).Visible = False
        DataGridView1.Columns(9).Visible = False
        DataGridView1.Columns(10).Visible = False
        DataGridView1.Columns(11).Visible = False
        DataGridView1.Columns(17).Visible = False
        DataGridView1.Columns(18).Visible = False
        DataGridView1.Columns(19).Visible = False

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub elimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles elimina.Click
        ' The delete runs only when SeiSicuroNo returns a nonzero value.
        If SeiSicuroNo("Vuoi cancellare tutte le Operazioni del Portafoglio ?") <> 0 Then
            Dim xcmd As New OleDb.OleDbCommand
            With xcmd
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                ' Str(5) gives " 5" with a leading space, and Trim removes it. The delete runs
                ' directly on the connection, bypassing the DataSet, and the reload then shows
                ' what remains.
                .CommandText = "DELETE FROM Operazioni WHERE RNPortafoglio=" + Trim(Str(rnportafoglio))
                .ExecuteNonQuery()
            End With
            xcmd = Nothing
            Me.LoadGrOper()
        End If

    End Sub

    Private Sub salva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salva.Click
        ' A cell still in edit is committed to its row first, so that Update sees it.
        DataGridView1.EndEdit()
        DataGridView1.BindingContext(DataGridView1.DataSource).EndCurrentEdit()
        DBAdapterOper.Update(DBResultOper, "Operazioni")

    End Sub

    Private Sub VisualizzaTutte_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VisualizzaTutte.CheckStateChanged
        ' Toggling the filter reloads the grid, so pending edits, with a cell still in edit, are
        ' saved before the DataSet is replaced.
        DataGridView1.EndEdit()
        DataGridView1.BindingContext(DataGridView1.DataSource).EndCurrentEdit()
        DBAdapterOper.Update(DBResultOper, "Operazioni")
        LoadGrOper()

    End Sub

    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Val reads the leading number with '.' as the decimal separator and returns 0 when there
        ' is none, so text it cannot read counts as zero.
        If DataGridView1.CurrentCell.ColumnIndex = 13 Then
            ' Quote = Importo / ValQuota, e.g. 1000 / 12.5 = 80. With a zero or empty unit price
            ' the units cannot be derived and are left as they are.
            If Val(ClearValuta(DataGridView1(15, DataGridView1.CurrentCell.RowIndex).Value)) <> 0 Then
                DataGridView1(14, DataGridView1.CurrentCell.RowIndex).Value = Val(ClearValuta(DataGridView1(13, DataGridView1.CurrentCell.RowIndex).Value)) / Val(ClearValuta(DataGridView1(15, DataGridView1.CurrentCell.RowIndex).Value))
            End If
        ElseIf DataGridView1.CurrentCell.ColumnIndex = 14 Then
            ' When the units are edited, Importo becomes Quote * ValQuota, e.g. 80 * 12.5 = 1000.
            DataGridView1(13, DataGridView1.CurrentCell.RowIndex).Value = Val(ClearValuta(DataGridView1(14, DataGridView1.CurrentCell.RowIndex).Value)) * Val(ClearValuta(DataGridView1(15, DataGridView1.CurrentCell.RowIndex).Value))
        ElseIf DataGridView1.CurrentCell.ColumnIndex = 15 Then
            ' When the unit price is edited, Quote is kept and Importo is recomputed, e.g. 80 * 13
            ' = 1040.
            DataGridView1(13, DataGridView1.CurrentCell.RowIndex).Value = Val(ClearValuta(DataGridView1(14, DataGridView1.CurrentCell.RowIndex).Value)) * Val(ClearValuta(DataGridView1(15, DataGridView1.CurrentCell.RowIndex).Value))
        End If

    End Sub

    Private Sub NuovaOper_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuovaOper.Click
        ' With no portfolio (0), nothing is saved and no dialog opens.
        If rnportafoglio = 0 Then
            Exit Sub
        End If
        ' Pending edits are saved before the dialogs, because the reload at the end replaces the
        ' DataSet.
        DataGridView1.EndEdit()
        DataGridView1.BindingContext(DataGridView1.DataSource).EndCurrentEdit()
        DBAdapterOper.Update(DBResultOper, "Operazioni")

        ' f_scegli runs modally, and a rntitolo of 0 afterwards means no security was chosen.
        f_scegli.ShowDialog()
        If rntitolo = 0 Then
            Exit Sub
        End If
        ' The purchase dialog starts from the current time and a price of 0, and the rows it adds
        ' appear through the reload.
        dtoperaz = Now
        pzoperaz = 0
        Dim Acq As New f_acquisto
        Acq.ShowDialog()
        LoadGrOper()

    End Sub
End Class
