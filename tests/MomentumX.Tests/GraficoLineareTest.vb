''' <summary>
''' The linear multi-chart (f_graflin), read from the data grid of the MSChart stand-in:
''' two titles chosen in the preferences, from 1 to 6 March 2024; ENI has no quote on the 3rd and 4th.
''' </summary>
Public Class GraficoLineareTest

    Private Shared Function Apri(Optional ByVal padre As Form = Nothing) As f_graflin
        ' As frmMain opens it: a child of the main window.
        Ambiente.Prepara()
        Quote("ENI", {50, 55, 0, 0, 61, 60})
        Quote("FIAT", {20, 21, 22, 23, 24, 25})
        With MMain.PreferenzeGenerali
            .LineareTitolo1 = 1 : .LineareTitolo1Colore = MMain.RGBToLong(255, 0, 0)
            .LineareTitolo2 = 2 : .LineareTitolo2Colore = MMain.RGBToLong(0, 128, 0)
        End With
        Dim f As New f_graflin
        If padre IsNot Nothing Then padre.Show() : f.MdiParent = padre
        f.Show()
        f.t_data1.Value = New Date(2024, 3, 1)
        f.t_data2.Value = New Date(2024, 3, 6)
        Return f
    End Function

    ' A close of 0 is a day without a quote.
    Private Shared Sub Quote(ByVal nome As String, ByVal chiusure() As Double)
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Titoli (Nome, Tipo) VALUES (?, 'TITOLO')", nome)
        Dim rn As Integer = CInt(Ambiente.Righe("SELECT MAX(RN) FROM Titoli").Rows(0)(0))
        For g As Integer = 0 To 5
            If chiusure(g) <> 0 Then MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Valori (RNTitolo, Data, Chiusura) VALUES (?, ?, ?)", rn, New Date(2024, 3, 1 + g), chiusure(g))
        Next
    End Sub

    ' The points of one series, as the chart holds them.
    Private Shared Function Serie(ByVal f As f_graflin, ByVal colonna As Short) As String
        Dim punti As New List(Of String)
        f.gra1.Column = colonna
        For r As Short = 1 To f.gra1.RowCount
            f.gra1.Row = r
            punti.Add(Format(CDbl(f.gra1.Data), "0.##"))
        Next
        Return String.Join(" ", punti)
    End Function

    <Fact>
    Public Sub DueTitoliInValori()
        Dim f As f_graflin = Apri()
        f.combo3.SelectedIndex = 0
        Assert.Equal(2, f.gra1.ColumnCount)
        Assert.Equal(6, f.gra1.RowCount)
        f.gra1.Row = 1
        Assert.Equal("01-03-24", f.gra1.RowLabel)
        f.gra1.Row = 6
        Assert.Equal("06-03-24", f.gra1.RowLabel)
        Assert.Equal("20 21 22 23 24 25", Serie(f, 2))
        Assert.Equal("FIAT", f.gra1.Plot.SeriesCollection(2).LegendText)
        Assert.Equal(Drawing.Color.FromArgb(0, 128, 0).ToArgb(), f.gra1.Plot.SeriesCollection(2).Pen.VtColor.Colore.ToArgb())
        f.Close()
    End Sub

    ' Values or % change from the first date (combo3), gaps empty, linear or interpolated (combo4).
    <Theory>
    <InlineData(0, 0, "50 55 0 0 61 60")>
    <InlineData(0, 1, "50 55 55 55 61 60")>
    <InlineData(0, 2, "50 55 57 59 61 60")>
    <InlineData(1, 0, "0 10 0 0 22 20")>
    <InlineData(1, 1, "0 10 10 10 22 20")>
    <InlineData(1, 2, "0 10 14 18 22 20")>
    Public Sub ValoriOVariazioneConOgniTipoDiBuchi(ByVal tipo As Integer, ByVal buchi As Integer, ByVal attesi As String)
        Dim f As f_graflin = Apri()
        f.combo3.SelectedIndex = tipo
        f.combo4.SelectedIndex = buchi
        Assert.Equal(attesi, Serie(f, 1))
        f.Close()
    End Sub

    ' Undock and dock again from the toolbar, as opened from the main window: the window leaves
    ' frmMain and comes back, keeps its lists and dates (Load is not run again), and takes a new
    ' title, a move and a close.
    <Fact>
    Public Sub SganciaERiaggancia()
        Dim m As frmMain = Momentum_X.My.MyProject.Forms.frmMain
        Dim f As f_graflin = Apri(m)
        Application.DoEvents()
        f.UnDockWindow.PerformClick()
        Application.DoEvents()
        Assert.Null(f.MdiParent)
        Assert.False(f.DockWindow.Checked)
        f.Text &= " *"
        f.Left += 20
        Application.DoEvents()
        Assert.Equal(22, f.combo2.Items.Count)
        Assert.Equal(New Date(2024, 3, 1), f.t_data1.Value.Date)
        f.DockWindow.PerformClick()
        Application.DoEvents()
        Assert.Same(m, f.MdiParent)
        Assert.Equal(22, f.combo2.Items.Count)
        f.Close()
        Assert.True(f.IsDisposed)
        m.Close()
    End Sub

End Class
