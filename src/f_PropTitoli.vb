' Sets up a selection form: on load it fills fixed combo lists, lists the model files found in a
' folder, and reads the distinct Paniere values from the Titoli table into c_paniere. The
' remaining handlers only react to user input: r_paniere switches c_paniere on and off, and each
' ch_applica box shows its own checked state as Si or No. Load must run LoadPanieriList after the
' other lists are filled, and that query needs DBConnessione2 to be usable at that moment.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Windows.Forms

Imports AxMSChart20Lib
Imports MSChart20Lib
Imports System.Drawing.Printing
Imports System.IO

Partial Public Class f_proptitoli
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills every list in a fixed order, so item positions stay stable. combo1 and combo2 start on
    ''' their first entry, while combo3 is left with no selection.
    ''' </summary>
    Private Sub f_proptitoli_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
        ' Both note lists end with a single-space item, which gives the user a way to pick an
        ' effectively empty note.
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

        combo3.Items.Add("RSI")
        combo3.Items.Add("ROC")
        combo3.Items.Add("MACD")
        combo3.Items.Add("Pista Ciclica")
        combo3.Items.Add("Stocastico")
        combo3.Items.Add("OBV")
        combo3.Items.Add("Volatilità Storica")
        combo3.Items.Add("ADX")

        ' The list is cleared first and then given a blank entry, so index 0 always means no
        ' model, ahead of any file names.
        combo4.Items.Clear()
        combo4.Items.Add(" ")

        Dim nomefile As String
        Dim nome As String

        ' Only files matching *.mgx directly inside the Modelli folder are listed, and subfolders
        ' are not searched. If no file matches, combo4 holds just the blank entry.
        For Each nomefile In My.Computer.FileSystem.GetFiles(
        MMain.path_db + "Modelli", Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "*.mgx")
            ' Mid is 1-based, so starting at the folder length plus 2 skips the folder path and
            ' one separator. For example, folder D:\x\Modelli (12 characters) and file
            ' D:\x\Modelli\abc.mgx give Mid from 14, which is abc.mgx. This only works if the
            ' returned paths begin with exactly that folder string.
            nome = Mid(Trim(nomefile), Len(MMain.path_db + "Modelli") + 2)
            ' Drops the last four characters, the .mgx extension, so abc.mgx becomes abc.
            nome = Mid(nome, 1, Len(Trim(nome)) - 4)
            combo4.Items.Add(nome)
        Next

        ' Runs last, so the database read happens only after all fixed lists are in place.
        LoadPanieriList()

    End Sub

    ''' <summary>
    ''' Rebuilds c_paniere from the database each time it is called, starting from an empty list.
    ''' </summary>
    Private Sub LoadPanieriList()

        Dim Da As OleDbDataAdapter
        Dim Cmd As New OleDbCommand
        Dim Ds As DataSet
        Dim Row As DataRow

        c_paniere.Items.Clear()

        With Cmd
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            ' GROUP BY returns one row per distinct Paniere value, and ORDER BY keeps the list
            ' sorted alphabetically.
            .CommandText = "SELECT Titoli.Paniere FROM Titoli " & _
                        "GROUP BY Titoli.Paniere " & _
                        "ORDER BY Titoli.Paniere "
        End With

        Da = New OleDbDataAdapter()
        Da.SelectCommand = Cmd
        Ds = New DataSet

        ' Fill opens DBConnessione2 if it is closed and closes it again afterwards. It leaves an
        ' already open connection open.
        Da.Fill(Ds)

        If Ds.Tables(0).Rows.Count > 0 Then

            For Each Row In Ds.Tables(0).Rows

                ' Null Paniere values are skipped. Values are trimmed before they are added, so
                ' two stored values that differ only in surrounding spaces show up as two
                ' identical items.
                If Not IsDBNull(Row("Paniere")) Then
                    c_paniere.Items.Add(Trim(Row("Paniere")))
                End If

            Next

        End If

        ' Clearing these references lets the adapter, command and data set be collected. It does
        ' not close the shared connection.
        Ds = Nothing
        Da = Nothing
        Cmd = Nothing

        ' The guard is needed because setting SelectedIndex to 0 on an empty ComboBox throws
        ' ArgumentOutOfRangeException.
        If c_paniere.Items.Count > 0 Then
            c_paniere.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' c_paniere is usable only while r_paniere is checked. Choosing another option that unchecks
    ''' it disables the list but keeps its selection.
    ''' </summary>
    Private Sub r_paniere_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r_paniere.CheckedChanged
        If r_paniere.Checked = True Then
            c_paniere.Enabled = True
        Else
            c_paniere.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The caption changes only when the checked state changes, so it shows Si or No only after the
    ''' first toggle. The five handlers below repeat this pattern for their own boxes.
    ''' </summary>
    Private Sub ch_applica00_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica00.CheckedChanged
        If ch_applica00.Checked = True Then
            ch_applica00.Text = "Si"
        Else
            ch_applica00.Text = "No"
        End If
    End Sub

    Private Sub ch_applica01_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica01.CheckedChanged
        If ch_applica01.Checked = True Then
            ch_applica01.Text = "Si"
        Else
            ch_applica01.Text = "No"
        End If
    End Sub

    Private Sub ch_applica02_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica02.CheckedChanged
        If ch_applica02.Checked = True Then
            ch_applica02.Text = "Si"
        Else
            ch_applica02.Text = "No"
        End If
    End Sub

    Private Sub ch_applica03_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica03.CheckedChanged
        If ch_applica03.Checked = True Then
            ch_applica03.Text = "Si"
        Else
            ch_applica03.Text = "No"
        End If
    End Sub

    Private Sub ch_applica04_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica04.CheckedChanged
        If ch_applica04.Checked = True Then
            ch_applica04.Text = "Si"
        Else
            ch_applica04.Text = "No"
        End If
    End Sub

    Private Sub ch_applica05_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_applica05.CheckedChanged
        If ch_applica05.Checked = True Then
            ch_applica05.Text = "Si"
        Else
            ch_applica05.Text = "No"
        End If
    End Sub

End Class
