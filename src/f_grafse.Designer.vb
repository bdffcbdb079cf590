Partial Class f_grafse
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f_grafse))
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer
        Me.area = New System.Windows.Forms.PictureBox
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ApriAltroGrafico = New System.Windows.Forms.ToolStripButton
        Me.ApriMetastock = New System.Windows.Forms.ToolStripButton
        Me.Yahoo = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.SwitchScreen = New System.Windows.Forms.ToolStripButton
        Me.RedrawGr = New System.Windows.Forms.ToolStripButton
        Me.CiclaRedraw = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.FlagTrading = New System.Windows.Forms.ToolStripButton
        Me.PropButton = New System.Windows.Forms.ToolStripSplitButton
        Me.AnnotazioniTrading = New System.Windows.Forms.ToolStripMenuItem
        Me.ProprietaTitolo = New System.Windows.Forms.ToolStripMenuItem
        Me.EditValori = New System.Windows.Forms.ToolStripMenuItem
        Me.PreferenzeDeiGraficiAvanzatiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.PortButton = New System.Windows.Forms.ToolStripSplitButton
        Me.AggiungiAlPort = New System.Windows.Forms.ToolStripMenuItem
        Me.RimuoviDalPort = New System.Windows.Forms.ToolStripMenuItem
        Me.OperazioneBuySell = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportButton = New System.Windows.Forms.ToolStripSplitButton
        Me.SaveImage = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintGrafico = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportGrafico = New System.Windows.Forms.ToolStripMenuItem
        Me.SLTPButton = New System.Windows.Forms.ToolStripSplitButton
        Me.NuovoSLTP = New System.Windows.Forms.ToolStripMenuItem
        Me.SLTPOnOff = New System.Windows.Forms.ToolStripMenuItem
        Me.SLTPMove = New System.Windows.Forms.ToolStripMenuItem
        Me.EliminaUnoStopLossOTakeProfitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SLTPEditAll = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.ButCursor = New System.Windows.Forms.ToolStripButton
        Me.SelectPTL = New System.Windows.Forms.ToolStripButton
        Me.TrendButton = New System.Windows.Forms.ToolStripSplitButton
        Me.SelectCurs = New System.Windows.Forms.ToolStripMenuItem
        Me.AllarmePTL = New System.Windows.Forms.ToolStripMenuItem
        Me.Trend2P = New System.Windows.Forms.ToolStripMenuItem
        Me.Trend3P = New System.Windows.Forms.ToolStripMenuItem
        Me.Trend3PSbalzo = New System.Windows.Forms.ToolStripMenuItem
        Me.Trend2PExt = New System.Windows.Forms.ToolStripMenuItem
        Me.Trend2POrizz = New System.Windows.Forms.ToolStripMenuItem
        Me.Trend1POrizz = New System.Windows.Forms.ToolStripMenuItem
        Me.Trend2PVert = New System.Windows.Forms.ToolStripMenuItem
        Me.Trend1PVert = New System.Windows.Forms.ToolStripMenuItem
        Me.TrendParall = New System.Windows.Forms.ToolStripMenuItem
        Me.CopiaParallela = New System.Windows.Forms.ToolStripMenuItem
        Me.FigureButton = New System.Windows.Forms.ToolStripSplitButton
        Me.Rettangolo = New System.Windows.Forms.ToolStripMenuItem
        Me.Cerchio = New System.Windows.Forms.ToolStripMenuItem
        Me.PuntoPrezzo = New System.Windows.Forms.ToolStripMenuItem
        Me.Testo = New System.Windows.Forms.ToolStripMenuItem
        Me.FibButton = New System.Windows.Forms.ToolStripSplitButton
        Me.FibLines = New System.Windows.Forms.ToolStripMenuItem
        Me.FibFan = New System.Windows.Forms.ToolStripMenuItem
        Me.ModifyButton = New System.Windows.Forms.ToolStripSplitButton
        Me.ModifyEntity = New System.Windows.Forms.ToolStripMenuItem
        Me.ModifyColor = New System.Windows.Forms.ToolStripMenuItem
        Me.EraseEntity = New System.Windows.Forms.ToolStripMenuItem
        Me.EraseAll = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteEnt = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.SpessButton = New System.Windows.Forms.ToolStripSplitButton
        Me.Spess1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Spess2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ColorButton = New System.Windows.Forms.ToolStripDropDownButton
        Me.ColorBlu = New System.Windows.Forms.ToolStripMenuItem
        Me.ColorRosso = New System.Windows.Forms.ToolStripMenuItem
        Me.ColorArancione = New System.Windows.Forms.ToolStripMenuItem
        Me.ColorVerde = New System.Windows.Forms.ToolStripMenuItem
        Me.ColorViola = New System.Windows.Forms.ToolStripMenuItem
        Me.ColorAzzurro = New System.Windows.Forms.ToolStripMenuItem
        Me.ColorGiallo = New System.Windows.Forms.ToolStripMenuItem
        Me.ColorPersonalizzato = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.t_data2 = New System.Windows.Forms.DateTimePicker
        Me.t_data1 = New System.Windows.Forms.DateTimePicker
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip
        Me.ColorScheme = New System.Windows.Forms.ToolStripButton
        Me.LayoutFinestra = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.combo4 = New System.Windows.Forms.ToolStripComboBox
        Me.SaveModello = New System.Windows.Forms.ToolStripButton
        Me.ApplyModello = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ch_modpredefinito = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.SplitVisualizza = New System.Windows.Forms.ToolStripSplitButton
        Me.visallopt = New System.Windows.Forms.ToolStripMenuItem
        Me.visgriglia = New System.Windows.Forms.ToolStripMenuItem
        Me.vistrendline = New System.Windows.Forms.ToolStripMenuItem
        Me.visptl = New System.Windows.Forms.ToolStripMenuItem
        Me.visritracciamenti = New System.Windows.Forms.ToolStripMenuItem
        Me.visfan = New System.Windows.Forms.ToolStripMenuItem
        Me.visfanincrociati = New System.Windows.Forms.ToolStripMenuItem
        Me.visoperazioni = New System.Windows.Forms.ToolStripMenuItem
        Me.visbollinger = New System.Windows.Forms.ToolStripMenuItem
        Me.vispsar = New System.Windows.Forms.ToolStripMenuItem
        Me.visindibar = New System.Windows.Forms.ToolStripMenuItem
        Me.vissltpon = New System.Windows.Forms.ToolStripMenuItem
        Me.vissltpoff = New System.Windows.Forms.ToolStripMenuItem
        Me.vissltpestesi = New System.Windows.Forms.ToolStripMenuItem
        Me.vispivot = New System.Windows.Forms.ToolStripMenuItem
        Me.vistspr = New System.Windows.Forms.ToolStripMenuItem
        Me.vistssec = New System.Windows.Forms.ToolStripMenuItem
        Me.visequity = New System.Windows.Forms.ToolStripMenuItem
        Me.visequityls = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.DockWindow = New System.Windows.Forms.ToolStripButton
        Me.UnDockWindow = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.Precedente = New System.Windows.Forms.ToolStripButton
        Me.Successivo = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.combo2 = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.ZIndietro = New System.Windows.Forms.ToolStripButton
        Me.ZAvanti = New System.Windows.Forms.ToolStripButton
        Me.ZFinestra = New System.Windows.Forms.ToolStripButton
        Me.ZTutto = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.combo3 = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.combo1 = New System.Windows.Forms.ToolStripComboBox
        Me.PropIndicatore = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.redimw = New System.Windows.Forms.ToolStripButton
        Me.Separat_DEMA = New System.Windows.Forms.ToolStripSeparator
        Me.VisualDEMA = New System.Windows.Forms.ToolStripButton
        Me.EditDatiDEMA = New System.Windows.Forms.ToolStripButton
        Me.ApriPortDEMA = New System.Windows.Forms.ToolStripButton
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        CType(Me.area, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.area)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.ToolStrip2)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.t_data2)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.t_data1)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.ToolStrip3)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.ToolStrip1)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(926, 549)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(926, 549)
        Me.ToolStripContainer1.TabIndex = 0
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'area
        '
        Me.area.Dock = System.Windows.Forms.DockStyle.Fill
        Me.area.Location = New System.Drawing.Point(35, 25)
        Me.area.Name = "area"
        Me.area.Size = New System.Drawing.Size(891, 499)
        Me.area.TabIndex = 7
        Me.area.TabStop = False
        '
        'ToolStrip2
        '
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.Left
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ApriAltroGrafico, Me.ApriMetastock, Me.Yahoo, Me.ToolStripSeparator4, Me.SwitchScreen, Me.RedrawGr, Me.CiclaRedraw, Me.ToolStripSeparator5, Me.FlagTrading, Me.PropButton, Me.ToolStripSeparator13, Me.PortButton, Me.ExportButton, Me.SLTPButton, Me.ToolStripSeparator12, Me.ButCursor, Me.SelectPTL, Me.TrendButton, Me.FigureButton, Me.FibButton, Me.ModifyButton, Me.DeleteEnt, Me.ToolStripSeparator14, Me.SpessButton, Me.ColorButton, Me.ToolStripSeparator6})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 25)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(35, 499)
        Me.ToolStrip2.Stretch = True
        Me.ToolStrip2.TabIndex = 6
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ApriAltroGrafico
        '
        Me.ApriAltroGrafico.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ApriAltroGrafico.Image = Global.Momentum_X.My.Resources.Resources.openfolderHS
        Me.ApriAltroGrafico.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ApriAltroGrafico.Name = "ApriAltroGrafico"
        Me.ApriAltroGrafico.Size = New System.Drawing.Size(33, 20)
        Me.ApriAltroGrafico.ToolTipText = "Apri un altro Titolo"
        '
        'ApriMetastock
        '
        Me.ApriMetastock.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ApriMetastock.Image = Global.Momentum_X.My.Resources.Resources.Metastock1
        Me.ApriMetastock.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ApriMetastock.Name = "ApriMetastock"
        Me.ApriMetastock.Size = New System.Drawing.Size(33, 20)
        Me.ApriMetastock.ToolTipText = "Apri un Titolo da File Metastock"
        '
        'Yahoo
        '
        Me.Yahoo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Yahoo.Image = Global.Momentum_X.My.Resources.Resources.Yahoo
        Me.Yahoo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Yahoo.Name = "Yahoo"
        Me.Yahoo.Size = New System.Drawing.Size(33, 20)
        Me.Yahoo.ToolTipText = "Apri la pagina del Titolo corrente su Yahoo Finanza Italia"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(33, 6)
        '
        'SwitchScreen
        '
        Me.SwitchScreen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SwitchScreen.Image = Global.Momentum_X.My.Resources.Resources.switchscr
        Me.SwitchScreen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SwitchScreen.Name = "SwitchScreen"
        Me.SwitchScreen.Size = New System.Drawing.Size(33, 20)
        Me.SwitchScreen.Text = "ToolStripButton1"
        Me.SwitchScreen.ToolTipText = "Imposta la visualizzazione ottimizzata da Titoli a Fondi e viceversa"
        '
        'RedrawGr
        '
        Me.RedrawGr.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RedrawGr.Image = Global.Momentum_X.My.Resources.Resources.GraficoJC
        Me.RedrawGr.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RedrawGr.Name = "RedrawGr"
        Me.RedrawGr.Size = New System.Drawing.Size(33, 20)
        Me.RedrawGr.ToolTipText = "Rigenera il Grafico"
        '
        'CiclaRedraw
        '
        Me.CiclaRedraw.CheckOnClick = True
        Me.CiclaRedraw.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CiclaRedraw.Image = Global.Momentum_X.My.Resources.Resources.RepeatHS
        Me.CiclaRedraw.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CiclaRedraw.Name = "CiclaRedraw"
        Me.CiclaRedraw.Size = New System.Drawing.Size(33, 20)
        Me.CiclaRedraw.Text = "ToolStripButton1"
        Me.CiclaRedraw.ToolTipText = "Attiva/Disattiva la Rigenerazione Automatica del Grafico"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(33, 6)
        '
        'FlagTrading
        '
        Me.FlagTrading.CheckOnClick = True
        Me.FlagTrading.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FlagTrading.Image = Global.Momentum_X.My.Resources.Resources.NewDocumentHS
        Me.FlagTrading.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FlagTrading.Name = "FlagTrading"
        Me.FlagTrading.Size = New System.Drawing.Size(33, 20)
        Me.FlagTrading.Text = "ToolStripButton10"
        Me.FlagTrading.ToolTipText = "Attiva/Disattiva la segnalazione per il Trading"
        '
        'PropButton
        '
        Me.PropButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PropButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnnotazioniTrading, Me.ProprietaTitolo, Me.EditValori, Me.PreferenzeDeiGraficiAvanzatiToolStripMenuItem})
        Me.PropButton.Image = Global.Momentum_X.My.Resources.Resources.CommentHS
        Me.PropButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PropButton.Name = "PropButton"
        Me.PropButton.Size = New System.Drawing.Size(33, 20)
        Me.PropButton.ToolTipText = "Edita le Annotazioni per il Trading del Titolo"
        '
        'AnnotazioniTrading
        '
        Me.AnnotazioniTrading.Image = Global.Momentum_X.My.Resources.Resources.CommentHS
        Me.AnnotazioniTrading.Name = "AnnotazioniTrading"
        Me.AnnotazioniTrading.Size = New System.Drawing.Size(233, 22)
        Me.AnnotazioniTrading.Text = "Annotazioni per il Trading"
        '
        'ProprietaTitolo
        '
        Me.ProprietaTitolo.Image = Global.Momentum_X.My.Resources.Resources.PropertiesHS1
        Me.ProprietaTitolo.Name = "ProprietaTitolo"
        Me.ProprietaTitolo.Size = New System.Drawing.Size(233, 22)
        Me.ProprietaTitolo.Text = "Proprietà del Titolo"
        '
        'EditValori
        '
        Me.EditValori.Image = Global.Momentum_X.My.Resources.Resources.EditTableHS
        Me.EditValori.Name = "EditValori"
        Me.EditValori.Size = New System.Drawing.Size(233, 22)
        Me.EditValori.Text = "Edita i Valori del Titolo"
        '
        'PreferenzeDeiGraficiAvanzatiToolStripMenuItem
        '
        Me.PreferenzeDeiGraficiAvanzatiToolStripMenuItem.Image = Global.Momentum_X.My.Resources.Resources.Taskp
        Me.PreferenzeDeiGraficiAvanzatiToolStripMenuItem.Name = "PreferenzeDeiGraficiAvanzatiToolStripMenuItem"
        Me.PreferenzeDeiGraficiAvanzatiToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.PreferenzeDeiGraficiAvanzatiToolStripMenuItem.Text = "Preferenze dei Grafici Avanzati"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(33, 6)
        '
        'PortButton
        '
        Me.PortButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PortButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AggiungiAlPort, Me.RimuoviDalPort, Me.OperazioneBuySell})
        Me.PortButton.Image = Global.Momentum_X.My.Resources.Resources.MoveToFolderHS
        Me.PortButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PortButton.Name = "PortButton"
        Me.PortButton.Size = New System.Drawing.Size(33, 20)
        Me.PortButton.Text = "ToolStripSplitButton1"
        Me.PortButton.ToolTipText = "Aggiungi il Titolo al Portafoglio corrente"
        '
        'AggiungiAlPort
        '
        Me.AggiungiAlPort.Image = Global.Momentum_X.My.Resources.Resources.MoveToFolderHS
        Me.AggiungiAlPort.Name = "AggiungiAlPort"
        Me.AggiungiAlPort.Size = New System.Drawing.Size(274, 22)
        Me.AggiungiAlPort.Text = "Aggiungi il Titolo al Portafoglio corrente"
        '
        'RimuoviDalPort
        '
        Me.RimuoviDalPort.Image = Global.Momentum_X.My.Resources.Resources.DeleteFolderHS
        Me.RimuoviDalPort.Name = "RimuoviDalPort"
        Me.RimuoviDalPort.Size = New System.Drawing.Size(274, 22)
        Me.RimuoviDalPort.Text = "Rimuovi il Titolo dal Portafoglio corrente"
        '
        'OperazioneBuySell
        '
        Me.OperazioneBuySell.Image = Global.Momentum_X.My.Resources.Resources.PageUpHS
        Me.OperazioneBuySell.Name = "OperazioneBuySell"
        Me.OperazioneBuySell.Size = New System.Drawing.Size(274, 22)
        Me.OperazioneBuySell.Text = "Nuova Operazione di Acquisto/Vendita"
        '
        'ExportButton
        '
        Me.ExportButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExportButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveImage, Me.PrintGrafico, Me.ExportGrafico})
        Me.ExportButton.Image = Global.Momentum_X.My.Resources.Resources.saveHS
        Me.ExportButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExportButton.Name = "ExportButton"
        Me.ExportButton.Size = New System.Drawing.Size(33, 20)
        Me.ExportButton.Text = "ToolStripSplitButton1"
        Me.ExportButton.ToolTipText = "Salva il Grafico su File Immagine"
        '
        'SaveImage
        '
        Me.SaveImage.Image = Global.Momentum_X.My.Resources.Resources.saveHS
        Me.SaveImage.Name = "SaveImage"
        Me.SaveImage.Size = New System.Drawing.Size(237, 22)
        Me.SaveImage.Text = "Salva il Grafico su File Immagine"
        '
        'PrintGrafico
        '
        Me.PrintGrafico.Image = Global.Momentum_X.My.Resources.Resources.PrintHS
        Me.PrintGrafico.Name = "PrintGrafico"
        Me.PrintGrafico.Size = New System.Drawing.Size(237, 22)
        Me.PrintGrafico.Text = "Stampa il Grafico"
        Me.PrintGrafico.ToolTipText = "Stampa il Grafico"
        Me.PrintGrafico.Visible = False
        '
        'ExportGrafico
        '
        Me.ExportGrafico.Image = Global.Momentum_X.My.Resources.Resources.VSProject_generatedfile
        Me.ExportGrafico.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ExportGrafico.Name = "ExportGrafico"
        Me.ExportGrafico.Size = New System.Drawing.Size(237, 22)
        Me.ExportGrafico.Text = "Esporta i Dati del Grafico"
        '
        'SLTPButton
        '
        Me.SLTPButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SLTPButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuovoSLTP, Me.SLTPOnOff, Me.SLTPMove, Me.EliminaUnoStopLossOTakeProfitToolStripMenuItem, Me.SLTPEditAll})
        Me.SLTPButton.Image = Global.Momentum_X.My.Resources.Resources.SLeTPNuovo
        Me.SLTPButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SLTPButton.Name = "SLTPButton"
        Me.SLTPButton.Size = New System.Drawing.Size(33, 20)
        Me.SLTPButton.Text = "ToolStripSplitButton1"
        Me.SLTPButton.ToolTipText = "Inserisci Nuovo Stop Loss o Take Profit"
        '
        'NuovoSLTP
        '
        Me.NuovoSLTP.Image = Global.Momentum_X.My.Resources.Resources.SLeTPNuovo
        Me.NuovoSLTP.Name = "NuovoSLTP"
        Me.NuovoSLTP.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.NuovoSLTP.Size = New System.Drawing.Size(351, 22)
        Me.NuovoSLTP.Text = "Inserisci Nuovo Stop Loss o Take Profit"
        '
        'SLTPOnOff
        '
        Me.SLTPOnOff.Image = Global.Momentum_X.My.Resources.Resources.SLeTPOnOff
        Me.SLTPOnOff.Name = "SLTPOnOff"
        Me.SLTPOnOff.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.SLTPOnOff.Size = New System.Drawing.Size(351, 22)
        Me.SLTPOnOff.Text = "Attiva/Disattiva Stop Loss o Take Profit"
        '
        'SLTPMove
        '
        Me.SLTPMove.Image = Global.Momentum_X.My.Resources.Resources.SLeTPSposta
        Me.SLTPMove.Name = "SLTPMove"
        Me.SLTPMove.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.SLTPMove.Size = New System.Drawing.Size(351, 22)
        Me.SLTPMove.Text = "Sposta Stop Loss o Take Profit"
        '
        'EliminaUnoStopLossOTakeProfitToolStripMenuItem
        '
        Me.EliminaUnoStopLossOTakeProfitToolStripMenuItem.Image = Global.Momentum_X.My.Resources.Resources.SLeTPElimina
        Me.EliminaUnoStopLossOTakeProfitToolStripMenuItem.Name = "EliminaUnoStopLossOTakeProfitToolStripMenuItem"
        Me.EliminaUnoStopLossOTakeProfitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.EliminaUnoStopLossOTakeProfitToolStripMenuItem.Size = New System.Drawing.Size(351, 22)
        Me.EliminaUnoStopLossOTakeProfitToolStripMenuItem.Text = "Elimina uno Stop Loss o Take Profit"
        '
        'SLTPEditAll
        '
        Me.SLTPEditAll.Image = Global.Momentum_X.My.Resources.Resources.SLeTP
        Me.SLTPEditAll.Name = "SLTPEditAll"
        Me.SLTPEditAll.Size = New System.Drawing.Size(351, 22)
        Me.SLTPEditAll.Text = "Edita la Lista di tutti gli Stop Loss e Take Profit del Titolo"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(33, 6)
        '
        'ButCursor
        '
        Me.ButCursor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ButCursor.Image = Global.Momentum_X.My.Resources.Resources.PointerHS
        Me.ButCursor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButCursor.Name = "ButCursor"
        Me.ButCursor.Size = New System.Drawing.Size(33, 20)
        Me.ButCursor.ToolTipText = "Cursore di Selezione"
        '
        'SelectPTL
        '
        Me.SelectPTL.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SelectPTL.Image = Global.Momentum_X.My.Resources.Resources.PTL
        Me.SelectPTL.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SelectPTL.Name = "SelectPTL"
        Me.SelectPTL.Size = New System.Drawing.Size(33, 20)
        Me.SelectPTL.ToolTipText = "Seleziona una Trendline per Allarme di Perforazione"
        '
        'TrendButton
        '
        Me.TrendButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TrendButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectCurs, Me.AllarmePTL, Me.Trend2P, Me.Trend3P, Me.Trend3PSbalzo, Me.Trend2PExt, Me.Trend2POrizz, Me.Trend1POrizz, Me.Trend2PVert, Me.Trend1PVert, Me.TrendParall, Me.CopiaParallela})
        Me.TrendButton.Image = Global.Momentum_X.My.Resources.Resources.Trendline1
        Me.TrendButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TrendButton.Name = "TrendButton"
        Me.TrendButton.Size = New System.Drawing.Size(33, 20)
        Me.TrendButton.Text = "ToolStripSplitButton1"
        Me.TrendButton.ToolTipText = "Inserisci una Trendline a sbalzo"
        '
        'SelectCurs
        '
        Me.SelectCurs.Image = Global.Momentum_X.My.Resources.Resources.PointerHS
        Me.SelectCurs.Name = "SelectCurs"
        Me.SelectCurs.Size = New System.Drawing.Size(389, 22)
        Me.SelectCurs.Text = "Cursore di Selezione"
        '
        'AllarmePTL
        '
        Me.AllarmePTL.Image = Global.Momentum_X.My.Resources.Resources.PTL
        Me.AllarmePTL.Name = "AllarmePTL"
        Me.AllarmePTL.Size = New System.Drawing.Size(389, 22)
        Me.AllarmePTL.Text = "Seleziona una Trendline per Allarme di Perforazione"
        '
        'Trend2P
        '
        Me.Trend2P.Image = Global.Momentum_X.My.Resources.Resources.Trendline
        Me.Trend2P.Name = "Trend2P"
        Me.Trend2P.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.Trend2P.Size = New System.Drawing.Size(389, 22)
        Me.Trend2P.Text = "Inserisci una Trendline semplice"
        '
        'Trend3P
        '
        Me.Trend3P.Image = Global.Momentum_X.My.Resources.Resources.Trendline1
        Me.Trend3P.Name = "Trend3P"
        Me.Trend3P.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.Trend3P.Size = New System.Drawing.Size(389, 22)
        Me.Trend3P.Text = "Inserisci una Trendline a sbalzo"
        '
        'Trend3PSbalzo
        '
        Me.Trend3PSbalzo.Image = Global.Momentum_X.My.Resources.Resources.Trendline2
        Me.Trend3PSbalzo.Name = "Trend3PSbalzo"
        Me.Trend3PSbalzo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F7), System.Windows.Forms.Keys)
        Me.Trend3PSbalzo.Size = New System.Drawing.Size(389, 22)
        Me.Trend3PSbalzo.Text = "Inserisci una Trendline a doppio sbalzo"
        '
        'Trend2PExt
        '
        Me.Trend2PExt.Image = Global.Momentum_X.My.Resources.Resources.Trendline3
        Me.Trend2PExt.Name = "Trend2PExt"
        Me.Trend2PExt.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.Trend2PExt.Size = New System.Drawing.Size(389, 22)
        Me.Trend2PExt.Text = "Inserisci una Trendline estesa all'infinito"
        '
        'Trend2POrizz
        '
        Me.Trend2POrizz.Image = Global.Momentum_X.My.Resources.Resources.TrendlineOr
        Me.Trend2POrizz.Name = "Trend2POrizz"
        Me.Trend2POrizz.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F9), System.Windows.Forms.Keys)
        Me.Trend2POrizz.Size = New System.Drawing.Size(389, 22)
        Me.Trend2POrizz.Text = "Inserisci una Trendline Orizzontale"
        '
        'Trend1POrizz
        '
        Me.Trend1POrizz.Image = Global.Momentum_X.My.Resources.Resources.TrendlineOrT
        Me.Trend1POrizz.Name = "Trend1POrizz"
        Me.Trend1POrizz.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F10), System.Windows.Forms.Keys)
        Me.Trend1POrizz.Size = New System.Drawing.Size(389, 22)
        Me.Trend1POrizz.Text = "Inserisci una Trendline Orizzontale estesa all'infinito"
        '
        'Trend2PVert
        '
        Me.Trend2PVert.Image = Global.Momentum_X.My.Resources.Resources.TrendlineVer
        Me.Trend2PVert.Name = "Trend2PVert"
        Me.Trend2PVert.Size = New System.Drawing.Size(389, 22)
        Me.Trend2PVert.Text = "Inserisci una Trendline Verticale"
        '
        'Trend1PVert
        '
        Me.Trend1PVert.Image = Global.Momentum_X.My.Resources.Resources.TrendlineVerT
        Me.Trend1PVert.Name = "Trend1PVert"
        Me.Trend1PVert.Size = New System.Drawing.Size(389, 22)
        Me.Trend1PVert.Text = "Inserisci una Trendline Verticale estesa all'infinito"
        '
        'TrendParall
        '
        Me.TrendParall.Image = Global.Momentum_X.My.Resources.Resources.TrendlineParall
        Me.TrendParall.Name = "TrendParall"
        Me.TrendParall.Size = New System.Drawing.Size(389, 22)
        Me.TrendParall.Text = "Inserisci due Trendline Parallele"
        '
        'CopiaParallela
        '
        Me.CopiaParallela.Image = Global.Momentum_X.My.Resources.Resources.TrendlineCopiaParall
        Me.CopiaParallela.Name = "CopiaParallela"
        Me.CopiaParallela.Size = New System.Drawing.Size(389, 22)
        Me.CopiaParallela.Text = "Inserisci una Trendline Parallela ad un'altra"
        Me.CopiaParallela.Visible = False
        '
        'FigureButton
        '
        Me.FigureButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FigureButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Rettangolo, Me.Cerchio, Me.PuntoPrezzo, Me.Testo})
        Me.FigureButton.Image = Global.Momentum_X.My.Resources.Resources.Rettangolo
        Me.FigureButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FigureButton.Name = "FigureButton"
        Me.FigureButton.Size = New System.Drawing.Size(33, 20)
        Me.FigureButton.Text = "ToolStripSplitButton1"
        Me.FigureButton.ToolTipText = "Inserisci Rettangolo"
        '
        'Rettangolo
        '
        Me.Rettangolo.Image = Global.Momentum_X.My.Resources.Resources.Rettangolo
        Me.Rettangolo.Name = "Rettangolo"
        Me.Rettangolo.Size = New System.Drawing.Size(201, 22)
        Me.Rettangolo.Text = "Inserisci Rettangolo"
        '
        'Cerchio
        '
        Me.Cerchio.Image = Global.Momentum_X.My.Resources.Resources.Cerchio
        Me.Cerchio.Name = "Cerchio"
        Me.Cerchio.Size = New System.Drawing.Size(201, 22)
        Me.Cerchio.Text = "Inserisci Cerchio"
        '
        'PuntoPrezzo
        '
        Me.PuntoPrezzo.Image = Global.Momentum_X.My.Resources.Resources.PuntoVal
        Me.PuntoPrezzo.Name = "PuntoPrezzo"
        Me.PuntoPrezzo.Size = New System.Drawing.Size(201, 22)
        Me.PuntoPrezzo.Text = "Inserisci Punto di Prezzo"
        '
        'Testo
        '
        Me.Testo.Image = Global.Momentum_X.My.Resources.Resources.FontDialogHS
        Me.Testo.Name = "Testo"
        Me.Testo.Size = New System.Drawing.Size(201, 22)
        Me.Testo.Text = "Inserisci Testo"
        '
        'FibButton
        '
        Me.FibButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FibButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FibLines, Me.FibFan})
        Me.FibButton.Image = Global.Momentum_X.My.Resources.Resources.Fibonacci
        Me.FibButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FibButton.Name = "FibButton"
        Me.FibButton.Size = New System.Drawing.Size(33, 20)
        Me.FibButton.Text = "ToolStripSplitButton1"
        Me.FibButton.ToolTipText = "Inserisci Linee di Fibonacci"
        '
        'FibLines
        '
        Me.FibLines.Image = Global.Momentum_X.My.Resources.Resources.Fibonacci
        Me.FibLines.Name = "FibLines"
        Me.FibLines.Size = New System.Drawing.Size(210, 22)
        Me.FibLines.Text = "Inserisci Linee di Fibonacci"
        '
        'FibFan
        '
        Me.FibFan.Image = Global.Momentum_X.My.Resources.Resources.FanFib
        Me.FibFan.Name = "FibFan"
        Me.FibFan.Size = New System.Drawing.Size(210, 22)
        Me.FibFan.Text = "Inserisci Fan di Fibonacci"
        '
        'ModifyButton
        '
        Me.ModifyButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ModifyButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ModifyEntity, Me.ModifyColor, Me.EraseEntity, Me.EraseAll})
        Me.ModifyButton.Image = Global.Momentum_X.My.Resources.Resources.Estendi
        Me.ModifyButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ModifyButton.Name = "ModifyButton"
        Me.ModifyButton.Size = New System.Drawing.Size(33, 20)
        Me.ModifyButton.Text = "ToolStripSplitButton1"
        Me.ModifyButton.ToolTipText = "Modifica l'estensione o la posizione di una Entità"
        '
        'ModifyEntity
        '
        Me.ModifyEntity.Image = Global.Momentum_X.My.Resources.Resources.Estendi
        Me.ModifyEntity.Name = "ModifyEntity"
        Me.ModifyEntity.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
        Me.ModifyEntity.Size = New System.Drawing.Size(444, 22)
        Me.ModifyEntity.Text = "Modifica l'estensione di una Entità"
        '
        'ModifyColor
        '
        Me.ModifyColor.Image = Global.Momentum_X.My.Resources.Resources.ColorHS
        Me.ModifyColor.Name = "ModifyColor"
        Me.ModifyColor.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F12), System.Windows.Forms.Keys)
        Me.ModifyColor.Size = New System.Drawing.Size(444, 22)
        Me.ModifyColor.Text = "Modifica l'aspetto di una Entità secondo le impostazioni correnti"
        '
        'EraseEntity
        '
        Me.EraseEntity.Image = Global.Momentum_X.My.Resources.Resources.Cancella
        Me.EraseEntity.Name = "EraseEntity"
        Me.EraseEntity.Size = New System.Drawing.Size(444, 22)
        Me.EraseEntity.Text = "Cancella una Entità grafica dallo Studio"
        '
        'EraseAll
        '
        Me.EraseAll.Image = Global.Momentum_X.My.Resources.Resources.CancellaStudio
        Me.EraseAll.Name = "EraseAll"
        Me.EraseAll.Size = New System.Drawing.Size(444, 22)
        Me.EraseAll.Text = "Cancella tutte le Entità dello Studio Grafico"
        '
        'DeleteEnt
        '
        Me.DeleteEnt.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DeleteEnt.Image = Global.Momentum_X.My.Resources.Resources.Cancella
        Me.DeleteEnt.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DeleteEnt.Name = "DeleteEnt"
        Me.DeleteEnt.Size = New System.Drawing.Size(33, 20)
        Me.DeleteEnt.ToolTipText = "Cancella una Entità grafica dallo Studio"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(33, 6)
        '
        'SpessButton
        '
        Me.SpessButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SpessButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Spess1, Me.Spess2})
        Me.SpessButton.Image = Global.Momentum_X.My.Resources.Resources.Spessore1
        Me.SpessButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SpessButton.Name = "SpessButton"
        Me.SpessButton.Size = New System.Drawing.Size(33, 20)
        Me.SpessButton.Text = "ToolStripSplitButton1"
        Me.SpessButton.ToolTipText = "Seleziona lo Spessore"
        '
        'Spess1
        '
        Me.Spess1.Image = Global.Momentum_X.My.Resources.Resources.Spessore1
        Me.Spess1.Name = "Spess1"
        Me.Spess1.Size = New System.Drawing.Size(305, 22)
        Me.Spess1.Text = "Imposta lo spessore a 1 per le prossime Entità"
        '
        'Spess2
        '
        Me.Spess2.Image = Global.Momentum_X.My.Resources.Resources.Spessore2
        Me.Spess2.Name = "Spess2"
        Me.Spess2.Size = New System.Drawing.Size(305, 22)
        Me.Spess2.Text = "Imposta lo spessore a 2 per le prossime Entità"
        '
        'ColorButton
        '
        Me.ColorButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ColorButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ColorBlu, Me.ColorRosso, Me.ColorArancione, Me.ColorVerde, Me.ColorViola, Me.ColorAzzurro, Me.ColorGiallo, Me.ColorPersonalizzato})
        Me.ColorButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ColorButton.ForeColor = System.Drawing.Color.Blue
        Me.ColorButton.Image = Global.Momentum_X.My.Resources.Resources.ColorHS
        Me.ColorButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ColorButton.Name = "ColorButton"
        Me.ColorButton.Size = New System.Drawing.Size(33, 17)
        Me.ColorButton.Text = "Col"
        Me.ColorButton.ToolTipText = "Seleziona il Colore"
        '
        'ColorBlu
        '
        Me.ColorBlu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ColorBlu.ForeColor = System.Drawing.Color.Blue
        Me.ColorBlu.Name = "ColorBlu"
        Me.ColorBlu.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D1), System.Windows.Forms.Keys)
        Me.ColorBlu.Size = New System.Drawing.Size(219, 22)
        Me.ColorBlu.Text = "Blu"
        '
        'ColorRosso
        '
        Me.ColorRosso.ForeColor = System.Drawing.Color.Red
        Me.ColorRosso.Name = "ColorRosso"
        Me.ColorRosso.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D2), System.Windows.Forms.Keys)
        Me.ColorRosso.Size = New System.Drawing.Size(219, 22)
        Me.ColorRosso.Text = "Rosso"
        '
        'ColorArancione
        '
        Me.ColorArancione.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ColorArancione.Name = "ColorArancione"
        Me.ColorArancione.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D3), System.Windows.Forms.Keys)
        Me.ColorArancione.Size = New System.Drawing.Size(219, 22)
        Me.ColorArancione.Text = "Arancione"
        '
        'ColorVerde
        '
        Me.ColorVerde.ForeColor = System.Drawing.Color.Lime
        Me.ColorVerde.Name = "ColorVerde"
        Me.ColorVerde.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D4), System.Windows.Forms.Keys)
        Me.ColorVerde.Size = New System.Drawing.Size(219, 22)
        Me.ColorVerde.Text = "Verde"
        '
        'ColorViola
        '
        Me.ColorViola.ForeColor = System.Drawing.Color.Fuchsia
        Me.ColorViola.Name = "ColorViola"
        Me.ColorViola.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D5), System.Windows.Forms.Keys)
        Me.ColorViola.Size = New System.Drawing.Size(219, 22)
        Me.ColorViola.Text = "Viola"
        '
        'ColorAzzurro
        '
        Me.ColorAzzurro.ForeColor = System.Drawing.Color.Cyan
        Me.ColorAzzurro.Name = "ColorAzzurro"
        Me.ColorAzzurro.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D6), System.Windows.Forms.Keys)
        Me.ColorAzzurro.Size = New System.Drawing.Size(219, 22)
        Me.ColorAzzurro.Text = "Azzurro"
        '
        'ColorGiallo
        '
        Me.ColorGiallo.ForeColor = System.Drawing.Color.Yellow
        Me.ColorGiallo.Name = "ColorGiallo"
        Me.ColorGiallo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D7), System.Windows.Forms.Keys)
        Me.ColorGiallo.Size = New System.Drawing.Size(219, 22)
        Me.ColorGiallo.Text = "Giallo"
        '
        'ColorPersonalizzato
        '
        Me.ColorPersonalizzato.Image = Global.Momentum_X.My.Resources.Resources.ColorHS
        Me.ColorPersonalizzato.Name = "ColorPersonalizzato"
        Me.ColorPersonalizzato.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D8), System.Windows.Forms.Keys)
        Me.ColorPersonalizzato.Size = New System.Drawing.Size(219, 22)
        Me.ColorPersonalizzato.Text = "Personalizzato"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(33, 6)
        '
        't_data2
        '
        Me.t_data2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.t_data2.Location = New System.Drawing.Point(197, 2)
        Me.t_data2.Name = "t_data2"
        Me.t_data2.Size = New System.Drawing.Size(84, 20)
        Me.t_data2.TabIndex = 1
        '
        't_data1
        '
        Me.t_data1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.t_data1.Location = New System.Drawing.Point(110, 2)
        Me.t_data1.Name = "t_data1"
        Me.t_data1.Size = New System.Drawing.Size(84, 20)
        Me.t_data1.TabIndex = 0
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ColorScheme, Me.LayoutFinestra, Me.ToolStripSeparator7, Me.combo4, Me.SaveModello, Me.ApplyModello, Me.ToolStripSeparator8, Me.ch_modpredefinito, Me.ToolStripSeparator16, Me.SplitVisualizza, Me.ToolStripSeparator17, Me.DockWindow, Me.UnDockWindow, Me.ToolStripSeparator19})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 524)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(926, 25)
        Me.ToolStrip3.TabIndex = 2
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'ColorScheme
        '
        Me.ColorScheme.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ColorScheme.Image = Global.Momentum_X.My.Resources.Resources.ColorSch
        Me.ColorScheme.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ColorScheme.Name = "ColorScheme"
        Me.ColorScheme.Size = New System.Drawing.Size(23, 22)
        Me.ColorScheme.Text = "ToolStripButton2"
        Me.ColorScheme.ToolTipText = "Modifica le Impostazioni estetiche del Grafico"
        '
        'LayoutFinestra
        '
        Me.LayoutFinestra.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.LayoutFinestra.Image = Global.Momentum_X.My.Resources.Resources.ExpandSpaceHS
        Me.LayoutFinestra.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.LayoutFinestra.Name = "LayoutFinestra"
        Me.LayoutFinestra.Size = New System.Drawing.Size(23, 22)
        Me.LayoutFinestra.Text = "ToolStripButton2"
        Me.LayoutFinestra.ToolTipText = "Modifica il Layout del Grafico"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'combo4
        '
        Me.combo4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo4.MaxDropDownItems = 26
        Me.combo4.Name = "combo4"
        Me.combo4.Size = New System.Drawing.Size(280, 25)
        Me.combo4.ToolTipText = "Scelta del Modello da applicare al Grafico"
        '
        'SaveModello
        '
        Me.SaveModello.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveModello.Image = Global.Momentum_X.My.Resources.Resources.saveHS
        Me.SaveModello.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveModello.Name = "SaveModello"
        Me.SaveModello.Size = New System.Drawing.Size(23, 22)
        Me.SaveModello.Text = "ToolStripButton3"
        Me.SaveModello.ToolTipText = "Salva le impostazioni correnti del Grafico in un Modello"
        '
        'ApplyModello
        '
        Me.ApplyModello.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ApplyModello.Image = Global.Momentum_X.My.Resources.Resources.SaveFormDesignHS
        Me.ApplyModello.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ApplyModello.Name = "ApplyModello"
        Me.ApplyModello.Size = New System.Drawing.Size(23, 22)
        Me.ApplyModello.Text = "ToolStripButton4"
        Me.ApplyModello.ToolTipText = "Assegna il Modello corrente al Titolo come predefinito"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'ch_modpredefinito
        '
        Me.ch_modpredefinito.CheckOnClick = True
        Me.ch_modpredefinito.Image = Global.Momentum_X.My.Resources.Resources.UnCheckBoxHS
        Me.ch_modpredefinito.ImageTransparentColor = System.Drawing.Color.Black
        Me.ch_modpredefinito.Name = "ch_modpredefinito"
        Me.ch_modpredefinito.Size = New System.Drawing.Size(146, 22)
        Me.ch_modpredefinito.Text = "Usa il Modello Predefinito"
        Me.ch_modpredefinito.ToolTipText = "Utilizza il Modello Predefinito del Titolo anzichè i Parametri correnti del Grafi" & _
            "co"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(6, 25)
        '
        'SplitVisualizza
        '
        Me.SplitVisualizza.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.visallopt, Me.visgriglia, Me.vistrendline, Me.visptl, Me.visritracciamenti, Me.visfan, Me.visfanincrociati, Me.visoperazioni, Me.visbollinger, Me.vispsar, Me.visindibar, Me.vissltpon, Me.vissltpoff, Me.vissltpestesi, Me.vispivot, Me.vistspr, Me.vistssec, Me.visequity, Me.visequityls})
        Me.SplitVisualizza.Image = Global.Momentum_X.My.Resources.Resources.Taskp
        Me.SplitVisualizza.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SplitVisualizza.Name = "SplitVisualizza"
        Me.SplitVisualizza.Size = New System.Drawing.Size(84, 22)
        Me.SplitVisualizza.Text = "Visualizza"
        '
        'visallopt
        '
        Me.visallopt.Image = Global.Momentum_X.My.Resources.Resources.Taskp
        Me.visallopt.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.visallopt.Name = "visallopt"
        Me.visallopt.Size = New System.Drawing.Size(284, 22)
        Me.visallopt.Text = "Imposta tutte le Opzioni di Visualizzazione"
        '
        'visgriglia
        '
        Me.visgriglia.CheckOnClick = True
        Me.visgriglia.Name = "visgriglia"
        Me.visgriglia.Size = New System.Drawing.Size(284, 22)
        Me.visgriglia.Text = "Griglia del Grafico"
        '
        'vistrendline
        '
        Me.vistrendline.CheckOnClick = True
        Me.vistrendline.Name = "vistrendline"
        Me.vistrendline.Size = New System.Drawing.Size(284, 22)
        Me.vistrendline.Text = "Trendline ed Entità Grafiche"
        '
        'visptl
        '
        Me.visptl.CheckOnClick = True
        Me.visptl.Name = "visptl"
        Me.visptl.Size = New System.Drawing.Size(284, 22)
        Me.visptl.Text = "Simboli di Perforazione Trendline (PTL)"
        '
        'visritracciamenti
        '
        Me.visritracciamenti.CheckOnClick = True
        Me.visritracciamenti.Name = "visritracciamenti"
        Me.visritracciamenti.Size = New System.Drawing.Size(284, 22)
        Me.visritracciamenti.Text = "Ritracciamenti di Fibonacci"
        '
        'visfan
        '
        Me.visfan.CheckOnClick = True
        Me.visfan.Name = "visfan"
        Me.visfan.Size = New System.Drawing.Size(284, 22)
        Me.visfan.Text = "Fan di Fibonacci"
        '
        'visfanincrociati
        '
        Me.visfanincrociati.CheckOnClick = True
        Me.visfanincrociati.Name = "visfanincrociati"
        Me.visfanincrociati.Size = New System.Drawing.Size(284, 22)
        Me.visfanincrociati.Text = "Fan di Fibonacci Incrociati"
        '
        'visoperazioni
        '
        Me.visoperazioni.CheckOnClick = True
        Me.visoperazioni.Name = "visoperazioni"
        Me.visoperazioni.Size = New System.Drawing.Size(284, 22)
        Me.visoperazioni.Text = "Simboli delle Operazioni"
        '
        'visbollinger
        '
        Me.visbollinger.CheckOnClick = True
        Me.visbollinger.Name = "visbollinger"
        Me.visbollinger.Size = New System.Drawing.Size(284, 22)
        Me.visbollinger.Text = "Bollinger Bands"
        '
        'vispsar
        '
        Me.vispsar.CheckOnClick = True
        Me.vispsar.Name = "vispsar"
        Me.vispsar.Size = New System.Drawing.Size(284, 22)
        Me.vispsar.Text = "Parabolic SAR"
        '
        'visindibar
        '
        Me.visindibar.CheckOnClick = True
        Me.visindibar.Name = "visindibar"
        Me.visindibar.Size = New System.Drawing.Size(284, 22)
        Me.visindibar.Text = "Indicatore Rappresentato a Barre"
        '
        'vissltpon
        '
        Me.vissltpon.CheckOnClick = True
        Me.vissltpon.Name = "vissltpon"
        Me.vissltpon.Size = New System.Drawing.Size(284, 22)
        Me.vissltpon.Text = "Stop Loss e Take Profit On"
        '
        'vissltpoff
        '
        Me.vissltpoff.CheckOnClick = True
        Me.vissltpoff.Name = "vissltpoff"
        Me.vissltpoff.Size = New System.Drawing.Size(284, 22)
        Me.vissltpoff.Text = "Stop Loss e Take Profit Off"
        '
        'vissltpestesi
        '
        Me.vissltpestesi.CheckOnClick = True
        Me.vissltpestesi.Name = "vissltpestesi"
        Me.vissltpestesi.Size = New System.Drawing.Size(284, 22)
        Me.vissltpestesi.Text = "Linee Stop Loss e Take Profit Estese"
        '
        'vispivot
        '
        Me.vispivot.CheckOnClick = True
        Me.vispivot.Name = "vispivot"
        Me.vispivot.Size = New System.Drawing.Size(284, 22)
        Me.vispivot.Text = "Pivot Point"
        '
        'vistspr
        '
        Me.vistspr.CheckOnClick = True
        Me.vistspr.Name = "vistspr"
        Me.vistspr.Size = New System.Drawing.Size(284, 22)
        Me.vistspr.Text = "Trading System Pincipale"
        '
        'vistssec
        '
        Me.vistssec.CheckOnClick = True
        Me.vistssec.Name = "vistssec"
        Me.vistssec.Size = New System.Drawing.Size(284, 22)
        Me.vistssec.Text = "Trading System Secondario"
        '
        'visequity
        '
        Me.visequity.CheckOnClick = True
        Me.visequity.Name = "visequity"
        Me.visequity.Size = New System.Drawing.Size(284, 22)
        Me.visequity.Text = "Equity Line"
        '
        'visequityls
        '
        Me.visequityls.CheckOnClick = True
        Me.visequityls.Name = "visequityls"
        Me.visequityls.Size = New System.Drawing.Size(284, 22)
        Me.visequityls.Text = "Equity Line Long+Short"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(6, 25)
        '
        'DockWindow
        '
        Me.DockWindow.Checked = True
        Me.DockWindow.CheckOnClick = True
        Me.DockWindow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DockWindow.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DockWindow.Image = Global.Momentum_X.My.Resources.Resources.TileWindowsHorizontallyHS
        Me.DockWindow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DockWindow.Name = "DockWindow"
        Me.DockWindow.Size = New System.Drawing.Size(23, 22)
        Me.DockWindow.Text = "DockWindow"
        Me.DockWindow.ToolTipText = "Aggancia la Finestra corrente nel Desktop di Momentum"
        '
        'UnDockWindow
        '
        Me.UnDockWindow.CheckOnClick = True
        Me.UnDockWindow.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.UnDockWindow.Image = Global.Momentum_X.My.Resources.Resources.WindowsHS
        Me.UnDockWindow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.UnDockWindow.Name = "UnDockWindow"
        Me.UnDockWindow.Size = New System.Drawing.Size(23, 22)
        Me.UnDockWindow.Text = "DockWindow"
        Me.UnDockWindow.ToolTipText = "Sgancia la Finestra corrente nel Desktop di Momentum"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Precedente, Me.Successivo, Me.ToolStripSeparator3, Me.ToolStripLabel1, Me.ToolStripSeparator9, Me.ToolStripSeparator10, Me.combo2, Me.ToolStripSeparator11, Me.ZIndietro, Me.ZAvanti, Me.ZFinestra, Me.ZTutto, Me.ToolStripSeparator1, Me.combo3, Me.ToolStripSeparator2, Me.combo1, Me.PropIndicatore, Me.ToolStripSeparator15, Me.redimw, Me.Separat_DEMA, Me.VisualDEMA, Me.EditDatiDEMA, Me.ApriPortDEMA})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(926, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'Precedente
        '
        Me.Precedente.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Precedente.Image = Global.Momentum_X.My.Resources.Resources.GoRtlHS
        Me.Precedente.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Precedente.Name = "Precedente"
        Me.Precedente.Size = New System.Drawing.Size(23, 22)
        Me.Precedente.Text = "ToolStripButton8"
        Me.Precedente.ToolTipText = "Vai al Titolo precedente del Raggruppamento, Portafoglio o Lista Scansionata"
        '
        'Successivo
        '
        Me.Successivo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Successivo.Image = Global.Momentum_X.My.Resources.Resources.GoLtrHS
        Me.Successivo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Successivo.Name = "Successivo"
        Me.Successivo.Size = New System.Drawing.Size(23, 22)
        Me.Successivo.Text = "ToolStripButton7"
        Me.Successivo.ToolTipText = "Vai al Titolo successivo del Raggruppamento, Portafoglio o Lista Scansionata"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(57, 22)
        Me.ToolStripLabel1.Text = "Intervallo:"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.AutoSize = False
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(88, 25)
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.AutoSize = False
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(88, 25)
        '
        'combo2
        '
        Me.combo2.AutoSize = False
        Me.combo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo2.MaxDropDownItems = 26
        Me.combo2.Name = "combo2"
        Me.combo2.Size = New System.Drawing.Size(60, 21)
        Me.combo2.ToolTipText = "Impostazione dell'intervallo per il Grafico a ritroso dalla Data di Fine"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'ZIndietro
        '
        Me.ZIndietro.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ZIndietro.Image = Global.Momentum_X.My.Resources.Resources.Graficoindietro
        Me.ZIndietro.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ZIndietro.Name = "ZIndietro"
        Me.ZIndietro.Size = New System.Drawing.Size(23, 22)
        Me.ZIndietro.Text = "ToolStripButton1"
        Me.ZIndietro.ToolTipText = "Sposta la visualizzazione di mezzo grafico indietro"
        '
        'ZAvanti
        '
        Me.ZAvanti.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ZAvanti.Image = Global.Momentum_X.My.Resources.Resources.Graficoavanti
        Me.ZAvanti.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ZAvanti.Name = "ZAvanti"
        Me.ZAvanti.Size = New System.Drawing.Size(23, 22)
        Me.ZAvanti.Text = "ToolStripButton1"
        Me.ZAvanti.ToolTipText = "Sposta la visualizzazione di mezzo grafico avanti"
        '
        'ZFinestra
        '
        Me.ZFinestra.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ZFinestra.Image = Global.Momentum_X.My.Resources.Resources.ZoomWin
        Me.ZFinestra.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ZFinestra.Name = "ZFinestra"
        Me.ZFinestra.Size = New System.Drawing.Size(23, 22)
        Me.ZFinestra.Text = "ToolStripButton1"
        Me.ZFinestra.ToolTipText = "Seleziona una finestra temporale da ingrandire"
        '
        'ZTutto
        '
        Me.ZTutto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ZTutto.Image = Global.Momentum_X.My.Resources.Resources.ZoomTutto
        Me.ZTutto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ZTutto.Name = "ZTutto"
        Me.ZTutto.Size = New System.Drawing.Size(23, 22)
        Me.ZTutto.Text = "ToolStripButton1"
        Me.ZTutto.ToolTipText = "Visualizza sul grafico tutta la Serie Storica"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'combo3
        '
        Me.combo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo3.MaxDropDownItems = 26
        Me.combo3.Name = "combo3"
        Me.combo3.Size = New System.Drawing.Size(115, 25)
        Me.combo3.ToolTipText = "Impostazione del Tipo di Rappresentazione"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'combo1
        '
        Me.combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo1.MaxDropDownItems = 26
        Me.combo1.Name = "combo1"
        Me.combo1.Size = New System.Drawing.Size(100, 25)
        Me.combo1.ToolTipText = "Impostazione dell'Indicatore con la sua Media Mobile Smoothing"
        '
        'PropIndicatore
        '
        Me.PropIndicatore.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PropIndicatore.Image = Global.Momentum_X.My.Resources.Resources.PropertiesHS
        Me.PropIndicatore.ImageTransparentColor = System.Drawing.Color.Black
        Me.PropIndicatore.Name = "PropIndicatore"
        Me.PropIndicatore.Size = New System.Drawing.Size(23, 22)
        Me.PropIndicatore.Text = "ToolStripButton1"
        Me.PropIndicatore.ToolTipText = "Impostazione dei Parametri Tecnici del Titolo corrente"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 25)
        '
        'redimw
        '
        Me.redimw.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.redimw.Image = Global.Momentum_X.My.Resources.Resources.CascadeWindowsHS
        Me.redimw.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.redimw.Name = "redimw"
        Me.redimw.Size = New System.Drawing.Size(23, 22)
        Me.redimw.Visible = False
        '
        'Separat_DEMA
        '
        Me.Separat_DEMA.Name = "Separat_DEMA"
        Me.Separat_DEMA.Size = New System.Drawing.Size(6, 25)
        '
        'VisualDEMA
        '
        Me.VisualDEMA.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.VisualDEMA.Image = Global.Momentum_X.My.Resources.Resources.FormulaEvaluatorHS
        Me.VisualDEMA.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.VisualDEMA.Name = "VisualDEMA"
        Me.VisualDEMA.Size = New System.Drawing.Size(23, 22)
        Me.VisualDEMA.Text = "Visualizza Funzioni DEMA"
        Me.VisualDEMA.Visible = False
        '
        'EditDatiDEMA
        '
        Me.EditDatiDEMA.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EditDatiDEMA.Image = Global.Momentum_X.My.Resources.Resources.FunctionHS
        Me.EditDatiDEMA.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditDatiDEMA.Name = "EditDatiDEMA"
        Me.EditDatiDEMA.Size = New System.Drawing.Size(23, 22)
        Me.EditDatiDEMA.Text = "Edit Dati Dema"
        Me.EditDatiDEMA.Visible = False
        '
        'ApriPortDEMA
        '
        Me.ApriPortDEMA.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ApriPortDEMA.Image = Global.Momentum_X.My.Resources.Resources.Archivio
        Me.ApriPortDEMA.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ApriPortDEMA.Name = "ApriPortDEMA"
        Me.ApriPortDEMA.Size = New System.Drawing.Size(23, 22)
        Me.ApriPortDEMA.Text = "Apri Portafoglio DEMA"
        Me.ApriPortDEMA.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 45000
        '
        'f_grafse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(926, 549)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "f_grafse"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "f_grafse"
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.ContentPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        CType(Me.area, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
