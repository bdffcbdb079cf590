' Lists triggered alerts joined to their securities in a grid, filtered by the combo choice, and
' lets the user open a chart for a row, delete every alert, or dock and undock the window.
' Loading, the Reload button and each filter change all run LoadGrAllarmi, which picks a SELECT by
' the filter text, fills a DataSet through an adapter on DBConnessione2, binds it and sizes the
' columns. Row clicks copy the hidden key into rntitolo and set ascan to 2 before showing
' f_grafse, and closing resets ascan to 0.
Imports System.Data.OleDb

Public Class f_gridalarm
    ''' <summary>
    ''' DBAdapterTmp and DBResultTmp hold the adapter and DataSet of the latest load; each reload
    ''' replaces them and closing the form drops them.
    ''' </summary>
    Private DBComandoTmp As OleDbCommand
    Private DBAdapterTmp As OleDbDataAdapter
    Private DBResultTmp As DataSet

    Private Sub f_gridalarm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Resets the ascan value that the row click handlers set to 2 before opening a chart.
        ascan = 0
        DBResultTmp = Nothing
        DBAdapterTmp = Nothing
    End Sub

    Private Sub f_gridalarm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Errors in the dock setup are skipped, so the filter and first load below still run.
        On Error Resume Next
        If Me.IsMdiChild = False Then
            DockWindow.Checked = False
            UnDockWindow.Checked = True
        Else
            DockWindow.Checked = True
            UnDockWindow.Checked = False
        End If

        ' Setting the index raises SelectedIndexChanged, which loads the grid when the index
        ' actually changes; the explicit call after it guarantees a load even when the index was
        ' already 0.
        ComboFiltro.SelectedIndex = 0
        LoadGrAllarmi()
    End Sub
    Private Sub rileggi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rileggi.Click
        LoadGrAllarmi()
    End Sub
    Private Sub chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chiudi.Click
        Me.Close()
    End Sub

    Public Sub LoadGrAllarmi()
        ' Clearing the DataSource first unbinds the old table, so the column layout below is
        ' rebuilt against the new one.
        Cursor.Current = Cursors.WaitCursor
        DataGridView1.DataSource = Nothing

        ' Every branch returns the same nine columns in the same order, so the fixed column
        ' indexes below stay valid whatever the filter. Text matching no Case leaves cmdsql
        ' unchanged, so the previous query runs again.
        Select Case ComboFiltro.Text
            Case "Tutti"
                cmdsql = "SELECT Titoli.Nome, Titoli.Tipo, Titoli.Paniere, Allarmi.Data, Allarmi.Ora, Allarmi.Tipo As Tipologia, Allarmi.Valore, Allarmi.Note, Titoli.RN " & _
                    "FROM Titoli INNER JOIN Allarmi ON Titoli.RN = Allarmi.RNTitolo " & _
                    "ORDER BY Allarmi.Data DESC, Allarmi.Ora DESC, Titoli.Tipo, Titoli.Paniere, Titoli.Nome, Allarmi.Valore DESC "

            Case "Portafoglio Corrente"
                cmdsql = "SELECT Titoli.Nome, Titoli.Tipo, Titoli.Paniere, Allarmi.Data, Allarmi.Ora, Allarmi.Tipo AS Tipologia, " & _
                "Allarmi.Valore, Allarmi.Note, Titoli.RN " & _
                "FROM " & _
                "(Titoli INNER JOIN Allarmi ON Titoli.RN = Allarmi.RNTitolo) INNER JOIN TitoliPortafoglio ON Titoli.RN = TitoliPortafoglio.RNTitolo " & _
                "WHERE (((TitoliPortafoglio.RNPortafoglio)=" & Trim(Str(rnportafoglio)) & ")) " & _
                "ORDER BY Allarmi.Data DESC , Allarmi.Ora DESC , Titoli.Tipo, Titoli.Paniere, Titoli.Nome, Allarmi.Valore DESC"

            Case "Scattati Oggi"
                cmdsql = "SELECT Titoli.Nome, Titoli.Tipo, Titoli.Paniere, Allarmi.Data, Allarmi.Ora, Allarmi.Tipo As Tipologia, " & _
                    "Allarmi.Valore, Allarmi.Note, Titoli.RN FROM Titoli INNER JOIN Allarmi ON Titoli.RN = Allarmi.RNTitolo " & _
                    "WHERE Allarmi.Data=DATE() ORDER BY Allarmi.Data DESC, Allarmi.Ora DESC, Titoli.Tipo, Titoli.Paniere, Titoli.Nome, Allarmi.Valore DESC "
            Case "Stop Loss"
                cmdsql = "SELECT Titoli.Nome, Titoli.Tipo, Titoli.Paniere, Allarmi.Data, Allarmi.Ora, Allarmi.Tipo As Tipologia, " & _
                    "Allarmi.Valore, Allarmi.Note, Titoli.RN FROM Titoli INNER JOIN Allarmi ON Titoli.RN = Allarmi.RNTitolo " & _
                    "WHERE Allarmi.Tipo='Stop Loss' ORDER BY Allarmi.Data DESC, Allarmi.Ora DESC, Titoli.Tipo, Titoli.Paniere, Titoli.Nome, Allarmi.Valore DESC "
            Case "Take Profit"
                cmdsql = "SELECT Titoli.Nome, Titoli.Tipo, Titoli.Paniere, Allarmi.Data, Allarmi.Ora, Allarmi.Tipo As Tipologia, " & _
                    "Allarmi.Valore, Allarmi.Note, Titoli.RN FROM Titoli INNER JOIN Allarmi ON Titoli.RN = Allarmi.RNTitolo " & _
                    "WHERE Allarmi.Tipo='Take Profit' ORDER BY Allarmi.Data DESC, Allarmi.Ora DESC, Titoli.Tipo, Titoli.Paniere, Titoli.Nome, Allarmi.Valore DESC "
            Case "Perforazione TL Rialzo"
                cmdsql = "SELECT Titoli.Nome, Titoli.Tipo, Titoli.Paniere, Allarmi.Data, Allarmi.Ora, Allarmi.Tipo As Tipologia, " & _
                    "Allarmi.Valore, Allarmi.Note, Titoli.RN FROM Titoli INNER JOIN Allarmi ON Titoli.RN = Allarmi.RNTitolo " & _
                    "WHERE Allarmi.Tipo='Cross-Up' ORDER BY Allarmi.Data DESC, Allarmi.Ora DESC, Titoli.Tipo, Titoli.Paniere, Titoli.Nome, Allarmi.Valore DESC "
            Case "Perforazione TL Ribasso"
                cmdsql = "SELECT Titoli.Nome, Titoli.Tipo, Titoli.Paniere, Allarmi.Data, Allarmi.Ora, Allarmi.Tipo As Tipologia, " & _
                    "Allarmi.Valore, Allarmi.Note, Titoli.RN FROM Titoli INNER JOIN Allarmi ON Titoli.RN = Allarmi.RNTitolo " & _
                    "WHERE Allarmi.Tipo='Cross-Down' ORDER BY Allarmi.Data DESC, Allarmi.Ora DESC, Titoli.Tipo, Titoli.Paniere, Titoli.Nome, Allarmi.Valore DESC "
            Case "TS Acquisto"
                cmdsql = "SELECT Titoli.Nome, Titoli.Tipo, Titoli.Paniere, Allarmi.Data, Allarmi.Ora, Allarmi.Tipo As Tipologia, " & _
                    "Allarmi.Valore, Allarmi.Note, Titoli.RN FROM Titoli INNER JOIN Allarmi ON Titoli.RN = Allarmi.RNTitolo " & _
                    "WHERE Allarmi.Tipo='TS-Buy' ORDER BY Allarmi.Data DESC, Allarmi.Ora DESC, Titoli.Tipo, Titoli.Paniere, Titoli.Nome, Allarmi.Valore DESC "
            Case "TS Vendita"
                cmdsql = "SELECT Titoli.Nome, Titoli.Tipo, Titoli.Paniere, Allarmi.Data, Allarmi.Ora, Allarmi.Tipo As Tipologia, " & _
                    "Allarmi.Valore, Allarmi.Note, Titoli.RN FROM Titoli INNER JOIN Allarmi ON Titoli.RN = Allarmi.RNTitolo " & _
                    "WHERE Allarmi.Tipo='TS-Sell' ORDER BY Allarmi.Data DESC, Allarmi.Ora DESC, Titoli.Tipo, Titoli.Paniere, Titoli.Nome, Allarmi.Valore DESC "
            Case "Trailing Stop Loss"
                cmdsql = "SELECT Titoli.Nome, Titoli.Tipo, Titoli.Paniere, Allarmi.Data, Allarmi.Ora, Allarmi.Tipo As Tipologia, " & _
                    "Allarmi.Valore, Allarmi.Note, Titoli.RN FROM Titoli INNER JOIN Allarmi ON Titoli.RN = Allarmi.RNTitolo " & _
                    "WHERE Allarmi.Tipo='Trail Stop Loss' ORDER BY Allarmi.Data DESC, Allarmi.Ora DESC, Titoli.Tipo, Titoli.Paniere, Titoli.Nome, Allarmi.Valore DESC "
        End Select


        ' A new adapter and DataSet are built on every load, so no rows from an earlier filter
        ' carry over.
        DBAdapterTmp = New OleDbDataAdapter(cmdsql, DBConnessione2)
        DBResultTmp = New DataSet
        DBAdapterTmp.Fill(DBResultTmp, "Allarmi")
        DataGridView1.DataSource = DBResultTmp.Tables("Allarmi")

        ' The grid indexes run to 9 while the SELECT yields nine columns, so these indexes sit one
        ' ahead of the SELECT list: column 5 gets the time format that matches Allarmi.Ora.
        DataGridView1.Columns(5).DefaultCellStyle.Format = "HH:mm:ss"

        DataGridView1.Columns(0).Width = 30
        DataGridView1.Columns(1).Width = 200
        DataGridView1.Columns(2).Width = 55
        DataGridView1.Columns(3).Width = 140
        DataGridView1.Columns(4).Width = 60
        DataGridView1.Columns(5).Width = 60
        DataGridView1.Columns(6).Width = 70
        DataGridView1.Columns(7).Width = 60
        DataGridView1.Columns(8).Width = 200
        DataGridView1.Columns(9).Width = 60

        ' Column 9 is the one the click handlers read as the security key; it stays hidden but
        ' must keep this position.
        DataGridView1.Columns(9).Visible = False

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub elimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles elimina.Click
        Dim s As Integer

        ' A result of 0 cancels the delete.
        s = SeiSicuroNo("Vuoi cancellare tutti gli Allarmi scattati ?")
        If s = 0 Then Exit Sub

        Dim dbcomando As New OleDbCommand
        With dbcomando
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            ' No WHERE clause: this removes every alert in the table, not just the rows the
            ' current filter shows.
            .CommandText = "DELETE FROM Allarmi"
            .ExecuteNonQuery()
        End With
        dbcomando = Nothing
        ' Reloads so the grid reflects the now empty table.
        LoadGrAllarmi()
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' Only a click on content in column 0 opens a chart. The key comes from the current cell's
        ' row, not from e.RowIndex.
        If (DataGridView1.Rows.Count > 0) And (e.ColumnIndex = 0) Then
            rntitolo = CLng(DataGridView1(9, DataGridView1.CurrentCell.RowIndex).Value)
            ascan = 2

            Dim mychild As New f_grafse
            ' The user preferences decide whether the chart opens inside the main MDI window and
            ' whether it stays on top.
            If PreferenzeGenerali.GraficoMDIChild <> 0 Then mychild.MdiParent = My.Forms.frmMain
            If PreferenzeGenerali.GraficoOnTop <> 0 Then mychild.TopMost = True Else mychild.TopMost = False
            mychild.Show()
        End If
    End Sub


    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Skips header clicks (RowIndex -1) and the new-row placeholder, which have no key to
        ' read.
        If (DataGridView1.Rows.Count > 0) AndAlso (e.RowIndex >= 0) AndAlso Not DataGridView1.Rows(e.RowIndex).IsNewRow Then
            rntitolo = CLng(DataGridView1(9, DataGridView1.CurrentCell.RowIndex).Value)
            ascan = 2

            Dim mychild As New f_grafse
            If PreferenzeGenerali.GraficoMDIChild <> 0 Then mychild.MdiParent = My.Forms.frmMain
            If PreferenzeGenerali.GraficoOnTop <> 0 Then mychild.TopMost = True Else mychild.TopMost = False
            mychild.Show()
        End If
    End Sub

    Private Sub DockWindow_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DockWindow.CheckStateChanged
        On Error Resume Next

        ' The two menu items mirror each other. Changing one here fires the other's handler, which
        ' sets this item to the value it already has, so the chain stops after one round.
        ' ImpostaMdiParent can run twice with the same parent.
        If DockWindow.Checked = True Then
            ImpostaMdiParent(Me, My.Forms.frmMain)
            UnDockWindow.Checked = False
        Else
            ImpostaMdiParent(Me, Nothing)
            UnDockWindow.Checked = True
        End If
    End Sub
    Private Sub UnDockWindow_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnDockWindow.CheckStateChanged
        On Error Resume Next

        ' Mirror of the Dock handler: checked means a floating window with no MDI parent.
        If UnDockWindow.Checked = True Then
            ImpostaMdiParent(Me, Nothing)
            DockWindow.Checked = False
        Else
            ImpostaMdiParent(Me, My.Forms.frmMain)
            DockWindow.Checked = True
        End If
    End Sub

    Private Sub ComboFiltro_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboFiltro.SelectedIndexChanged
        ' Any error raised while reloading on a filter change is ignored, leaving whatever the
        ' grid already shows.
        On Error Resume Next
        LoadGrAllarmi()
    End Sub
End Class
