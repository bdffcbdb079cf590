Imports System.Drawing
Imports System.Reflection
Imports System.Text.RegularExpressions

''' <summary>
''' The advanced chart f_grafse (issue 5, job 29): its drawing, the layout fields that the mouse
''' handlers read back, the drawing tools and the print, on a title with quotes of the test's own.
''' </summary>
Public Class GraficoAvanzatoTest

    ' A title with n quotes on the weekdays up to today (a rising wave with open, high, low, volume).
    Friend Shared Function TitoloConQuote(ByVal n As Integer) As Long
        Dim rn = TitoliTest.NuovoTitolo("Grafico Prova", "Paniere G")
        MMain.EseguiSQL(MMain.DBConnessione2, "UPDATE Titoli SET AttivazioneMM1=-1, AttivazioneMM2=-1, AttivazioneTSPr=-1 WHERE RN=?", rn)
        Dim d As Date = Date.Today
        For i As Integer = n To 1 Step -1
            Do While d.DayOfWeek = DayOfWeek.Saturday Or d.DayOfWeek = DayOfWeek.Sunday : d = d.AddDays(-1) : Loop
            Dim c As Double = 20 + 4 * Math.Sin(i / 12.0) + i * 0.01
            MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
                            rn, d, c - 0.2, c - 0.5, c + 0.5, c, 1000 + i * 10, 0.5)
            d = d.AddDays(-1)
        Next
        Return rn
    End Function

    ' The chart of the title, opened as frmMain opens it after f_scegli (frmMain.9.vb:163).
    Private Shared Function Apri(ByVal rn As Long) As f_grafse
        MMain.rntitolo = rn
        Dim f As New f_grafse
        f.Show()
        Application.DoEvents()
        f.area.Refresh()
        Return f
    End Function

    Private Shared Function Campo(ByVal f As f_grafse, ByVal nome As String) As Object
        Return GetType(f_grafse).GetField(nome, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function

    Private Shared Function Chiama(ByVal f As f_grafse, ByVal nome As String, ParamArray args() As Object) As Object
        Return GetType(f_grafse).GetMethod(nome, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, args)
    End Function

    ' Pixel of bar i and of price v, by the drawing's own forward mapping.
    Private Shared Function Punto(ByVal f As f_grafse, ByVal i As Integer, ByVal v As Single) As Point
        Dim vett = CType(Campo(f, "VettDatiGiorno"), MMain.DatiGiorno())
        Return New Point(CInt(Chiama(f, "XBarra", Chiama(f, "IndiceData", vett(i).Data))), CInt(Chiama(f, "YPrezzo", v)))
    End Function

    Private Shared Sub Mouse(ByVal f As f_grafse, ByVal evento As String, ByVal p As Point, Optional ByVal b As MouseButtons = MouseButtons.Left)
        Chiama(f, "area_" & evento, f.area, New MouseEventArgs(b, 1, p.X, p.Y, 0))
    End Sub

    <Fact>
    Public Sub DataEPrezzoDisegnatiSonoQuelliLettiDalMouse()
        Ambiente.Prepara()
        Dim f = Apri(TitoloConQuote(300))
        Try
            Dim vett = CType(Campo(f, "VettDatiGiorno"), MMain.DatiGiorno())
            Dim numval = CInt(Campo(f, "numval")), numval2 = CInt(Campo(f, "numval2"))
            Assert.InRange(numval2, 100, 140)                 ' six months of weekdays
            Assert.True(numval > numval2)                     ' earlier bars for averages and indicator
            For Each i In {numval - numval2 + 1, numval - numval2 \ 2, numval}
                Dim p = Punto(f, i, vett(i).Chiusura)
                Mouse(f, "MouseMove", p, MouseButtons.None)
                Assert.Contains("Data:  " & Format(vett(i).Data, "dd/MM/yy"), f.Text)
                Dim letto = CSng(Regex.Match(f.Text, "Valore:  (\S+)").Groups(1).Value)
                Assert.InRange(letto, vett(i).Chiusura - CSng(Campo(f, "scalayg")), vett(i).Chiusura + CSng(Campo(f, "scalayg")))
            Next
            ' The saved image (area.DrawToBitmap) holds the chart: the candle of the last bar.
            Dim bmp As New Bitmap(f.area.Width, f.area.Height)
            f.area.DrawToBitmap(bmp, f.area.ClientRectangle)
            Dim q = Punto(f, numval, vett(numval).Chiusura - 0.1F)
            Assert.NotEqual(Color.White.ToArgb, bmp.GetPixel(q.X, q.Y).ToArgb)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RiquadriSommano100EIlTrascinamentoLiSposta()
        Ambiente.Prepara()
        MMain.PreferenzeGenerali.GraficoTitoli.AreaPercentualeYIndicatore = 0   ' broken split
        Dim f = Apri(TitoloConQuote(200))
        Try
            Dim somma = Function() CInt(Campo(f, "AreaPercentualeYGrafico")) + CInt(Campo(f, "AreaPercentualeYIndicatore")) + CInt(Campo(f, "AreaPercentualeYVolume"))
            Assert.Equal(100, somma())
            Dim yarea = CLng(Campo(f, "yarea")), ogy = CLng(Campo(f, "ogy"))
            Assert.Equal(CLng(yarea * CInt(Campo(f, "AreaPercentualeYVolume")) / 100), ogy)
            ' Drag the border between volume and price up by a fifth of the height.
            Dim x = CInt(Campo(f, "ogx")) + 20, riga = CInt(yarea - ogy - yarea / 5)
            Mouse(f, "MouseDown", New Point(x, CInt(yarea - ogy)))
            Mouse(f, "MouseMove", New Point(x, riga))
            Mouse(f, "MouseUp", New Point(x, riga))
            Dim volume = CInt(Campo(f, "AreaPercentualeYVolume"))
            Assert.InRange(volume, 29, 31)
            Assert.Equal(volume, CInt(MMain.PreferenzeGenerali.GraficoTitoli.AreaPercentualeYVolume))
            Assert.Equal(100, somma())
            Assert.InRange(CLng(Campo(f, "ogy")), yarea - riga - 1, yarea - riga + 1)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub TrendlineSalvataEDisegnataSottoIlMouse()
        Ambiente.Prepara()
        Dim rn = TitoloConQuote(200)
        Dim f = Apri(rn)
        Dim vett = CType(Campo(f, "VettDatiGiorno"), MMain.DatiGiorno())
        Dim numval = CInt(Campo(f, "numval")), numval2 = CInt(Campo(f, "numval2"))
        Dim i1 = numval - numval2 + 10, i2 = numval - 10
        Dim p1 = Punto(f, i1, vett(i1).Chiusura), p2 = Punto(f, i2, vett(i2).Chiusura)
        f.ColorRosso.PerformClick()
        f.Trend2P.PerformClick()
        Mouse(f, "MouseUp", p1)
        Mouse(f, "MouseUp", p2)
        f.Close()
        Dim r = Ambiente.Righe("SELECT * FROM ElementiGrafici WHERE RNTitolo=?", rn).Rows(0)
        Assert.Equal("LINE", r("Tipo"))
        Assert.Equal(vett(i1).Data, CDate(r("DataP1")))
        Assert.Equal(vett(i2).Data, CDate(r("DataP2")))
        Assert.InRange(CSng(r("ValoreP1")), vett(i1).Chiusura - 0.05F, vett(i1).Chiusura + 0.05F)
        ' Opened again, the line is drawn through the points that were clicked.
        f = Apri(rn)
        Try
            Dim bmp As New Bitmap(f.area.Width, f.area.Height)
            f.area.DrawToBitmap(bmp, f.area.ClientRectangle)
            Dim m As New Point((p1.X + p2.X) \ 2, (p1.Y + p2.Y) \ 2), trovato = False
            For dx = -1 To 1 : For dy = -2 To 2
                    If bmp.GetPixel(m.X + dx, m.Y + dy).ToArgb = Color.Red.ToArgb Then trovato = True
                Next : Next
            Assert.True(trovato)
        Finally
            f.Close()
        End Try
    End Sub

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
            Assert.InRange(CInt(Campo(f, "numval2")), 40, 42)
        Finally
            f.Close()
        End Try
    End Sub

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
            Assert.Equal(750L, CLng(Campo(f, "yarea")))
            Dim vett = CType(Campo(f, "VettDatiGiorno"), MMain.DatiGiorno())
            Dim numval = CInt(Campo(f, "numval"))
            Dim q = Punto(f, numval, vett(numval).Chiusura - 0.1F)
            Assert.NotEqual(Color.White.ToArgb, pagina.GetPixel(q.X + 50, q.Y + 50).ToArgb)
            Assert.Equal(0, CInt(pagina.GetPixel(20, 20).A))    ' nothing outside the margins
        Finally
            f.Close()
        End Try
    End Sub

End Class
