''' <summary>
''' Picker of the active portfolio. OK or a double click activates the chosen portfolio as
''' f_portafogli does (rnportafoglio, the preferences and the status bar) and closes; Annulla
''' leaves everything as it was. Callers read the result from rnportafoglio and
''' PreferenzeGenerali.GeneraleNomeUltimoPortafoglio.
''' </summary>
Public Class f_openport

    Dim vlistaport() As Long

    Private Sub f_openport_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' The default instance is hidden, not disposed, when the modal dialog closes, and shown
        ' again by the next caller, so the list is read again at every show.
        If Me.Visible Then LoadLPortafogli()
    End Sub

    Private Sub LoadLPortafogli()
        Dim cmd As OleDb.OleDbCommand
        Dim dat As OleDb.OleDbDataAdapter
        Dim ds As DataSet
        listaport.Items.Clear()
        cmd = New OleDb.OleDbCommand()
        cmd.Connection = DBConnessione2
        cmd.CommandType = CommandType.Text
        cmd.CommandText = "SELECT Nome, RN FROM Portafogli ORDER BY Nome "
        dat = New OleDb.OleDbDataAdapter()
        dat.SelectCommand = cmd
        ds = New DataSet()
        dat.Fill(ds)
        ' The RN of each name is kept at the same index as the name in the list.
        ReDim vlistaport(ds.Tables(0).Rows.Count)
        listaport.BeginUpdate()
        Dim dr As DataRow
        Dim i As Integer = 0
        For Each dr In ds.Tables(0).Rows
            listaport.Items.Add(Trim$(ChkDBNull(dr!Nome)))
            vlistaport(i) = dr!RN
            i = i + 1
        Next
        listaport.EndUpdate()
        ' The active portfolio is preselected, otherwise the first one.
        If listaport.Items.Count > 0 Then
            listaport.SelectedIndex = Math.Max(0, listaport.Items.IndexOf(Trim(PreferenzeGenerali.GeneraleNomeUltimoPortafoglio)))
        End If
        ds = Nothing
        dat = Nothing
        cmd = Nothing
    End Sub

    Private Sub AttivaPortafoglio()
        If listaport.Items.Count = 0 Then Exit Sub
        If listaport.SelectedItems.Count = 0 Then Exit Sub
        ' The active portfolio is stored by name and by RN, as in f_portafogli.ButtonAttiva_Click.
        fscegli = 0
        PreferenzeGenerali.GeneraleNomeUltimoPortafoglio = listaport.SelectedItem.ToString
        rnportafoglio = vlistaport(listaport.SelectedIndex)
        PreferenzeGenerali.GeneraleRNUltimoPortafoglio = rnportafoglio
        frmMain.ToolStripStatusLabel.Text = "Portafoglio Attivo:   " & PreferenzeGenerali.GeneraleNomeUltimoPortafoglio
        Me.Close()
    End Sub

    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click
        AttivaPortafoglio()
    End Sub

    Private Sub listaport_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles listaport.DoubleClick
        AttivaPortafoglio()
    End Sub

    Private Sub annulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles annulla.Click
        Me.Close()
    End Sub

End Class
