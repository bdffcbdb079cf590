''' <summary>
''' Changes the access password asked for at the start of the program. The password is kept in
''' the user settings (Settings\Password under the application title); an empty new password
''' removes the request at start.
''' </summary>
Public Class f_chap

    Private Sub f_chap_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' The default instance is hidden, not disposed, when the modal dialog closes, and shown
        ' again by the next call, so the fields are cleared at every show.
        If Not Me.Visible Then Exit Sub
        t_vecchia.Text = ""
        t_nuova.Text = ""
        t_conferma.Text = ""
    End Sub

    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click
        ' With no password set the stored value is empty, so the old field must be left empty.
        If t_vecchia.Text <> GetSetting(My.Application.Info.Title, "Settings", "Password", "") Then
            MsgBox("La Password attuale non è corretta !!!  Reinserire il valore ...  ", vbExclamation + vbOKOnly, PGLABEL)
            t_vecchia.Select()
            Exit Sub
        End If

        If t_nuova.Text <> t_conferma.Text Then
            MsgBox("La nuova Password e la Conferma non coincidono !!!  Reinserire i valori ...  ", vbExclamation + vbOKOnly, PGLABEL)
            t_conferma.Select()
            Exit Sub
        End If

        SaveSetting(My.Application.Info.Title, "Settings", "Password", t_nuova.Text)

        If t_nuova.Text = "" Then
            MsgBox("La Password di accesso è stata rimossa: all'avvio non verrà più richiesta.", vbInformation + vbOKOnly, PGLABEL)
        Else
            MsgBox("La nuova Password di accesso è stata salvata.", vbInformation + vbOKOnly, PGLABEL)
        End If
        Me.Close()
    End Sub

    Private Sub annulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles annulla.Click
        Me.Close()
    End Sub

End Class
