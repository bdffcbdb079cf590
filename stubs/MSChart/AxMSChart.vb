' Stand-in for the MSChart 2.0 ActiveX control as its Windows Forms wrapper AxMSChart20Lib.AxMSChart
' (used only by f_graflin, "Grafico Lineare Multiplo"). A plain Control that keeps the data grid
' it is given (ColumnCount series of RowCount points, row labels, values set through
' Row/Column/Data) and draws it as a 2-D line chart with the settings of MSChart20Lib
' (MSChart20Lib.vb). OcxState is accepted and ignored: the chart is always a 2-D line chart.
Namespace Global.AxMSChart20Lib

    ' Arguments of the ChartSelected event.
    Public Class _DMSChartEvents_ChartSelectedEvent
        Public mouseFlags As Short
        Public cancel As Short

        Public Sub New(ByVal mouseFlags As Short, ByVal cancel As Short)
            Me.mouseFlags = mouseFlags
            Me.cancel = cancel
        End Sub
    End Class

    Public Class AxMSChart
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Public Event ChartSelected(ByVal sender As Object, ByVal e As _DMSChartEvents_ChartSelectedEvent)
        Public Event DblClick(ByVal sender As Object, ByVal e As EventArgs)

        Public OcxState As System.Windows.Forms.AxHost.State
        ''' <summary>
        ''' Only stored: nothing in this stub reads DataSource, so binding a source fills no data.
        ''' The real control takes its grid from a bound data source.
        ''' </summary>
        Public DataSource As Object
        Public ReadOnly Plot As New MSChart20Lib.Plot
        Public ReadOnly Backdrop As New MSChart20Lib.Backdrop
        Public ReadOnly Legend As New MSChart20Lib.Legend
        Public AutoIncrement As Boolean

        Private mRepaint As Boolean = True
        Private mShowLegend As Boolean
        ' valori(column - 1)(row - 1); NaN is a point without data (a gap in the line).
        Private valori As New List(Of Double())
        Private etichette(-1) As String
        Private mRow As Short = 1
        Private mColumn As Short = 1

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.StandardClick Or ControlStyles.StandardDoubleClick, True)
            Backdrop.Frame.Style = MSChart20Lib.VtFrameStyle.VtFrameStyleSingleLine
            Legend.Backdrop.Frame.Style = MSChart20Lib.VtFrameStyle.VtFrameStyleSingleLine
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ' When False, changes to the chart do not redraw it.
        Public Property Repaint() As Boolean
            Get
                Return mRepaint
            End Get
            Set(ByVal value As Boolean)
                mRepaint = value
                Ridisegna()
            End Set
        End Property

        Public Property ShowLegend() As Boolean
            Get
                Return mShowLegend
            End Get
            Set(ByVal value As Boolean)
                mShowLegend = value
                Ridisegna()
            End Set
        End Property

        ' Number of series; the values of the columns kept stay.
        Public Property ColumnCount() As Short
            Get
                Return CShort(valori.Count)
            End Get
            Set(ByVal value As Short)
                If value < 0 Then Throw New ArgumentOutOfRangeException("ColumnCount")
                While valori.Count < value
                    valori.Add(NuovaColonna(etichette.Length))
                End While
                If valori.Count > value Then valori.RemoveRange(value, valori.Count - value)
                Plot.SeriesCollection.Dimensiona(value)
                If mColumn > value Then mColumn = Math.Max(value, 1S)
                Ridisegna()
            End Set
        End Property

        ' Number of points of each series; the values of the rows kept stay.
        Public Property RowCount() As Short
            Get
                Return CShort(etichette.Length)
            End Get
            Set(ByVal value As Short)
                If value < 0 Then Throw New ArgumentOutOfRangeException("RowCount")
                Dim vecchie As Integer = etichette.Length
                ReDim Preserve etichette(value - 1)
                For i As Integer = vecchie To value - 1
                    etichette(i) = ""
                Next
                For c As Integer = 0 To valori.Count - 1
                    Dim colonna() As Double = valori(c)
                    ReDim Preserve colonna(value - 1)
                    For i As Integer = vecchie To value - 1
                        colonna(i) = Double.NaN
                    Next
                    valori(c) = colonna
                Next
                If mRow > value Then mRow = Math.Max(value, 1S)
                Ridisegna()
            End Set
        End Property

        ' Current series, 1-based.
        Public Property Column() As Short
            Get
                Return mColumn
            End Get
            Set(ByVal value As Short)
                If value < 1 OrElse value > ColumnCount Then Throw New ArgumentOutOfRangeException("Column")
                mColumn = value
            End Set
        End Property

        ' Current point, 1-based.
        Public Property Row() As Short
            Get
                Return mRow
            End Get
            Set(ByVal value As Short)
                If value < 1 OrElse value > RowCount Then Throw New ArgumentOutOfRangeException("Row")
                mRow = value
            End Set
        End Property

        ' Category label of the current row.
        Public Property RowLabel() As String
            Get
                Return etichette(mRow - 1)
            End Get
            Set(ByVal value As String)
                etichette(mRow - 1) = If(value, "")
                Ridisegna()
            End Set
        End Property

        ' Value of the current point as text: a number in the current culture (or invariant), or
        ' "" for no data. With AutoIncrement the current point then moves to the next row, and
        ' after the last row to row 1 of the next column.
        Public Property Data() As String
            Get
                Dim valore As Double = valori(mColumn - 1)(mRow - 1)
                If Double.IsNaN(valore) Then Return ""
                Return CStr(valore)
            End Get
            Set(ByVal value As String)
                Dim testo As String = Trim(If(value, ""))
                Dim valore As Double = Double.NaN
                If testo <> "" AndAlso Not Double.TryParse(testo, Globalization.NumberStyles.Float, Globalization.CultureInfo.CurrentCulture, valore) _
                    AndAlso Not Double.TryParse(testo, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, valore) Then
                    Throw New ArgumentException("Valore non valido: " & value, "Data")
                End If
                valori(mColumn - 1)(mRow - 1) = valore
                If AutoIncrement Then
                    If mRow < RowCount Then
                        mRow = CShort(mRow + 1)
                    Else
                        mRow = 1
                        mColumn = CShort(If(mColumn < ColumnCount, mColumn + 1, 1))
                    End If
                End If
                Ridisegna()
            End Set
        End Property

        ' Copies the picture of the chart to the clipboard.
        Public Sub EditCopy()
            ' Only a bitmap of the drawing goes on the clipboard. The real EditCopy puts the chart
            ' there as a Windows metafile and also copies its data.
            Dim immagine As New Bitmap(Math.Max(1, ClientSize.Width), Math.Max(1, ClientSize.Height))
            Using g As Graphics = Graphics.FromImage(immagine)
                Disegna(g, New Rectangle(Point.Empty, immagine.Size))
            End Using
            ' Not disposed: the clipboard reads it later.
            Clipboard.SetImage(immagine)
        End Sub

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            Dim flags As Short = 0
            If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then flags = flags Or 4S
            If (Control.ModifierKeys And Keys.Control) = Keys.Control Then flags = flags Or 8S
            ' The event object is dropped right after it is raised, so a handler that sets cancel
            ' changes nothing. In the real control, cancel stops the selection.
            RaiseEvent ChartSelected(Me, New _DMSChartEvents_ChartSelectedEvent(flags, 0))
        End Sub

        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            MyBase.OnDoubleClick(e)
            RaiseEvent DblClick(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Disegna(e.Graphics, ClientRectangle)
        End Sub

        Private Sub Ridisegna()
            If mRepaint Then Invalidate()
        End Sub

        Private Shared Function NuovaColonna(ByVal righe As Integer) As Double()
            Dim colonna(righe - 1) As Double
            For i As Integer = 0 To righe - 1
                colonna(i) = Double.NaN
            Next
            Return colonna
        End Function

        Private Shared Sub DisegnaRiquadro(ByVal g As Graphics, ByVal sfondo As MSChart20Lib.Backdrop, ByVal area As Rectangle)
            Using pennello As New SolidBrush(sfondo.Fill.Brush.FillColor.Colore)
                g.FillRectangle(pennello, area)
            End Using
            If sfondo.Frame.Style <> MSChart20Lib.VtFrameStyle.VtFrameStyleNull Then
                Using penna As New System.Drawing.Pen(sfondo.Frame.FrameColor.Colore, Math.Max(1.0!, sfondo.Frame.Width / 15.0!))
                    g.DrawRectangle(penna, area.X, area.Y, area.Width - 1, area.Height - 1)
                End Using
            End If
        End Sub

        ' Draws the whole chart into area: backdrop, legend at the bottom, value axis with its
        ' grid, category axis with a label every DivisionsPerLabel rows, one line per series.
        Private Sub Disegna(ByVal g As Graphics, ByVal area As Rectangle)
            If area.Width < 10 OrElse area.Height < 10 Then Exit Sub
            DisegnaRiquadro(g, Backdrop, area)
            Dim asseX As MSChart20Lib.Axis = Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX)
            Dim asseY As MSChart20Lib.Axis = Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY)
            Dim righe As Integer = etichette.Length
            Dim colonne As Integer = valori.Count

            ' Value scale.
            Dim minimo As Double = Double.MaxValue, massimo As Double = Double.MinValue
            For Each colonna As Double() In valori
                For Each v As Double In colonna
                    If Not Double.IsNaN(v) Then minimo = Math.Min(minimo, v) : massimo = Math.Max(massimo, v)
                Next
            Next
            Dim passo As Double
            If asseY.ValueScale.Auto Then
                If minimo > massimo Then minimo = 0 : massimo = 1
                If minimo = massimo Then minimo -= 1 : massimo += 1
                Dim grezzo As Double = (massimo - minimo) / 8
                Dim potenza As Double = Math.Pow(10, Math.Floor(Math.Log10(grezzo)))
                passo = If(grezzo / potenza <= 1, 1, If(grezzo / potenza <= 2, 2, If(grezzo / potenza <= 5, 5, 10))) * potenza
                minimo = Math.Floor(minimo / passo) * passo
                massimo = Math.Ceiling(massimo / passo) * passo
            Else
                minimo = asseY.ValueScale.Minimum : massimo = asseY.ValueScale.Maximum
                If massimo <= minimo Then massimo = minimo + 1
                passo = (massimo - minimo) / Math.Max(1, CInt(asseY.ValueScale.MajorDivision))
            End If

            Using fontY As Font = asseY.Labels(1).VtFont.CreaFont(), fontX As Font = asseX.Labels(1).VtFont.CreaFont(), fontL As Font = Legend.VtFont.CreaFont()
                ' Legend layout: items flow left to right, wrapping.
                Dim altezzaLegenda As Integer = 0
                Dim rigaL As Integer = fontL.Height + 6
                If mShowLegend AndAlso colonne > 0 Then
                    Dim x As Integer = 0, righeL As Integer = 1
                    For c As Integer = 1 To colonne
                        Dim larghezza As Integer = 30 + CInt(g.MeasureString(Plot.SeriesCollection(c).LegendText, fontL).Width) + 10
                        If x > 0 AndAlso x + larghezza > area.Width - 20 Then righeL += 1 : x = 0
                        x += larghezza
                    Next
                    altezzaLegenda = righeL * rigaL + 8
                End If

                ' Room for the labels.
                Dim larghezzaY As Integer = 0
                Dim v As Double = minimo
                While v <= massimo + passo / 1000
                    larghezzaY = Math.Max(larghezzaY, CInt(g.MeasureString(Format(v, "0.####"), fontY).Width))
                    v += passo
                End While
                Dim altezzaX As Integer = 0
                Dim verticaleX As Boolean = asseX.Labels(1).TextLayout.Orientation = MSChart20Lib.VtOrientation.VtOrientationDown
                For Each testo As String In etichette
                    Dim misura As SizeF = g.MeasureString(testo, fontX)
                    altezzaX = Math.Max(altezzaX, CInt(If(verticaleX, misura.Width, misura.Height)))
                Next
                Dim grafico As New Rectangle(area.Left + larghezzaY + 15, area.Top + 12, 0, 0)
                grafico.Width = Math.Max(10, area.Right - 15 - grafico.Left)
                grafico.Height = Math.Max(10, area.Bottom - 10 - altezzaLegenda - altezzaX - 8 - grafico.Top)

                Dim PosY = Function(valore As Double) CSng(grafico.Bottom - (valore - minimo) / (massimo - minimo) * grafico.Height)
                Dim PosX = Function(riga As Integer) CSng(grafico.Left + (riga + 0.5) * grafico.Width / Math.Max(1, righe))

                ' Value axis: grid, ticks and labels at each major division.
                Using pennaGriglia As System.Drawing.Pen = asseY.AxisGrid.MajorPen.CreaPenna(), pennaY As System.Drawing.Pen = asseY.Pen.CreaPenna(), pennelloY As New SolidBrush(asseY.Labels(1).VtFont.VtColor.Colore)
                    v = minimo
                    While v <= massimo + passo / 1000
                        Dim y As Single = PosY(v)
                        If pennaGriglia IsNot Nothing Then g.DrawLine(pennaGriglia, grafico.Left, y, grafico.Right, y)
                        If pennaY IsNot Nothing AndAlso asseY.Tick.Style = MSChart20Lib.VtChAxisTickStyle.VtChAxisTickStyleOutside Then g.DrawLine(pennaY, grafico.Left - 5, y, grafico.Left, y)
                        Dim testo As String = Format(v, "0.####")
                        g.DrawString(testo, fontY, pennelloY, grafico.Left - 7 - g.MeasureString(testo, fontY).Width, y - fontY.Height / 2.0!)
                        v += passo
                    End While
                    If pennaY IsNot Nothing Then g.DrawLine(pennaY, grafico.Left, grafico.Top, grafico.Left, grafico.Bottom)
                End Using

                ' Category axis: a label (and a grid line, with its pen) every DivisionsPerLabel rows.
                Using pennaGriglia As System.Drawing.Pen = asseX.AxisGrid.MajorPen.CreaPenna(), pennaX As System.Drawing.Pen = asseX.Pen.CreaPenna(), pennelloX As New SolidBrush(asseX.Labels(1).VtFont.VtColor.Colore)
                    Dim ogni As Integer = Math.Max(1, CInt(asseX.CategoryScale.DivisionsPerLabel))
                    For r As Integer = 0 To righe - 1 Step ogni
                        Dim x As Single = PosX(r)
                        If pennaGriglia IsNot Nothing Then g.DrawLine(pennaGriglia, x, grafico.Top, x, grafico.Bottom)
                        If pennaX IsNot Nothing AndAlso asseX.Tick.Style = MSChart20Lib.VtChAxisTickStyle.VtChAxisTickStyleOutside Then g.DrawLine(pennaX, x, grafico.Bottom, x, grafico.Bottom + 5)
                        If verticaleX Then
                            Dim stato As Drawing2D.GraphicsState = g.Save()
                            g.TranslateTransform(x + fontX.Height / 2.0!, grafico.Bottom + 6)
                            g.RotateTransform(90)
                            g.DrawString(etichette(r), fontX, pennelloX, 0, 0)
                            g.Restore(stato)
                        Else
                            g.DrawString(etichette(r), fontX, pennelloX, x - g.MeasureString(etichette(r), fontX).Width / 2, grafico.Bottom + 6)
                        End If
                    Next
                    If pennaX IsNot Nothing Then g.DrawLine(pennaX, grafico.Left, grafico.Bottom, grafico.Right, grafico.Bottom)
                End Using

                ' Series: one line each, broken where a point has no data.
                Dim clip As Region = g.Clip
                g.SetClip(grafico)
                For c As Integer = 1 To colonne
                    Using penna As System.Drawing.Pen = Plot.SeriesCollection(c).Pen.CreaPenna()
                        If penna Is Nothing Then Continue For
                        Dim tratto As New List(Of PointF)
                        For r As Integer = 0 To righe
                            If r < righe AndAlso Not Double.IsNaN(valori(c - 1)(r)) Then
                                tratto.Add(New PointF(PosX(r), PosY(valori(c - 1)(r))))
                            Else
                                If tratto.Count > 1 Then g.DrawLines(penna, tratto.ToArray())
                                tratto.Clear()
                            End If
                        Next
                    End Using
                Next
                g.Clip = clip

                ' Legend: a stroke of the series pen and its text.
                If altezzaLegenda > 0 Then
                    Dim riquadro As New Rectangle(area.Left + 10, area.Bottom - 10 - altezzaLegenda, area.Width - 20, altezzaLegenda)
                    DisegnaRiquadro(g, Legend.Backdrop, riquadro)
                    Using pennelloL As New SolidBrush(Legend.VtFont.VtColor.Colore)
                        Dim x As Integer = riquadro.Left + 5, y As Integer = riquadro.Top + 4
                        For c As Integer = 1 To colonne
                            Dim serie As MSChart20Lib.Series = Plot.SeriesCollection(c)
                            Dim larghezza As Integer = 30 + CInt(g.MeasureString(serie.LegendText, fontL).Width) + 10
                            If x > riquadro.Left + 5 AndAlso x + larghezza > riquadro.Right - 5 Then x = riquadro.Left + 5 : y += rigaL
                            Using penna As System.Drawing.Pen = serie.Pen.CreaPenna()
                                If penna IsNot Nothing Then g.DrawLine(penna, x, y + rigaL \ 2, x + 24, y + rigaL \ 2)
                            End Using
                            g.DrawString(serie.LegendText, fontL, pennelloL, x + 30, y + 3)
                            x += larghezza
                        Next
                    End Using
                End If
            End Using
        End Sub

    End Class

End Namespace
