' Toolbar handlers for the chart form that arm a drawing or editing mode on the chart area. Most
' handlers record the chosen option in the Tag, image and tooltip of their split button. They then
' check that the matching display flag in GraficoAvanzato is on, store a mode code in the shared
' dragtip field and, when the GraficoToolTip preference is set, attach a balloon hint to area
' saying where to click first. FigureButton and FibButton read their Tag back to re-run the last
' chosen option. EraseAll and ApriAltroGrafico act at once instead: the first deletes the stored
' entities of the current chart, the second switches the form to another title and redraws.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports Momentum_X.MMain
Imports Momentum_X.NewGen

Imports System


Imports Ionic.Zip

Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Clears the graphic entities of the current chart after confirmation. ModifyButton's
    ''' remembered option becomes 4 even when the deletion is refused or cancelled.
    ''' </summary>
    Private Sub EraseAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EraseAll.Click

        ' With On Error Resume Next a failing statement is skipped, so a database error in
        ' ExecuteNonQuery shows no message and area is still refreshed.
        On Error Resume Next

        ' Tag, image and tooltip are updated before the display check, so the split button keeps
        ' this choice even if the handler exits below.
        ModifyButton.Tag = 4
        ModifyButton.Image = My.Resources.Resources.CancellaStudio
        ModifyButton.ToolTipText = "Cancella tutte le Entità dello Studio Grafico"
        ' Equality is evaluated left to right: True = False gives False, which is then compared
        ' with EntitaPlot, so the test holds exactly when EntitaPlot is False.
        If True= False = GraficoAvanzato.EntitaPlot Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile eliminare le Entità, attivare la visualizzazione !!!", vbCritical, PGLABEL)
            Exit Sub
        End If

        ' The delete runs only when SeiSicuroNo returns True for this confirmation text.
        If SeiSicuroNo("Vuoi eliminare definitivamente tutte le Entità Grafiche dal Grafico corrente ?") Then
            ' SetParSQL is given myrntitolo and tipovisg for the two %n markers in order. This
            ' limits the delete to the current title and display type, so rows of the same title
            ' with another TipoVisualizzazione are kept.
            cmdsql = "DELETE FROM ElementiGrafici WHERE RNTitolo=%n AND ElementiGrafici.TipoVisualizzazione=%n "
            SetParSQL(cmdsql, (myrntitolo).ToString, (tipovisg).ToString)
            Dim comando As New OleDbCommand
            With comando
                ' ExecuteNonQuery needs DBConnessione2 to be open already; the command runs
                ' outside any transaction.
                .Connection = DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = cmdsql
                .ExecuteNonQuery()
            End With
            comando = Nothing
            ' area is repainted so the chart reflects the deletion.
            area.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Arms the "a sbalzo" trendline tool: TrendButton option 4, mode code 14.
    ''' </summary>
    Private Sub Trend3P_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Trend3P.Click

        On Error Resume Next


        ' TrendButton.Tag remembers the last trendline option chosen from its drop-down, here 4.
        TrendButton.Tag = 4

        TrendButton.Image = My.Resources.Resources.Trendline1
        TrendButton.ToolTipText = "Inserisci una Trendline a sbalzo"

        ' True only when EntitaPlot is False (same left-to-right evaluation as in EraseAll). The
        ' handler then exits with dragtip left at its previous value.
        If True= False = GraficoAvanzato.EntitaPlot Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", vbCritical, PGLABEL)
            Exit Sub
        End If

        ' dragtip holds the pending mode for the form. Each tool in this file sets its own code,
        ' and ButCursor resets it to 0.
        dragtip = 14

        ' NuovoToolTipArea supplies the ToolTip; AutoPopDelay is in milliseconds, so the hint
        ' hides after one second.
        Dim AA As ToolTip = NuovoToolTipArea()
        AA.AutoPopDelay = 1000
        AA.ToolTipTitle = "Inserisci una Trendline a sbalzo:"
        AA.IsBalloon = True

        ' The hint text is attached only when GraficoToolTip is True; the title and balloon style
        ' are set either way.
        If True= PreferenzeGenerali.GraficoToolTip Then
            AA.SetToolTip(area, "Cliccare il primo punto della Trendline")
        End If

    End Sub

    ''' <summary>
    ''' Arms the "doppio sbalzo" trendline: TrendButton option 5, mode code 7.
    ''' </summary>
    Private Sub Trend3PSbalzo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Trend3PSbalzo.Click

        On Error Resume Next

        TrendButton.Tag = 5

        TrendButton.Image = My.Resources.Resources.Trendline2
        TrendButton.ToolTipText = "Inserisci una Trendline a doppio sbalzo"

        If True= False = GraficoAvanzato.EntitaPlot Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", vbCritical, PGLABEL)
            Exit Sub
        End If

        ' Code 7 distinguishes this variant from the single-overhang one (14) above.
        dragtip = 7

        Dim AA As ToolTip = NuovoToolTipArea()
        AA.AutoPopDelay = 1000
        AA.ToolTipTitle = "Inserisci una Trendline a doppio sbalzo:"
        AA.IsBalloon = True

        If True= PreferenzeGenerali.GraficoToolTip Then
            AA.SetToolTip(area, "Cliccare il primo punto della Trendline")
        End If


    End Sub

    ''' <summary>
    ''' Arms a trendline extended without limit: TrendButton option 6, mode code 16.
    ''' </summary>
    Private Sub Trend2PExt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Trend2PExt.Click

        On Error Resume Next

        TrendButton.Tag = 6

        TrendButton.Image = My.Resources.Resources.Trendline3
        TrendButton.ToolTipText = "Inserisci una Trendline estesa all'infinito"

        If True= False = GraficoAvanzato.EntitaPlot Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", vbCritical, PGLABEL)
            Exit Sub
        End If

        ' Like the two variants above, this line starts from a first clicked point, as the hint
        ' says.
        dragtip = 16

        Dim AA As ToolTip = NuovoToolTipArea()
        AA.AutoPopDelay = 1000
        AA.ToolTipTitle = "Inserisci una Trendline a doppio sbalzo:"
        AA.IsBalloon = True

        If True= PreferenzeGenerali.GraficoToolTip Then
            AA.SetToolTip(area, "Cliccare il primo punto della Trendline")
        End If

    End Sub

    ''' <summary>
    ''' Arms a horizontal line between clicked points: TrendButton option 7, mode code 4.
    ''' </summary>
    Private Sub Trend2POrizz_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Trend2POrizz.Click

        On Error Resume Next


        TrendButton.Tag = 7

        TrendButton.Image = My.Resources.Resources.TrendlineOr
        TrendButton.ToolTipText = "Inserisci una Trendline Orizzontale"

        If True= False = GraficoAvanzato.EntitaPlot Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", vbCritical, PGLABEL)
            Exit Sub
        End If

        dragtip = 4

        Dim AA As ToolTip = NuovoToolTipArea()
        AA.AutoPopDelay = 1000
        AA.ToolTipTitle = "Inserisci una Trendline Orizzontale:"
        AA.IsBalloon = True

        If True= PreferenzeGenerali.GraficoToolTip Then
            AA.SetToolTip(area, "Cliccare il primo punto della Linea Orizzontale")
        End If


    End Sub

    ''' <summary>
    ''' Arms a horizontal line across the whole chart: TrendButton option 8, mode code 8. Its hint
    ''' asks for a single point rather than a first one.
    ''' </summary>
    Private Sub Trend1POrizz_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Trend1POrizz.Click

        On Error Resume Next


        TrendButton.Tag = 8

        TrendButton.Image = My.Resources.Resources.TrendlineOrT
        TrendButton.ToolTipText = "Inserisci una Trendline Orizzontale estesa all'infinito"

        If True= False = GraficoAvanzato.EntitaPlot Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", vbCritical, PGLABEL)
            Exit Sub
        End If

        dragtip = 8

        Dim AA As ToolTip = NuovoToolTipArea()
        AA.AutoPopDelay = 1000
        AA.ToolTipTitle = "Inserisci una Trendline Orizzontale estesa all'infinito:"
        AA.IsBalloon = True

        If True= PreferenzeGenerali.GraficoToolTip Then
            AA.SetToolTip(area, "Cliccare il punto della Linea Orizzontale Totale")
        End If


    End Sub

    ''' <summary>
    ''' Arms a vertical line between clicked points: TrendButton option 9, mode code 5.
    ''' </summary>
    Private Sub Trend2PVert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Trend2PVert.Click

        On Error Resume Next


        TrendButton.Tag = 9

        TrendButton.Image = My.Resources.Resources.TrendlineVer
        TrendButton.ToolTipText = "Inserisci una Trendline Verticale"

        If True= False = GraficoAvanzato.EntitaPlot Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", vbCritical, PGLABEL)
            Exit Sub
        End If

        dragtip = 5

        Dim AA As ToolTip = NuovoToolTipArea()
        AA.AutoPopDelay = 1000
        AA.ToolTipTitle = "Inserisci una Trendline Verticale:"
        AA.IsBalloon = True

        If True= PreferenzeGenerali.GraficoToolTip Then
            AA.SetToolTip(area, "Cliccare il primo punto della Linea Verticale")
        End If

    End Sub

    ''' <summary>
    ''' Arms a vertical line across the whole chart: TrendButton option 10, mode code 9, placed from
    ''' one clicked point.
    ''' </summary>
    Private Sub Trend1PVert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Trend1PVert.Click

        On Error Resume Next

        TrendButton.Tag = 10

        TrendButton.Image = My.Resources.Resources.TrendlineVerT
        TrendButton.ToolTipText = "Inserisci una Trendline Verticale estesa all'infinito"

        If True= False = GraficoAvanzato.EntitaPlot Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", vbCritical, PGLABEL)
            Exit Sub
        End If

        dragtip = 9

        Dim AA As ToolTip = NuovoToolTipArea()
        AA.AutoPopDelay = 1000
        AA.ToolTipTitle = "Inserisci una Trendline Verticale estesa all'infinito:"
        AA.IsBalloon = True

        If True= PreferenzeGenerali.GraficoToolTip Then
            AA.SetToolTip(area, "Cliccare il punto della Linea Verticale Totale")
        End If


    End Sub

    ''' <summary>
    ''' Arms a pair of parallel trendlines: TrendButton option 11, mode code 12. The hint asks first
    ''' for the main line's starting point.
    ''' </summary>
    Private Sub TrendParall_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrendParall.Click

        On Error Resume Next


        TrendButton.Tag = 11

        TrendButton.Image = My.Resources.Resources.TrendlineParall
        TrendButton.ToolTipText = "Inserisci due Trendline Parallele"

        If True= False = GraficoAvanzato.EntitaPlot Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", vbCritical, PGLABEL)
            Exit Sub
        End If

        dragtip = 12

        Dim AA As ToolTip = NuovoToolTipArea()
        AA.AutoPopDelay = 1000
        AA.ToolTipTitle = "Inserisci due Trendline Parallele:"
        AA.IsBalloon = True

        If True= PreferenzeGenerali.GraficoToolTip Then
            AA.SetToolTip(area, "Cliccare il primo punto della Linea Parallela Principale")
        End If

    End Sub

    ''' <summary>
    ''' Re-runs the last figure tool by calling its Click handler with Nothing arguments. Those
    ''' handlers never read sender or e, so this matches picking the item from the drop-down.
    ''' </summary>
    Private Sub FigureButton_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FigureButton.ButtonClick

        On Error Resume Next

        ' With Option Strict Off, the Object Tag is compared to each case by late binding. A Tag
        ' that is Nothing or outside 1 to 4 falls to Case Else, which picks the rectangle.
        Select Case FigureButton.Tag
            Case 1
                Rettangolo_Click(Nothing, Nothing)
            Case 2
                Cerchio_Click(Nothing, Nothing)
            Case 3
                PuntoPrezzo_Click(Nothing, Nothing)
            Case 4
                Testo_Click(Nothing, Nothing)
            Case Else
                Rettangolo_Click(Nothing, Nothing)
        End Select

    End Sub

    ''' <summary>
    ''' Arms the rectangle tool: FigureButton option 1, mode code 10, starting from a first vertex.
    ''' </summary>
    Private Sub Rettangolo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rettangolo.Click

        On Error Resume Next

        FigureButton.Tag = 1

        FigureButton.Image = My.Resources.Resources.Rettangolo
        FigureButton.ToolTipText = "Inserisci Rettangolo"

        If True= False = GraficoAvanzato.EntitaPlot Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", vbCritical, PGLABEL)
            Exit Sub
        End If

        dragtip = 10

        Dim AA As ToolTip = NuovoToolTipArea()
        AA.AutoPopDelay = 1000
        AA.ToolTipTitle = "Inserisci Rettangolo:"
        AA.IsBalloon = True

        If True= PreferenzeGenerali.GraficoToolTip Then
            AA.SetToolTip(area, "Cliccare il primo vertice del Rettangolo")
        End If

    End Sub

    ''' <summary>
    ''' Arms the circle tool: FigureButton option 2, mode code 11. The first click gives the centre.
    ''' </summary>
    Private Sub Cerchio_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cerchio.Click

        On Error Resume Next


        FigureButton.Tag = 2

        FigureButton.Image = My.Resources.Resources.Cerchio
        FigureButton.ToolTipText = "Inserisci Cerchio"

        If True= False = GraficoAvanzato.EntitaPlot Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", vbCritical, PGLABEL)
            Exit Sub
        End If

        dragtip = 11

        Dim AA As ToolTip = NuovoToolTipArea()
        AA.AutoPopDelay = 1000
        AA.ToolTipTitle = "Inserisci Cerchio:"
        AA.IsBalloon = True

        If True= PreferenzeGenerali.GraficoToolTip Then
            AA.SetToolTip(area, "Cliccare il centro del Cerchio")
        End If

    End Sub

    ''' <summary>
    ''' Arms the price-point marker: FigureButton option 3, mode code 13, placed at a single clicked
    ''' point.
    ''' </summary>
    Private Sub PuntoPrezzo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PuntoPrezzo.Click

        On Error Resume Next


        FigureButton.Tag = 3

        FigureButton.Image = My.Resources.Resources.PuntoVal
        FigureButton.ToolTipText = "Inserisci Punto di Prezzo"

        If True= False = GraficoAvanzato.EntitaPlot Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", vbCritical, PGLABEL)
            Exit Sub
        End If

        dragtip = 13

        Dim AA As ToolTip = NuovoToolTipArea()
        AA.AutoPopDelay = 1000
        AA.ToolTipTitle = "Inserisci Punto di Prezzo:"
        AA.IsBalloon = True

        If True= PreferenzeGenerali.GraficoToolTip Then
            AA.SetToolTip(area, "Cliccare il punto per la Quota del Valore")
        End If

    End Sub

    ''' <summary>
    ''' Arms the text tool: FigureButton option 4, mode code 6. Unlike the other tools it collects
    ''' its content before arming.
    ''' </summary>
    Private Sub Testo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Testo.Click

        On Error Resume Next

        FigureButton.Tag = 4

        FigureButton.Image = My.Resources.Resources.FontDialogHS
        FigureButton.ToolTipText = "Inserisci Testo"

        If True= False = GraficoAvanzato.EntitaPlot Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", vbCritical, PGLABEL)
            Exit Sub
        End If

        ' stesto is cleared so the InputBox opens with an empty default. Cancel also returns an
        ' empty string, and the mode is armed anyway with that empty text.
        stesto = ""
        stesto = InputBox("Digitare il Testo da inserire:", "Inserimento di Testo", stesto)

        dragtip = 6

        Dim AA As ToolTip = NuovoToolTipArea()
        AA.AutoPopDelay = 1000
        AA.ToolTipTitle = "Inserisci Testo:"
        AA.IsBalloon = True

        If True= PreferenzeGenerali.GraficoToolTip Then
            AA.SetToolTip(area, "Cliccare il punto d'inizio del Testo")
        End If

    End Sub

    ''' <summary>
    ''' Same dispatch as FigureButton_ButtonClick for the Fibonacci tools: Tag 2 repeats the fan,
    ''' and any other value, Nothing included, repeats the lines.
    ''' </summary>
    Private Sub FibButton_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FibButton.ButtonClick

        On Error Resume Next

        Select Case FibButton.Tag
            Case 1
                FibLines_Click(Nothing, Nothing)
            Case 2
                FibFan_Click(Nothing, Nothing)
            Case Else
                FibLines_Click(Nothing, Nothing)
        End Select

    End Sub

    ''' <summary>
    ''' Arms Fibonacci retracement lines: FibButton option 1, mode code 25. It is guarded by
    ''' FibonacciLinePlot instead of EntitaPlot.
    ''' </summary>
    Private Sub FibLines_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FibLines.Click

        On Error Resume Next

        FibButton.Tag = 1

        FibButton.Image = My.Resources.Resources.Fibonacci
        FibButton.ToolTipText = "Inserisci Linee di Fibonacci"

        If True= False = GraficoAvanzato.FibonacciLinePlot Then
            MsgBox("Con la visualizzazione dei Ritracciamenti disattivata non è possibile inserire nuovi Ritracciamenti, attivare la visualizzazione !!!", vbCritical, PGLABEL)
            Exit Sub
        End If

        dragtip = 25


        Dim AA As ToolTip = NuovoToolTipArea()
        AA.AutoPopDelay = 1000
        AA.ToolTipTitle = "Inserisci Linee di Fibonacci:"
        AA.IsBalloon = True

        If True= PreferenzeGenerali.GraficoToolTip Then
            ' The first click is meant to be the high point the retracement levels are drawn from.
            AA.SetToolTip(area, "Cliccare il punto del Massimo da cui tracciare i Ritracciamenti")
        End If


    End Sub


    ''' <summary>
    ''' Arms the Fibonacci fan: FibButton option 2, mode code 26, guarded by its own
    ''' FibonacciFanPlot flag.
    ''' </summary>
    Private Sub FibFan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FibFan.Click

        On Error Resume Next

        FibButton.Tag = 2

        FibButton.Image = My.Resources.Resources.FanFib
        FibButton.ToolTipText = "Inserisci Fan di Fibonacci"

        If True= False = GraficoAvanzato.FibonacciFanPlot Then
            MsgBox("Con la visualizzazione dei Fan disattivata non è possibile inserire nuovi Fan di Fibonacci, attivare la visualizzazione !!!", vbCritical, PGLABEL)
            Exit Sub
        End If

        dragtip = 26

        Dim AA As ToolTip = NuovoToolTipArea()
        AA.AutoPopDelay = 1000
        AA.ToolTipTitle = "Inserisci Fan di Fibonacci:"
        AA.IsBalloon = True

        If True= PreferenzeGenerali.GraficoToolTip Then
            ' Unlike the retracement lines, the fan starts from a low point.
            AA.SetToolTip(area, "Cliccare il punto del Minimo da cui tracciare i Fan di Fibonacci")
        End If

    End Sub

    ''' <summary>
    ''' Arms selection of a trendline for the breakout alarm: TrendButton option 2, mode code 18.
    ''' Unlike the insertion tools, it can switch a display flag on itself.
    ''' </summary>
    Private Sub AllarmePTL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AllarmePTL.Click

        On Error Resume Next

        TrendButton.Tag = 2

        TrendButton.Image = My.Resources.Resources.PTL
        TrendButton.ToolTipText = "Seleziona una Trendline per Allarme di Perforazione"

        If True= False = GraficoAvanzato.EntitaPlot Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", vbCritical, PGLABEL)
            Exit Sub
        End If

        ' The check above already exits when EntitaPlot is False, so this prompt appears only when
        ' SimboliPTLPlot is False. Accepting sets both flags, mirrors them into the vistrendline
        ' and visptl checkboxes and repaints before selection starts.
        If False = GraficoAvanzato.EntitaPlot Or False = GraficoAvanzato.SimboliPTLPlot Then
            If SeiSicuro("ATTENZIONE: con la visualizzazione delle Entità Grafiche disattivata non è possibile selezionare le Entità !!!" & vbCrLf & "Vuoi attivare la visualizzazione ?") Then
                GraficoAvanzato.EntitaPlot = True
                GraficoAvanzato.SimboliPTLPlot = True
                vistrendline.Checked = GraficoAvanzato.EntitaPlot
                visptl.Checked = GraficoAvanzato.SimboliPTLPlot
                area.Refresh()
            Else
                ' Declining leaves dragtip at whatever mode was armed before.
                Exit Sub
            End If
        End If

        ' Code 18 is shared with SelectPTL, which arms the same mode without changing TrendButton.
        dragtip = 18

        Dim AA As ToolTip = NuovoToolTipArea()
        AA.AutoPopDelay = 1000
        AA.ToolTipTitle = "Seleziona una Trendline per Allarme di Perforazione:"
        AA.IsBalloon = True

        If True= PreferenzeGenerali.GraficoToolTip Then
            AA.SetToolTip(area, "Cliccare sul primo punto della Trendline da selezionare")
        End If

    End Sub

    ''' <summary>
    ''' Arms the move/resize tool: ModifyButton option 1, mode code 17. When EntitaPlot is off it
    ''' offers to turn it on instead of refusing.
    ''' </summary>
    Private Sub ModifyEntity_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModifyEntity.Click

        On Error Resume Next

        ModifyButton.Tag = 1
        ModifyButton.Image = My.Resources.Resources.Estendi
        ModifyButton.ToolTipText = "Modifica l'estensione o la posizione di una Entità"

        If True= False = GraficoAvanzato.EntitaPlot Then
            ' Accepting sets EntitaPlot and copies it into vistrendline so the menu check mark
            ' matches, then repaints. Declining exits with the previous mode still armed.
            If SeiSicuro("ATTENZIONE: con la visualizzazione delle Entità Grafiche disattivata non è possibile modificare le Entità !!!" & vbCrLf & "Vuoi attivare la visualizzazione ?") Then
                GraficoAvanzato.EntitaPlot = True
                vistrendline.Checked = GraficoAvanzato.EntitaPlot
                area.Refresh()
            Else
                Exit Sub
            End If
        End If

        ' The entity is picked by clicking its first point, as the hint explains.
        dragtip = 17

        Dim AA As ToolTip = NuovoToolTipArea()
        AA.AutoPopDelay = 1000
        AA.ToolTipTitle = "Modifica l'estensione o la posizione di una Entità:"
        AA.IsBalloon = True
        If True= PreferenzeGenerali.GraficoToolTip Then
            AA.SetToolTip(area, "Cliccare sul primo punto dell'Entità da modificare")
        End If


    End Sub

    ''' <summary>
    ''' Arms restyling of an entity: ModifyButton option 2, mode code 19. It applies the current
    ''' appearance settings to the entity picked by its first point.
    ''' </summary>
    Private Sub ModifyColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModifyColor.Click

        On Error Resume Next

        ModifyButton.Tag = 2
        ModifyButton.Image = My.Resources.Resources.ColorHS
        ModifyButton.ToolTipText = "Modifica l'aspetto di una Entità secondo le impostazioni correnti"

        ' Same opt-in to turn on the entity display as in ModifyEntity_Click.
        If True= False = GraficoAvanzato.EntitaPlot Then
            If SeiSicuro("ATTENZIONE: con la visualizzazione delle Entità Grafiche disattivata non è possibile modificare le Entità !!!" & vbCrLf & "Vuoi attivare la visualizzazione ?") Then
                GraficoAvanzato.EntitaPlot = True
                vistrendline.Checked = GraficoAvanzato.EntitaPlot
                area.Refresh()
            Else
                Exit Sub
            End If
        End If

        dragtip = 19

        Dim AA As ToolTip = NuovoToolTipArea()
        AA.AutoPopDelay = 1000
        AA.ToolTipTitle = "Modifica l'aspetto di una Entità secondo le impostazioni correnti:"
        AA.IsBalloon = True
        If True= PreferenzeGenerali.GraficoToolTip Then
            AA.SetToolTip(area, "Cliccare sul primo punto dell'Entità a cui cambiare gli attributi grafici")
        End If


    End Sub


    ''' <summary>
    ''' Arms copying an existing trendline as a parallel: mode code 28. It reuses TrendParall's
    ''' image and tooltip but stores its own option 12.
    ''' </summary>
    Private Sub CopiaParallela_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopiaParallela.Click

        On Error Resume Next

        TrendButton.Tag = 12

        TrendButton.Image = My.Resources.Resources.TrendlineParall
        TrendButton.ToolTipText = "Inserisci due Trendline Parallele"

        If True= False = GraficoAvanzato.EntitaPlot Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", vbCritical, PGLABEL)
            Exit Sub
        End If

        ' Code 28 differs from TrendParall's 12: this mode starts by picking an existing line
        ' rather than drawing a new one.
        dragtip = 28

        Dim AA As ToolTip = NuovoToolTipArea()
        AA.AutoPopDelay = 1000
        AA.ToolTipTitle = "Inserisci una Trendline Parallela ad un'altra:"
        AA.IsBalloon = True

        If True= PreferenzeGenerali.GraficoToolTip Then
            AA.SetToolTip(area, "Cliccare sul primo punto della Trendline da copiare")
        End If

    End Sub


    ''' <summary>
    ''' Switches the form to another title chosen in f_scegli, reloads that title's parameters and
    ''' redraws.
    ''' </summary>
    Private Sub ApriAltroGrafico_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ApriAltroGrafico.Click

        On Error Resume Next


        ' These are cleared before the chooser opens, so they stay cleared even when the user
        ' cancels.
        fileportdema = ""
        NumOpeDEMA = 0

        f_scegli.ShowDialog()
        ' rntitolo is read from MMain after the modal dialog closes. 0 means no title was chosen,
        ' and the current chart stays as it was.
        If rntitolo = 0 Then
            Exit Sub
        End If

        ' The form keeps its own copy in myrntitolo, which EraseAll uses to scope its delete.
        myrntitolo = MMain.rntitolo
        ' flagregen stays False while the parameters and combo1 are loaded. It is set True only
        ' just before combo4 is changed or area is repainted.
        flagregen = False

        ' ParametriATT holds the new title's parameters and feeds the checkbox, caption and combos
        ' below.
        ParametriATT = ReadParTitolo(myrntitolo)

        If ParametriATT.FlagTrading Then
            FlagTrading.Checked = True
        Else
            FlagTrading.Checked = False
        End If
        ' The caption shows Nome, two spaces, then Paniere in brackets: a title "X" in basket "Y"
        ' reads "X  [Y]".
        Me.Text = ParametriATT.Nome & "  [" & ParametriATT.Paniere & "]"
        ' When ch_modpredefinito is checked, the title's own preferences are applied: PreferenzaTS
        ' to combo1 and ModelloGrafico30 to combo4.
        If ch_modpredefinito.Checked Then
            combo1.Text = ParametriATT.PreferenzaTS
            flagregen = True
            ' If combo4 already shows the title's model, its text does not change, so area is
            ' refreshed directly. Otherwise only combo4.Text is assigned here and no explicit
            ' Refresh follows.
            If combo4.Text = ParametriATT.ModelloGrafico30 Then
                area.Refresh()
            Else
                combo4.Text = ParametriATT.ModelloGrafico30
            End If
        Else
            ' Without the predefined-model option, the combos keep their current choices and the
            ' chart is simply redrawn for the new title.
            flagregen = True
            area.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Returns to the plain cursor. ClearVarGraph runs first, then dragtip 0 disarms any pending
    ''' tool, and the repaint comes last.
    ''' </summary>
    Private Sub ButCursor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButCursor.Click

        On Error Resume Next


        ClearVarGraph()
        dragtip = 0
        area.Refresh()

    End Sub


    ''' <summary>
    ''' Same flow and mode code 18 as AllarmePTL_Click, but TrendButton's remembered option and
    ''' image are left untouched.
    ''' </summary>
    Private Sub SelectPTL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectPTL.Click

        On Error Resume Next

        If True= False = GraficoAvanzato.EntitaPlot Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", vbCritical, PGLABEL)
            Exit Sub
        End If

        ' Reached only when SimboliPTLPlot is False, since the check above exits on EntitaPlot
        ' False. Accepting enables both flags and syncs their checkboxes.
        If False = GraficoAvanzato.EntitaPlot Or False = GraficoAvanzato.SimboliPTLPlot Then
            If SeiSicuro("ATTENZIONE: con la visualizzazione delle Entità Grafiche disattivata non è possibile selezionare le Entità !!!" & vbCrLf & "Vuoi attivare la visualizzazione ?") Then
                GraficoAvanzato.EntitaPlot = True
                GraficoAvanzato.SimboliPTLPlot = True
                vistrendline.Checked = GraficoAvanzato.EntitaPlot
                visptl.Checked = GraficoAvanzato.SimboliPTLPlot
                area.Refresh()
            Else
                Exit Sub
            End If
        End If


        dragtip = 18

        Dim AA As ToolTip = NuovoToolTipArea()
        AA.AutoPopDelay = 1000
        AA.ToolTipTitle = "Seleziona una Trendline per Allarme di Perforazione:"
        AA.IsBalloon = True

        If True= PreferenzeGenerali.GraficoToolTip Then
            AA.SetToolTip(area, "Cliccare sul primo punto della Trendline da selezionare")
        End If

    End Sub

    ''' <summary>
    ''' Arms deletion of one entity, picked by its first point. Unlike EraseAll, it leaves
    ''' ModifyButton's remembered option unchanged.
    ''' </summary>
    Private Sub DeleteEnt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteEnt.Click

        On Error Resume Next

        ' Offers to switch the entity display on rather than refusing. Declining keeps the
        ' previously armed mode.
        If True= False = GraficoAvanzato.EntitaPlot Then
            If SeiSicuro("ATTENZIONE: con la visualizzazione delle Entità Grafiche disattivata non è possibile eliminare le Entità !!!" & vbCrLf & "Vuoi attivare la visualizzazione ?") Then
                GraficoAvanzato.EntitaPlot = True
                vistrendline.Checked = GraficoAvanzato.EntitaPlot
                area.Refresh()
            Else
                Exit Sub
            End If
        End If

        ' Mode code 15 marks the next pick on area as the entity to delete.
        dragtip = 15

        Dim AA As ToolTip = NuovoToolTipArea()
        AA.AutoPopDelay = 1000
        AA.ToolTipTitle = "Elimina una Entità:"
        AA.IsBalloon = True

        If True= PreferenzeGenerali.GraficoToolTip Then
            AA.SetToolTip(area, "Cliccare sul primo punto dell'Entità da eliminare")
        End If

    End Sub


End Class
