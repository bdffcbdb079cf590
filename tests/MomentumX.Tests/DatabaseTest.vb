Imports System.Linq

''' <summary>
''' The database jobs of the Database menu and of f_elimina, run through frmMain's menu items and
''' f_elimina's buttons on the databases of Ambiente.Prepara; then the SQL rules they rest on.
''' </summary>
Public Class DatabaseTest

    ' The handlers ask through InputBox, MsgBox and the file dialogs, and nothing lets a caller
    ' give the answer beforehand; so a timer, which keeps ticking inside their modal loops, answers
    ' them as a user would: it types the text into the dialog's field and presses its accept
    ' button (Yes/OK for messages). The captions of the messages are kept for the checks.
    Friend Class Risposte
        Implements IDisposable
        Private WithEvents orologio As New Timer With {.Interval = 200}
        Private ReadOnly testo As String
        Private ReadOnly visti As New List(Of Form)
        Public ReadOnly Messaggi As New List(Of String)

        Public Sub New(ByVal testo As String)
            Me.testo = testo
            orologio.Start()
        End Sub

        Private Sub orologio_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles orologio.Tick
            ' The last modal window opened; the answer is clicked after the tick, because a dialog
            ' that opens another one (the overwrite question of the Save dialog) would otherwise
            ' hold the tick. Each window is answered once while it shows: a second click, queued
            ' before the first ran, would press the Save button again under its overwrite question.
            visti.RemoveAll(Function(x) x.IsDisposed OrElse Not x.Visible)
            Dim f As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal AndAlso x.Visible)
            If f Is Nothing OrElse visti.Contains(f) Then Exit Sub
            visti.Add(f)
            If TypeOf f Is f_scegli Then
                ' The title chooser: the chosen RN, as OK_Button leaves it.
                If testo <> "" Then MMain.rntitolo = CLng(testo)
                f.DialogResult = DialogResult.OK
                Exit Sub
            End If
            Dim campi = Tutti(f).Where(Function(c) (TypeOf c Is TextBox AndAlso Not CType(c, TextBox).ReadOnly) OrElse (TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown)).ToList()
            Dim pulsanti = Tutti(f).OfType(Of Button)().ToList()
            If campi.Count = 0 Then Messaggi.Add(f.Text)
            If campi.Count > 0 Then campi(0).Text = testo
            Dim si = pulsanti.FirstOrDefault(Function(b) {"yes", "sì", "si"}.Contains(b.Text.Replace("&", "").ToLower()))
            If si Is Nothing Then si = pulsanti.FirstOrDefault(Function(b) b.Text.Replace("&", "").ToLower() = "ok")
            If si Is Nothing AndAlso f.AcceptButton IsNot Nothing Then si = CType(f.AcceptButton, Button)
            If si Is Nothing Then si = pulsanti.FirstOrDefault()
            If si IsNot Nothing Then f.BeginInvoke(New MethodInvoker(AddressOf si.PerformClick))
        End Sub

        Private Shared Function Tutti(ByVal c As Control) As IEnumerable(Of Control)
            Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(Tutti(x)))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            orologio.Dispose()
        End Sub
    End Class

    ' The program's default form instances (My.Forms of the program).
    Private Shared ReadOnly Property Forme As Momentum_X.My.MyProject.MyForms
        Get
            Return Momentum_X.My.MyProject.Forms
        End Get
    End Property

    Private Shared Function Conta(ByVal tabella As String) As Integer
        Return CInt(Ambiente.Righe("SELECT COUNT(*) FROM " & tabella).Rows(0)(0))
    End Function

    ' Two titles in two baskets, each with quotes on three days and a chart line.
    Private Shared Sub DueTitoli()
        For Each t In {"ENI", "FIAT"}
            MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Titoli (Nome, Paniere) VALUES (?, ?)", t, "Paniere " & t)
            Dim rn = Ambiente.Righe("SELECT TOP 1 RN FROM Titoli ORDER BY RN DESC").Rows(0)(0)
            For g As Integer = 1 To 3
                MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Valori (RNTitolo, Data, Chiusura) VALUES (?, ?, ?)", rn, New Date(2024, 3, g), 10 + g)
            Next
            MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO ElementiGrafici (RNTitolo, Tipo) VALUES (?, 'TL')", rn)
        Next
    End Sub

    <Fact>
    Public Sub NuovoDatabaseDati()
        Dim cartella = Ambiente.Prepara()
        Using r As New Risposte("Borsa")
            Forme.frmMain.NuovoToolStripMenuItem.PerformClick()
        End Using
        Assert.True(File.Exists(Path.Combine(cartella, "Borsa.mdb")))
        Assert.Equal(MMain.path_db & "Borsa.mdb", MMain.name_db2)
        Assert.Equal("Borsa.mdb", Forme.frmMain.StatusNameDBLabel.Text)
        Assert.Equal(0, Conta("Titoli"))
        ' The same name again is refused with a message and the file stays as it is.
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Titoli (Nome) VALUES ('X')")
        Using r As New Risposte("Borsa.mdb")
            Forme.frmMain.NuovoToolStripMenuItem.PerformClick()
            Assert.Equal(1, r.Messaggi.Count)
        End Using
        Assert.Equal(1, Conta("Titoli"))
        Assert.True(Forme.frmMain.timer1.Enabled)      ' the refresh goes on after the refusal
    End Sub

    <Fact>
    Public Sub ApriDatabaseDati()
        Dim cartella = Ambiente.Prepara()
        File.Copy(Path.Combine(cartella, "MomDatiVX.mdb"), Path.Combine(cartella, "Altro.mdb"))
        Using r As New Risposte(Path.Combine(cartella, "Altro.mdb"))
            Forme.frmMain.ApriDatabaseToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal("Altro.mdb", Forme.frmMain.StatusNameDBLabel.Text)
        Assert.Equal(Path.Combine(cartella, "Altro.mdb"), MMain.name_db2)
    End Sub

    <Fact>
    Public Sub SalvaConNomeRifiutaIlDatabaseDiSistema()
        Dim cartella = Ambiente.Prepara()
        DueTitoli()
        Using r As New Risposte(Path.Combine(cartella, "MomSistemaVX.mdb"))
            Forme.frmMain.SalvaConNomeToolStripMenuItem.PerformClick()
            Assert.Contains("Applicazione Momentum ...", r.Messaggi)
        End Using
        Assert.Equal(1, MMain.LeggiTabella(MMain.DBConnessione, "SELECT RN FROM TradingSystems").Rows.Count)
        Assert.Equal(MMain.path_db & "MomDatiVX.mdb", MMain.name_db2)
        Using r As New Risposte(Path.Combine(cartella, "Copia.mdb"))
            Forme.frmMain.SalvaConNomeToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal("Copia.mdb", Forme.frmMain.StatusNameDBLabel.Text)
        Assert.Equal(2, Conta("Titoli"))
    End Sub

    <Fact>
    Public Sub CompattaIlDatabase()
        Dim cartella = Ambiente.Prepara()
        DueTitoli()
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Titoli (Nome, NoteBreve) VALUES ('Grande', ?)", New String("x"c, 200000))
        MMain.EseguiSQL(MMain.DBConnessione2, "DELETE FROM Titoli WHERE Nome='Grande'")
        Dim prima = New FileInfo(Path.Combine(cartella, "MomDatiVX.mdb")).Length
        Forme.frmMain.CompattaIlDatabaseCorrenteToolStripMenuItem.PerformClick()
        Assert.True(New FileInfo(Path.Combine(cartella, "MomDatiVX.mdb")).Length < prima)
        Assert.False(File.Exists(Path.Combine(cartella, "new.mdb")))
        Assert.Equal(6, Conta("Valori"))
    End Sub

    ' The deletions of f_elimina as its menus open it: the listacanc preset, then Esegui.
    Private Shared Sub Elimina(ByVal voce As String, ByVal risposta As String, ByVal scelte As Action)
        Forme.f_elimina.listacanc.Text = voce
        Forme.f_elimina.Show()
        scelte()
        Using r As New Risposte(risposta)
            Forme.f_elimina.eseguicancellazione.PerformClick()
        End Using
        Forme.f_elimina.Close()
    End Sub

    <Fact>
    Public Sub SvuotaIlDatabase()
        Ambiente.Prepara()
        DueTitoli()
        Elimina("SVUOTA IL DATABASE DATI", "", Sub()
                                                  End Sub)
        Assert.Equal(0, Conta("Titoli") + Conta("Valori") + Conta("ElementiGrafici"))
    End Sub

    <Fact>
    Public Sub EliminaUnPaniereEUnPeriodoDiUnTitolo()
        Ambiente.Prepara()
        DueTitoli()
        Elimina("ELIMINA TITOLI", "", Sub()
                                          Forme.f_elimina.r_paniere.Checked = True
                                          Forme.f_elimina.c_paniere.Text = "Paniere ENI"
                                      End Sub)
        Assert.Equal("FIAT", Ambiente.Righe("SELECT Nome FROM Titoli").Rows(0)(0))
        Assert.Equal(3, Conta("Valori"))
        Dim fiat = Ambiente.Righe("SELECT RN FROM Titoli").Rows(0)(0)
        Elimina("ELIMINA DATI STORICI", fiat.ToString(), Sub()
                                                             Forme.f_elimina.r_titolo.Checked = True
                                                             Forme.f_elimina.r_periodo.Checked = True
                                                             Forme.f_elimina.DTPicker1.Value = New Date(2024, 3, 2, 15, 30, 0)
                                                             Forme.f_elimina.DTPicker2.Value = New Date(2024, 3, 3, 9, 0, 0)
                                                         End Sub)
        Assert.Equal(New Date(2024, 3, 1), Ambiente.Righe("SELECT Data FROM Valori").Rows.Cast(Of DataRow)().Single()(0))
        Assert.Equal(1, Conta("ElementiGrafici"))
    End Sub

    <Fact>
    Public Sub DateAMezzanotteETopConOrderBy()
        Ambiente.Prepara()
        DueTitoli()
        Dim d = Ambiente.Righe("SELECT RNTitolo, Data FROM Valori WHERE Data=#03/02/2024#")
        Assert.Equal(2, d.Rows.Count)
        Assert.Equal(New Date(2024, 3, 2), d.Rows(0)("Data"))
        Dim ultima = Ambiente.Righe("SELECT TOP 1 Data, Chiusura FROM Valori WHERE RNTitolo=? ORDER BY Data DESC", d.Rows(0)("RNTitolo"))
        Assert.Equal(1, ultima.Rows.Count)
        Assert.Equal(13.0, ultima.Rows(0)("Chiusura"))
    End Sub

    ' f_gridoper reads and writes back Operazioni.RN beside Titoli.RN of the same SELECT.
    <Fact>
    Public Sub ColonneDoppieConIlNomeDellaTabella()
        Ambiente.Prepara()
        DueTitoli()
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Portafogli (Nome) VALUES ('P1')")
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Operazioni (Data, RNPortafoglio, RNTitolo, Tipo, Importo, DtQuota) VALUES (?, 1, 2, 'A', 100, ?)", New Date(2024, 3, 1), New Date(2024, 3, 1))
        MMain.rnportafoglio = 1
        Dim g = Forme.f_gridoper
        g.Show()
        Dim t = CType(g.DataGridView1.DataSource, DataTable)
        Assert.Equal(2, t.Rows(0)("Titoli.RN"))
        Assert.Equal(1, t.Rows(0)("Operazioni.RN"))
        t.Rows(0)("Importo") = 250
        g.Close()
        Assert.Equal(250.0, Ambiente.Righe("SELECT Importo FROM Operazioni WHERE RN=1").Rows(0)(0))
    End Sub

End Class
