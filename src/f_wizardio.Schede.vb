' Drives a four-page wizard for importing or exporting historical price data. The user picks one
' of three modes, maps up to eleven text-file columns to field meanings, and sets the date format,
' ticker choice, file extension, delimiter and export date range. Load fills every drop-down and
' applies the first mode, and only then clears the attendi flag, so the column preview is not
' rebuilt while controls are being filled. avanti_Click and Indietro_Click share nscheda to choose
' which of four panels is shown, the mode handlers enable only the controls their mode uses, and
' each column drop-down refreshes a sample header line through TestCombo. Settings can be restored
' from a template file that holds one setting per line in a fixed order.
Partial Public Class f_wizardio
    Inherits System.Windows.Forms.Form

    Private Sub f_wizardio_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' While attendi is -1, Not attendi is zero, so each SelectedIndexChanged raised by the
        ' combo text assignments below leaves TestCombo without touching l_head. The preview is
        ' built once near the end of Load, and attendi is reset to 0 at the very end so that later
        ' user changes refresh it.
        attendi = -1
        ' nscheda is the current page, kept between 1 and 4 by avanti_Click and Indietro_Click;
        ' the wizard starts on page 1.
        nscheda = 1
        l_prop.Text = "Scheda " & Trim(Str(nscheda)) & " di 4:   Benvenuto nel Wizard per l'Import/Export dei Dati Storici !!!"
        ' header holds the sample token for each column meaning, in the same order as the items
        ' added to every combo below. TestCombo and the preview line use a combo's SelectedIndex
        ' directly as the header index, so the two orders must stay aligned; index 11 is the blank
        ' choice.
        header(0) = "<ticker>"
        header(1) = "<per>"
        header(2) = "<date>"
        header(3) = "<time>"
        header(4) = "<open>"
        header(5) = "<high>"
        header(6) = "<low>"
        header(7) = "<close>"
        header(8) = "<vol>"
        header(9) = "<o/i>"
        header(10) = "<name>"
        header(11) = " "

        ' Each of the eleven column drop-downs gets the same twelve choices. Assigning Text to an
        ' existing item selects it, and the defaults give combo k the k-th choice, so the initial
        ' layout maps the columns to header entries 0 through 10 in order.
        combo0.Items.Add("Ticker")
        combo0.Items.Add("Periodo (verrà ignorato)")
        combo0.Items.Add("Data")
        combo0.Items.Add("Ora (verrà ignorata)")
        combo0.Items.Add("Apertura")
        combo0.Items.Add("Massimo")
        combo0.Items.Add("Minimo")
        combo0.Items.Add("Chiusura")
        combo0.Items.Add("Volume")
        combo0.Items.Add("Open/Interest (verrà ignorato)")
        combo0.Items.Add("Descrizione Titolo")
        combo0.Items.Add(" ")
        combo0.Text = "Ticker"

        combo1.Items.Add("Ticker")
        combo1.Items.Add("Periodo (verrà ignorato)")
        combo1.Items.Add("Data")
        combo1.Items.Add("Ora (verrà ignorata)")
        combo1.Items.Add("Apertura")
        combo1.Items.Add("Massimo")
        combo1.Items.Add("Minimo")
        combo1.Items.Add("Chiusura")
        combo1.Items.Add("Volume")
        combo1.Items.Add("Open/Interest (verrà ignorato)")
        combo1.Items.Add("Descrizione Titolo")
        combo1.Items.Add(" ")
        combo1.Text = "Periodo (verrà ignorato)"

        combo2.Items.Add("Ticker")
        combo2.Items.Add("Periodo (verrà ignorato)")
        combo2.Items.Add("Data")
        combo2.Items.Add("Ora (verrà ignorata)")
        combo2.Items.Add("Apertura")
        combo2.Items.Add("Massimo")
        combo2.Items.Add("Minimo")
        combo2.Items.Add("Chiusura")
        combo2.Items.Add("Volume")
        combo2.Items.Add("Open/Interest (verrà ignorato)")
        combo2.Items.Add("Descrizione Titolo")
        combo2.Items.Add(" ")
        combo2.Text = "Data"

        combo3.Items.Add("Ticker")
        combo3.Items.Add("Periodo (verrà ignorato)")
        combo3.Items.Add("Data")
        combo3.Items.Add("Ora (verrà ignorata)")
        combo3.Items.Add("Apertura")
        combo3.Items.Add("Massimo")
        combo3.Items.Add("Minimo")
        combo3.Items.Add("Chiusura")
        combo3.Items.Add("Volume")
        combo3.Items.Add("Open/Interest (verrà ignorato)")
        combo3.Items.Add("Descrizione Titolo")
        combo3.Items.Add(" ")
        combo3.Text = "Ora (verrà ignorata)"

        combo4.Items.Add("Ticker")
        combo4.Items.Add("Periodo (verrà ignorato)")
        combo4.Items.Add("Data")
        combo4.Items.Add("Ora (verrà ignorata)")
        combo4.Items.Add("Apertura")
        combo4.Items.Add("Massimo")
        combo4.Items.Add("Minimo")
        combo4.Items.Add("Chiusura")
        combo4.Items.Add("Volume")
        combo4.Items.Add("Open/Interest (verrà ignorato)")
        combo4.Items.Add("Descrizione Titolo")
        combo4.Items.Add(" ")
        combo4.Text = "Apertura"

        combo5.Items.Add("Ticker")
        combo5.Items.Add("Periodo (verrà ignorato)")
        combo5.Items.Add("Data")
        combo5.Items.Add("Ora (verrà ignorata)")
        combo5.Items.Add("Apertura")
        combo5.Items.Add("Massimo")
        combo5.Items.Add("Minimo")
        combo5.Items.Add("Chiusura")
        combo5.Items.Add("Volume")
        combo5.Items.Add("Open/Interest (verrà ignorato)")
        combo5.Items.Add("Descrizione Titolo")
        combo5.Items.Add(" ")
        combo5.Text = "Massimo"

        combo6.Items.Add("Ticker")
        combo6.Items.Add("Periodo (verrà ignorato)")
        combo6.Items.Add("Data")
        combo6.Items.Add("Ora (verrà ignorata)")
        combo6.Items.Add("Apertura")
        combo6.Items.Add("Massimo")
        combo6.Items.Add("Minimo")
        combo6.Items.Add("Chiusura")
        combo6.Items.Add("Volume")
        combo6.Items.Add("Open/Interest (verrà ignorato)")
        combo6.Items.Add("Descrizione Titolo")
        combo6.Items.Add(" ")
        combo6.Text = "Minimo"

        combo7.Items.Add("Ticker")
        combo7.Items.Add("Periodo (verrà ignorato)")
        combo7.Items.Add("Data")
        combo7.Items.Add("Ora (verrà ignorata)")
        combo7.Items.Add("Apertura")
        combo7.Items.Add("Massimo")
        combo7.Items.Add("Minimo")
        combo7.Items.Add("Chiusura")
        combo7.Items.Add("Volume")
        combo7.Items.Add("Open/Interest (verrà ignorato)")
        combo7.Items.Add("Descrizione Titolo")
        combo7.Items.Add(" ")
        combo7.Text = "Chiusura"

        combo8.Items.Add("Ticker")
        combo8.Items.Add("Periodo (verrà ignorato)")
        combo8.Items.Add("Data")
        combo8.Items.Add("Ora (verrà ignorata)")
        combo8.Items.Add("Apertura")
        combo8.Items.Add("Massimo")
        combo8.Items.Add("Minimo")
        combo8.Items.Add("Chiusura")
        combo8.Items.Add("Volume")
        combo8.Items.Add("Open/Interest (verrà ignorato)")
        combo8.Items.Add("Descrizione Titolo")
        combo8.Items.Add(" ")
        combo8.Text = "Volume"

        combo9.Items.Add("Ticker")
        combo9.Items.Add("Periodo (verrà ignorato)")
        combo9.Items.Add("Data")
        combo9.Items.Add("Ora (verrà ignorata)")
        combo9.Items.Add("Apertura")
        combo9.Items.Add("Massimo")
        combo9.Items.Add("Minimo")
        combo9.Items.Add("Chiusura")
        combo9.Items.Add("Volume")
        combo9.Items.Add("Open/Interest (verrà ignorato)")
        combo9.Items.Add("Descrizione Titolo")
        combo9.Items.Add(" ")
        combo9.Text = "Open/Interest (verrà ignorato)"

        combo10.Items.Add("Ticker")
        combo10.Items.Add("Periodo (verrà ignorato)")
        combo10.Items.Add("Data")
        combo10.Items.Add("Ora (verrà ignorata)")
        combo10.Items.Add("Apertura")
        combo10.Items.Add("Massimo")
        combo10.Items.Add("Minimo")
        combo10.Items.Add("Chiusura")
        combo10.Items.Add("Volume")
        combo10.Items.Add("Open/Interest (verrà ignorato)")
        combo10.Items.Add("Descrizione Titolo")
        combo10.Items.Add(" ")
        combo10.Text = "Descrizione Titolo"

        ' Date format choices for the text file, covering slash-separated, unseparated and
        ' dash-separated patterns; MM/dd/yy is the default.
        combod.Items.Add("MM/dd/yy")
        combod.Items.Add("MM/dd/yyyy")
        combod.Items.Add("dd/MM/yy")
        combod.Items.Add("dd/MM/yyyy")
        combod.Items.Add("yy/MM/dd")
        combod.Items.Add("yy/dd/MM")
        combod.Items.Add("yyyy/MM/dd")
        combod.Items.Add("yyyy/dd/MM")
        combod.Items.Add("MMddyy")
        combod.Items.Add("MMddyyyy")
        combod.Items.Add("ddMMyy")
        combod.Items.Add("ddMMyyyy")
        combod.Items.Add("yyMMdd")
        combod.Items.Add("yyddMM")
        combod.Items.Add("yyyyMMdd")
        combod.Items.Add("yyyyddMM")
        combod.Items.Add("dd-MMM-yy")
        combod.Items.Add("yyyy-MM-dd")
        combod.Text = "MM/dd/yy"

        ' Six ticker choices; carica_Click can later restore combot from the template as trimmed
        ' text.
        combot.Items.Add("Ticker 1")
        combot.Items.Add("Ticker 2")
        combot.Items.Add("Ticker 3")
        combot.Items.Add("Ticker 4")
        combot.Items.Add("Ticker 5")
        combot.Items.Add("Ticker 6")
        combot.Text = "Ticker 1"

        ' The extension filter and the delimiter are set to defaults here and start disabled,
        ' because the wizard opens in the folder mode, which uses neither.
        c_estensione.Items.Add("*.PRN")
        c_estensione.Items.Add("*.CSV")
        c_estensione.Items.Add("*.TXT")
        c_estensione.Items.Add("*.*")
        c_estensione.Text = "*.PRN"

        c_delimit.Items.Add(",")
        c_delimit.Items.Add(";")
        c_delimit.Text = ","

        l_estens.Enabled = False
        c_estensione.Enabled = False
        l_delimit.Enabled = False
        c_delimit.Enabled = False

        ' Both export range pickers start at the current moment and stay disabled until the export
        ' mode is chosen.
        t_expdal.Value = Now()
        t_expal.Value = Now()
        l_export0.Enabled = False
        l_export1.Enabled = False
        t_expdal.Enabled = False
        t_expal.Enabled = False

        ' This line is built inline rather than through TestCombo, which would return at once
        ' while attendi is still -1. With the defaults and a comma it reads "Es.: <ticker>, <per>,
        ' <date>, <time>, <open>, <high>, <low>, <close>, <vol>, <o/i>, <name>".
        l_head.Text = "Es.: " & header(combo0.SelectedIndex) & c_delimit.Text & " " & header(combo1.SelectedIndex) & c_delimit.Text & " " & header(combo2.SelectedIndex) & c_delimit.Text & " " & header(combo3.SelectedIndex) & c_delimit.Text & " " & header(combo4.SelectedIndex) & c_delimit.Text & " " & header(combo5.SelectedIndex) & c_delimit.Text & " " & header(combo6.SelectedIndex) & c_delimit.Text & " " & header(combo7.SelectedIndex) & c_delimit.Text & " " & header(combo8.SelectedIndex) & c_delimit.Text & " " & header(combo9.SelectedIndex) & c_delimit.Text & " " & header(combo10.SelectedIndex)

        ' Calling the first mode's handler directly applies the same checked and enabled states
        ' that a user click would. The check box defaults are set after that call.
        opti1a_Click(Nothing, Nothing)
        ch_tickname.Checked = False
        ch_creatit.Checked = True
        ch_expall.Checked = True
        ch_test.Checked = True
        ' From here on Not attendi is true, so every column change rebuilds the preview.
        attendi = 0
    End Sub
    ''' <summary>
    ''' The three mode handlers keep opti1a, opti1b and opti1c mutually exclusive by setting all
    ''' three Checked values, relabel the importa button, and enable only the controls their mode
    ''' reads. Load and carica_Click call them with Nothing arguments, which the handlers never
    ''' read.
    ''' </summary>
    Private Sub opti1a_Click(sender As System.Object, e As System.EventArgs) Handles opti1a.Click
        opti1a.Checked = True
        opti1b.Checked = False
        opti1c.Checked = False
        importa.Text = "Scegli la Cartella ed Importa"
        ch_creatit.Enabled = True
        ' The folder mode disables the text-column group, the date format, the ticker-name option,
        ' the extension and delimiter pickers, and the export range.
        gruppoascii.Enabled = False
        l_text21.Enabled = False
        combod.Enabled = False
        ch_tickname.Enabled = False
        ch_expall.Enabled = False
        ch_test.Enabled = True
        l_estens.Enabled = False
        c_estensione.Enabled = False
        l_delimit.Enabled = False
        c_delimit.Enabled = False
        l_export0.Enabled = False
        l_export1.Enabled = False
        t_expdal.Enabled = False
        t_expal.Enabled = False
    End Sub
    ''' <summary>
    ''' Single-file import enables the text layout controls, the extension and the delimiter, but
    ''' keeps ch_expall and the export date range disabled.
    ''' </summary>
    Private Sub opti1b_Click(sender As System.Object, e As System.EventArgs) Handles opti1b.Click
        opti1a.Checked = False
        opti1b.Checked = True
        opti1c.Checked = False
        importa.Text = "Scegli il file ed Importa"
        ch_creatit.Enabled = True
        gruppoascii.Enabled = True
        l_text21.Enabled = True
        combod.Enabled = True
        ch_tickname.Enabled = True
        ch_expall.Enabled = False
        ch_test.Enabled = True
        l_estens.Enabled = True
        c_estensione.Enabled = True
        l_delimit.Enabled = True
        c_delimit.Enabled = True
        l_export0.Enabled = False
        l_export1.Enabled = False
        t_expdal.Enabled = False
        t_expal.Enabled = False
    End Sub
    ''' <summary>
    ''' Export disables ch_creatit and ch_test. It is the only mode that enables ch_expall and the
    ''' from/to date pickers.
    ''' </summary>
    Private Sub opti1c_Click(sender As System.Object, e As System.EventArgs) Handles opti1c.Click
        opti1a.Checked = False
        opti1b.Checked = False
        opti1c.Checked = True
        importa.Text = "Scegli il Titolo da Esportare"
        ch_creatit.Enabled = False
        gruppoascii.Enabled = True
        l_text21.Enabled = True
        combod.Enabled = True
        ch_tickname.Enabled = True
        ch_expall.Enabled = True
        ' The caption depends on ch_expall as it stands at the moment of the click. When
        ' carica_Click selects this mode, the template's own ch_expall line has not been read yet,
        ' so the caption follows the box's earlier state.
        If ch_expall.Checked = True Then
            importa.Text = "Scegli un Titolo del Paniere da Esportare"
        Else
            importa.Text = "Scegli il Titolo da Esportare"
        End If
        ch_test.Enabled = False
        l_estens.Enabled = True
        c_estensione.Enabled = True
        l_delimit.Enabled = True
        c_delimit.Enabled = True
        l_export0.Enabled = True
        l_export1.Enabled = True
        t_expdal.Enabled = True
        t_expal.Enabled = True
    End Sub
    ''' <summary>
    ''' Moves forward one page but never past 4, then recomputes both buttons from nscheda: Indietro
    ''' is enabled above page 1, and avanti is enabled below page 4. For example, a click on page 3
    ''' moves to page 4, enables Indietro and disables avanti.
    ''' </summary>
    Private Sub avanti_Click(sender As System.Object, e As System.EventArgs) Handles avanti.Click
        If nscheda < 4 Then
            nscheda += 1
        End If
        If nscheda > 1 Then
            Indietro.Enabled = True
        Else
            Indietro.Enabled = False
        End If
        If nscheda < 4 Then
            avanti.Enabled = True
        Else
            avanti.Enabled = False
        End If
        ' One panel is placed at Left 3 and the other three at Left 1000, so the page shown is
        ' chosen by position rather than by Visible. The l_prop caption is rebuilt with the page
        ' number and that page's title.
        If nscheda = 1 Then
            l_prop.Text = "Scheda " & Trim(Str(nscheda)) & " di 4:   Benvenuto nel Wizard per l'Import/Export dei Dati Storici !!!"
            p01Benvenuto.Left = 3
            p02Selezione.Left = 1000
            p03Campiascii.Left = 1000
            p04Conclusione.Left = 1000
        ElseIf nscheda = 2 Then
            l_prop.Text = "Scheda " & Trim(Str(nscheda)) & " di 4:   Seleziona l'Operazione da eseguire"
            p01Benvenuto.Left = 1000
            p02Selezione.Left = 3
            p03Campiascii.Left = 1000
            p04Conclusione.Left = 1000
        ElseIf nscheda = 3 Then
            l_prop.Text = "Scheda " & Trim(Str(nscheda)) & " di 4:   Definisci il File di Testo ASCII"
            p01Benvenuto.Left = 1000
            p02Selezione.Left = 1000
            p03Campiascii.Left = 3
            p04Conclusione.Left = 1000
        ElseIf nscheda = 4 Then
            l_prop.Text = "Scheda " & Trim(Str(nscheda)) & " di 4:   Parametri ed esecuzione dell'Operazione"
            p01Benvenuto.Left = 1000
            p02Selezione.Left = 1000
            p03Campiascii.Left = 1000
            p04Conclusione.Left = 3
        End If
    End Sub
    ''' <summary>
    ''' Mirrors avanti_Click: moves back one page but never below 1, then applies the same button
    ''' and panel rules. From page 2 it returns to page 1 and disables Indietro.
    ''' </summary>
    Private Sub Indietro_Click(sender As System.Object, e As System.EventArgs) Handles Indietro.Click
        If nscheda > 1 Then
            nscheda -= 1
        End If
        If nscheda > 1 Then
            Indietro.Enabled = True
        Else
            Indietro.Enabled = False
        End If
        If nscheda < 4 Then
            avanti.Enabled = True
        Else
            avanti.Enabled = False
        End If
        ' This is the same panel and title table as in avanti_Click, so any change to page titles
        ' or positions has to be made in both handlers.
        If nscheda = 1 Then
            l_prop.Text = "Scheda " & Trim(Str(nscheda)) & " di 4:   Benvenuto nel Wizard per l'Import/Export dei Dati Storici !!!"
            p01Benvenuto.Left = 3
            p02Selezione.Left = 1000
            p03Campiascii.Left = 1000
            p04Conclusione.Left = 1000
        ElseIf nscheda = 2 Then
            l_prop.Text = "Scheda " & Trim(Str(nscheda)) & " di 4:   Seleziona l'Operazione da eseguire"
            p01Benvenuto.Left = 1000
            p02Selezione.Left = 3
            p03Campiascii.Left = 1000
            p04Conclusione.Left = 1000
        ElseIf nscheda = 3 Then
            l_prop.Text = "Scheda " & Trim(Str(nscheda)) & " di 4:   Definisci il File di Testo ASCII"
            p01Benvenuto.Left = 1000
            p02Selezione.Left = 1000
            p03Campiascii.Left = 3
            p04Conclusione.Left = 1000
        ElseIf nscheda = 4 Then
            l_prop.Text = "Scheda " & Trim(Str(nscheda)) & " di 4:   Parametri ed esecuzione dell'Operazione"
            p01Benvenuto.Left = 1000
            p02Selezione.Left = 1000
            p03Campiascii.Left = 1000
            p04Conclusione.Left = 3
        End If
    End Sub
    Private Sub ButtonChiudi_Click(sender As System.Object, e As System.EventArgs) Handles ButtonChiudi.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Restores the wizard's options from a .wie template picked in a dialog that opens in the
    ''' Modelli folder under path_db. path_db is joined to that folder name without a separator, so
    ''' it must already end with one.
    ''' </summary>
    Private Sub carica_Click(sender As System.Object, e As System.EventArgs) Handles carica.Click
        ' Multiselect is off, so FileName holds the single chosen template.
        Dim finestra As New OpenFileDialog
        Dim nomefile, riga As String
        finestra.Title = "Carica le opzioni del Wizard di Import/Export da Modello ..."
        finestra.InitialDirectory = path_db & "Modelli"
        finestra.AddExtension = True
        finestra.DefaultExt = "wie"
        finestra.Multiselect = False
        finestra.Filter = "File Modello Wizard I/E (*.wie)|*.wie"

        ' Cancelling the dialog leaves every control unchanged.
        If finestra.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

            nomefile = finestra.FileName
            ' The reader is opened before the Try block, so the Finally block runs only once the
            ' file is open.
            Dim test_tx As System.IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(nomefile)
            Try

            ' The template holds one setting per line in this fixed order: mode, the eleven column
            ' meanings, date format, ticker, ch_creatit, ch_expall, ch_test, extension, delimiter
            ' and ch_tickname. Each read is guarded by EndOfStream, so a short file sets only the
            ' leading settings and leaves the rest as they were.
            If Not test_tx.EndOfStream Then
                riga = test_tx.ReadLine
                ' A trimmed mode line of "0", "1" or "2" replays the matching mode click so that
                ' enabled states follow; any other value keeps the current mode.
                If Trim(riga) = "0" Then
                    opti1a_Click(Nothing, Nothing)
                ElseIf Trim(riga) = "1" Then
                    opti1b_Click(Nothing, Nothing)
                ElseIf Trim(riga) = "2" Then
                    opti1c_Click(Nothing, Nothing)
                End If
            End If
            If Not test_tx.EndOfStream Then
                riga = test_tx.ReadLine
                ' Column lines pass through DeAccent and are assigned as combo text. When a line
                ' selects a different item, SelectedIndexChanged rebuilds the preview, since
                ' attendi is 0 after Load. Unlike the other text lines, these are not trimmed,
                ' which keeps the single-space blank choice intact.
                combo0.Text = DeAccent(riga)
            End If
            If Not test_tx.EndOfStream Then
                riga = test_tx.ReadLine
                combo1.Text = DeAccent(riga)
            End If
            If Not test_tx.EndOfStream Then
                riga = test_tx.ReadLine
                combo2.Text = DeAccent(riga)
            End If
            If Not test_tx.EndOfStream Then
                riga = test_tx.ReadLine
                combo3.Text = DeAccent(riga)
            End If
            If Not test_tx.EndOfStream Then
                riga = test_tx.ReadLine
                combo4.Text = DeAccent(riga)
            End If
            If Not test_tx.EndOfStream Then
                riga = test_tx.ReadLine
                combo5.Text = DeAccent(riga)
            End If
            If Not test_tx.EndOfStream Then
                riga = test_tx.ReadLine
                combo6.Text = DeAccent(riga)
            End If
            If Not test_tx.EndOfStream Then
                riga = test_tx.ReadLine
                combo7.Text = DeAccent(riga)
            End If
            If Not test_tx.EndOfStream Then
                riga = test_tx.ReadLine
                combo8.Text = DeAccent(riga)
            End If
            If Not test_tx.EndOfStream Then
                riga = test_tx.ReadLine
                combo9.Text = DeAccent(riga)
            End If
            If Not test_tx.EndOfStream Then
                riga = test_tx.ReadLine
                combo10.Text = DeAccent(riga)
            End If
            If Not test_tx.EndOfStream Then
                riga = test_tx.ReadLine
                ' The date format and ticker lines are trimmed before they are assigned.
                combod.Text = Trim(riga)
            End If
            If Not test_tx.EndOfStream Then
                riga = test_tx.ReadLine
                combot.Text = Trim(riga)
            End If
            If Not test_tx.EndOfStream Then
                riga = test_tx.ReadLine
                ' A flag line counts as checked only when its trimmed text is exactly "1"; "0", an
                ' empty line or anything else unchecks the box.
                If Trim(riga) = "1" Then
                    ch_creatit.Checked = True
                Else
                    ch_creatit.Checked = False
                End If
            End If
            If Not test_tx.EndOfStream Then
                riga = test_tx.ReadLine
                If Trim(riga) = "1" Then
                    ch_expall.Checked = True
                Else
                    ch_expall.Checked = False
                End If
            End If
            If Not test_tx.EndOfStream Then
                riga = test_tx.ReadLine
                If Trim(riga) = "1" Then
                    ch_test.Checked = True
                Else
                    ch_test.Checked = False
                End If
            End If
            If Not test_tx.EndOfStream Then
                riga = test_tx.ReadLine
                ' The extension and delimiter lines are trimmed before assignment, so a stored " ;
                ' " becomes ";".
                c_estensione.Text = Trim(riga)
            End If
            If Not test_tx.EndOfStream Then
                riga = test_tx.ReadLine
                c_delimit.Text = Trim(riga)
            End If
            If Not test_tx.EndOfStream Then
                riga = test_tx.ReadLine
                If Trim(riga) = "1" Then
                    ch_tickname.Checked = True
                Else
                    ch_tickname.Checked = False
                End If
            End If
            ' The reader is closed after every field has been read, or when reading stops early.
            Finally
                test_tx.Close()
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the string one character at a time, replacing every question mark (character code
    ''' 63) with à and copying all other characters. For example, "Periodo (verr? ignorato)" becomes
    ''' "Periodo (verrà ignorato)", which matches the combo item. An empty input skips the loop and
    ''' returns an empty string.
    ''' </summary>
    Private Function DeAccent(ByVal strriga As String) As String
        Dim chr1, contatore As String
        contatore = ""
        For j = 1 To Len(strriga)
            chr1 = Mid(strriga, j, 1)
            If Asc(chr1) = 63 Then
                contatore = contatore & "à"
            Else
                contatore = contatore & chr1
            End If
        Next j
        Return contatore
    End Function
    ''' <summary>
    ''' Each column combo's handler forwards to TestCombo, so any mapping change redraws the whole
    ''' sample line.
    ''' </summary>
    Private Sub combo0_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles combo0.SelectedIndexChanged
        Call TestCombo()
    End Sub
    ''' <summary>
    ''' Rebuilds l_head from scratch from the eleven combos in order, and does nothing while attendi
    ''' is -1 during Load. A mapped column adds its header token, the delimiter and a space, while a
    ''' blank column adds a space and the delimiter. For example, with combo1 blank and a comma
    ''' delimiter, the line begins "Es.: &lt;ticker&gt;,  ,&lt;date&gt;, ".
    ''' </summary>
    Private Sub TestCombo()
        If Not attendi Then
            l_head.Text = "Es.: "
            ' A column counts as blank when its Text is a single space, the last combo item. This
            ' branch writes the blank form directly instead of going through header(11).
            If combo0.Text <> " " Then
                l_head.Text &= header(combo0.SelectedIndex) & c_delimit.Text & " "
            Else
                l_head.Text &= " " & c_delimit.Text
            End If
            If combo1.Text <> " " Then
                l_head.Text &= header(combo1.SelectedIndex) & c_delimit.Text & " "
            Else
                l_head.Text &= " " & c_delimit.Text
            End If
            If combo2.Text <> " " Then
                l_head.Text &= header(combo2.SelectedIndex) & c_delimit.Text & " "
            Else
                l_head.Text &= " " & c_delimit.Text
            End If
            If combo3.Text <> " " Then
                l_head.Text &= header(combo3.SelectedIndex) & c_delimit.Text & " "
            Else
                l_head.Text &= " " & c_delimit.Text
            End If
            If combo4.Text <> " " Then
                l_head.Text &= header(combo4.SelectedIndex) & c_delimit.Text & " "
            Else
                l_head.Text &= " " & c_delimit.Text
            End If
            If combo5.Text <> " " Then
                l_head.Text &= header(combo5.SelectedIndex) & c_delimit.Text & " "
            Else
                l_head.Text &= " " & c_delimit.Text
            End If
            If combo6.Text <> " " Then
                l_head.Text &= header(combo6.SelectedIndex) & c_delimit.Text & " "
            Else
                l_head.Text &= " " & c_delimit.Text
            End If
            If combo7.Text <> " " Then
                l_head.Text &= header(combo7.SelectedIndex) & c_delimit.Text & " "
            Else
                l_head.Text &= " " & c_delimit.Text
            End If
            If combo8.Text <> " " Then
                l_head.Text &= header(combo8.SelectedIndex) & c_delimit.Text & " "
            Else
                l_head.Text &= " " & c_delimit.Text
            End If
            If combo9.Text <> " " Then
                l_head.Text &= header(combo9.SelectedIndex) & c_delimit.Text & " "
            Else
                l_head.Text &= " " & c_delimit.Text
            End If
            ' The last column adds no trailing delimiter, whether it is mapped or blank.
            If combo10.Text <> " " Then
                l_head.Text &= header(combo10.SelectedIndex)
            Else
                l_head.Text &= " "
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same forwarding as combo0's handler; all eleven handlers must stay wired for the preview to
    ''' track every column.
    ''' </summary>
    Private Sub combo1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles combo1.SelectedIndexChanged
        Call TestCombo()
    End Sub
    Private Sub combo2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles combo2.SelectedIndexChanged
        Call TestCombo()
    End Sub
    Private Sub combo3_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles combo3.SelectedIndexChanged
        Call TestCombo()
    End Sub
    Private Sub combo4_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles combo4.SelectedIndexChanged
        Call TestCombo()
    End Sub
    Private Sub combo5_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles combo5.SelectedIndexChanged
        Call TestCombo()
    End Sub
    Private Sub combo6_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles combo6.SelectedIndexChanged
        Call TestCombo()
    End Sub
    Private Sub combo7_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles combo7.SelectedIndexChanged
        Call TestCombo()
    End Sub
    Private Sub combo8_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles combo8.SelectedIndexChanged
        Call TestCombo()
    End Sub
    Private Sub combo9_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles combo9.SelectedIndexChanged
        Call TestCombo()
    End Sub
    Private Sub combo10_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles combo10.SelectedIndexChanged
        Call TestCombo()
    End Sub
End Class
