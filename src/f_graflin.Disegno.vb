' Fills and draws a multi-series daily line chart on the MSChart control gra1 for up to twelve
' securities chosen in MMain.PreferenzeGenerali, over the day range between t_data1 and t_data2.
' DrawGraph first styles the chart. Then, for each selected series in order, it queries the Valori
' table through MMain.DBConnessione2 and walks every calendar day, turning the date-ordered rows
' into one value per day as combo3 (close or percent change) and combo4 (gap filling) decide. The
' shared date array and the value arrays reach the chart only after every query has returned rows,
' thinned by a step KLast.
Partial Public Class f_graflin
    Inherits System.Windows.Forms.Form


    'Disegna il grafico Multiplo
    Public Sub DrawGraph()
        ' Receives the red, green and blue parts that MMain.LongToRGB returns for a series' colour
        ' preference; it is reused for each series just before that series' pen colour is set.
        Dim wbColor As MMain.StructColorRGB
        ' Number of calendar days in the chosen range with both ends counted, so pickers nine days
        ' apart give 10. It bounds every day walk and every drawing loop, and each value array is
        ' sized with it as upper bound.
        Dim Number_of_Values As Integer
        ' Chart rows left after thinning: Number_of_Values divided by KLast and rounded up, so
        ' 1150 days with KLast 3 give 384 rows.
        Dim Number_of_Rows As Integer
        ' Upper-end value of a gap during interpolation: the stored close in VALORE mode, or that
        ' close turned into a percentage of the base close in DIFFERENZA % TOTALE mode.
        Dim Dx1 As Single
        ' Integer flag that is assigned True, which VB stores as -1; the If tests only check for
        ' nonzero. It is reset to 0 at the start of each series, so interpolation is only tried
        ' once that series has matched a row.
        Dim trovato As Integer
        ' Message text handed to MMain.CursorOff at the start; the same wording is also passed to
        ' MMain.PrintMsg.
        Dim kks As String
        ' Holds the total change across a gap first, then the per-day step once it is divided by
        ' the gap length in days.
        Dim ValInterp As Single
        ' Lower-end value of a gap: the close of the last matched row, or in percentage mode the
        ' last computed percentage.
        Dim ValInf As Single
        ' Day currently being filled: the start date plus K days, at midnight. It is also stored
        ' into vData as that day's date.
        Dim DataSupp As Object
        ' Date of the last matched row before a gap, read back from the table by stepping DxS back
        ' one row.
        Dim DataInf As Object
        ' Date of the first row after a gap, the upper end that fixes how many days the gap spans.
        Dim DataMezzo As Object
        ' Days from the lower to the upper end of a gap; the gap itself holds d3 - 1 days, which
        ' is how many values the fill loop writes.
        Dim d3 As Integer
        ' Position inside a gap, from 1 to d3 - 1; multiplied by the per-day step it gives the
        ' offset from the lower-end value.
        Dim d5 As Integer
        ' Thinning step: only every KLast-th day reaches the chart. It is chosen from
        ' Number_of_Values after all series have loaded and is an odd number from 1 to 21.
        Dim KLast As Integer
        ' Day index during loading, where it addresses vData and the value arrays; reused in the
        ' drawing part as the running chart column and series number.
        Dim K As Integer
        ' Day index in the drawing loops, advancing by KLast so that it picks only the days kept
        ' after thinning.
        Dim j As Integer

        ' One daily value array per selectable series, paired by number with LineareTitolo1 to
        ' LineareTitolo12 and their colours. An array is sized only when its series is selected
        ' and otherwise stays Nothing, which is why every read of one sits behind the same flag
        ' test.
        Dim array1d_T1() As Single
        Dim array1d_T2() As Single
        Dim array1d_T3() As Single

        Dim array1d_T4() As Single
        Dim array1d_T5() As Single
        Dim array1d_T6() As Single

        Dim array1d_T7() As Single
        Dim array1d_T8() As Single
        Dim array1d_T9() As Single
        Dim array1d_T10() As Single
        Dim array1d_T11() As Single
        Dim array1d_T12() As Single


        ' Date of each day, indexed like the value arrays. It is allocated once and shared: every
        ' selected series' walk writes the same dates into it, and the drawing part reads it for
        ' the row labels.
        Dim vData() As Object
        ' Percentage of the latest matched row in DIFFERENZA % TOTALE mode; it stays 0 for the row
        ' that sets the base and moves through the interpolated values during a gap fill.
        Dim ValPrec As Single
        ' Last value taken from a matched row, as a close or a percentage. LINEARI copies it into
        ' days with no row, and every mode copies it once the rows run out. Starts at 0 for each
        ' series.
        Dim d1 As Single
        ' Index of the next row of the result table not yet matched to a day. It only moves
        ' forward, apart from the single step back and forward used to read a gap's lower end, and
        ' the walk relies on it never going past Rows.Count.
        Dim DxS As Integer
        ' Count of selected series, raised once per selected block while loading and later given
        ' to gra1.ColumnCount. The drawing blocks test the same flags in the same order, so the
        ' column numbers they use run from 1 to this count.
        Dim colsnum As Integer

        'CREAZIONE DEL GRAFICO

        kks = "Elaborazione del Grafico Multiplo ..."
        ' Switches the cursor with a progress message. Every way out of this method, including
        ' each early Exit Sub for an empty result, calls MMain.CursorOn first so the cursor is
        ' restored.
        MMain.CursorOff(kks)
        ' Shows the same progress text through MMain.PrintMsg while the queries and day walks run.
        MMain.PrintMsg("Elaborazione del Grafico Multiplo ...")

        'DISEGNA IL GRAFICO SUL CONTROL MSCHART

        gra1.Repaint = True                 'Ritracciare il grafico

        '==========================
        'Imposta Grafico
        '==========================
        ' Backdrop color.
        gra1.Backdrop.Frame.FrameColor.Set(255, 255, 255)
        ' Chart styling comes first and does not depend on any data, so it is already applied even
        ' when a later empty result stops the method.
        gra1.Backdrop.Frame.Style = MSChart20Lib.VtFrameStyle.VtFrameStyleSingleLine
        gra1.Backdrop.Frame.Width = 3
        ' White backdrop fill, matching the white frame colour set just above.
        gra1.Backdrop.Fill.Brush.FillColor.Set(255, 255, 255)

        'Imposta Legenda
        'legend
        gra1.ShowLegend = True
        ' Legend sits below the plot; its entries are the LegendText values that the drawing
        ' blocks set from MMain.GetNameTitolo for each series.
        gra1.Legend.Location.LocationType = MSChart20Lib.VtChLocationType.VtChLocationTypeBottom
        gra1.Legend.Backdrop.Frame.FrameColor.Set(0, 0, 0)
        gra1.Legend.Backdrop.Frame.Style = MSChart20Lib.VtFrameStyle.VtFrameStyleSingleLine
        ' Legend frame is a single black line around a white fill, with black legend text.
        gra1.Legend.Backdrop.Frame.Width = 30
        gra1.Legend.Backdrop.Fill.Brush.FillColor.Set(255, 255, 255)
        gra1.Legend.VtFont.VtColor.Set(0, 0, 0)

        'asse X
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).Pen.Width = 10
        ' Category (date) axis: dark pen and 8-point Arial labels. The labels are the dd-MM-yy row
        ' labels written later; they are turned to run downward, right-aligned, with word wrap off
        ' so a date never splits over two lines.
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).Pen.VtColor.Set(15, 15, 15)
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).Labels(1).VtFont.Style = 0
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).Labels(1).VtFont.Name = "Arial"
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).Labels(1).VtFont.Size = 8
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).Labels(1).VtFont.VtColor.Set(15, 15, 15)
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).Labels(1).TextLayout.HorzAlignment = MSChart20Lib.VtHorizontalAlignment.VtHorizontalAlignmentRight
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).Labels(1).TextLayout.VertAlignment = MSChart20Lib.VtVerticalAlignment.VtVerticalAlignmentBottom
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).Labels(1).TextLayout.Orientation = MSChart20Lib.VtOrientation.VtOrientationDown
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).Labels(1).TextLayout.WordWrap = False

        ' A label appears on every 21st category, and the categories are the rows left after
        ' thinning. With KLast 5, neighbouring labels are 105 days apart; with KLast 1 they are 21
        ' days apart.
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).CategoryScale.DivisionsPerLabel = 21
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).CategoryScale.DivisionsPerTick = 21
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).CategoryScale.LabelTick = True 'griglie legate tick o label
        ' No tick marks on the date axis; the labels alone mark the positions.
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).Tick.Style = MSChart20Lib.VtChAxisTickStyle.VtChAxisTickStyleNone


        'asse Y
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).Pen.Width = 10
        ' Value axis: same pen and font as the date axis, with labels centred and set vertical.
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).Pen.VtColor.Set(15, 15, 15)
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).Labels(1).VtFont.Style = 0
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).Labels(1).VtFont.Name = "Arial"
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).Labels(1).VtFont.Size = 8
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).Labels(1).VtFont.VtColor.Set(15, 15, 15)
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).Labels(1).TextLayout.HorzAlignment = MSChart20Lib.VtHorizontalAlignment.VtHorizontalAlignmentCenter
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).Labels(1).TextLayout.VertAlignment = MSChart20Lib.VtVerticalAlignment.VtVerticalAlignmentCenter
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).Labels(1).TextLayout.Orientation = MSChart20Lib.VtOrientation.VtOrientationVertical
        ' Every division of the value axis gets a label and a tick, with the ticks drawn outside
        ' the plot.
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).CategoryScale.DivisionsPerLabel = 1
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).CategoryScale.DivisionsPerTick = 1
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).CategoryScale.LabelTick = True 'griglie legate tick o label
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).Tick.Style = MSChart20Lib.VtChAxisTickStyle.VtChAxisTickStyleOutside
        ' Automatic value scaling is switched on, and the 0 to 20 range with a major step of 10
        ' and a minor step of 1 is assigned after it. In percentage mode the plotted values can
        ' fall below 0.
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).ValueScale.Auto = True
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).ValueScale.Maximum = 20
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).ValueScale.Minimum = 0
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).ValueScale.MajorDivision = 10
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).ValueScale.MinorDivision = 1

        ' No vertical grid lines come from the date axis; the value axis draws solid light grey
        ' lines at both major and minor divisions, giving horizontal guides.
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).AxisGrid.MajorPen.Style = MSChart20Lib.VtPenStyle.VtPenStyleNull
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisGrid.MajorPen.Style = MSChart20Lib.VtPenStyle.VtPenStyleSolid
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisGrid.MinorPen.Style = MSChart20Lib.VtPenStyle.VtPenStyleSolid
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).AxisGrid.MajorPen.VtColor.Set(191, 191, 191)
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisGrid.MajorPen.VtColor.Set(191, 191, 191)
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisGrid.MinorPen.VtColor.Set(191, 191, 191)


        'asse Y2
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY2).Pen.Width = 10
        ' The secondary value axis gets the same pen, font, label layout and 0 to 20 scale figures
        ' as the primary one, but takes the date axis's division figure of 21 for labels and
        ' ticks.
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY2).Pen.VtColor.Set(15, 15, 15)
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY2).Labels(1).VtFont.Style = 0
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY2).Labels(1).VtFont.Name = "Arial"
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY2).Labels(1).VtFont.Size = 8
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY2).Labels(1).VtFont.VtColor.Set(15, 15, 15)
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY2).Labels(1).TextLayout.HorzAlignment = MSChart20Lib.VtHorizontalAlignment.VtHorizontalAlignmentCenter
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY2).Labels(1).TextLayout.VertAlignment = MSChart20Lib.VtVerticalAlignment.VtVerticalAlignmentCenter
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY2).Labels(1).TextLayout.Orientation = MSChart20Lib.VtOrientation.VtOrientationVertical
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY2).CategoryScale.DivisionsPerLabel = 21
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY2).CategoryScale.DivisionsPerTick = 21
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY2).CategoryScale.LabelTick = True
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY2).Tick.Style = MSChart20Lib.VtChAxisTickStyle.VtChAxisTickStyleOutside
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY2).ValueScale.Auto = True
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY2).ValueScale.Maximum = 20
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY2).ValueScale.Minimum = 0
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY2).ValueScale.MajorDivision = 10
        gra1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY2).ValueScale.MinorDivision = 1

        ' colsnum starts at zero; each selected block below adds one before running its query.
        colsnum = 0
        ' DateDiff with the day interval counts day boundaries crossed, so adding 1 includes both
        ' ends: the 3rd to the 12th of a month gives 9 + 1 = 10 days. An end date before the start
        ' gives 0 or less, and the day walks, tested with K < Number_of_Values, then do not run.
        Number_of_Values = DateDiff("d", t_data1.Value, t_data2.Value) + 1
        '==============================================

        ReDim vData(Number_of_Values)   'inizializza data
        ' A nonzero LineareTitolo1 selects the first series, and the same value is the RNTitolo
        ' key in its query. The block that follows is the pattern every other series repeats with
        ' its own array and flag.
        If MMain.PreferenzeGenerali.LineareTitolo1 Then
            ' Upper bound Number_of_Values leaves one slot beyond the last day; the walk fills
            ' indexes 0 to Number_of_Values - 1, and the drawing loop reads no further.
            ReDim array1d_T1(Number_of_Values)
            ' The series is counted as soon as it is selected, before its rows are known.
            colsnum = colsnum + 1
            ' The walk reads the columns by position: Item(0) must be the date and Item(1) the
            ' close, so the field order of this SELECT is part of what the code below relies on.
            MMain.cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.Differenza, Valori.RNTitolo FROM Valori "
            ' Trim removes the leading blank that Str puts before a positive number. Dates go
            ' inside # delimiters in month/day/year order, the Access SQL literal form, so the
            ' query does not follow the regional date format. Both bounds are inclusive, and ORDER
            ' BY Data gives the ascending order the walk needs, since DxS only moves forward.
            MMain.cmdsql = MMain.cmdsql & "WHERE Valori.RNTitolo=" & Trim(Str(MMain.PreferenzeGenerali.LineareTitolo1)) & " AND Valori.Data>=#" & Format(t_data1.Value, "MM/dd/yyyy") & "# AND Valori.Data<=#" & Format(t_data2.Value, "MM/dd/yyyy") & "# ORDER BY Valori.Data "
            '==========================

            ' Set up the command object.
            Dim command_tit As OleDb.OleDbCommand = New OleDb.OleDbCommand()
            ' Command bound to the shared connection MMain.DBConnessione2; its text comes from
            ' MMain.cmdsql, a shared field that each series overwrites with its own query.
            With command_tit
                .Connection = MMain.DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = MMain.cmdsql
            End With

            ' Create the data adapter.
            Dim data_adaptert As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
            ' The adapter's Fill opens the connection itself when it is closed and closes it again
            ' afterwards; an already open connection is left open.
            data_adaptert.SelectCommand = command_tit
            Dim data_sett As DataSet = New DataSet()
            ' Fill loads every row of the result into Tables(0) of the new DataSet; the walk below
            ' then reads rows by index through DxS.
            data_adaptert.Fill(data_sett)

            '==========================

            ''controlla le variazioni dei dati
            'avvisa se non li trova
            If data_sett.Tables(0).Rows.Count = 0 Then
                ' No rows for this series in the range: the user is told to reselect, the cursor
                ' is restored, and the method leaves. Chart data is only written after every
                ' series has loaded, so no new data reaches the chart and only the styling above
                ' has been applied.
                MsgBox("Titolo o Indice non trovato in Archivio !!!   Riselezionare nelle Impostazioni dei Grafici ...", MsgBoxStyle.Critical, MMain.PGLABEL)
                MMain.CursorOn()
                Exit Sub
            End If
            ' Seeded with the start day; the walk recomputes DataSupp from K on every pass.
            DataSupp = t_data1.Value.Date 'data più in alto
            ' Day index and row index both start at zero, so day 0 is compared with the earliest
            ' row.
            K = 0
            DxS = 0  'sarebbe il conto del loop
            'grafica con i valori
            If UCase(combo3.Text) = "VALORE" Then
                ' VALORE mode (the combo3 text is compared upper-cased, so letter case does not
                ' matter): each day gets the stored close of the row with the same date, and
                ' combo4 decides what days without a row get.
                ValPrec = 0
                d1 = 0

                ' No row matched yet for this series. Until one does, INTERPOLATI has no lower end
                ' and falls back to copying d1, which is still 0.
                trovato = 0
                ' One pass per calendar day, K from 0 to Number_of_Values - 1; the interpolation
                ' branch can move K forward by several days inside a single pass.
                Do While K < Number_of_Values         'ciclo assegnamento dei valori
                    ' Recomputed from K and the start date on every pass rather than stepped, so
                    ' it stays correct after the interpolation branch has moved K on.
                    DataSupp = DateAdd("d", K, t_data1.Value.Date)
                    '============================================

                    If DxS <> data_sett.Tables(0).Rows.Count Then
                        ' While rows remain, the next unconsumed row is compared with the current
                        ' day. Rows are in ascending date order, so a row dated later than the day
                        ' means the day has no row. The walk expects at most one row per date: a
                        ' row dated before the current day does not match, and DxS stays on it.
                        If data_sett.Tables(0).Rows(DxS).Item(0) = DataSupp Then  'data trovata

                            ' The Object from the table converts to Single on assignment; this is
                            ' the day's close.
                            array1d_T1(K) = data_sett.Tables(0).Rows(DxS).Item(1)    'arriva quella chiusura
                            ' Remembered for LINEARI gaps and for the days after the last row.
                            d1 = array1d_T1(K)
                            vData(K) = DataSupp
                            ' This series now has a lower end for interpolation.
                            trovato = True
                            'non diminuire la posizione sul recordset
                            If DxS <> data_sett.Tables(0).Rows.Count Then DxS = DxS + 1

                        Else
                            ' Day with no row, because the next row is dated later. NULLI writes
                            ' 0. If combo4 holds none of the three names, neither the value nor
                            ' vData(K) is written for this day, so the value stays at the 0 left
                            ' by ReDim.
                            If UCase(combo4.Text) = "NULLI" Then
                                array1d_T1(K) = 0
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                ' LINEARI repeats the last matched close, giving flat steps: close
                                ' 12 on day 2 and no rows on days 3 and 4 plot 12, 12, 12.
                                array1d_T1(K) = d1
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                ' INTERPOLATI after a match draws a straight line from the last
                                ' matched row to the next row. Example: close 10 on day 0, close
                                ' 16 on day 3, nothing between. At day 1 the step is (16 - 10) / 3
                                ' = 2, days 1 and 2 get 12 and 14, K ends at 2, and the loop's K +
                                ' 1 brings day 3, which matches the row at DxS.
                                If trovato Then     'se trovato
                                    'all'indietro di uno
                                    If DxS <> 0 Then
                                        ' DxS points at the row after the gap, so one step back is
                                        ' the last matched row, the gap's lower end.
                                        DxS = DxS - 1
                                    End If
                                    ' Lower-end date and close are both read from that row.
                                    DataInf = data_sett.Tables(0).Rows(DxS).Item(0)    'data inferiore
                                    ValInf = data_sett.Tables(0).Rows(DxS).Item(1)    'chiusura inferiore
                                    'riporta avanti
                                    If DxS <> data_sett.Tables(0).Rows.Count Then
                                        ' Forward again to the row after the gap. The gap branch
                                        ' is only reached while DxS < Rows.Count, so this row
                                        ' exists.
                                        DxS = DxS + 1
                                    End If
                                    ' Upper end of the gap: the date and close of the next row,
                                    ' which lies inside the queried range and so falls at most on
                                    ' the last day.
                                    DataMezzo = data_sett.Tables(0).Rows(DxS).Item(0)    'data superiore
                                    Dx1 = data_sett.Tables(0).Rows(DxS).Item(1)    'chiusura superiore
                                    ValInterp = Dx1 - ValInf
                                    ' Day count from lower to upper end, 3 in the example above,
                                    ' so the gap holds two days.
                                    d3 = DateDiff("d", DataInf, DataMezzo)
                                    ' Per-day step; a falling close gives a negative step in the
                                    ' same way.
                                    ValInterp = ValInterp / d3
                                    ' Writes d3 - 1 values, one per gap day, advancing K and
                                    ' DataSupp together. It stops on the day before DataMezzo, so
                                    ' K stays inside the array.
                                    For d5 = 1 To d3 - 1
                                        array1d_T1(K) = ValInf + (d5 * ValInterp)
                                        vData(K) = DataSupp
                                        K = K + 1
                                        DataSupp = DateAdd("d", K, t_data1.Value.Date)
                                    Next d5
                                    ' Takes back the last increment: the loop end adds one, so the
                                    ' next pass is exactly DataMezzo's day, which then matches and
                                    ' consumes that row.
                                    K = K - 1
                                Else   'altrimenti lineari
                                    ' No row matched yet, so there is no lower end: the day gets
                                    ' d1, still 0, as in LINEARI. Days before the first row
                                    ' therefore plot as 0 in every fill mode.
                                    array1d_T1(K) = d1
                                    vData(K) = DataSupp
                                End If
                            End If
                        End If
                    Else
                        ' All rows consumed: the remaining days up to the end date repeat the last
                        ' value in d1, whatever combo4 says.
                        array1d_T1(K) = d1
                        vData(K) = DataSupp
                    End If
                    '============================================
                    K = K + 1
                Loop
                'verso di calcolo differenza
            ElseIf UCase(combo3.Text) = "DIFFERENZA % TOTALE" Then
                ' DIFFERENZA % TOTALE mode: each matched close becomes a percentage change from
                ' the first close found in the range, so the series starts at 0.
                ValPrec = 0
                d1 = 0
                ' Base close for the percentages. It is declared inside the branch and set to 0,
                ' so each series measures from its own first close.
                Dim d8 As Single
                d8 = 0
                trovato = 0
                Do While K < Number_of_Values
                    DataSupp = DateAdd("d", K, t_data1.Value.Date)
                    '============================================

                    If DxS <> data_sett.Tables(0).Rows.Count Then
                        If data_sett.Tables(0).Rows(DxS).Item(0) = DataSupp Then  'data trovata
                            ' The first matched row becomes the base, and its own day gets
                            ' ValPrec's starting 0. A stored close of 0 leaves d8 at 0, so the
                            ' next row is taken as the base instead.
                            If d8 = 0 Then
                                d8 = data_sett.Tables(0).Rows(DxS).Item(1)
                            Else
                                ' Percentage change from the base: with base 50 and close 55 it is
                                ' (55 / 50 - 1) * 100 = 10.
                                ValPrec = ((data_sett.Tables(0).Rows(DxS).Item(1) / d8) - 1) * 100
                            End If

                            ' Days with a row get the percentage; d1 keeps it for LINEARI gaps and
                            ' for the days after the last row.
                            array1d_T1(K) = ValPrec
                            d1 = ValPrec
                            vData(K) = DataSupp
                            trovato = True
                            'non diminuire la posizione sul recordset
                            If DxS <> data_sett.Tables(0).Rows.Count Then DxS = DxS + 1

                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                array1d_T1(K) = 0
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                array1d_T1(K) = d1
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If trovato Then     'se trovato
                                    'all'indietro di uno
                                    If DxS <> 0 Then
                                        DxS = DxS - 1
                                    End If
                                    DataInf = data_sett.Tables(0).Rows(DxS).Item(0)    'data inferiore
                                    ' In percentage mode the lower end is not re-read from the
                                    ' row: ValPrec already holds the last matched row's
                                    ' percentage.
                                    ValInf = ValPrec
                                    'riporta avanti
                                    If DxS <> data_sett.Tables(0).Rows.Count Then
                                        DxS = DxS + 1
                                    End If
                                    DataMezzo = data_sett.Tables(0).Rows(DxS).Item(0)    'data superiore
                                    ' The upper end is converted the same way as a matched row,
                                    ' against the same base d8.
                                    Dx1 = ((data_sett.Tables(0).Rows(DxS).Item(1) / d8) - 1) * 100
                                    ValInterp = Dx1 - ValInf
                                    d3 = DateDiff("d", DataInf, DataMezzo)
                                    ValInterp = ValInterp / d3
                                    For d5 = 1 To d3 - 1
                                        ' ValPrec follows the interpolated values during the fill,
                                        ' while d1 keeps the last matched percentage.
                                        ValPrec = ValInf + (d5 * ValInterp)
                                        array1d_T1(K) = ValPrec
                                        vData(K) = DataSupp
                                        K = K + 1
                                        DataSupp = DateAdd("d", K, t_data1.Value.Date)
                                    Next d5
                                    K = K - 1
                                    ' ValPrec goes back to the lower-end percentage once the fill
                                    ' is done; the next pass is the upper end's day, whose match
                                    ' computes a fresh ValPrec.
                                    ValPrec = ValInf
                                Else   'altrimenti lineari
                                    ' Before the first match: 0, as in every other fill mode.
                                    array1d_T1(K) = d1
                                    vData(K) = DataSupp
                                End If
                            End If
                        End If
                    Else
                        ' Rows exhausted: the last percentage is carried to the end of the range.
                        array1d_T1(K) = d1
                        vData(K) = DataSupp
                    End If

                    '============================================
                    K = K + 1
                Loop
            End If
            'chiude il recordset
            data_sett = Nothing
            ' The dataset, adapter and command for this series are released here; the next series
            ' builds its own.
            data_adaptert = Nothing
            command_tit = Nothing
        End If

        ' Second series: the same query and walk as the first, writing into array1d_T2 with its
        ' own key LineareTitolo2. vData receives the same date for each day again.
        If MMain.PreferenzeGenerali.LineareTitolo2 Then
            ReDim array1d_T2(Number_of_Values)
            ' colsnum now counts this series, so it becomes column 1 if the first series is off
            ' and column 2 otherwise, matching the order used when drawing.
            colsnum = colsnum + 1
            MMain.cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.Differenza, Valori.RNTitolo FROM Valori "
            ' Only the RNTitolo value differs from the first query. The date bounds are the same,
            ' so every series covers the same days.
            MMain.cmdsql = MMain.cmdsql & "WHERE Valori.RNTitolo=" & Trim(Str(MMain.PreferenzeGenerali.LineareTitolo2)) & " AND Valori.Data>=#" & Format(t_data1.Value, "MM/dd/yyyy") & "# AND Valori.Data<=#" & Format(t_data2.Value, "MM/dd/yyyy") & "# ORDER BY Valori.Data "
            '==========================

            ' Set up the command object.
            Dim command_tit As OleDb.OleDbCommand = New OleDb.OleDbCommand()
            With command_tit
                .Connection = MMain.DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = MMain.cmdsql
            End With

            ' Create the data adapter.
            Dim data_adaptert As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
            data_adaptert.SelectCommand = command_tit
            Dim data_sett As DataSet = New DataSet()
            ' A fresh DataSet per series, so row indexes start at 0 again for this security.
            data_adaptert.Fill(data_sett)

            '==========================

            ''controlla le variazioni dei dati
            'avvisa se non li trova
            If data_sett.Tables(0).Rows.Count = 0 Then
                ' An empty result here also discards the first series' values already computed,
                ' since nothing has been written to the chart yet.
                MsgBox("Titolo o Indice non trovato in Archivio !!!   Riselezionare nelle Impostazioni dei Grafici ...", MsgBoxStyle.Critical, MMain.PGLABEL)
                MMain.CursorOn()
                Exit Sub
            End If
            DataSupp = t_data1.Value.Date 'data più in alto
            ' K and DxS start over for this series; trovato, d1 and ValPrec are reset inside each
            ' mode branch below.
            K = 0
            DxS = 0  'sarebbe il conto del loop
            'grafica con i valori
            If UCase(combo3.Text) = "VALORE" Then
                ValPrec = 0
                d1 = 0

                trovato = 0
                Do While K < Number_of_Values
                    DataSupp = DateAdd("d", K, t_data1.Value.Date)
                    '============================================

                    If DxS <> data_sett.Tables(0).Rows.Count Then
                        ' Match test on the date column; a match consumes the row by moving DxS
                        ' forward.
                        If data_sett.Tables(0).Rows(DxS).Item(0) = DataSupp Then  'data trovata

                            array1d_T2(K) = data_sett.Tables(0).Rows(DxS).Item(1)    'arriva quella chiusura
                            d1 = array1d_T2(K)
                            vData(K) = DataSupp
                            trovato = True
                            'non diminuire la posizione sul recordset
                            If DxS <> data_sett.Tables(0).Rows.Count Then DxS = DxS + 1

                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                ' NULLI gives 0 on days with no row, so the line drops to zero at
                                ' each gap.
                                array1d_T2(K) = 0
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                array1d_T2(K) = d1
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                ' Interpolation with other numbers: close 20.0 on day 4 and close
                                ' 26.0 on day 8 give d3 = 4 and a step of 1.5, so days 5, 6 and 7
                                ' get 21.5, 23 and 24.5.
                                If trovato Then     'se trovato
                                    'all'indietro di uno
                                    If DxS <> 0 Then
                                        DxS = DxS - 1
                                    End If
                                    DataInf = data_sett.Tables(0).Rows(DxS).Item(0)    'data inferiore
                                    ValInf = data_sett.Tables(0).Rows(DxS).Item(1)    'chiusura inferiore
                                    'riporta avanti
                                    If DxS <> data_sett.Tables(0).Rows.Count Then
                                        DxS = DxS + 1
                                    End If
                                    DataMezzo = data_sett.Tables(0).Rows(DxS).Item(0)    'data superiore
                                    Dx1 = data_sett.Tables(0).Rows(DxS).Item(1)    'chiusura superiore
                                    ValInterp = Dx1 - ValInf
                                    ' Only the dates of the two bounding rows set the gap length;
                                    ' the days in between are not looked up again.
                                    d3 = DateDiff("d", DataInf, DataMezzo)
                                    ValInterp = ValInterp / d3
                                    For d5 = 1 To d3 - 1
                                        array1d_T2(K) = ValInf + (d5 * ValInterp)
                                        vData(K) = DataSupp
                                        K = K + 1
                                        DataSupp = DateAdd("d", K, t_data1.Value.Date)
                                    Next d5
                                    ' K steps back one so that the increment at the loop end lands
                                    ' on the upper end's day.
                                    K = K - 1
                                Else   'altrimenti lineari
                                    array1d_T2(K) = d1
                                    vData(K) = DataSupp
                                End If
                            End If
                        End If
                    Else
                        array1d_T2(K) = d1
                        vData(K) = DataSupp
                    End If

                    '============================================
                    K = K + 1
                Loop
                'verso di calcolo differenza
            ElseIf UCase(combo3.Text) = "DIFFERENZA % TOTALE" Then
                ValPrec = 0
                d1 = 0
                Dim d8 As Single
                d8 = 0
                trovato = 0
                Do While K < Number_of_Values
                    DataSupp = DateAdd("d", K, t_data1.Value.Date)
                    '============================================

                    If DxS <> data_sett.Tables(0).Rows.Count Then
                        If data_sett.Tables(0).Rows(DxS).Item(0) = DataSupp Then  'data trovata
                            If d8 = 0 Then
                                ' Base close of this series, independent of the first series'
                                ' base: each series is measured from its own first close.
                                d8 = data_sett.Tables(0).Rows(DxS).Item(1)
                            Else
                                ' Example: base 80 and close 92 give (92 / 80 - 1) * 100 = 15.
                                ValPrec = ((data_sett.Tables(0).Rows(DxS).Item(1) / d8) - 1) * 100
                            End If

                            array1d_T2(K) = ValPrec
                            d1 = ValPrec
                            vData(K) = DataSupp
                            trovato = True
                            'non diminuire la posizione sul recordset
                            If DxS <> data_sett.Tables(0).Rows.Count Then DxS = DxS + 1

                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                array1d_T2(K) = 0
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                array1d_T2(K) = d1
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If trovato Then     'se trovato
                                    'all'indietro di uno
                                    If DxS <> 0 Then
                                        DxS = DxS - 1
                                    End If
                                    DataInf = data_sett.Tables(0).Rows(DxS).Item(0)    'data inferiore
                                    ' Lower end taken from ValPrec, the percentage of the row just
                                    ' before the gap.
                                    ValInf = ValPrec
                                    'riporta avanti
                                    If DxS <> data_sett.Tables(0).Rows.Count Then
                                        DxS = DxS + 1
                                    End If
                                    DataMezzo = data_sett.Tables(0).Rows(DxS).Item(0)    'data superiore
                                    Dx1 = ((data_sett.Tables(0).Rows(DxS).Item(1) / d8) - 1) * 100
                                    ValInterp = Dx1 - ValInf
                                    d3 = DateDiff("d", DataInf, DataMezzo)
                                    ValInterp = ValInterp / d3
                                    For d5 = 1 To d3 - 1
                                        ValPrec = ValInf + (d5 * ValInterp)
                                        array1d_T2(K) = ValPrec
                                        vData(K) = DataSupp
                                        K = K + 1
                                        DataSupp = DateAdd("d", K, t_data1.Value.Date)
                                    Next d5
                                    K = K - 1
                                    ' The fill leaves d1 untouched, so if rows later run out, the
                                    ' tail repeats the last matched percentage rather than an
                                    ' interpolated one.
                                    ValPrec = ValInf
                                Else   'altrimenti lineari
                                    array1d_T2(K) = d1
                                    vData(K) = DataSupp
                                End If
                            End If
                        End If
                    Else
                        ' Past the last row the tail repeats d1, here the second series' last
                        ' close or percentage.
                        array1d_T2(K) = d1
                        vData(K) = DataSupp
                    End If

                    '============================================
                    K = K + 1
                Loop
            End If
            'chiude il recordset
            data_sett = Nothing
            ' References for the second series are dropped before the third block builds new ones.
            data_adaptert = Nothing
            command_tit = Nothing
        End If

        ' Third series, with array1d_T3 and key LineareTitolo3; the loading logic is the same as
        ' for the first series.
        If MMain.PreferenzeGenerali.LineareTitolo3 Then
            ReDim array1d_T3(Number_of_Values)
            ' The column position of this series is the number of selected series among the first
            ' three.
            colsnum = colsnum + 1
            MMain.cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.Differenza, Valori.RNTitolo FROM Valori "
            ' Same date window and ordering as the other series; only the RNTitolo key differs.
            MMain.cmdsql = MMain.cmdsql & "WHERE Valori.RNTitolo=" & Trim(Str(MMain.PreferenzeGenerali.LineareTitolo3)) & " AND Valori.Data>=#" & Format(t_data1.Value, "MM/dd/yyyy") & "# AND Valori.Data<=#" & Format(t_data2.Value, "MM/dd/yyyy") & "# ORDER BY Valori.Data "
            '==========================

            ' Set up the command object.
            Dim command_tit As OleDb.OleDbCommand = New OleDb.OleDbCommand()
            With command_tit
                .Connection = MMain.DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = MMain.cmdsql
            End With

            ' Create the data adapter.
            Dim data_adaptert As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
            data_adaptert.SelectCommand = command_tit
            Dim data_sett As DataSet = New DataSet()
            data_adaptert.Fill(data_sett)

            '==========================

            ''controlla le variazioni dei dati
            'avvisa se non li trova
            If data_sett.Tables(0).Rows.Count = 0 Then
                ' Empty result: message, cursor back, leave. No later series is queried.
                MsgBox("Titolo o Indice non trovato in Archivio !!!   Riselezionare nelle Impostazioni dei Grafici ...", MsgBoxStyle.Critical, MMain.PGLABEL)
                MMain.CursorOn()
                Exit Sub
            End If
            DataSupp = t_data1.Value.Date 'data più in alto
            K = 0
            DxS = 0  'sarebbe il conto del loop
            'grafica con i valori
            If UCase(combo3.Text) = "VALORE" Then
                ValPrec = 0
                d1 = 0

                trovato = 0
                ' Day walk for the third series. DxS moves forward only on a matched day, and only
                ' while it is below Rows.Count, so it stays within the table.
                Do While K < Number_of_Values         'ciclo assegnamento dei valori
                    DataSupp = DateAdd("d", K, t_data1.Value.Date)
                    '============================================

                    If DxS <> data_sett.Tables(0).Rows.Count Then
                        If data_sett.Tables(0).Rows(DxS).Item(0) = DataSupp Then  'data trovata

                            ' Matched day: the close is stored and the row is consumed.
                            array1d_T3(K) = data_sett.Tables(0).Rows(DxS).Item(1)    'arriva quella chiusura
                            d1 = array1d_T3(K)
                            vData(K) = DataSupp
                            trovato = True
                            'non diminuire la posizione sul recordset
                            If DxS <> data_sett.Tables(0).Rows.Count Then DxS = DxS + 1

                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                array1d_T3(K) = 0
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                ' LINEARI repeats d1 in a gap: close 41 on day 6 and no rows on
                                ' days 7 and 8 plot 41 on days 6 to 8.
                                array1d_T3(K) = d1
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If trovato Then     'se trovato
                                    'all'indietro di uno
                                    If DxS <> 0 Then
                                        DxS = DxS - 1
                                    End If
                                    DataInf = data_sett.Tables(0).Rows(DxS).Item(0)    'data inferiore
                                    ValInf = data_sett.Tables(0).Rows(DxS).Item(1)    'chiusura inferiore
                                    'riporta avanti
                                    If DxS <> data_sett.Tables(0).Rows.Count Then
                                        DxS = DxS + 1
                                    End If
                                    DataMezzo = data_sett.Tables(0).Rows(DxS).Item(0)    'data superiore
                                    ' Upper-end close; the difference from the lower end is spread
                                    ' evenly over the gap days.
                                    Dx1 = data_sett.Tables(0).Rows(DxS).Item(1)    'chiusura superiore
                                    ValInterp = Dx1 - ValInf
                                    d3 = DateDiff("d", DataInf, DataMezzo)
                                    ValInterp = ValInterp / d3
                                    ' One-day gap: rows on days 1 and 3 give d3 = 2, so the loop
                                    ' runs once and day 2 gets the midpoint of the two closes.
                                    For d5 = 1 To d3 - 1
                                        array1d_T3(K) = ValInf + (d5 * ValInterp)
                                        vData(K) = DataSupp
                                        K = K + 1
                                        DataSupp = DateAdd("d", K, t_data1.Value.Date)
                                    Next d5
                                    K = K - 1
                                Else   'altrimenti lineari
                                    ' No lower end yet, so the day gets d1, still 0.
                                    array1d_T3(K) = d1
                                    vData(K) = DataSupp
                                End If
                            End If
                        End If
                    Else
                        array1d_T3(K) = d1
                        vData(K) = DataSupp
                    End If
                    '============================================
                    K = K + 1
                Loop
                'verso di calcolo differenza
            ElseIf UCase(combo3.Text) = "DIFFERENZA % TOTALE" Then
                ValPrec = 0
                d1 = 0
                Dim d8 As Single
                d8 = 0
                trovato = 0
                Do While K < Number_of_Values
                    DataSupp = DateAdd("d", K, t_data1.Value.Date)
                    '============================================

                    If DxS <> data_sett.Tables(0).Rows.Count Then
                        If data_sett.Tables(0).Rows(DxS).Item(0) = DataSupp Then  'data trovata
                            ' With a base of 80, a later close of 92 plots 15 and a close of 72
                            ' plots -10.
                            If d8 = 0 Then
                                d8 = data_sett.Tables(0).Rows(DxS).Item(1)
                            Else
                                ValPrec = ((data_sett.Tables(0).Rows(DxS).Item(1) / d8) - 1) * 100
                            End If

                            array1d_T3(K) = ValPrec
                            d1 = ValPrec
                            vData(K) = DataSupp
                            trovato = True
                            'non diminuire la posizione sul recordset
                            If DxS <> data_sett.Tables(0).Rows.Count Then DxS = DxS + 1

                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                array1d_T3(K) = 0
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                array1d_T3(K) = d1
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If trovato Then     'se trovato
                                    'all'indietro di uno
                                    If DxS <> 0 Then
                                        DxS = DxS - 1
                                    End If
                                    DataInf = data_sett.Tables(0).Rows(DxS).Item(0)    'data inferiore
                                    ' ValPrec still holds the percentage of the last matched row
                                    ' at this point.
                                    ValInf = ValPrec
                                    'riporta avanti
                                    If DxS <> data_sett.Tables(0).Rows.Count Then
                                        DxS = DxS + 1
                                    End If
                                    DataMezzo = data_sett.Tables(0).Rows(DxS).Item(0)    'data superiore
                                    Dx1 = ((data_sett.Tables(0).Rows(DxS).Item(1) / d8) - 1) * 100
                                    ValInterp = Dx1 - ValInf
                                    d3 = DateDiff("d", DataInf, DataMezzo)
                                    ValInterp = ValInterp / d3
                                    For d5 = 1 To d3 - 1
                                        ValPrec = ValInf + (d5 * ValInterp)
                                        array1d_T3(K) = ValPrec
                                        vData(K) = DataSupp
                                        K = K + 1
                                        DataSupp = DateAdd("d", K, t_data1.Value.Date)
                                    Next d5
                                    K = K - 1
                                    ' Lower-end percentage restored after the fill, before the
                                    ' upper end's day is matched on the next pass.
                                    ValPrec = ValInf
                                Else   'altrimenti lineari
                                    array1d_T3(K) = d1
                                    vData(K) = DataSupp
                                End If
                            End If
                        End If
                    Else
                        ' Tail after the last row repeats the third series' last value.
                        array1d_T3(K) = d1
                        vData(K) = DataSupp
                    End If

                    '============================================
                    K = K + 1
                Loop
            End If
            'chiude il recordset
            data_sett = Nothing
            data_adaptert = Nothing
            command_tit = Nothing
        End If


        ' Fourth series, loaded into array1d_T4 under LineareTitolo4.
        If MMain.PreferenzeGenerali.LineareTitolo4 Then
            ReDim array1d_T4(Number_of_Values)
            colsnum = colsnum + 1
            MMain.cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.Differenza, Valori.RNTitolo FROM Valori "
            MMain.cmdsql = MMain.cmdsql & "WHERE Valori.RNTitolo=" & Trim(Str(MMain.PreferenzeGenerali.LineareTitolo4)) & " AND Valori.Data>=#" & Format(t_data1.Value, "MM/dd/yyyy") & "# AND Valori.Data<=#" & Format(t_data2.Value, "MM/dd/yyyy") & "# ORDER BY Valori.Data "
            '==========================

            ' Set up the command object.
            Dim command_tit As OleDb.OleDbCommand = New OleDb.OleDbCommand()
            With command_tit
                .Connection = MMain.DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = MMain.cmdsql
            End With

            ' Create the data adapter.
            Dim data_adaptert As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
            data_adaptert.SelectCommand = command_tit
            Dim data_sett As DataSet = New DataSet()
            ' Rows for the fourth security fill a new table.
            data_adaptert.Fill(data_sett)

            '==========================

            ''controlla le variazioni dei dati
            'avvisa se non li trova
            If data_sett.Tables(0).Rows.Count = 0 Then
                MsgBox("Titolo o Indice non trovato in Archivio !!!   Riselezionare nelle Impostazioni dei Grafici ...", MsgBoxStyle.Critical, MMain.PGLABEL)
                MMain.CursorOn()
                Exit Sub
            End If
            DataSupp = t_data1.Value.Date 'data più in alto
            K = 0
            DxS = 0  'sarebbe il conto del loop
            'grafica con i valori
            If UCase(combo3.Text) = "VALORE" Then
                ValPrec = 0
                d1 = 0

                trovato = 0
                ' Walk for the fourth series, one pass per day of the shared range.
                Do While K < Number_of_Values         'ciclo assegnamento dei valori
                    DataSupp = DateAdd("d", K, t_data1.Value.Date)
                    '============================================

                    If DxS <> data_sett.Tables(0).Rows.Count Then
                        ' Compared with the row at DxS only; a matching date stores its close and
                        ' consumes the row.
                        If data_sett.Tables(0).Rows(DxS).Item(0) = DataSupp Then  'data trovata

                            array1d_T4(K) = data_sett.Tables(0).Rows(DxS).Item(1)    'arriva quella chiusura
                            d1 = array1d_T4(K)
                            vData(K) = DataSupp
                            trovato = True
                            'non diminuire la posizione sul recordset
                            If DxS <> data_sett.Tables(0).Rows.Count Then DxS = DxS + 1

                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                array1d_T4(K) = 0
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                ' Close 12 on day 2 and no rows on days 3 and 4: LINEARI plots 12
                                ' on all three days, whereas NULLI would plot 12, 0, 0.
                                array1d_T4(K) = d1
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                ' Interpolation needs a lower end; the index steps back and
                                ' forward exactly as in the first series.
                                If trovato Then     'se trovato
                                    'all'indietro di uno
                                    If DxS <> 0 Then
                                        DxS = DxS - 1
                                    End If
                                    DataInf = data_sett.Tables(0).Rows(DxS).Item(0)    'data inferiore
                                    ValInf = data_sett.Tables(0).Rows(DxS).Item(1)    'chiusura inferiore
                                    'riporta avanti
                                    If DxS <> data_sett.Tables(0).Rows.Count Then
                                        DxS = DxS + 1
                                    End If
                                    DataMezzo = data_sett.Tables(0).Rows(DxS).Item(0)    'data superiore
                                    Dx1 = data_sett.Tables(0).Rows(DxS).Item(1)    'chiusura superiore
                                    ValInterp = Dx1 - ValInf
                                    ' Falling price: closes 30 on day 0 and 24 on day 4 give d3 =
                                    ' 4 and a step of -1.5, so days 1 to 3 get 28.5, 27 and 25.5.
                                    d3 = DateDiff("d", DataInf, DataMezzo)
                                    ValInterp = ValInterp / d3
                                    For d5 = 1 To d3 - 1
                                        array1d_T4(K) = ValInf + (d5 * ValInterp)
                                        vData(K) = DataSupp
                                        K = K + 1
                                        DataSupp = DateAdd("d", K, t_data1.Value.Date)
                                    Next d5
                                    ' K back by one so the loop's increment reaches the upper
                                    ' end's day.
                                    K = K - 1
                                Else   'altrimenti lineari
                                    array1d_T4(K) = d1
                                    vData(K) = DataSupp
                                End If
                            End If
                        End If
                    Else
                        array1d_T4(K) = d1
                        vData(K) = DataSupp
                    End If
                    '============================================
                    K = K + 1
                Loop
                'verso di calcolo differenza
            ElseIf UCase(combo3.Text) = "DIFFERENZA % TOTALE" Then
                ValPrec = 0
                d1 = 0
                Dim d8 As Single
                d8 = 0
                trovato = 0
                Do While K < Number_of_Values
                    DataSupp = DateAdd("d", K, t_data1.Value.Date)
                    '============================================

                    If DxS <> data_sett.Tables(0).Rows.Count Then
                        If data_sett.Tables(0).Rows(DxS).Item(0) = DataSupp Then  'data trovata
                            ' Each series takes its own base, so two series with different price
                            ' levels both start at 0 percent.
                            If d8 = 0 Then
                                d8 = data_sett.Tables(0).Rows(DxS).Item(1)
                            Else
                                ' Example: base 50 and close 45 give (45 / 50 - 1) * 100 = -10.
                                ValPrec = ((data_sett.Tables(0).Rows(DxS).Item(1) / d8) - 1) * 100
                            End If

                            array1d_T4(K) = ValPrec
                            d1 = ValPrec
                            vData(K) = DataSupp
                            trovato = True
                            'non diminuire la posizione sul recordset
                            If DxS <> data_sett.Tables(0).Rows.Count Then DxS = DxS + 1

                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                array1d_T4(K) = 0
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                array1d_T4(K) = d1
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If trovato Then     'se trovato
                                    'all'indietro di uno
                                    If DxS <> 0 Then
                                        DxS = DxS - 1
                                    End If
                                    DataInf = data_sett.Tables(0).Rows(DxS).Item(0)    'data inferiore
                                    ' Lower end is the latest percentage, already computed when
                                    ' its row matched.
                                    ValInf = ValPrec
                                    'riporta avanti
                                    If DxS <> data_sett.Tables(0).Rows.Count Then
                                        DxS = DxS + 1
                                    End If
                                    DataMezzo = data_sett.Tables(0).Rows(DxS).Item(0)    'data superiore
                                    ' Upper-end percentage: with base 60 and close 66 it is 10.
                                    Dx1 = ((data_sett.Tables(0).Rows(DxS).Item(1) / d8) - 1) * 100
                                    ValInterp = Dx1 - ValInf
                                    d3 = DateDiff("d", DataInf, DataMezzo)
                                    ValInterp = ValInterp / d3
                                    ' Lower end 5 percent on day 10 and upper end 10 percent on
                                    ' day 12 give d3 = 2 and a step of 2.5, so day 11 gets 7.5.
                                    For d5 = 1 To d3 - 1
                                        ValPrec = ValInf + (d5 * ValInterp)
                                        array1d_T4(K) = ValPrec
                                        vData(K) = DataSupp
                                        K = K + 1
                                        DataSupp = DateAdd("d", K, t_data1.Value.Date)
                                    Next d5
                                    K = K - 1
                                    ValPrec = ValInf
                                Else   'altrimenti lineari
                                    array1d_T4(K) = d1
                                    vData(K) = DataSupp
                                End If
                            End If
                        End If
                    Else
                        ' Days after the fourth series' last row repeat d1.
                        array1d_T4(K) = d1
                        vData(K) = DataSupp
                    End If

                    '============================================
                    K = K + 1
                Loop
            End If
            'chiude il recordset
            data_sett = Nothing
            data_adaptert = Nothing
            command_tit = Nothing
        End If

        ' Fifth series into array1d_T5 under LineareTitolo5.
        If MMain.PreferenzeGenerali.LineareTitolo5 Then
            ReDim array1d_T5(Number_of_Values)
            colsnum = colsnum + 1
            MMain.cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.Differenza, Valori.RNTitolo FROM Valori "
            ' Str gives a leading space for a positive key, which Trim removes before it is joined
            ' into the WHERE clause.
            MMain.cmdsql = MMain.cmdsql & "WHERE Valori.RNTitolo=" & Trim(Str(MMain.PreferenzeGenerali.LineareTitolo5)) & " AND Valori.Data>=#" & Format(t_data1.Value, "MM/dd/yyyy") & "# AND Valori.Data<=#" & Format(t_data2.Value, "MM/dd/yyyy") & "# ORDER BY Valori.Data "
            '==========================

            ' Set up the command object.
            Dim command_tit As OleDb.OleDbCommand = New OleDb.OleDbCommand()
            With command_tit
                .Connection = MMain.DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = MMain.cmdsql
            End With

            ' Create the data adapter.
            Dim data_adaptert As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
            data_adaptert.SelectCommand = command_tit
            Dim data_sett As DataSet = New DataSet()
            ' Result rows for the fifth security, read by index below.
            data_adaptert.Fill(data_sett)

            '==========================

            ''controlla le variazioni dei dati
            'avvisa se non li trova
            If data_sett.Tables(0).Rows.Count = 0 Then
                ' Empty result: the method stops here with the cursor restored.
                MsgBox("Titolo o Indice non trovato in Archivio !!!   Riselezionare nelle Impostazioni dei Grafici ...", MsgBoxStyle.Critical, MMain.PGLABEL)
                MMain.CursorOn()
                Exit Sub
            End If
            DataSupp = t_data1.Value.Date 'data più in alto
            K = 0
            DxS = 0  'sarebbe il conto del loop
            'grafica con i valori
            If UCase(combo3.Text) = "VALORE" Then
                ValPrec = 0
                d1 = 0

                trovato = 0
                ' Walk for the fifth series.
                Do While K < Number_of_Values         'ciclo assegnamento dei valori
                    DataSupp = DateAdd("d", K, t_data1.Value.Date)
                    '============================================

                    If DxS <> data_sett.Tables(0).Rows.Count Then
                        ' The stored date is compared with DataSupp, a date at midnight built from
                        ' the start date plus K days.
                        If data_sett.Tables(0).Rows(DxS).Item(0) = DataSupp Then  'data trovata

                            array1d_T5(K) = data_sett.Tables(0).Rows(DxS).Item(1)    'arriva quella chiusura
                            d1 = array1d_T5(K)
                            vData(K) = DataSupp
                            trovato = True
                            'non diminuire la posizione sul recordset
                            If DxS <> data_sett.Tables(0).Rows.Count Then DxS = DxS + 1

                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                array1d_T5(K) = 0
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                ' LINEARI copy of the last matched close.
                                array1d_T5(K) = d1
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                ' Gap straight after a match: close 8 on day 0 and the next row
                                ' close 11 on day 2 give d3 = 2 and a step of 1.5, so day 1 gets
                                ' 9.5.
                                If trovato Then     'se trovato
                                    'all'indietro di uno
                                    If DxS <> 0 Then
                                        DxS = DxS - 1
                                    End If
                                    DataInf = data_sett.Tables(0).Rows(DxS).Item(0)    'data inferiore
                                    ValInf = data_sett.Tables(0).Rows(DxS).Item(1)    'chiusura inferiore
                                    'riporta avanti
                                    If DxS <> data_sett.Tables(0).Rows.Count Then
                                        DxS = DxS + 1
                                    End If
                                    DataMezzo = data_sett.Tables(0).Rows(DxS).Item(0)    'data superiore
                                    Dx1 = data_sett.Tables(0).Rows(DxS).Item(1)    'chiusura superiore
                                    ValInterp = Dx1 - ValInf
                                    d3 = DateDiff("d", DataInf, DataMezzo)
                                    ' Per-day step across the gap.
                                    ValInterp = ValInterp / d3
                                    For d5 = 1 To d3 - 1
                                        array1d_T5(K) = ValInf + (d5 * ValInterp)
                                        vData(K) = DataSupp
                                        K = K + 1
                                        DataSupp = DateAdd("d", K, t_data1.Value.Date)
                                    Next d5
                                    ' K back by one before the loop's increment.
                                    K = K - 1
                                Else   'altrimenti lineari
                                    array1d_T5(K) = d1
                                    vData(K) = DataSupp
                                End If
                            End If
                        End If
                    Else
                        array1d_T5(K) = d1
                        vData(K) = DataSupp
                    End If
                    '============================================
                    K = K + 1
                Loop
                'verso di calcolo differenza
            ElseIf UCase(combo3.Text) = "DIFFERENZA % TOTALE" Then
                ValPrec = 0
                d1 = 0
                Dim d8 As Single
                d8 = 0
                trovato = 0
                Do While K < Number_of_Values
                    DataSupp = DateAdd("d", K, t_data1.Value.Date)
                    '============================================

                    If DxS <> data_sett.Tables(0).Rows.Count Then
                        If data_sett.Tables(0).Rows(DxS).Item(0) = DataSupp Then  'data trovata
                            If d8 = 0 Then
                                ' First matched close becomes the fifth series' base.
                                d8 = data_sett.Tables(0).Rows(DxS).Item(1)
                            Else
                                ' Percentage against this series' base.
                                ValPrec = ((data_sett.Tables(0).Rows(DxS).Item(1) / d8) - 1) * 100
                            End If

                            array1d_T5(K) = ValPrec
                            d1 = ValPrec
                            vData(K) = DataSupp
                            trovato = True
                            'non diminuire la posizione sul recordset
                            If DxS <> data_sett.Tables(0).Rows.Count Then DxS = DxS + 1

                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                array1d_T5(K) = 0
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                array1d_T5(K) = d1
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If trovato Then     'se trovato
                                    'all'indietro di uno
                                    If DxS <> 0 Then
                                        DxS = DxS - 1
                                    End If
                                    DataInf = data_sett.Tables(0).Rows(DxS).Item(0)    'data inferiore
                                    ' Lower end from the last matched percentage.
                                    ValInf = ValPrec
                                    'riporta avanti
                                    If DxS <> data_sett.Tables(0).Rows.Count Then
                                        DxS = DxS + 1
                                    End If
                                    DataMezzo = data_sett.Tables(0).Rows(DxS).Item(0)    'data superiore
                                    ' Upper end as a percentage of the same base.
                                    Dx1 = ((data_sett.Tables(0).Rows(DxS).Item(1) / d8) - 1) * 100
                                    ValInterp = Dx1 - ValInf
                                    d3 = DateDiff("d", DataInf, DataMezzo)
                                    ValInterp = ValInterp / d3
                                    For d5 = 1 To d3 - 1
                                        ValPrec = ValInf + (d5 * ValInterp)
                                        array1d_T5(K) = ValPrec
                                        vData(K) = DataSupp
                                        K = K + 1
                                        DataSupp = DateAdd("d", K, t_data1.Value.Date)
                                    Next d5
                                    K = K - 1
                                    ' ValPrec back to the lower end once the gap is filled.
                                    ValPrec = ValInf
                                Else   'altrimenti lineari
                                    array1d_T5(K) = d1
                                    vData(K) = DataSupp
                                End If
                            End If
                        End If
                    Else
                        ' Tail repeats the fifth series' last value.
                        array1d_T5(K) = d1
                        vData(K) = DataSupp
                    End If

                    '============================================
                    K = K + 1
                Loop
            End If
            'chiude il recordset
            data_sett = Nothing
            data_adaptert = Nothing
            command_tit = Nothing
        End If


        ' Sixth series, loaded into array1d_T6 under LineareTitolo6 with the same walk as the
        ' first series.
        If MMain.PreferenzeGenerali.LineareTitolo6 Then
            ReDim array1d_T6(Number_of_Values)
            colsnum = colsnum + 1
            MMain.cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.Differenza, Valori.RNTitolo FROM Valori "
            ' The same date window for every series keeps all arrays aligned on the same days,
            ' which lets one vData serve them all.
            MMain.cmdsql = MMain.cmdsql & "WHERE Valori.RNTitolo=" & Trim(Str(MMain.PreferenzeGenerali.LineareTitolo6)) & " AND Valori.Data>=#" & Format(t_data1.Value, "MM/dd/yyyy") & "# AND Valori.Data<=#" & Format(t_data2.Value, "MM/dd/yyyy") & "# ORDER BY Valori.Data "
            '==========================

            ' Set up the command object.
            Dim command_tit As OleDb.OleDbCommand = New OleDb.OleDbCommand()
            With command_tit
                .Connection = MMain.DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = MMain.cmdsql
            End With

            ' Create the data adapter.
            Dim data_adaptert As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
            data_adaptert.SelectCommand = command_tit
            Dim data_sett As DataSet = New DataSet()
            data_adaptert.Fill(data_sett)

            '==========================

            ''controlla le variazioni dei dati
            'avvisa se non li trova
            If data_sett.Tables(0).Rows.Count = 0 Then
                ' Empty result: message, cursor restored, method left.
                MsgBox("Titolo o Indice non trovato in Archivio !!!   Riselezionare nelle Impostazioni dei Grafici ...", MsgBoxStyle.Critical, MMain.PGLABEL)
                MMain.CursorOn()
                Exit Sub
            End If
            DataSupp = t_data1.Value.Date 'data più in alto
            K = 0
            DxS = 0  'sarebbe il conto del loop
            'grafica con i valori
            If UCase(combo3.Text) = "VALORE" Then
                ValPrec = 0
                d1 = 0

                trovato = 0
                ' Walk for the sixth series.
                Do While K < Number_of_Values         'ciclo assegnamento dei valori
                    DataSupp = DateAdd("d", K, t_data1.Value.Date)
                    '============================================

                    If DxS <> data_sett.Tables(0).Rows.Count Then
                        ' A match needs the row's date to equal the day exactly; the walk does not
                        ' search ahead, it only looks at row DxS.
                        If data_sett.Tables(0).Rows(DxS).Item(0) = DataSupp Then  'data trovata

                            array1d_T6(K) = data_sett.Tables(0).Rows(DxS).Item(1)    'arriva quella chiusura
                            d1 = array1d_T6(K)
                            vData(K) = DataSupp
                            trovato = True
                            'non diminuire la posizione sul recordset
                            If DxS <> data_sett.Tables(0).Rows.Count Then DxS = DxS + 1

                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                array1d_T6(K) = 0
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                ' LINEARI produces a step line here: each gap holds the last close
                                ' until the next row.
                                array1d_T6(K) = d1
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                ' Wider gap: closes 100 on day 20 and 110 on day 25 give d3 = 5
                                ' and a step of 2, so days 21 to 24 get 102, 104, 106 and 108.
                                If trovato Then     'se trovato
                                    'all'indietro di uno
                                    If DxS <> 0 Then
                                        DxS = DxS - 1
                                    End If
                                    DataInf = data_sett.Tables(0).Rows(DxS).Item(0)    'data inferiore
                                    ValInf = data_sett.Tables(0).Rows(DxS).Item(1)    'chiusura inferiore
                                    'riporta avanti
                                    If DxS <> data_sett.Tables(0).Rows.Count Then
                                        DxS = DxS + 1
                                    End If
                                    DataMezzo = data_sett.Tables(0).Rows(DxS).Item(0)    'data superiore
                                    Dx1 = data_sett.Tables(0).Rows(DxS).Item(1)    'chiusura superiore
                                    ValInterp = Dx1 - ValInf
                                    d3 = DateDiff("d", DataInf, DataMezzo)
                                    ValInterp = ValInterp / d3
                                    For d5 = 1 To d3 - 1
                                        array1d_T6(K) = ValInf + (d5 * ValInterp)
                                        vData(K) = DataSupp
                                        K = K + 1
                                        DataSupp = DateAdd("d", K, t_data1.Value.Date)
                                    Next d5
                                    ' K back by one so the next pass is the upper end's day.
                                    K = K - 1
                                Else   'altrimenti lineari
                                    array1d_T6(K) = d1
                                    vData(K) = DataSupp
                                End If
                            End If
                        End If
                    Else
                        ' Tail after the sixth series' last row.
                        array1d_T6(K) = d1
                        vData(K) = DataSupp
                    End If
                    '============================================
                    K = K + 1
                Loop
                'verso di calcolo differenza
            ElseIf UCase(combo3.Text) = "DIFFERENZA % TOTALE" Then
                ValPrec = 0
                d1 = 0
                Dim d8 As Single
                d8 = 0
                trovato = 0
                Do While K < Number_of_Values
                    DataSupp = DateAdd("d", K, t_data1.Value.Date)
                    '============================================

                    If DxS <> data_sett.Tables(0).Rows.Count Then
                        If data_sett.Tables(0).Rows(DxS).Item(0) = DataSupp Then  'data trovata
                            If d8 = 0 Then
                                ' Base close for the sixth series.
                                d8 = data_sett.Tables(0).Rows(DxS).Item(1)
                            Else
                                ValPrec = ((data_sett.Tables(0).Rows(DxS).Item(1) / d8) - 1) * 100
                            End If

                            array1d_T6(K) = ValPrec
                            d1 = ValPrec
                            vData(K) = DataSupp
                            trovato = True
                            'non diminuire la posizione sul recordset
                            If DxS <> data_sett.Tables(0).Rows.Count Then DxS = DxS + 1

                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                array1d_T6(K) = 0
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                array1d_T6(K) = d1
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If trovato Then     'se trovato
                                    'all'indietro di uno
                                    If DxS <> 0 Then
                                        DxS = DxS - 1
                                    End If
                                    DataInf = data_sett.Tables(0).Rows(DxS).Item(0)    'data inferiore
                                    ' Lower end from the last matched percentage.
                                    ValInf = ValPrec
                                    'riporta avanti
                                    If DxS <> data_sett.Tables(0).Rows.Count Then
                                        DxS = DxS + 1
                                    End If
                                    DataMezzo = data_sett.Tables(0).Rows(DxS).Item(0)    'data superiore
                                    Dx1 = ((data_sett.Tables(0).Rows(DxS).Item(1) / d8) - 1) * 100
                                    ValInterp = Dx1 - ValInf
                                    d3 = DateDiff("d", DataInf, DataMezzo)
                                    ValInterp = ValInterp / d3
                                    For d5 = 1 To d3 - 1
                                        ValPrec = ValInf + (d5 * ValInterp)
                                        array1d_T6(K) = ValPrec
                                        vData(K) = DataSupp
                                        K = K + 1
                                        DataSupp = DateAdd("d", K, t_data1.Value.Date)
                                    Next d5
                                    K = K - 1
                                    ' ValPrec restored to the lower end.
                                    ValPrec = ValInf
                                Else   'altrimenti lineari
                                    array1d_T6(K) = d1
                                    vData(K) = DataSupp
                                End If
                            End If
                        End If
                    Else
                        ' Tail repeats the last percentage.
                        array1d_T6(K) = d1
                        vData(K) = DataSupp
                    End If

                    '============================================
                    K = K + 1
                Loop
            End If
            'chiude il recordset
            data_sett = Nothing
            data_adaptert = Nothing
            command_tit = Nothing
        End If

        ' Seventh series into array1d_T7 under LineareTitolo7.
        If MMain.PreferenzeGenerali.LineareTitolo7 Then
            ReDim array1d_T7(Number_of_Values)
            colsnum = colsnum + 1
            MMain.cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.Differenza, Valori.RNTitolo FROM Valori "
            MMain.cmdsql = MMain.cmdsql & "WHERE Valori.RNTitolo=" & Trim(Str(MMain.PreferenzeGenerali.LineareTitolo7)) & " AND Valori.Data>=#" & Format(t_data1.Value, "MM/dd/yyyy") & "# AND Valori.Data<=#" & Format(t_data2.Value, "MM/dd/yyyy") & "# ORDER BY Valori.Data "
            '==========================

            ' Set up the command object.
            Dim command_tit As OleDb.OleDbCommand = New OleDb.OleDbCommand()
            With command_tit
                .Connection = MMain.DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = MMain.cmdsql
            End With

            ' Create the data adapter.
            Dim data_adaptert As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
            data_adaptert.SelectCommand = command_tit
            Dim data_sett As DataSet = New DataSet()
            data_adaptert.Fill(data_sett)

            '==========================

            ''controlla le variazioni dei dati
            'avvisa se non li trova
            If data_sett.Tables(0).Rows.Count = 0 Then
                ' Stopping here discards the arrays already filled for earlier series, since they
                ' are local to this call.
                MsgBox("Titolo o Indice non trovato in Archivio !!!   Riselezionare nelle Impostazioni dei Grafici ...", MsgBoxStyle.Critical, MMain.PGLABEL)
                MMain.CursorOn()
                Exit Sub
            End If
            DataSupp = t_data1.Value.Date 'data più in alto
            K = 0
            DxS = 0  'sarebbe il conto del loop
            'grafica con i valori
            If UCase(combo3.Text) = "VALORE" Then
                ValPrec = 0
                d1 = 0

                trovato = 0
                ' Walk for the seventh series.
                Do While K < Number_of_Values         'ciclo assegnamento dei valori
                    DataSupp = DateAdd("d", K, t_data1.Value.Date)
                    '============================================

                    If DxS <> data_sett.Tables(0).Rows.Count Then
                        ' Match on the date column of row DxS.
                        If data_sett.Tables(0).Rows(DxS).Item(0) = DataSupp Then  'data trovata

                            array1d_T7(K) = data_sett.Tables(0).Rows(DxS).Item(1)    'arriva quella chiusura
                            d1 = array1d_T7(K)
                            vData(K) = DataSupp
                            trovato = True
                            'non diminuire la posizione sul recordset
                            If DxS <> data_sett.Tables(0).Rows.Count Then DxS = DxS + 1

                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                ' NULLI writes 0 for a gap day.
                                array1d_T7(K) = 0
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                array1d_T7(K) = d1
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                ' Interpolation once this series has matched a row; before that
                                ' the fallback copies d1.
                                If trovato Then     'se trovato
                                    'all'indietro di uno
                                    If DxS <> 0 Then
                                        DxS = DxS - 1
                                    End If
                                    DataInf = data_sett.Tables(0).Rows(DxS).Item(0)    'data inferiore
                                    ValInf = data_sett.Tables(0).Rows(DxS).Item(1)    'chiusura inferiore
                                    'riporta avanti
                                    If DxS <> data_sett.Tables(0).Rows.Count Then
                                        DxS = DxS + 1
                                    End If
                                    DataMezzo = data_sett.Tables(0).Rows(DxS).Item(0)    'data superiore
                                    Dx1 = data_sett.Tables(0).Rows(DxS).Item(1)    'chiusura superiore
                                    ValInterp = Dx1 - ValInf
                                    d3 = DateDiff("d", DataInf, DataMezzo)
                                    ValInterp = ValInterp / d3
                                    For d5 = 1 To d3 - 1
                                        array1d_T7(K) = ValInf + (d5 * ValInterp)
                                        vData(K) = DataSupp
                                        K = K + 1
                                        DataSupp = DateAdd("d", K, t_data1.Value.Date)
                                    Next d5
                                    ' K back by one after the gap fill.
                                    K = K - 1
                                Else   'altrimenti lineari
                                    array1d_T7(K) = d1
                                    vData(K) = DataSupp
                                End If
                            End If
                        End If
                    Else
                        ' The range ends five days after the last stored row, whose close is 33:
                        ' those five days all get 33.
                        array1d_T7(K) = d1
                        vData(K) = DataSupp
                    End If
                    '============================================
                    K = K + 1
                Loop
                'verso di calcolo differenza
            ElseIf UCase(combo3.Text) = "DIFFERENZA % TOTALE" Then
                ValPrec = 0
                d1 = 0
                Dim d8 As Single
                d8 = 0
                trovato = 0
                Do While K < Number_of_Values
                    DataSupp = DateAdd("d", K, t_data1.Value.Date)
                    '============================================

                    If DxS <> data_sett.Tables(0).Rows.Count Then
                        If data_sett.Tables(0).Rows(DxS).Item(0) = DataSupp Then  'data trovata
                            If d8 = 0 Then
                                ' First matched close becomes the base.
                                d8 = data_sett.Tables(0).Rows(DxS).Item(1)
                            Else
                                ' Example: base 200 and close 230 give (230 / 200 - 1) * 100 = 15.
                                ValPrec = ((data_sett.Tables(0).Rows(DxS).Item(1) / d8) - 1) * 100
                            End If

                            array1d_T7(K) = ValPrec
                            d1 = ValPrec
                            vData(K) = DataSupp
                            trovato = True
                            'non diminuire la posizione sul recordset
                            If DxS <> data_sett.Tables(0).Rows.Count Then DxS = DxS + 1

                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                array1d_T7(K) = 0
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                array1d_T7(K) = d1
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If trovato Then     'se trovato
                                    'all'indietro di uno
                                    If DxS <> 0 Then
                                        DxS = DxS - 1
                                    End If
                                    DataInf = data_sett.Tables(0).Rows(DxS).Item(0)    'data inferiore
                                    ' Lower end from ValPrec.
                                    ValInf = ValPrec
                                    'riporta avanti
                                    If DxS <> data_sett.Tables(0).Rows.Count Then
                                        DxS = DxS + 1
                                    End If
                                    DataMezzo = data_sett.Tables(0).Rows(DxS).Item(0)    'data superiore
                                    Dx1 = ((data_sett.Tables(0).Rows(DxS).Item(1) / d8) - 1) * 100
                                    ValInterp = Dx1 - ValInf
                                    d3 = DateDiff("d", DataInf, DataMezzo)
                                    ValInterp = ValInterp / d3
                                    For d5 = 1 To d3 - 1
                                        ValPrec = ValInf + (d5 * ValInterp)
                                        array1d_T7(K) = ValPrec
                                        vData(K) = DataSupp
                                        K = K + 1
                                        DataSupp = DateAdd("d", K, t_data1.Value.Date)
                                    Next d5
                                    K = K - 1
                                    ' ValPrec restored after the fill.
                                    ValPrec = ValInf
                                Else   'altrimenti lineari
                                    array1d_T7(K) = d1
                                    vData(K) = DataSupp
                                End If
                            End If
                        End If
                    Else
                        ' Tail repeats the last percentage.
                        array1d_T7(K) = d1
                        vData(K) = DataSupp
                    End If

                    '============================================
                    K = K + 1
                Loop
            End If
            'chiude il recordset
            data_sett = Nothing
            data_adaptert = Nothing
            command_tit = Nothing
        End If

        ' Eighth series into array1d_T8 under LineareTitolo8.
        If MMain.PreferenzeGenerali.LineareTitolo8 Then
            ReDim array1d_T8(Number_of_Values)
            colsnum = colsnum + 1
            MMain.cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.Differenza, Valori.RNTitolo FROM Valori "
            MMain.cmdsql = MMain.cmdsql & "WHERE Valori.RNTitolo=" & Trim(Str(MMain.PreferenzeGenerali.LineareTitolo8)) & " AND Valori.Data>=#" & Format(t_data1.Value, "MM/dd/yyyy") & "# AND Valori.Data<=#" & Format(t_data2.Value, "MM/dd/yyyy") & "# ORDER BY Valori.Data "
            '==========================

            ' Set up the command object.
            Dim command_tit As OleDb.OleDbCommand = New OleDb.OleDbCommand()
            With command_tit
                .Connection = MMain.DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = MMain.cmdsql
            End With

            ' Create the data adapter.
            Dim data_adaptert As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
            data_adaptert.SelectCommand = command_tit
            Dim data_sett As DataSet = New DataSet()
            ' New table of rows for the eighth security.
            data_adaptert.Fill(data_sett)

            '==========================

            ''controlla le variazioni dei dati
            'avvisa se non li trova
            If data_sett.Tables(0).Rows.Count = 0 Then
                ' Empty result stops the method before any chart data is written.
                MsgBox("Titolo o Indice non trovato in Archivio !!!   Riselezionare nelle Impostazioni dei Grafici ...", MsgBoxStyle.Critical, MMain.PGLABEL)
                MMain.CursorOn()
                Exit Sub
            End If
            DataSupp = t_data1.Value.Date 'data più in alto
            K = 0
            DxS = 0  'sarebbe il conto del loop
            'grafica con i valori
            If UCase(combo3.Text) = "VALORE" Then
                ValPrec = 0
                d1 = 0

                trovato = 0
                ' Walk for the eighth series.
                Do While K < Number_of_Values         'ciclo assegnamento dei valori
                    DataSupp = DateAdd("d", K, t_data1.Value.Date)
                    '============================================

                    If DxS <> data_sett.Tables(0).Rows.Count Then
                        ' Date match against row DxS.
                        If data_sett.Tables(0).Rows(DxS).Item(0) = DataSupp Then  'data trovata

                            array1d_T8(K) = data_sett.Tables(0).Rows(DxS).Item(1)    'arriva quella chiusura
                            d1 = array1d_T8(K)
                            vData(K) = DataSupp
                            trovato = True
                            'non diminuire la posizione sul recordset
                            If DxS <> data_sett.Tables(0).Rows.Count Then DxS = DxS + 1

                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                ' NULLI: close 7 on day 3 and no row on day 4 plot 7 then 0.
                                array1d_T8(K) = 0
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                array1d_T8(K) = d1
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                ' Interpolation between the last matched row and the next one.
                                If trovato Then     'se trovato
                                    'all'indietro di uno
                                    If DxS <> 0 Then
                                        DxS = DxS - 1
                                    End If
                                    DataInf = data_sett.Tables(0).Rows(DxS).Item(0)    'data inferiore
                                    ValInf = data_sett.Tables(0).Rows(DxS).Item(1)    'chiusura inferiore
                                    'riporta avanti
                                    If DxS <> data_sett.Tables(0).Rows.Count Then
                                        DxS = DxS + 1
                                    End If
                                    DataMezzo = data_sett.Tables(0).Rows(DxS).Item(0)    'data superiore
                                    Dx1 = data_sett.Tables(0).Rows(DxS).Item(1)    'chiusura superiore
                                    ValInterp = Dx1 - ValInf
                                    ' Gap length in days between the two bounding rows.
                                    d3 = DateDiff("d", DataInf, DataMezzo)
                                    ValInterp = ValInterp / d3
                                    For d5 = 1 To d3 - 1
                                        array1d_T8(K) = ValInf + (d5 * ValInterp)
                                        vData(K) = DataSupp
                                        K = K + 1
                                        DataSupp = DateAdd("d", K, t_data1.Value.Date)
                                    Next d5
                                    ' K back by one after the fill.
                                    K = K - 1
                                Else   'altrimenti lineari
                                    array1d_T8(K) = d1
                                    vData(K) = DataSupp
                                End If
                            End If
                        End If
                    Else
                        array1d_T8(K) = d1
                        vData(K) = DataSupp
                    End If
                    '============================================
                    K = K + 1
                Loop
                'verso di calcolo differenza
            ElseIf UCase(combo3.Text) = "DIFFERENZA % TOTALE" Then
                ValPrec = 0
                d1 = 0
                Dim d8 As Single
                d8 = 0
                trovato = 0
                Do While K < Number_of_Values
                    DataSupp = DateAdd("d", K, t_data1.Value.Date)
                    '============================================

                    If DxS <> data_sett.Tables(0).Rows.Count Then
                        If data_sett.Tables(0).Rows(DxS).Item(0) = DataSupp Then  'data trovata
                            If d8 = 0 Then
                                ' First matched close becomes the base.
                                d8 = data_sett.Tables(0).Rows(DxS).Item(1)
                            Else
                                ValPrec = ((data_sett.Tables(0).Rows(DxS).Item(1) / d8) - 1) * 100
                            End If

                            array1d_T8(K) = ValPrec
                            d1 = ValPrec
                            vData(K) = DataSupp
                            trovato = True
                            'non diminuire la posizione sul recordset
                            If DxS <> data_sett.Tables(0).Rows.Count Then DxS = DxS + 1

                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                array1d_T8(K) = 0
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                array1d_T8(K) = d1
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If trovato Then     'se trovato
                                    'all'indietro di uno
                                    If DxS <> 0 Then
                                        DxS = DxS - 1
                                    End If
                                    DataInf = data_sett.Tables(0).Rows(DxS).Item(0)    'data inferiore
                                    ' Lower end from the last matched percentage.
                                    ValInf = ValPrec
                                    'riporta avanti
                                    If DxS <> data_sett.Tables(0).Rows.Count Then
                                        DxS = DxS + 1
                                    End If
                                    DataMezzo = data_sett.Tables(0).Rows(DxS).Item(0)    'data superiore
                                    Dx1 = ((data_sett.Tables(0).Rows(DxS).Item(1) / d8) - 1) * 100
                                    ValInterp = Dx1 - ValInf
                                    d3 = DateDiff("d", DataInf, DataMezzo)
                                    ValInterp = ValInterp / d3
                                    For d5 = 1 To d3 - 1
                                        ValPrec = ValInf + (d5 * ValInterp)
                                        array1d_T8(K) = ValPrec
                                        vData(K) = DataSupp
                                        K = K + 1
                                        DataSupp = DateAdd("d", K, t_data1.Value.Date)
                                    Next d5
                                    K = K - 1
                                    ' ValPrec back to the lower end.
                                    ValPrec = ValInf
                                Else   'altrimenti lineari
                                    array1d_T8(K) = d1
                                    vData(K) = DataSupp
                                End If
                            End If
                        End If
                    Else
                        ' Tail repeats the last percentage.
                        array1d_T8(K) = d1
                        vData(K) = DataSupp
                    End If

                    '============================================
                    K = K + 1
                Loop
            End If
            'chiude il recordset
            data_sett = Nothing
            data_adaptert = Nothing
            command_tit = Nothing
        End If

        ' Ninth series into array1d_T9 under LineareTitolo9.
        If MMain.PreferenzeGenerali.LineareTitolo9 Then
            ReDim array1d_T9(Number_of_Values)
            colsnum = colsnum + 1
            MMain.cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.Differenza, Valori.RNTitolo FROM Valori "
            ' Same query shape with the ninth key.
            MMain.cmdsql = MMain.cmdsql & "WHERE Valori.RNTitolo=" & Trim(Str(MMain.PreferenzeGenerali.LineareTitolo9)) & " AND Valori.Data>=#" & Format(t_data1.Value, "MM/dd/yyyy") & "# AND Valori.Data<=#" & Format(t_data2.Value, "MM/dd/yyyy") & "# ORDER BY Valori.Data "
            '==========================

            ' Set up the command object.
            Dim command_tit As OleDb.OleDbCommand = New OleDb.OleDbCommand()
            With command_tit
                .Connection = MMain.DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = MMain.cmdsql
            End With

            ' Create the data adapter.
            Dim data_adaptert As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
            data_adaptert.SelectCommand = command_tit
            Dim data_sett As DataSet = New DataSet()
            data_adaptert.Fill(data_sett)

            '==========================

            ''controlla le variazioni dei dati
            'avvisa se non li trova
            If data_sett.Tables(0).Rows.Count = 0 Then
                ' Empty result stops the method with the cursor restored.
                MsgBox("Titolo o Indice non trovato in Archivio !!!   Riselezionare nelle Impostazioni dei Grafici ...", MsgBoxStyle.Critical, MMain.PGLABEL)
                MMain.CursorOn()
                Exit Sub
            End If
            DataSupp = t_data1.Value.Date 'data più in alto
            K = 0
            DxS = 0  'sarebbe il conto del loop
            'grafica con i valori
            If UCase(combo3.Text) = "VALORE" Then
                ValPrec = 0
                d1 = 0

                trovato = 0
                ' Walk for the ninth series.
                Do While K < Number_of_Values         'ciclo assegnamento dei valori
                    DataSupp = DateAdd("d", K, t_data1.Value.Date)
                    '============================================

                    If DxS <> data_sett.Tables(0).Rows.Count Then
                        If data_sett.Tables(0).Rows(DxS).Item(0) = DataSupp Then  'data trovata

                            array1d_T9(K) = data_sett.Tables(0).Rows(DxS).Item(1)    'arriva quella chiusura
                            d1 = array1d_T9(K)
                            vData(K) = DataSupp
                            trovato = True
                            'non diminuire la posizione sul recordset
                            If DxS <> data_sett.Tables(0).Rows.Count Then DxS = DxS + 1

                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                array1d_T9(K) = 0
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                ' LINEARI copy of d1.
                                array1d_T9(K) = d1
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                ' When the range starts before the first row, the days before it
                                ' get 0 through the fallback, and interpolation only begins after
                                ' that row has matched.
                                If trovato Then     'se trovato
                                    'all'indietro di uno
                                    If DxS <> 0 Then
                                        DxS = DxS - 1
                                    End If
                                    DataInf = data_sett.Tables(0).Rows(DxS).Item(0)    'data inferiore
                                    ValInf = data_sett.Tables(0).Rows(DxS).Item(1)    'chiusura inferiore
                                    'riporta avanti
                                    If DxS <> data_sett.Tables(0).Rows.Count Then
                                        DxS = DxS + 1
                                    End If
                                    DataMezzo = data_sett.Tables(0).Rows(DxS).Item(0)    'data superiore
                                    Dx1 = data_sett.Tables(0).Rows(DxS).Item(1)    'chiusura superiore
                                    ValInterp = Dx1 - ValInf
                                    d3 = DateDiff("d", DataInf, DataMezzo)
                                    ValInterp = ValInterp / d3
                                    For d5 = 1 To d3 - 1
                                        array1d_T9(K) = ValInf + (d5 * ValInterp)
                                        vData(K) = DataSupp
                                        K = K + 1
                                        DataSupp = DateAdd("d", K, t_data1.Value.Date)
                                    Next d5
                                    ' K back by one after the fill.
                                    K = K - 1
                                Else   'altrimenti lineari
                                    array1d_T9(K) = d1
                                    vData(K) = DataSupp
                                End If
                            End If
                        End If
                    Else
                        array1d_T9(K) = d1
                        vData(K) = DataSupp
                    End If
                    '============================================
                    K = K + 1
                Loop
                'verso di calcolo differenza
            ElseIf UCase(combo3.Text) = "DIFFERENZA % TOTALE" Then
                ValPrec = 0
                d1 = 0
                Dim d8 As Single
                d8 = 0
                trovato = 0
                Do While K < Number_of_Values
                    DataSupp = DateAdd("d", K, t_data1.Value.Date)
                    '============================================

                    If DxS <> data_sett.Tables(0).Rows.Count Then
                        If data_sett.Tables(0).Rows(DxS).Item(0) = DataSupp Then  'data trovata
                            If d8 = 0 Then
                                ' First matched close becomes the base.
                                d8 = data_sett.Tables(0).Rows(DxS).Item(1)
                            Else
                                ValPrec = ((data_sett.Tables(0).Rows(DxS).Item(1) / d8) - 1) * 100
                            End If

                            array1d_T9(K) = ValPrec
                            d1 = ValPrec
                            vData(K) = DataSupp
                            trovato = True
                            'non diminuire la posizione sul recordset
                            If DxS <> data_sett.Tables(0).Rows.Count Then DxS = DxS + 1

                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                array1d_T9(K) = 0
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                array1d_T9(K) = d1
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If trovato Then     'se trovato
                                    'all'indietro di uno
                                    If DxS <> 0 Then
                                        DxS = DxS - 1
                                    End If
                                    DataInf = data_sett.Tables(0).Rows(DxS).Item(0)    'data inferiore
                                    ' Lower end from ValPrec.
                                    ValInf = ValPrec
                                    'riporta avanti
                                    If DxS <> data_sett.Tables(0).Rows.Count Then
                                        DxS = DxS + 1
                                    End If
                                    DataMezzo = data_sett.Tables(0).Rows(DxS).Item(0)    'data superiore
                                    Dx1 = ((data_sett.Tables(0).Rows(DxS).Item(1) / d8) - 1) * 100
                                    ValInterp = Dx1 - ValInf
                                    d3 = DateDiff("d", DataInf, DataMezzo)
                                    ValInterp = ValInterp / d3
                                    For d5 = 1 To d3 - 1
                                        ValPrec = ValInf + (d5 * ValInterp)
                                        array1d_T9(K) = ValPrec
                                        vData(K) = DataSupp
                                        K = K + 1
                                        DataSupp = DateAdd("d", K, t_data1.Value.Date)
                                    Next d5
                                    K = K - 1
                                    ' ValPrec restored after the fill.
                                    ValPrec = ValInf
                                Else   'altrimenti lineari
                                    array1d_T9(K) = d1
                                    vData(K) = DataSupp
                                End If
                            End If
                        End If
                    Else
                        ' Tail repeats the last percentage.
                        array1d_T9(K) = d1
                        vData(K) = DataSupp
                    End If

                    '============================================
                    K = K + 1
                Loop
            End If
            'chiude il recordset
            data_sett = Nothing
            data_adaptert = Nothing
            command_tit = Nothing
        End If

        ' Tenth series into array1d_T10 under LineareTitolo10.
        If MMain.PreferenzeGenerali.LineareTitolo10 Then
            ReDim array1d_T10(Number_of_Values)
            colsnum = colsnum + 1
            MMain.cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.Differenza, Valori.RNTitolo FROM Valori "
            MMain.cmdsql = MMain.cmdsql & "WHERE Valori.RNTitolo=" & Trim(Str(MMain.PreferenzeGenerali.LineareTitolo10)) & " AND Valori.Data>=#" & Format(t_data1.Value, "MM/dd/yyyy") & "# AND Valori.Data<=#" & Format(t_data2.Value, "MM/dd/yyyy") & "# ORDER BY Valori.Data "
            '==========================

            ' Set up the command object.
            Dim command_tit As OleDb.OleDbCommand = New OleDb.OleDbCommand()
            With command_tit
                .Connection = MMain.DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = MMain.cmdsql
            End With

            ' Create the data adapter.
            Dim data_adaptert As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
            data_adaptert.SelectCommand = command_tit
            Dim data_sett As DataSet = New DataSet()
            ' Rows for the tenth security.
            data_adaptert.Fill(data_sett)

            '==========================

            ''controlla le variazioni dei dati
            'avvisa se non li trova
            If data_sett.Tables(0).Rows.Count = 0 Then
                ' Empty result stops the method.
                MsgBox("Titolo o Indice non trovato in Archivio !!!   Riselezionare nelle Impostazioni dei Grafici ...", MsgBoxStyle.Critical, MMain.PGLABEL)
                MMain.CursorOn()
                Exit Sub
            End If
            DataSupp = t_data1.Value.Date 'data più in alto
            K = 0
            DxS = 0  'sarebbe il conto del loop
            'grafica con i valori
            If UCase(combo3.Text) = "VALORE" Then
                ValPrec = 0
                d1 = 0

                trovato = 0
                ' Walk for the tenth series.
                Do While K < Number_of_Values         'ciclo assegnamento dei valori
                    DataSupp = DateAdd("d", K, t_data1.Value.Date)
                    '============================================

                    If DxS <> data_sett.Tables(0).Rows.Count Then
                        If data_sett.Tables(0).Rows(DxS).Item(0) = DataSupp Then  'data trovata

                            array1d_T10(K) = data_sett.Tables(0).Rows(DxS).Item(1)    'arriva quella chiusura
                            d1 = array1d_T10(K)
                            vData(K) = DataSupp
                            trovato = True
                            'non diminuire la posizione sul recordset
                            If DxS <> data_sett.Tables(0).Rows.Count Then DxS = DxS + 1

                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                ' NULLI writes 0.
                                array1d_T10(K) = 0
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                array1d_T10(K) = d1
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If trovato Then     'se trovato
                                    'all'indietro di uno
                                    If DxS <> 0 Then
                                        DxS = DxS - 1
                                    End If
                                    DataInf = data_sett.Tables(0).Rows(DxS).Item(0)    'data inferiore
                                    ValInf = data_sett.Tables(0).Rows(DxS).Item(1)    'chiusura inferiore
                                    'riporta avanti
                                    If DxS <> data_sett.Tables(0).Rows.Count Then
                                        DxS = DxS + 1
                                    End If
                                    DataMezzo = data_sett.Tables(0).Rows(DxS).Item(0)    'data superiore
                                    Dx1 = data_sett.Tables(0).Rows(DxS).Item(1)    'chiusura superiore
                                    ' Total change across the gap before division by the day
                                    ' count.
                                    ValInterp = Dx1 - ValInf
                                    d3 = DateDiff("d", DataInf, DataMezzo)
                                    ValInterp = ValInterp / d3
                                    For d5 = 1 To d3 - 1
                                        array1d_T10(K) = ValInf + (d5 * ValInterp)
                                        vData(K) = DataSupp
                                        K = K + 1
                                        DataSupp = DateAdd("d", K, t_data1.Value.Date)
                                    Next d5
                                    ' K back by one after the fill.
                                    K = K - 1
                                Else   'altrimenti lineari
                                    array1d_T10(K) = d1
                                    vData(K) = DataSupp
                                End If
                            End If
                        End If
                    Else
                        array1d_T10(K) = d1
                        vData(K) = DataSupp
                    End If
                    '============================================
                    K = K + 1
                Loop
                'verso di calcolo differenza
            ElseIf UCase(combo3.Text) = "DIFFERENZA % TOTALE" Then
                ValPrec = 0
                d1 = 0
                Dim d8 As Single
                d8 = 0
                trovato = 0
                Do While K < Number_of_Values
                    DataSupp = DateAdd("d", K, t_data1.Value.Date)
                    '============================================

                    If DxS <> data_sett.Tables(0).Rows.Count Then
                        If data_sett.Tables(0).Rows(DxS).Item(0) = DataSupp Then  'data trovata
                            If d8 = 0 Then
                                ' First matched close becomes the base.
                                d8 = data_sett.Tables(0).Rows(DxS).Item(1)
                            Else
                                ValPrec = ((data_sett.Tables(0).Rows(DxS).Item(1) / d8) - 1) * 100
                            End If

                            array1d_T10(K) = ValPrec
                            d1 = ValPrec
                            vData(K) = DataSupp
                            trovato = True
                            'non diminuire la posizione sul recordset
                            If DxS <> data_sett.Tables(0).Rows.Count Then DxS = DxS + 1

                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                array1d_T10(K) = 0
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                array1d_T10(K) = d1
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If trovato Then     'se trovato
                                    'all'indietro di uno
                                    If DxS <> 0 Then
                                        DxS = DxS - 1
                                    End If
                                    DataInf = data_sett.Tables(0).Rows(DxS).Item(0)    'data inferiore
                                    ' Lower end from ValPrec.
                                    ValInf = ValPrec
                                    'riporta avanti
                                    If DxS <> data_sett.Tables(0).Rows.Count Then
                                        DxS = DxS + 1
                                    End If
                                    DataMezzo = data_sett.Tables(0).Rows(DxS).Item(0)    'data superiore
                                    Dx1 = ((data_sett.Tables(0).Rows(DxS).Item(1) / d8) - 1) * 100
                                    ValInterp = Dx1 - ValInf
                                    d3 = DateDiff("d", DataInf, DataMezzo)
                                    ValInterp = ValInterp / d3
                                    For d5 = 1 To d3 - 1
                                        ValPrec = ValInf + (d5 * ValInterp)
                                        array1d_T10(K) = ValPrec
                                        vData(K) = DataSupp
                                        K = K + 1
                                        DataSupp = DateAdd("d", K, t_data1.Value.Date)
                                    Next d5
                                    K = K - 1
                                    ' ValPrec restored after the fill.
                                    ValPrec = ValInf
                                Else   'altrimenti lineari
                                    array1d_T10(K) = d1
                                    vData(K) = DataSupp
                                End If
                            End If
                        End If
                    Else
                        ' Tail repeats the last percentage.
                        array1d_T10(K) = d1
                        vData(K) = DataSupp
                    End If

                    '============================================
                    K = K + 1
                Loop
            End If
            'chiude il recordset
            data_sett = Nothing
            data_adaptert = Nothing
            command_tit = Nothing
        End If

        ' Eleventh series into array1d_T11 under LineareTitolo11.
        If MMain.PreferenzeGenerali.LineareTitolo11 Then
            ReDim array1d_T11(Number_of_Values)
            colsnum = colsnum + 1
            MMain.cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.Differenza, Valori.RNTitolo FROM Valori "
            MMain.cmdsql = MMain.cmdsql & "WHERE Valori.RNTitolo=" & Trim(Str(MMain.PreferenzeGenerali.LineareTitolo11)) & " AND Valori.Data>=#" & Format(t_data1.Value, "MM/dd/yyyy") & "# AND Valori.Data<=#" & Format(t_data2.Value, "MM/dd/yyyy") & "# ORDER BY Valori.Data "
            '==========================

            ' Set up the command object.
            Dim command_tit As OleDb.OleDbCommand = New OleDb.OleDbCommand()
            With command_tit
                .Connection = MMain.DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = MMain.cmdsql
            End With

            ' Create the data adapter.
            Dim data_adaptert As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
            data_adaptert.SelectCommand = command_tit
            Dim data_sett As DataSet = New DataSet()
            ' Rows for the eleventh security.
            data_adaptert.Fill(data_sett)

            '==========================

            ''controlla le variazioni dei dati
            'avvisa se non li trova
            If data_sett.Tables(0).Rows.Count = 0 Then
                ' Empty result stops the method.
                MsgBox("Titolo o Indice non trovato in Archivio !!!   Riselezionare nelle Impostazioni dei Grafici ...", MsgBoxStyle.Critical, MMain.PGLABEL)
                MMain.CursorOn()
                Exit Sub
            End If
            DataSupp = t_data1.Value.Date 'data più in alto
            K = 0
            DxS = 0  'sarebbe il conto del loop
            'grafica con i valori
            If UCase(combo3.Text) = "VALORE" Then
                ValPrec = 0
                d1 = 0

                trovato = 0
                ' Walk for the eleventh series.
                Do While K < Number_of_Values         'ciclo assegnamento dei valori
                    DataSupp = DateAdd("d", K, t_data1.Value.Date)
                    '============================================

                    If DxS <> data_sett.Tables(0).Rows.Count Then
                        If data_sett.Tables(0).Rows(DxS).Item(0) = DataSupp Then  'data trovata

                            array1d_T11(K) = data_sett.Tables(0).Rows(DxS).Item(1)    'arriva quella chiusura
                            d1 = array1d_T11(K)
                            vData(K) = DataSupp
                            trovato = True
                            'non diminuire la posizione sul recordset
                            If DxS <> data_sett.Tables(0).Rows.Count Then DxS = DxS + 1

                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                array1d_T11(K) = 0
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                ' LINEARI copy of d1.
                                array1d_T11(K) = d1
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If trovato Then     'se trovato
                                    'all'indietro di uno
                                    If DxS <> 0 Then
                                        DxS = DxS - 1
                                    End If
                                    DataInf = data_sett.Tables(0).Rows(DxS).Item(0)    'data inferiore
                                    ValInf = data_sett.Tables(0).Rows(DxS).Item(1)    'chiusura inferiore
                                    'riporta avanti
                                    If DxS <> data_sett.Tables(0).Rows.Count Then
                                        DxS = DxS + 1
                                    End If
                                    DataMezzo = data_sett.Tables(0).Rows(DxS).Item(0)    'data superiore
                                    Dx1 = data_sett.Tables(0).Rows(DxS).Item(1)    'chiusura superiore
                                    ValInterp = Dx1 - ValInf
                                    d3 = DateDiff("d", DataInf, DataMezzo)
                                    ValInterp = ValInterp / d3
                                    ' Fill loop writing d3 - 1 interpolated days.
                                    For d5 = 1 To d3 - 1
                                        array1d_T11(K) = ValInf + (d5 * ValInterp)
                                        vData(K) = DataSupp
                                        K = K + 1
                                        DataSupp = DateAdd("d", K, t_data1.Value.Date)
                                    Next d5
                                    ' K back by one after the fill.
                                    K = K - 1
                                Else   'altrimenti lineari
                                    array1d_T11(K) = d1
                                    vData(K) = DataSupp
                                End If
                            End If
                        End If
                    Else
                        array1d_T11(K) = d1
                        vData(K) = DataSupp
                    End If
                    '============================================
                    K = K + 1
                Loop
                'verso di calcolo differenza
            ElseIf UCase(combo3.Text) = "DIFFERENZA % TOTALE" Then
                ValPrec = 0
                d1 = 0
                Dim d8 As Single
                d8 = 0
                trovato = 0
                Do While K < Number_of_Values
                    DataSupp = DateAdd("d", K, t_data1.Value.Date)
                    '============================================

                    If DxS <> data_sett.Tables(0).Rows.Count Then
                        If data_sett.Tables(0).Rows(DxS).Item(0) = DataSupp Then  'data trovata
                            If d8 = 0 Then
                                ' First matched close becomes the base.
                                d8 = data_sett.Tables(0).Rows(DxS).Item(1)
                            Else
                                ValPrec = ((data_sett.Tables(0).Rows(DxS).Item(1) / d8) - 1) * 100
                            End If

                            array1d_T11(K) = ValPrec
                            d1 = ValPrec
                            vData(K) = DataSupp
                            trovato = True
                            'non diminuire la posizione sul recordset
                            If DxS <> data_sett.Tables(0).Rows.Count Then DxS = DxS + 1

                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                array1d_T11(K) = 0
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                array1d_T11(K) = d1
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If trovato Then     'se trovato
                                    'all'indietro di uno
                                    If DxS <> 0 Then
                                        DxS = DxS - 1
                                    End If
                                    DataInf = data_sett.Tables(0).Rows(DxS).Item(0)    'data inferiore
                                    ' Lower end from ValPrec.
                                    ValInf = ValPrec
                                    'riporta avanti
                                    If DxS <> data_sett.Tables(0).Rows.Count Then
                                        DxS = DxS + 1
                                    End If
                                    DataMezzo = data_sett.Tables(0).Rows(DxS).Item(0)    'data superiore
                                    Dx1 = ((data_sett.Tables(0).Rows(DxS).Item(1) / d8) - 1) * 100
                                    ValInterp = Dx1 - ValInf
                                    d3 = DateDiff("d", DataInf, DataMezzo)
                                    ValInterp = ValInterp / d3
                                    For d5 = 1 To d3 - 1
                                        ValPrec = ValInf + (d5 * ValInterp)
                                        array1d_T11(K) = ValPrec
                                        vData(K) = DataSupp
                                        K = K + 1
                                        DataSupp = DateAdd("d", K, t_data1.Value.Date)
                                    Next d5
                                    K = K - 1
                                    ' ValPrec restored after the fill.
                                    ValPrec = ValInf
                                Else   'altrimenti lineari
                                    array1d_T11(K) = d1
                                    vData(K) = DataSupp
                                End If
                            End If
                        End If
                    Else
                        ' Tail repeats the last percentage.
                        array1d_T11(K) = d1
                        vData(K) = DataSupp
                    End If

                    '============================================
                    K = K + 1
                Loop
            End If
            'chiude il recordset
            data_sett = Nothing
            data_adaptert = Nothing
            command_tit = Nothing
        End If

        ' Twelfth and last series into array1d_T12 under LineareTitolo12.
        If MMain.PreferenzeGenerali.LineareTitolo12 Then
            ReDim array1d_T12(Number_of_Values)
            colsnum = colsnum + 1
            MMain.cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.Differenza, Valori.RNTitolo FROM Valori "
            MMain.cmdsql = MMain.cmdsql & "WHERE Valori.RNTitolo=" & Trim(Str(MMain.PreferenzeGenerali.LineareTitolo12)) & " AND Valori.Data>=#" & Format(t_data1.Value, "MM/dd/yyyy") & "# AND Valori.Data<=#" & Format(t_data2.Value, "MM/dd/yyyy") & "# ORDER BY Valori.Data "
            '==========================

            ' Set up the command object.
            Dim command_tit As OleDb.OleDbCommand = New OleDb.OleDbCommand()
            With command_tit
                .Connection = MMain.DBConnessione2
                .CommandType = CommandType.Text
                .CommandText = MMain.cmdsql
            End With

            ' Create the data adapter.
            Dim data_adaptert As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
            data_adaptert.SelectCommand = command_tit
            Dim data_sett As DataSet = New DataSet()
            ' Rows for the twelfth security.
            data_adaptert.Fill(data_sett)

            '==========================

            ''controlla le variazioni dei dati
            'avvisa se non li trova
            If data_sett.Tables(0).Rows.Count = 0 Then
                ' Empty result stops the method.
                MsgBox("Titolo o Indice non trovato in Archivio !!!   Riselezionare nelle Impostazioni dei Grafici ...", MsgBoxStyle.Critical, MMain.PGLABEL)
                MMain.CursorOn()
                Exit Sub
            End If
            DataSupp = t_data1.Value.Date 'data più in alto
            K = 0
            DxS = 0  'sarebbe il conto del loop
            'grafica con i valori
            If UCase(combo3.Text) = "VALORE" Then
                ValPrec = 0
                d1 = 0

                trovato = 0
                ' Walk for the twelfth series.
                Do While K < Number_of_Values         'ciclo assegnamento dei valori
                    DataSupp = DateAdd("d", K, t_data1.Value.Date)
                    '============================================

                    If DxS <> data_sett.Tables(0).Rows.Count Then
                        If data_sett.Tables(0).Rows(DxS).Item(0) = DataSupp Then  'data trovata

                            array1d_T12(K) = data_sett.Tables(0).Rows(DxS).Item(1)    'arriva quella chiusura
                            d1 = array1d_T12(K)
                            vData(K) = DataSupp
                            trovato = True
                            'non diminuire la posizione sul recordset
                            If DxS <> data_sett.Tables(0).Rows.Count Then DxS = DxS + 1

                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                ' NULLI writes 0.
                                array1d_T12(K) = 0
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                array1d_T12(K) = d1
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If trovato Then     'se trovato
                                    'all'indietro di uno
                                    If DxS <> 0 Then
                                        DxS = DxS - 1
                                    End If
                                    DataInf = data_sett.Tables(0).Rows(DxS).Item(0)    'data inferiore
                                    ValInf = data_sett.Tables(0).Rows(DxS).Item(1)    'chiusura inferiore
                                    'riporta avanti
                                    If DxS <> data_sett.Tables(0).Rows.Count Then
                                        DxS = DxS + 1
                                    End If
                                    DataMezzo = data_sett.Tables(0).Rows(DxS).Item(0)    'data superiore
                                    Dx1 = data_sett.Tables(0).Rows(DxS).Item(1)    'chiusura superiore
                                    ValInterp = Dx1 - ValInf
                                    d3 = DateDiff("d", DataInf, DataMezzo)
                                    ValInterp = ValInterp / d3
                                    ' Fill loop for the gap days.
                                    For d5 = 1 To d3 - 1
                                        array1d_T12(K) = ValInf + (d5 * ValInterp)
                                        vData(K) = DataSupp
                                        K = K + 1
                                        DataSupp = DateAdd("d", K, t_data1.Value.Date)
                                    Next d5
                                    ' K back by one after the fill.
                                    K = K - 1
                                Else   'altrimenti lineari
                                    array1d_T12(K) = d1
                                    vData(K) = DataSupp
                                End If
                            End If
                        End If
                    Else
                        array1d_T12(K) = d1
                        vData(K) = DataSupp
                    End If
                    '============================================
                    K = K + 1
                Loop
                'verso di calcolo differenza
            ElseIf UCase(combo3.Text) = "DIFFERENZA % TOTALE" Then
                ValPrec = 0
                d1 = 0
                Dim d8 As Single
                d8 = 0
                trovato = 0
                Do While K < Number_of_Values
                    DataSupp = DateAdd("d", K, t_data1.Value.Date)
                    '============================================

                    If DxS <> data_sett.Tables(0).Rows.Count Then
                        If data_sett.Tables(0).Rows(DxS).Item(0) = DataSupp Then  'data trovata
                            If d8 = 0 Then
                                ' First matched close becomes the base.
                                d8 = data_sett.Tables(0).Rows(DxS).Item(1)
                            Else
                                ValPrec = ((data_sett.Tables(0).Rows(DxS).Item(1) / d8) - 1) * 100
                            End If

                            array1d_T12(K) = ValPrec
                            d1 = ValPrec
                            vData(K) = DataSupp
                            trovato = True
                            'non diminuire la posizione sul recordset
                            If DxS <> data_sett.Tables(0).Rows.Count Then DxS = DxS + 1

                        Else
                            If UCase(combo4.Text) = "NULLI" Then
                                array1d_T12(K) = 0
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "LINEARI" Then
                                array1d_T12(K) = d1
                                vData(K) = DataSupp
                            ElseIf UCase(combo4.Text) = "INTERPOLATI" Then
                                If trovato Then     'se trovato
                                    'all'indietro di uno
                                    If DxS <> 0 Then
                                        DxS = DxS - 1
                                    End If
                                    DataInf = data_sett.Tables(0).Rows(DxS).Item(0)    'data inferiore
                                    ' Lower end from ValPrec.
                                    ValInf = ValPrec
                                    'riporta avanti
                                    If DxS <> data_sett.Tables(0).Rows.Count Then
                                        DxS = DxS + 1
                                    End If
                                    DataMezzo = data_sett.Tables(0).Rows(DxS).Item(0)    'data superiore
                                    Dx1 = ((data_sett.Tables(0).Rows(DxS).Item(1) / d8) - 1) * 100
                                    ValInterp = Dx1 - ValInf
                                    d3 = DateDiff("d", DataInf, DataMezzo)
                                    ValInterp = ValInterp / d3
                                    For d5 = 1 To d3 - 1
                                        ValPrec = ValInf + (d5 * ValInterp)
                                        array1d_T12(K) = ValPrec
                                        vData(K) = DataSupp
                                        K = K + 1
                                        DataSupp = DateAdd("d", K, t_data1.Value.Date)
                                    Next d5
                                    K = K - 1
                                    ' ValPrec restored after the fill.
                                    ValPrec = ValInf
                                Else   'altrimenti lineari
                                    array1d_T12(K) = d1
                                    vData(K) = DataSupp
                                End If
                            End If
                        End If
                    Else
                        ' Tail repeats the last percentage.
                        array1d_T12(K) = d1
                        vData(K) = DataSupp
                    End If

                    '============================================
                    K = K + 1
                Loop
            End If
            'chiude il recordset
            data_sett = Nothing
            data_adaptert = Nothing
            command_tit = Nothing
        End If

        ' Thinning step from the range length: below 1150 days every day is plotted. From 1150 on,
        ' the bands are 730 days wide and each band raises KLast by 2, so 1150 to 1879 days give
        ' 3, 1880 to 2609 give 5, and 7720 or more give 21.
        If Number_of_Values < 1150 Then
            KLast = 1                            '--> bisogna visualizzare scritto tutti i quotidiani
        ElseIf Number_of_Values >= 1150 And Number_of_Values < 1880 Then
            KLast = 3
        ElseIf Number_of_Values >= 1880 And Number_of_Values < 2610 Then
            KLast = 5
        ElseIf Number_of_Values >= 2610 And Number_of_Values < 3340 Then
            KLast = 7
        ElseIf Number_of_Values >= 3340 And Number_of_Values < 4070 Then
            KLast = 9
        ElseIf Number_of_Values >= 4070 And Number_of_Values < 4800 Then
            ' Example: 4500 days falls in the 4070 to 4799 band, so every 11th day is plotted, 410
            ' rows in all.
            KLast = 11
        ElseIf Number_of_Values >= 4800 And Number_of_Values < 5530 Then
            KLast = 13
        ElseIf Number_of_Values >= 5530 And Number_of_Values < 6260 Then
            KLast = 15
        ElseIf Number_of_Values >= 6260 And Number_of_Values < 6990 Then
            KLast = 17
        ElseIf Number_of_Values >= 6990 And Number_of_Values < 7720 Then
            KLast = 19
        ElseIf Number_of_Values >= 7720 Then
            KLast = 21
        End If
        ' Rows are rounded up so the last partial group still has a row: 2000 days with KLast 5
        ' divide evenly into 400 rows, while 2001 days give 401, the last holding only the final
        ' day.
        If Number_of_Values Mod KLast <> 0 Then
            Number_of_Rows = (Number_of_Values \ KLast) + 1
        Else
            Number_of_Rows = (Number_of_Values \ KLast)
        End If
        ' One chart column per selected series; colsnum matches the number of drawing blocks below
        ' that will run.
        gra1.ColumnCount = colsnum           'numero di serie
        ' With AutoIncrement on, each assignment to gra1.Data moves the control to the next row,
        ' which is how the drawing loops fill consecutive rows without setting Row themselves.
        gra1.AutoIncrement = True
        ' The row count equals the number of j values each drawing loop produces, so every row
        ' gets a label and a value.
        gra1.RowCount = Number_of_Rows
        ' Reads the current user's Windows decimal separator from the registry, getting an empty
        ' string when the value is missing. The result is kept in MMain.Value_sDecimal_C_U and
        ' decides below how each value is turned into text.
        MMain.Value_sDecimal_C_U = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International", "sDecimal", "")


        'DISEGNO GRAFICO
        K = 0

        'DRAW GRAPH LINEARE 1
        '=================================================================================================================
        If MMain.PreferenzeGenerali.LineareTitolo1 Then
            ' K now counts chart columns: it rises by one for each selected series, in the same
            ' order as the loading blocks, so the first selected series is column 1.
            K = K + 1
            ' Sets the current column that the RowLabel and Data assignments in the loop write to.
            gra1.Column = K
            ' Series pen: the cap, style and width codes are the same for every series; only the
            ' colour differs.
            gra1.Plot.SeriesCollection(K).Pen.Cap = 0
            ' The colour preference goes through Math.Abs before MMain.LongToRGB splits it into
            ' the r, g and b fields of wbColor.
            wbColor = MMain.LongToRGB(Math.Abs(MMain.PreferenzeGenerali.LineareTitolo1Colore))
            gra1.Plot.SeriesCollection(K).Pen.VtColor.Set(wbColor.r, wbColor.g, wbColor.b)
            gra1.Plot.SeriesCollection(K).Pen.Style = 1
            gra1.Plot.SeriesCollection(K).Pen.Width = 30
            ' The legend entry is the name MMain.GetNameTitolo gives for the same key used in the
            ' query.
            gra1.Plot.SeriesCollection(K).LegendText = MMain.GetNameTitolo(MMain.PreferenzeGenerali.LineareTitolo1)
            ' No statistic lines and no point markers, so each series shows as a plain line.
            gra1.Plot.SeriesCollection(K).StatLine.Flag = 0
            gra1.Plot.SeriesCollection(K).SeriesMarker.Show = False
            ' Starts at row 1 for each series; AutoIncrement then carries the row forward after
            ' every Data assignment.
            gra1.Row = 1
            ' j visits days 0, KLast, 2 * KLast and so on: 10 days with KLast 1 fill rows 1 to 10,
            ' while 2000 days with KLast 5 fill 400 rows, one for every fifth day.
            For j = 0 To Number_of_Values - 1 Step KLast
                ' The row label is that day's date as dd-MM-yy. Every series writes the same
                ' labels, since vData is shared.
                gra1.RowLabel = Format(vData(j), "dd-MM-yy")
                ' Str always writes a period as the decimal point, so when the system separator is
                ' a comma the text goes through MMain.ScambiaSeparatore; otherwise CStr formats
                ' the Single with the current culture.
                If MMain.Value_sDecimal_C_U = "," Then
                    gra1.Data = MMain.ScambiaSeparatore(Str(array1d_T1(j)))
                Else
                    gra1.Data = CStr(array1d_T1(j))
                End If
            Next
        End If
        'DRAW GRAPH LINEARE 2
        '=================================================================================================================
        If MMain.PreferenzeGenerali.LineareTitolo2 Then
            ' Column for the second series: 2 when the first is also selected, 1 when it is not.
            K = K + 1
            gra1.Column = K
            gra1.Plot.SeriesCollection(K).Pen.Cap = 0
            ' Colour from LineareTitolo2Colore, converted the same way as for the first series.
            wbColor = MMain.LongToRGB(Math.Abs(MMain.PreferenzeGenerali.LineareTitolo2Colore))
            gra1.Plot.SeriesCollection(K).Pen.VtColor.Set(wbColor.r, wbColor.g, wbColor.b)
            gra1.Plot.SeriesCollection(K).Pen.Style = 1
            gra1.Plot.SeriesCollection(K).Pen.Width = 30
            ' Legend text for the second security.
            gra1.Plot.SeriesCollection(K).LegendText = MMain.GetNameTitolo(MMain.PreferenzeGenerali.LineareTitolo2)
            gra1.Plot.SeriesCollection(K).StatLine.Flag = 0
            gra1.Plot.SeriesCollection(K).SeriesMarker.Show = False
            ' Back to row 1 so this column is filled from the top.
            gra1.Row = 1
            For j = 0 To Number_of_Values - 1 Step KLast
                gra1.RowLabel = Format(vData(j), "dd-MM-yy")
                If MMain.Value_sDecimal_C_U = "," Then
                    ' Comma separator: the period text from Str goes through
                    ' MMain.ScambiaSeparatore.
                    gra1.Data = MMain.ScambiaSeparatore(Str(array1d_T2(j)))
                Else
                    gra1.Data = CStr(array1d_T2(j))
                End If
            Next
        End If

        'DRAW GRAPH LINEARE 3
        '=================================================================================================================
        If MMain.PreferenzeGenerali.LineareTitolo3 Then
            ' Next column for the third series, if it is selected.
            K = K + 1
            gra1.Column = K
            gra1.Plot.SeriesCollection(K).Pen.Cap = 0
            ' Colour from LineareTitolo3Colore.
            wbColor = MMain.LongToRGB(Math.Abs(MMain.PreferenzeGenerali.LineareTitolo3Colore))
            gra1.Plot.SeriesCollection(K).Pen.VtColor.Set(wbColor.r, wbColor.g, wbColor.b)
            gra1.Plot.SeriesCollection(K).Pen.Style = 1
            gra1.Plot.SeriesCollection(K).Pen.Width = 30
            gra1.Plot.SeriesCollection(K).LegendText = MMain.GetNameTitolo(MMain.PreferenzeGenerali.LineareTitolo3)
            gra1.Plot.SeriesCollection(K).StatLine.Flag = 0
            gra1.Plot.SeriesCollection(K).SeriesMarker.Show = False
            gra1.Row = 1
            ' Same thinned days as every other series, read from array1d_T3.
            For j = 0 To Number_of_Values - 1 Step KLast
                gra1.RowLabel = Format(vData(j), "dd-MM-yy")
                If MMain.Value_sDecimal_C_U = "," Then
                    gra1.Data = MMain.ScambiaSeparatore(Str(array1d_T3(j)))
                Else
                    gra1.Data = CStr(array1d_T3(j))
                End If
            Next
        End If
        'DRAW GRAPH LINEARE 4
        '=================================================================================================================
        If MMain.PreferenzeGenerali.LineareTitolo4 Then
            ' Column for the fourth series.
            K = K + 1
            gra1.Column = K
            gra1.Plot.SeriesCollection(K).Pen.Cap = 0
            ' Colour from LineareTitolo4Colore.
            wbColor = MMain.LongToRGB(Math.Abs(MMain.PreferenzeGenerali.LineareTitolo4Colore))
            gra1.Plot.SeriesCollection(K).Pen.VtColor.Set(wbColor.r, wbColor.g, wbColor.b)
            gra1.Plot.SeriesCollection(K).Pen.Style = 1
            gra1.Plot.SeriesCollection(K).Pen.Width = 30
            gra1.Plot.SeriesCollection(K).LegendText = MMain.GetNameTitolo(MMain.PreferenzeGenerali.LineareTitolo4)
            gra1.Plot.SeriesCollection(K).StatLine.Flag = 0
            gra1.Plot.SeriesCollection(K).SeriesMarker.Show = False
            gra1.Row = 1
            ' Writes array1d_T4 at the kept days.
            For j = 0 To Number_of_Values - 1 Step KLast
                gra1.RowLabel = Format(vData(j), "dd-MM-yy")
                If MMain.Value_sDecimal_C_U = "," Then
                    gra1.Data = MMain.ScambiaSeparatore(Str(array1d_T4(j)))
                Else
                    gra1.Data = CStr(array1d_T4(j))
                End If
            Next
        End If

        'DRAW GRAPH LINEARE 5
        '=================================================================================================================
        If MMain.PreferenzeGenerali.LineareTitolo5 Then
            ' Column for the fifth series.
            K = K + 1
            gra1.Column = K
            gra1.Plot.SeriesCollection(K).Pen.Cap = 0
            ' Colour from LineareTitolo5Colore.
            wbColor = MMain.LongToRGB(Math.Abs(MMain.PreferenzeGenerali.LineareTitolo5Colore))
            gra1.Plot.SeriesCollection(K).Pen.VtColor.Set(wbColor.r, wbColor.g, wbColor.b)
            gra1.Plot.SeriesCollection(K).Pen.Style = 1
            gra1.Plot.SeriesCollection(K).Pen.Width = 30
            gra1.Plot.SeriesCollection(K).LegendText = MMain.GetNameTitolo(MMain.PreferenzeGenerali.LineareTitolo5)
            gra1.Plot.SeriesCollection(K).StatLine.Flag = 0
            gra1.Plot.SeriesCollection(K).SeriesMarker.Show = False
            gra1.Row = 1
            ' Writes array1d_T5 at the kept days.
            For j = 0 To Number_of_Values - 1 Step KLast
                gra1.RowLabel = Format(vData(j), "dd-MM-yy")
                If MMain.Value_sDecimal_C_U = "," Then
                    gra1.Data = MMain.ScambiaSeparatore(Str(array1d_T5(j)))
                Else
                    gra1.Data = CStr(array1d_T5(j))
                End If
            Next
        End If

        'DRAW GRAPH LINEARE 6
        '=================================================================================================================
        If MMain.PreferenzeGenerali.LineareTitolo6 Then
            ' Column for the sixth series.
            K = K + 1
            gra1.Column = K
            gra1.Plot.SeriesCollection(K).Pen.Cap = 0
            ' Colour from LineareTitolo6Colore.
            wbColor = MMain.LongToRGB(Math.Abs(MMain.PreferenzeGenerali.LineareTitolo6Colore))
            gra1.Plot.SeriesCollection(K).Pen.VtColor.Set(wbColor.r, wbColor.g, wbColor.b)
            gra1.Plot.SeriesCollection(K).Pen.Style = 1
            gra1.Plot.SeriesCollection(K).Pen.Width = 30
            gra1.Plot.SeriesCollection(K).LegendText = MMain.GetNameTitolo(MMain.PreferenzeGenerali.LineareTitolo6)
            gra1.Plot.SeriesCollection(K).StatLine.Flag = 0
            gra1.Plot.SeriesCollection(K).SeriesMarker.Show = False
            gra1.Row = 1
            ' Writes array1d_T6 at the kept days.
            For j = 0 To Number_of_Values - 1 Step KLast
                gra1.RowLabel = Format(vData(j), "dd-MM-yy")
                If MMain.Value_sDecimal_C_U = "," Then
                    gra1.Data = MMain.ScambiaSeparatore(Str(array1d_T6(j)))
                Else
                    gra1.Data = CStr(array1d_T6(j))
                End If
            Next
        End If

        'DRAW GRAPH LINEARE 7
        '=================================================================================================================
        If MMain.PreferenzeGenerali.LineareTitolo7 Then
            ' Column for the seventh series.
            K = K + 1
            gra1.Column = K
            gra1.Plot.SeriesCollection(K).Pen.Cap = 0
            ' Colour from LineareTitolo7Colore.
            wbColor = MMain.LongToRGB(Math.Abs(MMain.PreferenzeGenerali.LineareTitolo7Colore))
            gra1.Plot.SeriesCollection(K).Pen.VtColor.Set(wbColor.r, wbColor.g, wbColor.b)
            gra1.Plot.SeriesCollection(K).Pen.Style = 1
            gra1.Plot.SeriesCollection(K).Pen.Width = 30
            gra1.Plot.SeriesCollection(K).LegendText = MMain.GetNameTitolo(MMain.PreferenzeGenerali.LineareTitolo7)
            gra1.Plot.SeriesCollection(K).StatLine.Flag = 0
            gra1.Plot.SeriesCollection(K).SeriesMarker.Show = False
            gra1.Row = 1
            ' Writes array1d_T7 at the kept days.
            For j = 0 To Number_of_Values - 1 Step KLast
                gra1.RowLabel = Format(vData(j), "dd-MM-yy")
                If MMain.Value_sDecimal_C_U = "," Then
                    gra1.Data = MMain.ScambiaSeparatore(Str(array1d_T7(j)))
                Else
                    gra1.Data = CStr(array1d_T7(j))
                End If
            Next
        End If

        'DRAW GRAPH LINEARE 8
        '=================================================================================================================
        If MMain.PreferenzeGenerali.LineareTitolo8 Then
            ' Column for the eighth series.
            K = K + 1
            gra1.Column = K
            gra1.Plot.SeriesCollection(K).Pen.Cap = 0
            ' Colour from LineareTitolo8Colore.
            wbColor = MMain.LongToRGB(Math.Abs(MMain.PreferenzeGenerali.LineareTitolo8Colore))
            gra1.Plot.SeriesCollection(K).Pen.VtColor.Set(wbColor.r, wbColor.g, wbColor.b)
            gra1.Plot.SeriesCollection(K).Pen.Style = 1
            gra1.Plot.SeriesCollection(K).Pen.Width = 30
            gra1.Plot.SeriesCollection(K).LegendText = MMain.GetNameTitolo(MMain.PreferenzeGenerali.LineareTitolo8)
            gra1.Plot.SeriesCollection(K).StatLine.Flag = 0
            gra1.Plot.SeriesCollection(K).SeriesMarker.Show = False
            gra1.Row = 1
            ' Writes array1d_T8 at the kept days.
            For j = 0 To Number_of_Values - 1 Step KLast
                gra1.RowLabel = Format(vData(j), "dd-MM-yy")
                If MMain.Value_sDecimal_C_U = "," Then
                    gra1.Data = MMain.ScambiaSeparatore(Str(array1d_T8(j)))
                Else
                    gra1.Data = CStr(array1d_T8(j))
                End If
            Next
        End If

        'DRAW GRAPH LINEARE 9
        '=================================================================================================================
        If MMain.PreferenzeGenerali.LineareTitolo9 Then
            ' Column for the ninth series.
            K = K + 1
            gra1.Column = K
            gra1.Plot.SeriesCollection(K).Pen.Cap = 0
            ' Colour from LineareTitolo9Colore.
            wbColor = MMain.LongToRGB(Math.Abs(MMain.PreferenzeGenerali.LineareTitolo9Colore))
            gra1.Plot.SeriesCollection(K).Pen.VtColor.Set(wbColor.r, wbColor.g, wbColor.b)
            gra1.Plot.SeriesCollection(K).Pen.Style = 1
            gra1.Plot.SeriesCollection(K).Pen.Width = 30
            gra1.Plot.SeriesCollection(K).LegendText = MMain.GetNameTitolo(MMain.PreferenzeGenerali.LineareTitolo9)
            gra1.Plot.SeriesCollection(K).StatLine.Flag = 0
            gra1.Plot.SeriesCollection(K).SeriesMarker.Show = False
            gra1.Row = 1
            ' Writes array1d_T9 at the kept days.
            For j = 0 To Number_of_Values - 1 Step KLast
                gra1.RowLabel = Format(vData(j), "dd-MM-yy")
                If MMain.Value_sDecimal_C_U = "," Then
                    gra1.Data = MMain.ScambiaSeparatore(Str(array1d_T9(j)))
                Else
                    gra1.Data = CStr(array1d_T9(j))
                End If
            Next
        End If

        'DRAW GRAPH LINEARE 10
        '=================================================================================================================
        If MMain.PreferenzeGenerali.LineareTitolo10 Then
            ' Column for the tenth series.
            K = K + 1
            gra1.Column = K
            gra1.Plot.SeriesCollection(K).Pen.Cap = 0
            ' Colour from LineareTitolo10Colore.
            wbColor = MMain.LongToRGB(Math.Abs(MMain.PreferenzeGenerali.LineareTitolo10Colore))
            gra1.Plot.SeriesCollection(K).Pen.VtColor.Set(wbColor.r, wbColor.g, wbColor.b)
            gra1.Plot.SeriesCollection(K).Pen.Style = 1
            gra1.Plot.SeriesCollection(K).Pen.Width = 30
            gra1.Plot.SeriesCollection(K).LegendText = MMain.GetNameTitolo(MMain.PreferenzeGenerali.LineareTitolo10)
            gra1.Plot.SeriesCollection(K).StatLine.Flag = 0
            gra1.Plot.SeriesCollection(K).SeriesMarker.Show = False
            gra1.Row = 1
            ' Writes array1d_T10 at the kept days.
            For j = 0 To Number_of_Values - 1 Step KLast
                gra1.RowLabel = Format(vData(j), "dd-MM-yy")
                If MMain.Value_sDecimal_C_U = "," Then
                    gra1.Data = MMain.ScambiaSeparatore(Str(array1d_T10(j)))
                Else
                    gra1.Data = CStr(array1d_T10(j))
                End If
            Next
        End If

        'DRAW GRAPH LINEARE 11
        '=================================================================================================================
        If MMain.PreferenzeGenerali.LineareTitolo11 Then
            ' Column for the eleventh series.
            K = K + 1
            gra1.Column = K
            gra1.Plot.SeriesCollection(K).Pen.Cap = 0
            ' Colour from LineareTitolo11Colore.
            wbColor = MMain.LongToRGB(Math.Abs(MMain.PreferenzeGenerali.LineareTitolo11Colore))
            gra1.Plot.SeriesCollection(K).Pen.VtColor.Set(wbColor.r, wbColor.g, wbColor.b)
            gra1.Plot.SeriesCollection(K).Pen.Style = 1
            gra1.Plot.SeriesCollection(K).Pen.Width = 30
            gra1.Plot.SeriesCollection(K).LegendText = MMain.GetNameTitolo(MMain.PreferenzeGenerali.LineareTitolo11)
            gra1.Plot.SeriesCollection(K).StatLine.Flag = 0
            gra1.Plot.SeriesCollection(K).SeriesMarker.Show = False
            gra1.Row = 1
            ' Writes array1d_T11 at the kept days.
            For j = 0 To Number_of_Values - 1 Step KLast
                gra1.RowLabel = Format(vData(j), "dd-MM-yy")
                If MMain.Value_sDecimal_C_U = "," Then
                    gra1.Data = MMain.ScambiaSeparatore(Str(array1d_T11(j)))
                Else
                    gra1.Data = CStr(array1d_T11(j))
                End If
            Next
        End If

        'DRAW GRAPH LINEARE 12
        '=================================================================================================================
        If MMain.PreferenzeGenerali.LineareTitolo12 Then
            ' Column for the twelfth series; with every flag set, K reaches 12, matching colsnum.
            K = K + 1
            gra1.Column = K
            gra1.Plot.SeriesCollection(K).Pen.Cap = 0
            ' Colour from LineareTitolo12Colore.
            wbColor = MMain.LongToRGB(Math.Abs(MMain.PreferenzeGenerali.LineareTitolo12Colore))
            gra1.Plot.SeriesCollection(K).Pen.VtColor.Set(wbColor.r, wbColor.g, wbColor.b)
            gra1.Plot.SeriesCollection(K).Pen.Style = 1
            gra1.Plot.SeriesCollection(K).Pen.Width = 30
            gra1.Plot.SeriesCollection(K).LegendText = MMain.GetNameTitolo(MMain.PreferenzeGenerali.LineareTitolo12)
            gra1.Plot.SeriesCollection(K).StatLine.Flag = 0
            gra1.Plot.SeriesCollection(K).SeriesMarker.Show = False
            gra1.Row = 1
            ' Writes array1d_T12 at the kept days.
            For j = 0 To Number_of_Values - 1 Step KLast
                gra1.RowLabel = Format(vData(j), "dd-MM-yy")
                If MMain.Value_sDecimal_C_U = "," Then
                    gra1.Data = MMain.ScambiaSeparatore(Str(array1d_T12(j)))
                Else
                    gra1.Data = CStr(array1d_T12(j))
                End If
            Next
        End If

        ' Redraws the chart once every column has been written.
        gra1.Refresh()       'ridisegna il grafico

        ' Restores the cursor changed by MMain.CursorOff at the start.
        MMain.CursorOn()
    End Sub

End Class
