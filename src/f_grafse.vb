Imports System.Math
Imports System.IO
Imports System.Data.OleDb
Imports Ionic.Zip

Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form

    Dim ParametriATT As StructParamAT
    Dim GraficoAvanzato As StructGraficoAvanzato
    Dim myrntitolo As Long
    Private flagregen As Boolean
    Dim fileportdema As String
    Dim scalax As Single
    Dim scalayg As Single
    Dim hgra As Int64
    Dim minass As Single
    Dim maxass As Single
    Dim ogx As Int64
    Dim ogy As Int64
    Dim stepdt As Int64
    Dim curcro As Integer
    Dim tipovisg As Integer
    Dim numval As Integer
    Dim numval2 As Integer
    Dim VettDatiGiorno() As DatiGiorno
    Dim valxperpan As Integer
    Dim flagnorepeat As Integer
    Dim AssiColore As Integer
    Dim AreaPercentualeYGrafico As Integer
    Dim AreaPercentualeYIndicatore As Integer
    Dim AreaPercentualeYVolume As Integer

    Private Sub CreaEntDB(ByVal tipoent As String, ByVal p1x As Single, ByVal p1y As Single, ByVal p2x As Single, _
                        ByVal p2y As Single, ByVal p3x As Single, ByVal p3y As Single, _
                        ByVal sttext As String, ByVal lngcol As Long, ByVal lngwid As Long)

        ' Any failure, such as an index outside VettDatiGiorno or a failed insert, is skipped
        ' silently. In that case no row is saved and the caller is not told.
        On Error Resume Next

        Dim pos As Integer
        Dim data1 As Object = #1/1/1800#
        Dim data2 As Object = #1/1/1800#
        Dim data3 As Object = #1/1/1800#
        Dim dtcom As OleDbCommand
        Dim m As Single
        Dim q As Single
        Dim diffgg As Integer

        'Valutazione termine della trendline-pitchfork (pos=posizione)
        pos = CInt((p1x - ogx) * (scalax)) + (numval - numval2 - stepdt)
        ' Only indexes after the first visible one, up to numval - stepdt, pick a real date. A
        ' point past the right edge is clamped to the last date. Any other point keeps the
        ' 1/1/1800 sentinel.
        If pos > (numval - numval2 - stepdt) And pos <= numval - stepdt Then
            data1 = VettDatiGiorno(pos).Data
        ElseIf pos > (numval - stepdt) Then
            data1 = VettDatiGiorno(numval - stepdt).Data
        End If

        Dim posorigine As Integer = pos

        ' Valutazione Temine della trendline-pitchfork
        pos = CInt((p2x - ogx) * (scalax)) + (numval - numval2 - stepdt)
        If pos > (numval - numval2 - stepdt) And pos <= numval - stepdt Then
            data2 = VettDatiGiorno(pos).Data
        ElseIf pos > (numval - stepdt) Then
            ' If the second point falls past the last bar, the line is cut back to the last bar.
            ' The y at that index is found from the slope through the first point, still in
            ' pixels. For example, with pos1=220, p1y=100, pos2=260, p2y=60 and last index 250,
            ' m=1 and q=100-30=70, so p2y becomes 70.
            diffgg = pos - posorigine
            m = (p1y - p2y) / diffgg
            q = p1y - (m * (numval - stepdt - posorigine))
            p2y = q
            data2 = VettDatiGiorno(numval - stepdt).Data
        End If

        ' Valutazione Temine della trendline-pitchfork (data3)
        pos = CInt((p3x - ogx) * (scalax)) + (numval - numval2 - stepdt)
        If pos > (numval - numval2 - stepdt) And pos <= numval - stepdt Then
            data3 = VettDatiGiorno(pos).Data
        ElseIf pos > (numval - stepdt) Then
            data3 = VettDatiGiorno(numval - stepdt).Data
        End If

        ' Only the single-point types TEXT, LORT, LVET and LABQ are exempt from this test. For the
        ' other types, resetting data1 to the sentinel stops the insert below.
        If Not tipoent = "TEXT" And Not tipoent = "LORT" And Not tipoent = "LVET" And Not tipoent = "LABQ" And (data2 = #1/1/1800#) Then
            data1 = #1/1/1800#
        End If

        'Valutazione valori intensita
        If p1y < ogy Then
            p1y = 0
        ElseIf (p1y >= ogy And p1y <= ogy + hgra) Then
            p1y = ((p1y - ogy) * scalayg) + minass
        ElseIf p1y > ogy + hgra Then
            p1y = 0
        End If

        If p2y < ogy Then
            p2y = minass
        ElseIf (p2y >= ogy And p2y <= ogy + hgra) Then
            p2y = ((p2y - ogy) * scalayg) + minass
        ElseIf p2y > ogy + hgra Then
            p2y = maxass
        End If

        If p3y < ogy Then
            p3y = minass
        ElseIf (p3y >= ogy And p3y <= ogy + hgra) Then
            p3y = ((p3y - ogy) * scalayg) + minass
        ElseIf p3y > ogy + hgra Then
            p3y = maxass
        End If


        ' A row is written only when the first point has a real date and a value other than 0. A
        ' first value that really converts to exactly 0 is therefore dropped as well.
        If (data1 <> #1/1/1800# And p1y <> 0) Then ' Possono esistere valori dell'intensita = 0 sui weighted!!!!

            MMain.cmdsql = "INSERT INTO ElementiGrafici (RNTitolo, Tipo, DataP1, ValoreP1, DataP2, ValoreP2, DataP3, ValoreP3, Testo, Colore, Spessore, TipoVisualizzazione) VALUES (%n, %s, %d, %n, %d, %n, %d, %n, %s, %n, %n, %n) "

            ' The arguments must follow the placeholder order of the INSERT: %n, %s, %d, %n, and
            ' so on.
            MMain.SetParSQL(cmdsql, myrntitolo, tipoent, data1, p1y, data2, p2y, data3, p3y, MMain.CheckBlank(sttext) _
                            , lngcol, lngwid, tipovisg)

            dtcom = New OleDbCommand
            With dtcom
                .Connection = MMain.DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = MMain.cmdsql
                .ExecuteNonQuery()
            End With
            dtcom = Nothing
        End If

    End Sub

    ' GESTIONE DEI PULSANTI E DEI MENU

    ' ****************************************
    '*** Gestione della finestra superiore ***
    ' ****************************************

    ' Finestra all'Interno (DockWindow) oppure separata (UnDockWindow)

    Private Sub DockWindow_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DockWindow.CheckStateChanged
        On Error Resume Next
        ' DockWindow and UnDockWindow mirror each other. Setting the other button raises its
        ' handler, which sets this one to the state it already has, so the exchange stops after
        ' one round.
        If DockWindow.Checked Then
            ' While flagregen is False during Load, the buttons only follow the saved preference
            ' and the form is not reparented.
            If flagregen = True Then
                ImpostaMdiParent(Me, frmMain)
            End If
            UnDockWindow.Checked = False
        Else
            If flagregen = True Then
                ImpostaMdiParent(Me, Nothing)
            End If
            UnDockWindow.Checked = True
        End If

    End Sub

    'Utilizza/Genera Grafico Predefinito

    Private Sub ModelloPredefinito_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ch_modpredefinito.CheckStateChanged
        On Error Resume Next
        If ch_modpredefinito.Checked Then
            ch_modpredefinito.Image = My.Resources.CheckBoxHS
        Else
            ch_modpredefinito.Image = My.Resources.UnCheckBoxHS
        End If
    End Sub

    Private Sub UnDockWindow_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnDockWindow.CheckStateChanged
        On Error Resume Next
        If UnDockWindow.Checked Then
            If flagregen = True Then
                ImpostaMdiParent(Me, Nothing)
            End If
            DockWindow.Checked = False
        Else
            If flagregen = True Then
                ImpostaMdiParent(Me, frmMain)
            End If
            DockWindow.Checked = True
        End If
    End Sub

    Private Sub f_grafse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim abbreviazione As String
        Dim micro As String
        Dim mytooltip As New ToolTip

        fileportdema = ""
        ' Mono lays the two spacer separators out at their thin preferred width: a margin gives back
        ' the room of the date pickers that lie over them, so that the items after them can be clicked.
        If t_data2.Right > ToolStripSeparator10.Bounds.Right Then ToolStripSeparator10.Margin = New Padding(0, 0, t_data2.Right - ToolStripSeparator10.Bounds.Right, 0)

        If utente = "Marco Rossi" Or utente = "ALFA.SRV" Then
            redimw.Visible = True
        End If

        If LicDEMA Then
            VisualDEMA.Visible = True
            EditDatiDEMA.Visible = True
            ApriPortDEMA.Visible = True
            Separat_DEMA.Visible = True
        Else
            VisualDEMA.Visible = False
            EditDatiDEMA.Visible = False
            ApriPortDEMA.Visible = False
            Separat_DEMA.Visible = False
        End If

        ' False is stored here as 0 in an Integer.
        curcro = False

        valxperpan = 0
        flagnorepeat = 0 'Utilizzata per la gestione del Crocino del mouse

        mytooltip.AutoPopDelay = 2000
        mytooltip.ToolTipTitle = ""
        mytooltip.SetToolTip(area, "")

        ' flagregen stays False while Load fills the controls, so the dock handlers do not move
        ' the window between MDI parent and standalone.
        flagregen = False
        myrntitolo = rntitolo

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
        ' Setting the index raises combo2_SelectedIndexChanged, which moves t_data1 back six
        ' months from t_data2. This matches the default set just above.
        combo2.SelectedIndex = 5

        combo3.Items.Add("Candlestick")
        combo3.Items.Add("Lineare")
        combo3.Items.Add("Barre")
        combo3.Items.Add("Candlestick 1 Sett.")
        combo3.Items.Add("Barre 1 Sett.")
        combo3.Items.Add("Candlestick 1 Mese")
        combo3.Items.Add("Barre 1 Mese")
        combo3.Items.Add("Candlestick 1 Anno")
        combo3.Items.Add("Barre 1 Anno")
        combo3.SelectedIndex = 0

        combo1.Items.Add("RSI")
        combo1.Items.Add("ROC")
        combo1.Items.Add("MACD")
        combo1.Items.Add("Pista Ciclica")
        combo1.Items.Add("Stocastico")
        combo1.Items.Add("OBV")
        combo1.Items.Add("Volatilità Storica")
        combo1.Items.Add("ADX")
        combo1.SelectedIndex = 2

        If PreferenzeGenerali.GraficoUsaModelloPredefinito = 0 Then
            ch_modpredefinito.Checked = False
        Else
            ch_modpredefinito.Checked = True
        End If

        If PreferenzeGenerali.GraficoMDIChild = 0 Then
            DockWindow.Checked = False
            UnDockWindow.Checked = True
        Else
            DockWindow.Checked = True
            UnDockWindow.Checked = False
        End If

        If PreferenzeGenerali.GraficoRefreshCiclico = 0 Then
            CiclaRedraw.Checked = False
        Else
            CiclaRedraw.Checked = True
        End If

        If Not PreferenzeGenerali.VisualizzaPulsanteGrafico1 Then
            ButCursor.Visible = False
        Else
            ButCursor.Visible = True
        End If

        If Not PreferenzeGenerali.VisualizzaPulsanteGrafico2 Then
            SelectPTL.Visible = False
        Else
            SelectPTL.Visible = True
        End If

        If Not PreferenzeGenerali.VisualizzaPulsanteGrafico3 Then
            DeleteEnt.Visible = False
        Else
            DeleteEnt.Visible = True
        End If

        ' SetScreenDefault may replace the period, type and indicator chosen above with the saved
        ' screen defaults.
        SetScreenDefault()
        SetOptVisualizzazione()


        'Carico il combo 4 con i modelli grafici
        combo4.Items.Clear()
        ' The blank first entry allows no chart model to be selected.
        combo4.Items.Add(" ")

        For Each micro In My.Computer.FileSystem.GetFiles( _
                        path_db & "Modelli", _
                        Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "*.mgx")

            ' The folder path is skipped with +2, one for the separator and one because Mid is
            ' 1-based. The next line drops ".mgx". For example, "C:\db\Modelli\Base.mgx" with
            ' path_db "C:\db\" becomes "Base".
            abbreviazione = Mid(Trim(micro), Len(path_db & "Modelli") + 2)
            abbreviazione = Mid(abbreviazione, 1, Len(Trim(abbreviazione)) - 4)
            combo4.Items.Add(abbreviazione)
        Next

        ParametriATT = ReadParTitolo(myrntitolo)
        Me.Text = (ParametriATT.Nome & "  [" & ParametriATT.Paniere & "]")
        If ParametriATT.FlagTrading Then
            FlagTrading.Checked = True
        Else
            FlagTrading.Checked = False
        End If

        ' With the predefined model option on, the indicator and model of the security replace the
        ' screen defaults.
        If ch_modpredefinito.Checked Then
            combo1.Text = ParametriATT.PreferenzaTS
            flagregen = True
            combo4.Text = ParametriATT.ModelloGrafico30
        End If

        flagregen = True

    End Sub

    Private Sub SetScreenDefault()
        'Grafico a schermo intero oppure come finestra all'interno dell'MDI Form
        'Default secondo tipo di arriva (titoli, fondi, etc)

        If PreferenzeGenerali.GraficoScreenDefault = 1 Then

            ColorButton.ForeColor = Color.FromArgb(PreferenzeGenerali.GraficoScreenTitoli.ColoreEntita)

            ' SpessButton.Tag carries the line thickness. Any setting other than 1 gives thickness
            ' 2.
            If PreferenzeGenerali.GraficoScreenTitoli.SpessoreEntita = 1 Then
                SpessButton.Tag = 1
                SpessButton.Image = My.Resources.Spessore1
            Else
                SpessButton.Tag = 2
                SpessButton.Image = My.Resources.Spessore2
            End If

            combo2.Text = PreferenzeGenerali.GraficoScreenTitoli.Periodo
            combo3.Text = PreferenzeGenerali.GraficoScreenTitoli.Tipo
            combo1.Text = PreferenzeGenerali.GraficoScreenTitoli.Indicatore
            GraficoAvanzato = PreferenzeGenerali.GraficoTitoli
            GoTo 999
        End If

        If PreferenzeGenerali.GraficoScreenDefault = 2 Then

            ColorButton.ForeColor = Color.FromArgb(PreferenzeGenerali.GraficoScreenFondi.ColoreEntita)

            If PreferenzeGenerali.GraficoScreenFondi.SpessoreEntita = 1 Then
                SpessButton.Tag = 1
                SpessButton.Image = My.Resources.Spessore1
            Else
                SpessButton.Tag = 2
                SpessButton.Image = My.Resources.Spessore2
            End If

            combo2.Text = PreferenzeGenerali.GraficoScreenFondi.Periodo
            combo3.Text = PreferenzeGenerali.GraficoScreenFondi.Tipo
            combo1.Text = PreferenzeGenerali.GraficoScreenFondi.Indicatore
            GraficoAvanzato = PreferenzeGenerali.GraficoFondi

            GoTo 999
        End If

999:
        area.BackColor = Color.FromArgb(GraficoAvanzato.SfondoColore)

    End Sub


    Private Sub combo2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combo2.SelectedIndexChanged
        ' ******** GESTIONE INTERVALLO DI VALORI ********
        If combo2.Text = "1 Mese" Then
            ' Only t_data1 is moved. A later change to t_data2 does not recompute the start of the
            ' period until the selection changes again.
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

    ' ****************************************
    ' *** Disegno del Grafico             ***
    ' ****************************************

    ' The drawing sets every layout field that the mouse handlers read back. Heights are measured
    ' upward from the bottom of the area (pixel row = yarea - height), as in area_MouseMove:
    '   bar   = CInt((x - ogx) * scalax) + (numval - numval2 - stepdt)
    '   price = (yarea - y - ogy) * scalayg + minass
    '   volume = (yarea - y - ovy) * scalayv,  indicator = ((yarea - y - oiy) + hind / 2) * scalayi + minind
    ' XBarra, YPrezzo, YVolume and YIndicatore below are the exact inverses of these.
    Private WithEvents DocStampa As New System.Drawing.Printing.PrintDocument
    Dim FontGrafico As New Font("Arial", 7.0F)
    Dim vmmv() As Single            ' media mobile del volume
    Dim vbolsu() As Single          ' Bollinger superiore
    Dim vbolgiu() As Single         ' Bollinger inferiore
    Dim vpsar() As Single           ' Parabolic SAR

    Private Sub area_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles area.Paint
        DisegnaGrafico(e.Graphics, area.ClientRectangle)
    End Sub

    ''' <summary>
    ''' Draws the whole chart into rett of g: the screen (area.Paint, and area.DrawToBitmap for the
    ''' saved image) and the printed page use this one routine.
    ''' </summary>
    Private Sub DisegnaGrafico(ByVal g As Graphics, ByVal rett As Rectangle)
        On Error Resume Next
        g.TranslateTransform(rett.X, rett.Y)
        g.FillRectangle(New SolidBrush(Color.FromArgb(GraficoAvanzato.SfondoColore)), 0, 0, rett.Width, rett.Height)
        CaricaGrafico(rett.Width, rett.Height)
        DisegnaGriglia(g)
        g.SetClip(New RectangleF(ogx, yarea - ovy - hvol, lgra + 1, hvol + 1))
        DisegnaVolume(g)
        g.SetClip(New RectangleF(ogx, yarea - oiy - hind / 2, lgra + 1, hind + 1))
        DisegnaIndicatore(g)
        g.SetClip(New RectangleF(ogx, yarea - ogy - hgra, lgra + 1, hgra + 1))
        DisegnaPrezzi(g)
        DisegnaMedie(g)
        DisegnaSLTP(g)
        DisegnaOperazioni(g)
        DisegnaEntita(g)
        g.ResetClip()
        DisegnaAssi(g)
        g.ResetTransform()
    End Sub

    ''' <summary>
    ''' Reads the quotes of the chosen period (with enough earlier bars for the averages and the
    ''' indicator), computes indicator, signals and averages, and sets the layout fields for a
    ''' drawing of larg x alt pixels.
    ''' </summary>
    Private Sub CaricaGrafico(ByVal larg As Integer, ByVal alt As Integer)
        Dim ggind As Integer, i As Integer, topind As Long, margine As Single
        Dim periodi() As Integer

        ' Colour of the axes and pane shares from the chart settings. A missing or broken split
        ' (each share at least 3, as the scrollbar drag keeps them) falls back to 70/20/10, and the
        ' price pane always takes the rest, so the three always sum to 100.
        AssiColore = GraficoAvanzato.AssiColore
        AreaPercentualeYIndicatore = GraficoAvanzato.AreaPercentualeYIndicatore
        AreaPercentualeYVolume = GraficoAvanzato.AreaPercentualeYVolume
        If AreaPercentualeYIndicatore < 3 Or AreaPercentualeYVolume < 3 Or AreaPercentualeYIndicatore + AreaPercentualeYVolume > 80 Then
            AreaPercentualeYIndicatore = 20
            AreaPercentualeYVolume = 10
        End If
        AreaPercentualeYGrafico = 100 - AreaPercentualeYIndicatore - AreaPercentualeYVolume

        ' Bars needed before the first shown one, turned into calendar days for the bar type.
        periodi = New Integer() {IIf(ParametriATT.AttivazioneMM1, ParametriATT.GGMediaM1, 0), IIf(ParametriATT.AttivazioneMM2, ParametriATT.GGMediaM2, 0), _
            IIf(ParametriATT.AttivazioneMM3, ParametriATT.GGMediaM3, 0), ParametriATT.GGMediaVolume, ParametriATT.GGBaseBollinger, _
            ParametriATT.GGBaseRSI + ParametriATT.GGMediaMRSI, ParametriATT.GGBaseROC + ParametriATT.GGMediaMROC, 26 + ParametriATT.GGMediaMMACD, _
            ParametriATT.GGPistaC + ParametriATT.GGMediaPistaC, ParametriATT.GGBaseStocastico + ParametriATT.GGMediaStocastico, ParametriATT.GGMediaOBV, _
            ParametriATT.GGBaseVolatilita + ParametriATT.GGMediaVolatilita, 2 * ParametriATT.GGBaseADX + ParametriATT.GGMediaADX, _
            ParametriATT.TSPrGGMediaM1, ParametriATT.TSPrGGMediaM2}
        ggind = 0
        For i = 0 To periodi.Length - 1
            If periodi(i) > ggind Then ggind = periodi(i)
        Next
        ggind = ggind + 10
        If combo3.SelectedIndex = 3 Or combo3.SelectedIndex = 4 Then
            ggind = ggind * 7
        ElseIf combo3.SelectedIndex = 5 Or combo3.SelectedIndex = 6 Then
            ggind = ggind * 31
        ElseIf combo3.SelectedIndex = 7 Or combo3.SelectedIndex = 8 Then
            ggind = ggind * 366
        Else
            ggind = ggind * 7 / 5 + 5
        End If

        ' The last loaded bar is the last one shown, so stepdt is 0.
        stepdt = 0
        tipovisg = combo3.SelectedIndex
        dtini = t_data1.Value.Date
        dtfin = t_data2.Value.Date
        dtini2 = DateAdd(DateInterval.Day, -ggind, t_data1.Value.Date)
        If ParametriATT.TipoMetastock Then
            RiempiVettMS()
        Else
            RiempiVett()
        End If
        If numval2 > numval Then numval2 = numval
        If numval2 <= 0 Then
            numval2 = 0
            minass = 0
            maxass = 1
            maxvol = 0
        End If

        ' Layout: the volume pane at the bottom above the band of the dates, the price pane over
        ' it, the indicator pane at the top under the title. The border rows yarea - ogy and
        ' yarea - (oiy - hind/2) are those the scrollbar drag of area_MouseUp turns back into the
        ' shares: ogy = yarea * volume% / 100, oiy - hind/2 = yarea - yarea * indicator% / 100.
        yarea = alt
        xarea = larg
        ogx = IIf(GraficoAvanzato.AsseYSxTestoPlot, 60, 10)
        lgra = larg - ogx - IIf(GraficoAvanzato.AsseYDxTestoPlot, 60, 10)
        If lgra < 10 Then lgra = 10
        ovy = 16
        ogy = CLng(yarea * AreaPercentualeYVolume / 100)
        hvol = ogy - ovy - 4
        If hvol < 4 Then hvol = 4
        topind = CLng(yarea * AreaPercentualeYIndicatore / 100)
        hind = topind - 18
        If hind Mod 2 = 1 Then hind = hind - 1
        If hind < 4 Then hind = 4
        oiy = yarea - topind + hind / 2
        hgra = (yarea - topind) - ogy - 6
        If hgra < 10 Then hgra = 10

        ik = numval
        stitolog = ParametriATT.Nome & "  [" & ParametriATT.Paniere & "]   " & combo3.Text
        CalcIndicatore()
        RiempiVSTS()
        CalcolaMedie()

        ' Bollinger bands widen the price range when shown; then a small margin above and below.
        If GraficoAvanzato.BollingerPlot Then
            For i = numval - numval2 - stepdt + 1 To numval - stepdt
                If vbolsu(i) > maxass Then maxass = vbolsu(i)
                If vbolgiu(i) < minass And vbolgiu(i) > 0 Then minass = vbolgiu(i)
            Next
        End If
        margine = (maxass - minass) * 0.03
        If margine <= 0 Then margine = Math.Max(Math.Abs(maxass) * 0.01, 0.01)
        minass = minass - margine
        maxass = maxass + margine
        scalayg = (maxass - minass) / hgra
        If maxvol <= 0 Then maxvol = 1
        scalayv = maxvol / hvol
        If scalayi = 0 Then scalayi = 1
        scalax = (numval2 + 1 + GraficoAvanzato.AreaSbalzoNumeroGiorni) / lgra
    End Sub

    ''' <summary>
    ''' Moving averages of the price (simple, over GGMediaM1-3 bars, into MediaM1-3 for the chart
    ''' and the CSV export), of the volume, Bollinger bands, Parabolic SAR and the equity line of
    ''' the main trading system. They come after CalcIndicatore and RiempiVSTS, which use
    ''' MediaM1 and MediaM2 as working space.
    ''' </summary>
    Private Sub CalcolaMedie()
        Dim i As Integer, j As Integer, s As Double, q As Double, n As Integer
        Dim af As Single, ep As Single, rialzo As Boolean, pos As Integer, cifra As Integer

        ReDim vmmv(numval + 1), vbolsu(numval + 1), vbolgiu(numval + 1), vpsar(numval + 1)
        For i = 1 To numval
            VettDatiGiorno(i).MediaM1 = MediaSemplice(i, ParametriATT.GGMediaM1)
            VettDatiGiorno(i).MediaM2 = MediaSemplice(i, ParametriATT.GGMediaM2)
            VettDatiGiorno(i).MediaM3 = MediaSemplice(i, ParametriATT.GGMediaM3)
            n = ParametriATT.GGMediaVolume
            If n > 0 And i >= n Then
                s = 0
                For j = i - n + 1 To i
                    s = s + VettDatiGiorno(j).Volume
                Next
                vmmv(i) = s / n
            End If
            n = ParametriATT.GGBaseBollinger
            If n > 1 And i >= n Then
                s = MediaSemplice(i, n)
                q = 0
                For j = i - n + 1 To i
                    q = q + (VettDatiGiorno(j).Chiusura - s) ^ 2
                Next
                q = Math.Sqrt(q / n) * IIf(ParametriATT.NSTDDEVBollinger > 0, ParametriATT.NSTDDEVBollinger, 2)
                vbolsu(i) = s + q
                vbolgiu(i) = s - q
            End If
        Next

        ' Parabolic SAR, step 0.02 up to 0.2.
        If numval > 1 Then
            rialzo = VettDatiGiorno(2).Chiusura >= VettDatiGiorno(1).Chiusura
            af = 0.02
            vpsar(1) = IIf(rialzo, Prezzo(1, 2), Prezzo(1, 1))
            ep = IIf(rialzo, Prezzo(1, 1), Prezzo(1, 2))
            For i = 2 To numval
                vpsar(i) = vpsar(i - 1) + af * (ep - vpsar(i - 1))
                If rialzo Then
                    vpsar(i) = Math.Min(vpsar(i), Math.Min(Prezzo(i - 1, 2), Prezzo(Math.Max(i - 2, 1), 2)))
                    If Prezzo(i, 2) < vpsar(i) Then
                        rialzo = False : vpsar(i) = ep : ep = Prezzo(i, 2) : af = 0.02
                    ElseIf Prezzo(i, 1) > ep Then
                        ep = Prezzo(i, 1) : af = Math.Min(af + 0.02, 0.2)
                    End If
                Else
                    vpsar(i) = Math.Max(vpsar(i), Math.Max(Prezzo(i - 1, 1), Prezzo(Math.Max(i - 2, 1), 1)))
                    If Prezzo(i, 1) > vpsar(i) Then
                        rialzo = True : vpsar(i) = ep : ep = Prezzo(i, 1) : af = 0.02
                    ElseIf Prezzo(i, 2) < ep Then
                        ep = Prezzo(i, 2) : af = Math.Min(af + 0.02, 0.2)
                    End If
                End If
            Next
        End If

        ' Equity line of the main TS (units digit of SegnaliTS: 1 buy, 2 sell), in price units: it
        ' starts at the close of the first buy and follows the long (and, with Long+Short, the
        ' short) positions, less the percent commissions; out of the market it keeps its value,
        ' from which the next buy goes on. -1000000 marks the bars before it.
        pos = 0
        For i = 1 To numval
            VettDatiGiorno(i).EquityL = -1000000
            If pos <> 0 Then
                VettDatiGiorno(i).EquityL = VettDatiGiorno(i - 1).EquityL * (1 + pos * (VettDatiGiorno(i).Chiusura / VettDatiGiorno(i - 1).Chiusura - 1))
            End If
            cifra = IIf(VettDatiGiorno(i).SegnaliTS > 0, VettDatiGiorno(i).SegnaliTS Mod 10, 0)
            If cifra = 1 And pos <> 1 Then
                If pos = 0 Then VettDatiGiorno(i).EquityL = IIf(i > 1 AndAlso VettDatiGiorno(i - 1).EquityL <> -1000000, VettDatiGiorno(i - 1).EquityL, VettDatiGiorno(i).Chiusura)
                pos = 1
                VettDatiGiorno(i).EquityL = VettDatiGiorno(i).EquityL * (1 - (ParametriATT.TSCommissInPerc + ParametriATT.TSCommissOutPerc) / 100)
            ElseIf cifra = 2 And pos = 1 Then
                pos = IIf(GraficoAvanzato.EquityLineLongShort, -1, 0)
                VettDatiGiorno(i).EquityL = VettDatiGiorno(i).EquityL * (1 - (ParametriATT.TSCommissInPerc + ParametriATT.TSCommissOutPerc) / 100)
            End If
            If pos = 0 And i > 1 Then
                If VettDatiGiorno(i - 1).EquityL <> -1000000 Then VettDatiGiorno(i).EquityL = VettDatiGiorno(i - 1).EquityL
            End If
        Next
    End Sub

    Private Function MediaSemplice(ByVal i As Integer, ByVal n As Integer) As Single
        Dim j As Integer, s As Double
        If n <= 0 Or i < n Then Return 0
        For j = i - n + 1 To i
            s = s + VettDatiGiorno(j).Chiusura
        Next
        Return s / n
    End Function

    ' Price of bar i: 1 high, 2 low, 3 open, 4 close; a missing high, low or open (0) is the close.
    Private Function Prezzo(ByVal i As Integer, ByVal tipo As Integer) As Single
        Dim v As Single
        With VettDatiGiorno(i)
            v = Choose(tipo, .Massimo, .Minimo, .Apertura, .Chiusura)
            If v = 0 Then v = .Chiusura
        End With
        Return v
    End Function

    ' Column of bar i (fractional bars allowed).
    Private Function XBarra(ByVal i As Single) As Single
        Return ogx + (i - (numval - numval2 - stepdt)) / scalax
    End Function

    ' Row of a price in the price pane.
    Private Function YPrezzo(ByVal v As Single) As Single
        Return yarea - ogy - (v - minass) / scalayg
    End Function

    ' Row of a volume in the volume pane.
    Private Function YVolume(ByVal v As Double) As Single
        Return yarea - ovy - v / scalayv
    End Function

    ' Row of a value in the indicator pane.
    Private Function YIndicatore(ByVal v As Single) As Single
        Return yarea - (oiy - hind / 2) - (v - minind) / scalayi
    End Function

    ''' <summary>
    ''' Bar position of a date: exact on the dates of the bars (the dates the entities are stored
    ''' with), interpolated between two bars, extrapolated by the mean bar length outside.
    ''' </summary>
    Private Function IndiceData(ByVal d As Date) As Single
        Dim i As Integer, passo As Double
        If numval < 1 Then Return 0
        passo = 1
        If numval > 1 Then passo = (VettDatiGiorno(numval).Data - VettDatiGiorno(1).Data).TotalDays / (numval - 1)
        If passo <= 0 Then passo = 1
        If d <= VettDatiGiorno(1).Data Then Return 1 - (VettDatiGiorno(1).Data - d).TotalDays / passo
        If d >= VettDatiGiorno(numval).Data Then Return numval + (d - VettDatiGiorno(numval).Data).TotalDays / passo
        For i = 2 To numval
            If VettDatiGiorno(i).Data >= d Then
                Return i - 1 + (d - VettDatiGiorno(i - 1).Data).TotalDays / (VettDatiGiorno(i).Data - VettDatiGiorno(i - 1).Data).TotalDays
            End If
        Next
        Return numval
    End Function

    ' Pen of an ARGB colour; style 0-4 = Solid, Dash, Dot, DashDot, DashDotDot (as f_editoptgra offers them).
    Private Function Penna(ByVal colore As Integer, ByVal spessore As Single, Optional ByVal stile As Integer = 0) As Pen
        Penna = New Pen(Color.FromArgb(colore), IIf(spessore < 1, 1, spessore))
        If stile > 0 And stile <= 4 Then Penna.DashStyle = CType(stile, Drawing2D.DashStyle)
    End Function

    ''' <summary>
    ''' Line through the shown bars of a series: riquadro 1 price pane (0 = no value), 2 indicator
    ''' pane, 3 volume pane.
    ''' </summary>
    Private Sub DisegnaSerie(ByVal g As Graphics, ByVal p As Pen, ByVal v() As Single, ByVal riquadro As Integer)
        Dim i As Integer, punti As New List(Of PointF)
        For i = Math.Max(numval - numval2 - stepdt + 1, 1) To numval - stepdt
            If riquadro = 2 Then
                punti.Add(New PointF(XBarra(i), YIndicatore(v(i))))
            ElseIf v(i) <> 0 And v(i) <> -1000000 Then
                punti.Add(New PointF(XBarra(i), IIf(riquadro = 3, YVolume(v(i)), YPrezzo(v(i)))))
            End If
        Next
        If punti.Count > 1 Then g.DrawLines(p, punti.ToArray())
        p.Dispose()
    End Sub

    ' One field of every bar as an array for DisegnaSerie.
    Private Function Campo(ByVal nome As String) As Single()
        Dim v(numval + 1) As Single, i As Integer
        For i = 1 To numval
            Select Case nome
                Case "MediaM1" : v(i) = VettDatiGiorno(i).MediaM1
                Case "MediaM2" : v(i) = VettDatiGiorno(i).MediaM2
                Case "MediaM3" : v(i) = VettDatiGiorno(i).MediaM3
                Case "Indicatore" : v(i) = VettDatiGiorno(i).Indicatore
                Case "IndicatoreMM" : v(i) = VettDatiGiorno(i).IndicatoreMM
                Case "EquityL" : v(i) = VettDatiGiorno(i).EquityL
                Case Else : v(i) = VettDatiGiorno(i).Chiusura
            End Select
        Next
        Return v
    End Function

    ' Small triangle pointing up (buy) or down (sell) with its tip at x, y.
    Private Sub DisegnaFreccia(ByVal g As Graphics, ByVal colore As Color, ByVal x As Single, ByVal y As Single, ByVal su As Boolean)
        Dim d As Single = IIf(su, 7, -7)
        g.FillPolygon(New SolidBrush(colore), New PointF() {New PointF(x, y), New PointF(x - 4, y + d), New PointF(x + 4, y + d)})
    End Sub

    ' Candles, OHLC bars or the line of the closes (combo3: 1 line, 2/4/6/8 bars, the others candles),
    ' the signals of the main trading system and the DEMA signals.
    Private Sub DisegnaPrezzi(ByVal g As Graphics)
        Dim i As Integer, x As Single, w As Single, yo As Single, yc As Single, su As Boolean, pb As Pen
        Dim cifra As Integer, k As Integer

        If numval2 <= 0 Then Exit Sub
        w = Math.Max(0.3 / scalax, 1)
        If combo3.SelectedIndex = 1 Then
            DisegnaSerie(g, Penna(GraficoAvanzato.GraficoLineareColore, GraficoAvanzato.GraficoLineareSpessore), Campo("Chiusura"), 1)
        End If
        For i = Math.Max(numval - numval2 - stepdt + 1, 1) To numval - stepdt
            x = XBarra(i)
            yo = YPrezzo(Prezzo(i, 3))
            yc = YPrezzo(Prezzo(i, 4))
            If combo3.SelectedIndex = 2 Or combo3.SelectedIndex = 4 Or combo3.SelectedIndex = 6 Or combo3.SelectedIndex = 8 Then
                pb = Penna(GraficoAvanzato.GraficoBarreColore, 1)
                g.DrawLine(pb, x, YPrezzo(Prezzo(i, 1)), x, YPrezzo(Prezzo(i, 2)))
                g.DrawLine(pb, x - w, yo, x, yo)
                g.DrawLine(pb, x, yc, x + w, yc)
                pb.Dispose()
            ElseIf combo3.SelectedIndex <> 1 Then
                su = Prezzo(i, 4) >= Prezzo(i, 3)
                pb = Penna(IIf(su, GraficoAvanzato.GraficoCandeleColoreBorderUp, GraficoAvanzato.GraficoCandeleColoreBorderDown), 1)
                g.DrawLine(pb, x, YPrezzo(Prezzo(i, 1)), x, YPrezzo(Prezzo(i, 2)))
                g.FillRectangle(New SolidBrush(Color.FromArgb(IIf(su, GraficoAvanzato.GraficoCandeleColoreFillUp, GraficoAvanzato.GraficoCandeleColoreFillDown))), x - w, Math.Min(yo, yc), 2 * w, Math.Max(Math.Abs(yc - yo), 1))
                g.DrawRectangle(pb, x - w, Math.Min(yo, yc), 2 * w, Math.Max(Math.Abs(yc - yo), 1))
                pb.Dispose()
            End If
            ' Main trading system: units digit of SegnaliTS, 1 buy under the low, 2 sell over the high.
            If ParametriATT.AttivazioneTSPr And GraficoAvanzato.TSPrincipalePlot And VettDatiGiorno(i).SegnaliTS > 0 Then
                cifra = VettDatiGiorno(i).SegnaliTS Mod 10
                If cifra = 1 Then DisegnaFreccia(g, Color.FromArgb(GraficoAvanzato.TSPrincipaleBuyColore), x, YPrezzo(Prezzo(i, 2)) + 3, True)
                If cifra = 2 Then DisegnaFreccia(g, Color.FromArgb(GraficoAvanzato.TSPrincipaleSellColore), x, YPrezzo(Prezzo(i, 1)) - 3, False)
            End If
        Next
        If VisualDEMA.Checked Then
            For k = 0 To NumOpeDEMA - 1
                i = Math.Round(IndiceData(VettDtDEMA(k)))
                If i >= 1 And i <= numval Then DisegnaFreccia(g, IIf(VettOpeDEMA(k) = 1, Color.Blue, Color.Orange), XBarra(i), YPrezzo(Prezzo(i, IIf(VettOpeDEMA(k) = 1, 2, 1))) + IIf(VettOpeDEMA(k) = 1, 12, -12), VettOpeDEMA(k) = 1)
            Next
        End If
    End Sub

    ' Moving averages, Bollinger bands, Parabolic SAR, pivot levels and equity line.
    Private Sub DisegnaMedie(ByVal g As Graphics)
        Dim i As Integer, livelli() As Single, colori() As Integer
        If numval2 <= 0 Then Exit Sub
        If ParametriATT.AttivazioneMM1 Then DisegnaSerie(g, Penna(GraficoAvanzato.GraficoMediaMobile1Colore, 1, GraficoAvanzato.GraficoMediaMobile1Stile), Campo("MediaM1"), 1)
        If ParametriATT.AttivazioneMM2 Then DisegnaSerie(g, Penna(GraficoAvanzato.GraficoMediaMobile2Colore, 1, GraficoAvanzato.GraficoMediaMobile2Stile), Campo("MediaM2"), 1)
        If ParametriATT.AttivazioneMM3 Then DisegnaSerie(g, Penna(GraficoAvanzato.GraficoMediaMobile3Colore, 1, GraficoAvanzato.GraficoMediaMobile3Stile), Campo("MediaM3"), 1)
        If GraficoAvanzato.BollingerPlot Then
            DisegnaSerie(g, Penna(GraficoAvanzato.BollingerColore, 1, GraficoAvanzato.BollingerStile), vbolsu, 1)
            DisegnaSerie(g, Penna(GraficoAvanzato.BollingerColore, 1, GraficoAvanzato.BollingerStile), vbolgiu, 1)
        End If
        If GraficoAvanzato.PSARPlot Then
            For i = Math.Max(numval - numval2 - stepdt + 1, 1) To numval - stepdt
                g.FillEllipse(New SolidBrush(Color.FromArgb(GraficoAvanzato.PSARColore)), XBarra(i) - 1.5F, YPrezzo(vpsar(i)) - 1.5F, 3, 3)
            Next
        End If
        If GraficoAvanzato.PivotPlot Then
            livelli = New Single() {ValPivot1S, ValPivot1R, ValPivot2S, ValPivot2R, ValPivot3S, ValPivot3R}
            colori = New Integer() {GraficoAvanzato.PivotColore1, GraficoAvanzato.PivotColore2, GraficoAvanzato.PivotColore3}
            For i = 0 To 5
                g.DrawLine(Penna(colori(i \ 2), 1, 1), ogx, YPrezzo(livelli(i)), ogx + lgra, YPrezzo(livelli(i)))
                g.DrawString(IIf(i Mod 2 = 0, "S", "R") & (i \ 2 + 1), FontGrafico, New SolidBrush(Color.FromArgb(colori(i \ 2))), ogx + 2, YPrezzo(livelli(i)) - 11)
            Next
        End If
        If GraficoAvanzato.EquityLinePlot Then
            DisegnaSerie(g, Penna(GraficoAvanzato.EquityLineColore, GraficoAvanzato.EquityLineSpessore, GraficoAvanzato.EquityLineStile), Campo("EquityL"), 1)
        End If
    End Sub

    ' Volume bars and their moving average.
    Private Sub DisegnaVolume(ByVal g As Graphics)
        Dim i As Integer, w As Single, br As New SolidBrush(Color.FromArgb(GraficoAvanzato.VolumeColore))
        If numval2 <= 0 Then Exit Sub
        w = Math.Max(0.3 / scalax, 0.5)
        For i = Math.Max(numval - numval2 - stepdt + 1, 1) To numval - stepdt
            g.FillRectangle(br, XBarra(i) - w, YVolume(VettDatiGiorno(i).Volume), 2 * w, CSng(VettDatiGiorno(i).Volume / scalayv))
        Next
        If ParametriATT.GGMediaVolume > 0 Then DisegnaSerie(g, Penna(GraficoAvanzato.VolumeMediaMobileColore, GraficoAvanzato.VolumeMediaMobileSpessore), vmmv, 3)
    End Sub

    ' The indicator that CalcIndicatore computed (line, or bars from zero) with its average, the
    ' reference lines and the signals of the secondary trading system (digit tind of SegnaliTS).
    Private Sub DisegnaIndicatore(ByVal g As Graphics)
        Dim i As Integer, base As Single, cifra As Integer, w As Single
        If numval2 <= 0 Then Exit Sub
        base = IIf(minind < 0 And maxind > 0, 0, minind)
        If tind = 1 Or tind = 5 Then
            g.DrawLine(Penna(AssiColore, 1, 2), ogx, YIndicatore(30), ogx + lgra, YIndicatore(30))
            g.DrawLine(Penna(AssiColore, 1, 2), ogx, YIndicatore(70), ogx + lgra, YIndicatore(70))
        ElseIf base = 0 Then
            g.DrawLine(Penna(AssiColore, 1, 2), ogx, YIndicatore(0), ogx + lgra, YIndicatore(0))
        End If
        If GraficoAvanzato.IndicatoreBarre Then
            w = Math.Max(0.3 / scalax, 0.5)
            For i = Math.Max(numval - numval2 - stepdt + 1, 1) To numval - stepdt
                g.FillRectangle(New SolidBrush(Color.FromArgb(GraficoAvanzato.IndicatoreColore)), XBarra(i) - w, Math.Min(YIndicatore(VettDatiGiorno(i).Indicatore), YIndicatore(base)), 2 * w, Math.Abs(YIndicatore(VettDatiGiorno(i).Indicatore) - YIndicatore(base)))
            Next
        Else
            DisegnaSerie(g, Penna(GraficoAvanzato.IndicatoreColore, GraficoAvanzato.IndicatoreSpessore), Campo("Indicatore"), 2)
        End If
        DisegnaSerie(g, Penna(GraficoAvanzato.IndicatoreMediaMobileColore, 1, GraficoAvanzato.IndicatoreMediaMobileStile), Campo("IndicatoreMM"), 2)
        If ParametriATT.AttivazioneTSSec And GraficoAvanzato.TSSecondarioPlot Then
            For i = Math.Max(numval - numval2 - stepdt + 1, 1) To numval - stepdt
                If VettDatiGiorno(i).SegnaliTS > 0 Then
                    cifra = (VettDatiGiorno(i).SegnaliTS \ CInt(10 ^ tind)) Mod 10
                    If cifra = 1 Then DisegnaFreccia(g, Color.FromArgb(GraficoAvanzato.TSSecondarioBuyColore), XBarra(i), YIndicatore(VettDatiGiorno(i).Indicatore) + 2, True)
                    If cifra = 2 Then DisegnaFreccia(g, Color.FromArgb(GraficoAvanzato.TSSecondarioSellColore), XBarra(i), YIndicatore(VettDatiGiorno(i).Indicatore) - 2, False)
                End If
            Next
        End If
    End Sub

    ' Stop-loss and take-profit levels of the title (SLeTP): active ones if SLTPOn, inactive
    ' (dashed) if SLTPOff, across the whole pane if SLTPEstesi or else on its last fifth.
    Private Sub DisegnaSLTP(ByVal g As Graphics)
        Dim r As DataRow, attivo As Boolean, colore As Integer, y As Single, x0 As Single
        For Each r In LeggiTabella(DBConnessione2, "SELECT Tipo, Valore, Attivo FROM SLeTP WHERE RNTitolo=?", myrntitolo).Rows
            attivo = CBool(r("Attivo"))
            If (attivo And GraficoAvanzato.SLTPOn) Or (Not attivo And GraficoAvanzato.SLTPOff) Then
                colore = IIf(Trim(r("Tipo") & "") = ">", GraficoAvanzato.SLTPColoreTP, GraficoAvanzato.SLTPColoreSL)
                y = YPrezzo(r("Valore"))
                x0 = IIf(GraficoAvanzato.SLTPEstesi, ogx, ogx + lgra * 0.8)
                g.DrawLine(Penna(colore, IIf(attivo, 2, 1), IIf(attivo, 0, 1)), x0, y, ogx + lgra, y)
                g.DrawString(IIf(Trim(r("Tipo") & "") = ">", "TP ", "SL ") & Format(r("Valore"), "0.000"), FontGrafico, New SolidBrush(Color.FromArgb(colore)), x0, y - 11)
            End If
        Next
    End Sub

    ' Buy (A) and sell (V) operations of the title in the active portfolio, at date and price.
    Private Sub DisegnaOperazioni(ByVal g As Graphics)
        Dim r As DataRow, x As Single, y As Single, acq As Boolean
        If Not GraficoAvanzato.OperazioniPlot Or numval2 <= 0 Then Exit Sub
        For Each r In LeggiTabella(DBConnessione2, "SELECT DtQuota, Tipo, ValQuota FROM Operazioni WHERE RNTitolo=? AND RNPortafoglio=?", myrntitolo, rnportafoglio).Rows
            acq = Trim(r("Tipo") & "") = "A"
            x = XBarra(IndiceData(r("DtQuota")))
            y = YPrezzo(r("ValQuota"))
            DisegnaFreccia(g, Color.FromArgb(IIf(acq, GraficoAvanzato.OperazioniBuyColore, GraficoAvanzato.OperazioniSellColore)), x, IIf(acq, y + 2, y - 2), acq)
            g.DrawString(IIf(acq, "A", "V"), FontGrafico, New SolidBrush(Color.FromArgb(IIf(acq, GraficoAvanzato.OperazioniBuyColore, GraficoAvanzato.OperazioniSellColore))), x + 4, IIf(acq, y + 4, y - 14))
        Next
    End Sub

    ''' <summary>
    ''' The entities of ElementiGrafici stored for this title and bar type, each drawn as the tool
    ''' that made it defines it (points are stored as date and price), coloured with its own
    ''' colour and thickness; shown as the flags of the chart say.
    ''' </summary>
    Private Sub DisegnaEntita(ByVal g As Graphics)
        Dim r As DataRow, tipo As String, p As Pen, c As StructColorRGB, k As Integer, f As Single
        Dim x1, h1, x2, h2, x3, h3, xa, ha, xb, hb, m As Single
        Dim fib() As Single = {0, 0.236, 0.382, 0.5, 0.618, 1}
        Dim fan() As Single = {0.382, 0.5, 0.618}

        If numval2 <= 0 Then Exit Sub
        For Each r In LeggiTabella(DBConnessione2, "SELECT Tipo, DataP1, ValoreP1, DataP2, ValoreP2, DataP3, ValoreP3, Testo, Colore, Spessore FROM ElementiGrafici WHERE RNTitolo=? AND TipoVisualizzazione=? ORDER BY RN", myrntitolo, tipovisg).Rows
            tipo = Trim(UCase(r("Tipo") & ""))
            If tipo = "RFIB" Then
                If Not GraficoAvanzato.FibonacciLinePlot Then Continue For
            ElseIf tipo = "FGAN" Then
                If Not GraficoAvanzato.FibonacciFanPlot And Not GraficoAvanzato.FibonacciFanIncrociatiPlot Then Continue For
            ElseIf Not GraficoAvanzato.EntitaPlot Then
                Continue For
            End If
            c = LongToRGB(r("Colore"))
            p = New Pen(Color.FromArgb(c.r, c.g, c.b), IIf(r("Spessore") < 1, 1, r("Spessore")))
            ' Points as columns and heights from the bottom (the coordinates VerifyLine clips).
            x1 = XBarra(IndiceData(r("DataP1"))) : h1 = ogy + (r("ValoreP1") - minass) / scalayg
            x2 = XBarra(IndiceData(r("DataP2"))) : h2 = ogy + (r("ValoreP2") - minass) / scalayg
            x3 = XBarra(IndiceData(r("DataP3"))) : h3 = ogy + (r("ValoreP3") - minass) / scalayg
            m = IIf(x2 <> x1, (h2 - h1) / (x2 - x1), 0)
            Select Case tipo
                Case "LINE", "LALL"                     ' trendline semplice
                    LineaEntita(g, p, x1, h1, x2, h2)
                Case "LATU"                             ' estesa all'infinito
                    If x2 = x1 Then
                        LineaEntita(g, p, x1, ogy, x1, ogy + hgra)
                    Else
                        LineaEntita(g, p, ogx, h1 + m * (ogx - x1), ogx + lgra, h1 + m * (ogx + lgra - x1))
                    End If
                Case "LPSM", "LPSB"                     ' a sbalzo: fino alla data del terzo punto
                    xb = Math.Max(x2, x3)
                    LineaEntita(g, p, x1, h1, xb, h1 + m * (xb - x1))
                Case "LALM"                             ' a doppio sbalzo: prolungata anche a sinistra
                    xb = Math.Max(x2, x3)
                    xa = x1 - (xb - x2)
                    LineaEntita(g, p, xa, h1 + m * (xa - x1), xb, h1 + m * (xb - x1))
                Case "LPAR"                             ' due parallele, la seconda per il terzo punto
                    LineaEntita(g, p, x1, h1, x2, h2)
                    ha = h3 - (h1 + m * (x3 - x1))
                    LineaEntita(g, p, x1, h1 + ha, x2, h2 + ha)
                Case "LORI"                             ' orizzontale, sbalzo di metà a sinistra
                    LineaEntita(g, p, x1 - (x2 - x1) / 2, h1, x2, h1)
                Case "LVER"                             ' verticale, sbalzo di metà in basso
                    g.DrawLine(p, x1, yarea - (h1 - (h2 - h1) / 2), x1, yarea - h2)
                Case "LORT"                             ' orizzontale infinita
                    g.DrawLine(p, ogx, yarea - h1, ogx + lgra, yarea - h1)
                Case "LVET"                             ' verticale infinita, su tutta l'altezza
                    g.ResetClip()
                    If x1 >= ogx And x1 <= ogx + lgra Then g.DrawLine(p, x1, 0, x1, yarea)
                    g.SetClip(New RectangleF(ogx, yarea - ogy - hgra, lgra + 1, hgra + 1))
                Case "RETT"
                    g.DrawRectangle(p, Math.Min(x1, x2), yarea - Math.Max(h1, h2), Math.Abs(x2 - x1), Math.Abs(h2 - h1))
                Case "CIRC"                             ' centro e punto della circonferenza
                    f = Math.Sqrt((x2 - x1) ^ 2 + (h2 - h1) ^ 2)
                    g.DrawEllipse(p, x1 - f, yarea - h1 - f, 2 * f, 2 * f)
                Case "LABQ"                             ' punto di prezzo
                    g.FillRectangle(New SolidBrush(p.Color), x1 - 2, yarea - h1 - 2, 5, 5)
                    g.DrawString(Format(r("ValoreP1"), "0.000"), FontGrafico, New SolidBrush(p.Color), x1 + 4, yarea - h1 - 12)
                Case "TEXT"
                    g.DrawString(Trim(r("Testo") & ""), FontGrafico, New SolidBrush(p.Color), x1, yarea - h1)
                Case "RFIB"                             ' ritracciamenti dal minimo (secondo punto)
                    For k = 0 To fib.Length - 1
                        ha = h2 + (h1 - h2) * fib(k)
                        g.DrawLine(p, Math.Min(x1, x2), yarea - ha, ogx + lgra, yarea - ha)
                        g.DrawString(Format(fib(k) * 100, "0.0") & "%", FontGrafico, New SolidBrush(p.Color), Math.Min(x1, x2), yarea - ha - 11)
                    Next
                Case "FGAN"                             ' fan dal primo punto; incrociati dall'angolo opposto
                    LineaEntita(g, p, x1, h1, x2, h2)
                    For k = 0 To fan.Length - 1
                        If x2 <> x1 And GraficoAvanzato.FibonacciFanPlot Then
                            ha = h2 + (h1 - h2) * fan(k)
                            LineaEntita(g, p, x1, h1, ogx + lgra, h1 + (ha - h1) / (x2 - x1) * (ogx + lgra - x1))
                        End If
                        If x2 <> x1 And GraficoAvanzato.FibonacciFanIncrociatiPlot Then
                            ha = h1 + (h2 - h1) * fan(k)
                            LineaEntita(g, p, x1, h2, ogx + lgra, h2 + (ha - h2) / (x2 - x1) * (ogx + lgra - x1))
                        End If
                    Next
            End Select
            ' Trendline under a break alarm (Testo 'TRENDLINE'): its mark, and the breaks of the close.
            If GraficoAvanzato.SimboliPTLPlot And Trim(r("Testo") & "") = "TRENDLINE" Then
                g.DrawEllipse(p, x1 - 4, yarea - h1 - 4, 8, 8)
                SimboliPTL(g, IndiceData(r("DataP1")), r("ValoreP1"), IndiceData(r("DataP2")), r("ValoreP2"))
            End If
            p.Dispose()
        Next
    End Sub

    ' A segment given in columns and heights, clipped to the price pane by VerifyLine.
    Private Sub LineaEntita(ByVal g As Graphics, ByVal p As Pen, ByVal x1 As Single, ByVal h1 As Single, ByVal x2 As Single, ByVal h2 As Single)
        VerifyLine(x1, h1, x2, h2)
        g.DrawLine(p, x1, yarea - h1, x2, yarea - h2)
    End Sub

    ' Bars after the first point where the close crosses the trendline: up in PTLUpColore, down in PTLDownColore.
    Private Sub SimboliPTL(ByVal g As Graphics, ByVal i1 As Single, ByVal v1 As Single, ByVal i2 As Single, ByVal v2 As Single)
        Dim i As Integer, a As Single, b As Single
        If i2 = i1 Then Exit Sub
        For i = Math.Max(Math.Max(numval - numval2 - stepdt + 1, CInt(Math.Ceiling(i1)) + 1), 2) To numval - stepdt
            a = v1 + (v2 - v1) * (i - 1 - i1) / (i2 - i1)
            b = v1 + (v2 - v1) * (i - i1) / (i2 - i1)
            If VettDatiGiorno(i - 1).Chiusura <= a And VettDatiGiorno(i).Chiusura > b Then
                g.FillEllipse(New SolidBrush(Color.FromArgb(GraficoAvanzato.PTLUpColore)), XBarra(i) - 4, YPrezzo(VettDatiGiorno(i).Chiusura) - 4, 8, 8)
            ElseIf VettDatiGiorno(i - 1).Chiusura >= a And VettDatiGiorno(i).Chiusura < b Then
                g.FillEllipse(New SolidBrush(Color.FromArgb(GraficoAvanzato.PTLDownColore)), XBarra(i) - 4, YPrezzo(VettDatiGiorno(i).Chiusura) - 4, 8, 8)
            End If
        Next
    End Sub

    ' Grid: vertical lines at the date marks, horizontal lines at the price marks.
    Private Sub DisegnaGriglia(ByVal g As Graphics)
        Dim i As Integer, v As Single, p As Pen
        If Not GraficoAvanzato.GrigliaXPlot Then Exit Sub
        p = Penna(GraficoAvanzato.GrigliaXColore, 1, GraficoAvanzato.GrigliaXStile)
        For Each i In TacchePeriodo()
            g.DrawLine(p, XBarra(i), CSng(yarea - ovy), XBarra(i), CSng(yarea - (oiy + hind / 2)))
        Next
        stepgr = PassoAsse(maxass - minass, hgra)
        For v = Math.Ceiling(minass / stepgr) * stepgr To maxass Step stepgr
            g.DrawLine(p, ogx, YPrezzo(v), ogx + lgra, YPrezzo(v))
        Next
        p.Dispose()
    End Sub

    ' A round step for about one mark every 40 pixels.
    Private Function PassoAsse(ByVal ampiezza As Single, ByVal pixel As Single) As Single
        Dim grezzo As Double, potenza As Double, k As Integer, passi() As Double = {1, 2, 2.5, 5, 10}
        If ampiezza <= 0 Then Return 1
        grezzo = ampiezza / Math.Max(pixel / 40, 1)
        potenza = 10 ^ Math.Floor(Math.Log10(grezzo))
        For k = 0 To 4
            If passi(k) * potenza >= grezzo Then Return passi(k) * potenza
        Next
        Return 10 * potenza
    End Function

    ' Shown bars that start a new month (a new week on short daily periods, a new year for
    ' monthly and yearly bars), at least 50 pixels apart.
    Private Function TacchePeriodo() As List(Of Integer)
        Dim i As Integer, chiave As Long, prec As Long = -1, ultimo As Single = -1000
        TacchePeriodo = New List(Of Integer)
        For i = Math.Max(numval - numval2 - stepdt + 1, 1) To numval - stepdt
            If combo3.SelectedIndex >= 5 Then
                chiave = VettDatiGiorno(i).Data.Year
            ElseIf numval2 < 45 And combo3.SelectedIndex < 3 Then
                chiave = DateDiff(DateInterval.WeekOfYear, #1/1/1900#, VettDatiGiorno(i).Data, FirstDayOfWeek.Monday)
            Else
                chiave = VettDatiGiorno(i).Data.Year * 12 + VettDatiGiorno(i).Data.Month
            End If
            If chiave <> prec And prec <> -1 And XBarra(i) - ultimo >= 50 Then
                TacchePeriodo.Add(i)
                ultimo = XBarra(i)
            End If
            prec = chiave
        Next
    End Function

    ' Axes, pane borders, the texts of both axes, the dates and the title.
    Private Sub DisegnaAssi(ByVal g As Graphics)
        Dim p As Pen = Penna(AssiColore, 1), br As New SolidBrush(Color.FromArgb(AssiColore)), i As Integer, v As Single
        Dim fmt As String, riquadri(,) As Single, k As Integer, testi As New List(Of KeyValuePair(Of Single, String))

        riquadri = New Single(,) {{yarea - ogy - hgra, hgra}, {yarea - ovy - hvol, hvol}, {yarea - oiy - hind / 2, hind}}
        For k = 0 To 2
            g.DrawLine(p, CSng(ogx), riquadri(k, 0) + riquadri(k, 1), CSng(ogx + lgra), riquadri(k, 0) + riquadri(k, 1))
            g.DrawLine(p, CSng(ogx), riquadri(k, 0), CSng(ogx + lgra), riquadri(k, 0))
            If GraficoAvanzato.AsseYSxPlot Then g.DrawLine(p, CSng(ogx), riquadri(k, 0), CSng(ogx), riquadri(k, 0) + riquadri(k, 1))
            If GraficoAvanzato.AsseYDxPlot Then g.DrawLine(p, CSng(ogx + lgra), riquadri(k, 0), CSng(ogx + lgra), riquadri(k, 0) + riquadri(k, 1))
        Next

        ' Texts of the price marks, of the volume and of the indicator range.
        stepgr = PassoAsse(maxass - minass, hgra)
        fmt = IIf(stepgr >= 1, "0", IIf(stepgr >= 0.1, "0.0", IIf(stepgr >= 0.01, "0.00", "0.000")))
        sformv = fmt
        For v = Math.Ceiling(minass / stepgr) * stepgr To maxass Step stepgr
            testi.Add(New KeyValuePair(Of Single, String)(YPrezzo(v), Format(v, fmt)))
        Next
        testi.Add(New KeyValuePair(Of Single, String)(YVolume(maxvol), Format(maxvol, "#,##0")))
        If numval2 > 0 Then
            testi.Add(New KeyValuePair(Of Single, String)(YIndicatore(maxind), Format(maxind, "0.00")))
            testi.Add(New KeyValuePair(Of Single, String)(YIndicatore(minind), Format(minind, "0.00")))
        End If
        For Each t As KeyValuePair(Of Single, String) In testi
            If GraficoAvanzato.AsseYSxTestoPlot Then
                g.DrawLine(p, ogx - 3, t.Key, ogx, t.Key)
                g.DrawString(t.Value, FontGrafico, br, ogx - 4 - g.MeasureString(t.Value, FontGrafico).Width, t.Key - 6)
            End If
            If GraficoAvanzato.AsseYDxTestoPlot Then
                g.DrawLine(p, ogx + lgra, t.Key, ogx + lgra + 3, t.Key)
                g.DrawString(t.Value, FontGrafico, br, ogx + lgra + 4, t.Key - 6)
            End If
        Next

        ' Dates under the volume pane.
        For Each i In TacchePeriodo()
            g.DrawLine(p, XBarra(i), yarea - ovy, XBarra(i), yarea - ovy + 3)
            If combo3.SelectedIndex >= 5 Then
                g.DrawString(Format(VettDatiGiorno(i).Data, "yyyy"), FontGrafico, br, XBarra(i) - 10, yarea - ovy + 3)
            ElseIf numval2 < 45 And combo3.SelectedIndex < 3 Then
                g.DrawString(Format(VettDatiGiorno(i).Data, "dd/MM"), FontGrafico, br, XBarra(i) - 12, yarea - ovy + 3)
            Else
                g.DrawString(Format(VettDatiGiorno(i).Data, "MMM yy"), FontGrafico, br, XBarra(i) - 14, yarea - ovy + 3)
            End If
        Next
        g.DrawString(stitolog, FontGrafico, br, ogx, 3)
        p.Dispose()
    End Sub

    ' Prints the chart: the same drawing, fitted into the margins of a landscape page. The
    ' screen is redrawn afterwards, which sets the layout fields back to the area's size.
    Private Sub StampaGrafico()
        Dim dlg As New PrintDialog
        On Error Resume Next
        DocStampa.DocumentName = Me.Text
        DocStampa.DefaultPageSettings.Landscape = True
        dlg.Document = DocStampa
        dlg.UseEXDialog = True
        If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then DocStampa.Print()
        area.Refresh()
    End Sub

    Private Sub DocStampa_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles DocStampa.PrintPage
        DisegnaGrafico(e.Graphics, e.MarginBounds)
        e.HasMorePages = False
    End Sub

    Private ToolTipAreaGrafico As ToolTip

    ''' <summary>
    ''' Disposes the chart area's previous tooltip, if any, and returns a new one, so the tools'
    ''' balloons do not pile up on area.
    ''' </summary>
    Private Function NuovoToolTipArea() As ToolTip
        If ToolTipAreaGrafico IsNot Nothing Then ToolTipAreaGrafico.Dispose()
        ToolTipAreaGrafico = New ToolTip
        Return ToolTipAreaGrafico
    End Function

End Class
