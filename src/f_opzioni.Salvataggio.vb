' Moves the option values between the options form's controls and the PreferenzeGenerali settings
' object, and drives which options page is shown. SaveParametri reads every page's controls into
' PreferenzeGenerali, converting check states, radio buttons, text, Excel column text and colours.
' Near the end it calls SalvaListaTitoliBarra, which stores the ticker-bar list as a
' comma-separated string of Titoli record numbers (RN). CaricaListaTitoliBarra turns that string
' back into display rows. Both list methods query through DBConnessione2 using the column named in
' c_ntickerbar, so that combo must name the same column when the list is loaded and when it is
' saved. The event handlers switch pages by moving panels on or off screen and enable fields that
' depend on a checkbox.
#Region "Imports"

Imports System.Resources
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO
Imports System.Runtime.InteropServices.Marshal
Imports VB = Microsoft.VisualBasic

#End Region

Partial Public Class f_opzioni
    Inherits System.Windows.Forms.Form

#Region "Dichiarazioni"

    ''' <summary>
    ''' Copies every control into PreferenzeGenerali with no validation. Numeric text goes through
    ''' Val, which reads up to the first character that is not part of a number and always uses '.'
    ''' as the decimal point: Val("12abc") gives 12, Val("abc") gives 0, and Val("0,5") gives 0.
    ''' Fields assigned from .Text keep whatever string the control shows.
    ''' </summary>
    Private Sub SaveParametri()

        ' CheckState is stored as its enum value: Unchecked 0, Checked 1, Indeterminate 2.
        PreferenzeGenerali.GeneraleAperturaUltimoDB = c_ultimodb.CheckState
        PreferenzeGenerali.GeneraleAperturaUltimoPortafoglio = c_ultimoport.CheckState
        PreferenzeGenerali.GeneraleCaricaUltimoAmbiente = ch_ambiente.CheckState
        PreferenzeGenerali.GeneraleCaricaManualePDF = ch_openPDF.CheckState


        PreferenzeGenerali.YahooStoriciListaTitoli = c_listastorici.Text
        PreferenzeGenerali.YahooStoriciScaricaUltimi5Anni = r_storici5y.Checked
        PreferenzeGenerali.YahooStoriciScaricaPeriodo = r_storiciperiodo.Checked
        ' The pickers' displayed text is stored, so the stored format follows the pickers' display
        ' format rather than a fixed date layout.
        PreferenzeGenerali.YahooStoriciScaricaPeriodoDal = DTPicker1.Text
        PreferenzeGenerali.YahooStoriciScaricaPeriodoAl = DTPicker2.Text
        PreferenzeGenerali.YahooEODListaTitoli = c_listaodierni.Text
        PreferenzeGenerali.YahooAzioniImporta = ch_importa.CheckState
        PreferenzeGenerali.YahooAzioniCreaTitoli = ch_creatit.CheckState
        PreferenzeGenerali.YahooAzioniImportDescrizione = ch_importdescr.CheckState
        PreferenzeGenerali.YahooAzioniTestSLTP = ch_testsltp.CheckState
        PreferenzeGenerali.YahooAzioniTestPTL = ch_testptl.CheckState
        PreferenzeGenerali.YahooAzioniTestTSPr = ch_testtspr.CheckState
        PreferenzeGenerali.YahooAzioniTestTSL = ch_testtsl.CheckState
        PreferenzeGenerali.YahooAzioniElimina = ch_eliminatxt.CheckState
        PreferenzeGenerali.YahooTemporizzaCicla = ch_ciclico.CheckState
        PreferenzeGenerali.YahooTemporizzaCiclaMinuti = t_minuti.Text
        PreferenzeGenerali.YahooTemporizzaLimitaIntervallo = ch_lintervallo.CheckState
        PreferenzeGenerali.YahooTemporizzaLimitaIntervalloDalle = t_dahhmm.Text
        PreferenzeGenerali.YahooTemporizzaLimitaIntervalloAlle = t_ahhmm.Text
        PreferenzeGenerali.YahooTemporizzaLimitaFeriali = ch_lferiali.CheckState
        PreferenzeGenerali.YahooTemporizzaLanciaAdAvvio = ch_dwnlavvio.CheckState
        PreferenzeGenerali.YahooTemporizzaLancioGiornaliero = ch_lanciogg.CheckState
        PreferenzeGenerali.YahooTemporizzaLancioGiornalieroAlle = t_lanciohhmm.Text

        PreferenzeGenerali.MetastockVisualizzaOpzioni = ch_visualizzaopt.CheckState
        PreferenzeGenerali.MetastockCartellaPrincipale = t_pathms.Text
        PreferenzeGenerali.MetastockImportaTuttiDati = r_importall.Checked
        ' A blank or non-numeric field count is stored as 0 by Val.
        PreferenzeGenerali.MetastockImportaTuttiDatiNumeroCampi = Val(c_numfieldms.Text)
        PreferenzeGenerali.MetastockImportaDatiRecenti = r_importrecenti.Checked
        PreferenzeGenerali.MetastockImportaDefinizioni = r_importadef.Checked
        PreferenzeGenerali.MetastockImportaDatiRecentiGiornate = Val(c_numerogg.Text)
        PreferenzeGenerali.MetastockImportaDatiRecentiVerificaSplit = ch_split.CheckState
        PreferenzeGenerali.MetastockCreaTitoli = ch_creatitoli.CheckState
        PreferenzeGenerali.MetastockImportDescrizione = ch_aggdescr.CheckState

        PreferenzeGenerali.ExcelVisualizzaOpzioni = ch_visoptexcel.CheckState
        PreferenzeGenerali.ExcelFilePerAggiornamento = t_fileexcel.Text
        PreferenzeGenerali.ExcelNomeFoglioPerAggiornamento = t_nomefoglio.Text
        ' Each column combo is trimmed before ExcelCol2Pos, so surrounding spaces typed by the
        ' user do not change the stored column.
        PreferenzeGenerali.ExcelDefColonnaTicker = ExcelCol2Pos(Trim(c_colticker.Text))
        PreferenzeGenerali.ExcelDefColonnaData = ExcelCol2Pos(Trim(c_coldata.Text))
        PreferenzeGenerali.ExcelDefColonnaClose = ExcelCol2Pos(Trim(c_colclose.Text))
        PreferenzeGenerali.ExcelDefColonnaDiff = ExcelCol2Pos(Trim(c_coldiff.Text))
        PreferenzeGenerali.ExcelDefColonnaOpen = ExcelCol2Pos(Trim(c_colopen.Text))
        PreferenzeGenerali.ExcelDefColonnaMin = ExcelCol2Pos(Trim(c_colmin.Text))
        PreferenzeGenerali.ExcelDefColonnaMax = ExcelCol2Pos(Trim(c_colmax.Text))
        PreferenzeGenerali.ExcelDefColonnaVolume = ExcelCol2Pos(Trim(c_colvol.Text))
        PreferenzeGenerali.ExcelRipetiCiclicamente = ch_ripetiexcel.CheckState
        PreferenzeGenerali.ExcelRipetiCiclicamenteSecondi = t_secondiexcel.Text

        ' Negating the CheckState maps Checked (1) to -1, the integer value of VB True, and leaves
        ' Unchecked as 0. An Indeterminate box would give -2.
        PreferenzeGenerali.GraficoMDIChild = -(ch_GraficoMDIChild.CheckState)
        PreferenzeGenerali.GraficoOnTop = -(ch_GraficoOnTop.CheckState)
        PreferenzeGenerali.GraficoScrollWZoom = -(ch_GraficoScrollWZoom.CheckState)
        PreferenzeGenerali.GraficoToolTip = -(ch_GraficoToolTip.CheckState)
        PreferenzeGenerali.GraficoRefreshCiclico = -(ch_GraficoRefreshCiclico.CheckState)
        PreferenzeGenerali.GraficoRefreshCiclicoSecondi = t_GraficoRefreshCiclicoSecondi.Text
        ' Only a Checked box selects TabP.Titoli. Unchecked and Indeterminate both fall to
        ' TabP.Fondi.
        If ch_GraficoScreenDefault.CheckState = CheckState.Checked Then PreferenzeGenerali.GraficoScreenDefault = TabP.Titoli Else PreferenzeGenerali.GraficoScreenDefault = TabP.Fondi
        PreferenzeGenerali.GraficoUsaModelloPredefinito = -(ch_GraficoUsaModelloPredefinito.CheckState)
        ' ToArgb packs alpha together with red, green and blue. The linear-chart colours below
        ' instead pass only R, G and B to RGBToLong, so alpha is not part of those values.
        PreferenzeGenerali.GraficoScreenTitoli.ColoreEntita = Colort.BackColor.ToArgb
        ' The thickness is the 1-based position in the combo: the first item stores 1. With
        ' nothing selected, SelectedIndex is -1 and 0 is stored.
        PreferenzeGenerali.GraficoScreenTitoli.SpessoreEntita = c_spesst.SelectedIndex + 1
        PreferenzeGenerali.GraficoScreenTitoli.Periodo = c_periodot.Text
        PreferenzeGenerali.GraficoScreenTitoli.Tipo = c_tipot.Text
        PreferenzeGenerali.GraficoScreenTitoli.Indicatore = c_indicatoret.Text
        PreferenzeGenerali.GraficoScreenFondi.ColoreEntita = Colorf.BackColor.ToArgb
        PreferenzeGenerali.GraficoScreenFondi.SpessoreEntita = c_spessf.SelectedIndex + 1
        PreferenzeGenerali.GraficoScreenFondi.Periodo = c_periodof.Text
        PreferenzeGenerali.GraficoScreenFondi.Tipo = c_tipof.Text
        PreferenzeGenerali.GraficoScreenFondi.Indicatore = c_indicatoref.Text

        ' Twelve line colours, one per linear-chart series, each built from the swatch's BackColor
        ' channels.
        PreferenzeGenerali.LineareTitolo1Colore = RGBToLong(ColorT1.BackColor.R, ColorT1.BackColor.G, ColorT1.BackColor.B)
        PreferenzeGenerali.LineareTitolo2Colore = RGBToLong(ColorT2.BackColor.R, ColorT2.BackColor.G, ColorT2.BackColor.B)
        PreferenzeGenerali.LineareTitolo3Colore = RGBToLong(ColorT3.BackColor.R, ColorT3.BackColor.G, ColorT3.BackColor.B)
        PreferenzeGenerali.LineareTitolo4Colore = RGBToLong(ColorT4.BackColor.R, ColorT4.BackColor.G, ColorT4.BackColor.B)
        PreferenzeGenerali.LineareTitolo5Colore = RGBToLong(ColorT5.BackColor.R, ColorT5.BackColor.G, ColorT5.BackColor.B)
        PreferenzeGenerali.LineareTitolo6Colore = RGBToLong(ColorT6.BackColor.R, ColorT6.BackColor.G, ColorT6.BackColor.B)
        PreferenzeGenerali.LineareTitolo7Colore = RGBToLong(ColorT7.BackColor.R, ColorT7.BackColor.G, ColorT7.BackColor.B)
        PreferenzeGenerali.LineareTitolo8Colore = RGBToLong(ColorT8.BackColor.R, ColorT8.BackColor.G, ColorT8.BackColor.B)
        PreferenzeGenerali.LineareTitolo9Colore = RGBToLong(ColorT9.BackColor.R, ColorT9.BackColor.G, ColorT9.BackColor.B)
        PreferenzeGenerali.LineareTitolo10Colore = RGBToLong(ColorT10.BackColor.R, ColorT10.BackColor.G, ColorT10.BackColor.B)
        PreferenzeGenerali.LineareTitolo11Colore = RGBToLong(ColorT11.BackColor.R, ColorT11.BackColor.G, ColorT11.BackColor.B)
        PreferenzeGenerali.LineareTitolo12Colore = RGBToLong(ColorT12.BackColor.R, ColorT12.BackColor.G, ColorT12.BackColor.B)

        ' All genetic-algorithm numbers pass through Val. A probability typed with a comma, such
        ' as "0,8", is saved as 0.
        PreferenzeGenerali.GeneticoNumeroIndividui = Val(t_popol.Text)
        PreferenzeGenerali.GeneticoNumeroGenerazioni = Val(t_gener.Text)
        PreferenzeGenerali.GeneticoProbabilitaCrossover = Val(t_xover.Text)
        PreferenzeGenerali.GeneticoProbabilitaMutazione = Val(t_mutat.Text)
        PreferenzeGenerali.GeneticoCapitaleIniziale = Val(t_capitale.Text)
        PreferenzeGenerali.GeneticoCommissioniFisseIn = Val(t_parlb10.Text)
        PreferenzeGenerali.GeneticoCommissioniPercIn = Val(t_parlb11.Text)
        PreferenzeGenerali.GeneticoCommissioniFisseOut = Val(t_parlb12.Text)
        PreferenzeGenerali.GeneticoCommissioniPercOut = Val(t_parlb13.Text)
        PreferenzeGenerali.GeneticoEquityCumulativa = ch_equityc.CheckState
        PreferenzeGenerali.GeneticoLongShort = ch_longshort.CheckState
        PreferenzeGenerali.GeneticoValoreMinimoMM1 = Val(t_parlb4.Text)
        PreferenzeGenerali.GeneticoValoreMassimoMM1 = Val(t_parub4.Text)
        PreferenzeGenerali.GeneticoValoreMinimoMM2 = Val(t_parlb5.Text)
        PreferenzeGenerali.GeneticoValoreMassimoMM2 = Val(t_parub5.Text)

        PreferenzeGenerali.AllarmiVisualizzaTutti = ch_visualall.CheckState
        PreferenzeGenerali.AllarmiApriGrigliaScattati = ch_opengridall.CheckState

        ' The ticker column name is stored here, but SalvaListaTitoliBarra reads c_ntickerbar.Text
        ' directly, so both use the column currently in the combo.
        PreferenzeGenerali.TickerBarTickerVisualizzato = c_ntickerbar.Text
        ' Overwrites PreferenzeGenerali.TickerBarListaTitoli with the RNs rebuilt from the rows in
        ' listtitbarra.
        SalvaListaTitoliBarra()
        PreferenzeGenerali.TickerBarRipetiCiclicamenteSecondi = t_secondibarra.Text

        ' Toolbar button visibility flags, stored as raw CheckState values like the general
        ' options.
        PreferenzeGenerali.VisualizzaPulsantePr1 = ch_visp1.CheckState
        PreferenzeGenerali.VisualizzaPulsantePr2 = ch_visp2.CheckState
        PreferenzeGenerali.VisualizzaPulsantePr3 = ch_visp3.CheckState
        PreferenzeGenerali.VisualizzaPulsantePr4 = ch_visp4.CheckState
        PreferenzeGenerali.VisualizzaPulsantePr5 = ch_visp5.CheckState
        PreferenzeGenerali.VisualizzaPulsantePr6 = ch_visp6.CheckState
        PreferenzeGenerali.VisualizzaPulsantePr7 = ch_visp7.CheckState
        PreferenzeGenerali.VisualizzaPulsantePr8 = ch_visp8.CheckState
        PreferenzeGenerali.VisualizzaPulsanteGrafico1 = ch_vispgr1.CheckState
        PreferenzeGenerali.VisualizzaPulsanteGrafico2 = ch_vispgr2.CheckState
        PreferenzeGenerali.VisualizzaPulsanteGrafico3 = ch_vispgr3.CheckState

    End Sub

