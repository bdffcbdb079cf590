Imports System.Linq

''' <summary>
''' The import/export wizard f_wizardio: ASCII import with the field mapping, export of
''' a title, a basket and the active portfolio's titles to Export\Ascii, and its .wie option files.
''' </summary>
Public Class WizardTest

    ' A file in the wizard's default layout (comma, MM/dd/yy, the eleven fields), as its export writes it.
    Private Shared ReadOnly Quote As String() = {
        "<ticker>,<per>,<date>,<time>,<open>,<high>,<low>,<close>,<vol>,<o/i>,<name>",
        "ENI.MI,D,06/03/24,00:00,15.1000,15.6000,15.0000,15.5000,120000.0000,0,Eni",
        "ENI.MI,D,06/04/24,00:00,15.5000,15.9000,15.2500,15.7500,98000.0000,0,Eni"}

    ' Rule: a file imported from Import and exported again to Export\Ascii comes back the same.
    <Fact>
    Public Sub ImportEdExportRestituisconoLeQuote()
        Dim cartella As String = Ambiente.Prepara()
        File.WriteAllLines(Path.Combine(cartella, "Import", "ENI.MI.PRN"), Quote)
        Dim w As f_wizardio = Wizard()
        w.opti1b.PerformClick()
        w.ch_creatit.Checked = True
        Importa(w, Path.Combine(cartella, "Import", "ENI.MI.PRN"))
        Dim t As DataTable = Ambiente.Righe("SELECT Nome, Paniere, Ticker1 FROM Titoli")
        Assert.Equal({"Eni", "Titoli Importati", "ENI.MI"}, t.Rows(0).ItemArray.Select(Function(x) CStr(x)).ToArray())
        Assert.Equal(1.6129, Math.Round(CDbl(Ambiente.Righe("SELECT Differenza FROM Valori ORDER BY Data").Rows(1)(0)), 4))
        w.opti1c.PerformClick()
        w.ch_expall.Checked = False
        Esporta(w, 1)
        Assert.Equal(Quote, File.ReadAllLines(Path.Combine(cartella, "Export", "Ascii", "ENI.MI.PRN")))
    End Sub

    ' ";" file with date, close and volume only, the ticker from the file name.
    <Fact>
    Public Sub ImportaCsvConMappaturaCampi()
        Dim cartella As String = Ambiente.Prepara()
        File.WriteAllLines(Path.Combine(cartella, "Import", "FIAT.csv"), {"03/06/2024;4,50;1000", "04/06/2024;4,75;2000"})
        Dim w As f_wizardio = Wizard()
        w.opti1b.PerformClick()
        w.ch_creatit.Checked = True
        w.ch_tickname.Checked = True
        w.c_delimit.Text = ";"
        w.combod.Text = "dd/MM/yyyy"
        Dim campi = {w.combo0, w.combo1, w.combo2, w.combo3, w.combo4, w.combo5, w.combo6, w.combo7, w.combo8, w.combo9, w.combo10}
        For i As Integer = 0 To 10
            campi(i).Text = If(i < 3, {"Data", "Chiusura", "Volume"}(i), " ")
        Next
        Importa(w, Path.Combine(cartella, "Import", "FIAT.csv"))
        w.Close()
        Dim v As DataTable = Ambiente.Righe("SELECT Ticker1, Data, Apertura, Minimo, Massimo, Chiusura, Volume FROM Valori, Titoli WHERE Titoli.RN=Valori.RNTitolo ORDER BY Data")
        Assert.Equal(2, v.Rows.Count)
        Assert.Equal("FIAT", v.Rows(0)(0))
        Assert.Equal(#6/4/2024#, CDate(v.Rows(1)(1)))
        Assert.Equal({4.75, 4.75, 4.75, 4.75, 2000.0}, Enumerable.Range(2, 5).Select(Function(i) CDbl(v.Rows(1)(i))).ToArray())
    End Sub

    ' The whole basket of the chosen title goes to Export\Ascii\<basket>.PRN.
    <Fact>
    Public Sub EsportaPaniere()
        Dim cartella As String = TreTitoli()
        Dim w As f_wizardio = Wizard()
        w.opti1c.PerformClick()
        w.ch_expall.Checked = True
        Esporta(w, 2)
        Dim righe = File.ReadAllLines(Path.Combine(cartella, "Export", "Ascii", "Italia.PRN"))
        Assert.Equal({"<ticker>", "ENI.MI", "G.MI"}, righe.Select(Function(r) r.Split(","c)(0)).ToArray())
    End Sub

    ' With a portfolio open, the basket export takes the portfolio's titles instead.
    <Fact>
    Public Sub EsportaTitoliDelPortafoglio()
        Dim cartella As String = TreTitoli()
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Portafogli (Nome) VALUES ('Mio')")
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO TitoliPortafoglio (RNPortafoglio, RNTitolo, NP) VALUES (1, 3, 1)")
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO TitoliPortafoglio (RNPortafoglio, RNTitolo, NP) VALUES (1, 1, 2)")
        MMain.rnportafoglio = 1
        MMain.PreferenzeGenerali.GeneraleNomeUltimoPortafoglio = "Mio"
        Dim w As f_wizardio = Wizard()
        w.opti1c.PerformClick()
        w.ch_expall.Checked = True
        Esporta(w, 3)
        MMain.rnportafoglio = 0
        Dim righe = File.ReadAllLines(Path.Combine(cartella, "Export", "Ascii", "Mio.PRN"))
        Assert.Equal({"<ticker>", "AAPL", "ENI.MI"}, righe.Select(Function(r) r.Split(","c)(0)).ToArray())
    End Sub

    ' The options saved to a .wie model come back when it is loaded in a new wizard.
    <Fact>
    Public Sub ModelloWie()
        Dim cartella As String = Ambiente.Prepara()
        Dim modello As String = Path.Combine(cartella, "Modelli", "prova.wie")
        Dim w As f_wizardio = Wizard()
        w.opti1b.PerformClick()
        w.combo0.Text = "Ora (verrà ignorata)"
        w.combo10.Text = " "
        w.combod.Text = "dd/MM/yyyy"
        w.c_delimit.Text = ";"
        w.ch_tickname.Checked = True
        Dialoghi.Dialogo(Sub(d As Form) Salva(d, modello))
        w.salva.PerformClick()
        w.Close()
        w = Wizard()
        Dialoghi.Dialogo(Sub(d As Form) Salva(d, modello))
        w.carica.PerformClick()
        Dim letti = {w.opti1b.Checked, w.combo0.Text = "Ora (verrà ignorata)", w.combo10.Text = " ", w.combod.Text = "dd/MM/yyyy", w.c_delimit.Text = ";", w.ch_tickname.Checked}
        w.Close()
        Assert.Equal({True, True, True, True, True, True}, letti)
    End Sub

    ' The wizard opened and brought to its last page with its navigation buttons.
    Private Shared Function Wizard() As f_wizardio
        Dim w As New f_wizardio
        w.Show()
        For i As Integer = 1 To 3 : w.avanti.PerformClick() : Next
        w.ch_test.Checked = False
        Return w
    End Function

    ' Runs the import, typing the file's path in the file dialog.
    Private Shared Sub Importa(ByVal w As f_wizardio, ByVal file As String)
        Dialoghi.Dialogo(Sub(d As Form) Salva(d, file))
        w.importa.PerformClick()
    End Sub

    ' Runs the export of the title rn over June 2024, accepting the file name the wizard proposes.
    Private Shared Sub Esporta(ByVal w As f_wizardio, ByVal rn As Long)
        w.t_expdal.Value = #6/1/2024#
        w.t_expal.Value = #6/30/2024#
        Dialoghi.Dialogo(Sub(d As Form)
                                  MMain.rntitolo = rn
                                  d.DialogResult = DialogResult.OK
                              End Sub,
                              Sub(d As Form) d.AcceptButton.PerformClick())
        w.importa.PerformClick()
        w.Close()
    End Sub

    ' Types a path in the file-name field of Mono's file dialog and accepts it.
    Private Shared Sub Salva(ByVal d As Form, ByVal file As String)
        d.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
        d.AcceptButton.PerformClick()
    End Sub

    ' Eni and Generali in the basket Italia, Apple in USA, each with a quote on 3 June 2024.
    Private Shared Function TreTitoli() As String
        Dim cartella As String = Ambiente.Prepara()
        For Each t In {({"Eni", "Italia", "ENI.MI"}), ({"Generali", "Italia", "G.MI"}), ({"Apple", "USA", "AAPL"})}
            MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker1) VALUES (?, 'TITOLO', ?, ?)", t(0), t(1), t(2))
            MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Valori (RNTitolo, Data, Apertura, Minimo, Massimo, Chiusura, Volume, Differenza) VALUES ((SELECT MAX(RN) FROM Titoli), ?, 10, 9, 11, 10, 100, 0)", #6/3/2024#)
        Next
        Return cartella
    End Function

End Class
