''' <summary>
''' Colours, line styles and thicknesses of the advanced chart ("Aspetto e Colori") for the set
''' chosen by PreferenzeGenerali.GraficoScreenDefault: 1 edits GraficoTitoli, 2 edits
''' GraficoFondi. Each element of the chart is a row of the list; the colour is shown as the
''' background of its second column. The values are copied in on Load and written back only by OK.
''' </summary>
Public Class f_editoptgra

    ' Impostazioni su cui lavora la finestra (1 = Titoli, 2 = Fondi) e loro copia
    Private tipografico As Integer
    ''' <summary>
    ''' Working set for the whole dialog: Load fills it from the chosen preference set, ok_Click
    ''' overwrites its fields from the list rows and then stores it back.
    ''' </summary>
    Private opt As StructGraficoAvanzato

    ' Nomi degli stili di linea, nell'ordine di System.Drawing.Drawing2D.DashStyle (0-4)
    Private ReadOnly nomistile() As String = {"Continua", "Tratteggiata", "Punteggiata", "Tratto e Punto", "Tratto e Due Punti"}

    ''' <summary>
    ''' Each row added here pairs with the assignments of the same key in ok_Click. -1 marks an
    ''' element without a line style or a thickness.
    ''' </summary>
    Private Sub f_editoptgra_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Read once and kept, so ok_Click writes to the same set Load read from. Any value other
        ' than 2 edits GraficoTitoli.
        tipografico = PreferenzeGenerali.GraficoScreenDefault
        If tipografico = 2 Then
            opt = PreferenzeGenerali.GraficoFondi
            Me.Text = "Aspetto e Colori - Fondi"
        Else
            opt = PreferenzeGenerali.GraficoTitoli
            Me.Text = "Aspetto e Colori - Titoli"
        End If

        ' Filled before any row is added. The index of an item in c_stile is the style number kept
        ' in a row's Tag, so the order of nomistile is the order of the stored values.
        c_stile.Items.Clear()
        c_stile.Items.AddRange(nomistile)

        ' Assegna le opzioni correnti alla lista degli elementi del grafico
        lista.Items.Clear()
        ' Each key must be unique and must match the key that ok_Click passes to Colore, Stile or
        ' Spessore. Those helpers find the row by Name, and a key with no row here gives no item,
        ' so ok_Click fails.
        AggiungiVoce("Sfondo", "Sfondo del Grafico", opt.SfondoColore, -1, -1)
        AggiungiVoce("Assi", "Assi", opt.AssiColore, -1, -1)
        AggiungiVoce("Griglia", "Griglia", opt.GrigliaXColore, opt.GrigliaXStile, -1)
        AggiungiVoce("CandeleBorderUp", "Candele in Rialzo: Bordo", opt.GraficoCandeleColoreBorderUp, -1, -1)
        AggiungiVoce("CandeleFillUp", "Candele in Rialzo: Riempimento", opt.GraficoCandeleColoreFillUp, -1, -1)
        AggiungiVoce("CandeleBorderDown", "Candele in Ribasso: Bordo", opt.GraficoCandeleColoreBorderDown, -1, -1)
        AggiungiVoce("CandeleFillDown", "Candele in Ribasso: Riempimento", opt.GraficoCandeleColoreFillDown, -1, -1)
        AggiungiVoce("Barre", "Grafico a Barre", opt.GraficoBarreColore, -1, -1)
        ' Has a thickness but no style, so c_stile stays disabled on this row while n_spessore is
        ' enabled.
        AggiungiVoce("Lineare", "Grafico Lineare", opt.GraficoLineareColore, -1, opt.GraficoLineareSpessore)
        AggiungiVoce("MediaMobile1", "Media Mobile 1", opt.GraficoMediaMobile1Colore, opt.GraficoMediaMobile1Stile, -1)
        AggiungiVoce("MediaMobile2", "Media Mobile 2", opt.GraficoMediaMobile2Colore, opt.GraficoMediaMobile2Stile, -1)
        AggiungiVoce("MediaMobile3", "Media Mobile 3", opt.GraficoMediaMobile3Colore, opt.GraficoMediaMobile3Stile, -1)
        AggiungiVoce("Bollinger", "Bollinger Bands", opt.BollingerColore, opt.BollingerStile, -1)
        AggiungiVoce("PSAR", "Parabolic SAR", opt.PSARColore, -1, -1)
        AggiungiVoce("Indicatore", "Indicatore", opt.IndicatoreColore, -1, opt.IndicatoreSpessore)
        AggiungiVoce("IndicatoreMM", "Media Mobile dell'Indicatore", opt.IndicatoreMediaMobileColore, opt.IndicatoreMediaMobileStile, -1)
        AggiungiVoce("Volume", "Volumi", opt.VolumeColore, -1, -1)
        AggiungiVoce("VolumeMM", "Media Mobile dei Volumi", opt.VolumeMediaMobileColore, -1, opt.VolumeMediaMobileSpessore)
        ' The only row with both a style and a thickness.
        AggiungiVoce("EquityLine", "Equity Line", opt.EquityLineColore, opt.EquityLineStile, opt.EquityLineSpessore)
        AggiungiVoce("OperazioniBuy", "Operazioni di Acquisto", opt.OperazioniBuyColore, -1, -1)
        AggiungiVoce("OperazioniSell", "Operazioni di Vendita", opt.OperazioniSellColore, -1, -1)
        AggiungiVoce("TSPrincipaleBuy", "Trading System Principale: Acquisto", opt.TSPrincipaleBuyColore, -1, -1)
        AggiungiVoce("TSPrincipaleSell", "Trading System Principale: Vendita", opt.TSPrincipaleSellColore, -1, -1)
        AggiungiVoce("TSSecondarioBuy", "Trading System Secondario: Acquisto", opt.TSSecondarioBuyColore, -1, -1)
        AggiungiVoce("TSSecondarioSell", "Trading System Secondario: Vendita", opt.TSSecondarioSellColore, -1, -1)
        AggiungiVoce("PTLUp", "Perforazione Trendline al Rialzo (PTL)", opt.PTLUpColore, -1, -1)
        AggiungiVoce("PTLDown", "Perforazione Trendline al Ribasso (PTL)", opt.PTLDownColore, -1, -1)
        AggiungiVoce("SL", "Stop Loss", opt.SLTPColoreSL, -1, -1)
        AggiungiVoce("TP", "Take Profit", opt.SLTPColoreTP, -1, -1)
        AggiungiVoce("Pivot1", "Pivot Point 1", opt.PivotColore1, -1, -1)
        AggiungiVoce("Pivot2", "Pivot Point 2", opt.PivotColore2, -1, -1)
        AggiungiVoce("Pivot3", "Pivot Point 3", opt.PivotColore3, -1, -1)

        ' Selecting the first row raises lista_SelectedIndexChanged, which enables the boxes and
        ' loads them from that row.
        lista.Items(0).Selected = True

    End Sub

    ''' <summary>
    ''' Leaves the preferences untouched; whatever was edited in the list is dropped with the form.
    ''' </summary>
    Private Sub annulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles annulla.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The choices are written back to the preferences only here.
    ''' </summary>
    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click

        'assegna i valori selezionati
        opt.SfondoColore = Colore("Sfondo")
        opt.AssiColore = Colore("Assi")
        ' Stile returns the Tag, which AggiungiVoce has already clamped. So a stored style outside
        ' 0-4 is saved back as 0 even if the user never touches this row.
        opt.GrigliaXColore = Colore("Griglia") : opt.GrigliaXStile = Stile("Griglia")
        opt.GraficoCandeleColoreBorderUp = Colore("CandeleBorderUp")
        opt.GraficoCandeleColoreFillUp = Colore("CandeleFillUp")
        opt.GraficoCandeleColoreBorderDown = Colore("CandeleBorderDown")
        opt.GraficoCandeleColoreFillDown = Colore("CandeleFillDown")
        opt.GraficoBarreColore = Colore("Barre")
        ' Spessore returns a value that AggiungiVoce has already clamped to the n_spessore range,
        ' so an out-of-range stored thickness is saved back clamped.
        opt.GraficoLineareColore = Colore("Lineare") : opt.GraficoLineareSpessore = Spessore("Lineare")
        opt.GraficoMediaMobile1Colore = Colore("MediaMobile1") : opt.GraficoMediaMobile1Stile = Stile("MediaMobile1")
        opt.GraficoMediaMobile2Colore = Colore("MediaMobile2") : opt.GraficoMediaMobile2Stile = Stile("MediaMobile2")
        opt.GraficoMediaMobile3Colore = Colore("MediaMobile3") : opt.GraficoMediaMobile3Stile = Stile("MediaMobile3")
        opt.BollingerColore = Colore("Bollinger") : opt.BollingerStile = Stile("Bollinger")
        opt.PSARColore = Colore("PSAR")
        opt.IndicatoreColore = Colore("Indicatore") : opt.IndicatoreSpessore = Spessore("Indicatore")
        opt.IndicatoreMediaMobileColore = Colore("IndicatoreMM") : opt.IndicatoreMediaMobileStile = Stile("IndicatoreMM")
        opt.VolumeColore = Colore("Volume")
        opt.VolumeMediaMobileColore = Colore("VolumeMM") : opt.VolumeMediaMobileSpessore = Spessore("VolumeMM")
        opt.EquityLineColore = Colore("EquityLine") : opt.EquityLineStile = Stile("EquityLine") : opt.EquityLineSpessore = Spessore("EquityLine")
        opt.OperazioniBuyColore = Colore("OperazioniBuy")
        opt.OperazioniSellColore = Colore("OperazioniSell")
        opt.TSPrincipaleBuyColore = Colore("TSPrincipaleBuy")
        opt.TSPrincipaleSellColore = Colore("TSPrincipaleSell")
        opt.TSSecondarioBuyColore = Colore("TSSecondarioBuy")
        opt.TSSecondarioSellColore = Colore("TSSecondarioSell")
        opt.PTLUpColore = Colore("PTLUp")
        opt.PTLDownColore = Colore("PTLDown")
        opt.SLTPColoreSL = Colore("SL")
        opt.SLTPColoreTP = Colore("TP")
        opt.PivotColore1 = Colore("Pivot1")
        opt.PivotColore2 = Colore("Pivot2")
        opt.PivotColore3 = Colore("Pivot3")

        ' Uses the value stored in Load, not a fresh read of GraficoScreenDefault.
        If tipografico = 2 Then
            PreferenzeGenerali.GraficoFondi = opt
        Else
            PreferenzeGenerali.GraficoTitoli = opt
        End If

        Me.Close()

    End Sub

    ''' <summary>
    ''' Shows the style and thickness of the selected row in the boxes below the list, which are
    ''' enabled only for the elements that have them.
    ''' </summary>
    Private Sub lista_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lista.SelectedIndexChanged

        ' The ListView raises this event when the old row is deselected as well as when the new
        ' one is selected, so it also runs with nothing selected.
        If lista.SelectedItems.Count = 0 Then
            cambiacolore.Enabled = False : c_stile.Enabled = False : n_spessore.Enabled = False
            Exit Sub
        End If

        Dim voce As ListViewItem = lista.SelectedItems(0)

        cambiacolore.Enabled = True
        ' Tag is an Object holding the Integer set in AggiungiVoce; -1 marks an element without a
        ' style.
        c_stile.Enabled = (voce.SubItems(2).Tag <> -1)
        n_spessore.Enabled = (voce.SubItems(3).Tag <> -1)
        ' Enabled is set first on purpose. Setting SelectedIndex raises
        ' c_stile_SelectedIndexChanged, and that handler skips disabled boxes and an index of -1,
        ' so clearing the box never writes into a row.
        If c_stile.Enabled Then c_stile.SelectedIndex = voce.SubItems(2).Tag Else c_stile.SelectedIndex = -1
        ' Setting Value raises n_spessore_ValueChanged. Because the box is already disabled,
        ' Minimum is not written over the -1 of a row without thickness.
        If n_spessore.Enabled Then n_spessore.Value = voce.SubItems(3).Tag Else n_spessore.Value = n_spessore.Minimum

    End Sub

    ''' <summary>
    ''' A double-click on a row opens the same colour dialog as the button.
    ''' </summary>
    Private Sub lista_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lista.DoubleClick
        cambiacolore_Click(sender, e)
    End Sub

    ''' <summary>
    ''' One ColorDialog per element, opened on the colour the element has now.
    ''' </summary>
    Private Sub cambiacolore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cambiacolore.Click

        If lista.SelectedItems.Count = 0 Then Exit Sub

        Dim voce As ListViewItem = lista.SelectedItems(0)
        Dim Cldialog As New ColorDialog

        Cldialog.AllowFullOpen = True
        ' The Tag holds the full ARGB integer, alpha included, so the dialog opens on the exact
        ' stored colour.
        Cldialog.Color = Color.FromArgb(voce.SubItems(1).Tag)
        If Cldialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Only the Tag is read back by Colore. BackColor just shows the colour, and it is
            ' visible only because AggiungiVoce turns off UseItemStyleForSubItems.
            voce.SubItems(1).Tag = Cldialog.Color.ToArgb
            voce.SubItems(1).BackColor = Cldialog.Color
        End If

    End Sub

    Private Sub c_stile_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_stile.SelectedIndexChanged

        ' The guard stops updates when nothing is selected, when the row has no style, or when the
        ' box has just been cleared to -1 by a selection change.
        If lista.SelectedItems.Count = 0 Or Not c_stile.Enabled Or c_stile.SelectedIndex < 0 Then Exit Sub

        ' The Tag is what ok_Click saves; the Text keeps the list column in step with the choice.
        lista.SelectedItems(0).SubItems(2).Tag = c_stile.SelectedIndex
        lista.SelectedItems(0).SubItems(2).Text = nomistile(c_stile.SelectedIndex)

    End Sub

    Private Sub n_spessore_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles n_spessore.ValueChanged

        ' When the box is disabled, the row has no thickness and its Tag must stay -1.
        If lista.SelectedItems.Count = 0 Or Not n_spessore.Enabled Then Exit Sub

        ' Stored as an Integer, the same type Spessore returns to ok_Click.
        lista.SelectedItems(0).SubItems(3).Tag = CInt(n_spessore.Value)
        lista.SelectedItems(0).SubItems(3).Text = CStr(n_spessore.Value)

    End Sub

    ''' <summary>
    ''' Adds the row of one element. The values are kept in the Tags of the subitems (colour as
    ''' ARGB, style 0-4, thickness); a style or thickness outside the boxes' range is brought
    ''' inside it.
    ''' </summary>
    Private Sub AggiungiVoce(ByVal chiave As String, ByVal descrizione As String, ByVal argb As Integer, ByVal stile As Integer, ByVal spessore As Integer)

        Dim voce As New ListViewItem(descrizione)
        ' The Name is the key that Colore, Stile and Spessore look up.
        voce.Name = chiave
        ' Without this, the item's own style would paint every subitem, and the colour cell would
        ' not show its BackColor.
        voce.UseItemStyleForSubItems = False

        voce.SubItems.Add("")
        voce.SubItems(1).Tag = argb
        voce.SubItems(1).BackColor = Color.FromArgb(argb)

        voce.SubItems.Add("")
        If stile <> -1 Then
            ' UBound(nomistile) is 4. A stored 7, or a negative value other than -1, becomes 0 and
            ' shows as "Continua".
            If stile < 0 Or stile > UBound(nomistile) Then stile = 0
            voce.SubItems(2).Text = nomistile(stile)
        End If
        ' -1 stays in the Tag with empty text, which is how lista_SelectedIndexChanged knows to
        ' disable c_stile.
        voce.SubItems(2).Tag = stile

        voce.SubItems.Add("")
        If spessore <> -1 Then
            ' Clamped here because assigning a NumericUpDown a Value outside Minimum to Maximum
            ' throws. lista_SelectedIndexChanged later copies this Tag straight into
            ' n_spessore.Value.
            If spessore < n_spessore.Minimum Then spessore = n_spessore.Minimum
            If spessore > n_spessore.Maximum Then spessore = n_spessore.Maximum
            voce.SubItems(3).Text = CStr(spessore)
        End If
        voce.SubItems(3).Tag = spessore

        lista.Items.Add(voce)

    End Sub

    Private Function Colore(ByVal chiave As String) As Integer
        ' Tag is an Object and is converted to Integer on return; the value is the ARGB colour set
        ' in AggiungiVoce or cambiacolore_Click.
        Return lista.Items(chiave).SubItems(1).Tag
    End Function

    Private Function Stile(ByVal chiave As String) As Integer
        ' Returns -1 for rows without a style. ok_Click only calls this for keys added with a
        ' style.
        Return lista.Items(chiave).SubItems(2).Tag
    End Function

    Private Function Spessore(ByVal chiave As String) As Integer
        ' Returns -1 for rows without a thickness. ok_Click only calls this for keys added with a
        ' thickness.
        Return lista.Items(chiave).SubItems(3).Tag
    End Function

End Class
