''' <summary>
''' A settings form for the advanced Yahoo web addresses stored in PreferenzeGenerali. Load copies
''' the six stored values into text boxes and combo boxes, and fills the combo boxes with preset
''' addresses to pick from. The TextChanged handlers rebuild two preview labels from the edited
''' parts plus a fixed sample symbol, so the user sees the full address that results. Only ok_Click
''' writes the values back; annulla_Click closes without saving.
''' </summary>
Public Class f_editparamy

    Private Sub f_editparamy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        t_webstorici1.Text = PreferenzeGenerali.YahooAvanzateWebStoriciP1
        ' The preview is the base followed by a fixed sample symbol and query. Setting the text
        ' above raises TextChanged only when the text actually changes, so this line also covers
        ' an unchanged value.
        tl_esstorici.Text = t_webstorici1.Text + "AL.MI&d=9&e=25&f=2007&g=d&a=0&b=3&c=2000&ignore=.csv"

        c_webeod1.Items.Add("http://it.old.finance.yahoo.com/")
        c_webeod1.Items.Add("http://it.finance.yahoo.com/")
        c_webeod1.Items.Add("http://uk.finance.yahoo.com/")
        c_webeod1.Items.Add("http://fr.finance.yahoo.com/")
        c_webeod1.Items.Add("http://de.finance.yahoo.com/")
        c_webeod1.Items.Add("http://es.finance.yahoo.com/")
        c_webeod1.Items.Add("http://hk.finance.yahoo.com/")
        c_webeod1.Items.Add("http://download.finance.yahoo.com/")
        c_webeod1.Text = PreferenzeGenerali.YahooAvanzateWebEODP1
        t_webeod2.Text = PreferenzeGenerali.YahooAvanzateWebEODP2
        t_webeod3.Text = PreferenzeGenerali.YahooAvanzateWebEODP3
        tl_eseod.Text = c_webeod1.Text + t_webeod2.Text + "AL.MI" + t_webeod3.Text

        c_webtitolo.Items.Add("http://it.finance.yahoo.com/q?s=")
        c_webtitolo.Items.Add("http://uk.finance.yahoo.com/q?s=")
        c_webtitolo.Items.Add("http://fr.finance.yahoo.com/q?s=")
        c_webtitolo.Items.Add("http://de.finance.yahoo.com/q?s=")
        c_webtitolo.Items.Add("http://es.finance.yahoo.com/q?s=")
        c_webtitolo.Items.Add("http://hk.finance.yahoo.com/q?s=")
        c_webtitolo.Items.Add("http://finance.yahoo.com/q?s=")
        c_webtitolo.Text = PreferenzeGenerali.YahooAvanzateWebPaginaTitolo

        c_webricerca.Items.Add("http://it.biz.yahoo.com/p/it/cpi/index.html")
        c_webricerca.Items.Add("http://it.biz.yahoo.com/p/uk/cpi/index.html")
        c_webricerca.Items.Add("http://it.biz.yahoo.com/p/fr/cpi/index.html")
        c_webricerca.Items.Add("http://it.biz.yahoo.com/p/de/cpi/index.html")
        c_webricerca.Items.Add("http://it.biz.yahoo.com/p/es/cpi/index.html")
        c_webricerca.Items.Add("http://it.biz.yahoo.com/p/us/cpi/index.html")
        c_webricerca.Text = PreferenzeGenerali.YahooAvanzateWebPAginaRicerca
    End Sub

    Private Sub t_webstorici1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_webstorici1.TextChanged
        ' This suffix must match the literal used in Load, or the preview would change after the
        ' first edit.
        tl_esstorici.Text = t_webstorici1.Text + "AL.MI&d=9&e=25&f=2007&g=d&a=0&b=3&c=2000&ignore=.csv"
    End Sub

    Private Sub c_webeod1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles c_webeod1.TextChanged
        ' All three EOD handlers use the same concatenation, so the preview follows whichever part
        ' is edited. For example, parts "A", "B" and "C" give "ABAL.MIC".
        tl_eseod.Text = c_webeod1.Text + t_webeod2.Text + "AL.MI" + t_webeod3.Text
    End Sub

    Private Sub t_webeod2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_webeod2.TextChanged
        tl_eseod.Text = c_webeod1.Text + t_webeod2.Text + "AL.MI" + t_webeod3.Text
    End Sub

    Private Sub t_webeod3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_webeod3.TextChanged
        tl_eseod.Text = c_webeod1.Text + t_webeod2.Text + "AL.MI" + t_webeod3.Text
    End Sub

    Private Sub annulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles annulla.Click
        ' Nothing is written to PreferenzeGenerali, so the edits are discarded.
        Me.Close()
    End Sub

    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click
        ' Each control's current Text is stored as is, including any value typed into a combo box
        ' that is not in its list.
        PreferenzeGenerali.YahooAvanzateWebStoriciP1 = t_webstorici1.Text
        PreferenzeGenerali.YahooAvanzateWebEODP1 = c_webeod1.Text
        PreferenzeGenerali.YahooAvanzateWebEODP2 = t_webeod2.Text
        PreferenzeGenerali.YahooAvanzateWebEODP3 = t_webeod3.Text
        PreferenzeGenerali.YahooAvanzateWebPaginaTitolo = c_webtitolo.Text
        PreferenzeGenerali.YahooAvanzateWebPAginaRicerca = c_webricerca.Text
        Me.Close()
    End Sub

End Class
