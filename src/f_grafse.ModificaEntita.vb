' Handles mouse input on the chart form and edits the drawn chart elements stored in the
' ElementiGrafici table. The wheel handler shifts the t_data1/t_data2 date range and repaints the
' area. The focus and split-button handlers change how input behaves under Mono. SetTrendline,
' ModifyEntityDB and ModifyAttrEntity each turn a chart point into a bar date from VettDatiGiorno
' and a price, using the form's shared scale fields (ogx, ogy, scalax, scalayg, minass, numval,
' numval2, stepdt). Each then loads the elements of the current title and view, picks the first
' whose first point matches, and runs one UPDATE on its RN through the shared cmdsql and
' DBConnessione2.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Drawing.Printing

Partial Public Class f_grafse
	Inherits System.Windows.Forms.Form
	
	' Under Mono the wheel reaches the control that has the focus, not the one under the mouse as
	' on Windows: the chart area takes the focus when the mouse enters it.
	Private Sub area_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles area.MouseEnter
		area.Focus()
	End Sub

	' Mono looks for the arrow of a split button at the top of its tool strip, so on the vertical
	' ToolStrip2 a click on the arrow never opened the list; it opens it here.
	Private Sub SplitButton_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PropButton.MouseUp, PortButton.MouseUp, ExportButton.MouseUp, SLTPButton.MouseUp, TrendButton.MouseUp, FigureButton.MouseUp, FibButton.MouseUp, ModifyButton.MouseUp, SpessButton.MouseUp
		Dim pulsante As ToolStripSplitButton = sender
		' The arrow counts as hit when the click falls in the rightmost DropDownButtonWidth of the
		' button's Bounds. The Visible check stops ShowDropDown being called while the list is
		' already open.
		If e.X >= pulsante.Bounds.Right - pulsante.DropDownButtonWidth AndAlso Not pulsante.DropDown.Visible Then pulsante.ShowDropDown()
	End Sub

	Private Sub area_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles area.MouseWheel
		Dim somma As Integer
		' An error from either date assignment, such as a date the control rejects, is skipped, so
		' flagregen is still set back to True and the area is still repainted.
		On Error Resume Next
		' flagregen is False while the dates change and True again just before the one Refresh, so
		' code reading it sees the range change as unfinished until both dates are set.
		flagregen = False
		' When GraficoScrollWZoom is True, only the start date moves, so the visible span shrinks
		' or grows (zoom). Otherwise both dates move by the same amount and the span keeps its
		' length (scroll).
		If PreferenzeGenerali.GraficoScrollWZoom = True Then
			' Days to move: with one notch (Delta 120) and 3 scroll lines, 120*3/30 = 12 days. A
			' notch the other way (Delta -120) gives -12 days.
			somma = e.Delta * SystemInformation.MouseWheelScrollLines / 30
			t_data1.Value = DateAdd("d", somma, t_data1.Value)
		Else
			somma = e.Delta * SystemInformation.MouseWheelScrollLines / 30
			t_data1.Value = DateAdd("d", somma, t_data1.Value)
			t_data2.Value = DateAdd("d", somma, t_data2.Value)
		End If
		flagregen = True
		area.Refresh()
	End Sub
	
	''' <summary>
	''' Toggles the Testo of the element whose first point lies under (p1x, p1y) between "TRENDLINE"
	''' and a single space. Unlike the other two lookups, a point right of the last bar yields no
	''' date here, so no element matches.
	''' </summary>
	Private Sub SetTrendline(ByVal p1x As Single, ByVal p1y As Single)
		'Memorizza il trendline sul DB
		Dim dati1bis As Object
		Dim Cmd As System.Data.OleDb.OleDbCommand
		Dim da As System.Data.OleDb.OleDbDataAdapter
		Dim ds As System.Data.DataSet
		Dim idat As Integer
		Dim i As Integer
		Dim rnoggler As Long
		Dim testoggetto As String
		Dim dato1key As Integer
		On Error Resume Next
		dati1bis = 0
		rnoggler = 0
		testoggetto = ""
		'puntatore a VettDatiGiorno
		dato1key = CInt(CInt((p1x - ogx) * scalax) + numval - numval2 - stepdt)
		' Only offsets from 1 to numval2 give a date. Otherwise dati1bis stays the integer 0.
		If dato1key > numval - numval2 - stepdt And dato1key <= numval - stepdt Then dati1bis = VettDatiGiorno(dato1key).Data
		' Converts the y pixel to a price when it lies inside the plot height (ogy to ogy+hgra). A
		' point outside it becomes 0.
		If (p1y >= ogy And p1y <= ogy + hgra) Then
			p1y = (p1y - ogy) * scalayg + minass
		Else
			p1y = 0
		End If
		Cmd = New OleDb.OleDbCommand
		Cmd.Connection = DBConnessione2
		Cmd.CommandType = CommandType.Text
		' The Item indexes used below follow this column list: 1 Tipo, 2 DataP1, 3 ValoreP1, 8
		' Testo, 12 RN. Reordering the SELECT changes what those reads return.
		cmdsql = "SELECT ElementiGrafici.RNTitolo, ElementiGrafici.Tipo, ElementiGrafici.DataP1, ElementiGrafici.ValoreP1, ElementiGrafici.DataP2, ElementiGrafici.ValoreP2, ElementiGrafici.DataP3, ElementiGrafici.ValoreP3, ElementiGrafici.Testo, ElementiGrafici.Colore, ElementiGrafici.Spessore, ElementiGrafici.TipoVisualizzazione, ElementiGrafici.RN FROM ElementiGrafici "
		' Str puts a leading space before positive numbers, which Trim removes. Within the same
		' DataP1, rows come highest RN first, so the newest matching element wins.
		cmdsql = cmdsql & "WHERE ElementiGrafici.RNTitolo=" & Trim(Str(myrntitolo)) & " AND ElementiGrafici.TipoVisualizzazione=" & Trim(Str(tipovisg)) & " ORDER BY ElementiGrafici.DataP1, ElementiGrafici.RN DESC "
		Cmd.CommandText = cmdsql
		da = New System.Data.OleDb.OleDbDataAdapter
		da.SelectCommand = Cmd
		ds = New System.Data.DataSet
		da.Fill(ds)
		If ds.Tables(0).Rows.Count > 0 Then
			For idat = 0 To ds.Tables(0).Rows.Count - 1
				' IsDate is False for the integer 0 left when the x offset is out of range, so no
				' row can match and rnoggler stays 0.
				If IsDate(dati1bis) AndAlso dati1bis = ds.Tables(0).Rows(idat).Item(2) Then
					' The price must lie within 1% of the vertical range. With minass 10 and
					' maxass 110, the tolerance is 1.0, so a click at 55.4 matches a stored
					' ValoreP1 of 56 but not 57.
					If Math.Abs(p1y - ds.Tables(0).Rows(idat).Item(3)) < ((maxass - minass) / 100) Then
						rnoggler = ds.Tables(0).Rows(idat).Item(12)
						testoggetto = ds.Tables(0).Rows(idat).Item(8)
						Exit For
					End If
				End If
			Next
		End If
		ds = Nothing
		da = Nothing
		Cmd = Nothing
		' Flips the flag: an element already marked TRENDLINE is set to " ", anything else is set
		' to TRENDLINE.
		If Trim(testoggetto) = "TRENDLINE" Then
			testoggetto = " "
		Else
			testoggetto = "TRENDLINE"
		End If
		' The UPDATE always runs, and with no match it uses RN 0. The %s and %n placeholders are
		' handed to SetParSQL with the values in placeholder order.
		cmdsql = "UPDATE ElementiGrafici SET Testo=%s WHERE RN=%n "
		SetParSQL(cmdsql, testoggetto, rnoggler)
		Cmd = New OleDb.OleDbCommand
		With Cmd
			.Connection = DBConnessione2
			.CommandType = CommandType.Text
			.CommandText = cmdsql
			.ExecuteNonQuery()
		End With
		Cmd = Nothing
	End Sub
	
	''' <summary>
	''' Moves one point of the element whose first point lies under (p1x, p1y) to the date and price
	''' under (p2x, p2y). Which stored point (P1, P2 or P3) is moved depends on the element's Tipo.
	''' </summary>
	Private Sub ModifyEntityDB(ByVal p1x As Single, ByVal p1y As Single, ByVal p2x As Single, ByVal p2y As Single)
		Dim dati1bis As Object
		Dim dati2bis As Object
		Dim Cmd As System.Data.OleDb.OleDbCommand
		Dim da As System.Data.OleDb.OleDbDataAdapter
		Dim ds As System.Data.DataSet
		Dim idat As Integer
		Dim rnoggler As Long
		Dim testoggetto As String
		Dim dato12key As Integer
		On Error Resume Next
		dati1bis = 0
		dati2bis = 0
		rnoggler = 0
		testoggetto = ""
		'puntatore a VettDatiGiorno
		dato12key = CInt((p1x - ogx) * scalax) + numval - numval2 - stepdt
		If dato12key > numval - numval2 - stepdt And dato12key <= numval - stepdt Then dati1bis = VettDatiGiorno(dato12key).Data
		' A point right of the last bar is clamped to the last bar, numval-stepdt, so an end point
		' can be dragged past the data. A point left of the first visible bar still leaves the
		' date as 0.
		If dato12key > numval - stepdt Then dati1bis = VettDatiGiorno(numval - stepdt).Data
		dato12key = CInt((p2x - ogx) * scalax) + numval - numval2 - stepdt
		If dato12key > numval - numval2 - stepdt And dato12key <= numval - stepdt Then dati2bis = VettDatiGiorno(dato12key).Data
		If dato12key > numval - stepdt Then dati2bis = VettDatiGiorno(numval - stepdt).Data
		If (p1y >= ogy And p1y <= ogy + hgra) Then
			p1y = (p1y - ogy) * scalayg + minass
		Else
			p1y = 0
		End If
		If (p2y >= ogy And p2y <= ogy + hgra) Then
			p2y = (p2y - ogy) * scalayg + minass
		Else
			p2y = 0
		End If
		Cmd = New OleDb.OleDbCommand
		Cmd.Connection = DBConnessione2
		Cmd.CommandType = CommandType.Text
		cmdsql = "SELECT ElementiGrafici.RNTitolo, ElementiGrafici.Tipo, ElementiGrafici.DataP1, ElementiGrafici.ValoreP1, ElementiGrafici.DataP2, ElementiGrafici.ValoreP2, ElementiGrafici.DataP3, ElementiGrafici.ValoreP3, ElementiGrafici.Testo, ElementiGrafici.Colore, ElementiGrafici.Spessore, ElementiGrafici.TipoVisualizzazione, ElementiGrafici.RN FROM ElementiGrafici "
		cmdsql = cmdsql & "WHERE ElementiGrafici.RNTitolo=" & Trim(Str(myrntitolo)) & " AND ElementiGrafici.TipoVisualizzazione=" & Trim(Str(tipovisg)) & " ORDER BY ElementiGrafici.DataP1, ElementiGrafici.RN DESC "
		Cmd.CommandText = cmdsql
		da = New System.Data.OleDb.OleDbDataAdapter
		da.SelectCommand = Cmd
		ds = New System.Data.DataSet
		da.Fill(ds)
		If ds.Tables(0).Rows.Count > 0 Then
			For idat = 0 To ds.Tables(0).Rows.Count - 1
				If IsDate(dati1bis) AndAlso dati1bis = ds.Tables(0).Rows(idat).Item(2) Then
					If Math.Abs(p1y - ds.Tables(0).Rows(idat).Item(3)) < ((maxass - minass) / 100) Then
						rnoggler = ds.Tables(0).Rows(idat).Item(12)
						' Here the Tipo column (index 1) is read, not Testo, because it decides
						' which point gets updated.
						testoggetto = ds.Tables(0).Rows(idat).Item(1)
						Exit For
					End If
				End If
			Next
		End If
		ds = Nothing
		da = Nothing
		Cmd = Nothing
		' LPSB, LINE, LALL, LORI, LVER, LATU, RETT, CIRC, RFIB and FGAN move point 2. LPSM, LALM
		' and LPAR move point 3. TEXT, LORT, LVET and LABQ move point 1. Any other Tipo, or no
		' match (empty string), skips the update.
		If testoggetto = "LPSB" Then
			cmdsql = "UPDATE ElementiGrafici SET DataP2=%d, ValoreP2=%n WHERE RN=%n "
			SetParSQL(cmdsql, dati2bis, p2y, rnoggler)
			Cmd = New OleDb.OleDbCommand
			With Cmd
				.Connection = DBConnessione2
				.CommandType = CommandType.Text
				.CommandText = cmdsql
				.ExecuteNonQuery()
			End With
			Cmd = Nothing
		ElseIf testoggetto = "LPSM" Then
			cmdsql = "UPDATE ElementiGrafici SET DataP3=%d, ValoreP3=%n WHERE RN=%n "
			SetParSQL(cmdsql, dati2bis, p2y, rnoggler)
			Cmd = New OleDb.OleDbCommand
			With Cmd
				.Connection = DBConnessione2
				.CommandType = CommandType.Text
				.CommandText = cmdsql
				.ExecuteNonQuery()
			End With
			Cmd = Nothing
		ElseIf testoggetto = "LINE" Then
			cmdsql = "UPDATE ElementiGrafici SET DataP2=%d, ValoreP2=%n WHERE RN=%n "
			SetParSQL(cmdsql, dati2bis, p2y, rnoggler)
			Cmd = New OleDb.OleDbCommand
			With Cmd
				.Connection = DBConnessione2
				.CommandType = CommandType.Text
				.CommandText = cmdsql
				.ExecuteNonQuery()
			End With
			Cmd = Nothing
		ElseIf testoggetto = "LALL" Then
			cmdsql = "UPDATE ElementiGrafici SET DataP2=%d, ValoreP2=%n WHERE RN=%n "
			SetParSQL(cmdsql, dati2bis, p2y, rnoggler)
			Cmd = New OleDb.OleDbCommand
			With Cmd
				.Connection = DBConnessione2
				.CommandType = CommandType.Text
				.CommandText = cmdsql
				.ExecuteNonQuery()
			End With
			Cmd = Nothing
		ElseIf testoggetto = "LORI" Then
			cmdsql = "UPDATE ElementiGrafici SET DataP2=%d, ValoreP2=%n WHERE RN=%n "
			SetParSQL(cmdsql, dati2bis, p2y, rnoggler)
			Cmd = New OleDb.OleDbCommand
			With Cmd
				.Connection = DBConnessione2
				.CommandType = CommandType.Text
				.CommandText = cmdsql
				.ExecuteNonQuery()
			End With
			Cmd = Nothing
		ElseIf testoggetto = "LVER" Then
			cmdsql = "UPDATE ElementiGrafici SET DataP2=%d, ValoreP2=%n WHERE RN=%n "
			SetParSQL(cmdsql, dati2bis, p2y, rnoggler)
			Cmd = New OleDb.OleDbCommand
			With Cmd
				.Connection = DBConnessione2
				.CommandType = CommandType.Text
				.CommandText = cmdsql
				.ExecuteNonQuery()
			End With
			Cmd = Nothing
		ElseIf testoggetto = "TEXT" Then
			' For these types the new position replaces DataP1/ValoreP1. Later lookups by first
			' point will then find the element at its new place.
			cmdsql = "UPDATE ElementiGrafici SET DataP1=%d, ValoreP1=%n WHERE RN=%n "
			SetParSQL(cmdsql, dati2bis, p2y, rnoggler)
			Cmd = New OleDb.OleDbCommand
			With Cmd
				.Connection = DBConnessione2
				.CommandType = CommandType.Text
				.CommandText = cmdsql
				.ExecuteNonQuery()
			End With
			Cmd = Nothing
		ElseIf testoggetto = "LALM" Then
			cmdsql = "UPDATE ElementiGrafici SET DataP3=%d, ValoreP3=%n WHERE RN=%n "
			SetParSQL(cmdsql, dati2bis, p2y, rnoggler)
			Cmd = New OleDb.OleDbCommand
			With Cmd
				.Connection = DBConnessione2
				.CommandType = CommandType.Text
				.CommandText = cmdsql
				.ExecuteNonQuery()
			End With
			Cmd = Nothing
		ElseIf testoggetto = "LATU" Then
			cmdsql = "UPDATE ElementiGrafici SET DataP2=%d, ValoreP2=%n WHERE RN=%n "
			SetParSQL(cmdsql, dati2bis, p2y, rnoggler)
			Cmd = New OleDb.OleDbCommand
			With Cmd
				.Connection = DBConnessione2
				.CommandType = CommandType.Text
				.CommandText = cmdsql
				.ExecuteNonQuery()
			End With
			Cmd = Nothing
		ElseIf testoggetto = "LORT" Then
			cmdsql = "UPDATE ElementiGrafici SET DataP1=%d, ValoreP1=%n WHERE RN=%n "
			SetParSQL(cmdsql, dati2bis, p2y, rnoggler)
			Cmd = New OleDb.OleDbCommand
			With Cmd
				.Connection = DBConnessione2
				.CommandType = CommandType.Text
				.CommandText = cmdsql
				.ExecuteNonQuery()
			End With
			Cmd = Nothing
		ElseIf testoggetto = "LVET" Then
			cmdsql = "UPDATE ElementiGrafici SET DataP1=%d, ValoreP1=%n WHERE RN=%n "
			SetParSQL(cmdsql, dati2bis, p2y, rnoggler)
			Cmd = New OleDb.OleDbCommand
			With Cmd
				.Connection = DBConnessione2
				.CommandType = CommandType.Text
				.CommandText = cmdsql
				.ExecuteNonQuery()
			End With
			Cmd = Nothing
		ElseIf testoggetto = "RETT" Then
			cmdsql = "UPDATE ElementiGrafici SET DataP2=%d, ValoreP2=%n WHERE RN=%n "
			SetParSQL(cmdsql, dati2bis, p2y, rnoggler)
			Cmd = New OleDb.OleDbCommand
			With Cmd
				.Connection = DBConnessione2
				.CommandType = CommandType.Text
				.CommandText = cmdsql
				.ExecuteNonQuery()
			End With
			Cmd = Nothing
		ElseIf testoggetto = "CIRC" Then
			cmdsql = "UPDATE ElementiGrafici SET DataP2=%d, ValoreP2=%n WHERE RN=%n "
			SetParSQL(cmdsql, dati2bis, p2y, rnoggler)
			Cmd = New OleDb.OleDbCommand
			With Cmd
				.Connection = DBConnessione2
				.CommandType = CommandType.Text
				.CommandText = cmdsql
				.ExecuteNonQuery()
			End With
			Cmd = Nothing
		ElseIf testoggetto = "LPAR" Then
			cmdsql = "UPDATE ElementiGrafici SET DataP3=%d, ValoreP3=%n WHERE RN=%n "
			SetParSQL(cmdsql, dati2bis, p2y, rnoggler)
			Cmd = New OleDb.OleDbCommand
			With Cmd
				.Connection = DBConnessione2
				.CommandType = CommandType.Text
				.CommandText = cmdsql
				.ExecuteNonQuery()
			End With
			Cmd = Nothing
		ElseIf testoggetto = "LABQ" Then
			cmdsql = "UPDATE ElementiGrafici SET DataP1=%d, ValoreP1=%n WHERE RN=%n "
			SetParSQL(cmdsql, dati2bis, p2y, rnoggler)
			Cmd = New OleDb.OleDbCommand
			With Cmd
				.Connection = DBConnessione2
				.CommandType = CommandType.Text
				.CommandText = cmdsql
				.ExecuteNonQuery()
			End With
			Cmd = Nothing
		ElseIf testoggetto = "RFIB" Then
			cmdsql = "UPDATE ElementiGrafici SET DataP2=%d, ValoreP2=%n WHERE RN=%n "
			SetParSQL(cmdsql, dati2bis, p2y, rnoggler)
			Cmd = New OleDb.OleDbCommand
			With Cmd
				.Connection = DBConnessione2
				.CommandType = CommandType.Text
				.CommandText = cmdsql
				.ExecuteNonQuery()
			End With
			Cmd = Nothing
		ElseIf testoggetto = "FGAN" Then
			cmdsql = "UPDATE ElementiGrafici SET DataP2=%d, ValoreP2=%n WHERE RN=%n "
			SetParSQL(cmdsql, dati2bis, p2y, rnoggler)
			Cmd = New OleDb.OleDbCommand
			With Cmd
				.Connection = DBConnessione2
				.CommandType = CommandType.Text
				.CommandText = cmdsql
				.ExecuteNonQuery()
			End With
			Cmd = Nothing
		End If
	End Sub
	
	''' <summary>
	''' Sets the Colore and Spessore of the element whose first point lies under (p1x, p1y) to
	''' lngcol and lngwid. It uses the same pixel-to-date and price mapping and the same match rules
	''' as ModifyEntityDB.
	''' </summary>
	Private Sub ModifyAttrEntity(ByVal p1x As Single, ByVal p1y As Single, ByVal lngcol As Long, ByVal lngwid As Long)
		Dim dati1bis As Object
		Dim Cmd As System.Data.OleDb.OleDbCommand
		Dim da As System.Data.OleDb.OleDbDataAdapter
		Dim ds As System.Data.DataSet
		Dim idat As Integer
		Dim rnoggler As Long
		Dim dato1key As Integer
		On Error Resume Next
		dati1bis = 0
		dato1key = CInt((p1x - ogx) * scalax) + numval - numval2 - stepdt
		If dato1key > numval - numval2 - stepdt And dato1key <= numval - stepdt Then dati1bis = VettDatiGiorno(dato1key).Data
		' As in ModifyEntityDB, a point right of the data selects the last bar.
		If dato1key > numval - stepdt Then dati1bis = VettDatiGiorno(numval - stepdt).Data
		If (p1y >= ogy And p1y <= ogy + hgra) Then
			p1y = (p1y - ogy) * scalayg + minass
		Else
			p1y = 0
		End If
		Cmd = New OleDb.OleDbCommand
		Cmd.Connection = DBConnessione2
		Cmd.CommandType = CommandType.Text
		cmdsql = "SELECT ElementiGrafici.RNTitolo, ElementiGrafici.Tipo, ElementiGrafici.DataP1, ElementiGrafici.ValoreP1, ElementiGrafici.DataP2, ElementiGrafici.ValoreP2, ElementiGrafici.DataP3, ElementiGrafici.ValoreP3, ElementiGrafici.Testo, ElementiGrafici.Colore, ElementiGrafici.Spessore, ElementiGrafici.TipoVisualizzazione, ElementiGrafici.RN FROM ElementiGrafici "
		cmdsql = cmdsql & "WHERE ElementiGrafici.RNTitolo=" & Trim(Str(myrntitolo)) & " AND ElementiGrafici.TipoVisualizzazione=" & Trim(Str(tipovisg)) & " ORDER BY ElementiGrafici.DataP1, ElementiGrafici.RN DESC "
		Cmd.CommandText = cmdsql
		da = New System.Data.OleDb.OleDbDataAdapter
		da.SelectCommand = Cmd
		ds = New System.Data.DataSet
		da.Fill(ds)
		If ds.Tables(0).Rows.Count > 0 Then
			For idat = 0 To ds.Tables(0).Rows.Count - 1
				If IsDate(dati1bis) AndAlso dati1bis = ds.Tables(0).Rows(idat).Item(2) Then
					If Math.Abs(p1y - ds.Tables(0).Rows(idat).Item(3)) < ((maxass - minass) / 100) Then
						rnoggler = ds.Tables(0).Rows(idat).Item(12)
						Exit For
					End If
				End If
			Next
		End If
		ds = Nothing
		da = Nothing
		Cmd = Nothing
		' The update runs even when nothing matched, using RN 0. A failure in ExecuteNonQuery, for
		' example on a closed connection, is skipped by On Error Resume Next.
		cmdsql = "UPDATE ElementiGrafici SET Colore=%n, Spessore=%n WHERE RN=%n "
		SetParSQL(cmdsql, lngcol, lngwid, rnoggler)
		Cmd = New OleDb.OleDbCommand
		With Cmd
			.Connection = DBConnessione2
			.CommandType = CommandType.Text
			.CommandText = cmdsql
			.ExecuteNonQuery()
		End With
		Cmd = Nothing
	End Sub
End Class
