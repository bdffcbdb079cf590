' Lets the user maintain lists of Yahoo tickers, each stored as a ".lis" file of "ticker;title"
' lines under path_db's "Liste Titoli Yahoo" folder. The combo box holds the list names. listtit
' holds the entries of the list being edited, and the tree shows every list file with its entries.
' Add, move, edit and remove actions change listtit and set flagmodifica. SaveTitoliLista writes
' listtit back to the file named by strlistacorr before the user switches lists, creates a list or
' closes the form, so the current list must be saved before another one is loaded.
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.IO
Imports System.Data.SqlTypes
Imports System.Single

Public Class f_modificaliste

    ''' <summary>
    ''' Holds -1 after any change to listtit and 0 once it is saved. SaveTitoliLista writes only
    ''' when the value is -1.
    ''' </summary>
    Private flagmodifica As Integer
    ''' <summary>
    ''' Name of the list whose entries listtit was last loaded for. It is the save target, so the
    ''' save must happen before this field is overwritten with the new selection.
    ''' </summary>
    Private strlistacorr As String

    Private Sub f_modificaliste_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        flagmodifica = 0
        strlistacorr = ""

        LoadComboListe()

        ' ftipolistey chooses which preference gives the starting list: 0 uses
        ' YahooStoriciListaTitoli and 1 uses YahooEODListaTitoli.
        If ftipolistey = 0 Then
            c_listaliste.Text = PreferenzeGenerali.YahooStoriciListaTitoli
        ElseIf ftipolistey = 1 Then
            c_listaliste.Text = PreferenzeGenerali.YahooEODListaTitoli
        End If

        LoadTreeTitoli()

    End Sub

    Private Sub c_listaliste_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles c_listaliste.SelectedIndexChanged

        ' Saves the old list under its old name first, then records the new name. Swapping these
        ' steps would write the old entries into the new list's file.
        If strlistacorr <> c_listaliste.Text Then
            SaveTitoliLista()
            strlistacorr = c_listaliste.Text
        End If

        LoadTitoliLista()

        LoadTreeTitoli()

    End Sub

    Private Sub LoadComboListe()
        c_listaliste.Items.Clear()

        Dim nome As String
        Dim file_corrente As String
        For Each file_corrente In My.Computer.FileSystem.GetFiles(path_db & "Liste Titoli Yahoo", Microsoft.VisualBasic.FileIO.SearchOption.SearchAllSubDirectories, "*.lis")
            ' The +2 skips the folder path and its trailing backslash, because Mid is 1-based. The
            ' next line drops the four-character ".lis". For example, "...\Liste Titoli
            ' Yahoo\Tech.lis" becomes "Tech". Files in subfolders keep their subfolder prefix,
            ' such as "Sub\Tech".
            nome = Mid(Trim(file_corrente), Len(path_db & "Liste Titoli Yahoo") + 2)
            nome = Mid(nome, 1, Len(Trim(nome)) - 4)
            c_listaliste.Items.Add(nome)
        Next file_corrente

    End Sub

    Private Sub LoadTitoliLista()

        listtit.Items.Clear()

        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser( _
            path_db & "Liste Titoli Yahoo\" & c_listaliste.Text & ".lis")
            MyReader.TextFieldType = FieldType.Delimited
            MyReader.SetDelimiters(";")
            Dim currentRow() As String

            ' Loop through all fields in the file. 
            ' If any lines are corrupt, report an error and continue parsing.

            While Not MyReader.EndOfData
                Try
                    currentRow = MyReader.ReadFields()

                    ' Field 0 is the ticker and field 1 is the title. The title is padded or cut
                    ' to exactly 24 characters, then a space and the ticker follow, so the ticker
                    ' always starts at character 26. SaveTitoliLista depends on this fixed layout.
                    listtit.Items.Add(Mid(currentRow(1) & "                        ", 1, 24) & " " & currentRow(0))

                Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                    MsgBox("Line " & ex.Message & _
                    "is not valid and will be skipped.")
                End Try
            End While


        End Using

    End Sub

    Private Sub SaveTitoliLista()

        Dim MyNewRow As String : Dim i As Integer

        If c_listaliste.Items.Count = 0 Then : Exit Sub : End If
        If c_listaliste.Text = "" Then : Exit Sub : End If

        ' Not -1 is 0 in integer bitwise logic, so this test passes only when flagmodifica is -1,
        ' meaning there are unsaved changes.
        If (Not flagmodifica) = 0 Then

            ' The file is rewritten only if it already exists. A list that was just deleted by
            ' elimina_Click is therefore not recreated.
            If My.Computer.FileSystem.FileExists(path_db & "Liste Titoli Yahoo\" & strlistacorr & ".lis") Then
                Kill(path_db & "Liste Titoli Yahoo\" & strlistacorr & ".lis")
                ' An emptied list still keeps a file, containing a single space, so it stays in
                ' the combo and the tree.
                If listtit.Items.Count = 0 Then My.Computer.FileSystem.WriteAllText(path_db & "Liste Titoli Yahoo\" & strlistacorr & ".lis", " ", False)

                For i = 0 To listtit.Items.Count - 1
                    ' Reverses the display layout. Characters 25 onward, trimmed, give the ticker,
                    ' and the first 24 give the title. For example, "Apple" padded to 24 plus "
                    ' AAPL" is saved as "AAPL;Apple".
                    MyNewRow = Trim(Mid(listtit.Items.Item(i), 25)) & ";" & Trim(Mid(listtit.Items.Item(i), 1, 24))
                    ' Each row is appended to the file. The old file was deleted above, so the
                    ' rows build a fresh file in listtit order.
                    My.Computer.FileSystem.WriteAllText(path_db & "Liste Titoli Yahoo\" & strlistacorr & ".lis", MyNewRow & vbCrLf, True)
                Next

                flagmodifica = 0

            End If

        End If

    End Sub

    Private Sub LoadTreeTitoli()

        treeListe.Nodes.Clear()
        Dim nome As String
        Dim file_corrente As String
        Dim i As Integer = 0

        For Each file_corrente In My.Computer.FileSystem.GetFiles(path_db & "Liste Titoli Yahoo", Microsoft.VisualBasic.FileIO.SearchOption.SearchAllSubDirectories, "*.lis")
            nome = Mid(Trim(file_corrente), Len(path_db & "Liste Titoli Yahoo") + 2)
            ' Adds one root node per list file. Unlike the combo, the root text keeps the ".lis"
            ' extension and gets a " <LISTA>" marker. The counter i gives the node's position,
            ' which the Nodes.Item(i) calls below use.
            treeListe.Nodes.Add(Str(i), Mid(nome & "                        ", 1, 24) & " <LISTA>", 4)

            Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(file_corrente)
                MyReader.TextFieldType = FieldType.Delimited
                MyReader.SetDelimiters(";")
                Dim currentRow() As String

                ' Loop through all fields in the file. 
                ' If any lines are corrupt, report an error and continue parsing.

                While Not MyReader.EndOfData
                    Try
                        currentRow = MyReader.ReadFields()
                        ' A ticker field of "<LISTA>" marks an entry that is itself a list (see
                        ' muovisx_Click). It gets image 4, like root nodes, while ordinary tickers
                        ' get image 9.
                        If UCase(Trim(currentRow(0))) = "<LISTA>" Then
                            treeListe.Nodes.Item(i).Nodes.Add(currentRow(0), Mid(currentRow(1) & "                        ", 1, 24) & " " & currentRow(0), 4)
                        Else
                            treeListe.Nodes.Item(i).Nodes.Add(currentRow(0), Mid(currentRow(1) & "                        ", 1, 24) & " " & currentRow(0), 9)
                        End If

                    Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                        MsgBox("Line " & ex.Message & _
                        "is not valid and will be skipped.")
                    End Try
                End While


            End Using

            i += 1
        Next file_corrente

    End Sub

    Private Sub ButtonChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonChiudi.Click

        ' With no lists left, both preferences are cleared so they do not name a missing file.
        If c_listaliste.Items.Count = 0 Then
            PreferenzeGenerali.YahooStoriciListaTitoli = ""
            PreferenzeGenerali.YahooEODListaTitoli = ""
        End If

        SaveTitoliLista()
        Me.Close()

    End Sub

    Private Sub muovisx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muovisx.Click
        Dim stokSect As TreeNode : Dim myNode As TreeNode

        If c_listaliste.Items.Count = 0 Then : Exit Sub : End If
        If c_listaliste.Text = "" Then : Exit Sub : End If

        If treeListe.Nodes.Count > 0 Then

            ' Copies the text of each checked node into listtit and unchecks it. A checked root
            ' node adds its "name <LISTA>" text, which SaveTitoliLista later stores with "<LISTA>"
            ' as the ticker and the padded file name as the title.
            For Each myNode In treeListe.Nodes
                If myNode.Checked = True Then
                    listtit.Items.Add(myNode.Text)
                    myNode.Checked = False
                    flagmodifica = -1
                End If
                For Each stokSect In myNode.Nodes
                    If stokSect.Checked = True Then
                        listtit.Items.Add(stokSect.Text)
                        stokSect.Checked = False
                        flagmodifica = -1
                    End If
                Next
            Next

        End If

        Exit Sub

    End Sub

    Private Sub muovidx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muovidx.Click
        Dim i As Integer

        If c_listaliste.Items.Count = 0 Then : Exit Sub : End If
        If c_listaliste.Text = "" Then : Exit Sub : End If

        ' The count is fixed when the loop starts, and item 0 of the selection is removed each
        ' pass, so every selected entry is removed.
        For i = 0 To listtit.SelectedItems.Count - 1
            listtit.Items.Remove(listtit.SelectedItems.Item(0))
            flagmodifica = -1
        Next i

        Exit Sub
    End Sub

    Private Sub digita_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles digita.Click

        Dim x As New f_editticker

        If c_listaliste.Items.Count = 0 Then : Exit Sub : End If
        If c_listaliste.Text = "" Then : Exit Sub : End If

        x.ShowDialog()

        Dim str As String = ""
        Dim i As Integer
        Dim tmpch As Char
        Dim ticker As String
        Dim titolo As String : titolo = ""
        ticker = ""

        ' streditticker is filled by the f_editticker dialog. It is parsed character by character:
        ' ';' (59) ends the ticker, line feeds (10) are ignored, and a carriage return (13) ends
        ' the title. A row is added only when both parts are non-empty. For example, "AAPL;Apple"
        ' + CRLF + "MSFT;Microsoft" adds two rows. The second row has no trailing CR and is
        ' handled after the loop.
        If streditticker <> "" Then

            For i = 1 To Len(streditticker)
                tmpch = CChar(Mid(streditticker, i, 1))
                If Asc(tmpch) = 59 Then
                    ticker = str
                    str = ""
                Else
                    If Asc(tmpch) = 10 Then
                    Else
                        If Asc(tmpch) = 13 Then
                            titolo = str
                            If (ticker <> "") And (titolo <> "") Then
                                listtit.Items.Add(Mid(titolo & "                        ", 1, 24) & " " & ticker)
                            End If
                            str = ""
                            ticker = ""
                            titolo = ""
                            ' The change flag is set on every carriage return, even when the row
                            ' was incomplete and nothing was added.
                            flagmodifica = -1
                        Else
                            str = str + CStr(tmpch)
                        End If
                    End If
                End If
            Next i
            If (ticker <> "") And (str <> "") Then
                titolo = str
                listtit.Items.Add(Mid(titolo & "                        ", 1, 24) & " " & ticker)
                flagmodifica = -1
            End If
        End If

    End Sub

    Private Sub elimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles elimina.Click

        If c_listaliste.Items.Count = 0 Then : Exit Sub : End If
        If c_listaliste.Text = "" Then : Exit Sub : End If

        ' SeiSicuroNo returning 0 means the user declined, so nothing is deleted.
        If SeiSicuroNo("Vuoi veramente eliminare definitivamente la Lista " & c_listaliste.Text & ".lis ???") = 0 Then
            Exit Sub
        End If

        ' listtit is cleared before deleting. Selecting another list below then saves nothing,
        ' because the deleted file no longer exists.
        listtit.Items.Clear()

        If My.Computer.FileSystem.FileExists(path_db & "Liste Titoli Yahoo\" & c_listaliste.Text & ".lis") Then
            Kill(path_db & "Liste Titoli Yahoo\" & c_listaliste.Text & ".lis")
            LoadComboListe()
            If c_listaliste.Items.Count <> 0 Then
                c_listaliste.SelectedIndex = 0
            Else
                PreferenzeGenerali.YahooStoriciListaTitoli = ""
                PreferenzeGenerali.YahooEODListaTitoli = ""
            End If
            ' If both preferences named the same list, both move to the newly selected list. The
            ' preference matching ftipolistey is then set again, so it always follows the
            ' selection.
            If PreferenzeGenerali.YahooStoriciListaTitoli = PreferenzeGenerali.YahooEODListaTitoli Then
                PreferenzeGenerali.YahooStoriciListaTitoli = c_listaliste.Text : PreferenzeGenerali.YahooEODListaTitoli = c_listaliste.Text
            End If
            If ftipolistey = 0 Then
                PreferenzeGenerali.YahooStoriciListaTitoli = c_listaliste.Text
            ElseIf ftipolistey = 1 Then
                PreferenzeGenerali.YahooEODListaTitoli = c_listaliste.Text
            End If
            LoadTreeTitoli()
        End If

    End Sub

    Private Sub nuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nuovo.Click

        ' The current list is saved before the prompt, because choosing the new name changes the
        ' combo selection.
        SaveTitoliLista()

        Dim i As Integer : Dim newlista As String : newlista = ""

        newlista = InputBox("Digita il Nome della nuova Lista:" & vbCrLf & " (massimo 20 caratteri)", "Creazione di una nuova Lista Titoli ...")
        If newlista = "" Then
            Exit Sub
        Else
            ' If ".lis" appears anywhere in the name, the last four characters are removed. The
            ' name is then cut to 20 characters.
            If InStr(LCase(newlista), ".lis") > 0 Then
                newlista = Mid(newlista, 1, Len(newlista) - 4)
            End If
            If Len(newlista) > 20 Then
                newlista = Mid(newlista, 1, 20)
            End If

            Dim fine As Boolean = True
            If c_listaliste.Items.Count = 0 Then fine = False
            While fine

                For i = 0 To c_listaliste.Items.Count - 1
                    ' Names are compared without regard to case. After a match, a new name is
                    ' requested and i is set to -1, so Next restarts the check at item 0. The For
                    ' loop therefore finishes only after a full pass with no match, leaving fine
                    ' False.
                    If UCase(newlista) = UCase(Trim(c_listaliste.Items.Item(i))) Then
                        newlista = ""
                        newlista = InputBox("Lista " & Trim(c_listaliste.Items.Item(i)) & " già presente !!!  Digitare un Nome diverso da quelli già utilizzati:", "Inserisci il Nome", newlista)
                        If newlista = "" Then
                            Exit Sub
                        Else
                            If InStr(LCase(newlista), ".lis") > 0 Then
                                newlista = Mid(newlista, 1, Len(newlista) - 4)
                            End If
                            If Len(newlista) > 20 Then
                                newlista = Mid(newlista, 1, 20)
                            End If
                        End If
                        fine = True
                        i = -1
                    Else : fine = False
                    End If
                Next i

            End While

            If My.Computer.FileSystem.FileExists(path_db & "Liste Titoli Yahoo\" & newlista & ".lis") = False Then
                ' A new list starts as a file containing one space, the same placeholder that
                ' SaveTitoliLista writes for an empty list.
                My.Computer.FileSystem.WriteAllText(path_db & "Liste Titoli Yahoo\" & newlista & ".lis", " ", False)
            End If

            LoadComboListe()
            c_listaliste.Text = newlista

            LoadTreeTitoli()
        End If

    End Sub

    Private Sub opzioniyahoo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opzioniyahoo.Click

        Dim x As New f_editparamy
        x.ShowDialog()

    End Sub

    Private Sub edittitolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles edittitolo.Click

        Dim x As New f_moditicker
        Dim i As Integer

        If c_listaliste.Items.Count = 0 Then : Exit Sub : End If
        If c_listaliste.Text = "" Then : Exit Sub : End If

        ' Each pass edits the first selected entry through the shared streditticker. A non-empty
        ' result replaces the entry, which moves to the end of listtit. An empty result only
        ' deselects the entry. Either way, the next selected entry becomes item 0 for the next
        ' pass.
        For i = 0 To listtit.SelectedItems.Count - 1
            streditticker = CStr(listtit.SelectedItems.Item(0))
            x.ShowDialog()
            If streditticker <> "" Then
                listtit.Items.Remove(listtit.SelectedItems.Item(0))
                listtit.Items.Add(streditticker)
                flagmodifica = -1
            Else
                listtit.SetSelected(listtit.SelectedIndices.Item(0), False)
            End If
        Next i

        Exit Sub
    End Sub
End Class
