' Links the chart window's display toggles and settings dialogs to the GraficoAvanzato options,
' and saves the chart's current look to a template file. Each toggle handler copies its control's
' state into one GraficoAvanzato flag and repaints area. SetOptVisualizzazione and visallopt_Click
' go the other way, pushing the flags back onto the controls. The dialog handlers open a modal
' form, then either reapply the layout through SettGraficoAvanzato (which runs SetScreenDefault
' while flagregen is False) or reload ParametriATT. SaveModello_Click writes combo2, combo3 and
' the options one per line to a .mgx file through a temporary copy, then refills combo4 from the
' Modelli folder. Every method turns on On Error Resume Next, so after that point a failing
' statement is skipped instead of stopping the method.
Imports System.IO
Imports System.Drawing.Drawing2D
Imports AxMSChart20Lib

Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form

#Region " Dichiarazione variabili"

#End Region


#Region " Eventi del form ToolBar"

    ''' <summary>
    ''' Every toggle handler in this region follows the same pattern: read the control's state,
    ''' store it in one GraficoAvanzato flag, then repaint. Each handler changes only its own flag.
    ''' </summary>
    Private Sub visgriglia_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles visgriglia.CheckStateChanged
        ' An error in the assignment is skipped, so the Refresh below still runs.
        On Error Resume Next

        ' CheckState 1 is Checked. Unchecked (0) and Indeterminate (2) both turn the flag off, so
        ' a three-state control can never leave the flag in between.
        If visgriglia.CheckState = 1 Then
            GraficoAvanzato.GrigliaXPlot = True
        Else
            GraficoAvanzato.GrigliaXPlot = False
        End If

        ' Refresh invalidates area and repaints it at once, so the new flag is used without
        ' waiting for another paint request.
        area.Refresh()
    End Sub

    Private Sub vistrendline_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles vistrendline.CheckStateChanged
        On Error Resume Next

        If vistrendline.CheckState = 1 Then
            GraficoAvanzato.EntitaPlot = True
        Else
            GraficoAvanzato.EntitaPlot = False
        End If

        area.Refresh()
    End Sub

    Private Sub visptl_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles visptl.CheckStateChanged
        On Error Resume Next

        If visptl.CheckState = 1 Then
            GraficoAvanzato.SimboliPTLPlot = True
        Else
            GraficoAvanzato.SimboliPTLPlot = False
        End If

        area.Refresh()
    End Sub

    ''' <summary>
    ''' visritracciamenti drives FibonacciLinePlot, a flag not named after it. Control and flag
    ''' names in this region do not always match, so pair them by the assignments, not by the names.
    ''' </summary>
    Private Sub visritracciamenti_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles visritracciamenti.CheckStateChanged
        On Error Resume Next

        If visritracciamenti.CheckState = 1 Then
            GraficoAvanzato.FibonacciLinePlot = True
        Else
            GraficoAvanzato.FibonacciLinePlot = False
        End If

        area.Refresh()
    End Sub

    Private Sub visfan_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles visfan.CheckStateChanged
        On Error Resume Next

        If visfan.CheckState = 1 Then
            GraficoAvanzato.FibonacciFanPlot = True
        Else
            GraficoAvanzato.FibonacciFanPlot = False
        End If

        area.Refresh()
    End Sub

    Private Sub visfanincrociati_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles visfanincrociati.CheckStateChanged
        On Error Resume Next

        If visfanincrociati.CheckState = 1 Then
            GraficoAvanzato.FibonacciFanIncrociatiPlot = True
        Else
            GraficoAvanzato.FibonacciFanIncrociatiPlot = False
        End If

        area.Refresh()
    End Sub

    Private Sub visoperazioni_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles visoperazioni.CheckStateChanged
        On Error Resume Next

        If visoperazioni.CheckState = 1 Then
            GraficoAvanzato.OperazioniPlot = True
        Else
            GraficoAvanzato.OperazioniPlot = False
        End If

        area.Refresh()
    End Sub

    Private Sub visbollinger_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles visbollinger.CheckStateChanged
        On Error Resume Next

        If visbollinger.CheckState = 1 Then
            GraficoAvanzato.BollingerPlot = True
        Else
            GraficoAvanzato.BollingerPlot = False
        End If

        area.Refresh()
    End Sub

    Private Sub vispsar_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles vispsar.CheckStateChanged
        On Error Resume Next

        If vispsar.CheckState = 1 Then
            GraficoAvanzato.PSARPlot = True
        Else
            GraficoAvanzato.PSARPlot = False
        End If

        area.Refresh()
    End Sub

    Private Sub visindibar_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles visindibar.CheckStateChanged
        On Error Resume Next

        If visindibar.CheckState = 1 Then
            GraficoAvanzato.IndicatoreBarre = True
        Else
            GraficoAvanzato.IndicatoreBarre = False
        End If

        area.Refresh()
    End Sub

    ''' <summary>
    ''' The three SL/TP toggles set independent flags. Checking this one leaves SLTPOff and
    ''' SLTPEstesi as they were, so any combination of the three can be on.
    ''' </summary>
    Private Sub vissltpon_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles vissltpon.CheckStateChanged
        On Error Resume Next

        If vissltpon.CheckState = 1 Then
            GraficoAvanzato.SLTPOn = True
        Else
            GraficoAvanzato.SLTPOn = False
        End If

        area.Refresh()
    End Sub

    Private Sub vissltpoff_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles vissltpoff.CheckStateChanged
        On Error Resume Next

        If vissltpoff.CheckState = 1 Then
            GraficoAvanzato.SLTPOff = True
        Else
            GraficoAvanzato.SLTPOff = False
        End If

        area.Refresh()
    End Sub

    Private Sub vissltpestesi_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles vissltpestesi.CheckStateChanged
        On Error Resume Next

        If vissltpestesi.CheckState = 1 Then
            GraficoAvanzato.SLTPEstesi = True
        Else
            GraficoAvanzato.SLTPEstesi = False
        End If

        area.Refresh()
    End Sub

    Private Sub vispivot_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles vispivot.CheckStateChanged
        On Error Resume Next

        If vispivot.CheckState = 1 Then
            GraficoAvanzato.PivotPlot = True
        Else
            GraficoAvanzato.PivotPlot = False
        End If

        area.Refresh()
    End Sub

    ''' <summary>
    ''' vistspr and vistssec set TSPrincipalePlot and TSSecondarioPlot separately, so each series
    ''' can be shown or hidden on its own.
    ''' </summary>
    Private Sub vistspr_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles vistspr.CheckStateChanged
        On Error Resume Next

        If vistspr.CheckState = 1 Then
            GraficoAvanzato.TSPrincipalePlot = True
        Else
            GraficoAvanzato.TSPrincipalePlot = False
        End If

        area.Refresh()
    End Sub

    Private Sub vistssec_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles vistssec.CheckStateChanged
        On Error Resume Next

        If vistssec.CheckState = 1 Then
            GraficoAvanzato.TSSecondarioPlot = True
        Else
            GraficoAvanzato.TSSecondarioPlot = False
        End If

        area.Refresh()
    End Sub

    Private Sub visequity_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles visequity.CheckStateChanged
        On Error Resume Next

        If visequity.CheckState = 1 Then
            GraficoAvanzato.EquityLinePlot = True
        Else
            GraficoAvanzato.EquityLinePlot = False
        End If

        area.Refresh()
    End Sub

    ''' <summary>
    ''' This is the last toggle. A new toggle needs a handler like this one, plus matching lines in
    ''' SetOptVisualizzazione and visallopt_Click, and in SaveModello_Click if its value should be
    ''' kept in templates.
    ''' </summary>
    Private Sub visequityls_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles visequityls.CheckStateChanged
        On Error Resume Next

        If visequityls.CheckState = 1 Then
            GraficoAvanzato.EquityLineLongShort = True
        Else
            GraficoAvanzato.EquityLineLongShort = False
        End If

        area.Refresh()
    End Sub

#End Region

#Region " Eventi del form MenuStrip"

    ''' <summary>
    ''' Pushes each of the 18 flags written by the toggle handlers back onto its control, the
    ''' reverse of those handlers. Assigning Checked raises CheckStateChanged when the value
    ''' actually changes. So each control that changes also rewrites its flag with the same value
    ''' and repaints area once more.
    ''' </summary>
    Private Sub SetOptVisualizzazione()
        On Error Resume Next

        visgriglia.Checked = GraficoAvanzato.GrigliaXPlot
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
    End Sub

    ''' <summary>
    ''' Runs for both the main part of the split button and the visallopt item. The current settings
    ''' are placed in MMain.OptGraficoAvanzato before the modal dialog opens, and are taken back
    ''' from there after it closes. The DialogResult is not checked, so the read-back happens
    ''' however the dialog was closed.
    ''' </summary>
    Private Sub visallopt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SplitVisualizza.ButtonClick, visallopt.Click
        Dim F1 As New f_editoptvis

        On Error Resume Next

        MMain.OptGraficoAvanzato = GraficoAvanzato

        ' ShowDialog blocks until f_editoptvis closes, so the lines below read whatever
        ' MMain.OptGraficoAvanzato holds at that moment.
        F1.ShowDialog()

        ' This is the same list as in SetOptVisualizzazione; keep the two in step when an option
        ' is added. As there, each Checked value that changes fires its toggle handler and one
        ' more repaint.
        GraficoAvanzato = MMain.OptGraficoAvanzato
        visgriglia.Checked = GraficoAvanzato.GrigliaXPlot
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
    End Sub

    ''' <summary>
    ''' Unlike visallopt_Click, nothing is handed to the dialog first. After it closes, the layout
    ''' is reapplied and area is repainted.
    ''' </summary>
    Private Sub ColorScheme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorScheme.Click
        Dim F1 As New f_editoptgra

        On Error Resume Next

        F1.ShowDialog()

        SettGraficoAvanzato()

        area.Refresh()
    End Sub

    Private Sub SwitchScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SwitchScreen.Click
        On Error Resume Next

        ' Toggles between the two screen layouts: 1 becomes 2, while 2 or any other value, such as
        ' 0, becomes 1. The value is held in MMain.PreferenzeGenerali, not in this form.
        If MMain.PreferenzeGenerali.GraficoScreenDefault = 1 Then
            MMain.PreferenzeGenerali.GraficoScreenDefault = 2
        Else
            MMain.PreferenzeGenerali.GraficoScreenDefault = 1
        End If

        ' The layout is reapplied before the repaint, so area is drawn with the new layout.
        SettGraficoAvanzato()

        area.Refresh()
    End Sub

    ''' <summary>
    ''' Reapplies the layout through SetScreenDefault, with flagregen held False the whole time.
    ''' Under On Error Resume Next, an error raised inside SetScreenDefault resumes at the next line
    ''' here, so flagregen is set back to True even then.
    ''' </summary>
    Private Sub SettGraficoAvanzato()
        On Error Resume Next
        flagregen = False
        SetScreenDefault()
        flagregen = True
    End Sub

    Private Sub LayoutFinestra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LayoutFinestra.Click
        Dim F1 As New f_editoptgra2

        On Error Resume Next

        SettGraficoAvanzato()

        F1.ShowDialog()

        SettGraficoAvanzato()

        area.Refresh()
    End Sub

    Private Sub PropIndicatore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PropIndicatore.Click
        Dim F1 As New f_editindi

        On Error Resume Next

        ' MMain.rntitolo is set to this form's title before the dialog opens. ParametriATT is
        ' reloaded for the same title after the dialog closes, so the repaint uses whatever
        ' parameters ReadParTitolo returns at that point.
        MMain.rntitolo = myrntitolo

        F1.ShowDialog()

        ParametriATT = MMain.ReadParTitolo(myrntitolo)

        area.Refresh()
    End Sub

    ''' <summary>
    ''' Salva l'Aspetto attuale del Grafico su un File di Modello
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub SaveModello_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveModello.Click
        Dim Salva As New SaveFileDialog
        Dim path_file_temp, stringa_wr, titolo As String
        Dim filetemp As String

        ' A template that cannot be written is reported below. Any other failure is skipped
        ' silently: the handler keeps going, and the template list can end up partly rebuilt.
        On Error Resume Next

        Salva.Title = "Salva l'Aspetto attuale del Grafico su File Modello ..."
        ' The dialog starts in the Modelli folder under path_db, the same folder scanned below to
        ' rebuild combo4. A template saved in another folder is still written, but it does not
        ' appear in that list.
        Salva.InitialDirectory = path_db & "Modelli"
        ' With AddExtension and DefaultExt, a name typed without an extension gets .mgx added; for
        ' example, Trend becomes Trend.mgx.
        Salva.AddExtension = True
        Salva.DefaultExt = "mgx"
        Salva.OverwritePrompt = True
        Salva.Filter = "File Modello del Grafico (*.mgx)|*.mgx"

        If Salva.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            path_file_temp = Salva.FileName


            ' The temporary name is the full chosen name plus .tmp, for example Trend.mgx.tmp, in
            ' the same folder as the target.
            If My.Computer.FileSystem.FileExists(path_file_temp & ".tmp") Then
                ' WriteAllText below appends to a temporary file, so any leftover copy must be
                ' deleted first. Without this, the new settings would be added after the old ones.
                ' The existing template is replaced only after the new one is fully written. The
                ' overwrite prompt has already asked the user to confirm.
                Kill(path_file_temp & ".tmp")
            End If

            stringa_wr = ""
            ' Nothing in the file labels a value, so each value is known only by its line
            ' position. Changing the order of these lines changes what every later line means.
            stringa_wr = combo2.Text & ControlChars.NewLine
            stringa_wr = stringa_wr & combo3.Text & ControlChars.NewLine
            ' The screen layout comes from MMain.PreferenzeGenerali, not from GraficoAvanzato. Str
            ' puts a leading space before non-negative numbers, for example Str(2) is " 2", and
            ' Trim removes it. Str also always writes a period as the decimal separator, whatever
            ' the regional settings.
            stringa_wr = stringa_wr & Trim(Str(MMain.PreferenzeGenerali.GraficoScreenDefault)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.AreaPercentualeYGrafico)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.AreaPercentualeYIndicatore)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.AreaPercentualeYVolume)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.AreaSbalzoNumeroGiorni)) & ControlChars.NewLine
            ' CInt of a Boolean gives -1 for True and 0 for False, so every flag line holds -1 or
            ' 0, never 1.
            stringa_wr = stringa_wr & CInt(GraficoAvanzato.AsseYSxPlot) & ControlChars.NewLine
            stringa_wr = stringa_wr & CInt(GraficoAvanzato.AsseYSxTestoPlot) & ControlChars.NewLine
            stringa_wr = stringa_wr & CInt(GraficoAvanzato.AsseYDxPlot) & ControlChars.NewLine
            stringa_wr = stringa_wr & CInt(GraficoAvanzato.AsseYDxTestoPlot) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.AssiColore)) & ControlChars.NewLine
            stringa_wr = stringa_wr & CInt(GraficoAvanzato.GrigliaXPlot) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.GrigliaXColore)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.GrigliaXStile)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.SfondoColore)) & ControlChars.NewLine
            stringa_wr = stringa_wr & CInt(GraficoAvanzato.SLTPOn) & ControlChars.NewLine
            stringa_wr = stringa_wr & CInt(GraficoAvanzato.SLTPOff) & ControlChars.NewLine
            stringa_wr = stringa_wr & CInt(GraficoAvanzato.SLTPEstesi) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.SLTPColoreSL)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.SLTPColoreTP)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.GraficoCandeleColoreBorderUp)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.GraficoCandeleColoreFillUp)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.GraficoCandeleColoreBorderDown)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.GraficoCandeleColoreFillDown)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.GraficoBarreColore)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.GraficoLineareColore)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.GraficoLineareSpessore)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.GraficoMediaMobile1Colore)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.GraficoMediaMobile1Stile)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.GraficoMediaMobile2Colore)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.GraficoMediaMobile2Stile)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.GraficoMediaMobile3Colore)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.GraficoMediaMobile3Stile)) & ControlChars.NewLine
            stringa_wr = stringa_wr & CInt(GraficoAvanzato.BollingerPlot) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.BollingerColore)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.BollingerStile)) & ControlChars.NewLine
            stringa_wr = stringa_wr & CInt(GraficoAvanzato.PSARPlot) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.PSARColore)) & ControlChars.NewLine
            stringa_wr = stringa_wr & CInt(GraficoAvanzato.IndicatoreBarre) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.IndicatoreColore)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.IndicatoreSpessore)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.IndicatoreMediaMobileColore)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.IndicatoreMediaMobileStile)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.VolumeColore)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.VolumeMediaMobileColore)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.VolumeMediaMobileSpessore)) & ControlChars.NewLine
            stringa_wr = stringa_wr & CInt(GraficoAvanzato.EquityLinePlot) & ControlChars.NewLine
            stringa_wr = stringa_wr & CInt(GraficoAvanzato.EquityLineLongShort) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.EquityLineColore)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.EquityLineStile)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.EquityLineSpessore)) & ControlChars.NewLine
            stringa_wr = stringa_wr & CInt(GraficoAvanzato.OperazioniPlot) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.OperazioniBuyColore)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.OperazioniSellColore)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.TSPrincipaleBuyColore)) & ControlChars.NewLine
            stringa_wr = stringa_wr & CInt(GraficoAvanzato.TSPrincipalePlot) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.TSPrincipaleSellColore)) & ControlChars.NewLine
            stringa_wr = stringa_wr & CInt(GraficoAvanzato.TSSecondarioPlot) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.TSSecondarioBuyColore)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.TSSecondarioSellColore)) & ControlChars.NewLine
            stringa_wr = stringa_wr & CInt(GraficoAvanzato.EntitaPlot) & ControlChars.NewLine
            stringa_wr = stringa_wr & CInt(GraficoAvanzato.SimboliPTLPlot) & ControlChars.NewLine
            stringa_wr = stringa_wr & CInt(GraficoAvanzato.FibonacciLinePlot) & ControlChars.NewLine
            stringa_wr = stringa_wr & CInt(GraficoAvanzato.FibonacciFanPlot) & ControlChars.NewLine
            stringa_wr = stringa_wr & CInt(GraficoAvanzato.FibonacciFanIncrociatiPlot) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.PTLUpColore)) & ControlChars.NewLine
            stringa_wr = stringa_wr & Trim(Str(GraficoAvanzato.PTLDownColore)) & ControlChars.NewLine
            ' Every line, including this one, ends with a newline. The file therefore holds 69
            ' values, from combo2.Text to PivotPlot, and ends with a line break.
            stringa_wr = stringa_wr & CInt(GraficoAvanzato.PivotPlot) & ControlChars.NewLine


            ' The final argument appends, but the temporary file was deleted above, so this call
            ' creates it fresh with just these lines. It then replaces the template.
            Err.Clear()
            ' Err was cleared just before this call, so Err.Number now reflects only this write,
            ' and the move below is attempted only if the write succeeded.
            My.Computer.FileSystem.WriteAllText(path_file_temp & ".tmp", stringa_wr, True)
            ' MoveFile with overwrite True replaces an existing template of the same name, but
            ' only after the temporary file has been written.
            If Err.Number = 0 Then My.Computer.FileSystem.MoveFile(path_file_temp & ".tmp", path_file_temp, True)
            ' Catches a failure of either the write or the move. Kill then removes any temporary
            ' file left behind; if there is none, its own error is skipped. Exiting here leaves
            ' combo4 as it was.
            If Err.Number <> 0 Then
                MsgBox("Impossibile salvare il File Modello: " & Err.Description, MsgBoxStyle.Exclamation, PGLABEL)
                Kill(path_file_temp & ".tmp")
                Exit Sub
            End If

            ' flagregen is held False while combo4 is emptied and refilled, and is set back to
            ' True after the last name has been added.
            flagregen = False
            combo4.Items.Clear()
            ' A single space is always the first item, so template names start at index 1.
            combo4.Items.Add(" ")

            ' recupera ora tutti i files contenuti nella directory
            For Each filetemp In My.Computer.FileSystem.GetFiles(path_db & "Modelli", FileIO.SearchOption.SearchTopLevelOnly, "*.mgx")
                ' Cuts off the folder and its separator. For folder C:\Modelli (10 characters) and
                ' file C:\Modelli\Trend.mgx, Mid starts at 12 and gives Trend.mgx. This relies on
                ' every path beginning with exactly that folder text.
                titolo = Mid(Trim(filetemp), Len(path_db & "Modelli") + 2)
                ' Removes the last four characters, the .mgx extension, so Trend.mgx is listed as
                ' Trend.
                titolo = Mid(titolo, 1, Len(Trim(titolo)) - 4)
                combo4.Items.Add(titolo)
            Next

            flagregen = True
        End If
    End Sub

#End Region

End Class
