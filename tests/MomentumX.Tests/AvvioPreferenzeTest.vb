''' <summary>
''' Start, preferences and licence; the preferences dialog f_opzioni and the lists of
''' titles to download.
''' </summary>
Public Module DialoghiForm

    ''' <summary>The title under which the program keeps its settings.</summary>
    Public ReadOnly Property Titolo As String
        Get
            ' The title comes from the program's own application info rather than the test
            ' assembly's, so the SaveSetting and GetSetting calls in these tests use the same
            ' registry section as the code under test.
            Return Momentum_X.My.MyProject.Application.Info.Title
        End Get
    End Property

    ''' <summary>Fresh data folder with the default preferences (the registry section deleted).</summary>
    Public Function Predefinite() As String
        ' DeleteSetting raises an error when the section does not exist, as on a first run, so the
        ' empty Catch lets that case fall through to a normal start.
        Try
            DeleteSetting(Titolo, "Settings\Options")
        Catch
        End Try
        ' The section is deleted before Prepara because Prepara calls ReadPreferenze, which then
        ' finds nothing stored and loads the default values.
        Return Ambiente.Prepara()
    End Function

End Module

''' <summary>
''' Covers start-up and licence behaviour: preferences persisting across ReadPreferenze, the
''' registration dialog f_text, the access password dialog f_chap, and reopening windows from the
''' environment file.
''' </summary>
Public Class AvvioTest

    <Fact>
    Public Sub ScriviPreferenze_sopravvive_a_ReadPreferenze()
        Predefinite()
        ' An empty first argument writes a general preference, while "GraficoTitoli" writes into
        ' that chart group; the second value is the string "55" and is checked as the number 55.
        MMain.ScriviPreferenze("", "YahooEODListaTitoli", "Lista EOD")
        MMain.ScriviPreferenze("GraficoTitoli", "AreaPercentualeYGrafico", "55")
        Assert.Equal("Lista EOD", MMain.PreferenzeGenerali.YahooEODListaTitoli)
        ' The in-memory value is spoiled before re-reading, so the check that follows passes only
        ' if ReadPreferenze restores the value from storage.
        MMain.PreferenzeGenerali.YahooEODListaTitoli = "altro"
        MMain.ReadPreferenze()
        Assert.Equal("Lista EOD", MMain.PreferenzeGenerali.YahooEODListaTitoli)
        Assert.Equal(55, CInt(MMain.PreferenzeGenerali.GraficoTitoli.AreaPercentualeYGrafico))
    End Sub

    <Fact>
    Public Sub Chiave_rifiutata_lascia_non_registrato_e_scrive_NOTREG()
        Predefinite()
        ' Row 3 is given registration-like values first, so the later check shows that a rejected
        ' key overwrites the row rather than leaving it unchanged.
        MMain.EseguiSQL(MMain.DBConnessione, "UPDATE TradingSystems SET Titolo=?, Portafoglio=?, Mercato=? WHERE RN=3", "Mario Rossi", "Rossi Srl", "X")
        Dim f As New f_text
        f.Show()
        f.text_1.Text = "Mario Rossi" : f.text_2.Text = "Rossi Srl" : f.text_3.Text = "ABCDEFGHJKLMNPQRSTUVWXYZ"
        ' With these fields typed, OK stays disabled; the test enables it by hand so the click
        ' still reaches the key check.
        Assert.False(f.OK.Enabled)
        f.OK.Enabled = True
        Dim messaggio As String = ""
        ' The handler is registered before the click because the message box is modal and would
        ' block PerformClick; it records the text and closes the box so the click returns.
        Dialoghi.AlModale("MessageBoxForm", Sub(m)
                                       messaggio = m.Text
                                       m.Close()
                                   End Sub)
        f.OK.PerformClick()
        f.Close()
        Assert.Equal(NOTREG1, messaggio)
        Dim r As DataTable = MMain.LeggiTabella(MMain.DBConnessione, "SELECT Titolo, Portafoglio, Mercato FROM TradingSystems WHERE RN=3")
        Assert.Equal({NOTREG1, NOTREG2, NOTREG1}, {r.Rows(0)(0), r.Rows(0)(1), r.Rows(0)(2)})
        Assert.Equal(NOTREG1 & " " & NOTREG2, MMain.PGLABEL)
        Assert.False(MMain.CheckECode(MMain.utente, MMain.azienda, MMain.codice))
        Assert.Equal(0, MMain.LicDEMA)
    End Sub

    <Fact>
    Public Sub Ignora_prosegue_non_registrato()
        Predefinite()
        ' LicDEMA starts at 1, so the final check for 0 proves that Ignora (Button1) reset it.
        MMain.LicDEMA = 1
        Dim f As New f_text
        f.Show()
        f.Button1.PerformClick()
        Assert.False(f.Visible)
        Assert.Equal(NOTREG1 & " " & NOTREG2, MMain.PGLABEL)
        Assert.Equal(0, MMain.LicDEMA)
    End Sub

    <Fact>
    Public Sub Cambio_password_di_accesso()
        Predefinite()
        ' An empty stored password means the dialog needs no old password, so only the new one and
        ' its confirmation are filled in.
        SaveSetting(Titolo, "Settings", "Password", "")
        Dim f As New f_chap
        f.Show()
        f.t_nuova.Text = "segreta" : f.t_conferma.Text = "segreta"
        ' The answer to the confirmation message is set up before the click, since the click waits
        ' on that message.
        Rispondi("OK")
        f.ok.PerformClick()
        Assert.Equal("segreta", GetSetting(Titolo, "Settings", "Password", ""))
        ' The old one must be given to remove it; an empty password asks for nothing at start.
        f = New f_chap
        f.Show()
        ' Only the old password is given, with the new and confirmation fields left empty, so the
        ' stored password becomes empty.
        f.t_vecchia.Text = "segreta"
        Rispondi("OK")
        f.ok.PerformClick()
        Assert.Equal("", GetSetting(Titolo, "Settings", "Password", ""))
    End Sub

    <Fact>
    Public Sub Le_righe_del_file_ambiente_riaprono_le_stesse_finestre()
        Dim cartella As String = Predefinite()
        ' This preference makes frmMain reopen the windows listed in Modelli\Default.alx when it
        ' is shown, so the file must be written before m.Show.
        MMain.ScriviPreferenze("", "GeneraleCaricaUltimoAmbiente", "1")
        ' The fields are form name, left, top, width, height, "Child" and caption; the test
        ' expects a 600 by 400 form whose MdiParent is frmMain.
        Dim riga As String = "f_gridtitoli,0,0,600,400,Child,Griglia per l'Edit di tutti i Titoli ..."
        File.WriteAllText(Path.Combine(cartella, "Modelli", "Default.alx"), riga & vbCrLf)
        Dim m As frmMain = Momentum_X.My.MyProject.Forms.frmMain
        m.Show()
        Dim g As Form = Application.OpenForms("f_gridtitoli")
        Assert.Same(m, g.MdiParent)
        Assert.Equal(New Drawing.Size(600, 400), g.Size)
        m.Close()
        ' Closing frmMain writes the environment file back, and the same line must still be in it.
        Assert.Contains(riga, File.ReadAllLines(Path.Combine(cartella, "Modelli", "Default.alx")))
        ' Restores the defaults so the reload preference does not carry over to later tests that
        ' show frmMain.
        Predefinite()
    End Sub

End Class

''' <summary>
''' Tests the preferences dialog f_opzioni, its list editors and its sub-dialogs, using list files
''' kept in the "Liste Titoli Yahoo" data folder.
''' </summary>
Public Class OpzioniTest

    ''' <summary>
    ''' Writes a list file, one title per line as ticker;name, under the list name with the .lis
    ''' extension.
    ''' </summary>
    Private Shared Sub Lista(ByVal cartella As String, ByVal nome As String, ByVal righe As String)
        File.WriteAllText(Path.Combine(cartella, "Liste Titoli Yahoo", nome & ".lis"), righe)
    End Sub

    Private Shared Function Righe(ByVal cartella As String, ByVal nome As String) As String()
        Return File.ReadAllLines(Path.Combine(cartella, "Liste Titoli Yahoo", nome & ".lis"))
    End Function

    <Fact>
    Public Sub Ogni_chiamante_apre_la_sua_pagina()
        Predefinite()
        ' ftipoprefer selects the page f_opzioni opens on, and pages 0 to 10 map to the tree node
        ' with the same index.
        For pagina As Integer = 0 To 10
            MMain.ftipoprefer = pagina
            Using f As New f_opzioni
                f.Show()
                Assert.Equal(pagina, f.TreeView1.SelectedNode.Index)
                Dim visibili As Integer = 0
                For Each c As Control In f.Panel1.Controls
                    ' A page counts as shown when its panel name is "p" followed by two digits and
                    ' its Left is 3; exactly one panel per page may meet this.
                    If TypeOf c Is Panel AndAlso c.Name Like "p##*" AndAlso c.Left = 3 Then visibili += 1
                Next
                Assert.Equal(1, visibili)
                f.Close()
            End Using
        Next
    End Sub

    <Fact>
    Public Sub Un_valore_della_pagina_sopravvive_a_OK_e_riavvio()
        Predefinite()
        MMain.ftipoprefer = 1
        Dim f As New f_opzioni
        ' ShowDialog blocks, so the code that ticks the box and presses OK is registered for the
        ' f_opzioni window before the dialog opens.
        Dialoghi.AlModale("f_opzioni", Sub(d)
                                         CType(d, f_opzioni).ch_ciclico.Checked = True
                                         CType(d, f_opzioni).ok.PerformClick()
                                     End Sub)
        f.ShowDialog()
        Assert.Equal(1, MMain.PreferenzeGenerali.YahooTemporizzaCicla)
        MMain.PreferenzeGenerali.YahooTemporizzaCicla = 0
        MMain.ReadPreferenze()
        Assert.Equal(1, MMain.PreferenzeGenerali.YahooTemporizzaCicla)
        ' Restores the defaults so the saved cycling option does not carry over to other tests.
        Predefinite()
    End Sub

    <Fact>
    Public Sub Annulla_non_cambia_nulla()
        Dim cartella As String = Predefinite()
        Lista(cartella, "Azioni", "ENI.MI;Eni" & vbCrLf)
        Lista(cartella, "Fondi", "F1.MI;Fondo" & vbCrLf)
        MMain.ScriviPreferenze("", "YahooStoriciListaTitoli", "Azioni")
        MMain.ScriviPreferenze("", "YahooEODListaTitoli", "Fondi")
        ' The lists and preferences written above give the page non-empty values for Annulla to
        ' leave untouched, both in memory and after re-reading.
        Dim prima As MMain.StructPreferenzeGenerali = MMain.PreferenzeGenerali
        MMain.ftipoprefer = 1
        Dim f As New f_opzioni
        Dialoghi.AlModale("f_opzioni", Sub(d)
                                         CType(d, f_opzioni).ch_ciclico.Checked = True
                                         CType(d, f_opzioni).annulla.PerformClick()
                                     End Sub)
        f.ShowDialog()
        Assert.Equal(prima, MMain.PreferenzeGenerali)
        MMain.ReadPreferenze()
        Assert.Equal(prima, MMain.PreferenzeGenerali)
    End Sub

    <Fact>
    Public Sub Nuova_lista_e_titolo_digitato_con_f_editticker()
        Dim cartella As String = Predefinite()
        Lista(cartella, "Azioni", "ENI.MI;Eni" & vbCrLf)
        MMain.ftipolistey = 1
        Dim f As New f_modificaliste
        f.Show()
        ' Supplies "Banche" as the name asked for by Nuovo; the new list then exists as a file and
        ' becomes the current one.
        Rispondi("Banche")
        f.nuovo.PerformClick()
        Assert.True(File.Exists(Path.Combine(cartella, "Liste Titoli Yahoo", "Banche.lis")))
        Assert.Equal("Banche", f.c_listaliste.Text)
        Dialoghi.AlModale("f_editticker", Sub(d)
                                         CType(d, f_editticker).t_editticker.Text = "ISP.MI;Intesa Sanpaolo" & vbLf & "AAPL;Apple"
                                         CType(d, f_editticker).ok.PerformClick()
                                     End Sub)
        f.digita.PerformClick()
        f.ButtonChiudi.PerformClick()
        ' The expected lines are in ticker order, the reverse of the typed order, so a pass shows
        ' the list is written sorted when the form is closed.
        Assert.Equal({"AAPL;Apple", "ISP.MI;Intesa Sanpaolo"}, Righe(cartella, "Banche"))
    End Sub

    <Fact>
    Public Sub Titoli_aggiunti_tolti_e_modificati_con_f_moditicker()
        Dim cartella As String = Predefinite()
        Lista(cartella, "Azioni", "ENI.MI;Eni" & vbCrLf & "ISP.MI;Intesa" & vbCrLf)
        Lista(cartella, "Altri", "ENEL.MI;Enel" & vbCrLf)
        MMain.ScriviPreferenze("", "YahooEODListaTitoli", "Azioni")
        MMain.ftipolistey = 1
        Dim f As New f_modificaliste
        f.Show()
        ' The dialog opens on the list named by YahooEODListaTitoli, set just above.
        Assert.Equal("Azioni", f.c_listaliste.Text)
        ' add Enel from the tree of the lists
        For Each n As TreeNode In f.treeListe.Nodes
            For Each t As TreeNode In n.Nodes
                If t.Name = "ENEL.MI" Then t.Checked = True
            Next
        Next
        f.muovisx.PerformClick()
        ' remove Intesa
        f.listtit.SelectedItems.Clear()
        ' FindString matches by prefix, so the items of listtit begin with the title's name.
        f.listtit.SelectedItems.Add(f.listtit.Items(f.listtit.FindString("Intesa")))
        f.muovidx.PerformClick()
        ' edit Eni: a new ticker, same title
        f.listtit.SelectedItems.Clear()
        f.listtit.SelectedItems.Add(f.listtit.Items(f.listtit.FindString("Eni ")))
        Dialoghi.AlModale("f_moditicker", Sub(d)
                                         CType(d, f_moditicker).t_ticker.Text = "ENI2.MI"
                                         CType(d, f_moditicker).ok.PerformClick()
                                     End Sub)
        f.edittitolo.PerformClick()
        f.ButtonChiudi.PerformClick()
        Assert.Equal({"ENEL.MI;Enel", "ENI2.MI;Eni"}, Righe(cartella, "Azioni"))
        ' a list emptied of every title keeps its file
        f = New f_modificaliste
        f.Show()
        ' Selects the first item and moves it out until listtit is empty, to show that an emptied
        ' list keeps its file.
        Do While f.listtit.Items.Count > 0
            f.listtit.SetSelected(0, True)
            f.muovidx.PerformClick()
        Loop
        f.ButtonChiudi.PerformClick()
        Assert.True(File.Exists(Path.Combine(cartella, "Liste Titoli Yahoo", "Azioni.lis")))
    End Sub

    ' The preferred lists are shown on opening and kept by OK; a list made while f_modificaliste is
    ' open from the page is offered on closing it, and by the main window once Preferenze closes.
    <Fact>
    Public Sub Le_liste_preferite_restano_e_seguono()
        Dim cartella As String = Predefinite()
        Lista(cartella, "Azioni", "ENI.MI;Eni" & vbCrLf)
        MMain.ScriviPreferenze("", "YahooStoriciListaTitoli", "Azioni")
        MMain.ftipoprefer = 1
        Dim offerte As New List(Of String)
        ' The first handler drives f_opzioni; its gestliste click opens the list window, which the
        ' second handler answers by creating the Banche file and closing. The items are then read
        ' back on the options page.
        Dialoghi.Dialogo(Sub(d)
                             Dim o = CType(d, f_opzioni)
                             o.gestliste.PerformClick()
                             offerte.AddRange(o.c_listaodierni.Items.Cast(Of String))
                             o.ok.PerformClick()
                         End Sub,
                         Sub(l)
                             Lista(cartella, "Banche", "ISP.MI;Intesa" & vbCrLf)
                             l.Close()
                         End Sub)
        Dim f As New f_opzioni
        f.ShowDialog()
        Assert.Equal("Azioni", MMain.PreferenzeGenerali.YahooStoriciListaTitoli)
        Assert.Contains("Banche", offerte)
        Assert.Contains("Banche", Momentum_X.My.MyProject.Forms.frmMain.c_Storicallista.Items.Cast(Of String))
    End Sub

    ' The ticker-bar page: a title added with Aggiungi Titolo is listed by its Ticker3, and OK
    ' puts it in the bar's list.
    <Fact>
    Public Sub Barra_dei_ticker_aggiungi_titolo()
        Predefinite()
        ' The title has only Ticker3 set, and the ticker-bar page (9) lists and stores titles by
        ' that ticker.
        MMain.EseguiSQL(MMain.DBConnessione2, "INSERT INTO Titoli (Nome, Tipo, Paniere, Ticker3) VALUES ('Eni', 'TITOLO', 'Italia', 'ENI.MI')")
        MMain.fscegli = 0
        MMain.ftipoprefer = 9
        Dim f As New f_opzioni
        f.Show()
        Dialoghi.AlModale("f_scegli", Sub(s)
                                          Dim sc = CType(s, f_scegli)
                                          ' Picks the Eni node from all of the chooser's nodes
                                          ' before pressing OK.
                                          sc.tree.SelectedNode = GraficoAvanzatoTest.Nodi(sc.tree.Nodes).First(Function(n) n.Text = "Eni")
                                          sc.OK_Button.PerformClick()
                                      End Sub)
        f.aggiungititolo.PerformClick()
        Assert.StartsWith("ENI.MI ", CStr(f.listtitbarra.Items(0)))
        f.ok.PerformClick()
        Assert.Equal("Ticker3", MMain.PreferenzeGenerali.TickerBarTickerVisualizzato)
        ' The bar's list holds 1, the RN of the single title inserted above.
        Assert.Equal("1", MMain.PreferenzeGenerali.TickerBarListaTitoli)
    End Sub

    <Fact>
    Public Sub Elimina_una_lista()
        Dim cartella As String = Predefinite()
        Lista(cartella, "Azioni", "ENI.MI;Eni" & vbCrLf)
        Lista(cartella, "Banche", "ISP.MI;Intesa" & vbCrLf)
        MMain.ScriviPreferenze("", "YahooEODListaTitoli", "Banche")
        MMain.ftipolistey = 1
        Dim f As New f_modificaliste
        f.Show()
        ' The deletion asks for confirmation, so "Sì" is set up before the click; once Banche is
        ' gone, the EOD preference moves to the only list left, Azioni.
        Rispondi("Sì")
        f.elimina.PerformClick()
        f.ButtonChiudi.PerformClick()
        Assert.False(File.Exists(Path.Combine(cartella, "Liste Titoli Yahoo", "Banche.lis")))
        Assert.Equal("Azioni", MMain.PreferenzeGenerali.YahooEODListaTitoli)
    End Sub

    <Fact>
    Public Sub Indirizzi_Yahoo_con_f_editparamy()
        Predefinite()
        Dim f As New f_editparamy
        f.Show()
        f.c_webeod1.Text = "http://127.0.0.1:8080/d/quotes.csv?s="
        f.ok.PerformClick()
        Assert.Equal("http://127.0.0.1:8080/d/quotes.csv?s=", MMain.PreferenzeGenerali.YahooAvanzateWebEODP1)
    End Sub

    <Fact>
    Public Sub Opzioni_internazionali_valgono_all_avvio()
        Predefinite()
        Dim f As New f_impint
        f.Show()
        Rispondi("OK")
        ' assvirgola switches the decimal separator to a comma; ImpostaCultura applies that, so
        ' 1.5 formats as "1,5".
        f.assvirgola.PerformClick()
        f.Close()
        MMain.ImpostaCultura()
        Assert.Equal(",", MMain.Value_sDecimal_C_U)
        Assert.Equal("1,5", (1.5).ToString())
        ' Puts back a decimal point and a comma for thousands, then reapplies the culture so later
        ' tests format numbers with a point.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sDecimal", ".")
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sThousand", ",")
        MMain.ImpostaCultura()
    End Sub

    <Fact>
    Public Sub La_pagina_licenza_mostra_la_registrazione()
        Predefinite()
        MMain.ftipoprefer = 10
        Using f As New f_opzioni
            f.Show()
            ' Left 3 marks the licence panel as the shown page, and a fresh data folder shows the
            ' not-registered name and company.
            Assert.Equal(3, f.p14DatiRegistr.Left)
            Assert.Equal(NOTREG1, f.t_utente.Text)
            Assert.Equal(NOTREG2, f.t_azienda.Text)
        End Using
    End Sub

End Class
