' Each time the form is activated, it reloads the list combo boxes and resets their text to the
' stored Yahoo historical and end-of-day title-list preferences.
Partial Public Class f_opzioni
    Inherits System.Windows.Forms.Form

    Private Sub f_opzioni_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        LoadComboListe()
        ' The Text is reassigned only when it differs from the saved preference.
        If c_listastorici.Text <> MMain.PreferenzeGenerali.YahooStoriciListaTitoli Then
            c_listastorici.Text = MMain.PreferenzeGenerali.YahooStoriciListaTitoli
        End If
        If c_listaodierni.Text <> MMain.PreferenzeGenerali.YahooEODListaTitoli Then
            c_listaodierni.Text = MMain.PreferenzeGenerali.YahooEODListaTitoli
        End If
    End Sub 'f_opzioni_Activated
End Class
