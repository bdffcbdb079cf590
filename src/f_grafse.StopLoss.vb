' Handles the chart window's toolbar commands for stop loss and take profit editing, trendline and
' entity tools, zoom window selection and CSV export of the plotted bars. The split buttons
' SLTPButton, TrendButton and ModifyButton store the last chosen menu item in their Tag, along
' with its image and tooltip, so pressing the button's main part re-runs that item through a
' Select Case. Most tool handlers take no action on the chart themselves: they set dragtip to a
' mode code and show a balloon tip on area asking the user to click there. The SL/TP and
' entity-erase handlers first require the matching visibility flags in GraficoAvanzato and offer
' to switch them on, keeping the menu check boxes in step. The export walks the plotted range of
' VettDatiGiorno and builds the whole CSV text in memory before writing it once.
Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form


    Private Sub ExportGrafico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportGrafico.Click
        ' With On Error Resume Next, any runtime error inside the loop is skipped and the next
        ' statement runs, so a failing row does not stop the export.
        On Error Resume Next
        ' Tag 3 is stored so the export becomes the action repeated by the main part of
        ' ExportButton.
        ExportButton.Tag = 3
        ExportButton.Image = My.Resources.VSProject_generatedfile
        ExportButton.ToolTipText = "Esporta i Dati del Grafico"
        Dim duevalori As Integer
        Dim myval As String
        Dim nvaloriplot As Integer
        Dim SegnaliTSOLD As String
        ' Slots 1 to 5 hold the optional columns for one row; slot 0 is not used. At most five
        ' optional columns exist (three averages, the TS signal and equity), so myiter never goes
        ' past 5.
        Dim myvect(0 To 5) As Single
        Dim myiter As Integer
        Dim mydata As String
        Dim mychiusura As String
        Dim myticker As String
        Dim myfilename As String
        Dim myintestaz As String
        Dim mysave As SaveFileDialog
        Dim myfile As String
        Dim myexportstring As String
        Dim myitem As String

        myitem = ""
        ' Ticker3 takes priority over Ticker1. If both are blank, the suggested name starts with
        ' the underscore, as in "_yyyyMMdd.csv".
        If Trim(ParametriATT.Ticker3) <> "" Then
            myitem = Trim(ParametriATT.Ticker3)
        ElseIf Trim(ParametriATT.Ticker1) <> "" Then
            myitem = Trim(ParametriATT.Ticker1)
        End If
        myticker = myitem
        myfilename = Trim(myticker) & "_" & Format(Now, "yyyyMMdd") & ".csv"
        mysave = New SaveFileDialog
        mysave.Title = "Salva i Dati del Grafico su File CSV ..."
        mysave.InitialDirectory = path_db & "Export\Ascii\"
        mysave.AddExtension = True
        mysave.DefaultExt = "csv"
        mysave.OverwritePrompt = True
        mysave.Filter = "File ASCII CSV (*.csv)|*.csv|Tutti i File (*.*)|*.*"
        mysave.FileName = myfilename
        If mysave.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            myfile = mysave.FileName
            ' The existing file is deleted because WriteAllText below runs in append mode. Without
            ' the delete, a confirmed overwrite would add this export to the end of the old
            ' content.
            If My.Computer.FileSystem.FileExists(myfile) Then
                Kill(myfile)
            End If
            ' SegnaliTSOLD carries the position state from one row to the next and starts flat
            ' ("0") at the first plotted bar.
            SegnaliTSOLD = "0"
            ' The header order must match the row order built below: Data, Chiusura, then each
            ' enabled optional column in the same sequence, then Apertura, Minimo, Massimo,
            ' Volume.
            myintestaz = "Data" & "," & "Chiusura"
            If ParametriATT.AttivazioneMM1 = True Then
                myintestaz = myintestaz & "," & "MediaM1"
            End If
            If ParametriATT.AttivazioneMM2 = True Then
                myintestaz = myintestaz & "," & "MediaM2"
            End If
            If ParametriATT.AttivazioneMM3 = True Then
                myintestaz = myintestaz & "," & "MediaM3"
            End If
            If ParametriATT.AttivazioneTSPr And GraficoAvanzato.TSPrincipalePlot Then
                myintestaz = myintestaz & "," & "SegnaleTS"
            End If
            If GraficoAvanzato.EquityLinePlot Then
                myintestaz = myintestaz & "," & "Equity"
            End If
            myexportstring = ""
            myexportstring = myintestaz & ",Apertura,Minimo,Massimo,Volume" & vbNewLine
            ' The exported range is the last numval2 bars ending at numval - stepdt. For example,
            ' with numval=500, numval2=100 and stepdt=0, duevalori runs from 401 to 500, which
            ' gives 100 data rows.
            nvaloriplot = numval - stepdt
            For duevalori = numval - numval2 - stepdt + 1 To nvaloriplot
                ' myiter is reset on each row. It counts how many optional values this row has,
                ' and that count selects which of the output formats below is used.
                myiter = 0
                If ParametriATT.AttivazioneMM1 = True Then
                    myiter = myiter + 1
                    myvect(myiter) = VettDatiGiorno(duevalori).MediaM1
                End If
                If ParametriATT.AttivazioneMM2 = True Then
                    myiter = myiter + 1
                    myvect(myiter) = VettDatiGiorno(duevalori).MediaM2
                End If
                If ParametriATT.AttivazioneMM3 = True Then
                    myiter = myiter + 1
                    myvect(myiter) = VettDatiGiorno(duevalori).MediaM3
                End If
                If ParametriATT.AttivazioneTSPr And GraficoAvanzato.TSPrincipalePlot Then
                    ' SegnaliTS is formatted as eight zero-padded digits and the 8th character is
                    ' kept, which is its units digit. For example, 12 becomes "00000012", giving
                    ' "2".
                    myval = Mid(Format((VettDatiGiorno(duevalori).SegnaliTS), "00000000"), 8, 1)
                    ' The signal is turned into a 0/1 state. Digit 1 sets the state to 1, digit 2
                    ' sets it to 0, and digit 0 keeps the previous state. So the digit sequence
                    ' 0,1,0,0,2,0 exports as 0,1,1,1,0,0. Any other digit matches no branch and
                    ' leaves mychiusura as the previous row set it.
                    If myval = "0" And SegnaliTSOLD = "0" Then
                        mychiusura = "0"
                    ElseIf myval = "0" And SegnaliTSOLD = "1" Then
                        mychiusura = "1"
                    ElseIf myval = "1" And SegnaliTSOLD = "0" Then
                        mychiusura = "1"
                    ElseIf myval = "1" And SegnaliTSOLD = "1" Then
                        mychiusura = "1"
                    ElseIf myval = "2" And SegnaliTSOLD = "0" Then
                        mychiusura = "0"
                    ElseIf myval = "2" And SegnaliTSOLD = "1" Then
                        mychiusura = "0"
                    End If
                    SegnaliTSOLD = mychiusura
                    myiter = myiter + 1
                    myvect(myiter) = Val(mychiusura)
                End If
                If GraficoAvanzato.EquityLinePlot Then
                    myiter = myiter + 1
                    ' An EquityL of exactly -1000000 is written as 0 instead of its stored value.
                    If VettDatiGiorno(duevalori).EquityL = -1000000 Then
                        myvect(myiter) = 0
                    Else
                        myvect(myiter) = VettDatiGiorno(duevalori).EquityL
                    End If
                End If
                ' The date always uses the yyyy/MM/dd pattern, so the first column does not depend
                ' on the regional date format.
                mydata = Format(VettDatiGiorno(duevalori).Data, "yyyy/MM/dd")
                ' Only one branch runs for each row, chosen by the number of optional columns.
                ' Each branch places myvect(1..myiter) between Chiusura and Apertura. Str always
                ' uses a dot as the decimal separator and adds a leading space to positive
                ' numbers, which Trim removes, so decimal values never add extra commas to a line.
                If myiter = 0 Then
                    myexportstring = myexportstring & mydata & "," & Trim(Str(VettDatiGiorno(duevalori).Chiusura)) & "," & Trim(Str(VettDatiGiorno(duevalori).Apertura)) & "," & Trim(Str(VettDatiGiorno(duevalori).Minimo)) & "," & Trim(Str(VettDatiGiorno(duevalori).Massimo)) & "," & Trim(Str(VettDatiGiorno(duevalori).Volume)) & vbNewLine
                ElseIf myiter = 1 Then
                    myexportstring = myexportstring & mydata & "," & Trim(Str(VettDatiGiorno(duevalori).Chiusura)) & "," & Trim(Str(myvect(1))) & "," & Trim(Str(VettDatiGiorno(duevalori).Apertura)) & "," & Trim(Str(VettDatiGiorno(duevalori).Minimo)) & "," & Trim(Str(VettDatiGiorno(duevalori).Massimo)) & "," & Trim(Str(VettDatiGiorno(duevalori).Volume)) & vbNewLine
                ElseIf myiter = 2 Then
                    myexportstring = myexportstring & mydata & "," & Trim(Str(VettDatiGiorno(duevalori).Chiusura)) & "," & Trim(Str(myvect(1))) & "," & Trim(Str(myvect(2))) & "," & Trim(Str(VettDatiGiorno(duevalori).Apertura)) & "," & Trim(Str(VettDatiGiorno(duevalori).Minimo)) & "," & Trim(Str(VettDatiGiorno(duevalori).Massimo)) & "," & Trim(Str(VettDatiGiorno(duevalori).Volume)) & vbNewLine
                ElseIf myiter = 3 Then
                    myexportstring = myexportstring & mydata & "," & Trim(Str(VettDatiGiorno(duevalori).Chiusura)) & "," & Trim(Str(myvect(1))) & "," & Trim(Str(myvect(2))) & "," & Trim(Str(myvect(3))) & "," & Trim(Str(VettDatiGiorno(duevalori).Apertura)) & "," & Trim(Str(VettDatiGiorno(duevalori).Minimo)) & "," & Trim(Str(VettDatiGiorno(duevalori).Massimo)) & "," & Trim(Str(VettDatiGiorno(duevalori).Volume)) & vbNewLine
                ElseIf myiter = 4 Then
                    myexportstring = myexportstring & mydata & "," & Trim(Str(VettDatiGiorno(duevalori).Chiusura)) & "," & Trim(Str(myvect(1))) & "," & Trim(Str(myvect(2))) & "," & Trim(Str(myvect(3))) & "," & Trim(Str(myvect(4))) & "," & Trim(Str(VettDatiGiorno(duevalori).Apertura)) & "," & Trim(Str(VettDatiGiorno(duevalori).Minimo)) & "," & Trim(Str(VettDatiGiorno(duevalori).Massimo)) & "," & Trim(Str(VettDatiGiorno(duevalori).Volume)) & vbNewLine
                ElseIf myiter = 5 Then
                    myexportstring = myexportstring & mydata & "," & Trim(Str(VettDatiGiorno(duevalori).Chiusura)) & "," & Trim(Str(myvect(1))) & "," & Trim(Str(myvect(2))) & "," & Trim(Str(myvect(3))) & "," & Trim(Str(myvect(4))) & "," & Trim(Str(myvect(5))) & "," & Trim(Str(VettDatiGiorno(duevalori).Apertura)) & "," & Trim(Str(VettDatiGiorno(duevalori).Minimo)) & "," & Trim(Str(VettDatiGiorno(duevalori).Massimo)) & "," & Trim(Str(VettDatiGiorno(duevalori).Volume)) & vbNewLine
                End If
            Next
            ' Err is cleared here so that an error skipped earlier in the loop does not trigger
            ' the message meant for the write.
            Err.Clear()
            ' Append mode writes into a new file here, because any existing file was deleted
            ' above.
            My.Computer.FileSystem.WriteAllText(myfile, myexportstring, True)
            If Err.Number <> 0 Then
                MsgBox("Impossibile salvare il file " & myfile & ": " & Err.Description, MsgBoxStyle.Critical, PGLABEL)
            End If
        End If
    End Sub

    Private Sub SLTPEditAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SLTPEditAll.Click
        On Error Resume Next

        ' Tag 5 makes "edit all" the action repeated by the main part of SLTPButton.
        SLTPButton.Tag = 5
        SLTPButton.Image = My.Resources.SLeTP
        SLTPButton.ToolTipText = "Edita la Lista di tutti gli Stop Loss e Take Profit del Titolo"

        ' The current item is copied into rntitolo before the modal dialog opens, so the dialog
        ' can use it.
        rntitolo = myrntitolo
        f_gridsltp.ShowDialog()
        ' ShowDialog blocks until the grid is closed. Only then is the pending click mode cleared,
        ' flagregen set and the chart redrawn.
        dragtip = 0
        flagregen = True
        area.Refresh()
    End Sub

    Private Sub SLTPButton_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SLTPButton.ButtonClick
        On Error Resume Next

        ' Tag holds the last item chosen from this button's menu. An unset or unknown Tag falls
        ' back to inserting a new SL or TP. Passing Nothing for sender and e works because the
        ' handlers called here do not read them.
        Select Case SLTPButton.Tag
            Case 1
                NuovoSLTP_Click(Nothing, Nothing)
            Case 2
                SLTPOnOff_Click(Nothing, Nothing)
            Case 3
                SLTPMove_Click(Nothing, Nothing)
            Case 4
                EliminaUnoStopLossOTakeProfitToolStripMenuItem_Click(Nothing, Nothing)
            Case 5
                SLTPEditAll_Click(Nothing, Nothing)
            Case Else
                NuovoSLTP_Click(Nothing, Nothing)
        End Select
    End Sub

    Private Sub SLTPMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SLTPMove.Click
        On Error Resume Next
        ' Tag, image and tooltip are updated before the visibility check, so the button remembers
        ' this choice even if the user declines below.
        SLTPButton.Tag = 3
        SLTPButton.Image = My.Resources.SLeTPSposta
        SLTPButton.ToolTipText = "Sposta Stop Loss o Take Profit"
        ' Moving needs both SLTPOn and SLTPOff to be True; if either one is off, the user is asked
        ' to enable both.
        If (GraficoAvanzato.SLTPOn = False) Or (GraficoAvanzato.SLTPOff = False) Then
            If SeiSicuro("ATTENZIONE: con la visualizzazione degli SL e TP disattivata non è possibile spostare gli SL o TP !!!" & vbNewLine & _
                         "Vuoi attivare la visualizzazione ?") Then
                GraficoAvanzato.SLTPOn = True
                GraficoAvanzato.SLTPOff = True
                ' The menu check boxes are set from the flags so that the menu matches the new
                ' state before the redraw.
                vissltpon.Checked = GraficoAvanzato.SLTPOn
                vissltpoff.Checked = GraficoAvanzato.SLTPOff
                area.Refresh()
            Else
                ' If the user declines, the handler exits before dragtip is set, so the current
                ' click mode stays unchanged.
                Exit Sub
            End If
        End If
        ' Mode 21 marks the next click on area as selecting an SL or TP to move. The other SL/TP
        ' handlers use 20 for insert, 22 for toggle and 23 for delete.
        dragtip = 21
        Dim menubox As ToolTip = NuovoToolTipArea()
        ' AutoPopDelay is in milliseconds, so the balloon hides after one second. The text is only
        ' attached when the GraficoToolTip preference is on.
        menubox.AutoPopDelay = 1000
        menubox.ToolTipTitle = "Sposta un SL o TP:"
        menubox.IsBalloon = True
        If PreferenzeGenerali.GraficoToolTip Then
            menubox.SetToolTip(area, "Cliccare in un punto per identificare l'SL o il TP")
        End If
    End Sub

    Private Sub SLTPOnOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SLTPOnOff.Click
        On Error Resume Next

        SLTPButton.Tag = 2
        SLTPButton.Image = My.Resources.SLeTPOnOff
        SLTPButton.ToolTipText = "Attiva/Disattiva Stop Loss o Take Profit"

        ' Turning an SL or TP on or off uses the same rule as moving: both visibility flags must
        ' be on, or the user may enable them here.
        If (GraficoAvanzato.SLTPOn = False) Or (GraficoAvanzato.SLTPOff = False) Then
            If SeiSicuro("ATTENZIONE: con la visualizzazione degli SL e TP disattivata non è possibile accendere o spegnere gli SL o TP !!!" & vbNewLine & _
                         "Vuoi attivare la visualizzazione ?") Then
                GraficoAvanzato.SLTPOn = True
                GraficoAvanzato.SLTPOff = True
                vissltpon.Checked = GraficoAvanzato.SLTPOn
                vissltpoff.Checked = GraficoAvanzato.SLTPOff
                area.Refresh()
            Else
                Exit Sub
            End If
        End If
        ' Mode 22 marks the next click on area as choosing the SL or TP to switch on or off.
        dragtip = 22
        Dim menubox As ToolTip = NuovoToolTipArea()
        menubox.AutoPopDelay = 1000
        menubox.ToolTipTitle = "Attiva o disattiva un SL o TP:"
        menubox.IsBalloon = True
        If PreferenzeGenerali.GraficoToolTip Then
            menubox.SetToolTip(area, "Cliccare in un punto per identificare l'SL o il TP")
        End If
    End Sub

    Private Sub NuovoSLTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuovoSLTP.Click
        On Error Resume Next

        SLTPButton.Tag = 1
        SLTPButton.Image = My.Resources.SLeTPNuovo
        SLTPButton.ToolTipText = "Inserisci Nuovo Stop Loss o Take Profit"
        ' Inserting also requires both SL and TP visibility. Declining leaves dragtip at its
        ' previous value.
        If (GraficoAvanzato.SLTPOn = False) Or (GraficoAvanzato.SLTPOff = False) Then
            If SeiSicuro("ATTENZIONE: con la visualizzazione degli SL e TP disattivata non è possibile inserire nuovi SL o TP !!!" & vbNewLine & _
                         "Vuoi attivare la visualizzazione ?") Then
                GraficoAvanzato.SLTPOn = True
                GraficoAvanzato.SLTPOff = True
                vissltpon.Checked = GraficoAvanzato.SLTPOn
                vissltpoff.Checked = GraficoAvanzato.SLTPOff
                area.Refresh()
            Else
                Exit Sub
            End If
        End If
        ' Mode 20 marks the next click on area as reading the value for a new SL or TP. The
        ' tooltip asks for a point instead of an existing line.
        dragtip = 20
        Dim menubox As ToolTip = NuovoToolTipArea()
        menubox.AutoPopDelay = 1000
        menubox.ToolTipTitle = "Inserimento di un nuovo SL o TP:"
        menubox.IsBalloon = True
        If PreferenzeGenerali.GraficoToolTip Then
            menubox.SetToolTip(area, "Cliccare in un punto per la lettura del Valore del nuovo SL o TP")
        End If
    End Sub

    Private Sub EliminaUnoStopLossOTakeProfitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliminaUnoStopLossOTakeProfitToolStripMenuItem.Click
        On Error Resume Next
        SLTPButton.Tag = 4
        SLTPButton.Image = My.Resources.SLeTPElimina
        SLTPButton.ToolTipText = "Elimina uno Stop Loss o Take Profit"
        ' Deleting requires the same visibility as the other SL/TP actions, so the lines the user
        ' must click are drawn.
        If (GraficoAvanzato.SLTPOn = False) Or (GraficoAvanzato.SLTPOff = False) Then
            If SeiSicuro("ATTENZIONE: con la visualizzazione degli SL e TP disattivata non è possibile eliminare gli SL o TP !!!" & vbNewLine & _
                         "Vuoi attivare la visualizzazione ?") Then
                GraficoAvanzato.SLTPOn = True
                GraficoAvanzato.SLTPOff = True
                vissltpon.Checked = GraficoAvanzato.SLTPOn
                vissltpoff.Checked = GraficoAvanzato.SLTPOff
                area.Refresh()
            Else
                Exit Sub
            End If
        End If
        ' Mode 23 marks the next click on area as choosing the SL or TP to delete.
        dragtip = 23
        Dim menubox As ToolTip = NuovoToolTipArea()
        menubox.AutoPopDelay = 1000
        menubox.ToolTipTitle = "Elimina un SL o TP:"
        menubox.IsBalloon = True
        If PreferenzeGenerali.GraficoToolTip Then
            menubox.SetToolTip(area, "Cliccare in un punto per identificare l'SL o il TP")
        End If
    End Sub

    Private Sub ZFinestra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZFinestra.Click
        On Error Resume Next

        ' Mode 24 starts picking the zoom window. This handler does not change any split button's
        ' Tag, so repeat actions are unaffected.
        dragtip = 24
        Dim menubox As ToolTip = NuovoToolTipArea()
        menubox.AutoPopDelay = 1000
        menubox.ToolTipTitle = "Seleziona una finestra temporale da ingrandire:"
        menubox.IsBalloon = True
        If PreferenzeGenerali.GraficoToolTip Then
            menubox.SetToolTip(area, "Cliccare il primo punto della zona da ingrandire")
        End If
    End Sub

    Private Sub Trend2P_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Trend2P.Click
        On Error Resume Next

        TrendButton.Tag = 3
        TrendButton.Image = My.Resources.Trendline
        TrendButton.ToolTipText = "Inserisci una Trendline semplice"
        'Passiamo al tipo 1 - la line (trendline a due punti)
        If GraficoAvanzato.EntitaPlot = False Then
            MsgBox("Con la visualizzazione delle Entità Grafiche disattivata non è possibile inserire nuove Trendline, attivare la visualizzazione !!!", MsgBoxStyle.Critical, PGLABEL)
            Exit Sub
        End If
        ' Mode 1 marks the next click on area as the first of the two points of a simple
        ' trendline.
        dragtip = 1
        Dim menubox As ToolTip = NuovoToolTipArea()
        menubox.AutoPopDelay = 1000
        menubox.ToolTipTitle = "Inserimento di una Trendline Semplice:"
        menubox.IsBalloon = True
        If PreferenzeGenerali.GraficoToolTip Then
            menubox.SetToolTip(area, "Cliccare il primo punto della Linea")
        End If
    End Sub

    Private Sub TrendButton_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrendButton.ButtonClick
        On Error Resume Next
        ' Each Tag value from 1 to 12 maps to one trendline-menu item. Any other value, including
        ' an unset Tag, falls back to the three-point trendline.
        Select Case TrendButton.Tag
            Case 1
                SelectCurs_Click(Nothing, Nothing)
            Case 2
                AllarmePTL_Click(Nothing, Nothing)
            Case 3
                Trend2P_Click(Nothing, Nothing)
            Case 4
                Trend3P_Click(Nothing, Nothing)
            Case 5
                Trend3PSbalzo_Click(Nothing, Nothing)
            Case 6
                Trend2PExt_Click(Nothing, Nothing)
            Case 7
                Trend2POrizz_Click(Nothing, Nothing)
            Case 8
                Trend1POrizz_Click(Nothing, Nothing)
            Case 9
                Trend2PVert_Click(Nothing, Nothing)
            Case 10
                Trend1PVert_Click(Nothing, Nothing)
            Case 11
                TrendParall_Click(Nothing, Nothing)
            Case 12
                CopiaParallela_Click(Nothing, Nothing)
            Case Else
                Trend3P_Click(Nothing, Nothing)
        End Select
    End Sub

    Private Sub SelectCurs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectCurs.Click
        On Error Resume Next

        TrendButton.Tag = 1
        TrendButton.Image = My.Resources.PointerHS
        TrendButton.ToolTipText = "Cursore di Selezione"
        ' Returning to the selection cursor clears the working graph variables and sets dragtip to
        ' 0, so no pending drawing mode remains, then redraws.
        ClearVarGraph()
        dragtip = 0
        area.Refresh()
    End Sub

    Private Sub EraseEntity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EraseEntity.Click
        On Error Resume Next

        ModifyButton.Tag = 3
        ModifyButton.Image = My.Resources.Cancella
        ModifyButton.ToolTipText = "Cancella una Entità grafica dallo Studio"

        ' Only EntitaPlot is checked here. Accepting turns it on, updates the vistrendline check
        ' box and redraws so entities can be clicked.
        If GraficoAvanzato.EntitaPlot = False Then
            If SeiSicuro("ATTENZIONE: con la visualizzazione delle Entità Grafiche disattivata non è possibile eliminare le Entità !!!" & vbNewLine & _
                         "Vuoi attivare la visualizzazione ?") Then
                GraficoAvanzato.EntitaPlot = True
                vistrendline.Checked = GraficoAvanzato.EntitaPlot
                area.Refresh()
            Else
                Exit Sub
            End If
        End If
        ' Mode 15 marks the next click on area as picking an entity to erase, as the tooltip's
        ' hint about its first point says.
        dragtip = 15
        Dim menubox As ToolTip = NuovoToolTipArea()
        menubox.AutoPopDelay = 1000
        menubox.ToolTipTitle = "Elimina una Entità:"
        menubox.IsBalloon = True
        If PreferenzeGenerali.GraficoToolTip Then
            menubox.SetToolTip(area, "Cliccare sul primo punto dell'Entità da eliminare")
        End If
    End Sub

    Private Sub ModifyButton_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModifyButton.ButtonClick
        On Error Resume Next

        ' Tag values 1 to 4 map to modify, recolor, erase one and erase all. Any other value falls
        ' back to modifying an entity.
        Select Case ModifyButton.Tag
            Case 1
                ModifyEntity_Click(Nothing, Nothing)
            Case 2
                ModifyColor_Click(Nothing, Nothing)
            Case 3
                EraseEntity_Click(Nothing, Nothing)
            Case 4
                EraseAll_Click(Nothing, Nothing)
            Case Else
                ModifyEntity_Click(Nothing, Nothing)
        End Select
    End Sub
End Class
