' Button and check-box handlers for the securities form; most of them open another form, either as
' an MDI child of frmMain or as a modal dialog. Before leaving, or before opening the properties
' dialog, the handlers call SaveCampi so the current fields are handled first. The Metastock
' search sets the shared flag fgettickdir around the selection dialog, then reads v_seltit,
' numtitMS and MSMaster2 to fill the ticker box.
Imports System.IO

Partial Public Class f_titoli
    Inherits System.Windows.Forms.Form

    Private Sub griglia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles griglia.Click
        ' tasto di passaggio dalle informazioni generali del titolo generico alle azioni che è possibile svolgere sul titolo
        ' quali caricamento dei dati ecc..

        SaveCampi()

        ' The default form instance is shown as an MDI child first, and only then is this form
        ' closed.
        f_gridtitoli.MdiParent = frmMain
        f_gridtitoli.Show()

        Me.Close()

    End Sub
    Private Sub eliminazioniavanzate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles eliminazioniavanzate.Click
        f_elimina.MdiParent = frmMain
        ' The caption is set before Show so the shared deletion form opens already labelled for
        ' securities.
        f_elimina.listacanc.Text = "ELIMINA TITOLI"
        f_elimina.Show()

    End Sub
    Private Sub proprieta_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles proprieta.Click
        'inserimento proprietà specifiche del titolo 

        Dim f As New f_proptitoli

        SaveCampi()

        ' ShowDialog is modal, so LoadGTitoli runs only after the properties dialog has closed.
        f.ShowDialog()

        LoadGTitoli()

    End Sub
    Private Sub cercatickerms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cercatickerms.Click
        ' associazione con riferimento Metastock
        Dim J As Integer
        Dim tmp As Integer
        Dim CercaDir As New FolderBrowserDialog
        CercaDir.Description = "Apri una cartella contenente dei File Metastock ..."
        CercaDir.SelectedPath = PreferenzeGenerali.MetastockCartellaPrincipale
        CercaDir.ShowNewFolderButton = False
        If CercaDir.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            PreferenzeGenerali.MetastockCartellaPrincipale = CercaDir.SelectedPath
            ' A selection of exactly "C:\" is remembered as the folder but not scanned.
            If PreferenzeGenerali.MetastockCartellaPrincipale <> "C:\" Then
                fgettickdir = True
                ' ListaTitoliMS returns the number of entries found, and MSMaster2 is read from
                ' index 1 up to that count.
                tmp = ListaTitoliMS(PreferenzeGenerali.MetastockCartellaPrincipale, 0)
                numtitMS = tmp
                Dim r As New f_seltms
                r.ShowDialog()
                ' Back to the multiple selection of the MetaStock import (MMS2Mom.ImportaDirMS).
                fgettickdir = False
                ' numtitMS is tested after the dialog returns, so any change made while the dialog
                ' was open is seen here.
                If numtitMS <> 0 Then
                    For J = 1 To tmp
                        ' Only the first selected name is matched, and the first entry whose
                        ' cleaned name equals it supplies the trimmed ticker.
                        If v_seltit(0) = ClearNPC(MSMaster2(J).NomeTitolo) Then
                            t_ticker1.Text = Trim(ClearNPC(MSMaster2(J).Ticker))
                            Exit For
                        End If
                    Next
                End If
            End If
        End If
    End Sub

    Private Sub EditDati_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditDati.Click
        f_griddati.MdiParent = frmMain
        f_griddati.Show()
    End Sub
    Private Sub cercatickeryah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cercatickeryah.Click
        ' collegamento su web
        Dim r As IntPtr = Me.Handle()
        Dim sys_ret As Integer
        Dim hwnd As Integer
        hwnd = r.ToInt32()
        ' The working directory is the root of the application's drive; for example, "D:\App"
        ' gives "D:\".
        sys_ret = ShellExecute(hwnd, vbNullString, PreferenzeGenerali.YahooAvanzateWebPAginaRicerca, vbNullString, _
                                    Mid(My.Application.Info.DirectoryPath, 1, 1) & ":\", 1)
    End Sub

    Private Sub ch_metastock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch_metastock.CheckedChanged
        If ch_metastock.CheckState = CheckState.Unchecked Then
            ' Unchecking the box blanks the file label to a single space.
            l_filemetastock.Text = " "
        End If
    End Sub

    Private Sub modificasltp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles modificasltp.Click

        f_gridsltp.ShowDialog()
    End Sub


    Private Sub ConsultaGenetico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConsultaGenetico.Click
        f_gridgene.MdiParent = frmMain
        f_gridgene.Show()
    End Sub
    Private Sub ElaboraGenetico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ElaboraGenetico.Click
        ' Each click creates a new modeless instance, which is not attached to frmMain.
        Dim r As New f_genetico
        r.Show()

    End Sub

End Class
