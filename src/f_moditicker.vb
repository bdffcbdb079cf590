''' <summary>
''' Edits one entry of a Yahoo ticker list. The entry comes in and goes out through
''' streditticker, laid out as in f_modificaliste: the title padded or cut to 24 columns, a space,
''' then the ticker. Annulla or closing the window hands back "".
''' </summary>
Public Class f_moditicker

    ''' <summary>
    ''' The caller may show the same instance once per selected item, and Load is raised only on the
    ''' first show, so the entry is read every time the form becomes visible. streditticker is
    ''' cleared right after, so any way of closing other than OK hands back "".
    ''' </summary>
    Private Sub f_moditicker_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

        If Not Me.Visible Then Exit Sub

        ' Colonne 1-24: descrizione del titolo; dalla colonna 25 (uno spazio): ticker
        t_titolo.Text = Trim(Mid(streditticker, 1, 24))
        t_ticker.Text = Trim(Mid(streditticker, 25))
        streditticker = ""

        t_ticker.Focus()

    End Sub

    Private Sub annulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles annulla.Click
        streditticker = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the entry in the 24-column layout that SaveTitoliLista splits again.
    ''' </summary>
    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click

        If Trim(t_ticker.Text) = "" Then
            MsgBox("Digitare il Ticker Yahoo del Titolo.", MsgBoxStyle.Exclamation, PGLABEL)
            t_ticker.Focus()
            Exit Sub
        End If

        streditticker = Mid(Trim(t_titolo.Text) & "                        ", 1, 24) & " " & Trim(t_ticker.Text)
        Me.Close()

    End Sub

End Class