#End Region

#Region "Liste"

    ''' <summary>
    ''' Fills listtitbarra from PreferenzeGenerali.TickerBarListaTitoli, a comma-separated list of
    ''' Titoli RNs. The string is scanned one character at a time and one query runs per token. For
    ''' example, "12,7" yields tokens "12" and "7". Each row shows the ticker-column value padded to
    ''' 20 characters, a space, and Nome.
    ''' </summary>
    Private Sub CaricaListaTitoliBarra()

        Dim cmd1 As OleDbCommand
        Dim dp1 As OleDbDataAdapter
        Dim ds1 As DataSet
        Dim i As Integer
        Dim name As String
        Dim ch As String = ""
        Dim w1 As Long

        ' Trimming lets a setting that holds only spaces count as empty.
        PreferenzeGenerali.TickerBarListaTitoli = Trim(PreferenzeGenerali.TickerBarListaTitoli)

        ' The list is cleared before the empty check, so an empty setting leaves an empty list
        ' rather than stale rows.
        listtitbarra.Items.Clear()
        If Len(PreferenzeGenerali.TickerBarListaTitoli) = 0 Then Exit Sub

        name = ""
        ch = ""
        For i = 1 To Len(PreferenzeGenerali.TickerBarListaTitoli)
            ch = Mid(PreferenzeGenerali.TickerBarListaTitoli, i, 1)
            ' A token ends at a comma or at the last character. At the last position no comma
            ' follows, so that character belongs to the token and is appended before use. In
            ' "12,7", the '7' at the end completes the token "7".
            If ch = "," Or i = Len(PreferenzeGenerali.TickerBarListaTitoli) Then
                If i = Len(PreferenzeGenerali.TickerBarListaTitoli) Then name = name & ch
                ' The token text is converted to Long. Str then renders it with a leading space
                ' for positive numbers, which Trim removes: 12 becomes " 12", then "12".
                w1 = name
                cmd1 = New OleDbCommand
                cmd1.Connection = DBConnessione2
                cmd1.CommandType = CommandType.Text
                ' Item(3) is the column chosen in c_ntickerbar and Item(0) is Nome. The column
                ' name is concatenated into the SQL, so it must be a valid Titoli column.
                cmdsql = "SELECT Nome, Tipo, Paniere, " & c_ntickerbar.Text & " FROM Titoli WHERE RN=" & Trim(Str(w1))
                cmd1.CommandText = cmdsql
                dp1 = New OleDbDataAdapter
                dp1.SelectCommand = cmd1
                ds1 = New DataSet
                dp1.Fill(ds1)
                ' An RN with no matching Titoli row is skipped without a message, so such entries
                ' disappear from the list and from the next save.
                If ds1.Tables(0).Rows.Count > 0 Then
                    ' Twenty spaces are appended and then the first 20 characters are kept, giving
                    ' a fixed-width field. For example, "ENI" becomes "ENI" plus 17 spaces.
                    ' SalvaListaTitoliBarra reads back exactly these 20 characters.
                    listtitbarra.Items.Add(Mid(ds1.Tables(0).Rows(0).Item(3) + "                    ", 1, 20) & " " & ds1.Tables(0).Rows(0).Item(0))
                End If
                ds1 = Nothing
                dp1 = Nothing
                cmd1 = Nothing
                ' The token buffer is reset after each query so the next token starts empty.
                name = ""
            Else
                name = name + ch
            End If
        Next

    End Sub

    ''' <summary>
    ''' Reverses CaricaListaTitoliBarra. For each row it takes the first 20 characters, trims them,
    ''' and looks up the RN of the Titoli row whose ticker column equals that text. The found RNs
    ''' are joined with commas. For example, rows for tickers with RN 12 and 7 give "12,7".
    ''' </summary>
    Private Sub SalvaListaTitoliBarra()

        Dim cmd1 As OleDbCommand
        Dim dp1 As OleDbDataAdapter
        Dim ds1 As DataSet
        Dim i As Integer
        Dim w1 As Long
        Dim ch As String = ""

        If listtitbarra.Items.Count > 0 Then
            For i = 0 To listtitbarra.Items.Count - 1
                cmd1 = New OleDbCommand
                cmd1.Connection = DBConnessione2
                cmd1.CommandType = CommandType.Text
                ' Only the column name is concatenated into the SQL; the ticker value is bound as
                ' a parameter. OleDb binds parameters by position, so the "?" name passed to
                ' AddWithValue plays no part in matching. When several rows share the value, only
                ' the first returned row's RN is used.
                cmdsql = "SELECT RN FROM Titoli WHERE " & c_ntickerbar.Text & "=?"
                cmd1.CommandText = cmdsql
                cmd1.Parameters.AddWithValue("?", Trim(Mid(listtitbarra.Items(i), 1, 20)))
                dp1 = New OleDbDataAdapter
                dp1.SelectCommand = cmd1
                ds1 = New DataSet
                dp1.Fill(ds1)
                ' A row whose ticker no longer matches any title adds nothing, so it is dropped
                ' from the saved list.
                If ds1.Tables(0).Rows.Count > 0 Then
                    ch = ch + Trim(Str(ds1.Tables(0).Rows(0).Item(0))) + ","
                End If
                ds1 = Nothing
                dp1 = Nothing
                cmd1 = Nothing
            Next
            ' Removes the trailing comma left by the loop: "12,7," becomes "12,7". If no row
            ' matched, ch stays empty.
            If Len(ch) > 0 Then ch = Mid(ch, 1, Len(ch) - 1)
        End If

        ' This runs even when the list is empty, so removing every row stores an empty string.
        PreferenzeGenerali.TickerBarListaTitoli = ch

    End Sub

#End Region

#Region "Eventi"

    ''' <summary>
    ''' Shows one options page by placing its panel at Left = 3 and moving every other panel to Left
    ''' = 1000, off the visible area, and sets the page title in l_prop. Node text is matched
    ''' exactly. Text that matches no branch changes nothing and leaves the current page visible. A
    ''' new panel must be moved off screen in every branch, or it will stay visible over the other
    ''' pages.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim selected As String
        selected = TreeView1.SelectedNode.Text
        If selected = "Generale" Then
            l_prop.Text = "Opzioni generali del programma Momentum X"
            p00Generale.Left = 3
            p01Yahoo.Left = 1000 : p02Metastock.Left = 1000 : p03Excel.Left = 1000
            p07GraficiAvanzati.Left = 1000 : p08GraficiLineari.Left = 1000 : p09Genetico.Left = 1000
            p11Allarmi.Left = 1000 : p12Visualizzazione.Left = 1000 : p13BarraTicker.Left = 1000
            p14DatiRegistr.Left = 1000
            Exit Sub
        End If
        If selected = "Dati Yahoo" Then
            l_prop.Text = "Opzioni per il Download dei Dati Storici e EOD dai Server Yahoo"
            p00Generale.Left = 1000
            p01Yahoo.Left = 3 : p02Metastock.Left = 1000 : p03Excel.Left = 1000
            p07GraficiAvanzati.Left = 1000 : p08GraficiLineari.Left = 1000 : p09Genetico.Left = 1000
            p11Allarmi.Left = 1000 : p12Visualizzazione.Left = 1000 : p13BarraTicker.Left = 1000
            p14DatiRegistr.Left = 1000
            Exit Sub
        End If
        If selected = "Dati Metastock" Then
            l_prop.Text = "Opzioni per l'Importazione dei Dati da Files in formato Metastock"
            p00Generale.Left = 1000 : p01Yahoo.Left = 1000
            p02Metastock.Left = 3 : p03Excel.Left = 1000
            p07GraficiAvanzati.Left = 1000 : p08GraficiLineari.Left = 1000 : p09Genetico.Left = 1000
            p11Allarmi.Left = 1000 : p12Visualizzazione.Left = 1000 : p13BarraTicker.Left = 1000
            p14DatiRegistr.Left = 1000
            Exit Sub
        End If
        If selected = "RT da Excel" Then
            l_prop.Text = "Opzioni per l'Aggiornamento Real Time automatico da File Excel"
            p00Generale.Left = 1000 : p01Yahoo.Left = 1000 : p02Metastock.Left = 1000
            p03Excel.Left = 3
            p07GraficiAvanzati.Left = 1000
            p08GraficiLineari.Left = 1000 : p09Genetico.Left = 1000
            p11Allarmi.Left = 1000 : p12Visualizzazione.Left = 1000 : p13BarraTicker.Left = 1000
            p14DatiRegistr.Left = 1000
            Exit Sub
        End If
        If selected = "Grafici Avanzati" Then
            l_prop.Text = "Opzioni Generali dei Grafici Avanzati per l'Analisi Tecnica"
            p00Generale.Left = 1000 : p01Yahoo.Left = 1000 : p02Metastock.Left = 1000 : p03Excel.Left = 1000
            p07GraficiAvanzati.Left = 3 : p08GraficiLineari.Left = 1000 : p09Genetico.Left = 1000
            p11Allarmi.Left = 1000 : p12Visualizzazione.Left = 1000 : p13BarraTicker.Left = 1000
            p14DatiRegistr.Left = 1000
            Exit Sub
        End If
        If selected = "Grafici Lineari" Then
            l_prop.Text = "Opzioni Generali dei Grafici Lineari"
            p00Generale.Left = 1000 : p01Yahoo.Left = 1000 : p02Metastock.Left = 1000 : p03Excel.Left = 1000
            p07GraficiAvanzati.Left = 1000 : p08GraficiLineari.Left = 3 : p09Genetico.Left = 1000
            p11Allarmi.Left = 1000 : p12Visualizzazione.Left = 1000 : p13BarraTicker.Left = 1000
            p14DatiRegistr.Left = 1000
            Exit Sub
        End If
        If selected = "Algoritmo Genetico" Then
            l_prop.Text = "Opzioni per l'elaborazione mediante Algoritmo Genetico"
            p00Generale.Left = 1000 : p01Yahoo.Left = 1000 : p02Metastock.Left = 1000 : p03Excel.Left = 1000
            p07GraficiAvanzati.Left = 1000 : p08GraficiLineari.Left = 1000 : p09Genetico.Left = 3
            p11Allarmi.Left = 1000 : p12Visualizzazione.Left = 1000 : p13BarraTicker.Left = 1000
            p14DatiRegistr.Left = 1000
            Exit Sub
        End If
        If selected = "Allarmi" Then
            l_prop.Text = "Opzioni degli Allarmi"
            p00Generale.Left = 1000 : p01Yahoo.Left = 1000 : p02Metastock.Left = 1000 : p03Excel.Left = 1000
            p07GraficiAvanzati.Left = 1000 : p08GraficiLineari.Left = 1000 : p09Genetico.Left = 1000
            p11Allarmi.Left = 3 : p12Visualizzazione.Left = 1000 : p13BarraTicker.Left = 1000
            p14DatiRegistr.Left = 1000
            Exit Sub
        End If
        If selected = "Visualizza" Then
            l_prop.Text = "Opzioni di Visualizzazione"
            p00Generale.Left = 1000 : p01Yahoo.Left = 1000 : p02Metastock.Left = 1000 : p03Excel.Left = 1000
            p07GraficiAvanzati.Left = 1000 : p08GraficiLineari.Left = 1000 : p09Genetico.Left = 1000
            p11Allarmi.Left = 1000 : p12Visualizzazione.Left = 3 : p13BarraTicker.Left = 1000
            p14DatiRegistr.Left = 1000
            Exit Sub
        End If
        If selected = "Barra dei Ticker" Then
            l_prop.Text = "Opzioni della Barra dinamica dei Ticker"
            p00Generale.Left = 1000 : p01Yahoo.Left = 1000 : p02Metastock.Left = 1000 : p03Excel.Left = 1000
            p07GraficiAvanzati.Left = 1000 : p08GraficiLineari.Left = 1000 : p09Genetico.Left = 1000
            p11Allarmi.Left = 1000 : p12Visualizzazione.Left = 1000 : p13BarraTicker.Left = 3
            p14DatiRegistr.Left = 1000
            Exit Sub
        End If
        If selected = "Dati di Licenza" Then
            l_prop.Text = "Impostazione dei Dati di Licenza per la Registrazione di Momentum"
            p00Generale.Left = 1000 : p01Yahoo.Left = 1000 : p02Metastock.Left = 1000 : p03Excel.Left = 1000
            p07GraficiAvanzati.Left = 1000 : p08GraficiLineari.Left = 1000 : p09Genetico.Left = 1000
            p11Allarmi.Left = 1000 : p12Visualizzazione.Left = 1000 : p13BarraTicker.Left = 1000
            p14DatiRegistr.Left = 3
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Enables the minutes field only for cyclic download. SaveParametri still saves t_minuti when
    ''' it is disabled.
    ''' </summary>
    Private Sub ch_ciclico_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ch_ciclico.CheckedChanged
        If ch_ciclico.Checked = True Then
            t_minuti.Enabled = True : l_minuti.Enabled = True
        Else
            t_minuti.Enabled = False : l_minuti.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The start and end time boxes and their label are usable only when the time-window limit is
    ''' on. Their text is saved either way.
    ''' </summary>
    Private Sub ch_lintervallo_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ch_lintervallo.CheckedChanged
        If ch_lintervallo.Checked = True Then
            t_dahhmm.Enabled = True : l_alle.Enabled = True : t_ahhmm.Enabled = True
        Else
            t_dahhmm.Enabled = False : l_alle.Enabled = False : t_ahhmm.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The daily launch time is editable only when the daily launch is enabled.
    ''' </summary>
    Private Sub ch_lanciogg_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ch_lanciogg.CheckedChanged
        If ch_lanciogg.Checked = True Then t_lanciohhmm.Enabled = True Else t_lanciohhmm.Enabled = False
    End Sub

    ''' <summary>
    ''' Sets ftipolistey to 0 and opens the list editor modally; gestliste2 does the same with 1.
    ''' After the editor closes, LoadComboListe reloads the combos. Each combo's text is then set
    ''' from PreferenzeGenerali when it differs, so the selection kept in the settings object
    ''' survives the reload.
    ''' </summary>
    Private Sub gestliste_Click(sender As System.Object, e As System.EventArgs) Handles gestliste.Click
        Dim f_modipy As New f_modificaliste
        ftipolistey = 0
        f_modipy.ShowDialog()
        LoadComboListe()
        If c_listastorici.Text <> PreferenzeGenerali.YahooStoriciListaTitoli Then c_listastorici.Text = PreferenzeGenerali.YahooStoriciListaTitoli
        If c_listaodierni.Text <> PreferenzeGenerali.YahooEODListaTitoli Then c_listaodierni.Text = PreferenzeGenerali.YahooEODListaTitoli
    End Sub

    ''' <summary>
    ''' Same sequence as gestliste_Click, except that ftipolistey is set to 1 before the editor
    ''' opens.
    ''' </summary>
    Private Sub gestliste2_Click(sender As System.Object, e As System.EventArgs) Handles gestliste2.Click
        Dim f_modipy As New f_modificaliste
        ftipolistey = 1
        f_modipy.ShowDialog()
        LoadComboListe()
        If c_listastorici.Text <> PreferenzeGenerali.YahooStoriciListaTitoli Then c_listastorici.Text = PreferenzeGenerali.YahooStoriciListaTitoli
        If c_listaodierni.Text <> PreferenzeGenerali.YahooEODListaTitoli Then c_listaodierni.Text = PreferenzeGenerali.YahooEODListaTitoli
    End Sub

    ''' <summary>
    ''' Writes the chosen list into PreferenzeGenerali at once rather than waiting for
    ''' SaveParametri. This is what lets the list-editor handlers restore the selection after
    ''' reloading the combos.
    ''' </summary>
    Private Sub c_listastorici_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles c_listastorici.SelectedIndexChanged
        PreferenzeGenerali.YahooStoriciListaTitoli = c_listastorici.Text
    End Sub

    ''' <summary>
    ''' Writes the selected EOD list through immediately, for the same reason as the historical
    ''' list.
    ''' </summary>
    Private Sub c_listaodierni_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles c_listaodierni.SelectedIndexChanged
        PreferenzeGenerali.YahooEODListaTitoli = c_listaodierni.Text
    End Sub

    ''' <summary>
    ''' Opens the advanced-parameters dialog modally. This handler reads nothing back from it.
    ''' </summary>
    Private Sub opzioniavanzatey_Click(sender As System.Object, e As System.EventArgs) Handles opzioniavanzatey.Click
        Dim f_param As New f_editparamy
        f_param.ShowDialog()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both check and uncheck, so this handler always disables the
    ''' recent-data group. Only r_importrecenti's handler enables it again.
    ''' </summary>
    Private Sub r_importall_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles r_importall.CheckedChanged
        g_datirecenti.Enabled = False
    End Sub

    ''' <summary>
    ''' The recent-data options are enabled exactly while "import recent data" is the selected
    ''' choice.
    ''' </summary>
    Private Sub r_importrecenti_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles r_importrecenti.CheckedChanged
        g_datirecenti.Enabled = r_importrecenti.Checked
    End Sub

#End Region

End Class
