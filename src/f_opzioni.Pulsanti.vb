' Handles the buttons of the options form: pickers for the Metastock folder and the Excel import
' file, saving and loading of text model files, editing of the ticker-bar list, color and chart
' sub-dialogs, and the twelve linear-chart title slots. Values move between the form's controls,
' the shared PreferenzeGenerali object and plain text files that hold one value per line, mostly
' under path_db & "Modelli". Titles are stored in files by their Titoli RN. The ticker-bar list
' box shows each one as a 20-character padded ticker followed by the name, and saving recovers the
' ticker from those first 20 characters. Choosing a title depends on f_scegli leaving its choice
' in the shared rntitolo, where 0 means nothing was chosen.
Imports System.Data.OleDb
Imports System.Math
Partial Public Class f_opzioni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CheckedChanged fires both when the option is checked and when it is unchecked, and this
    ''' handler disables the recent-data group either way, so re-enabling it must come from
    ''' elsewhere.
    ''' </summary>
    Private Sub r_importadef_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r_importadef.CheckedChanged
        g_datirecenti.Enabled = False
    End Sub

    ''' <summary>
    ''' Opens on the current Metastock folder. Only on OK is the choice written to
    ''' PreferenzeGenerali and mirrored in t_pathms; cancelling leaves both untouched.
    ''' </summary>
    Private Sub sfogliams_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sfogliams.Click
        Dim fdlg As New System.Windows.Forms.FolderBrowserDialog
        fdlg.Description = "Apri una cartella contenente dei File Metastock ..."
        fdlg.SelectedPath = PreferenzeGenerali.MetastockCartellaPrincipale
        fdlg.ShowNewFolderButton = False
        ' These calls process pending window messages before the modal folder dialog opens.
        Application.DoEvents()
        Application.DoEvents()
        Application.DoEvents()

        If fdlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Application.DoEvents()
            Application.DoEvents()
            Application.DoEvents()
            ' The preference is updated before the text box, so both hold the same path once the
            ' handler ends.
            PreferenzeGenerali.MetastockCartellaPrincipale = fdlg.SelectedPath
            Application.DoEvents()
            Application.DoEvents()
            Application.DoEvents()

            t_pathms.Text = fdlg.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' The dialog starts in the Import\Excel folder under path_db, so path_db is expected to end
    ''' with a path separator.
    ''' </summary>
    Private Sub sfogliaexcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sfogliaexcel.Click
        Dim fdlg As New System.Windows.Forms.OpenFileDialog
        fdlg.Title = "Seleziona un File Excel per l'aggiornamento Dati ..."
        fdlg.InitialDirectory = path_db & "Import\Excel"
        fdlg.AddExtension = True
        fdlg.DefaultExt = "xls"
        fdlg.Multiselect = False
        ' Entries are description|pattern pairs: the first filter shows only .xls files, and the
        ' second matches any extension that starts with .xl.
        fdlg.Filter = "File di Microsoft Excel (*.xls)|*.xls|Titti i File di Excel (*.xl*)|*.xl*"

        If fdlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            t_fileexcel.Text = fdlg.FileName
        Else
            t_fileexcel.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Loads a .mex model into the eight Excel column fields, one line per field, in the order
    ''' ticker, date, close, diff, open, min, max, volume. This is the order salvamodexcel writes. A
    ''' shorter file fills only the first fields and leaves the others as they were.
    ''' </summary>
    Private Sub caricamodexcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles caricamodexcel.Click
        Dim fdlg As New System.Windows.Forms.OpenFileDialog
        Dim nomefilein As String
        Dim filein As System.IO.StreamReader
        fdlg.Title = "Carica Definizione Excel da File Modello ..."
        fdlg.InitialDirectory = path_db & "Modelli"
        fdlg.AddExtension = True
        fdlg.DefaultExt = "mex"
        fdlg.Multiselect = False
        fdlg.Filter = "File Modello per File Excel (*.mex)|*.mex"
        If fdlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            nomefilein = fdlg.FileName
            filein = My.Computer.FileSystem.OpenTextFileReader(nomefilein)
            ' legge
            If Not (filein.EndOfStream) Then c_colticker.Text = filein.ReadLine()
            If Not (filein.EndOfStream) Then c_coldata.Text = filein.ReadLine()
            If Not (filein.EndOfStream) Then c_colclose.Text = filein.ReadLine()
            If Not (filein.EndOfStream) Then c_coldiff.Text = filein.ReadLine()
            If Not (filein.EndOfStream) Then c_colopen.Text = filein.ReadLine()
            If Not (filein.EndOfStream) Then c_colmin.Text = filein.ReadLine()
            If Not (filein.EndOfStream) Then c_colmax.Text = filein.ReadLine()
            If Not (filein.EndOfStream) Then c_colvol.Text = filein.ReadLine()
            filein.Close()
        End If
    End Sub

    ''' <summary>
    ''' Writes the eight Excel column fields, one per line, in the order caricamodexcel reads them
    ''' back.
    ''' </summary>
    Private Sub salvamodexcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvamodexcel.Click
        Dim fdlg As New System.Windows.Forms.SaveFileDialog
        Dim stringa, nomefileout As String
        fdlg.Title = "Salva Definizione Excel su File Modello ..."
        fdlg.InitialDirectory = path_db & "Modelli"
        fdlg.AddExtension = True
        fdlg.DefaultExt = "mex"
        fdlg.OverwritePrompt = True
        fdlg.Filter = "File Modello per File Excel (*.mex)|*.mex"
        If fdlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            nomefileout = fdlg.FileName
            ' The old file is deleted first because WriteAllText below is called with append set
            ' to True. Without the delete, the new lines would follow the old ones, and loading
            ' would read the old definition.
            If My.Computer.FileSystem.FileExists(nomefileout) Then
                Kill(nomefileout)
            End If
            stringa = ""
            ' This assignment replaces the empty start value; each following line appends one
            ' field and a line break, so the file ends with a line break.
            stringa = c_colticker.Text & vbNewLine
            stringa = stringa & c_coldata.Text & vbNewLine
            stringa = stringa & c_colclose.Text & vbNewLine
            stringa = stringa & c_coldiff.Text & vbNewLine
            stringa = stringa & c_colopen.Text & vbNewLine
            stringa = stringa & c_colmin.Text & vbNewLine
            stringa = stringa & c_colmax.Text & vbNewLine
            stringa = stringa & c_colvol.Text & vbNewLine
            My.Computer.FileSystem.WriteAllText(nomefileout, stringa, True)
        End If
    End Sub

    ''' <summary>
    ''' Saves the ticker bar as a list of Titoli RN values. Each list item starts with its ticker
    ''' padded to 20 characters, as built by caricalistat and aggiungititolo. The ticker is looked
    ''' up in the column named by c_ntickerbar, and the matching RN is written. Items with no
    ''' matching row are left out of the file without notice.
    ''' </summary>
    Private Sub salvalistat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles salvalistat.Click
        Dim fdlg As New System.Windows.Forms.SaveFileDialog
        Dim comando As OleDbCommand
        Dim adapter As OleDbDataAdapter
        Dim dss As DataSet
        Dim i As Integer
        Dim stringa, nomefileout As String
        fdlg.Title = "Salva Lista Titoli su File Modello ..."
        fdlg.InitialDirectory = path_db & "Modelli"
        fdlg.AddExtension = True
        fdlg.DefaultExt = "mbt"
        fdlg.OverwritePrompt = True
        fdlg.Filter = "File Modello per Barra Ticker (*.mbt)|*.mbt"
        If fdlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            nomefileout = fdlg.FileName
            ' Deleting first matters because the write below appends. The saved file therefore
            ' holds only the current list.
            If My.Computer.FileSystem.FileExists(nomefileout) Then
                Kill(nomefileout)
            End If
            stringa = ""
            ' Scrive
            If listtitbarra.Items.Count > 0 Then
                For i = 0 To listtitbarra.Items.Count - 1
                    'TROVA IL RECORD DEL TITOLO SELEZIONATO
                    comando = New OleDbCommand()
                    comando.Connection = DBConnessione2
                    comando.CommandType = CommandType.Text
                    ' The column name comes from c_ntickerbar, so it must name a column of Titoli
                    ' or Fill raises an error. The ticker value is bound to the positional "?"
                    ' parameter.
                    cmdsql = "SELECT RN FROM Titoli WHERE " & c_ntickerbar.Text & "=?"
                    comando.CommandText = cmdsql
                    ' For example, the item "ENI" followed by padding and then the name gives
                    ' "ENI" after Mid takes the first 20 characters and Trim removes the padding.
                    comando.Parameters.AddWithValue("?", Trim(Mid(listtitbarra.Items(i), 1, 20)))
                    adapter = New OleDbDataAdapter
                    adapter.SelectCommand = comando
                    dss = New DataSet()
                    adapter.Fill(dss)
                    ' When several rows share the ticker, only the RN of the first row returned is
                    ' saved.
                    If dss.Tables(0).Rows.Count > 0 Then
                        ' Str puts a leading space before positive numbers, so Trim turns " 42"
                        ' into "42" and each file line holds only the digits.
                        stringa = stringa & Trim(Str(dss.Tables(0).Rows(0).Item(0))) & vbNewLine
                    End If
                    dss = Nothing
                    adapter = Nothing
                    comando = Nothing
                Next i
            End If
            ' When the list is empty, stringa is still "", so an empty file is written.
            My.Computer.FileSystem.WriteAllText(nomefileout, stringa, True)
        End If
    End Sub

    ''' <summary>
    ''' Reads an .mbt file of RN values, looks each one up in Titoli, and rebuilds the ticker-bar
    ''' list in file order. The list is cleared as soon as a file is chosen, so a file whose RNs do
    ''' not match any row leaves the list empty.
    ''' </summary>
    Private Sub caricalistat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles caricalistat.Click
        Dim fdlg As New System.Windows.Forms.OpenFileDialog
        Dim nomefilein As String
        Dim filein As System.IO.StreamReader
        Dim comando As OleDbCommand
        Dim adapter As OleDbDataAdapter
        Dim dss As DataSet
        Dim rn As Long
        fdlg.Title = "Carica Lista Titoli da File Modello ..."
        fdlg.InitialDirectory = path_db & "Modelli"
        fdlg.AddExtension = True
        fdlg.DefaultExt = "mbt"
        fdlg.Multiselect = False
        fdlg.Filter = "File Modello per Barra Ticker (*.mbt)|*.mbt"
        If fdlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            nomefilein = fdlg.FileName
            listtitbarra.Items.Clear()
            filein = My.Computer.FileSystem.OpenTextFileReader(nomefilein)
            ' The outer Try/Finally closes the reader even when a database error escapes the
            ' per-line handler.
            Try
            ' legge
            While Not (filein.EndOfStream)
                Try
                    ' rn is reset before each conversion. A line that CType cannot turn into a
                    ' Long, such as an empty line or text, raises InvalidCastException, which
                    ' skips that line and goes on to the next.
                    rn = 0
                    rn = CType(filein.ReadLine(), Long)
                    ' cerca il titolo
                    'TROVA IL RECORD DEL TITOLO SELEZIONATO
                    comando = New OleDbCommand()
                    comando.Connection = DBConnessione2
                    comando.CommandType = CommandType.Text
                    ' Column 3 of the result is the ticker column named in c_ntickerbar, and
                    ' column 0 is the name. Only these two are used to build the list item.
                    cmdsql = "SELECT Nome, Tipo, Paniere, " & c_ntickerbar.Text & " FROM Titoli WHERE RN=" & Trim(Str(rn))
                    comando.CommandText = cmdsql
                    adapter = New OleDbDataAdapter
                    adapter.SelectCommand = comando
                    dss = New DataSet()
                    adapter.Fill(dss)
                    If dss.Tables(0).Rows.Count > 0 Then
                        ' Builds the display text. The ticker is padded with 20 spaces and cut to
                        ' 20 characters, then a space and the name are added. For example, "ENI"
                        ' becomes "ENI" plus 17 spaces, then " " and the name. salvalistat relies
                        ' on this fixed-width prefix.
                        listtitbarra.Items.Add(Mid(dss.Tables(0).Rows(0).Item(3) + "                    ", 1, 20) + " " + dss.Tables(0).Rows(0).Item(0))
                    End If
                    dss = Nothing
                    adapter = Nothing
                    comando = Nothing
                Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                    MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                Catch ex As InvalidCastException
                    ' A line that is not a number is skipped.
                End Try
            End While
            Finally
                filein.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected title up by one. The item is removed and inserted again at i - 1, then
    ''' reselected, so repeated clicks keep moving the same title. The first item (i = 0) stays
    ''' where it is.
    ''' </summary>
    Private Sub muovisu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muovisu.Click
        Dim i As Integer
        Dim titolo As String
        If listtitbarra.SelectedItems.Count <> 0 Then
            titolo = CType(listtitbarra.SelectedItem, String)
            i = listtitbarra.SelectedIndex
            If i > 0 Then
                listtitbarra.Items.RemoveAt(i)
                listtitbarra.Items.Insert(i - 1, titolo)
                listtitbarra.SelectedIndex = i - 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of muovisu. The title moves down by one, and the last item (i = Count - 1) stays
    ''' where it is.
    ''' </summary>
    Private Sub muovigiu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muovigiu.Click
        Dim i As Integer
        Dim titolo As String
        If listtitbarra.SelectedItems.Count <> 0 Then
            titolo = CType(listtitbarra.SelectedItem, String)
            i = listtitbarra.SelectedIndex
            If i < (listtitbarra.Items.Count - 1) Then
                listtitbarra.Items.RemoveAt(i)
                listtitbarra.Items.Insert(i + 1, titolo)
                listtitbarra.SelectedIndex = i + 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Remove works by value, so it deletes the first item equal to the selected text.
    ''' </summary>
    Private Sub eliminatitolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles eliminatitolo.Click
        If listtitbarra.SelectedItems.Count <> 0 Then
            listtitbarra.Items.Remove(listtitbarra.SelectedItem)
        End If
    End Sub

    ''' <summary>
    ''' Adds one title chosen in f_scegli to the end of the ticker bar, in the same 20-character
    ''' format as caricalistat so that salvalistat can parse it. If rntitolo matches no row, for
    ''' example when it is 0, the query returns nothing and the list is unchanged. Titles already in
    ''' the list can be added again.
    ''' </summary>
    Private Sub aggiungititolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aggiungititolo.Click
        Dim fdlg As New System.Windows.Forms.OpenFileDialog
        Dim comando As OleDbCommand
        Dim adapter As OleDbDataAdapter
        Dim dss As DataSet
        Dim rn As Long

        ' f_scegli is shown modally, so rntitolo is read only after the dialog has closed.
        f_scegli.ShowDialog()
        rn = rntitolo

        comando = New OleDbCommand()
        comando.Connection = DBConnessione2
        comando.CommandType = CommandType.Text
        cmdsql = "SELECT Nome, Tipo, Paniere, " & c_ntickerbar.Text & " FROM Titoli WHERE RN=" & Trim(Str(rn))
        comando.CommandText = cmdsql
        adapter = New OleDbDataAdapter
        adapter.SelectCommand = comando
        dss = New DataSet()
        adapter.Fill(dss)
        If dss.Tables(0).Rows.Count > 0 Then
            listtitbarra.Items.Add(Mid(dss.Tables(0).Rows(0).Item(3) + "                    ", 1, 20) + " " + dss.Tables(0).Rows(0).Item(0))
        End If
        dss = Nothing
        adapter = Nothing
        comando = Nothing
    End Sub

    ''' <summary>
    ''' The button's BackColor both stores and shows the chosen color. The dialog opens on the
    ''' current color, and cancelling keeps it.
    ''' </summary>
    Private Sub Colort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Colort.Click
        Dim Cldialog As New ColorDialog()
        Cldialog.AllowFullOpen = True
        Cldialog.ShowHelp = True
        Cldialog.Color = Colort.BackColor
        If (Cldialog.ShowDialog()) = Windows.Forms.DialogResult.OK Then
            Colort.BackColor = Cldialog.Color
        End If
    End Sub

    ''' <summary>
    ''' Same swatch behavior as Colort, for the Colorf button.
    ''' </summary>
    Private Sub Colorf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Colorf.Click
        Dim Cldialog As New ColorDialog()
        Cldialog.AllowFullOpen = True
        Cldialog.ShowHelp = True
        Cldialog.Color = Colorf.BackColor
        If (Cldialog.ShowDialog()) = Windows.Forms.DialogResult.OK Then
            Colorf.BackColor = Cldialog.Color
        End If
    End Sub

    ''' <summary>
    ''' The shared GraficoScreenDefault is set before the modal form opens, since no other value is
    ''' passed to it here. This button sets it to 1, and buttlayoutf sets it to 2.
    ''' </summary>
    Private Sub buttlayoutt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttlayoutt.Click
        Dim fff As New f_editoptgra2
        PreferenzeGenerali.GraficoScreenDefault = 1
        fff.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same as buttlayoutt, but opens the layout editor with GraficoScreenDefault set to 2.
    ''' </summary>
    Private Sub buttlayoutf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttlayoutf.Click
        Dim fff As New f_editoptgra2
        PreferenzeGenerali.GraficoScreenDefault = 2
        fff.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same pattern as the layout buttons, but for f_editoptgra: 1 is set here and 2 in buttcolorf,
    ''' always before ShowDialog.
    ''' </summary>
    Private Sub buttcolort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttcolort.Click
        Dim fff As New f_editoptgra
        PreferenzeGenerali.GraficoScreenDefault = 1
        fff.ShowDialog()
    End Sub

    Private Sub buttcolorf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttcolorf.Click
        Dim fff As New f_editoptgra
        PreferenzeGenerali.GraficoScreenDefault = 2
        fff.ShowDialog()
    End Sub

    ''' <summary>
    ''' GraficoTitoli goes through the shared OptGraficoAvanzato. It is assigned before the modal
    ''' dialog opens and assigned back after it closes, whatever the dialog result, so any value
    ''' left in OptGraficoAvanzato becomes the new preference.
    ''' </summary>
    Private Sub buttvisualt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttvisualt.Click
        Dim fff As New f_editoptvis
        OptGraficoAvanzato = PreferenzeGenerali.GraficoTitoli
        fff.ShowDialog()
        PreferenzeGenerali.GraficoTitoli = OptGraficoAvanzato
    End Sub

    ''' <summary>
    ''' Same round trip as buttvisualt, but for GraficoFondi.
    ''' </summary>
    Private Sub buttvisualf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttvisualf.Click
        Dim fff As New f_editoptvis
        OptGraficoAvanzato = PreferenzeGenerali.GraficoFondi
        fff.ShowDialog()
        PreferenzeGenerali.GraficoFondi = OptGraficoAvanzato
    End Sub

    ''' <summary>
    ''' Fills title slot 1 from f_scegli. When rntitolo is 0, the text box is cleared and the
    ''' preference is set to 0. Otherwise the name comes from GetNameTitolo, and the RN is stored.
    ''' ScegliT2 through ScegliT12 repeat this, each with its own text box and LineareTitolo
    ''' preference.
    ''' </summary>
    Private Sub ScegliT1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScegliT1.Click
        f_scegli.ShowDialog()
        If rntitolo = 0 Then
            t_Titolo1.Text = ""
            PreferenzeGenerali.LineareTitolo1 = 0
        Else
            t_Titolo1.Text = GetNameTitolo(rntitolo)
            PreferenzeGenerali.LineareTitolo1 = rntitolo
        End If
    End Sub

    Private Sub ScegliT2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScegliT2.Click
        f_scegli.ShowDialog()
        If rntitolo = 0 Then
            t_Titolo2.Text = ""
            PreferenzeGenerali.LineareTitolo2 = 0
        Else
            t_Titolo2.Text = GetNameTitolo(rntitolo)
            PreferenzeGenerali.LineareTitolo2 = rntitolo
        End If
    End Sub

    Private Sub ScegliT3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScegliT3.Click
        f_scegli.ShowDialog()
        If rntitolo = 0 Then
            t_Titolo3.Text = ""
            PreferenzeGenerali.LineareTitolo3 = 0
        Else
            t_Titolo3.Text = GetNameTitolo(rntitolo)
            PreferenzeGenerali.LineareTitolo3 = rntitolo
        End If
    End Sub

    Private Sub ScegliT4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScegliT4.Click
        f_scegli.ShowDialog()
        If rntitolo = 0 Then
            t_Titolo4.Text = ""
            PreferenzeGenerali.LineareTitolo4 = 0
        Else
            t_Titolo4.Text = GetNameTitolo(rntitolo)
            PreferenzeGenerali.LineareTitolo4 = rntitolo
        End If
    End Sub

    Private Sub ScegliT5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScegliT5.Click
        f_scegli.ShowDialog()
        If rntitolo = 0 Then
            t_Titolo5.Text = ""
            PreferenzeGenerali.LineareTitolo5 = 0
        Else
            t_Titolo5.Text = GetNameTitolo(rntitolo)
            PreferenzeGenerali.LineareTitolo5 = rntitolo
        End If
    End Sub

    Private Sub ScegliT6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScegliT6.Click
        f_scegli.ShowDialog()
        If rntitolo = 0 Then
            t_Titolo6.Text = ""
            PreferenzeGenerali.LineareTitolo6 = 0
        Else
            t_Titolo6.Text = GetNameTitolo(rntitolo)
            PreferenzeGenerali.LineareTitolo6 = rntitolo
        End If
    End Sub

    Private Sub ScegliT7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScegliT7.Click
        f_scegli.ShowDialog()
        If rntitolo = 0 Then
            t_Titolo7.Text = ""
            PreferenzeGenerali.LineareTitolo7 = 0
        Else
            t_Titolo7.Text = GetNameTitolo(rntitolo)
            PreferenzeGenerali.LineareTitolo7 = rntitolo
        End If
    End Sub

    Private Sub ScegliT8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScegliT8.Click
        f_scegli.ShowDialog()
        If rntitolo = 0 Then
            t_Titolo8.Text = ""
            PreferenzeGenerali.LineareTitolo8 = 0
        Else
            t_Titolo8.Text = GetNameTitolo(rntitolo)
            PreferenzeGenerali.LineareTitolo8 = rntitolo
        End If
    End Sub

    Private Sub ScegliT9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScegliT9.Click
        f_scegli.ShowDialog()
        If rntitolo = 0 Then
            t_Titolo9.Text = ""
            PreferenzeGenerali.LineareTitolo9 = 0
        Else
            t_Titolo9.Text = GetNameTitolo(rntitolo)
            PreferenzeGenerali.LineareTitolo9 = rntitolo
        End If
    End Sub

    Private Sub ScegliT10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScegliT10.Click
        f_scegli.ShowDialog()
        If rntitolo = 0 Then
            t_Titolo10.Text = ""
            PreferenzeGenerali.LineareTitolo10 = 0
        Else
            t_Titolo10.Text = GetNameTitolo(rntitolo)
            PreferenzeGenerali.LineareTitolo10 = rntitolo
        End If
    End Sub

    Private Sub ScegliT11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScegliT11.Click
        f_scegli.ShowDialog()
        If rntitolo = 0 Then
            t_Titolo11.Text = ""
            PreferenzeGenerali.LineareTitolo11 = 0
        Else
            t_Titolo11.Text = GetNameTitolo(rntitolo)
            PreferenzeGenerali.LineareTitolo11 = rntitolo
        End If
    End Sub

    Private Sub ScegliT12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScegliT12.Click
        f_scegli.ShowDialog()
        If rntitolo = 0 Then
            t_Titolo12.Text = ""
            PreferenzeGenerali.LineareTitolo12 = 0
        Else
            t_Titolo12.Text = GetNameTitolo(rntitolo)
            PreferenzeGenerali.LineareTitolo12 = rntitolo
        End If
    End Sub

    ''' <summary>
    ''' Resets all twelve slots to the same state as choosing nothing: an empty text box and an RN
    ''' of 0.
    ''' </summary>
    Private Sub SvuotaLTitoli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SvuotaLTitoli.Click
        t_Titolo1.Text = ""
        PreferenzeGenerali.LineareTitolo1 = 0
        t_Titolo2.Text = ""
        PreferenzeGenerali.LineareTitolo2 = 0
        t_Titolo3.Text = ""
        PreferenzeGenerali.LineareTitolo3 = 0
        t_Titolo4.Text = ""
        PreferenzeGenerali.LineareTitolo4 = 0
        t_Titolo5.Text = ""
        PreferenzeGenerali.LineareTitolo5 = 0
        t_Titolo6.Text = ""
        PreferenzeGenerali.LineareTitolo6 = 0
        t_Titolo7.Text = ""
        PreferenzeGenerali.LineareTitolo7 = 0
        t_Titolo8.Text = ""
        PreferenzeGenerali.LineareTitolo8 = 0
        t_Titolo9.Text = ""
        PreferenzeGenerali.LineareTitolo9 = 0
        t_Titolo10.Text = ""
        PreferenzeGenerali.LineareTitolo10 = 0
        t_Titolo11.Text = ""
        PreferenzeGenerali.LineareTitolo11 = 0
        t_Titolo12.Text = ""
        PreferenzeGenerali.LineareTitolo12 = 0
    End Sub

    ''' <summary>
    ''' Saves the twelve linear-chart slots as twelve lines of RN values in slot order. An empty
    ''' slot is written as 0, so LoadLTitoli refills the same positions.
    ''' </summary>
    Private Sub SaveLTitoli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveLTitoli.Click
        Dim fdlg As New System.Windows.Forms.SaveFileDialog
        Dim stringa, nomefileout As String
        fdlg.Title = "Salva Lista Titoli su File Modello ..."
        fdlg.InitialDirectory = path_db & "Modelli"
        fdlg.AddExtension = True
        fdlg.DefaultExt = "lst"
        fdlg.OverwritePrompt = True
        fdlg.Filter = "File Lista (*.lst)|*.lst"
        If fdlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            nomefileout = fdlg.FileName
            ' Deleting first is needed because the write below appends to an existing file.
            If My.Computer.FileSystem.FileExists(nomefileout) Then
                Kill(nomefileout)
            End If
            stringa = ""
            ' For example, an RN of 157 gives " 157" from Str, and Trim stores it as "157".
            stringa = Trim(Str(PreferenzeGenerali.LineareTitolo1)) & vbNewLine
            stringa = stringa & Trim(Str(PreferenzeGenerali.LineareTitolo2)) & vbNewLine
            stringa = stringa & Trim(Str(PreferenzeGenerali.LineareTitolo3)) & vbNewLine
            stringa = stringa & Trim(Str(PreferenzeGenerali.LineareTitolo4)) & vbNewLine
            stringa = stringa & Trim(Str(PreferenzeGenerali.LineareTitolo5)) & vbNewLine
            stringa = stringa & Trim(Str(PreferenzeGenerali.LineareTitolo6)) & vbNewLine
            stringa = stringa & Trim(Str(PreferenzeGenerali.LineareTitolo7)) & vbNewLine
            stringa = stringa & Trim(Str(PreferenzeGenerali.LineareTitolo8)) & vbNewLine
            stringa = stringa & Trim(Str(PreferenzeGenerali.LineareTitolo9)) & vbNewLine
            stringa = stringa & Trim(Str(PreferenzeGenerali.LineareTitolo10)) & vbNewLine
            stringa = stringa & Trim(Str(PreferenzeGenerali.LineareTitolo11)) & vbNewLine
            stringa = stringa & Trim(Str(PreferenzeGenerali.LineareTitolo12)) & vbNewLine
            My.Computer.FileSystem.WriteAllText(nomefileout, stringa, True)
        End If
    End Sub

    ''' <summary>
    ''' Reads up to twelve lines into the slots in order and shows each name through GetNameTitolo.
    ''' A shorter file leaves the remaining slots as they were. Val reads only the leading numeric
    ''' part and returns 0 for text, so an unreadable line becomes 0 instead of raising an error.
    ''' </summary>
    Private Sub LoadLTitoli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadLTitoli.Click
        Dim fdlg As New System.Windows.Forms.OpenFileDialog
        Dim nomefilein As String
        Dim filein As System.IO.StreamReader
        fdlg.Title = "Carica Lista Titoli da File Modello ..."
        fdlg.InitialDirectory = path_db & "Modelli"
        fdlg.AddExtension = True
        fdlg.DefaultExt = "lst"
        fdlg.Multiselect = False
        fdlg.Filter = "File Lista (*.lst)|*.lst"
        If fdlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            nomefilein = fdlg.FileName
            filein = My.Computer.FileSystem.OpenTextFileReader(nomefilein)
            ' legge
            If Not (filein.EndOfStream) Then
                ' Val returns a Double, and CType rounds it to a Long. For example, "12abc" gives
                ' 12, and "3.6" gives 4.
                PreferenzeGenerali.LineareTitolo1 = CType(Val(filein.ReadLine()), Long)
                t_Titolo1.Text = GetNameTitolo(PreferenzeGenerali.LineareTitolo1)
            End If
            If Not (filein.EndOfStream) Then
                PreferenzeGenerali.LineareTitolo2 = CType(Val(filein.ReadLine()), Long)
                t_Titolo2.Text = GetNameTitolo(PreferenzeGenerali.LineareTitolo2)
            End If
            If Not (filein.EndOfStream) Then
                PreferenzeGenerali.LineareTitolo3 = CType(Val(filein.ReadLine()), Long)
                t_Titolo3.Text = GetNameTitolo(PreferenzeGenerali.LineareTitolo3)
            End If
            If Not (filein.EndOfStream) Then
                PreferenzeGenerali.LineareTitolo4 = CType(Val(filein.ReadLine()), Long)
                t_Titolo4.Text = GetNameTitolo(PreferenzeGenerali.LineareTitolo4)
            End If
            If Not (filein.EndOfStream) Then
                PreferenzeGenerali.LineareTitolo5 = CType(Val(filein.ReadLine()), Long)
                t_Titolo5.Text = GetNameTitolo(PreferenzeGenerali.LineareTitolo5)
            End If
            If Not (filein.EndOfStream) Then
                PreferenzeGenerali.LineareTitolo6 = CType(Val(filein.ReadLine()), Long)
                t_Titolo6.Text = GetNameTitolo(PreferenzeGenerali.LineareTitolo6)
            End If
            If Not (filein.EndOfStream) Then
                PreferenzeGenerali.LineareTitolo7 = CType(Val(filein.ReadLine()), Long)
                t_Titolo7.Text = GetNameTitolo(PreferenzeGenerali.LineareTitolo7)
            End If
            If Not (filein.EndOfStream) Then
                PreferenzeGenerali.LineareTitolo8 = CType(Val(filein.ReadLine()), Long)
                t_Titolo8.Text = GetNameTitolo(PreferenzeGenerali.LineareTitolo8)
            End If
            If Not (filein.EndOfStream) Then
                PreferenzeGenerali.LineareTitolo9 = CType(Val(filein.ReadLine()), Long)
                t_Titolo9.Text = GetNameTitolo(PreferenzeGenerali.LineareTitolo9)
            End If
            If Not (filein.EndOfStream) Then
                PreferenzeGenerali.LineareTitolo10 = CType(Val(filein.ReadLine()), Long)
                t_Titolo10.Text = GetNameTitolo(PreferenzeGenerali.LineareTitolo10)
            End If
            If Not (filein.EndOfStream) Then
                PreferenzeGenerali.LineareTitolo11 = CType(Val(filein.ReadLine()), Long)
                t_Titolo11.Text = GetNameTitolo(PreferenzeGenerali.LineareTitolo11)
            End If
            If Not (filein.EndOfStream) Then
                PreferenzeGenerali.LineareTitolo12 = CType(Val(filein.ReadLine()), Long)
                t_Titolo12.Text = GetNameTitolo(PreferenzeGenerali.LineareTitolo12)
            End If
            ' The reader is closed only on this path; there is no Finally here, unlike in
            ' caricalistat.
            filein.Close()
        End If
    End Sub

End Class
