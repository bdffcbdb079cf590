' Manages the chart's saved templates and its date window: it loads a template file into the chart
' settings, stores the chosen template name on the current database record, and moves the visible
' date range. A template is read one setting per line, in a fixed order, into GraficoAvanzato. The
' result is copied back into the PreferenzeGenerali slot chosen by GraficoScreenDefault, the menu
' check marks are synced to it, and area is repainted. Every handler that edits dates or settings
' clears flagregen first and sets it again just before area.Refresh. All handlers run under On
' Error Resume Next, so a failing statement is skipped and the following ones still run.
Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the template named in combo4 from path_db\Modelli. If the file does not exist, nothing
    ''' changes and no repaint happens.
    ''' </summary>
    Private Sub combo4_SelectedIndexChanged(ByVal sender As _
    System.Object, ByVal e As System.EventArgs) Handles combo4.SelectedIndexChanged

        'Carica modello grafico

        On Error Resume Next
        ' Under the Resume Next above, a bad numeric line fails only in its conversion. ReadLine
        ' has already consumed the line, so the property keeps its old value and the following
        ' lines still line up with their settings.
        Dim pathname As String

        ' For example, if combo4.Text is "Trend", the file read is path_db & "Modelli\Trend.mgx".
        pathname = path_db & "Modelli\" & combo4.Text & ".mgx"

        If My.Computer.FileSystem.FileExists(pathname) Then

            flagregen = False 'Blocca aggiornamento griglia

            ' The working copy starts from the slot of the current screen type (1 or 2). For any
            ' other value, GraficoAvanzato keeps whatever it already held.
            If PreferenzeGenerali.GraficoScreenDefault = 1 Then
                GraficoAvanzato = PreferenzeGenerali.GraficoTitoli
            ElseIf PreferenzeGenerali.GraficoScreenDefault = 2 Then
                GraficoAvanzato = PreferenzeGenerali.GraficoFondi
            End If


            Dim objReader As IO.StreamReader
            objReader = My.Computer.FileSystem.OpenTextFileReader(pathname)

            ' PivotPlot is the only setting reset before reading. A file that ends before the last
            ' (pivot) line therefore leaves pivots off, while every other missing setting keeps
            ' its previous value.
            GraficoAvanzato.PivotPlot = False 'NUOVO

            ' Line order is the file format: every line is guarded by EndOfStream, so a short file
            ' simply stops early. Inserting, removing or reordering a line shifts every later
            ' setting onto the wrong property.
            If Not objReader.EndOfStream Then combo2.Text = objReader.ReadLine()     'Periodo Grafico
            If Not objReader.EndOfStream Then combo3.Text = objReader.ReadLine()     'TimeFrame Grafico
            ' This overwrites the screen type after the working copy was already chosen from the
            ' old value. The write-back below uses the new value, so a template saved for the
            ' other screen type stores these settings into that other slot.
            If Not objReader.EndOfStream Then PreferenzeGenerali.GraficoScreenDefault = objReader.ReadLine()  'Tipo Grafico
            If Not objReader.EndOfStream Then GraficoAvanzato.AreaPercentualeYGrafico = objReader.ReadLine()  'Percentuale Area Grafico
            If Not objReader.EndOfStream Then GraficoAvanzato.AreaPercentualeYIndicatore = objReader.ReadLine()  'Percentuale Area Indicator
            If Not objReader.EndOfStream Then GraficoAvanzato.AreaPercentualeYVolume = objReader.ReadLine()  'Percentuale Area Volume

            If Not objReader.EndOfStream Then GraficoAvanzato.AreaSbalzoNumeroGiorni = objReader.ReadLine()  'NUOVO
            ' Flags are stored as integers: the line "1" becomes CInt 1 and then CBool True, and
            ' "0" becomes False.
            If Not objReader.EndOfStream Then GraficoAvanzato.AsseYSxPlot = CBool(CInt(objReader.ReadLine))  'NUOVO
            If Not objReader.EndOfStream Then GraficoAvanzato.AsseYSxTestoPlot = CBool(CInt(objReader.ReadLine))  'NUOVO
            If Not objReader.EndOfStream Then GraficoAvanzato.AsseYDxPlot = CBool(CInt(objReader.ReadLine))  'NUOVO
            If Not objReader.EndOfStream Then GraficoAvanzato.AsseYDxTestoPlot = CBool(CInt(objReader.ReadLine))  'NUOVO
            ' Colour lines are numbers. SfondoColore is later passed to Color.FromArgb, where, for
            ' example, -16777216 (0xFF000000) gives opaque black.
            If Not objReader.EndOfStream Then GraficoAvanzato.AssiColore = objReader.ReadLine  'NUOVO

            If Not objReader.EndOfStream Then GraficoAvanzato.GrigliaXPlot = CBool(CInt(objReader.ReadLine))  'NUOVO
            If Not objReader.EndOfStream Then GraficoAvanzato.GrigliaXColore = objReader.ReadLine  'NUOVO
            If Not objReader.EndOfStream Then GraficoAvanzato.GrigliaXStile = objReader.ReadLine  'NUOVO
            If Not objReader.EndOfStream Then GraficoAvanzato.SfondoColore = objReader.ReadLine  'NUOVO

            If Not objReader.EndOfStream Then GraficoAvanzato.SLTPOn = CBool(CInt(objReader.ReadLine))  'NUOVO
            If Not objReader.EndOfStream Then GraficoAvanzato.SLTPOff = CBool(CInt(objReader.ReadLine))  'NUOVO
            If Not objReader.EndOfStream Then GraficoAvanzato.SLTPEstesi = CBool(CInt(objReader.ReadLine))  'NUOVO
            If Not objReader.EndOfStream Then GraficoAvanzato.SLTPColoreSL = objReader.ReadLine  'NUOVO
            If Not objReader.EndOfStream Then GraficoAvanzato.SLTPColoreTP = objReader.ReadLine  'NUOVO

            ' The four candle colours are border and fill for up candles, then border and fill for
            ' down candles, in that order.
            If Not objReader.EndOfStream Then GraficoAvanzato.GraficoCandeleColoreBorderUp = objReader.ReadLine()  'Colore Candele Border Up
            If Not objReader.EndOfStream Then GraficoAvanzato.GraficoCandeleColoreFillUp = objReader.ReadLine()  'Colore Candele Fill Up
            If Not objReader.EndOfStream Then GraficoAvanzato.GraficoCandeleColoreBorderDown = objReader.ReadLine()  'Colore Candele Border Down
            If Not objReader.EndOfStream Then GraficoAvanzato.GraficoCandeleColoreFillDown = objReader.ReadLine()  'Colore Candele Fill Down

            If Not objReader.EndOfStream Then GraficoAvanzato.GraficoBarreColore = objReader.ReadLine()  'Colore Barre Ohlc

            If Not objReader.EndOfStream Then GraficoAvanzato.GraficoLineareColore = objReader.ReadLine()  'Colore Lineare
            If Not objReader.EndOfStream Then GraficoAvanzato.GraficoLineareSpessore = objReader.ReadLine()  'Spessore Lineare

            ' The three moving averages come as colour/style pairs. Their colours are reused
            ' further down for the three pivot colours.
            If Not objReader.EndOfStream Then GraficoAvanzato.GraficoMediaMobile1Colore = objReader.ReadLine()  'Colore MediaMobile1
            If Not objReader.EndOfStream Then GraficoAvanzato.GraficoMediaMobile1Stile = objReader.ReadLine()   'Stile MediaMobile1
            If Not objReader.EndOfStream Then GraficoAvanzato.GraficoMediaMobile2Colore = objReader.ReadLine()  'Colore MediaMobile2
            If Not objReader.EndOfStream Then GraficoAvanzato.GraficoMediaMobile2Stile = objReader.ReadLine()   'Stile MediaMobile2
            If Not objReader.EndOfStream Then GraficoAvanzato.GraficoMediaMobile3Colore = objReader.ReadLine()  'Colore MediaMobile3
            If Not objReader.EndOfStream Then GraficoAvanzato.GraficoMediaMobile3Stile = objReader.ReadLine()   'Stile MediaMobile3

            If Not objReader.EndOfStream Then GraficoAvanzato.BollingerPlot = CBool(CInt(objReader.ReadLine()))   'Bollinger on/off
            If Not objReader.EndOfStream Then GraficoAvanzato.BollingerColore = objReader.ReadLine()   'Colore Bollinger
            If Not objReader.EndOfStream Then GraficoAvanzato.BollingerStile = objReader.ReadLine()   'Stile Dash Bollinger

            If Not objReader.EndOfStream Then GraficoAvanzato.PSARPlot = CBool(CInt(objReader.ReadLine()))   'PSAR on/off
            If Not objReader.EndOfStream Then GraficoAvanzato.PSARColore = objReader.ReadLine()   'Colore PSAR

            ' IndicatoreBarre decides whether the indicator panel is shown, using the same 1/0
            ' integer convention as the other flags.
            If Not objReader.EndOfStream Then GraficoAvanzato.IndicatoreBarre = CBool(CInt(objReader.ReadLine()))   'Barre Indicatore: "1" indica che deve visualizzare il pannello indicatore, "0" il contrario
            If Not objReader.EndOfStream Then GraficoAvanzato.IndicatoreColore = objReader.ReadLine()  'Colore Indicatore
            If Not objReader.EndOfStream Then GraficoAvanzato.IndicatoreSpessore = objReader.ReadLine()  'Spessore Indicatore
            If Not objReader.EndOfStream Then GraficoAvanzato.IndicatoreMediaMobileColore = objReader.ReadLine()  'Colore Indicatore MediaMobile
            If Not objReader.EndOfStream Then GraficoAvanzato.IndicatoreMediaMobileStile = objReader.ReadLine()   'Stile Indicatore MediaMobile

            If Not objReader.EndOfStream Then GraficoAvanzato.VolumeColore = objReader.ReadLine()   'Colore Volume
            If Not objReader.EndOfStream Then GraficoAvanzato.VolumeMediaMobileColore = objReader.ReadLine()  'Colore Volume MediaMobile
            If Not objReader.EndOfStream Then GraficoAvanzato.VolumeMediaMobileSpessore = objReader.ReadLine()  'Spessore Volume MediaMobile

            ' The equity-line block has two flags (plot, long/short) followed by colour, style and
            ' thickness.
            If Not objReader.EndOfStream Then GraficoAvanzato.EquityLinePlot = CBool(CInt(objReader.ReadLine()))  'Equity Line plot SI/NO
            If Not objReader.EndOfStream Then GraficoAvanzato.EquityLineLongShort = CBool(CInt(objReader.ReadLine()))  'Equity Line long short SI/NO
            If Not objReader.EndOfStream Then GraficoAvanzato.EquityLineColore = objReader.ReadLine()  'Equity Line colore
            If Not objReader.EndOfStream Then GraficoAvanzato.EquityLineStile = objReader.ReadLine()  'Equity Line stile
            If Not objReader.EndOfStream Then GraficoAvanzato.EquityLineSpessore = objReader.ReadLine()  'Equity Line spessore

            If Not objReader.EndOfStream Then GraficoAvanzato.OperazioniPlot = CBool(CInt(objReader.ReadLine()))  'Simboli Operazioni in corso su grafico
            If Not objReader.EndOfStream Then GraficoAvanzato.OperazioniBuyColore = objReader.ReadLine()  'Colore Buy Operazioni
            If Not objReader.EndOfStream Then GraficoAvanzato.OperazioniSellColore = objReader.ReadLine()  'Colore Sell Operazioni

            ' In the main trading-system block the buy colour comes before the plot flag. The
            ' secondary block puts its flag first, and the file must follow exactly this mixed
            ' order.
            If Not objReader.EndOfStream Then GraficoAvanzato.TSPrincipaleBuyColore = objReader.ReadLine()  'Colore Buy TS Principale
            If Not objReader.EndOfStream Then GraficoAvanzato.TSPrincipalePlot = CBool(CInt(objReader.ReadLine()))  'bool TS Principale
            If Not objReader.EndOfStream Then GraficoAvanzato.TSPrincipaleSellColore = objReader.ReadLine()  'Colore Sell TS Principale
            If Not objReader.EndOfStream Then GraficoAvanzato.TSSecondarioPlot = CBool(CInt(objReader.ReadLine()))  'bool TSSecondario
            If Not objReader.EndOfStream Then GraficoAvanzato.TSSecondarioBuyColore = objReader.ReadLine()  'Colore Buy TS Secondario
            If Not objReader.EndOfStream Then GraficoAvanzato.TSSecondarioSellColore = objReader.ReadLine()  'Colore Sell TS Secondario

            If Not objReader.EndOfStream Then GraficoAvanzato.EntitaPlot = CBool(CInt(objReader.ReadLine()))  'Entita'

            ' These four Fibonacci/PTL flags map one-to-one onto the visptl, visritracciamenti,
            ' visfan and visfanincrociati menu items below.
            If Not objReader.EndOfStream Then GraficoAvanzato.SimboliPTLPlot = CBool(CInt(objReader.ReadLine()))  'Simboli PTL
            If Not objReader.EndOfStream Then GraficoAvanzato.FibonacciLinePlot = CBool(CInt(objReader.ReadLine()))  'Fibonacci Line
            If Not objReader.EndOfStream Then GraficoAvanzato.FibonacciFanPlot = CBool(CInt(objReader.ReadLine()))  'Fibonacci Fan paralleli
            If Not objReader.EndOfStream Then GraficoAvanzato.FibonacciFanIncrociatiPlot = CBool(CInt(objReader.ReadLine()))  'Fibonacci Fan incrociati
            If Not objReader.EndOfStream Then GraficoAvanzato.PTLUpColore = objReader.ReadLine()  'PTL Up Colore
            If Not objReader.EndOfStream Then GraficoAvanzato.PTLDownColore = objReader.ReadLine()  'PTL Down Colore

            ' The pivot flag is the last line the format defines. Anything after it in the file is
            ' ignored.
            If Not objReader.EndOfStream Then GraficoAvanzato.PivotPlot = CBool(CInt(objReader.ReadLine()))  'Pivot
            ' Close runs even if an earlier read failed, because Resume Next continues with the
            ' next statement instead of leaving the method.
            objReader.Close()

            ' Pivot colours are never stored in the file. They always follow the moving-average
            ' colours, so changing MA1's colour also changes pivot level 1.
            GraficoAvanzato.PivotColore1 = GraficoAvanzato.GraficoMediaMobile1Colore  'Uso colori media mobile 1
            GraficoAvanzato.PivotColore2 = GraficoAvanzato.GraficoMediaMobile2Colore  'Uso colori media mobile 2
            GraficoAvanzato.PivotColore3 = GraficoAvanzato.GraficoMediaMobile3Colore  'Uso colori media mobile 3

            ' Stores the loaded settings under the screen type that was read from the file, not
            ' the one active when the handler started.
            If PreferenzeGenerali.GraficoScreenDefault = 1 Then
                PreferenzeGenerali.GraficoTitoli = GraficoAvanzato
            ElseIf PreferenzeGenerali.GraficoScreenDefault = 2 Then
                PreferenzeGenerali.GraficoFondi = GraficoAvanzato
            End If

            ' The background is applied directly to the drawing area, because it is not one of the
            ' menu-driven flags.
            area.BackColor = System.Drawing.Color.FromArgb(GraficoAvanzato.SfondoColore)

            'Menu Grafici Avanzati
            visgriglia.Checked = GraficoAvanzato.GrigliaXPlot
            ' The menu check marks mirror the loaded flags. flagregen is still False at this
            ' point, so these assignments happen with the grid update held off.
            vistrendline.Checked = GraficoAvanzato.EntitaPlot

            visptl.Checked = GraficoAvanzato.SimboliPTLPlot
            visritracciamenti.Checked = GraficoAvanzato.FibonacciLinePlot
            visfan.Checked = GraficoAvanzato.FibonacciFanPlot
            visfanincrociati.Checked = GraficoAvanzato.FibonacciFanIncrociatiPlot

            visoperazioni.Checked = GraficoAvanzato.OperazioniPlot
            visbollinger.Checked = GraficoAvanzato.BollingerPlot
            vispsar.Checked = GraficoAvanzato.PSARPlot
            visindibar.Checked = GraficoAvanzato.IndicatoreBarre
            vissltpon.Checked = GraficoAvanzato.SLTPOn
            vissltpoff.Checked = GraficoAvanzato.SLTPOff
            vissltpestesi.Checked = GraficoAvanzato.SLTPEstesi
            vispivot.Checked = GraficoAvanzato.PivotPlot

            vistspr.Checked = GraficoAvanzato.TSPrincipalePlot
            vistssec.Checked = GraficoAvanzato.TSSecondarioPlot

            visequity.Checked = GraficoAvanzato.EquityLinePlot
            visequityls.Checked = GraficoAvanzato.EquityLineLongShort

            ' The flag is restored before Refresh, so the repaint sees the fully loaded settings.
            flagregen = True 'Sblocca aggiornamento griglia

            area.Refresh()



        End If


    End Sub


    ''' <summary>
    ''' Saves the current template name into column Aux1 of the Titoli row whose RN is myrntitolo.
    ''' This lets the record be tied to a template.
    ''' </summary>
    Private Sub ApplyModello_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApplyModello.Click

        'Salva il modello di grafico su DB
        On Error Resume Next

        Dim pcmd As OleDb.OleDbCommand

        ' Mid$ keeps only the first 30 characters. A 35-character name is stored truncated to 30,
        ' and ModelloGrafico30 holds that same truncated form.
        ParametriATT.ModelloGrafico30 = CheckBlank(Mid$(combo4.Text, 1, 30))
        ' The text carries %s and %n markers. SetParSQL receives it along with the name and
        ' myrntitolo, and the command executes whatever cmdsql holds after that call.
        cmdsql = "UPDATE Titoli SET Aux1=%s WHERE RN=%n "
        SetParSQL(cmdsql, ParametriATT.ModelloGrafico30, myrntitolo)

        pcmd = New OleDb.OleDbCommand
        With pcmd
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = cmdsql
            ' ExecuteNonQuery needs DBConnessione2 to be open already. If it fails, Resume Next
            ' hides the error, yet ParametriATT.ModelloGrafico30 has already been updated.
            .ExecuteNonQuery()
        End With
        pcmd = Nothing


    End Sub

    ''' <summary>
    ''' Widens the date window to the whole available range. The range's source depends on whether
    ''' the data is in the Metastock layout.
    ''' </summary>
    Private Sub ZTutto_Click(ByVal sender As System.Object, ByVal e As _
System.EventArgs) Handles ZTutto.Click

        'Massimizza lo zoom
        On Error Resume Next

        flagregen = False 'Blocca aggiornamento griglia

        ' In Metastock mode the window runs from the date of element 1 of MSDati2 up to the
        ' current time.
        If ParametriATT.TipoMetastock = True Then
            t_data1.Value = CDate(MSDati2(1).Data)
            t_data2.Value = Now
        Else
            ' A Data1 or Data2 equal to a single space counts as unset and leaves that picker
            ' unchanged. Any other text goes through CDate, and a value CDate cannot parse is
            ' skipped by Resume Next.
            If ParametriATT.Data1 <> " " Then t_data1.Value = CDate(ParametriATT.Data1)
            If ParametriATT.Data2 <> " " Then t_data2.Value = CDate(ParametriATT.Data2)
        End If

        ' Both dates are set while the flag is off, so the grid is rebuilt once for the final
        ' range rather than after each picker change.
        flagregen = True 'Sblocca aggiornamento griglia

        area.Refresh()

    End Sub

    ''' <summary>
    ''' Moves the window back in time. The end date moves by about half the selected period (1 Mese
    ''' moves 2 weeks; odd month or year counts round down, e.g. 5 Mesi moves 2 months). The start
    ''' date is then set a full period before the new end.
    ''' </summary>
    Private Sub ZIndietro_Click(ByVal sender As System.Object, ByVal e As _
    System.EventArgs) Handles ZIndietro.Click

        'Zoom indietro
        On Error Resume Next

        flagregen = False 'Blocca aggiornamento griglia

        ' The window length comes from combo2's text, not from the current start date, so a
        ' manually widened window snaps back to the selected period. Text not listed here, such as
        ' a 7- or 9-year period, changes no dates but still repaints.
        If combo2.Text = "1 Mese" Then
            ' The end must be moved first, because the start is computed from the new end.
            ' Swapping the two lines would size the window from the old end.
            t_data2.Value = DateAdd("ww", -2, t_data2.Value)
            t_data1.Value = DateAdd("m", -1, t_data2.Value)
        ElseIf combo2.Text = "2 Mesi" Then
            ' Month arithmetic clamps the day: 31 March minus one month gives the last day of
            ' February.
            t_data2.Value = DateAdd("m", -1, t_data2.Value)
            t_data1.Value = DateAdd("m", -2, t_data2.Value)
        ElseIf combo2.Text = "3 Mesi" Then
            t_data2.Value = DateAdd("m", -1, t_data2.Value)
            t_data1.Value = DateAdd("m", -3, t_data2.Value)
        ElseIf combo2.Text = "4 Mesi" Then
            t_data2.Value = DateAdd("m", -2, t_data2.Value)
            t_data1.Value = DateAdd("m", -4, t_data2.Value)
        ElseIf combo2.Text = "5 Mesi" Then
            t_data2.Value = DateAdd("m", -2, t_data2.Value)
            t_data1.Value = DateAdd("m", -5, t_data2.Value)
        ElseIf combo2.Text = "6 Mesi" Then
            ' Example: with 6 Mesi and an end of 30 June, the end becomes 30 March and the start
            ' becomes 30 September of the previous year.
            t_data2.Value = DateAdd("m", -3, t_data2.Value)
            t_data1.Value = DateAdd("m", -6, t_data2.Value)
        ElseIf combo2.Text = "7 Mesi" Then
            t_data2.Value = DateAdd("m", -3, t_data2.Value)
            t_data1.Value = DateAdd("m", -7, t_data2.Value)
        ElseIf combo2.Text = "8 Mesi" Then
            t_data2.Value = DateAdd("m", -4, t_data2.Value)
            t_data1.Value = DateAdd("m", -8, t_data2.Value)
        ElseIf combo2.Text = "9 Mesi" Then
            t_data2.Value = DateAdd("m", -4, t_data2.Value)
            t_data1.Value = DateAdd("m", -9, t_data2.Value)
        ElseIf combo2.Text = "10 Mesi" Then
            t_data2.Value = DateAdd("m", -5, t_data2.Value)
            t_data1.Value = DateAdd("m", -10, t_data2.Value)
        ElseIf combo2.Text = "1 Anno" Then
            ' For 1 Anno the end moves by six months, and the start is one calendar year before
            ' the new end.
            t_data2.Value = DateAdd("m", -6, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -1, t_data2.Value)
        ElseIf combo2.Text = "2 Anni" Then
            t_data2.Value = DateAdd("yyyy", -1, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -2, t_data2.Value)
        ElseIf combo2.Text = "3 Anni" Then
            t_data2.Value = DateAdd("yyyy", -1, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -3, t_data2.Value)
        ElseIf combo2.Text = "4 Anni" Then
            t_data2.Value = DateAdd("yyyy", -2, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -4, t_data2.Value)
        ElseIf combo2.Text = "5 Anni" Then
            t_data2.Value = DateAdd("yyyy", -2, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -5, t_data2.Value)
        ElseIf combo2.Text = "6 Anni" Then
            t_data2.Value = DateAdd("yyyy", -3, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -6, t_data2.Value)
        ElseIf combo2.Text = "8 Anni" Then
            t_data2.Value = DateAdd("yyyy", -4, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -8, t_data2.Value)
        ElseIf combo2.Text = "10 Anni" Then
            t_data2.Value = DateAdd("yyyy", -5, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -10, t_data2.Value)
        ElseIf combo2.Text = "12 Anni" Then
            t_data2.Value = DateAdd("yyyy", -6, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -12, t_data2.Value)
        ElseIf combo2.Text = "15 Anni" Then
            t_data2.Value = DateAdd("yyyy", -7, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -15, t_data2.Value)
        ElseIf combo2.Text = "20 Anni" Then
            ' The longest periods follow the same half-period rule: 20 Anni moves the end back by
            ' 10 years, and 30 Anni moves it back by 15.
            t_data2.Value = DateAdd("yyyy", -10, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -20, t_data2.Value)
        ElseIf combo2.Text = "30 Anni" Then
            t_data2.Value = DateAdd("yyyy", -15, t_data2.Value)
            t_data1.Value = DateAdd("yyyy", -30, t_data2.Value)
        End If
        ' Both pickers are final here, so re-enabling the flag and refreshing redraws the chart
        ' once for the shifted window.
        flagregen = True 'Sblocca aggiornamento griglia

        area.Refresh()

    End Sub

End Class
