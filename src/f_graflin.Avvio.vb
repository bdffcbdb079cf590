' Sets up the graph form's date range and display choices and redraws the graph when they change.
' On load it resets the drawing state, fills the period, display and mode combos, and chooses
' defaults while flagregen is False, so none of the handlers fired by setup draws anything. It
' then sets flagregen to True and draws once. Afterwards a period preset only moves the start date
' back from the end date, and the start date's change handler redraws.
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.Drawing.Printing

Partial Public Class f_graflin
    Inherits System.Windows.Forms.Form

    Private Sub f_graflin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Mono lays the two spacer separators out at their thin preferred width: a margin gives back
        ' the room of the date pickers that lie over them, so that the items after them can be clicked.
        If t_data2.Right > ToolStripSeparator10.Bounds.Right Then ToolStripSeparator10.Margin = New Padding(0, 0, t_data2.Right - ToolStripSeparator10.Bounds.Right, 0)

        ' Counters are zeroed before the first draw, so each opening of the form starts from the
        ' same state.
        curcro = 0
        valxperpan = 0
        flagnorepeat = 0

        flagregen = False

        ' myrntitolo takes the value rntitolo holds when the form loads.
        myrntitolo = rntitolo

        ' This six-month start is overwritten when the preset at index 13 is selected below.
        t_data1.Value = DateAdd("m", -6, Now)
        t_data2.Value = Now

        combo2.Items.Add("1 Mese")
        combo2.Items.Add("2 Mesi")
        combo2.Items.Add("3 Mesi")
        combo2.Items.Add("4 Mesi")
        combo2.Items.Add("5 Mesi")
        combo2.Items.Add("6 Mesi")
        combo2.Items.Add("7 Mesi")
        combo2.Items.Add("8 Mesi")
        combo2.Items.Add("9 Mesi")
        combo2.Items.Add("10 Mesi")

        combo2.Items.Add("1 Anno")
        combo2.Items.Add("2 Anni")
        combo2.Items.Add("3 Anni")
        combo2.Items.Add("4 Anni")
        combo2.Items.Add("5 Anni")
        combo2.Items.Add("6 Anni")
        combo2.Items.Add("8 Anni")
        combo2.Items.Add("10 Anni")
        combo2.Items.Add("12 Anni")
        combo2.Items.Add("15 Anni")
        combo2.Items.Add("20 Anni")
        combo2.Items.Add("30 Anni")


        ' Index 13 is "4 Anni" (ten month items, then 1, 2, 3, 4 years). Its handler sets t_data1
        ' four years before t_data2, and that date change draws nothing yet because flagregen is
        ' still False.
        combo2.SelectedIndex = 13

        combo3.Items.Add("Valore")
        combo3.Items.Add("Differenza % Totale")

        ' This fires combo3's handler, which sets tipovisg to 1 before the first draw.
        combo3.SelectedIndex = 1

        combo4.Items.Add("Nulli")
        combo4.Items.Add("Lineari")
        combo4.Items.Add("Interpolati")
        combo4.SelectedIndex = 1

        flagregen = True
        DrawGraph()

    End Sub

    ''' <summary>
    ''' Presets are matched by their display text, so any other text leaves t_data1 unchanged. Only
    ''' the start date moves, always counted back from t_data2. DateAdd clamps to month end, so 31
    ''' March minus "1 Mese" gives the last day of February.
    ''' </summary>
    Private Sub combo2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combo2.SelectedIndexChanged
        If combo2.Text = "1 Mese" Then
            t_data1.Value = DateAdd("m", -1, t_data2.Value)
        ElseIf combo2.Text = "2 Mesi" Then
            t_data1.Value = DateAdd("m", -2, t_data2.Value)
        ElseIf combo2.Text = "3 Mesi" Then
            t_data1.Value = DateAdd("m", -3, t_data2.Value)
        ElseIf combo2.Text = "4 Mesi" Then
            t_data1.Value = DateAdd("m", -4, t_data2.Value)
        ElseIf combo2.Text = "5 Mesi" Then
            t_data1.Value = DateAdd("m", -5, t_data2.Value)
        ElseIf combo2.Text = "6 Mesi" Then
            t_data1.Value = DateAdd("m", -6, t_data2.Value)
        ElseIf combo2.Text = "7 Mesi" Then
            t_data1.Value = DateAdd("m", -7, t_data2.Value)
        ElseIf combo2.Text = "8 Mesi" Then
            t_data1.Value = DateAdd("m", -8, t_data2.Value)
        ElseIf combo2.Text = "9 Mesi" Then
            t_data1.Value = DateAdd("m", -9, t_data2.Value)
        ElseIf combo2.Text = "10 Mesi" Then
            t_data1.Value = DateAdd("m", -10, t_data2.Value)

        ElseIf combo2.Text = "1 Anno" Then
            t_data1.Value = DateAdd("yyyy", -1, t_data2.Value)
        ElseIf combo2.Text = "2 Anni" Then
            t_data1.Value = DateAdd("yyyy", -2, t_data2.Value)
        ElseIf combo2.Text = "3 Anni" Then
            t_data1.Value = DateAdd("yyyy", -3, t_data2.Value)
        ElseIf combo2.Text = "4 Anni" Then
            t_data1.Value = DateAdd("yyyy", -4, t_data2.Value)
        ElseIf combo2.Text = "5 Anni" Then
            t_data1.Value = DateAdd("yyyy", -5, t_data2.Value)
        ElseIf combo2.Text = "6 Anni" Then
            t_data1.Value = DateAdd("yyyy", -6, t_data2.Value)
        ElseIf combo2.Text = "8 Anni" Then
            t_data1.Value = DateAdd("yyyy", -8, t_data2.Value)
        ElseIf combo2.Text = "10 Anni" Then
            t_data1.Value = DateAdd("yyyy", -10, t_data2.Value)
        ElseIf combo2.Text = "12 Anni" Then
            t_data1.Value = DateAdd("yyyy", -12, t_data2.Value)
        ElseIf combo2.Text = "15 Anni" Then
            t_data1.Value = DateAdd("yyyy", -15, t_data2.Value)
        ElseIf combo2.Text = "20 Anni" Then
            t_data1.Value = DateAdd("yyyy", -20, t_data2.Value)
        ElseIf combo2.Text = "30 Anni" Then
            t_data1.Value = DateAdd("yyyy", -30, t_data2.Value)
        End If
    End Sub

    Private Sub t_data1_ValueChanged(sender As Object, e As EventArgs) Handles t_data1.ValueChanged
        ' A preset change in combo2 reaches the graph only through this handler, since combo2
        ' itself never calls DrawGraph.
        If flagregen = True Then
            DrawGraph()
        End If
    End Sub

    Private Sub t_data2_ValueChanged(sender As Object, e As EventArgs) Handles t_data2.ValueChanged
        If flagregen = True Then
            DrawGraph()
        End If
    End Sub

    Private Sub combo3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combo3.SelectedIndexChanged
        ' tipovisg is stored even while flagregen is False, so the choice made during load is in
        ' place for the first draw.
        tipovisg = combo3.SelectedIndex
        If flagregen = True Then
            DrawGraph()
        End If
    End Sub

    Private Sub Apri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Apri.Click


        Dim frm As New f_opzioni
        ftipoprefer = 5
        ' The dialog is modal, so the redraw below runs only after it closes. Dispose is needed
        ' because a form shown with ShowDialog is not disposed when it closes.
        frm.ShowDialog()
        frm.Dispose()

        If flagregen = True Then
            DrawGraph()
        End If


    End Sub

End Class
