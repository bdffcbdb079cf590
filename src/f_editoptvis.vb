''' <summary>
''' A dialog for switching chart elements on or off, backed by the shared OptGraficoAvanzato
''' settings. On load, each of the eighteen check boxes takes the value of its matching
''' OptGraficoAvanzato flag. The two bulk buttons change only the check boxes. Only the OK button
''' copies the boxes back into OptGraficoAvanzato; Cancel closes without writing, so any edits are
''' dropped and the next load shows the stored values again.
''' </summary>
Public Class f_editoptvis

    ''' <summary>
    ''' Reads the current options into the check boxes so the dialog opens showing the active
    ''' settings; nothing is written here.
    ''' </summary>
    Private Sub f_editoptvis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Assegna le opzioni correnti alle caselle di controllo
        visgriglia.Checked = OptGraficoAvanzato.GrigliaXPlot
        ' Some boxes map to options with different names, such as the trendline box to EntitaPlot
        ' and the retracement box to FibonacciLinePlot. ok_Click must write each box back to the
        ' same option it was read from here, or settings would swap on save.
        vistrendline.Checked = OptGraficoAvanzato.EntitaPlot
        visptl.Checked = OptGraficoAvanzato.SimboliPTLPlot
        visritracciamenti.Checked = OptGraficoAvanzato.FibonacciLinePlot
        visfan.Checked = OptGraficoAvanzato.FibonacciFanPlot
        visfanincrociati.Checked = OptGraficoAvanzato.FibonacciFanIncrociatiPlot
        visoperazioni.Checked = OptGraficoAvanzato.OperazioniPlot
        visbollinger.Checked = OptGraficoAvanzato.BollingerPlot
        vispsar.Checked = OptGraficoAvanzato.PSARPlot
        visindibar.Checked = OptGraficoAvanzato.IndicatoreBarre
        vissltpon.Checked = OptGraficoAvanzato.SLTPOn
        vissltpoff.Checked = OptGraficoAvanzato.SLTPOff
        vissltpestesi.Checked = OptGraficoAvanzato.SLTPEstesi
        vispivot.Checked = OptGraficoAvanzato.PivotPlot
        vistspr.Checked = OptGraficoAvanzato.TSPrincipalePlot
        vistssec.Checked = OptGraficoAvanzato.TSSecondarioPlot
        visequity.Checked = OptGraficoAvanzato.EquityLinePlot
        visequityls.Checked = OptGraficoAvanzato.EquityLineLongShort
    End Sub

    ''' <summary>
    ''' Closes without touching OptGraficoAvanzato, which discards every check box change, including
    ''' those made by accendi or spegni.
    ''' </summary>
    Private Sub annulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles annulla.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Commits the dialog: each option receives the state of the same box it was loaded into, then
    ''' the form closes.
    ''' </summary>
    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click
        'assegna i valori selezionati
        OptGraficoAvanzato.GrigliaXPlot = visgriglia.Checked
        OptGraficoAvanzato.EntitaPlot = vistrendline.Checked
        OptGraficoAvanzato.SimboliPTLPlot = visptl.Checked
        OptGraficoAvanzato.FibonacciLinePlot = visritracciamenti.Checked
        OptGraficoAvanzato.FibonacciFanPlot = visfan.Checked
        OptGraficoAvanzato.FibonacciFanIncrociatiPlot = visfanincrociati.Checked
        OptGraficoAvanzato.OperazioniPlot = visoperazioni.Checked
        OptGraficoAvanzato.BollingerPlot = visbollinger.Checked
        OptGraficoAvanzato.PSARPlot = vispsar.Checked
        OptGraficoAvanzato.IndicatoreBarre = visindibar.Checked
        OptGraficoAvanzato.SLTPOn = vissltpon.Checked
        OptGraficoAvanzato.SLTPOff = vissltpoff.Checked
        OptGraficoAvanzato.SLTPEstesi = vissltpestesi.Checked
        OptGraficoAvanzato.PivotPlot = vispivot.Checked
        OptGraficoAvanzato.TSPrincipalePlot = vistspr.Checked
        OptGraficoAvanzato.TSSecondarioPlot = vistssec.Checked
        OptGraficoAvanzato.EquityLinePlot = visequity.Checked
        OptGraficoAvanzato.EquityLineLongShort = visequityls.Checked
        ' Closing only after all eighteen assignments means the options are never left partly
        ' updated by this handler.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks every box. The options themselves stay unchanged until OK is pressed.
    ''' </summary>
    Private Sub accendi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles accendi.Click
        'seleziona tutti gli oggetti grafici che possono essere visualizzati
        visgriglia.Checked = True
        vistrendline.Checked = True
        visptl.Checked = True
        visritracciamenti.Checked = True
        visfan.Checked = True
        visfanincrociati.Checked = True
        visoperazioni.Checked = True
        visbollinger.Checked = True
        vispsar.Checked = True
        visindibar.Checked = True
        vissltpon.Checked = True
        vissltpoff.Checked = True
        vissltpestesi.Checked = True
        vispivot.Checked = True
        vistspr.Checked = True
        vistssec.Checked = True
        visequity.Checked = True
        visequityls.Checked = True

    End Sub

    ''' <summary>
    ''' Clears every box. Like accendi, this has no effect on the options unless OK follows.
    ''' </summary>
    Private Sub spegni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spegni.Click
        'deseleziona tutti gli oggetti grafici che possono essere visualizzati
        visgriglia.Checked = False
        vistrendline.Checked = False
        visptl.Checked = False
        visritracciamenti.Checked = False
        visfan.Checked = False
        visfanincrociati.Checked = False
        visoperazioni.Checked = False
        visbollinger.Checked = False
        vispsar.Checked = False
        visindibar.Checked = False
        vissltpon.Checked = False
        vissltpoff.Checked = False
        vissltpestesi.Checked = False
        vispivot.Checked = False
        vistspr.Checked = False
        vistssec.Checked = False
        visequity.Checked = False
        visequityls.Checked = False
    End Sub

End Class
