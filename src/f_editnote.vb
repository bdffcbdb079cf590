''' <summary>
''' Edits the trading notes (operativity and notes, short and long period) of the stock in
''' rntitolo, the same fields as f_titoli's "Annotazioni per il Trading" page. OK writes them to
''' Titoli straight away, since the chart that opens this dialog does not save anything itself.
''' </summary>
Public Class f_editnote

    Private Sub f_editnote_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Same choices, in the same order, as in f_titoli (f_titoli.Caricamento.vb).
        c_note1.Items.Add("Fuori")
        c_note1.Items.Add("Fuori (Attenzione)")
        c_note1.Items.Add("Fuori (Neutri)")
        c_note1.Items.Add("Attenzione")
        c_note1.Items.Add("Attenzione (Fuori)")
        c_note1.Items.Add("Attenzione (Entrare)")
        c_note1.Items.Add("Attenzione (Mantenere)")
        c_note1.Items.Add("Attenzione (Neutri)")
        c_note1.Items.Add("Attenzione (Uscire)")
        c_note1.Items.Add("Entrare")
        c_note1.Items.Add("Entrare (Attenzione)")
        c_note1.Items.Add("Mantenere")
        c_note1.Items.Add("Mantenere (Attenzione)")
        c_note1.Items.Add("Accumulare")
        c_note1.Items.Add("Neutri")
        c_note1.Items.Add("Uscire")
        c_note1.Items.Add("Uscire (Attenzione)")
        c_note1.Items.Add(" ")

        c_note2.Items.Add("Fuori")
        c_note2.Items.Add("Fuori (Attenzione)")
        c_note2.Items.Add("Attenzione")
        c_note2.Items.Add("Attenzione (Entrare)")
        c_note2.Items.Add("Entrare")
        c_note2.Items.Add("Mantenere")
        c_note2.Items.Add("Mantenere (Attenzione)")
        c_note2.Items.Add("Accumulare")
        c_note2.Items.Add("Neutri")
        c_note2.Items.Add("Attenzione (Uscire)")
        c_note2.Items.Add("Uscire")
        c_note2.Items.Add(" ")

        Dim cmd As OleDb.OleDbCommand
        Dim dat As OleDb.OleDbDataAdapter
        Dim ds As DataSet
        Dim MyDataRow As DataRow

        cmd = New OleDb.OleDbCommand()
        cmd.Connection = DBConnessione2
        cmd.CommandType = CommandType.Text
        cmdsql = "SELECT Nome, OperativitaBreve, NoteBreve, OperativitaLungo, NoteLungo FROM Titoli WHERE RN=%n "
        SetParSQL(cmdsql, rntitolo)
        cmd.CommandText = cmdsql
        dat = New OleDb.OleDbDataAdapter()
        dat.SelectCommand = cmd
        ds = New DataSet()
        dat.Fill(ds)
        If ds.Tables(0).Rows.Count > 0 Then
            MyDataRow = ds.Tables(0).Rows(0)
            Me.Text = "Annotazioni per il Trading del Titolo:  " & Trim(ChkDBNull(MyDataRow("Nome")))
            c_note1.Text = Trim(ChkDBNull(MyDataRow("OperativitaBreve")))
            t_note1.Text = Trim(ChkDBNull(MyDataRow("NoteBreve")))
            c_note2.Text = Trim(ChkDBNull(MyDataRow("OperativitaLungo")))
            t_note2.Text = Trim(ChkDBNull(MyDataRow("NoteLungo")))
        Else
            ' No such stock: there is nothing to save.
            ok.Enabled = False
        End If
        ds = Nothing
        dat = Nothing
        cmd = Nothing
    End Sub

    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click
        Dim cmd_command As OleDb.OleDbCommand = New OleDb.OleDbCommand
        With cmd_command
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            ' The ? placeholders are positional, so the AddWithValue calls must stay in this order.
            .CommandText = "UPDATE Titoli SET OperativitaBreve=?, NoteBreve=?, OperativitaLungo=?, NoteLungo=? WHERE RN=?"
            .Parameters.AddWithValue("?", CheckBlank(Trim(c_note1.Text)))
            .Parameters.AddWithValue("?", CheckBlank(Trim(t_note1.Text)))
            .Parameters.AddWithValue("?", CheckBlank(Trim(c_note2.Text)))
            .Parameters.AddWithValue("?", CheckBlank(Trim(t_note2.Text)))
            .Parameters.AddWithValue("?", rntitolo)
            .ExecuteNonQuery()
        End With
        cmd_command = Nothing
        Me.Close()
    End Sub

    Private Sub annulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles annulla.Click
        Me.Close()
    End Sub

End Class
