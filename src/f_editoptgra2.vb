''' <summary>
''' Layout of the advanced chart ("Layout ed Aree") for the set chosen by
''' PreferenzeGenerali.GraficoScreenDefault: 1 edits GraficoTitoli, 2 edits GraficoFondi. The
''' values are copied in on Load and written back only by OK.
''' </summary>
Public Class f_editoptgra2

    ' Impostazioni su cui lavora la finestra (1 = Titoli, 2 = Fondi) e loro copia
    Private tipografico As Integer
    Private opt As StructGraficoAvanzato

    Private Sub f_editoptgra2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        tipografico = PreferenzeGenerali.GraficoScreenDefault
        If tipografico = 2 Then
            opt = PreferenzeGenerali.GraficoFondi
            Me.Text = "Layout ed Aree - Fondi"
        Else
            opt = PreferenzeGenerali.GraficoTitoli
            Me.Text = "Layout ed Aree - Titoli"
        End If

        ' Assegna le opzioni correnti ai controlli
        n_grafico.Value = ValoreCampo(n_grafico, opt.AreaPercentualeYGrafico)
        n_indicatore.Value = ValoreCampo(n_indicatore, opt.AreaPercentualeYIndicatore)
        n_volume.Value = ValoreCampo(n_volume, opt.AreaPercentualeYVolume)
        n_sbalzo.Value = ValoreCampo(n_sbalzo, opt.AreaSbalzoNumeroGiorni)
        assesx.Checked = opt.AsseYSxPlot
        assesxtesto.Checked = opt.AsseYSxTestoPlot
        assedx.Checked = opt.AsseYDxPlot
        assedxtesto.Checked = opt.AsseYDxTestoPlot

        AggiornaTotale()

    End Sub

    Private Sub annulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles annulla.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The three areas share the height of the chart, so they must add up to 100.
    ''' </summary>
    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click

        If Math.Abs(TotaleAree() - 100) > 0.15 Then
            MsgBox("La somma delle Aree del Grafico, dell'Indicatore e del Volume deve essere pari al 100%.", MsgBoxStyle.Exclamation, PGLABEL)
            Exit Sub
        End If

        'assegna i valori selezionati
        opt.AreaPercentualeYGrafico = CSng(n_grafico.Value)
        opt.AreaPercentualeYIndicatore = CSng(n_indicatore.Value)
        opt.AreaPercentualeYVolume = CSng(n_volume.Value)
        opt.AreaSbalzoNumeroGiorni = CInt(n_sbalzo.Value)
        opt.AsseYSxPlot = assesx.Checked
        opt.AsseYSxTestoPlot = assesxtesto.Checked
        opt.AsseYDxPlot = assedx.Checked
        opt.AsseYDxTestoPlot = assedxtesto.Checked

        If tipografico = 2 Then
            PreferenzeGenerali.GraficoFondi = opt
        Else
            PreferenzeGenerali.GraficoTitoli = opt
        End If

        Me.Close()

    End Sub

    Private Sub aree_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles n_grafico.ValueChanged, n_indicatore.ValueChanged, n_volume.ValueChanged
        AggiornaTotale()
    End Sub

    Private Function TotaleAree() As Decimal
        Return n_grafico.Value + n_indicatore.Value + n_volume.Value
    End Function

    Private Sub AggiornaTotale()
        l_totale.Text = "Totale: " & Format(TotaleAree(), "0.0") & " %"
        If Math.Abs(TotaleAree() - 100) > 0.15 Then
            l_totale.ForeColor = Color.Red
        Else
            l_totale.ForeColor = Color.Blue
        End If
    End Sub

    ''' <summary>
    ''' A stored value outside the range of the box (e.g. 0 for preferences never set) is brought
    ''' inside it, since NumericUpDown refuses it.
    ''' </summary>
    Private Function ValoreCampo(ByVal n As NumericUpDown, ByVal v As Single) As Decimal
        Dim d As Decimal = Math.Round(CDec(v), n.DecimalPlaces)
        If d < n.Minimum Then d = n.Minimum
        If d > n.Maximum Then d = n.Maximum
        Return d
    End Function

End Class
