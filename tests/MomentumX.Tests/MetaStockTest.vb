Imports System.Linq

''' <summary>
''' MetaStock dates as MMS2Mom reads them: YYMMDD for the 1900s, CYYMMDD from 2000 on; and the jobs
''' that read a MetaStock folder (import, chart from a file, search by price, selection dialog),
''' on folders written here with the layouts MMS2Mom reads.
''' </summary>
Public Class MetaStockTest

    ' Daily quotes of the fixture: date (MetaStock number), open, high, low, close, volume.
    Private Shared ReadOnly QuoteENI As Single(,) = {{980315, 10, 11, 9.5, 10.5, 1000}, {1050102, 10.5, 12.75, 10.25, 12.5, 2500}}
    Private Shared ReadOnly QuoteFIAT As Single(,) = {{1050102, 4, 4.5, 3.75, 4.25, 800}, {1050103, 4.25, 4.5, 4, 4.5, 900}}

    <Fact>
    Public Sub DateDiSeiESetteCifre()
        Assert.Equal("15/03/1998", MMS2Mom.MSSingle2Date(980315.0F))
        Assert.Equal("02/01/2005", MMS2Mom.MSSingle2Date(1050102.0F))
    End Sub

    <Fact>
    Public Sub MbfNotoInIEEE()
        ' MBF bytes in file order: 10.0 = 00 00 20 84, -0.5 = 00 00 80 80, 0 has exponent 0.
        Assert.Equal(10.0F, MMS2Mom.MSByte2Single(0, 0, &H20, &H84))
        Assert.Equal(-0.5F, MMS2Mom.MSByte2Single(0, 0, &H80, &H80))
        Assert.Equal(0.0F, MMS2Mom.MSByte2Single(1, 2, 3, 0))
        Assert.Equal(16, MMS2Mom.CVI(Chr(&H10) & Chr(0)))
    End Sub

    ' Dati Storici > Importa Storici da File Metastock, folder and sub-folders.
    <Fact>
    Public Sub ImportaCartellaESottoCartelle()
        Dim cartella As String = Ambiente.Prepara()
        Dim ms As String = CartellaMS(cartella)
        ScriviMS(Path.Combine(ms, "Italia"), 1, "FIAT", "F.MI", QuoteFIAT, 6)
        With MMain.PreferenzeGenerali
            .MetastockVisualizzaOpzioni = 0 : .MetastockCartellaPrincipale = ms : .MetastockCreaTitoli = -1
            .MetastockImportaDatiRecenti = 0 : .MetastockImportaDefinizioni = 0 : .YahooAzioniImporta = -1
            .YahooAzioniTestSLTP = 0 : .YahooAzioniTestPTL = 0 : .YahooAzioniTestTSPr = 0 : .YahooAzioniTestTSL = 0
        End With
        Dim f As frmMain = Momentum_X.My.MyProject.Forms.frmMain
        f.Metastock.PerformClick()

        Dim t As DataTable = Ambiente.Righe("SELECT Nome, Ticker1, Paniere FROM Titoli ORDER BY Ticker1")
        Assert.Equal(2, t.Rows.Count)
        Assert.Equal("ENI S.p.A.", t.Rows(0)(0))
        Assert.Equal("ENI.MI", t.Rows(0)(1))
        Assert.Equal("Italia", t.Rows(1)(2))
        Dim v As DataTable = Ambiente.Righe("SELECT Data, Apertura, Massimo, Minimo, Chiusura, Volume, Differenza FROM Valori, Titoli WHERE Titoli.RN=Valori.RNTitolo AND Ticker1='ENI.MI' ORDER BY Data")
        Assert.Equal(2, v.Rows.Count)
        Assert.Equal(#3/15/1998#, CDate(v.Rows(0)(0)))
        Assert.Equal(#1/2/2005#, CDate(v.Rows(1)(0)))
        Assert.Equal({10.5, 12.75, 10.25, 12.5, 2500.0}, {CDbl(v.Rows(1)(1)), CDbl(v.Rows(1)(2)), CDbl(v.Rows(1)(3)), CDbl(v.Rows(1)(4)), CDbl(v.Rows(1)(5))})
        Assert.Equal(19.05, CDbl(v.Rows(1)(6)), 2)
        ' FIAT's file has six fields, 24-byte records
        v = Ambiente.Righe("SELECT Chiusura FROM Valori, Titoli WHERE Titoli.RN=Valori.RNTitolo AND Ticker1='F.MI' ORDER BY Data")
        Assert.Equal({4.25, 4.5}, v.Rows.Cast(Of DataRow).Select(Function(r) CDbl(r(0))).ToArray())
    End Sub

    ' A second import of the same folder updates the stored quotes and adds no row.
    <Fact>
    Public Sub SecondaImportazioneAggiorna()
        Dim cartella As String = Ambiente.Prepara()
        Dim ms As String = CartellaMS(cartella)
        MMS2Mom.ImportaDirMS(ms, 1, 1, -1, 0, 0, 0)
        ScriviMS(ms, 1, "ENI S.p.A.", "ENI.MI", {{980315, 10, 11, 9.5, 10.5, 1000}, {1050102, 10.5, 12.75, 10.25, 13.0F, 2500}})
        MMS2Mom.ImportaDirMS(ms, 1, 1, -1, 0, 0, 0)
        Assert.Equal(1, Ambiente.Righe("SELECT RN FROM Titoli").Rows.Count)
        Dim v As DataTable = Ambiente.Righe("SELECT Chiusura FROM Valori ORDER BY Data")
        Assert.Equal(2, v.Rows.Count)
        Assert.Equal(13.0, CDbl(v.Rows(1)(0)))
    End Sub

    ' Grafici > Apri un Grafico da File Metastock; the title chosen in ExplorerStyleViewer is
    ' imported and its chart opens.
    <Fact>
    Public Sub GraficoDaFileMetastock()
        Dim cartella As String = Ambiente.Prepara()
        MMain.PreferenzeGenerali.MetastockCartellaPrincipale = CartellaMS(cartella)
        MMain.PreferenzeGenerali.MetastockImportaDefinizioni = 0
        Dim f As frmMain = Momentum_X.My.MyProject.Forms.frmMain
        Dim viste As Integer = 0
        Dialogo(Sub(d As Form)
                    Dim lista As FileListView = CType(d, ExplorerStyleViewer).FileListView1
                    viste = lista.Items.Count
                    lista.Items(0).Selected = True
                    GetType(ListView).GetMethod("OnItemActivate", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lista, {EventArgs.Empty})
                End Sub)
        f.ApriGraficoMS.PerformClick()
        Assert.Equal(1, viste)
        Dim rn As Long = CLng(Ambiente.Righe("SELECT RN FROM Titoli WHERE Ticker1='ENI.MI'").Rows(0)(0))
        Assert.Equal(rn, MMain.rntitolo)
        Assert.Equal(2, Ambiente.Righe("SELECT RN FROM Valori WHERE RNTitolo=?", rn).Rows.Count)
        Dim grafici As List(Of Form) = f.MdiChildren.OfType(Of f_grafse)().Cast(Of Form)().ToList()
        Assert.NotEmpty(grafici)
        grafici.ForEach(Sub(g) g.Close())
    End Sub

    ' A title is found by the date and close of one of its days, then imported.
    <Fact>
    Public Sub CercaTitoloPerPrezzo()
        Dim cartella As String = Ambiente.Prepara()
        Dim ms As String = CartellaMS(cartella)
        ScriviMS(ms, 2, "FIAT", "F.MI", QuoteFIAT)
        MMain.oktrovatoms = 0
        MMS2Mom.ScanDirMS(ms, 1, 1, "02/01/05", "99.5")
        Assert.False(CBool(MMain.oktrovatoms))
        MMS2Mom.ScanDirMS(ms, 1, 1, "03/01/05", "4.5")
        Assert.True(CBool(MMain.oktrovatoms))
        Dim t As DataTable = Ambiente.Righe("SELECT Ticker1 FROM Titoli")
        Assert.Equal(1, t.Rows.Count)
        Assert.Equal("F.MI", t.Rows(0)(0))
        Assert.Equal(2, Ambiente.Righe("SELECT RN FROM Valori").Rows.Count)
    End Sub

    ' The wizard imports only the titles picked in f_seltms.
    <Fact>
    Public Sub WizardImportaTitoliScelti()
        Dim cartella As String = Ambiente.Prepara()
        Dim ms As String = CartellaMS(cartella)
        ScriviMS(ms, 2, "FIAT", "F.MI", QuoteFIAT)
        MMain.PreferenzeGenerali.MetastockCartellaPrincipale = ms
        Dim w As New f_wizardio
        w.Show()
        w.opti1a.Checked = True
        w.combot.Text = "Ticker 1"
        w.ch_creatit.Checked = True
        w.ch_test.Checked = False
        Dialogo(Sub(d As Form) d.AcceptButton.PerformClick(),
                Sub(d As Form)
                    Dim s As f_seltms = CType(d, f_seltms)
                    s.listtit.SelectedIndex = 1
                    s.OK_Button.PerformClick()
                End Sub)
        w.importa.PerformClick()
        w.Close()
        Dim t As DataTable = Ambiente.Righe("SELECT Ticker1 FROM Titoli")
        Assert.Equal(1, t.Rows.Count)
        Assert.Equal("F.MI", t.Rows(0)(0))
    End Sub

    ' The title archive takes Ticker1 from the title picked in a MetaStock folder.
    <Fact>
    Public Sub ArchivioCercaTickerMetastock()
        Dim cartella As String = Ambiente.Prepara()
        Dim ms As String = CartellaMS(cartella)
        ScriviMS(ms, 2, "FIAT", "F.MI", QuoteFIAT)
        MMain.PreferenzeGenerali.MetastockCartellaPrincipale = ms
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Titoli (Nome, Tipo, Paniere) VALUES ('Fiat', 'TITOLO', 'Italia')")
        Dim f As f_titoli = Momentum_X.My.MyProject.Forms.f_titoli
        f.Show()
        Dialogo(Sub(d As Form) d.AcceptButton.PerformClick(),
                Sub(d As Form)
                    Dim s As f_seltms = CType(d, f_seltms)
                    s.listtit.SelectedIndex = 1
                    s.OK_Button.PerformClick()
                End Sub)
        f.TabControl1.SelectedTab = f.TabPage3
        f.cercatickerms.PerformClick()
        Dim ticker As String = f.t_ticker1.Text
        f.Close()
        Assert.Equal("F.MI", ticker)
    End Sub

    ' A MetaStock folder "MS" with ENI in F1.DAT, seven fields.
    Private Function CartellaMS(ByVal cartella As String) As String
        Dim ms As String = Path.Combine(cartella, "MS")
        ScriviMS(ms, 1, "ENI S.p.A.", "ENI.MI", QuoteENI)
        Return ms
    End Function

    ' Adds (or rewrites) entry numfile of the folder's MASTER and writes F<numfile>.DAT, named in
    ' MetaStock's upper case: 53-byte Master entries, records of campi MBF values (seven: 28
    ' bytes, six: 24 bytes, without the open interest), as MMS2Mom reads them.
    Friend Shared Sub ScriviMS(ByVal cartella As String, ByVal numfile As Integer, ByVal nome As String, ByVal ticker As String, ByVal quote As Single(,), Optional ByVal campi As Integer = 7)
        Directory.CreateDirectory(cartella)
        Dim master As String = Path.Combine(cartella, "MASTER")
        Dim m As Byte() = If(File.Exists(master), File.ReadAllBytes(master), New Byte(52) {})
        If m.Length < (numfile + 1) * 53 Then Array.Resize(m, (numfile + 1) * 53)
        m(0) = CByte(numfile) : m(2) = CByte(numfile + 1)
        Dim e As Integer = numfile * 53
        m(e) = CByte(numfile) : m(e + 1) = AscW("e"c) : m(e + 3) = CByte(campi * 4) : m(e + 4) = CByte(campi)
        Text.Encoding.ASCII.GetBytes(nome.PadRight(16)).CopyTo(m, e + 7)
        Mbf(quote(0, 0)).CopyTo(m, e + 25)
        Mbf(quote(quote.GetLength(0) - 1, 0)).CopyTo(m, e + 29)
        m(e + 33) = AscW("D"c)
        Text.Encoding.ASCII.GetBytes(ticker.PadRight(14)).CopyTo(m, e + 36)
        File.WriteAllBytes(master, m)

        Dim n As Integer = quote.GetLength(0)
        Dim d As Byte() = New Byte((n + 1) * campi * 4 - 1) {}
        BitConverter.GetBytes(CShort(n + 1)).CopyTo(d, 0)
        BitConverter.GetBytes(CShort(n + 1)).CopyTo(d, 2)
        For r As Integer = 0 To n - 1
            For c As Integer = 0 To 5
                Mbf(quote(r, c)).CopyTo(d, ((r + 1) * campi + c) * 4)
            Next
        Next
        File.WriteAllBytes(Path.Combine(cartella, "F" & numfile & ".DAT"), d)
    End Sub

    ' MBF bytes of a Single: the IEEE exponent plus 2 in the fourth byte, the sign in bit 7 of the third.
    Private Shared Function Mbf(ByVal v As Single) As Byte()
        If v = 0 Then Return New Byte(3) {}
        Dim b As Byte() = BitConverter.GetBytes(v)
        Dim esp As Integer = ((b(3) And &H7F) << 1) Or (b(2) >> 7)
        Return New Byte() {b(0), b(1), CByte((b(2) And &H7F) Or (b(3) And &H80)), CByte(esp + 2)}
    End Function

End Class
