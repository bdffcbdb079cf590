''' <summary>
''' Read-only grid of the genetic-algorithm results (DatiGenetico) saved for the stock in
''' rntitolo. The default instance is shown both modally (f_genetico) and as an MDI child
''' (f_titoli), so the grid is read again at every show.
''' </summary>
Public Class f_gridgene

    Private Sub f_gridgene_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        '° Legge e carica Griglia Dati Genetico
        '--------------------------------------
        ' The default instance is hidden, not disposed, when the modal dialog closes, and shown
        ' again by the next call, so Load alone would keep the first stock's rows.
        If Me.Visible Then LoadGrGene()
    End Sub

    Private Sub chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chiudi.Click
        '° Chiude Form
        '-------------
        Me.Close()
    End Sub

    Private Sub LoadGrGene()
        Dim DBAdapterGene As OleDb.OleDbDataAdapter
        Dim DBResultGene As DataSet

        Cursor.Current = Cursors.WaitCursor

        DataGridView1.DataSource = Nothing
        ' Newest elaborations first, and within one the best fitness first.
        cmdsql = "SELECT DataElaborazione, Descrizione, Iterazione, Fitness, TSPrGGMediaM1, TSPrGGMediaM2 FROM DatiGenetico WHERE RNTitolo=%n ORDER BY DataElaborazione DESC, Fitness DESC "
        SetParSQL(cmdsql, rntitolo)
        DBAdapterGene = New OleDb.OleDbDataAdapter(cmdsql, DBConnessione2)
        DBResultGene = New DataSet
        DBAdapterGene.Fill(DBResultGene)
        DataGridView1.DataSource = DBResultGene.Tables(0)

        'Settaggio dimensioni e formati colonne
        DataGridView1.Columns(0).Width = 80
        DataGridView1.Columns(0).DefaultCellStyle.Format = "dd/MM/yyyy"
        DataGridView1.Columns(1).Width = 300
        DataGridView1.Columns(2).Width = 70
        DataGridView1.Columns(3).Width = 90
        DataGridView1.Columns(3).DefaultCellStyle.Format = "0.00"
        DataGridView1.Columns(4).Width = 100
        DataGridView1.Columns(5).Width = 100

        DBAdapterGene = Nothing
        Cursor.Current = Cursors.Default
    End Sub

End Class
