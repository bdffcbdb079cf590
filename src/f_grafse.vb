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
        If Not tipoent = "TEXT" And Not tipoent = "LORT" And Not tipoent = "LVET" And Not tipoent = "LABQ" And (data2 = Nothing) Then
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
                Me.MdiParent = frmMain
            End If
            UnDockWindow.Checked = False
        Else
            If flagregen = True Then
                Me.MdiParent = Nothing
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
                Me.MdiParent = Nothing
            End If
            DockWindow.Checked = False
        Else
            If flagregen = True Then
                Me.MdiParent = frmMain
            End If
            DockWindow.Checked = True
        End If
    End Sub

    Private Sub f_grafse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim abbreviazione As String
        Dim micro As String
        Dim mytooltip As New ToolTip

        fileportdema = ""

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

End Class
