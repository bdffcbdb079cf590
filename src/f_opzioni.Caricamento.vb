' Fills the options dialog from the program's stored preferences. LoadParametri reads each field
' of MMain.PreferenzeGenerali and copies it into the matching checkbox, radio button, text box,
' combo box or color swatch, one section at a time. Stored flags become CheckState values either
' directly or through Math.Abs, and dependent fields are enabled or disabled to match the checkbox
' just loaded. The chart-screen combo lists are filled before their stored selection is applied,
' so that order matters. The last section reads one row of the TradingSystems table over
' MMain.DBConnessione to show user, company and licence text, and shows caricalic only for two
' sample user names.
Imports System.Data.OleDb
Imports MSChart20Lib
Imports JRO
Imports Ionic.Zip


Partial Public Class f_opzioni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing; its whole effect is on control state. Combo lists
    ''' are appended to and never cleared, so it expects to run once per form instance: a second
    ''' call would list every thickness, period, chart type and indicator twice.
    ''' </summary>
    Private Sub LoadParametri()
        ' The stored number is assigned to CheckState as is, so 0 gives Unchecked, 1 Checked and 2
        ' Indeterminate. The CheckBox rejects any other value with an exception, so these fields
        ' must already hold 0, 1 or 2.
        c_ultimodb.CheckState = MMain.PreferenzeGenerali.GeneraleAperturaUltimoDB
        t_ultimodb.Text = MMain.PreferenzeGenerali.GeneraleNomeUltimoDB
        c_ultimoport.CheckState = MMain.PreferenzeGenerali.GeneraleAperturaUltimoPortafoglio
        t_ultimoport.Text = MMain.PreferenzeGenerali.GeneraleNomeUltimoPortafoglio
        ' Math.Abs turns a Boolean-style -1 stored for true into 1, Checked, while 0 stays
        ' Unchecked; this covers flags saved as -1 or 1.
        ch_ambiente.CheckState = Math.Abs(MMain.PreferenzeGenerali.GeneraleCaricaUltimoAmbiente)
        ch_openPDF.CheckState = Math.Abs(MMain.PreferenzeGenerali.GeneraleCaricaManualePDF)

        '...Storici yahoo - lista scarico
        c_listastorici.Text = MMain.PreferenzeGenerali.YahooStoriciListaTitoli
        ' Any nonzero value selects the radio button. If both period flags were nonzero and the
        ' two buttons shared a container with automatic checking, the second assignment would
        ' leave only r_storiciperiodo selected.
        r_storici5y.Checked = (MMain.PreferenzeGenerali.YahooStoriciScaricaUltimi5Anni <> 0)
        r_storiciperiodo.Checked = (MMain.PreferenzeGenerali.YahooStoriciScaricaPeriodo <> 0)

        ' The stored dates are handed to the pickers as text, so they must be in a form
        ' DateTimePicker can parse.
        DTPicker1.Text = MMain.PreferenzeGenerali.YahooStoriciScaricaPeriodoDal
        DTPicker2.Text = MMain.PreferenzeGenerali.YahooStoriciScaricaPeriodoAl

        '...Storici yahoo - end of day
        c_listaodierni.Text = MMain.PreferenzeGenerali.YahooEODListaTitoli
        ch_importa.CheckState = MMain.PreferenzeGenerali.YahooAzioniImporta
        ch_creatit.CheckState = MMain.PreferenzeGenerali.YahooAzioniCreaTitoli
        ch_importdescr.CheckState = MMain.PreferenzeGenerali.YahooAzioniImportDescrizione
        ch_eliminatxt.CheckState = MMain.PreferenzeGenerali.YahooAzioniElimina

        ch_ciclico.CheckState = Math.Abs(MMain.PreferenzeGenerali.YahooTemporizzaCicla)
        ' Enabled state follows the value just loaded, so the minutes field and its label are
        ' editable only in cyclic mode. The minutes value is loaded below either way, so it is
        ' kept even while the box is unchecked.
        If ch_ciclico.Checked Then
            t_minuti.Enabled = True
            l_minuti.Enabled = True
        Else
            t_minuti.Enabled = False
            l_minuti.Enabled = False
        End If
        t_minuti.Text = MMain.PreferenzeGenerali.YahooTemporizzaCiclaMinuti

        ch_lintervallo.CheckState = MMain.PreferenzeGenerali.YahooTemporizzaLimitaIntervallo
        ' Same pattern for the time window: both time fields and the label between them are
        ' enabled only when the limit is on. Both times are still loaded when it is off.
        If ch_lintervallo.Checked Then
            t_dahhmm.Enabled = True
            l_alle.Enabled = True
            t_ahhmm.Enabled = True
        Else
            t_dahhmm.Enabled = False
            l_alle.Enabled = False
            t_ahhmm.Enabled = False
        End If
        t_dahhmm.Text = MMain.PreferenzeGenerali.YahooTemporizzaLimitaIntervalloDalle
        t_ahhmm.Text = MMain.PreferenzeGenerali.YahooTemporizzaLimitaIntervalloAlle

        ch_lferiali.CheckState = MMain.PreferenzeGenerali.YahooTemporizzaLimitaFeriali

        ch_dwnlavvio.CheckState = MMain.PreferenzeGenerali.YahooTemporizzaLanciaAdAvvio

        ch_lanciogg.CheckState = MMain.PreferenzeGenerali.YahooTemporizzaLancioGiornaliero
        ' The daily launch time is editable only when daily launch is on, but it is loaded
        ' regardless.
        If ch_lanciogg.Checked Then
            t_lanciohhmm.Enabled = True
        Else
            t_lanciohhmm.Enabled = False
        End If
        t_lanciohhmm.Text = MMain.PreferenzeGenerali.YahooTemporizzaLancioGiornalieroAlle

        '...Storici metastock
        ch_visualizzaopt.CheckState = MMain.PreferenzeGenerali.MetastockVisualizzaOpzioni
        t_pathms.Text = MMain.PreferenzeGenerali.MetastockCartellaPrincipale
        ' Each of the three import modes is selected when its stored flag is nonzero; they are
        ' read independently, with no check that exactly one is set.
        r_importall.Checked = (MMain.PreferenzeGenerali.MetastockImportaTuttiDati <> 0)
        r_importrecenti.Checked = (MMain.PreferenzeGenerali.MetastockImportaDatiRecenti <> 0)
        r_importadef.Checked = (MMain.PreferenzeGenerali.MetastockImportaDefinizioni <> 0)
        ' Str puts a leading space before a non-negative number and Trim removes it: a stored 7
        ' becomes " 7" from Str, and the combo shows "7".
        c_numfieldms.Text = Trim(Str(MMain.PreferenzeGenerali.MetastockImportaTuttiDatiNumeroCampi))
        c_numerogg.Text = Trim(Str(MMain.PreferenzeGenerali.MetastockImportaDatiRecentiGiornate))
        ch_split.CheckState = MMain.PreferenzeGenerali.MetastockImportaDatiRecentiVerificaSplit
        ch_creatitoli.CheckState = MMain.PreferenzeGenerali.MetastockCreaTitoli
        ' Not binds more loosely than =, so this reads Not (value = 0), the same test as the value
        ' <> 0 used for the radio buttons above.
        ch_aggdescr.Checked = (Not MMain.PreferenzeGenerali.MetastockImportDescrizione = 0)

        '...Aggiornamento excel
        ch_visoptexcel.CheckState = MMain.PreferenzeGenerali.ExcelVisualizzaOpzioni
        t_fileexcel.Text = MMain.PreferenzeGenerali.ExcelFilePerAggiornamento
        t_nomefoglio.Text = MMain.PreferenzeGenerali.ExcelNomeFoglioPerAggiornamento
        ' Each stored column setting is passed through MMain.Pos2ExcelCol before display. The
        ' eight calls differ only in which preference field they read.
        c_colticker.Text = MMain.Pos2ExcelCol(MMain.PreferenzeGenerali.ExcelDefColonnaTicker)
        c_coldata.Text = MMain.Pos2ExcelCol(MMain.PreferenzeGenerali.ExcelDefColonnaData)
        c_colclose.Text = MMain.Pos2ExcelCol(MMain.PreferenzeGenerali.ExcelDefColonnaClose)
        c_coldiff.Text = MMain.Pos2ExcelCol(MMain.PreferenzeGenerali.ExcelDefColonnaDiff)
        c_colopen.Text = MMain.Pos2ExcelCol(MMain.PreferenzeGenerali.ExcelDefColonnaOpen)
        c_colmin.Text = MMain.Pos2ExcelCol(MMain.PreferenzeGenerali.ExcelDefColonnaMin)
        c_colmax.Text = MMain.Pos2ExcelCol(MMain.PreferenzeGenerali.ExcelDefColonnaMax)
        c_colvol.Text = MMain.Pos2ExcelCol(MMain.PreferenzeGenerali.ExcelDefColonnaVolume)
        ch_ripetiexcel.CheckState = Math.Abs(MMain.PreferenzeGenerali.ExcelRipetiCiclicamente)
        t_secondiexcel.Text = MMain.PreferenzeGenerali.ExcelRipetiCiclicamenteSecondi

        '...Grafico
        ch_GraficoMDIChild.CheckState = Math.Abs(MMain.PreferenzeGenerali.GraficoMDIChild)
        ch_GraficoOnTop.CheckState = Math.Abs(MMain.PreferenzeGenerali.GraficoOnTop)
        ' Val parses the leading number of the stored value and gives 0 when there is none, so a
        ' non-numeric setting shows as Unchecked. Abs then maps -1 to Checked, as in the other
        ' boxes.
        ch_GraficoScrollWZoom.CheckState = Math.Abs(Val(MMain.PreferenzeGenerali.GraficoScrollWZoom))
        ch_GraficoToolTip.CheckState = Math.Abs(Val(MMain.PreferenzeGenerali.GraficoToolTip))
        ch_GraficoRefreshCiclico.CheckState = Math.Abs(MMain.PreferenzeGenerali.GraficoRefreshCiclico)
        t_GraficoRefreshCiclicoSecondi.Text = MMain.PreferenzeGenerali.GraficoRefreshCiclicoSecondi
        ' Only the exact value 1 checks this box. Unlike the Abs-based boxes, a stored -1 leaves
        ' it unchecked.
        If MMain.PreferenzeGenerali.GraficoScreenDefault = 1 Then
            ch_GraficoScreenDefault.CheckState = CheckState.Checked
        Else
            ch_GraficoScreenDefault.CheckState = CheckState.Unchecked
        End If
        ch_GraficoUsaModelloPredefinito.CheckState = Math.Abs(MMain.PreferenzeGenerali.GraficoUsaModelloPredefinito)

        '...Grafico Screen Grafico1-Titoli
        Me.Colort.BackColor = Color.FromArgb(MMain.PreferenzeGenerali.GraficoScreenTitoli.ColoreEntita)
        ' The swatch just above takes its alpha from the top byte of the stored integer, so a
        ' stored color whose top byte is 0 shows as transparent.
        c_spesst.Items.Add("1")
        c_spesst.Items.Add("2")
        ' Thickness is stored 1-based and the list index is 0-based. A thickness of 2 gives index
        ' 1, the entry "2"; a stored 0 gives -1, meaning no selection; 3 or more is out of range
        ' for the two entries and raises an exception.
        c_spesst.SelectedIndex = MMain.PreferenzeGenerali.GraficoScreenTitoli.SpessoreEntita - 1

        ' The period list must be filled before its Text is set below. Otherwise the stored label
        ' could not match an entry.
        c_periodot.Items.Add("1 Mese")
        c_periodot.Items.Add("2 Mesi")
        c_periodot.Items.Add("3 Mesi")
        c_periodot.Items.Add("4 Mesi")
        c_periodot.Items.Add("5 Mesi")
        c_periodot.Items.Add("6 Mesi")
        c_periodot.Items.Add("7 Mesi")
        c_periodot.Items.Add("8 Mesi")
        c_periodot.Items.Add("9 Mesi")
        c_periodot.Items.Add("10 Mesi")
        c_periodot.Items.Add("1 Anno")
        c_periodot.Items.Add("2 Anni")
        c_periodot.Items.Add("3 Anni")
        c_periodot.Items.Add("4 Anni")
        c_periodot.Items.Add("5 Anni")
        c_periodot.Items.Add("6 Anni")
        c_periodot.Items.Add("8 Anni")
        c_periodot.Items.Add("10 Anni")
        c_periodot.Items.Add("12 Anni")
        c_periodot.Items.Add("15 Anni")
        c_periodot.Items.Add("20 Anni")
        c_periodot.Items.Add("30 Anni")
        ' The stored period label is applied as text. It selects an entry only when it matches one
        ' of the labels just added, for example "1 Anno".
        c_periodot.Text = MMain.PreferenzeGenerali.GraficoScreenTitoli.Periodo

        ' Chart-type labels are added in a fixed order before the stored type is assigned as text
        ' below, as with the period list.
        c_tipot.Items.Add("Candlestick")
        c_tipot.Items.Add("Lineare")
        c_tipot.Items.Add("Barre")
        c_tipot.Items.Add("Candlestick 1 Sett.")
        c_tipot.Items.Add("Barre 1 Sett.")
        c_tipot.Items.Add("Candlestick 1 Mese")
        c_tipot.Items.Add("Barre 1 Mese")
        c_tipot.Items.Add("Candlestick 1 Anno")
        c_tipot.Items.Add("Barre 1 Anno")
        c_tipot.Text = MMain.PreferenzeGenerali.GraficoScreenTitoli.Tipo

        ' The indicator list follows the same fill-then-assign order. A stored indicator must
        ' match one of these eight labels to select it.
        c_indicatoret.Items.Add("RSI")
        c_indicatoret.Items.Add("ROC")
        c_indicatoret.Items.Add("MACD")
        c_indicatoret.Items.Add("Pista Ciclica")
        c_indicatoret.Items.Add("Stocastico")
        c_indicatoret.Items.Add("OBV")
        c_indicatoret.Items.Add("Volatilità Storica")
        c_indicatoret.Items.Add("ADX")
        c_indicatoret.Text = MMain.PreferenzeGenerali.GraficoScreenTitoli.Indicatore

        '...Grafico Screen Grafico2-Fondi
        Me.Colorf.BackColor = Color.FromArgb(MMain.PreferenzeGenerali.GraficoScreenFondi.ColoreEntita)
        c_spessf.Items.Add("1")
        c_spessf.Items.Add("2")
        ' Same 1-based thickness to 0-based index rule as the titoli screen, with the same range
        ' limits.
        c_spessf.SelectedIndex = MMain.PreferenzeGenerali.GraficoScreenFondi.SpessoreEntita - 1

        ' The funds screen repeats the titoli period, type and indicator lists word for word, so a
        ' label change has to be made in both places to keep the two screens consistent.
        c_periodof.Items.Add("1 Mese")
        c_periodof.Items.Add("2 Mesi")
        c_periodof.Items.Add("3 Mesi")
        c_periodof.Items.Add("4 Mesi")
        c_periodof.Items.Add("5 Mesi")
        c_periodof.Items.Add("6 Mesi")
        c_periodof.Items.Add("7 Mesi")
        c_periodof.Items.Add("8 Mesi")
        c_periodof.Items.Add("9 Mesi")
        c_periodof.Items.Add("10 Mesi")
        c_periodof.Items.Add("1 Anno")
        c_periodof.Items.Add("2 Anni")
        c_periodof.Items.Add("3 Anni")
        c_periodof.Items.Add("4 Anni")
        c_periodof.Items.Add("5 Anni")
        c_periodof.Items.Add("6 Anni")
        c_periodof.Items.Add("8 Anni")
        c_periodof.Items.Add("10 Anni")
        c_periodof.Items.Add("12 Anni")
        c_periodof.Items.Add("15 Anni")
        c_periodof.Items.Add("20 Anni")
        c_periodof.Items.Add("30 Anni")
        c_periodof.Text = MMain.PreferenzeGenerali.GraficoScreenFondi.Periodo

        c_tipof.Items.Add("Candlestick")
        c_tipof.Items.Add("Lineare")
        c_tipof.Items.Add("Barre")
        c_tipof.Items.Add("Candlestick 1 Sett.")
        c_tipof.Items.Add("Barre 1 Sett.")
        c_tipof.Items.Add("Candlestick 1 Mese")
        c_tipof.Items.Add("Barre 1 Mese")
        c_tipof.Items.Add("Candlestick 1 Anno")
        c_tipof.Items.Add("Barre 1 Anno")
        c_tipof.Text = MMain.PreferenzeGenerali.GraficoScreenFondi.Tipo

        c_indicatoref.Items.Add("RSI")
        c_indicatoref.Items.Add("ROC")
        c_indicatoref.Items.Add("MACD")
        c_indicatoref.Items.Add("Pista Ciclica")
        c_indicatoref.Items.Add("Stocastico")
        c_indicatoref.Items.Add("OBV")
        c_indicatoref.Items.Add("Volatilità Storica")
        c_indicatoref.Items.Add("ADX")
        c_indicatoref.Text = MMain.PreferenzeGenerali.GraficoScreenFondi.Indicatore

        '...Grafico confronto titoli
        t_Titolo1.Text = MMain.GetNameTitolo(MMain.PreferenzeGenerali.LineareTitolo1)
        ' The comparison-chart slot name is looked up through MMain.GetNameTitolo. Math.Abs makes
        ' the stored color non-negative before MMain.LongToRGB splits it. Alpha comes from
        ' Color.Red, which is always 255, so these twelve swatches are opaque whatever value is
        ' stored.
        Dim rgb1 As MMain.StructColorRGB = MMain.LongToRGB(Math.Abs(MMain.PreferenzeGenerali.LineareTitolo1Colore))
        Me.ColorT1.BackColor = Color.FromArgb(Color.Red.A, rgb1.r, rgb1.g, rgb1.b)

        ' Slots 2 to 12 repeat the same name-and-color pattern, and each slot reads its own pair
        ' of preference fields.
        t_Titolo2.Text = MMain.GetNameTitolo(MMain.PreferenzeGenerali.LineareTitolo2)
        Dim rgb2 As MMain.StructColorRGB = MMain.LongToRGB(Math.Abs(MMain.PreferenzeGenerali.LineareTitolo2Colore))
        Me.ColorT2.BackColor = Color.FromArgb(Color.Red.A, rgb2.r, rgb2.g, rgb2.b)

        t_Titolo3.Text = MMain.GetNameTitolo(MMain.PreferenzeGenerali.LineareTitolo3)
        Dim rgb3 As MMain.StructColorRGB = MMain.LongToRGB(Math.Abs(MMain.PreferenzeGenerali.LineareTitolo3Colore))
        Me.ColorT3.BackColor = Color.FromArgb(Color.Red.A, rgb3.r, rgb3.g, rgb3.b)

        t_Titolo4.Text = MMain.GetNameTitolo(MMain.PreferenzeGenerali.LineareTitolo4)
        Dim rgb4 As MMain.StructColorRGB = MMain.LongToRGB(Math.Abs(MMain.PreferenzeGenerali.LineareTitolo4Colore))
        Me.ColorT4.BackColor = Color.FromArgb(Color.Red.A, rgb4.r, rgb4.g, rgb4.b)

        t_Titolo5.Text = MMain.GetNameTitolo(MMain.PreferenzeGenerali.LineareTitolo5)
        Dim rgb5 As MMain.StructColorRGB = MMain.LongToRGB(Math.Abs(MMain.PreferenzeGenerali.LineareTitolo5Colore))
        Me.ColorT5.BackColor = Color.FromArgb(Color.Red.A, rgb5.r, rgb5.g, rgb5.b)

        t_Titolo6.Text = MMain.GetNameTitolo(MMain.PreferenzeGenerali.LineareTitolo6)
        Dim rgb6 As MMain.StructColorRGB = MMain.LongToRGB(Math.Abs(MMain.PreferenzeGenerali.LineareTitolo6Colore))
        Me.ColorT6.BackColor = Color.FromArgb(Color.Red.A, rgb6.r, rgb6.g, rgb6.b)

        t_Titolo7.Text = MMain.GetNameTitolo(MMain.PreferenzeGenerali.LineareTitolo7)
        Dim rgb7 As MMain.StructColorRGB = MMain.LongToRGB(Math.Abs(MMain.PreferenzeGenerali.LineareTitolo7Colore))
        Me.ColorT7.BackColor = Color.FromArgb(Color.Red.A, rgb7.r, rgb7.g, rgb7.b)

        t_Titolo8.Text = MMain.GetNameTitolo(MMain.PreferenzeGenerali.LineareTitolo8)
        Dim rgb8 As MMain.StructColorRGB = MMain.LongToRGB(Math.Abs(MMain.PreferenzeGenerali.LineareTitolo8Colore))
        Me.ColorT8.BackColor = Color.FromArgb(Color.Red.A, rgb8.r, rgb8.g, rgb8.b)

        t_Titolo9.Text = MMain.GetNameTitolo(MMain.PreferenzeGenerali.LineareTitolo9)
        Dim rgb9 As MMain.StructColorRGB = MMain.LongToRGB(Math.Abs(MMain.PreferenzeGenerali.LineareTitolo9Colore))
        Me.ColorT9.BackColor = Color.FromArgb(Color.Red.A, rgb9.r, rgb9.g, rgb9.b)

        t_Titolo10.Text = MMain.GetNameTitolo(MMain.PreferenzeGenerali.LineareTitolo10)
        Dim rgb10 As MMain.StructColorRGB = MMain.LongToRGB(Math.Abs(MMain.PreferenzeGenerali.LineareTitolo10Colore))
        Me.ColorT10.BackColor = Color.FromArgb(Color.Red.A, rgb10.r, rgb10.g, rgb10.b)

        t_Titolo11.Text = MMain.GetNameTitolo(MMain.PreferenzeGenerali.LineareTitolo11)
        Dim rgb11 As MMain.StructColorRGB = MMain.LongToRGB(Math.Abs(MMain.PreferenzeGenerali.LineareTitolo11Colore))
        Me.ColorT11.BackColor = Color.FromArgb(Color.Red.A, rgb11.r, rgb11.g, rgb11.b)

        t_Titolo12.Text = MMain.GetNameTitolo(MMain.PreferenzeGenerali.LineareTitolo12)
        Dim rgb12 As MMain.StructColorRGB = MMain.LongToRGB(Math.Abs(MMain.PreferenzeGenerali.LineareTitolo12Colore))
        Me.ColorT12.BackColor = Color.FromArgb(Color.Red.A, rgb12.r, rgb12.g, rgb12.b)

        '...Algoritmo genetico
        t_popol.Text = MMain.PreferenzeGenerali.GeneticoNumeroIndividui
        ' The genetic settings are assigned straight to Text through implicit conversion to
        ' string. No range check is made here, so whatever is stored is shown.
        t_gener.Text = MMain.PreferenzeGenerali.GeneticoNumeroGenerazioni
        t_xover.Text = MMain.PreferenzeGenerali.GeneticoProbabilitaCrossover
        t_mutat.Text = MMain.PreferenzeGenerali.GeneticoProbabilitaMutazione
        t_capitale.Text = MMain.PreferenzeGenerali.GeneticoCapitaleIniziale
        t_parlb10.Text = MMain.PreferenzeGenerali.GeneticoCommissioniFisseIn
        t_parlb11.Text = MMain.PreferenzeGenerali.GeneticoCommissioniPercIn
        t_parlb12.Text = MMain.PreferenzeGenerali.GeneticoCommissioniFisseOut
        t_parlb13.Text = MMain.PreferenzeGenerali.GeneticoCommissioniPercOut
        ch_equityc.CheckState = MMain.PreferenzeGenerali.GeneticoEquityCumulativa
        ch_longshort.CheckState = MMain.PreferenzeGenerali.GeneticoLongShort
        ' Lower and upper bounds for MM1 and MM2 are loaded as independent fields; nothing here
        ' checks that a minimum is below its maximum.
        t_parlb4.Text = MMain.PreferenzeGenerali.GeneticoValoreMinimoMM1
        t_parub4.Text = MMain.PreferenzeGenerali.GeneticoValoreMassimoMM1
        t_parlb5.Text = MMain.PreferenzeGenerali.GeneticoValoreMinimoMM2
        t_parub5.Text = MMain.PreferenzeGenerali.GeneticoValoreMassimoMM2

        ' These four test flags use the Math.Abs mapping, so a stored -1 or 1 checks them.
        ch_testsltp.CheckState = Math.Abs(MMain.PreferenzeGenerali.YahooAzioniTestSLTP)
        ch_testptl.CheckState = Math.Abs(MMain.PreferenzeGenerali.YahooAzioniTestPTL)
        ch_testtspr.CheckState = Math.Abs(MMain.PreferenzeGenerali.YahooAzioniTestTSPr)
        ch_testtsl.CheckState = Math.Abs(MMain.PreferenzeGenerali.YahooAzioniTestTSL)

        '...Allarmi
        ch_visualall.CheckState = MMain.PreferenzeGenerali.AllarmiVisualizzaTutti
        ch_opengridall.CheckState = MMain.PreferenzeGenerali.AllarmiApriGrigliaScattati

        '...Ticker Bar
        c_ntickerbar.Text = MMain.PreferenzeGenerali.TickerBarTickerVisualizzato
        ' The ticker-bar list is loaded through CaricaListaTitoliBarra. The call comes after the
        ' count of visible tickers is placed in c_ntickerbar and before the refresh seconds are
        ' set.
        Call CaricaListaTitoliBarra()
        t_secondibarra.Text = MMain.PreferenzeGenerali.TickerBarRipetiCiclicamenteSecondi

        '...Visualizzazione
        ch_visp1.CheckState = Math.Abs(Val(MMain.PreferenzeGenerali.VisualizzaPulsantePr1))
        ' Val and Abs as for the chart boxes: stored text that is not numeric gives Unchecked, and
        ' -1 or 1 gives Checked.
        ch_visp2.CheckState = Math.Abs(Val(MMain.PreferenzeGenerali.VisualizzaPulsantePr2))
        ch_visp3.CheckState = Math.Abs(Val(MMain.PreferenzeGenerali.VisualizzaPulsantePr3))
        ch_visp4.CheckState = Math.Abs(Val(MMain.PreferenzeGenerali.VisualizzaPulsantePr4))
        ch_visp5.CheckState = Math.Abs(Val(MMain.PreferenzeGenerali.VisualizzaPulsantePr5))
        ch_visp6.CheckState = Math.Abs(Val(MMain.PreferenzeGenerali.VisualizzaPulsantePr6))
        ch_visp7.CheckState = Math.Abs(Val(MMain.PreferenzeGenerali.VisualizzaPulsantePr7))
        ch_visp8.CheckState = Math.Abs(Val(MMain.PreferenzeGenerali.VisualizzaPulsantePr8))
        ch_vispgr1.CheckState = Math.Abs(Val(MMain.PreferenzeGenerali.VisualizzaPulsanteGrafico1))
        ch_vispgr2.CheckState = Math.Abs(Val(MMain.PreferenzeGenerali.VisualizzaPulsanteGrafico2))
        ch_vispgr3.CheckState = Math.Abs(Val(MMain.PreferenzeGenerali.VisualizzaPulsanteGrafico3))

        '...Licenza
        Dim ComandoAperturaT As New OleDbCommand
        ' The licence section reads the TradingSystems table. Its Titolo, Portafoglio and Mercato
        ' columns fill the user, company and licence text boxes on this form.
        With ComandoAperturaT
            .Connection = MMain.DBConnessione
            .CommandType = CommandType.Text
            .CommandText = "SELECT Titolo, Portafoglio, Mercato, Default FROM TradingSystems "
        End With
        Dim DbAdapterT As New OleDbDataAdapter
        DbAdapterT.SelectCommand = ComandoAperturaT
        Dim DbDatasetT As New DataSet
        ' Fill opens MMain.DBConnessione if it is closed and closes it again afterwards; a
        ' connection that is already open is left open.
        DbAdapterT.Fill(DbDatasetT)
        ' Exit For means only the first returned row is used. With no rows, the three text boxes
        ' keep whatever they held before.
        If DbDatasetT.Tables(0).Rows.Count > 0 Then
            For Each RigaSelezionataT As System.Data.DataRow In DbDatasetT.Tables(0).Rows()
                ' Each value goes through MMain.ChkDBNull and then Trim. The trimmed user text is
                ' what the sample-name check below compares.
                t_utente.Text = Trim(MMain.ChkDBNull(RigaSelezionataT.Item("Titolo")))
                t_azienda.Text = Trim(MMain.ChkDBNull(RigaSelezionataT.Item("Portafoglio")))
                t_licenza.Text = Trim(MMain.ChkDBNull(RigaSelezionataT.Item("Mercato")))
                Exit For
            Next
        End If
        DbDatasetT = Nothing
        DbAdapterT = Nothing
        ComandoAperturaT = Nothing
        ' The licence-loading control is shown only when the trimmed user text exactly equals one
        ' of the two sample names, and is hidden for any other user.
        If t_utente.Text = "Utente Esempio" Or t_utente.Text = "DITTA.ESEMPIO" Then
            caricalic.Visible = True
        Else
            caricalic.Visible = False
        End If
    End Sub

End Class
