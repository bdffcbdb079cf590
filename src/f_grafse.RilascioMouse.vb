' Handles mouse-button release over the chart surface and acts as the finishing step of a
' click-driven tool state machine held in the form-level field dragtip. Each left-button mode
' either records a first or second anchor point in linep1x/linep1y and linep2x/linep2y and shows a
' hint balloon, or, on its last click, turns the stored window coordinates into bottom-up chart
' coordinates and hands them to CreaEntDB or another storage routine. It then clears the drawing
' variables and calls the tool's menu handler again. Stop-loss and take-profit modes read and
' change the SLeTP table directly through MMain.DBConnessione2. Whatever the button, a pending
' splitter drag flagged in flagscrollarea is then turned into percentage heights for the
' indicator, volume and price panes and stored in the preferences.
Imports Ionic.Zip

Partial Public Class f_grafse
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every button release over area. The middle button only zeroes valxperpan and the
    ''' left button drives the tool modes. The splitter block at the end runs whichever button was
    ''' released.
    ''' </summary>
    Private Sub area_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles area.MouseUp
        Dim tooltipArea As ToolTip
        Dim pti As Point
        Dim ptf As Point
        Dim stmp As String
        Dim stmp2 As String
        Dim stmp3 As String
        ' ituni holds the flipped Attivo flag of a level, and mysez holds a bar index into
        ' VettDatiGiorno.
        Dim ituni As Integer
        Dim mysez As Integer

        Dim cmd1 As OleDb.OleDbCommand
        Dim da1 As OleDb.OleDbDataAdapter
        Dim dset1 As DataSet
        Dim vval As Single

        ' Releasing the middle button sets valxperpan back to 0; nothing else in this handler
        ' reads it.
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            valxperpan = 0
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' A fresh tooltip is built on each left release, with its title and text blanked. A
            ' hint left by the previous click therefore disappears unless the branch below sets a
            ' new one.
            tooltipArea = NuovoToolTipArea()
            tooltipArea.AutoPopDelay = 2000
            tooltipArea.ToolTipTitle = ""
            tooltipArea.SetToolTip(area, "")
            'reset delle linee di croce
            If curcro <> 0 Then
                ' The crosshair was drawn with reversible lines, so drawing the same two lines
                ' again restores the pixels under them. The points are relative to area, so they
                ' are shifted by area.Left and area.Top into form client coordinates and then
                ' converted to screen coordinates, because DrawReversibleLine works in screen
                ' space. The horizontal line runs across the plot width lgra from ogx, at height
                ' yprec.
                pti.X = ogx + area.Left
                pti.Y = yprec + area.Top
                pti = Me.PointToScreen(pti)
                ptf.X = ogx + lgra + area.Left
                ptf.Y = yprec + area.Top
                ptf = Me.PointToScreen(ptf)
                ControlPaint.DrawReversibleLine(pti, ptf, Color.FromArgb(AssiColore))
                ' The vertical line sits at xprec and runs from yarea - ovy to yarea - (oiy + hind
                ' / 2). Both ends must match the ones used when it was drawn, or the reversal does
                ' not cancel it out.
                pti.X = xprec + area.Left
                pti.Y = yarea - ovy + area.Top
                pti = Me.PointToScreen(pti)
                ptf.X = xprec + area.Left
                ptf.Y = yarea - (oiy + hind / 2) + area.Top
                ptf = Me.PointToScreen(ptf)
                ControlPaint.DrawReversibleLine(pti, ptf, Color.FromArgb(AssiColore))
                ' -1 marks that no crosshair is on screen, and curcro = 0 keeps the next release
                ' from reversing lines that are already gone.
                xprec = -1
                yprec = -1
                curcro = 0
            End If
            ' Multi-click modes read linep1x = 0 And linep1y = 0 as "no first point yet". A first
            ' click landing exactly on pixel (0, 0) is therefore taken as no click, and the tool
            ' keeps waiting for a first point.
            If dragtip = 1 Then                     'trendline a 2 punti
                If linep1x = 0 And linep1y = 0 Then
                    ' The first point is kept in raw window coordinates, with Y growing downward;
                    ' the flip to chart coordinates happens only when the entity is written.
                    linep1x = e.X
                    linep1y = e.Y
                    tooltipArea.AutoPopDelay = 1000
                    tooltipArea.ToolTipTitle = "Inserimento di una nuova Trendline semplice:"
                    tooltipArea.IsBalloon = True
                    If MMain.PreferenzeGenerali.GraficoToolTip Then
                        tooltipArea.SetToolTip(area, "Cliccare il secondo punto della Linea")
                    End If
                Else
                    ' Y values are flipped to a bottom-up scale by subtracting them from yarea:
                    ' with yarea = 500, a click at e.Y = 120 is stored as 380. The colour comes
                    ' from the ForeColor of ColorButton and the thickness argument from
                    ' SpessButton.Tag. The unused third point is passed as 0, 0.
                    CreaEntDB("LINE", linep1x, yarea - linep1y, e.X, yarea - e.Y, 0, 0, "", RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), SpessButton.Tag)
                    ClearVarGraph()
                    ' dragtip is reset only when the release falls inside the price band ogy to
                    ' ogy + hgra, in bottom-up units. A release outside that band leaves the mode
                    ' set, yet the menu handler below is still called.
                    If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                        dragtip = 0
                        area.Refresh()
                    End If
                    ' The tool's own menu handler is called with no sender and no event arguments
                    ' once the line is stored.
                    Call Trend2P_Click(Nothing, Nothing)
                End If
            ElseIf dragtip = 4 Then                     'trendline Orizzontale
                If linep1x = 0 And linep1y = 0 Then
                    linep1x = e.X
                    linep1y = e.Y
                    tooltipArea.AutoPopDelay = 1000
                    tooltipArea.ToolTipTitle = "Inserisci una Trendline Orizzontale:"
                    tooltipArea.IsBalloon = True
                    If MMain.PreferenzeGenerali.GraficoToolTip Then
                        tooltipArea.SetToolTip(area, "Cliccare il secondo punto della Linea Orizzontale (Proiezione)")
                    End If
                Else
                    ' Same two-click flow as the simple trendline; the pair is stored under type
                    ' LORI and the horizontal handler is called afterwards.
                    CreaEntDB("LORI", linep1x, yarea - linep1y, e.X, yarea - e.Y, 0, 0, "", RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), SpessButton.Tag)
                    ClearVarGraph()
                    If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                        dragtip = 0
                        area.Refresh()
                    End If
                    Call Trend2POrizz_Click(Nothing, Nothing)
                End If
            ElseIf dragtip = 5 Then                     'trendline Verticale
                If linep1x = 0 And linep1y = 0 Then
                    linep1x = e.X
                    linep1y = e.Y
                    tooltipArea.AutoPopDelay = 1000
                    tooltipArea.ToolTipTitle = "Inserisci una Trendline Verticale:"
                    tooltipArea.IsBalloon = True
                    If MMain.PreferenzeGenerali.GraficoToolTip Then
                        tooltipArea.SetToolTip(area, "Cliccare il secondo punto della Linea Verticale (Proiezione)")
                    End If
                Else
                    ' Same flow again, stored under LVER; both points are kept, even though the
                    ' tool only needs one coordinate of the second.
                    CreaEntDB("LVER", linep1x, yarea - linep1y, e.X, yarea - e.Y, 0, 0, "", RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), SpessButton.Tag)
                    ClearVarGraph()
                    If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                        dragtip = 0
                        area.Refresh()
                    End If
                    Call Trend2PVert_Click(Nothing, Nothing)
                End If
            ElseIf dragtip = 6 Then                     'scritta o testo nel grafico
                ' Text is placed with a single click at the release point, using the string held
                ' in stesto. The second and third points are passed as zeros, and no menu handler
                ' is called afterwards.
                Call CreaEntDB("TEXT", e.X, yarea - e.Y, 0, 0, 0, 0, stesto, RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), SpessButton.Tag)
                ClearVarGraph()
                If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                    dragtip = 0
                    area.Refresh()
                End If
            ElseIf dragtip = 7 Then                     'trendline a 3 punti con doppio sbalzo
                ' Three-click flow: the first two clicks fill linep1 and then linep2, the third
                ' gives the offset point, and all three are written together under LALM.
                If linep1x = 0 And linep1y = 0 Then
                    linep1x = e.X
                    linep1y = e.Y
                    tooltipArea.AutoPopDelay = 1000
                    tooltipArea.ToolTipTitle = "Inserisci una Trendline a doppio sbalzo:"
                    tooltipArea.IsBalloon = True
                    If MMain.PreferenzeGenerali.GraficoToolTip Then
                        tooltipArea.SetToolTip(area, "Cliccare il secondo punto della Trendline")
                    End If
                ElseIf linep2x = 0 And linep2y = 0 Then
                    linep2x = e.X
                    linep2y = e.Y
                    tooltipArea.AutoPopDelay = 1000
                    tooltipArea.ToolTipTitle = "Inserisci una Trendline a doppio sbalzo:"
                    tooltipArea.IsBalloon = True
                    If MMain.PreferenzeGenerali.GraficoToolTip Then
                        tooltipArea.SetToolTip(area, "Cliccare il terzo punto per definire lo sbalzo")
                    End If
                Else
                    ' The first two points are the trendline itself. The release that finishes the
                    ' tool supplies the third coordinate pair, flipped like the others.
                    CreaEntDB("LALM", linep1x, yarea - linep1y, linep2x, yarea - linep2y, e.X, yarea - e.Y, "", RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), SpessButton.Tag)
                    ClearVarGraph()
                    If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                        dragtip = 0
                        area.Refresh()
                    End If
                    Call Trend3PSbalzo_Click(Nothing, Nothing)
                End If
            ElseIf dragtip = 8 Then                     'trendline Orizzontale in tempo reale
                If linep1x = 0 And linep1y = 0 Then
                    ' Created on a single click, but only while no first point is pending; if
                    ' linep1 still holds a point from another tool, this release stores nothing.
                    Call CreaEntDB("LORT", e.X, yarea - e.Y, 0, 0, 0, 0, "", RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), SpessButton.Tag)
                    ClearVarGraph()
                    If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                        dragtip = 0
                        area.Refresh()
                    End If
                End If
            ElseIf dragtip = 9 Then                     'trendline Verticale in tempo reale
                If linep1x = 0 And linep1y = 0 Then
                    ' Vertical counterpart of the single-click horizontal line, stored under LVET
                    ' with the same pending-point guard.
                    Call CreaEntDB("LVET", e.X, yarea - e.Y, 0, 0, 0, 0, "", RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), SpessButton.Tag)
                    ClearVarGraph()
                    If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                        dragtip = 0
                        area.Refresh()
                    End If
                End If
            ElseIf dragtip = 10 Then                    'inserisci un Rettangolo con 2 punti
                If linep1x = 0 And linep1y = 0 Then
                    linep1x = e.X
                    linep1y = e.Y
                    tooltipArea.AutoPopDelay = 1000
                    tooltipArea.ToolTipTitle = "Inserisci Rettangolo:"
                    tooltipArea.IsBalloon = True
                    If MMain.PreferenzeGenerali.GraficoToolTip Then
                        tooltipArea.SetToolTip(area, "Cliccare il secondo vertice del Rettangolo")
                    End If
                Else
                    ' The two corners are sorted so that pti holds the smaller X and ptf the
                    ' larger, whichever way the user dragged: linep1x = 300 and e.X = 100 give
                    ' pti.X = 100 and ptf.X = 300.
                    If linep1x < e.X Then
                        pti.X = linep1x
                        ptf.X = e.X
                    Else
                        pti.X = e.X
                        ptf.X = linep1x
                    End If
                    ' The smaller window Y is the larger chart Y, so pti ends up as the top
                    ' corner. With yarea = 500, linep1y = 50 and e.Y = 200, pti.Y = 450 and ptf.Y
                    ' = 300.
                    If linep1y < e.Y Then
                        pti.Y = yarea - linep1y
                        ptf.Y = yarea - e.Y
                    Else
                        pti.Y = yarea - e.Y
                        ptf.Y = yarea - linep1y
                    End If
                    ' RETT therefore always receives its left-top corner first and its
                    ' right-bottom corner second in chart units.
                    CreaEntDB("RETT", pti.X, pti.Y, ptf.X, ptf.Y, 0, 0, "", RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), SpessButton.Tag)
                    ClearVarGraph()
                    If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                        dragtip = 0
                        area.Refresh()
                    End If
                    Call Rettangolo_Click(Nothing, Nothing)
                End If
            ElseIf dragtip = 11 Then                    'inserisci un Cerchio con 2 punti
                If linep1x = 0 And linep1y = 0 Then
                    linep1x = e.X
                    linep1y = e.Y
                    tooltipArea.AutoPopDelay = 1000
                    tooltipArea.ToolTipTitle = "Inserisci Cerchio:"
                    tooltipArea.IsBalloon = True
                    If MMain.PreferenzeGenerali.GraficoToolTip Then
                        tooltipArea.SetToolTip(area, "Cliccare un punto sulla circonferenza per definire il raggio del Cerchio")
                    End If
                Else
                    ' The first point is the centre and the second a point on the circumference.
                    ' Both are stored as clicked, not as a computed radius.
                    CreaEntDB("CIRC", linep1x, yarea - linep1y, e.X, yarea - e.Y, 0, 0, "", RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), SpessButton.Tag)
                    ClearVarGraph()
                    If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                        dragtip = 0
                        area.Refresh()
                    End If
                    Call Cerchio_Click(Nothing, Nothing)
                End If
            ElseIf dragtip = 12 Then                    'trendline 2 punti parallele
                ' The parallel-line tool also takes three clicks: two for the main line, one for
                ' the point the second parallel passes through.
                If linep1x = 0 And linep1y = 0 Then
                    linep1x = e.X
                    linep1y = e.Y
                    tooltipArea.AutoPopDelay = 1000
                    tooltipArea.ToolTipTitle = "Inserisci due Trendline Parallele:"
                    tooltipArea.IsBalloon = True
                    If MMain.PreferenzeGenerali.GraficoToolTip Then
                        tooltipArea.SetToolTip(area, "Cliccare il secondo punto della Linea Parallela Principale")
                    End If

                ElseIf linep2x = 0 And linep2y = 0 Then
                    linep2x = e.X
                    linep2y = e.Y
                    tooltipArea.AutoPopDelay = 1000
                    tooltipArea.ToolTipTitle = "Inserisci due Trendline Parallele:"
                    tooltipArea.IsBalloon = True
                    If MMain.PreferenzeGenerali.GraficoToolTip Then
                        tooltipArea.SetToolTip(area, "Cliccare il punto in cui passa la seconda Linea Parallela")
                    End If
                Else
                    ' All three points go to CreaEntDB under LPAR in click order, each flipped to
                    ' bottom-up Y.
                    CreaEntDB("LPAR", linep1x, yarea - linep1y, linep2x, yarea - linep2y, e.X, yarea - e.Y, "", RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), SpessButton.Tag)
                    ClearVarGraph()
                    If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                        dragtip = 0
                        area.Refresh()
                    End If
                    Call TrendParall_Click(Nothing, Nothing)
                End If
            ElseIf dragtip = 13 Then                    'crea un punto di prezzo su grafica dell'Area Personalizzata
                ' A single click stores a LABQ point at the release position. Unlike text, the
                ' PuntoPrezzo handler is called afterwards even when the click fell outside the
                ' price band.
                Call CreaEntDB("LABQ", e.X, yarea - e.Y, 0, 0, 0, 0, "", RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), SpessButton.Tag)
                ClearVarGraph()
                If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                    dragtip = 0
                    area.Refresh()
                End If
                Call PuntoPrezzo_Click(Nothing, Nothing)
            ElseIf dragtip = 14 Then                    'trendline a 3 punti
                ' Same three-click sequence as the double-offset trendline, but stored under LPSM
                ' with the Trend3P handler.
                If linep1x = 0 And linep1y = 0 Then
                    linep1x = e.X
                    linep1y = e.Y
                    tooltipArea.AutoPopDelay = 1000
                    tooltipArea.ToolTipTitle = "Inserisci una Trendline a sbalzo:"
                    tooltipArea.IsBalloon = True
                    If MMain.PreferenzeGenerali.GraficoToolTip Then
                        tooltipArea.SetToolTip(area, "Cliccare il secondo punto della Trendline")
                    End If
                ElseIf linep2x = 0 And linep2y = 0 Then
                    linep2x = e.X
                    linep2y = e.Y
                    tooltipArea.AutoPopDelay = 1000
                    tooltipArea.ToolTipTitle = "Inserisci una Trendline a sbalzo:"
                    tooltipArea.IsBalloon = True
                    If MMain.PreferenzeGenerali.GraficoToolTip Then
                        tooltipArea.SetToolTip(area, "Cliccare il terzo punto per definire lo sbalzo")
                    End If
                Else
                    CreaEntDB("LPSM", linep1x, yarea - linep1y, linep2x, yarea - linep2y, e.X, yarea - e.Y, "", RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), SpessButton.Tag)
                    ClearVarGraph()
                    If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                        dragtip = 0
                        area.Refresh()
                    End If
                    Call Trend3P_Click(Nothing, Nothing)
                End If
            ElseIf dragtip = 15 Then                    'Erase Entity
                ' The release point, flipped to bottom-up Y, is handed to EraseEntityDB. Unlike
                ' the drawing tools, the mode is always reset and the area redrawn, wherever the
                ' click fell.
                Call EraseEntityDB(e.X, yarea - e.Y)
                ClearVarGraph()
                dragtip = 0
                area.Refresh()
                ' flagnorepeat is tested as a number: only when it is 0 is the delete tool called
                ' again. It is then zeroed, so a non-zero value suppresses the repeat for this
                ' release only.
                If Not flagnorepeat Then
                    Call DeleteEnt_Click(Nothing, Nothing)
                End If
                flagnorepeat = 0
            ElseIf dragtip = 16 Then                        'trendline a 2 punti Laterale con etichetta a sx
                ' Two-click lateral trendline; the hint title is shared with the double-offset
                ' tool, but the points are stored under LATU.
                If linep1x = 0 And linep1y = 0 Then
                    linep1x = e.X
                    linep1y = e.Y
                    tooltipArea.AutoPopDelay = 1000
                    tooltipArea.ToolTipTitle = "Inserisci una Trendline a doppio sbalzo:"
                    tooltipArea.IsBalloon = True
                    If MMain.PreferenzeGenerali.GraficoToolTip Then
                        tooltipArea.SetToolTip(area, "Cliccare il secondo punto della Trendline")
                    End If
                Else
                    CreaEntDB("LATU", linep1x, yarea - linep1y, e.X, yarea - e.Y, 0, 0, "", RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), SpessButton.Tag)
                    ClearVarGraph()
                    If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                        dragtip = 0
                        area.Refresh()
                    End If
                    Call Trend2PExt_Click(Nothing, Nothing)
                End If
            ElseIf dragtip = 17 Then                    'modify an existing entity
                ' The first click records where the entity to change is picked and the second
                ' where it goes. ModifyEntityDB gets both, flipped, and the mode always ends after
                ' the second click, without the band check.
                If linep1x = 0 And linep1y = 0 Then
                    linep1x = e.X
                    linep1y = e.Y
                Else
                    ModifyEntityDB(linep1x, yarea - linep1y, e.X, yarea - e.Y)
                    ClearVarGraph()
                    dragtip = 0
                    area.Refresh()
                    Call ModifyEntity_Click(Nothing, Nothing)
                End If
            ElseIf dragtip = 18 Then                    'Select entity
                ' SetTrendline receives the flipped click point. The same flagnorepeat rule as
                ' erase decides whether SelectPTL_Click is called again.
                Call SetTrendline(e.X, yarea - e.Y)
                ClearVarGraph()
                dragtip = 0
                area.Refresh()
                If Not flagnorepeat Then
                    Call SelectPTL_Click(Nothing, Nothing)
                End If
                flagnorepeat = 0
            ElseIf dragtip = 19 Then                    'Modify Attr Entity
                ' Applies the current colour and thickness to whatever ModifyAttrEntity finds at
                ' the point. SelectPTL_Click is then called rather than a handler of its own.
                Call ModifyAttrEntity(e.X, yarea - e.Y, RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), SpessButton.Tag)
                ClearVarGraph()
                dragtip = 0
                area.Refresh()
                Call SelectPTL_Click(Nothing, Nothing)
            ElseIf dragtip = 20 Then                    'inserisci punto di Stop Loss o Take Profit
                ' Acts only on a click inside the price band and with no point pending. Any other
                ' click is ignored and the mode stays set.
                If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra And (linep1x = 0 And linep1y = 0) Then
                    stmp = "<"
                    stmp2 = ""
                    stmp3 = ""
                    ' Height is turned into a price: pixels above the band bottom times scalayg
                    ' plus minass. With yarea = 500, e.Y = 300, ogy = 40, scalayg = 0.5 and minass
                    ' = 10, the price is 160 * 0.5 + 10 = 90.
                    vval = (yarea - e.Y - ogy) * scalayg + minass
                    ' The level is compared with the close of VettDatiGiorno(numval - stepdt), the
                    ' last bar in view. A price above it becomes type ">" with the resistance
                    ' note, an equal price "<=", and a lower one "<".
                    If vval > VettDatiGiorno(numval - stepdt).Chiusura Then
                        stmp = ">"
                        stmp3 = "Perforazione al Rialzo della Resistenza"
                    ElseIf vval = VettDatiGiorno(numval - stepdt).Chiusura Then
                        stmp = "<="
                        stmp3 = "Raggiungimento o Rottura del Supporto"
                    ElseIf vval < VettDatiGiorno(numval - stepdt).Chiusura Then
                        stmp = "<"
                        stmp3 = "Perforazione al Ribasso del Supporto"
                    End If

                    ' The %n, %s and %b placeholders are paired in order with the values given to
                    ' SetParSQL. Attivo is written as -1, the Visual Basic True value, and
                    ' Scattato as 0.
                    cmdsql = "INSERT INTO SLeTP (RNTitolo, Tipo, Valore, [Note], Attivo, Scattato) VALUES (%n, %s, %n, %s, %b, %b) "
                    SetParSQL(cmdsql, myrntitolo, CheckBlank(stmp), vval, CheckBlank(stmp3), -1, 0)
                    Dim cmd As OleDb.OleDbCommand
                    cmd = New OleDb.OleDbCommand()
                    With cmd
                        .Connection = MMain.DBConnessione2
                        .CommandType = CommandType.Text
                        .CommandText = cmdsql
                        .ExecuteNonQuery()
                    End With
                    cmd = Nothing
                    ClearVarGraph()
                    dragtip = 0
                    area.Refresh()
                    Call NuovoSLTP_Click(Nothing, Nothing)
                End If
            ElseIf dragtip = 21 Then                    'sposta un punto di Stop Loss o Take Profit
                ' Moving a level takes two clicks inside the price band: the first picks the
                ' closest level, the second sets its new price. Clicks outside the band do
                ' nothing.
                If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                    If linep1x = 0 And linep1y = 0 Then
                        linep1x = e.X
                        ' Unlike the drawing tools, linep1y is stored already flipped here; in
                        ' this mode it only marks that the first click has happened.
                        linep1y = yarea - e.Y
                        vval = (yarea - e.Y - ogy) * scalayg + minass
                        cmd1 = New OleDb.OleDbCommand()
                        cmd1.Connection = MMain.DBConnessione2
                        cmd1.CommandType = CommandType.Text

                        ' The nearest level is chosen in SQL: the rows for the current title are
                        ' ordered by the absolute distance between Valore and the clicked price,
                        ' and TOP 1 keeps the closest. Str always writes a period as the decimal
                        ' separator, whatever the regional setting.
                        cmdsql = "SELECT TOP 1 SLeTP.RN, SLeTP.RNTitolo, SLeTP.Valore, ABS(" & Trim(Str(vval)) & "-SLeTP.Valore) AS Espr1 FROM SLeTP "
                        cmdsql = cmdsql & "WHERE SLeTP.RNTitolo=" & Trim(Str(myrntitolo)) & " ORDER BY ABS(" & Trim(Str(vval)) & "-SLeTP.Valore) "
                        cmd1.CommandText = cmdsql

                        da1 = New OleDb.OleDbDataAdapter()
                        da1.SelectCommand = cmd1
                        dset1 = New DataSet()
                        da1.Fill(dset1)

                        ' Column 0 of the result is RN. It is kept in rnslotptmp so that the
                        ' second click knows which row to update.
                        If dset1.Tables(0).Rows.Count > 0 Then
                            rnslotptmp = dset1.Tables(0).Rows(0)(0)
                            tooltipArea.AutoPopDelay = 1000
                            tooltipArea.ToolTipTitle = "Sposta un SL o TP:"
                            tooltipArea.IsBalloon = True
                            If MMain.PreferenzeGenerali.GraficoToolTip Then
                                tooltipArea.SetToolTip(area, "Cliccare la nuova posizione dell'SL o TP")
                            End If

                        Else
                            ' If this title has no levels, the operation is abandoned and the mode
                            ' reset, so the next click starts over.
                            MsgBox("Operazione annullata !!!  Nessun SL o TP presente in Archivio ...", MsgBoxStyle.Critical, MMain.PGLABEL)
                            ClearVarGraph()
                            dragtip = 0
                            area.Refresh()
                        End If
                        dset1 = Nothing
                        da1 = Nothing
                        cmd1 = Nothing
                    Else
                        ' The second click's height, converted with the same formula, becomes the
                        ' new Valore of the row chosen on the first click.
                        vval = (yarea - e.Y - ogy) * scalayg + minass

                        cmdsql = "UPDATE SLeTP SET Valore=%n WHERE RN=%n "
                        SetParSQL(cmdsql, vval, rnslotptmp)
                        Dim cmd As OleDb.OleDbCommand
                        cmd = New OleDb.OleDbCommand()
                        With cmd
                            .Connection = MMain.DBConnessione2
                            .CommandType = CommandType.Text
                            .CommandText = cmdsql
                            .ExecuteNonQuery()
                        End With
                        cmd = Nothing
                        ClearVarGraph()
                        dragtip = 0
                        area.Refresh()
                        Call SLTPMove_Click(Nothing, Nothing)
                    End If
                End If
            ElseIf dragtip = 22 Then                    'attiva/disattiva un punto di Stop Loss o Take Profit
                ' Toggling finishes on one click: the closest level is found and flipped straight
                ' away, with no second click.
                If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                    If linep1x = 0 And linep1y = 0 Then
                        linep1x = e.X
                        linep1y = yarea - e.Y
                        vval = (yarea - e.Y - ogy) * scalayg + minass
                        cmd1 = New OleDb.OleDbCommand()
                        cmd1.Connection = MMain.DBConnessione2
                        cmd1.CommandType = CommandType.Text

                        cmdsql = "SELECT TOP 1 SLeTP.RN, SLeTP.RNTitolo, SLeTP.Attivo, SLeTP.Valore, ABS(" & Trim(Str(vval)) & "-SLeTP.Valore) AS Espr1 FROM SLeTP "
                        cmdsql = cmdsql & "WHERE SLeTP.RNTitolo=" & Trim(Str(myrntitolo)) & " ORDER BY ABS(" & Trim(Str(vval)) & "-SLeTP.Valore) "
                        cmd1.CommandText = cmdsql

                        da1 = New OleDb.OleDbDataAdapter()
                        da1.SelectCommand = cmd1
                        dset1 = New DataSet()
                        da1.Fill(dset1)

                        If dset1.Tables(0).Rows.Count > 0 Then
                            rnslotptmp = dset1.Tables(0).Rows(0)(0)
                            ' Column 2 is Attivo in this query. -1 becomes 0 and any other stored
                            ' value becomes -1, so a level that is off is switched on.
                            ituni = dset1.Tables(0).Rows(0)(2)
                            If ituni = -1 Then
                                ituni = 0
                            Else
                                ituni = -1
                            End If
                            cmdsql = "UPDATE SLeTP SET Attivo=%b WHERE RN=%n "
                            SetParSQL(cmdsql, ituni, rnslotptmp)
                            Dim cmd As OleDb.OleDbCommand
                            cmd = New OleDb.OleDbCommand()
                            With cmd
                                .Connection = MMain.DBConnessione2
                                .CommandType = CommandType.Text
                                .CommandText = cmdsql
                                .ExecuteNonQuery()
                            End With
                            cmd = Nothing
                            ClearVarGraph()
                            dragtip = 0
                            area.Refresh()
                            Call SLTPOnOff_Click(Nothing, Nothing)
                        Else
                            MsgBox("Operazione annullata !!!  Nessun SL o TP presente in Archivio ...", MsgBoxStyle.Critical, MMain.PGLABEL)
                            ClearVarGraph()
                            dragtip = 0
                            area.Refresh()
                        End If
                        dset1 = Nothing
                        da1 = Nothing
                        cmd1 = Nothing
                    End If
                End If
            ElseIf dragtip = 23 Then                    'cancella un punto di Stop Loss o Take Profit
                ' Deleting also takes one click and uses the same nearest-price lookup as moving
                ' and toggling.
                If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                    If linep1x = 0 And linep1y = 0 Then
                        linep1x = e.X
                        linep1y = yarea - e.Y
                        vval = (yarea - e.Y - ogy) * scalayg + minass
                        cmd1 = New OleDb.OleDbCommand()
                        cmd1.Connection = MMain.DBConnessione2
                        cmd1.CommandType = CommandType.Text

                        cmdsql = "SELECT TOP 1 SLeTP.RN, SLeTP.RNTitolo, SLeTP.Valore, ABS(" & Trim(Str(vval)) & "-SLeTP.Valore) AS Espr1 FROM SLeTP "
                        cmdsql = cmdsql & "WHERE SLeTP.RNTitolo=" & Trim(Str(myrntitolo)) & " ORDER BY ABS(" & Trim(Str(vval)) & "-SLeTP.Valore) "
                        cmd1.CommandText = cmdsql

                        da1 = New OleDb.OleDbDataAdapter()
                        da1.SelectCommand = cmd1
                        dset1 = New DataSet()
                        da1.Fill(dset1)

                        If dset1.Tables(0).Rows.Count > 0 Then
                            ' The closest row is removed outright, with no confirmation, even when
                            ' it lies far from the clicked price.
                            rnslotptmp = dset1.Tables(0).Rows(0)(0)

                            cmdsql = "DELETE FROM SLeTP WHERE RN=%n "
                            SetParSQL(cmdsql, rnslotptmp)
                            Dim cmd As OleDb.OleDbCommand
                            cmd = New OleDb.OleDbCommand()
                            With cmd
                                .Connection = MMain.DBConnessione2
                                .CommandType = CommandType.Text
                                .CommandText = cmdsql
                                .ExecuteNonQuery()
                            End With
                            cmd = Nothing
                            ClearVarGraph()
                            dragtip = 0
                            area.Refresh()
                            Call EliminaUnoStopLossOTakeProfitToolStripMenuItem_Click(Nothing, Nothing)
                        Else
                            MsgBox("Operazione annullata !!!  Nessun SL o TP presente in Archivio ...", MsgBoxStyle.Critical, MMain.PGLABEL)
                            ClearVarGraph()
                            dragtip = 0
                            area.Refresh()
                        End If
                        dset1 = Nothing
                        da1 = Nothing
                        cmd1 = Nothing
                    End If
                End If
            ElseIf dragtip = 24 Then                    'seleziona un intervallo temporale
                ' Picks a date range from two clicks: the bar under the first click goes to
                ' t_data1 and the bar under the second to t_data2.
                If linep1x = 0 And linep1y = 0 Then
                    linep1x = e.X
                    linep1y = yarea - e.Y
                    tooltipArea.AutoPopDelay = 1000
                    tooltipArea.ToolTipTitle = "Seleziona una finestra temporale da ingrandire:"
                    tooltipArea.IsBalloon = True
                    If MMain.PreferenzeGenerali.GraficoToolTip Then
                        tooltipArea.SetToolTip(area, "Cliccare il secondo punto della zona da ingrandire")
                    End If
                    ' The X offset from ogx is scaled to a bar count and added to the first
                    ' visible index. With ogx = 50, e.X = 250, scalax = 0.5, numval = 1000,
                    ' numval2 = 200 and stepdt = 0, mysez = 100 + 800 = 900.
                    mysez = CInt((e.X - ogx) * scalax) + (numval - numval2 - stepdt)
                    ' Indices at or before the window start, or past the last bar in view, leave
                    ' the date unchanged. In the example, 900 lies within 801 to 1000 and is
                    ' accepted.
                    If mysez > numval - numval2 - stepdt And mysez <= numval - stepdt Then
                        ' flagregen is lowered only while the picker value is assigned, so any
                        ' handler that reads it during that change sees False.
                        flagregen = False
                        t_data1.Value = VettDatiGiorno(mysez).Data
                        flagregen = True
                    End If
                Else
                    mysez = CInt((e.X - ogx) * scalax) + (numval - numval2 - stepdt)
                    If mysez > numval - numval2 - stepdt And mysez <= numval - stepdt Then
                        flagregen = False
                        t_data2.Value = VettDatiGiorno(mysez).Data
                        flagregen = True
                    End If
                    ' The range ends after the second click whether or not it mapped to a bar; the
                    ' drawing variables are cleared and the mode reset unconditionally.
                    ClearVarGraph()
                    dragtip = 0
                    area.Refresh()
                End If
            ElseIf dragtip = 25 Then                    'linee Fibonacci Ritracciamento
                ' Retracement takes two clicks. origyfib keeps the first click's raw window Y next
                ' to linep1y, and both points are stored under RFIB.
                If linep1x = 0 And linep1y = 0 Then
                    linep1x = e.X
                    linep1y = e.Y
                    origyfib = e.Y
                    tooltipArea.AutoPopDelay = 1000
                    tooltipArea.ToolTipTitle = "Inserisci Linee di Fibonacci:"
                    tooltipArea.IsBalloon = True
                    If MMain.PreferenzeGenerali.GraficoToolTip Then
                        tooltipArea.SetToolTip(area, "Cliccare il punto del Minimo per i Ritracciamenti")
                    End If
                Else
                    CreaEntDB("RFIB", linep1x, yarea - linep1y, e.X, yarea - e.Y, 0, 0, "", RGBToLong(colorbutton.ForeColor.R, colorbutton.ForeColor.G, colorbutton.ForeColor.B), SpessButton.Tag)
                    ClearVarGraph()
                    If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                        dragtip = 0
                        area.Refresh()
                    End If
                End If
            ElseIf dragtip = 26 Then                    'fan Fibonacci
                ' Fan lines use the same two-click pattern, stored under FGAN; origyfib again
                ' records the raw first Y.
                If linep1x = 0 And linep1y = 0 Then
                    linep1x = e.X
                    linep1y = e.Y
                    origyfib = e.Y
                    tooltipArea.AutoPopDelay = 1000
                    tooltipArea.ToolTipTitle = "Inserisci Fan di Fibonacci:"
                    tooltipArea.IsBalloon = True
                    If MMain.PreferenzeGenerali.GraficoToolTip Then
                        tooltipArea.SetToolTip(area, "Cliccare il punto del Massimo per tracciare i Fan")
                    End If
                Else
                    CreaEntDB("FGAN", linep1x, yarea - linep1y, e.X, yarea - e.Y, 0, 0, "", RGBToLong(ColorButton.ForeColor.R, ColorButton.ForeColor.G, ColorButton.ForeColor.B), SpessButton.Tag)
                    ClearVarGraph()
                    If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                        dragtip = 0
                        area.Refresh()
                    End If
                End If
            ElseIf dragtip = 27 Then                    'Buy/Sell: verifica se e' possibile inserire un'operazione
                ' If no portfolio is open, the user is asked to open one first. The test is
                ' repeated afterwards because rnportafoglio is checked again once the dialog
                ' closes.
                If rnportafoglio = 0 Then
                    f_openport.ShowDialog()
                End If
                If rnportafoglio <> 0 Then
                    If myrntitolo <> 0 Then
                        ' The click is mapped to a bar index with the same formula as the
                        ' date-range tool; clicks outside the visible bars open no dialog.
                        mysez = CInt((e.X - ogx) * scalax) + (numval - numval2 - stepdt)
                        If mysez > numval - numval2 - stepdt And mysez <= numval - stepdt Then
                            ' The clicked bar's date, the price at the click height and the
                            ' current title are placed in dtoperaz, pzoperaz and rntitolo right
                            ' before the purchase form is shown modally and disposed once it
                            ' closes.
                            dtoperaz = VettDatiGiorno(mysez).Data
                            pzoperaz = (yarea - e.Y - ogy) * scalayg + minass
                            rntitolo = myrntitolo
                            Dim datableform As New f_acquisto()
                            datableform.ShowDialog()
                            datableform.Dispose()
                        End If
                    End If
                Else
                    MsgBox("Non è stato aperto alcun Portafoglio quindi non è possibile creare Operazioni Buy/Sell." & vbCrLf & "ripetere l'operazione e selezionare un Portafoglio !!!", MsgBoxStyle.Critical, PGLABEL)
                End If
                ' The mode ends only for a click inside the price band, but the Buy/Sell handler
                ' is called again either way, even when no portfolio was opened.
                If yarea - e.Y >= ogy And yarea - e.Y <= ogy + hgra Then
                    dragtip = 0
                    area.Refresh()
                End If
                Call OperazioneBuySell_Click(Nothing, Nothing)
            ElseIf dragtip = 28 Then                    'Disegna Drawing Area Personalizzata

            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then

        End If
        ' Set while the user drags a pane boundary; it is cleared here so the percentages are
        ' saved only once per drag.
        If flagscrollarea Then
            'salvataggio posizionamento delle scrollbar su indice e volume
            flagscrollarea = 0
            ' tipscrollarea = 1 means the indicator boundary moved: its share is posyscroll as a
            ' percentage of yarea, so posyscroll = 60 with yarea = 600 gives 60 / 6 = 10. Shares
            ' below 3 are raised to 3. GraficoScreenDefault chooses whether GraficoTitoli (1) or
            ' GraficoFondi (2) receives the values.
            If tipscrollarea = 1 Then   'scroll per modifica posizione indicatore
                'salvataggio proporzioni in memoria sul default selezionato
                If MMain.PreferenzeGenerali.GraficoScreenDefault = 1 Then
                    AreaPercentualeYIndicatore = posyscroll / (yarea / 100)
                    If AreaPercentualeYIndicatore < 3 Then
                        AreaPercentualeYIndicatore = 3
                    End If
                    MMain.PreferenzeGenerali.GraficoTitoli.AreaPercentualeYIndicatore = AreaPercentualeYIndicatore
                    ' The price pane takes what remains: with indicator 10 and volume 15, the
                    ' chart gets 100 - 10 - 15 = 75.
                    AreaPercentualeYGrafico = 100 - AreaPercentualeYIndicatore - AreaPercentualeYVolume
                    MMain.PreferenzeGenerali.GraficoTitoli.AreaPercentualeYGrafico = AreaPercentualeYGrafico
                ElseIf MMain.PreferenzeGenerali.GraficoScreenDefault = 2 Then
                    AreaPercentualeYIndicatore = posyscroll / (yarea / 100)
                    If AreaPercentualeYIndicatore < 3 Then
                        AreaPercentualeYIndicatore = 3
                    End If
                    MMain.PreferenzeGenerali.GraficoFondi.AreaPercentualeYIndicatore = AreaPercentualeYIndicatore
                    AreaPercentualeYGrafico = 100 - AreaPercentualeYIndicatore - AreaPercentualeYVolume
                    MMain.PreferenzeGenerali.GraficoFondi.AreaPercentualeYGrafico = AreaPercentualeYGrafico
                End If
            ElseIf tipscrollarea = 2 Then   'scroll per modifica posizione volume
                'salvataggio proporzioni in memoria sul default selezionato
                If MMain.PreferenzeGenerali.GraficoScreenDefault = 1 Then
                    ' The volume pane lies below the boundary, so its share runs from posyscroll
                    ' down to yarea: posyscroll = 540 with yarea = 600 gives 60 / 6 = 10.
                    AreaPercentualeYVolume = (yarea - posyscroll) / (yarea / 100)
                    If AreaPercentualeYVolume < 3 Then
                        AreaPercentualeYVolume = 3
                    End If
                    MMain.PreferenzeGenerali.GraficoTitoli.AreaPercentualeYVolume = AreaPercentualeYVolume
                    AreaPercentualeYGrafico = 100 - AreaPercentualeYIndicatore - AreaPercentualeYVolume
                    MMain.PreferenzeGenerali.GraficoTitoli.AreaPercentualeYGrafico = AreaPercentualeYGrafico
                ElseIf MMain.PreferenzeGenerali.GraficoScreenDefault = 2 Then
                    AreaPercentualeYVolume = (yarea - posyscroll) / (yarea / 100)
                    If AreaPercentualeYVolume < 3 Then
                        AreaPercentualeYVolume = 3
                    End If
                    MMain.PreferenzeGenerali.GraficoFondi.AreaPercentualeYVolume = AreaPercentualeYVolume
                    AreaPercentualeYGrafico = 100 - AreaPercentualeYIndicatore - AreaPercentualeYVolume
                    MMain.PreferenzeGenerali.GraficoFondi.AreaPercentualeYGrafico = AreaPercentualeYGrafico
                End If
            End If
            ' The three shares are copied into GraficoAvanzato whichever branch ran, and the area
            ' is redrawn with the new split.
            GraficoAvanzato.AreaPercentualeYGrafico = AreaPercentualeYGrafico : GraficoAvanzato.AreaPercentualeYIndicatore = AreaPercentualeYIndicatore : GraficoAvanzato.AreaPercentualeYVolume = AreaPercentualeYVolume
            area.Refresh()
        End If
    End Sub

End Class
