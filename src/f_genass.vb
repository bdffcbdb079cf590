''' <summary>
''' Fills two dropdowns with four risk profiles and twelve horizon choices, then turns the chosen
''' profile, horizon and typed age into an equity, liquidity and bond split. The split is written as
''' text into the f_portafogli form's percentage fields, and then this form closes.
''' </summary>
Public Class f_genass

    Private Sub f_genass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        combo1.Items.Add("Ultra Conservativo (minimo rischio)")
        combo1.Items.Add("Conservativo")
        combo1.Items.Add("Accrescitivo")
        combo1.Items.Add("Aggressivo (massimo rischio)")
        combo1.SelectedIndex = 0

        combo2.Items.Add("1")
        combo2.Items.Add("2")
        combo2.Items.Add("3")
        combo2.Items.Add("4")
        combo2.Items.Add("5")
        combo2.Items.Add("6")
        combo2.Items.Add("7")
        combo2.Items.Add("8")
        combo2.Items.Add("9")
        combo2.Items.Add("10")
        combo2.Items.Add("15")
        combo2.Items.Add("30")
        combo2.SelectedIndex = 0

    End Sub

    Private Sub genera_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles genera.Click

        Dim azio, bil, obblig As Single
        Dim perceta As Single

        ' Val returns 0 for empty or non-numeric text, so those inputs are rejected along with an
        ' age of zero.
        If Val(t_eta.Text) = 0 Then
            MsgBox("Parametro Età non corretto !!!  Reinserire il valore ...  ", vbExclamation + vbOKOnly, "Applicazione Momentum ...")
            t_eta.Select()
            Exit Sub
        End If

        ' Each profile sets a base equity share plus 4 points per horizon step (4.6 / 1.15 = 4);
        ' bil and obblig act only as weights later.
        If combo1.SelectedIndex = 0 Then
            'Portafoglio Ultra Conservativo (Minimo Rischio)
            azio = 2 + Val(combo2.Text) * 4.6 / 1.15
            bil = 40
            obblig = 60
        ElseIf combo1.SelectedIndex = 1 Then
            'Portafoglio Conservativo
            azio = 16 + Val(combo2.Text) * 4.6 / 1.15
            bil = 35
            obblig = 65
        ElseIf combo1.SelectedIndex = 2 Then
            'Portafoglio Accrescitivo
            azio = 38 + Val(combo2.Text) * 4.6 / 1.15
            bil = 30
            obblig = 70
        ElseIf combo1.SelectedIndex = 3 Then
            'Portafoglio Aggressivo (Massimo Rischio)
            azio = 60 + Val(combo2.Text) * 4.6 / 1.15
            bil = 100
            obblig = 0
        End If

        ' Ages 30 and 40 both give 1 - 0.35 * 5 = -0.75, which lowers equity by that amount.
        If Val(t_eta.Text) < 35 Then
            perceta = 1 - 0.35 * (35 - Val(t_eta.Text))
        ElseIf Val(t_eta.Text) = 35 Then
            perceta = 1
        ElseIf Val(t_eta.Text) > 35 Then
            perceta = 1 - 0.35 * (Val(t_eta.Text) - 35)
        End If
        azio = azio + perceta

        ' Example with the first profile, horizon 1 and age 30: 6 - 0.75 = 5.25, which rounds to
        ' 5. Then 95% of 40 gives bil 38 and obblig 57.
        If azio < 0 Then azio = 0
        If azio > 100 Then azio = 100
        azio = Val(Format(azio, "0"))
        ' perceta is reused as the non-equity share, and bonds take the remainder, so the three
        ' values sum to 100.
        perceta = 100 - azio
        bil = Val(Format((perceta / 100) * bil, "0"))
        obblig = 100 - azio - bil

        ' At 100% equity, bil and obblig are both 0, so 2 points are moved to bil.
        If azio = 100 Then azio = 98 : bil = 2

        ' bil is written to the liquidity field, and the unused categories are set to zero.
        f_portafogli.t_percsicav.Text = "0.00"
        f_portafogli.t_percazionari.Text = Format(azio, "0.00")
        f_portafogli.t_percbilanciati.Text = "0.00"
        f_portafogli.t_percflessibili.Text = "0.00"
        f_portafogli.t_percobbligazionari.Text = Format(obblig, "0.00")
        f_portafogli.t_percliquidita.Text = Format(bil, "0.00")

        Me.Close()

    End Sub
End Class
