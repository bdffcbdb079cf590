Imports System.Drawing
Imports System.Reflection
Imports System.Text.RegularExpressions

''' <summary>
''' The advanced chart f_grafse: its drawing, the layout fields that the mouse
''' handlers read back, the drawing tools and the print, on a title with quotes of the test's own.
''' </summary>
Public Class GraficoAvanzatoTest

    ' A title with n quotes on the weekdays up to today (a rising wave with open, high, low, volume).
    Friend Shared Function TitoloConQuote(ByVal n As Integer) As Long
        ' NuovoTitolo gives back the new title's RN, which is the key for the quotes inserted
        ' below and the value the chart is later opened with.
        Dim rn = TitoliTest.NuovoTitolo("Grafico Prova", "Paniere G")
        ' -1 is the value these tests store for a switched-on flag (FlagTrading is read back as -1
        ' further down). The two averages and the TSPr flag are switched on here, so the chart has
        ' those series to compute.
        MMain.EseguiSQL(MMain.DBConnessione2, "UPDATE Titoli SET AttivazioneMM1=-1, AttivazioneMM2=-1, AttivazioneTSPr=-1 WHERE RN=?", rn)
        ' The dates run backwards from today, so the most recent weekday gets i = n and the oldest
        ' gets i = 1.
        Dim d As Date = Date.Today
        For i As Integer = n To 1 Step -1
            ' Weekend days are skipped before each insert, so every quote falls on a weekday. A
            ' Saturday or Sunday today therefore starts the series on the Friday before.
            Do While d.DayOfWeek = DayOfWeek.Saturday Or d.DayOfWeek = DayOfWeek.Sunday : d = d.AddDays(-1) : Loop
            ' The close is a wave with a slight upward drift. For example, i = 12 gives 20 +
            ' 4·sin(1) + 0.12 ≈ 23.49. One full wave spans about 2π·12 ≈ 75 bars.
            Dim c As Double = 20 + 4 * Math.Sin(i / 12.0) + i * 0.01
            ' Open is 0.2 under the close, low is 0.5 under and high is 0.5 over, so the candle
            ' body runs from c-0.2 up to c. Volume grows by 10 per bar, and Differenza is a flat
            ' 0.5 unless a test overwrites it.
            MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
                            rn, d, c - 0.2, c - 0.5, c + 0.5, c, 1000 + i * 10, 0.5)
            ' The day is stepped back after each insert. The next pass's weekend loop then moves a
            ' Saturday or Sunday on to the Friday.
            d = d.AddDays(-1)
        Next
        Return rn
    End Function

    ' The chart of the title, opened as frmMain opens it after f_scegli (frmMain.CercaSuMSConPrezzo_Click).
    Private Shared Function Apri(ByVal rn As Long) As f_grafse
        ' f_grafse takes its title from MMain.rntitolo, so the value must be set before the form
        ' is created and shown.
        MMain.rntitolo = rn
        Dim f As New f_grafse
        f.Show()
        ' DoEvents lets the Load and the first paint run. The synchronous Refresh then makes sure
        ' the fields the drawing fills are current before a test reads them.
        Application.DoEvents()
        f.area.Refresh()
        Return f
    End Function

    Private Shared Function Campo(ByVal f As f_grafse, ByVal nome As String) As Object
        ' This reads a private instance field by name. A misspelt name makes GetField return
        ' Nothing, and the GetValue call then throws.
        Return GetType(f_grafse).GetField(nome, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function

    Private Shared Function Chiama(ByVal f As f_grafse, ByVal nome As String, ParamArray args() As Object) As Object
        ' This calls a private instance method with the arguments in order. An exception thrown
        ' inside it reaches the test wrapped in a TargetInvocationException.
        Return GetType(f_grafse).GetMethod(nome, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, args)
    End Function

    ' Pixel of bar i and of price v, by the drawing's own forward mapping.
    Private Shared Function Punto(ByVal f As f_grafse, ByVal i As Integer, ByVal v As Single) As Point
        ' The bar's date is first turned into the form's index (IndiceData) and then into a pixel
        ' column (XBarra), while the price goes through YPrezzo. Test points therefore land
        ' exactly where the drawing put them, give or take the CInt rounding.
        Dim vett = CType(Campo(f, "VettDatiGiorno"), MMain.DatiGiorno())
        Return New Point(CInt(Chiama(f, "XBarra", Chiama(f, "IndiceData", vett(i).Data))), CInt(Chiama(f, "YPrezzo", v)))
    End Function

    Private Shared Sub Mouse(ByVal f As f_grafse, ByVal evento As String, ByVal p As Point, Optional ByVal b As MouseButtons = MouseButtons.Left)
        ' The handler name is built as "area_" plus the event, and the handler is called directly
        ' with one click and a wheel delta of 0. No real cursor or window message is involved.
        Chiama(f, "area_" & evento, f.area, New MouseEventArgs(b, 1, p.X, p.Y, 0))
    End Sub

    ''' <summary>
    ''' Moving the mouse over the first, the middle and the last bar drawn must show that bar's date
    ''' and close in the window title.
    ''' </summary>
    <Fact>
    Public Sub DataEPrezzoDisegnatiSonoQuelliLettiDalMouse()
        Ambiente.Prepara()
        Dim f = Apri(TitoloConQuote(300))
        Try
            Dim vett = CType(Campo(f, "VettDatiGiorno"), MMain.DatiGiorno())
            Dim numval = CInt(Campo(f, "numval")), numval2 = CInt(Campo(f, "numval2"))
            Assert.InRange(numval2, 100, 140)                 ' six months of weekdays
            Assert.True(numval > numval2)                     ' earlier bars for averages and indicator
            ' numval is the last bar and numval2 the count of bars drawn, so numval-numval2+1 is
            ' the first bar on screen.
            For Each i In {numval - numval2 + 1, numval - numval2 \ 2, numval}
                Dim p = Punto(f, i, vett(i).Chiusura)
                Mouse(f, "MouseMove", p, MouseButtons.None)
                Assert.Contains("Data:  " & Format(vett(i).Data, "dd/MM/yy"), f.Text)
                ' The price is parsed from the title text after "Valore:" followed by two spaces.
                ' Both sides of the close get a margin of one scalayg, which covers the
                ' whole-pixel rounding of Punto.
                Dim letto = CSng(Regex.Match(f.Text, "Valore:  (\S+)").Groups(1).Value)
                Assert.InRange(letto, vett(i).Chiusura - CSng(Campo(f, "scalayg")), vett(i).Chiusura + CSng(Campo(f, "scalayg")))
            Next
            ' The saved image (area.DrawToBitmap) holds the chart: the candle of the last bar.
            Dim bmp As New Bitmap(f.area.Width, f.area.Height)
            f.area.DrawToBitmap(bmp, f.area.ClientRectangle)
            ' The candle body spans c-0.2 to c, so 0.1 below the last close lies inside the body.
            ' That pixel must be the candle's colour, not the white background.
            Dim q = Punto(f, numval, vett(numval).Chiusura - 0.1F)
            Assert.NotEqual(Color.White.ToArgb, bmp.GetPixel(q.X, q.Y).ToArgb)
        Finally
            f.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Even with an indicator share of 0 in the preferences, the three panes add up to 100.
    ''' Dragging the border between volume and price moves the shares and the pixel layout together.
    ''' </summary>
    <Fact>
    Public Sub RiquadriSommano100EIlTrascinamentoLiSposta()
        Ambiente.Prepara()
        MMain.PreferenzeGenerali.GraficoTitoli.AreaPercentualeYIndicatore = 0   ' broken split
        Dim f = Apri(TitoloConQuote(200))
        Try
            ' This is a lambda, so every call re-reads the three fields and sees the values after
            ' the drag.
            Dim somma = Function() CInt(Campo(f, "AreaPercentualeYGrafico")) + CInt(Campo(f, "AreaPercentualeYIndicatore")) + CInt(Campo(f, "AreaPercentualeYVolume"))
            Assert.Equal(100, somma())
            Dim yarea = CLng(Campo(f, "yarea")), ogy = CLng(Campo(f, "ogy"))
            ' ogy is the volume pane's height in pixels, the percentage of yarea. For example,
            ' yarea 500 at 25% gives 125.
            Assert.Equal(CLng(yarea * CInt(Campo(f, "AreaPercentualeYVolume")) / 100), ogy)
            ' Drag the border between volume and price up by a fifth of the height.
            Dim x = CInt(Campo(f, "ogx")) + 20, riga = CInt(yarea - ogy - yarea / 5)
            ' Pixel rows grow downwards, so the border sits at yarea-ogy. The pointer goes 20
            ' pixels right of ogx to stay inside the plot. The order down, move, up is the drag
            ' itself.
            Mouse(f, "MouseDown", New Point(x, CInt(yarea - ogy)))
            Mouse(f, "MouseMove", New Point(x, riga))
            Mouse(f, "MouseUp", New Point(x, riga))
            Dim volume = CInt(Campo(f, "AreaPercentualeYVolume"))
            ' The range allows a point of rounding either way in the new volume share.
            Assert.InRange(volume, 29, 31)
            ' The new share is also written back to the preferences, so the next chart opens with
            ' it.
            Assert.Equal(volume, CInt(MMain.PreferenzeGenerali.GraficoTitoli.AreaPercentualeYVolume))
            Assert.Equal(100, somma())
            ' The volume pane now reaches from the bottom up to the release row, to within one
            ' pixel.
            Assert.InRange(CLng(Campo(f, "ogy")), yarea - riga - 1, yarea - riga + 1)
        Finally
            f.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A two-point trendline is stored in ElementiGrafici with the bar dates and prices that were
    ''' clicked, and the chart opened again draws it through those points.
    ''' </summary>
    <Fact>
    Public Sub TrendlineSalvataEDisegnataSottoIlMouse()
        Ambiente.Prepara()
        Dim rn = TitoloConQuote(200)
        Dim f = Apri(rn)
        Dim vett = CType(Campo(f, "VettDatiGiorno"), MMain.DatiGiorno())
        Dim numval = CInt(Campo(f, "numval")), numval2 = CInt(Campo(f, "numval2"))
        ' Both points lie on screen: ten bars after the first bar drawn and ten bars before the
        ' last.
        Dim i1 = numval - numval2 + 10, i2 = numval - 10
        Dim p1 = Punto(f, i1, vett(i1).Chiusura), p2 = Punto(f, i2, vett(i2).Chiusura)
        ' The colour is picked before the tool. Each point is then given by a MouseUp alone, with
        ' no MouseDown.
        f.ColorRosso.PerformClick()
        f.Trend2P.PerformClick()
        Mouse(f, "MouseUp", p1)
        Mouse(f, "MouseUp", p2)
        f.Close()
        ' Ambiente.Prepara starts from a fresh data folder, so the line is the only row for this
        ' title.
        Dim r = Ambiente.Righe("SELECT * FROM ElementiGrafici WHERE RNTitolo=?", rn).Rows(0)
        Assert.Equal("LINE", r("Tipo"))
        ' The stored dates are the bars' own dates. The price only has to be within 0.05, since
        ' the click goes through pixel rounding.
        Assert.Equal(vett(i1).Data, CDate(r("DataP1")))
        Assert.Equal(vett(i2).Data, CDate(r("DataP2")))
        Assert.InRange(CSng(r("ValoreP1")), vett(i1).Chiusura - 0.05F, vett(i1).Chiusura + 0.05F)
        ' Opened again, the line is drawn through the points that were clicked.
        f = Apri(rn)
        Try
            Dim bmp As New Bitmap(f.area.Width, f.area.Height)
            f.area.DrawToBitmap(bmp, f.area.ClientRectangle)
            ' The midpoint of the two clicked pixels lies on the line. A 3 by 5 window around it
            ' absorbs the rounding of the halved coordinates, and the colour must match pure red
            ' exactly.
            Dim m As New Point((p1.X + p2.X) \ 2, (p1.Y + p2.Y) \ 2), trovato = False
            For dx = -1 To 1 : For dy = -2 To 2
                    If bmp.GetPixel(m.X + dx, m.Y + dy).ToArgb = Color.Red.ToArgb Then trovato = True
                Next : Next
            Assert.True(trovato)
        Finally
            f.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Two clicks of the window zoom set the two date pickers to the dates of the bars clicked, and
    ''' the chart redraws just that span.
    ''' </summary>
    <Fact>
    Public Sub ZoomFinestraPrendeLeDateSottoIlMouse()
        Ambiente.Prepara()
        Dim f = Apri(TitoloConQuote(200))
        Try
            Dim vett = CType(Campo(f, "VettDatiGiorno"), MMain.DatiGiorno())
            Dim numval = CInt(Campo(f, "numval")), numval2 = CInt(Campo(f, "numval2"))
            f.ZFinestra.PerformClick()
            Mouse(f, "MouseUp", Punto(f, numval - 60, vett(numval - 60).Chiusura))
            Mouse(f, "MouseUp", Punto(f, numval - 20, vett(numval - 20).Chiusura))
            Assert.Equal(vett(numval - 60).Data, f.t_data1.Value.Date)
            Assert.Equal(vett(numval - 20).Data, f.t_data2.Value.Date)
            ' Bars numval-60 through numval-20 inclusive are 41 bars, and the range allows one bar
            ' either way.
            Assert.InRange(CInt(Campo(f, "numval2")), 40, 42)
        Finally
            f.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The print handler draws the chart into the page's margin rectangle at the scale of that
    ''' rectangle.
    ''' </summary>
    <Fact>
    Public Sub StampaDisegnaLoStessoGrafico()
        Ambiente.Prepara()
        Dim f = Apri(TitoloConQuote(200))
        Try
            ' The page of the PrintDocument (there is no printer here): its margins get the chart.
            Dim pagina As New Bitmap(1100, 850)
            Dim margini As New Rectangle(50, 50, 1000, 750)
            Using g = Graphics.FromImage(pagina)
                Chiama(f, "DocStampa_PrintPage", Campo(f, "_DocStampa"), New Printing.PrintPageEventArgs(g, margini, New Rectangle(0, 0, 1100, 850), Nothing))
            End Using
            ' The drawing height follows the margin rectangle's height of 750, not the on-screen
            ' area.
            Assert.Equal(750L, CLng(Campo(f, "yarea")))
            Dim vett = CType(Campo(f, "VettDatiGiorno"), MMain.DatiGiorno())
            Dim numval = CInt(Campo(f, "numval"))
            Dim q = Punto(f, numval, vett(numval).Chiusura - 0.1F)
            ' Chart pixels are offset by the 50-pixel margins on the page. The point inside the
            ' last candle's body must be painted.
            Assert.NotEqual(Color.White.ToArgb, pagina.GetPixel(q.X + 50, q.Y + 50).ToArgb)
            ' A new Bitmap starts fully transparent, so alpha 0 at (20, 20) shows nothing was
            ' drawn outside the margins.
            Assert.Equal(0, CInt(pagina.GetPixel(20, 20).A))    ' nothing outside the margins
        Finally
            f.Close()
        End Try
    End Sub

    ' Price at a fraction of the price pane's range.
    Private Shared Function Quota(ByVal f As f_grafse, ByVal frazione As Single) As Single
        ' This is linear between the pane's lowest and highest price. For example, minass 16,
        ' maxass 24 and a fraction of 0.25 give 18.
        Dim lo = CSng(Campo(f, "minass")), hi = CSng(Campo(f, "maxass"))
        Return lo + (hi - lo) * frazione
    End Function

    ' A left click (release) on bar i at the price at fraction q of the pane.
    Private Shared Sub Clic(ByVal f As f_grafse, ByVal i As Integer, ByVal q As Single)
        ' Tools are driven by MouseUp alone, as in the trendline test.
        Mouse(f, "MouseUp", Punto(f, i, Quota(f, q)))
    End Sub

    ' Whether a pixel near p, within dx/dy, has (about) colour c.
    Private Shared Function Colorato(ByVal bmp As Bitmap, ByVal p As Point, ByVal c As Color, ByVal dx As Integer, ByVal dy As Integer) As Boolean
        ' The window holds (2dx+1)·(2dy+1) pixels around p, and p must lie at least dx and dy
        ' inside the bitmap for GetPixel. A match is a sum of absolute RGB differences under 90.
        ' For example, (230,20,10) against red gives 25+20+10 = 55, which matches.
        For x = p.X - dx To p.X + dx : For y = p.Y - dy To p.Y + dy
                Dim k = bmp.GetPixel(x, y)
                If Math.Abs(CInt(k.R) - c.R) + Math.Abs(CInt(k.G) - c.G) + Math.Abs(CInt(k.B) - c.B) < 90 Then Return True
            Next : Next
        Return False
    End Function

    Private Shared Function Immagine(ByVal f As f_grafse) As Bitmap
        ' The area is captured afresh on each call, so the bitmap shows the current drawing.
        Dim bmp As New Bitmap(f.area.Width, f.area.Height)
        f.area.DrawToBitmap(bmp, f.area.ClientRectangle)
        Return bmp
    End Function

    ''' <summary>
    ''' A middle-button drag moves both dates back by the calendar days between the two bars. The
    ''' wheel scrolls the whole span, or with GraficoScrollWZoom it moves only the start.
    ''' </summary>
    <Fact>
    Public Sub PanERotellaSpostanoLeDate()
        Ambiente.Prepara()
        Dim f = Apri(TitoloConQuote(300))
        Try
            Dim vett = CType(Campo(f, "VettDatiGiorno"), MMain.DatiGiorno())
            Dim numval = CInt(Campo(f, "numval"))
            Dim d1 = f.t_data1.Value.Date, d2 = f.t_data2.Value.Date
            ' Middle-button drag from bar numval-30 to bar numval-20: both dates go back by those days.
            Mouse(f, "MouseDown", Punto(f, numval - 30, vett(numval - 30).Chiusura), MouseButtons.Middle)
            ' The drag runs from an older bar to a newer one, so the view goes back in time.
            Mouse(f, "MouseMove", Punto(f, numval - 20, vett(numval - 20).Chiusura), MouseButtons.Middle)
            Mouse(f, "MouseUp", Punto(f, numval - 20, vett(numval - 20).Chiusura), MouseButtons.Middle)
            ' The count is in calendar days, weekends included. Ten weekday bars usually span 14
            ' days.
            Dim giorni = (vett(numval - 20).Data - vett(numval - 30).Data).Days
            Assert.Equal(d1.AddDays(-giorni), f.t_data1.Value.Date)
            Assert.Equal(d2.AddDays(-giorni), f.t_data2.Value.Date)
            vett = CType(Campo(f, "VettDatiGiorno"), MMain.DatiGiorno())
            ' The new end date may fall on a weekend, so the last bar drawn may be up to three
            ' days before t_data2.
            Assert.InRange(vett(CInt(Campo(f, "numval"))).Data, f.t_data2.Value.Date.AddDays(-3), f.t_data2.Value.Date)   ' drawn to the new end
            ' The wheel scrolls both dates by the same days (the span stays), or with
            ' GraficoScrollWZoom moves the start only.
            d1 = f.t_data1.Value.Date : d2 = f.t_data2.Value.Date
            ' A delta of -120 is one wheel notch backwards.
            Chiama(f, "area_MouseWheel", f.area, New MouseEventArgs(MouseButtons.None, 0, 100, 100, -120))
            ' The step is measured from how far the end date moved. The start must then move by
            ' the same number of days, so the span is kept.
            Dim passo = (d2 - f.t_data2.Value.Date).Days
            Assert.True(passo > 0)
            Assert.Equal(d1.AddDays(-passo), f.t_data1.Value.Date)
            ' With this flag on, the end date stays put and the start moves another step. The span
            ' grows by one step.
            MMain.PreferenzeGenerali.GraficoScrollWZoom = -1
            d2 = f.t_data2.Value.Date
            Chiama(f, "area_MouseWheel", f.area, New MouseEventArgs(MouseButtons.None, 0, 100, 100, -120))
            Assert.Equal(d2, f.t_data2.Value.Date)
            Assert.Equal(d1.AddDays(-2 * passo), f.t_data1.Value.Date)
        Finally
            f.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Every drawing tool writes its own Tipo in order, and the chart opened again paints each
    ''' entity in its chosen colour.
    ''' </summary>
    <Fact>
    Public Sub OgniStrumentoSalvaEVieneRidisegnato()
        Ambiente.Prepara()
        Dim rn = TitoloConQuote(300)
        Dim f = Apri(rn)
        ' These are parallel arrays: tool, expected Tipo and clicks it needs. For example, Trend3P
        ' at index 0 expects "LPSM" after three clicks.
        Dim strumenti() As ToolStripItem = {f.Trend3P, f.Trend3PSbalzo, f.Trend2PExt, f.Trend2POrizz, f.Trend1POrizz, f.Trend2PVert, f.Trend1PVert,
                                            f.TrendParall, f.Rettangolo, f.Cerchio, f.PuntoPrezzo, f.Testo, f.FibLines, f.FibFan}
        Dim tipi() = {"LPSM", "LALM", "LATU", "LORI", "LORT", "LVER", "LVET", "LPAR", "RETT", "CIRC", "LABQ", "TEXT", "RFIB", "FGAN"}
        Dim nclic() = {3, 3, 2, 2, 1, 2, 1, 3, 2, 2, 1, 1, 2, 2}
        Dim colori() As ToolStripItem = {f.ColorRosso, f.ColorBlu, f.ColorVerde, f.ColorViola}
        Dim numval = CInt(Campo(f, "numval")), numval2 = CInt(Campo(f, "numval2"))
        For k = 0 To strumenti.Length - 1
            ' The colours cycle with k Mod 4, so tool 13 (FGAN) is drawn in blue.
            colori(k Mod 4).PerformClick()
            ' The text tool asks for its text by InputBox, so the answer is queued before the
            ' click that opens it.
            If tipi(k) = "TEXT" Then Dialoghi.Rispondi("Massimo")
            strumenti(k).PerformClick()
            ' Each tool starts 8 bars after the previous one and uses a price fraction that cycles
            ' by k Mod 5. Its clicks step 3 bars right and 0.05 up. For example, k = 7 starts at
            ' first bar + 59 at 0.5.
            Dim b = numval - numval2 + 4 + k * 8, q = 0.2F + (k Mod 5) * 0.15F
            For c = 0 To nclic(k) - 1 : Clic(f, b + 3 * c, q + 0.05F * c) : Next
        Next
        f.Close()
        ' Ordering by RN gives creation order, which is the order the tools were used.
        Dim righe = Ambiente.Righe("SELECT * FROM ElementiGrafici WHERE RNTitolo=? ORDER BY RN", rn)
        Assert.Equal(tipi, righe.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Tipo"))).ToArray())
        ' Index 11 of tipi is TEXT, the row the InputBox answer went into.
        Assert.Equal("Massimo", righe.Rows(11)("Testo"))
        ' Opened again, each entity is drawn in its colour through its first point (the circle
        ' through its second, on the circumference).
        f = Apri(rn)
        Try
            Dim bmp = Immagine(f)
            For k = 0 To tipi.Length - 1
                ' The circle is checked at its second point, which lies on the circumference;
                ' every other entity is checked at its first point.
                Dim r = righe.Rows(k), n = If(tipi(k) = "CIRC", "2", "1")
                ' This is the same mapping as Punto, but it starts from the stored date and price,
                ' not from a bar index.
                Dim p As New Point(CInt(Chiama(f, "XBarra", Chiama(f, "IndiceData", CDate(r("DataP" & n))))), CInt(Chiama(f, "YPrezzo", CSng(r("ValoreP" & n)))))
                Dim c = LongToColor(CLng(r("Colore")))
                ' Text starts at its point and extends beyond it, so it gets a wider 8 by 12
                ' window. The Tipo is the message, so a failure names the tool.
                Assert.True(Colorato(bmp, p, c, If(tipi(k) = "TEXT", 8, 2), If(tipi(k) = "TEXT", 12, 2)), tipi(k))
            Next
        Finally
            f.Close()
        End Try
    End Sub

    Private Shared Function LongToColor(ByVal v As Long) As Color
        Dim c = MMain.LongToRGB(v)
        ' FromArgb with three components gives an opaque colour, which compares with the painted
        ' pixels.
        Return Color.FromArgb(c.r, c.g, c.b)
    End Function

    ''' <summary>
    ''' Entities can be reshaped, restyled, given a break alarm and deleted, each by a click on the
    ''' first point of the line.
    ''' </summary>
    <Fact>
    Public Sub ModificaStileAllarmeECancellazioneDelleEntita()
        Ambiente.Prepara()
        MMain.PreferenzeGenerali.GraficoTitoli.SimboliPTLPlot = True       ' else the tool asks to show the marks
        Dim rn = TitoloConQuote(200)
        Dim f = Apri(rn)
        Try
            Dim numval = CInt(Campo(f, "numval")), numval2 = CInt(Campo(f, "numval2"))
            ' a is ten bars into the visible span and b is forty bars before the last.
            Dim a = numval - numval2 + 10, b = numval - 40
            f.ColorRosso.PerformClick()
            ' The second line starts 20 bars later and higher, so clicks at (a, 0.3) reach only
            ' the first line.
            f.Trend2P.PerformClick() : Clic(f, a, 0.3F) : Clic(f, b, 0.6F)
            f.Trend2P.PerformClick() : Clic(f, a + 20, 0.7F) : Clic(f, b, 0.8F)
            ' The first row by RN is the first line, re-read on each call.
            Dim riga = Function() Ambiente.Righe("SELECT * FROM ElementiGrafici WHERE RNTitolo=? ORDER BY RN", rn).Rows(0)
            ' Modify: the first click on the line's first point, the second gives its new end.
            f.ModifyEntity.PerformClick() : Clic(f, a, 0.3F) : Clic(f, numval - 5, 0.5F)
            ' The new end is stored as the date of the bar clicked.
            Assert.Equal(CType(Campo(f, "VettDatiGiorno"), MMain.DatiGiorno())(numval - 5).Data, CDate(riga()("DataP2")))
            ' Restyle: blue, thickness 2.
            f.ColorBlu.PerformClick() : f.Spess2.PerformClick()
            ' ModifyColor applies the colour and thickness chosen just before it to the line
            ' clicked.
            f.ModifyColor.PerformClick() : Clic(f, a, 0.3F)
            Assert.Equal(LongToColor(CLng(riga()("Colore"))).ToArgb, Color.Blue.ToArgb)
            Assert.Equal(2, CInt(riga()("Spessore")))
            ' Break alarm on the line: marked, and the mark drawn around its first point.
            f.AllarmePTL.PerformClick() : Clic(f, a, 0.3F)
            ' The field is trimmed before comparing. The alarm is recorded as this text on the
            ' line's row.
            Assert.Equal("TRENDLINE", Trim(riga()("Testo")))
            ' The alarm mark is looked for 4 pixels right of the line's first point, in the line's
            ' new blue.
            Assert.True(Colorato(Immagine(f), Point.Add(Punto(f, a, Quota(f, 0.3F)), New Size(4, 0)), Color.Blue, 1, 1))
            ' Delete one, then all (answering the confirmation).
            f.EraseEntity.PerformClick() : Clic(f, a, 0.3F)
            ' Deleting the first line leaves only the second one.
            Assert.Equal(1, Ambiente.Righe("SELECT RN FROM ElementiGrafici WHERE RNTitolo=?", rn).Rows.Count)
            ' "Sì" presses the first button of the confirmation that EraseAll asks.
            Dialoghi.Rispondi("Sì")
            f.EraseAll.PerformClick()
            Assert.Equal(0, Ambiente.Righe("SELECT RN FROM ElementiGrafici WHERE RNTitolo=?", rn).Rows.Count)
        Finally
            f.Close()
        End Try
    End Sub

    ''' <summary>
    ''' New levels are placed by clicks above and below the price, and are shown, moved, switched
    ''' off, deleted and listed.
    ''' </summary>
    <Fact>
    Public Sub StopLossETakeProfitSulGrafico()
        Ambiente.Prepara()
        MMain.PreferenzeGenerali.GraficoTitoli.SLTPOff = True               ' else each tool asks to show them
        Dim rn = TitoloConQuote(200)
        Dim f = Apri(rn)
        Try
            Dim numval = CInt(Campo(f, "numval"))
            Dim sltp = Function() Ambiente.Righe("SELECT * FROM SLeTP WHERE RNTitolo=? ORDER BY RN", rn)
            ' The tolerance is one and a half scalayg, for the click's pixel rounding.
            Dim tolleranza = CSng(Campo(f, "scalayg")) * 1.5F
            ' The click near the top of the pane stores ">" and the one near the bottom stores
            ' "<", in that order of RN.
            f.NuovoSLTP.PerformClick() : Clic(f, numval - 10, 0.9F)
            f.NuovoSLTP.PerformClick() : Clic(f, numval - 10, 0.1F)
            Dim t = sltp()
            Assert.Equal({">", "<"}, t.Rows.Cast(Of DataRow).Select(Function(r) Trim(r("Tipo"))).ToArray())
            Assert.InRange(CSng(t.Rows(0)("Valore")), Quota(f, 0.9F) - tolleranza, Quota(f, 0.9F) + tolleranza)
            ' Shown on the chart: the TP line at its price.
            Dim tp = Punto(f, numval - 1, CSng(t.Rows(0)("Valore")))
            ' The pixel is looked for one bar left of the last bar, at the stored level, in the
            ' colour of GraficoAvanzato.SLTPColoreTP.
            Assert.True(Colorato(Immagine(f), tp, Color.FromArgb(CInt(Campo(f, "GraficoAvanzato").SLTPColoreTP)), 1, 1))
            ' Move the stop loss up, switch it off, then delete it.
            f.SLTPMove.PerformClick() : Clic(f, numval - 10, 0.1F) : Clic(f, numval - 10, 0.3F)
            ' The first click picks the level at 0.1 and the second gives its new price at 0.3.
            Assert.InRange(CSng(sltp().Rows(1)("Valore")), Quota(f, 0.3F) - tolleranza, Quota(f, 0.3F) + tolleranza)
            f.SLTPOnOff.PerformClick() : Clic(f, numval - 10, 0.3F)
            ' Row 1 is still the "<" level, now stored with Attivo 0.
            Assert.Equal(0, CInt(sltp().Rows(1)("Attivo")))
            f.EliminaUnoStopLossOTakeProfitToolStripMenuItem.PerformClick() : Clic(f, numval - 10, 0.3F)
            Assert.Equal(1, sltp().Rows.Count)
            ' The list of the title's levels, also reached from the arrow of the split button in
            ' the vertical tool strip.
            Dim freccia As New MouseEventArgs(MouseButtons.Left, 1, f.SLTPButton.Bounds.Right - 3, f.SLTPButton.Bounds.Top + 5, 0)
            ' ToolStrip's protected mouse handlers are called in the order a real click produces.
            ' The point, 3 pixels from the right edge, falls on the split button's arrow.
            For Each evento In {"OnMouseMove", "OnMouseDown", "OnMouseUp"}
                GetType(ToolStrip).GetMethod(evento, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.ToolStrip2, {freccia})
            Next
            Assert.True(f.SLTPButton.DropDown.Visible)
            ' The drop-down is hidden, so it does not stay open over the next dialog.
            f.SLTPButton.HideDropDown()
            ' The value -1 stays if the dialog never opens, so the assert fails and does not pass
            ' by chance.
            Dim righe = -1
            ' The answer is queued before the click, because Dialoghi's timers only reach the
            ' dialog from inside its modal loop.
            Modale(Sub(d As Form)
                                      ' The grid's placeholder row for new entries is left out of
                                      ' the count.
                                      righe = CType(d, f_gridsltp).DataGridView1.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)
                                      d.Close()
                                  End Sub)
            f.SLTPEditAll.PerformClick()
            Assert.Equal(1, righe)
        Finally
            f.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A title is added to and removed from the active portfolio from the chart. A buy placed by
    ''' click gets the date and price under the mouse.
    ''' </summary>
    <Fact>
    Public Sub PortafoglioEOperazioneConUnClic()
        Ambiente.Prepara()
        Dim rn = TitoloConQuote(200)
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Portafogli (Nome) VALUES ('Prova')")
        ' The one portfolio just inserted becomes the active one.
        MMain.rnportafoglio = CLng(Ambiente.Righe("SELECT RN FROM Portafogli").Rows(0)(0))
        Dim f = Apri(rn)
        Try
            Dim numval = CInt(Campo(f, "numval"))
            Dim vett = CType(Campo(f, "VettDatiGiorno"), MMain.DatiGiorno())
            Dim nel = Function() Ambiente.Righe("SELECT RN FROM TitoliPortafoglio WHERE RNTitolo=? AND RNPortafoglio=?", rn, MMain.rnportafoglio).Rows.Count
            ' "OK" closes the message that AggiungiAlPort shows.
            Dialoghi.Rispondi("OK")
            f.AggiungiAlPort.PerformClick()
            Assert.Equal(1, nel())
            ' Buy by click: f_acquisto gets the date and price under the mouse.
            Dim letti = ""
            ' The buy form's date and price are read before type 1, 10 shares and 200 are entered
            ' and confirmed.
            Modale(Sub(d As Form)
                                      Dim a = CType(d, f_acquisto)
                                      letti = a.t_eta.Value.Date.ToString("yyyy-MM-dd") & " " & a.t_valq.Text
                                      a.o_tipo1.Checked = True : a.t_quote.Text = "10" : a.t_importon.Text = "200"
                                      a.ok.PerformClick()
                                  End Sub)
            f.OperazioneBuySell.PerformClick() : Clic(f, numval - 10, 0.4F)
            ' The price under the click is expected with three decimals in the buy form.
            Assert.Equal(vett(numval - 10).Data.ToString("yyyy-MM-dd") & " " & Format(Quota(f, 0.4F), "0.000"), letti)
            Dim op = Ambiente.Righe("SELECT Tipo, DtQuota, ValQuota FROM Operazioni WHERE RNTitolo=?", rn).Rows(0)
            ' DtQuota is the date of the bar clicked.
            Assert.Equal(vett(numval - 10).Data, CDate(op("DtQuota")))
            ' Drawn: the buy arrow under the price of the operation.
            Assert.True(Colorato(Immagine(f), Point.Add(Punto(f, numval - 10, CSng(op("ValQuota"))), New Size(0, 5)),
                                 Color.FromArgb(MMain.PreferenzeGenerali.GraficoTitoli.OperazioniBuyColore), 1, 3))
            ' RimuoviDalPort asks a question and then shows a message, answered "Sì" and then
            ' "OK".
            Dialoghi.Rispondi("Sì", "OK")
            f.RimuoviDalPort.PerformClick()
            Assert.Equal(0, nel())
        Finally
            f.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Notes, the trading flag and the quotes grid each write to the title's row, and the chart
    ''' picks up an edited close after a redraw.
    ''' </summary>
    <Fact>
    Public Sub NoteGrigliaQuoteEFlagTrading()
        Ambiente.Prepara()
        Dim rn = TitoloConQuote(200)
        Dim f = Apri(rn)
        Try
            ' The dialog opened by AnnotazioniTrading is filled and confirmed.
            Modale(Sub(d As Form)
                                      Dim n = CType(d, f_editnote)
                                      n.c_note1.Text = "Entrare" : n.t_note1.Text = "rottura"
                                      n.ok.PerformClick()
                                  End Sub)
            f.AnnotazioniTrading.PerformClick()
            Dim t = Ambiente.Righe("SELECT OperativitaBreve, NoteBreve, FlagTrading FROM Titoli WHERE RN=?", rn).Rows(0)
            Assert.Equal("Entrare rottura", t("OperativitaBreve") & " " & t("NoteBreve"))
            f.FlagTrading.Checked = True
            ' Checking the menu item alone stores -1, with no other step.
            Assert.Equal(-1, CInt(Ambiente.Righe("SELECT FlagTrading FROM Titoli WHERE RN=?", rn).Rows(0)(0)))
            ' The quotes grid: the last close edited there is the one the chart draws after a redraw.
            Dim m = Momentum_X.My.MyProject.Forms.frmMain       ' the grid opens as its MDI child
            m.Show()
            f.EditValori.PerformClick()
            ' EditValori opens the default instance of f_griddati.
            Dim g = Momentum_X.My.MyProject.Forms.f_griddati
            Try
                ' There is one grid row for each of the 200 quotes.
                Assert.Equal(200, g.DataGridView1.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                ' Row 199 is the last of the 200, the close the chart shows at numval after the
                ' redraw.
                g.DataGridView1.Rows(199).Cells("Chiusura").Value = 30
                g.salva.PerformClick()
            Finally
                g.Close()
                m.Close()
            End Try
            f.RedrawGr.PerformClick()
            Dim vett = CType(Campo(f, "VettDatiGiorno"), MMain.DatiGiorno())
            Assert.Equal(30.0F, vett(CInt(Campo(f, "numval"))).Chiusura)
        Finally
            f.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The indicator parameters, the visibility options, the colour scheme and the pane layout are
    ''' set through their dialogs, and each changes what the chart computes or draws.
    ''' </summary>
    <Fact>
    Public Sub IndicatoreVisibilitaColoriELayout()
        Ambiente.Prepara()
        Dim rn = TitoloConQuote(200)
        Dim f = Apri(rn)
        Try
            Dim numval = CInt(Campo(f, "numval"))
            ' Indicator parameters: a 7-day first average, stored and drawn from.
            Modale(Sub(d As Form)
                                      Dim i = CType(d, f_editindi)
                                      i.t_ggmm1.Text = "7" : i.ok.PerformClick()
                                  End Sub)
            f.PropIndicatore.PerformClick()
            Assert.Equal(7, CInt(Ambiente.Righe("SELECT GGMediaM1 FROM Titoli WHERE RN=?", rn).Rows(0)(0)))
            Dim vett = CType(Campo(f, "VettDatiGiorno"), MMain.DatiGiorno())
            ' This averages the seven closes from numval-6 through numval.
            Dim media = Enumerable.Range(numval - 6, 7).Average(Function(i) vett(i).Chiusura)
            Assert.InRange(vett(numval).MediaM1, CSng(media) - 0.001F, CSng(media) + 0.001F)
            ' Visibility: the grid switched off in f_editoptvis, and a trendline hidden by its toggle.
            Dim griglia = f.visgriglia.Checked
            Modale(Sub(d As Form)
                                      Dim v = CType(d, f_editoptvis)
                                      v.visgriglia.Checked = Not griglia : v.ok.PerformClick()
                                  End Sub)
            f.visallopt.PerformClick()
            Assert.Equal(Not griglia, f.visgriglia.Checked)
            Assert.Equal(Not griglia, CType(Campo(f, "GraficoAvanzato"), MMain.StructGraficoAvanzato).GrigliaXPlot)
            f.ColorRosso.PerformClick()
            ' The line is flat at half the pane's height, so bar numval-40 falls on it, halfway
            ' between the clicks.
            f.Trend2P.PerformClick() : Clic(f, numval - 60, 0.5F) : Clic(f, numval - 20, 0.5F)
            Dim m = Punto(f, numval - 40, Quota(f, 0.5F))
            Assert.True(Colorato(Immagine(f), m, Color.Red, 0, 1))
            ' Unchecking the toggle alone must hide the line on the next capture.
            f.vistrendline.Checked = False
            Assert.False(Colorato(Immagine(f), m, Color.Red, 0, 1))
            ' Colours: a yellow background from f_editoptgra.
            Modale(Sub(d As Form)
                                      Dim c = CType(d, f_editoptgra)
                                      ' The background colour is handed over as an ARGB integer in
                                      ' the Tag of the "Sfondo" item.
                                      c.lista.Items("Sfondo").SubItems(1).Tag = Color.Yellow.ToArgb : c.ok.PerformClick()
                                  End Sub)
            f.ColorScheme.PerformClick()
            ' Pixel (2, 2) is the corner of the area, which shows the background.
            Assert.Equal(Color.Yellow.ToArgb, Immagine(f).GetPixel(2, 2).ToArgb)
            ' Layout: the areas of f_editoptgra2 give the panes.
            Modale(Sub(d As Form)
                                      Dim l = CType(d, f_editoptgra2)
                                      ' The three shares add up to 100.
                                      l.n_grafico.Value = 50 : l.n_indicatore.Value = 25 : l.n_volume.Value = 25 : l.ok.PerformClick()
                                  End Sub)
            f.LayoutFinestra.PerformClick()
            Assert.Equal(25, MMain.PreferenzeGenerali.GraficoTitoli.AreaPercentualeYVolume)
            ' The volume pane is rebuilt at 25% of yarea.
            Assert.Equal(CLng(CLng(Campo(f, "yarea")) * 25 / 100), CLng(Campo(f, "ogy")))
        Finally
            f.Close()
        End Try
    End Sub

    ' The volatility indicator over 3 days: the deviations of the last three differences are
    ' taken from their window's mean.
    <Fact>
    Public Sub VolatilitaSullaMediaDellaFinestra()
        ' A 40-quote title is enough for a three-day window.
        Ambiente.Prepara()
        Dim rn = TitoloConQuote(40)
        MMain.EseguiSQL(MMain.DBConnessione2, "UPDATE Titoli SET GGBaseVolatilita=3 WHERE RN=?", rn)
        ' Copying the close into Differenza makes the expected deviations easy to compute from the
        ' quotes.
        MMain.EseguiSQL(MMain.DBConnessione2, "UPDATE Valori SET Differenza=Chiusura WHERE RNTitolo=?", rn)
        Dim f = Apri(rn)
        Try
            f.combo1.SelectedIndex = 6
            Dim numval = CInt(Campo(f, "numval"))
            Dim vett = CType(Campo(f, "VettDatiGiorno"), MMain.DatiGiorno())
            ' These are the last three values, numval-2 through numval.
            Dim d = Enumerable.Range(numval - 2, 3).Select(Function(i) CDbl(vett(i).Differenza)).ToArray()
            ' This is the population deviation (dividing by 3) times √252. For example, 1, 2, 3
            ' give mean 2, squared deviations 2, 2/3 → 0.8165, times 15.87 ≈ 12.96.
            Dim attesa = Math.Sqrt(d.Sum(Function(x) (x - d.Average()) ^ 2) / 3) * Math.Sqrt(252)
            Assert.InRange(vett(numval).Indicatore, CSng(attesa) - 0.01F, CSng(attesa) + 0.01F)
        Finally
            f.Close()
        End Try
    End Sub

    ' Both trading systems on one chart, the secondary on the RSI. With main averages of 3 and 8
    ' and an RSI of 70 days, the main signals inside the RSI's warm-up keep their codes, so they
    ' alternate buy, sell from a buy, and the equity line follows them; with main averages of 3
    ' and 80 and an RSI of 14 days, the RSI marks before day 80 stay.
    <Fact>
    Public Sub SegnaliDeiDueTradingSystemInsieme()
        ' The same title is used for both settings. Each pass stores its averages and reopens the
        ' chart.
        Ambiente.Prepara()
        Dim rn = TitoloConQuote(200)
        For Each medie In {({8, 70}), ({80, 14})}
            ' The first main average is 3 days. medie(0) is the second average and medie(1) the
            ' RSI days.
            MMain.EseguiSQL(MMain.DBConnessione2, "UPDATE Titoli SET AttivazioneTSSec=-1, TSPrGGMediaM1=3, TSPrGGMediaM2=?, GGBaseRSI=? WHERE RN=?", medie(0), medie(1), rn)
            Dim f = Apri(rn)
            Try
                f.combo1.SelectedIndex = 0
                f.vistspr.Checked = True
                f.vistssec.Checked = True
                Dim vett = CType(Campo(f, "VettDatiGiorno"), MMain.DatiGiorno())
                Dim giorni = Enumerable.Range(1, CInt(Campo(f, "numval")))
                If medie(0) = 8 Then
                    ' The units digit of SegnaliTS holds the main system's code.
                    Dim codici = giorni.Where(Function(i) vett(i).SegnaliTS > 0 AndAlso vett(i).SegnaliTS Mod 10 > 0).Select(Function(i) vett(i).SegnaliTS Mod 10).ToArray()
                    Assert.NotEmpty(codici)
                    ' The codes must alternate as 1, 2, 1, 2, and so on: a buy, then a sell, from
                    ' the first buy on.
                    Assert.Equal(Enumerable.Range(0, codici.Length).Select(Function(k) 1 + k Mod 2).ToArray(), codici)
                    ' Long only and without commissions, the equity line goes on at the second buy
                    ' from the value it kept out of the market.
                    Dim acquisto = giorni.Where(Function(i) vett(i).SegnaliTS > 0 AndAlso vett(i).SegnaliTS Mod 10 = 1).ElementAt(1)
                    ' ElementAt(1) is the second buy. At that bar the equity line equals the value
                    ' of the day before.
                    Assert.Equal(vett(acquisto - 1).EquityL, vett(acquisto).EquityL)
                Else
                    ' The tens digit holds the RSI system's code, and at least one such code must
                    ' fall on day 80 or earlier.
                    Assert.Contains(giorni.Where(Function(i) i <= 80), Function(i) vett(i).SegnaliTS > 0 AndAlso (vett(i).SegnaliTS \ 10) Mod 10 > 0)
                End If
            Finally
                f.Close()
            End Try
        Next
    End Sub

    ' Acts on the next modal dialog; an action that fails closes it, so a test cannot hang on it.
    Private Shared Sub Modale(ByVal azione As Action(Of Form))
        ' Any exception from the action, a failed assert included, closes the dialog, so the modal
        ' call returns. The test's later checks then show what was not done.
        Dialoghi.Dialogo(Sub(d As Form)
                                  Try
                                      azione(d)
                                  Catch
                                      d.Close()
                                  End Try
                              End Sub)
    End Sub

    ' Answers the next save dialog (Mono's file dialog) with the file percorso.
    Private Shared Sub SalvaCome(ByVal percorso As String)
        Modale(Sub(d As Form)
                                  ' A control is flattened to its own children. Together with the
                                  ' outer SelectMany this searches two levels down from the
                                  ' dialog.
                                  Dim tutti = Function(c As Control) c.Controls.Cast(Of Control)
                                  ' The first editable combo, in DropDown style, is taken as the
                                  ' file-name box. The dialog's AcceptButton then confirms it.
                                  Dim nome = d.Controls.Cast(Of Control).SelectMany(Function(c) tutti(c).Concat({c})).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                                  nome.Text = percorso
                                  d.AcceptButton.PerformClick()
                              End Sub)
    End Sub

    ''' <summary>
    ''' Save Image writes a bitmap of the chart's size, and Export writes the shown bars as CSV.
    ''' </summary>
    <Fact>
    Public Sub ImmagineECsvSalvati()
        Ambiente.Prepara()
        Dim rn = TitoloConQuote(200)
        ' Ticker1 gives the image its file name, "BETA.MI_6M".
        MMain.EseguiSQL(MMain.DBConnessione2, "UPDATE Titoli SET Ticker1='BETA.MI' WHERE RN=?", rn)
        Dim f = Apri(rn)
        Try
            Dim cartella = IO.Path.Combine(IO.Path.GetTempPath(), "grafse" & Guid.NewGuid.ToString("N"))
            IO.Directory.CreateDirectory(cartella)
            ' The image under the name the code gives it, in Export/Bitmap of the data folder.
            Modale(Sub(d As Form) d.AcceptButton.PerformClick())
            ' The save dialog is accepted with the name it proposes.
            f.SaveImage.PerformClick()
            Using b As New Bitmap(IO.Path.Combine(MMain.path_db.Replace("\", "/"), "Export", "Bitmap", "BETA.MI_6M"))
                ' The saved file opens as a bitmap of the same size as the area.
                Assert.Equal(f.area.Size, b.Size)
            End Using
            ' The answer is queued before the click that opens the dialog.
            SalvaCome(IO.Path.Combine(cartella, "dati.csv"))
            f.ExportGrafico.PerformClick()
            Dim righe = IO.File.ReadAllLines(IO.Path.Combine(cartella, "dati.csv"))
            Dim vett = CType(Campo(f, "VettDatiGiorno"), MMain.DatiGiorno())
            Dim numval = CInt(Campo(f, "numval"))
            ' There is a header line plus one line per bar drawn.
            Assert.Equal(CInt(Campo(f, "numval2")) + 1, righe.Length)
            Assert.StartsWith("Data,Chiusura,MediaM1,MediaM2", righe(0))
            ' Str puts a leading space before a positive number, hence the Trim before the
            ' comparison.
            Assert.StartsWith(Format(vett(numval).Data, "yyyy/MM/dd") & "," & Trim(Str(vett(numval).Chiusura)) & ",", righe.Last())
        Finally
            f.Close()
        End Try
    End Sub

    ' The period combo and the zoom buttons lie clear of the two date pickers placed over the top
    ' tool strip, in the advanced and in the linear chart, so that a click reaches them.
    <Fact>
    Public Sub LeDateNonCopronoLaBarra()
        Ambiente.Prepara()
        Dim f = Apri(TitoloConQuote(50))
        ' The linear chart is opened alongside the advanced chart, so the same check covers both
        ' forms.
        Dim l As New f_graflin
        l.Show()
        ' Visible items, leaving out separators and labels, are compared with each picker in
        ' screen coordinates. The names of the items covered are returned, so a failure lists
        ' them.
        Dim coperti = Function(ts As ToolStrip, selettori As Control()) ts.Items.Cast(Of ToolStripItem).Where(Function(i) i.Visible AndAlso Not TypeOf i Is ToolStripSeparator AndAlso Not TypeOf i Is ToolStripLabel AndAlso
                                                                                       selettori.Any(Function(d) d.RectangleToScreen(d.ClientRectangle).IntersectsWith(ts.RectangleToScreen(i.Bounds)))).Select(Function(i) i.Name).ToList()
        Try
            Assert.Empty(coperti(f.ToolStrip1, {f.t_data1, f.t_data2}))
            Assert.Empty(coperti(l.ToolStrip1, {l.t_data1, l.t_data2}))
        Finally
            f.Close()
            l.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A saved model keeps the period and background. Applying it records its name on the title,
    ''' and the default model overrides the preferences when a chart opens.
    ''' </summary>
    <Fact>
    Public Sub ModelloSalvatoApplicatoEPredefinito()
        Ambiente.Prepara()
        ' Yellow is set before the save, so the model file carries it.
        MMain.PreferenzeGenerali.GraficoTitoli.SfondoColore = Color.Yellow.ToArgb
        Dim rn = TitoloConQuote(300)
        Dim f = Apri(rn)
        Try
            f.combo2.Text = "1 Anno"
            SalvaCome(IO.Path.Combine(MMain.path_db.Replace("\", "/"), "Modelli", "Prova.mgx"))
            f.SaveModello.PerformClick()
            ' The model file's first line is the period.
            Assert.Equal("1 Anno", IO.File.ReadLines(IO.Path.Combine(MMain.path_db.Replace("\", "/"), "Modelli", "Prova.mgx")).First())
            Assert.Contains("Prova", f.combo4.Items.Cast(Of String))
            f.combo4.Text = "Prova"
            f.ApplyModello.PerformClick()
            ' Aux1 holds the name of the model applied to the title.
            Assert.Equal("Prova", Trim(Ambiente.Righe("SELECT Aux1 FROM Titoli WHERE RN=?", rn).Rows(0)(0)))
        Finally
            f.Close()
        End Try
        ' Reopened with the default model in use: its period and background, whatever the preferences say.
        MMain.PreferenzeGenerali.GraficoTitoli.SfondoColore = Color.White.ToArgb
        ' The preferences say white, so a yellow corner can only come from the default model.
        MMain.PreferenzeGenerali.GraficoUsaModelloPredefinito = 1
        f = Apri(rn)
        Try
            Assert.Equal("1 Anno", f.combo2.Text)
            ' One year of weekdays is about 52·5 = 260 bars.
            Assert.InRange(CInt(Campo(f, "numval2")), 250, 265)
            Assert.Equal(Color.Yellow.ToArgb, Immagine(f).GetPixel(2, 2).ToArgb)
        Finally
            f.Close()
        End Try
    End Sub

    Friend Shared Function Nodi(ByVal c As TreeNodeCollection) As IEnumerable(Of TreeNode)
        ' This walks every depth, children before their parent.
        Return c.Cast(Of TreeNode).SelectMany(Function(n) Nodi(n.Nodes).Concat({n}))
    End Function

    ''' <summary>
    ''' Successivo and Precedente step through the titles of the picker's tree, or keep the title
    ''' when it was picked from the list. A ticker-bar item opens the chart of its title.
    ''' </summary>
    <Fact>
    Public Sub TitoloSuccessivoPrecedenteEBarraTicker()
        Ambiente.Prepara()
        Dim a = TitoloConQuote(200)
        Dim b = TitoliTest.NuovoTitolo("Grafico Secondo", "Paniere G")
        MMain.EseguiSQL(MMain.DBConnessione2, "UPDATE Titoli SET Ticker3='SEC.MI' WHERE RN=?", b)
        ' All titles get this Tipo, so both sit under the same branch of the tree.
        MMain.EseguiSQL(MMain.DBConnessione2, "UPDATE Titoli SET Tipo='TITOLO'")            ' shown under TITOLI in f_scegli
        ' The second title copies the first one's quotes at double the close, so the drawn close
        ' tells the two titles apart.
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) SELECT ?, Data, Apertura, Minimo, Massimo, Chiusura * 2, Volume, Differenza FROM Valori WHERE RNTitolo=?", b, a)
        Dim m = Momentum_X.My.MyProject.Forms.frmMain
        m.Show()
        Try
            ' Opened from "Grafici: Apri" on the first title of the basket in f_scegli.
            MMain.fscegli = 0
            ' The leaf picked is the one whose Tag value equals the first title's RN.
            Dialoghi.AlModale("f_scegli", Sub(s)
                                                  Dim sc = CType(s, f_scegli)
                                                  sc.tree.SelectedNode = Nodi(sc.tree.Nodes).First(Function(n) n.Nodes.Count = 0 AndAlso Val(n.Tag & "") = a)
                                                  sc.OK_Button.PerformClick()
                                              End Sub)
            m.ApriGraficoAvanzato.PerformClick()
            ' Single requires exactly one chart open.
            Dim f = Application.OpenForms.OfType(Of f_grafse).Single()
            Application.DoEvents() : f.area.Refresh()
            Assert.Equal(a, CLng(Campo(f, "myrntitolo")))
            Dim chiusura = Function() CType(Campo(f, "VettDatiGiorno"), MMain.DatiGiorno())(CInt(Campo(f, "numval"))).Chiusura
            Dim ca = chiusura()
            f.Successivo.PerformClick()
            Assert.Equal(b, CLng(Campo(f, "myrntitolo")))
            Assert.StartsWith("Grafico Secondo", f.Text)
            f.area.Refresh()
            ' Successivo redraws with the second title's quotes, at twice the close.
            Assert.Equal(ca * 2, chiusura())
            f.Precedente.PerformClick()
            Assert.Equal(a, CLng(Campo(f, "myrntitolo")))
            f.Close()
            ' Picked from the picker's list (combo, Enter) instead: there is no tree position, and
            ' Successivo and Precedente keep the title.
            Dialoghi.Azzera()
            ' Azzera clears what the first round left pending before the picker is answered again.
            Dialoghi.AlModale("f_scegli", Sub(s)
                                                  Dim sc = CType(s, f_scegli)
                                                  sc.combo1.SelectedIndex = sc.combo1.Items.Cast(Of String).ToList().FindIndex(Function(x) x.StartsWith("Grafico Secondo"))
                                                  ' KeyUp is called directly with Enter on the chosen
                                                  ' item, with no click on OK.
                                                  GetType(f_scegli).GetMethod("combo1_KeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(sc, {sc.combo1, New KeyEventArgs(Keys.Enter)})
                                              End Sub)
            m.ApriGraficoAvanzato.PerformClick()
            f = Application.OpenForms.OfType(Of f_grafse).Single()
            f.Successivo.PerformClick()
            f.Precedente.PerformClick()
            ' With no tree position, both buttons leave the second title in place.
            Assert.Equal(b, CLng(Campo(f, "myrntitolo")))
            f.Close()
            ' The ticker bar: a click on "SEC.MI 12,3" opens the chart of that title.
            Dim voce = m.TickerToolStrip.Items.Add("SEC.MI 12,3")
            ' The item's text starts with the ticker stored as Ticker3 for the second title.
            GetType(frmMain).GetMethod("TickerToolStrip_ItemClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(m, {m.TickerToolStrip, New ToolStripItemClickedEventArgs(voce)})
            f = Application.OpenForms.OfType(Of f_grafse).Single()
            Assert.Equal(b, CLng(Campo(f, "myrntitolo")))
            f.Close()
        Finally
            m.Close()
        End Try
    End Sub

End Class
