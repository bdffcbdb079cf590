' Sets up the securities form and loads the Titoli table into its grid. On load it fills the fixed
' pick lists, builds a model list from files on disk, binds the grid through LoadGTitoli, and then
' picks a record, either by the stored rntitolo or from the grid's first row. The grid's hidden
' fourth column holds the RN key that this selection reads. nosavedata stays at -1 while the form
' is being filled and is reset to 0 only when loading reaches its end. Closing the form runs
' SaveCampi.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.IO
Imports System.Runtime.InteropServices

Partial Public Class f_titoli
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so handlers elsewhere in the class can attach with Handles; LoadGTitoli
    ''' disables it when the table has no rows.
    ''' </summary>
    Public WithEvents apriyahoo As System.Windows.Forms.Button

    ''' <summary>
    ''' Runs SaveCampi whenever the form raises FormClosing, whatever caused the close; the close is
    ''' not cancelled here.
    ''' </summary>
    Private Sub f_portafogli_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveCampi()
    End Sub

    Private Sub f_titoli_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Held at -1 for the whole fill; it goes back to 0 only when the end of this handler is
        ' reached.
        nosavedata = -1

        combo1.Items.Add("TITOLO")
        combo1.Items.Add("ETF")
        combo1.Items.Add("FONDO")
        combo1.Items.Add("OBBLIGAZIONE")
        combo1.Items.Add("VALUTA")
        combo1.Items.Add("INDICE")
        combo1.Items.Add("FUTURE")
        combo1.Items.Add("DERIVATO")
        combo1.Items.Add("MATERIA PRIMA")
        combo1.SelectedIndex = 0

        combo2.Items.Add("FTSE IT ALL-SHARE")
        combo2.Items.Add("FTSE MIB")
        combo2.Items.Add("FTSE IT MID CAP")
        combo2.Items.Add("FTSE IT SMALL CAP")
        combo2.Items.Add("FTSE IT MICRO CAP")
        combo2.Items.Add("FTSE IT STAR")
        combo2.Items.Add("Ristretto")
        combo2.Items.Add("Eurostoxx 50")
        combo2.Items.Add("Francoforte DAX 30")
        combo2.Items.Add("Parigi CAC 40")
        combo2.Items.Add("Londra FTSE 100")
        combo2.Items.Add("New York DJ Industrial")
        combo2.Items.Add("New York NASDAQ 100")
        combo2.Items.Add("New York NASDAQ Composite")
        combo2.Items.Add("New York S&P 500")
        combo2.Items.Add("Azionari Italia")
        combo2.Items.Add("Azionari Area Euro")
        combo2.Items.Add("Azionari Europa")
        combo2.Items.Add("Azionari Russia")
        combo2.Items.Add("Azionari Europa Emergenti")
        combo2.Items.Add("Azionari America")
        combo2.Items.Add("Azionari America Latina")
        combo2.Items.Add("Azionari Asia")
        combo2.Items.Add("Azionari Giappone")
        combo2.Items.Add("Azionari Cina")
        combo2.Items.Add("Azionari India")
        combo2.Items.Add("Azionari Paesi Emergenti")
        combo2.Items.Add("Azionari Internazionali")
        combo2.Items.Add("Azionari Immobiliari")
        combo2.Items.Add("Azionari Beni di Consumo")
        combo2.Items.Add("Azionari Beni Industriali")
        combo2.Items.Add("Azionari Biotecnologie")
        combo2.Items.Add("Azionari Energia")
        combo2.Items.Add("Azionari Materie Prime")
        combo2.Items.Add("Azionari Altre Specializzazioni")
        combo2.Items.Add("Bilanciati")
        combo2.Items.Add("Bilanciati Obbligazionari")
        combo2.Items.Add("Flessibili")
        combo2.Items.Add("Obbligazionari Misti")
        combo2.Items.Add("Obbligazionari Area Euro a B. T.")
        combo2.Items.Add("Obbligazionari Area Euro a M. L. T.")
        combo2.Items.Add("Obbligazionari Area Europa")
        combo2.Items.Add("Obbligazionari Area Dollaro")
        combo2.Items.Add("Obbligazionari Area Yen")
        combo2.Items.Add("Obbligazionari Paesi Emergenti")
        combo2.Items.Add("Obbligazionari Internazionali")
        combo2.Items.Add("Obbligazionari Altre Specializzazioni")
        combo2.Items.Add("Liquidità Area Euro")
        combo2.Items.Add("Liquidità Dollaro")
        combo2.Items.Add("BOT")
        combo2.Items.Add("BTP")
        combo2.Items.Add("CCT")
        combo2.Items.Add("CTZ")
        combo2.Items.Add("Titoli di Stato Esteri")
        combo2.Items.Add("Bonds Corporate")
        combo2.Items.Add("Bonds Esteri")
        combo2.Items.Add("Bonds Convertibili")
        combo2.Items.Add("Valute Internazionali")
        combo2.Items.Add("Indici Italiani")
        combo2.Items.Add("Indici Internazionali")
        combo2.Items.Add("Futures")
        combo2.Items.Add("Certificates")
        combo2.Items.Add("Warrants")
        combo2.Items.Add("Covered Warrants")
        combo2.Items.Add("Commodities")
        combo2.SelectedIndex = 0

        combo3.Items.Add("RSI")
        combo3.Items.Add("ROC")
        combo3.Items.Add("MACD")
        combo3.Items.Add("Pista Ciclica")
        combo3.Items.Add("Stocastico")
        combo3.Items.Add("OBV")
        combo3.Items.Add("Volatilità Storica")
        combo3.Items.Add("ADX")

        ' The list is cleared first so reloading never duplicates entries. A single-space entry
        ' goes ahead of the model names.
        combo4.Items.Clear()
        combo4.Items.Add(" ")

        Dim myfile As String
        Dim mymodel As String
        ' Reads only the top level of the Modelli folder under path_db, keeping files that end in
        ' .mgx.
        For Each mymodel In My.Computer.FileSystem.GetFiles(path_db & "Modelli", FileIO.SearchOption.SearchTopLevelOnly, "*.mgx")
            ' Drops the folder path plus one separator character: for a path ending in
            ' Modelli\trend.mgx this leaves trend.mgx.
            myfile = Mid$(Trim(mymodel), Len(path_db & "Modelli") + 2)
            ' Strips the last four characters, the .mgx extension, so trend.mgx becomes trend.
            myfile = Mid$(myfile, 1, Len(Trim(myfile)) - 4)
            combo4.Items.Add(myfile)
        Next

        c_note1.Items.Add("Fuori")
        c_note1.Items.Add("Fuori (Attenzione)")
        c_note1.Items.Add("Fuori (Neutri)")
        c_note1.Items.Add("Attenzione")
        c_note1.Items.Add("Attenzione (Fuori)")
        c_note1.Items.Add("Attenzione (Entrare)")
        c_note1.Items.Add("Attenzione (Mantenere)")
        c_note1.Items.Add("Attenzione (Neutri)")
        c_note1.Items.Add("Attenzione (Uscire)")
        c_note1.Items.Add("Entrare")
        c_note1.Items.Add("Entrare (Attenzione)")
        c_note1.Items.Add("Mantenere")
        c_note1.Items.Add("Mantenere (Attenzione)")
        c_note1.Items.Add("Accumulare")
        c_note1.Items.Add("Neutri")
        c_note1.Items.Add("Uscire")
        c_note1.Items.Add("Uscire (Attenzione)")

        ' A single-space entry closes the list, after all the named notes; c_note2 ends the same
        ' way.
        c_note1.Items.Add(" ")

        c_note2.Items.Add("Fuori")
        c_note2.Items.Add("Fuori (Attenzione)")
        c_note2.Items.Add("Attenzione")
        c_note2.Items.Add("Attenzione (Entrare)")
        c_note2.Items.Add("Entrare")
        c_note2.Items.Add("Mantenere")
        c_note2.Items.Add("Mantenere (Attenzione)")
        c_note2.Items.Add("Accumulare")
        c_note2.Items.Add("Neutri")
        c_note2.Items.Add("Attenzione (Uscire)")
        c_note2.Items.Add("Uscire")

        c_note2.Items.Add(" ")

        ' The grid has to be filled before the selection below, because the first row's RN is read
        ' from it.
        LoadGTitoli()
        ClearCampi()

        ' A zero rntitolo means no record is chosen yet, so the first grid row is selected and its
        ' RN is read from hidden column 3.
        If rntitolo = 0 Then
            If DataGridView1.Rows.Count > 0 Then
                DataGridView1.CurrentCell = DataGridView1.Item(0, 0)
                rntitolo = DataGridView1.Item(3, 0).Value()
                LoadTDati()
            Else
                ' With an empty table the handler stops here, and nosavedata keeps its -1 value.
                Exit Sub
            End If

        Else
            ' A nonzero rntitolo is passed to CercaRNTitolo instead of defaulting to the first
            ' row.
            CercaRNTitolo()
        End If

        nosavedata = 0

    End Sub

    Public Sub LoadGTitoli()

        Cursor.Current = Cursors.WaitCursor

        ' Unbinding first lets the new table replace the old columns. The column indexes used
        ' below then match the SELECT order: Nome, Tipo, Paniere, RN.
        DataGridView1.DataSource = Nothing

        ' Rows come sorted by Nome, so row 0 is the alphabetically first security, which the load
        ' handler selects by default.
        Dim DBCloader As New OleDb.OleDbDataAdapter("SELECT Nome, Tipo, Paniere, RN FROM Titoli ORDER BY Nome", DBConnessione2)
        Dim cmdTitoli As OleDbCommand

        Dim DBSet As New DataSet()
        DBCloader.Fill(DBSet, "Titoli")

        DataGridView1.DataSource = DBSet.Tables("Titoli")

        ' Clearing these locals does not unbind the grid, which keeps its own reference to the
        ' Titoli DataTable.
        DBSet = Nothing
        DBCloader = Nothing
        cmdTitoli = Nothing

        DataGridView1.RowHeadersVisible = False
        DataGridView1.RowTemplate.Height = 18
        DataGridView1.Columns.Item(0).Width = 150
        DataGridView1.Columns.Item(1).Width = 58
        DataGridView1.Columns.Item(2).Width = 62
        ' RN is hidden from view but still read by index 3 to identify the selected security.
        DataGridView1.Columns.Item(3).Visible = False

        ' With no rows there is nothing to edit, so the fields are cleared and the tab pages,
        ' delete and Yahoo buttons are disabled.
        If DataGridView1.Rows.Count = 0 Then
            'Elimina dati inseriti se archivio vuoto
            Call ClearCampi()
            TabControl1.Enabled = False

            elimina.Enabled = False
            apriyahoo.Enabled = False

        End If

        ' Restores the cursor set at the start.
        Cursor.Current = Cursors.Default

    End Sub

End Class
