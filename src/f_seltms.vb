''' <summary>
''' Lists titles from MSMaster2 and returns the user's picks through shared state. numtitMS is the
''' number of titles to show when the form loads, and on close it becomes the number chosen.
''' v_seltit receives a 16-character prefix of each chosen line. When fgettickdir is nonzero, only
''' one title can be picked and the select-all and clear controls are disabled.
''' </summary>
Public Class f_seltms
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim i As Integer

        numtitMS = listtit.SelectedIndices.Count
        For i = 0 To listtit.SelectedIndices.Count - 1
            ' Mid keeps at most the first 16 characters of the displayed line, which begins with
            ' the cleaned title name.
            v_seltit(i) = Mid(listtit.Items(listtit.SelectedIndices(i)).ToString, 1, 16)
        Next
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' A zero count tells the caller nothing was chosen.
        numtitMS = 0
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub f_seltms_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        If fgettickdir <> 0 Then
            Me.Text = "Selezione Titolo per l'assegnazione del Ticker ..."
            OK_Button.Text = "Seleziona"
            l_text.Enabled = False
            tutto.Enabled = False
            niente.Enabled = False
            Picture1.Enabled = False
            listtit.SelectionMode = SelectionMode.One
        Else
            listtit.SelectionMode = SelectionMode.MultiExtended
        End If

        ' MSMaster2 is read from index 1, while v_seltit is filled from 0.
        For i = 1 To numtitMS
            listtit.Items.Add(ClearNPC(MSMaster2(i).NomeTitolo) + "    " + ClearNPC(MSMaster2(i).Ticker))
        Next
    End Sub

    Private Sub tutto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tutto.Click
        Dim i As Integer
        For i = 0 To listtit.Items.Count - 1
            listtit.SelectedIndices.Add(i)
        Next
    End Sub

    Private Sub niente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles niente.Click
        listtit.SelectedIndices.Clear()
    End Sub

    Private Sub listtit_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listtit.DoubleClick
        Dim i As Integer

        ' Double-clicking accepts the current selection exactly like OK.
        numtitMS = listtit.SelectedIndices.Count
        For i = 0 To listtit.SelectedIndices.Count - 1
            v_seltit(i) = Mid(listtit.Items(listtit.SelectedIndices(i)).ToString, 1, 16)
        Next
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
