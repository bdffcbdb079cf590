' Handles mouse movement over the chart control `area`. It sets the cursor shape, pans the
' displayed date range while the middle button is held, and draws live previews for the active
' drawing mode (`dragtip`). It also writes the date and value under the pointer into the form's
' title. Previews are drawn on screen with ControlPaint's reversible (XOR) lines and frames.
' `xprec`/`yprec` keep the last pointer position so the previous preview can be drawn again, which
' removes it. `linep1x`/`linep1y` (and `linep2x`/`linep2y`) hold points already fixed by clicks,
' with 0,0 read as "not set".
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class f_grafse
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' The work runs in a fixed order: cursor shape and scroll tracking first, then a guard on the
	''' data window, then panning, crosshair and mode previews, and the title readout last. Vertical
	''' positions are converted to bottom-up chart units with `yarea - Y`, because mouse Y grows
	''' downward.
	''' </summary>
	Private Sub area_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles area.MouseMove
		' Uses the resize cursor within 2 pixels of row `yarea - CInt(oiy - hind/2)` or within 1
		' pixel of row `yarea - CInt(ogy)`. For example, with yarea=400, oiy=100 and hind=40 the
		' first row is 320, so Y from 318 to 322 qualifies.
		If (eventArgs.Y >= yarea - CInt(oiy - hind / 2) - 2 And eventArgs.Y <= yarea - CInt(oiy - hind / 2) + 2) Or (eventArgs.Y >= yarea - CInt(ogy) - 1 And eventArgs.Y <= yarea - CInt(ogy) + 1) Then
			area.Cursor = System.Windows.Forms.Cursors.SizeNS
		Else
			area.Cursor = System.Windows.Forms.Cursors.Cross
		End If
		' While `flagscrollarea` is nonzero, the pointer Y is stored in `posyscroll` and the
		' resize cursor replaces whatever the test above chose.
		If flagscrollarea <> 0 Then
			posyscroll = eventArgs.Y
			area.Cursor = System.Windows.Forms.Cursors.SizeNS
		End If
		' `numval - numval2 - stepdt` is the base index of the visible window into
		' `VettDatiGiorno`, and every index below is built on it. A negative base stops the
		' handler here, after the cursor and scroll updates have already been made.
		If numval - numval2 - stepdt < 0 Then Exit Sub

		Dim a As Double
		Dim Data_Smar As Object
		Dim iel As Integer
		Dim iel2 As Integer
		Dim t1 As System.Drawing.Point
		Dim t2 As System.Drawing.Point
		Dim pigr As Double
		' These are Objects because they can hold either a date picker Value or a `VettDatiGiorno`
		' Data. CDate converts both before DateDiff.
		Dim Data_Old As Object
		Dim Data_New As Object
		Dim nd As Integer
		' Middle-button pan. `valxperpan` holds the X of the last pan step, and a nonzero value
		' means panning is under way. Both that X and the current X are mapped to day indices with
		' `CInt((x - ogx) * scalax) + base`. For example, ogx=50, scalax=0.5, base=100 and x=150
		' give index 150.
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Middle And valxperpan <> 0 Then
			' `flagregen` is cleared while both date pickers change and set again just before the
			' single Refresh.
			flagregen = False
			Data_Old = t_data1.Value
			iel = CInt((valxperpan - ogx) * scalax) + (numval - numval2 - stepdt)
			' Only indices strictly above the base and up to `numval - stepdt` are read from the
			' array. Lower indices keep the picker start date, and higher ones are clamped to the
			' last visible day.
			If iel > numval - numval2 - stepdt And iel <= numval - stepdt Then Data_Old = VettDatiGiorno(iel).Data
			If iel > numval - stepdt Then
				Data_Old = VettDatiGiorno(numval - stepdt).Data
			End If

			Data_New = t_data2.Value
			iel2 = CInt((eventArgs.X - ogx) * scalax) + (numval - numval2 - stepdt)
			' The same range rule as for the old position: in range reads the array, below keeps
			' `t_data2`, above clamps to the last visible day.
			If iel2 > numval - numval2 - stepdt And iel2 <= numval - stepdt Then Data_New = VettDatiGiorno(iel2).Data
			If iel2 > numval - stepdt Then
				Data_New = VettDatiGiorno(numval - stepdt).Data
			End If
			' A pointer left of the plot origin `ogx` takes the range start as the new date.
			If eventArgs.X < ogx Then Data_New = t_data1.Value
			' `nd` is the day count from the old to the new position. For example, old = 10th and
			' new = 13th gives nd=3, and both ends of the range move 3 days earlier, so the chart
			' follows the pointer to the right.
			nd = DateDiff(Microsoft.VisualBasic.DateInterval.Day, CDate(Data_Old), CDate(Data_New))
			t_data2.Value = DateAdd(Microsoft.VisualBasic.DateInterval.Day, -nd, t_data2.Value)
			t_data1.Value = DateAdd(Microsoft.VisualBasic.DateInterval.Day, -nd, t_data1.Value)
			flagregen = True
			area.Refresh()
			' Storing the current X makes each pan step relative to the previous move, not to
			' where the drag began.
			valxperpan = eventArgs.X
		End If
		' Left-button crosshair, used while no anchor point is set and the mode is not one of
		' those listed. It only runs when `curcro` is nonzero.
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Left And linep1x = 0 And linep1y = 0 And dragtip <> 8 And dragtip <> 9 And dragtip <> 15 And dragtip <> 17 And dragtip <> 18 And dragtip <> 19 Then
			If curcro <> 0 Then
				' A reversible line drawn twice in the same place restores the screen. So the old
				' crosshair at `xprec`/`yprec` is redrawn to remove it, but only when `xprec` is
				' not -1, which the code reads as "nothing drawn yet".
				If xprec <> -1 Then
					' The horizontal line spans the plot width, from `ogx` to `ogx + lgra`. The
					' vertical line runs from `yarea - ovy` to `yarea - (oiy + hind/2)` in screen
					' rows.
					t1.X = ogx + area.Left
					t1.Y = yprec + area.Top
					' Adding `area.Left`/`Top` turns control coordinates into form client
					' coordinates. PointToScreen then gives the screen coordinates that
					' DrawReversibleLine expects.
					t1 = PointToScreen(t1)
					t2.X = ogx + lgra + area.Left
					t2.Y = yprec + area.Top
					t2 = PointToScreen(t2)
					System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(GraficoAvanzato.AssiColore))

					t1.X = xprec + area.Left
					t1.Y = CInt(yarea - ovy) + area.Top
					t1 = PointToScreen(t1)
					t2.X = xprec + area.Left
					t2.Y = CInt(yarea - (oiy + hind / 2)) + area.Top
					t2 = PointToScreen(t2)
					System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(GraficoAvanzato.AssiColore))
				End If
				t1.X = ogx + area.Left
				t1.Y = eventArgs.Y + area.Top
				t1 = PointToScreen(t1)
				t2.X = ogx + lgra + area.Left
				t2.Y = eventArgs.Y + area.Top
				t2 = PointToScreen(t2)
				System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(GraficoAvanzato.AssiColore))

				t1.X = eventArgs.X + area.Left
				t1.Y = CInt(yarea - ovy) + area.Top
				t1 = PointToScreen(t1)
				t2.X = eventArgs.X + area.Left
				t2.Y = CInt(yarea - (oiy + hind / 2)) + area.Top
				t2 = PointToScreen(t2)
				System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(GraficoAvanzato.AssiColore))
				' The position is saved so the next move can erase this crosshair.
				xprec = eventArgs.X
				yprec = eventArgs.Y
			End If
		End If
		' The same crosshair drawing as above, here for mode 21 once both anchor coordinates are
		' nonzero.
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Left And linep1x <> 0 And linep1y <> 0 And dragtip = 21 Then
			If curcro <> 0 Then
				If xprec <> -1 Then
					t1.X = ogx + area.Left
					t1.Y = yprec + area.Top
					t1 = PointToScreen(t1)
					t2.X = ogx + lgra + area.Left
					t2.Y = yprec + area.Top
					t2 = PointToScreen(t2)
					System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(GraficoAvanzato.AssiColore))

					t1.X = xprec + area.Left
					t1.Y = CInt(yarea - ovy) + area.Top
					t1 = PointToScreen(t1)
					t2.X = xprec + area.Left
					t2.Y = CInt(yarea - (oiy + hind / 2)) + area.Top
					t2 = PointToScreen(t2)
					System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(GraficoAvanzato.AssiColore))
				End If
				t1.X = ogx + area.Left
				t1.Y = eventArgs.Y + area.Top
				t1 = PointToScreen(t1)
				t2.X = ogx + lgra + area.Left
				t2.Y = eventArgs.Y + area.Top
				t2 = PointToScreen(t2)
				System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(GraficoAvanzato.AssiColore))

				t1.X = eventArgs.X + area.Left
				t1.Y = CInt(yarea - ovy) + area.Top
				t1 = PointToScreen(t1)
				t2.X = eventArgs.X + area.Left
				t2.Y = CInt(yarea - (oiy + hind / 2)) + area.Top
				t2 = PointToScreen(t2)
				System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(GraficoAvanzato.AssiColore))
				xprec = eventArgs.X
				yprec = eventArgs.Y
			End If
		End If
		' Mode 1 rubber band from the anchor to the pointer. Its colour is the RGB inverse of
		' `ColorButton.ForeColor`. The new line is drawn and then the old one redrawn to remove
		' it. With XOR drawing the order does not change the final screen.
		If dragtip = 1 Then
			If linep1x <> 0 And linep1y <> 0 Then
				t1.X = linep1x + area.Left
				t1.Y = linep1y + area.Top
				t1 = PointToScreen(t1)
				t2.X = eventArgs.X + area.Left
				t2.Y = eventArgs.Y + area.Top
				t2 = PointToScreen(t2)
				System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
				If xprec <> -1 Then
					t1.X = linep1x + area.Left
					t1.Y = linep1y + area.Top
					t1 = PointToScreen(t1)
					t2.X = xprec + area.Left
					t2.Y = yprec + area.Top
					t2 = PointToScreen(t2)
					System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
				End If
				xprec = eventArgs.X
				yprec = eventArgs.Y
			Else
				xprec = eventArgs.X
				yprec = eventArgs.Y
			End If
		ElseIf dragtip = 4 Then
			' Mode 4 previews a horizontal segment at the anchor's Y. Its left end mirrors half
			' the pointer's offset: `linep1x - (X - linep1x)/2`. For example, linep1x=100 and
			' X=160 give a segment from 70 to 160. It only applies while the second point is still
			' unset.
			If linep1x <> 0 And linep1y <> 0 And linep2x = 0 And linep2y = 0 Then
				' The Double result is converted implicitly to an Integer coordinate, since Option
				' Strict is off.
				t1.X = linep1x - (eventArgs.X - linep1x) / 2 + area.Left
				t1.Y = linep1y + area.Top
				t1 = PointToScreen(t1)
				t2.X = eventArgs.X + area.Left
				t2.Y = linep1y + area.Top
				t2 = PointToScreen(t2)
				System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
				If xprec <> -1 Then
					t1.X = linep1x - (xprec - linep1x) / 2 + area.Left
					t1.Y = linep1y + area.Top
					t1 = PointToScreen(t1)
					t2.X = xprec + area.Left
					t2.Y = linep1y + area.Top
					t2 = PointToScreen(t2)
					System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
				End If
				xprec = eventArgs.X
				yprec = eventArgs.Y
			Else
				xprec = eventArgs.X
				yprec = eventArgs.Y
			End If
		ElseIf dragtip = 5 Then
			' Mode 5 is the vertical form of mode 4. For example, linep1y=200 and Y=260 give a
			' segment from row 170 to row 260 at the anchor's X.
			If linep1x <> 0 And linep1y <> 0 And linep2x = 0 And linep2y = 0 Then
				t1.X = linep1x + area.Left
				t1.Y = linep1y - (eventArgs.Y - linep1y) / 2 + area.Top
				t1 = PointToScreen(t1)
				t2.X = linep1x + area.Left
				t2.Y = eventArgs.Y + area.Top
				t2 = PointToScreen(t2)
				System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
				If xprec <> -1 Then
					t1.X = linep1x + area.Left
					t1.Y = linep1y - (yprec - linep1y) / 2 + area.Top
					t1 = PointToScreen(t1)
					t2.X = linep1x + area.Left
					t2.Y = yprec + area.Top
					t2 = PointToScreen(t2)
					System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
				End If
				xprec = eventArgs.X
				yprec = eventArgs.Y
			Else
				xprec = eventArgs.X
				yprec = eventArgs.Y
			End If
		ElseIf dragtip = 7 Then
			' Modes 7, 12, 14 and 16 share this anchor-to-pointer preview and stop updating it
			' once a second point is recorded. Modes 11 and 26 use the same drawing without the
			' second-point check.
			If linep1x <> 0 And linep1y <> 0 And linep2x = 0 And linep2y = 0 Then
				t1.X = linep1x + area.Left
				t1.Y = linep1y + area.Top
				t1 = PointToScreen(t1)
				t2.X = eventArgs.X + area.Left
				t2.Y = eventArgs.Y + area.Top
				t2 = PointToScreen(t2)
				System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
				If xprec <> -1 Then
					t1.X = linep1x + area.Left
					t1.Y = linep1y + area.Top
					t1 = PointToScreen(t1)
					t2.X = xprec + area.Left
					t2.Y = yprec + area.Top
					t2 = PointToScreen(t2)
					System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
				End If
				xprec = eventArgs.X
				yprec = eventArgs.Y
			Else
				xprec = eventArgs.X
				yprec = eventArgs.Y
			End If
		ElseIf dragtip = 8 Then
			' Mode 8 needs no anchor. A full-width horizontal line follows the pointer's Y.
			t1.X = ogx + area.Left
			t1.Y = eventArgs.Y + area.Top
			t1 = PointToScreen(t1)
			t2.X = ogx + lgra + area.Left
			t2.Y = eventArgs.Y + area.Top
			t2 = PointToScreen(t2)
			System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
			If xprec <> -1 Then
				t1.X = ogx + area.Left
				t1.Y = yprec + area.Top
				t1 = PointToScreen(t1)
				t2.X = ogx + lgra + area.Left
				t2.Y = yprec + area.Top
				t2 = PointToScreen(t2)
				System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
			End If
			xprec = eventArgs.X
			yprec = eventArgs.Y
		ElseIf dragtip = 9 Then
			' Mode 9 draws a vertical line over the whole control height, rows 0 to `yarea`, at
			' the pointer's X.
			t1.X = eventArgs.X + area.Left
			t1.Y = 0 + area.Top
			t1 = PointToScreen(t1)
			t2.X = eventArgs.X + area.Left
			t2.Y = 0 + yarea + area.Top
			t2 = PointToScreen(t2)
			System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
			If xprec <> -1 Then
				t1.X = xprec + area.Left
				t1.Y = 0 + area.Top
				t1 = PointToScreen(t1)
				t2.X = xprec + area.Left
				t2.Y = 0 + yarea + area.Top
				t2 = PointToScreen(t2)
				System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
			End If
			xprec = eventArgs.X
			yprec = eventArgs.Y
		ElseIf dragtip = 10 Then
			' Mode 10 previews a dashed rectangle between the anchor and the pointer.
			If linep1x <> 0 And linep1y <> 0 Then
				t1.X = linep1x + area.Left
				t1.Y = linep1y + area.Top
				t1 = PointToScreen(t1)
				t2.X = eventArgs.X + area.Left
				t2.Y = eventArgs.Y + area.Top
				t2 = PointToScreen(t2)
				Dim rett As System.Drawing.Rectangle
				' DrawReversibleFrame needs a top-left corner and non-negative sizes, so the two
				' corners are ordered on each axis. For example, t1=(300,200) and t2=(250,260)
				' give X=250, Width=50, Y=200, Height=60.
				If t1.X < t2.X Then
					rett.X = t1.X
					rett.Width = t2.X - t1.X
				Else
					rett.X = t2.X
					rett.Width = t1.X - t2.X
				End If
				If t1.Y < t2.Y Then
					rett.Y = t1.Y
					rett.Height = t2.Y - t1.Y
				Else
					rett.Y = t2.Y
					rett.Height = t1.Y - t2.Y
				End If

				' The new frame is drawn on every move, and the old-position frame is erased once one
				' was drawn, as for the lines above.
				System.Windows.Forms.ControlPaint.DrawReversibleFrame(rett, System.Drawing.Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B), System.Windows.Forms.FrameStyle.Dashed)
				If xprec <> -1 Then
					t1.X = linep1x + area.Left
					t1.Y = linep1y + area.Top
					t1 = PointToScreen(t1)
					t2.X = xprec + area.Left
					t2.Y = yprec + area.Top
					t2 = PointToScreen(t2)
					' The previous rectangle is rebuilt the same way from the saved position so
					' that it matches exactly and removes itself.
					If t1.X < t2.X Then
						rett.X = t1.X
						rett.Width = t2.X - t1.X
					Else
						rett.X = t2.X
						rett.Width = t1.X - t2.X
					End If
					If t1.Y < t2.Y Then
						rett.Y = t1.Y
						rett.Height = t2.Y - t1.Y
					Else
						rett.Y = t2.Y
						rett.Height = t1.Y - t2.Y
					End If
					System.Windows.Forms.ControlPaint.DrawReversibleFrame(rett, System.Drawing.Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B), System.Windows.Forms.FrameStyle.Dashed)
				End If
				xprec = eventArgs.X
				yprec = eventArgs.Y
			Else
				xprec = eventArgs.X
				yprec = eventArgs.Y
			End If
		ElseIf dragtip = 11 Then
			If linep1x <> 0 And linep1y <> 0 Then
				t1.X = linep1x + area.Left
				t1.Y = linep1y + area.Top
				t1 = PointToScreen(t1)
				t2.X = eventArgs.X + area.Left
				t2.Y = eventArgs.Y + area.Top
				t2 = PointToScreen(t2)
				System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
				If xprec <> -1 Then
					t1.X = linep1x + area.Left
					t1.Y = linep1y + area.Top
					t1 = PointToScreen(t1)
					t2.X = xprec + area.Left
					t2.Y = yprec + area.Top
					t2 = PointToScreen(t2)
					System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
				End If
				xprec = eventArgs.X
				yprec = eventArgs.Y
			Else
				xprec = eventArgs.X
				yprec = eventArgs.Y
			End If
		ElseIf dragtip = 12 Then
			If linep1x <> 0 And linep1y <> 0 And linep2x = 0 And linep2y = 0 Then
				t1.X = linep1x + area.Left
				t1.Y = linep1y + area.Top
				t1 = PointToScreen(t1)
				t2.X = eventArgs.X + area.Left
				t2.Y = eventArgs.Y + area.Top
				t2 = PointToScreen(t2)
				System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
				If xprec <> -1 Then
					t1.X = linep1x + area.Left
					t1.Y = linep1y + area.Top
					t1 = PointToScreen(t1)
					t2.X = xprec + area.Left
					t2.Y = yprec + area.Top
					t2 = PointToScreen(t2)
					System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
				End If
				xprec = eventArgs.X
				yprec = eventArgs.Y
			Else
				xprec = eventArgs.X
				yprec = eventArgs.Y
			End If
		ElseIf dragtip = 14 Then
			If linep1x <> 0 And linep1y <> 0 And linep2x = 0 And linep2y = 0 Then
				t1.X = linep1x + area.Left
				t1.Y = linep1y + area.Top
				t1 = PointToScreen(t1)
				t2.X = eventArgs.X + area.Left
				t2.Y = eventArgs.Y + area.Top
				t2 = PointToScreen(t2)
				System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
				If xprec <> -1 Then
					t1.X = linep1x + area.Left
					t1.Y = linep1y + area.Top
					t1 = PointToScreen(t1)
					t2.X = xprec + area.Left
					t2.Y = yprec + area.Top
					t2 = PointToScreen(t2)
					System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
				End If
				xprec = eventArgs.X
				yprec = eventArgs.Y
			Else
				xprec = eventArgs.X
				yprec = eventArgs.Y
			End If
		ElseIf dragtip = 16 Then
			If linep1x <> 0 And linep1y <> 0 And linep2x = 0 And linep2y = 0 Then
				t1.X = linep1x + area.Left
				t1.Y = linep1y + area.Top
				t1 = PointToScreen(t1)
				t2.X = eventArgs.X + area.Left
				t2.Y = eventArgs.Y + area.Top
				t2 = PointToScreen(t2)
				System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
				If xprec <> -1 Then
					t1.X = linep1x + area.Left
					t1.Y = linep1y + area.Top
					t1 = PointToScreen(t1)
					t2.X = xprec + area.Left
					t2.Y = yprec + area.Top
					t2 = PointToScreen(t2)
					System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
				End If
				xprec = eventArgs.X
				yprec = eventArgs.Y
			Else
				xprec = eventArgs.X
				yprec = eventArgs.Y
			End If
		ElseIf dragtip = 24 Then
			' Mode 24 moves only the vertical crosshair line, in the axis colour. The old line is
			' removed before the new one is drawn.
			If xprec <> -1 Then
				t1.X = xprec + area.Left
				t1.Y = CInt(yarea - ovy) + area.Top
				t1 = PointToScreen(t1)
				t2.X = xprec + area.Left
				t2.Y = CInt(yarea - (oiy + hind / 2)) + area.Top
				t2 = PointToScreen(t2)
				System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(GraficoAvanzato.AssiColore))
			End If
			t1.X = eventArgs.X + area.Left
			t1.Y = CInt(yarea - ovy) + area.Top
			t1 = PointToScreen(t1)
			t2.X = eventArgs.X + area.Left
			t2.Y = CInt(yarea - (oiy + hind / 2)) + area.Top
			t2 = PointToScreen(t2)
			System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(GraficoAvanzato.AssiColore))
			xprec = eventArgs.X
			yprec = eventArgs.Y
		ElseIf dragtip = 25 Then
			' Mode 25 draws a full-width line at the anchor's Y and one at the pointer's Y. It
			' then redraws the line at the previous Y.
			If linep1x <> 0 And linep1y <> 0 Then
				t1.X = ogx + area.Left
				t1.Y = linep1y + area.Top
				t1 = PointToScreen(t1)
				t2.X = ogx + lgra + area.Left
				t2.Y = linep1y + area.Top
				t2 = PointToScreen(t2)
				System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))

				t1.X = ogx + area.Left
				t1.Y = eventArgs.Y + area.Top
				t1 = PointToScreen(t1)
				t2.X = ogx + lgra + area.Left
				t2.Y = eventArgs.Y + area.Top
				t2 = PointToScreen(t2)
				System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
				If xprec <> -1 Then
					t1.X = ogx + area.Left
					t1.Y = yprec + area.Top
					t1 = PointToScreen(t1)
					t2.X = ogx + lgra + area.Left
					t2.Y = yprec + area.Top
					t2 = PointToScreen(t2)
					System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
				End If
				xprec = eventArgs.X
				yprec = eventArgs.Y
			Else
				xprec = eventArgs.X
				yprec = eventArgs.Y
			End If
		ElseIf dragtip = 26 Then
			If linep1x <> 0 And linep1y <> 0 Then
				t1.X = linep1x + area.Left
				t1.Y = linep1y + area.Top
				t1 = PointToScreen(t1)
				t2.X = eventArgs.X + area.Left
				t2.Y = eventArgs.Y + area.Top
				t2 = PointToScreen(t2)
				System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
				If xprec <> -1 Then
					t1.X = linep1x + area.Left
					t1.Y = linep1y + area.Top
					t1 = PointToScreen(t1)
					t2.X = xprec + area.Left
					t2.Y = yprec + area.Top
					t2 = PointToScreen(t2)
					System.Windows.Forms.ControlPaint.DrawReversibleLine(t1, t2, System.Drawing.Color.FromArgb(0, 255 - ColorButton.ForeColor.R, 255 - ColorButton.ForeColor.G, 255 - ColorButton.ForeColor.B))
				End If
				xprec = eventArgs.X
				yprec = eventArgs.Y
			Else
				xprec = eventArgs.X
				yprec = eventArgs.Y
			End If
		ElseIf dragtip = 28 Then

		End If


		' The date readout uses the same pixel-to-index mapping as panning. Only an index inside
		' the visible window shows a date, formatted `dd/MM/yy`.
		iel = CInt((eventArgs.X - ogx) * scalax) + (numval - numval2 - stepdt)
		If iel > numval - numval2 - stepdt And iel <= numval - stepdt Then
			Data_Smar = VettDatiGiorno(iel).Data
			Text = ParametriATT.Nome & "  [" & ParametriATT.Paniere & "]     Data:  " & Format(Data_Smar, "dd/MM/yy") & "   "
		Else
			Text = ParametriATT.Nome & "  [" & ParametriATT.Paniere & "]     Data:  "
		End If

		' Readouts are chosen by band, measured from the bottom as `h = yarea - Y`. The volume
		' band `[ovy, ovy+hvol]` is tested first, so it wins where bands overlap. Volume is `(h -
		' ovy) * scalayv`.
		If yarea - eventArgs.Y >= ovy And yarea - eventArgs.Y <= ovy + hvol Then
			Text = Text & "Volume:  " & Format((yarea - eventArgs.Y - ovy) * scalayv, "#,###")
		ElseIf yarea - eventArgs.Y >= ogy And yarea - eventArgs.Y <= ogy + hgra Then
			If linep1x <> 0 And linep1y <> 0 Then
				' `pigr` is π, since 4·atan(1) = π, and is used to convert radians to degrees. Y
				' is negated through `linep1y - Y`, so a pointer above the anchor gives a positive
				' angle.
				pigr = 4 * Math.Atan(1)
				If eventArgs.X - linep1x <> 0 Then
					a = Math.Atan((linep1y - eventArgs.Y) / (eventArgs.X - linep1x)) * 180 / pigr
				Else
					' A pointer straight above or below the anchor would divide by zero, so the
					' angle is set to 90.
					a = 90
				End If
				' Atan only returns -90 to 90 degrees, so a pointer left of the anchor adds 180.
				' For example, anchor (100,200) and pointer (50,150) give -45 + 180 = 135.
				If eventArgs.X < linep1x Then a = a + 180
				' When `curcro` is -1 and the pointer is not at the reference height `valperdiff`,
				' the percentage is measured against the value at `valperdiff`. For example,
				' current 85 against reference 80 gives (85/80 − 1)·100 = 6.25 %. Otherwise the
				' anchor's value is the base, and the angle is added.
				If curcro = -1 And valperdiff <> yarea - eventArgs.Y Then
					Text = Text & "Valore:  " & Format((yarea - eventArgs.Y - ogy) * scalayg + minass, "0.000") & "   Diff.:  " & Format((((yarea - eventArgs.Y - ogy) * scalayg + minass) / ((valperdiff - ogy) * scalayg + minass) - 1) * 100, "0.00") & " %"
				Else
					Text = Text & "Valore:  " & Format((yarea - eventArgs.Y - ogy) * scalayg + minass, "0.000") & "   Diff.:  " & Format((((yarea - eventArgs.Y - ogy) * scalayg + minass) / ((yarea - linep1y - ogy) * scalayg + minass) - 1) * 100, "0.00") & " %   Ang.:  " & Format(a, "0.00") & "°"
				End If
			Else
				' With no anchor, a percentage is shown only in the `curcro = -1` case. Otherwise
				' only the value is shown.
				If curcro = -1 And valperdiff <> yarea - eventArgs.Y Then
					Text = Text & "Valore:  " & Format((yarea - eventArgs.Y - ogy) * scalayg + minass, "0.000") & "   Diff.:  " & Format((((yarea - eventArgs.Y - ogy) * scalayg + minass) / ((valperdiff - ogy) * scalayg + minass) - 1) * 100, "0.00") & " %"
				Else
					Text = Text & "Valore:  " & Format((yarea - eventArgs.Y - ogy) * scalayg + minass, "0.000")
				End If
			End If
		ElseIf yarea - eventArgs.Y >= oiy - hind / 2 And yarea - eventArgs.Y <= oiy + hind / 2 Then
			' The indicator band is centred on `oiy` with height `hind`. Its bottom edge maps to
			' `minind`, and each pixel above it adds `scalayi`.
			Text = Text & "Indicatore:  " & Format(((yarea - eventArgs.Y - oiy) + hind / 2) * scalayi + minind, "0.000")
		Else
			' Outside every band the title falls back to the name and basket only, replacing the
			' date text built above.
			Text = ParametriATT.Nome & "  [" & ParametriATT.Paniere & "]"
		End If
	End Sub
End Class
