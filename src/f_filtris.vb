Imports System.Data.OleDb

''' <summary>
''' Builds one scan filter for f_scan and hands it back in scanlistpar ("" when cancelled). Two
''' kinds are made, matching how f_scan reads them:
''' - "Titoli.&lt;campo&gt;&lt;op&gt;&lt;valore&gt;": an SQL condition that ComponiQuery appends
'''   to the WHERE clause as it is (text values in quotes, Yes/No fields as &lt;&gt;0 or =0);
''' - "Valori.&lt;nome&gt;&lt;op&gt;&lt;numero&gt;": a test on a computed grid column. TestFiltro
'''   reads the operator and the number from the fixed position 8 + Len(nome), so nothing may
'''   stand between the name, the operator and the number.
''' </summary>
Public Class f_filtris

    ' Campi di tipo testo (valore tra apici) e di tipo Si/No della tabella Titoli
    Private ReadOnly campitesto() As String = {"Nome", "Tipo", "Paniere", "Commento", "PreferenzaTS", "OperativitaBreve", "OperativitaLungo"}
    Private ReadOnly campisino() As String = {"FlagTrading", "AllarmeSL", "AllarmeTP", "AllarmePerfUp", "AllarmePerfDown", "AllarmeTSPr", "AllarmeTSSec", "AllarmeTSL", "AttivazioneTSPr", "AttivazioneTSSec", "TipoMetastock"}
    ' Colonne calcolate della griglia di f_scan (Valore = Chiusura)
    Private ReadOnly campivalori() As String = {"Valore", "Differenza%", "Diff%5gg", "Volume", "Diff%Vol", "Indicatore"}

    Private Sub f_filtris_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim campo As String

        scanlistpar = ""

        c_campo.Items.Clear()
        For Each campo In campivalori
            c_campo.Items.Add("Valori." & campo)
        Next
        For Each campo In campitesto
            c_campo.Items.Add("Titoli." & campo)
        Next
        For Each campo In campisino
            c_campo.Items.Add("Titoli." & campo)
        Next

        c_campo.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Refills the operators and the suggested values for the kind of field chosen.
    ''' </summary>
    Private Sub c_campo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_campo.SelectedIndexChanged

        c_oper.Items.Clear()
        c_valore.Items.Clear()
        c_valore.Text = ""

        Select Case TipoCampo()
            Case 1
                ' Valori: confronto numerico
                c_oper.Items.AddRange(New String() {">", ">=", "<", "<=", "="})
            Case 2
                ' Titoli, testo: i valori presenti in archivio come suggerimento
                c_oper.Items.AddRange(New String() {"=", "<>", "LIKE"})
                LoadValoriCampo(NomeCampo())
            Case 3
                ' Titoli, Si/No
                c_oper.Items.Add("=")
                c_valore.Items.Add("Sì")
                c_valore.Items.Add("No")
                c_valore.SelectedIndex = 0
        End Select

        c_oper.SelectedIndex = 0
        AggiornaFiltro()

    End Sub

    Private Sub c_oper_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_oper.SelectedIndexChanged
        AggiornaFiltro()
    End Sub

    Private Sub c_valore_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_valore.TextChanged
        AggiornaFiltro()
    End Sub

    Private Sub annulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles annulla.Click
        scanlistpar = ""
        Me.Close()
    End Sub

    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click

        If ComponiFiltro() = "" Then
            MsgBox("Completare il Filtro: scegliere il Campo, l'Operatore e digitare il Valore.", MsgBoxStyle.Exclamation, PGLABEL)
            Exit Sub
        End If

        scanlistpar = ComponiFiltro()
        Me.Close()

    End Sub

    ''' <summary>
    ''' 1 = computed Valori column, 2 = Titoli text field, 3 = Titoli Yes/No field, 0 = none.
    ''' </summary>
    Private Function TipoCampo() As Integer

        If Mid(c_campo.Text, 1, 7) = "Valori." Then Return 1
        If Array.IndexOf(campitesto, NomeCampo()) >= 0 Then Return 2
        If Array.IndexOf(campisino, NomeCampo()) >= 0 Then Return 3
        Return 0

    End Function

    Private Function NomeCampo() As String
        Return Mid(c_campo.Text, 8)
    End Function

    ''' <summary>
    ''' The filter text for the current choices, or "" while something is missing.
    ''' </summary>
    Private Function ComponiFiltro() As String

        Dim valore As String = Trim(c_valore.Text)

        If c_campo.Text = "" Or c_oper.Text = "" Then Return ""

        Select Case TipoCampo()
            Case 1
                ' Numero con il punto decimale, senza spazi: TestFiltro lo legge con Val
                If valore = "" Then Return ""
                Return c_campo.Text & c_oper.Text & Trim(Str(Val(Replace(valore, ",", "."))))
            Case 2
                ' Gli apici nel valore vengono raddoppiati come richiesto dall'SQL
                If c_oper.Text = "LIKE" Then
                    Return c_campo.Text & " LIKE '" & Replace(valore, "'", "''") & "'"
                End If
                Return c_campo.Text & c_oper.Text & "'" & Replace(valore, "'", "''") & "'"
            Case 3
                If valore = "Sì" Then Return c_campo.Text & "<>0"
                If valore = "No" Then Return c_campo.Text & "=0"
        End Select

        Return ""

    End Function

    Private Sub AggiornaFiltro()
        l_filtro.Text = ComponiFiltro()
    End Sub

    ''' <summary>
    ''' Fills the value list with the distinct values that a Titoli text field holds. The field
    ''' name comes from the fixed list above, never from the user.
    ''' </summary>
    Private Sub LoadValoriCampo(ByVal campo As String)

        Dim MyCommand As OleDbCommand = New OleDbCommand
        Dim MyDataAdapter As OleDbDataAdapter
        Dim MyDataSet As DataSet
        Dim MyDataRow As DataRow

        With MyCommand
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = "SELECT Titoli." & campo & " FROM Titoli GROUP BY Titoli." & campo & " ORDER BY Titoli." & campo & " "
        End With
        MyDataAdapter = New OleDbDataAdapter
        MyDataAdapter.SelectCommand = MyCommand
        MyDataSet = New DataSet
        MyDataAdapter.Fill(MyDataSet)

        For Each MyDataRow In MyDataSet.Tables(0).Rows
            If Trim(ChkDBNull(MyDataRow(0))) <> "" Then
                c_valore.Items.Add(Trim(ChkDBNull(MyDataRow(0))))
            End If
        Next MyDataRow

        MyDataSet = Nothing
        MyDataAdapter = Nothing
        MyCommand = Nothing

    End Sub

End Class
